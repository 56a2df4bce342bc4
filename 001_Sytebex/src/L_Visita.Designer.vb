Partial Class L_Visita
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(L_Visita))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuDocumento = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDocumento_Nuovo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDocumento_Modifica = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDocumento_ApriLavoratore = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDocumento_Rimuovi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDocumento_Ripristina = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDocumento_Esci = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStampa = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuControllo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.AggiornaToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrecedenteToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.SuccessivoToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalvaToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.SalvaEsciToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.AnnullaToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ResetToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.CheckBoxAltriRischi_5 = New System.Windows.Forms.CheckBox()
        Me.RadioButtonRischi_5 = New System.Windows.Forms.RadioButton()
        Me.CheckBoxAltriRischi_4 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxAltriRischi_3 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxAltriRischi_2 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxAltriRischi_1 = New System.Windows.Forms.CheckBox()
        Me.RadioButtonRischi_4 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonRischi_3 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonRischi_2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonRischi_1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonRischi_0 = New System.Windows.Forms.RadioButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBoxSintomatologia = New System.Windows.Forms.GroupBox()
        Me.ButtonInserisciAnamPat = New System.Windows.Forms.Button()
        Me.LabelAltriSintomi = New System.Windows.Forms.Label()
        Me.TextBoxAltriSintomi = New System.Windows.Forms.TextBox()
        Me.CheckBoxSintomiComp10 = New System.Windows.Forms.CheckBox()
        Me.MaskedTextBoxMesi10 = New System.Windows.Forms.MaskedTextBox()
        Me.ButtonLookupSintomi10 = New System.Windows.Forms.Button()
        Me.TextBoxSintomi10 = New System.Windows.Forms.TextBox()
        Me.CheckBoxSintomiComp9 = New System.Windows.Forms.CheckBox()
        Me.MaskedTextBoxMesi9 = New System.Windows.Forms.MaskedTextBox()
        Me.ButtonLookupSintomi9 = New System.Windows.Forms.Button()
        Me.TextBoxSintomi9 = New System.Windows.Forms.TextBox()
        Me.CheckBoxSintomiComp8 = New System.Windows.Forms.CheckBox()
        Me.MaskedTextBoxMesi8 = New System.Windows.Forms.MaskedTextBox()
        Me.ButtonLookupSintomi8 = New System.Windows.Forms.Button()
        Me.TextBoxSintomi8 = New System.Windows.Forms.TextBox()
        Me.CheckBoxSintomiComp7 = New System.Windows.Forms.CheckBox()
        Me.MaskedTextBoxMesi7 = New System.Windows.Forms.MaskedTextBox()
        Me.ButtonLookupSintomi7 = New System.Windows.Forms.Button()
        Me.TextBoxSintomi7 = New System.Windows.Forms.TextBox()
        Me.CheckBoxSintomiComp6 = New System.Windows.Forms.CheckBox()
        Me.MaskedTextBoxMesi6 = New System.Windows.Forms.MaskedTextBox()
        Me.ButtonLookupSintomi6 = New System.Windows.Forms.Button()
        Me.TextBoxSintomi6 = New System.Windows.Forms.TextBox()
        Me.CheckBoxSintomiComp5 = New System.Windows.Forms.CheckBox()
        Me.MaskedTextBoxMesi5 = New System.Windows.Forms.MaskedTextBox()
        Me.ButtonLookupSintomi5 = New System.Windows.Forms.Button()
        Me.TextBoxSintomi5 = New System.Windows.Forms.TextBox()
        Me.CheckBoxSintomiComp4 = New System.Windows.Forms.CheckBox()
        Me.MaskedTextBoxMesi4 = New System.Windows.Forms.MaskedTextBox()
        Me.ButtonLookupSintomi4 = New System.Windows.Forms.Button()
        Me.TextBoxSintomi4 = New System.Windows.Forms.TextBox()
        Me.CheckBoxSintomiComp3 = New System.Windows.Forms.CheckBox()
        Me.MaskedTextBoxMesi3 = New System.Windows.Forms.MaskedTextBox()
        Me.ButtonLookupSintomi3 = New System.Windows.Forms.Button()
        Me.TextBoxSintomi3 = New System.Windows.Forms.TextBox()
        Me.CheckBoxSintomiComp2 = New System.Windows.Forms.CheckBox()
        Me.MaskedTextBoxMesi2 = New System.Windows.Forms.MaskedTextBox()
        Me.ButtonLookupSintomi2 = New System.Windows.Forms.Button()
        Me.TextBoxSintomi2 = New System.Windows.Forms.TextBox()
        Me.LabelCompatibile = New System.Windows.Forms.Label()
        Me.LabelMesi = New System.Windows.Forms.Label()
        Me.LabelSintomi = New System.Windows.Forms.Label()
        Me.CheckBoxSintomiComp1 = New System.Windows.Forms.CheckBox()
        Me.MaskedTextBoxMesi1 = New System.Windows.Forms.MaskedTextBox()
        Me.ButtonLookupSintomi1 = New System.Windows.Forms.Button()
        Me.TextBoxSintomi1 = New System.Windows.Forms.TextBox()
        Me.GroupBoxAggAnamnestico = New System.Windows.Forms.GroupBox()
        Me.TextBoxPackYear = New System.Windows.Forms.TextBox()
        Me.LabelPackYear = New System.Windows.Forms.Label()
        Me.CheckBoxTerapiaIpertensione = New System.Windows.Forms.CheckBox()
        Me.CheckBoxIpertensione = New System.Windows.Forms.CheckBox()
        Me.MaskedTextBoxAnniEx = New System.Windows.Forms.MaskedTextBox()
        Me.LabelFumoAnniEx = New System.Windows.Forms.Label()
        Me.MaskedTextBoxFumoAnni = New System.Windows.Forms.MaskedTextBox()
        Me.LabelFumoAnni = New System.Windows.Forms.Label()
        Me.MaskedTextBoxFumoNumSigG = New System.Windows.Forms.MaskedTextBox()
        Me.LabelFumoNumSigG = New System.Windows.Forms.Label()
        Me.LabelFumo = New System.Windows.Forms.Label()
        Me.ComboBoxFumo = New System.Windows.Forms.ComboBox()
        Me.ButtonLookupAlcolici = New System.Windows.Forms.Button()
        Me.TextBoxAlcolici = New System.Windows.Forms.TextBox()
        Me.LabelAlcolici = New System.Windows.Forms.Label()
        Me.LabelSuperalcol = New System.Windows.Forms.Label()
        Me.ComboBoxSuperalcol = New System.Windows.Forms.ComboBox()
        Me.MaskedTextBoxCaffe = New System.Windows.Forms.MaskedTextBox()
        Me.LabelCaffe = New System.Windows.Forms.Label()
        Me.ButtonLookupDieta = New System.Windows.Forms.Button()
        Me.TextBoxDieta = New System.Windows.Forms.TextBox()
        Me.LabelDieta = New System.Windows.Forms.Label()
        Me.CheckBoxIpnotici = New System.Windows.Forms.CheckBox()
        Me.CheckBoxInsonnia = New System.Windows.Forms.CheckBox()
        Me.ButtonLookupDiuresi = New System.Windows.Forms.Button()
        Me.TextBoxDiuresi = New System.Windows.Forms.TextBox()
        Me.LabelDiuresi = New System.Windows.Forms.Label()
        Me.ButtonLookupAlvo = New System.Windows.Forms.Button()
        Me.TextBoxAlvo = New System.Windows.Forms.TextBox()
        Me.LabelAlvo = New System.Windows.Forms.Label()
        Me.GroupBoxEsameObiettivo = New System.Windows.Forms.GroupBox()
        Me.TextBoxBMI = New System.Windows.Forms.TextBox()
        Me.LabelBMI = New System.Windows.Forms.Label()
        Me.MaskedTextBoxFrequenzaCardiaca = New System.Windows.Forms.MaskedTextBox()
        Me.LabelFrequenzaCardiaca = New System.Windows.Forms.Label()
        Me.MaskedTextBoxPressMax = New System.Windows.Forms.MaskedTextBox()
        Me.MaskedTextBoxPressMin = New System.Windows.Forms.MaskedTextBox()
        Me.LabelPressioneArteriosa = New System.Windows.Forms.Label()
        Me.MaskedTextBoxAltezza = New System.Windows.Forms.MaskedTextBox()
        Me.LabelAltezza = New System.Windows.Forms.Label()
        Me.MaskedTextBoxPeso = New System.Windows.Forms.MaskedTextBox()
        Me.LabelPeso = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.ButtonStampaQ = New System.Windows.Forms.Button()
        Me.ButtonStatoEsame = New System.Windows.Forms.Button()
        Me.ComboBoxStatoEsame = New System.Windows.Forms.ComboBox()
        Me.ButtonApriQ = New System.Windows.Forms.Button()
        Me.ButtonSelezionaQ = New System.Windows.Forms.Button()
        Me.ButtonApriE = New System.Windows.Forms.Button()
        Me.ButtonSelezionaE = New System.Windows.Forms.Button()
        Me.LabelQuestionari = New System.Windows.Forms.Label()
        Me.DataGridQuestionari = New System.Windows.Forms.DataGridView()
        Me.LabelEsami = New System.Windows.Forms.Label()
        Me.DataGridEsami = New System.Windows.Forms.DataGridView()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.LabelSpazioVuoto_RI = New System.Windows.Forms.Label()
        Me.LabelRi30 = New System.Windows.Forms.Label()
        Me.TextBoxR19 = New System.Windows.Forms.TextBox()
        Me.LabelRi29 = New System.Windows.Forms.Label()
        Me.TextBoxR18 = New System.Windows.Forms.TextBox()
        Me.MaskedTextBoxRiData2 = New System.Windows.Forms.MaskedTextBox()
        Me.LabelRi28 = New System.Windows.Forms.Label()
        Me.TextBoxR17 = New System.Windows.Forms.TextBox()
        Me.LabelRi27 = New System.Windows.Forms.Label()
        Me.LabelRi26 = New System.Windows.Forms.Label()
        Me.TextBoxR16 = New System.Windows.Forms.TextBox()
        Me.TextBoxR15 = New System.Windows.Forms.TextBox()
        Me.LabelRi25 = New System.Windows.Forms.Label()
        Me.LabelRi24 = New System.Windows.Forms.Label()
        Me.TextBoxR14 = New System.Windows.Forms.TextBox()
        Me.LabelRi23 = New System.Windows.Forms.Label()
        Me.LabelRi22 = New System.Windows.Forms.Label()
        Me.LabelRi21 = New System.Windows.Forms.Label()
        Me.TextBoxR20 = New System.Windows.Forms.TextBox()
        Me.TextBoxR13 = New System.Windows.Forms.TextBox()
        Me.LabelRi20 = New System.Windows.Forms.Label()
        Me.TextBoxR12 = New System.Windows.Forms.TextBox()
        Me.LabelRi18 = New System.Windows.Forms.Label()
        Me.TextBoxR11 = New System.Windows.Forms.TextBox()
        Me.LabelRi17 = New System.Windows.Forms.Label()
        Me.TextBoxR10 = New System.Windows.Forms.TextBox()
        Me.LabelRi16 = New System.Windows.Forms.Label()
        Me.LabelRi15 = New System.Windows.Forms.Label()
        Me.MaskedTextBoxRiData1 = New System.Windows.Forms.MaskedTextBox()
        Me.LabelRi14 = New System.Windows.Forms.Label()
        Me.TextBoxR9 = New System.Windows.Forms.TextBox()
        Me.LabelRi13 = New System.Windows.Forms.Label()
        Me.LabelRi12 = New System.Windows.Forms.Label()
        Me.TextBoxR8 = New System.Windows.Forms.TextBox()
        Me.TextBoxR7 = New System.Windows.Forms.TextBox()
        Me.LabelRi11 = New System.Windows.Forms.Label()
        Me.LabelRi10 = New System.Windows.Forms.Label()
        Me.TextBoxR6 = New System.Windows.Forms.TextBox()
        Me.LabelRi9 = New System.Windows.Forms.Label()
        Me.LabelRi8 = New System.Windows.Forms.Label()
        Me.TextBoxR5 = New System.Windows.Forms.TextBox()
        Me.LabelRi7 = New System.Windows.Forms.Label()
        Me.TextBoxR4 = New System.Windows.Forms.TextBox()
        Me.LabelRi6 = New System.Windows.Forms.Label()
        Me.TextBoxR3 = New System.Windows.Forms.TextBox()
        Me.LabelRi5 = New System.Windows.Forms.Label()
        Me.LabelRi4 = New System.Windows.Forms.Label()
        Me.TextBoxR2 = New System.Windows.Forms.TextBox()
        Me.LabelRi3 = New System.Windows.Forms.Label()
        Me.LabelRi19 = New System.Windows.Forms.Label()
        Me.LabelRi2 = New System.Windows.Forms.Label()
        Me.LabelRi1 = New System.Windows.Forms.Label()
        Me.RadioButtonRI_2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonRI_1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonRI_0 = New System.Windows.Forms.RadioButton()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TextBoxNote = New System.Windows.Forms.TextBox()
        Me.LabelNote = New System.Windows.Forms.Label()
        Me.TextBoxConsigli = New System.Windows.Forms.TextBox()
        Me.LabelConsigli = New System.Windows.Forms.Label()
        Me.ButtonLookupConclusioni = New System.Windows.Forms.Button()
        Me.TextBoxCommenti = New System.Windows.Forms.TextBox()
        Me.LabelCommenti = New System.Windows.Forms.Label()
        Me.TextBoxConclusioni = New System.Windows.Forms.TextBox()
        Me.LabelConclusioni = New System.Windows.Forms.Label()
        Me.ButtonMotivo = New System.Windows.Forms.Button()
        Me.TextBoxMotivo = New System.Windows.Forms.TextBox()
        Me.LabelMotivo = New System.Windows.Forms.Label()
        Me.ButtonLookupTipo = New System.Windows.Forms.Button()
        Me.TextBoxTipo = New System.Windows.Forms.TextBox()
        Me.LabelTipo = New System.Windows.Forms.Label()
        Me.DateTimePickerData = New System.Windows.Forms.DateTimePicker()
        Me.LabelData = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBoxSintomatologia.SuspendLayout()
        Me.GroupBoxAggAnamnestico.SuspendLayout()
        Me.GroupBoxEsameObiettivo.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.DataGridQuestionari, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridEsami, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDocumento, Me.mnuStampa, Me.mnuControllo})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(665, 24)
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
        'mnuStampa
        '
        Me.mnuStampa.Name = "mnuStampa"
        Me.mnuStampa.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuStampa.Size = New System.Drawing.Size(59, 20)
        Me.mnuStampa.Text = "Stampa"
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
        Me.ToolStrip1.Size = New System.Drawing.Size(665, 25)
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
        Me.MenuStrip2.Size = New System.Drawing.Size(601, 24)
        Me.MenuStrip2.TabIndex = 9
        Me.MenuStrip2.Text = "MenuStrip2"
        Me.MenuStrip2.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = True
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.TabControl1)
        Me.Panel1.Controls.Add(Me.ButtonMotivo)
        Me.Panel1.Controls.Add(Me.TextBoxMotivo)
        Me.Panel1.Controls.Add(Me.LabelMotivo)
        Me.Panel1.Controls.Add(Me.ButtonLookupTipo)
        Me.Panel1.Controls.Add(Me.TextBoxTipo)
        Me.Panel1.Controls.Add(Me.LabelTipo)
        Me.Panel1.Controls.Add(Me.DateTimePickerData)
        Me.Panel1.Controls.Add(Me.LabelData)
        Me.Panel1.Location = New System.Drawing.Point(0, 52)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(665, 676)
        Me.Panel1.TabIndex = 10
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(-2, 70)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(665, 599)
        Me.TabControl1.TabIndex = 19
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.Controls.Add(Me.CheckBoxAltriRischi_5)
        Me.TabPage1.Controls.Add(Me.RadioButtonRischi_5)
        Me.TabPage1.Controls.Add(Me.CheckBoxAltriRischi_4)
        Me.TabPage1.Controls.Add(Me.CheckBoxAltriRischi_3)
        Me.TabPage1.Controls.Add(Me.CheckBoxAltriRischi_2)
        Me.TabPage1.Controls.Add(Me.CheckBoxAltriRischi_1)
        Me.TabPage1.Controls.Add(Me.RadioButtonRischi_4)
        Me.TabPage1.Controls.Add(Me.RadioButtonRischi_3)
        Me.TabPage1.Controls.Add(Me.RadioButtonRischi_2)
        Me.TabPage1.Controls.Add(Me.RadioButtonRischi_1)
        Me.TabPage1.Controls.Add(Me.RadioButtonRischi_0)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(657, 573)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Rischi"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'CheckBoxAltriRischi_5
        '
        Me.CheckBoxAltriRischi_5.AutoSize = True
        Me.CheckBoxAltriRischi_5.Location = New System.Drawing.Point(8, 177)
        Me.CheckBoxAltriRischi_5.Name = "CheckBoxAltriRischi_5"
        Me.CheckBoxAltriRischi_5.Size = New System.Drawing.Size(211, 17)
        Me.CheckBoxAltriRischi_5.TabIndex = 17
        Me.CheckBoxAltriRischi_5.Text = "Lavoratore marittimo (D. Lgs 271/1999)"
        Me.CheckBoxAltriRischi_5.UseVisualStyleBackColor = True
        '
        'RadioButtonRischi_5
        '
        Me.RadioButtonRischi_5.AutoSize = True
        Me.RadioButtonRischi_5.Location = New System.Drawing.Point(327, 52)
        Me.RadioButtonRischi_5.Name = "RadioButtonRischi_5"
        Me.RadioButtonRischi_5.Size = New System.Drawing.Size(164, 17)
        Me.RadioButtonRischi_5.TabIndex = 13
        Me.RadioButtonRischi_5.Text = "Assenza di rischi professionali"
        Me.RadioButtonRischi_5.UseVisualStyleBackColor = True
        '
        'CheckBoxAltriRischi_4
        '
        Me.CheckBoxAltriRischi_4.AutoSize = True
        Me.CheckBoxAltriRischi_4.Location = New System.Drawing.Point(8, 154)
        Me.CheckBoxAltriRischi_4.Name = "CheckBoxAltriRischi_4"
        Me.CheckBoxAltriRischi_4.Size = New System.Drawing.Size(359, 17)
        Me.CheckBoxAltriRischi_4.TabIndex = 16
        Me.CheckBoxAltriRischi_4.Text = "Campi magnetici statici ad alta intensità (D. Lgs 159 del 1 agosto 2016)"
        Me.CheckBoxAltriRischi_4.UseVisualStyleBackColor = True
        '
        'CheckBoxAltriRischi_3
        '
        Me.CheckBoxAltriRischi_3.AutoSize = True
        Me.CheckBoxAltriRischi_3.Location = New System.Drawing.Point(8, 131)
        Me.CheckBoxAltriRischi_3.Name = "CheckBoxAltriRischi_3"
        Me.CheckBoxAltriRischi_3.Size = New System.Drawing.Size(300, 17)
        Me.CheckBoxAltriRischi_3.TabIndex = 15
        Me.CheckBoxAltriRischi_3.Text = "Tossicodipendenza (Intesa della C.U. del 30 ottobre 2007)"
        Me.CheckBoxAltriRischi_3.UseVisualStyleBackColor = True
        '
        'CheckBoxAltriRischi_2
        '
        Me.CheckBoxAltriRischi_2.AutoSize = True
        Me.CheckBoxAltriRischi_2.Location = New System.Drawing.Point(8, 108)
        Me.CheckBoxAltriRischi_2.Name = "CheckBoxAltriRischi_2"
        Me.CheckBoxAltriRischi_2.Size = New System.Drawing.Size(175, 17)
        Me.CheckBoxAltriRischi_2.TabIndex = 14
        Me.CheckBoxAltriRischi_2.Text = "Alcol dipendenza (L. 125/2001)"
        Me.CheckBoxAltriRischi_2.UseVisualStyleBackColor = True
        '
        'CheckBoxAltriRischi_1
        '
        Me.CheckBoxAltriRischi_1.AutoSize = True
        Me.CheckBoxAltriRischi_1.Location = New System.Drawing.Point(8, 85)
        Me.CheckBoxAltriRischi_1.Name = "CheckBoxAltriRischi_1"
        Me.CheckBoxAltriRischi_1.Size = New System.Drawing.Size(278, 17)
        Me.CheckBoxAltriRischi_1.TabIndex = 13
        Me.CheckBoxAltriRischi_1.Text = "Lavoro notturno (D. Lgs 66/2003 e D. Lgs 213/2004)"
        Me.CheckBoxAltriRischi_1.UseVisualStyleBackColor = True
        '
        'RadioButtonRischi_4
        '
        Me.RadioButtonRischi_4.AutoSize = True
        Me.RadioButtonRischi_4.Location = New System.Drawing.Point(8, 52)
        Me.RadioButtonRischi_4.Name = "RadioButtonRischi_4"
        Me.RadioButtonRischi_4.Size = New System.Drawing.Size(174, 17)
        Me.RadioButtonRischi_4.TabIndex = 12
        Me.RadioButtonRischi_4.Text = "Esp. ai fattori di rischio 81/2008"
        Me.RadioButtonRischi_4.UseVisualStyleBackColor = True
        '
        'RadioButtonRischi_3
        '
        Me.RadioButtonRischi_3.AutoSize = True
        Me.RadioButtonRischi_3.Location = New System.Drawing.Point(327, 29)
        Me.RadioButtonRischi_3.Name = "RadioButtonRischi_3"
        Me.RadioButtonRischi_3.Size = New System.Drawing.Size(290, 17)
        Me.RadioButtonRischi_3.TabIndex = 11
        Me.RadioButtonRischi_3.Text = "Esp. alle radiazioni ionizzanti cat. B e altri fattori di rischio"
        Me.RadioButtonRischi_3.UseVisualStyleBackColor = True
        '
        'RadioButtonRischi_2
        '
        Me.RadioButtonRischi_2.AutoSize = True
        Me.RadioButtonRischi_2.Location = New System.Drawing.Point(8, 29)
        Me.RadioButtonRischi_2.Name = "RadioButtonRischi_2"
        Me.RadioButtonRischi_2.Size = New System.Drawing.Size(290, 17)
        Me.RadioButtonRischi_2.TabIndex = 10
        Me.RadioButtonRischi_2.Text = "Esp. alle radiazioni ionizzanti cat. A e altri fattori di rischio"
        Me.RadioButtonRischi_2.UseVisualStyleBackColor = True
        '
        'RadioButtonRischi_1
        '
        Me.RadioButtonRischi_1.AutoSize = True
        Me.RadioButtonRischi_1.Location = New System.Drawing.Point(327, 6)
        Me.RadioButtonRischi_1.Name = "RadioButtonRischi_1"
        Me.RadioButtonRischi_1.Size = New System.Drawing.Size(224, 17)
        Me.RadioButtonRischi_1.TabIndex = 9
        Me.RadioButtonRischi_1.Text = "Esposizione alle radiazioni ionizzanti cat. B"
        Me.RadioButtonRischi_1.UseVisualStyleBackColor = True
        '
        'RadioButtonRischi_0
        '
        Me.RadioButtonRischi_0.AutoSize = True
        Me.RadioButtonRischi_0.Checked = True
        Me.RadioButtonRischi_0.Location = New System.Drawing.Point(8, 6)
        Me.RadioButtonRischi_0.Name = "RadioButtonRischi_0"
        Me.RadioButtonRischi_0.Size = New System.Drawing.Size(224, 17)
        Me.RadioButtonRischi_0.TabIndex = 8
        Me.RadioButtonRischi_0.TabStop = True
        Me.RadioButtonRischi_0.Text = "Esposizione alle radiazioni ionizzanti cat. A"
        Me.RadioButtonRischi_0.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.Controls.Add(Me.GroupBoxSintomatologia)
        Me.TabPage2.Controls.Add(Me.GroupBoxAggAnamnestico)
        Me.TabPage2.Controls.Add(Me.GroupBoxEsameObiettivo)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(657, 573)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Stato attuale"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBoxSintomatologia
        '
        Me.GroupBoxSintomatologia.Controls.Add(Me.ButtonInserisciAnamPat)
        Me.GroupBoxSintomatologia.Controls.Add(Me.LabelAltriSintomi)
        Me.GroupBoxSintomatologia.Controls.Add(Me.TextBoxAltriSintomi)
        Me.GroupBoxSintomatologia.Controls.Add(Me.CheckBoxSintomiComp10)
        Me.GroupBoxSintomatologia.Controls.Add(Me.MaskedTextBoxMesi10)
        Me.GroupBoxSintomatologia.Controls.Add(Me.ButtonLookupSintomi10)
        Me.GroupBoxSintomatologia.Controls.Add(Me.TextBoxSintomi10)
        Me.GroupBoxSintomatologia.Controls.Add(Me.CheckBoxSintomiComp9)
        Me.GroupBoxSintomatologia.Controls.Add(Me.MaskedTextBoxMesi9)
        Me.GroupBoxSintomatologia.Controls.Add(Me.ButtonLookupSintomi9)
        Me.GroupBoxSintomatologia.Controls.Add(Me.TextBoxSintomi9)
        Me.GroupBoxSintomatologia.Controls.Add(Me.CheckBoxSintomiComp8)
        Me.GroupBoxSintomatologia.Controls.Add(Me.MaskedTextBoxMesi8)
        Me.GroupBoxSintomatologia.Controls.Add(Me.ButtonLookupSintomi8)
        Me.GroupBoxSintomatologia.Controls.Add(Me.TextBoxSintomi8)
        Me.GroupBoxSintomatologia.Controls.Add(Me.CheckBoxSintomiComp7)
        Me.GroupBoxSintomatologia.Controls.Add(Me.MaskedTextBoxMesi7)
        Me.GroupBoxSintomatologia.Controls.Add(Me.ButtonLookupSintomi7)
        Me.GroupBoxSintomatologia.Controls.Add(Me.TextBoxSintomi7)
        Me.GroupBoxSintomatologia.Controls.Add(Me.CheckBoxSintomiComp6)
        Me.GroupBoxSintomatologia.Controls.Add(Me.MaskedTextBoxMesi6)
        Me.GroupBoxSintomatologia.Controls.Add(Me.ButtonLookupSintomi6)
        Me.GroupBoxSintomatologia.Controls.Add(Me.TextBoxSintomi6)
        Me.GroupBoxSintomatologia.Controls.Add(Me.CheckBoxSintomiComp5)
        Me.GroupBoxSintomatologia.Controls.Add(Me.MaskedTextBoxMesi5)
        Me.GroupBoxSintomatologia.Controls.Add(Me.ButtonLookupSintomi5)
        Me.GroupBoxSintomatologia.Controls.Add(Me.TextBoxSintomi5)
        Me.GroupBoxSintomatologia.Controls.Add(Me.CheckBoxSintomiComp4)
        Me.GroupBoxSintomatologia.Controls.Add(Me.MaskedTextBoxMesi4)
        Me.GroupBoxSintomatologia.Controls.Add(Me.ButtonLookupSintomi4)
        Me.GroupBoxSintomatologia.Controls.Add(Me.TextBoxSintomi4)
        Me.GroupBoxSintomatologia.Controls.Add(Me.CheckBoxSintomiComp3)
        Me.GroupBoxSintomatologia.Controls.Add(Me.MaskedTextBoxMesi3)
        Me.GroupBoxSintomatologia.Controls.Add(Me.ButtonLookupSintomi3)
        Me.GroupBoxSintomatologia.Controls.Add(Me.TextBoxSintomi3)
        Me.GroupBoxSintomatologia.Controls.Add(Me.CheckBoxSintomiComp2)
        Me.GroupBoxSintomatologia.Controls.Add(Me.MaskedTextBoxMesi2)
        Me.GroupBoxSintomatologia.Controls.Add(Me.ButtonLookupSintomi2)
        Me.GroupBoxSintomatologia.Controls.Add(Me.TextBoxSintomi2)
        Me.GroupBoxSintomatologia.Controls.Add(Me.LabelCompatibile)
        Me.GroupBoxSintomatologia.Controls.Add(Me.LabelMesi)
        Me.GroupBoxSintomatologia.Controls.Add(Me.LabelSintomi)
        Me.GroupBoxSintomatologia.Controls.Add(Me.CheckBoxSintomiComp1)
        Me.GroupBoxSintomatologia.Controls.Add(Me.MaskedTextBoxMesi1)
        Me.GroupBoxSintomatologia.Controls.Add(Me.ButtonLookupSintomi1)
        Me.GroupBoxSintomatologia.Controls.Add(Me.TextBoxSintomi1)
        Me.GroupBoxSintomatologia.Location = New System.Drawing.Point(288, 82)
        Me.GroupBoxSintomatologia.Name = "GroupBoxSintomatologia"
        Me.GroupBoxSintomatologia.Size = New System.Drawing.Size(344, 485)
        Me.GroupBoxSintomatologia.TabIndex = 3
        Me.GroupBoxSintomatologia.TabStop = False
        Me.GroupBoxSintomatologia.Text = "Sintomatologia"
        '
        'ButtonInserisciAnamPat
        '
        Me.ButtonInserisciAnamPat.Image = CType(resources.GetObject("ButtonInserisciAnamPat.Image"), System.Drawing.Image)
        Me.ButtonInserisciAnamPat.Location = New System.Drawing.Point(310, 321)
        Me.ButtonInserisciAnamPat.Name = "ButtonInserisciAnamPat"
        Me.ButtonInserisciAnamPat.Size = New System.Drawing.Size(20, 20)
        Me.ButtonInserisciAnamPat.TabIndex = 110
        Me.ToolTip1.SetToolTip(Me.ButtonInserisciAnamPat, "Inserisci Anamnesi Patologica")
        Me.ButtonInserisciAnamPat.UseVisualStyleBackColor = True
        '
        'LabelAltriSintomi
        '
        Me.LabelAltriSintomi.AutoSize = True
        Me.LabelAltriSintomi.Location = New System.Drawing.Point(6, 305)
        Me.LabelAltriSintomi.Name = "LabelAltriSintomi"
        Me.LabelAltriSintomi.Size = New System.Drawing.Size(145, 13)
        Me.LabelAltriSintomi.TabIndex = 109
        Me.LabelAltriSintomi.Text = "Raccordo anamnestico/Note"
        '
        'TextBoxAltriSintomi
        '
        Me.TextBoxAltriSintomi.Location = New System.Drawing.Point(6, 321)
        Me.TextBoxAltriSintomi.MaxLength = 1000
        Me.TextBoxAltriSintomi.Multiline = True
        Me.TextBoxAltriSintomi.Name = "TextBoxAltriSintomi"
        Me.TextBoxAltriSintomi.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxAltriSintomi.Size = New System.Drawing.Size(298, 149)
        Me.TextBoxAltriSintomi.TabIndex = 108
        '
        'CheckBoxSintomiComp10
        '
        Me.CheckBoxSintomiComp10.AutoSize = True
        Me.CheckBoxSintomiComp10.Location = New System.Drawing.Point(315, 283)
        Me.CheckBoxSintomiComp10.Name = "CheckBoxSintomiComp10"
        Me.CheckBoxSintomiComp10.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxSintomiComp10.TabIndex = 107
        Me.CheckBoxSintomiComp10.UseVisualStyleBackColor = True
        '
        'MaskedTextBoxMesi10
        '
        Me.MaskedTextBoxMesi10.BeepOnError = True
        Me.MaskedTextBoxMesi10.HidePromptOnLeave = True
        Me.MaskedTextBoxMesi10.Location = New System.Drawing.Point(265, 280)
        Me.MaskedTextBoxMesi10.Mask = "999"
        Me.MaskedTextBoxMesi10.Name = "MaskedTextBoxMesi10"
        Me.MaskedTextBoxMesi10.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxMesi10.Size = New System.Drawing.Size(39, 20)
        Me.MaskedTextBoxMesi10.TabIndex = 106
        Me.MaskedTextBoxMesi10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonLookupSintomi10
        '
        Me.ButtonLookupSintomi10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupSintomi10.Location = New System.Drawing.Point(234, 280)
        Me.ButtonLookupSintomi10.Name = "ButtonLookupSintomi10"
        Me.ButtonLookupSintomi10.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupSintomi10.TabIndex = 105
        Me.ButtonLookupSintomi10.Text = ",,,"
        Me.ButtonLookupSintomi10.UseVisualStyleBackColor = True
        '
        'TextBoxSintomi10
        '
        Me.TextBoxSintomi10.Location = New System.Drawing.Point(6, 280)
        Me.TextBoxSintomi10.MaxLength = 100
        Me.TextBoxSintomi10.Name = "TextBoxSintomi10"
        Me.TextBoxSintomi10.Size = New System.Drawing.Size(222, 20)
        Me.TextBoxSintomi10.TabIndex = 104
        '
        'CheckBoxSintomiComp9
        '
        Me.CheckBoxSintomiComp9.AutoSize = True
        Me.CheckBoxSintomiComp9.Location = New System.Drawing.Point(315, 257)
        Me.CheckBoxSintomiComp9.Name = "CheckBoxSintomiComp9"
        Me.CheckBoxSintomiComp9.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxSintomiComp9.TabIndex = 103
        Me.CheckBoxSintomiComp9.UseVisualStyleBackColor = True
        '
        'MaskedTextBoxMesi9
        '
        Me.MaskedTextBoxMesi9.BeepOnError = True
        Me.MaskedTextBoxMesi9.HidePromptOnLeave = True
        Me.MaskedTextBoxMesi9.Location = New System.Drawing.Point(265, 254)
        Me.MaskedTextBoxMesi9.Mask = "999"
        Me.MaskedTextBoxMesi9.Name = "MaskedTextBoxMesi9"
        Me.MaskedTextBoxMesi9.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxMesi9.Size = New System.Drawing.Size(39, 20)
        Me.MaskedTextBoxMesi9.TabIndex = 102
        Me.MaskedTextBoxMesi9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonLookupSintomi9
        '
        Me.ButtonLookupSintomi9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupSintomi9.Location = New System.Drawing.Point(234, 254)
        Me.ButtonLookupSintomi9.Name = "ButtonLookupSintomi9"
        Me.ButtonLookupSintomi9.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupSintomi9.TabIndex = 101
        Me.ButtonLookupSintomi9.Text = ",,,"
        Me.ButtonLookupSintomi9.UseVisualStyleBackColor = True
        '
        'TextBoxSintomi9
        '
        Me.TextBoxSintomi9.Location = New System.Drawing.Point(6, 254)
        Me.TextBoxSintomi9.MaxLength = 100
        Me.TextBoxSintomi9.Name = "TextBoxSintomi9"
        Me.TextBoxSintomi9.Size = New System.Drawing.Size(222, 20)
        Me.TextBoxSintomi9.TabIndex = 100
        '
        'CheckBoxSintomiComp8
        '
        Me.CheckBoxSintomiComp8.AutoSize = True
        Me.CheckBoxSintomiComp8.Location = New System.Drawing.Point(315, 233)
        Me.CheckBoxSintomiComp8.Name = "CheckBoxSintomiComp8"
        Me.CheckBoxSintomiComp8.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxSintomiComp8.TabIndex = 99
        Me.CheckBoxSintomiComp8.UseVisualStyleBackColor = True
        '
        'MaskedTextBoxMesi8
        '
        Me.MaskedTextBoxMesi8.BeepOnError = True
        Me.MaskedTextBoxMesi8.HidePromptOnLeave = True
        Me.MaskedTextBoxMesi8.Location = New System.Drawing.Point(265, 230)
        Me.MaskedTextBoxMesi8.Mask = "999"
        Me.MaskedTextBoxMesi8.Name = "MaskedTextBoxMesi8"
        Me.MaskedTextBoxMesi8.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxMesi8.Size = New System.Drawing.Size(39, 20)
        Me.MaskedTextBoxMesi8.TabIndex = 98
        Me.MaskedTextBoxMesi8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonLookupSintomi8
        '
        Me.ButtonLookupSintomi8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupSintomi8.Location = New System.Drawing.Point(234, 230)
        Me.ButtonLookupSintomi8.Name = "ButtonLookupSintomi8"
        Me.ButtonLookupSintomi8.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupSintomi8.TabIndex = 97
        Me.ButtonLookupSintomi8.Text = ",,,"
        Me.ButtonLookupSintomi8.UseVisualStyleBackColor = True
        '
        'TextBoxSintomi8
        '
        Me.TextBoxSintomi8.Location = New System.Drawing.Point(6, 230)
        Me.TextBoxSintomi8.MaxLength = 100
        Me.TextBoxSintomi8.Name = "TextBoxSintomi8"
        Me.TextBoxSintomi8.Size = New System.Drawing.Size(222, 20)
        Me.TextBoxSintomi8.TabIndex = 96
        '
        'CheckBoxSintomiComp7
        '
        Me.CheckBoxSintomiComp7.AutoSize = True
        Me.CheckBoxSintomiComp7.Location = New System.Drawing.Point(315, 210)
        Me.CheckBoxSintomiComp7.Name = "CheckBoxSintomiComp7"
        Me.CheckBoxSintomiComp7.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxSintomiComp7.TabIndex = 95
        Me.CheckBoxSintomiComp7.UseVisualStyleBackColor = True
        '
        'MaskedTextBoxMesi7
        '
        Me.MaskedTextBoxMesi7.BeepOnError = True
        Me.MaskedTextBoxMesi7.HidePromptOnLeave = True
        Me.MaskedTextBoxMesi7.Location = New System.Drawing.Point(265, 207)
        Me.MaskedTextBoxMesi7.Mask = "999"
        Me.MaskedTextBoxMesi7.Name = "MaskedTextBoxMesi7"
        Me.MaskedTextBoxMesi7.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxMesi7.Size = New System.Drawing.Size(39, 20)
        Me.MaskedTextBoxMesi7.TabIndex = 94
        Me.MaskedTextBoxMesi7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonLookupSintomi7
        '
        Me.ButtonLookupSintomi7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupSintomi7.Location = New System.Drawing.Point(234, 207)
        Me.ButtonLookupSintomi7.Name = "ButtonLookupSintomi7"
        Me.ButtonLookupSintomi7.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupSintomi7.TabIndex = 93
        Me.ButtonLookupSintomi7.Text = ",,,"
        Me.ButtonLookupSintomi7.UseVisualStyleBackColor = True
        '
        'TextBoxSintomi7
        '
        Me.TextBoxSintomi7.Location = New System.Drawing.Point(6, 207)
        Me.TextBoxSintomi7.MaxLength = 100
        Me.TextBoxSintomi7.Name = "TextBoxSintomi7"
        Me.TextBoxSintomi7.Size = New System.Drawing.Size(222, 20)
        Me.TextBoxSintomi7.TabIndex = 92
        '
        'CheckBoxSintomiComp6
        '
        Me.CheckBoxSintomiComp6.AutoSize = True
        Me.CheckBoxSintomiComp6.Location = New System.Drawing.Point(315, 186)
        Me.CheckBoxSintomiComp6.Name = "CheckBoxSintomiComp6"
        Me.CheckBoxSintomiComp6.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxSintomiComp6.TabIndex = 91
        Me.CheckBoxSintomiComp6.UseVisualStyleBackColor = True
        '
        'MaskedTextBoxMesi6
        '
        Me.MaskedTextBoxMesi6.BeepOnError = True
        Me.MaskedTextBoxMesi6.HidePromptOnLeave = True
        Me.MaskedTextBoxMesi6.Location = New System.Drawing.Point(265, 183)
        Me.MaskedTextBoxMesi6.Mask = "999"
        Me.MaskedTextBoxMesi6.Name = "MaskedTextBoxMesi6"
        Me.MaskedTextBoxMesi6.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxMesi6.Size = New System.Drawing.Size(39, 20)
        Me.MaskedTextBoxMesi6.TabIndex = 90
        Me.MaskedTextBoxMesi6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonLookupSintomi6
        '
        Me.ButtonLookupSintomi6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupSintomi6.Location = New System.Drawing.Point(234, 183)
        Me.ButtonLookupSintomi6.Name = "ButtonLookupSintomi6"
        Me.ButtonLookupSintomi6.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupSintomi6.TabIndex = 89
        Me.ButtonLookupSintomi6.Text = ",,,"
        Me.ButtonLookupSintomi6.UseVisualStyleBackColor = True
        '
        'TextBoxSintomi6
        '
        Me.TextBoxSintomi6.Location = New System.Drawing.Point(6, 183)
        Me.TextBoxSintomi6.MaxLength = 100
        Me.TextBoxSintomi6.Name = "TextBoxSintomi6"
        Me.TextBoxSintomi6.Size = New System.Drawing.Size(222, 20)
        Me.TextBoxSintomi6.TabIndex = 88
        '
        'CheckBoxSintomiComp5
        '
        Me.CheckBoxSintomiComp5.AutoSize = True
        Me.CheckBoxSintomiComp5.Location = New System.Drawing.Point(315, 160)
        Me.CheckBoxSintomiComp5.Name = "CheckBoxSintomiComp5"
        Me.CheckBoxSintomiComp5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxSintomiComp5.TabIndex = 87
        Me.CheckBoxSintomiComp5.UseVisualStyleBackColor = True
        '
        'MaskedTextBoxMesi5
        '
        Me.MaskedTextBoxMesi5.BeepOnError = True
        Me.MaskedTextBoxMesi5.HidePromptOnLeave = True
        Me.MaskedTextBoxMesi5.Location = New System.Drawing.Point(265, 157)
        Me.MaskedTextBoxMesi5.Mask = "999"
        Me.MaskedTextBoxMesi5.Name = "MaskedTextBoxMesi5"
        Me.MaskedTextBoxMesi5.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxMesi5.Size = New System.Drawing.Size(39, 20)
        Me.MaskedTextBoxMesi5.TabIndex = 86
        Me.MaskedTextBoxMesi5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonLookupSintomi5
        '
        Me.ButtonLookupSintomi5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupSintomi5.Location = New System.Drawing.Point(234, 157)
        Me.ButtonLookupSintomi5.Name = "ButtonLookupSintomi5"
        Me.ButtonLookupSintomi5.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupSintomi5.TabIndex = 85
        Me.ButtonLookupSintomi5.Text = ",,,"
        Me.ButtonLookupSintomi5.UseVisualStyleBackColor = True
        '
        'TextBoxSintomi5
        '
        Me.TextBoxSintomi5.Location = New System.Drawing.Point(6, 157)
        Me.TextBoxSintomi5.MaxLength = 100
        Me.TextBoxSintomi5.Name = "TextBoxSintomi5"
        Me.TextBoxSintomi5.Size = New System.Drawing.Size(222, 20)
        Me.TextBoxSintomi5.TabIndex = 84
        '
        'CheckBoxSintomiComp4
        '
        Me.CheckBoxSintomiComp4.AutoSize = True
        Me.CheckBoxSintomiComp4.Location = New System.Drawing.Point(315, 134)
        Me.CheckBoxSintomiComp4.Name = "CheckBoxSintomiComp4"
        Me.CheckBoxSintomiComp4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxSintomiComp4.TabIndex = 83
        Me.CheckBoxSintomiComp4.UseVisualStyleBackColor = True
        '
        'MaskedTextBoxMesi4
        '
        Me.MaskedTextBoxMesi4.BeepOnError = True
        Me.MaskedTextBoxMesi4.HidePromptOnLeave = True
        Me.MaskedTextBoxMesi4.Location = New System.Drawing.Point(265, 131)
        Me.MaskedTextBoxMesi4.Mask = "999"
        Me.MaskedTextBoxMesi4.Name = "MaskedTextBoxMesi4"
        Me.MaskedTextBoxMesi4.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxMesi4.Size = New System.Drawing.Size(39, 20)
        Me.MaskedTextBoxMesi4.TabIndex = 82
        Me.MaskedTextBoxMesi4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonLookupSintomi4
        '
        Me.ButtonLookupSintomi4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupSintomi4.Location = New System.Drawing.Point(234, 131)
        Me.ButtonLookupSintomi4.Name = "ButtonLookupSintomi4"
        Me.ButtonLookupSintomi4.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupSintomi4.TabIndex = 81
        Me.ButtonLookupSintomi4.Text = ",,,"
        Me.ButtonLookupSintomi4.UseVisualStyleBackColor = True
        '
        'TextBoxSintomi4
        '
        Me.TextBoxSintomi4.Location = New System.Drawing.Point(6, 131)
        Me.TextBoxSintomi4.MaxLength = 100
        Me.TextBoxSintomi4.Name = "TextBoxSintomi4"
        Me.TextBoxSintomi4.Size = New System.Drawing.Size(222, 20)
        Me.TextBoxSintomi4.TabIndex = 80
        '
        'CheckBoxSintomiComp3
        '
        Me.CheckBoxSintomiComp3.AutoSize = True
        Me.CheckBoxSintomiComp3.Location = New System.Drawing.Point(315, 108)
        Me.CheckBoxSintomiComp3.Name = "CheckBoxSintomiComp3"
        Me.CheckBoxSintomiComp3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxSintomiComp3.TabIndex = 79
        Me.CheckBoxSintomiComp3.UseVisualStyleBackColor = True
        '
        'MaskedTextBoxMesi3
        '
        Me.MaskedTextBoxMesi3.BeepOnError = True
        Me.MaskedTextBoxMesi3.HidePromptOnLeave = True
        Me.MaskedTextBoxMesi3.Location = New System.Drawing.Point(265, 105)
        Me.MaskedTextBoxMesi3.Mask = "999"
        Me.MaskedTextBoxMesi3.Name = "MaskedTextBoxMesi3"
        Me.MaskedTextBoxMesi3.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxMesi3.Size = New System.Drawing.Size(39, 20)
        Me.MaskedTextBoxMesi3.TabIndex = 78
        Me.MaskedTextBoxMesi3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonLookupSintomi3
        '
        Me.ButtonLookupSintomi3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupSintomi3.Location = New System.Drawing.Point(234, 105)
        Me.ButtonLookupSintomi3.Name = "ButtonLookupSintomi3"
        Me.ButtonLookupSintomi3.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupSintomi3.TabIndex = 77
        Me.ButtonLookupSintomi3.Text = ",,,"
        Me.ButtonLookupSintomi3.UseVisualStyleBackColor = True
        '
        'TextBoxSintomi3
        '
        Me.TextBoxSintomi3.Location = New System.Drawing.Point(6, 105)
        Me.TextBoxSintomi3.MaxLength = 100
        Me.TextBoxSintomi3.Name = "TextBoxSintomi3"
        Me.TextBoxSintomi3.Size = New System.Drawing.Size(222, 20)
        Me.TextBoxSintomi3.TabIndex = 76
        '
        'CheckBoxSintomiComp2
        '
        Me.CheckBoxSintomiComp2.AutoSize = True
        Me.CheckBoxSintomiComp2.Location = New System.Drawing.Point(315, 82)
        Me.CheckBoxSintomiComp2.Name = "CheckBoxSintomiComp2"
        Me.CheckBoxSintomiComp2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxSintomiComp2.TabIndex = 75
        Me.CheckBoxSintomiComp2.UseVisualStyleBackColor = True
        '
        'MaskedTextBoxMesi2
        '
        Me.MaskedTextBoxMesi2.BeepOnError = True
        Me.MaskedTextBoxMesi2.HidePromptOnLeave = True
        Me.MaskedTextBoxMesi2.Location = New System.Drawing.Point(265, 79)
        Me.MaskedTextBoxMesi2.Mask = "999"
        Me.MaskedTextBoxMesi2.Name = "MaskedTextBoxMesi2"
        Me.MaskedTextBoxMesi2.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxMesi2.Size = New System.Drawing.Size(39, 20)
        Me.MaskedTextBoxMesi2.TabIndex = 74
        Me.MaskedTextBoxMesi2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonLookupSintomi2
        '
        Me.ButtonLookupSintomi2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupSintomi2.Location = New System.Drawing.Point(234, 79)
        Me.ButtonLookupSintomi2.Name = "ButtonLookupSintomi2"
        Me.ButtonLookupSintomi2.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupSintomi2.TabIndex = 73
        Me.ButtonLookupSintomi2.Text = ",,,"
        Me.ButtonLookupSintomi2.UseVisualStyleBackColor = True
        '
        'TextBoxSintomi2
        '
        Me.TextBoxSintomi2.Location = New System.Drawing.Point(6, 79)
        Me.TextBoxSintomi2.MaxLength = 100
        Me.TextBoxSintomi2.Name = "TextBoxSintomi2"
        Me.TextBoxSintomi2.Size = New System.Drawing.Size(222, 20)
        Me.TextBoxSintomi2.TabIndex = 72
        '
        'LabelCompatibile
        '
        Me.LabelCompatibile.AutoSize = True
        Me.LabelCompatibile.Location = New System.Drawing.Point(155, 17)
        Me.LabelCompatibile.Name = "LabelCompatibile"
        Me.LabelCompatibile.Size = New System.Drawing.Size(175, 13)
        Me.LabelCompatibile.TabIndex = 70
        Me.LabelCompatibile.Text = "Compatibile con i rischi professionali"
        Me.LabelCompatibile.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelMesi
        '
        Me.LabelMesi.AutoSize = True
        Me.LabelMesi.Location = New System.Drawing.Point(262, 37)
        Me.LabelMesi.Name = "LabelMesi"
        Me.LabelMesi.Size = New System.Drawing.Size(29, 13)
        Me.LabelMesi.TabIndex = 69
        Me.LabelMesi.Text = "Mesi"
        '
        'LabelSintomi
        '
        Me.LabelSintomi.AutoSize = True
        Me.LabelSintomi.Location = New System.Drawing.Point(6, 37)
        Me.LabelSintomi.Name = "LabelSintomi"
        Me.LabelSintomi.Size = New System.Drawing.Size(41, 13)
        Me.LabelSintomi.TabIndex = 68
        Me.LabelSintomi.Text = "Sintomi"
        '
        'CheckBoxSintomiComp1
        '
        Me.CheckBoxSintomiComp1.AutoSize = True
        Me.CheckBoxSintomiComp1.Location = New System.Drawing.Point(315, 56)
        Me.CheckBoxSintomiComp1.Name = "CheckBoxSintomiComp1"
        Me.CheckBoxSintomiComp1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxSintomiComp1.TabIndex = 67
        Me.CheckBoxSintomiComp1.UseVisualStyleBackColor = True
        '
        'MaskedTextBoxMesi1
        '
        Me.MaskedTextBoxMesi1.BeepOnError = True
        Me.MaskedTextBoxMesi1.HidePromptOnLeave = True
        Me.MaskedTextBoxMesi1.Location = New System.Drawing.Point(265, 53)
        Me.MaskedTextBoxMesi1.Mask = "999"
        Me.MaskedTextBoxMesi1.Name = "MaskedTextBoxMesi1"
        Me.MaskedTextBoxMesi1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxMesi1.Size = New System.Drawing.Size(39, 20)
        Me.MaskedTextBoxMesi1.TabIndex = 66
        Me.MaskedTextBoxMesi1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonLookupSintomi1
        '
        Me.ButtonLookupSintomi1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupSintomi1.Location = New System.Drawing.Point(234, 53)
        Me.ButtonLookupSintomi1.Name = "ButtonLookupSintomi1"
        Me.ButtonLookupSintomi1.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupSintomi1.TabIndex = 29
        Me.ButtonLookupSintomi1.Text = ",,,"
        Me.ButtonLookupSintomi1.UseVisualStyleBackColor = True
        '
        'TextBoxSintomi1
        '
        Me.TextBoxSintomi1.Location = New System.Drawing.Point(6, 53)
        Me.TextBoxSintomi1.MaxLength = 100
        Me.TextBoxSintomi1.Name = "TextBoxSintomi1"
        Me.TextBoxSintomi1.Size = New System.Drawing.Size(222, 20)
        Me.TextBoxSintomi1.TabIndex = 28
        '
        'GroupBoxAggAnamnestico
        '
        Me.GroupBoxAggAnamnestico.Controls.Add(Me.TextBoxPackYear)
        Me.GroupBoxAggAnamnestico.Controls.Add(Me.LabelPackYear)
        Me.GroupBoxAggAnamnestico.Controls.Add(Me.CheckBoxTerapiaIpertensione)
        Me.GroupBoxAggAnamnestico.Controls.Add(Me.CheckBoxIpertensione)
        Me.GroupBoxAggAnamnestico.Controls.Add(Me.MaskedTextBoxAnniEx)
        Me.GroupBoxAggAnamnestico.Controls.Add(Me.LabelFumoAnniEx)
        Me.GroupBoxAggAnamnestico.Controls.Add(Me.MaskedTextBoxFumoAnni)
        Me.GroupBoxAggAnamnestico.Controls.Add(Me.LabelFumoAnni)
        Me.GroupBoxAggAnamnestico.Controls.Add(Me.MaskedTextBoxFumoNumSigG)
        Me.GroupBoxAggAnamnestico.Controls.Add(Me.LabelFumoNumSigG)
        Me.GroupBoxAggAnamnestico.Controls.Add(Me.LabelFumo)
        Me.GroupBoxAggAnamnestico.Controls.Add(Me.ComboBoxFumo)
        Me.GroupBoxAggAnamnestico.Controls.Add(Me.ButtonLookupAlcolici)
        Me.GroupBoxAggAnamnestico.Controls.Add(Me.TextBoxAlcolici)
        Me.GroupBoxAggAnamnestico.Controls.Add(Me.LabelAlcolici)
        Me.GroupBoxAggAnamnestico.Controls.Add(Me.LabelSuperalcol)
        Me.GroupBoxAggAnamnestico.Controls.Add(Me.ComboBoxSuperalcol)
        Me.GroupBoxAggAnamnestico.Controls.Add(Me.MaskedTextBoxCaffe)
        Me.GroupBoxAggAnamnestico.Controls.Add(Me.LabelCaffe)
        Me.GroupBoxAggAnamnestico.Controls.Add(Me.ButtonLookupDieta)
        Me.GroupBoxAggAnamnestico.Controls.Add(Me.TextBoxDieta)
        Me.GroupBoxAggAnamnestico.Controls.Add(Me.LabelDieta)
        Me.GroupBoxAggAnamnestico.Controls.Add(Me.CheckBoxIpnotici)
        Me.GroupBoxAggAnamnestico.Controls.Add(Me.CheckBoxInsonnia)
        Me.GroupBoxAggAnamnestico.Controls.Add(Me.ButtonLookupDiuresi)
        Me.GroupBoxAggAnamnestico.Controls.Add(Me.TextBoxDiuresi)
        Me.GroupBoxAggAnamnestico.Controls.Add(Me.LabelDiuresi)
        Me.GroupBoxAggAnamnestico.Controls.Add(Me.ButtonLookupAlvo)
        Me.GroupBoxAggAnamnestico.Controls.Add(Me.TextBoxAlvo)
        Me.GroupBoxAggAnamnestico.Controls.Add(Me.LabelAlvo)
        Me.GroupBoxAggAnamnestico.Location = New System.Drawing.Point(8, 82)
        Me.GroupBoxAggAnamnestico.Name = "GroupBoxAggAnamnestico"
        Me.GroupBoxAggAnamnestico.Size = New System.Drawing.Size(273, 485)
        Me.GroupBoxAggAnamnestico.TabIndex = 2
        Me.GroupBoxAggAnamnestico.TabStop = False
        Me.GroupBoxAggAnamnestico.Text = "Agg. anamnestico"
        '
        'TextBoxPackYear
        '
        Me.TextBoxPackYear.Location = New System.Drawing.Point(127, 364)
        Me.TextBoxPackYear.MaxLength = 100
        Me.TextBoxPackYear.Name = "TextBoxPackYear"
        Me.TextBoxPackYear.Size = New System.Drawing.Size(56, 20)
        Me.TextBoxPackYear.TabIndex = 86
        '
        'LabelPackYear
        '
        Me.LabelPackYear.AutoSize = True
        Me.LabelPackYear.Location = New System.Drawing.Point(127, 348)
        Me.LabelPackYear.Name = "LabelPackYear"
        Me.LabelPackYear.Size = New System.Drawing.Size(55, 13)
        Me.LabelPackYear.TabIndex = 85
        Me.LabelPackYear.Text = "Pack year"
        '
        'CheckBoxTerapiaIpertensione
        '
        Me.CheckBoxTerapiaIpertensione.AutoSize = True
        Me.CheckBoxTerapiaIpertensione.Location = New System.Drawing.Point(128, 390)
        Me.CheckBoxTerapiaIpertensione.Name = "CheckBoxTerapiaIpertensione"
        Me.CheckBoxTerapiaIpertensione.Size = New System.Drawing.Size(142, 17)
        Me.CheckBoxTerapiaIpertensione.TabIndex = 81
        Me.CheckBoxTerapiaIpertensione.Text = "Terapia anti-ipertensione"
        Me.CheckBoxTerapiaIpertensione.UseVisualStyleBackColor = True
        '
        'CheckBoxIpertensione
        '
        Me.CheckBoxIpertensione.AutoSize = True
        Me.CheckBoxIpertensione.Location = New System.Drawing.Point(6, 390)
        Me.CheckBoxIpertensione.Name = "CheckBoxIpertensione"
        Me.CheckBoxIpertensione.Size = New System.Drawing.Size(84, 17)
        Me.CheckBoxIpertensione.TabIndex = 80
        Me.CheckBoxIpertensione.Text = "Ipertensione"
        Me.CheckBoxIpertensione.UseVisualStyleBackColor = True
        '
        'MaskedTextBoxAnniEx
        '
        Me.MaskedTextBoxAnniEx.BeepOnError = True
        Me.MaskedTextBoxAnniEx.HidePromptOnLeave = True
        Me.MaskedTextBoxAnniEx.Location = New System.Drawing.Point(6, 364)
        Me.MaskedTextBoxAnniEx.Mask = "9999"
        Me.MaskedTextBoxAnniEx.Name = "MaskedTextBoxAnniEx"
        Me.MaskedTextBoxAnniEx.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxAnniEx.Size = New System.Drawing.Size(55, 20)
        Me.MaskedTextBoxAnniEx.TabIndex = 78
        Me.MaskedTextBoxAnniEx.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelFumoAnniEx
        '
        Me.LabelFumoAnniEx.AutoSize = True
        Me.LabelFumoAnniEx.Location = New System.Drawing.Point(6, 348)
        Me.LabelFumoAnniEx.Name = "LabelFumoAnniEx"
        Me.LabelFumoAnniEx.Size = New System.Drawing.Size(76, 13)
        Me.LabelFumoAnniEx.TabIndex = 79
        Me.LabelFumoAnniEx.Text = "Ha smesso nel"
        '
        'MaskedTextBoxFumoAnni
        '
        Me.MaskedTextBoxFumoAnni.BeepOnError = True
        Me.MaskedTextBoxFumoAnni.HidePromptOnLeave = True
        Me.MaskedTextBoxFumoAnni.Location = New System.Drawing.Point(128, 321)
        Me.MaskedTextBoxFumoAnni.Mask = "99"
        Me.MaskedTextBoxFumoAnni.Name = "MaskedTextBoxFumoAnni"
        Me.MaskedTextBoxFumoAnni.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxFumoAnni.Size = New System.Drawing.Size(55, 20)
        Me.MaskedTextBoxFumoAnni.TabIndex = 76
        Me.MaskedTextBoxFumoAnni.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelFumoAnni
        '
        Me.LabelFumoAnni.AutoSize = True
        Me.LabelFumoAnni.Location = New System.Drawing.Point(128, 305)
        Me.LabelFumoAnni.Name = "LabelFumoAnni"
        Me.LabelFumoAnni.Size = New System.Drawing.Size(54, 13)
        Me.LabelFumoAnni.TabIndex = 77
        Me.LabelFumoAnni.Text = "Anni fumo"
        '
        'MaskedTextBoxFumoNumSigG
        '
        Me.MaskedTextBoxFumoNumSigG.BeepOnError = True
        Me.MaskedTextBoxFumoNumSigG.HidePromptOnLeave = True
        Me.MaskedTextBoxFumoNumSigG.Location = New System.Drawing.Point(6, 321)
        Me.MaskedTextBoxFumoNumSigG.Mask = "999"
        Me.MaskedTextBoxFumoNumSigG.Name = "MaskedTextBoxFumoNumSigG"
        Me.MaskedTextBoxFumoNumSigG.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxFumoNumSigG.Size = New System.Drawing.Size(55, 20)
        Me.MaskedTextBoxFumoNumSigG.TabIndex = 74
        Me.MaskedTextBoxFumoNumSigG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelFumoNumSigG
        '
        Me.LabelFumoNumSigG.AutoSize = True
        Me.LabelFumoNumSigG.Location = New System.Drawing.Point(6, 305)
        Me.LabelFumoNumSigG.Name = "LabelFumoNumSigG"
        Me.LabelFumoNumSigG.Size = New System.Drawing.Size(109, 13)
        Me.LabelFumoNumSigG.TabIndex = 75
        Me.LabelFumoNumSigG.Text = "Num. sigarette/giorno"
        '
        'LabelFumo
        '
        Me.LabelFumo.AutoSize = True
        Me.LabelFumo.Location = New System.Drawing.Point(6, 257)
        Me.LabelFumo.Name = "LabelFumo"
        Me.LabelFumo.Size = New System.Drawing.Size(33, 13)
        Me.LabelFumo.TabIndex = 73
        Me.LabelFumo.Text = "Fumo"
        '
        'ComboBoxFumo
        '
        Me.ComboBoxFumo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFumo.FormattingEnabled = True
        Me.ComboBoxFumo.Location = New System.Drawing.Point(6, 273)
        Me.ComboBoxFumo.Name = "ComboBoxFumo"
        Me.ComboBoxFumo.Size = New System.Drawing.Size(176, 21)
        Me.ComboBoxFumo.TabIndex = 72
        '
        'ButtonLookupAlcolici
        '
        Me.ButtonLookupAlcolici.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupAlcolici.Location = New System.Drawing.Point(244, 230)
        Me.ButtonLookupAlcolici.Name = "ButtonLookupAlcolici"
        Me.ButtonLookupAlcolici.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupAlcolici.TabIndex = 70
        Me.ButtonLookupAlcolici.Text = ",,,"
        Me.ButtonLookupAlcolici.UseVisualStyleBackColor = True
        '
        'TextBoxAlcolici
        '
        Me.TextBoxAlcolici.Location = New System.Drawing.Point(6, 230)
        Me.TextBoxAlcolici.MaxLength = 100
        Me.TextBoxAlcolici.Name = "TextBoxAlcolici"
        Me.TextBoxAlcolici.Size = New System.Drawing.Size(234, 20)
        Me.TextBoxAlcolici.TabIndex = 69
        '
        'LabelAlcolici
        '
        Me.LabelAlcolici.AutoSize = True
        Me.LabelAlcolici.Location = New System.Drawing.Point(6, 214)
        Me.LabelAlcolici.Name = "LabelAlcolici"
        Me.LabelAlcolici.Size = New System.Drawing.Size(40, 13)
        Me.LabelAlcolici.TabIndex = 71
        Me.LabelAlcolici.Text = "Alcolici"
        '
        'LabelSuperalcol
        '
        Me.LabelSuperalcol.AutoSize = True
        Me.LabelSuperalcol.Location = New System.Drawing.Point(86, 169)
        Me.LabelSuperalcol.Name = "LabelSuperalcol"
        Me.LabelSuperalcol.Size = New System.Drawing.Size(67, 13)
        Me.LabelSuperalcol.TabIndex = 68
        Me.LabelSuperalcol.Text = "Superalcolici"
        '
        'ComboBoxSuperalcol
        '
        Me.ComboBoxSuperalcol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxSuperalcol.FormattingEnabled = True
        Me.ComboBoxSuperalcol.Location = New System.Drawing.Point(86, 185)
        Me.ComboBoxSuperalcol.Name = "ComboBoxSuperalcol"
        Me.ComboBoxSuperalcol.Size = New System.Drawing.Size(180, 21)
        Me.ComboBoxSuperalcol.TabIndex = 67
        '
        'MaskedTextBoxCaffe
        '
        Me.MaskedTextBoxCaffe.BeepOnError = True
        Me.MaskedTextBoxCaffe.HidePromptOnLeave = True
        Me.MaskedTextBoxCaffe.Location = New System.Drawing.Point(6, 186)
        Me.MaskedTextBoxCaffe.Mask = "99"
        Me.MaskedTextBoxCaffe.Name = "MaskedTextBoxCaffe"
        Me.MaskedTextBoxCaffe.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxCaffe.Size = New System.Drawing.Size(55, 20)
        Me.MaskedTextBoxCaffe.TabIndex = 65
        Me.MaskedTextBoxCaffe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelCaffe
        '
        Me.LabelCaffe.AutoSize = True
        Me.LabelCaffe.Location = New System.Drawing.Point(6, 170)
        Me.LabelCaffe.Name = "LabelCaffe"
        Me.LabelCaffe.Size = New System.Drawing.Size(32, 13)
        Me.LabelCaffe.TabIndex = 66
        Me.LabelCaffe.Text = "Caffè"
        '
        'ButtonLookupDieta
        '
        Me.ButtonLookupDieta.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupDieta.Location = New System.Drawing.Point(244, 142)
        Me.ButtonLookupDieta.Name = "ButtonLookupDieta"
        Me.ButtonLookupDieta.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupDieta.TabIndex = 36
        Me.ButtonLookupDieta.Text = ",,,"
        Me.ButtonLookupDieta.UseVisualStyleBackColor = True
        '
        'TextBoxDieta
        '
        Me.TextBoxDieta.Location = New System.Drawing.Point(6, 142)
        Me.TextBoxDieta.MaxLength = 100
        Me.TextBoxDieta.Name = "TextBoxDieta"
        Me.TextBoxDieta.Size = New System.Drawing.Size(234, 20)
        Me.TextBoxDieta.TabIndex = 35
        '
        'LabelDieta
        '
        Me.LabelDieta.AutoSize = True
        Me.LabelDieta.Location = New System.Drawing.Point(6, 126)
        Me.LabelDieta.Name = "LabelDieta"
        Me.LabelDieta.Size = New System.Drawing.Size(32, 13)
        Me.LabelDieta.TabIndex = 37
        Me.LabelDieta.Text = "Dieta"
        '
        'CheckBoxIpnotici
        '
        Me.CheckBoxIpnotici.AutoSize = True
        Me.CheckBoxIpnotici.Location = New System.Drawing.Point(144, 105)
        Me.CheckBoxIpnotici.Name = "CheckBoxIpnotici"
        Me.CheckBoxIpnotici.Size = New System.Drawing.Size(90, 17)
        Me.CheckBoxIpnotici.TabIndex = 34
        Me.CheckBoxIpnotici.Text = "Ipnoinducenti"
        Me.CheckBoxIpnotici.UseVisualStyleBackColor = True
        '
        'CheckBoxInsonnia
        '
        Me.CheckBoxInsonnia.AutoSize = True
        Me.CheckBoxInsonnia.Location = New System.Drawing.Point(6, 105)
        Me.CheckBoxInsonnia.Name = "CheckBoxInsonnia"
        Me.CheckBoxInsonnia.Size = New System.Drawing.Size(66, 17)
        Me.CheckBoxInsonnia.TabIndex = 33
        Me.CheckBoxInsonnia.Text = "Insonnia"
        Me.CheckBoxInsonnia.UseVisualStyleBackColor = True
        '
        'ButtonLookupDiuresi
        '
        Me.ButtonLookupDiuresi.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupDiuresi.Location = New System.Drawing.Point(244, 79)
        Me.ButtonLookupDiuresi.Name = "ButtonLookupDiuresi"
        Me.ButtonLookupDiuresi.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupDiuresi.TabIndex = 31
        Me.ButtonLookupDiuresi.Text = ",,,"
        Me.ButtonLookupDiuresi.UseVisualStyleBackColor = True
        '
        'TextBoxDiuresi
        '
        Me.TextBoxDiuresi.Location = New System.Drawing.Point(6, 79)
        Me.TextBoxDiuresi.MaxLength = 100
        Me.TextBoxDiuresi.Name = "TextBoxDiuresi"
        Me.TextBoxDiuresi.Size = New System.Drawing.Size(234, 20)
        Me.TextBoxDiuresi.TabIndex = 30
        '
        'LabelDiuresi
        '
        Me.LabelDiuresi.AutoSize = True
        Me.LabelDiuresi.Location = New System.Drawing.Point(6, 63)
        Me.LabelDiuresi.Name = "LabelDiuresi"
        Me.LabelDiuresi.Size = New System.Drawing.Size(39, 13)
        Me.LabelDiuresi.TabIndex = 32
        Me.LabelDiuresi.Text = "Diuresi"
        '
        'ButtonLookupAlvo
        '
        Me.ButtonLookupAlvo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupAlvo.Location = New System.Drawing.Point(244, 38)
        Me.ButtonLookupAlvo.Name = "ButtonLookupAlvo"
        Me.ButtonLookupAlvo.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupAlvo.TabIndex = 28
        Me.ButtonLookupAlvo.Text = ",,,"
        Me.ButtonLookupAlvo.UseVisualStyleBackColor = True
        '
        'TextBoxAlvo
        '
        Me.TextBoxAlvo.Location = New System.Drawing.Point(6, 38)
        Me.TextBoxAlvo.MaxLength = 100
        Me.TextBoxAlvo.Name = "TextBoxAlvo"
        Me.TextBoxAlvo.Size = New System.Drawing.Size(234, 20)
        Me.TextBoxAlvo.TabIndex = 27
        '
        'LabelAlvo
        '
        Me.LabelAlvo.AutoSize = True
        Me.LabelAlvo.Location = New System.Drawing.Point(6, 22)
        Me.LabelAlvo.Name = "LabelAlvo"
        Me.LabelAlvo.Size = New System.Drawing.Size(28, 13)
        Me.LabelAlvo.TabIndex = 29
        Me.LabelAlvo.Text = "Alvo"
        '
        'GroupBoxEsameObiettivo
        '
        Me.GroupBoxEsameObiettivo.Controls.Add(Me.TextBoxBMI)
        Me.GroupBoxEsameObiettivo.Controls.Add(Me.LabelBMI)
        Me.GroupBoxEsameObiettivo.Controls.Add(Me.MaskedTextBoxFrequenzaCardiaca)
        Me.GroupBoxEsameObiettivo.Controls.Add(Me.LabelFrequenzaCardiaca)
        Me.GroupBoxEsameObiettivo.Controls.Add(Me.MaskedTextBoxPressMax)
        Me.GroupBoxEsameObiettivo.Controls.Add(Me.MaskedTextBoxPressMin)
        Me.GroupBoxEsameObiettivo.Controls.Add(Me.LabelPressioneArteriosa)
        Me.GroupBoxEsameObiettivo.Controls.Add(Me.MaskedTextBoxAltezza)
        Me.GroupBoxEsameObiettivo.Controls.Add(Me.LabelAltezza)
        Me.GroupBoxEsameObiettivo.Controls.Add(Me.MaskedTextBoxPeso)
        Me.GroupBoxEsameObiettivo.Controls.Add(Me.LabelPeso)
        Me.GroupBoxEsameObiettivo.Location = New System.Drawing.Point(8, 6)
        Me.GroupBoxEsameObiettivo.Name = "GroupBoxEsameObiettivo"
        Me.GroupBoxEsameObiettivo.Size = New System.Drawing.Size(624, 70)
        Me.GroupBoxEsameObiettivo.TabIndex = 1
        Me.GroupBoxEsameObiettivo.TabStop = False
        Me.GroupBoxEsameObiettivo.Text = "Esame obiettivo"
        '
        'TextBoxBMI
        '
        Me.TextBoxBMI.Location = New System.Drawing.Point(184, 35)
        Me.TextBoxBMI.MaxLength = 100
        Me.TextBoxBMI.Name = "TextBoxBMI"
        Me.TextBoxBMI.Size = New System.Drawing.Size(56, 20)
        Me.TextBoxBMI.TabIndex = 72
        '
        'LabelBMI
        '
        Me.LabelBMI.AutoSize = True
        Me.LabelBMI.Location = New System.Drawing.Point(184, 19)
        Me.LabelBMI.Name = "LabelBMI"
        Me.LabelBMI.Size = New System.Drawing.Size(26, 13)
        Me.LabelBMI.TabIndex = 73
        Me.LabelBMI.Text = "BMI"
        '
        'MaskedTextBoxFrequenzaCardiaca
        '
        Me.MaskedTextBoxFrequenzaCardiaca.BeepOnError = True
        Me.MaskedTextBoxFrequenzaCardiaca.HidePromptOnLeave = True
        Me.MaskedTextBoxFrequenzaCardiaca.Location = New System.Drawing.Point(502, 35)
        Me.MaskedTextBoxFrequenzaCardiaca.Mask = "999"
        Me.MaskedTextBoxFrequenzaCardiaca.Name = "MaskedTextBoxFrequenzaCardiaca"
        Me.MaskedTextBoxFrequenzaCardiaca.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxFrequenzaCardiaca.Size = New System.Drawing.Size(55, 20)
        Me.MaskedTextBoxFrequenzaCardiaca.TabIndex = 70
        Me.MaskedTextBoxFrequenzaCardiaca.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelFrequenzaCardiaca
        '
        Me.LabelFrequenzaCardiaca.AutoSize = True
        Me.LabelFrequenzaCardiaca.Location = New System.Drawing.Point(502, 19)
        Me.LabelFrequenzaCardiaca.Name = "LabelFrequenzaCardiaca"
        Me.LabelFrequenzaCardiaca.Size = New System.Drawing.Size(101, 13)
        Me.LabelFrequenzaCardiaca.TabIndex = 71
        Me.LabelFrequenzaCardiaca.Text = "Frequenza cardiaca"
        '
        'MaskedTextBoxPressMax
        '
        Me.MaskedTextBoxPressMax.BeepOnError = True
        Me.MaskedTextBoxPressMax.HidePromptOnLeave = True
        Me.MaskedTextBoxPressMax.Location = New System.Drawing.Point(388, 35)
        Me.MaskedTextBoxPressMax.Mask = "999"
        Me.MaskedTextBoxPressMax.Name = "MaskedTextBoxPressMax"
        Me.MaskedTextBoxPressMax.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxPressMax.Size = New System.Drawing.Size(55, 20)
        Me.MaskedTextBoxPressMax.TabIndex = 69
        Me.MaskedTextBoxPressMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MaskedTextBoxPressMin
        '
        Me.MaskedTextBoxPressMin.BeepOnError = True
        Me.MaskedTextBoxPressMin.HidePromptOnLeave = True
        Me.MaskedTextBoxPressMin.Location = New System.Drawing.Point(322, 35)
        Me.MaskedTextBoxPressMin.Mask = "999"
        Me.MaskedTextBoxPressMin.Name = "MaskedTextBoxPressMin"
        Me.MaskedTextBoxPressMin.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxPressMin.Size = New System.Drawing.Size(55, 20)
        Me.MaskedTextBoxPressMin.TabIndex = 67
        Me.MaskedTextBoxPressMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelPressioneArteriosa
        '
        Me.LabelPressioneArteriosa.AutoSize = True
        Me.LabelPressioneArteriosa.Location = New System.Drawing.Point(322, 19)
        Me.LabelPressioneArteriosa.Name = "LabelPressioneArteriosa"
        Me.LabelPressioneArteriosa.Size = New System.Drawing.Size(96, 13)
        Me.LabelPressioneArteriosa.TabIndex = 68
        Me.LabelPressioneArteriosa.Text = "Pressione arteriosa"
        '
        'MaskedTextBoxAltezza
        '
        Me.MaskedTextBoxAltezza.BeepOnError = True
        Me.MaskedTextBoxAltezza.HidePromptOnLeave = True
        Me.MaskedTextBoxAltezza.Location = New System.Drawing.Point(97, 35)
        Me.MaskedTextBoxAltezza.Mask = "999"
        Me.MaskedTextBoxAltezza.Name = "MaskedTextBoxAltezza"
        Me.MaskedTextBoxAltezza.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxAltezza.Size = New System.Drawing.Size(55, 20)
        Me.MaskedTextBoxAltezza.TabIndex = 65
        Me.MaskedTextBoxAltezza.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelAltezza
        '
        Me.LabelAltezza.AutoSize = True
        Me.LabelAltezza.Location = New System.Drawing.Point(97, 19)
        Me.LabelAltezza.Name = "LabelAltezza"
        Me.LabelAltezza.Size = New System.Drawing.Size(41, 13)
        Me.LabelAltezza.TabIndex = 66
        Me.LabelAltezza.Text = "Altezza"
        '
        'MaskedTextBoxPeso
        '
        Me.MaskedTextBoxPeso.BeepOnError = True
        Me.MaskedTextBoxPeso.HidePromptOnLeave = True
        Me.MaskedTextBoxPeso.Location = New System.Drawing.Point(6, 35)
        Me.MaskedTextBoxPeso.Mask = "999"
        Me.MaskedTextBoxPeso.Name = "MaskedTextBoxPeso"
        Me.MaskedTextBoxPeso.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxPeso.Size = New System.Drawing.Size(55, 20)
        Me.MaskedTextBoxPeso.TabIndex = 63
        Me.MaskedTextBoxPeso.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelPeso
        '
        Me.LabelPeso.AutoSize = True
        Me.LabelPeso.Location = New System.Drawing.Point(6, 19)
        Me.LabelPeso.Name = "LabelPeso"
        Me.LabelPeso.Size = New System.Drawing.Size(31, 13)
        Me.LabelPeso.TabIndex = 64
        Me.LabelPeso.Text = "Peso"
        '
        'TabPage3
        '
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.Controls.Add(Me.ButtonStampaQ)
        Me.TabPage3.Controls.Add(Me.ButtonStatoEsame)
        Me.TabPage3.Controls.Add(Me.ComboBoxStatoEsame)
        Me.TabPage3.Controls.Add(Me.ButtonApriQ)
        Me.TabPage3.Controls.Add(Me.ButtonSelezionaQ)
        Me.TabPage3.Controls.Add(Me.ButtonApriE)
        Me.TabPage3.Controls.Add(Me.ButtonSelezionaE)
        Me.TabPage3.Controls.Add(Me.LabelQuestionari)
        Me.TabPage3.Controls.Add(Me.DataGridQuestionari)
        Me.TabPage3.Controls.Add(Me.LabelEsami)
        Me.TabPage3.Controls.Add(Me.DataGridEsami)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(657, 573)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Esame obiettivo e questionari"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'ButtonStampaQ
        '
        Me.ButtonStampaQ.Image = CType(resources.GetObject("ButtonStampaQ.Image"), System.Drawing.Image)
        Me.ButtonStampaQ.Location = New System.Drawing.Point(576, 406)
        Me.ButtonStampaQ.Name = "ButtonStampaQ"
        Me.ButtonStampaQ.Size = New System.Drawing.Size(30, 30)
        Me.ButtonStampaQ.TabIndex = 4
        Me.ButtonStampaQ.UseVisualStyleBackColor = True
        '
        'ButtonStatoEsame
        '
        Me.ButtonStatoEsame.Location = New System.Drawing.Point(319, 295)
        Me.ButtonStatoEsame.Name = "ButtonStatoEsame"
        Me.ButtonStatoEsame.Size = New System.Drawing.Size(115, 23)
        Me.ButtonStatoEsame.TabIndex = 6
        Me.ButtonStatoEsame.Text = "Cambia stato"
        Me.ButtonStatoEsame.UseVisualStyleBackColor = True
        '
        'ComboBoxStatoEsame
        '
        Me.ComboBoxStatoEsame.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxStatoEsame.FormattingEnabled = True
        Me.ComboBoxStatoEsame.Location = New System.Drawing.Point(133, 295)
        Me.ComboBoxStatoEsame.Name = "ComboBoxStatoEsame"
        Me.ComboBoxStatoEsame.Size = New System.Drawing.Size(180, 21)
        Me.ComboBoxStatoEsame.TabIndex = 5
        '
        'ButtonApriQ
        '
        Me.ButtonApriQ.Image = CType(resources.GetObject("ButtonApriQ.Image"), System.Drawing.Image)
        Me.ButtonApriQ.Location = New System.Drawing.Point(576, 370)
        Me.ButtonApriQ.Name = "ButtonApriQ"
        Me.ButtonApriQ.Size = New System.Drawing.Size(30, 30)
        Me.ButtonApriQ.TabIndex = 3
        Me.ButtonApriQ.UseVisualStyleBackColor = True
        '
        'ButtonSelezionaQ
        '
        Me.ButtonSelezionaQ.Image = CType(resources.GetObject("ButtonSelezionaQ.Image"), System.Drawing.Image)
        Me.ButtonSelezionaQ.Location = New System.Drawing.Point(576, 334)
        Me.ButtonSelezionaQ.Name = "ButtonSelezionaQ"
        Me.ButtonSelezionaQ.Size = New System.Drawing.Size(30, 30)
        Me.ButtonSelezionaQ.TabIndex = 2
        Me.ButtonSelezionaQ.UseVisualStyleBackColor = True
        '
        'ButtonApriE
        '
        Me.ButtonApriE.Image = CType(resources.GetObject("ButtonApriE.Image"), System.Drawing.Image)
        Me.ButtonApriE.Location = New System.Drawing.Point(576, 60)
        Me.ButtonApriE.Name = "ButtonApriE"
        Me.ButtonApriE.Size = New System.Drawing.Size(30, 30)
        Me.ButtonApriE.TabIndex = 1
        Me.ButtonApriE.UseVisualStyleBackColor = True
        '
        'ButtonSelezionaE
        '
        Me.ButtonSelezionaE.Image = CType(resources.GetObject("ButtonSelezionaE.Image"), System.Drawing.Image)
        Me.ButtonSelezionaE.Location = New System.Drawing.Point(576, 24)
        Me.ButtonSelezionaE.Name = "ButtonSelezionaE"
        Me.ButtonSelezionaE.Size = New System.Drawing.Size(30, 30)
        Me.ButtonSelezionaE.TabIndex = 0
        Me.ButtonSelezionaE.UseVisualStyleBackColor = True
        '
        'LabelQuestionari
        '
        Me.LabelQuestionari.AutoSize = True
        Me.LabelQuestionari.Location = New System.Drawing.Point(8, 318)
        Me.LabelQuestionari.Name = "LabelQuestionari"
        Me.LabelQuestionari.Size = New System.Drawing.Size(60, 13)
        Me.LabelQuestionari.TabIndex = 77
        Me.LabelQuestionari.Text = "Questionari"
        '
        'DataGridQuestionari
        '
        Me.DataGridQuestionari.AllowUserToAddRows = False
        Me.DataGridQuestionari.AllowUserToDeleteRows = False
        Me.DataGridQuestionari.AllowUserToOrderColumns = True
        Me.DataGridQuestionari.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridQuestionari.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridQuestionari.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridQuestionari.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridQuestionari.Location = New System.Drawing.Point(8, 334)
        Me.DataGridQuestionari.Name = "DataGridQuestionari"
        Me.DataGridQuestionari.ReadOnly = True
        Me.DataGridQuestionari.Size = New System.Drawing.Size(562, 228)
        Me.DataGridQuestionari.TabIndex = 76
        '
        'LabelEsami
        '
        Me.LabelEsami.AutoSize = True
        Me.LabelEsami.Location = New System.Drawing.Point(8, 8)
        Me.LabelEsami.Name = "LabelEsami"
        Me.LabelEsami.Size = New System.Drawing.Size(35, 13)
        Me.LabelEsami.TabIndex = 75
        Me.LabelEsami.Text = "Esami"
        '
        'DataGridEsami
        '
        Me.DataGridEsami.AllowUserToAddRows = False
        Me.DataGridEsami.AllowUserToDeleteRows = False
        Me.DataGridEsami.AllowUserToOrderColumns = True
        Me.DataGridEsami.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridEsami.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridEsami.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridEsami.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridEsami.Location = New System.Drawing.Point(8, 24)
        Me.DataGridEsami.Name = "DataGridEsami"
        Me.DataGridEsami.ReadOnly = True
        Me.DataGridEsami.Size = New System.Drawing.Size(562, 262)
        Me.DataGridEsami.TabIndex = 9
        '
        'TabPage4
        '
        Me.TabPage4.AutoScroll = True
        Me.TabPage4.Controls.Add(Me.LabelSpazioVuoto_RI)
        Me.TabPage4.Controls.Add(Me.LabelRi30)
        Me.TabPage4.Controls.Add(Me.TextBoxR19)
        Me.TabPage4.Controls.Add(Me.LabelRi29)
        Me.TabPage4.Controls.Add(Me.TextBoxR18)
        Me.TabPage4.Controls.Add(Me.MaskedTextBoxRiData2)
        Me.TabPage4.Controls.Add(Me.LabelRi28)
        Me.TabPage4.Controls.Add(Me.TextBoxR17)
        Me.TabPage4.Controls.Add(Me.LabelRi27)
        Me.TabPage4.Controls.Add(Me.LabelRi26)
        Me.TabPage4.Controls.Add(Me.TextBoxR16)
        Me.TabPage4.Controls.Add(Me.TextBoxR15)
        Me.TabPage4.Controls.Add(Me.LabelRi25)
        Me.TabPage4.Controls.Add(Me.LabelRi24)
        Me.TabPage4.Controls.Add(Me.TextBoxR14)
        Me.TabPage4.Controls.Add(Me.LabelRi23)
        Me.TabPage4.Controls.Add(Me.LabelRi22)
        Me.TabPage4.Controls.Add(Me.LabelRi21)
        Me.TabPage4.Controls.Add(Me.TextBoxR20)
        Me.TabPage4.Controls.Add(Me.TextBoxR13)
        Me.TabPage4.Controls.Add(Me.LabelRi20)
        Me.TabPage4.Controls.Add(Me.TextBoxR12)
        Me.TabPage4.Controls.Add(Me.LabelRi18)
        Me.TabPage4.Controls.Add(Me.TextBoxR11)
        Me.TabPage4.Controls.Add(Me.LabelRi17)
        Me.TabPage4.Controls.Add(Me.TextBoxR10)
        Me.TabPage4.Controls.Add(Me.LabelRi16)
        Me.TabPage4.Controls.Add(Me.LabelRi15)
        Me.TabPage4.Controls.Add(Me.MaskedTextBoxRiData1)
        Me.TabPage4.Controls.Add(Me.LabelRi14)
        Me.TabPage4.Controls.Add(Me.TextBoxR9)
        Me.TabPage4.Controls.Add(Me.LabelRi13)
        Me.TabPage4.Controls.Add(Me.LabelRi12)
        Me.TabPage4.Controls.Add(Me.TextBoxR8)
        Me.TabPage4.Controls.Add(Me.TextBoxR7)
        Me.TabPage4.Controls.Add(Me.LabelRi11)
        Me.TabPage4.Controls.Add(Me.LabelRi10)
        Me.TabPage4.Controls.Add(Me.TextBoxR6)
        Me.TabPage4.Controls.Add(Me.LabelRi9)
        Me.TabPage4.Controls.Add(Me.LabelRi8)
        Me.TabPage4.Controls.Add(Me.TextBoxR5)
        Me.TabPage4.Controls.Add(Me.LabelRi7)
        Me.TabPage4.Controls.Add(Me.TextBoxR4)
        Me.TabPage4.Controls.Add(Me.LabelRi6)
        Me.TabPage4.Controls.Add(Me.TextBoxR3)
        Me.TabPage4.Controls.Add(Me.LabelRi5)
        Me.TabPage4.Controls.Add(Me.LabelRi4)
        Me.TabPage4.Controls.Add(Me.TextBoxR2)
        Me.TabPage4.Controls.Add(Me.LabelRi3)
        Me.TabPage4.Controls.Add(Me.LabelRi19)
        Me.TabPage4.Controls.Add(Me.LabelRi2)
        Me.TabPage4.Controls.Add(Me.LabelRi1)
        Me.TabPage4.Controls.Add(Me.RadioButtonRI_2)
        Me.TabPage4.Controls.Add(Me.RadioButtonRI_1)
        Me.TabPage4.Controls.Add(Me.RadioButtonRI_0)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(657, 573)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Rischi da radiazioni ionizzanti"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'LabelSpazioVuoto_RI
        '
        Me.LabelSpazioVuoto_RI.AutoSize = True
        Me.LabelSpazioVuoto_RI.Location = New System.Drawing.Point(15, 559)
        Me.LabelSpazioVuoto_RI.Name = "LabelSpazioVuoto_RI"
        Me.LabelSpazioVuoto_RI.Size = New System.Drawing.Size(0, 13)
        Me.LabelSpazioVuoto_RI.TabIndex = 122
        '
        'LabelRi30
        '
        Me.LabelRi30.AutoSize = True
        Me.LabelRi30.Location = New System.Drawing.Point(8, 535)
        Me.LabelRi30.Name = "LabelRi30"
        Me.LabelRi30.Size = New System.Drawing.Size(30, 13)
        Me.LabelRi30.TabIndex = 120
        Me.LabelRi30.Text = "Note"
        '
        'TextBoxR19
        '
        Me.TextBoxR19.Location = New System.Drawing.Point(118, 531)
        Me.TextBoxR19.MaxLength = 100
        Me.TextBoxR19.Name = "TextBoxR19"
        Me.TextBoxR19.Size = New System.Drawing.Size(507, 20)
        Me.TextBoxR19.TabIndex = 119
        '
        'LabelRi29
        '
        Me.LabelRi29.AutoSize = True
        Me.LabelRi29.Location = New System.Drawing.Point(8, 509)
        Me.LabelRi29.Name = "LabelRi29"
        Me.LabelRi29.Size = New System.Drawing.Size(53, 13)
        Me.LabelRi29.TabIndex = 118
        Me.LabelRi29.Text = "Protezioni"
        '
        'TextBoxR18
        '
        Me.TextBoxR18.Location = New System.Drawing.Point(118, 505)
        Me.TextBoxR18.MaxLength = 100
        Me.TextBoxR18.Name = "TextBoxR18"
        Me.TextBoxR18.Size = New System.Drawing.Size(507, 20)
        Me.TextBoxR18.TabIndex = 117
        '
        'MaskedTextBoxRiData2
        '
        Me.MaskedTextBoxRiData2.HidePromptOnLeave = True
        Me.MaskedTextBoxRiData2.Location = New System.Drawing.Point(512, 480)
        Me.MaskedTextBoxRiData2.Mask = "00/00/0000"
        Me.MaskedTextBoxRiData2.Name = "MaskedTextBoxRiData2"
        Me.MaskedTextBoxRiData2.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxRiData2.Size = New System.Drawing.Size(113, 20)
        Me.MaskedTextBoxRiData2.TabIndex = 116
        Me.MaskedTextBoxRiData2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBoxRiData2.ValidatingType = GetType(Date)
        '
        'LabelRi28
        '
        Me.LabelRi28.AutoSize = True
        Me.LabelRi28.Location = New System.Drawing.Point(363, 483)
        Me.LabelRi28.Name = "LabelRi28"
        Me.LabelRi28.Size = New System.Drawing.Size(118, 13)
        Me.LabelRi28.TabIndex = 115
        Me.LabelRi28.Text = "data dell'incorporazione"
        '
        'TextBoxR17
        '
        Me.TextBoxR17.Location = New System.Drawing.Point(247, 480)
        Me.TextBoxR17.MaxLength = 8
        Me.TextBoxR17.Name = "TextBoxR17"
        Me.TextBoxR17.Size = New System.Drawing.Size(101, 20)
        Me.TextBoxR17.TabIndex = 113
        '
        'LabelRi27
        '
        Me.LabelRi27.AutoSize = True
        Me.LabelRi27.Location = New System.Drawing.Point(8, 483)
        Me.LabelRi27.Name = "LabelRi27"
        Me.LabelRi27.Size = New System.Drawing.Size(149, 13)
        Me.LabelRi27.TabIndex = 114
        Me.LabelRi27.Text = "Dose efficace impegnata mSv"
        '
        'LabelRi26
        '
        Me.LabelRi26.AutoSize = True
        Me.LabelRi26.Location = New System.Drawing.Point(394, 458)
        Me.LabelRi26.Name = "LabelRi26"
        Me.LabelRi26.Size = New System.Drawing.Size(28, 13)
        Me.LabelRi26.TabIndex = 111
        Me.LabelRi26.Text = "mSv"
        '
        'TextBoxR16
        '
        Me.TextBoxR16.Location = New System.Drawing.Point(438, 454)
        Me.TextBoxR16.MaxLength = 8
        Me.TextBoxR16.Name = "TextBoxR16"
        Me.TextBoxR16.Size = New System.Drawing.Size(101, 20)
        Me.TextBoxR16.TabIndex = 110
        '
        'TextBoxR15
        '
        Me.TextBoxR15.Location = New System.Drawing.Point(118, 454)
        Me.TextBoxR15.MaxLength = 100
        Me.TextBoxR15.Name = "TextBoxR15"
        Me.TextBoxR15.Size = New System.Drawing.Size(252, 20)
        Me.TextBoxR15.TabIndex = 108
        '
        'LabelRi25
        '
        Me.LabelRi25.AutoSize = True
        Me.LabelRi25.Location = New System.Drawing.Point(64, 458)
        Me.LabelRi25.Name = "LabelRi25"
        Me.LabelRi25.Size = New System.Drawing.Size(27, 13)
        Me.LabelRi25.TabIndex = 109
        Me.LabelRi25.Text = "altro"
        '
        'LabelRi24
        '
        Me.LabelRi24.AutoSize = True
        Me.LabelRi24.Location = New System.Drawing.Point(394, 432)
        Me.LabelRi24.Name = "LabelRi24"
        Me.LabelRi24.Size = New System.Drawing.Size(28, 13)
        Me.LabelRi24.TabIndex = 107
        Me.LabelRi24.Text = "mSv"
        '
        'TextBoxR14
        '
        Me.TextBoxR14.Location = New System.Drawing.Point(438, 428)
        Me.TextBoxR14.MaxLength = 8
        Me.TextBoxR14.Name = "TextBoxR14"
        Me.TextBoxR14.Size = New System.Drawing.Size(101, 20)
        Me.TextBoxR14.TabIndex = 105
        '
        'LabelRi23
        '
        Me.LabelRi23.AutoSize = True
        Me.LabelRi23.Location = New System.Drawing.Point(64, 432)
        Me.LabelRi23.Name = "LabelRi23"
        Me.LabelRi23.Size = New System.Drawing.Size(29, 13)
        Me.LabelRi23.TabIndex = 106
        Me.LabelRi23.Text = "mani"
        '
        'LabelRi22
        '
        Me.LabelRi22.AutoSize = True
        Me.LabelRi22.Location = New System.Drawing.Point(8, 410)
        Me.LabelRi22.Name = "LabelRi22"
        Me.LabelRi22.Size = New System.Drawing.Size(107, 13)
        Me.LabelRi22.TabIndex = 104
        Me.LabelRi22.Text = "Dosi a parti del corpo"
        '
        'LabelRi21
        '
        Me.LabelRi21.AutoSize = True
        Me.LabelRi21.Location = New System.Drawing.Point(363, 383)
        Me.LabelRi21.Name = "LabelRi21"
        Me.LabelRi21.Size = New System.Drawing.Size(43, 13)
        Me.LabelRi21.TabIndex = 103
        Me.LabelRi21.Text = "Periodo"
        '
        'TextBoxR20
        '
        Me.TextBoxR20.Location = New System.Drawing.Point(415, 380)
        Me.TextBoxR20.MaxLength = 100
        Me.TextBoxR20.Name = "TextBoxR20"
        Me.TextBoxR20.Size = New System.Drawing.Size(210, 20)
        Me.TextBoxR20.TabIndex = 102
        '
        'TextBoxR13
        '
        Me.TextBoxR13.Location = New System.Drawing.Point(247, 383)
        Me.TextBoxR13.MaxLength = 8
        Me.TextBoxR13.Name = "TextBoxR13"
        Me.TextBoxR13.Size = New System.Drawing.Size(101, 20)
        Me.TextBoxR13.TabIndex = 100
        '
        'LabelRi20
        '
        Me.LabelRi20.AutoSize = True
        Me.LabelRi20.Location = New System.Drawing.Point(8, 387)
        Me.LabelRi20.Name = "LabelRi20"
        Me.LabelRi20.Size = New System.Drawing.Size(211, 13)
        Me.LabelRi20.TabIndex = 101
        Me.LabelRi20.Text = "Dose accumulata per esposizioni totali mSv"
        '
        'TextBoxR12
        '
        Me.TextBoxR12.Location = New System.Drawing.Point(438, 332)
        Me.TextBoxR12.MaxLength = 8
        Me.TextBoxR12.Name = "TextBoxR12"
        Me.TextBoxR12.Size = New System.Drawing.Size(101, 20)
        Me.TextBoxR12.TabIndex = 98
        '
        'LabelRi18
        '
        Me.LabelRi18.AutoSize = True
        Me.LabelRi18.Location = New System.Drawing.Point(64, 336)
        Me.LabelRi18.Name = "LabelRi18"
        Me.LabelRi18.Size = New System.Drawing.Size(275, 13)
        Me.LabelRi18.TabIndex = 99
        Me.LabelRi18.Text = "per esposizione soggetta ad autorizzazione speciale mSv"
        '
        'TextBoxR11
        '
        Me.TextBoxR11.Location = New System.Drawing.Point(438, 306)
        Me.TextBoxR11.MaxLength = 8
        Me.TextBoxR11.Name = "TextBoxR11"
        Me.TextBoxR11.Size = New System.Drawing.Size(101, 20)
        Me.TextBoxR11.TabIndex = 96
        '
        'LabelRi17
        '
        Me.LabelRi17.AutoSize = True
        Me.LabelRi17.Location = New System.Drawing.Point(64, 310)
        Me.LabelRi17.Name = "LabelRi17"
        Me.LabelRi17.Size = New System.Drawing.Size(167, 13)
        Me.LabelRi17.TabIndex = 97
        Me.LabelRi17.Text = "per esposizione d'emergenza mSv"
        '
        'TextBoxR10
        '
        Me.TextBoxR10.Location = New System.Drawing.Point(438, 280)
        Me.TextBoxR10.MaxLength = 8
        Me.TextBoxR10.Name = "TextBoxR10"
        Me.TextBoxR10.Size = New System.Drawing.Size(101, 20)
        Me.TextBoxR10.TabIndex = 94
        '
        'LabelRi16
        '
        Me.LabelRi16.AutoSize = True
        Me.LabelRi16.Location = New System.Drawing.Point(64, 284)
        Me.LabelRi16.Name = "LabelRi16"
        Me.LabelRi16.Size = New System.Drawing.Size(162, 13)
        Me.LabelRi16.TabIndex = 95
        Me.LabelRi16.Text = "per esposizione accidentale mSv"
        '
        'LabelRi15
        '
        Me.LabelRi15.AutoSize = True
        Me.LabelRi15.Location = New System.Drawing.Point(8, 284)
        Me.LabelRi15.Name = "LabelRi15"
        Me.LabelRi15.Size = New System.Drawing.Size(32, 13)
        Me.LabelRi15.TabIndex = 93
        Me.LabelRi15.Text = "di cui"
        '
        'MaskedTextBoxRiData1
        '
        Me.MaskedTextBoxRiData1.HidePromptOnLeave = True
        Me.MaskedTextBoxRiData1.Location = New System.Drawing.Point(512, 252)
        Me.MaskedTextBoxRiData1.Mask = "00/00/0000"
        Me.MaskedTextBoxRiData1.Name = "MaskedTextBoxRiData1"
        Me.MaskedTextBoxRiData1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxRiData1.Size = New System.Drawing.Size(113, 20)
        Me.MaskedTextBoxRiData1.TabIndex = 92
        Me.MaskedTextBoxRiData1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBoxRiData1.ValidatingType = GetType(Date)
        '
        'LabelRi14
        '
        Me.LabelRi14.AutoSize = True
        Me.LabelRi14.Location = New System.Drawing.Point(363, 255)
        Me.LabelRi14.Name = "LabelRi14"
        Me.LabelRi14.Size = New System.Drawing.Size(118, 13)
        Me.LabelRi14.TabIndex = 91
        Me.LabelRi14.Text = "data dell'incorporazione"
        '
        'TextBoxR9
        '
        Me.TextBoxR9.Location = New System.Drawing.Point(247, 252)
        Me.TextBoxR9.MaxLength = 8
        Me.TextBoxR9.Name = "TextBoxR9"
        Me.TextBoxR9.Size = New System.Drawing.Size(101, 20)
        Me.TextBoxR9.TabIndex = 89
        '
        'LabelRi13
        '
        Me.LabelRi13.AutoSize = True
        Me.LabelRi13.Location = New System.Drawing.Point(8, 255)
        Me.LabelRi13.Name = "LabelRi13"
        Me.LabelRi13.Size = New System.Drawing.Size(149, 13)
        Me.LabelRi13.TabIndex = 90
        Me.LabelRi13.Text = "Dose efficace impegnata mSv"
        '
        'LabelRi12
        '
        Me.LabelRi12.AutoSize = True
        Me.LabelRi12.Location = New System.Drawing.Point(394, 229)
        Me.LabelRi12.Name = "LabelRi12"
        Me.LabelRi12.Size = New System.Drawing.Size(28, 13)
        Me.LabelRi12.TabIndex = 88
        Me.LabelRi12.Text = "mSv"
        '
        'TextBoxR8
        '
        Me.TextBoxR8.Location = New System.Drawing.Point(438, 225)
        Me.TextBoxR8.MaxLength = 8
        Me.TextBoxR8.Name = "TextBoxR8"
        Me.TextBoxR8.Size = New System.Drawing.Size(101, 20)
        Me.TextBoxR8.TabIndex = 87
        '
        'TextBoxR7
        '
        Me.TextBoxR7.Location = New System.Drawing.Point(118, 225)
        Me.TextBoxR7.MaxLength = 100
        Me.TextBoxR7.Name = "TextBoxR7"
        Me.TextBoxR7.Size = New System.Drawing.Size(252, 20)
        Me.TextBoxR7.TabIndex = 85
        '
        'LabelRi11
        '
        Me.LabelRi11.AutoSize = True
        Me.LabelRi11.Location = New System.Drawing.Point(64, 229)
        Me.LabelRi11.Name = "LabelRi11"
        Me.LabelRi11.Size = New System.Drawing.Size(27, 13)
        Me.LabelRi11.TabIndex = 86
        Me.LabelRi11.Text = "altro"
        '
        'LabelRi10
        '
        Me.LabelRi10.AutoSize = True
        Me.LabelRi10.Location = New System.Drawing.Point(394, 203)
        Me.LabelRi10.Name = "LabelRi10"
        Me.LabelRi10.Size = New System.Drawing.Size(28, 13)
        Me.LabelRi10.TabIndex = 84
        Me.LabelRi10.Text = "mSv"
        '
        'TextBoxR6
        '
        Me.TextBoxR6.Location = New System.Drawing.Point(438, 199)
        Me.TextBoxR6.MaxLength = 8
        Me.TextBoxR6.Name = "TextBoxR6"
        Me.TextBoxR6.Size = New System.Drawing.Size(101, 20)
        Me.TextBoxR6.TabIndex = 82
        '
        'LabelRi9
        '
        Me.LabelRi9.AutoSize = True
        Me.LabelRi9.Location = New System.Drawing.Point(64, 203)
        Me.LabelRi9.Name = "LabelRi9"
        Me.LabelRi9.Size = New System.Drawing.Size(29, 13)
        Me.LabelRi9.TabIndex = 83
        Me.LabelRi9.Text = "mani"
        '
        'LabelRi8
        '
        Me.LabelRi8.AutoSize = True
        Me.LabelRi8.Location = New System.Drawing.Point(8, 181)
        Me.LabelRi8.Name = "LabelRi8"
        Me.LabelRi8.Size = New System.Drawing.Size(245, 13)
        Me.LabelRi8.TabIndex = 81
        Me.LabelRi8.Text = "Dose accumulata per esposizione a parti del corpo"
        '
        'TextBoxR5
        '
        Me.TextBoxR5.Location = New System.Drawing.Point(438, 151)
        Me.TextBoxR5.MaxLength = 8
        Me.TextBoxR5.Name = "TextBoxR5"
        Me.TextBoxR5.Size = New System.Drawing.Size(101, 20)
        Me.TextBoxR5.TabIndex = 79
        '
        'LabelRi7
        '
        Me.LabelRi7.AutoSize = True
        Me.LabelRi7.Location = New System.Drawing.Point(64, 155)
        Me.LabelRi7.Name = "LabelRi7"
        Me.LabelRi7.Size = New System.Drawing.Size(275, 13)
        Me.LabelRi7.TabIndex = 80
        Me.LabelRi7.Text = "per esposizione soggetta ad autorizzazione speciale mSv"
        '
        'TextBoxR4
        '
        Me.TextBoxR4.Location = New System.Drawing.Point(438, 125)
        Me.TextBoxR4.MaxLength = 8
        Me.TextBoxR4.Name = "TextBoxR4"
        Me.TextBoxR4.Size = New System.Drawing.Size(101, 20)
        Me.TextBoxR4.TabIndex = 77
        '
        'LabelRi6
        '
        Me.LabelRi6.AutoSize = True
        Me.LabelRi6.Location = New System.Drawing.Point(64, 129)
        Me.LabelRi6.Name = "LabelRi6"
        Me.LabelRi6.Size = New System.Drawing.Size(167, 13)
        Me.LabelRi6.TabIndex = 78
        Me.LabelRi6.Text = "per esposizione d'emergenza mSv"
        '
        'TextBoxR3
        '
        Me.TextBoxR3.Location = New System.Drawing.Point(438, 99)
        Me.TextBoxR3.MaxLength = 8
        Me.TextBoxR3.Name = "TextBoxR3"
        Me.TextBoxR3.Size = New System.Drawing.Size(101, 20)
        Me.TextBoxR3.TabIndex = 75
        '
        'LabelRi5
        '
        Me.LabelRi5.AutoSize = True
        Me.LabelRi5.Location = New System.Drawing.Point(64, 103)
        Me.LabelRi5.Name = "LabelRi5"
        Me.LabelRi5.Size = New System.Drawing.Size(162, 13)
        Me.LabelRi5.TabIndex = 76
        Me.LabelRi5.Text = "per esposizione accidentale mSv"
        '
        'LabelRi4
        '
        Me.LabelRi4.AutoSize = True
        Me.LabelRi4.Location = New System.Drawing.Point(8, 103)
        Me.LabelRi4.Name = "LabelRi4"
        Me.LabelRi4.Size = New System.Drawing.Size(32, 13)
        Me.LabelRi4.TabIndex = 74
        Me.LabelRi4.Text = "di cui"
        '
        'TextBoxR2
        '
        Me.TextBoxR2.Location = New System.Drawing.Point(438, 72)
        Me.TextBoxR2.MaxLength = 8
        Me.TextBoxR2.Name = "TextBoxR2"
        Me.TextBoxR2.Size = New System.Drawing.Size(101, 20)
        Me.TextBoxR2.TabIndex = 72
        '
        'LabelRi3
        '
        Me.LabelRi3.AutoSize = True
        Me.LabelRi3.Location = New System.Drawing.Point(8, 76)
        Me.LabelRi3.Name = "LabelRi3"
        Me.LabelRi3.Size = New System.Drawing.Size(211, 13)
        Me.LabelRi3.TabIndex = 73
        Me.LabelRi3.Text = "Dose accumulata per esposizioni totali mSv"
        '
        'LabelRi19
        '
        Me.LabelRi19.AutoSize = True
        Me.LabelRi19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRi19.Location = New System.Drawing.Point(8, 363)
        Me.LabelRi19.Name = "LabelRi19"
        Me.LabelRi19.Size = New System.Drawing.Size(597, 13)
        Me.LabelRi19.TabIndex = 71
        Me.LabelRi19.Text = "DOSI COMUNICATE DALL'ESPERTO QUALIFICATO SUCCESSIVAMENTE ALL'ULTIMA VISITA MEDICA"
        '
        'LabelRi2
        '
        Me.LabelRi2.AutoSize = True
        Me.LabelRi2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRi2.Location = New System.Drawing.Point(8, 50)
        Me.LabelRi2.Name = "LabelRi2"
        Me.LabelRi2.Size = New System.Drawing.Size(314, 13)
        Me.LabelRi2.TabIndex = 70
        Me.LabelRi2.Text = "ESPOSIZIONI PRECEDENTI LA VISITA PREVENTIVA"
        '
        'LabelRi1
        '
        Me.LabelRi1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRi1.Location = New System.Drawing.Point(8, 30)
        Me.LabelRi1.Name = "LabelRi1"
        Me.LabelRi1.Size = New System.Drawing.Size(625, 13)
        Me.LabelRi1.TabIndex = 69
        Me.LabelRi1.Text = "DATI DOSIMETRICI"
        Me.LabelRi1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RadioButtonRI_2
        '
        Me.RadioButtonRI_2.AutoSize = True
        Me.RadioButtonRI_2.Location = New System.Drawing.Point(379, 6)
        Me.RadioButtonRI_2.Name = "RadioButtonRI_2"
        Me.RadioButtonRI_2.Size = New System.Drawing.Size(167, 17)
        Me.RadioButtonRI_2.TabIndex = 11
        Me.RadioButtonRI_2.Text = "Irradiazione interna ed esterna"
        Me.RadioButtonRI_2.UseVisualStyleBackColor = True
        '
        'RadioButtonRI_1
        '
        Me.RadioButtonRI_1.AutoSize = True
        Me.RadioButtonRI_1.Checked = True
        Me.RadioButtonRI_1.Location = New System.Drawing.Point(205, 6)
        Me.RadioButtonRI_1.Name = "RadioButtonRI_1"
        Me.RadioButtonRI_1.Size = New System.Drawing.Size(114, 17)
        Me.RadioButtonRI_1.TabIndex = 10
        Me.RadioButtonRI_1.TabStop = True
        Me.RadioButtonRI_1.Text = "Irradiazione interna"
        Me.RadioButtonRI_1.UseVisualStyleBackColor = True
        '
        'RadioButtonRI_0
        '
        Me.RadioButtonRI_0.AutoSize = True
        Me.RadioButtonRI_0.Location = New System.Drawing.Point(8, 6)
        Me.RadioButtonRI_0.Name = "RadioButtonRI_0"
        Me.RadioButtonRI_0.Size = New System.Drawing.Size(117, 17)
        Me.RadioButtonRI_0.TabIndex = 9
        Me.RadioButtonRI_0.Text = "Irradiazione esterna"
        Me.RadioButtonRI_0.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.AutoScroll = True
        Me.TabPage5.Controls.Add(Me.TextBoxNote)
        Me.TabPage5.Controls.Add(Me.LabelNote)
        Me.TabPage5.Controls.Add(Me.TextBoxConsigli)
        Me.TabPage5.Controls.Add(Me.LabelConsigli)
        Me.TabPage5.Controls.Add(Me.ButtonLookupConclusioni)
        Me.TabPage5.Controls.Add(Me.TextBoxCommenti)
        Me.TabPage5.Controls.Add(Me.LabelCommenti)
        Me.TabPage5.Controls.Add(Me.TextBoxConclusioni)
        Me.TabPage5.Controls.Add(Me.LabelConclusioni)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(657, 573)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Note"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TextBoxNote
        '
        Me.TextBoxNote.Location = New System.Drawing.Point(4, 318)
        Me.TextBoxNote.MaxLength = 1000
        Me.TextBoxNote.Multiline = True
        Me.TextBoxNote.Name = "TextBoxNote"
        Me.TextBoxNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxNote.Size = New System.Drawing.Size(633, 99)
        Me.TextBoxNote.TabIndex = 3
        '
        'LabelNote
        '
        Me.LabelNote.AutoSize = True
        Me.LabelNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNote.ForeColor = System.Drawing.Color.Blue
        Me.LabelNote.Location = New System.Drawing.Point(4, 302)
        Me.LabelNote.Name = "LabelNote"
        Me.LabelNote.Size = New System.Drawing.Size(30, 13)
        Me.LabelNote.TabIndex = 19
        Me.LabelNote.Text = "Note"
        '
        'TextBoxConsigli
        '
        Me.TextBoxConsigli.Location = New System.Drawing.Point(4, 181)
        Me.TextBoxConsigli.MaxLength = 1000
        Me.TextBoxConsigli.Multiline = True
        Me.TextBoxConsigli.Name = "TextBoxConsigli"
        Me.TextBoxConsigli.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxConsigli.Size = New System.Drawing.Size(633, 99)
        Me.TextBoxConsigli.TabIndex = 2
        '
        'LabelConsigli
        '
        Me.LabelConsigli.AutoSize = True
        Me.LabelConsigli.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelConsigli.ForeColor = System.Drawing.Color.Blue
        Me.LabelConsigli.Location = New System.Drawing.Point(4, 165)
        Me.LabelConsigli.Name = "LabelConsigli"
        Me.LabelConsigli.Size = New System.Drawing.Size(104, 13)
        Me.LabelConsigli.TabIndex = 17
        Me.LabelConsigli.Text = "Consigli al lavoratore"
        '
        'ButtonLookupConclusioni
        '
        Me.ButtonLookupConclusioni.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupConclusioni.Location = New System.Drawing.Point(4, 132)
        Me.ButtonLookupConclusioni.Name = "ButtonLookupConclusioni"
        Me.ButtonLookupConclusioni.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupConclusioni.TabIndex = 1
        Me.ButtonLookupConclusioni.Text = ",,,"
        Me.ButtonLookupConclusioni.UseVisualStyleBackColor = True
        Me.ButtonLookupConclusioni.Visible = False
        '
        'TextBoxCommenti
        '
        Me.TextBoxCommenti.Location = New System.Drawing.Point(4, 458)
        Me.TextBoxCommenti.MaxLength = 1000
        Me.TextBoxCommenti.Multiline = True
        Me.TextBoxCommenti.Name = "TextBoxCommenti"
        Me.TextBoxCommenti.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxCommenti.Size = New System.Drawing.Size(633, 99)
        Me.TextBoxCommenti.TabIndex = 4
        '
        'LabelCommenti
        '
        Me.LabelCommenti.AutoSize = True
        Me.LabelCommenti.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCommenti.ForeColor = System.Drawing.Color.Blue
        Me.LabelCommenti.Location = New System.Drawing.Point(4, 442)
        Me.LabelCommenti.Name = "LabelCommenti"
        Me.LabelCommenti.Size = New System.Drawing.Size(53, 13)
        Me.LabelCommenti.TabIndex = 15
        Me.LabelCommenti.Text = "Commenti"
        '
        'TextBoxConclusioni
        '
        Me.TextBoxConclusioni.Location = New System.Drawing.Point(4, 27)
        Me.TextBoxConclusioni.MaxLength = 1000
        Me.TextBoxConclusioni.Multiline = True
        Me.TextBoxConclusioni.Name = "TextBoxConclusioni"
        Me.TextBoxConclusioni.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxConclusioni.Size = New System.Drawing.Size(633, 99)
        Me.TextBoxConclusioni.TabIndex = 0
        '
        'LabelConclusioni
        '
        Me.LabelConclusioni.AutoSize = True
        Me.LabelConclusioni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelConclusioni.ForeColor = System.Drawing.Color.Blue
        Me.LabelConclusioni.Location = New System.Drawing.Point(4, 11)
        Me.LabelConclusioni.Name = "LabelConclusioni"
        Me.LabelConclusioni.Size = New System.Drawing.Size(254, 13)
        Me.LabelConclusioni.TabIndex = 14
        Me.LabelConclusioni.Text = "Conclusioni e provvedimenti del Medico Competente"
        '
        'ButtonMotivo
        '
        Me.ButtonMotivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonMotivo.Location = New System.Drawing.Point(633, 45)
        Me.ButtonMotivo.Name = "ButtonMotivo"
        Me.ButtonMotivo.Size = New System.Drawing.Size(22, 20)
        Me.ButtonMotivo.TabIndex = 17
        Me.ButtonMotivo.Text = ",,,"
        Me.ButtonMotivo.UseVisualStyleBackColor = True
        '
        'TextBoxMotivo
        '
        Me.TextBoxMotivo.Location = New System.Drawing.Point(113, 44)
        Me.TextBoxMotivo.MaxLength = 100
        Me.TextBoxMotivo.Name = "TextBoxMotivo"
        Me.TextBoxMotivo.Size = New System.Drawing.Size(514, 20)
        Me.TextBoxMotivo.TabIndex = 16
        '
        'LabelMotivo
        '
        Me.LabelMotivo.AutoSize = True
        Me.LabelMotivo.Location = New System.Drawing.Point(3, 44)
        Me.LabelMotivo.Name = "LabelMotivo"
        Me.LabelMotivo.Size = New System.Drawing.Size(66, 13)
        Me.LabelMotivo.TabIndex = 18
        Me.LabelMotivo.Text = "Motivo visita"
        '
        'ButtonLookupTipo
        '
        Me.ButtonLookupTipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupTipo.Location = New System.Drawing.Point(633, 19)
        Me.ButtonLookupTipo.Name = "ButtonLookupTipo"
        Me.ButtonLookupTipo.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupTipo.TabIndex = 14
        Me.ButtonLookupTipo.Text = ",,,"
        Me.ButtonLookupTipo.UseVisualStyleBackColor = True
        '
        'TextBoxTipo
        '
        Me.TextBoxTipo.Location = New System.Drawing.Point(113, 18)
        Me.TextBoxTipo.MaxLength = 100
        Me.TextBoxTipo.Name = "TextBoxTipo"
        Me.TextBoxTipo.Size = New System.Drawing.Size(514, 20)
        Me.TextBoxTipo.TabIndex = 13
        '
        'LabelTipo
        '
        Me.LabelTipo.AutoSize = True
        Me.LabelTipo.Location = New System.Drawing.Point(113, 2)
        Me.LabelTipo.Name = "LabelTipo"
        Me.LabelTipo.Size = New System.Drawing.Size(55, 13)
        Me.LabelTipo.TabIndex = 15
        Me.LabelTipo.Text = "Tipo visita"
        '
        'DateTimePickerData
        '
        Me.DateTimePickerData.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerData.Location = New System.Drawing.Point(6, 18)
        Me.DateTimePickerData.Name = "DateTimePickerData"
        Me.DateTimePickerData.Size = New System.Drawing.Size(101, 20)
        Me.DateTimePickerData.TabIndex = 5
        Me.DateTimePickerData.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        'LabelData
        '
        Me.LabelData.AutoSize = True
        Me.LabelData.Location = New System.Drawing.Point(3, 2)
        Me.LabelData.Name = "LabelData"
        Me.LabelData.Size = New System.Drawing.Size(57, 13)
        Me.LabelData.TabIndex = 6
        Me.LabelData.Text = "Data visita"
        '
        'L_Visita
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(665, 728)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip2
        Me.Name = "L_Visita"
        Me.Text = "Visita medica"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBoxSintomatologia.ResumeLayout(False)
        Me.GroupBoxSintomatologia.PerformLayout()
        Me.GroupBoxAggAnamnestico.ResumeLayout(False)
        Me.GroupBoxAggAnamnestico.PerformLayout()
        Me.GroupBoxEsameObiettivo.ResumeLayout(False)
        Me.GroupBoxEsameObiettivo.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.DataGridQuestionari, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridEsami, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
