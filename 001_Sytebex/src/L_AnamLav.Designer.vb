Partial Class L_AnamLav
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(L_AnamLav))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.mnuDocumento = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDocumento_Nuovo = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDocumento_Modifica = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuDocumento_ApriLavoratore = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuDocumento_Rimuovi = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDocumento_Ripristina = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuDocumento_Esci = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuControllo = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.AggiornaToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.PrecedenteToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.SuccessivoToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.SalvaToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.SalvaEsciToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.AnnullaToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ResetToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ButtonApriDitta = New System.Windows.Forms.Button
        Me.TextBoxCommenti = New System.Windows.Forms.TextBox
        Me.LabelCommenti = New System.Windows.Forms.Label
        Me.GroupBoxProtocollo = New System.Windows.Forms.GroupBox
        Me.MaskedTextBoxMesi12 = New System.Windows.Forms.MaskedTextBox
        Me.ButtonLookupEsame12 = New System.Windows.Forms.Button
        Me.TextBoxEsame12 = New System.Windows.Forms.TextBox
        Me.MaskedTextBoxMesi11 = New System.Windows.Forms.MaskedTextBox
        Me.ButtonLookupEsame11 = New System.Windows.Forms.Button
        Me.TextBoxEsame11 = New System.Windows.Forms.TextBox
        Me.MaskedTextBoxMesi10 = New System.Windows.Forms.MaskedTextBox
        Me.ButtonLookupEsame10 = New System.Windows.Forms.Button
        Me.TextBoxEsame10 = New System.Windows.Forms.TextBox
        Me.MaskedTextBoxMesi9 = New System.Windows.Forms.MaskedTextBox
        Me.ButtonLookupEsame9 = New System.Windows.Forms.Button
        Me.TextBoxEsame9 = New System.Windows.Forms.TextBox
        Me.MaskedTextBoxMesi8 = New System.Windows.Forms.MaskedTextBox
        Me.ButtonLookupEsame8 = New System.Windows.Forms.Button
        Me.TextBoxEsame8 = New System.Windows.Forms.TextBox
        Me.MaskedTextBoxMesi7 = New System.Windows.Forms.MaskedTextBox
        Me.ButtonLookupEsame7 = New System.Windows.Forms.Button
        Me.TextBoxEsame7 = New System.Windows.Forms.TextBox
        Me.MaskedTextBoxMesi6 = New System.Windows.Forms.MaskedTextBox
        Me.ButtonLookupEsame6 = New System.Windows.Forms.Button
        Me.TextBoxEsame6 = New System.Windows.Forms.TextBox
        Me.MaskedTextBoxMesi5 = New System.Windows.Forms.MaskedTextBox
        Me.ButtonLookupEsame5 = New System.Windows.Forms.Button
        Me.TextBoxEsame5 = New System.Windows.Forms.TextBox
        Me.MaskedTextBoxMesi4 = New System.Windows.Forms.MaskedTextBox
        Me.ButtonLookupEsame4 = New System.Windows.Forms.Button
        Me.TextBoxEsame4 = New System.Windows.Forms.TextBox
        Me.MaskedTextBoxMesi3 = New System.Windows.Forms.MaskedTextBox
        Me.ButtonLookupEsame3 = New System.Windows.Forms.Button
        Me.TextBoxEsame3 = New System.Windows.Forms.TextBox
        Me.MaskedTextBoxMesi2 = New System.Windows.Forms.MaskedTextBox
        Me.ButtonLookupEsame2 = New System.Windows.Forms.Button
        Me.TextBoxEsame2 = New System.Windows.Forms.TextBox
        Me.MaskedTextBoxMesi1 = New System.Windows.Forms.MaskedTextBox
        Me.LabelMesi = New System.Windows.Forms.Label
        Me.ButtonLookupEsame1 = New System.Windows.Forms.Button
        Me.TextBoxEsame1 = New System.Windows.Forms.TextBox
        Me.GroupBoxRischi = New System.Windows.Forms.GroupBox
        Me.CheckBoxAltraExp = New System.Windows.Forms.CheckBox
        Me.ButtonProtocolloStandard = New System.Windows.Forms.Button
        Me.ButtonApri = New System.Windows.Forms.Button
        Me.ButtonAdd = New System.Windows.Forms.Button
        Me.ButtonElimina = New System.Windows.Forms.Button
        Me.DataGridViewRischi = New System.Windows.Forms.DataGridView
        Me.ButtonLookupMansioneProfiliRischio = New System.Windows.Forms.Button
        Me.LabelMansione = New System.Windows.Forms.Label
        Me.ComboBoxMansione = New System.Windows.Forms.ComboBox
        Me.LabelOrario = New System.Windows.Forms.Label
        Me.ComboBoxOrario = New System.Windows.Forms.ComboBox
        Me.LabelContratto = New System.Windows.Forms.Label
        Me.ComboBoxContratto = New System.Windows.Forms.ComboBox
        Me.LabelGruppo = New System.Windows.Forms.Label
        Me.ComboBoxGruppo = New System.Windows.Forms.ComboBox
        Me.TextBoxSede = New System.Windows.Forms.TextBox
        Me.LabelSede = New System.Windows.Forms.Label
        Me.TextBoxAltraDitta = New System.Windows.Forms.TextBox
        Me.LabelDitta = New System.Windows.Forms.Label
        Me.ComboBoxDitta = New System.Windows.Forms.ComboBox
        Me.MaskedTextBoxDataFine = New System.Windows.Forms.MaskedTextBox
        Me.LabelDataFine = New System.Windows.Forms.Label
        Me.DateTimePickerDataInizio = New System.Windows.Forms.DateTimePicker
        Me.LabelDataInizio = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TextBoxPostazione = New System.Windows.Forms.TextBox
        Me.LabelPostazione = New System.Windows.Forms.Label
        Me.TextBoxResponsabile = New System.Windows.Forms.TextBox
        Me.LabelResponsabile = New System.Windows.Forms.Label
        Me.TextBoxEmail = New System.Windows.Forms.TextBox
        Me.LabelEmail = New System.Windows.Forms.Label
        Me.ButtonSendMail = New System.Windows.Forms.Button
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBoxProtocollo.SuspendLayout()
        Me.GroupBoxRischi.SuspendLayout()
        CType(Me.DataGridViewRischi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDocumento, Me.mnuControllo})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(883, 24)
        Me.MenuStrip1.TabIndex = 7
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuDocumento
        '
        Me.mnuDocumento.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDocumento_Nuovo, Me.mnuDocumento_Modifica, Me.ToolStripSeparator3, Me.mnuDocumento_ApriLavoratore, Me.ToolStripSeparator4, Me.mnuDocumento_Rimuovi, Me.mnuDocumento_Ripristina, Me.ToolStripSeparator1, Me.mnuDocumento_Esci})
        Me.mnuDocumento.Name = "mnuDocumento"
        Me.mnuDocumento.Size = New System.Drawing.Size(82, 20)
        Me.mnuDocumento.Text = "Documento"
        '
        'mnuDocumento_Nuovo
        '
        Me.mnuDocumento_Nuovo.Name = "mnuDocumento_Nuovo"
        Me.mnuDocumento_Nuovo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuDocumento_Nuovo.Size = New System.Drawing.Size(162, 22)
        Me.mnuDocumento_Nuovo.Text = "Nuovo"
        '
        'mnuDocumento_Modifica
        '
        Me.mnuDocumento_Modifica.Name = "mnuDocumento_Modifica"
        Me.mnuDocumento_Modifica.Size = New System.Drawing.Size(162, 22)
        Me.mnuDocumento_Modifica.Text = "Modifica"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(159, 6)
        '
        'mnuDocumento_ApriLavoratore
        '
        Me.mnuDocumento_ApriLavoratore.Name = "mnuDocumento_ApriLavoratore"
        Me.mnuDocumento_ApriLavoratore.Size = New System.Drawing.Size(162, 22)
        Me.mnuDocumento_ApriLavoratore.Text = "Apri Lavoratore"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(159, 6)
        '
        'mnuDocumento_Rimuovi
        '
        Me.mnuDocumento_Rimuovi.Name = "mnuDocumento_Rimuovi"
        Me.mnuDocumento_Rimuovi.Size = New System.Drawing.Size(162, 22)
        Me.mnuDocumento_Rimuovi.Text = "Rimuovi"
        '
        'mnuDocumento_Ripristina
        '
        Me.mnuDocumento_Ripristina.Name = "mnuDocumento_Ripristina"
        Me.mnuDocumento_Ripristina.Size = New System.Drawing.Size(162, 22)
        Me.mnuDocumento_Ripristina.Text = "Ripristina"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(159, 6)
        '
        'mnuDocumento_Esci
        '
        Me.mnuDocumento_Esci.Name = "mnuDocumento_Esci"
        Me.mnuDocumento_Esci.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuDocumento_Esci.Size = New System.Drawing.Size(162, 22)
        Me.mnuDocumento_Esci.Text = "Esci"
        '
        'mnuControllo
        '
        Me.mnuControllo.Name = "mnuControllo"
        Me.mnuControllo.Size = New System.Drawing.Size(69, 20)
        Me.mnuControllo.Text = "Controllo"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AggiornaToolStripButton, Me.ToolStripSeparator2, Me.PrecedenteToolStripButton, Me.SuccessivoToolStripButton, Me.ToolStripSeparator5, Me.SalvaToolStripButton, Me.SalvaEsciToolStripButton, Me.AnnullaToolStripButton, Me.ResetToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(883, 25)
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
        'PrecedenteToolStripButton
        '
        Me.PrecedenteToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrecedenteToolStripButton.Image = CType(resources.GetObject("PrecedenteToolStripButton.Image"), System.Drawing.Image)
        Me.PrecedenteToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrecedenteToolStripButton.Name = "PrecedenteToolStripButton"
        Me.PrecedenteToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.PrecedenteToolStripButton.Text = "Precedente"
        '
        'SuccessivoToolStripButton
        '
        Me.SuccessivoToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SuccessivoToolStripButton.Image = CType(resources.GetObject("SuccessivoToolStripButton.Image"), System.Drawing.Image)
        Me.SuccessivoToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SuccessivoToolStripButton.Name = "SuccessivoToolStripButton"
        Me.SuccessivoToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.SuccessivoToolStripButton.Text = "Successivo"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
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
        'SalvaEsciToolStripButton
        '
        Me.SalvaEsciToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SalvaEsciToolStripButton.Image = CType(resources.GetObject("SalvaEsciToolStripButton.Image"), System.Drawing.Image)
        Me.SalvaEsciToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SalvaEsciToolStripButton.Name = "SalvaEsciToolStripButton"
        Me.SalvaEsciToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.SalvaEsciToolStripButton.Text = "Salva + Esci"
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
        Me.MenuStrip2.Size = New System.Drawing.Size(862, 24)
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
        Me.Panel1.Controls.Add(Me.ButtonSendMail)
        Me.Panel1.Controls.Add(Me.TextBoxEmail)
        Me.Panel1.Controls.Add(Me.LabelEmail)
        Me.Panel1.Controls.Add(Me.TextBoxResponsabile)
        Me.Panel1.Controls.Add(Me.LabelResponsabile)
        Me.Panel1.Controls.Add(Me.TextBoxPostazione)
        Me.Panel1.Controls.Add(Me.LabelPostazione)
        Me.Panel1.Controls.Add(Me.ButtonApriDitta)
        Me.Panel1.Controls.Add(Me.TextBoxCommenti)
        Me.Panel1.Controls.Add(Me.LabelCommenti)
        Me.Panel1.Controls.Add(Me.GroupBoxProtocollo)
        Me.Panel1.Controls.Add(Me.GroupBoxRischi)
        Me.Panel1.Controls.Add(Me.ButtonLookupMansioneProfiliRischio)
        Me.Panel1.Controls.Add(Me.LabelMansione)
        Me.Panel1.Controls.Add(Me.ComboBoxMansione)
        Me.Panel1.Controls.Add(Me.LabelOrario)
        Me.Panel1.Controls.Add(Me.ComboBoxOrario)
        Me.Panel1.Controls.Add(Me.LabelContratto)
        Me.Panel1.Controls.Add(Me.ComboBoxContratto)
        Me.Panel1.Controls.Add(Me.LabelGruppo)
        Me.Panel1.Controls.Add(Me.ComboBoxGruppo)
        Me.Panel1.Controls.Add(Me.TextBoxSede)
        Me.Panel1.Controls.Add(Me.LabelSede)
        Me.Panel1.Controls.Add(Me.TextBoxAltraDitta)
        Me.Panel1.Controls.Add(Me.LabelDitta)
        Me.Panel1.Controls.Add(Me.ComboBoxDitta)
        Me.Panel1.Controls.Add(Me.MaskedTextBoxDataFine)
        Me.Panel1.Controls.Add(Me.LabelDataFine)
        Me.Panel1.Controls.Add(Me.DateTimePickerDataInizio)
        Me.Panel1.Controls.Add(Me.LabelDataInizio)
        Me.Panel1.Location = New System.Drawing.Point(0, 52)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(883, 626)
        Me.Panel1.TabIndex = 10
        '
        'ButtonApriDitta
        '
        Me.ButtonApriDitta.Image = CType(resources.GetObject("ButtonApriDitta.Image"), System.Drawing.Image)
        Me.ButtonApriDitta.Location = New System.Drawing.Point(431, 56)
        Me.ButtonApriDitta.Name = "ButtonApriDitta"
        Me.ButtonApriDitta.Size = New System.Drawing.Size(20, 20)
        Me.ButtonApriDitta.TabIndex = 55
        Me.ButtonApriDitta.UseVisualStyleBackColor = True
        '
        'TextBoxCommenti
        '
        Me.TextBoxCommenti.Location = New System.Drawing.Point(6, 655)
        Me.TextBoxCommenti.MaxLength = 1000
        Me.TextBoxCommenti.Multiline = True
        Me.TextBoxCommenti.Name = "TextBoxCommenti"
        Me.TextBoxCommenti.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxCommenti.Size = New System.Drawing.Size(843, 51)
        Me.TextBoxCommenti.TabIndex = 70
        '
        'LabelCommenti
        '
        Me.LabelCommenti.AutoSize = True
        Me.LabelCommenti.Location = New System.Drawing.Point(6, 639)
        Me.LabelCommenti.Name = "LabelCommenti"
        Me.LabelCommenti.Size = New System.Drawing.Size(30, 13)
        Me.LabelCommenti.TabIndex = 71
        Me.LabelCommenti.Text = "Note"
        '
        'GroupBoxProtocollo
        '
        Me.GroupBoxProtocollo.Controls.Add(Me.MaskedTextBoxMesi12)
        Me.GroupBoxProtocollo.Controls.Add(Me.ButtonLookupEsame12)
        Me.GroupBoxProtocollo.Controls.Add(Me.TextBoxEsame12)
        Me.GroupBoxProtocollo.Controls.Add(Me.MaskedTextBoxMesi11)
        Me.GroupBoxProtocollo.Controls.Add(Me.ButtonLookupEsame11)
        Me.GroupBoxProtocollo.Controls.Add(Me.TextBoxEsame11)
        Me.GroupBoxProtocollo.Controls.Add(Me.MaskedTextBoxMesi10)
        Me.GroupBoxProtocollo.Controls.Add(Me.ButtonLookupEsame10)
        Me.GroupBoxProtocollo.Controls.Add(Me.TextBoxEsame10)
        Me.GroupBoxProtocollo.Controls.Add(Me.MaskedTextBoxMesi9)
        Me.GroupBoxProtocollo.Controls.Add(Me.ButtonLookupEsame9)
        Me.GroupBoxProtocollo.Controls.Add(Me.TextBoxEsame9)
        Me.GroupBoxProtocollo.Controls.Add(Me.MaskedTextBoxMesi8)
        Me.GroupBoxProtocollo.Controls.Add(Me.ButtonLookupEsame8)
        Me.GroupBoxProtocollo.Controls.Add(Me.TextBoxEsame8)
        Me.GroupBoxProtocollo.Controls.Add(Me.MaskedTextBoxMesi7)
        Me.GroupBoxProtocollo.Controls.Add(Me.ButtonLookupEsame7)
        Me.GroupBoxProtocollo.Controls.Add(Me.TextBoxEsame7)
        Me.GroupBoxProtocollo.Controls.Add(Me.MaskedTextBoxMesi6)
        Me.GroupBoxProtocollo.Controls.Add(Me.ButtonLookupEsame6)
        Me.GroupBoxProtocollo.Controls.Add(Me.TextBoxEsame6)
        Me.GroupBoxProtocollo.Controls.Add(Me.MaskedTextBoxMesi5)
        Me.GroupBoxProtocollo.Controls.Add(Me.ButtonLookupEsame5)
        Me.GroupBoxProtocollo.Controls.Add(Me.TextBoxEsame5)
        Me.GroupBoxProtocollo.Controls.Add(Me.MaskedTextBoxMesi4)
        Me.GroupBoxProtocollo.Controls.Add(Me.ButtonLookupEsame4)
        Me.GroupBoxProtocollo.Controls.Add(Me.TextBoxEsame4)
        Me.GroupBoxProtocollo.Controls.Add(Me.MaskedTextBoxMesi3)
        Me.GroupBoxProtocollo.Controls.Add(Me.ButtonLookupEsame3)
        Me.GroupBoxProtocollo.Controls.Add(Me.TextBoxEsame3)
        Me.GroupBoxProtocollo.Controls.Add(Me.MaskedTextBoxMesi2)
        Me.GroupBoxProtocollo.Controls.Add(Me.ButtonLookupEsame2)
        Me.GroupBoxProtocollo.Controls.Add(Me.TextBoxEsame2)
        Me.GroupBoxProtocollo.Controls.Add(Me.MaskedTextBoxMesi1)
        Me.GroupBoxProtocollo.Controls.Add(Me.LabelMesi)
        Me.GroupBoxProtocollo.Controls.Add(Me.ButtonLookupEsame1)
        Me.GroupBoxProtocollo.Controls.Add(Me.TextBoxEsame1)
        Me.GroupBoxProtocollo.Location = New System.Drawing.Point(416, 296)
        Me.GroupBoxProtocollo.Name = "GroupBoxProtocollo"
        Me.GroupBoxProtocollo.Size = New System.Drawing.Size(439, 340)
        Me.GroupBoxProtocollo.TabIndex = 69
        Me.GroupBoxProtocollo.TabStop = False
        Me.GroupBoxProtocollo.Text = "Protocollo esami e visite"
        '
        'MaskedTextBoxMesi12
        '
        Me.MaskedTextBoxMesi12.BeepOnError = True
        Me.MaskedTextBoxMesi12.HidePromptOnLeave = True
        Me.MaskedTextBoxMesi12.Location = New System.Drawing.Point(399, 310)
        Me.MaskedTextBoxMesi12.Mask = "999"
        Me.MaskedTextBoxMesi12.Name = "MaskedTextBoxMesi12"
        Me.MaskedTextBoxMesi12.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxMesi12.Size = New System.Drawing.Size(29, 20)
        Me.MaskedTextBoxMesi12.TabIndex = 90
        Me.MaskedTextBoxMesi12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonLookupEsame12
        '
        Me.ButtonLookupEsame12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupEsame12.Location = New System.Drawing.Point(371, 310)
        Me.ButtonLookupEsame12.Name = "ButtonLookupEsame12"
        Me.ButtonLookupEsame12.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupEsame12.TabIndex = 89
        Me.ButtonLookupEsame12.Text = ",,,"
        Me.ButtonLookupEsame12.UseVisualStyleBackColor = True
        '
        'TextBoxEsame12
        '
        Me.TextBoxEsame12.Location = New System.Drawing.Point(6, 309)
        Me.TextBoxEsame12.MaxLength = 100
        Me.TextBoxEsame12.Name = "TextBoxEsame12"
        Me.TextBoxEsame12.Size = New System.Drawing.Size(359, 20)
        Me.TextBoxEsame12.TabIndex = 88
        '
        'MaskedTextBoxMesi11
        '
        Me.MaskedTextBoxMesi11.BeepOnError = True
        Me.MaskedTextBoxMesi11.HidePromptOnLeave = True
        Me.MaskedTextBoxMesi11.Location = New System.Drawing.Point(399, 284)
        Me.MaskedTextBoxMesi11.Mask = "999"
        Me.MaskedTextBoxMesi11.Name = "MaskedTextBoxMesi11"
        Me.MaskedTextBoxMesi11.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxMesi11.Size = New System.Drawing.Size(29, 20)
        Me.MaskedTextBoxMesi11.TabIndex = 87
        Me.MaskedTextBoxMesi11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonLookupEsame11
        '
        Me.ButtonLookupEsame11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupEsame11.Location = New System.Drawing.Point(371, 284)
        Me.ButtonLookupEsame11.Name = "ButtonLookupEsame11"
        Me.ButtonLookupEsame11.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupEsame11.TabIndex = 86
        Me.ButtonLookupEsame11.Text = ",,,"
        Me.ButtonLookupEsame11.UseVisualStyleBackColor = True
        '
        'TextBoxEsame11
        '
        Me.TextBoxEsame11.Location = New System.Drawing.Point(6, 283)
        Me.TextBoxEsame11.MaxLength = 100
        Me.TextBoxEsame11.Name = "TextBoxEsame11"
        Me.TextBoxEsame11.Size = New System.Drawing.Size(359, 20)
        Me.TextBoxEsame11.TabIndex = 85
        '
        'MaskedTextBoxMesi10
        '
        Me.MaskedTextBoxMesi10.BeepOnError = True
        Me.MaskedTextBoxMesi10.HidePromptOnLeave = True
        Me.MaskedTextBoxMesi10.Location = New System.Drawing.Point(399, 258)
        Me.MaskedTextBoxMesi10.Mask = "999"
        Me.MaskedTextBoxMesi10.Name = "MaskedTextBoxMesi10"
        Me.MaskedTextBoxMesi10.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxMesi10.Size = New System.Drawing.Size(29, 20)
        Me.MaskedTextBoxMesi10.TabIndex = 84
        Me.MaskedTextBoxMesi10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonLookupEsame10
        '
        Me.ButtonLookupEsame10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupEsame10.Location = New System.Drawing.Point(371, 258)
        Me.ButtonLookupEsame10.Name = "ButtonLookupEsame10"
        Me.ButtonLookupEsame10.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupEsame10.TabIndex = 83
        Me.ButtonLookupEsame10.Text = ",,,"
        Me.ButtonLookupEsame10.UseVisualStyleBackColor = True
        '
        'TextBoxEsame10
        '
        Me.TextBoxEsame10.Location = New System.Drawing.Point(6, 257)
        Me.TextBoxEsame10.MaxLength = 100
        Me.TextBoxEsame10.Name = "TextBoxEsame10"
        Me.TextBoxEsame10.Size = New System.Drawing.Size(359, 20)
        Me.TextBoxEsame10.TabIndex = 82
        '
        'MaskedTextBoxMesi9
        '
        Me.MaskedTextBoxMesi9.BeepOnError = True
        Me.MaskedTextBoxMesi9.HidePromptOnLeave = True
        Me.MaskedTextBoxMesi9.Location = New System.Drawing.Point(399, 232)
        Me.MaskedTextBoxMesi9.Mask = "999"
        Me.MaskedTextBoxMesi9.Name = "MaskedTextBoxMesi9"
        Me.MaskedTextBoxMesi9.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxMesi9.Size = New System.Drawing.Size(29, 20)
        Me.MaskedTextBoxMesi9.TabIndex = 81
        Me.MaskedTextBoxMesi9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonLookupEsame9
        '
        Me.ButtonLookupEsame9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupEsame9.Location = New System.Drawing.Point(371, 232)
        Me.ButtonLookupEsame9.Name = "ButtonLookupEsame9"
        Me.ButtonLookupEsame9.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupEsame9.TabIndex = 80
        Me.ButtonLookupEsame9.Text = ",,,"
        Me.ButtonLookupEsame9.UseVisualStyleBackColor = True
        '
        'TextBoxEsame9
        '
        Me.TextBoxEsame9.Location = New System.Drawing.Point(6, 231)
        Me.TextBoxEsame9.MaxLength = 100
        Me.TextBoxEsame9.Name = "TextBoxEsame9"
        Me.TextBoxEsame9.Size = New System.Drawing.Size(359, 20)
        Me.TextBoxEsame9.TabIndex = 79
        '
        'MaskedTextBoxMesi8
        '
        Me.MaskedTextBoxMesi8.BeepOnError = True
        Me.MaskedTextBoxMesi8.HidePromptOnLeave = True
        Me.MaskedTextBoxMesi8.Location = New System.Drawing.Point(399, 206)
        Me.MaskedTextBoxMesi8.Mask = "999"
        Me.MaskedTextBoxMesi8.Name = "MaskedTextBoxMesi8"
        Me.MaskedTextBoxMesi8.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxMesi8.Size = New System.Drawing.Size(29, 20)
        Me.MaskedTextBoxMesi8.TabIndex = 78
        Me.MaskedTextBoxMesi8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonLookupEsame8
        '
        Me.ButtonLookupEsame8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupEsame8.Location = New System.Drawing.Point(371, 206)
        Me.ButtonLookupEsame8.Name = "ButtonLookupEsame8"
        Me.ButtonLookupEsame8.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupEsame8.TabIndex = 77
        Me.ButtonLookupEsame8.Text = ",,,"
        Me.ButtonLookupEsame8.UseVisualStyleBackColor = True
        '
        'TextBoxEsame8
        '
        Me.TextBoxEsame8.Location = New System.Drawing.Point(6, 205)
        Me.TextBoxEsame8.MaxLength = 100
        Me.TextBoxEsame8.Name = "TextBoxEsame8"
        Me.TextBoxEsame8.Size = New System.Drawing.Size(359, 20)
        Me.TextBoxEsame8.TabIndex = 76
        '
        'MaskedTextBoxMesi7
        '
        Me.MaskedTextBoxMesi7.BeepOnError = True
        Me.MaskedTextBoxMesi7.HidePromptOnLeave = True
        Me.MaskedTextBoxMesi7.Location = New System.Drawing.Point(399, 180)
        Me.MaskedTextBoxMesi7.Mask = "999"
        Me.MaskedTextBoxMesi7.Name = "MaskedTextBoxMesi7"
        Me.MaskedTextBoxMesi7.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxMesi7.Size = New System.Drawing.Size(29, 20)
        Me.MaskedTextBoxMesi7.TabIndex = 75
        Me.MaskedTextBoxMesi7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonLookupEsame7
        '
        Me.ButtonLookupEsame7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupEsame7.Location = New System.Drawing.Point(371, 180)
        Me.ButtonLookupEsame7.Name = "ButtonLookupEsame7"
        Me.ButtonLookupEsame7.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupEsame7.TabIndex = 74
        Me.ButtonLookupEsame7.Text = ",,,"
        Me.ButtonLookupEsame7.UseVisualStyleBackColor = True
        '
        'TextBoxEsame7
        '
        Me.TextBoxEsame7.Location = New System.Drawing.Point(6, 179)
        Me.TextBoxEsame7.MaxLength = 100
        Me.TextBoxEsame7.Name = "TextBoxEsame7"
        Me.TextBoxEsame7.Size = New System.Drawing.Size(359, 20)
        Me.TextBoxEsame7.TabIndex = 73
        '
        'MaskedTextBoxMesi6
        '
        Me.MaskedTextBoxMesi6.BeepOnError = True
        Me.MaskedTextBoxMesi6.HidePromptOnLeave = True
        Me.MaskedTextBoxMesi6.Location = New System.Drawing.Point(399, 154)
        Me.MaskedTextBoxMesi6.Mask = "999"
        Me.MaskedTextBoxMesi6.Name = "MaskedTextBoxMesi6"
        Me.MaskedTextBoxMesi6.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxMesi6.Size = New System.Drawing.Size(29, 20)
        Me.MaskedTextBoxMesi6.TabIndex = 72
        Me.MaskedTextBoxMesi6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonLookupEsame6
        '
        Me.ButtonLookupEsame6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupEsame6.Location = New System.Drawing.Point(371, 154)
        Me.ButtonLookupEsame6.Name = "ButtonLookupEsame6"
        Me.ButtonLookupEsame6.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupEsame6.TabIndex = 71
        Me.ButtonLookupEsame6.Text = ",,,"
        Me.ButtonLookupEsame6.UseVisualStyleBackColor = True
        '
        'TextBoxEsame6
        '
        Me.TextBoxEsame6.Location = New System.Drawing.Point(6, 153)
        Me.TextBoxEsame6.MaxLength = 100
        Me.TextBoxEsame6.Name = "TextBoxEsame6"
        Me.TextBoxEsame6.Size = New System.Drawing.Size(359, 20)
        Me.TextBoxEsame6.TabIndex = 70
        '
        'MaskedTextBoxMesi5
        '
        Me.MaskedTextBoxMesi5.BeepOnError = True
        Me.MaskedTextBoxMesi5.HidePromptOnLeave = True
        Me.MaskedTextBoxMesi5.Location = New System.Drawing.Point(399, 128)
        Me.MaskedTextBoxMesi5.Mask = "999"
        Me.MaskedTextBoxMesi5.Name = "MaskedTextBoxMesi5"
        Me.MaskedTextBoxMesi5.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxMesi5.Size = New System.Drawing.Size(29, 20)
        Me.MaskedTextBoxMesi5.TabIndex = 69
        Me.MaskedTextBoxMesi5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonLookupEsame5
        '
        Me.ButtonLookupEsame5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupEsame5.Location = New System.Drawing.Point(371, 128)
        Me.ButtonLookupEsame5.Name = "ButtonLookupEsame5"
        Me.ButtonLookupEsame5.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupEsame5.TabIndex = 68
        Me.ButtonLookupEsame5.Text = ",,,"
        Me.ButtonLookupEsame5.UseVisualStyleBackColor = True
        '
        'TextBoxEsame5
        '
        Me.TextBoxEsame5.Location = New System.Drawing.Point(6, 127)
        Me.TextBoxEsame5.MaxLength = 100
        Me.TextBoxEsame5.Name = "TextBoxEsame5"
        Me.TextBoxEsame5.Size = New System.Drawing.Size(359, 20)
        Me.TextBoxEsame5.TabIndex = 67
        '
        'MaskedTextBoxMesi4
        '
        Me.MaskedTextBoxMesi4.BeepOnError = True
        Me.MaskedTextBoxMesi4.HidePromptOnLeave = True
        Me.MaskedTextBoxMesi4.Location = New System.Drawing.Point(399, 102)
        Me.MaskedTextBoxMesi4.Mask = "999"
        Me.MaskedTextBoxMesi4.Name = "MaskedTextBoxMesi4"
        Me.MaskedTextBoxMesi4.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxMesi4.Size = New System.Drawing.Size(29, 20)
        Me.MaskedTextBoxMesi4.TabIndex = 11
        Me.MaskedTextBoxMesi4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonLookupEsame4
        '
        Me.ButtonLookupEsame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupEsame4.Location = New System.Drawing.Point(371, 102)
        Me.ButtonLookupEsame4.Name = "ButtonLookupEsame4"
        Me.ButtonLookupEsame4.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupEsame4.TabIndex = 10
        Me.ButtonLookupEsame4.Text = ",,,"
        Me.ButtonLookupEsame4.UseVisualStyleBackColor = True
        '
        'TextBoxEsame4
        '
        Me.TextBoxEsame4.Location = New System.Drawing.Point(6, 101)
        Me.TextBoxEsame4.MaxLength = 100
        Me.TextBoxEsame4.Name = "TextBoxEsame4"
        Me.TextBoxEsame4.Size = New System.Drawing.Size(359, 20)
        Me.TextBoxEsame4.TabIndex = 9
        '
        'MaskedTextBoxMesi3
        '
        Me.MaskedTextBoxMesi3.BeepOnError = True
        Me.MaskedTextBoxMesi3.HidePromptOnLeave = True
        Me.MaskedTextBoxMesi3.Location = New System.Drawing.Point(399, 76)
        Me.MaskedTextBoxMesi3.Mask = "999"
        Me.MaskedTextBoxMesi3.Name = "MaskedTextBoxMesi3"
        Me.MaskedTextBoxMesi3.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxMesi3.Size = New System.Drawing.Size(29, 20)
        Me.MaskedTextBoxMesi3.TabIndex = 8
        Me.MaskedTextBoxMesi3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonLookupEsame3
        '
        Me.ButtonLookupEsame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupEsame3.Location = New System.Drawing.Point(371, 76)
        Me.ButtonLookupEsame3.Name = "ButtonLookupEsame3"
        Me.ButtonLookupEsame3.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupEsame3.TabIndex = 7
        Me.ButtonLookupEsame3.Text = ",,,"
        Me.ButtonLookupEsame3.UseVisualStyleBackColor = True
        '
        'TextBoxEsame3
        '
        Me.TextBoxEsame3.Location = New System.Drawing.Point(6, 75)
        Me.TextBoxEsame3.MaxLength = 100
        Me.TextBoxEsame3.Name = "TextBoxEsame3"
        Me.TextBoxEsame3.Size = New System.Drawing.Size(359, 20)
        Me.TextBoxEsame3.TabIndex = 6
        '
        'MaskedTextBoxMesi2
        '
        Me.MaskedTextBoxMesi2.BeepOnError = True
        Me.MaskedTextBoxMesi2.HidePromptOnLeave = True
        Me.MaskedTextBoxMesi2.Location = New System.Drawing.Point(399, 50)
        Me.MaskedTextBoxMesi2.Mask = "999"
        Me.MaskedTextBoxMesi2.Name = "MaskedTextBoxMesi2"
        Me.MaskedTextBoxMesi2.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxMesi2.Size = New System.Drawing.Size(29, 20)
        Me.MaskedTextBoxMesi2.TabIndex = 5
        Me.MaskedTextBoxMesi2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonLookupEsame2
        '
        Me.ButtonLookupEsame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupEsame2.Location = New System.Drawing.Point(371, 50)
        Me.ButtonLookupEsame2.Name = "ButtonLookupEsame2"
        Me.ButtonLookupEsame2.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupEsame2.TabIndex = 4
        Me.ButtonLookupEsame2.Text = ",,,"
        Me.ButtonLookupEsame2.UseVisualStyleBackColor = True
        '
        'TextBoxEsame2
        '
        Me.TextBoxEsame2.Location = New System.Drawing.Point(6, 49)
        Me.TextBoxEsame2.MaxLength = 100
        Me.TextBoxEsame2.Name = "TextBoxEsame2"
        Me.TextBoxEsame2.Size = New System.Drawing.Size(359, 20)
        Me.TextBoxEsame2.TabIndex = 3
        '
        'MaskedTextBoxMesi1
        '
        Me.MaskedTextBoxMesi1.BeepOnError = True
        Me.MaskedTextBoxMesi1.HidePromptOnLeave = True
        Me.MaskedTextBoxMesi1.Location = New System.Drawing.Point(399, 24)
        Me.MaskedTextBoxMesi1.Mask = "999"
        Me.MaskedTextBoxMesi1.Name = "MaskedTextBoxMesi1"
        Me.MaskedTextBoxMesi1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxMesi1.Size = New System.Drawing.Size(29, 20)
        Me.MaskedTextBoxMesi1.TabIndex = 2
        Me.MaskedTextBoxMesi1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelMesi
        '
        Me.LabelMesi.AutoSize = True
        Me.LabelMesi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMesi.ForeColor = System.Drawing.Color.Blue
        Me.LabelMesi.Location = New System.Drawing.Point(399, 8)
        Me.LabelMesi.Name = "LabelMesi"
        Me.LabelMesi.Size = New System.Drawing.Size(28, 13)
        Me.LabelMesi.TabIndex = 66
        Me.LabelMesi.Text = "mesi"
        '
        'ButtonLookupEsame1
        '
        Me.ButtonLookupEsame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupEsame1.Location = New System.Drawing.Point(371, 24)
        Me.ButtonLookupEsame1.Name = "ButtonLookupEsame1"
        Me.ButtonLookupEsame1.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupEsame1.TabIndex = 1
        Me.ButtonLookupEsame1.Text = ",,,"
        Me.ButtonLookupEsame1.UseVisualStyleBackColor = True
        '
        'TextBoxEsame1
        '
        Me.TextBoxEsame1.Location = New System.Drawing.Point(6, 23)
        Me.TextBoxEsame1.MaxLength = 100
        Me.TextBoxEsame1.Name = "TextBoxEsame1"
        Me.TextBoxEsame1.Size = New System.Drawing.Size(359, 20)
        Me.TextBoxEsame1.TabIndex = 0
        '
        'GroupBoxRischi
        '
        Me.GroupBoxRischi.Controls.Add(Me.CheckBoxAltraExp)
        Me.GroupBoxRischi.Controls.Add(Me.ButtonProtocolloStandard)
        Me.GroupBoxRischi.Controls.Add(Me.ButtonApri)
        Me.GroupBoxRischi.Controls.Add(Me.ButtonAdd)
        Me.GroupBoxRischi.Controls.Add(Me.ButtonElimina)
        Me.GroupBoxRischi.Controls.Add(Me.DataGridViewRischi)
        Me.GroupBoxRischi.Location = New System.Drawing.Point(6, 296)
        Me.GroupBoxRischi.Name = "GroupBoxRischi"
        Me.GroupBoxRischi.Size = New System.Drawing.Size(406, 340)
        Me.GroupBoxRischi.TabIndex = 68
        Me.GroupBoxRischi.TabStop = False
        Me.GroupBoxRischi.Text = "Rischi lavorativi"
        '
        'CheckBoxAltraExp
        '
        Me.CheckBoxAltraExp.Location = New System.Drawing.Point(7, 294)
        Me.CheckBoxAltraExp.Name = "CheckBoxAltraExp"
        Me.CheckBoxAltraExp.Size = New System.Drawing.Size(389, 35)
        Me.CheckBoxAltraExp.TabIndex = 4
        Me.CheckBoxAltraExp.Text = "Contemporanea esposizione presso altri datori di lavoro o attività professionale " & _
            "autonoma"
        Me.CheckBoxAltraExp.UseVisualStyleBackColor = True
        '
        'ButtonProtocolloStandard
        '
        Me.ButtonProtocolloStandard.Location = New System.Drawing.Point(210, 19)
        Me.ButtonProtocolloStandard.Name = "ButtonProtocolloStandard"
        Me.ButtonProtocolloStandard.Size = New System.Drawing.Size(186, 23)
        Me.ButtonProtocolloStandard.TabIndex = 3
        Me.ButtonProtocolloStandard.Text = "Protocollo standard"
        Me.ButtonProtocolloStandard.UseVisualStyleBackColor = True
        '
        'ButtonApri
        '
        Me.ButtonApri.Image = CType(resources.GetObject("ButtonApri.Image"), System.Drawing.Image)
        Me.ButtonApri.Location = New System.Drawing.Point(49, 20)
        Me.ButtonApri.Name = "ButtonApri"
        Me.ButtonApri.Size = New System.Drawing.Size(27, 23)
        Me.ButtonApri.TabIndex = 1
        Me.ButtonApri.UseVisualStyleBackColor = True
        '
        'ButtonAdd
        '
        Me.ButtonAdd.Image = CType(resources.GetObject("ButtonAdd.Image"), System.Drawing.Image)
        Me.ButtonAdd.Location = New System.Drawing.Point(7, 20)
        Me.ButtonAdd.Name = "ButtonAdd"
        Me.ButtonAdd.Size = New System.Drawing.Size(27, 23)
        Me.ButtonAdd.TabIndex = 0
        Me.ButtonAdd.UseVisualStyleBackColor = True
        '
        'ButtonElimina
        '
        Me.ButtonElimina.Image = CType(resources.GetObject("ButtonElimina.Image"), System.Drawing.Image)
        Me.ButtonElimina.Location = New System.Drawing.Point(91, 20)
        Me.ButtonElimina.Name = "ButtonElimina"
        Me.ButtonElimina.Size = New System.Drawing.Size(27, 23)
        Me.ButtonElimina.TabIndex = 2
        Me.ButtonElimina.UseVisualStyleBackColor = True
        '
        'DataGridViewRischi
        '
        Me.DataGridViewRischi.AllowUserToAddRows = False
        Me.DataGridViewRischi.AllowUserToDeleteRows = False
        Me.DataGridViewRischi.AllowUserToOrderColumns = True
        Me.DataGridViewRischi.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridViewRischi.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewRischi.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewRischi.Location = New System.Drawing.Point(6, 54)
        Me.DataGridViewRischi.Name = "DataGridViewRischi"
        Me.DataGridViewRischi.ReadOnly = True
        Me.DataGridViewRischi.Size = New System.Drawing.Size(390, 234)
        Me.DataGridViewRischi.TabIndex = 3
        '
        'ButtonLookupMansioneProfiliRischio
        '
        Me.ButtonLookupMansioneProfiliRischio.Location = New System.Drawing.Point(431, 269)
        Me.ButtonLookupMansioneProfiliRischio.Name = "ButtonLookupMansioneProfiliRischio"
        Me.ButtonLookupMansioneProfiliRischio.Size = New System.Drawing.Size(100, 23)
        Me.ButtonLookupMansioneProfiliRischio.TabIndex = 67
        Me.ButtonLookupMansioneProfiliRischio.Text = "... Profili di rischio"
        Me.ButtonLookupMansioneProfiliRischio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonLookupMansioneProfiliRischio.UseVisualStyleBackColor = True
        '
        'LabelMansione
        '
        Me.LabelMansione.AutoSize = True
        Me.LabelMansione.Location = New System.Drawing.Point(3, 253)
        Me.LabelMansione.Name = "LabelMansione"
        Me.LabelMansione.Size = New System.Drawing.Size(116, 13)
        Me.LabelMansione.TabIndex = 66
        Me.LabelMansione.Text = "Lavorazione/Mansione"
        '
        'ComboBoxMansione
        '
        Me.ComboBoxMansione.FormattingEnabled = True
        Me.ComboBoxMansione.Location = New System.Drawing.Point(6, 269)
        Me.ComboBoxMansione.MaxLength = 100
        Me.ComboBoxMansione.Name = "ComboBoxMansione"
        Me.ComboBoxMansione.Size = New System.Drawing.Size(418, 21)
        Me.ComboBoxMansione.TabIndex = 66
        '
        'LabelOrario
        '
        Me.LabelOrario.AutoSize = True
        Me.LabelOrario.Location = New System.Drawing.Point(428, 212)
        Me.LabelOrario.Name = "LabelOrario"
        Me.LabelOrario.Size = New System.Drawing.Size(35, 13)
        Me.LabelOrario.TabIndex = 64
        Me.LabelOrario.Text = "Orario"
        '
        'ComboBoxOrario
        '
        Me.ComboBoxOrario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxOrario.FormattingEnabled = True
        Me.ComboBoxOrario.Location = New System.Drawing.Point(431, 228)
        Me.ComboBoxOrario.Name = "ComboBoxOrario"
        Me.ComboBoxOrario.Size = New System.Drawing.Size(418, 21)
        Me.ComboBoxOrario.TabIndex = 65
        '
        'LabelContratto
        '
        Me.LabelContratto.AutoSize = True
        Me.LabelContratto.Location = New System.Drawing.Point(3, 212)
        Me.LabelContratto.Name = "LabelContratto"
        Me.LabelContratto.Size = New System.Drawing.Size(94, 13)
        Me.LabelContratto.TabIndex = 62
        Me.LabelContratto.Text = "Rapporto di lavoro"
        '
        'ComboBoxContratto
        '
        Me.ComboBoxContratto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxContratto.FormattingEnabled = True
        Me.ComboBoxContratto.Location = New System.Drawing.Point(6, 228)
        Me.ComboBoxContratto.Name = "ComboBoxContratto"
        Me.ComboBoxContratto.Size = New System.Drawing.Size(418, 21)
        Me.ComboBoxContratto.TabIndex = 64
        '
        'LabelGruppo
        '
        Me.LabelGruppo.AutoSize = True
        Me.LabelGruppo.Location = New System.Drawing.Point(428, 82)
        Me.LabelGruppo.Name = "LabelGruppo"
        Me.LabelGruppo.Size = New System.Drawing.Size(42, 13)
        Me.LabelGruppo.TabIndex = 60
        Me.LabelGruppo.Text = "Gruppo"
        '
        'ComboBoxGruppo
        '
        Me.ComboBoxGruppo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxGruppo.FormattingEnabled = True
        Me.ComboBoxGruppo.Location = New System.Drawing.Point(431, 98)
        Me.ComboBoxGruppo.Name = "ComboBoxGruppo"
        Me.ComboBoxGruppo.Size = New System.Drawing.Size(418, 21)
        Me.ComboBoxGruppo.TabIndex = 59
        '
        'TextBoxSede
        '
        Me.TextBoxSede.Location = New System.Drawing.Point(6, 98)
        Me.TextBoxSede.MaxLength = 200
        Me.TextBoxSede.Name = "TextBoxSede"
        Me.TextBoxSede.Size = New System.Drawing.Size(418, 20)
        Me.TextBoxSede.TabIndex = 57
        '
        'LabelSede
        '
        Me.LabelSede.AutoSize = True
        Me.LabelSede.Location = New System.Drawing.Point(6, 82)
        Me.LabelSede.Name = "LabelSede"
        Me.LabelSede.Size = New System.Drawing.Size(32, 13)
        Me.LabelSede.TabIndex = 58
        Me.LabelSede.Text = "Sede"
        '
        'TextBoxAltraDitta
        '
        Me.TextBoxAltraDitta.Location = New System.Drawing.Point(457, 58)
        Me.TextBoxAltraDitta.MaxLength = 100
        Me.TextBoxAltraDitta.Name = "TextBoxAltraDitta"
        Me.TextBoxAltraDitta.Size = New System.Drawing.Size(392, 20)
        Me.TextBoxAltraDitta.TabIndex = 56
        '
        'LabelDitta
        '
        Me.LabelDitta.AutoSize = True
        Me.LabelDitta.Location = New System.Drawing.Point(3, 41)
        Me.LabelDitta.Name = "LabelDitta"
        Me.LabelDitta.Size = New System.Drawing.Size(63, 13)
        Me.LabelDitta.TabIndex = 55
        Me.LabelDitta.Text = "Unità locale"
        '
        'ComboBoxDitta
        '
        Me.ComboBoxDitta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxDitta.FormattingEnabled = True
        Me.ComboBoxDitta.Location = New System.Drawing.Point(6, 57)
        Me.ComboBoxDitta.Name = "ComboBoxDitta"
        Me.ComboBoxDitta.Size = New System.Drawing.Size(418, 21)
        Me.ComboBoxDitta.TabIndex = 54
        '
        'MaskedTextBoxDataFine
        '
        Me.MaskedTextBoxDataFine.HidePromptOnLeave = True
        Me.MaskedTextBoxDataFine.Location = New System.Drawing.Point(123, 17)
        Me.MaskedTextBoxDataFine.Mask = "00/00/0000"
        Me.MaskedTextBoxDataFine.Name = "MaskedTextBoxDataFine"
        Me.MaskedTextBoxDataFine.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxDataFine.Size = New System.Drawing.Size(113, 20)
        Me.MaskedTextBoxDataFine.TabIndex = 52
        Me.MaskedTextBoxDataFine.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBoxDataFine.ValidatingType = GetType(Date)
        '
        'LabelDataFine
        '
        Me.LabelDataFine.AutoSize = True
        Me.LabelDataFine.Location = New System.Drawing.Point(123, 1)
        Me.LabelDataFine.Name = "LabelDataFine"
        Me.LabelDataFine.Size = New System.Drawing.Size(50, 13)
        Me.LabelDataFine.TabIndex = 53
        Me.LabelDataFine.Text = "Data fine"
        '
        'DateTimePickerDataInizio
        '
        Me.DateTimePickerDataInizio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerDataInizio.Location = New System.Drawing.Point(6, 17)
        Me.DateTimePickerDataInizio.Name = "DateTimePickerDataInizio"
        Me.DateTimePickerDataInizio.Size = New System.Drawing.Size(101, 20)
        Me.DateTimePickerDataInizio.TabIndex = 3
        Me.DateTimePickerDataInizio.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        'LabelDataInizio
        '
        Me.LabelDataInizio.AutoSize = True
        Me.LabelDataInizio.Location = New System.Drawing.Point(3, 1)
        Me.LabelDataInizio.Name = "LabelDataInizio"
        Me.LabelDataInizio.Size = New System.Drawing.Size(56, 13)
        Me.LabelDataInizio.TabIndex = 4
        Me.LabelDataInizio.Text = "Data inizio"
        '
        'TextBoxPostazione
        '
        Me.TextBoxPostazione.Location = New System.Drawing.Point(6, 141)
        Me.TextBoxPostazione.MaxLength = 200
        Me.TextBoxPostazione.Name = "TextBoxPostazione"
        Me.TextBoxPostazione.Size = New System.Drawing.Size(418, 20)
        Me.TextBoxPostazione.TabIndex = 60
        '
        'LabelPostazione
        '
        Me.LabelPostazione.AutoSize = True
        Me.LabelPostazione.Location = New System.Drawing.Point(6, 125)
        Me.LabelPostazione.Name = "LabelPostazione"
        Me.LabelPostazione.Size = New System.Drawing.Size(86, 13)
        Me.LabelPostazione.TabIndex = 74
        Me.LabelPostazione.Text = "Postazione/U.O."
        '
        'TextBoxResponsabile
        '
        Me.TextBoxResponsabile.Location = New System.Drawing.Point(431, 141)
        Me.TextBoxResponsabile.MaxLength = 200
        Me.TextBoxResponsabile.Name = "TextBoxResponsabile"
        Me.TextBoxResponsabile.Size = New System.Drawing.Size(418, 20)
        Me.TextBoxResponsabile.TabIndex = 61
        '
        'LabelResponsabile
        '
        Me.LabelResponsabile.AutoSize = True
        Me.LabelResponsabile.Location = New System.Drawing.Point(431, 125)
        Me.LabelResponsabile.Name = "LabelResponsabile"
        Me.LabelResponsabile.Size = New System.Drawing.Size(71, 13)
        Me.LabelResponsabile.TabIndex = 76
        Me.LabelResponsabile.Text = "Responsabile"
        '
        'TextBoxEmail
        '
        Me.TextBoxEmail.Location = New System.Drawing.Point(6, 184)
        Me.TextBoxEmail.MaxLength = 30
        Me.TextBoxEmail.Name = "TextBoxEmail"
        Me.TextBoxEmail.Size = New System.Drawing.Size(418, 20)
        Me.TextBoxEmail.TabIndex = 62
        '
        'LabelEmail
        '
        Me.LabelEmail.AutoSize = True
        Me.LabelEmail.Location = New System.Drawing.Point(6, 168)
        Me.LabelEmail.Name = "LabelEmail"
        Me.LabelEmail.Size = New System.Drawing.Size(32, 13)
        Me.LabelEmail.TabIndex = 78
        Me.LabelEmail.Text = "Email"
        '
        'ButtonSendMail
        '
        Me.ButtonSendMail.Image = CType(resources.GetObject("ButtonSendMail.Image"), System.Drawing.Image)
        Me.ButtonSendMail.Location = New System.Drawing.Point(431, 182)
        Me.ButtonSendMail.Name = "ButtonSendMail"
        Me.ButtonSendMail.Size = New System.Drawing.Size(27, 23)
        Me.ButtonSendMail.TabIndex = 63
        Me.ButtonSendMail.UseVisualStyleBackColor = True
        '
        'L_AnamLav
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(883, 678)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip2
        Me.Name = "L_AnamLav"
        Me.Text = "Anamnesi lavorativa"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBoxProtocollo.ResumeLayout(False)
        Me.GroupBoxProtocollo.PerformLayout()
        Me.GroupBoxRischi.ResumeLayout(False)
        CType(Me.DataGridViewRischi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
