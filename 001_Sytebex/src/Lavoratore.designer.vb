Partial Class Lavoratore
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Lavoratore))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.ButtonApriDitta = New System.Windows.Forms.Button()
        Me.TextBoxOrario = New System.Windows.Forms.TextBox()
        Me.LabelOrario = New System.Windows.Forms.Label()
        Me.TextBoxContratto = New System.Windows.Forms.TextBox()
        Me.LabelContratto = New System.Windows.Forms.Label()
        Me.TextBoxSede = New System.Windows.Forms.TextBox()
        Me.LabelSede = New System.Windows.Forms.Label()
        Me.TextBoxMansione = New System.Windows.Forms.TextBox()
        Me.LabelMansione = New System.Windows.Forms.Label()
        Me.TextBoxGruppo = New System.Windows.Forms.TextBox()
        Me.LabelGruppo = New System.Windows.Forms.Label()
        Me.TextBoxDitta = New System.Windows.Forms.TextBox()
        Me.LabelDitta = New System.Windows.Forms.Label()
        Me.TextBoxCF = New System.Windows.Forms.TextBox()
        Me.LabelCF = New System.Windows.Forms.Label()
        Me.TextBoxRecapito = New System.Windows.Forms.TextBox()
        Me.LabelRecapito = New System.Windows.Forms.Label()
        Me.TextBoxEta = New System.Windows.Forms.TextBox()
        Me.LabelEta = New System.Windows.Forms.Label()
        Me.TextBoxDataNascita = New System.Windows.Forms.TextBox()
        Me.LabelDataNascita = New System.Windows.Forms.Label()
        Me.TextBoxSesso = New System.Windows.Forms.TextBox()
        Me.LabelSesso = New System.Windows.Forms.Label()
        Me.TextBoxNome = New System.Windows.Forms.TextBox()
        Me.LabelNome = New System.Windows.Forms.Label()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabSemafori = New System.Windows.Forms.TabPage()
        Me.Label_SD_03 = New System.Windows.Forms.Label()
        Me.PictureBox_SD_03 = New System.Windows.Forms.PictureBox()
        Me.LabelSemafori = New System.Windows.Forms.Label()
        Me.Label_SN_16 = New System.Windows.Forms.Label()
        Me.PictureBox_SN_16 = New System.Windows.Forms.PictureBox()
        Me.Label_SN_15 = New System.Windows.Forms.Label()
        Me.PictureBox_SN_15 = New System.Windows.Forms.PictureBox()
        Me.Label_SN_14 = New System.Windows.Forms.Label()
        Me.PictureBox_SN_14 = New System.Windows.Forms.PictureBox()
        Me.Label_SD_02 = New System.Windows.Forms.Label()
        Me.PictureBox_SD_02 = New System.Windows.Forms.PictureBox()
        Me.Label_SD_01 = New System.Windows.Forms.Label()
        Me.PictureBox_SD_01 = New System.Windows.Forms.PictureBox()
        Me.Label_SN_13 = New System.Windows.Forms.Label()
        Me.PictureBox_SN_13 = New System.Windows.Forms.PictureBox()
        Me.Label_SN_11 = New System.Windows.Forms.Label()
        Me.PictureBox_SN_11 = New System.Windows.Forms.PictureBox()
        Me.Label_SN_10 = New System.Windows.Forms.Label()
        Me.PictureBox_SN_10 = New System.Windows.Forms.PictureBox()
        Me.Label_SN_09 = New System.Windows.Forms.Label()
        Me.PictureBox_SN_09 = New System.Windows.Forms.PictureBox()
        Me.Label_SN_08 = New System.Windows.Forms.Label()
        Me.PictureBox_SN_08 = New System.Windows.Forms.PictureBox()
        Me.Label_SN_07 = New System.Windows.Forms.Label()
        Me.PictureBox_SN_07 = New System.Windows.Forms.PictureBox()
        Me.Label_SN_06 = New System.Windows.Forms.Label()
        Me.PictureBox_SN_06 = New System.Windows.Forms.PictureBox()
        Me.Label_SN_05 = New System.Windows.Forms.Label()
        Me.PictureBox_SN_05 = New System.Windows.Forms.PictureBox()
        Me.Label_SN_04 = New System.Windows.Forms.Label()
        Me.PictureBox_SN_04 = New System.Windows.Forms.PictureBox()
        Me.Label_SN_03 = New System.Windows.Forms.Label()
        Me.PictureBox_SN_03 = New System.Windows.Forms.PictureBox()
        Me.Label_SN_02 = New System.Windows.Forms.Label()
        Me.PictureBox_SN_02 = New System.Windows.Forms.PictureBox()
        Me.Label_SN_01 = New System.Windows.Forms.Label()
        Me.PictureBox_SN_01 = New System.Windows.Forms.PictureBox()
        Me.Label_SA_03 = New System.Windows.Forms.Label()
        Me.PictureBox_SA_03 = New System.Windows.Forms.PictureBox()
        Me.Label_SA_02 = New System.Windows.Forms.Label()
        Me.PictureBox_SA_02 = New System.Windows.Forms.PictureBox()
        Me.Label_SA_01 = New System.Windows.Forms.Label()
        Me.PictureBox_SA_01 = New System.Windows.Forms.PictureBox()
        Me.TabProtocollo = New System.Windows.Forms.TabPage()
        Me.LabelPeriodo = New System.Windows.Forms.Label()
        Me.DataGridViewProtocollo = New System.Windows.Forms.DataGridView()
        Me.DataGridViewRischi = New System.Windows.Forms.DataGridView()
        Me.LabelProtocollo = New System.Windows.Forms.Label()
        Me.LabelRischi = New System.Windows.Forms.Label()
        Me.TabProgrammazione = New System.Windows.Forms.TabPage()
        Me.DataGridViewProgrammazione = New System.Windows.Forms.DataGridView()
        Me.TabIdoneita = New System.Windows.Forms.TabPage()
        Me.TextBoxIdoneita = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabVisite = New System.Windows.Forms.TabPage()
        Me.ButtonPrint_12 = New System.Windows.Forms.Button()
        Me.DataGridElenco_12 = New System.Windows.Forms.DataGridView()
        Me.ButtonApri_12 = New System.Windows.Forms.Button()
        Me.ButtonAdd_12 = New System.Windows.Forms.Button()
        Me.ButtonCerca_12 = New System.Windows.Forms.Button()
        Me.TextBoxCerca_12 = New System.Windows.Forms.TextBox()
        Me.RadioButtonTutti_12 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonRimossi_12 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonAttivi_12 = New System.Windows.Forms.RadioButton()
        Me.TabGiudizi = New System.Windows.Forms.TabPage()
        Me.DataGridElenco_8 = New System.Windows.Forms.DataGridView()
        Me.TextBoxCerca_8 = New System.Windows.Forms.TextBox()
        Me.RadioButtonTutti_8 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonRimossi_8 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonAttivi_8 = New System.Windows.Forms.RadioButton()
        Me.ButtonApri_8 = New System.Windows.Forms.Button()
        Me.ButtonAdd_8 = New System.Windows.Forms.Button()
        Me.ButtonCerca_8 = New System.Windows.Forms.Button()
        Me.TabEsami = New System.Windows.Forms.TabPage()
        Me.ButtonPrint_7 = New System.Windows.Forms.Button()
        Me.DataGridElenco_7 = New System.Windows.Forms.DataGridView()
        Me.TextBoxCerca_7 = New System.Windows.Forms.TextBox()
        Me.RadioButtonTutti_7 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonRimossi_7 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonAttivi_7 = New System.Windows.Forms.RadioButton()
        Me.ButtonApri_7 = New System.Windows.Forms.Button()
        Me.ButtonAdd_7 = New System.Windows.Forms.Button()
        Me.ButtonCerca_7 = New System.Windows.Forms.Button()
        Me.TabAnamLav = New System.Windows.Forms.TabPage()
        Me.DataGridElenco_5 = New System.Windows.Forms.DataGridView()
        Me.TextBoxCerca_5 = New System.Windows.Forms.TextBox()
        Me.RadioButtonTutti_5 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonRimossi_5 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonAttivi_5 = New System.Windows.Forms.RadioButton()
        Me.ButtonApri_5 = New System.Windows.Forms.Button()
        Me.ButtonAdd_5 = New System.Windows.Forms.Button()
        Me.ButtonCerca_5 = New System.Windows.Forms.Button()
        Me.TabAnamPat = New System.Windows.Forms.TabPage()
        Me.DataGridElenco_6 = New System.Windows.Forms.DataGridView()
        Me.TextBoxCerca_6 = New System.Windows.Forms.TextBox()
        Me.RadioButtonTutti_6 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonRimossi_6 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonAttivi_6 = New System.Windows.Forms.RadioButton()
        Me.ButtonApri_6 = New System.Windows.Forms.Button()
        Me.ButtonAdd_6 = New System.Windows.Forms.Button()
        Me.ButtonCerca_6 = New System.Windows.Forms.Button()
        Me.TabAnamFis = New System.Windows.Forms.TabPage()
        Me.DataGridElenco_4 = New System.Windows.Forms.DataGridView()
        Me.TextBoxCerca_4 = New System.Windows.Forms.TextBox()
        Me.RadioButtonTutti_4 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonRimossi_4 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonAttivi_4 = New System.Windows.Forms.RadioButton()
        Me.ButtonApri_4 = New System.Windows.Forms.Button()
        Me.ButtonAdd_4 = New System.Windows.Forms.Button()
        Me.ButtonCerca_4 = New System.Windows.Forms.Button()
        Me.TabAnamFam = New System.Windows.Forms.TabPage()
        Me.DataGridElenco_3 = New System.Windows.Forms.DataGridView()
        Me.TextBoxCerca_3 = New System.Windows.Forms.TextBox()
        Me.RadioButtonTutti_3 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonRimossi_3 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonAttivi_3 = New System.Windows.Forms.RadioButton()
        Me.ButtonApri_3 = New System.Windows.Forms.Button()
        Me.ButtonAdd_3 = New System.Windows.Forms.Button()
        Me.ButtonCerca_3 = New System.Windows.Forms.Button()
        Me.TabVaccinazioni = New System.Windows.Forms.TabPage()
        Me.ButtonPrint_11 = New System.Windows.Forms.Button()
        Me.DataGridElenco_11 = New System.Windows.Forms.DataGridView()
        Me.TextBoxCerca_11 = New System.Windows.Forms.TextBox()
        Me.RadioButtonTutti_11 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonRimossi_11 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonAttivi_11 = New System.Windows.Forms.RadioButton()
        Me.ButtonApri_11 = New System.Windows.Forms.Button()
        Me.ButtonAdd_11 = New System.Windows.Forms.Button()
        Me.ButtonCerca_11 = New System.Windows.Forms.Button()
        Me.TabAccertamenti = New System.Windows.Forms.TabPage()
        Me.DataGridElenco_0 = New System.Windows.Forms.DataGridView()
        Me.TextBoxCerca_0 = New System.Windows.Forms.TextBox()
        Me.RadioButtonTutti_0 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonRimossi_0 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonAttivi_0 = New System.Windows.Forms.RadioButton()
        Me.ButtonApri_0 = New System.Windows.Forms.Button()
        Me.ButtonAdd_0 = New System.Windows.Forms.Button()
        Me.ButtonCerca_0 = New System.Windows.Forms.Button()
        Me.TabInfortuni = New System.Windows.Forms.TabPage()
        Me.DataGridElenco_9 = New System.Windows.Forms.DataGridView()
        Me.TextBoxCerca_9 = New System.Windows.Forms.TextBox()
        Me.RadioButtonTutti_9 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonRimossi_9 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonAttivi_9 = New System.Windows.Forms.RadioButton()
        Me.ButtonApri_9 = New System.Windows.Forms.Button()
        Me.ButtonAdd_9 = New System.Windows.Forms.Button()
        Me.ButtonCerca_9 = New System.Windows.Forms.Button()
        Me.TabAnagrafica = New System.Windows.Forms.TabPage()
        Me.DataGridElenco_2 = New System.Windows.Forms.DataGridView()
        Me.TextBoxCerca_2 = New System.Windows.Forms.TextBox()
        Me.RadioButtonTutti_2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonRimossi_2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonAttivi_2 = New System.Windows.Forms.RadioButton()
        Me.ButtonApri_2 = New System.Windows.Forms.Button()
        Me.ButtonAdd_2 = New System.Windows.Forms.Button()
        Me.ButtonCerca_2 = New System.Windows.Forms.Button()
        Me.TabAllegati = New System.Windows.Forms.TabPage()
        Me.DataGridElenco_1 = New System.Windows.Forms.DataGridView()
        Me.TextBoxCerca_1 = New System.Windows.Forms.TextBox()
        Me.RadioButtonTutti_1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonRimossi_1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonAttivi_1 = New System.Windows.Forms.RadioButton()
        Me.ButtonApri_1 = New System.Windows.Forms.Button()
        Me.ButtonAdd_1 = New System.Windows.Forms.Button()
        Me.ButtonCerca_1 = New System.Windows.Forms.Button()
        Me.TabNote = New System.Windows.Forms.TabPage()
        Me.DataGridElenco_10 = New System.Windows.Forms.DataGridView()
        Me.TextBoxCerca_10 = New System.Windows.Forms.TextBox()
        Me.RadioButtonTutti_10 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonRimossi_10 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonAttivi_10 = New System.Windows.Forms.RadioButton()
        Me.ButtonApri_10 = New System.Windows.Forms.Button()
        Me.ButtonAdd_10 = New System.Windows.Forms.Button()
        Me.ButtonCerca_10 = New System.Windows.Forms.Button()
        Me.TabDiario = New System.Windows.Forms.TabPage()
        Me.TextBoxCerca_14 = New System.Windows.Forms.TextBox()
        Me.ButtonCerca_14 = New System.Windows.Forms.Button()
        Me.ButtonPrint_14 = New System.Windows.Forms.Button()
        Me.DataGridElenco_14 = New System.Windows.Forms.DataGridView()
        Me.ButtonApri_14 = New System.Windows.Forms.Button()
        Me.ButtonAdd_14 = New System.Windows.Forms.Button()
        Me.RadioButtonTutti_14 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonRimossi_14 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonAttivi_14 = New System.Windows.Forms.RadioButton()
        Me.TabStampe = New System.Windows.Forms.TabPage()
        Me.TextBoxCerca_13 = New System.Windows.Forms.TextBox()
        Me.ButtonCerca_13 = New System.Windows.Forms.Button()
        Me.ButtonApri_13 = New System.Windows.Forms.Button()
        Me.ButtonAdd_13 = New System.Windows.Forms.Button()
        Me.RadioButtonTutti_13 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonRimossi_13 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonAttivi_13 = New System.Windows.Forms.RadioButton()
        Me.ButtonStampeDelete = New System.Windows.Forms.Button()
        Me.ButtonPrint_13 = New System.Windows.Forms.Button()
        Me.DataGridElenco_13 = New System.Windows.Forms.DataGridView()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuDocumento = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDocumento_Rimuovi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDocumento_Ripristina = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDocumento_Esci = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStampe = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStampe_Certificato = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStampe_DOSP = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStampe_UltimaVisita = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStampe_CartellaNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStampe_CartellaOld = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil_Progr = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil_Prestazioni = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil_Prestazioni_Giudizi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil_Prestazioni_Visite = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil_Prestazioni_Esami = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil_Prestazioni_Vaccinazioni = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil_Prestazioni_Fatturabili = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil_Elenchi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil_Elenchi_AnamLav = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil_Elenchi_Infortuni = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil_Elenchi_AccertRichiesti = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil_Elenchi_Patologie = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil_Elenchi_PatologieFam = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil_Allegati = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuControllo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.AggiornaToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.SplitToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label_SD_04 = New System.Windows.Forms.Label()
        Me.PictureBox_SD_04 = New System.Windows.Forms.PictureBox()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabSemafori.SuspendLayout()
        CType(Me.PictureBox_SD_03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_SN_16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_SN_15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_SN_14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_SD_02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_SD_01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_SN_13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_SN_11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_SN_10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_SN_09, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_SN_08, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_SN_07, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_SN_06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_SN_05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_SN_04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_SN_03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_SN_02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_SN_01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_SA_03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_SA_02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_SA_01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabProtocollo.SuspendLayout()
        CType(Me.DataGridViewProtocollo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewRischi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabProgrammazione.SuspendLayout()
        CType(Me.DataGridViewProgrammazione, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabIdoneita.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabVisite.SuspendLayout()
        CType(Me.DataGridElenco_12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabGiudizi.SuspendLayout()
        CType(Me.DataGridElenco_8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabEsami.SuspendLayout()
        CType(Me.DataGridElenco_7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAnamLav.SuspendLayout()
        CType(Me.DataGridElenco_5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAnamPat.SuspendLayout()
        CType(Me.DataGridElenco_6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAnamFis.SuspendLayout()
        CType(Me.DataGridElenco_4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAnamFam.SuspendLayout()
        CType(Me.DataGridElenco_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabVaccinazioni.SuspendLayout()
        CType(Me.DataGridElenco_11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAccertamenti.SuspendLayout()
        CType(Me.DataGridElenco_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabInfortuni.SuspendLayout()
        CType(Me.DataGridElenco_9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAnagrafica.SuspendLayout()
        CType(Me.DataGridElenco_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAllegati.SuspendLayout()
        CType(Me.DataGridElenco_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabNote.SuspendLayout()
        CType(Me.DataGridElenco_10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDiario.SuspendLayout()
        CType(Me.DataGridElenco_14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabStampe.SuspendLayout()
        CType(Me.DataGridElenco_13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.PictureBox_SD_04, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'SplitContainer1
        Me.SplitContainer1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 52)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        'SplitContainer1.Panel1
        Me.SplitContainer1.Panel1.AutoScroll = True
        Me.SplitContainer1.Panel1.Controls.Add(Me.ButtonApriDitta)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBoxOrario)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelOrario)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBoxContratto)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelContratto)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBoxSede)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelSede)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBoxMansione)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelMansione)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBoxGruppo)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelGruppo)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBoxDitta)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelDitta)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBoxCF)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelCF)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBoxRecapito)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelRecapito)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBoxEta)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelEta)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBoxDataNascita)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelDataNascita)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBoxSesso)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelSesso)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBoxNome)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelNome)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TabControl2)
        'SplitContainer1.Panel2
        Me.SplitContainer1.Panel2.AutoScroll = True
        Me.SplitContainer1.Panel2.Controls.Add(Me.TabControl1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1012, 621)
        Me.SplitContainer1.SplitterDistance = 377
        Me.SplitContainer1.TabIndex = 2
        'ButtonApriDitta
        Me.ButtonApriDitta.Image = CType(resources.GetObject("ButtonApriDitta.Image"), System.Drawing.Image)
        Me.ButtonApriDitta.Location = New System.Drawing.Point(397, 136)
        Me.ButtonApriDitta.Name = "ButtonApriDitta"
        Me.ButtonApriDitta.Size = New System.Drawing.Size(20, 20)
        Me.ButtonApriDitta.TabIndex = 35
        Me.ButtonApriDitta.UseVisualStyleBackColor = True
        'TextBoxOrario
        Me.TextBoxOrario.Location = New System.Drawing.Point(4, 306)
        Me.TextBoxOrario.MaxLength = 0
        Me.TextBoxOrario.Name = "TextBoxOrario"
        Me.TextBoxOrario.ReadOnly = True
        Me.TextBoxOrario.Size = New System.Drawing.Size(388, 20)
        Me.TextBoxOrario.TabIndex = 14
        'LabelOrario
        Me.LabelOrario.AutoSize = True
        Me.LabelOrario.Location = New System.Drawing.Point(4, 290)
        Me.LabelOrario.Name = "LabelOrario"
        Me.LabelOrario.Size = New System.Drawing.Size(35, 13)
        Me.LabelOrario.TabIndex = 30
        Me.LabelOrario.Text = "Orario"
        'TextBoxContratto
        Me.TextBoxContratto.Location = New System.Drawing.Point(4, 264)
        Me.TextBoxContratto.MaxLength = 0
        Me.TextBoxContratto.Name = "TextBoxContratto"
        Me.TextBoxContratto.ReadOnly = True
        Me.TextBoxContratto.Size = New System.Drawing.Size(388, 20)
        Me.TextBoxContratto.TabIndex = 13
        'LabelContratto
        Me.LabelContratto.AutoSize = True
        Me.LabelContratto.Location = New System.Drawing.Point(4, 248)
        Me.LabelContratto.Name = "LabelContratto"
        Me.LabelContratto.Size = New System.Drawing.Size(94, 13)
        Me.LabelContratto.TabIndex = 28
        Me.LabelContratto.Text = "Rapporto di lavoro"
        'TextBoxSede
        Me.TextBoxSede.Location = New System.Drawing.Point(4, 177)
        Me.TextBoxSede.MaxLength = 0
        Me.TextBoxSede.Name = "TextBoxSede"
        Me.TextBoxSede.ReadOnly = True
        Me.TextBoxSede.Size = New System.Drawing.Size(388, 20)
        Me.TextBoxSede.TabIndex = 12
        'LabelSede
        Me.LabelSede.AutoSize = True
        Me.LabelSede.Location = New System.Drawing.Point(4, 161)
        Me.LabelSede.Name = "LabelSede"
        Me.LabelSede.Size = New System.Drawing.Size(32, 13)
        Me.LabelSede.TabIndex = 26
        Me.LabelSede.Text = "Sede"
        'TextBoxMansione
        Me.TextBoxMansione.Location = New System.Drawing.Point(4, 220)
        Me.TextBoxMansione.MaxLength = 0
        Me.TextBoxMansione.Name = "TextBoxMansione"
        Me.TextBoxMansione.ReadOnly = True
        Me.TextBoxMansione.Size = New System.Drawing.Size(388, 20)
        Me.TextBoxMansione.TabIndex = 11
        'LabelMansione
        Me.LabelMansione.AutoSize = True
        Me.LabelMansione.Location = New System.Drawing.Point(4, 204)
        Me.LabelMansione.Name = "LabelMansione"
        Me.LabelMansione.Size = New System.Drawing.Size(53, 13)
        Me.LabelMansione.TabIndex = 24
        Me.LabelMansione.Text = "Mansione"
        'TextBoxGruppo
        Me.TextBoxGruppo.Location = New System.Drawing.Point(4, 346)
        Me.TextBoxGruppo.MaxLength = 0
        Me.TextBoxGruppo.Name = "TextBoxGruppo"
        Me.TextBoxGruppo.ReadOnly = True
        Me.TextBoxGruppo.Size = New System.Drawing.Size(388, 20)
        Me.TextBoxGruppo.TabIndex = 10
        'LabelGruppo
        Me.LabelGruppo.AutoSize = True
        Me.LabelGruppo.Location = New System.Drawing.Point(4, 330)
        Me.LabelGruppo.Name = "LabelGruppo"
        Me.LabelGruppo.Size = New System.Drawing.Size(42, 13)
        Me.LabelGruppo.TabIndex = 22
        Me.LabelGruppo.Text = "Gruppo"
        'TextBoxDitta
        Me.TextBoxDitta.Location = New System.Drawing.Point(4, 136)
        Me.TextBoxDitta.MaxLength = 0
        Me.TextBoxDitta.Name = "TextBoxDitta"
        Me.TextBoxDitta.ReadOnly = True
        Me.TextBoxDitta.Size = New System.Drawing.Size(388, 20)
        Me.TextBoxDitta.TabIndex = 9
        'LabelDitta
        Me.LabelDitta.AutoSize = True
        Me.LabelDitta.Location = New System.Drawing.Point(4, 120)
        Me.LabelDitta.Name = "LabelDitta"
        Me.LabelDitta.Size = New System.Drawing.Size(45, 13)
        Me.LabelDitta.TabIndex = 20
        Me.LabelDitta.Text = "Azienda"
        'TextBoxCF
        Me.TextBoxCF.Location = New System.Drawing.Point(193, 97)
        Me.TextBoxCF.MaxLength = 0
        Me.TextBoxCF.Name = "TextBoxCF"
        Me.TextBoxCF.ReadOnly = True
        Me.TextBoxCF.Size = New System.Drawing.Size(199, 20)
        Me.TextBoxCF.TabIndex = 4
        'LabelCF
        Me.LabelCF.AutoSize = True
        Me.LabelCF.Location = New System.Drawing.Point(193, 81)
        Me.LabelCF.Name = "LabelCF"
        Me.LabelCF.Size = New System.Drawing.Size(73, 13)
        Me.LabelCF.TabIndex = 12
        Me.LabelCF.Text = "Codice fiscale"
        'TextBoxRecapito
        Me.TextBoxRecapito.Location = New System.Drawing.Point(4, 57)
        Me.TextBoxRecapito.MaxLength = 0
        Me.TextBoxRecapito.Name = "TextBoxRecapito"
        Me.TextBoxRecapito.ReadOnly = True
        Me.TextBoxRecapito.Size = New System.Drawing.Size(388, 20)
        Me.TextBoxRecapito.TabIndex = 5
        'LabelRecapito
        Me.LabelRecapito.AutoSize = True
        Me.LabelRecapito.Location = New System.Drawing.Point(4, 41)
        Me.LabelRecapito.Name = "LabelRecapito"
        Me.LabelRecapito.Size = New System.Drawing.Size(50, 13)
        Me.LabelRecapito.TabIndex = 10
        Me.LabelRecapito.Text = "Recapito"
        'TextBoxEta
        Me.TextBoxEta.Location = New System.Drawing.Point(144, 97)
        Me.TextBoxEta.MaxLength = 0
        Me.TextBoxEta.Name = "TextBoxEta"
        Me.TextBoxEta.ReadOnly = True
        Me.TextBoxEta.Size = New System.Drawing.Size(35, 20)
        Me.TextBoxEta.TabIndex = 3
        'LabelEta
        Me.LabelEta.AutoSize = True
        Me.LabelEta.Location = New System.Drawing.Point(144, 81)
        Me.LabelEta.Name = "LabelEta"
        Me.LabelEta.Size = New System.Drawing.Size(23, 13)
        Me.LabelEta.TabIndex = 8
        Me.LabelEta.Text = "Età"
        'TextBoxDataNascita
        Me.TextBoxDataNascita.Location = New System.Drawing.Point(53, 97)
        Me.TextBoxDataNascita.MaxLength = 0
        Me.TextBoxDataNascita.Name = "TextBoxDataNascita"
        Me.TextBoxDataNascita.ReadOnly = True
        Me.TextBoxDataNascita.Size = New System.Drawing.Size(78, 20)
        Me.TextBoxDataNascita.TabIndex = 2
        'LabelDataNascita
        Me.LabelDataNascita.AutoSize = True
        Me.LabelDataNascita.Location = New System.Drawing.Point(53, 81)
        Me.LabelDataNascita.Name = "LabelDataNascita"
        Me.LabelDataNascita.Size = New System.Drawing.Size(78, 13)
        Me.LabelDataNascita.TabIndex = 6
        Me.LabelDataNascita.Text = "Data di nascita"
        'TextBoxSesso
        Me.TextBoxSesso.Location = New System.Drawing.Point(4, 97)
        Me.TextBoxSesso.MaxLength = 0
        Me.TextBoxSesso.Name = "TextBoxSesso"
        Me.TextBoxSesso.ReadOnly = True
        Me.TextBoxSesso.Size = New System.Drawing.Size(35, 20)
        Me.TextBoxSesso.TabIndex = 1
        'LabelSesso
        Me.LabelSesso.AutoSize = True
        Me.LabelSesso.Location = New System.Drawing.Point(4, 81)
        Me.LabelSesso.Name = "LabelSesso"
        Me.LabelSesso.Size = New System.Drawing.Size(36, 13)
        Me.LabelSesso.TabIndex = 4
        Me.LabelSesso.Text = "Sesso"
        'TextBoxNome
        Me.TextBoxNome.Location = New System.Drawing.Point(4, 17)
        Me.TextBoxNome.MaxLength = 0
        Me.TextBoxNome.Name = "TextBoxNome"
        Me.TextBoxNome.ReadOnly = True
        Me.TextBoxNome.Size = New System.Drawing.Size(388, 20)
        Me.TextBoxNome.TabIndex = 0
        'LabelNome
        Me.LabelNome.AutoSize = True
        Me.LabelNome.Location = New System.Drawing.Point(4, 1)
        Me.LabelNome.Name = "LabelNome"
        Me.LabelNome.Size = New System.Drawing.Size(60, 13)
        Me.LabelNome.TabIndex = 2
        Me.LabelNome.Text = "Nominativo"
        'TabControl2
        Me.TabControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl2.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl2.Controls.Add(Me.TabSemafori)
        Me.TabControl2.Controls.Add(Me.TabProtocollo)
        Me.TabControl2.Controls.Add(Me.TabProgrammazione)
        Me.TabControl2.Controls.Add(Me.TabIdoneita)
        Me.TabControl2.Location = New System.Drawing.Point(433, 3)
        Me.TabControl2.Multiline = True
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(575, 363)
        Me.TabControl2.TabIndex = 69
        'TabSemafori
        Me.TabSemafori.AutoScroll = True
        Me.TabSemafori.Controls.Add(Me.Label_SD_04)
        Me.TabSemafori.Controls.Add(Me.PictureBox_SD_04)
        Me.TabSemafori.Controls.Add(Me.Label_SD_03)
        Me.TabSemafori.Controls.Add(Me.PictureBox_SD_03)
        Me.TabSemafori.Controls.Add(Me.LabelSemafori)
        Me.TabSemafori.Controls.Add(Me.Label_SN_16)
        Me.TabSemafori.Controls.Add(Me.PictureBox_SN_16)
        Me.TabSemafori.Controls.Add(Me.Label_SN_15)
        Me.TabSemafori.Controls.Add(Me.PictureBox_SN_15)
        Me.TabSemafori.Controls.Add(Me.Label_SN_14)
        Me.TabSemafori.Controls.Add(Me.PictureBox_SN_14)
        Me.TabSemafori.Controls.Add(Me.Label_SD_02)
        Me.TabSemafori.Controls.Add(Me.PictureBox_SD_02)
        Me.TabSemafori.Controls.Add(Me.Label_SD_01)
        Me.TabSemafori.Controls.Add(Me.PictureBox_SD_01)
        Me.TabSemafori.Controls.Add(Me.Label_SN_13)
        Me.TabSemafori.Controls.Add(Me.PictureBox_SN_13)
        Me.TabSemafori.Controls.Add(Me.Label_SN_11)
        Me.TabSemafori.Controls.Add(Me.PictureBox_SN_11)
        Me.TabSemafori.Controls.Add(Me.Label_SN_10)
        Me.TabSemafori.Controls.Add(Me.PictureBox_SN_10)
        Me.TabSemafori.Controls.Add(Me.Label_SN_09)
        Me.TabSemafori.Controls.Add(Me.PictureBox_SN_09)
        Me.TabSemafori.Controls.Add(Me.Label_SN_08)
        Me.TabSemafori.Controls.Add(Me.PictureBox_SN_08)
        Me.TabSemafori.Controls.Add(Me.Label_SN_07)
        Me.TabSemafori.Controls.Add(Me.PictureBox_SN_07)
        Me.TabSemafori.Controls.Add(Me.Label_SN_06)
        Me.TabSemafori.Controls.Add(Me.PictureBox_SN_06)
        Me.TabSemafori.Controls.Add(Me.Label_SN_05)
        Me.TabSemafori.Controls.Add(Me.PictureBox_SN_05)
        Me.TabSemafori.Controls.Add(Me.Label_SN_04)
        Me.TabSemafori.Controls.Add(Me.PictureBox_SN_04)
        Me.TabSemafori.Controls.Add(Me.Label_SN_03)
        Me.TabSemafori.Controls.Add(Me.PictureBox_SN_03)
        Me.TabSemafori.Controls.Add(Me.Label_SN_02)
        Me.TabSemafori.Controls.Add(Me.PictureBox_SN_02)
        Me.TabSemafori.Controls.Add(Me.Label_SN_01)
        Me.TabSemafori.Controls.Add(Me.PictureBox_SN_01)
        Me.TabSemafori.Controls.Add(Me.Label_SA_03)
        Me.TabSemafori.Controls.Add(Me.PictureBox_SA_03)
        Me.TabSemafori.Controls.Add(Me.Label_SA_02)
        Me.TabSemafori.Controls.Add(Me.PictureBox_SA_02)
        Me.TabSemafori.Controls.Add(Me.Label_SA_01)
        Me.TabSemafori.Controls.Add(Me.PictureBox_SA_01)
        Me.TabSemafori.Location = New System.Drawing.Point(4, 25)
        Me.TabSemafori.Name = "TabSemafori"
        Me.TabSemafori.Padding = New System.Windows.Forms.Padding(3)
        Me.TabSemafori.Size = New System.Drawing.Size(567, 334)
        Me.TabSemafori.TabIndex = 0
        Me.TabSemafori.Text = "Semafori"
        Me.TabSemafori.UseVisualStyleBackColor = True
        'Label_SD_03
        Me.Label_SD_03.AutoSize = True
        Me.Label_SD_03.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Label_SD_03.Location = New System.Drawing.Point(309, 313)
        Me.Label_SD_03.Name = "Label_SD_03"
        Me.Label_SD_03.Size = New System.Drawing.Size(94, 13)
        Me.Label_SD_03.TabIndex = 76
        Me.Label_SD_03.Text = "_ _ _ _ _ _ _ _ _ _"
        'PictureBox_SD_03
        Me.PictureBox_SD_03.Image = My.Resources.Resources.neutro
        Me.PictureBox_SD_03.Location = New System.Drawing.Point(268, 306)
        Me.PictureBox_SD_03.Name = "PictureBox_SD_03"
        Me.PictureBox_SD_03.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox_SD_03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_SD_03.TabIndex = 75
        Me.PictureBox_SD_03.TabStop = False
        'LabelSemafori
        Me.LabelSemafori.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSemafori.ForeColor = System.Drawing.Color.Blue
        Me.LabelSemafori.Location = New System.Drawing.Point(505, 13)
        Me.LabelSemafori.Name = "LabelSemafori"
        Me.LabelSemafori.Size = New System.Drawing.Size(56, 18)
        Me.LabelSemafori.TabIndex = 74
        Me.LabelSemafori.Text = "semafori"
        Me.LabelSemafori.TextAlign = System.Drawing.ContentAlignment.TopRight
        'Label_SN_16
        Me.Label_SN_16.AutoSize = True
        Me.Label_SN_16.Location = New System.Drawing.Point(44, 253)
        Me.Label_SN_16.Name = "Label_SN_16"
        Me.Label_SN_16.Size = New System.Drawing.Size(67, 13)
        Me.Label_SN_16.TabIndex = 44
        Me.Label_SN_16.Text = "Vaccinazioni"
        'PictureBox_SN_16
        Me.PictureBox_SN_16.Image = My.Resources.Resources.neutro
        Me.PictureBox_SN_16.Location = New System.Drawing.Point(3, 246)
        Me.PictureBox_SN_16.Name = "PictureBox_SN_16"
        Me.PictureBox_SN_16.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox_SN_16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_SN_16.TabIndex = 43
        Me.PictureBox_SN_16.TabStop = False
        'Label_SN_15
        Me.Label_SN_15.AutoSize = True
        Me.Label_SN_15.Location = New System.Drawing.Point(44, 133)
        Me.Label_SN_15.Name = "Label_SN_15"
        Me.Label_SN_15.Size = New System.Drawing.Size(91, 13)
        Me.Label_SN_15.TabIndex = 42
        Me.Label_SN_15.Text = "Patologie infettive"
        'PictureBox_SN_15
        Me.PictureBox_SN_15.Image = My.Resources.Resources.neutro
        Me.PictureBox_SN_15.Location = New System.Drawing.Point(3, 126)
        Me.PictureBox_SN_15.Name = "PictureBox_SN_15"
        Me.PictureBox_SN_15.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox_SN_15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_SN_15.TabIndex = 41
        Me.PictureBox_SN_15.TabStop = False
        'Label_SN_14
        Me.Label_SN_14.AutoSize = True
        Me.Label_SN_14.Location = New System.Drawing.Point(309, 103)
        Me.Label_SN_14.Name = "Label_SN_14"
        Me.Label_SN_14.Size = New System.Drawing.Size(99, 13)
        Me.Label_SN_14.TabIndex = 40
        Me.Label_SN_14.Text = "Patologie polmonari"
        'PictureBox_SN_14
        Me.PictureBox_SN_14.Image = My.Resources.Resources.neutro
        Me.PictureBox_SN_14.Location = New System.Drawing.Point(268, 96)
        Me.PictureBox_SN_14.Name = "PictureBox_SN_14"
        Me.PictureBox_SN_14.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox_SN_14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_SN_14.TabIndex = 39
        Me.PictureBox_SN_14.TabStop = False
        'Label_SD_02
        Me.Label_SD_02.AutoSize = True
        Me.Label_SD_02.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Label_SD_02.Location = New System.Drawing.Point(44, 313)
        Me.Label_SD_02.Name = "Label_SD_02"
        Me.Label_SD_02.Size = New System.Drawing.Size(94, 13)
        Me.Label_SD_02.TabIndex = 38
        Me.Label_SD_02.Text = "_ _ _ _ _ _ _ _ _ _"
        'PictureBox_SD_02
        Me.PictureBox_SD_02.Image = My.Resources.Resources.neutro
        Me.PictureBox_SD_02.Location = New System.Drawing.Point(3, 306)
        Me.PictureBox_SD_02.Name = "PictureBox_SD_02"
        Me.PictureBox_SD_02.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox_SD_02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_SD_02.TabIndex = 37
        Me.PictureBox_SD_02.TabStop = False
        'Label_SD_01
        Me.Label_SD_01.AutoSize = True
        Me.Label_SD_01.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_SD_01.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Label_SD_01.Location = New System.Drawing.Point(309, 283)
        Me.Label_SD_01.Name = "Label_SD_01"
        Me.Label_SD_01.Size = New System.Drawing.Size(94, 13)
        Me.Label_SD_01.TabIndex = 36
        Me.Label_SD_01.Text = "_ _ _ _ _ _ _ _ _ _"
        'PictureBox_SD_01
        Me.PictureBox_SD_01.Image = My.Resources.Resources.neutro
        Me.PictureBox_SD_01.Location = New System.Drawing.Point(268, 276)
        Me.PictureBox_SD_01.Name = "PictureBox_SD_01"
        Me.PictureBox_SD_01.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox_SD_01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_SD_01.TabIndex = 35
        Me.PictureBox_SD_01.TabStop = False
        'Label_SN_13
        Me.Label_SN_13.AutoSize = True
        Me.Label_SN_13.Location = New System.Drawing.Point(44, 223)
        Me.Label_SN_13.Name = "Label_SN_13"
        Me.Label_SN_13.Size = New System.Drawing.Size(99, 13)
        Me.Label_SN_13.TabIndex = 34
        Me.Label_SN_13.Text = "MP/Inf. riconosciuti"
        'PictureBox_SN_13
        Me.PictureBox_SN_13.Image = My.Resources.Resources.neutro
        Me.PictureBox_SN_13.Location = New System.Drawing.Point(3, 216)
        Me.PictureBox_SN_13.Name = "PictureBox_SN_13"
        Me.PictureBox_SN_13.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox_SN_13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_SN_13.TabIndex = 33
        Me.PictureBox_SN_13.TabStop = False
        'Label_SN_11
        Me.Label_SN_11.AutoSize = True
        Me.Label_SN_11.Location = New System.Drawing.Point(309, 193)
        Me.Label_SN_11.Name = "Label_SN_11"
        Me.Label_SN_11.Size = New System.Drawing.Size(62, 13)
        Me.Label_SN_11.TabIndex = 30
        Me.Label_SN_11.Text = "Allergopatie"
        'PictureBox_SN_11
        Me.PictureBox_SN_11.Image = My.Resources.Resources.neutro
        Me.PictureBox_SN_11.Location = New System.Drawing.Point(268, 186)
        Me.PictureBox_SN_11.Name = "PictureBox_SN_11"
        Me.PictureBox_SN_11.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox_SN_11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_SN_11.TabIndex = 29
        Me.PictureBox_SN_11.TabStop = False
        'Label_SN_10
        Me.Label_SN_10.AutoSize = True
        Me.Label_SN_10.Location = New System.Drawing.Point(309, 223)
        Me.Label_SN_10.Name = "Label_SN_10"
        Me.Label_SN_10.Size = New System.Drawing.Size(109, 13)
        Me.Label_SN_10.TabIndex = 28
        Me.Label_SN_10.Text = "Invalido civile => 60%"
        'PictureBox_SN_10
        Me.PictureBox_SN_10.Image = My.Resources.Resources.neutro
        Me.PictureBox_SN_10.Location = New System.Drawing.Point(268, 216)
        Me.PictureBox_SN_10.Name = "PictureBox_SN_10"
        Me.PictureBox_SN_10.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox_SN_10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_SN_10.TabIndex = 27
        Me.PictureBox_SN_10.TabStop = False
        'Label_SN_09
        Me.Label_SN_09.AutoSize = True
        Me.Label_SN_09.Location = New System.Drawing.Point(44, 193)
        Me.Label_SN_09.Name = "Label_SN_09"
        Me.Label_SN_09.Size = New System.Drawing.Size(83, 13)
        Me.Label_SN_09.TabIndex = 26
        Me.Label_SN_09.Text = "Allergia al lattice"
        'PictureBox_SN_09
        Me.PictureBox_SN_09.Image = My.Resources.Resources.neutro
        Me.PictureBox_SN_09.Location = New System.Drawing.Point(3, 186)
        Me.PictureBox_SN_09.Name = "PictureBox_SN_09"
        Me.PictureBox_SN_09.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox_SN_09.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_SN_09.TabIndex = 25
        Me.PictureBox_SN_09.TabStop = False
        'Label_SN_08
        Me.Label_SN_08.AutoSize = True
        Me.Label_SN_08.Location = New System.Drawing.Point(309, 133)
        Me.Label_SN_08.Name = "Label_SN_08"
        Me.Label_SN_08.Size = New System.Drawing.Size(113, 13)
        Me.Label_SN_08.TabIndex = 24
        Me.Label_SN_08.Text = "Patologie psichiatriche"
        'PictureBox_SN_08
        Me.PictureBox_SN_08.Image = My.Resources.Resources.neutro
        Me.PictureBox_SN_08.Location = New System.Drawing.Point(268, 126)
        Me.PictureBox_SN_08.Name = "PictureBox_SN_08"
        Me.PictureBox_SN_08.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox_SN_08.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_SN_08.TabIndex = 23
        Me.PictureBox_SN_08.TabStop = False
        'Label_SN_07
        Me.Label_SN_07.AutoSize = True
        Me.Label_SN_07.Location = New System.Drawing.Point(309, 43)
        Me.Label_SN_07.Name = "Label_SN_07"
        Me.Label_SN_07.Size = New System.Drawing.Size(174, 13)
        Me.Label_SN_07.TabIndex = 22
        Me.Label_SN_07.Text = "Patologie sovraccarico arti superiori"
        'PictureBox_SN_07
        Me.PictureBox_SN_07.Image = My.Resources.Resources.neutro
        Me.PictureBox_SN_07.Location = New System.Drawing.Point(268, 36)
        Me.PictureBox_SN_07.Name = "PictureBox_SN_07"
        Me.PictureBox_SN_07.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox_SN_07.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_SN_07.TabIndex = 21
        Me.PictureBox_SN_07.TabStop = False
        'Label_SN_06
        Me.Label_SN_06.AutoSize = True
        Me.Label_SN_06.Location = New System.Drawing.Point(44, 43)
        Me.Label_SN_06.Name = "Label_SN_06"
        Me.Label_SN_06.Size = New System.Drawing.Size(106, 13)
        Me.Label_SN_06.TabIndex = 20
        Me.Label_SN_06.Text = "Patologie del rachide"
        'PictureBox_SN_06
        Me.PictureBox_SN_06.Image = My.Resources.Resources.neutro
        Me.PictureBox_SN_06.Location = New System.Drawing.Point(3, 36)
        Me.PictureBox_SN_06.Name = "PictureBox_SN_06"
        Me.PictureBox_SN_06.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox_SN_06.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_SN_06.TabIndex = 19
        Me.PictureBox_SN_06.TabStop = False
        'Label_SN_05
        Me.Label_SN_05.AutoSize = True
        Me.Label_SN_05.Location = New System.Drawing.Point(309, 253)
        Me.Label_SN_05.Name = "Label_SN_05"
        Me.Label_SN_05.Size = New System.Drawing.Size(189, 13)
        Me.Label_SN_05.TabIndex = 18
        Me.Label_SN_05.Text = "Tubercolosi (ITBL, pregressa, in corso)"
        'PictureBox_SN_05
        Me.PictureBox_SN_05.Image = My.Resources.Resources.neutro
        Me.PictureBox_SN_05.Location = New System.Drawing.Point(268, 246)
        Me.PictureBox_SN_05.Name = "PictureBox_SN_05"
        Me.PictureBox_SN_05.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox_SN_05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_SN_05.TabIndex = 17
        Me.PictureBox_SN_05.TabStop = False
        'Label_SN_04
        Me.Label_SN_04.AutoSize = True
        Me.Label_SN_04.Location = New System.Drawing.Point(44, 163)
        Me.Label_SN_04.Name = "Label_SN_04"
        Me.Label_SN_04.Size = New System.Drawing.Size(54, 13)
        Me.Label_SN_04.TabIndex = 16
        Me.Label_SN_04.Text = "Neoplasie"
        'PictureBox_SN_04
        Me.PictureBox_SN_04.Image = My.Resources.Resources.neutro
        Me.PictureBox_SN_04.Location = New System.Drawing.Point(3, 156)
        Me.PictureBox_SN_04.Name = "PictureBox_SN_04"
        Me.PictureBox_SN_04.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox_SN_04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_SN_04.TabIndex = 15
        Me.PictureBox_SN_04.TabStop = False
        'Label_SN_03
        Me.Label_SN_03.AutoSize = True
        Me.Label_SN_03.Location = New System.Drawing.Point(44, 103)
        Me.Label_SN_03.Name = "Label_SN_03"
        Me.Label_SN_03.Size = New System.Drawing.Size(56, 13)
        Me.Label_SN_03.TabIndex = 14
        Me.Label_SN_03.Text = "Nefropatie"
        'PictureBox_SN_03
        Me.PictureBox_SN_03.Image = My.Resources.Resources.neutro
        Me.PictureBox_SN_03.Location = New System.Drawing.Point(3, 96)
        Me.PictureBox_SN_03.Name = "PictureBox_SN_03"
        Me.PictureBox_SN_03.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox_SN_03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_SN_03.TabIndex = 13
        Me.PictureBox_SN_03.TabStop = False
        'Label_SN_02
        Me.Label_SN_02.AutoSize = True
        Me.Label_SN_02.Location = New System.Drawing.Point(309, 73)
        Me.Label_SN_02.Name = "Label_SN_02"
        Me.Label_SN_02.Size = New System.Drawing.Size(60, 13)
        Me.Label_SN_02.TabIndex = 12
        Me.Label_SN_02.Text = "Cardiopatie"
        'PictureBox_SN_02
        Me.PictureBox_SN_02.Image = My.Resources.Resources.neutro
        Me.PictureBox_SN_02.Location = New System.Drawing.Point(268, 66)
        Me.PictureBox_SN_02.Name = "PictureBox_SN_02"
        Me.PictureBox_SN_02.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox_SN_02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_SN_02.TabIndex = 11
        Me.PictureBox_SN_02.TabStop = False
        'Label_SN_01
        Me.Label_SN_01.AutoSize = True
        Me.Label_SN_01.Location = New System.Drawing.Point(44, 73)
        Me.Label_SN_01.Name = "Label_SN_01"
        Me.Label_SN_01.Size = New System.Drawing.Size(58, 13)
        Me.Label_SN_01.TabIndex = 10
        Me.Label_SN_01.Text = "Epatopatie"
        'PictureBox_SN_01
        Me.PictureBox_SN_01.Image = My.Resources.Resources.neutro
        Me.PictureBox_SN_01.Location = New System.Drawing.Point(3, 66)
        Me.PictureBox_SN_01.Name = "PictureBox_SN_01"
        Me.PictureBox_SN_01.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox_SN_01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_SN_01.TabIndex = 9
        Me.PictureBox_SN_01.TabStop = False
        'Label_SA_03
        Me.Label_SA_03.AutoSize = True
        Me.Label_SA_03.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_SA_03.Location = New System.Drawing.Point(44, 13)
        Me.Label_SA_03.Name = "Label_SA_03"
        Me.Label_SA_03.Size = New System.Drawing.Size(53, 13)
        Me.Label_SA_03.TabIndex = 8
        Me.Label_SA_03.Text = "Idoneità"
        'PictureBox_SA_03
        Me.PictureBox_SA_03.Image = My.Resources.Resources.neutro
        Me.PictureBox_SA_03.Location = New System.Drawing.Point(3, 6)
        Me.PictureBox_SA_03.Name = "PictureBox_SA_03"
        Me.PictureBox_SA_03.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox_SA_03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_SA_03.TabIndex = 7
        Me.PictureBox_SA_03.TabStop = False
        'Label_SA_02
        Me.Label_SA_02.AutoSize = True
        Me.Label_SA_02.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_SA_02.Location = New System.Drawing.Point(309, 13)
        Me.Label_SA_02.Name = "Label_SA_02"
        Me.Label_SA_02.Size = New System.Drawing.Size(115, 13)
        Me.Label_SA_02.TabIndex = 6
        Me.Label_SA_02.Text = "Prossime scadenze"
        'PictureBox_SA_02
        Me.PictureBox_SA_02.Image = My.Resources.Resources.neutro
        Me.PictureBox_SA_02.Location = New System.Drawing.Point(268, 6)
        Me.PictureBox_SA_02.Name = "PictureBox_SA_02"
        Me.PictureBox_SA_02.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox_SA_02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_SA_02.TabIndex = 5
        Me.PictureBox_SA_02.TabStop = False
        'Label_SA_01
        Me.Label_SA_01.AutoSize = True
        Me.Label_SA_01.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_SA_01.Location = New System.Drawing.Point(44, 283)
        Me.Label_SA_01.Name = "Label_SA_01"
        Me.Label_SA_01.Size = New System.Drawing.Size(29, 13)
        Me.Label_SA_01.TabIndex = 4
        Me.Label_SA_01.Text = "BMI"
        'PictureBox_SA_01
        Me.PictureBox_SA_01.Image = My.Resources.Resources.neutro
        Me.PictureBox_SA_01.Location = New System.Drawing.Point(3, 276)
        Me.PictureBox_SA_01.Name = "PictureBox_SA_01"
        Me.PictureBox_SA_01.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox_SA_01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_SA_01.TabIndex = 1
        Me.PictureBox_SA_01.TabStop = False
        'TabProtocollo
        Me.TabProtocollo.AutoScroll = True
        Me.TabProtocollo.Controls.Add(Me.LabelPeriodo)
        Me.TabProtocollo.Controls.Add(Me.DataGridViewProtocollo)
        Me.TabProtocollo.Controls.Add(Me.DataGridViewRischi)
        Me.TabProtocollo.Controls.Add(Me.LabelProtocollo)
        Me.TabProtocollo.Controls.Add(Me.LabelRischi)
        Me.TabProtocollo.Location = New System.Drawing.Point(4, 25)
        Me.TabProtocollo.Name = "TabProtocollo"
        Me.TabProtocollo.Padding = New System.Windows.Forms.Padding(3)
        Me.TabProtocollo.Size = New System.Drawing.Size(567, 334)
        Me.TabProtocollo.TabIndex = 1
        Me.TabProtocollo.Text = "Protocollo"
        Me.TabProtocollo.UseVisualStyleBackColor = True
        'LabelPeriodo
        Me.LabelPeriodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPeriodo.ForeColor = System.Drawing.Color.Blue
        Me.LabelPeriodo.Location = New System.Drawing.Point(6, 217)
        Me.LabelPeriodo.Name = "LabelPeriodo"
        Me.LabelPeriodo.Size = New System.Drawing.Size(84, 16)
        Me.LabelPeriodo.TabIndex = 73
        Me.LabelPeriodo.Text = "periodo"
        Me.LabelPeriodo.TextAlign = System.Drawing.ContentAlignment.TopRight
        'DataGridViewProtocollo
        Me.DataGridViewProtocollo.AllowUserToAddRows = False
        Me.DataGridViewProtocollo.AllowUserToDeleteRows = False
        Me.DataGridViewProtocollo.AllowUserToOrderColumns = True
        Me.DataGridViewProtocollo.AllowUserToResizeRows = False
        Me.DataGridViewProtocollo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataGridViewProtocollo.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewProtocollo.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridViewProtocollo.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DataGridViewProtocollo.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DataGridViewProtocollo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewProtocollo.Location = New System.Drawing.Point(96, 142)
        Me.DataGridViewProtocollo.Name = "DataGridViewProtocollo"
        Me.DataGridViewProtocollo.ReadOnly = True
        Me.DataGridViewProtocollo.Size = New System.Drawing.Size(449, 186)
        Me.DataGridViewProtocollo.TabIndex = 72
        'DataGridViewRischi
        Me.DataGridViewRischi.AllowUserToAddRows = False
        Me.DataGridViewRischi.AllowUserToDeleteRows = False
        Me.DataGridViewRischi.AllowUserToOrderColumns = True
        Me.DataGridViewRischi.AllowUserToResizeRows = False
        Me.DataGridViewRischi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridViewRischi.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewRischi.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridViewRischi.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DataGridViewRischi.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DataGridViewRischi.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewRischi.Location = New System.Drawing.Point(96, 6)
        Me.DataGridViewRischi.Name = "DataGridViewRischi"
        Me.DataGridViewRischi.ReadOnly = True
        Me.DataGridViewRischi.Size = New System.Drawing.Size(449, 130)
        Me.DataGridViewRischi.TabIndex = 71
        'LabelProtocollo
        Me.LabelProtocollo.Location = New System.Drawing.Point(3, 142)
        Me.LabelProtocollo.Name = "LabelProtocollo"
        Me.LabelProtocollo.Size = New System.Drawing.Size(88, 75)
        Me.LabelProtocollo.TabIndex = 70
        Me.LabelProtocollo.Text = "Protocollo esami e visite"
        Me.LabelProtocollo.TextAlign = System.Drawing.ContentAlignment.TopRight
        'LabelRischi
        Me.LabelRischi.Location = New System.Drawing.Point(3, 6)
        Me.LabelRischi.Name = "LabelRischi"
        Me.LabelRischi.Size = New System.Drawing.Size(88, 75)
        Me.LabelRischi.TabIndex = 69
        Me.LabelRischi.Text = "Rischi"
        Me.LabelRischi.TextAlign = System.Drawing.ContentAlignment.TopRight
        'TabProgrammazione
        Me.TabProgrammazione.Controls.Add(Me.DataGridViewProgrammazione)
        Me.TabProgrammazione.Location = New System.Drawing.Point(4, 25)
        Me.TabProgrammazione.Name = "TabProgrammazione"
        Me.TabProgrammazione.Size = New System.Drawing.Size(567, 334)
        Me.TabProgrammazione.TabIndex = 2
        Me.TabProgrammazione.Text = "Programmazione"
        Me.TabProgrammazione.UseVisualStyleBackColor = True
        'DataGridViewProgrammazione
        Me.DataGridViewProgrammazione.AllowUserToAddRows = False
        Me.DataGridViewProgrammazione.AllowUserToDeleteRows = False
        Me.DataGridViewProgrammazione.AllowUserToOrderColumns = True
        Me.DataGridViewProgrammazione.AllowUserToResizeRows = False
        Me.DataGridViewProgrammazione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridViewProgrammazione.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewProgrammazione.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridViewProgrammazione.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DataGridViewProgrammazione.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DataGridViewProgrammazione.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewProgrammazione.Location = New System.Drawing.Point(12, 6)
        Me.DataGridViewProgrammazione.Name = "DataGridViewProgrammazione"
        Me.DataGridViewProgrammazione.ReadOnly = True
        Me.DataGridViewProgrammazione.Size = New System.Drawing.Size(533, 325)
        Me.DataGridViewProgrammazione.TabIndex = 72
        'TabIdoneita
        Me.TabIdoneita.Controls.Add(Me.TextBoxIdoneita)
        Me.TabIdoneita.Location = New System.Drawing.Point(4, 25)
        Me.TabIdoneita.Name = "TabIdoneita"
        Me.TabIdoneita.Size = New System.Drawing.Size(567, 334)
        Me.TabIdoneita.TabIndex = 3
        Me.TabIdoneita.Text = "Idoneità alla mansione specifica"
        Me.TabIdoneita.UseVisualStyleBackColor = True
        'TextBoxIdoneita
        Me.TextBoxIdoneita.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TextBoxIdoneita.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxIdoneita.Location = New System.Drawing.Point(12, 6)
        Me.TextBoxIdoneita.MaxLength = 0
        Me.TextBoxIdoneita.Multiline = True
        Me.TextBoxIdoneita.Name = "TextBoxIdoneita"
        Me.TextBoxIdoneita.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxIdoneita.Size = New System.Drawing.Size(533, 325)
        Me.TextBoxIdoneita.TabIndex = 4
        'TabControl1
        Me.TabControl1.Controls.Add(Me.TabVisite)
        Me.TabControl1.Controls.Add(Me.TabGiudizi)
        Me.TabControl1.Controls.Add(Me.TabEsami)
        Me.TabControl1.Controls.Add(Me.TabAnamLav)
        Me.TabControl1.Controls.Add(Me.TabAnamPat)
        Me.TabControl1.Controls.Add(Me.TabAnamFis)
        Me.TabControl1.Controls.Add(Me.TabAnamFam)
        Me.TabControl1.Controls.Add(Me.TabVaccinazioni)
        Me.TabControl1.Controls.Add(Me.TabAccertamenti)
        Me.TabControl1.Controls.Add(Me.TabInfortuni)
        Me.TabControl1.Controls.Add(Me.TabAnagrafica)
        Me.TabControl1.Controls.Add(Me.TabAllegati)
        Me.TabControl1.Controls.Add(Me.TabNote)
        Me.TabControl1.Controls.Add(Me.TabDiario)
        Me.TabControl1.Controls.Add(Me.TabStampe)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.ShowToolTips = True
        Me.TabControl1.Size = New System.Drawing.Size(1008, 236)
        Me.TabControl1.TabIndex = 0
        'TabVisite
        Me.TabVisite.AutoScroll = True
        Me.TabVisite.Controls.Add(Me.ButtonPrint_12)
        Me.TabVisite.Controls.Add(Me.DataGridElenco_12)
        Me.TabVisite.Controls.Add(Me.ButtonApri_12)
        Me.TabVisite.Controls.Add(Me.ButtonAdd_12)
        Me.TabVisite.Controls.Add(Me.ButtonCerca_12)
        Me.TabVisite.Controls.Add(Me.TextBoxCerca_12)
        Me.TabVisite.Controls.Add(Me.RadioButtonTutti_12)
        Me.TabVisite.Controls.Add(Me.RadioButtonRimossi_12)
        Me.TabVisite.Controls.Add(Me.RadioButtonAttivi_12)
        Me.TabVisite.Location = New System.Drawing.Point(4, 22)
        Me.TabVisite.Name = "TabVisite"
        Me.TabVisite.Size = New System.Drawing.Size(1000, 210)
        Me.TabVisite.TabIndex = 12
        Me.TabVisite.Text = "Visite"
        Me.TabVisite.UseVisualStyleBackColor = True
        'ButtonPrint_12
        Me.ButtonPrint_12.Image = CType(resources.GetObject("ButtonPrint_12.Image"), System.Drawing.Image)
        Me.ButtonPrint_12.Location = New System.Drawing.Point(112, 110)
        Me.ButtonPrint_12.Name = "ButtonPrint_12"
        Me.ButtonPrint_12.Size = New System.Drawing.Size(27, 23)
        Me.ButtonPrint_12.TabIndex = 7
        Me.ButtonPrint_12.UseVisualStyleBackColor = True
        'DataGridElenco_12
        Me.DataGridElenco_12.AllowUserToAddRows = False
        Me.DataGridElenco_12.AllowUserToDeleteRows = False
        Me.DataGridElenco_12.AllowUserToOrderColumns = True
        Me.DataGridElenco_12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataGridElenco_12.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridElenco_12.Location = New System.Drawing.Point(145, 6)
        Me.DataGridElenco_12.Name = "DataGridElenco_12"
        Me.DataGridElenco_12.Size = New System.Drawing.Size(833, 200)
        Me.DataGridElenco_12.TabIndex = 23
        'ButtonApri_12
        Me.ButtonApri_12.Image = CType(resources.GetObject("ButtonApri_12.Image"), System.Drawing.Image)
        Me.ButtonApri_12.Location = New System.Drawing.Point(112, 36)
        Me.ButtonApri_12.Name = "ButtonApri_12"
        Me.ButtonApri_12.Size = New System.Drawing.Size(27, 23)
        Me.ButtonApri_12.TabIndex = 5
        Me.ButtonApri_12.UseVisualStyleBackColor = True
        'ButtonAdd_12
        Me.ButtonAdd_12.Image = CType(resources.GetObject("ButtonAdd_12.Image"), System.Drawing.Image)
        Me.ButtonAdd_12.Location = New System.Drawing.Point(112, 7)
        Me.ButtonAdd_12.Name = "ButtonAdd_12"
        Me.ButtonAdd_12.Size = New System.Drawing.Size(27, 23)
        Me.ButtonAdd_12.TabIndex = 4
        Me.ButtonAdd_12.UseVisualStyleBackColor = True
        'ButtonCerca_12
        Me.ButtonCerca_12.Image = CType(resources.GetObject("ButtonCerca_12.Image"), System.Drawing.Image)
        Me.ButtonCerca_12.Location = New System.Drawing.Point(112, 73)
        Me.ButtonCerca_12.Name = "ButtonCerca_12"
        Me.ButtonCerca_12.Size = New System.Drawing.Size(27, 20)
        Me.ButtonCerca_12.TabIndex = 6
        Me.ButtonCerca_12.UseVisualStyleBackColor = True
        'TextBoxCerca_12
        Me.TextBoxCerca_12.Location = New System.Drawing.Point(6, 73)
        Me.TextBoxCerca_12.Name = "TextBoxCerca_12"
        Me.TextBoxCerca_12.Size = New System.Drawing.Size(106, 20)
        Me.TextBoxCerca_12.TabIndex = 3
        'RadioButtonTutti_12
        Me.RadioButtonTutti_12.AutoSize = True
        Me.RadioButtonTutti_12.Location = New System.Drawing.Point(6, 50)
        Me.RadioButtonTutti_12.Name = "RadioButtonTutti_12"
        Me.RadioButtonTutti_12.Size = New System.Drawing.Size(46, 17)
        Me.RadioButtonTutti_12.TabIndex = 2
        Me.RadioButtonTutti_12.Text = "Tutti"
        Me.RadioButtonTutti_12.UseVisualStyleBackColor = True
        'RadioButtonRimossi_12
        Me.RadioButtonRimossi_12.AutoSize = True
        Me.RadioButtonRimossi_12.Location = New System.Drawing.Point(6, 27)
        Me.RadioButtonRimossi_12.Name = "RadioButtonRimossi_12"
        Me.RadioButtonRimossi_12.Size = New System.Drawing.Size(80, 17)
        Me.RadioButtonRimossi_12.TabIndex = 1
        Me.RadioButtonRimossi_12.Text = "Solo rimossi"
        Me.RadioButtonRimossi_12.UseVisualStyleBackColor = True
        'RadioButtonAttivi_12
        Me.RadioButtonAttivi_12.AutoSize = True
        Me.RadioButtonAttivi_12.Checked = True
        Me.RadioButtonAttivi_12.Location = New System.Drawing.Point(6, 4)
        Me.RadioButtonAttivi_12.Name = "RadioButtonAttivi_12"
        Me.RadioButtonAttivi_12.Size = New System.Drawing.Size(71, 17)
        Me.RadioButtonAttivi_12.TabIndex = 0
        Me.RadioButtonAttivi_12.TabStop = True
        Me.RadioButtonAttivi_12.Text = "Solo attivi"
        Me.RadioButtonAttivi_12.UseVisualStyleBackColor = True
        'TabGiudizi
        Me.TabGiudizi.AutoScroll = True
        Me.TabGiudizi.Controls.Add(Me.DataGridElenco_8)
        Me.TabGiudizi.Controls.Add(Me.TextBoxCerca_8)
        Me.TabGiudizi.Controls.Add(Me.RadioButtonTutti_8)
        Me.TabGiudizi.Controls.Add(Me.RadioButtonRimossi_8)
        Me.TabGiudizi.Controls.Add(Me.RadioButtonAttivi_8)
        Me.TabGiudizi.Controls.Add(Me.ButtonApri_8)
        Me.TabGiudizi.Controls.Add(Me.ButtonAdd_8)
        Me.TabGiudizi.Controls.Add(Me.ButtonCerca_8)
        Me.TabGiudizi.Location = New System.Drawing.Point(4, 22)
        Me.TabGiudizi.Name = "TabGiudizi"
        Me.TabGiudizi.Size = New System.Drawing.Size(1000, 210)
        Me.TabGiudizi.TabIndex = 8
        Me.TabGiudizi.Text = "Giudizi"
        Me.TabGiudizi.UseVisualStyleBackColor = True
        'DataGridElenco_8
        Me.DataGridElenco_8.AllowUserToAddRows = False
        Me.DataGridElenco_8.AllowUserToDeleteRows = False
        Me.DataGridElenco_8.AllowUserToOrderColumns = True
        Me.DataGridElenco_8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataGridElenco_8.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridElenco_8.Location = New System.Drawing.Point(145, 6)
        Me.DataGridElenco_8.Name = "DataGridElenco_8"
        Me.DataGridElenco_8.Size = New System.Drawing.Size(833, 200)
        Me.DataGridElenco_8.TabIndex = 23
        'TextBoxCerca_8
        Me.TextBoxCerca_8.Location = New System.Drawing.Point(6, 73)
        Me.TextBoxCerca_8.Name = "TextBoxCerca_8"
        Me.TextBoxCerca_8.Size = New System.Drawing.Size(106, 20)
        Me.TextBoxCerca_8.TabIndex = 3
        'RadioButtonTutti_8
        Me.RadioButtonTutti_8.AutoSize = True
        Me.RadioButtonTutti_8.Location = New System.Drawing.Point(6, 50)
        Me.RadioButtonTutti_8.Name = "RadioButtonTutti_8"
        Me.RadioButtonTutti_8.Size = New System.Drawing.Size(46, 17)
        Me.RadioButtonTutti_8.TabIndex = 2
        Me.RadioButtonTutti_8.Text = "Tutti"
        Me.RadioButtonTutti_8.UseVisualStyleBackColor = True
        'RadioButtonRimossi_8
        Me.RadioButtonRimossi_8.AutoSize = True
        Me.RadioButtonRimossi_8.Location = New System.Drawing.Point(6, 27)
        Me.RadioButtonRimossi_8.Name = "RadioButtonRimossi_8"
        Me.RadioButtonRimossi_8.Size = New System.Drawing.Size(80, 17)
        Me.RadioButtonRimossi_8.TabIndex = 1
        Me.RadioButtonRimossi_8.Text = "Solo rimossi"
        Me.RadioButtonRimossi_8.UseVisualStyleBackColor = True
        'RadioButtonAttivi_8
        Me.RadioButtonAttivi_8.AutoSize = True
        Me.RadioButtonAttivi_8.Checked = True
        Me.RadioButtonAttivi_8.Location = New System.Drawing.Point(6, 4)
        Me.RadioButtonAttivi_8.Name = "RadioButtonAttivi_8"
        Me.RadioButtonAttivi_8.Size = New System.Drawing.Size(71, 17)
        Me.RadioButtonAttivi_8.TabIndex = 0
        Me.RadioButtonAttivi_8.TabStop = True
        Me.RadioButtonAttivi_8.Text = "Solo attivi"
        Me.RadioButtonAttivi_8.UseVisualStyleBackColor = True
        'ButtonApri_8
        Me.ButtonApri_8.Image = CType(resources.GetObject("ButtonApri_8.Image"), System.Drawing.Image)
        Me.ButtonApri_8.Location = New System.Drawing.Point(112, 36)
        Me.ButtonApri_8.Name = "ButtonApri_8"
        Me.ButtonApri_8.Size = New System.Drawing.Size(27, 23)
        Me.ButtonApri_8.TabIndex = 5
        Me.ButtonApri_8.UseVisualStyleBackColor = True
        'ButtonAdd_8
        Me.ButtonAdd_8.Image = CType(resources.GetObject("ButtonAdd_8.Image"), System.Drawing.Image)
        Me.ButtonAdd_8.Location = New System.Drawing.Point(112, 7)
        Me.ButtonAdd_8.Name = "ButtonAdd_8"
        Me.ButtonAdd_8.Size = New System.Drawing.Size(27, 23)
        Me.ButtonAdd_8.TabIndex = 4
        Me.ButtonAdd_8.UseVisualStyleBackColor = True
        'ButtonCerca_8
        Me.ButtonCerca_8.Image = CType(resources.GetObject("ButtonCerca_8.Image"), System.Drawing.Image)
        Me.ButtonCerca_8.Location = New System.Drawing.Point(112, 73)
        Me.ButtonCerca_8.Name = "ButtonCerca_8"
        Me.ButtonCerca_8.Size = New System.Drawing.Size(27, 20)
        Me.ButtonCerca_8.TabIndex = 6
        Me.ButtonCerca_8.UseVisualStyleBackColor = True
        'TabEsami
        Me.TabEsami.AutoScroll = True
        Me.TabEsami.Controls.Add(Me.ButtonPrint_7)
        Me.TabEsami.Controls.Add(Me.DataGridElenco_7)
        Me.TabEsami.Controls.Add(Me.TextBoxCerca_7)
        Me.TabEsami.Controls.Add(Me.RadioButtonTutti_7)
        Me.TabEsami.Controls.Add(Me.RadioButtonRimossi_7)
        Me.TabEsami.Controls.Add(Me.RadioButtonAttivi_7)
        Me.TabEsami.Controls.Add(Me.ButtonApri_7)
        Me.TabEsami.Controls.Add(Me.ButtonAdd_7)
        Me.TabEsami.Controls.Add(Me.ButtonCerca_7)
        Me.TabEsami.Location = New System.Drawing.Point(4, 22)
        Me.TabEsami.Name = "TabEsami"
        Me.TabEsami.Size = New System.Drawing.Size(1000, 210)
        Me.TabEsami.TabIndex = 7
        Me.TabEsami.Text = "Esami"
        Me.TabEsami.UseVisualStyleBackColor = True
        'ButtonPrint_7
        Me.ButtonPrint_7.Image = CType(resources.GetObject("ButtonPrint_7.Image"), System.Drawing.Image)
        Me.ButtonPrint_7.Location = New System.Drawing.Point(112, 110)
        Me.ButtonPrint_7.Name = "ButtonPrint_7"
        Me.ButtonPrint_7.Size = New System.Drawing.Size(27, 23)
        Me.ButtonPrint_7.TabIndex = 7
        Me.ButtonPrint_7.UseVisualStyleBackColor = True
        'DataGridElenco_7
        Me.DataGridElenco_7.AllowUserToAddRows = False
        Me.DataGridElenco_7.AllowUserToDeleteRows = False
        Me.DataGridElenco_7.AllowUserToOrderColumns = True
        Me.DataGridElenco_7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataGridElenco_7.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridElenco_7.Location = New System.Drawing.Point(145, 6)
        Me.DataGridElenco_7.Name = "DataGridElenco_7"
        Me.DataGridElenco_7.Size = New System.Drawing.Size(833, 200)
        Me.DataGridElenco_7.TabIndex = 23
        'TextBoxCerca_7
        Me.TextBoxCerca_7.Location = New System.Drawing.Point(6, 73)
        Me.TextBoxCerca_7.Name = "TextBoxCerca_7"
        Me.TextBoxCerca_7.Size = New System.Drawing.Size(106, 20)
        Me.TextBoxCerca_7.TabIndex = 3
        'RadioButtonTutti_7
        Me.RadioButtonTutti_7.AutoSize = True
        Me.RadioButtonTutti_7.Location = New System.Drawing.Point(6, 50)
        Me.RadioButtonTutti_7.Name = "RadioButtonTutti_7"
        Me.RadioButtonTutti_7.Size = New System.Drawing.Size(46, 17)
        Me.RadioButtonTutti_7.TabIndex = 2
        Me.RadioButtonTutti_7.Text = "Tutti"
        Me.RadioButtonTutti_7.UseVisualStyleBackColor = True
        'RadioButtonRimossi_7
        Me.RadioButtonRimossi_7.AutoSize = True
        Me.RadioButtonRimossi_7.Location = New System.Drawing.Point(6, 27)
        Me.RadioButtonRimossi_7.Name = "RadioButtonRimossi_7"
        Me.RadioButtonRimossi_7.Size = New System.Drawing.Size(80, 17)
        Me.RadioButtonRimossi_7.TabIndex = 1
        Me.RadioButtonRimossi_7.Text = "Solo rimossi"
        Me.RadioButtonRimossi_7.UseVisualStyleBackColor = True
        'RadioButtonAttivi_7
        Me.RadioButtonAttivi_7.AutoSize = True
        Me.RadioButtonAttivi_7.Checked = True
        Me.RadioButtonAttivi_7.Location = New System.Drawing.Point(6, 4)
        Me.RadioButtonAttivi_7.Name = "RadioButtonAttivi_7"
        Me.RadioButtonAttivi_7.Size = New System.Drawing.Size(71, 17)
        Me.RadioButtonAttivi_7.TabIndex = 0
        Me.RadioButtonAttivi_7.TabStop = True
        Me.RadioButtonAttivi_7.Text = "Solo attivi"
        Me.RadioButtonAttivi_7.UseVisualStyleBackColor = True
        'ButtonApri_7
        Me.ButtonApri_7.Image = CType(resources.GetObject("ButtonApri_7.Image"), System.Drawing.Image)
        Me.ButtonApri_7.Location = New System.Drawing.Point(112, 36)
        Me.ButtonApri_7.Name = "ButtonApri_7"
        Me.ButtonApri_7.Size = New System.Drawing.Size(27, 23)
        Me.ButtonApri_7.TabIndex = 5
        Me.ButtonApri_7.UseVisualStyleBackColor = True
        'ButtonAdd_7
        Me.ButtonAdd_7.Image = CType(resources.GetObject("ButtonAdd_7.Image"), System.Drawing.Image)
        Me.ButtonAdd_7.Location = New System.Drawing.Point(112, 7)
        Me.ButtonAdd_7.Name = "ButtonAdd_7"
        Me.ButtonAdd_7.Size = New System.Drawing.Size(27, 23)
        Me.ButtonAdd_7.TabIndex = 4
        Me.ButtonAdd_7.UseVisualStyleBackColor = True
        'ButtonCerca_7
        Me.ButtonCerca_7.Image = CType(resources.GetObject("ButtonCerca_7.Image"), System.Drawing.Image)
        Me.ButtonCerca_7.Location = New System.Drawing.Point(112, 73)
        Me.ButtonCerca_7.Name = "ButtonCerca_7"
        Me.ButtonCerca_7.Size = New System.Drawing.Size(27, 20)
        Me.ButtonCerca_7.TabIndex = 6
        Me.ButtonCerca_7.UseVisualStyleBackColor = True
        'TabAnamLav
        Me.TabAnamLav.AutoScroll = True
        Me.TabAnamLav.Controls.Add(Me.DataGridElenco_5)
        Me.TabAnamLav.Controls.Add(Me.TextBoxCerca_5)
        Me.TabAnamLav.Controls.Add(Me.RadioButtonTutti_5)
        Me.TabAnamLav.Controls.Add(Me.RadioButtonRimossi_5)
        Me.TabAnamLav.Controls.Add(Me.RadioButtonAttivi_5)
        Me.TabAnamLav.Controls.Add(Me.ButtonApri_5)
        Me.TabAnamLav.Controls.Add(Me.ButtonAdd_5)
        Me.TabAnamLav.Controls.Add(Me.ButtonCerca_5)
        Me.TabAnamLav.Location = New System.Drawing.Point(4, 22)
        Me.TabAnamLav.Name = "TabAnamLav"
        Me.TabAnamLav.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAnamLav.Size = New System.Drawing.Size(1000, 210)
        Me.TabAnamLav.TabIndex = 1
        Me.TabAnamLav.Text = "Anam. lav."
        Me.TabAnamLav.UseVisualStyleBackColor = True
        'DataGridElenco_5
        Me.DataGridElenco_5.AllowUserToAddRows = False
        Me.DataGridElenco_5.AllowUserToDeleteRows = False
        Me.DataGridElenco_5.AllowUserToOrderColumns = True
        Me.DataGridElenco_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataGridElenco_5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridElenco_5.Location = New System.Drawing.Point(145, 6)
        Me.DataGridElenco_5.Name = "DataGridElenco_5"
        Me.DataGridElenco_5.Size = New System.Drawing.Size(833, 200)
        Me.DataGridElenco_5.TabIndex = 15
        'TextBoxCerca_5
        Me.TextBoxCerca_5.Location = New System.Drawing.Point(6, 73)
        Me.TextBoxCerca_5.Name = "TextBoxCerca_5"
        Me.TextBoxCerca_5.Size = New System.Drawing.Size(106, 20)
        Me.TextBoxCerca_5.TabIndex = 11
        'RadioButtonTutti_5
        Me.RadioButtonTutti_5.AutoSize = True
        Me.RadioButtonTutti_5.Location = New System.Drawing.Point(6, 50)
        Me.RadioButtonTutti_5.Name = "RadioButtonTutti_5"
        Me.RadioButtonTutti_5.Size = New System.Drawing.Size(46, 17)
        Me.RadioButtonTutti_5.TabIndex = 10
        Me.RadioButtonTutti_5.Text = "Tutti"
        Me.RadioButtonTutti_5.UseVisualStyleBackColor = True
        'RadioButtonRimossi_5
        Me.RadioButtonRimossi_5.AutoSize = True
        Me.RadioButtonRimossi_5.Location = New System.Drawing.Point(6, 27)
        Me.RadioButtonRimossi_5.Name = "RadioButtonRimossi_5"
        Me.RadioButtonRimossi_5.Size = New System.Drawing.Size(80, 17)
        Me.RadioButtonRimossi_5.TabIndex = 9
        Me.RadioButtonRimossi_5.Text = "Solo rimossi"
        Me.RadioButtonRimossi_5.UseVisualStyleBackColor = True
        'RadioButtonAttivi_5
        Me.RadioButtonAttivi_5.AutoSize = True
        Me.RadioButtonAttivi_5.Checked = True
        Me.RadioButtonAttivi_5.Location = New System.Drawing.Point(6, 4)
        Me.RadioButtonAttivi_5.Name = "RadioButtonAttivi_5"
        Me.RadioButtonAttivi_5.Size = New System.Drawing.Size(71, 17)
        Me.RadioButtonAttivi_5.TabIndex = 8
        Me.RadioButtonAttivi_5.TabStop = True
        Me.RadioButtonAttivi_5.Text = "Solo attivi"
        Me.RadioButtonAttivi_5.UseVisualStyleBackColor = True
        'ButtonApri_5
        Me.ButtonApri_5.Image = CType(resources.GetObject("ButtonApri_5.Image"), System.Drawing.Image)
        Me.ButtonApri_5.Location = New System.Drawing.Point(112, 36)
        Me.ButtonApri_5.Name = "ButtonApri_5"
        Me.ButtonApri_5.Size = New System.Drawing.Size(27, 23)
        Me.ButtonApri_5.TabIndex = 14
        Me.ButtonApri_5.UseVisualStyleBackColor = True
        'ButtonAdd_5
        Me.ButtonAdd_5.Image = CType(resources.GetObject("ButtonAdd_5.Image"), System.Drawing.Image)
        Me.ButtonAdd_5.Location = New System.Drawing.Point(112, 7)
        Me.ButtonAdd_5.Name = "ButtonAdd_5"
        Me.ButtonAdd_5.Size = New System.Drawing.Size(27, 23)
        Me.ButtonAdd_5.TabIndex = 13
        Me.ButtonAdd_5.UseVisualStyleBackColor = True
        'ButtonCerca_5
        Me.ButtonCerca_5.Image = CType(resources.GetObject("ButtonCerca_5.Image"), System.Drawing.Image)
        Me.ButtonCerca_5.Location = New System.Drawing.Point(112, 73)
        Me.ButtonCerca_5.Name = "ButtonCerca_5"
        Me.ButtonCerca_5.Size = New System.Drawing.Size(27, 20)
        Me.ButtonCerca_5.TabIndex = 12
        Me.ButtonCerca_5.UseVisualStyleBackColor = True
        'TabAnamPat
        Me.TabAnamPat.AutoScroll = True
        Me.TabAnamPat.Controls.Add(Me.DataGridElenco_6)
        Me.TabAnamPat.Controls.Add(Me.TextBoxCerca_6)
        Me.TabAnamPat.Controls.Add(Me.RadioButtonTutti_6)
        Me.TabAnamPat.Controls.Add(Me.RadioButtonRimossi_6)
        Me.TabAnamPat.Controls.Add(Me.RadioButtonAttivi_6)
        Me.TabAnamPat.Controls.Add(Me.ButtonApri_6)
        Me.TabAnamPat.Controls.Add(Me.ButtonAdd_6)
        Me.TabAnamPat.Controls.Add(Me.ButtonCerca_6)
        Me.TabAnamPat.Location = New System.Drawing.Point(4, 22)
        Me.TabAnamPat.Name = "TabAnamPat"
        Me.TabAnamPat.Size = New System.Drawing.Size(1000, 210)
        Me.TabAnamPat.TabIndex = 6
        Me.TabAnamPat.Text = "Anam. pat."
        Me.TabAnamPat.UseVisualStyleBackColor = True
        'DataGridElenco_6
        Me.DataGridElenco_6.AllowUserToAddRows = False
        Me.DataGridElenco_6.AllowUserToDeleteRows = False
        Me.DataGridElenco_6.AllowUserToOrderColumns = True
        Me.DataGridElenco_6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataGridElenco_6.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridElenco_6.Location = New System.Drawing.Point(145, 6)
        Me.DataGridElenco_6.Name = "DataGridElenco_6"
        Me.DataGridElenco_6.Size = New System.Drawing.Size(833, 200)
        Me.DataGridElenco_6.TabIndex = 23
        'TextBoxCerca_6
        Me.TextBoxCerca_6.Location = New System.Drawing.Point(6, 73)
        Me.TextBoxCerca_6.Name = "TextBoxCerca_6"
        Me.TextBoxCerca_6.Size = New System.Drawing.Size(106, 20)
        Me.TextBoxCerca_6.TabIndex = 19
        'RadioButtonTutti_6
        Me.RadioButtonTutti_6.AutoSize = True
        Me.RadioButtonTutti_6.Location = New System.Drawing.Point(6, 50)
        Me.RadioButtonTutti_6.Name = "RadioButtonTutti_6"
        Me.RadioButtonTutti_6.Size = New System.Drawing.Size(46, 17)
        Me.RadioButtonTutti_6.TabIndex = 18
        Me.RadioButtonTutti_6.Text = "Tutti"
        Me.RadioButtonTutti_6.UseVisualStyleBackColor = True
        'RadioButtonRimossi_6
        Me.RadioButtonRimossi_6.AutoSize = True
        Me.RadioButtonRimossi_6.Location = New System.Drawing.Point(6, 27)
        Me.RadioButtonRimossi_6.Name = "RadioButtonRimossi_6"
        Me.RadioButtonRimossi_6.Size = New System.Drawing.Size(80, 17)
        Me.RadioButtonRimossi_6.TabIndex = 17
        Me.RadioButtonRimossi_6.Text = "Solo rimossi"
        Me.RadioButtonRimossi_6.UseVisualStyleBackColor = True
        'RadioButtonAttivi_6
        Me.RadioButtonAttivi_6.AutoSize = True
        Me.RadioButtonAttivi_6.Checked = True
        Me.RadioButtonAttivi_6.Location = New System.Drawing.Point(6, 4)
        Me.RadioButtonAttivi_6.Name = "RadioButtonAttivi_6"
        Me.RadioButtonAttivi_6.Size = New System.Drawing.Size(71, 17)
        Me.RadioButtonAttivi_6.TabIndex = 16
        Me.RadioButtonAttivi_6.TabStop = True
        Me.RadioButtonAttivi_6.Text = "Solo attivi"
        Me.RadioButtonAttivi_6.UseVisualStyleBackColor = True
        'ButtonApri_6
        Me.ButtonApri_6.Image = CType(resources.GetObject("ButtonApri_6.Image"), System.Drawing.Image)
        Me.ButtonApri_6.Location = New System.Drawing.Point(112, 36)
        Me.ButtonApri_6.Name = "ButtonApri_6"
        Me.ButtonApri_6.Size = New System.Drawing.Size(27, 23)
        Me.ButtonApri_6.TabIndex = 22
        Me.ButtonApri_6.UseVisualStyleBackColor = True
        'ButtonAdd_6
        Me.ButtonAdd_6.Image = CType(resources.GetObject("ButtonAdd_6.Image"), System.Drawing.Image)
        Me.ButtonAdd_6.Location = New System.Drawing.Point(112, 7)
        Me.ButtonAdd_6.Name = "ButtonAdd_6"
        Me.ButtonAdd_6.Size = New System.Drawing.Size(27, 23)
        Me.ButtonAdd_6.TabIndex = 21
        Me.ButtonAdd_6.UseVisualStyleBackColor = True
        'ButtonCerca_6
        Me.ButtonCerca_6.Image = CType(resources.GetObject("ButtonCerca_6.Image"), System.Drawing.Image)
        Me.ButtonCerca_6.Location = New System.Drawing.Point(112, 73)
        Me.ButtonCerca_6.Name = "ButtonCerca_6"
        Me.ButtonCerca_6.Size = New System.Drawing.Size(27, 20)
        Me.ButtonCerca_6.TabIndex = 20
        Me.ButtonCerca_6.UseVisualStyleBackColor = True
        'TabAnamFis
        Me.TabAnamFis.AutoScroll = True
        Me.TabAnamFis.Controls.Add(Me.DataGridElenco_4)
        Me.TabAnamFis.Controls.Add(Me.TextBoxCerca_4)
        Me.TabAnamFis.Controls.Add(Me.RadioButtonTutti_4)
        Me.TabAnamFis.Controls.Add(Me.RadioButtonRimossi_4)
        Me.TabAnamFis.Controls.Add(Me.RadioButtonAttivi_4)
        Me.TabAnamFis.Controls.Add(Me.ButtonApri_4)
        Me.TabAnamFis.Controls.Add(Me.ButtonAdd_4)
        Me.TabAnamFis.Controls.Add(Me.ButtonCerca_4)
        Me.TabAnamFis.Location = New System.Drawing.Point(4, 22)
        Me.TabAnamFis.Name = "TabAnamFis"
        Me.TabAnamFis.Size = New System.Drawing.Size(1000, 210)
        Me.TabAnamFis.TabIndex = 3
        Me.TabAnamFis.Text = "Anam. fis."
        Me.TabAnamFis.UseVisualStyleBackColor = True
        'DataGridElenco_4
        Me.DataGridElenco_4.AllowUserToAddRows = False
        Me.DataGridElenco_4.AllowUserToDeleteRows = False
        Me.DataGridElenco_4.AllowUserToOrderColumns = True
        Me.DataGridElenco_4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataGridElenco_4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridElenco_4.Location = New System.Drawing.Point(145, 6)
        Me.DataGridElenco_4.Name = "DataGridElenco_4"
        Me.DataGridElenco_4.Size = New System.Drawing.Size(833, 200)
        Me.DataGridElenco_4.TabIndex = 15
        'TextBoxCerca_4
        Me.TextBoxCerca_4.Location = New System.Drawing.Point(6, 73)
        Me.TextBoxCerca_4.Name = "TextBoxCerca_4"
        Me.TextBoxCerca_4.Size = New System.Drawing.Size(106, 20)
        Me.TextBoxCerca_4.TabIndex = 11
        'RadioButtonTutti_4
        Me.RadioButtonTutti_4.AutoSize = True
        Me.RadioButtonTutti_4.Location = New System.Drawing.Point(6, 50)
        Me.RadioButtonTutti_4.Name = "RadioButtonTutti_4"
        Me.RadioButtonTutti_4.Size = New System.Drawing.Size(46, 17)
        Me.RadioButtonTutti_4.TabIndex = 10
        Me.RadioButtonTutti_4.Text = "Tutti"
        Me.RadioButtonTutti_4.UseVisualStyleBackColor = True
        'RadioButtonRimossi_4
        Me.RadioButtonRimossi_4.AutoSize = True
        Me.RadioButtonRimossi_4.Location = New System.Drawing.Point(6, 27)
        Me.RadioButtonRimossi_4.Name = "RadioButtonRimossi_4"
        Me.RadioButtonRimossi_4.Size = New System.Drawing.Size(80, 17)
        Me.RadioButtonRimossi_4.TabIndex = 9
        Me.RadioButtonRimossi_4.Text = "Solo rimossi"
        Me.RadioButtonRimossi_4.UseVisualStyleBackColor = True
        'RadioButtonAttivi_4
        Me.RadioButtonAttivi_4.AutoSize = True
        Me.RadioButtonAttivi_4.Checked = True
        Me.RadioButtonAttivi_4.Location = New System.Drawing.Point(6, 4)
        Me.RadioButtonAttivi_4.Name = "RadioButtonAttivi_4"
        Me.RadioButtonAttivi_4.Size = New System.Drawing.Size(71, 17)
        Me.RadioButtonAttivi_4.TabIndex = 8
        Me.RadioButtonAttivi_4.TabStop = True
        Me.RadioButtonAttivi_4.Text = "Solo attivi"
        Me.RadioButtonAttivi_4.UseVisualStyleBackColor = True
        'ButtonApri_4
        Me.ButtonApri_4.Image = CType(resources.GetObject("ButtonApri_4.Image"), System.Drawing.Image)
        Me.ButtonApri_4.Location = New System.Drawing.Point(112, 36)
        Me.ButtonApri_4.Name = "ButtonApri_4"
        Me.ButtonApri_4.Size = New System.Drawing.Size(27, 23)
        Me.ButtonApri_4.TabIndex = 14
        Me.ButtonApri_4.UseVisualStyleBackColor = True
        'ButtonAdd_4
        Me.ButtonAdd_4.Image = CType(resources.GetObject("ButtonAdd_4.Image"), System.Drawing.Image)
        Me.ButtonAdd_4.Location = New System.Drawing.Point(112, 7)
        Me.ButtonAdd_4.Name = "ButtonAdd_4"
        Me.ButtonAdd_4.Size = New System.Drawing.Size(27, 23)
        Me.ButtonAdd_4.TabIndex = 13
        Me.ButtonAdd_4.UseVisualStyleBackColor = True
        'ButtonCerca_4
        Me.ButtonCerca_4.Image = CType(resources.GetObject("ButtonCerca_4.Image"), System.Drawing.Image)
        Me.ButtonCerca_4.Location = New System.Drawing.Point(112, 73)
        Me.ButtonCerca_4.Name = "ButtonCerca_4"
        Me.ButtonCerca_4.Size = New System.Drawing.Size(27, 20)
        Me.ButtonCerca_4.TabIndex = 12
        Me.ButtonCerca_4.UseVisualStyleBackColor = True
        'TabAnamFam
        Me.TabAnamFam.AutoScroll = True
        Me.TabAnamFam.Controls.Add(Me.DataGridElenco_3)
        Me.TabAnamFam.Controls.Add(Me.TextBoxCerca_3)
        Me.TabAnamFam.Controls.Add(Me.RadioButtonTutti_3)
        Me.TabAnamFam.Controls.Add(Me.RadioButtonRimossi_3)
        Me.TabAnamFam.Controls.Add(Me.RadioButtonAttivi_3)
        Me.TabAnamFam.Controls.Add(Me.ButtonApri_3)
        Me.TabAnamFam.Controls.Add(Me.ButtonAdd_3)
        Me.TabAnamFam.Controls.Add(Me.ButtonCerca_3)
        Me.TabAnamFam.Location = New System.Drawing.Point(4, 22)
        Me.TabAnamFam.Name = "TabAnamFam"
        Me.TabAnamFam.Size = New System.Drawing.Size(1000, 210)
        Me.TabAnamFam.TabIndex = 2
        Me.TabAnamFam.Text = "Anam. fam."
        Me.TabAnamFam.UseVisualStyleBackColor = True
        'DataGridElenco_3
        Me.DataGridElenco_3.AllowUserToAddRows = False
        Me.DataGridElenco_3.AllowUserToDeleteRows = False
        Me.DataGridElenco_3.AllowUserToOrderColumns = True
        Me.DataGridElenco_3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataGridElenco_3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridElenco_3.Location = New System.Drawing.Point(145, 6)
        Me.DataGridElenco_3.Name = "DataGridElenco_3"
        Me.DataGridElenco_3.Size = New System.Drawing.Size(833, 200)
        Me.DataGridElenco_3.TabIndex = 15
        'TextBoxCerca_3
        Me.TextBoxCerca_3.Location = New System.Drawing.Point(6, 73)
        Me.TextBoxCerca_3.Name = "TextBoxCerca_3"
        Me.TextBoxCerca_3.Size = New System.Drawing.Size(106, 20)
        Me.TextBoxCerca_3.TabIndex = 11
        'RadioButtonTutti_3
        Me.RadioButtonTutti_3.AutoSize = True
        Me.RadioButtonTutti_3.Location = New System.Drawing.Point(6, 50)
        Me.RadioButtonTutti_3.Name = "RadioButtonTutti_3"
        Me.RadioButtonTutti_3.Size = New System.Drawing.Size(46, 17)
        Me.RadioButtonTutti_3.TabIndex = 10
        Me.RadioButtonTutti_3.Text = "Tutti"
        Me.RadioButtonTutti_3.UseVisualStyleBackColor = True
        'RadioButtonRimossi_3
        Me.RadioButtonRimossi_3.AutoSize = True
        Me.RadioButtonRimossi_3.Location = New System.Drawing.Point(6, 27)
        Me.RadioButtonRimossi_3.Name = "RadioButtonRimossi_3"
        Me.RadioButtonRimossi_3.Size = New System.Drawing.Size(80, 17)
        Me.RadioButtonRimossi_3.TabIndex = 9
        Me.RadioButtonRimossi_3.Text = "Solo rimossi"
        Me.RadioButtonRimossi_3.UseVisualStyleBackColor = True
        'RadioButtonAttivi_3
        Me.RadioButtonAttivi_3.AutoSize = True
        Me.RadioButtonAttivi_3.Checked = True
        Me.RadioButtonAttivi_3.Location = New System.Drawing.Point(6, 4)
        Me.RadioButtonAttivi_3.Name = "RadioButtonAttivi_3"
        Me.RadioButtonAttivi_3.Size = New System.Drawing.Size(71, 17)
        Me.RadioButtonAttivi_3.TabIndex = 8
        Me.RadioButtonAttivi_3.TabStop = True
        Me.RadioButtonAttivi_3.Text = "Solo attivi"
        Me.RadioButtonAttivi_3.UseVisualStyleBackColor = True
        'ButtonApri_3
        Me.ButtonApri_3.Image = CType(resources.GetObject("ButtonApri_3.Image"), System.Drawing.Image)
        Me.ButtonApri_3.Location = New System.Drawing.Point(112, 36)
        Me.ButtonApri_3.Name = "ButtonApri_3"
        Me.ButtonApri_3.Size = New System.Drawing.Size(27, 23)
        Me.ButtonApri_3.TabIndex = 14
        Me.ButtonApri_3.UseVisualStyleBackColor = True
        'ButtonAdd_3
        Me.ButtonAdd_3.Image = CType(resources.GetObject("ButtonAdd_3.Image"), System.Drawing.Image)
        Me.ButtonAdd_3.Location = New System.Drawing.Point(112, 7)
        Me.ButtonAdd_3.Name = "ButtonAdd_3"
        Me.ButtonAdd_3.Size = New System.Drawing.Size(27, 23)
        Me.ButtonAdd_3.TabIndex = 13
        Me.ButtonAdd_3.UseVisualStyleBackColor = True
        'ButtonCerca_3
        Me.ButtonCerca_3.Image = CType(resources.GetObject("ButtonCerca_3.Image"), System.Drawing.Image)
        Me.ButtonCerca_3.Location = New System.Drawing.Point(112, 73)
        Me.ButtonCerca_3.Name = "ButtonCerca_3"
        Me.ButtonCerca_3.Size = New System.Drawing.Size(27, 20)
        Me.ButtonCerca_3.TabIndex = 12
        Me.ButtonCerca_3.UseVisualStyleBackColor = True
        'TabVaccinazioni
        Me.TabVaccinazioni.AutoScroll = True
        Me.TabVaccinazioni.Controls.Add(Me.ButtonPrint_11)
        Me.TabVaccinazioni.Controls.Add(Me.DataGridElenco_11)
        Me.TabVaccinazioni.Controls.Add(Me.TextBoxCerca_11)
        Me.TabVaccinazioni.Controls.Add(Me.RadioButtonTutti_11)
        Me.TabVaccinazioni.Controls.Add(Me.RadioButtonRimossi_11)
        Me.TabVaccinazioni.Controls.Add(Me.RadioButtonAttivi_11)
        Me.TabVaccinazioni.Controls.Add(Me.ButtonApri_11)
        Me.TabVaccinazioni.Controls.Add(Me.ButtonAdd_11)
        Me.TabVaccinazioni.Controls.Add(Me.ButtonCerca_11)
        Me.TabVaccinazioni.Location = New System.Drawing.Point(4, 22)
        Me.TabVaccinazioni.Name = "TabVaccinazioni"
        Me.TabVaccinazioni.Size = New System.Drawing.Size(1000, 210)
        Me.TabVaccinazioni.TabIndex = 11
        Me.TabVaccinazioni.Text = "Vaccinazioni"
        Me.TabVaccinazioni.UseVisualStyleBackColor = True
        'ButtonPrint_11
        Me.ButtonPrint_11.Image = CType(resources.GetObject("ButtonPrint_11.Image"), System.Drawing.Image)
        Me.ButtonPrint_11.Location = New System.Drawing.Point(112, 110)
        Me.ButtonPrint_11.Name = "ButtonPrint_11"
        Me.ButtonPrint_11.Size = New System.Drawing.Size(27, 23)
        Me.ButtonPrint_11.TabIndex = 7
        Me.ButtonPrint_11.UseVisualStyleBackColor = True
        'DataGridElenco_11
        Me.DataGridElenco_11.AllowUserToAddRows = False
        Me.DataGridElenco_11.AllowUserToDeleteRows = False
        Me.DataGridElenco_11.AllowUserToOrderColumns = True
        Me.DataGridElenco_11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataGridElenco_11.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridElenco_11.Location = New System.Drawing.Point(145, 6)
        Me.DataGridElenco_11.Name = "DataGridElenco_11"
        Me.DataGridElenco_11.Size = New System.Drawing.Size(833, 200)
        Me.DataGridElenco_11.TabIndex = 23
        'TextBoxCerca_11
        Me.TextBoxCerca_11.Location = New System.Drawing.Point(6, 73)
        Me.TextBoxCerca_11.Name = "TextBoxCerca_11"
        Me.TextBoxCerca_11.Size = New System.Drawing.Size(106, 20)
        Me.TextBoxCerca_11.TabIndex = 3
        'RadioButtonTutti_11
        Me.RadioButtonTutti_11.AutoSize = True
        Me.RadioButtonTutti_11.Location = New System.Drawing.Point(6, 50)
        Me.RadioButtonTutti_11.Name = "RadioButtonTutti_11"
        Me.RadioButtonTutti_11.Size = New System.Drawing.Size(46, 17)
        Me.RadioButtonTutti_11.TabIndex = 2
        Me.RadioButtonTutti_11.Text = "Tutti"
        Me.RadioButtonTutti_11.UseVisualStyleBackColor = True
        'RadioButtonRimossi_11
        Me.RadioButtonRimossi_11.AutoSize = True
        Me.RadioButtonRimossi_11.Location = New System.Drawing.Point(6, 27)
        Me.RadioButtonRimossi_11.Name = "RadioButtonRimossi_11"
        Me.RadioButtonRimossi_11.Size = New System.Drawing.Size(80, 17)
        Me.RadioButtonRimossi_11.TabIndex = 1
        Me.RadioButtonRimossi_11.Text = "Solo rimossi"
        Me.RadioButtonRimossi_11.UseVisualStyleBackColor = True
        'RadioButtonAttivi_11
        Me.RadioButtonAttivi_11.AutoSize = True
        Me.RadioButtonAttivi_11.Checked = True
        Me.RadioButtonAttivi_11.Location = New System.Drawing.Point(6, 4)
        Me.RadioButtonAttivi_11.Name = "RadioButtonAttivi_11"
        Me.RadioButtonAttivi_11.Size = New System.Drawing.Size(71, 17)
        Me.RadioButtonAttivi_11.TabIndex = 0
        Me.RadioButtonAttivi_11.TabStop = True
        Me.RadioButtonAttivi_11.Text = "Solo attivi"
        Me.RadioButtonAttivi_11.UseVisualStyleBackColor = True
        'ButtonApri_11
        Me.ButtonApri_11.Image = CType(resources.GetObject("ButtonApri_11.Image"), System.Drawing.Image)
        Me.ButtonApri_11.Location = New System.Drawing.Point(112, 36)
        Me.ButtonApri_11.Name = "ButtonApri_11"
        Me.ButtonApri_11.Size = New System.Drawing.Size(27, 23)
        Me.ButtonApri_11.TabIndex = 5
        Me.ButtonApri_11.UseVisualStyleBackColor = True
        'ButtonAdd_11
        Me.ButtonAdd_11.Image = CType(resources.GetObject("ButtonAdd_11.Image"), System.Drawing.Image)
        Me.ButtonAdd_11.Location = New System.Drawing.Point(112, 7)
        Me.ButtonAdd_11.Name = "ButtonAdd_11"
        Me.ButtonAdd_11.Size = New System.Drawing.Size(27, 23)
        Me.ButtonAdd_11.TabIndex = 4
        Me.ButtonAdd_11.UseVisualStyleBackColor = True
        'ButtonCerca_11
        Me.ButtonCerca_11.Image = CType(resources.GetObject("ButtonCerca_11.Image"), System.Drawing.Image)
        Me.ButtonCerca_11.Location = New System.Drawing.Point(112, 73)
        Me.ButtonCerca_11.Name = "ButtonCerca_11"
        Me.ButtonCerca_11.Size = New System.Drawing.Size(27, 20)
        Me.ButtonCerca_11.TabIndex = 6
        Me.ButtonCerca_11.UseVisualStyleBackColor = True
        'TabAccertamenti
        Me.TabAccertamenti.AutoScroll = True
        Me.TabAccertamenti.Controls.Add(Me.DataGridElenco_0)
        Me.TabAccertamenti.Controls.Add(Me.TextBoxCerca_0)
        Me.TabAccertamenti.Controls.Add(Me.RadioButtonTutti_0)
        Me.TabAccertamenti.Controls.Add(Me.RadioButtonRimossi_0)
        Me.TabAccertamenti.Controls.Add(Me.RadioButtonAttivi_0)
        Me.TabAccertamenti.Controls.Add(Me.ButtonApri_0)
        Me.TabAccertamenti.Controls.Add(Me.ButtonAdd_0)
        Me.TabAccertamenti.Controls.Add(Me.ButtonCerca_0)
        Me.TabAccertamenti.Location = New System.Drawing.Point(4, 22)
        Me.TabAccertamenti.Name = "TabAccertamenti"
        Me.TabAccertamenti.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAccertamenti.Size = New System.Drawing.Size(1000, 210)
        Me.TabAccertamenti.TabIndex = 0
        Me.TabAccertamenti.Text = "Accert. richiesti"
        Me.TabAccertamenti.UseVisualStyleBackColor = True
        'DataGridElenco_0
        Me.DataGridElenco_0.AllowUserToAddRows = False
        Me.DataGridElenco_0.AllowUserToDeleteRows = False
        Me.DataGridElenco_0.AllowUserToOrderColumns = True
        Me.DataGridElenco_0.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataGridElenco_0.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridElenco_0.Location = New System.Drawing.Point(145, 6)
        Me.DataGridElenco_0.Name = "DataGridElenco_0"
        Me.DataGridElenco_0.Size = New System.Drawing.Size(833, 200)
        Me.DataGridElenco_0.TabIndex = 7
        'TextBoxCerca_0
        Me.TextBoxCerca_0.Location = New System.Drawing.Point(6, 73)
        Me.TextBoxCerca_0.Name = "TextBoxCerca_0"
        Me.TextBoxCerca_0.Size = New System.Drawing.Size(106, 20)
        Me.TextBoxCerca_0.TabIndex = 3
        'RadioButtonTutti_0
        Me.RadioButtonTutti_0.AutoSize = True
        Me.RadioButtonTutti_0.Location = New System.Drawing.Point(6, 50)
        Me.RadioButtonTutti_0.Name = "RadioButtonTutti_0"
        Me.RadioButtonTutti_0.Size = New System.Drawing.Size(46, 17)
        Me.RadioButtonTutti_0.TabIndex = 2
        Me.RadioButtonTutti_0.Text = "Tutti"
        Me.RadioButtonTutti_0.UseVisualStyleBackColor = True
        'RadioButtonRimossi_0
        Me.RadioButtonRimossi_0.AutoSize = True
        Me.RadioButtonRimossi_0.Location = New System.Drawing.Point(6, 27)
        Me.RadioButtonRimossi_0.Name = "RadioButtonRimossi_0"
        Me.RadioButtonRimossi_0.Size = New System.Drawing.Size(80, 17)
        Me.RadioButtonRimossi_0.TabIndex = 1
        Me.RadioButtonRimossi_0.Text = "Solo rimossi"
        Me.RadioButtonRimossi_0.UseVisualStyleBackColor = True
        'RadioButtonAttivi_0
        Me.RadioButtonAttivi_0.AutoSize = True
        Me.RadioButtonAttivi_0.Checked = True
        Me.RadioButtonAttivi_0.Location = New System.Drawing.Point(6, 4)
        Me.RadioButtonAttivi_0.Name = "RadioButtonAttivi_0"
        Me.RadioButtonAttivi_0.Size = New System.Drawing.Size(71, 17)
        Me.RadioButtonAttivi_0.TabIndex = 0
        Me.RadioButtonAttivi_0.TabStop = True
        Me.RadioButtonAttivi_0.Text = "Solo attivi"
        Me.RadioButtonAttivi_0.UseVisualStyleBackColor = True
        'ButtonApri_0
        Me.ButtonApri_0.Image = CType(resources.GetObject("ButtonApri_0.Image"), System.Drawing.Image)
        Me.ButtonApri_0.Location = New System.Drawing.Point(112, 36)
        Me.ButtonApri_0.Name = "ButtonApri_0"
        Me.ButtonApri_0.Size = New System.Drawing.Size(27, 23)
        Me.ButtonApri_0.TabIndex = 6
        Me.ButtonApri_0.UseVisualStyleBackColor = True
        'ButtonAdd_0
        Me.ButtonAdd_0.Image = CType(resources.GetObject("ButtonAdd_0.Image"), System.Drawing.Image)
        Me.ButtonAdd_0.Location = New System.Drawing.Point(112, 7)
        Me.ButtonAdd_0.Name = "ButtonAdd_0"
        Me.ButtonAdd_0.Size = New System.Drawing.Size(27, 23)
        Me.ButtonAdd_0.TabIndex = 5
        Me.ButtonAdd_0.UseVisualStyleBackColor = True
        'ButtonCerca_0
        Me.ButtonCerca_0.Image = CType(resources.GetObject("ButtonCerca_0.Image"), System.Drawing.Image)
        Me.ButtonCerca_0.Location = New System.Drawing.Point(112, 73)
        Me.ButtonCerca_0.Name = "ButtonCerca_0"
        Me.ButtonCerca_0.Size = New System.Drawing.Size(27, 20)
        Me.ButtonCerca_0.TabIndex = 4
        Me.ButtonCerca_0.UseVisualStyleBackColor = True
        'TabInfortuni
        Me.TabInfortuni.AutoScroll = True
        Me.TabInfortuni.Controls.Add(Me.DataGridElenco_9)
        Me.TabInfortuni.Controls.Add(Me.TextBoxCerca_9)
        Me.TabInfortuni.Controls.Add(Me.RadioButtonTutti_9)
        Me.TabInfortuni.Controls.Add(Me.RadioButtonRimossi_9)
        Me.TabInfortuni.Controls.Add(Me.RadioButtonAttivi_9)
        Me.TabInfortuni.Controls.Add(Me.ButtonApri_9)
        Me.TabInfortuni.Controls.Add(Me.ButtonAdd_9)
        Me.TabInfortuni.Controls.Add(Me.ButtonCerca_9)
        Me.TabInfortuni.Location = New System.Drawing.Point(4, 22)
        Me.TabInfortuni.Name = "TabInfortuni"
        Me.TabInfortuni.Size = New System.Drawing.Size(1000, 210)
        Me.TabInfortuni.TabIndex = 9
        Me.TabInfortuni.Text = "Inf., MP, inv."
        Me.TabInfortuni.UseVisualStyleBackColor = True
        'DataGridElenco_9
        Me.DataGridElenco_9.AllowUserToAddRows = False
        Me.DataGridElenco_9.AllowUserToDeleteRows = False
        Me.DataGridElenco_9.AllowUserToOrderColumns = True
        Me.DataGridElenco_9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataGridElenco_9.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridElenco_9.Location = New System.Drawing.Point(145, 6)
        Me.DataGridElenco_9.Name = "DataGridElenco_9"
        Me.DataGridElenco_9.Size = New System.Drawing.Size(833, 200)
        Me.DataGridElenco_9.TabIndex = 23
        'TextBoxCerca_9
        Me.TextBoxCerca_9.Location = New System.Drawing.Point(6, 73)
        Me.TextBoxCerca_9.Name = "TextBoxCerca_9"
        Me.TextBoxCerca_9.Size = New System.Drawing.Size(106, 20)
        Me.TextBoxCerca_9.TabIndex = 19
        'RadioButtonTutti_9
        Me.RadioButtonTutti_9.AutoSize = True
        Me.RadioButtonTutti_9.Location = New System.Drawing.Point(6, 50)
        Me.RadioButtonTutti_9.Name = "RadioButtonTutti_9"
        Me.RadioButtonTutti_9.Size = New System.Drawing.Size(46, 17)
        Me.RadioButtonTutti_9.TabIndex = 18
        Me.RadioButtonTutti_9.Text = "Tutti"
        Me.RadioButtonTutti_9.UseVisualStyleBackColor = True
        'RadioButtonRimossi_9
        Me.RadioButtonRimossi_9.AutoSize = True
        Me.RadioButtonRimossi_9.Location = New System.Drawing.Point(6, 27)
        Me.RadioButtonRimossi_9.Name = "RadioButtonRimossi_9"
        Me.RadioButtonRimossi_9.Size = New System.Drawing.Size(80, 17)
        Me.RadioButtonRimossi_9.TabIndex = 17
        Me.RadioButtonRimossi_9.Text = "Solo rimossi"
        Me.RadioButtonRimossi_9.UseVisualStyleBackColor = True
        'RadioButtonAttivi_9
        Me.RadioButtonAttivi_9.AutoSize = True
        Me.RadioButtonAttivi_9.Checked = True
        Me.RadioButtonAttivi_9.Location = New System.Drawing.Point(6, 4)
        Me.RadioButtonAttivi_9.Name = "RadioButtonAttivi_9"
        Me.RadioButtonAttivi_9.Size = New System.Drawing.Size(71, 17)
        Me.RadioButtonAttivi_9.TabIndex = 16
        Me.RadioButtonAttivi_9.TabStop = True
        Me.RadioButtonAttivi_9.Text = "Solo attivi"
        Me.RadioButtonAttivi_9.UseVisualStyleBackColor = True
        'ButtonApri_9
        Me.ButtonApri_9.Image = CType(resources.GetObject("ButtonApri_9.Image"), System.Drawing.Image)
        Me.ButtonApri_9.Location = New System.Drawing.Point(112, 36)
        Me.ButtonApri_9.Name = "ButtonApri_9"
        Me.ButtonApri_9.Size = New System.Drawing.Size(27, 23)
        Me.ButtonApri_9.TabIndex = 22
        Me.ButtonApri_9.UseVisualStyleBackColor = True
        'ButtonAdd_9
        Me.ButtonAdd_9.Image = CType(resources.GetObject("ButtonAdd_9.Image"), System.Drawing.Image)
        Me.ButtonAdd_9.Location = New System.Drawing.Point(112, 7)
        Me.ButtonAdd_9.Name = "ButtonAdd_9"
        Me.ButtonAdd_9.Size = New System.Drawing.Size(27, 23)
        Me.ButtonAdd_9.TabIndex = 21
        Me.ButtonAdd_9.UseVisualStyleBackColor = True
        'ButtonCerca_9
        Me.ButtonCerca_9.Image = CType(resources.GetObject("ButtonCerca_9.Image"), System.Drawing.Image)
        Me.ButtonCerca_9.Location = New System.Drawing.Point(112, 73)
        Me.ButtonCerca_9.Name = "ButtonCerca_9"
        Me.ButtonCerca_9.Size = New System.Drawing.Size(27, 20)
        Me.ButtonCerca_9.TabIndex = 20
        Me.ButtonCerca_9.UseVisualStyleBackColor = True
        'TabAnagrafica
        Me.TabAnagrafica.AutoScroll = True
        Me.TabAnagrafica.Controls.Add(Me.DataGridElenco_2)
        Me.TabAnagrafica.Controls.Add(Me.TextBoxCerca_2)
        Me.TabAnagrafica.Controls.Add(Me.RadioButtonTutti_2)
        Me.TabAnagrafica.Controls.Add(Me.RadioButtonRimossi_2)
        Me.TabAnagrafica.Controls.Add(Me.RadioButtonAttivi_2)
        Me.TabAnagrafica.Controls.Add(Me.ButtonApri_2)
        Me.TabAnagrafica.Controls.Add(Me.ButtonAdd_2)
        Me.TabAnagrafica.Controls.Add(Me.ButtonCerca_2)
        Me.TabAnagrafica.Location = New System.Drawing.Point(4, 22)
        Me.TabAnagrafica.Name = "TabAnagrafica"
        Me.TabAnagrafica.Size = New System.Drawing.Size(1000, 210)
        Me.TabAnagrafica.TabIndex = 4
        Me.TabAnagrafica.Text = "Anagrafica"
        Me.TabAnagrafica.UseVisualStyleBackColor = True
        'DataGridElenco_2
        Me.DataGridElenco_2.AllowUserToAddRows = False
        Me.DataGridElenco_2.AllowUserToDeleteRows = False
        Me.DataGridElenco_2.AllowUserToOrderColumns = True
        Me.DataGridElenco_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataGridElenco_2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridElenco_2.Location = New System.Drawing.Point(145, 6)
        Me.DataGridElenco_2.Name = "DataGridElenco_2"
        Me.DataGridElenco_2.Size = New System.Drawing.Size(833, 200)
        Me.DataGridElenco_2.TabIndex = 15
        'TextBoxCerca_2
        Me.TextBoxCerca_2.Location = New System.Drawing.Point(6, 73)
        Me.TextBoxCerca_2.Name = "TextBoxCerca_2"
        Me.TextBoxCerca_2.Size = New System.Drawing.Size(106, 20)
        Me.TextBoxCerca_2.TabIndex = 11
        'RadioButtonTutti_2
        Me.RadioButtonTutti_2.AutoSize = True
        Me.RadioButtonTutti_2.Location = New System.Drawing.Point(6, 50)
        Me.RadioButtonTutti_2.Name = "RadioButtonTutti_2"
        Me.RadioButtonTutti_2.Size = New System.Drawing.Size(46, 17)
        Me.RadioButtonTutti_2.TabIndex = 10
        Me.RadioButtonTutti_2.Text = "Tutti"
        Me.RadioButtonTutti_2.UseVisualStyleBackColor = True
        'RadioButtonRimossi_2
        Me.RadioButtonRimossi_2.AutoSize = True
        Me.RadioButtonRimossi_2.Location = New System.Drawing.Point(6, 27)
        Me.RadioButtonRimossi_2.Name = "RadioButtonRimossi_2"
        Me.RadioButtonRimossi_2.Size = New System.Drawing.Size(80, 17)
        Me.RadioButtonRimossi_2.TabIndex = 9
        Me.RadioButtonRimossi_2.Text = "Solo rimossi"
        Me.RadioButtonRimossi_2.UseVisualStyleBackColor = True
        'RadioButtonAttivi_2
        Me.RadioButtonAttivi_2.AutoSize = True
        Me.RadioButtonAttivi_2.Checked = True
        Me.RadioButtonAttivi_2.Location = New System.Drawing.Point(6, 4)
        Me.RadioButtonAttivi_2.Name = "RadioButtonAttivi_2"
        Me.RadioButtonAttivi_2.Size = New System.Drawing.Size(71, 17)
        Me.RadioButtonAttivi_2.TabIndex = 8
        Me.RadioButtonAttivi_2.TabStop = True
        Me.RadioButtonAttivi_2.Text = "Solo attivi"
        Me.RadioButtonAttivi_2.UseVisualStyleBackColor = True
        'ButtonApri_2
        Me.ButtonApri_2.Image = CType(resources.GetObject("ButtonApri_2.Image"), System.Drawing.Image)
        Me.ButtonApri_2.Location = New System.Drawing.Point(112, 36)
        Me.ButtonApri_2.Name = "ButtonApri_2"
        Me.ButtonApri_2.Size = New System.Drawing.Size(27, 23)
        Me.ButtonApri_2.TabIndex = 14
        Me.ButtonApri_2.UseVisualStyleBackColor = True
        'ButtonAdd_2
        Me.ButtonAdd_2.Image = CType(resources.GetObject("ButtonAdd_2.Image"), System.Drawing.Image)
        Me.ButtonAdd_2.Location = New System.Drawing.Point(112, 7)
        Me.ButtonAdd_2.Name = "ButtonAdd_2"
        Me.ButtonAdd_2.Size = New System.Drawing.Size(27, 23)
        Me.ButtonAdd_2.TabIndex = 13
        Me.ButtonAdd_2.UseVisualStyleBackColor = True
        'ButtonCerca_2
        Me.ButtonCerca_2.Image = CType(resources.GetObject("ButtonCerca_2.Image"), System.Drawing.Image)
        Me.ButtonCerca_2.Location = New System.Drawing.Point(112, 73)
        Me.ButtonCerca_2.Name = "ButtonCerca_2"
        Me.ButtonCerca_2.Size = New System.Drawing.Size(27, 20)
        Me.ButtonCerca_2.TabIndex = 12
        Me.ButtonCerca_2.UseVisualStyleBackColor = True
        'TabAllegati
        Me.TabAllegati.AutoScroll = True
        Me.TabAllegati.Controls.Add(Me.DataGridElenco_1)
        Me.TabAllegati.Controls.Add(Me.TextBoxCerca_1)
        Me.TabAllegati.Controls.Add(Me.RadioButtonTutti_1)
        Me.TabAllegati.Controls.Add(Me.RadioButtonRimossi_1)
        Me.TabAllegati.Controls.Add(Me.RadioButtonAttivi_1)
        Me.TabAllegati.Controls.Add(Me.ButtonApri_1)
        Me.TabAllegati.Controls.Add(Me.ButtonAdd_1)
        Me.TabAllegati.Controls.Add(Me.ButtonCerca_1)
        Me.TabAllegati.Location = New System.Drawing.Point(4, 22)
        Me.TabAllegati.Name = "TabAllegati"
        Me.TabAllegati.Size = New System.Drawing.Size(1000, 210)
        Me.TabAllegati.TabIndex = 5
        Me.TabAllegati.Text = "Allegati"
        Me.TabAllegati.UseVisualStyleBackColor = True
        'DataGridElenco_1
        Me.DataGridElenco_1.AllowUserToAddRows = False
        Me.DataGridElenco_1.AllowUserToDeleteRows = False
        Me.DataGridElenco_1.AllowUserToOrderColumns = True
        Me.DataGridElenco_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataGridElenco_1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridElenco_1.Location = New System.Drawing.Point(145, 6)
        Me.DataGridElenco_1.Name = "DataGridElenco_1"
        Me.DataGridElenco_1.Size = New System.Drawing.Size(833, 200)
        Me.DataGridElenco_1.TabIndex = 15
        'TextBoxCerca_1
        Me.TextBoxCerca_1.Location = New System.Drawing.Point(6, 73)
        Me.TextBoxCerca_1.Name = "TextBoxCerca_1"
        Me.TextBoxCerca_1.Size = New System.Drawing.Size(106, 20)
        Me.TextBoxCerca_1.TabIndex = 11
        'RadioButtonTutti_1
        Me.RadioButtonTutti_1.AutoSize = True
        Me.RadioButtonTutti_1.Location = New System.Drawing.Point(6, 50)
        Me.RadioButtonTutti_1.Name = "RadioButtonTutti_1"
        Me.RadioButtonTutti_1.Size = New System.Drawing.Size(46, 17)
        Me.RadioButtonTutti_1.TabIndex = 10
        Me.RadioButtonTutti_1.Text = "Tutti"
        Me.RadioButtonTutti_1.UseVisualStyleBackColor = True
        'RadioButtonRimossi_1
        Me.RadioButtonRimossi_1.AutoSize = True
        Me.RadioButtonRimossi_1.Location = New System.Drawing.Point(6, 27)
        Me.RadioButtonRimossi_1.Name = "RadioButtonRimossi_1"
        Me.RadioButtonRimossi_1.Size = New System.Drawing.Size(80, 17)
        Me.RadioButtonRimossi_1.TabIndex = 9
        Me.RadioButtonRimossi_1.Text = "Solo rimossi"
        Me.RadioButtonRimossi_1.UseVisualStyleBackColor = True
        'RadioButtonAttivi_1
        Me.RadioButtonAttivi_1.AutoSize = True
        Me.RadioButtonAttivi_1.Checked = True
        Me.RadioButtonAttivi_1.Location = New System.Drawing.Point(6, 4)
        Me.RadioButtonAttivi_1.Name = "RadioButtonAttivi_1"
        Me.RadioButtonAttivi_1.Size = New System.Drawing.Size(71, 17)
        Me.RadioButtonAttivi_1.TabIndex = 8
        Me.RadioButtonAttivi_1.TabStop = True
        Me.RadioButtonAttivi_1.Text = "Solo attivi"
        Me.RadioButtonAttivi_1.UseVisualStyleBackColor = True
        'ButtonApri_1
        Me.ButtonApri_1.Image = CType(resources.GetObject("ButtonApri_1.Image"), System.Drawing.Image)
        Me.ButtonApri_1.Location = New System.Drawing.Point(112, 36)
        Me.ButtonApri_1.Name = "ButtonApri_1"
        Me.ButtonApri_1.Size = New System.Drawing.Size(27, 23)
        Me.ButtonApri_1.TabIndex = 14
        Me.ButtonApri_1.UseVisualStyleBackColor = True
        'ButtonAdd_1
        Me.ButtonAdd_1.Image = CType(resources.GetObject("ButtonAdd_1.Image"), System.Drawing.Image)
        Me.ButtonAdd_1.Location = New System.Drawing.Point(112, 7)
        Me.ButtonAdd_1.Name = "ButtonAdd_1"
        Me.ButtonAdd_1.Size = New System.Drawing.Size(27, 23)
        Me.ButtonAdd_1.TabIndex = 13
        Me.ButtonAdd_1.UseVisualStyleBackColor = True
        'ButtonCerca_1
        Me.ButtonCerca_1.Image = CType(resources.GetObject("ButtonCerca_1.Image"), System.Drawing.Image)
        Me.ButtonCerca_1.Location = New System.Drawing.Point(112, 73)
        Me.ButtonCerca_1.Name = "ButtonCerca_1"
        Me.ButtonCerca_1.Size = New System.Drawing.Size(27, 20)
        Me.ButtonCerca_1.TabIndex = 12
        Me.ButtonCerca_1.UseVisualStyleBackColor = True
        'TabNote
        Me.TabNote.AutoScroll = True
        Me.TabNote.Controls.Add(Me.DataGridElenco_10)
        Me.TabNote.Controls.Add(Me.TextBoxCerca_10)
        Me.TabNote.Controls.Add(Me.RadioButtonTutti_10)
        Me.TabNote.Controls.Add(Me.RadioButtonRimossi_10)
        Me.TabNote.Controls.Add(Me.RadioButtonAttivi_10)
        Me.TabNote.Controls.Add(Me.ButtonApri_10)
        Me.TabNote.Controls.Add(Me.ButtonAdd_10)
        Me.TabNote.Controls.Add(Me.ButtonCerca_10)
        Me.TabNote.Location = New System.Drawing.Point(4, 22)
        Me.TabNote.Name = "TabNote"
        Me.TabNote.Size = New System.Drawing.Size(1000, 210)
        Me.TabNote.TabIndex = 10
        Me.TabNote.Text = "Note"
        Me.TabNote.UseVisualStyleBackColor = True
        'DataGridElenco_10
        Me.DataGridElenco_10.AllowUserToAddRows = False
        Me.DataGridElenco_10.AllowUserToDeleteRows = False
        Me.DataGridElenco_10.AllowUserToOrderColumns = True
        Me.DataGridElenco_10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataGridElenco_10.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridElenco_10.Location = New System.Drawing.Point(145, 6)
        Me.DataGridElenco_10.Name = "DataGridElenco_10"
        Me.DataGridElenco_10.Size = New System.Drawing.Size(833, 200)
        Me.DataGridElenco_10.TabIndex = 23
        'TextBoxCerca_10
        Me.TextBoxCerca_10.Location = New System.Drawing.Point(6, 73)
        Me.TextBoxCerca_10.Name = "TextBoxCerca_10"
        Me.TextBoxCerca_10.Size = New System.Drawing.Size(106, 20)
        Me.TextBoxCerca_10.TabIndex = 19
        'RadioButtonTutti_10
        Me.RadioButtonTutti_10.AutoSize = True
        Me.RadioButtonTutti_10.Location = New System.Drawing.Point(6, 50)
        Me.RadioButtonTutti_10.Name = "RadioButtonTutti_10"
        Me.RadioButtonTutti_10.Size = New System.Drawing.Size(46, 17)
        Me.RadioButtonTutti_10.TabIndex = 18
        Me.RadioButtonTutti_10.Text = "Tutti"
        Me.RadioButtonTutti_10.UseVisualStyleBackColor = True
        'RadioButtonRimossi_10
        Me.RadioButtonRimossi_10.AutoSize = True
        Me.RadioButtonRimossi_10.Location = New System.Drawing.Point(6, 27)
        Me.RadioButtonRimossi_10.Name = "RadioButtonRimossi_10"
        Me.RadioButtonRimossi_10.Size = New System.Drawing.Size(80, 17)
        Me.RadioButtonRimossi_10.TabIndex = 17
        Me.RadioButtonRimossi_10.Text = "Solo rimossi"
        Me.RadioButtonRimossi_10.UseVisualStyleBackColor = True
        'RadioButtonAttivi_10
        Me.RadioButtonAttivi_10.AutoSize = True
        Me.RadioButtonAttivi_10.Checked = True
        Me.RadioButtonAttivi_10.Location = New System.Drawing.Point(6, 4)
        Me.RadioButtonAttivi_10.Name = "RadioButtonAttivi_10"
        Me.RadioButtonAttivi_10.Size = New System.Drawing.Size(71, 17)
        Me.RadioButtonAttivi_10.TabIndex = 16
        Me.RadioButtonAttivi_10.TabStop = True
        Me.RadioButtonAttivi_10.Text = "Solo attivi"
        Me.RadioButtonAttivi_10.UseVisualStyleBackColor = True
        'ButtonApri_10
        Me.ButtonApri_10.Image = CType(resources.GetObject("ButtonApri_10.Image"), System.Drawing.Image)
        Me.ButtonApri_10.Location = New System.Drawing.Point(112, 36)
        Me.ButtonApri_10.Name = "ButtonApri_10"
        Me.ButtonApri_10.Size = New System.Drawing.Size(27, 23)
        Me.ButtonApri_10.TabIndex = 22
        Me.ButtonApri_10.UseVisualStyleBackColor = True
        'ButtonAdd_10
        Me.ButtonAdd_10.Image = CType(resources.GetObject("ButtonAdd_10.Image"), System.Drawing.Image)
        Me.ButtonAdd_10.Location = New System.Drawing.Point(112, 7)
        Me.ButtonAdd_10.Name = "ButtonAdd_10"
        Me.ButtonAdd_10.Size = New System.Drawing.Size(27, 23)
        Me.ButtonAdd_10.TabIndex = 21
        Me.ButtonAdd_10.UseVisualStyleBackColor = True
        'ButtonCerca_10
        Me.ButtonCerca_10.Image = CType(resources.GetObject("ButtonCerca_10.Image"), System.Drawing.Image)
        Me.ButtonCerca_10.Location = New System.Drawing.Point(112, 73)
        Me.ButtonCerca_10.Name = "ButtonCerca_10"
        Me.ButtonCerca_10.Size = New System.Drawing.Size(27, 20)
        Me.ButtonCerca_10.TabIndex = 20
        Me.ButtonCerca_10.UseVisualStyleBackColor = True
        'TabDiario
        Me.TabDiario.Controls.Add(Me.TextBoxCerca_14)
        Me.TabDiario.Controls.Add(Me.ButtonCerca_14)
        Me.TabDiario.Controls.Add(Me.ButtonPrint_14)
        Me.TabDiario.Controls.Add(Me.DataGridElenco_14)
        Me.TabDiario.Controls.Add(Me.ButtonApri_14)
        Me.TabDiario.Controls.Add(Me.ButtonAdd_14)
        Me.TabDiario.Controls.Add(Me.RadioButtonTutti_14)
        Me.TabDiario.Controls.Add(Me.RadioButtonRimossi_14)
        Me.TabDiario.Controls.Add(Me.RadioButtonAttivi_14)
        Me.TabDiario.Location = New System.Drawing.Point(4, 22)
        Me.TabDiario.Name = "TabDiario"
        Me.TabDiario.Size = New System.Drawing.Size(1000, 210)
        Me.TabDiario.TabIndex = 14
        Me.TabDiario.Text = "Diario assist."
        Me.TabDiario.UseVisualStyleBackColor = True
        'TextBoxCerca_14
        Me.TextBoxCerca_14.Location = New System.Drawing.Point(6, 73)
        Me.TextBoxCerca_14.Name = "TextBoxCerca_14"
        Me.TextBoxCerca_14.Size = New System.Drawing.Size(106, 20)
        Me.TextBoxCerca_14.TabIndex = 31
        'ButtonCerca_14
        Me.ButtonCerca_14.Image = CType(resources.GetObject("ButtonCerca_14.Image"), System.Drawing.Image)
        Me.ButtonCerca_14.Location = New System.Drawing.Point(112, 73)
        Me.ButtonCerca_14.Name = "ButtonCerca_14"
        Me.ButtonCerca_14.Size = New System.Drawing.Size(27, 20)
        Me.ButtonCerca_14.TabIndex = 32
        Me.ButtonCerca_14.UseVisualStyleBackColor = True
        'ButtonPrint_14
        Me.ButtonPrint_14.Image = CType(resources.GetObject("ButtonPrint_14.Image"), System.Drawing.Image)
        Me.ButtonPrint_14.Location = New System.Drawing.Point(112, 110)
        Me.ButtonPrint_14.Name = "ButtonPrint_14"
        Me.ButtonPrint_14.Size = New System.Drawing.Size(27, 23)
        Me.ButtonPrint_14.TabIndex = 29
        Me.ButtonPrint_14.UseVisualStyleBackColor = True
        'DataGridElenco_14
        Me.DataGridElenco_14.AllowUserToAddRows = False
        Me.DataGridElenco_14.AllowUserToDeleteRows = False
        Me.DataGridElenco_14.AllowUserToOrderColumns = True
        Me.DataGridElenco_14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataGridElenco_14.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridElenco_14.Location = New System.Drawing.Point(145, 6)
        Me.DataGridElenco_14.Name = "DataGridElenco_14"
        Me.DataGridElenco_14.Size = New System.Drawing.Size(833, 200)
        Me.DataGridElenco_14.TabIndex = 30
        'ButtonApri_14
        Me.ButtonApri_14.Image = CType(resources.GetObject("ButtonApri_14.Image"), System.Drawing.Image)
        Me.ButtonApri_14.Location = New System.Drawing.Point(112, 36)
        Me.ButtonApri_14.Name = "ButtonApri_14"
        Me.ButtonApri_14.Size = New System.Drawing.Size(27, 23)
        Me.ButtonApri_14.TabIndex = 28
        Me.ButtonApri_14.UseVisualStyleBackColor = True
        'ButtonAdd_14
        Me.ButtonAdd_14.Image = CType(resources.GetObject("ButtonAdd_14.Image"), System.Drawing.Image)
        Me.ButtonAdd_14.Location = New System.Drawing.Point(112, 7)
        Me.ButtonAdd_14.Name = "ButtonAdd_14"
        Me.ButtonAdd_14.Size = New System.Drawing.Size(27, 23)
        Me.ButtonAdd_14.TabIndex = 27
        Me.ButtonAdd_14.UseVisualStyleBackColor = True
        'RadioButtonTutti_14
        Me.RadioButtonTutti_14.AutoSize = True
        Me.RadioButtonTutti_14.Location = New System.Drawing.Point(6, 50)
        Me.RadioButtonTutti_14.Name = "RadioButtonTutti_14"
        Me.RadioButtonTutti_14.Size = New System.Drawing.Size(46, 17)
        Me.RadioButtonTutti_14.TabIndex = 26
        Me.RadioButtonTutti_14.Text = "Tutti"
        Me.RadioButtonTutti_14.UseVisualStyleBackColor = True
        'RadioButtonRimossi_14
        Me.RadioButtonRimossi_14.AutoSize = True
        Me.RadioButtonRimossi_14.Location = New System.Drawing.Point(6, 27)
        Me.RadioButtonRimossi_14.Name = "RadioButtonRimossi_14"
        Me.RadioButtonRimossi_14.Size = New System.Drawing.Size(80, 17)
        Me.RadioButtonRimossi_14.TabIndex = 25
        Me.RadioButtonRimossi_14.Text = "Solo rimossi"
        Me.RadioButtonRimossi_14.UseVisualStyleBackColor = True
        'RadioButtonAttivi_14
        Me.RadioButtonAttivi_14.AutoSize = True
        Me.RadioButtonAttivi_14.Checked = True
        Me.RadioButtonAttivi_14.Location = New System.Drawing.Point(6, 4)
        Me.RadioButtonAttivi_14.Name = "RadioButtonAttivi_14"
        Me.RadioButtonAttivi_14.Size = New System.Drawing.Size(71, 17)
        Me.RadioButtonAttivi_14.TabIndex = 24
        Me.RadioButtonAttivi_14.TabStop = True
        Me.RadioButtonAttivi_14.Text = "Solo attivi"
        Me.RadioButtonAttivi_14.UseVisualStyleBackColor = True
        'TabStampe
        Me.TabStampe.AutoScroll = True
        Me.TabStampe.Controls.Add(Me.TextBoxCerca_13)
        Me.TabStampe.Controls.Add(Me.ButtonCerca_13)
        Me.TabStampe.Controls.Add(Me.ButtonApri_13)
        Me.TabStampe.Controls.Add(Me.ButtonAdd_13)
        Me.TabStampe.Controls.Add(Me.RadioButtonTutti_13)
        Me.TabStampe.Controls.Add(Me.RadioButtonRimossi_13)
        Me.TabStampe.Controls.Add(Me.RadioButtonAttivi_13)
        Me.TabStampe.Controls.Add(Me.ButtonStampeDelete)
        Me.TabStampe.Controls.Add(Me.ButtonPrint_13)
        Me.TabStampe.Controls.Add(Me.DataGridElenco_13)
        Me.TabStampe.Location = New System.Drawing.Point(4, 22)
        Me.TabStampe.Name = "TabStampe"
        Me.TabStampe.Size = New System.Drawing.Size(1000, 210)
        Me.TabStampe.TabIndex = 13
        Me.TabStampe.Text = "Stampe archiviate"
        Me.TabStampe.UseVisualStyleBackColor = True
        'TextBoxCerca_13
        Me.TextBoxCerca_13.Location = New System.Drawing.Point(6, 153)
        Me.TextBoxCerca_13.Name = "TextBoxCerca_13"
        Me.TextBoxCerca_13.Size = New System.Drawing.Size(106, 20)
        Me.TextBoxCerca_13.TabIndex = 38
        'ButtonCerca_13
        Me.ButtonCerca_13.Image = CType(resources.GetObject("ButtonCerca_13.Image"), System.Drawing.Image)
        Me.ButtonCerca_13.Location = New System.Drawing.Point(112, 153)
        Me.ButtonCerca_13.Name = "ButtonCerca_13"
        Me.ButtonCerca_13.Size = New System.Drawing.Size(27, 20)
        Me.ButtonCerca_13.TabIndex = 39
        Me.ButtonCerca_13.UseVisualStyleBackColor = True
        'ButtonApri_13
        Me.ButtonApri_13.Image = CType(resources.GetObject("ButtonApri_13.Image"), System.Drawing.Image)
        Me.ButtonApri_13.Location = New System.Drawing.Point(112, 116)
        Me.ButtonApri_13.Name = "ButtonApri_13"
        Me.ButtonApri_13.Size = New System.Drawing.Size(27, 23)
        Me.ButtonApri_13.TabIndex = 37
        Me.ButtonApri_13.UseVisualStyleBackColor = True
        'ButtonAdd_13
        Me.ButtonAdd_13.Image = CType(resources.GetObject("ButtonAdd_13.Image"), System.Drawing.Image)
        Me.ButtonAdd_13.Location = New System.Drawing.Point(112, 87)
        Me.ButtonAdd_13.Name = "ButtonAdd_13"
        Me.ButtonAdd_13.Visible = False
        Me.ButtonAdd_13.Size = New System.Drawing.Size(27, 23)
        Me.ButtonAdd_13.TabIndex = 36
        Me.ButtonAdd_13.UseVisualStyleBackColor = True
        'RadioButtonTutti_13
        Me.RadioButtonTutti_13.AutoSize = True
        Me.RadioButtonTutti_13.Location = New System.Drawing.Point(6, 130)
        Me.RadioButtonTutti_13.Name = "RadioButtonTutti_13"
        Me.RadioButtonTutti_13.Size = New System.Drawing.Size(46, 17)
        Me.RadioButtonTutti_13.TabIndex = 35
        Me.RadioButtonTutti_13.Text = "Tutti"
        Me.RadioButtonTutti_13.UseVisualStyleBackColor = True
        'RadioButtonRimossi_13
        Me.RadioButtonRimossi_13.AutoSize = True
        Me.RadioButtonRimossi_13.Location = New System.Drawing.Point(6, 107)
        Me.RadioButtonRimossi_13.Name = "RadioButtonRimossi_13"
        Me.RadioButtonRimossi_13.Size = New System.Drawing.Size(80, 17)
        Me.RadioButtonRimossi_13.TabIndex = 34
        Me.RadioButtonRimossi_13.Text = "Solo rimossi"
        Me.RadioButtonRimossi_13.UseVisualStyleBackColor = True
        'RadioButtonAttivi_13
        Me.RadioButtonAttivi_13.AutoSize = True
        Me.RadioButtonAttivi_13.Checked = True
        Me.RadioButtonAttivi_13.Location = New System.Drawing.Point(6, 84)
        Me.RadioButtonAttivi_13.Name = "RadioButtonAttivi_13"
        Me.RadioButtonAttivi_13.Size = New System.Drawing.Size(71, 17)
        Me.RadioButtonAttivi_13.TabIndex = 33
        Me.RadioButtonAttivi_13.TabStop = True
        Me.RadioButtonAttivi_13.Text = "Solo attivi"
        Me.RadioButtonAttivi_13.UseVisualStyleBackColor = True
        'ButtonStampeDelete
        Me.ButtonStampeDelete.Image = CType(resources.GetObject("ButtonStampeDelete.Image"), System.Drawing.Image)
        Me.ButtonStampeDelete.Location = New System.Drawing.Point(112, 36)
        Me.ButtonStampeDelete.Name = "ButtonStampeDelete"
        Me.ButtonStampeDelete.Size = New System.Drawing.Size(27, 23)
        Me.ButtonStampeDelete.TabIndex = 26
        Me.ButtonStampeDelete.UseVisualStyleBackColor = True
        'ButtonPrint_13
        Me.ButtonPrint_13.Image = CType(resources.GetObject("ButtonPrint_13.Image"), System.Drawing.Image)
        Me.ButtonPrint_13.Location = New System.Drawing.Point(112, 7)
        Me.ButtonPrint_13.Name = "ButtonPrint_13"
        Me.ButtonPrint_13.Size = New System.Drawing.Size(27, 23)
        Me.ButtonPrint_13.TabIndex = 25
        Me.ButtonPrint_13.UseVisualStyleBackColor = True
        'DataGridElenco_13
        Me.DataGridElenco_13.AllowUserToAddRows = False
        Me.DataGridElenco_13.AllowUserToDeleteRows = False
        Me.DataGridElenco_13.AllowUserToOrderColumns = True
        Me.DataGridElenco_13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataGridElenco_13.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridElenco_13.Location = New System.Drawing.Point(145, 6)
        Me.DataGridElenco_13.Name = "DataGridElenco_13"
        Me.DataGridElenco_13.Size = New System.Drawing.Size(833, 200)
        Me.DataGridElenco_13.TabIndex = 24
        'MenuStrip1
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDocumento, Me.mnuStampe, Me.mnuUtil, Me.mnuControllo})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1012, 24)
        Me.MenuStrip1.TabIndex = 7
        Me.MenuStrip1.Text = "MenuStrip1"
        'mnuDocumento
        Me.mnuDocumento.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDocumento_Rimuovi, Me.mnuDocumento_Ripristina, Me.ToolStripSeparator1, Me.mnuDocumento_Esci})
        Me.mnuDocumento.Name = "mnuDocumento"
        Me.mnuDocumento.Size = New System.Drawing.Size(82, 20)
        Me.mnuDocumento.Text = "Documento"
        'mnuDocumento_Rimuovi
        Me.mnuDocumento_Rimuovi.Name = "mnuDocumento_Rimuovi"
        Me.mnuDocumento_Rimuovi.Size = New System.Drawing.Size(149, 22)
        Me.mnuDocumento_Rimuovi.Text = "Rimuovi"
        'mnuDocumento_Ripristina
        Me.mnuDocumento_Ripristina.Name = "mnuDocumento_Ripristina"
        Me.mnuDocumento_Ripristina.Size = New System.Drawing.Size(149, 22)
        Me.mnuDocumento_Ripristina.Text = "Ripristina"
        'ToolStripSeparator1
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(146, 6)
        'mnuDocumento_Esci
        Me.mnuDocumento_Esci.Name = "mnuDocumento_Esci"
        Me.mnuDocumento_Esci.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuDocumento_Esci.Size = New System.Drawing.Size(149, 22)
        Me.mnuDocumento_Esci.Text = "Esci"
        'mnuStampe
        Me.mnuStampe.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuStampe_Certificato, Me.mnuStampe_DOSP, Me.mnuStampe_UltimaVisita, Me.mnuStampe_CartellaNew, Me.mnuStampe_CartellaOld})
        Me.mnuStampe.Name = "mnuStampe"
        Me.mnuStampe.Size = New System.Drawing.Size(59, 20)
        Me.mnuStampe.Text = "Stampe"
        'mnuStampe_Certificato
        Me.mnuStampe_Certificato.Name = "mnuStampe_Certificato"
        Me.mnuStampe_Certificato.Size = New System.Drawing.Size(342, 22)
        Me.mnuStampe_Certificato.Text = "Certificato di idoneità"
        'mnuStampe_DOSP
        Me.mnuStampe_DOSP.Name = "mnuStampe_DOSP"
        Me.mnuStampe_DOSP.Size = New System.Drawing.Size(342, 22)
        Me.mnuStampe_DOSP.Text = "Documento Sanitario Personale"
        'mnuStampe_UltimaVisita
        Me.mnuStampe_UltimaVisita.Name = "mnuStampe_UltimaVisita"
        Me.mnuStampe_UltimaVisita.Size = New System.Drawing.Size(342, 22)
        Me.mnuStampe_UltimaVisita.Text = "Ultima visita"
        'mnuStampe_CartellaNew
        Me.mnuStampe_CartellaNew.Name = "mnuStampe_CartellaNew"
        Me.mnuStampe_CartellaNew.Size = New System.Drawing.Size(342, 22)
        Me.mnuStampe_CartellaNew.Text = "Cartella Sanitaria e di Rischio 81/2008"
        'mnuStampe_CartellaOld
        Me.mnuStampe_CartellaOld.Name = "mnuStampe_CartellaOld"
        Me.mnuStampe_CartellaOld.Size = New System.Drawing.Size(342, 22)
        Me.mnuStampe_CartellaOld.Text = "Cartella Sanitaria e di Rischio - versione precedente"
        'mnuUtil
        Me.mnuUtil.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUtil_Progr, Me.mnuUtil_Prestazioni, Me.mnuUtil_Elenchi, Me.mnuUtil_Allegati})
        Me.mnuUtil.Name = "mnuUtil"
        Me.mnuUtil.Size = New System.Drawing.Size(50, 20)
        Me.mnuUtil.Text = "Utilità"
        'mnuUtil_Progr
        Me.mnuUtil_Progr.Name = "mnuUtil_Progr"
        Me.mnuUtil_Progr.Size = New System.Drawing.Size(237, 22)
        Me.mnuUtil_Progr.Text = "Programmazione accertamenti"
        'mnuUtil_Prestazioni
        Me.mnuUtil_Prestazioni.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUtil_Prestazioni_Giudizi, Me.mnuUtil_Prestazioni_Visite, Me.mnuUtil_Prestazioni_Esami, Me.mnuUtil_Prestazioni_Vaccinazioni, Me.mnuUtil_Prestazioni_Fatturabili})
        Me.mnuUtil_Prestazioni.Name = "mnuUtil_Prestazioni"
        Me.mnuUtil_Prestazioni.Size = New System.Drawing.Size(237, 22)
        Me.mnuUtil_Prestazioni.Text = "Prestazioni effettuate"
        'mnuUtil_Prestazioni_Giudizi
        Me.mnuUtil_Prestazioni_Giudizi.Name = "mnuUtil_Prestazioni_Giudizi"
        Me.mnuUtil_Prestazioni_Giudizi.Size = New System.Drawing.Size(169, 22)
        Me.mnuUtil_Prestazioni_Giudizi.Text = "Giudizi di idoneità"
        'mnuUtil_Prestazioni_Visite
        Me.mnuUtil_Prestazioni_Visite.Name = "mnuUtil_Prestazioni_Visite"
        Me.mnuUtil_Prestazioni_Visite.Size = New System.Drawing.Size(169, 22)
        Me.mnuUtil_Prestazioni_Visite.Text = "Visite"
        'mnuUtil_Prestazioni_Esami
        Me.mnuUtil_Prestazioni_Esami.Name = "mnuUtil_Prestazioni_Esami"
        Me.mnuUtil_Prestazioni_Esami.Size = New System.Drawing.Size(169, 22)
        Me.mnuUtil_Prestazioni_Esami.Text = "Esami"
        'mnuUtil_Prestazioni_Vaccinazioni
        Me.mnuUtil_Prestazioni_Vaccinazioni.Name = "mnuUtil_Prestazioni_Vaccinazioni"
        Me.mnuUtil_Prestazioni_Vaccinazioni.Size = New System.Drawing.Size(169, 22)
        Me.mnuUtil_Prestazioni_Vaccinazioni.Text = "Vaccinazioni"
        'mnuUtil_Prestazioni_Fatturabili
        Me.mnuUtil_Prestazioni_Fatturabili.Name = "mnuUtil_Prestazioni_Fatturabili"
        Me.mnuUtil_Prestazioni_Fatturabili.Size = New System.Drawing.Size(169, 22)
        Me.mnuUtil_Prestazioni_Fatturabili.Text = "Fatturabili"
        'mnuUtil_Elenchi
        Me.mnuUtil_Elenchi.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUtil_Elenchi_AnamLav, Me.mnuUtil_Elenchi_Infortuni, Me.mnuUtil_Elenchi_AccertRichiesti, Me.mnuUtil_Elenchi_Patologie, Me.mnuUtil_Elenchi_PatologieFam})
        Me.mnuUtil_Elenchi.Name = "mnuUtil_Elenchi"
        Me.mnuUtil_Elenchi.Size = New System.Drawing.Size(237, 22)
        Me.mnuUtil_Elenchi.Text = "Elenchi"
        'mnuUtil_Elenchi_AnamLav
        Me.mnuUtil_Elenchi_AnamLav.Name = "mnuUtil_Elenchi_AnamLav"
        Me.mnuUtil_Elenchi_AnamLav.Size = New System.Drawing.Size(189, 22)
        Me.mnuUtil_Elenchi_AnamLav.Text = "Anamnesi lavorative"
        'mnuUtil_Elenchi_Infortuni
        Me.mnuUtil_Elenchi_Infortuni.Name = "mnuUtil_Elenchi_Infortuni"
        Me.mnuUtil_Elenchi_Infortuni.Size = New System.Drawing.Size(189, 22)
        Me.mnuUtil_Elenchi_Infortuni.Text = "Infortuni"
        'mnuUtil_Elenchi_AccertRichiesti
        Me.mnuUtil_Elenchi_AccertRichiesti.Name = "mnuUtil_Elenchi_AccertRichiesti"
        Me.mnuUtil_Elenchi_AccertRichiesti.Size = New System.Drawing.Size(189, 22)
        Me.mnuUtil_Elenchi_AccertRichiesti.Text = "Accertamenti richiesti"
        'mnuUtil_Elenchi_Patologie
        Me.mnuUtil_Elenchi_Patologie.Name = "mnuUtil_Elenchi_Patologie"
        Me.mnuUtil_Elenchi_Patologie.Size = New System.Drawing.Size(189, 22)
        Me.mnuUtil_Elenchi_Patologie.Text = "Patologie"
        'mnuUtil_Elenchi_PatologieFam
        Me.mnuUtil_Elenchi_PatologieFam.Name = "mnuUtil_Elenchi_PatologieFam"
        Me.mnuUtil_Elenchi_PatologieFam.Size = New System.Drawing.Size(189, 22)
        Me.mnuUtil_Elenchi_PatologieFam.Text = "Patologie familiari"
        'mnuUtil_Allegati
        Me.mnuUtil_Allegati.Name = "mnuUtil_Allegati"
        Me.mnuUtil_Allegati.Size = New System.Drawing.Size(237, 22)
        Me.mnuUtil_Allegati.Text = "Gestione allegati"
        'mnuControllo
        Me.mnuControllo.Name = "mnuControllo"
        Me.mnuControllo.Size = New System.Drawing.Size(69, 20)
        Me.mnuControllo.Text = "Controllo"
        'ToolStrip1
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AggiornaToolStripButton, Me.ToolStripSeparator3, Me.SplitToolStripButton, Me.ToolStripSeparator2})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1012, 25)
        Me.ToolStrip1.TabIndex = 8
        Me.ToolStrip1.Text = "ToolStrip1"
        'AggiornaToolStripButton
        Me.AggiornaToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AggiornaToolStripButton.Image = CType(resources.GetObject("AggiornaToolStripButton.Image"), System.Drawing.Image)
        Me.AggiornaToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AggiornaToolStripButton.Name = "AggiornaToolStripButton"
        Me.AggiornaToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.AggiornaToolStripButton.Text = "Aggiorna"
        'ToolStripSeparator3
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        'SplitToolStripButton
        Me.SplitToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SplitToolStripButton.Image = CType(resources.GetObject("SplitToolStripButton.Image"), System.Drawing.Image)
        Me.SplitToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SplitToolStripButton.Name = "SplitToolStripButton"
        Me.SplitToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.SplitToolStripButton.Text = "Split"
        'ToolStripSeparator2
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        'MenuStrip2
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(601, 24)
        Me.MenuStrip2.TabIndex = 9
        Me.MenuStrip2.Text = "MenuStrip2"
        Me.MenuStrip2.Visible = False
        'Label_SD_04
        Me.Label_SD_04.AutoSize = True
        Me.Label_SD_04.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Label_SD_04.Location = New System.Drawing.Point(309, 163)
        Me.Label_SD_04.Name = "Label_SD_04"
        Me.Label_SD_04.Size = New System.Drawing.Size(94, 13)
        Me.Label_SD_04.TabIndex = 78
        Me.Label_SD_04.Text = "_ _ _ _ _ _ _ _ _ _"
        'PictureBox_SD_04
        Me.PictureBox_SD_04.Image = My.Resources.Resources.neutro
        Me.PictureBox_SD_04.Location = New System.Drawing.Point(268, 156)
        Me.PictureBox_SD_04.Name = "PictureBox_SD_04"
        Me.PictureBox_SD_04.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox_SD_04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_SD_04.TabIndex = 77
        Me.PictureBox_SD_04.TabStop = False
        'Lavoratore
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1012, 673)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip2
        Me.Name = "Lavoratore"
        Me.Text = "Lavoratore"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabSemafori.ResumeLayout(False)
        Me.TabSemafori.PerformLayout()
        CType(Me.PictureBox_SD_03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_SN_16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_SN_15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_SN_14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_SD_02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_SD_01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_SN_13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_SN_11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_SN_10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_SN_09, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_SN_08, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_SN_07, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_SN_06, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_SN_05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_SN_04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_SN_03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_SN_02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_SN_01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_SA_03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_SA_02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_SA_01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabProtocollo.ResumeLayout(False)
        CType(Me.DataGridViewProtocollo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewRischi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabProgrammazione.ResumeLayout(False)
        CType(Me.DataGridViewProgrammazione, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabIdoneita.ResumeLayout(False)
        Me.TabIdoneita.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabVisite.ResumeLayout(False)
        Me.TabVisite.PerformLayout()
        CType(Me.DataGridElenco_12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabGiudizi.ResumeLayout(False)
        Me.TabGiudizi.PerformLayout()
        CType(Me.DataGridElenco_8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabEsami.ResumeLayout(False)
        Me.TabEsami.PerformLayout()
        CType(Me.DataGridElenco_7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAnamLav.ResumeLayout(False)
        Me.TabAnamLav.PerformLayout()
        CType(Me.DataGridElenco_5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAnamPat.ResumeLayout(False)
        Me.TabAnamPat.PerformLayout()
        CType(Me.DataGridElenco_6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAnamFis.ResumeLayout(False)
        Me.TabAnamFis.PerformLayout()
        CType(Me.DataGridElenco_4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAnamFam.ResumeLayout(False)
        Me.TabAnamFam.PerformLayout()
        CType(Me.DataGridElenco_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabVaccinazioni.ResumeLayout(False)
        Me.TabVaccinazioni.PerformLayout()
        CType(Me.DataGridElenco_11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAccertamenti.ResumeLayout(False)
        Me.TabAccertamenti.PerformLayout()
        CType(Me.DataGridElenco_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabInfortuni.ResumeLayout(False)
        Me.TabInfortuni.PerformLayout()
        CType(Me.DataGridElenco_9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAnagrafica.ResumeLayout(False)
        Me.TabAnagrafica.PerformLayout()
        CType(Me.DataGridElenco_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAllegati.ResumeLayout(False)
        Me.TabAllegati.PerformLayout()
        CType(Me.DataGridElenco_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabNote.ResumeLayout(False)
        Me.TabNote.PerformLayout()
        CType(Me.DataGridElenco_10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDiario.ResumeLayout(False)
        Me.TabDiario.PerformLayout()
        CType(Me.DataGridElenco_14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabStampe.ResumeLayout(False)
        Me.TabStampe.PerformLayout()
        CType(Me.DataGridElenco_13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.PictureBox_SD_04, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
