Partial Class DL_Rischio
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DL_Rischio))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.mnuDocumento = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDocumento_Modifica = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuDocumento_Esci = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.AggiornaToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.SalvaToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.SalvaNewToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.AnnullaToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ResetToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TextBoxCommenti = New System.Windows.Forms.TextBox
        Me.LabelCommenti = New System.Windows.Forms.Label
        Me.GroupBoxExtra = New System.Windows.Forms.GroupBox
        Me.MaskedTextBoxFine_12 = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBoxInizio_12 = New System.Windows.Forms.MaskedTextBox
        Me.TextBoxTempo_12 = New System.Windows.Forms.TextBox
        Me.TextBoxMetodo_12 = New System.Windows.Forms.TextBox
        Me.ButtonLookUpUM_12 = New System.Windows.Forms.Button
        Me.TextBoxUM_12 = New System.Windows.Forms.TextBox
        Me.MaskedTextBoxQtaAnno_12 = New System.Windows.Forms.MaskedTextBox
        Me.ButtonLookupNCas_12 = New System.Windows.Forms.Button
        Me.TextBoxNCas_12 = New System.Windows.Forms.TextBox
        Me.MaskedTextBoxFine_11 = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBoxInizio_11 = New System.Windows.Forms.MaskedTextBox
        Me.TextBoxTempo_11 = New System.Windows.Forms.TextBox
        Me.TextBoxMetodo_11 = New System.Windows.Forms.TextBox
        Me.ButtonLookUpUM_11 = New System.Windows.Forms.Button
        Me.TextBoxUM_11 = New System.Windows.Forms.TextBox
        Me.MaskedTextBoxQtaAnno_11 = New System.Windows.Forms.MaskedTextBox
        Me.ButtonLookupNCas_11 = New System.Windows.Forms.Button
        Me.TextBoxNCas_11 = New System.Windows.Forms.TextBox
        Me.MaskedTextBoxFine_10 = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBoxInizio_10 = New System.Windows.Forms.MaskedTextBox
        Me.TextBoxTempo_10 = New System.Windows.Forms.TextBox
        Me.TextBoxMetodo_10 = New System.Windows.Forms.TextBox
        Me.ButtonLookUpUM_10 = New System.Windows.Forms.Button
        Me.TextBoxUM_10 = New System.Windows.Forms.TextBox
        Me.MaskedTextBoxQtaAnno_10 = New System.Windows.Forms.MaskedTextBox
        Me.ButtonLookupNCas_10 = New System.Windows.Forms.Button
        Me.TextBoxNCas_10 = New System.Windows.Forms.TextBox
        Me.MaskedTextBoxFine_9 = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBoxInizio_9 = New System.Windows.Forms.MaskedTextBox
        Me.TextBoxTempo_9 = New System.Windows.Forms.TextBox
        Me.TextBoxMetodo_9 = New System.Windows.Forms.TextBox
        Me.ButtonLookUpUM_9 = New System.Windows.Forms.Button
        Me.TextBoxUM_9 = New System.Windows.Forms.TextBox
        Me.MaskedTextBoxQtaAnno_9 = New System.Windows.Forms.MaskedTextBox
        Me.ButtonLookupNCas_9 = New System.Windows.Forms.Button
        Me.TextBoxNCas_9 = New System.Windows.Forms.TextBox
        Me.MaskedTextBoxFine_8 = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBoxInizio_8 = New System.Windows.Forms.MaskedTextBox
        Me.TextBoxTempo_8 = New System.Windows.Forms.TextBox
        Me.TextBoxMetodo_8 = New System.Windows.Forms.TextBox
        Me.ButtonLookUpUM_8 = New System.Windows.Forms.Button
        Me.TextBoxUM_8 = New System.Windows.Forms.TextBox
        Me.MaskedTextBoxQtaAnno_8 = New System.Windows.Forms.MaskedTextBox
        Me.ButtonLookupNCas_8 = New System.Windows.Forms.Button
        Me.TextBoxNCas_8 = New System.Windows.Forms.TextBox
        Me.MaskedTextBoxFine_7 = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBoxInizio_7 = New System.Windows.Forms.MaskedTextBox
        Me.TextBoxTempo_7 = New System.Windows.Forms.TextBox
        Me.TextBoxMetodo_7 = New System.Windows.Forms.TextBox
        Me.ButtonLookUpUM_7 = New System.Windows.Forms.Button
        Me.TextBoxUM_7 = New System.Windows.Forms.TextBox
        Me.MaskedTextBoxQtaAnno_7 = New System.Windows.Forms.MaskedTextBox
        Me.ButtonLookupNCas_7 = New System.Windows.Forms.Button
        Me.TextBoxNCas_7 = New System.Windows.Forms.TextBox
        Me.MaskedTextBoxFine_6 = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBoxInizio_6 = New System.Windows.Forms.MaskedTextBox
        Me.TextBoxTempo_6 = New System.Windows.Forms.TextBox
        Me.TextBoxMetodo_6 = New System.Windows.Forms.TextBox
        Me.ButtonLookUpUM_6 = New System.Windows.Forms.Button
        Me.TextBoxUM_6 = New System.Windows.Forms.TextBox
        Me.MaskedTextBoxQtaAnno_6 = New System.Windows.Forms.MaskedTextBox
        Me.ButtonLookupNCas_6 = New System.Windows.Forms.Button
        Me.TextBoxNCas_6 = New System.Windows.Forms.TextBox
        Me.MaskedTextBoxFine_5 = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBoxInizio_5 = New System.Windows.Forms.MaskedTextBox
        Me.TextBoxTempo_5 = New System.Windows.Forms.TextBox
        Me.TextBoxMetodo_5 = New System.Windows.Forms.TextBox
        Me.ButtonLookUpUM_5 = New System.Windows.Forms.Button
        Me.TextBoxUM_5 = New System.Windows.Forms.TextBox
        Me.MaskedTextBoxQtaAnno_5 = New System.Windows.Forms.MaskedTextBox
        Me.ButtonLookupNCas_5 = New System.Windows.Forms.Button
        Me.TextBoxNCas_5 = New System.Windows.Forms.TextBox
        Me.MaskedTextBoxFine_4 = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBoxInizio_4 = New System.Windows.Forms.MaskedTextBox
        Me.TextBoxTempo_4 = New System.Windows.Forms.TextBox
        Me.TextBoxMetodo_4 = New System.Windows.Forms.TextBox
        Me.ButtonLookUpUM_4 = New System.Windows.Forms.Button
        Me.TextBoxUM_4 = New System.Windows.Forms.TextBox
        Me.MaskedTextBoxQtaAnno_4 = New System.Windows.Forms.MaskedTextBox
        Me.ButtonLookupNCas_4 = New System.Windows.Forms.Button
        Me.TextBoxNCas_4 = New System.Windows.Forms.TextBox
        Me.MaskedTextBoxFine_3 = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBoxInizio_3 = New System.Windows.Forms.MaskedTextBox
        Me.TextBoxTempo_3 = New System.Windows.Forms.TextBox
        Me.TextBoxMetodo_3 = New System.Windows.Forms.TextBox
        Me.ButtonLookUpUM_3 = New System.Windows.Forms.Button
        Me.TextBoxUM_3 = New System.Windows.Forms.TextBox
        Me.MaskedTextBoxQtaAnno_3 = New System.Windows.Forms.MaskedTextBox
        Me.ButtonLookupNCas_3 = New System.Windows.Forms.Button
        Me.TextBoxNCas_3 = New System.Windows.Forms.TextBox
        Me.MaskedTextBoxFine_2 = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBoxInizio_2 = New System.Windows.Forms.MaskedTextBox
        Me.TextBoxTempo_2 = New System.Windows.Forms.TextBox
        Me.TextBoxMetodo_2 = New System.Windows.Forms.TextBox
        Me.ButtonLookUpUM_2 = New System.Windows.Forms.Button
        Me.TextBoxUM_2 = New System.Windows.Forms.TextBox
        Me.MaskedTextBoxQtaAnno_2 = New System.Windows.Forms.MaskedTextBox
        Me.ButtonLookupNCas_2 = New System.Windows.Forms.Button
        Me.TextBoxNCas_2 = New System.Windows.Forms.TextBox
        Me.LabelF9 = New System.Windows.Forms.Label
        Me.MaskedTextBoxFine_1 = New System.Windows.Forms.MaskedTextBox
        Me.LabelFine = New System.Windows.Forms.Label
        Me.MaskedTextBoxInizio_1 = New System.Windows.Forms.MaskedTextBox
        Me.LabelInizio = New System.Windows.Forms.Label
        Me.TextBoxTempo_1 = New System.Windows.Forms.TextBox
        Me.LabelTempo = New System.Windows.Forms.Label
        Me.TextBoxMetodo_1 = New System.Windows.Forms.TextBox
        Me.LabelMetodo = New System.Windows.Forms.Label
        Me.ButtonLookUpUM_1 = New System.Windows.Forms.Button
        Me.TextBoxUM_1 = New System.Windows.Forms.TextBox
        Me.LabelUM_ = New System.Windows.Forms.Label
        Me.MaskedTextBoxQtaAnno_1 = New System.Windows.Forms.MaskedTextBox
        Me.LabelQtaAnno = New System.Windows.Forms.Label
        Me.ButtonLookupNCas_1 = New System.Windows.Forms.Button
        Me.TextBoxNCas_1 = New System.Windows.Forms.TextBox
        Me.LabelColonna1 = New System.Windows.Forms.Label
        Me.RadioButtonTipoAgente_2 = New System.Windows.Forms.RadioButton
        Me.RadioButtonTipoAgente_1 = New System.Windows.Forms.RadioButton
        Me.RadioButtonTipoAgente_0 = New System.Windows.Forms.RadioButton
        Me.CheckBoxChimico = New System.Windows.Forms.CheckBox
        Me.CheckBoxCancerogeno = New System.Windows.Forms.CheckBox
        Me.MaskedTextBoxData = New System.Windows.Forms.MaskedTextBox
        Me.LabelData = New System.Windows.Forms.Label
        Me.ButtonLookUpStima = New System.Windows.Forms.Button
        Me.TextBoxStima = New System.Windows.Forms.TextBox
        Me.LabelStima = New System.Windows.Forms.Label
        Me.ButtonLookupUM = New System.Windows.Forms.Button
        Me.TextBoxUM = New System.Windows.Forms.TextBox
        Me.LabelUM = New System.Windows.Forms.Label
        Me.MaskedTextBoxMisura = New System.Windows.Forms.MaskedTextBox
        Me.LabelMisura = New System.Windows.Forms.Label
        Me.ButtonLookupRischio = New System.Windows.Forms.Button
        Me.TextBoxRischio = New System.Windows.Forms.TextBox
        Me.LabelRischio = New System.Windows.Forms.Label
        Me.CheckBoxBiologico = New System.Windows.Forms.CheckBox
        Me.CheckBoxMutageno = New System.Windows.Forms.CheckBox
        Me.CheckBoxPosturale = New System.Windows.Forms.CheckBox
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBoxExtra.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDocumento})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(792, 24)
        Me.MenuStrip1.TabIndex = 7
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuDocumento
        '
        Me.mnuDocumento.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDocumento_Modifica, Me.ToolStripSeparator1, Me.mnuDocumento_Esci})
        Me.mnuDocumento.Name = "mnuDocumento"
        Me.mnuDocumento.Size = New System.Drawing.Size(73, 20)
        Me.mnuDocumento.Text = "Documento"
        '
        'mnuDocumento_Modifica
        '
        Me.mnuDocumento_Modifica.Name = "mnuDocumento_Modifica"
        Me.mnuDocumento_Modifica.Size = New System.Drawing.Size(144, 22)
        Me.mnuDocumento_Modifica.Text = "Modifica"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(141, 6)
        '
        'mnuDocumento_Esci
        '
        Me.mnuDocumento_Esci.Name = "mnuDocumento_Esci"
        Me.mnuDocumento_Esci.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuDocumento_Esci.Size = New System.Drawing.Size(144, 22)
        Me.mnuDocumento_Esci.Text = "Esci"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AggiornaToolStripButton, Me.ToolStripSeparator2, Me.SalvaToolStripButton, Me.SalvaNewToolStripButton, Me.AnnullaToolStripButton, Me.ResetToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(792, 25)
        Me.ToolStrip1.TabIndex = 8
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'AggiornaToolStripButton
        '
        Me.AggiornaToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AggiornaToolStripButton.Image = CType(resources.GetObject("AggiornaToolStripButton.Image"), System.Drawing.Image)
        Me.AggiornaToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AggiornaToolStripButton.Name = "AggiornaToolStripButton"
        Me.AggiornaToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.AggiornaToolStripButton.Text = "Aggiorna"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'SalvaToolStripButton
        '
        Me.SalvaToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SalvaToolStripButton.Image = CType(resources.GetObject("SalvaToolStripButton.Image"), System.Drawing.Image)
        Me.SalvaToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SalvaToolStripButton.Name = "SalvaToolStripButton"
        Me.SalvaToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.SalvaToolStripButton.Text = "Salva"
        '
        'SalvaNewToolStripButton
        '
        Me.SalvaNewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SalvaNewToolStripButton.Image = CType(resources.GetObject("SalvaNewToolStripButton.Image"), System.Drawing.Image)
        Me.SalvaNewToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SalvaNewToolStripButton.Name = "SalvaNewToolStripButton"
        Me.SalvaNewToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.SalvaNewToolStripButton.Text = "Salva + Nuovo"
        '
        'AnnullaToolStripButton
        '
        Me.AnnullaToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AnnullaToolStripButton.Image = CType(resources.GetObject("AnnullaToolStripButton.Image"), System.Drawing.Image)
        Me.AnnullaToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AnnullaToolStripButton.Name = "AnnullaToolStripButton"
        Me.AnnullaToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.AnnullaToolStripButton.Text = "Annulla"
        '
        'ResetToolStripButton
        '
        Me.ResetToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ResetToolStripButton.Image = CType(resources.GetObject("ResetToolStripButton.Image"), System.Drawing.Image)
        Me.ResetToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ResetToolStripButton.Name = "ResetToolStripButton"
        Me.ResetToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.ResetToolStripButton.Text = "Reset"
        '
        'MenuStrip2
        '
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(601, 24)
        Me.MenuStrip2.TabIndex = 9
        Me.MenuStrip2.Text = "MenuStrip2"
        Me.MenuStrip2.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = True
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.CheckBoxPosturale)
        Me.Panel1.Controls.Add(Me.CheckBoxMutageno)
        Me.Panel1.Controls.Add(Me.CheckBoxBiologico)
        Me.Panel1.Controls.Add(Me.TextBoxCommenti)
        Me.Panel1.Controls.Add(Me.LabelCommenti)
        Me.Panel1.Controls.Add(Me.GroupBoxExtra)
        Me.Panel1.Controls.Add(Me.CheckBoxChimico)
        Me.Panel1.Controls.Add(Me.CheckBoxCancerogeno)
        Me.Panel1.Controls.Add(Me.MaskedTextBoxData)
        Me.Panel1.Controls.Add(Me.LabelData)
        Me.Panel1.Controls.Add(Me.ButtonLookUpStima)
        Me.Panel1.Controls.Add(Me.TextBoxStima)
        Me.Panel1.Controls.Add(Me.LabelStima)
        Me.Panel1.Controls.Add(Me.ButtonLookupUM)
        Me.Panel1.Controls.Add(Me.TextBoxUM)
        Me.Panel1.Controls.Add(Me.LabelUM)
        Me.Panel1.Controls.Add(Me.MaskedTextBoxMisura)
        Me.Panel1.Controls.Add(Me.LabelMisura)
        Me.Panel1.Controls.Add(Me.ButtonLookupRischio)
        Me.Panel1.Controls.Add(Me.TextBoxRischio)
        Me.Panel1.Controls.Add(Me.LabelRischio)
        Me.Panel1.Location = New System.Drawing.Point(0, 52)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(792, 582)
        Me.Panel1.TabIndex = 10
        '
        'TextBoxCommenti
        '
        Me.TextBoxCommenti.Location = New System.Drawing.Point(3, 499)
        Me.TextBoxCommenti.MaxLength = 1000
        Me.TextBoxCommenti.Multiline = True
        Me.TextBoxCommenti.Name = "TextBoxCommenti"
        Me.TextBoxCommenti.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxCommenti.Size = New System.Drawing.Size(760, 65)
        Me.TextBoxCommenti.TabIndex = 59
        '
        'LabelCommenti
        '
        Me.LabelCommenti.AutoSize = True
        Me.LabelCommenti.Location = New System.Drawing.Point(3, 483)
        Me.LabelCommenti.Name = "LabelCommenti"
        Me.LabelCommenti.Size = New System.Drawing.Size(30, 13)
        Me.LabelCommenti.TabIndex = 60
        Me.LabelCommenti.Text = "Note"
        '
        'GroupBoxExtra
        '
        Me.GroupBoxExtra.Controls.Add(Me.MaskedTextBoxFine_12)
        Me.GroupBoxExtra.Controls.Add(Me.MaskedTextBoxInizio_12)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxTempo_12)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxMetodo_12)
        Me.GroupBoxExtra.Controls.Add(Me.ButtonLookUpUM_12)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxUM_12)
        Me.GroupBoxExtra.Controls.Add(Me.MaskedTextBoxQtaAnno_12)
        Me.GroupBoxExtra.Controls.Add(Me.ButtonLookupNCas_12)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxNCas_12)
        Me.GroupBoxExtra.Controls.Add(Me.MaskedTextBoxFine_11)
        Me.GroupBoxExtra.Controls.Add(Me.MaskedTextBoxInizio_11)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxTempo_11)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxMetodo_11)
        Me.GroupBoxExtra.Controls.Add(Me.ButtonLookUpUM_11)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxUM_11)
        Me.GroupBoxExtra.Controls.Add(Me.MaskedTextBoxQtaAnno_11)
        Me.GroupBoxExtra.Controls.Add(Me.ButtonLookupNCas_11)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxNCas_11)
        Me.GroupBoxExtra.Controls.Add(Me.MaskedTextBoxFine_10)
        Me.GroupBoxExtra.Controls.Add(Me.MaskedTextBoxInizio_10)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxTempo_10)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxMetodo_10)
        Me.GroupBoxExtra.Controls.Add(Me.ButtonLookUpUM_10)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxUM_10)
        Me.GroupBoxExtra.Controls.Add(Me.MaskedTextBoxQtaAnno_10)
        Me.GroupBoxExtra.Controls.Add(Me.ButtonLookupNCas_10)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxNCas_10)
        Me.GroupBoxExtra.Controls.Add(Me.MaskedTextBoxFine_9)
        Me.GroupBoxExtra.Controls.Add(Me.MaskedTextBoxInizio_9)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxTempo_9)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxMetodo_9)
        Me.GroupBoxExtra.Controls.Add(Me.ButtonLookUpUM_9)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxUM_9)
        Me.GroupBoxExtra.Controls.Add(Me.MaskedTextBoxQtaAnno_9)
        Me.GroupBoxExtra.Controls.Add(Me.ButtonLookupNCas_9)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxNCas_9)
        Me.GroupBoxExtra.Controls.Add(Me.MaskedTextBoxFine_8)
        Me.GroupBoxExtra.Controls.Add(Me.MaskedTextBoxInizio_8)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxTempo_8)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxMetodo_8)
        Me.GroupBoxExtra.Controls.Add(Me.ButtonLookUpUM_8)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxUM_8)
        Me.GroupBoxExtra.Controls.Add(Me.MaskedTextBoxQtaAnno_8)
        Me.GroupBoxExtra.Controls.Add(Me.ButtonLookupNCas_8)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxNCas_8)
        Me.GroupBoxExtra.Controls.Add(Me.MaskedTextBoxFine_7)
        Me.GroupBoxExtra.Controls.Add(Me.MaskedTextBoxInizio_7)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxTempo_7)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxMetodo_7)
        Me.GroupBoxExtra.Controls.Add(Me.ButtonLookUpUM_7)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxUM_7)
        Me.GroupBoxExtra.Controls.Add(Me.MaskedTextBoxQtaAnno_7)
        Me.GroupBoxExtra.Controls.Add(Me.ButtonLookupNCas_7)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxNCas_7)
        Me.GroupBoxExtra.Controls.Add(Me.MaskedTextBoxFine_6)
        Me.GroupBoxExtra.Controls.Add(Me.MaskedTextBoxInizio_6)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxTempo_6)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxMetodo_6)
        Me.GroupBoxExtra.Controls.Add(Me.ButtonLookUpUM_6)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxUM_6)
        Me.GroupBoxExtra.Controls.Add(Me.MaskedTextBoxQtaAnno_6)
        Me.GroupBoxExtra.Controls.Add(Me.ButtonLookupNCas_6)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxNCas_6)
        Me.GroupBoxExtra.Controls.Add(Me.MaskedTextBoxFine_5)
        Me.GroupBoxExtra.Controls.Add(Me.MaskedTextBoxInizio_5)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxTempo_5)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxMetodo_5)
        Me.GroupBoxExtra.Controls.Add(Me.ButtonLookUpUM_5)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxUM_5)
        Me.GroupBoxExtra.Controls.Add(Me.MaskedTextBoxQtaAnno_5)
        Me.GroupBoxExtra.Controls.Add(Me.ButtonLookupNCas_5)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxNCas_5)
        Me.GroupBoxExtra.Controls.Add(Me.MaskedTextBoxFine_4)
        Me.GroupBoxExtra.Controls.Add(Me.MaskedTextBoxInizio_4)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxTempo_4)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxMetodo_4)
        Me.GroupBoxExtra.Controls.Add(Me.ButtonLookUpUM_4)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxUM_4)
        Me.GroupBoxExtra.Controls.Add(Me.MaskedTextBoxQtaAnno_4)
        Me.GroupBoxExtra.Controls.Add(Me.ButtonLookupNCas_4)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxNCas_4)
        Me.GroupBoxExtra.Controls.Add(Me.MaskedTextBoxFine_3)
        Me.GroupBoxExtra.Controls.Add(Me.MaskedTextBoxInizio_3)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxTempo_3)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxMetodo_3)
        Me.GroupBoxExtra.Controls.Add(Me.ButtonLookUpUM_3)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxUM_3)
        Me.GroupBoxExtra.Controls.Add(Me.MaskedTextBoxQtaAnno_3)
        Me.GroupBoxExtra.Controls.Add(Me.ButtonLookupNCas_3)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxNCas_3)
        Me.GroupBoxExtra.Controls.Add(Me.MaskedTextBoxFine_2)
        Me.GroupBoxExtra.Controls.Add(Me.MaskedTextBoxInizio_2)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxTempo_2)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxMetodo_2)
        Me.GroupBoxExtra.Controls.Add(Me.ButtonLookUpUM_2)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxUM_2)
        Me.GroupBoxExtra.Controls.Add(Me.MaskedTextBoxQtaAnno_2)
        Me.GroupBoxExtra.Controls.Add(Me.ButtonLookupNCas_2)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxNCas_2)
        Me.GroupBoxExtra.Controls.Add(Me.LabelF9)
        Me.GroupBoxExtra.Controls.Add(Me.MaskedTextBoxFine_1)
        Me.GroupBoxExtra.Controls.Add(Me.LabelFine)
        Me.GroupBoxExtra.Controls.Add(Me.MaskedTextBoxInizio_1)
        Me.GroupBoxExtra.Controls.Add(Me.LabelInizio)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxTempo_1)
        Me.GroupBoxExtra.Controls.Add(Me.LabelTempo)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxMetodo_1)
        Me.GroupBoxExtra.Controls.Add(Me.LabelMetodo)
        Me.GroupBoxExtra.Controls.Add(Me.ButtonLookUpUM_1)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxUM_1)
        Me.GroupBoxExtra.Controls.Add(Me.LabelUM_)
        Me.GroupBoxExtra.Controls.Add(Me.MaskedTextBoxQtaAnno_1)
        Me.GroupBoxExtra.Controls.Add(Me.LabelQtaAnno)
        Me.GroupBoxExtra.Controls.Add(Me.ButtonLookupNCas_1)
        Me.GroupBoxExtra.Controls.Add(Me.TextBoxNCas_1)
        Me.GroupBoxExtra.Controls.Add(Me.LabelColonna1)
        Me.GroupBoxExtra.Controls.Add(Me.RadioButtonTipoAgente_2)
        Me.GroupBoxExtra.Controls.Add(Me.RadioButtonTipoAgente_1)
        Me.GroupBoxExtra.Controls.Add(Me.RadioButtonTipoAgente_0)
        Me.GroupBoxExtra.Location = New System.Drawing.Point(3, 109)
        Me.GroupBoxExtra.Name = "GroupBoxExtra"
        Me.GroupBoxExtra.Size = New System.Drawing.Size(760, 369)
        Me.GroupBoxExtra.TabIndex = 58
        Me.GroupBoxExtra.TabStop = False
        '
        'MaskedTextBoxFine_12
        '
        Me.MaskedTextBoxFine_12.HidePromptOnLeave = True
        Me.MaskedTextBoxFine_12.Location = New System.Drawing.Point(667, 337)
        Me.MaskedTextBoxFine_12.Mask = "00/00/0000"
        Me.MaskedTextBoxFine_12.Name = "MaskedTextBoxFine_12"
        Me.MaskedTextBoxFine_12.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxFine_12.Size = New System.Drawing.Size(80, 20)
        Me.MaskedTextBoxFine_12.TabIndex = 159
        Me.MaskedTextBoxFine_12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBoxFine_12.ValidatingType = GetType(Date)
        '
        'MaskedTextBoxInizio_12
        '
        Me.MaskedTextBoxInizio_12.HidePromptOnLeave = True
        Me.MaskedTextBoxInizio_12.Location = New System.Drawing.Point(586, 337)
        Me.MaskedTextBoxInizio_12.Mask = "00/00/0000"
        Me.MaskedTextBoxInizio_12.Name = "MaskedTextBoxInizio_12"
        Me.MaskedTextBoxInizio_12.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxInizio_12.Size = New System.Drawing.Size(80, 20)
        Me.MaskedTextBoxInizio_12.TabIndex = 158
        Me.MaskedTextBoxInizio_12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBoxInizio_12.ValidatingType = GetType(Date)
        '
        'TextBoxTempo_12
        '
        Me.TextBoxTempo_12.Location = New System.Drawing.Point(510, 337)
        Me.TextBoxTempo_12.MaxLength = 10
        Me.TextBoxTempo_12.Name = "TextBoxTempo_12"
        Me.TextBoxTempo_12.Size = New System.Drawing.Size(76, 20)
        Me.TextBoxTempo_12.TabIndex = 157
        '
        'TextBoxMetodo_12
        '
        Me.TextBoxMetodo_12.Location = New System.Drawing.Point(371, 337)
        Me.TextBoxMetodo_12.MaxLength = 20
        Me.TextBoxMetodo_12.Name = "TextBoxMetodo_12"
        Me.TextBoxMetodo_12.Size = New System.Drawing.Size(139, 20)
        Me.TextBoxMetodo_12.TabIndex = 156
        '
        'ButtonLookUpUM_12
        '
        Me.ButtonLookUpUM_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookUpUM_12.Location = New System.Drawing.Point(349, 337)
        Me.ButtonLookUpUM_12.Name = "ButtonLookUpUM_12"
        Me.ButtonLookUpUM_12.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookUpUM_12.TabIndex = 155
        Me.ButtonLookUpUM_12.Text = ",,,"
        Me.ButtonLookUpUM_12.UseVisualStyleBackColor = True
        '
        'TextBoxUM_12
        '
        Me.TextBoxUM_12.Location = New System.Drawing.Point(272, 337)
        Me.TextBoxUM_12.MaxLength = 10
        Me.TextBoxUM_12.Name = "TextBoxUM_12"
        Me.TextBoxUM_12.Size = New System.Drawing.Size(76, 20)
        Me.TextBoxUM_12.TabIndex = 154
        '
        'MaskedTextBoxQtaAnno_12
        '
        Me.MaskedTextBoxQtaAnno_12.BeepOnError = True
        Me.MaskedTextBoxQtaAnno_12.HidePromptOnLeave = True
        Me.MaskedTextBoxQtaAnno_12.Location = New System.Drawing.Point(172, 337)
        Me.MaskedTextBoxQtaAnno_12.Name = "MaskedTextBoxQtaAnno_12"
        Me.MaskedTextBoxQtaAnno_12.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxQtaAnno_12.Size = New System.Drawing.Size(100, 20)
        Me.MaskedTextBoxQtaAnno_12.TabIndex = 153
        Me.MaskedTextBoxQtaAnno_12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonLookupNCas_12
        '
        Me.ButtonLookupNCas_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupNCas_12.Location = New System.Drawing.Point(150, 337)
        Me.ButtonLookupNCas_12.Name = "ButtonLookupNCas_12"
        Me.ButtonLookupNCas_12.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupNCas_12.TabIndex = 152
        Me.ButtonLookupNCas_12.Text = ",,,"
        Me.ButtonLookupNCas_12.UseVisualStyleBackColor = True
        '
        'TextBoxNCas_12
        '
        Me.TextBoxNCas_12.Location = New System.Drawing.Point(10, 337)
        Me.TextBoxNCas_12.MaxLength = 20
        Me.TextBoxNCas_12.Name = "TextBoxNCas_12"
        Me.TextBoxNCas_12.Size = New System.Drawing.Size(139, 20)
        Me.TextBoxNCas_12.TabIndex = 151
        '
        'MaskedTextBoxFine_11
        '
        Me.MaskedTextBoxFine_11.HidePromptOnLeave = True
        Me.MaskedTextBoxFine_11.Location = New System.Drawing.Point(667, 311)
        Me.MaskedTextBoxFine_11.Mask = "00/00/0000"
        Me.MaskedTextBoxFine_11.Name = "MaskedTextBoxFine_11"
        Me.MaskedTextBoxFine_11.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxFine_11.Size = New System.Drawing.Size(80, 20)
        Me.MaskedTextBoxFine_11.TabIndex = 150
        Me.MaskedTextBoxFine_11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBoxFine_11.ValidatingType = GetType(Date)
        '
        'MaskedTextBoxInizio_11
        '
        Me.MaskedTextBoxInizio_11.HidePromptOnLeave = True
        Me.MaskedTextBoxInizio_11.Location = New System.Drawing.Point(586, 311)
        Me.MaskedTextBoxInizio_11.Mask = "00/00/0000"
        Me.MaskedTextBoxInizio_11.Name = "MaskedTextBoxInizio_11"
        Me.MaskedTextBoxInizio_11.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxInizio_11.Size = New System.Drawing.Size(80, 20)
        Me.MaskedTextBoxInizio_11.TabIndex = 149
        Me.MaskedTextBoxInizio_11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBoxInizio_11.ValidatingType = GetType(Date)
        '
        'TextBoxTempo_11
        '
        Me.TextBoxTempo_11.Location = New System.Drawing.Point(510, 311)
        Me.TextBoxTempo_11.MaxLength = 10
        Me.TextBoxTempo_11.Name = "TextBoxTempo_11"
        Me.TextBoxTempo_11.Size = New System.Drawing.Size(76, 20)
        Me.TextBoxTempo_11.TabIndex = 148
        '
        'TextBoxMetodo_11
        '
        Me.TextBoxMetodo_11.Location = New System.Drawing.Point(371, 311)
        Me.TextBoxMetodo_11.MaxLength = 20
        Me.TextBoxMetodo_11.Name = "TextBoxMetodo_11"
        Me.TextBoxMetodo_11.Size = New System.Drawing.Size(139, 20)
        Me.TextBoxMetodo_11.TabIndex = 147
        '
        'ButtonLookUpUM_11
        '
        Me.ButtonLookUpUM_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookUpUM_11.Location = New System.Drawing.Point(349, 311)
        Me.ButtonLookUpUM_11.Name = "ButtonLookUpUM_11"
        Me.ButtonLookUpUM_11.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookUpUM_11.TabIndex = 146
        Me.ButtonLookUpUM_11.Text = ",,,"
        Me.ButtonLookUpUM_11.UseVisualStyleBackColor = True
        '
        'TextBoxUM_11
        '
        Me.TextBoxUM_11.Location = New System.Drawing.Point(272, 311)
        Me.TextBoxUM_11.MaxLength = 10
        Me.TextBoxUM_11.Name = "TextBoxUM_11"
        Me.TextBoxUM_11.Size = New System.Drawing.Size(76, 20)
        Me.TextBoxUM_11.TabIndex = 145
        '
        'MaskedTextBoxQtaAnno_11
        '
        Me.MaskedTextBoxQtaAnno_11.BeepOnError = True
        Me.MaskedTextBoxQtaAnno_11.HidePromptOnLeave = True
        Me.MaskedTextBoxQtaAnno_11.Location = New System.Drawing.Point(172, 311)
        Me.MaskedTextBoxQtaAnno_11.Name = "MaskedTextBoxQtaAnno_11"
        Me.MaskedTextBoxQtaAnno_11.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxQtaAnno_11.Size = New System.Drawing.Size(100, 20)
        Me.MaskedTextBoxQtaAnno_11.TabIndex = 144
        Me.MaskedTextBoxQtaAnno_11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonLookupNCas_11
        '
        Me.ButtonLookupNCas_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupNCas_11.Location = New System.Drawing.Point(150, 311)
        Me.ButtonLookupNCas_11.Name = "ButtonLookupNCas_11"
        Me.ButtonLookupNCas_11.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupNCas_11.TabIndex = 143
        Me.ButtonLookupNCas_11.Text = ",,,"
        Me.ButtonLookupNCas_11.UseVisualStyleBackColor = True
        '
        'TextBoxNCas_11
        '
        Me.TextBoxNCas_11.Location = New System.Drawing.Point(10, 311)
        Me.TextBoxNCas_11.MaxLength = 20
        Me.TextBoxNCas_11.Name = "TextBoxNCas_11"
        Me.TextBoxNCas_11.Size = New System.Drawing.Size(139, 20)
        Me.TextBoxNCas_11.TabIndex = 142
        '
        'MaskedTextBoxFine_10
        '
        Me.MaskedTextBoxFine_10.HidePromptOnLeave = True
        Me.MaskedTextBoxFine_10.Location = New System.Drawing.Point(667, 285)
        Me.MaskedTextBoxFine_10.Mask = "00/00/0000"
        Me.MaskedTextBoxFine_10.Name = "MaskedTextBoxFine_10"
        Me.MaskedTextBoxFine_10.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxFine_10.Size = New System.Drawing.Size(80, 20)
        Me.MaskedTextBoxFine_10.TabIndex = 141
        Me.MaskedTextBoxFine_10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBoxFine_10.ValidatingType = GetType(Date)
        '
        'MaskedTextBoxInizio_10
        '
        Me.MaskedTextBoxInizio_10.HidePromptOnLeave = True
        Me.MaskedTextBoxInizio_10.Location = New System.Drawing.Point(586, 285)
        Me.MaskedTextBoxInizio_10.Mask = "00/00/0000"
        Me.MaskedTextBoxInizio_10.Name = "MaskedTextBoxInizio_10"
        Me.MaskedTextBoxInizio_10.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxInizio_10.Size = New System.Drawing.Size(80, 20)
        Me.MaskedTextBoxInizio_10.TabIndex = 140
        Me.MaskedTextBoxInizio_10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBoxInizio_10.ValidatingType = GetType(Date)
        '
        'TextBoxTempo_10
        '
        Me.TextBoxTempo_10.Location = New System.Drawing.Point(510, 285)
        Me.TextBoxTempo_10.MaxLength = 10
        Me.TextBoxTempo_10.Name = "TextBoxTempo_10"
        Me.TextBoxTempo_10.Size = New System.Drawing.Size(76, 20)
        Me.TextBoxTempo_10.TabIndex = 139
        '
        'TextBoxMetodo_10
        '
        Me.TextBoxMetodo_10.Location = New System.Drawing.Point(371, 285)
        Me.TextBoxMetodo_10.MaxLength = 20
        Me.TextBoxMetodo_10.Name = "TextBoxMetodo_10"
        Me.TextBoxMetodo_10.Size = New System.Drawing.Size(139, 20)
        Me.TextBoxMetodo_10.TabIndex = 138
        '
        'ButtonLookUpUM_10
        '
        Me.ButtonLookUpUM_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookUpUM_10.Location = New System.Drawing.Point(349, 285)
        Me.ButtonLookUpUM_10.Name = "ButtonLookUpUM_10"
        Me.ButtonLookUpUM_10.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookUpUM_10.TabIndex = 137
        Me.ButtonLookUpUM_10.Text = ",,,"
        Me.ButtonLookUpUM_10.UseVisualStyleBackColor = True
        '
        'TextBoxUM_10
        '
        Me.TextBoxUM_10.Location = New System.Drawing.Point(272, 285)
        Me.TextBoxUM_10.MaxLength = 10
        Me.TextBoxUM_10.Name = "TextBoxUM_10"
        Me.TextBoxUM_10.Size = New System.Drawing.Size(76, 20)
        Me.TextBoxUM_10.TabIndex = 136
        '
        'MaskedTextBoxQtaAnno_10
        '
        Me.MaskedTextBoxQtaAnno_10.BeepOnError = True
        Me.MaskedTextBoxQtaAnno_10.HidePromptOnLeave = True
        Me.MaskedTextBoxQtaAnno_10.Location = New System.Drawing.Point(172, 285)
        Me.MaskedTextBoxQtaAnno_10.Name = "MaskedTextBoxQtaAnno_10"
        Me.MaskedTextBoxQtaAnno_10.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxQtaAnno_10.Size = New System.Drawing.Size(100, 20)
        Me.MaskedTextBoxQtaAnno_10.TabIndex = 135
        Me.MaskedTextBoxQtaAnno_10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonLookupNCas_10
        '
        Me.ButtonLookupNCas_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupNCas_10.Location = New System.Drawing.Point(150, 285)
        Me.ButtonLookupNCas_10.Name = "ButtonLookupNCas_10"
        Me.ButtonLookupNCas_10.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupNCas_10.TabIndex = 134
        Me.ButtonLookupNCas_10.Text = ",,,"
        Me.ButtonLookupNCas_10.UseVisualStyleBackColor = True
        '
        'TextBoxNCas_10
        '
        Me.TextBoxNCas_10.Location = New System.Drawing.Point(10, 285)
        Me.TextBoxNCas_10.MaxLength = 20
        Me.TextBoxNCas_10.Name = "TextBoxNCas_10"
        Me.TextBoxNCas_10.Size = New System.Drawing.Size(139, 20)
        Me.TextBoxNCas_10.TabIndex = 133
        '
        'MaskedTextBoxFine_9
        '
        Me.MaskedTextBoxFine_9.HidePromptOnLeave = True
        Me.MaskedTextBoxFine_9.Location = New System.Drawing.Point(667, 259)
        Me.MaskedTextBoxFine_9.Mask = "00/00/0000"
        Me.MaskedTextBoxFine_9.Name = "MaskedTextBoxFine_9"
        Me.MaskedTextBoxFine_9.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxFine_9.Size = New System.Drawing.Size(80, 20)
        Me.MaskedTextBoxFine_9.TabIndex = 132
        Me.MaskedTextBoxFine_9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBoxFine_9.ValidatingType = GetType(Date)
        '
        'MaskedTextBoxInizio_9
        '
        Me.MaskedTextBoxInizio_9.HidePromptOnLeave = True
        Me.MaskedTextBoxInizio_9.Location = New System.Drawing.Point(586, 259)
        Me.MaskedTextBoxInizio_9.Mask = "00/00/0000"
        Me.MaskedTextBoxInizio_9.Name = "MaskedTextBoxInizio_9"
        Me.MaskedTextBoxInizio_9.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxInizio_9.Size = New System.Drawing.Size(80, 20)
        Me.MaskedTextBoxInizio_9.TabIndex = 131
        Me.MaskedTextBoxInizio_9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBoxInizio_9.ValidatingType = GetType(Date)
        '
        'TextBoxTempo_9
        '
        Me.TextBoxTempo_9.Location = New System.Drawing.Point(510, 259)
        Me.TextBoxTempo_9.MaxLength = 10
        Me.TextBoxTempo_9.Name = "TextBoxTempo_9"
        Me.TextBoxTempo_9.Size = New System.Drawing.Size(76, 20)
        Me.TextBoxTempo_9.TabIndex = 130
        '
        'TextBoxMetodo_9
        '
        Me.TextBoxMetodo_9.Location = New System.Drawing.Point(371, 259)
        Me.TextBoxMetodo_9.MaxLength = 20
        Me.TextBoxMetodo_9.Name = "TextBoxMetodo_9"
        Me.TextBoxMetodo_9.Size = New System.Drawing.Size(139, 20)
        Me.TextBoxMetodo_9.TabIndex = 129
        '
        'ButtonLookUpUM_9
        '
        Me.ButtonLookUpUM_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookUpUM_9.Location = New System.Drawing.Point(349, 259)
        Me.ButtonLookUpUM_9.Name = "ButtonLookUpUM_9"
        Me.ButtonLookUpUM_9.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookUpUM_9.TabIndex = 128
        Me.ButtonLookUpUM_9.Text = ",,,"
        Me.ButtonLookUpUM_9.UseVisualStyleBackColor = True
        '
        'TextBoxUM_9
        '
        Me.TextBoxUM_9.Location = New System.Drawing.Point(272, 259)
        Me.TextBoxUM_9.MaxLength = 10
        Me.TextBoxUM_9.Name = "TextBoxUM_9"
        Me.TextBoxUM_9.Size = New System.Drawing.Size(76, 20)
        Me.TextBoxUM_9.TabIndex = 127
        '
        'MaskedTextBoxQtaAnno_9
        '
        Me.MaskedTextBoxQtaAnno_9.BeepOnError = True
        Me.MaskedTextBoxQtaAnno_9.HidePromptOnLeave = True
        Me.MaskedTextBoxQtaAnno_9.Location = New System.Drawing.Point(172, 259)
        Me.MaskedTextBoxQtaAnno_9.Name = "MaskedTextBoxQtaAnno_9"
        Me.MaskedTextBoxQtaAnno_9.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxQtaAnno_9.Size = New System.Drawing.Size(100, 20)
        Me.MaskedTextBoxQtaAnno_9.TabIndex = 126
        Me.MaskedTextBoxQtaAnno_9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonLookupNCas_9
        '
        Me.ButtonLookupNCas_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupNCas_9.Location = New System.Drawing.Point(150, 259)
        Me.ButtonLookupNCas_9.Name = "ButtonLookupNCas_9"
        Me.ButtonLookupNCas_9.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupNCas_9.TabIndex = 125
        Me.ButtonLookupNCas_9.Text = ",,,"
        Me.ButtonLookupNCas_9.UseVisualStyleBackColor = True
        '
        'TextBoxNCas_9
        '
        Me.TextBoxNCas_9.Location = New System.Drawing.Point(10, 259)
        Me.TextBoxNCas_9.MaxLength = 20
        Me.TextBoxNCas_9.Name = "TextBoxNCas_9"
        Me.TextBoxNCas_9.Size = New System.Drawing.Size(139, 20)
        Me.TextBoxNCas_9.TabIndex = 124
        '
        'MaskedTextBoxFine_8
        '
        Me.MaskedTextBoxFine_8.HidePromptOnLeave = True
        Me.MaskedTextBoxFine_8.Location = New System.Drawing.Point(667, 233)
        Me.MaskedTextBoxFine_8.Mask = "00/00/0000"
        Me.MaskedTextBoxFine_8.Name = "MaskedTextBoxFine_8"
        Me.MaskedTextBoxFine_8.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxFine_8.Size = New System.Drawing.Size(80, 20)
        Me.MaskedTextBoxFine_8.TabIndex = 123
        Me.MaskedTextBoxFine_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBoxFine_8.ValidatingType = GetType(Date)
        '
        'MaskedTextBoxInizio_8
        '
        Me.MaskedTextBoxInizio_8.HidePromptOnLeave = True
        Me.MaskedTextBoxInizio_8.Location = New System.Drawing.Point(586, 233)
        Me.MaskedTextBoxInizio_8.Mask = "00/00/0000"
        Me.MaskedTextBoxInizio_8.Name = "MaskedTextBoxInizio_8"
        Me.MaskedTextBoxInizio_8.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxInizio_8.Size = New System.Drawing.Size(80, 20)
        Me.MaskedTextBoxInizio_8.TabIndex = 122
        Me.MaskedTextBoxInizio_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBoxInizio_8.ValidatingType = GetType(Date)
        '
        'TextBoxTempo_8
        '
        Me.TextBoxTempo_8.Location = New System.Drawing.Point(510, 233)
        Me.TextBoxTempo_8.MaxLength = 10
        Me.TextBoxTempo_8.Name = "TextBoxTempo_8"
        Me.TextBoxTempo_8.Size = New System.Drawing.Size(76, 20)
        Me.TextBoxTempo_8.TabIndex = 121
        '
        'TextBoxMetodo_8
        '
        Me.TextBoxMetodo_8.Location = New System.Drawing.Point(371, 233)
        Me.TextBoxMetodo_8.MaxLength = 20
        Me.TextBoxMetodo_8.Name = "TextBoxMetodo_8"
        Me.TextBoxMetodo_8.Size = New System.Drawing.Size(139, 20)
        Me.TextBoxMetodo_8.TabIndex = 120
        '
        'ButtonLookUpUM_8
        '
        Me.ButtonLookUpUM_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookUpUM_8.Location = New System.Drawing.Point(349, 233)
        Me.ButtonLookUpUM_8.Name = "ButtonLookUpUM_8"
        Me.ButtonLookUpUM_8.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookUpUM_8.TabIndex = 119
        Me.ButtonLookUpUM_8.Text = ",,,"
        Me.ButtonLookUpUM_8.UseVisualStyleBackColor = True
        '
        'TextBoxUM_8
        '
        Me.TextBoxUM_8.Location = New System.Drawing.Point(272, 233)
        Me.TextBoxUM_8.MaxLength = 10
        Me.TextBoxUM_8.Name = "TextBoxUM_8"
        Me.TextBoxUM_8.Size = New System.Drawing.Size(76, 20)
        Me.TextBoxUM_8.TabIndex = 118
        '
        'MaskedTextBoxQtaAnno_8
        '
        Me.MaskedTextBoxQtaAnno_8.BeepOnError = True
        Me.MaskedTextBoxQtaAnno_8.HidePromptOnLeave = True
        Me.MaskedTextBoxQtaAnno_8.Location = New System.Drawing.Point(172, 233)
        Me.MaskedTextBoxQtaAnno_8.Name = "MaskedTextBoxQtaAnno_8"
        Me.MaskedTextBoxQtaAnno_8.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxQtaAnno_8.Size = New System.Drawing.Size(100, 20)
        Me.MaskedTextBoxQtaAnno_8.TabIndex = 117
        Me.MaskedTextBoxQtaAnno_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonLookupNCas_8
        '
        Me.ButtonLookupNCas_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupNCas_8.Location = New System.Drawing.Point(150, 233)
        Me.ButtonLookupNCas_8.Name = "ButtonLookupNCas_8"
        Me.ButtonLookupNCas_8.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupNCas_8.TabIndex = 116
        Me.ButtonLookupNCas_8.Text = ",,,"
        Me.ButtonLookupNCas_8.UseVisualStyleBackColor = True
        '
        'TextBoxNCas_8
        '
        Me.TextBoxNCas_8.Location = New System.Drawing.Point(10, 233)
        Me.TextBoxNCas_8.MaxLength = 20
        Me.TextBoxNCas_8.Name = "TextBoxNCas_8"
        Me.TextBoxNCas_8.Size = New System.Drawing.Size(139, 20)
        Me.TextBoxNCas_8.TabIndex = 115
        '
        'MaskedTextBoxFine_7
        '
        Me.MaskedTextBoxFine_7.HidePromptOnLeave = True
        Me.MaskedTextBoxFine_7.Location = New System.Drawing.Point(667, 207)
        Me.MaskedTextBoxFine_7.Mask = "00/00/0000"
        Me.MaskedTextBoxFine_7.Name = "MaskedTextBoxFine_7"
        Me.MaskedTextBoxFine_7.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxFine_7.Size = New System.Drawing.Size(80, 20)
        Me.MaskedTextBoxFine_7.TabIndex = 114
        Me.MaskedTextBoxFine_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBoxFine_7.ValidatingType = GetType(Date)
        '
        'MaskedTextBoxInizio_7
        '
        Me.MaskedTextBoxInizio_7.HidePromptOnLeave = True
        Me.MaskedTextBoxInizio_7.Location = New System.Drawing.Point(586, 207)
        Me.MaskedTextBoxInizio_7.Mask = "00/00/0000"
        Me.MaskedTextBoxInizio_7.Name = "MaskedTextBoxInizio_7"
        Me.MaskedTextBoxInizio_7.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxInizio_7.Size = New System.Drawing.Size(80, 20)
        Me.MaskedTextBoxInizio_7.TabIndex = 113
        Me.MaskedTextBoxInizio_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBoxInizio_7.ValidatingType = GetType(Date)
        '
        'TextBoxTempo_7
        '
        Me.TextBoxTempo_7.Location = New System.Drawing.Point(510, 207)
        Me.TextBoxTempo_7.MaxLength = 10
        Me.TextBoxTempo_7.Name = "TextBoxTempo_7"
        Me.TextBoxTempo_7.Size = New System.Drawing.Size(76, 20)
        Me.TextBoxTempo_7.TabIndex = 112
        '
        'TextBoxMetodo_7
        '
        Me.TextBoxMetodo_7.Location = New System.Drawing.Point(371, 207)
        Me.TextBoxMetodo_7.MaxLength = 20
        Me.TextBoxMetodo_7.Name = "TextBoxMetodo_7"
        Me.TextBoxMetodo_7.Size = New System.Drawing.Size(139, 20)
        Me.TextBoxMetodo_7.TabIndex = 111
        '
        'ButtonLookUpUM_7
        '
        Me.ButtonLookUpUM_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookUpUM_7.Location = New System.Drawing.Point(349, 207)
        Me.ButtonLookUpUM_7.Name = "ButtonLookUpUM_7"
        Me.ButtonLookUpUM_7.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookUpUM_7.TabIndex = 110
        Me.ButtonLookUpUM_7.Text = ",,,"
        Me.ButtonLookUpUM_7.UseVisualStyleBackColor = True
        '
        'TextBoxUM_7
        '
        Me.TextBoxUM_7.Location = New System.Drawing.Point(272, 207)
        Me.TextBoxUM_7.MaxLength = 10
        Me.TextBoxUM_7.Name = "TextBoxUM_7"
        Me.TextBoxUM_7.Size = New System.Drawing.Size(76, 20)
        Me.TextBoxUM_7.TabIndex = 109
        '
        'MaskedTextBoxQtaAnno_7
        '
        Me.MaskedTextBoxQtaAnno_7.BeepOnError = True
        Me.MaskedTextBoxQtaAnno_7.HidePromptOnLeave = True
        Me.MaskedTextBoxQtaAnno_7.Location = New System.Drawing.Point(172, 207)
        Me.MaskedTextBoxQtaAnno_7.Name = "MaskedTextBoxQtaAnno_7"
        Me.MaskedTextBoxQtaAnno_7.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxQtaAnno_7.Size = New System.Drawing.Size(100, 20)
        Me.MaskedTextBoxQtaAnno_7.TabIndex = 108
        Me.MaskedTextBoxQtaAnno_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonLookupNCas_7
        '
        Me.ButtonLookupNCas_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupNCas_7.Location = New System.Drawing.Point(150, 207)
        Me.ButtonLookupNCas_7.Name = "ButtonLookupNCas_7"
        Me.ButtonLookupNCas_7.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupNCas_7.TabIndex = 107
        Me.ButtonLookupNCas_7.Text = ",,,"
        Me.ButtonLookupNCas_7.UseVisualStyleBackColor = True
        '
        'TextBoxNCas_7
        '
        Me.TextBoxNCas_7.Location = New System.Drawing.Point(10, 207)
        Me.TextBoxNCas_7.MaxLength = 20
        Me.TextBoxNCas_7.Name = "TextBoxNCas_7"
        Me.TextBoxNCas_7.Size = New System.Drawing.Size(139, 20)
        Me.TextBoxNCas_7.TabIndex = 106
        '
        'MaskedTextBoxFine_6
        '
        Me.MaskedTextBoxFine_6.HidePromptOnLeave = True
        Me.MaskedTextBoxFine_6.Location = New System.Drawing.Point(667, 181)
        Me.MaskedTextBoxFine_6.Mask = "00/00/0000"
        Me.MaskedTextBoxFine_6.Name = "MaskedTextBoxFine_6"
        Me.MaskedTextBoxFine_6.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxFine_6.Size = New System.Drawing.Size(80, 20)
        Me.MaskedTextBoxFine_6.TabIndex = 105
        Me.MaskedTextBoxFine_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBoxFine_6.ValidatingType = GetType(Date)
        '
        'MaskedTextBoxInizio_6
        '
        Me.MaskedTextBoxInizio_6.HidePromptOnLeave = True
        Me.MaskedTextBoxInizio_6.Location = New System.Drawing.Point(586, 181)
        Me.MaskedTextBoxInizio_6.Mask = "00/00/0000"
        Me.MaskedTextBoxInizio_6.Name = "MaskedTextBoxInizio_6"
        Me.MaskedTextBoxInizio_6.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxInizio_6.Size = New System.Drawing.Size(80, 20)
        Me.MaskedTextBoxInizio_6.TabIndex = 104
        Me.MaskedTextBoxInizio_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBoxInizio_6.ValidatingType = GetType(Date)
        '
        'TextBoxTempo_6
        '
        Me.TextBoxTempo_6.Location = New System.Drawing.Point(510, 181)
        Me.TextBoxTempo_6.MaxLength = 10
        Me.TextBoxTempo_6.Name = "TextBoxTempo_6"
        Me.TextBoxTempo_6.Size = New System.Drawing.Size(76, 20)
        Me.TextBoxTempo_6.TabIndex = 103
        '
        'TextBoxMetodo_6
        '
        Me.TextBoxMetodo_6.Location = New System.Drawing.Point(371, 181)
        Me.TextBoxMetodo_6.MaxLength = 20
        Me.TextBoxMetodo_6.Name = "TextBoxMetodo_6"
        Me.TextBoxMetodo_6.Size = New System.Drawing.Size(139, 20)
        Me.TextBoxMetodo_6.TabIndex = 102
        '
        'ButtonLookUpUM_6
        '
        Me.ButtonLookUpUM_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookUpUM_6.Location = New System.Drawing.Point(349, 181)
        Me.ButtonLookUpUM_6.Name = "ButtonLookUpUM_6"
        Me.ButtonLookUpUM_6.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookUpUM_6.TabIndex = 101
        Me.ButtonLookUpUM_6.Text = ",,,"
        Me.ButtonLookUpUM_6.UseVisualStyleBackColor = True
        '
        'TextBoxUM_6
        '
        Me.TextBoxUM_6.Location = New System.Drawing.Point(272, 181)
        Me.TextBoxUM_6.MaxLength = 10
        Me.TextBoxUM_6.Name = "TextBoxUM_6"
        Me.TextBoxUM_6.Size = New System.Drawing.Size(76, 20)
        Me.TextBoxUM_6.TabIndex = 100
        '
        'MaskedTextBoxQtaAnno_6
        '
        Me.MaskedTextBoxQtaAnno_6.BeepOnError = True
        Me.MaskedTextBoxQtaAnno_6.HidePromptOnLeave = True
        Me.MaskedTextBoxQtaAnno_6.Location = New System.Drawing.Point(172, 181)
        Me.MaskedTextBoxQtaAnno_6.Name = "MaskedTextBoxQtaAnno_6"
        Me.MaskedTextBoxQtaAnno_6.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxQtaAnno_6.Size = New System.Drawing.Size(100, 20)
        Me.MaskedTextBoxQtaAnno_6.TabIndex = 99
        Me.MaskedTextBoxQtaAnno_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonLookupNCas_6
        '
        Me.ButtonLookupNCas_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupNCas_6.Location = New System.Drawing.Point(150, 181)
        Me.ButtonLookupNCas_6.Name = "ButtonLookupNCas_6"
        Me.ButtonLookupNCas_6.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupNCas_6.TabIndex = 98
        Me.ButtonLookupNCas_6.Text = ",,,"
        Me.ButtonLookupNCas_6.UseVisualStyleBackColor = True
        '
        'TextBoxNCas_6
        '
        Me.TextBoxNCas_6.Location = New System.Drawing.Point(10, 181)
        Me.TextBoxNCas_6.MaxLength = 20
        Me.TextBoxNCas_6.Name = "TextBoxNCas_6"
        Me.TextBoxNCas_6.Size = New System.Drawing.Size(139, 20)
        Me.TextBoxNCas_6.TabIndex = 97
        '
        'MaskedTextBoxFine_5
        '
        Me.MaskedTextBoxFine_5.HidePromptOnLeave = True
        Me.MaskedTextBoxFine_5.Location = New System.Drawing.Point(667, 155)
        Me.MaskedTextBoxFine_5.Mask = "00/00/0000"
        Me.MaskedTextBoxFine_5.Name = "MaskedTextBoxFine_5"
        Me.MaskedTextBoxFine_5.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxFine_5.Size = New System.Drawing.Size(80, 20)
        Me.MaskedTextBoxFine_5.TabIndex = 96
        Me.MaskedTextBoxFine_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBoxFine_5.ValidatingType = GetType(Date)
        '
        'MaskedTextBoxInizio_5
        '
        Me.MaskedTextBoxInizio_5.HidePromptOnLeave = True
        Me.MaskedTextBoxInizio_5.Location = New System.Drawing.Point(586, 155)
        Me.MaskedTextBoxInizio_5.Mask = "00/00/0000"
        Me.MaskedTextBoxInizio_5.Name = "MaskedTextBoxInizio_5"
        Me.MaskedTextBoxInizio_5.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxInizio_5.Size = New System.Drawing.Size(80, 20)
        Me.MaskedTextBoxInizio_5.TabIndex = 95
        Me.MaskedTextBoxInizio_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBoxInizio_5.ValidatingType = GetType(Date)
        '
        'TextBoxTempo_5
        '
        Me.TextBoxTempo_5.Location = New System.Drawing.Point(510, 155)
        Me.TextBoxTempo_5.MaxLength = 10
        Me.TextBoxTempo_5.Name = "TextBoxTempo_5"
        Me.TextBoxTempo_5.Size = New System.Drawing.Size(76, 20)
        Me.TextBoxTempo_5.TabIndex = 94
        '
        'TextBoxMetodo_5
        '
        Me.TextBoxMetodo_5.Location = New System.Drawing.Point(371, 155)
        Me.TextBoxMetodo_5.MaxLength = 20
        Me.TextBoxMetodo_5.Name = "TextBoxMetodo_5"
        Me.TextBoxMetodo_5.Size = New System.Drawing.Size(139, 20)
        Me.TextBoxMetodo_5.TabIndex = 93
        '
        'ButtonLookUpUM_5
        '
        Me.ButtonLookUpUM_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookUpUM_5.Location = New System.Drawing.Point(349, 155)
        Me.ButtonLookUpUM_5.Name = "ButtonLookUpUM_5"
        Me.ButtonLookUpUM_5.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookUpUM_5.TabIndex = 92
        Me.ButtonLookUpUM_5.Text = ",,,"
        Me.ButtonLookUpUM_5.UseVisualStyleBackColor = True
        '
        'TextBoxUM_5
        '
        Me.TextBoxUM_5.Location = New System.Drawing.Point(272, 155)
        Me.TextBoxUM_5.MaxLength = 10
        Me.TextBoxUM_5.Name = "TextBoxUM_5"
        Me.TextBoxUM_5.Size = New System.Drawing.Size(76, 20)
        Me.TextBoxUM_5.TabIndex = 91
        '
        'MaskedTextBoxQtaAnno_5
        '
        Me.MaskedTextBoxQtaAnno_5.BeepOnError = True
        Me.MaskedTextBoxQtaAnno_5.HidePromptOnLeave = True
        Me.MaskedTextBoxQtaAnno_5.Location = New System.Drawing.Point(172, 155)
        Me.MaskedTextBoxQtaAnno_5.Name = "MaskedTextBoxQtaAnno_5"
        Me.MaskedTextBoxQtaAnno_5.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxQtaAnno_5.Size = New System.Drawing.Size(100, 20)
        Me.MaskedTextBoxQtaAnno_5.TabIndex = 90
        Me.MaskedTextBoxQtaAnno_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonLookupNCas_5
        '
        Me.ButtonLookupNCas_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupNCas_5.Location = New System.Drawing.Point(150, 155)
        Me.ButtonLookupNCas_5.Name = "ButtonLookupNCas_5"
        Me.ButtonLookupNCas_5.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupNCas_5.TabIndex = 89
        Me.ButtonLookupNCas_5.Text = ",,,"
        Me.ButtonLookupNCas_5.UseVisualStyleBackColor = True
        '
        'TextBoxNCas_5
        '
        Me.TextBoxNCas_5.Location = New System.Drawing.Point(10, 155)
        Me.TextBoxNCas_5.MaxLength = 20
        Me.TextBoxNCas_5.Name = "TextBoxNCas_5"
        Me.TextBoxNCas_5.Size = New System.Drawing.Size(139, 20)
        Me.TextBoxNCas_5.TabIndex = 88
        '
        'MaskedTextBoxFine_4
        '
        Me.MaskedTextBoxFine_4.HidePromptOnLeave = True
        Me.MaskedTextBoxFine_4.Location = New System.Drawing.Point(667, 129)
        Me.MaskedTextBoxFine_4.Mask = "00/00/0000"
        Me.MaskedTextBoxFine_4.Name = "MaskedTextBoxFine_4"
        Me.MaskedTextBoxFine_4.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxFine_4.Size = New System.Drawing.Size(80, 20)
        Me.MaskedTextBoxFine_4.TabIndex = 87
        Me.MaskedTextBoxFine_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBoxFine_4.ValidatingType = GetType(Date)
        '
        'MaskedTextBoxInizio_4
        '
        Me.MaskedTextBoxInizio_4.HidePromptOnLeave = True
        Me.MaskedTextBoxInizio_4.Location = New System.Drawing.Point(586, 129)
        Me.MaskedTextBoxInizio_4.Mask = "00/00/0000"
        Me.MaskedTextBoxInizio_4.Name = "MaskedTextBoxInizio_4"
        Me.MaskedTextBoxInizio_4.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxInizio_4.Size = New System.Drawing.Size(80, 20)
        Me.MaskedTextBoxInizio_4.TabIndex = 86
        Me.MaskedTextBoxInizio_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBoxInizio_4.ValidatingType = GetType(Date)
        '
        'TextBoxTempo_4
        '
        Me.TextBoxTempo_4.Location = New System.Drawing.Point(510, 129)
        Me.TextBoxTempo_4.MaxLength = 10
        Me.TextBoxTempo_4.Name = "TextBoxTempo_4"
        Me.TextBoxTempo_4.Size = New System.Drawing.Size(76, 20)
        Me.TextBoxTempo_4.TabIndex = 85
        '
        'TextBoxMetodo_4
        '
        Me.TextBoxMetodo_4.Location = New System.Drawing.Point(371, 129)
        Me.TextBoxMetodo_4.MaxLength = 20
        Me.TextBoxMetodo_4.Name = "TextBoxMetodo_4"
        Me.TextBoxMetodo_4.Size = New System.Drawing.Size(139, 20)
        Me.TextBoxMetodo_4.TabIndex = 84
        '
        'ButtonLookUpUM_4
        '
        Me.ButtonLookUpUM_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookUpUM_4.Location = New System.Drawing.Point(349, 129)
        Me.ButtonLookUpUM_4.Name = "ButtonLookUpUM_4"
        Me.ButtonLookUpUM_4.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookUpUM_4.TabIndex = 83
        Me.ButtonLookUpUM_4.Text = ",,,"
        Me.ButtonLookUpUM_4.UseVisualStyleBackColor = True
        '
        'TextBoxUM_4
        '
        Me.TextBoxUM_4.Location = New System.Drawing.Point(272, 129)
        Me.TextBoxUM_4.MaxLength = 10
        Me.TextBoxUM_4.Name = "TextBoxUM_4"
        Me.TextBoxUM_4.Size = New System.Drawing.Size(76, 20)
        Me.TextBoxUM_4.TabIndex = 82
        '
        'MaskedTextBoxQtaAnno_4
        '
        Me.MaskedTextBoxQtaAnno_4.BeepOnError = True
        Me.MaskedTextBoxQtaAnno_4.HidePromptOnLeave = True
        Me.MaskedTextBoxQtaAnno_4.Location = New System.Drawing.Point(172, 129)
        Me.MaskedTextBoxQtaAnno_4.Name = "MaskedTextBoxQtaAnno_4"
        Me.MaskedTextBoxQtaAnno_4.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxQtaAnno_4.Size = New System.Drawing.Size(100, 20)
        Me.MaskedTextBoxQtaAnno_4.TabIndex = 81
        Me.MaskedTextBoxQtaAnno_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonLookupNCas_4
        '
        Me.ButtonLookupNCas_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupNCas_4.Location = New System.Drawing.Point(150, 129)
        Me.ButtonLookupNCas_4.Name = "ButtonLookupNCas_4"
        Me.ButtonLookupNCas_4.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupNCas_4.TabIndex = 80
        Me.ButtonLookupNCas_4.Text = ",,,"
        Me.ButtonLookupNCas_4.UseVisualStyleBackColor = True
        '
        'TextBoxNCas_4
        '
        Me.TextBoxNCas_4.Location = New System.Drawing.Point(10, 129)
        Me.TextBoxNCas_4.MaxLength = 20
        Me.TextBoxNCas_4.Name = "TextBoxNCas_4"
        Me.TextBoxNCas_4.Size = New System.Drawing.Size(139, 20)
        Me.TextBoxNCas_4.TabIndex = 79
        '
        'MaskedTextBoxFine_3
        '
        Me.MaskedTextBoxFine_3.HidePromptOnLeave = True
        Me.MaskedTextBoxFine_3.Location = New System.Drawing.Point(667, 103)
        Me.MaskedTextBoxFine_3.Mask = "00/00/0000"
        Me.MaskedTextBoxFine_3.Name = "MaskedTextBoxFine_3"
        Me.MaskedTextBoxFine_3.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxFine_3.Size = New System.Drawing.Size(80, 20)
        Me.MaskedTextBoxFine_3.TabIndex = 78
        Me.MaskedTextBoxFine_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBoxFine_3.ValidatingType = GetType(Date)
        '
        'MaskedTextBoxInizio_3
        '
        Me.MaskedTextBoxInizio_3.HidePromptOnLeave = True
        Me.MaskedTextBoxInizio_3.Location = New System.Drawing.Point(586, 103)
        Me.MaskedTextBoxInizio_3.Mask = "00/00/0000"
        Me.MaskedTextBoxInizio_3.Name = "MaskedTextBoxInizio_3"
        Me.MaskedTextBoxInizio_3.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxInizio_3.Size = New System.Drawing.Size(80, 20)
        Me.MaskedTextBoxInizio_3.TabIndex = 77
        Me.MaskedTextBoxInizio_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBoxInizio_3.ValidatingType = GetType(Date)
        '
        'TextBoxTempo_3
        '
        Me.TextBoxTempo_3.Location = New System.Drawing.Point(510, 103)
        Me.TextBoxTempo_3.MaxLength = 10
        Me.TextBoxTempo_3.Name = "TextBoxTempo_3"
        Me.TextBoxTempo_3.Size = New System.Drawing.Size(76, 20)
        Me.TextBoxTempo_3.TabIndex = 76
        '
        'TextBoxMetodo_3
        '
        Me.TextBoxMetodo_3.Location = New System.Drawing.Point(371, 103)
        Me.TextBoxMetodo_3.MaxLength = 20
        Me.TextBoxMetodo_3.Name = "TextBoxMetodo_3"
        Me.TextBoxMetodo_3.Size = New System.Drawing.Size(139, 20)
        Me.TextBoxMetodo_3.TabIndex = 75
        '
        'ButtonLookUpUM_3
        '
        Me.ButtonLookUpUM_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookUpUM_3.Location = New System.Drawing.Point(349, 103)
        Me.ButtonLookUpUM_3.Name = "ButtonLookUpUM_3"
        Me.ButtonLookUpUM_3.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookUpUM_3.TabIndex = 74
        Me.ButtonLookUpUM_3.Text = ",,,"
        Me.ButtonLookUpUM_3.UseVisualStyleBackColor = True
        '
        'TextBoxUM_3
        '
        Me.TextBoxUM_3.Location = New System.Drawing.Point(272, 103)
        Me.TextBoxUM_3.MaxLength = 10
        Me.TextBoxUM_3.Name = "TextBoxUM_3"
        Me.TextBoxUM_3.Size = New System.Drawing.Size(76, 20)
        Me.TextBoxUM_3.TabIndex = 73
        '
        'MaskedTextBoxQtaAnno_3
        '
        Me.MaskedTextBoxQtaAnno_3.BeepOnError = True
        Me.MaskedTextBoxQtaAnno_3.HidePromptOnLeave = True
        Me.MaskedTextBoxQtaAnno_3.Location = New System.Drawing.Point(172, 103)
        Me.MaskedTextBoxQtaAnno_3.Name = "MaskedTextBoxQtaAnno_3"
        Me.MaskedTextBoxQtaAnno_3.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxQtaAnno_3.Size = New System.Drawing.Size(100, 20)
        Me.MaskedTextBoxQtaAnno_3.TabIndex = 72
        Me.MaskedTextBoxQtaAnno_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonLookupNCas_3
        '
        Me.ButtonLookupNCas_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupNCas_3.Location = New System.Drawing.Point(150, 103)
        Me.ButtonLookupNCas_3.Name = "ButtonLookupNCas_3"
        Me.ButtonLookupNCas_3.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupNCas_3.TabIndex = 71
        Me.ButtonLookupNCas_3.Text = ",,,"
        Me.ButtonLookupNCas_3.UseVisualStyleBackColor = True
        '
        'TextBoxNCas_3
        '
        Me.TextBoxNCas_3.Location = New System.Drawing.Point(10, 103)
        Me.TextBoxNCas_3.MaxLength = 20
        Me.TextBoxNCas_3.Name = "TextBoxNCas_3"
        Me.TextBoxNCas_3.Size = New System.Drawing.Size(139, 20)
        Me.TextBoxNCas_3.TabIndex = 70
        '
        'MaskedTextBoxFine_2
        '
        Me.MaskedTextBoxFine_2.HidePromptOnLeave = True
        Me.MaskedTextBoxFine_2.Location = New System.Drawing.Point(667, 77)
        Me.MaskedTextBoxFine_2.Mask = "00/00/0000"
        Me.MaskedTextBoxFine_2.Name = "MaskedTextBoxFine_2"
        Me.MaskedTextBoxFine_2.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxFine_2.Size = New System.Drawing.Size(80, 20)
        Me.MaskedTextBoxFine_2.TabIndex = 69
        Me.MaskedTextBoxFine_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBoxFine_2.ValidatingType = GetType(Date)
        '
        'MaskedTextBoxInizio_2
        '
        Me.MaskedTextBoxInizio_2.HidePromptOnLeave = True
        Me.MaskedTextBoxInizio_2.Location = New System.Drawing.Point(586, 77)
        Me.MaskedTextBoxInizio_2.Mask = "00/00/0000"
        Me.MaskedTextBoxInizio_2.Name = "MaskedTextBoxInizio_2"
        Me.MaskedTextBoxInizio_2.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxInizio_2.Size = New System.Drawing.Size(80, 20)
        Me.MaskedTextBoxInizio_2.TabIndex = 68
        Me.MaskedTextBoxInizio_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBoxInizio_2.ValidatingType = GetType(Date)
        '
        'TextBoxTempo_2
        '
        Me.TextBoxTempo_2.Location = New System.Drawing.Point(510, 77)
        Me.TextBoxTempo_2.MaxLength = 10
        Me.TextBoxTempo_2.Name = "TextBoxTempo_2"
        Me.TextBoxTempo_2.Size = New System.Drawing.Size(76, 20)
        Me.TextBoxTempo_2.TabIndex = 67
        '
        'TextBoxMetodo_2
        '
        Me.TextBoxMetodo_2.Location = New System.Drawing.Point(371, 77)
        Me.TextBoxMetodo_2.MaxLength = 20
        Me.TextBoxMetodo_2.Name = "TextBoxMetodo_2"
        Me.TextBoxMetodo_2.Size = New System.Drawing.Size(139, 20)
        Me.TextBoxMetodo_2.TabIndex = 66
        '
        'ButtonLookUpUM_2
        '
        Me.ButtonLookUpUM_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookUpUM_2.Location = New System.Drawing.Point(349, 77)
        Me.ButtonLookUpUM_2.Name = "ButtonLookUpUM_2"
        Me.ButtonLookUpUM_2.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookUpUM_2.TabIndex = 65
        Me.ButtonLookUpUM_2.Text = ",,,"
        Me.ButtonLookUpUM_2.UseVisualStyleBackColor = True
        '
        'TextBoxUM_2
        '
        Me.TextBoxUM_2.Location = New System.Drawing.Point(272, 77)
        Me.TextBoxUM_2.MaxLength = 10
        Me.TextBoxUM_2.Name = "TextBoxUM_2"
        Me.TextBoxUM_2.Size = New System.Drawing.Size(76, 20)
        Me.TextBoxUM_2.TabIndex = 64
        '
        'MaskedTextBoxQtaAnno_2
        '
        Me.MaskedTextBoxQtaAnno_2.BeepOnError = True
        Me.MaskedTextBoxQtaAnno_2.HidePromptOnLeave = True
        Me.MaskedTextBoxQtaAnno_2.Location = New System.Drawing.Point(172, 77)
        Me.MaskedTextBoxQtaAnno_2.Name = "MaskedTextBoxQtaAnno_2"
        Me.MaskedTextBoxQtaAnno_2.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxQtaAnno_2.Size = New System.Drawing.Size(100, 20)
        Me.MaskedTextBoxQtaAnno_2.TabIndex = 63
        Me.MaskedTextBoxQtaAnno_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonLookupNCas_2
        '
        Me.ButtonLookupNCas_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupNCas_2.Location = New System.Drawing.Point(150, 77)
        Me.ButtonLookupNCas_2.Name = "ButtonLookupNCas_2"
        Me.ButtonLookupNCas_2.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupNCas_2.TabIndex = 62
        Me.ButtonLookupNCas_2.Text = ",,,"
        Me.ButtonLookupNCas_2.UseVisualStyleBackColor = True
        '
        'TextBoxNCas_2
        '
        Me.TextBoxNCas_2.Location = New System.Drawing.Point(10, 77)
        Me.TextBoxNCas_2.MaxLength = 20
        Me.TextBoxNCas_2.Name = "TextBoxNCas_2"
        Me.TextBoxNCas_2.Size = New System.Drawing.Size(139, 20)
        Me.TextBoxNCas_2.TabIndex = 61
        '
        'LabelF9
        '
        Me.LabelF9.AutoSize = True
        Me.LabelF9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelF9.ForeColor = System.Drawing.Color.Red
        Me.LabelF9.Location = New System.Drawing.Point(111, 35)
        Me.LabelF9.Name = "LabelF9"
        Me.LabelF9.Size = New System.Drawing.Size(25, 13)
        Me.LabelF9.TabIndex = 60
        Me.LabelF9.Text = "[F9]"
        '
        'MaskedTextBoxFine_1
        '
        Me.MaskedTextBoxFine_1.HidePromptOnLeave = True
        Me.MaskedTextBoxFine_1.Location = New System.Drawing.Point(667, 51)
        Me.MaskedTextBoxFine_1.Mask = "00/00/0000"
        Me.MaskedTextBoxFine_1.Name = "MaskedTextBoxFine_1"
        Me.MaskedTextBoxFine_1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxFine_1.Size = New System.Drawing.Size(80, 20)
        Me.MaskedTextBoxFine_1.TabIndex = 58
        Me.MaskedTextBoxFine_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBoxFine_1.ValidatingType = GetType(Date)
        '
        'LabelFine
        '
        Me.LabelFine.AutoSize = True
        Me.LabelFine.Location = New System.Drawing.Point(668, 35)
        Me.LabelFine.Name = "LabelFine"
        Me.LabelFine.Size = New System.Drawing.Size(50, 13)
        Me.LabelFine.TabIndex = 59
        Me.LabelFine.Text = "Data fine"
        '
        'MaskedTextBoxInizio_1
        '
        Me.MaskedTextBoxInizio_1.HidePromptOnLeave = True
        Me.MaskedTextBoxInizio_1.Location = New System.Drawing.Point(586, 51)
        Me.MaskedTextBoxInizio_1.Mask = "00/00/0000"
        Me.MaskedTextBoxInizio_1.Name = "MaskedTextBoxInizio_1"
        Me.MaskedTextBoxInizio_1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxInizio_1.Size = New System.Drawing.Size(80, 20)
        Me.MaskedTextBoxInizio_1.TabIndex = 56
        Me.MaskedTextBoxInizio_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBoxInizio_1.ValidatingType = GetType(Date)
        '
        'LabelInizio
        '
        Me.LabelInizio.AutoSize = True
        Me.LabelInizio.Location = New System.Drawing.Point(587, 35)
        Me.LabelInizio.Name = "LabelInizio"
        Me.LabelInizio.Size = New System.Drawing.Size(56, 13)
        Me.LabelInizio.TabIndex = 57
        Me.LabelInizio.Text = "Data inizio"
        '
        'TextBoxTempo_1
        '
        Me.TextBoxTempo_1.Location = New System.Drawing.Point(510, 51)
        Me.TextBoxTempo_1.MaxLength = 10
        Me.TextBoxTempo_1.Name = "TextBoxTempo_1"
        Me.TextBoxTempo_1.Size = New System.Drawing.Size(76, 20)
        Me.TextBoxTempo_1.TabIndex = 37
        '
        'LabelTempo
        '
        Me.LabelTempo.AutoSize = True
        Me.LabelTempo.Location = New System.Drawing.Point(510, 35)
        Me.LabelTempo.Name = "LabelTempo"
        Me.LabelTempo.Size = New System.Drawing.Size(48, 13)
        Me.LabelTempo.TabIndex = 38
        Me.LabelTempo.Text = "gg/anno"
        '
        'TextBoxMetodo_1
        '
        Me.TextBoxMetodo_1.Location = New System.Drawing.Point(371, 51)
        Me.TextBoxMetodo_1.MaxLength = 20
        Me.TextBoxMetodo_1.Name = "TextBoxMetodo_1"
        Me.TextBoxMetodo_1.Size = New System.Drawing.Size(139, 20)
        Me.TextBoxMetodo_1.TabIndex = 35
        '
        'LabelMetodo
        '
        Me.LabelMetodo.AutoSize = True
        Me.LabelMetodo.Location = New System.Drawing.Point(371, 35)
        Me.LabelMetodo.Name = "LabelMetodo"
        Me.LabelMetodo.Size = New System.Drawing.Size(43, 13)
        Me.LabelMetodo.TabIndex = 36
        Me.LabelMetodo.Text = "Metodo"
        '
        'ButtonLookUpUM_1
        '
        Me.ButtonLookUpUM_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookUpUM_1.Location = New System.Drawing.Point(349, 51)
        Me.ButtonLookUpUM_1.Name = "ButtonLookUpUM_1"
        Me.ButtonLookUpUM_1.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookUpUM_1.TabIndex = 33
        Me.ButtonLookUpUM_1.Text = ",,,"
        Me.ButtonLookUpUM_1.UseVisualStyleBackColor = True
        '
        'TextBoxUM_1
        '
        Me.TextBoxUM_1.Location = New System.Drawing.Point(272, 51)
        Me.TextBoxUM_1.MaxLength = 10
        Me.TextBoxUM_1.Name = "TextBoxUM_1"
        Me.TextBoxUM_1.Size = New System.Drawing.Size(76, 20)
        Me.TextBoxUM_1.TabIndex = 32
        '
        'LabelUM_
        '
        Me.LabelUM_.AutoSize = True
        Me.LabelUM_.Location = New System.Drawing.Point(272, 35)
        Me.LabelUM_.Name = "LabelUM_"
        Me.LabelUM_.Size = New System.Drawing.Size(24, 13)
        Me.LabelUM_.TabIndex = 34
        Me.LabelUM_.Text = "UM"
        '
        'MaskedTextBoxQtaAnno_1
        '
        Me.MaskedTextBoxQtaAnno_1.BeepOnError = True
        Me.MaskedTextBoxQtaAnno_1.HidePromptOnLeave = True
        Me.MaskedTextBoxQtaAnno_1.Location = New System.Drawing.Point(172, 51)
        Me.MaskedTextBoxQtaAnno_1.Name = "MaskedTextBoxQtaAnno_1"
        Me.MaskedTextBoxQtaAnno_1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxQtaAnno_1.Size = New System.Drawing.Size(100, 20)
        Me.MaskedTextBoxQtaAnno_1.TabIndex = 30
        Me.MaskedTextBoxQtaAnno_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelQtaAnno
        '
        Me.LabelQtaAnno.AutoSize = True
        Me.LabelQtaAnno.Location = New System.Drawing.Point(172, 35)
        Me.LabelQtaAnno.Name = "LabelQtaAnno"
        Me.LabelQtaAnno.Size = New System.Drawing.Size(65, 13)
        Me.LabelQtaAnno.TabIndex = 31
        Me.LabelQtaAnno.Text = "Qta annuale"
        '
        'ButtonLookupNCas_1
        '
        Me.ButtonLookupNCas_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupNCas_1.Location = New System.Drawing.Point(150, 51)
        Me.ButtonLookupNCas_1.Name = "ButtonLookupNCas_1"
        Me.ButtonLookupNCas_1.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupNCas_1.TabIndex = 25
        Me.ButtonLookupNCas_1.Text = ",,,"
        Me.ButtonLookupNCas_1.UseVisualStyleBackColor = True
        '
        'TextBoxNCas_1
        '
        Me.TextBoxNCas_1.Location = New System.Drawing.Point(10, 51)
        Me.TextBoxNCas_1.MaxLength = 20
        Me.TextBoxNCas_1.Name = "TextBoxNCas_1"
        Me.TextBoxNCas_1.Size = New System.Drawing.Size(139, 20)
        Me.TextBoxNCas_1.TabIndex = 24
        '
        'LabelColonna1
        '
        Me.LabelColonna1.AutoSize = True
        Me.LabelColonna1.Location = New System.Drawing.Point(10, 35)
        Me.LabelColonna1.Name = "LabelColonna1"
        Me.LabelColonna1.Size = New System.Drawing.Size(42, 13)
        Me.LabelColonna1.TabIndex = 26
        Me.LabelColonna1.Text = "N. CAS"
        '
        'RadioButtonTipoAgente_2
        '
        Me.RadioButtonTipoAgente_2.AutoSize = True
        Me.RadioButtonTipoAgente_2.Location = New System.Drawing.Point(380, 14)
        Me.RadioButtonTipoAgente_2.Name = "RadioButtonTipoAgente_2"
        Me.RadioButtonTipoAgente_2.Size = New System.Drawing.Size(153, 17)
        Me.RadioButtonTipoAgente_2.TabIndex = 14
        Me.RadioButtonTipoAgente_2.Text = "Sistemi, preparati e proced."
        Me.RadioButtonTipoAgente_2.UseVisualStyleBackColor = True
        '
        'RadioButtonTipoAgente_1
        '
        Me.RadioButtonTipoAgente_1.AutoSize = True
        Me.RadioButtonTipoAgente_1.Location = New System.Drawing.Point(206, 14)
        Me.RadioButtonTipoAgente_1.Name = "RadioButtonTipoAgente_1"
        Me.RadioButtonTipoAgente_1.Size = New System.Drawing.Size(71, 17)
        Me.RadioButtonTipoAgente_1.TabIndex = 13
        Me.RadioButtonTipoAgente_1.Text = "Preparato"
        Me.RadioButtonTipoAgente_1.UseVisualStyleBackColor = True
        '
        'RadioButtonTipoAgente_0
        '
        Me.RadioButtonTipoAgente_0.AutoSize = True
        Me.RadioButtonTipoAgente_0.Checked = True
        Me.RadioButtonTipoAgente_0.Location = New System.Drawing.Point(9, 14)
        Me.RadioButtonTipoAgente_0.Name = "RadioButtonTipoAgente_0"
        Me.RadioButtonTipoAgente_0.Size = New System.Drawing.Size(69, 17)
        Me.RadioButtonTipoAgente_0.TabIndex = 12
        Me.RadioButtonTipoAgente_0.TabStop = True
        Me.RadioButtonTipoAgente_0.Text = "Sostanza"
        Me.RadioButtonTipoAgente_0.UseVisualStyleBackColor = True
        '
        'CheckBoxChimico
        '
        Me.CheckBoxChimico.AutoSize = True
        Me.CheckBoxChimico.Location = New System.Drawing.Point(153, 86)
        Me.CheckBoxChimico.Name = "CheckBoxChimico"
        Me.CheckBoxChimico.Size = New System.Drawing.Size(63, 17)
        Me.CheckBoxChimico.TabIndex = 57
        Me.CheckBoxChimico.Text = "Chimico"
        Me.CheckBoxChimico.UseVisualStyleBackColor = True
        '
        'CheckBoxCancerogeno
        '
        Me.CheckBoxCancerogeno.AutoSize = True
        Me.CheckBoxCancerogeno.Location = New System.Drawing.Point(3, 86)
        Me.CheckBoxCancerogeno.Name = "CheckBoxCancerogeno"
        Me.CheckBoxCancerogeno.Size = New System.Drawing.Size(90, 17)
        Me.CheckBoxCancerogeno.TabIndex = 56
        Me.CheckBoxCancerogeno.Text = "Cancerogeno"
        Me.CheckBoxCancerogeno.UseVisualStyleBackColor = True
        '
        'MaskedTextBoxData
        '
        Me.MaskedTextBoxData.HidePromptOnLeave = True
        Me.MaskedTextBoxData.Location = New System.Drawing.Point(490, 60)
        Me.MaskedTextBoxData.Mask = "00/00/0000"
        Me.MaskedTextBoxData.Name = "MaskedTextBoxData"
        Me.MaskedTextBoxData.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxData.Size = New System.Drawing.Size(113, 20)
        Me.MaskedTextBoxData.TabIndex = 54
        Me.MaskedTextBoxData.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBoxData.ValidatingType = GetType(Date)
        '
        'LabelData
        '
        Me.LabelData.AutoSize = True
        Me.LabelData.Location = New System.Drawing.Point(490, 44)
        Me.LabelData.Name = "LabelData"
        Me.LabelData.Size = New System.Drawing.Size(30, 13)
        Me.LabelData.TabIndex = 55
        Me.LabelData.Text = "Data"
        '
        'ButtonLookUpStima
        '
        Me.ButtonLookUpStima.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookUpStima.Location = New System.Drawing.Point(427, 60)
        Me.ButtonLookUpStima.Name = "ButtonLookUpStima"
        Me.ButtonLookUpStima.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookUpStima.TabIndex = 33
        Me.ButtonLookUpStima.Text = ",,,"
        Me.ButtonLookUpStima.UseVisualStyleBackColor = True
        '
        'TextBoxStima
        '
        Me.TextBoxStima.Location = New System.Drawing.Point(3, 60)
        Me.TextBoxStima.MaxLength = 100
        Me.TextBoxStima.Name = "TextBoxStima"
        Me.TextBoxStima.Size = New System.Drawing.Size(418, 20)
        Me.TextBoxStima.TabIndex = 32
        '
        'LabelStima
        '
        Me.LabelStima.AutoSize = True
        Me.LabelStima.Location = New System.Drawing.Point(3, 44)
        Me.LabelStima.Name = "LabelStima"
        Me.LabelStima.Size = New System.Drawing.Size(138, 13)
        Me.LabelStima.TabIndex = 34
        Me.LabelStima.Text = "Valutazione dell'esposizione"
        '
        'ButtonLookupUM
        '
        Me.ButtonLookupUM.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupUM.Location = New System.Drawing.Point(741, 17)
        Me.ButtonLookupUM.Name = "ButtonLookupUM"
        Me.ButtonLookupUM.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupUM.TabIndex = 4
        Me.ButtonLookupUM.Text = ",,,"
        Me.ButtonLookupUM.UseVisualStyleBackColor = True
        '
        'TextBoxUM
        '
        Me.TextBoxUM.Location = New System.Drawing.Point(639, 17)
        Me.TextBoxUM.MaxLength = 10
        Me.TextBoxUM.Name = "TextBoxUM"
        Me.TextBoxUM.Size = New System.Drawing.Size(96, 20)
        Me.TextBoxUM.TabIndex = 3
        '
        'LabelUM
        '
        Me.LabelUM.AutoSize = True
        Me.LabelUM.Location = New System.Drawing.Point(639, 1)
        Me.LabelUM.Name = "LabelUM"
        Me.LabelUM.Size = New System.Drawing.Size(24, 13)
        Me.LabelUM.TabIndex = 31
        Me.LabelUM.Text = "UM"
        '
        'MaskedTextBoxMisura
        '
        Me.MaskedTextBoxMisura.BeepOnError = True
        Me.MaskedTextBoxMisura.HidePromptOnLeave = True
        Me.MaskedTextBoxMisura.Location = New System.Drawing.Point(490, 18)
        Me.MaskedTextBoxMisura.Name = "MaskedTextBoxMisura"
        Me.MaskedTextBoxMisura.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxMisura.Size = New System.Drawing.Size(100, 20)
        Me.MaskedTextBoxMisura.TabIndex = 2
        Me.MaskedTextBoxMisura.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelMisura
        '
        Me.LabelMisura.AutoSize = True
        Me.LabelMisura.Location = New System.Drawing.Point(490, 2)
        Me.LabelMisura.Name = "LabelMisura"
        Me.LabelMisura.Size = New System.Drawing.Size(38, 13)
        Me.LabelMisura.TabIndex = 29
        Me.LabelMisura.Text = "Misura"
        '
        'ButtonLookupRischio
        '
        Me.ButtonLookupRischio.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupRischio.Location = New System.Drawing.Point(427, 18)
        Me.ButtonLookupRischio.Name = "ButtonLookupRischio"
        Me.ButtonLookupRischio.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupRischio.TabIndex = 1
        Me.ButtonLookupRischio.Text = ",,,"
        Me.ButtonLookupRischio.UseVisualStyleBackColor = True
        '
        'TextBoxRischio
        '
        Me.TextBoxRischio.Location = New System.Drawing.Point(3, 18)
        Me.TextBoxRischio.MaxLength = 100
        Me.TextBoxRischio.Name = "TextBoxRischio"
        Me.TextBoxRischio.Size = New System.Drawing.Size(418, 20)
        Me.TextBoxRischio.TabIndex = 0
        '
        'LabelRischio
        '
        Me.LabelRischio.AutoSize = True
        Me.LabelRischio.Location = New System.Drawing.Point(3, 2)
        Me.LabelRischio.Name = "LabelRischio"
        Me.LabelRischio.Size = New System.Drawing.Size(42, 13)
        Me.LabelRischio.TabIndex = 23
        Me.LabelRischio.Text = "Rischio"
        '
        'CheckBoxBiologico
        '
        Me.CheckBoxBiologico.AutoSize = True
        Me.CheckBoxBiologico.Location = New System.Drawing.Point(303, 86)
        Me.CheckBoxBiologico.Name = "CheckBoxBiologico"
        Me.CheckBoxBiologico.Size = New System.Drawing.Size(69, 17)
        Me.CheckBoxBiologico.TabIndex = 58
        Me.CheckBoxBiologico.Text = "Biologico"
        Me.CheckBoxBiologico.UseVisualStyleBackColor = True
        '
        'CheckBoxMutageno
        '
        Me.CheckBoxMutageno.AutoSize = True
        Me.CheckBoxMutageno.Location = New System.Drawing.Point(453, 86)
        Me.CheckBoxMutageno.Name = "CheckBoxMutageno"
        Me.CheckBoxMutageno.Size = New System.Drawing.Size(74, 17)
        Me.CheckBoxMutageno.TabIndex = 59
        Me.CheckBoxMutageno.Text = "Mutageno"
        Me.CheckBoxMutageno.UseVisualStyleBackColor = True
        '
        'CheckBoxPosturale
        '
        Me.CheckBoxPosturale.AutoSize = True
        Me.CheckBoxPosturale.Location = New System.Drawing.Point(603, 86)
        Me.CheckBoxPosturale.Name = "CheckBoxPosturale"
        Me.CheckBoxPosturale.Size = New System.Drawing.Size(70, 17)
        Me.CheckBoxPosturale.TabIndex = 60
        Me.CheckBoxPosturale.Text = "Posturale"
        Me.CheckBoxPosturale.UseVisualStyleBackColor = True
        '
        'DL_Rischio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 631)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip2
        Me.Name = "DL_Rischio"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Rischio"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBoxExtra.ResumeLayout(False)
        Me.GroupBoxExtra.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
