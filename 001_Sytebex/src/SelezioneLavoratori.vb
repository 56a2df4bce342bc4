' Declares part of a designer-generated partial Windows Forms class: the form's controls and a
' private array of Record_Lav_Visite_Esami entries.
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class SelezioneLavoratori
    Inherits System.Windows.Forms.Form

    'Componente richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets the class attach handlers to these controls with Handles clauses.
    ''' </summary>
    Friend WithEvents Label_9_dose2 As System.Windows.Forms.Label
    Friend WithEvents TextBox_9_dose1 As System.Windows.Forms.TextBox
    Friend WithEvents DataGrid_9_Esami As System.Windows.Forms.DataGridView
    Friend WithEvents ComboBox_2_RapportoLav As System.Windows.Forms.ComboBox
    Friend WithEvents Label_2_RapportoLav As System.Windows.Forms.Label

    ''' <summary>
    ''' Holds Nothing until an array is assigned.
    ''' </summary>
    Private _elencoEsami() As Record_Lav_Visite_Esami

End Class
