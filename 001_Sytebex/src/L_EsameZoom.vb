' A Windows Forms window whose partial class declares text boxes, labels, check boxes and
' tool-strip items, plus one public record field. Each control is Friend WithEvents, so other
' parts of the class can attach event handlers to them with Handles clauses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class L_EsameZoom
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Assigning a new control to any WithEvents field detaches Handles-based handlers from the old
    ''' instance and attaches them to the new one.
    ''' </summary>
    Friend WithEvents TextBox1_37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1_25 As System.Windows.Forms.TextBox
    Friend WithEvents Label1_24 As System.Windows.Forms.Label
    Friend WithEvents TextBox1_60 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1_48 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1_36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1_24 As System.Windows.Forms.TextBox
    Friend WithEvents Label3_25 As System.Windows.Forms.Label
    Friend WithEvents TextBox3_80 As System.Windows.Forms.TextBox
    Friend WithEvents Label3_24 As System.Windows.Forms.Label
    Friend WithEvents Label3_28 As System.Windows.Forms.Label
    Friend WithEvents Label3_27 As System.Windows.Forms.Label
    Friend WithEvents TextBox3_79 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3_78 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3_77 As System.Windows.Forms.TextBox
    Friend WithEvents Label3_26 As System.Windows.Forms.Label
    Friend WithEvents Label3_29 As System.Windows.Forms.Label
    ''' <summary>
    ''' Because this field is WithEvents, a Handles clause on it can catch the button's Click event.
    ''' </summary>
    Friend WithEvents GraficoToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CheckBox3_87 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3_86 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3_85 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3_84 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3_83 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3_82 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3_81 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' This is a public field rather than a property, so any code holding the form can read or
    ''' replace this record with no validation or change notification.
    ''' </summary>
    Public actZoom As Record_Lav_Esami_Zoom

End Class
