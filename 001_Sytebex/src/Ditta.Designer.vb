Partial Class Ditta
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Ditta))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.TextBoxCodClass = New System.Windows.Forms.TextBox()
        Me.LabelCodClass = New System.Windows.Forms.Label()
        Me.TextBoxCicloProd = New System.Windows.Forms.TextBox()
        Me.LabelCicloProd = New System.Windows.Forms.Label()
        Me.ButtonLookupLavorazione = New System.Windows.Forms.Button()
        Me.GroupBoxVisite = New System.Windows.Forms.GroupBox()
        Me.CheckBoxVisite_Complete = New System.Windows.Forms.CheckBox()
        Me.MaskedTextBoxVisitePeriodo = New System.Windows.Forms.MaskedTextBox()
        Me.LabelVisite_Periodo = New System.Windows.Forms.Label()
        Me.DateTimePickerVisiteInizio = New System.Windows.Forms.DateTimePicker()
        Me.LabelVisite_Inizio = New System.Windows.Forms.Label()
        Me.TextBoxCommenti = New System.Windows.Forms.TextBox()
        Me.LabelCommenti = New System.Windows.Forms.Label()
        Me.GroupBoxDatoreLav = New System.Windows.Forms.GroupBox()
        Me.MaskedTextBoxDatoreLav_NatoIl = New System.Windows.Forms.MaskedTextBox()
        Me.TextBoxDatoreLav_NatoA = New System.Windows.Forms.TextBox()
        Me.LabelDatoreLav_NatoA = New System.Windows.Forms.Label()
        Me.LabelDatoreLav_NatoIl = New System.Windows.Forms.Label()
        Me.TextBoxDatoreLav_Qualifica = New System.Windows.Forms.TextBox()
        Me.LabelDatoreLav_Qualifica = New System.Windows.Forms.Label()
        Me.TextBoxDatoreLav_Indirizzo = New System.Windows.Forms.TextBox()
        Me.LabelDatoreLav_Indirizzo = New System.Windows.Forms.Label()
        Me.TextBoxDatoreLav_Nome = New System.Windows.Forms.TextBox()
        Me.LabelDatoreLav_Nome = New System.Windows.Forms.Label()
        Me.TextBoxRSPP = New System.Windows.Forms.TextBox()
        Me.LabelRSPP = New System.Windows.Forms.Label()
        Me.GroupBoxMedico = New System.Windows.Forms.GroupBox()
        Me.MaskedTextBoxMed_DataNasc = New System.Windows.Forms.MaskedTextBox()
        Me.TextBoxMed_LuogoNasc = New System.Windows.Forms.TextBox()
        Me.LabelMed_LuogoNasc = New System.Windows.Forms.Label()
        Me.LabelMed_DataNasc = New System.Windows.Forms.Label()
        Me.ButtonSendMail = New System.Windows.Forms.Button()
        Me.TextBoxMed_CF = New System.Windows.Forms.TextBox()
        Me.LabelMed_CF = New System.Windows.Forms.Label()
        Me.TextBoxMed_Email = New System.Windows.Forms.TextBox()
        Me.LabelMed_Email = New System.Windows.Forms.Label()
        Me.TextBoxMed_Telefono = New System.Windows.Forms.TextBox()
        Me.LabelMed_Telefono = New System.Windows.Forms.Label()
        Me.TextBoxMed_Indirizzo = New System.Windows.Forms.TextBox()
        Me.LabelMed_Indirizzo = New System.Windows.Forms.Label()
        Me.TextBoxMed_Nome = New System.Windows.Forms.TextBox()
        Me.LabelMed_Nome = New System.Windows.Forms.Label()
        Me.TextBoxAteco = New System.Windows.Forms.TextBox()
        Me.LabelAteco = New System.Windows.Forms.Label()
        Me.TextBoxVoceInail = New System.Windows.Forms.TextBox()
        Me.LabelVoceInail = New System.Windows.Forms.Label()
        Me.TextBoxLavorazione = New System.Windows.Forms.TextBox()
        Me.LabelLavorazione = New System.Windows.Forms.Label()
        Me.TextBoxCodIstat = New System.Windows.Forms.TextBox()
        Me.LabelCodIstat = New System.Windows.Forms.Label()
        Me.GroupBoxUL = New System.Windows.Forms.GroupBox()
        Me.TextBoxUL_CodiceDest = New System.Windows.Forms.TextBox()
        Me.LabelUL_CodiceDest = New System.Windows.Forms.Label()
        Me.ButtonUL_SendMailPEC = New System.Windows.Forms.Button()
        Me.TextBoxUL_PEC = New System.Windows.Forms.TextBox()
        Me.LabelUL_PEC = New System.Windows.Forms.Label()
        Me.ButtonUL_SendMail = New System.Windows.Forms.Button()
        Me.TextBoxUL_Email = New System.Windows.Forms.TextBox()
        Me.LabelUL_Email = New System.Windows.Forms.Label()
        Me.TextBoxUL_Descrizione = New System.Windows.Forms.TextBox()
        Me.LabelUL_Descrizione = New System.Windows.Forms.Label()
        Me.ButtonLookupUL_Comune = New System.Windows.Forms.Button()
        Me.TextBoxUL_ASL = New System.Windows.Forms.TextBox()
        Me.LabelUL_ASL = New System.Windows.Forms.Label()
        Me.TextBoxUL_CodIstat = New System.Windows.Forms.TextBox()
        Me.LabelUL_CodIstat = New System.Windows.Forms.Label()
        Me.TextBoxUL_Fax = New System.Windows.Forms.TextBox()
        Me.LabelUL_Fax = New System.Windows.Forms.Label()
        Me.TextBoxUL_Telefono = New System.Windows.Forms.TextBox()
        Me.LabelUL_Telefono = New System.Windows.Forms.Label()
        Me.TextBoxUL_CAP = New System.Windows.Forms.TextBox()
        Me.LabelUL_CAP = New System.Windows.Forms.Label()
        Me.TextBoxUL_Prov = New System.Windows.Forms.TextBox()
        Me.LabelUL_Prov = New System.Windows.Forms.Label()
        Me.TextBoxUL_Comune = New System.Windows.Forms.TextBox()
        Me.LabelUL_Comune = New System.Windows.Forms.Label()
        Me.TextBoxUL_Indirizzo = New System.Windows.Forms.TextBox()
        Me.LabelUL_Indirizzo = New System.Windows.Forms.Label()
        Me.GroupBoxSede = New System.Windows.Forms.GroupBox()
        Me.ButtonS_SendMail = New System.Windows.Forms.Button()
        Me.TextBoxS_Email = New System.Windows.Forms.TextBox()
        Me.LabelS_Email = New System.Windows.Forms.Label()
        Me.ButtonLookupS_Comune = New System.Windows.Forms.Button()
        Me.TextBoxS_CodIstat = New System.Windows.Forms.TextBox()
        Me.LabelS_CodIstat = New System.Windows.Forms.Label()
        Me.TextBoxS_Fax = New System.Windows.Forms.TextBox()
        Me.LabelS_Fax = New System.Windows.Forms.Label()
        Me.TextBoxS_Telefono = New System.Windows.Forms.TextBox()
        Me.LabelS_Telefono = New System.Windows.Forms.Label()
        Me.TextBoxS_CAP = New System.Windows.Forms.TextBox()
        Me.LabelS_CAP = New System.Windows.Forms.Label()
        Me.TextBoxS_Prov = New System.Windows.Forms.TextBox()
        Me.LabelS_Prov = New System.Windows.Forms.Label()
        Me.TextBoxS_Comune = New System.Windows.Forms.TextBox()
        Me.LabelS_Comune = New System.Windows.Forms.Label()
        Me.TextBoxS_Indirizzo = New System.Windows.Forms.TextBox()
        Me.LabelS_Indirizzo = New System.Windows.Forms.Label()
        Me.LabelPadre = New System.Windows.Forms.Label()
        Me.ComboBoxPadre = New System.Windows.Forms.ComboBox()
        Me.LabelLivello = New System.Windows.Forms.Label()
        Me.ComboBoxLivello = New System.Windows.Forms.ComboBox()
        Me.ButtonLookupRagSoc = New System.Windows.Forms.Button()
        Me.TextBoxPI = New System.Windows.Forms.TextBox()
        Me.LabelPI = New System.Windows.Forms.Label()
        Me.TextBoxCF = New System.Windows.Forms.TextBox()
        Me.LabelCF = New System.Windows.Forms.Label()
        Me.TextBoxCodice = New System.Windows.Forms.TextBox()
        Me.LabelCodice = New System.Windows.Forms.Label()
        Me.TextBoxRagSoc = New System.Windows.Forms.TextBox()
        Me.LabelRagSoc = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabMansioni = New System.Windows.Forms.TabPage()
        Me.DataGridElenco_2 = New System.Windows.Forms.DataGridView()
        Me.ButtonApri_2 = New System.Windows.Forms.Button()
        Me.ButtonAdd_2 = New System.Windows.Forms.Button()
        Me.ButtonCerca_2 = New System.Windows.Forms.Button()
        Me.TextBoxCerca_2 = New System.Windows.Forms.TextBox()
        Me.RadioButtonTutti_2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonRimossi_2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonAttivi_2 = New System.Windows.Forms.RadioButton()
        Me.TabLavoratori = New System.Windows.Forms.TabPage()
        Me.DataGridElenco_1 = New System.Windows.Forms.DataGridView()
        Me.ButtonApri_1 = New System.Windows.Forms.Button()
        Me.ButtonAdd_1 = New System.Windows.Forms.Button()
        Me.ButtonCerca_1 = New System.Windows.Forms.Button()
        Me.TextBoxCerca_1 = New System.Windows.Forms.TextBox()
        Me.RadioButtonTutti_1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonRimossi_1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonAttivi_1 = New System.Windows.Forms.RadioButton()
        Me.TabSopralluoghi = New System.Windows.Forms.TabPage()
        Me.ButtonPrint_4 = New System.Windows.Forms.Button()
        Me.DataGridElenco_4 = New System.Windows.Forms.DataGridView()
        Me.ButtonApri_4 = New System.Windows.Forms.Button()
        Me.ButtonAdd_4 = New System.Windows.Forms.Button()
        Me.ButtonCerca_4 = New System.Windows.Forms.Button()
        Me.TextBoxCerca_4 = New System.Windows.Forms.TextBox()
        Me.RadioButtonTutti_4 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonRimossi_4 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonAttivi_4 = New System.Windows.Forms.RadioButton()
        Me.TabGruppi = New System.Windows.Forms.TabPage()
        Me.DataGridElenco_5 = New System.Windows.Forms.DataGridView()
        Me.ButtonApri_5 = New System.Windows.Forms.Button()
        Me.ButtonAdd_5 = New System.Windows.Forms.Button()
        Me.ButtonCerca_5 = New System.Windows.Forms.Button()
        Me.TextBoxCerca_5 = New System.Windows.Forms.TextBox()
        Me.RadioButtonTutti_5 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonRimossi_5 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonAttivi_5 = New System.Windows.Forms.RadioButton()
        Me.TabAllegati = New System.Windows.Forms.TabPage()
        Me.DataGridElenco_0 = New System.Windows.Forms.DataGridView()
        Me.ButtonApri_0 = New System.Windows.Forms.Button()
        Me.ButtonAdd_0 = New System.Windows.Forms.Button()
        Me.ButtonCerca_0 = New System.Windows.Forms.Button()
        Me.TextBoxCerca_0 = New System.Windows.Forms.TextBox()
        Me.RadioButtonTutti_0 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonRimossi_0 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonAttivi_0 = New System.Windows.Forms.RadioButton()
        Me.TabNote = New System.Windows.Forms.TabPage()
        Me.DataGridElenco_3 = New System.Windows.Forms.DataGridView()
        Me.ButtonApri_3 = New System.Windows.Forms.Button()
        Me.ButtonAdd_3 = New System.Windows.Forms.Button()
        Me.ButtonCerca_3 = New System.Windows.Forms.Button()
        Me.TextBoxCerca_3 = New System.Windows.Forms.TextBox()
        Me.RadioButtonTutti_3 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonRimossi_3 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonAttivi_3 = New System.Windows.Forms.RadioButton()
        Me.TabStampe = New System.Windows.Forms.TabPage()
        Me.ButtonStampeDelete = New System.Windows.Forms.Button()
        Me.ButtonStampePrint = New System.Windows.Forms.Button()
        Me.DataGridElenco_6 = New System.Windows.Forms.DataGridView()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuDocumento = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDocumento_Rimuovi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDocumento_Ripristina = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDocumento_Esci = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStampe = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStampe_Relazione = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStampe_RegEsposti = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStampe_RegEsposti_StampaElenco = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStampe_RegEsposti_StampaRegistro = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStampe_RegEsposti_StampaRichiestaAnnotazioni = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuStampe_Certificato = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStampe_DOSP = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStampe_UltimaVisita = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStampe_CartellaNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStampe_CartellaOld = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStampe_ElencoGiudizi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil_Progr = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil_Prestazioni = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil_Prestazioni_Giudizi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil_Prestazioni_Visite = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil_Prestazioni_Esami = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil_Prestazioni_Vaccinazioni = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil_Prestazioni_Sopralluoghi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil_Prestazioni_Fatturabili = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil_Elenchi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil_Elenchi_AnamLav = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil_Elenchi_Infortuni = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil_Elenchi_AccertRichiesti = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil_Allegati = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil_Allegato_3b = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuControllo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.AggiornaToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.SplitToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalvaToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.AnnullaToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ResetToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.mnuStampe_ElencoMansioni = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GroupBoxVisite.SuspendLayout()
        Me.GroupBoxDatoreLav.SuspendLayout()
        Me.GroupBoxMedico.SuspendLayout()
        Me.GroupBoxUL.SuspendLayout()
        Me.GroupBoxSede.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabMansioni.SuspendLayout()
        CType(Me.DataGridElenco_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabLavoratori.SuspendLayout()
        CType(Me.DataGridElenco_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabSopralluoghi.SuspendLayout()
        CType(Me.DataGridElenco_4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabGruppi.SuspendLayout()
        CType(Me.DataGridElenco_5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAllegati.SuspendLayout()
        CType(Me.DataGridElenco_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabNote.SuspendLayout()
        CType(Me.DataGridElenco_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabStampe.SuspendLayout()
        CType(Me.DataGridElenco_6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 52)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.AutoScroll = True
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBoxCodClass)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelCodClass)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBoxCicloProd)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelCicloProd)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ButtonLookupLavorazione)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBoxVisite)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBoxCommenti)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelCommenti)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBoxDatoreLav)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBoxRSPP)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelRSPP)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBoxMedico)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBoxAteco)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelAteco)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBoxVoceInail)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelVoceInail)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBoxLavorazione)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelLavorazione)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBoxCodIstat)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelCodIstat)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBoxUL)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBoxSede)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelPadre)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ComboBoxPadre)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelLivello)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ComboBoxLivello)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ButtonLookupRagSoc)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBoxPI)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelPI)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBoxCF)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelCF)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBoxCodice)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelCodice)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBoxRagSoc)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelRagSoc)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.AutoScroll = True
        Me.SplitContainer1.Panel2.Controls.Add(Me.TabControl1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1012, 621)
        Me.SplitContainer1.SplitterDistance = 480
        Me.SplitContainer1.TabIndex = 2
        '
        'TextBoxCodClass
        '
        Me.TextBoxCodClass.Location = New System.Drawing.Point(576, 17)
        Me.TextBoxCodClass.MaxLength = 3
        Me.TextBoxCodClass.Name = "TextBoxCodClass"
        Me.TextBoxCodClass.Size = New System.Drawing.Size(89, 20)
        Me.TextBoxCodClass.TabIndex = 2
        '
        'LabelCodClass
        '
        Me.LabelCodClass.AutoSize = True
        Me.LabelCodClass.Location = New System.Drawing.Point(576, 1)
        Me.LabelCodClass.Name = "LabelCodClass"
        Me.LabelCodClass.Size = New System.Drawing.Size(83, 13)
        Me.LabelCodClass.TabIndex = 23
        Me.LabelCodClass.Text = "Cod. classificaz."
        '
        'TextBoxCicloProd
        '
        Me.TextBoxCicloProd.Location = New System.Drawing.Point(4, 857)
        Me.TextBoxCicloProd.MaxLength = 2500
        Me.TextBoxCicloProd.Multiline = True
        Me.TextBoxCicloProd.Name = "TextBoxCicloProd"
        Me.TextBoxCicloProd.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxCicloProd.Size = New System.Drawing.Size(980, 76)
        Me.TextBoxCicloProd.TabIndex = 18
        '
        'LabelCicloProd
        '
        Me.LabelCicloProd.AutoSize = True
        Me.LabelCicloProd.Location = New System.Drawing.Point(4, 840)
        Me.LabelCicloProd.Name = "LabelCicloProd"
        Me.LabelCicloProd.Size = New System.Drawing.Size(80, 13)
        Me.LabelCicloProd.TabIndex = 33
        Me.LabelCicloProd.Text = "Ciclo produttivo"
        '
        'ButtonLookupLavorazione
        '
        Me.ButtonLookupLavorazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupLavorazione.Location = New System.Drawing.Point(538, 433)
        Me.ButtonLookupLavorazione.Name = "ButtonLookupLavorazione"
        Me.ButtonLookupLavorazione.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupLavorazione.TabIndex = 11
        Me.ButtonLookupLavorazione.Text = ",,,"
        Me.ButtonLookupLavorazione.UseVisualStyleBackColor = True
        '
        'GroupBoxVisite
        '
        Me.GroupBoxVisite.Controls.Add(Me.CheckBoxVisite_Complete)
        Me.GroupBoxVisite.Controls.Add(Me.MaskedTextBoxVisitePeriodo)
        Me.GroupBoxVisite.Controls.Add(Me.LabelVisite_Periodo)
        Me.GroupBoxVisite.Controls.Add(Me.DateTimePickerVisiteInizio)
        Me.GroupBoxVisite.Controls.Add(Me.LabelVisite_Inizio)
        Me.GroupBoxVisite.Location = New System.Drawing.Point(4, 938)
        Me.GroupBoxVisite.Name = "GroupBoxVisite"
        Me.GroupBoxVisite.Size = New System.Drawing.Size(980, 61)
        Me.GroupBoxVisite.TabIndex = 19
        Me.GroupBoxVisite.TabStop = False
        Me.GroupBoxVisite.Text = "Visite previste"
        '
        'CheckBoxVisite_Complete
        '
        Me.CheckBoxVisite_Complete.AutoSize = True
        Me.CheckBoxVisite_Complete.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBoxVisite_Complete.Location = New System.Drawing.Point(514, 25)
        Me.CheckBoxVisite_Complete.Name = "CheckBoxVisite_Complete"
        Me.CheckBoxVisite_Complete.Size = New System.Drawing.Size(139, 17)
        Me.CheckBoxVisite_Complete.TabIndex = 3
        Me.CheckBoxVisite_Complete.Text = "Accertamenti completati"
        Me.CheckBoxVisite_Complete.UseVisualStyleBackColor = True
        '
        'MaskedTextBoxVisitePeriodo
        '
        Me.MaskedTextBoxVisitePeriodo.BeepOnError = True
        Me.MaskedTextBoxVisitePeriodo.HidePromptOnLeave = True
        Me.MaskedTextBoxVisitePeriodo.Location = New System.Drawing.Point(356, 25)
        Me.MaskedTextBoxVisitePeriodo.Mask = "990"
        Me.MaskedTextBoxVisitePeriodo.Name = "MaskedTextBoxVisitePeriodo"
        Me.MaskedTextBoxVisitePeriodo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxVisitePeriodo.Size = New System.Drawing.Size(100, 20)
        Me.MaskedTextBoxVisitePeriodo.TabIndex = 2
        Me.MaskedTextBoxVisitePeriodo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelVisite_Periodo
        '
        Me.LabelVisite_Periodo.AutoSize = True
        Me.LabelVisite_Periodo.Location = New System.Drawing.Point(253, 25)
        Me.LabelVisite_Periodo.Name = "LabelVisite_Periodo"
        Me.LabelVisite_Periodo.Size = New System.Drawing.Size(97, 13)
        Me.LabelVisite_Periodo.TabIndex = 21
        Me.LabelVisite_Periodo.Text = "Periodicità (in mesi)"
        '
        'DateTimePickerVisiteInizio
        '
        Me.DateTimePickerVisiteInizio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerVisiteInizio.Location = New System.Drawing.Point(96, 25)
        Me.DateTimePickerVisiteInizio.Name = "DateTimePickerVisiteInizio"
        Me.DateTimePickerVisiteInizio.Size = New System.Drawing.Size(101, 20)
        Me.DateTimePickerVisiteInizio.TabIndex = 1
        Me.DateTimePickerVisiteInizio.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        'LabelVisite_Inizio
        '
        Me.LabelVisite_Inizio.AutoSize = True
        Me.LabelVisite_Inizio.Location = New System.Drawing.Point(10, 25)
        Me.LabelVisite_Inizio.Name = "LabelVisite_Inizio"
        Me.LabelVisite_Inizio.Size = New System.Drawing.Size(67, 13)
        Me.LabelVisite_Inizio.TabIndex = 0
        Me.LabelVisite_Inizio.Text = "Data di inizio"
        '
        'TextBoxCommenti
        '
        Me.TextBoxCommenti.Location = New System.Drawing.Point(4, 785)
        Me.TextBoxCommenti.MaxLength = 1000
        Me.TextBoxCommenti.Multiline = True
        Me.TextBoxCommenti.Name = "TextBoxCommenti"
        Me.TextBoxCommenti.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxCommenti.Size = New System.Drawing.Size(980, 48)
        Me.TextBoxCommenti.TabIndex = 17
        '
        'LabelCommenti
        '
        Me.LabelCommenti.AutoSize = True
        Me.LabelCommenti.Location = New System.Drawing.Point(4, 769)
        Me.LabelCommenti.Name = "LabelCommenti"
        Me.LabelCommenti.Size = New System.Drawing.Size(30, 13)
        Me.LabelCommenti.TabIndex = 31
        Me.LabelCommenti.Text = "Note"
        '
        'GroupBoxDatoreLav
        '
        Me.GroupBoxDatoreLav.Controls.Add(Me.MaskedTextBoxDatoreLav_NatoIl)
        Me.GroupBoxDatoreLav.Controls.Add(Me.TextBoxDatoreLav_NatoA)
        Me.GroupBoxDatoreLav.Controls.Add(Me.LabelDatoreLav_NatoA)
        Me.GroupBoxDatoreLav.Controls.Add(Me.LabelDatoreLav_NatoIl)
        Me.GroupBoxDatoreLav.Controls.Add(Me.TextBoxDatoreLav_Qualifica)
        Me.GroupBoxDatoreLav.Controls.Add(Me.LabelDatoreLav_Qualifica)
        Me.GroupBoxDatoreLav.Controls.Add(Me.TextBoxDatoreLav_Indirizzo)
        Me.GroupBoxDatoreLav.Controls.Add(Me.LabelDatoreLav_Indirizzo)
        Me.GroupBoxDatoreLav.Controls.Add(Me.TextBoxDatoreLav_Nome)
        Me.GroupBoxDatoreLav.Controls.Add(Me.LabelDatoreLav_Nome)
        Me.GroupBoxDatoreLav.Location = New System.Drawing.Point(4, 654)
        Me.GroupBoxDatoreLav.Name = "GroupBoxDatoreLav"
        Me.GroupBoxDatoreLav.Size = New System.Drawing.Size(980, 108)
        Me.GroupBoxDatoreLav.TabIndex = 16
        Me.GroupBoxDatoreLav.TabStop = False
        Me.GroupBoxDatoreLav.Text = "Datore di lavoro"
        '
        'MaskedTextBoxDatoreLav_NatoIl
        '
        Me.MaskedTextBoxDatoreLav_NatoIl.HidePromptOnLeave = True
        Me.MaskedTextBoxDatoreLav_NatoIl.Location = New System.Drawing.Point(343, 74)
        Me.MaskedTextBoxDatoreLav_NatoIl.Mask = "00/00/0000"
        Me.MaskedTextBoxDatoreLav_NatoIl.Name = "MaskedTextBoxDatoreLav_NatoIl"
        Me.MaskedTextBoxDatoreLav_NatoIl.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxDatoreLav_NatoIl.Size = New System.Drawing.Size(113, 20)
        Me.MaskedTextBoxDatoreLav_NatoIl.TabIndex = 3
        Me.MaskedTextBoxDatoreLav_NatoIl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBoxDatoreLav_NatoIl.ValidatingType = GetType(Date)
        '
        'TextBoxDatoreLav_NatoA
        '
        Me.TextBoxDatoreLav_NatoA.Location = New System.Drawing.Point(464, 74)
        Me.TextBoxDatoreLav_NatoA.MaxLength = 100
        Me.TextBoxDatoreLav_NatoA.Name = "TextBoxDatoreLav_NatoA"
        Me.TextBoxDatoreLav_NatoA.Size = New System.Drawing.Size(510, 20)
        Me.TextBoxDatoreLav_NatoA.TabIndex = 4
        '
        'LabelDatoreLav_NatoA
        '
        Me.LabelDatoreLav_NatoA.AutoSize = True
        Me.LabelDatoreLav_NatoA.Location = New System.Drawing.Point(464, 58)
        Me.LabelDatoreLav_NatoA.Name = "LabelDatoreLav_NatoA"
        Me.LabelDatoreLav_NatoA.Size = New System.Drawing.Size(85, 13)
        Me.LabelDatoreLav_NatoA.TabIndex = 20
        Me.LabelDatoreLav_NatoA.Text = "Luogo di nascita"
        '
        'LabelDatoreLav_NatoIl
        '
        Me.LabelDatoreLav_NatoIl.AutoSize = True
        Me.LabelDatoreLav_NatoIl.Location = New System.Drawing.Point(343, 58)
        Me.LabelDatoreLav_NatoIl.Name = "LabelDatoreLav_NatoIl"
        Me.LabelDatoreLav_NatoIl.Size = New System.Drawing.Size(78, 13)
        Me.LabelDatoreLav_NatoIl.TabIndex = 17
        Me.LabelDatoreLav_NatoIl.Text = "Data di nascita"
        '
        'TextBoxDatoreLav_Qualifica
        '
        Me.TextBoxDatoreLav_Qualifica.Location = New System.Drawing.Point(6, 74)
        Me.TextBoxDatoreLav_Qualifica.MaxLength = 30
        Me.TextBoxDatoreLav_Qualifica.Name = "TextBoxDatoreLav_Qualifica"
        Me.TextBoxDatoreLav_Qualifica.Size = New System.Drawing.Size(318, 20)
        Me.TextBoxDatoreLav_Qualifica.TabIndex = 2
        '
        'LabelDatoreLav_Qualifica
        '
        Me.LabelDatoreLav_Qualifica.AutoSize = True
        Me.LabelDatoreLav_Qualifica.Location = New System.Drawing.Point(6, 58)
        Me.LabelDatoreLav_Qualifica.Name = "LabelDatoreLav_Qualifica"
        Me.LabelDatoreLav_Qualifica.Size = New System.Drawing.Size(48, 13)
        Me.LabelDatoreLav_Qualifica.TabIndex = 16
        Me.LabelDatoreLav_Qualifica.Text = "Qualifica"
        '
        'TextBoxDatoreLav_Indirizzo
        '
        Me.TextBoxDatoreLav_Indirizzo.Location = New System.Drawing.Point(374, 31)
        Me.TextBoxDatoreLav_Indirizzo.MaxLength = 100
        Me.TextBoxDatoreLav_Indirizzo.Name = "TextBoxDatoreLav_Indirizzo"
        Me.TextBoxDatoreLav_Indirizzo.Size = New System.Drawing.Size(600, 20)
        Me.TextBoxDatoreLav_Indirizzo.TabIndex = 1
        '
        'LabelDatoreLav_Indirizzo
        '
        Me.LabelDatoreLav_Indirizzo.AutoSize = True
        Me.LabelDatoreLav_Indirizzo.Location = New System.Drawing.Point(374, 15)
        Me.LabelDatoreLav_Indirizzo.Name = "LabelDatoreLav_Indirizzo"
        Me.LabelDatoreLav_Indirizzo.Size = New System.Drawing.Size(45, 13)
        Me.LabelDatoreLav_Indirizzo.TabIndex = 14
        Me.LabelDatoreLav_Indirizzo.Text = "Indirizzo"
        '
        'TextBoxDatoreLav_Nome
        '
        Me.TextBoxDatoreLav_Nome.Location = New System.Drawing.Point(6, 31)
        Me.TextBoxDatoreLav_Nome.MaxLength = 30
        Me.TextBoxDatoreLav_Nome.Name = "TextBoxDatoreLav_Nome"
        Me.TextBoxDatoreLav_Nome.Size = New System.Drawing.Size(353, 20)
        Me.TextBoxDatoreLav_Nome.TabIndex = 0
        '
        'LabelDatoreLav_Nome
        '
        Me.LabelDatoreLav_Nome.AutoSize = True
        Me.LabelDatoreLav_Nome.Location = New System.Drawing.Point(6, 15)
        Me.LabelDatoreLav_Nome.Name = "LabelDatoreLav_Nome"
        Me.LabelDatoreLav_Nome.Size = New System.Drawing.Size(35, 13)
        Me.LabelDatoreLav_Nome.TabIndex = 12
        Me.LabelDatoreLav_Nome.Text = "Nome"
        '
        'TextBoxRSPP
        '
        Me.TextBoxRSPP.Location = New System.Drawing.Point(4, 628)
        Me.TextBoxRSPP.MaxLength = 30
        Me.TextBoxRSPP.Name = "TextBoxRSPP"
        Me.TextBoxRSPP.Size = New System.Drawing.Size(318, 20)
        Me.TextBoxRSPP.TabIndex = 15
        '
        'LabelRSPP
        '
        Me.LabelRSPP.AutoSize = True
        Me.LabelRSPP.Location = New System.Drawing.Point(4, 612)
        Me.LabelRSPP.Name = "LabelRSPP"
        Me.LabelRSPP.Size = New System.Drawing.Size(36, 13)
        Me.LabelRSPP.TabIndex = 28
        Me.LabelRSPP.Text = "RSPP"
        '
        'GroupBoxMedico
        '
        Me.GroupBoxMedico.Controls.Add(Me.MaskedTextBoxMed_DataNasc)
        Me.GroupBoxMedico.Controls.Add(Me.TextBoxMed_LuogoNasc)
        Me.GroupBoxMedico.Controls.Add(Me.LabelMed_LuogoNasc)
        Me.GroupBoxMedico.Controls.Add(Me.LabelMed_DataNasc)
        Me.GroupBoxMedico.Controls.Add(Me.ButtonSendMail)
        Me.GroupBoxMedico.Controls.Add(Me.TextBoxMed_CF)
        Me.GroupBoxMedico.Controls.Add(Me.LabelMed_CF)
        Me.GroupBoxMedico.Controls.Add(Me.TextBoxMed_Email)
        Me.GroupBoxMedico.Controls.Add(Me.LabelMed_Email)
        Me.GroupBoxMedico.Controls.Add(Me.TextBoxMed_Telefono)
        Me.GroupBoxMedico.Controls.Add(Me.LabelMed_Telefono)
        Me.GroupBoxMedico.Controls.Add(Me.TextBoxMed_Indirizzo)
        Me.GroupBoxMedico.Controls.Add(Me.LabelMed_Indirizzo)
        Me.GroupBoxMedico.Controls.Add(Me.TextBoxMed_Nome)
        Me.GroupBoxMedico.Controls.Add(Me.LabelMed_Nome)
        Me.GroupBoxMedico.Location = New System.Drawing.Point(4, 459)
        Me.GroupBoxMedico.Name = "GroupBoxMedico"
        Me.GroupBoxMedico.Size = New System.Drawing.Size(980, 147)
        Me.GroupBoxMedico.TabIndex = 14
        Me.GroupBoxMedico.TabStop = False
        Me.GroupBoxMedico.Text = "Medico competente"
        '
        'MaskedTextBoxMed_DataNasc
        '
        Me.MaskedTextBoxMed_DataNasc.HidePromptOnLeave = True
        Me.MaskedTextBoxMed_DataNasc.Location = New System.Drawing.Point(6, 116)
        Me.MaskedTextBoxMed_DataNasc.Mask = "00/00/0000"
        Me.MaskedTextBoxMed_DataNasc.Name = "MaskedTextBoxMed_DataNasc"
        Me.MaskedTextBoxMed_DataNasc.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBoxMed_DataNasc.Size = New System.Drawing.Size(113, 20)
        Me.MaskedTextBoxMed_DataNasc.TabIndex = 6
        Me.MaskedTextBoxMed_DataNasc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBoxMed_DataNasc.ValidatingType = GetType(Date)
        '
        'TextBoxMed_LuogoNasc
        '
        Me.TextBoxMed_LuogoNasc.Location = New System.Drawing.Point(127, 116)
        Me.TextBoxMed_LuogoNasc.MaxLength = 100
        Me.TextBoxMed_LuogoNasc.Name = "TextBoxMed_LuogoNasc"
        Me.TextBoxMed_LuogoNasc.Size = New System.Drawing.Size(847, 20)
        Me.TextBoxMed_LuogoNasc.TabIndex = 7
        '
        'LabelMed_LuogoNasc
        '
        Me.LabelMed_LuogoNasc.AutoSize = True
        Me.LabelMed_LuogoNasc.Location = New System.Drawing.Point(127, 100)
        Me.LabelMed_LuogoNasc.Name = "LabelMed_LuogoNasc"
        Me.LabelMed_LuogoNasc.Size = New System.Drawing.Size(85, 13)
        Me.LabelMed_LuogoNasc.TabIndex = 25
        Me.LabelMed_LuogoNasc.Text = "Luogo di nascita"
        '
        'LabelMed_DataNasc
        '
        Me.LabelMed_DataNasc.AutoSize = True
        Me.LabelMed_DataNasc.Location = New System.Drawing.Point(6, 100)
        Me.LabelMed_DataNasc.Name = "LabelMed_DataNasc"
        Me.LabelMed_DataNasc.Size = New System.Drawing.Size(78, 13)
        Me.LabelMed_DataNasc.TabIndex = 24
        Me.LabelMed_DataNasc.Text = "Data di nascita"
        '
        'ButtonSendMail
        '
        Me.ButtonSendMail.Image = CType(resources.GetObject("ButtonSendMail.Image"), System.Drawing.Image)
        Me.ButtonSendMail.Location = New System.Drawing.Point(542, 71)
        Me.ButtonSendMail.Name = "ButtonSendMail"
        Me.ButtonSendMail.Size = New System.Drawing.Size(27, 23)
        Me.ButtonSendMail.TabIndex = 4
        Me.ButtonSendMail.UseVisualStyleBackColor = True
        '
        'TextBoxMed_CF
        '
        Me.TextBoxMed_CF.Location = New System.Drawing.Point(589, 74)
        Me.TextBoxMed_CF.MaxLength = 16
        Me.TextBoxMed_CF.Name = "TextBoxMed_CF"
        Me.TextBoxMed_CF.Size = New System.Drawing.Size(206, 20)
        Me.TextBoxMed_CF.TabIndex = 5
        '
        'LabelMed_CF
        '
        Me.LabelMed_CF.AutoSize = True
        Me.LabelMed_CF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMed_CF.Location = New System.Drawing.Point(588, 58)
        Me.LabelMed_CF.Name = "LabelMed_CF"
        Me.LabelMed_CF.Size = New System.Drawing.Size(73, 13)
        Me.LabelMed_CF.TabIndex = 21
        Me.LabelMed_CF.Text = "Codice fiscale"
        '
        'TextBoxMed_Email
        '
        Me.TextBoxMed_Email.Location = New System.Drawing.Point(218, 74)
        Me.TextBoxMed_Email.MaxLength = 30
        Me.TextBoxMed_Email.Name = "TextBoxMed_Email"
        Me.TextBoxMed_Email.Size = New System.Drawing.Size(318, 20)
        Me.TextBoxMed_Email.TabIndex = 3
        '
        'LabelMed_Email
        '
        Me.LabelMed_Email.AutoSize = True
        Me.LabelMed_Email.Location = New System.Drawing.Point(218, 58)
        Me.LabelMed_Email.Name = "LabelMed_Email"
        Me.LabelMed_Email.Size = New System.Drawing.Size(32, 13)
        Me.LabelMed_Email.TabIndex = 19
        Me.LabelMed_Email.Text = "Email"
        '
        'TextBoxMed_Telefono
        '
        Me.TextBoxMed_Telefono.Location = New System.Drawing.Point(6, 74)
        Me.TextBoxMed_Telefono.MaxLength = 20
        Me.TextBoxMed_Telefono.Name = "TextBoxMed_Telefono"
        Me.TextBoxMed_Telefono.Size = New System.Drawing.Size(197, 20)
        Me.TextBoxMed_Telefono.TabIndex = 2
        '
        'LabelMed_Telefono
        '
        Me.LabelMed_Telefono.AutoSize = True
        Me.LabelMed_Telefono.Location = New System.Drawing.Point(6, 58)
        Me.LabelMed_Telefono.Name = "LabelMed_Telefono"
        Me.LabelMed_Telefono.Size = New System.Drawing.Size(49, 13)
        Me.LabelMed_Telefono.TabIndex = 17
        Me.LabelMed_Telefono.Text = "Telefono"
        '
        'TextBoxMed_Indirizzo
        '
        Me.TextBoxMed_Indirizzo.Location = New System.Drawing.Point(374, 34)
        Me.TextBoxMed_Indirizzo.MaxLength = 100
        Me.TextBoxMed_Indirizzo.Name = "TextBoxMed_Indirizzo"
        Me.TextBoxMed_Indirizzo.Size = New System.Drawing.Size(600, 20)
        Me.TextBoxMed_Indirizzo.TabIndex = 1
        '
        'LabelMed_Indirizzo
        '
        Me.LabelMed_Indirizzo.AutoSize = True
        Me.LabelMed_Indirizzo.Location = New System.Drawing.Point(374, 18)
        Me.LabelMed_Indirizzo.Name = "LabelMed_Indirizzo"
        Me.LabelMed_Indirizzo.Size = New System.Drawing.Size(45, 13)
        Me.LabelMed_Indirizzo.TabIndex = 10
        Me.LabelMed_Indirizzo.Text = "Indirizzo"
        '
        'TextBoxMed_Nome
        '
        Me.TextBoxMed_Nome.Location = New System.Drawing.Point(6, 34)
        Me.TextBoxMed_Nome.MaxLength = 30
        Me.TextBoxMed_Nome.Name = "TextBoxMed_Nome"
        Me.TextBoxMed_Nome.Size = New System.Drawing.Size(353, 20)
        Me.TextBoxMed_Nome.TabIndex = 0
        '
        'LabelMed_Nome
        '
        Me.LabelMed_Nome.AutoSize = True
        Me.LabelMed_Nome.Location = New System.Drawing.Point(6, 18)
        Me.LabelMed_Nome.Name = "LabelMed_Nome"
        Me.LabelMed_Nome.Size = New System.Drawing.Size(35, 13)
        Me.LabelMed_Nome.TabIndex = 8
        Me.LabelMed_Nome.Text = "Nome"
        '
        'TextBoxAteco
        '
        Me.TextBoxAteco.Location = New System.Drawing.Point(832, 433)
        Me.TextBoxAteco.MaxLength = 8
        Me.TextBoxAteco.Name = "TextBoxAteco"
        Me.TextBoxAteco.Size = New System.Drawing.Size(111, 20)
        Me.TextBoxAteco.TabIndex = 13
        '
        'LabelAteco
        '
        Me.LabelAteco.AutoSize = True
        Me.LabelAteco.Location = New System.Drawing.Point(832, 417)
        Me.LabelAteco.Name = "LabelAteco"
        Me.LabelAteco.Size = New System.Drawing.Size(71, 13)
        Me.LabelAteco.TabIndex = 25
        Me.LabelAteco.Text = "Codice Ateco"
        '
        'TextBoxVoceInail
        '
        Me.TextBoxVoceInail.Location = New System.Drawing.Point(573, 433)
        Me.TextBoxVoceInail.MaxLength = 25
        Me.TextBoxVoceInail.Name = "TextBoxVoceInail"
        Me.TextBoxVoceInail.Size = New System.Drawing.Size(253, 20)
        Me.TextBoxVoceInail.TabIndex = 12
        '
        'LabelVoceInail
        '
        Me.LabelVoceInail.AutoSize = True
        Me.LabelVoceInail.Location = New System.Drawing.Point(573, 417)
        Me.LabelVoceInail.Name = "LabelVoceInail"
        Me.LabelVoceInail.Size = New System.Drawing.Size(91, 13)
        Me.LabelVoceInail.TabIndex = 23
        Me.LabelVoceInail.Text = "Voce tariffa INAIL"
        '
        'TextBoxLavorazione
        '
        Me.TextBoxLavorazione.Location = New System.Drawing.Point(207, 433)
        Me.TextBoxLavorazione.MaxLength = 50
        Me.TextBoxLavorazione.Name = "TextBoxLavorazione"
        Me.TextBoxLavorazione.Size = New System.Drawing.Size(325, 20)
        Me.TextBoxLavorazione.TabIndex = 10
        '
        'LabelLavorazione
        '
        Me.LabelLavorazione.AutoSize = True
        Me.LabelLavorazione.Location = New System.Drawing.Point(204, 417)
        Me.LabelLavorazione.Name = "LabelLavorazione"
        Me.LabelLavorazione.Size = New System.Drawing.Size(156, 13)
        Me.LabelLavorazione.TabIndex = 21
        Me.LabelLavorazione.Text = "Lavorazione unica o prevalente"
        '
        'TextBoxCodIstat
        '
        Me.TextBoxCodIstat.Location = New System.Drawing.Point(4, 433)
        Me.TextBoxCodIstat.MaxLength = 12
        Me.TextBoxCodIstat.Name = "TextBoxCodIstat"
        Me.TextBoxCodIstat.Size = New System.Drawing.Size(197, 20)
        Me.TextBoxCodIstat.TabIndex = 9
        '
        'LabelCodIstat
        '
        Me.LabelCodIstat.AutoSize = True
        Me.LabelCodIstat.Location = New System.Drawing.Point(4, 417)
        Me.LabelCodIstat.Name = "LabelCodIstat"
        Me.LabelCodIstat.Size = New System.Drawing.Size(108, 13)
        Me.LabelCodIstat.TabIndex = 19
        Me.LabelCodIstat.Text = "Codice attività ISTAT"
        '
        'GroupBoxUL
        '
        Me.GroupBoxUL.Controls.Add(Me.TextBoxUL_CodiceDest)
        Me.GroupBoxUL.Controls.Add(Me.LabelUL_CodiceDest)
        Me.GroupBoxUL.Controls.Add(Me.ButtonUL_SendMailPEC)
        Me.GroupBoxUL.Controls.Add(Me.TextBoxUL_PEC)
        Me.GroupBoxUL.Controls.Add(Me.LabelUL_PEC)
        Me.GroupBoxUL.Controls.Add(Me.ButtonUL_SendMail)
        Me.GroupBoxUL.Controls.Add(Me.TextBoxUL_Email)
        Me.GroupBoxUL.Controls.Add(Me.LabelUL_Email)
        Me.GroupBoxUL.Controls.Add(Me.TextBoxUL_Descrizione)
        Me.GroupBoxUL.Controls.Add(Me.LabelUL_Descrizione)
        Me.GroupBoxUL.Controls.Add(Me.ButtonLookupUL_Comune)
        Me.GroupBoxUL.Controls.Add(Me.TextBoxUL_ASL)
        Me.GroupBoxUL.Controls.Add(Me.LabelUL_ASL)
        Me.GroupBoxUL.Controls.Add(Me.TextBoxUL_CodIstat)
        Me.GroupBoxUL.Controls.Add(Me.LabelUL_CodIstat)
        Me.GroupBoxUL.Controls.Add(Me.TextBoxUL_Fax)
        Me.GroupBoxUL.Controls.Add(Me.LabelUL_Fax)
        Me.GroupBoxUL.Controls.Add(Me.TextBoxUL_Telefono)
        Me.GroupBoxUL.Controls.Add(Me.LabelUL_Telefono)
        Me.GroupBoxUL.Controls.Add(Me.TextBoxUL_CAP)
        Me.GroupBoxUL.Controls.Add(Me.LabelUL_CAP)
        Me.GroupBoxUL.Controls.Add(Me.TextBoxUL_Prov)
        Me.GroupBoxUL.Controls.Add(Me.LabelUL_Prov)
        Me.GroupBoxUL.Controls.Add(Me.TextBoxUL_Comune)
        Me.GroupBoxUL.Controls.Add(Me.LabelUL_Comune)
        Me.GroupBoxUL.Controls.Add(Me.TextBoxUL_Indirizzo)
        Me.GroupBoxUL.Controls.Add(Me.LabelUL_Indirizzo)
        Me.GroupBoxUL.Location = New System.Drawing.Point(4, 229)
        Me.GroupBoxUL.Name = "GroupBoxUL"
        Me.GroupBoxUL.Size = New System.Drawing.Size(980, 181)
        Me.GroupBoxUL.TabIndex = 8
        Me.GroupBoxUL.TabStop = False
        Me.GroupBoxUL.Text = "Unità locale"
        '
        'TextBoxUL_CodiceDest
        '
        Me.TextBoxUL_CodiceDest.Location = New System.Drawing.Point(764, 155)
        Me.TextBoxUL_CodiceDest.MaxLength = 20
        Me.TextBoxUL_CodiceDest.Name = "TextBoxUL_CodiceDest"
        Me.TextBoxUL_CodiceDest.Size = New System.Drawing.Size(203, 20)
        Me.TextBoxUL_CodiceDest.TabIndex = 14
        '
        'LabelUL_CodiceDest
        '
        Me.LabelUL_CodiceDest.AutoSize = True
        Me.LabelUL_CodiceDest.Location = New System.Drawing.Point(764, 139)
        Me.LabelUL_CodiceDest.Name = "LabelUL_CodiceDest"
        Me.LabelUL_CodiceDest.Size = New System.Drawing.Size(97, 13)
        Me.LabelUL_CodiceDest.TabIndex = 30
        Me.LabelUL_CodiceDest.Text = "Codice destinatario"
        '
        'ButtonUL_SendMailPEC
        '
        Me.ButtonUL_SendMailPEC.Image = CType(resources.GetObject("ButtonUL_SendMailPEC.Image"), System.Drawing.Image)
        Me.ButtonUL_SendMailPEC.Location = New System.Drawing.Point(722, 152)
        Me.ButtonUL_SendMailPEC.Name = "ButtonUL_SendMailPEC"
        Me.ButtonUL_SendMailPEC.Size = New System.Drawing.Size(27, 23)
        Me.ButtonUL_SendMailPEC.TabIndex = 13
        Me.ButtonUL_SendMailPEC.UseVisualStyleBackColor = True
        '
        'TextBoxUL_PEC
        '
        Me.TextBoxUL_PEC.Location = New System.Drawing.Point(374, 155)
        Me.TextBoxUL_PEC.MaxLength = 30
        Me.TextBoxUL_PEC.Name = "TextBoxUL_PEC"
        Me.TextBoxUL_PEC.Size = New System.Drawing.Size(342, 20)
        Me.TextBoxUL_PEC.TabIndex = 12
        '
        'LabelUL_PEC
        '
        Me.LabelUL_PEC.AutoSize = True
        Me.LabelUL_PEC.Location = New System.Drawing.Point(374, 139)
        Me.LabelUL_PEC.Name = "LabelUL_PEC"
        Me.LabelUL_PEC.Size = New System.Drawing.Size(28, 13)
        Me.LabelUL_PEC.TabIndex = 28
        Me.LabelUL_PEC.Text = "PEC"
        '
        'ButtonUL_SendMail
        '
        Me.ButtonUL_SendMail.Image = CType(resources.GetObject("ButtonUL_SendMail.Image"), System.Drawing.Image)
        Me.ButtonUL_SendMail.Location = New System.Drawing.Point(330, 152)
        Me.ButtonUL_SendMail.Name = "ButtonUL_SendMail"
        Me.ButtonUL_SendMail.Size = New System.Drawing.Size(27, 23)
        Me.ButtonUL_SendMail.TabIndex = 11
        Me.ButtonUL_SendMail.UseVisualStyleBackColor = True
        '
        'TextBoxUL_Email
        '
        Me.TextBoxUL_Email.Location = New System.Drawing.Point(6, 155)
        Me.TextBoxUL_Email.MaxLength = 30
        Me.TextBoxUL_Email.Name = "TextBoxUL_Email"
        Me.TextBoxUL_Email.Size = New System.Drawing.Size(318, 20)
        Me.TextBoxUL_Email.TabIndex = 10
        '
        'LabelUL_Email
        '
        Me.LabelUL_Email.AutoSize = True
        Me.LabelUL_Email.Location = New System.Drawing.Point(6, 139)
        Me.LabelUL_Email.Name = "LabelUL_Email"
        Me.LabelUL_Email.Size = New System.Drawing.Size(32, 13)
        Me.LabelUL_Email.TabIndex = 25
        Me.LabelUL_Email.Text = "Email"
        '
        'TextBoxUL_Descrizione
        '
        Me.TextBoxUL_Descrizione.Location = New System.Drawing.Point(6, 35)
        Me.TextBoxUL_Descrizione.MaxLength = 100
        Me.TextBoxUL_Descrizione.Name = "TextBoxUL_Descrizione"
        Me.TextBoxUL_Descrizione.Size = New System.Drawing.Size(961, 20)
        Me.TextBoxUL_Descrizione.TabIndex = 0
        '
        'LabelUL_Descrizione
        '
        Me.LabelUL_Descrizione.AutoSize = True
        Me.LabelUL_Descrizione.Location = New System.Drawing.Point(6, 19)
        Me.LabelUL_Descrizione.Name = "LabelUL_Descrizione"
        Me.LabelUL_Descrizione.Size = New System.Drawing.Size(62, 13)
        Me.LabelUL_Descrizione.TabIndex = 21
        Me.LabelUL_Descrizione.Text = "Descrizione"
        '
        'ButtonLookupUL_Comune
        '
        Me.ButtonLookupUL_Comune.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupUL_Comune.Location = New System.Drawing.Point(945, 74)
        Me.ButtonLookupUL_Comune.Name = "ButtonLookupUL_Comune"
        Me.ButtonLookupUL_Comune.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupUL_Comune.TabIndex = 3
        Me.ButtonLookupUL_Comune.Text = ",,,"
        Me.ButtonLookupUL_Comune.UseVisualStyleBackColor = True
        '
        'TextBoxUL_ASL
        '
        Me.TextBoxUL_ASL.Location = New System.Drawing.Point(764, 114)
        Me.TextBoxUL_ASL.MaxLength = 25
        Me.TextBoxUL_ASL.Name = "TextBoxUL_ASL"
        Me.TextBoxUL_ASL.Size = New System.Drawing.Size(203, 20)
        Me.TextBoxUL_ASL.TabIndex = 9
        '
        'LabelUL_ASL
        '
        Me.LabelUL_ASL.AutoSize = True
        Me.LabelUL_ASL.Location = New System.Drawing.Point(764, 98)
        Me.LabelUL_ASL.Name = "LabelUL_ASL"
        Me.LabelUL_ASL.Size = New System.Drawing.Size(27, 13)
        Me.LabelUL_ASL.TabIndex = 19
        Me.LabelUL_ASL.Text = "ASL"
        '
        'TextBoxUL_CodIstat
        '
        Me.TextBoxUL_CodIstat.Location = New System.Drawing.Point(552, 114)
        Me.TextBoxUL_CodIstat.MaxLength = 12
        Me.TextBoxUL_CodIstat.Name = "TextBoxUL_CodIstat"
        Me.TextBoxUL_CodIstat.Size = New System.Drawing.Size(197, 20)
        Me.TextBoxUL_CodIstat.TabIndex = 8
        '
        'LabelUL_CodIstat
        '
        Me.LabelUL_CodIstat.AutoSize = True
        Me.LabelUL_CodIstat.Location = New System.Drawing.Point(552, 98)
        Me.LabelUL_CodIstat.Name = "LabelUL_CodIstat"
        Me.LabelUL_CodIstat.Size = New System.Drawing.Size(123, 13)
        Me.LabelUL_CodIstat.TabIndex = 17
        Me.LabelUL_CodIstat.Text = "Codice comunale ISTAT"
        '
        'TextBoxUL_Fax
        '
        Me.TextBoxUL_Fax.Location = New System.Drawing.Point(339, 114)
        Me.TextBoxUL_Fax.MaxLength = 20
        Me.TextBoxUL_Fax.Name = "TextBoxUL_Fax"
        Me.TextBoxUL_Fax.Size = New System.Drawing.Size(197, 20)
        Me.TextBoxUL_Fax.TabIndex = 7
        '
        'LabelUL_Fax
        '
        Me.LabelUL_Fax.AutoSize = True
        Me.LabelUL_Fax.Location = New System.Drawing.Point(339, 98)
        Me.LabelUL_Fax.Name = "LabelUL_Fax"
        Me.LabelUL_Fax.Size = New System.Drawing.Size(24, 13)
        Me.LabelUL_Fax.TabIndex = 15
        Me.LabelUL_Fax.Text = "Fax"
        '
        'TextBoxUL_Telefono
        '
        Me.TextBoxUL_Telefono.Location = New System.Drawing.Point(127, 114)
        Me.TextBoxUL_Telefono.MaxLength = 20
        Me.TextBoxUL_Telefono.Name = "TextBoxUL_Telefono"
        Me.TextBoxUL_Telefono.Size = New System.Drawing.Size(197, 20)
        Me.TextBoxUL_Telefono.TabIndex = 6
        '
        'LabelUL_Telefono
        '
        Me.LabelUL_Telefono.AutoSize = True
        Me.LabelUL_Telefono.Location = New System.Drawing.Point(127, 98)
        Me.LabelUL_Telefono.Name = "LabelUL_Telefono"
        Me.LabelUL_Telefono.Size = New System.Drawing.Size(49, 13)
        Me.LabelUL_Telefono.TabIndex = 13
        Me.LabelUL_Telefono.Text = "Telefono"
        '
        'TextBoxUL_CAP
        '
        Me.TextBoxUL_CAP.Location = New System.Drawing.Point(54, 114)
        Me.TextBoxUL_CAP.MaxLength = 5
        Me.TextBoxUL_CAP.Name = "TextBoxUL_CAP"
        Me.TextBoxUL_CAP.Size = New System.Drawing.Size(58, 20)
        Me.TextBoxUL_CAP.TabIndex = 5
        '
        'LabelUL_CAP
        '
        Me.LabelUL_CAP.AutoSize = True
        Me.LabelUL_CAP.Location = New System.Drawing.Point(54, 98)
        Me.LabelUL_CAP.Name = "LabelUL_CAP"
        Me.LabelUL_CAP.Size = New System.Drawing.Size(28, 13)
        Me.LabelUL_CAP.TabIndex = 11
        Me.LabelUL_CAP.Text = "CAP"
        '
        'TextBoxUL_Prov
        '
        Me.TextBoxUL_Prov.Location = New System.Drawing.Point(6, 114)
        Me.TextBoxUL_Prov.MaxLength = 2
        Me.TextBoxUL_Prov.Name = "TextBoxUL_Prov"
        Me.TextBoxUL_Prov.Size = New System.Drawing.Size(32, 20)
        Me.TextBoxUL_Prov.TabIndex = 4
        '
        'LabelUL_Prov
        '
        Me.LabelUL_Prov.AutoSize = True
        Me.LabelUL_Prov.Location = New System.Drawing.Point(6, 98)
        Me.LabelUL_Prov.Name = "LabelUL_Prov"
        Me.LabelUL_Prov.Size = New System.Drawing.Size(32, 13)
        Me.LabelUL_Prov.TabIndex = 9
        Me.LabelUL_Prov.Text = "Prov."
        '
        'TextBoxUL_Comune
        '
        Me.TextBoxUL_Comune.Location = New System.Drawing.Point(479, 74)
        Me.TextBoxUL_Comune.MaxLength = 100
        Me.TextBoxUL_Comune.Name = "TextBoxUL_Comune"
        Me.TextBoxUL_Comune.Size = New System.Drawing.Size(460, 20)
        Me.TextBoxUL_Comune.TabIndex = 2
        '
        'LabelUL_Comune
        '
        Me.LabelUL_Comune.AutoSize = True
        Me.LabelUL_Comune.Location = New System.Drawing.Point(479, 58)
        Me.LabelUL_Comune.Name = "LabelUL_Comune"
        Me.LabelUL_Comune.Size = New System.Drawing.Size(46, 13)
        Me.LabelUL_Comune.TabIndex = 6
        Me.LabelUL_Comune.Text = "Comune"
        '
        'TextBoxUL_Indirizzo
        '
        Me.TextBoxUL_Indirizzo.Location = New System.Drawing.Point(6, 74)
        Me.TextBoxUL_Indirizzo.MaxLength = 100
        Me.TextBoxUL_Indirizzo.Name = "TextBoxUL_Indirizzo"
        Me.TextBoxUL_Indirizzo.Size = New System.Drawing.Size(460, 20)
        Me.TextBoxUL_Indirizzo.TabIndex = 1
        '
        'LabelUL_Indirizzo
        '
        Me.LabelUL_Indirizzo.AutoSize = True
        Me.LabelUL_Indirizzo.Location = New System.Drawing.Point(6, 58)
        Me.LabelUL_Indirizzo.Name = "LabelUL_Indirizzo"
        Me.LabelUL_Indirizzo.Size = New System.Drawing.Size(45, 13)
        Me.LabelUL_Indirizzo.TabIndex = 4
        Me.LabelUL_Indirizzo.Text = "Indirizzo"
        '
        'GroupBoxSede
        '
        Me.GroupBoxSede.Controls.Add(Me.ButtonS_SendMail)
        Me.GroupBoxSede.Controls.Add(Me.TextBoxS_Email)
        Me.GroupBoxSede.Controls.Add(Me.LabelS_Email)
        Me.GroupBoxSede.Controls.Add(Me.ButtonLookupS_Comune)
        Me.GroupBoxSede.Controls.Add(Me.TextBoxS_CodIstat)
        Me.GroupBoxSede.Controls.Add(Me.LabelS_CodIstat)
        Me.GroupBoxSede.Controls.Add(Me.TextBoxS_Fax)
        Me.GroupBoxSede.Controls.Add(Me.LabelS_Fax)
        Me.GroupBoxSede.Controls.Add(Me.TextBoxS_Telefono)
        Me.GroupBoxSede.Controls.Add(Me.LabelS_Telefono)
        Me.GroupBoxSede.Controls.Add(Me.TextBoxS_CAP)
        Me.GroupBoxSede.Controls.Add(Me.LabelS_CAP)
        Me.GroupBoxSede.Controls.Add(Me.TextBoxS_Prov)
        Me.GroupBoxSede.Controls.Add(Me.LabelS_Prov)
        Me.GroupBoxSede.Controls.Add(Me.TextBoxS_Comune)
        Me.GroupBoxSede.Controls.Add(Me.LabelS_Comune)
        Me.GroupBoxSede.Controls.Add(Me.TextBoxS_Indirizzo)
        Me.GroupBoxSede.Controls.Add(Me.LabelS_Indirizzo)
        Me.GroupBoxSede.Location = New System.Drawing.Point(4, 82)
        Me.GroupBoxSede.Name = "GroupBoxSede"
        Me.GroupBoxSede.Size = New System.Drawing.Size(980, 141)
        Me.GroupBoxSede.TabIndex = 7
        Me.GroupBoxSede.TabStop = False
        Me.GroupBoxSede.Text = "Sede legale"
        '
        'ButtonS_SendMail
        '
        Me.ButtonS_SendMail.Image = CType(resources.GetObject("ButtonS_SendMail.Image"), System.Drawing.Image)
        Me.ButtonS_SendMail.Location = New System.Drawing.Point(330, 110)
        Me.ButtonS_SendMail.Name = "ButtonS_SendMail"
        Me.ButtonS_SendMail.Size = New System.Drawing.Size(27, 23)
        Me.ButtonS_SendMail.TabIndex = 9
        Me.ButtonS_SendMail.UseVisualStyleBackColor = True
        '
        'TextBoxS_Email
        '
        Me.TextBoxS_Email.Location = New System.Drawing.Point(6, 113)
        Me.TextBoxS_Email.MaxLength = 30
        Me.TextBoxS_Email.Name = "TextBoxS_Email"
        Me.TextBoxS_Email.Size = New System.Drawing.Size(318, 20)
        Me.TextBoxS_Email.TabIndex = 8
        '
        'LabelS_Email
        '
        Me.LabelS_Email.AutoSize = True
        Me.LabelS_Email.Location = New System.Drawing.Point(6, 97)
        Me.LabelS_Email.Name = "LabelS_Email"
        Me.LabelS_Email.Size = New System.Drawing.Size(32, 13)
        Me.LabelS_Email.TabIndex = 22
        Me.LabelS_Email.Text = "Email"
        '
        'ButtonLookupS_Comune
        '
        Me.ButtonLookupS_Comune.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupS_Comune.Location = New System.Drawing.Point(945, 34)
        Me.ButtonLookupS_Comune.Name = "ButtonLookupS_Comune"
        Me.ButtonLookupS_Comune.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupS_Comune.TabIndex = 2
        Me.ButtonLookupS_Comune.Text = ",,,"
        Me.ButtonLookupS_Comune.UseVisualStyleBackColor = True
        '
        'TextBoxS_CodIstat
        '
        Me.TextBoxS_CodIstat.Location = New System.Drawing.Point(552, 74)
        Me.TextBoxS_CodIstat.MaxLength = 12
        Me.TextBoxS_CodIstat.Name = "TextBoxS_CodIstat"
        Me.TextBoxS_CodIstat.Size = New System.Drawing.Size(197, 20)
        Me.TextBoxS_CodIstat.TabIndex = 7
        '
        'LabelS_CodIstat
        '
        Me.LabelS_CodIstat.AutoSize = True
        Me.LabelS_CodIstat.Location = New System.Drawing.Point(552, 58)
        Me.LabelS_CodIstat.Name = "LabelS_CodIstat"
        Me.LabelS_CodIstat.Size = New System.Drawing.Size(123, 13)
        Me.LabelS_CodIstat.TabIndex = 17
        Me.LabelS_CodIstat.Text = "Codice comunale ISTAT"
        '
        'TextBoxS_Fax
        '
        Me.TextBoxS_Fax.Location = New System.Drawing.Point(339, 74)
        Me.TextBoxS_Fax.MaxLength = 20
        Me.TextBoxS_Fax.Name = "TextBoxS_Fax"
        Me.TextBoxS_Fax.Size = New System.Drawing.Size(197, 20)
        Me.TextBoxS_Fax.TabIndex = 6
        '
        'LabelS_Fax
        '
        Me.LabelS_Fax.AutoSize = True
        Me.LabelS_Fax.Location = New System.Drawing.Point(339, 58)
        Me.LabelS_Fax.Name = "LabelS_Fax"
        Me.LabelS_Fax.Size = New System.Drawing.Size(24, 13)
        Me.LabelS_Fax.TabIndex = 15
        Me.LabelS_Fax.Text = "Fax"
        '
        'TextBoxS_Telefono
        '
        Me.TextBoxS_Telefono.Location = New System.Drawing.Point(127, 74)
        Me.TextBoxS_Telefono.MaxLength = 20
        Me.TextBoxS_Telefono.Name = "TextBoxS_Telefono"
        Me.TextBoxS_Telefono.Size = New System.Drawing.Size(197, 20)
        Me.TextBoxS_Telefono.TabIndex = 5
        '
        'LabelS_Telefono
        '
        Me.LabelS_Telefono.AutoSize = True
        Me.LabelS_Telefono.Location = New System.Drawing.Point(127, 58)
        Me.LabelS_Telefono.Name = "LabelS_Telefono"
        Me.LabelS_Telefono.Size = New System.Drawing.Size(49, 13)
        Me.LabelS_Telefono.TabIndex = 13
        Me.LabelS_Telefono.Text = "Telefono"
        '
        'TextBoxS_CAP
        '
        Me.TextBoxS_CAP.Location = New System.Drawing.Point(54, 74)
        Me.TextBoxS_CAP.MaxLength = 5
        Me.TextBoxS_CAP.Name = "TextBoxS_CAP"
        Me.TextBoxS_CAP.Size = New System.Drawing.Size(58, 20)
        Me.TextBoxS_CAP.TabIndex = 4
        '
        'LabelS_CAP
        '
        Me.LabelS_CAP.AutoSize = True
        Me.LabelS_CAP.Location = New System.Drawing.Point(54, 58)
        Me.LabelS_CAP.Name = "LabelS_CAP"
        Me.LabelS_CAP.Size = New System.Drawing.Size(28, 13)
        Me.LabelS_CAP.TabIndex = 11
        Me.LabelS_CAP.Text = "CAP"
        '
        'TextBoxS_Prov
        '
        Me.TextBoxS_Prov.Location = New System.Drawing.Point(6, 74)
        Me.TextBoxS_Prov.MaxLength = 2
        Me.TextBoxS_Prov.Name = "TextBoxS_Prov"
        Me.TextBoxS_Prov.Size = New System.Drawing.Size(32, 20)
        Me.TextBoxS_Prov.TabIndex = 3
        '
        'LabelS_Prov
        '
        Me.LabelS_Prov.AutoSize = True
        Me.LabelS_Prov.Location = New System.Drawing.Point(6, 58)
        Me.LabelS_Prov.Name = "LabelS_Prov"
        Me.LabelS_Prov.Size = New System.Drawing.Size(32, 13)
        Me.LabelS_Prov.TabIndex = 9
        Me.LabelS_Prov.Text = "Prov."
        '
        'TextBoxS_Comune
        '
        Me.TextBoxS_Comune.Location = New System.Drawing.Point(479, 34)
        Me.TextBoxS_Comune.MaxLength = 100
        Me.TextBoxS_Comune.Name = "TextBoxS_Comune"
        Me.TextBoxS_Comune.Size = New System.Drawing.Size(460, 20)
        Me.TextBoxS_Comune.TabIndex = 1
        '
        'LabelS_Comune
        '
        Me.LabelS_Comune.AutoSize = True
        Me.LabelS_Comune.Location = New System.Drawing.Point(479, 18)
        Me.LabelS_Comune.Name = "LabelS_Comune"
        Me.LabelS_Comune.Size = New System.Drawing.Size(46, 13)
        Me.LabelS_Comune.TabIndex = 6
        Me.LabelS_Comune.Text = "Comune"
        '
        'TextBoxS_Indirizzo
        '
        Me.TextBoxS_Indirizzo.Location = New System.Drawing.Point(6, 34)
        Me.TextBoxS_Indirizzo.MaxLength = 100
        Me.TextBoxS_Indirizzo.Name = "TextBoxS_Indirizzo"
        Me.TextBoxS_Indirizzo.Size = New System.Drawing.Size(460, 20)
        Me.TextBoxS_Indirizzo.TabIndex = 0
        '
        'LabelS_Indirizzo
        '
        Me.LabelS_Indirizzo.AutoSize = True
        Me.LabelS_Indirizzo.Location = New System.Drawing.Point(6, 18)
        Me.LabelS_Indirizzo.Name = "LabelS_Indirizzo"
        Me.LabelS_Indirizzo.Size = New System.Drawing.Size(45, 13)
        Me.LabelS_Indirizzo.TabIndex = 4
        Me.LabelS_Indirizzo.Text = "Indirizzo"
        '
        'LabelPadre
        '
        Me.LabelPadre.AutoSize = True
        Me.LabelPadre.Location = New System.Drawing.Point(624, 39)
        Me.LabelPadre.Name = "LabelPadre"
        Me.LabelPadre.Size = New System.Drawing.Size(78, 13)
        Me.LabelPadre.TabIndex = 12
        Me.LabelPadre.Text = "Discendente di"
        '
        'ComboBoxPadre
        '
        Me.ComboBoxPadre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxPadre.FormattingEnabled = True
        Me.ComboBoxPadre.Location = New System.Drawing.Point(624, 55)
        Me.ComboBoxPadre.Name = "ComboBoxPadre"
        Me.ComboBoxPadre.Size = New System.Drawing.Size(360, 21)
        Me.ComboBoxPadre.TabIndex = 6
        '
        'LabelLivello
        '
        Me.LabelLivello.AutoSize = True
        Me.LabelLivello.Location = New System.Drawing.Point(423, 39)
        Me.LabelLivello.Name = "LabelLivello"
        Me.LabelLivello.Size = New System.Drawing.Size(37, 13)
        Me.LabelLivello.TabIndex = 10
        Me.LabelLivello.Text = "Livello"
        '
        'ComboBoxLivello
        '
        Me.ComboBoxLivello.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxLivello.FormattingEnabled = True
        Me.ComboBoxLivello.Location = New System.Drawing.Point(423, 55)
        Me.ComboBoxLivello.Name = "ComboBoxLivello"
        Me.ComboBoxLivello.Size = New System.Drawing.Size(192, 21)
        Me.ComboBoxLivello.TabIndex = 5
        '
        'ButtonLookupRagSoc
        '
        Me.ButtonLookupRagSoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupRagSoc.Location = New System.Drawing.Point(544, 14)
        Me.ButtonLookupRagSoc.Name = "ButtonLookupRagSoc"
        Me.ButtonLookupRagSoc.Size = New System.Drawing.Size(22, 23)
        Me.ButtonLookupRagSoc.TabIndex = 1
        Me.ButtonLookupRagSoc.Text = "..."
        Me.ButtonLookupRagSoc.UseVisualStyleBackColor = True
        '
        'TextBoxPI
        '
        Me.TextBoxPI.Location = New System.Drawing.Point(228, 55)
        Me.TextBoxPI.MaxLength = 11
        Me.TextBoxPI.Name = "TextBoxPI"
        Me.TextBoxPI.Size = New System.Drawing.Size(167, 20)
        Me.TextBoxPI.TabIndex = 4
        '
        'LabelPI
        '
        Me.LabelPI.AutoSize = True
        Me.LabelPI.Location = New System.Drawing.Point(228, 39)
        Me.LabelPI.Name = "LabelPI"
        Me.LabelPI.Size = New System.Drawing.Size(57, 13)
        Me.LabelPI.TabIndex = 8
        Me.LabelPI.Text = "Partita IVA"
        '
        'TextBoxCF
        '
        Me.TextBoxCF.Location = New System.Drawing.Point(4, 56)
        Me.TextBoxCF.MaxLength = 16
        Me.TextBoxCF.Name = "TextBoxCF"
        Me.TextBoxCF.Size = New System.Drawing.Size(206, 20)
        Me.TextBoxCF.TabIndex = 3
        '
        'LabelCF
        '
        Me.LabelCF.AutoSize = True
        Me.LabelCF.Location = New System.Drawing.Point(3, 40)
        Me.LabelCF.Name = "LabelCF"
        Me.LabelCF.Size = New System.Drawing.Size(73, 13)
        Me.LabelCF.TabIndex = 6
        Me.LabelCF.Text = "Codice fiscale"
        '
        'TextBoxCodice
        '
        Me.TextBoxCodice.Location = New System.Drawing.Point(682, 17)
        Me.TextBoxCodice.MaxLength = 50
        Me.TextBoxCodice.Name = "TextBoxCodice"
        Me.TextBoxCodice.Size = New System.Drawing.Size(302, 20)
        Me.TextBoxCodice.TabIndex = 2
        '
        'LabelCodice
        '
        Me.LabelCodice.AutoSize = True
        Me.LabelCodice.Location = New System.Drawing.Point(679, 1)
        Me.LabelCodice.Name = "LabelCodice"
        Me.LabelCodice.Size = New System.Drawing.Size(40, 13)
        Me.LabelCodice.TabIndex = 4
        Me.LabelCodice.Text = "Codice"
        '
        'TextBoxRagSoc
        '
        Me.TextBoxRagSoc.Location = New System.Drawing.Point(3, 17)
        Me.TextBoxRagSoc.MaxLength = 120
        Me.TextBoxRagSoc.Name = "TextBoxRagSoc"
        Me.TextBoxRagSoc.Size = New System.Drawing.Size(537, 20)
        Me.TextBoxRagSoc.TabIndex = 0
        '
        'LabelRagSoc
        '
        Me.LabelRagSoc.AutoSize = True
        Me.LabelRagSoc.Location = New System.Drawing.Point(3, 1)
        Me.LabelRagSoc.Name = "LabelRagSoc"
        Me.LabelRagSoc.Size = New System.Drawing.Size(83, 13)
        Me.LabelRagSoc.TabIndex = 2
        Me.LabelRagSoc.Text = "Ragione sociale"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabMansioni)
        Me.TabControl1.Controls.Add(Me.TabLavoratori)
        Me.TabControl1.Controls.Add(Me.TabSopralluoghi)
        Me.TabControl1.Controls.Add(Me.TabGruppi)
        Me.TabControl1.Controls.Add(Me.TabAllegati)
        Me.TabControl1.Controls.Add(Me.TabNote)
        Me.TabControl1.Controls.Add(Me.TabStampe)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1008, 133)
        Me.TabControl1.TabIndex = 0
        '
        'TabMansioni
        '
        Me.TabMansioni.AutoScroll = True
        Me.TabMansioni.Controls.Add(Me.DataGridElenco_2)
        Me.TabMansioni.Controls.Add(Me.ButtonApri_2)
        Me.TabMansioni.Controls.Add(Me.ButtonAdd_2)
        Me.TabMansioni.Controls.Add(Me.ButtonCerca_2)
        Me.TabMansioni.Controls.Add(Me.TextBoxCerca_2)
        Me.TabMansioni.Controls.Add(Me.RadioButtonTutti_2)
        Me.TabMansioni.Controls.Add(Me.RadioButtonRimossi_2)
        Me.TabMansioni.Controls.Add(Me.RadioButtonAttivi_2)
        Me.TabMansioni.Location = New System.Drawing.Point(4, 22)
        Me.TabMansioni.Name = "TabMansioni"
        Me.TabMansioni.Size = New System.Drawing.Size(1000, 107)
        Me.TabMansioni.TabIndex = 4
        Me.TabMansioni.Text = "Mansioni"
        Me.TabMansioni.UseVisualStyleBackColor = True
        '
        'DataGridElenco_2
        '
        Me.DataGridElenco_2.AllowUserToAddRows = False
        Me.DataGridElenco_2.AllowUserToDeleteRows = False
        Me.DataGridElenco_2.AllowUserToOrderColumns = True
        Me.DataGridElenco_2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridElenco_2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridElenco_2.Location = New System.Drawing.Point(145, 6)
        Me.DataGridElenco_2.Name = "DataGridElenco_2"
        Me.DataGridElenco_2.Size = New System.Drawing.Size(833, 104)
        Me.DataGridElenco_2.TabIndex = 15
        '
        'ButtonApri_2
        '
        Me.ButtonApri_2.Image = CType(resources.GetObject("ButtonApri_2.Image"), System.Drawing.Image)
        Me.ButtonApri_2.Location = New System.Drawing.Point(112, 36)
        Me.ButtonApri_2.Name = "ButtonApri_2"
        Me.ButtonApri_2.Size = New System.Drawing.Size(27, 23)
        Me.ButtonApri_2.TabIndex = 14
        Me.ButtonApri_2.UseVisualStyleBackColor = True
        '
        'ButtonAdd_2
        '
        Me.ButtonAdd_2.Image = CType(resources.GetObject("ButtonAdd_2.Image"), System.Drawing.Image)
        Me.ButtonAdd_2.Location = New System.Drawing.Point(112, 7)
        Me.ButtonAdd_2.Name = "ButtonAdd_2"
        Me.ButtonAdd_2.Size = New System.Drawing.Size(27, 23)
        Me.ButtonAdd_2.TabIndex = 13
        Me.ButtonAdd_2.UseVisualStyleBackColor = True
        '
        'ButtonCerca_2
        '
        Me.ButtonCerca_2.Image = CType(resources.GetObject("ButtonCerca_2.Image"), System.Drawing.Image)
        Me.ButtonCerca_2.Location = New System.Drawing.Point(112, 73)
        Me.ButtonCerca_2.Name = "ButtonCerca_2"
        Me.ButtonCerca_2.Size = New System.Drawing.Size(27, 20)
        Me.ButtonCerca_2.TabIndex = 12
        Me.ButtonCerca_2.UseVisualStyleBackColor = True
        '
        'TextBoxCerca_2
        '
        Me.TextBoxCerca_2.Location = New System.Drawing.Point(6, 73)
        Me.TextBoxCerca_2.Name = "TextBoxCerca_2"
        Me.TextBoxCerca_2.Size = New System.Drawing.Size(106, 20)
        Me.TextBoxCerca_2.TabIndex = 11
        '
        'RadioButtonTutti_2
        '
        Me.RadioButtonTutti_2.AutoSize = True
        Me.RadioButtonTutti_2.Location = New System.Drawing.Point(6, 50)
        Me.RadioButtonTutti_2.Name = "RadioButtonTutti_2"
        Me.RadioButtonTutti_2.Size = New System.Drawing.Size(46, 17)
        Me.RadioButtonTutti_2.TabIndex = 10
        Me.RadioButtonTutti_2.Text = "Tutti"
        Me.RadioButtonTutti_2.UseVisualStyleBackColor = True
        '
        'RadioButtonRimossi_2
        '
        Me.RadioButtonRimossi_2.AutoSize = True
        Me.RadioButtonRimossi_2.Location = New System.Drawing.Point(6, 27)
        Me.RadioButtonRimossi_2.Name = "RadioButtonRimossi_2"
        Me.RadioButtonRimossi_2.Size = New System.Drawing.Size(80, 17)
        Me.RadioButtonRimossi_2.TabIndex = 9
        Me.RadioButtonRimossi_2.Text = "Solo rimossi"
        Me.RadioButtonRimossi_2.UseVisualStyleBackColor = True
        '
        'RadioButtonAttivi_2
        '
        Me.RadioButtonAttivi_2.AutoSize = True
        Me.RadioButtonAttivi_2.Checked = True
        Me.RadioButtonAttivi_2.Location = New System.Drawing.Point(6, 4)
        Me.RadioButtonAttivi_2.Name = "RadioButtonAttivi_2"
        Me.RadioButtonAttivi_2.Size = New System.Drawing.Size(71, 17)
        Me.RadioButtonAttivi_2.TabIndex = 8
        Me.RadioButtonAttivi_2.TabStop = True
        Me.RadioButtonAttivi_2.Text = "Solo attivi"
        Me.RadioButtonAttivi_2.UseVisualStyleBackColor = True
        '
        'TabLavoratori
        '
        Me.TabLavoratori.AutoScroll = True
        Me.TabLavoratori.Controls.Add(Me.DataGridElenco_1)
        Me.TabLavoratori.Controls.Add(Me.ButtonApri_1)
        Me.TabLavoratori.Controls.Add(Me.ButtonAdd_1)
        Me.TabLavoratori.Controls.Add(Me.ButtonCerca_1)
        Me.TabLavoratori.Controls.Add(Me.TextBoxCerca_1)
        Me.TabLavoratori.Controls.Add(Me.RadioButtonTutti_1)
        Me.TabLavoratori.Controls.Add(Me.RadioButtonRimossi_1)
        Me.TabLavoratori.Controls.Add(Me.RadioButtonAttivi_1)
        Me.TabLavoratori.Location = New System.Drawing.Point(4, 22)
        Me.TabLavoratori.Name = "TabLavoratori"
        Me.TabLavoratori.Size = New System.Drawing.Size(1000, 107)
        Me.TabLavoratori.TabIndex = 5
        Me.TabLavoratori.Text = "Lavoratori"
        Me.TabLavoratori.UseVisualStyleBackColor = True
        '
        'DataGridElenco_1
        '
        Me.DataGridElenco_1.AllowUserToAddRows = False
        Me.DataGridElenco_1.AllowUserToDeleteRows = False
        Me.DataGridElenco_1.AllowUserToOrderColumns = True
        Me.DataGridElenco_1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridElenco_1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridElenco_1.Location = New System.Drawing.Point(145, 6)
        Me.DataGridElenco_1.Name = "DataGridElenco_1"
        Me.DataGridElenco_1.Size = New System.Drawing.Size(833, 104)
        Me.DataGridElenco_1.TabIndex = 15
        '
        'ButtonApri_1
        '
        Me.ButtonApri_1.Image = CType(resources.GetObject("ButtonApri_1.Image"), System.Drawing.Image)
        Me.ButtonApri_1.Location = New System.Drawing.Point(112, 36)
        Me.ButtonApri_1.Name = "ButtonApri_1"
        Me.ButtonApri_1.Size = New System.Drawing.Size(27, 23)
        Me.ButtonApri_1.TabIndex = 14
        Me.ButtonApri_1.UseVisualStyleBackColor = True
        '
        'ButtonAdd_1
        '
        Me.ButtonAdd_1.Image = CType(resources.GetObject("ButtonAdd_1.Image"), System.Drawing.Image)
        Me.ButtonAdd_1.Location = New System.Drawing.Point(112, 7)
        Me.ButtonAdd_1.Name = "ButtonAdd_1"
        Me.ButtonAdd_1.Size = New System.Drawing.Size(27, 23)
        Me.ButtonAdd_1.TabIndex = 13
        Me.ButtonAdd_1.UseVisualStyleBackColor = True
        '
        'ButtonCerca_1
        '
        Me.ButtonCerca_1.Image = CType(resources.GetObject("ButtonCerca_1.Image"), System.Drawing.Image)
        Me.ButtonCerca_1.Location = New System.Drawing.Point(112, 73)
        Me.ButtonCerca_1.Name = "ButtonCerca_1"
        Me.ButtonCerca_1.Size = New System.Drawing.Size(27, 20)
        Me.ButtonCerca_1.TabIndex = 12
        Me.ButtonCerca_1.UseVisualStyleBackColor = True
        '
        'TextBoxCerca_1
        '
        Me.TextBoxCerca_1.Location = New System.Drawing.Point(6, 73)
        Me.TextBoxCerca_1.Name = "TextBoxCerca_1"
        Me.TextBoxCerca_1.Size = New System.Drawing.Size(106, 20)
        Me.TextBoxCerca_1.TabIndex = 11
        '
        'RadioButtonTutti_1
        '
        Me.RadioButtonTutti_1.AutoSize = True
        Me.RadioButtonTutti_1.Location = New System.Drawing.Point(6, 50)
        Me.RadioButtonTutti_1.Name = "RadioButtonTutti_1"
        Me.RadioButtonTutti_1.Size = New System.Drawing.Size(46, 17)
        Me.RadioButtonTutti_1.TabIndex = 10
        Me.RadioButtonTutti_1.Text = "Tutti"
        Me.RadioButtonTutti_1.UseVisualStyleBackColor = True
        '
        'RadioButtonRimossi_1
        '
        Me.RadioButtonRimossi_1.AutoSize = True
        Me.RadioButtonRimossi_1.Location = New System.Drawing.Point(6, 27)
        Me.RadioButtonRimossi_1.Name = "RadioButtonRimossi_1"
        Me.RadioButtonRimossi_1.Size = New System.Drawing.Size(80, 17)
        Me.RadioButtonRimossi_1.TabIndex = 9
        Me.RadioButtonRimossi_1.Text = "Solo rimossi"
        Me.RadioButtonRimossi_1.UseVisualStyleBackColor = True
        '
        'RadioButtonAttivi_1
        '
        Me.RadioButtonAttivi_1.AutoSize = True
        Me.RadioButtonAttivi_1.Checked = True
        Me.RadioButtonAttivi_1.Location = New System.Drawing.Point(6, 4)
        Me.RadioButtonAttivi_1.Name = "RadioButtonAttivi_1"
        Me.RadioButtonAttivi_1.Size = New System.Drawing.Size(71, 17)
        Me.RadioButtonAttivi_1.TabIndex = 8
        Me.RadioButtonAttivi_1.TabStop = True
        Me.RadioButtonAttivi_1.Text = "Solo attivi"
        Me.RadioButtonAttivi_1.UseVisualStyleBackColor = True
        '
        'TabSopralluoghi
        '
        Me.TabSopralluoghi.AutoScroll = True
        Me.TabSopralluoghi.Controls.Add(Me.ButtonPrint_4)
        Me.TabSopralluoghi.Controls.Add(Me.DataGridElenco_4)
        Me.TabSopralluoghi.Controls.Add(Me.ButtonApri_4)
        Me.TabSopralluoghi.Controls.Add(Me.ButtonAdd_4)
        Me.TabSopralluoghi.Controls.Add(Me.ButtonCerca_4)
        Me.TabSopralluoghi.Controls.Add(Me.TextBoxCerca_4)
        Me.TabSopralluoghi.Controls.Add(Me.RadioButtonTutti_4)
        Me.TabSopralluoghi.Controls.Add(Me.RadioButtonRimossi_4)
        Me.TabSopralluoghi.Controls.Add(Me.RadioButtonAttivi_4)
        Me.TabSopralluoghi.Location = New System.Drawing.Point(4, 22)
        Me.TabSopralluoghi.Name = "TabSopralluoghi"
        Me.TabSopralluoghi.Size = New System.Drawing.Size(1000, 107)
        Me.TabSopralluoghi.TabIndex = 3
        Me.TabSopralluoghi.Text = "Sopralluoghi"
        Me.TabSopralluoghi.UseVisualStyleBackColor = True
        '
        'ButtonPrint_4
        '
        Me.ButtonPrint_4.Image = CType(resources.GetObject("ButtonPrint_4.Image"), System.Drawing.Image)
        Me.ButtonPrint_4.Location = New System.Drawing.Point(112, 72)
        Me.ButtonPrint_4.Name = "ButtonPrint_4"
        Me.ButtonPrint_4.Size = New System.Drawing.Size(27, 23)
        Me.ButtonPrint_4.TabIndex = 16
        Me.ButtonPrint_4.UseVisualStyleBackColor = True
        '
        'DataGridElenco_4
        '
        Me.DataGridElenco_4.AllowUserToAddRows = False
        Me.DataGridElenco_4.AllowUserToDeleteRows = False
        Me.DataGridElenco_4.AllowUserToOrderColumns = True
        Me.DataGridElenco_4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridElenco_4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridElenco_4.Location = New System.Drawing.Point(145, 6)
        Me.DataGridElenco_4.Name = "DataGridElenco_4"
        Me.DataGridElenco_4.Size = New System.Drawing.Size(833, 104)
        Me.DataGridElenco_4.TabIndex = 15
        '
        'ButtonApri_4
        '
        Me.ButtonApri_4.Image = CType(resources.GetObject("ButtonApri_4.Image"), System.Drawing.Image)
        Me.ButtonApri_4.Location = New System.Drawing.Point(112, 36)
        Me.ButtonApri_4.Name = "ButtonApri_4"
        Me.ButtonApri_4.Size = New System.Drawing.Size(27, 23)
        Me.ButtonApri_4.TabIndex = 14
        Me.ButtonApri_4.UseVisualStyleBackColor = True
        '
        'ButtonAdd_4
        '
        Me.ButtonAdd_4.Image = CType(resources.GetObject("ButtonAdd_4.Image"), System.Drawing.Image)
        Me.ButtonAdd_4.Location = New System.Drawing.Point(112, 7)
        Me.ButtonAdd_4.Name = "ButtonAdd_4"
        Me.ButtonAdd_4.Size = New System.Drawing.Size(27, 23)
        Me.ButtonAdd_4.TabIndex = 13
        Me.ButtonAdd_4.UseVisualStyleBackColor = True
        '
        'ButtonCerca_4
        '
        Me.ButtonCerca_4.Image = CType(resources.GetObject("ButtonCerca_4.Image"), System.Drawing.Image)
        Me.ButtonCerca_4.Location = New System.Drawing.Point(83, 73)
        Me.ButtonCerca_4.Name = "ButtonCerca_4"
        Me.ButtonCerca_4.Size = New System.Drawing.Size(27, 23)
        Me.ButtonCerca_4.TabIndex = 12
        Me.ButtonCerca_4.UseVisualStyleBackColor = True
        '
        'TextBoxCerca_4
        '
        Me.TextBoxCerca_4.Location = New System.Drawing.Point(6, 73)
        Me.TextBoxCerca_4.Name = "TextBoxCerca_4"
        Me.TextBoxCerca_4.Size = New System.Drawing.Size(106, 20)
        Me.TextBoxCerca_4.TabIndex = 11
        '
        'RadioButtonTutti_4
        '
        Me.RadioButtonTutti_4.AutoSize = True
        Me.RadioButtonTutti_4.Location = New System.Drawing.Point(6, 50)
        Me.RadioButtonTutti_4.Name = "RadioButtonTutti_4"
        Me.RadioButtonTutti_4.Size = New System.Drawing.Size(46, 17)
        Me.RadioButtonTutti_4.TabIndex = 10
        Me.RadioButtonTutti_4.Text = "Tutti"
        Me.RadioButtonTutti_4.UseVisualStyleBackColor = True
        '
        'RadioButtonRimossi_4
        '
        Me.RadioButtonRimossi_4.AutoSize = True
        Me.RadioButtonRimossi_4.Location = New System.Drawing.Point(6, 27)
        Me.RadioButtonRimossi_4.Name = "RadioButtonRimossi_4"
        Me.RadioButtonRimossi_4.Size = New System.Drawing.Size(80, 17)
        Me.RadioButtonRimossi_4.TabIndex = 9
        Me.RadioButtonRimossi_4.Text = "Solo rimossi"
        Me.RadioButtonRimossi_4.UseVisualStyleBackColor = True
        '
        'RadioButtonAttivi_4
        '
        Me.RadioButtonAttivi_4.AutoSize = True
        Me.RadioButtonAttivi_4.Checked = True
        Me.RadioButtonAttivi_4.Location = New System.Drawing.Point(6, 4)
        Me.RadioButtonAttivi_4.Name = "RadioButtonAttivi_4"
        Me.RadioButtonAttivi_4.Size = New System.Drawing.Size(71, 17)
        Me.RadioButtonAttivi_4.TabIndex = 8
        Me.RadioButtonAttivi_4.TabStop = True
        Me.RadioButtonAttivi_4.Text = "Solo attivi"
        Me.RadioButtonAttivi_4.UseVisualStyleBackColor = True
        '
        'TabGruppi
        '
        Me.TabGruppi.AutoScroll = True
        Me.TabGruppi.Controls.Add(Me.DataGridElenco_5)
        Me.TabGruppi.Controls.Add(Me.ButtonApri_5)
        Me.TabGruppi.Controls.Add(Me.ButtonAdd_5)
        Me.TabGruppi.Controls.Add(Me.ButtonCerca_5)
        Me.TabGruppi.Controls.Add(Me.TextBoxCerca_5)
        Me.TabGruppi.Controls.Add(Me.RadioButtonTutti_5)
        Me.TabGruppi.Controls.Add(Me.RadioButtonRimossi_5)
        Me.TabGruppi.Controls.Add(Me.RadioButtonAttivi_5)
        Me.TabGruppi.Location = New System.Drawing.Point(4, 22)
        Me.TabGruppi.Name = "TabGruppi"
        Me.TabGruppi.Padding = New System.Windows.Forms.Padding(3)
        Me.TabGruppi.Size = New System.Drawing.Size(1000, 107)
        Me.TabGruppi.TabIndex = 1
        Me.TabGruppi.Text = "Gruppi"
        Me.TabGruppi.UseVisualStyleBackColor = True
        '
        'DataGridElenco_5
        '
        Me.DataGridElenco_5.AllowUserToAddRows = False
        Me.DataGridElenco_5.AllowUserToDeleteRows = False
        Me.DataGridElenco_5.AllowUserToOrderColumns = True
        Me.DataGridElenco_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridElenco_5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridElenco_5.Location = New System.Drawing.Point(145, 6)
        Me.DataGridElenco_5.Name = "DataGridElenco_5"
        Me.DataGridElenco_5.Size = New System.Drawing.Size(833, 104)
        Me.DataGridElenco_5.TabIndex = 15
        '
        'ButtonApri_5
        '
        Me.ButtonApri_5.Image = CType(resources.GetObject("ButtonApri_5.Image"), System.Drawing.Image)
        Me.ButtonApri_5.Location = New System.Drawing.Point(112, 36)
        Me.ButtonApri_5.Name = "ButtonApri_5"
        Me.ButtonApri_5.Size = New System.Drawing.Size(27, 23)
        Me.ButtonApri_5.TabIndex = 14
        Me.ButtonApri_5.UseVisualStyleBackColor = True
        '
        'ButtonAdd_5
        '
        Me.ButtonAdd_5.Image = CType(resources.GetObject("ButtonAdd_5.Image"), System.Drawing.Image)
        Me.ButtonAdd_5.Location = New System.Drawing.Point(112, 7)
        Me.ButtonAdd_5.Name = "ButtonAdd_5"
        Me.ButtonAdd_5.Size = New System.Drawing.Size(27, 23)
        Me.ButtonAdd_5.TabIndex = 13
        Me.ButtonAdd_5.UseVisualStyleBackColor = True
        '
        'ButtonCerca_5
        '
        Me.ButtonCerca_5.Image = CType(resources.GetObject("ButtonCerca_5.Image"), System.Drawing.Image)
        Me.ButtonCerca_5.Location = New System.Drawing.Point(112, 73)
        Me.ButtonCerca_5.Name = "ButtonCerca_5"
        Me.ButtonCerca_5.Size = New System.Drawing.Size(27, 20)
        Me.ButtonCerca_5.TabIndex = 12
        Me.ButtonCerca_5.UseVisualStyleBackColor = True
        '
        'TextBoxCerca_5
        '
        Me.TextBoxCerca_5.Location = New System.Drawing.Point(6, 73)
        Me.TextBoxCerca_5.Name = "TextBoxCerca_5"
        Me.TextBoxCerca_5.Size = New System.Drawing.Size(106, 20)
        Me.TextBoxCerca_5.TabIndex = 11
        '
        'RadioButtonTutti_5
        '
        Me.RadioButtonTutti_5.AutoSize = True
        Me.RadioButtonTutti_5.Location = New System.Drawing.Point(6, 50)
        Me.RadioButtonTutti_5.Name = "RadioButtonTutti_5"
        Me.RadioButtonTutti_5.Size = New System.Drawing.Size(46, 17)
        Me.RadioButtonTutti_5.TabIndex = 10
        Me.RadioButtonTutti_5.Text = "Tutti"
        Me.RadioButtonTutti_5.UseVisualStyleBackColor = True
        '
        'RadioButtonRimossi_5
        '
        Me.RadioButtonRimossi_5.AutoSize = True
        Me.RadioButtonRimossi_5.Location = New System.Drawing.Point(6, 27)
        Me.RadioButtonRimossi_5.Name = "RadioButtonRimossi_5"
        Me.RadioButtonRimossi_5.Size = New System.Drawing.Size(80, 17)
        Me.RadioButtonRimossi_5.TabIndex = 9
        Me.RadioButtonRimossi_5.Text = "Solo rimossi"
        Me.RadioButtonRimossi_5.UseVisualStyleBackColor = True
        '
        'RadioButtonAttivi_5
        '
        Me.RadioButtonAttivi_5.AutoSize = True
        Me.RadioButtonAttivi_5.Checked = True
        Me.RadioButtonAttivi_5.Location = New System.Drawing.Point(6, 4)
        Me.RadioButtonAttivi_5.Name = "RadioButtonAttivi_5"
        Me.RadioButtonAttivi_5.Size = New System.Drawing.Size(71, 17)
        Me.RadioButtonAttivi_5.TabIndex = 8
        Me.RadioButtonAttivi_5.TabStop = True
        Me.RadioButtonAttivi_5.Text = "Solo attivi"
        Me.RadioButtonAttivi_5.UseVisualStyleBackColor = True
        '
        'TabAllegati
        '
        Me.TabAllegati.AutoScroll = True
        Me.TabAllegati.Controls.Add(Me.DataGridElenco_0)
        Me.TabAllegati.Controls.Add(Me.ButtonApri_0)
        Me.TabAllegati.Controls.Add(Me.ButtonAdd_0)
        Me.TabAllegati.Controls.Add(Me.ButtonCerca_0)
        Me.TabAllegati.Controls.Add(Me.TextBoxCerca_0)
        Me.TabAllegati.Controls.Add(Me.RadioButtonTutti_0)
        Me.TabAllegati.Controls.Add(Me.RadioButtonRimossi_0)
        Me.TabAllegati.Controls.Add(Me.RadioButtonAttivi_0)
        Me.TabAllegati.Location = New System.Drawing.Point(4, 22)
        Me.TabAllegati.Name = "TabAllegati"
        Me.TabAllegati.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAllegati.Size = New System.Drawing.Size(1000, 107)
        Me.TabAllegati.TabIndex = 0
        Me.TabAllegati.Text = "Allegati"
        Me.TabAllegati.UseVisualStyleBackColor = True
        '
        'DataGridElenco_0
        '
        Me.DataGridElenco_0.AllowUserToAddRows = False
        Me.DataGridElenco_0.AllowUserToDeleteRows = False
        Me.DataGridElenco_0.AllowUserToOrderColumns = True
        Me.DataGridElenco_0.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridElenco_0.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridElenco_0.Location = New System.Drawing.Point(145, 6)
        Me.DataGridElenco_0.Name = "DataGridElenco_0"
        Me.DataGridElenco_0.Size = New System.Drawing.Size(833, 104)
        Me.DataGridElenco_0.TabIndex = 7
        '
        'ButtonApri_0
        '
        Me.ButtonApri_0.Image = CType(resources.GetObject("ButtonApri_0.Image"), System.Drawing.Image)
        Me.ButtonApri_0.Location = New System.Drawing.Point(112, 36)
        Me.ButtonApri_0.Name = "ButtonApri_0"
        Me.ButtonApri_0.Size = New System.Drawing.Size(27, 23)
        Me.ButtonApri_0.TabIndex = 6
        Me.ButtonApri_0.UseVisualStyleBackColor = True
        '
        'ButtonAdd_0
        '
        Me.ButtonAdd_0.Image = CType(resources.GetObject("ButtonAdd_0.Image"), System.Drawing.Image)
        Me.ButtonAdd_0.Location = New System.Drawing.Point(112, 7)
        Me.ButtonAdd_0.Name = "ButtonAdd_0"
        Me.ButtonAdd_0.Size = New System.Drawing.Size(27, 23)
        Me.ButtonAdd_0.TabIndex = 5
        Me.ButtonAdd_0.UseVisualStyleBackColor = True
        '
        'ButtonCerca_0
        '
        Me.ButtonCerca_0.Image = CType(resources.GetObject("ButtonCerca_0.Image"), System.Drawing.Image)
        Me.ButtonCerca_0.Location = New System.Drawing.Point(112, 73)
        Me.ButtonCerca_0.Name = "ButtonCerca_0"
        Me.ButtonCerca_0.Size = New System.Drawing.Size(27, 20)
        Me.ButtonCerca_0.TabIndex = 4
        Me.ButtonCerca_0.UseVisualStyleBackColor = True
        '
        'TextBoxCerca_0
        '
        Me.TextBoxCerca_0.Location = New System.Drawing.Point(6, 73)
        Me.TextBoxCerca_0.Name = "TextBoxCerca_0"
        Me.TextBoxCerca_0.Size = New System.Drawing.Size(106, 20)
        Me.TextBoxCerca_0.TabIndex = 3
        '
        'RadioButtonTutti_0
        '
        Me.RadioButtonTutti_0.AutoSize = True
        Me.RadioButtonTutti_0.Location = New System.Drawing.Point(6, 50)
        Me.RadioButtonTutti_0.Name = "RadioButtonTutti_0"
        Me.RadioButtonTutti_0.Size = New System.Drawing.Size(46, 17)
        Me.RadioButtonTutti_0.TabIndex = 2
        Me.RadioButtonTutti_0.Text = "Tutti"
        Me.RadioButtonTutti_0.UseVisualStyleBackColor = True
        '
        'RadioButtonRimossi_0
        '
        Me.RadioButtonRimossi_0.AutoSize = True
        Me.RadioButtonRimossi_0.Location = New System.Drawing.Point(6, 27)
        Me.RadioButtonRimossi_0.Name = "RadioButtonRimossi_0"
        Me.RadioButtonRimossi_0.Size = New System.Drawing.Size(80, 17)
        Me.RadioButtonRimossi_0.TabIndex = 1
        Me.RadioButtonRimossi_0.Text = "Solo rimossi"
        Me.RadioButtonRimossi_0.UseVisualStyleBackColor = True
        '
        'RadioButtonAttivi_0
        '
        Me.RadioButtonAttivi_0.AutoSize = True
        Me.RadioButtonAttivi_0.Checked = True
        Me.RadioButtonAttivi_0.Location = New System.Drawing.Point(6, 4)
        Me.RadioButtonAttivi_0.Name = "RadioButtonAttivi_0"
        Me.RadioButtonAttivi_0.Size = New System.Drawing.Size(71, 17)
        Me.RadioButtonAttivi_0.TabIndex = 0
        Me.RadioButtonAttivi_0.TabStop = True
        Me.RadioButtonAttivi_0.Text = "Solo attivi"
        Me.RadioButtonAttivi_0.UseVisualStyleBackColor = True
        '
        'TabNote
        '
        Me.TabNote.AutoScroll = True
        Me.TabNote.Controls.Add(Me.DataGridElenco_3)
        Me.TabNote.Controls.Add(Me.ButtonApri_3)
        Me.TabNote.Controls.Add(Me.ButtonAdd_3)
        Me.TabNote.Controls.Add(Me.ButtonCerca_3)
        Me.TabNote.Controls.Add(Me.TextBoxCerca_3)
        Me.TabNote.Controls.Add(Me.RadioButtonTutti_3)
        Me.TabNote.Controls.Add(Me.RadioButtonRimossi_3)
        Me.TabNote.Controls.Add(Me.RadioButtonAttivi_3)
        Me.TabNote.Location = New System.Drawing.Point(4, 22)
        Me.TabNote.Name = "TabNote"
        Me.TabNote.Size = New System.Drawing.Size(1000, 107)
        Me.TabNote.TabIndex = 2
        Me.TabNote.Text = "Note"
        Me.TabNote.UseVisualStyleBackColor = True
        '
        'DataGridElenco_3
        '
        Me.DataGridElenco_3.AllowUserToAddRows = False
        Me.DataGridElenco_3.AllowUserToDeleteRows = False
        Me.DataGridElenco_3.AllowUserToOrderColumns = True
        Me.DataGridElenco_3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridElenco_3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridElenco_3.Location = New System.Drawing.Point(145, 6)
        Me.DataGridElenco_3.Name = "DataGridElenco_3"
        Me.DataGridElenco_3.Size = New System.Drawing.Size(833, 104)
        Me.DataGridElenco_3.TabIndex = 15
        '
        'ButtonApri_3
        '
        Me.ButtonApri_3.Image = CType(resources.GetObject("ButtonApri_3.Image"), System.Drawing.Image)
        Me.ButtonApri_3.Location = New System.Drawing.Point(112, 36)
        Me.ButtonApri_3.Name = "ButtonApri_3"
        Me.ButtonApri_3.Size = New System.Drawing.Size(27, 23)
        Me.ButtonApri_3.TabIndex = 14
        Me.ButtonApri_3.UseVisualStyleBackColor = True
        '
        'ButtonAdd_3
        '
        Me.ButtonAdd_3.Image = CType(resources.GetObject("ButtonAdd_3.Image"), System.Drawing.Image)
        Me.ButtonAdd_3.Location = New System.Drawing.Point(112, 7)
        Me.ButtonAdd_3.Name = "ButtonAdd_3"
        Me.ButtonAdd_3.Size = New System.Drawing.Size(27, 23)
        Me.ButtonAdd_3.TabIndex = 13
        Me.ButtonAdd_3.UseVisualStyleBackColor = True
        '
        'ButtonCerca_3
        '
        Me.ButtonCerca_3.Image = CType(resources.GetObject("ButtonCerca_3.Image"), System.Drawing.Image)
        Me.ButtonCerca_3.Location = New System.Drawing.Point(112, 73)
        Me.ButtonCerca_3.Name = "ButtonCerca_3"
        Me.ButtonCerca_3.Size = New System.Drawing.Size(27, 20)
        Me.ButtonCerca_3.TabIndex = 12
        Me.ButtonCerca_3.UseVisualStyleBackColor = True
        '
        'TextBoxCerca_3
        '
        Me.TextBoxCerca_3.Location = New System.Drawing.Point(6, 73)
        Me.TextBoxCerca_3.Name = "TextBoxCerca_3"
        Me.TextBoxCerca_3.Size = New System.Drawing.Size(106, 20)
        Me.TextBoxCerca_3.TabIndex = 11
        '
        'RadioButtonTutti_3
        '
        Me.RadioButtonTutti_3.AutoSize = True
        Me.RadioButtonTutti_3.Location = New System.Drawing.Point(6, 50)
        Me.RadioButtonTutti_3.Name = "RadioButtonTutti_3"
        Me.RadioButtonTutti_3.Size = New System.Drawing.Size(46, 17)
        Me.RadioButtonTutti_3.TabIndex = 10
        Me.RadioButtonTutti_3.Text = "Tutti"
        Me.RadioButtonTutti_3.UseVisualStyleBackColor = True
        '
        'RadioButtonRimossi_3
        '
        Me.RadioButtonRimossi_3.AutoSize = True
        Me.RadioButtonRimossi_3.Location = New System.Drawing.Point(6, 27)
        Me.RadioButtonRimossi_3.Name = "RadioButtonRimossi_3"
        Me.RadioButtonRimossi_3.Size = New System.Drawing.Size(80, 17)
        Me.RadioButtonRimossi_3.TabIndex = 9
        Me.RadioButtonRimossi_3.Text = "Solo rimossi"
        Me.RadioButtonRimossi_3.UseVisualStyleBackColor = True
        '
        'RadioButtonAttivi_3
        '
        Me.RadioButtonAttivi_3.AutoSize = True
        Me.RadioButtonAttivi_3.Checked = True
        Me.RadioButtonAttivi_3.Location = New System.Drawing.Point(6, 4)
        Me.RadioButtonAttivi_3.Name = "RadioButtonAttivi_3"
        Me.RadioButtonAttivi_3.Size = New System.Drawing.Size(71, 17)
        Me.RadioButtonAttivi_3.TabIndex = 8
        Me.RadioButtonAttivi_3.TabStop = True
        Me.RadioButtonAttivi_3.Text = "Solo attivi"
        Me.RadioButtonAttivi_3.UseVisualStyleBackColor = True
        '
        'TabStampe
        '
        Me.TabStampe.AutoScroll = True
        Me.TabStampe.Controls.Add(Me.ButtonStampeDelete)
        Me.TabStampe.Controls.Add(Me.ButtonStampePrint)
        Me.TabStampe.Controls.Add(Me.DataGridElenco_6)
        Me.TabStampe.Location = New System.Drawing.Point(4, 22)
        Me.TabStampe.Name = "TabStampe"
        Me.TabStampe.Size = New System.Drawing.Size(1000, 107)
        Me.TabStampe.TabIndex = 6
        Me.TabStampe.Text = "Stampe archiviate"
        Me.TabStampe.UseVisualStyleBackColor = True
        '
        'ButtonStampeDelete
        '
        Me.ButtonStampeDelete.Image = CType(resources.GetObject("ButtonStampeDelete.Image"), System.Drawing.Image)
        Me.ButtonStampeDelete.Location = New System.Drawing.Point(112, 36)
        Me.ButtonStampeDelete.Name = "ButtonStampeDelete"
        Me.ButtonStampeDelete.Size = New System.Drawing.Size(27, 23)
        Me.ButtonStampeDelete.TabIndex = 18
        Me.ButtonStampeDelete.UseVisualStyleBackColor = True
        '
        'ButtonStampePrint
        '
        Me.ButtonStampePrint.Image = CType(resources.GetObject("ButtonStampePrint.Image"), System.Drawing.Image)
        Me.ButtonStampePrint.Location = New System.Drawing.Point(112, 7)
        Me.ButtonStampePrint.Name = "ButtonStampePrint"
        Me.ButtonStampePrint.Size = New System.Drawing.Size(27, 23)
        Me.ButtonStampePrint.TabIndex = 17
        Me.ButtonStampePrint.UseVisualStyleBackColor = True
        '
        'DataGridElenco_6
        '
        Me.DataGridElenco_6.AllowUserToAddRows = False
        Me.DataGridElenco_6.AllowUserToDeleteRows = False
        Me.DataGridElenco_6.AllowUserToOrderColumns = True
        Me.DataGridElenco_6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridElenco_6.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridElenco_6.Location = New System.Drawing.Point(145, 6)
        Me.DataGridElenco_6.Name = "DataGridElenco_6"
        Me.DataGridElenco_6.Size = New System.Drawing.Size(833, 104)
        Me.DataGridElenco_6.TabIndex = 16
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDocumento, Me.mnuStampe, Me.mnuUtil, Me.mnuControllo})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1012, 24)
        Me.MenuStrip1.TabIndex = 7
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuDocumento
        '
        Me.mnuDocumento.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDocumento_Rimuovi, Me.mnuDocumento_Ripristina, Me.ToolStripSeparator1, Me.mnuDocumento_Esci})
        Me.mnuDocumento.Name = "mnuDocumento"
        Me.mnuDocumento.Size = New System.Drawing.Size(82, 20)
        Me.mnuDocumento.Text = "Documento"
        '
        'mnuDocumento_Rimuovi
        '
        Me.mnuDocumento_Rimuovi.Name = "mnuDocumento_Rimuovi"
        Me.mnuDocumento_Rimuovi.Size = New System.Drawing.Size(149, 22)
        Me.mnuDocumento_Rimuovi.Text = "Rimuovi"
        '
        'mnuDocumento_Ripristina
        '
        Me.mnuDocumento_Ripristina.Name = "mnuDocumento_Ripristina"
        Me.mnuDocumento_Ripristina.Size = New System.Drawing.Size(149, 22)
        Me.mnuDocumento_Ripristina.Text = "Ripristina"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(146, 6)
        '
        'mnuDocumento_Esci
        '
        Me.mnuDocumento_Esci.Name = "mnuDocumento_Esci"
        Me.mnuDocumento_Esci.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuDocumento_Esci.Size = New System.Drawing.Size(149, 22)
        Me.mnuDocumento_Esci.Text = "Esci"
        '
        'mnuStampe
        '
        Me.mnuStampe.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuStampe_Relazione, Me.mnuStampe_RegEsposti, Me.ToolStripSeparator4, Me.mnuStampe_Certificato, Me.mnuStampe_DOSP, Me.mnuStampe_UltimaVisita, Me.mnuStampe_CartellaNew, Me.mnuStampe_CartellaOld, Me.mnuStampe_ElencoGiudizi, Me.mnuStampe_ElencoMansioni})
        Me.mnuStampe.Name = "mnuStampe"
        Me.mnuStampe.Size = New System.Drawing.Size(59, 20)
        Me.mnuStampe.Text = "Stampe"
        '
        'mnuStampe_Relazione
        '
        Me.mnuStampe_Relazione.Name = "mnuStampe_Relazione"
        Me.mnuStampe_Relazione.Size = New System.Drawing.Size(342, 22)
        Me.mnuStampe_Relazione.Text = "Relazione"
        '
        'mnuStampe_RegEsposti
        '
        Me.mnuStampe_RegEsposti.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuStampe_RegEsposti_StampaElenco, Me.mnuStampe_RegEsposti_StampaRegistro, Me.mnuStampe_RegEsposti_StampaRichiestaAnnotazioni})
        Me.mnuStampe_RegEsposti.Name = "mnuStampe_RegEsposti"
        Me.mnuStampe_RegEsposti.Size = New System.Drawing.Size(342, 22)
        Me.mnuStampe_RegEsposti.Text = "Registri degli Esposti"
        '
        'mnuStampe_RegEsposti_StampaElenco
        '
        Me.mnuStampe_RegEsposti_StampaElenco.Name = "mnuStampe_RegEsposti_StampaElenco"
        Me.mnuStampe_RegEsposti_StampaElenco.Size = New System.Drawing.Size(314, 22)
        Me.mnuStampe_RegEsposti_StampaElenco.Text = "Stampa elenco esposti"
        '
        'mnuStampe_RegEsposti_StampaRegistro
        '
        Me.mnuStampe_RegEsposti_StampaRegistro.Name = "mnuStampe_RegEsposti_StampaRegistro"
        Me.mnuStampe_RegEsposti_StampaRegistro.Size = New System.Drawing.Size(314, 22)
        Me.mnuStampe_RegEsposti_StampaRegistro.Text = "Stampa Registro di esposizione a cancerogeni"
        '
        'mnuStampe_RegEsposti_StampaRichiestaAnnotazioni
        '
        Me.mnuStampe_RegEsposti_StampaRichiestaAnnotazioni.Name = "mnuStampe_RegEsposti_StampaRichiestaAnnotazioni"
        Me.mnuStampe_RegEsposti_StampaRichiestaAnnotazioni.Size = New System.Drawing.Size(314, 22)
        Me.mnuStampe_RegEsposti_StampaRichiestaAnnotazioni.Text = "Stampa Richiesta annotazioni"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(339, 6)
        '
        'mnuStampe_Certificato
        '
        Me.mnuStampe_Certificato.Name = "mnuStampe_Certificato"
        Me.mnuStampe_Certificato.Size = New System.Drawing.Size(342, 22)
        Me.mnuStampe_Certificato.Text = "Certificato di idoneità"
        '
        'mnuStampe_DOSP
        '
        Me.mnuStampe_DOSP.Name = "mnuStampe_DOSP"
        Me.mnuStampe_DOSP.Size = New System.Drawing.Size(342, 22)
        Me.mnuStampe_DOSP.Text = "Documento Sanitario Personale"
        '
        'mnuStampe_UltimaVisita
        '
        Me.mnuStampe_UltimaVisita.Name = "mnuStampe_UltimaVisita"
        Me.mnuStampe_UltimaVisita.Size = New System.Drawing.Size(342, 22)
        Me.mnuStampe_UltimaVisita.Text = "Ultima visita"
        '
        'mnuStampe_CartellaNew
        '
        Me.mnuStampe_CartellaNew.Name = "mnuStampe_CartellaNew"
        Me.mnuStampe_CartellaNew.Size = New System.Drawing.Size(342, 22)
        Me.mnuStampe_CartellaNew.Text = "Cartella Sanitaria e di Rischio 81/2008"
        '
        'mnuStampe_CartellaOld
        '
        Me.mnuStampe_CartellaOld.Name = "mnuStampe_CartellaOld"
        Me.mnuStampe_CartellaOld.Size = New System.Drawing.Size(342, 22)
        Me.mnuStampe_CartellaOld.Text = "Cartella Sanitaria e di Rischio - versione precedente"
        '
        'mnuStampe_ElencoGiudizi
        '
        Me.mnuStampe_ElencoGiudizi.Name = "mnuStampe_ElencoGiudizi"
        Me.mnuStampe_ElencoGiudizi.Size = New System.Drawing.Size(342, 22)
        Me.mnuStampe_ElencoGiudizi.Text = "Elenco giudizi di idoneità"
        '
        'mnuUtil
        '
        Me.mnuUtil.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUtil_Progr, Me.mnuUtil_Prestazioni, Me.mnuUtil_Elenchi, Me.mnuUtil_Allegati, Me.mnuUtil_Allegato_3b})
        Me.mnuUtil.Name = "mnuUtil"
        Me.mnuUtil.Size = New System.Drawing.Size(50, 20)
        Me.mnuUtil.Text = "Utilità"
        '
        'mnuUtil_Progr
        '
        Me.mnuUtil_Progr.Name = "mnuUtil_Progr"
        Me.mnuUtil_Progr.Size = New System.Drawing.Size(237, 22)
        Me.mnuUtil_Progr.Text = "Programmazione accertamenti"
        '
        'mnuUtil_Prestazioni
        '
        Me.mnuUtil_Prestazioni.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUtil_Prestazioni_Giudizi, Me.mnuUtil_Prestazioni_Visite, Me.mnuUtil_Prestazioni_Esami, Me.mnuUtil_Prestazioni_Vaccinazioni, Me.mnuUtil_Prestazioni_Sopralluoghi, Me.mnuUtil_Prestazioni_Fatturabili})
        Me.mnuUtil_Prestazioni.Name = "mnuUtil_Prestazioni"
        Me.mnuUtil_Prestazioni.Size = New System.Drawing.Size(237, 22)
        Me.mnuUtil_Prestazioni.Text = "Prestazioni effettuate"
        '
        'mnuUtil_Prestazioni_Giudizi
        '
        Me.mnuUtil_Prestazioni_Giudizi.Name = "mnuUtil_Prestazioni_Giudizi"
        Me.mnuUtil_Prestazioni_Giudizi.Size = New System.Drawing.Size(169, 22)
        Me.mnuUtil_Prestazioni_Giudizi.Text = "Giudizi di idoneità"
        '
        'mnuUtil_Prestazioni_Visite
        '
        Me.mnuUtil_Prestazioni_Visite.Name = "mnuUtil_Prestazioni_Visite"
        Me.mnuUtil_Prestazioni_Visite.Size = New System.Drawing.Size(169, 22)
        Me.mnuUtil_Prestazioni_Visite.Text = "Visite"
        '
        'mnuUtil_Prestazioni_Esami
        '
        Me.mnuUtil_Prestazioni_Esami.Name = "mnuUtil_Prestazioni_Esami"
        Me.mnuUtil_Prestazioni_Esami.Size = New System.Drawing.Size(169, 22)
        Me.mnuUtil_Prestazioni_Esami.Text = "Esami"
        '
        'mnuUtil_Prestazioni_Vaccinazioni
        '
        Me.mnuUtil_Prestazioni_Vaccinazioni.Name = "mnuUtil_Prestazioni_Vaccinazioni"
        Me.mnuUtil_Prestazioni_Vaccinazioni.Size = New System.Drawing.Size(169, 22)
        Me.mnuUtil_Prestazioni_Vaccinazioni.Text = "Vaccinazioni"
        '
        'mnuUtil_Prestazioni_Sopralluoghi
        '
        Me.mnuUtil_Prestazioni_Sopralluoghi.Name = "mnuUtil_Prestazioni_Sopralluoghi"
        Me.mnuUtil_Prestazioni_Sopralluoghi.Size = New System.Drawing.Size(169, 22)
        Me.mnuUtil_Prestazioni_Sopralluoghi.Text = "Sopralluoghi"
        '
        'mnuUtil_Prestazioni_Fatturabili
        '
        Me.mnuUtil_Prestazioni_Fatturabili.Name = "mnuUtil_Prestazioni_Fatturabili"
        Me.mnuUtil_Prestazioni_Fatturabili.Size = New System.Drawing.Size(169, 22)
        Me.mnuUtil_Prestazioni_Fatturabili.Text = "Fatturabili"
        '
        'mnuUtil_Elenchi
        '
        Me.mnuUtil_Elenchi.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUtil_Elenchi_AnamLav, Me.mnuUtil_Elenchi_Infortuni, Me.mnuUtil_Elenchi_AccertRichiesti})
        Me.mnuUtil_Elenchi.Name = "mnuUtil_Elenchi"
        Me.mnuUtil_Elenchi.Size = New System.Drawing.Size(237, 22)
        Me.mnuUtil_Elenchi.Text = "Elenchi"
        '
        'mnuUtil_Elenchi_AnamLav
        '
        Me.mnuUtil_Elenchi_AnamLav.Name = "mnuUtil_Elenchi_AnamLav"
        Me.mnuUtil_Elenchi_AnamLav.Size = New System.Drawing.Size(189, 22)
        Me.mnuUtil_Elenchi_AnamLav.Text = "Anamnesi lavorative"
        '
        'mnuUtil_Elenchi_Infortuni
        '
        Me.mnuUtil_Elenchi_Infortuni.Name = "mnuUtil_Elenchi_Infortuni"
        Me.mnuUtil_Elenchi_Infortuni.Size = New System.Drawing.Size(189, 22)
        Me.mnuUtil_Elenchi_Infortuni.Text = "Infortuni"
        '
        'mnuUtil_Elenchi_AccertRichiesti
        '
        Me.mnuUtil_Elenchi_AccertRichiesti.Name = "mnuUtil_Elenchi_AccertRichiesti"
        Me.mnuUtil_Elenchi_AccertRichiesti.Size = New System.Drawing.Size(189, 22)
        Me.mnuUtil_Elenchi_AccertRichiesti.Text = "Accertamenti richiesti"
        '
        'mnuUtil_Allegati
        '
        Me.mnuUtil_Allegati.Name = "mnuUtil_Allegati"
        Me.mnuUtil_Allegati.Size = New System.Drawing.Size(237, 22)
        Me.mnuUtil_Allegati.Text = "Gestione allegati"
        '
        'mnuUtil_Allegato_3b
        '
        Me.mnuUtil_Allegato_3b.Name = "mnuUtil_Allegato_3b"
        Me.mnuUtil_Allegato_3b.Size = New System.Drawing.Size(237, 22)
        Me.mnuUtil_Allegato_3b.Text = "Relazione ASL allegato 3b"
        '
        'mnuControllo
        '
        Me.mnuControllo.Name = "mnuControllo"
        Me.mnuControllo.Size = New System.Drawing.Size(69, 20)
        Me.mnuControllo.Text = "Controllo"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AggiornaToolStripButton, Me.ToolStripSeparator3, Me.SplitToolStripButton, Me.ToolStripSeparator2, Me.SalvaToolStripButton, Me.AnnullaToolStripButton, Me.ResetToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1012, 25)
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
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'SplitToolStripButton
        '
        Me.SplitToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SplitToolStripButton.Image = CType(resources.GetObject("SplitToolStripButton.Image"), System.Drawing.Image)
        Me.SplitToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SplitToolStripButton.Name = "SplitToolStripButton"
        Me.SplitToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.SplitToolStripButton.Text = "Split"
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
        'mnuStampe_ElencoMansioni
        '
        Me.mnuStampe_ElencoMansioni.Name = "mnuStampe_ElencoMansioni"
        Me.mnuStampe_ElencoMansioni.Size = New System.Drawing.Size(342, 22)
        Me.mnuStampe_ElencoMansioni.Text = "Elenco mansioni con protocollo"
        '
        'Ditta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1012, 673)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip2
        Me.Name = "Ditta"
        Me.Text = "Azienda"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBoxVisite.ResumeLayout(False)
        Me.GroupBoxVisite.PerformLayout()
        Me.GroupBoxDatoreLav.ResumeLayout(False)
        Me.GroupBoxDatoreLav.PerformLayout()
        Me.GroupBoxMedico.ResumeLayout(False)
        Me.GroupBoxMedico.PerformLayout()
        Me.GroupBoxUL.ResumeLayout(False)
        Me.GroupBoxUL.PerformLayout()
        Me.GroupBoxSede.ResumeLayout(False)
        Me.GroupBoxSede.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabMansioni.ResumeLayout(False)
        Me.TabMansioni.PerformLayout()
        CType(Me.DataGridElenco_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabLavoratori.ResumeLayout(False)
        Me.TabLavoratori.PerformLayout()
        CType(Me.DataGridElenco_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabSopralluoghi.ResumeLayout(False)
        Me.TabSopralluoghi.PerformLayout()
        CType(Me.DataGridElenco_4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabGruppi.ResumeLayout(False)
        Me.TabGruppi.PerformLayout()
        CType(Me.DataGridElenco_5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAllegati.ResumeLayout(False)
        Me.TabAllegati.PerformLayout()
        CType(Me.DataGridElenco_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabNote.ResumeLayout(False)
        Me.TabNote.PerformLayout()
        CType(Me.DataGridElenco_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabStampe.ResumeLayout(False)
        CType(Me.DataGridElenco_6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
