Imports System.Data
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Lavoratore
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents, so any method of this partial class with a Handles clause naming one of
    ''' these fields is wired to it, and assigning a new control to the field moves those handlers
    ''' to the new control.
    ''' </summary>
    Friend WithEvents RadioButtonAttivi_14 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBoxCerca_14 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCerca_14 As System.Windows.Forms.Button
    ''' <summary>
    ''' The _13 group has a search box, search, open and add buttons, and three radio buttons; only
    ''' one radio button carries the _14 suffix.
    ''' </summary>
    Friend WithEvents TextBoxCerca_13 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCerca_13 As System.Windows.Forms.Button
    Friend WithEvents ButtonApri_13 As System.Windows.Forms.Button
    Friend WithEvents ButtonAdd_13 As System.Windows.Forms.Button
    Friend WithEvents RadioButtonTutti_13 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonRimossi_13 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonAttivi_13 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Friend access lets any code in the same assembly reach these controls, not only this form.
    ''' </summary>
    Friend WithEvents Label_SD_04 As System.Windows.Forms.Label
    Friend WithEvents PictureBox_SD_04 As System.Windows.Forms.PictureBox

    '------------------------------------------------------------------------------------------------------
    ' Variabili public
    '------------------------------------------------------------------------------------------------------
    '------------------------------------------------------------------------------------------------------
    ' Variabili private modulo
    '------------------------------------------------------------------------------------------------------
    '
    ''' <summary>
    ''' _elencoRischi and _elencoProtocollo are single tables and are Nothing until assigned.
    ''' Reading their Rows or Columns before then throws NullReferenceException.
    ''' </summary>
    Private _elencoRischi As DataTable
    ''' <summary>
    ''' Being Private, both tables can be assigned only by code inside Lavoratore, including its
    ''' other partial declarations.
    ''' </summary>
    Private _elencoProtocollo As DataTable

End Class
