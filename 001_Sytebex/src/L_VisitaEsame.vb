' Declares designer-managed combo boxes and labels of a Windows form, plus public fields holding a
' Record_Lav_Visite_Esami, an editability flag and a text, and private state fields.
Imports GestioneFilesDirectory

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class L_VisitaEsame
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ComboBox23_0 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox23_2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label23_18 As System.Windows.Forms.Label
    Friend WithEvents ComboBox23_1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label23_17 As System.Windows.Forms.Label

    ''' <summary>
    ''' Public, so other code can set them directly; unset, they stay Nothing, False and Nothing.
    ''' </summary>
    Public actEsame As Record_Lav_Visite_Esami
    Public editabile As Boolean
    Public etichetta As String

    Private _stato As String
    Private _formAttivo As Boolean
    Private _modificato As Boolean
End Class
