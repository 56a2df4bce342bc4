' Declares one part of a Windows Forms window. The controls (menus, toolbar buttons, text boxes,
' masked boxes, check boxes and radio buttons) are WithEvents fields, alongside a few form-state
' fields with their starting values. The constructor builds the controls, and the Dispose override
' releases the component container before the base form cleans up. The Imports line lets members
' of GestioneDB.Database_Utility be used here without qualification.
Imports GestioneDB.Database_Utility

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DL_Rischio
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these are WithEvents fields, any handler bound to one with a Handles clause is
    ''' attached when the field is assigned and detached when it is reassigned or cleared.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuDocumento As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDocumento_Esci As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalvaToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents AnnullaToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ResetToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents AggiornaToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ButtonLookupRischio As System.Windows.Forms.Button
    Friend WithEvents TextBoxRischio As System.Windows.Forms.TextBox
    Friend WithEvents LabelRischio As System.Windows.Forms.Label
    Friend WithEvents ButtonLookupUM As System.Windows.Forms.Button
    Friend WithEvents TextBoxUM As System.Windows.Forms.TextBox
    Friend WithEvents LabelUM As System.Windows.Forms.Label
    Friend WithEvents MaskedTextBoxMisura As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LabelMisura As System.Windows.Forms.Label
    Friend WithEvents ButtonLookUpStima As System.Windows.Forms.Button
    Friend WithEvents TextBoxStima As System.Windows.Forms.TextBox
    Friend WithEvents LabelStima As System.Windows.Forms.Label
    Friend WithEvents MaskedTextBoxData As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LabelData As System.Windows.Forms.Label
    Friend WithEvents GroupBoxExtra As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxChimico As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCancerogeno As System.Windows.Forms.CheckBox
    Friend WithEvents TextBoxCommenti As System.Windows.Forms.TextBox
    Friend WithEvents LabelCommenti As System.Windows.Forms.Label
    Friend WithEvents RadioButtonTipoAgente_2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonTipoAgente_1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonTipoAgente_0 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Controls ending in _1 and _10 form two sets sharing the same kinds of fields (quantity,
    ''' unit, time, method, start and end), with one label per column shared by both sets.
    ''' </summary>
    Friend WithEvents MaskedTextBoxQtaAnno_1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LabelQtaAnno As System.Windows.Forms.Label
    Friend WithEvents ButtonLookupNCas_1 As System.Windows.Forms.Button
    Friend WithEvents TextBoxNCas_1 As System.Windows.Forms.TextBox
    Friend WithEvents LabelColonna1 As System.Windows.Forms.Label
    Friend WithEvents ButtonLookUpUM_1 As System.Windows.Forms.Button
    Friend WithEvents TextBoxUM_1 As System.Windows.Forms.TextBox
    Friend WithEvents LabelUM_ As System.Windows.Forms.Label
    Friend WithEvents TextBoxTempo_1 As System.Windows.Forms.TextBox
    Friend WithEvents LabelTempo As System.Windows.Forms.Label
    Friend WithEvents TextBoxMetodo_1 As System.Windows.Forms.TextBox
    Friend WithEvents LabelMetodo As System.Windows.Forms.Label
    Friend WithEvents LabelF9 As System.Windows.Forms.Label
    Friend WithEvents MaskedTextBoxFine_1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LabelFine As System.Windows.Forms.Label
    Friend WithEvents MaskedTextBoxInizio_1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LabelInizio As System.Windows.Forms.Label
    Friend WithEvents MaskedTextBoxFine_10 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBoxInizio_10 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TextBoxTempo_10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxMetodo_10 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonLookUpUM_10 As System.Windows.Forms.Button
    Friend WithEvents TextBoxUM_10 As System.Windows.Forms.TextBox
    Friend WithEvents MaskedTextBoxQtaAnno_10 As System.Windows.Forms.MaskedTextBox

    'variabili
    Public actRischio As Record_Rischi

    ''' <summary>
    ''' Starts as False, so until something sets it the form holds no editable state.
    ''' </summary>
    Public editabile As Boolean = False

    ''' <summary>
    ''' Starts empty rather than Nothing, so string operations on it don't fail before it is set.
    ''' </summary>
    Public etichetta As String = ""

    Public inserisciAncora As Boolean = False

    ''' <summary>
    ''' Starts as an empty string and is private, so it changes only from inside this class.
    ''' </summary>
    Private _stato As String = ""

    Private _formAttivo As Boolean = False

    ''' <summary>
    ''' Starts False. Being private, it can be set only by code in this class.
    ''' </summary>
    Private _modificato As Boolean = False

    Private _isAllegatoXLII As Boolean = False

    ''' <summary>
    ''' Starts at zero until code in this class assigns it.
    ''' </summary>
    Private _codiceTemp As Integer = 0

    ''' <summary>
    ''' Every WithEvents control above is Nothing until assigned, so InitializeComponent has to run
    ''' here before any of them is read or any handler can fire.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base form is disposed even if releasing the container
        ' throws.
        Try
            ' components may be Nothing, and on the finalizer path (disposing False) managed
            ' objects must not be touched, so the container is disposed only when both checks
            ' pass.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passes the same flag on, so the base form frees its own handle and controls in the
            ' same mode.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
