' Declares a Windows Forms form's controls and its per-instance state, as one part of the partial
' class L_Visita that shares these members with every other part. The controls include a main
' menu, a second menu strip, a tool strip of buttons, a panel with date, type and reason fields,
' and a tab control holding check boxes, radio buttons, group boxes, masked measurement boxes and
' free-text boxes. Every control field is declared WithEvents, so a method in any part of the
' class can attach to its events with a Handles clause. The plain fields below the controls start
' at their type defaults until some other code assigns them.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class L_Visita
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Assigning a different control to any WithEvents field moves the Handles-based event handlers
    ''' to the new instance, and assigning Nothing detaches them.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuDocumento As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDocumento_Rimuovi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDocumento_Ripristina As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuDocumento_Esci As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuControllo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalvaToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents AnnullaToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ResetToolStripButton As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' A second MenuStrip, separate from MenuStrip1.
    ''' </summary>
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents AggiornaToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuDocumento_Nuovo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDocumento_Modifica As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' The date shown by a DateTimePicker is read through its Value property, which is never
    ''' Nothing.
    ''' </summary>
    Friend WithEvents DateTimePickerData As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelData As System.Windows.Forms.Label
    Friend WithEvents ButtonMotivo As System.Windows.Forms.Button
    Friend WithEvents TextBoxMotivo As System.Windows.Forms.TextBox
    Friend WithEvents LabelMotivo As System.Windows.Forms.Label
    Friend WithEvents ButtonLookupTipo As System.Windows.Forms.Button
    Friend WithEvents TextBoxTipo As System.Windows.Forms.TextBox
    Friend WithEvents LabelTipo As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Check boxes are independent, so any combination of CheckBoxAltriRischi_1 to _5 can be
    ''' checked at once.
    ''' </summary>
    Friend WithEvents CheckBoxAltriRischi_3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxAltriRischi_2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxAltriRischi_1 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' RadioButtons that share a parent container are mutually exclusive when checked by the user,
    ''' so at most one of RadioButtonRischi_0 to _5 would be selected if they sit in the same
    ''' container.
    ''' </summary>
    Friend WithEvents RadioButtonRischi_4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonRischi_3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonRischi_2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonRischi_1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonRischi_0 As System.Windows.Forms.RadioButton
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents ButtonLookupConclusioni As System.Windows.Forms.Button
    Friend WithEvents TextBoxCommenti As System.Windows.Forms.TextBox
    Friend WithEvents LabelCommenti As System.Windows.Forms.Label
    Friend WithEvents TextBoxConclusioni As System.Windows.Forms.TextBox
    Friend WithEvents LabelConclusioni As System.Windows.Forms.Label
    Friend WithEvents GroupBoxEsameObiettivo As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxAggAnamnestico As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxSintomatologia As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A MaskedTextBox's Text depends on its Mask and on the TextMaskFormat setting, so a value
    ''' read from these boxes may contain literal or prompt characters before conversion to a
    ''' number.
    ''' </summary>
    Friend WithEvents MaskedTextBoxPeso As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LabelPeso As System.Windows.Forms.Label
    Friend WithEvents MaskedTextBoxAltezza As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LabelAltezza As System.Windows.Forms.Label
    Friend WithEvents MaskedTextBoxFrequenzaCardiaca As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LabelFrequenzaCardiaca As System.Windows.Forms.Label
    ''' <summary>
    ''' Two masked boxes, PressMax and PressMin, sit beside a single label, LabelPressioneArteriosa.
    ''' </summary>
    Friend WithEvents MaskedTextBoxPressMax As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBoxPressMin As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LabelPressioneArteriosa As System.Windows.Forms.Label
    Friend WithEvents ButtonLookupAlvo As System.Windows.Forms.Button
    Friend WithEvents ButtonStampaQ As System.Windows.Forms.Button
    Friend WithEvents TextBoxConsigli As System.Windows.Forms.TextBox
    Friend WithEvents LabelConsigli As System.Windows.Forms.Label
    Friend WithEvents mnuStampa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBoxNote As System.Windows.Forms.TextBox
    Friend WithEvents LabelNote As System.Windows.Forms.Label
    Friend WithEvents TextBoxBMI As System.Windows.Forms.TextBox
    Friend WithEvents LabelBMI As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuDocumento_ApriLavoratore As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrecedenteToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SuccessivoToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalvaEsciToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents CheckBoxAltriRischi_4 As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButtonRischi_5 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBoxAltriRischi_5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxTerapiaIpertensione As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxIpertensione As System.Windows.Forms.CheckBox
    Friend WithEvents LabelPackYear As System.Windows.Forms.Label
    Friend WithEvents TextBoxPackYear As System.Windows.Forms.TextBox
    Friend WithEvents ButtonInserisciAnamPat As System.Windows.Forms.Button

    ''' <summary>
    ''' Public, so code holding a reference to the form can set these before showing it; each reads
    ''' 0 until assigned.
    ''' </summary>
    Public codice As Integer
    Public codiceLavoratore As Integer
    Public codiceModello As Integer

    ''' <summary>
    ''' Integer fields start at 0, and nothing in this part of the class assigns them.
    ''' </summary>
    Private _codiceDaSostituire As Integer

    Private _codPrev As Integer
    Private _codNext As Integer

    ''' <summary>
    ''' Starts as Nothing rather than an empty string, so a comparison or a method call on it must
    ''' allow for Nothing.
    ''' </summary>
    Private _stato As String

    ''' <summary>
    ''' These four flags start as False when the form is created.
    ''' </summary>
    Private _formAttivo As Boolean
    Private _editabile As Boolean
    Private _modificato As Boolean
    Private _recordAttivo As Boolean

    ''' <summary>
    ''' The array is Nothing until assigned, so reading its Length or looping over it before
    ''' assignment raises an exception.
    ''' </summary>
    Private _elencoEsami() As Record_Lav_Visite_Esami

    ''' <summary>
    ''' Starts as False, like the other Boolean fields.
    ''' </summary>
    Private _flagAttivaNuovoGiudizio As Boolean

End Class
