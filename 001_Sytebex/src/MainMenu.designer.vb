Partial Class MainMenu
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainMenu))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.mnuArchivio = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuArchivio_Nuovo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuArchivio_Nuovo_Wsx = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuArchivio_Nuovo_Db = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuArchivio_Apri = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuArchivio_Apri_Wsx = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuArchivio_Apri_Db = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuArchivio_Chiudi = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuArchivio_Connessioni = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuArchivio_Elimina = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuArchivio_ImpSoltevik = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuArchivio_ImpWinSoltevik = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuArchivio_Unisci = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuArchivio_Unisci_Wsx = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuArchivio_Unisci_Db = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuArchivio_Password = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuArchivio_Esci = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAnagrafiche = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAnagrafiche_Ditte = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAnagrafiche_Lavoratori = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAnagrafiche_Struttura = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil_INT = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil_NDN = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil_TXT = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil_Tariffe = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil_LogModifiche = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuUtil_ElenchiLav = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil_ProgrAnnuale = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil_ProgrGruppi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuManut = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuManut_EliminaRimossi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuManut_EliminaOrfani = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuManut_ImportaExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuManut_EsportaLeonardo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPR = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPR_Esplora = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPR_Modifica = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPR_Modifica_Aziende = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPR_Modifica_Mansioni = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPR_Modifica_Rischi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPR_Modifica_Esami = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPR_Archivio_da_PR = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPR_Archivio_da_PR_Aziende = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPR_Archivio_da_PR_Lavoratori = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPR_ImportaDaArchivio = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPR_ImportaDaArchivio_WXS = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPR_ImportaDaArchivio_DB = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPR_Importa = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPR_Esporta = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSistema = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSistema_Visualizza = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSistema_Visualizza_Toolbar = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSistema_Visualizza_Statusbar = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSistema_Opzioni = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSistema_Opzioni_CartellaAllegatiLoc = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSistema_Opzioni_Test = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSistema_Opzioni_TemaClassic = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSistema_Opzioni_CertificatoEvravel = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSistema_Opzioni_CartellaAllegatiRem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSistema_Opzioni_BloccaCascata = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSistema_Opzioni_BloccaTrad = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSistema_Opzioni_OmettiDataStampa = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSistema_Opzioni_Certificato = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSistema_Opzioni_Certificato_Protocollo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSistema_Opzioni_Certificato_UltimiEsami = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSistema_Opzioni_Certificato_Date = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSistema_Opzioni_Certificato_ProxScadenza = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSistema_Opzioni_Certificato_NumPagina = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSistema_Opzioni_Certificato_FirmaLav = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSistema_Opzioni_Certificato_Residenza = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSistema_Opzioni_Certificato_RapportoLav = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSistema_Opzioni_CartSan = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSistema_Opzioni_CartSan_FirmaLav = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSistema_Opzioni_ContaLavLivelliInf = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSistema_Lingua = New System.Windows.Forms.ToolStripComboBox()
        Me.mnuSistema_DbSistema = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSistema_Utenti = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSistema_DatiUtente = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSistema_Password = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSistema_Login = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCustom = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCustom_SceltaVersione = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCustom_Gestione = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFinestra = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFinestra_Sovrapponi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFinestra_AffiancaOrizz = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFinestra_AffiancaVert = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFinestra_Riduci = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFinestra_Ripristina = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFinestra_DisponiIcone = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFinestra_Chiudi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp_Manuale = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp_Link = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp_Link_MedicoCompetente = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp_Link_Sytebex = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp_Link_SviluppoSW = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp_Credits = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.OpenToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.DitteToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.LavoratoriToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.StrutturaToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.StatusBar_Version = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusBar_SistemaDB = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusBar_User = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusBar_Archivio = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusBar_ProgressBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.StatusBar_ProgressLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusBar_ProgressButtonAnnulla = New System.Windows.Forms.ToolStripButton()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.mnuCustom_Reset = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.BackColor = System.Drawing.SystemColors.Control
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuArchivio, Me.mnuAnagrafiche, Me.mnuUtil, Me.mnuManut, Me.mnuPR, Me.mnuSistema, Me.mnuCustom, Me.mnuFinestra, Me.mnuHelp})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.MdiWindowListItem = Me.mnuFinestra
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1016, 24)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip"
        '
        'mnuArchivio
        '
        Me.mnuArchivio.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuArchivio_Nuovo, Me.mnuArchivio_Apri, Me.mnuArchivio_Chiudi, Me.ToolStripSeparator2, Me.mnuArchivio_Connessioni, Me.mnuArchivio_Elimina, Me.ToolStripSeparator3, Me.mnuArchivio_ImpSoltevik, Me.mnuArchivio_ImpWinSoltevik, Me.ToolStripSeparator6, Me.mnuArchivio_Unisci, Me.mnuArchivio_Password, Me.ToolStripSeparator7, Me.mnuArchivio_Esci})
        Me.mnuArchivio.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.mnuArchivio.Name = "mnuArchivio"
        Me.mnuArchivio.Size = New System.Drawing.Size(63, 20)
        Me.mnuArchivio.Text = "Archivio"
        '
        'mnuArchivio_Nuovo
        '
        Me.mnuArchivio_Nuovo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuArchivio_Nuovo_Wsx, Me.mnuArchivio_Nuovo_Db})
        Me.mnuArchivio_Nuovo.Image = CType(resources.GetObject("mnuArchivio_Nuovo.Image"), System.Drawing.Image)
        Me.mnuArchivio_Nuovo.ImageTransparentColor = System.Drawing.Color.Black
        Me.mnuArchivio_Nuovo.Name = "mnuArchivio_Nuovo"
        Me.mnuArchivio_Nuovo.Size = New System.Drawing.Size(295, 22)
        Me.mnuArchivio_Nuovo.Text = "Nuovo Archivio"
        '
        'mnuArchivio_Nuovo_Wsx
        '
        Me.mnuArchivio_Nuovo_Wsx.Name = "mnuArchivio_Nuovo_Wsx"
        Me.mnuArchivio_Nuovo_Wsx.Size = New System.Drawing.Size(122, 22)
        Me.mnuArchivio_Nuovo_Wsx.Text = "File .wsx"
        '
        'mnuArchivio_Nuovo_Db
        '
        Me.mnuArchivio_Nuovo_Db.Name = "mnuArchivio_Nuovo_Db"
        Me.mnuArchivio_Nuovo_Db.Size = New System.Drawing.Size(122, 22)
        Me.mnuArchivio_Nuovo_Db.Text = "Database"
        '
        'mnuArchivio_Apri
        '
        Me.mnuArchivio_Apri.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuArchivio_Apri_Wsx, Me.mnuArchivio_Apri_Db})
        Me.mnuArchivio_Apri.Image = CType(resources.GetObject("mnuArchivio_Apri.Image"), System.Drawing.Image)
        Me.mnuArchivio_Apri.ImageTransparentColor = System.Drawing.Color.Black
        Me.mnuArchivio_Apri.Name = "mnuArchivio_Apri"
        Me.mnuArchivio_Apri.Size = New System.Drawing.Size(295, 22)
        Me.mnuArchivio_Apri.Text = "Apri Archivio"
        '
        'mnuArchivio_Apri_Wsx
        '
        Me.mnuArchivio_Apri_Wsx.Name = "mnuArchivio_Apri_Wsx"
        Me.mnuArchivio_Apri_Wsx.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mnuArchivio_Apri_Wsx.Size = New System.Drawing.Size(226, 22)
        Me.mnuArchivio_Apri_Wsx.Text = "File .wsx"
        '
        'mnuArchivio_Apri_Db
        '
        Me.mnuArchivio_Apri_Db.Name = "mnuArchivio_Apri_Db"
        Me.mnuArchivio_Apri_Db.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mnuArchivio_Apri_Db.Size = New System.Drawing.Size(226, 22)
        Me.mnuArchivio_Apri_Db.Text = "Database"
        '
        'mnuArchivio_Chiudi
        '
        Me.mnuArchivio_Chiudi.Name = "mnuArchivio_Chiudi"
        Me.mnuArchivio_Chiudi.Size = New System.Drawing.Size(295, 22)
        Me.mnuArchivio_Chiudi.Text = "Chiudi Archivio"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(292, 6)
        '
        'mnuArchivio_Connessioni
        '
        Me.mnuArchivio_Connessioni.Name = "mnuArchivio_Connessioni"
        Me.mnuArchivio_Connessioni.Size = New System.Drawing.Size(295, 22)
        Me.mnuArchivio_Connessioni.Text = "Gestione connessioni"
        '
        'mnuArchivio_Elimina
        '
        Me.mnuArchivio_Elimina.Name = "mnuArchivio_Elimina"
        Me.mnuArchivio_Elimina.Size = New System.Drawing.Size(295, 22)
        Me.mnuArchivio_Elimina.Text = "Elimina archivio database"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(292, 6)
        '
        'mnuArchivio_ImpSoltevik
        '
        Me.mnuArchivio_ImpSoltevik.Name = "mnuArchivio_ImpSoltevik"
        Me.mnuArchivio_ImpSoltevik.Size = New System.Drawing.Size(295, 22)
        Me.mnuArchivio_ImpSoltevik.Text = "Importa file .was (Sytebex 2.5.9 e succ.)"
        '
        'mnuArchivio_ImpWinSoltevik
        '
        Me.mnuArchivio_ImpWinSoltevik.Name = "mnuArchivio_ImpWinSoltevik"
        Me.mnuArchivio_ImpWinSoltevik.Size = New System.Drawing.Size(295, 22)
        Me.mnuArchivio_ImpWinSoltevik.Text = "Importa cartella .wml (WinSoltevik)"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(292, 6)
        '
        'mnuArchivio_Unisci
        '
        Me.mnuArchivio_Unisci.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuArchivio_Unisci_Wsx, Me.mnuArchivio_Unisci_Db})
        Me.mnuArchivio_Unisci.Name = "mnuArchivio_Unisci"
        Me.mnuArchivio_Unisci.Size = New System.Drawing.Size(295, 22)
        Me.mnuArchivio_Unisci.Text = "Unisci Archivio"
        '
        'mnuArchivio_Unisci_Wsx
        '
        Me.mnuArchivio_Unisci_Wsx.Name = "mnuArchivio_Unisci_Wsx"
        Me.mnuArchivio_Unisci_Wsx.Size = New System.Drawing.Size(122, 22)
        Me.mnuArchivio_Unisci_Wsx.Text = "File .wsx"
        '
        'mnuArchivio_Unisci_Db
        '
        Me.mnuArchivio_Unisci_Db.Name = "mnuArchivio_Unisci_Db"
        Me.mnuArchivio_Unisci_Db.Size = New System.Drawing.Size(122, 22)
        Me.mnuArchivio_Unisci_Db.Text = "Database"
        '
        'mnuArchivio_Password
        '
        Me.mnuArchivio_Password.Name = "mnuArchivio_Password"
        Me.mnuArchivio_Password.Size = New System.Drawing.Size(295, 22)
        Me.mnuArchivio_Password.Text = "Password Archivio"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(292, 6)
        '
        'mnuArchivio_Esci
        '
        Me.mnuArchivio_Esci.Name = "mnuArchivio_Esci"
        Me.mnuArchivio_Esci.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuArchivio_Esci.Size = New System.Drawing.Size(295, 22)
        Me.mnuArchivio_Esci.Text = "Esci da Sytebex NE"
        '
        'mnuAnagrafiche
        '
        Me.mnuAnagrafiche.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAnagrafiche_Ditte, Me.mnuAnagrafiche_Lavoratori, Me.mnuAnagrafiche_Struttura})
        Me.mnuAnagrafiche.Name = "mnuAnagrafiche"
        Me.mnuAnagrafiche.Size = New System.Drawing.Size(83, 20)
        Me.mnuAnagrafiche.Text = "Anagrafiche"
        '
        'mnuAnagrafiche_Ditte
        '
        Me.mnuAnagrafiche_Ditte.Name = "mnuAnagrafiche_Ditte"
        Me.mnuAnagrafiche_Ditte.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.mnuAnagrafiche_Ditte.Size = New System.Drawing.Size(146, 22)
        Me.mnuAnagrafiche_Ditte.Text = "Aziende"
        '
        'mnuAnagrafiche_Lavoratori
        '
        Me.mnuAnagrafiche_Lavoratori.Name = "mnuAnagrafiche_Lavoratori"
        Me.mnuAnagrafiche_Lavoratori.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.mnuAnagrafiche_Lavoratori.Size = New System.Drawing.Size(146, 22)
        Me.mnuAnagrafiche_Lavoratori.Text = "Lavoratori"
        '
        'mnuAnagrafiche_Struttura
        '
        Me.mnuAnagrafiche_Struttura.Name = "mnuAnagrafiche_Struttura"
        Me.mnuAnagrafiche_Struttura.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.mnuAnagrafiche_Struttura.Size = New System.Drawing.Size(146, 22)
        Me.mnuAnagrafiche_Struttura.Text = "Struttura"
        '
        'mnuUtil
        '
        Me.mnuUtil.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUtil_INT, Me.mnuUtil_NDN, Me.mnuUtil_TXT, Me.mnuUtil_Tariffe, Me.mnuUtil_LogModifiche, Me.ToolStripSeparator8, Me.mnuUtil_ElenchiLav, Me.mnuUtil_ProgrAnnuale, Me.mnuUtil_ProgrGruppi})
        Me.mnuUtil.Name = "mnuUtil"
        Me.mnuUtil.Size = New System.Drawing.Size(50, 20)
        Me.mnuUtil.Text = "Utilità"
        '
        'mnuUtil_INT
        '
        Me.mnuUtil_INT.Name = "mnuUtil_INT"
        Me.mnuUtil_INT.Size = New System.Drawing.Size(270, 22)
        Me.mnuUtil_INT.Text = "Intestazione delle Stampe"
        '
        'mnuUtil_NDN
        '
        Me.mnuUtil_NDN.Name = "mnuUtil_NDN"
        Me.mnuUtil_NDN.Size = New System.Drawing.Size(270, 22)
        Me.mnuUtil_NDN.Text = "Default NDN apparati"
        '
        'mnuUtil_TXT
        '
        Me.mnuUtil_TXT.Name = "mnuUtil_TXT"
        Me.mnuUtil_TXT.Size = New System.Drawing.Size(270, 22)
        Me.mnuUtil_TXT.Text = "Gestione testi"
        '
        'mnuUtil_Tariffe
        '
        Me.mnuUtil_Tariffe.Name = "mnuUtil_Tariffe"
        Me.mnuUtil_Tariffe.Size = New System.Drawing.Size(270, 22)
        Me.mnuUtil_Tariffe.Text = "Tariffe"
        '
        'mnuUtil_LogModifiche
        '
        Me.mnuUtil_LogModifiche.Name = "mnuUtil_LogModifiche"
        Me.mnuUtil_LogModifiche.Size = New System.Drawing.Size(270, 22)
        Me.mnuUtil_LogModifiche.Text = "Ultime modifiche"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(267, 6)
        '
        'mnuUtil_ElenchiLav
        '
        Me.mnuUtil_ElenchiLav.Name = "mnuUtil_ElenchiLav"
        Me.mnuUtil_ElenchiLav.Size = New System.Drawing.Size(270, 22)
        Me.mnuUtil_ElenchiLav.Text = "Stampe archiviate - Elenchi lavoratori"
        '
        'mnuUtil_ProgrAnnuale
        '
        Me.mnuUtil_ProgrAnnuale.Name = "mnuUtil_ProgrAnnuale"
        Me.mnuUtil_ProgrAnnuale.Size = New System.Drawing.Size(270, 22)
        Me.mnuUtil_ProgrAnnuale.Text = "Programmazione annuale"
        '
        'mnuUtil_ProgrGruppi
        '
        Me.mnuUtil_ProgrGruppi.Name = "mnuUtil_ProgrGruppi"
        Me.mnuUtil_ProgrGruppi.Size = New System.Drawing.Size(270, 22)
        Me.mnuUtil_ProgrGruppi.Text = "Programmazione per gruppi"
        '
        'mnuManut
        '
        Me.mnuManut.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuManut_EliminaRimossi, Me.mnuManut_EliminaOrfani, Me.mnuManut_ImportaExcel, Me.mnuManut_EsportaLeonardo})
        Me.mnuManut.Name = "mnuManut"
        Me.mnuManut.Size = New System.Drawing.Size(95, 20)
        Me.mnuManut.Text = "Manutenzione"
        Me.mnuManut.Visible = False
        '
        'mnuManut_EliminaRimossi
        '
        Me.mnuManut_EliminaRimossi.Name = "mnuManut_EliminaRimossi"
        Me.mnuManut_EliminaRimossi.Size = New System.Drawing.Size(235, 22)
        Me.mnuManut_EliminaRimossi.Text = "Elimina record rimossi"
        '
        'mnuManut_EliminaOrfani
        '
        Me.mnuManut_EliminaOrfani.Name = "mnuManut_EliminaOrfani"
        Me.mnuManut_EliminaOrfani.Size = New System.Drawing.Size(235, 22)
        Me.mnuManut_EliminaOrfani.Text = "Elimina record orfani"
        '
        'mnuManut_ImportaExcel
        '
        Me.mnuManut_ImportaExcel.Name = "mnuManut_ImportaExcel"
        Me.mnuManut_ImportaExcel.Size = New System.Drawing.Size(235, 22)
        Me.mnuManut_ImportaExcel.Text = "Importa dati da Excel"
        '
        'mnuManut_EsportaLeonardo
        '
        Me.mnuManut_EsportaLeonardo.Name = "mnuManut_EsportaLeonardo"
        Me.mnuManut_EsportaLeonardo.Size = New System.Drawing.Size(235, 22)
        Me.mnuManut_EsportaLeonardo.Text = "Esporta dati formato Leonardo"
        '
        'mnuPR
        '
        Me.mnuPR.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPR_Esplora, Me.mnuPR_Modifica, Me.ToolStripSeparator12, Me.mnuPR_Archivio_da_PR, Me.ToolStripSeparator13, Me.mnuPR_ImportaDaArchivio, Me.mnuPR_Importa, Me.mnuPR_Esporta})
        Me.mnuPR.Name = "mnuPR"
        Me.mnuPR.Size = New System.Drawing.Size(101, 20)
        Me.mnuPR.Text = "Profili di rischio"
        '
        'mnuPR_Esplora
        '
        Me.mnuPR_Esplora.Name = "mnuPR_Esplora"
        Me.mnuPR_Esplora.Size = New System.Drawing.Size(439, 22)
        Me.mnuPR_Esplora.Text = "Esplora"
        '
        'mnuPR_Modifica
        '
        Me.mnuPR_Modifica.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPR_Modifica_Aziende, Me.mnuPR_Modifica_Mansioni, Me.mnuPR_Modifica_Rischi, Me.mnuPR_Modifica_Esami})
        Me.mnuPR_Modifica.Name = "mnuPR_Modifica"
        Me.mnuPR_Modifica.Size = New System.Drawing.Size(439, 22)
        Me.mnuPR_Modifica.Text = "Modifica"
        '
        'mnuPR_Modifica_Aziende
        '
        Me.mnuPR_Modifica_Aziende.Name = "mnuPR_Modifica_Aziende"
        Me.mnuPR_Modifica_Aziende.Size = New System.Drawing.Size(188, 22)
        Me.mnuPR_Modifica_Aziende.Text = "Aziende/Reparti"
        '
        'mnuPR_Modifica_Mansioni
        '
        Me.mnuPR_Modifica_Mansioni.Name = "mnuPR_Modifica_Mansioni"
        Me.mnuPR_Modifica_Mansioni.Size = New System.Drawing.Size(188, 22)
        Me.mnuPR_Modifica_Mansioni.Text = "Lavorazioni/Mansioni"
        '
        'mnuPR_Modifica_Rischi
        '
        Me.mnuPR_Modifica_Rischi.Name = "mnuPR_Modifica_Rischi"
        Me.mnuPR_Modifica_Rischi.Size = New System.Drawing.Size(188, 22)
        Me.mnuPR_Modifica_Rischi.Text = "Rischi"
        '
        'mnuPR_Modifica_Esami
        '
        Me.mnuPR_Modifica_Esami.Name = "mnuPR_Modifica_Esami"
        Me.mnuPR_Modifica_Esami.Size = New System.Drawing.Size(188, 22)
        Me.mnuPR_Modifica_Esami.Text = "Esami"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(436, 6)
        '
        'mnuPR_Archivio_da_PR
        '
        Me.mnuPR_Archivio_da_PR.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPR_Archivio_da_PR_Aziende, Me.mnuPR_Archivio_da_PR_Lavoratori})
        Me.mnuPR_Archivio_da_PR.Name = "mnuPR_Archivio_da_PR"
        Me.mnuPR_Archivio_da_PR.Size = New System.Drawing.Size(439, 22)
        Me.mnuPR_Archivio_da_PR.Text = "Aggiorna l'archivio corrente utilizzando la libreria dei Profili di Rischio"
        '
        'mnuPR_Archivio_da_PR_Aziende
        '
        Me.mnuPR_Archivio_da_PR_Aziende.Name = "mnuPR_Archivio_da_PR_Aziende"
        Me.mnuPR_Archivio_da_PR_Aziende.Size = New System.Drawing.Size(207, 22)
        Me.mnuPR_Archivio_da_PR_Aziende.Text = "Aziende/Mansioni"
        '
        'mnuPR_Archivio_da_PR_Lavoratori
        '
        Me.mnuPR_Archivio_da_PR_Lavoratori.Name = "mnuPR_Archivio_da_PR_Lavoratori"
        Me.mnuPR_Archivio_da_PR_Lavoratori.Size = New System.Drawing.Size(207, 22)
        Me.mnuPR_Archivio_da_PR_Lavoratori.Text = "Lavoratori/Lavoro attuale"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(436, 6)
        '
        'mnuPR_ImportaDaArchivio
        '
        Me.mnuPR_ImportaDaArchivio.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPR_ImportaDaArchivio_WXS, Me.mnuPR_ImportaDaArchivio_DB})
        Me.mnuPR_ImportaDaArchivio.Name = "mnuPR_ImportaDaArchivio"
        Me.mnuPR_ImportaDaArchivio.Size = New System.Drawing.Size(439, 22)
        Me.mnuPR_ImportaDaArchivio.Text = "Importa da un archivio nella libreria dei Profili di Rischio"
        '
        'mnuPR_ImportaDaArchivio_WXS
        '
        Me.mnuPR_ImportaDaArchivio_WXS.Name = "mnuPR_ImportaDaArchivio_WXS"
        Me.mnuPR_ImportaDaArchivio_WXS.Size = New System.Drawing.Size(122, 22)
        Me.mnuPR_ImportaDaArchivio_WXS.Text = "File .wsx"
        '
        'mnuPR_ImportaDaArchivio_DB
        '
        Me.mnuPR_ImportaDaArchivio_DB.Name = "mnuPR_ImportaDaArchivio_DB"
        Me.mnuPR_ImportaDaArchivio_DB.Size = New System.Drawing.Size(122, 22)
        Me.mnuPR_ImportaDaArchivio_DB.Text = "Database"
        '
        'mnuPR_Importa
        '
        Me.mnuPR_Importa.Name = "mnuPR_Importa"
        Me.mnuPR_Importa.Size = New System.Drawing.Size(439, 22)
        Me.mnuPR_Importa.Text = "Importa nella libreria dei Profili di Rischio da un file esterno"
        '
        'mnuPR_Esporta
        '
        Me.mnuPR_Esporta.Name = "mnuPR_Esporta"
        Me.mnuPR_Esporta.Size = New System.Drawing.Size(439, 22)
        Me.mnuPR_Esporta.Text = "Esporta dalla libreria dei Profili di Rischio ad un file esterno"
        '
        'mnuSistema
        '
        Me.mnuSistema.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSistema_Visualizza, Me.mnuSistema_Opzioni, Me.mnuSistema_Lingua, Me.mnuSistema_DbSistema, Me.ToolStripSeparator5, Me.mnuSistema_Utenti, Me.mnuSistema_DatiUtente, Me.mnuSistema_Password, Me.ToolStripSeparator9, Me.mnuSistema_Login})
        Me.mnuSistema.Name = "mnuSistema"
        Me.mnuSistema.Size = New System.Drawing.Size(60, 20)
        Me.mnuSistema.Text = "Sistema"
        '
        'mnuSistema_Visualizza
        '
        Me.mnuSistema_Visualizza.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSistema_Visualizza_Toolbar, Me.mnuSistema_Visualizza_Statusbar})
        Me.mnuSistema_Visualizza.Name = "mnuSistema_Visualizza"
        Me.mnuSistema_Visualizza.Size = New System.Drawing.Size(201, 22)
        Me.mnuSistema_Visualizza.Text = "Visualizza"
        '
        'mnuSistema_Visualizza_Toolbar
        '
        Me.mnuSistema_Visualizza_Toolbar.Checked = True
        Me.mnuSistema_Visualizza_Toolbar.CheckOnClick = True
        Me.mnuSistema_Visualizza_Toolbar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuSistema_Visualizza_Toolbar.Name = "mnuSistema_Visualizza_Toolbar"
        Me.mnuSistema_Visualizza_Toolbar.Size = New System.Drawing.Size(126, 22)
        Me.mnuSistema_Visualizza_Toolbar.Text = "&Toolbar"
        '
        'mnuSistema_Visualizza_Statusbar
        '
        Me.mnuSistema_Visualizza_Statusbar.Checked = True
        Me.mnuSistema_Visualizza_Statusbar.CheckOnClick = True
        Me.mnuSistema_Visualizza_Statusbar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuSistema_Visualizza_Statusbar.Name = "mnuSistema_Visualizza_Statusbar"
        Me.mnuSistema_Visualizza_Statusbar.Size = New System.Drawing.Size(126, 22)
        Me.mnuSistema_Visualizza_Statusbar.Text = "&Status Bar"
        '
        'mnuSistema_Opzioni
        '
        Me.mnuSistema_Opzioni.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSistema_Opzioni_CartellaAllegatiLoc, Me.mnuSistema_Opzioni_Test, Me.mnuSistema_Opzioni_TemaClassic, Me.mnuSistema_Opzioni_CertificatoEvravel, Me.ToolStripSeparator4, Me.mnuSistema_Opzioni_CartellaAllegatiRem, Me.mnuSistema_Opzioni_BloccaCascata, Me.mnuSistema_Opzioni_BloccaTrad, Me.mnuSistema_Opzioni_OmettiDataStampa, Me.mnuSistema_Opzioni_Certificato, Me.mnuSistema_Opzioni_CartSan, Me.mnuSistema_Opzioni_ContaLavLivelliInf})
        Me.mnuSistema_Opzioni.Name = "mnuSistema_Opzioni"
        Me.mnuSistema_Opzioni.Size = New System.Drawing.Size(201, 22)
        Me.mnuSistema_Opzioni.Text = "Opzioni"
        '
        'mnuSistema_Opzioni_CartellaAllegatiLoc
        '
        Me.mnuSistema_Opzioni_CartellaAllegatiLoc.Name = "mnuSistema_Opzioni_CartellaAllegatiLoc"
        Me.mnuSistema_Opzioni_CartellaAllegatiLoc.Size = New System.Drawing.Size(275, 22)
        Me.mnuSistema_Opzioni_CartellaAllegatiLoc.Text = "Default cartella allegati (locale)"
        '
        'mnuSistema_Opzioni_Test
        '
        Me.mnuSistema_Opzioni_Test.CheckOnClick = True
        Me.mnuSistema_Opzioni_Test.Name = "mnuSistema_Opzioni_Test"
        Me.mnuSistema_Opzioni_Test.Size = New System.Drawing.Size(275, 22)
        Me.mnuSistema_Opzioni_Test.Text = "Modalità Test"
        '
        'mnuSistema_Opzioni_TemaClassic
        '
        Me.mnuSistema_Opzioni_TemaClassic.CheckOnClick = True
        Me.mnuSistema_Opzioni_TemaClassic.Name = "mnuSistema_Opzioni_TemaClassic"
        Me.mnuSistema_Opzioni_TemaClassic.Size = New System.Drawing.Size(275, 22)
        Me.mnuSistema_Opzioni_TemaClassic.Text = "Tema visuale: Sytebex classic"
        '
        'mnuSistema_Opzioni_CertificatoEvravel
        '
        Me.mnuSistema_Opzioni_CertificatoEvravel.CheckOnClick = True
        Me.mnuSistema_Opzioni_CertificatoEvravel.Name = "mnuSistema_Opzioni_CertificatoEvravel"
        Me.mnuSistema_Opzioni_CertificatoEvravel.Size = New System.Drawing.Size(275, 22)
        Me.mnuSistema_Opzioni_CertificatoEvravel.Text = "Stampa Certificato: versione Evravel"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(272, 6)
        '
        'mnuSistema_Opzioni_CartellaAllegatiRem
        '
        Me.mnuSistema_Opzioni_CartellaAllegatiRem.Name = "mnuSistema_Opzioni_CartellaAllegatiRem"
        Me.mnuSistema_Opzioni_CartellaAllegatiRem.Size = New System.Drawing.Size(275, 22)
        Me.mnuSistema_Opzioni_CartellaAllegatiRem.Text = "Default cartella allegati (centrale)"
        '
        'mnuSistema_Opzioni_BloccaCascata
        '
        Me.mnuSistema_Opzioni_BloccaCascata.CheckOnClick = True
        Me.mnuSistema_Opzioni_BloccaCascata.Name = "mnuSistema_Opzioni_BloccaCascata"
        Me.mnuSistema_Opzioni_BloccaCascata.Size = New System.Drawing.Size(275, 22)
        Me.mnuSistema_Opzioni_BloccaCascata.Text = "Librerie di appoggio bloccate"
        '
        'mnuSistema_Opzioni_BloccaTrad
        '
        Me.mnuSistema_Opzioni_BloccaTrad.CheckOnClick = True
        Me.mnuSistema_Opzioni_BloccaTrad.Name = "mnuSistema_Opzioni_BloccaTrad"
        Me.mnuSistema_Opzioni_BloccaTrad.Size = New System.Drawing.Size(275, 22)
        Me.mnuSistema_Opzioni_BloccaTrad.Text = "Traduzione dei contenuti attiva"
        '
        'mnuSistema_Opzioni_OmettiDataStampa
        '
        Me.mnuSistema_Opzioni_OmettiDataStampa.CheckOnClick = True
        Me.mnuSistema_Opzioni_OmettiDataStampa.Name = "mnuSistema_Opzioni_OmettiDataStampa"
        Me.mnuSistema_Opzioni_OmettiDataStampa.Size = New System.Drawing.Size(275, 22)
        Me.mnuSistema_Opzioni_OmettiDataStampa.Text = "Omettere la data di stampa"
        '
        'mnuSistema_Opzioni_Certificato
        '
        Me.mnuSistema_Opzioni_Certificato.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSistema_Opzioni_Certificato_Protocollo, Me.mnuSistema_Opzioni_Certificato_UltimiEsami, Me.mnuSistema_Opzioni_Certificato_Date, Me.mnuSistema_Opzioni_Certificato_ProxScadenza, Me.mnuSistema_Opzioni_Certificato_NumPagina, Me.mnuSistema_Opzioni_Certificato_FirmaLav, Me.mnuSistema_Opzioni_Certificato_Residenza, Me.mnuSistema_Opzioni_Certificato_RapportoLav})
        Me.mnuSistema_Opzioni_Certificato.Name = "mnuSistema_Opzioni_Certificato"
        Me.mnuSistema_Opzioni_Certificato.Size = New System.Drawing.Size(275, 22)
        Me.mnuSistema_Opzioni_Certificato.Text = "Stampa Certificato"
        '
        'mnuSistema_Opzioni_Certificato_Protocollo
        '
        Me.mnuSistema_Opzioni_Certificato_Protocollo.CheckOnClick = True
        Me.mnuSistema_Opzioni_Certificato_Protocollo.Name = "mnuSistema_Opzioni_Certificato_Protocollo"
        Me.mnuSistema_Opzioni_Certificato_Protocollo.Size = New System.Drawing.Size(307, 22)
        Me.mnuSistema_Opzioni_Certificato_Protocollo.Text = "Omettere Protocollo"
        '
        'mnuSistema_Opzioni_Certificato_UltimiEsami
        '
        Me.mnuSistema_Opzioni_Certificato_UltimiEsami.CheckOnClick = True
        Me.mnuSistema_Opzioni_Certificato_UltimiEsami.Name = "mnuSistema_Opzioni_Certificato_UltimiEsami"
        Me.mnuSistema_Opzioni_Certificato_UltimiEsami.Size = New System.Drawing.Size(307, 22)
        Me.mnuSistema_Opzioni_Certificato_UltimiEsami.Text = "Omettere Ultimi esami effettuati"
        '
        'mnuSistema_Opzioni_Certificato_Date
        '
        Me.mnuSistema_Opzioni_Certificato_Date.CheckOnClick = True
        Me.mnuSistema_Opzioni_Certificato_Date.Name = "mnuSistema_Opzioni_Certificato_Date"
        Me.mnuSistema_Opzioni_Certificato_Date.Size = New System.Drawing.Size(307, 22)
        Me.mnuSistema_Opzioni_Certificato_Date.Text = "Omettere Date assunzione e inizio mansione"
        '
        'mnuSistema_Opzioni_Certificato_ProxScadenza
        '
        Me.mnuSistema_Opzioni_Certificato_ProxScadenza.CheckOnClick = True
        Me.mnuSistema_Opzioni_Certificato_ProxScadenza.Name = "mnuSistema_Opzioni_Certificato_ProxScadenza"
        Me.mnuSistema_Opzioni_Certificato_ProxScadenza.Size = New System.Drawing.Size(307, 22)
        Me.mnuSistema_Opzioni_Certificato_ProxScadenza.Text = "Omettere Prossima scadenza"
        '
        'mnuSistema_Opzioni_Certificato_NumPagina
        '
        Me.mnuSistema_Opzioni_Certificato_NumPagina.CheckOnClick = True
        Me.mnuSistema_Opzioni_Certificato_NumPagina.Name = "mnuSistema_Opzioni_Certificato_NumPagina"
        Me.mnuSistema_Opzioni_Certificato_NumPagina.Size = New System.Drawing.Size(307, 22)
        Me.mnuSistema_Opzioni_Certificato_NumPagina.Text = "Omettere Numero di pagina"
        '
        'mnuSistema_Opzioni_Certificato_FirmaLav
        '
        Me.mnuSistema_Opzioni_Certificato_FirmaLav.CheckOnClick = True
        Me.mnuSistema_Opzioni_Certificato_FirmaLav.Name = "mnuSistema_Opzioni_Certificato_FirmaLav"
        Me.mnuSistema_Opzioni_Certificato_FirmaLav.Size = New System.Drawing.Size(307, 22)
        Me.mnuSistema_Opzioni_Certificato_FirmaLav.Text = "Omettere Firma del Lavoratore"
        '
        'mnuSistema_Opzioni_Certificato_Residenza
        '
        Me.mnuSistema_Opzioni_Certificato_Residenza.CheckOnClick = True
        Me.mnuSistema_Opzioni_Certificato_Residenza.Name = "mnuSistema_Opzioni_Certificato_Residenza"
        Me.mnuSistema_Opzioni_Certificato_Residenza.Size = New System.Drawing.Size(307, 22)
        Me.mnuSistema_Opzioni_Certificato_Residenza.Text = "Omettere Residenza del Lavoratore"
        '
        'mnuSistema_Opzioni_Certificato_RapportoLav
        '
        Me.mnuSistema_Opzioni_Certificato_RapportoLav.CheckOnClick = True
        Me.mnuSistema_Opzioni_Certificato_RapportoLav.Name = "mnuSistema_Opzioni_Certificato_RapportoLav"
        Me.mnuSistema_Opzioni_Certificato_RapportoLav.Size = New System.Drawing.Size(307, 22)
        Me.mnuSistema_Opzioni_Certificato_RapportoLav.Text = "Omettere Rapporto di lavoro del Lavoratore"
        '
        'mnuSistema_Opzioni_CartSan
        '
        Me.mnuSistema_Opzioni_CartSan.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSistema_Opzioni_CartSan_FirmaLav})
        Me.mnuSistema_Opzioni_CartSan.Name = "mnuSistema_Opzioni_CartSan"
        Me.mnuSistema_Opzioni_CartSan.Size = New System.Drawing.Size(275, 22)
        Me.mnuSistema_Opzioni_CartSan.Text = "Stampa Cartella Sanitaria e di Rischio"
        '
        'mnuSistema_Opzioni_CartSan_FirmaLav
        '
        Me.mnuSistema_Opzioni_CartSan_FirmaLav.CheckOnClick = True
        Me.mnuSistema_Opzioni_CartSan_FirmaLav.Name = "mnuSistema_Opzioni_CartSan_FirmaLav"
        Me.mnuSistema_Opzioni_CartSan_FirmaLav.Size = New System.Drawing.Size(235, 22)
        Me.mnuSistema_Opzioni_CartSan_FirmaLav.Text = "Omettere Firma del Lavoratore"
        '
        'mnuSistema_Opzioni_ContaLavLivelliInf
        '
        Me.mnuSistema_Opzioni_ContaLavLivelliInf.CheckOnClick = True
        Me.mnuSistema_Opzioni_ContaLavLivelliInf.Name = "mnuSistema_Opzioni_ContaLavLivelliInf"
        Me.mnuSistema_Opzioni_ContaLavLivelliInf.Size = New System.Drawing.Size(275, 22)
        Me.mnuSistema_Opzioni_ContaLavLivelliInf.Text = "Includere i lavoratori dei livelli inferiori"
        '
        'mnuSistema_Lingua
        '
        Me.mnuSistema_Lingua.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.mnuSistema_Lingua.Name = "mnuSistema_Lingua"
        Me.mnuSistema_Lingua.Size = New System.Drawing.Size(121, 23)
        '
        'mnuSistema_DbSistema
        '
        Me.mnuSistema_DbSistema.Name = "mnuSistema_DbSistema"
        Me.mnuSistema_DbSistema.Size = New System.Drawing.Size(201, 22)
        Me.mnuSistema_DbSistema.Text = "Modifica DB sistema"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(198, 6)
        '
        'mnuSistema_Utenti
        '
        Me.mnuSistema_Utenti.Name = "mnuSistema_Utenti"
        Me.mnuSistema_Utenti.Size = New System.Drawing.Size(201, 22)
        Me.mnuSistema_Utenti.Text = "Gestione utenti"
        '
        'mnuSistema_DatiUtente
        '
        Me.mnuSistema_DatiUtente.Name = "mnuSistema_DatiUtente"
        Me.mnuSistema_DatiUtente.Size = New System.Drawing.Size(201, 22)
        Me.mnuSistema_DatiUtente.Text = "Dati utente"
        '
        'mnuSistema_Password
        '
        Me.mnuSistema_Password.Name = "mnuSistema_Password"
        Me.mnuSistema_Password.Size = New System.Drawing.Size(201, 22)
        Me.mnuSistema_Password.Text = "Cambia password"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(198, 6)
        '
        'mnuSistema_Login
        '
        Me.mnuSistema_Login.Name = "mnuSistema_Login"
        Me.mnuSistema_Login.Size = New System.Drawing.Size(201, 22)
        Me.mnuSistema_Login.Text = "Login come altro utente"
        '
        'mnuCustom
        '
        Me.mnuCustom.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCustom_SceltaVersione, Me.mnuCustom_Gestione, Me.mnuCustom_Reset})
        Me.mnuCustom.Name = "mnuCustom"
        Me.mnuCustom.Size = New System.Drawing.Size(60, 20)
        Me.mnuCustom.Text = "Add-on"
        '
        'mnuCustom_SceltaVersione
        '
        Me.mnuCustom_SceltaVersione.Name = "mnuCustom_SceltaVersione"
        Me.mnuCustom_SceltaVersione.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.mnuCustom_SceltaVersione.ShowShortcutKeys = False
        Me.mnuCustom_SceltaVersione.Size = New System.Drawing.Size(188, 22)
        Me.mnuCustom_SceltaVersione.Text = "Scelta versione custom"
        '
        'mnuCustom_Gestione
        '
        Me.mnuCustom_Gestione.Name = "mnuCustom_Gestione"
        Me.mnuCustom_Gestione.Size = New System.Drawing.Size(188, 22)
        Me.mnuCustom_Gestione.Text = "Gestione add-on PRO"
        '
        'mnuFinestra
        '
        Me.mnuFinestra.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFinestra_Sovrapponi, Me.mnuFinestra_AffiancaOrizz, Me.mnuFinestra_AffiancaVert, Me.ToolStripSeparator10, Me.mnuFinestra_Riduci, Me.mnuFinestra_Ripristina, Me.mnuFinestra_DisponiIcone, Me.ToolStripSeparator11, Me.mnuFinestra_Chiudi})
        Me.mnuFinestra.Name = "mnuFinestra"
        Me.mnuFinestra.Size = New System.Drawing.Size(60, 20)
        Me.mnuFinestra.Text = "Finestra"
        '
        'mnuFinestra_Sovrapponi
        '
        Me.mnuFinestra_Sovrapponi.Name = "mnuFinestra_Sovrapponi"
        Me.mnuFinestra_Sovrapponi.Size = New System.Drawing.Size(230, 22)
        Me.mnuFinestra_Sovrapponi.Text = "Sovrapponi"
        '
        'mnuFinestra_AffiancaOrizz
        '
        Me.mnuFinestra_AffiancaOrizz.Name = "mnuFinestra_AffiancaOrizz"
        Me.mnuFinestra_AffiancaOrizz.Size = New System.Drawing.Size(230, 22)
        Me.mnuFinestra_AffiancaOrizz.Text = "Affianca orizzontalmente"
        '
        'mnuFinestra_AffiancaVert
        '
        Me.mnuFinestra_AffiancaVert.Name = "mnuFinestra_AffiancaVert"
        Me.mnuFinestra_AffiancaVert.Size = New System.Drawing.Size(230, 22)
        Me.mnuFinestra_AffiancaVert.Text = "Affianca verticalmente"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(227, 6)
        '
        'mnuFinestra_Riduci
        '
        Me.mnuFinestra_Riduci.Name = "mnuFinestra_Riduci"
        Me.mnuFinestra_Riduci.Size = New System.Drawing.Size(230, 22)
        Me.mnuFinestra_Riduci.Text = "Riduci tutte le finestre a icona"
        '
        'mnuFinestra_Ripristina
        '
        Me.mnuFinestra_Ripristina.Name = "mnuFinestra_Ripristina"
        Me.mnuFinestra_Ripristina.Size = New System.Drawing.Size(230, 22)
        Me.mnuFinestra_Ripristina.Text = "Ripristina tutte le finestre"
        '
        'mnuFinestra_DisponiIcone
        '
        Me.mnuFinestra_DisponiIcone.Name = "mnuFinestra_DisponiIcone"
        Me.mnuFinestra_DisponiIcone.Size = New System.Drawing.Size(230, 22)
        Me.mnuFinestra_DisponiIcone.Text = "Disponi icone"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(227, 6)
        '
        'mnuFinestra_Chiudi
        '
        Me.mnuFinestra_Chiudi.Name = "mnuFinestra_Chiudi"
        Me.mnuFinestra_Chiudi.Size = New System.Drawing.Size(230, 22)
        Me.mnuFinestra_Chiudi.Text = "Chiudi tutto"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelp_Manuale, Me.mnuHelp_Link, Me.mnuHelp_Credits})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(24, 20)
        Me.mnuHelp.Text = "?"
        '
        'mnuHelp_Manuale
        '
        Me.mnuHelp_Manuale.Name = "mnuHelp_Manuale"
        Me.mnuHelp_Manuale.Size = New System.Drawing.Size(234, 22)
        Me.mnuHelp_Manuale.Text = "Manuale"
        '
        'mnuHelp_Link
        '
        Me.mnuHelp_Link.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelp_Link_MedicoCompetente, Me.mnuHelp_Link_Sytebex, Me.mnuHelp_Link_SviluppoSW})
        Me.mnuHelp_Link.Name = "mnuHelp_Link"
        Me.mnuHelp_Link.Size = New System.Drawing.Size(234, 22)
        Me.mnuHelp_Link.Text = "Link"
        '
        'mnuHelp_Link_MedicoCompetente
        '
        Me.mnuHelp_Link_MedicoCompetente.Name = "mnuHelp_Link_MedicoCompetente"
        Me.mnuHelp_Link_MedicoCompetente.Size = New System.Drawing.Size(183, 22)
        Me.mnuHelp_Link_MedicoCompetente.Text = "Medico Competente"
        '
        'mnuHelp_Link_Sytebex
        '
        Me.mnuHelp_Link_Sytebex.Name = "mnuHelp_Link_Sytebex"
        Me.mnuHelp_Link_Sytebex.Size = New System.Drawing.Size(183, 22)
        Me.mnuHelp_Link_Sytebex.Text = "Sytebex"
        '
        'mnuHelp_Link_SviluppoSW
        '
        Me.mnuHelp_Link_SviluppoSW.Name = "mnuHelp_Link_SviluppoSW"
        Me.mnuHelp_Link_SviluppoSW.Size = New System.Drawing.Size(183, 22)
        Me.mnuHelp_Link_SviluppoSW.Text = "Sviluppo sw"
        '
        'mnuHelp_Credits
        '
        Me.mnuHelp_Credits.Name = "mnuHelp_Credits"
        Me.mnuHelp_Credits.Size = New System.Drawing.Size(234, 22)
        Me.mnuHelp_Credits.Text = "Informazioni su Sytebex NE"
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripButton, Me.OpenToolStripButton, Me.ToolStripSeparator1, Me.DitteToolStripButton, Me.LavoratoriToolStripButton, Me.StrutturaToolStripButton})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1016, 25)
        Me.ToolStrip.TabIndex = 6
        Me.ToolStrip.Text = "ToolStrip"
        '
        'NewToolStripButton
        '
        Me.NewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewToolStripButton.Image = CType(resources.GetObject("NewToolStripButton.Image"), System.Drawing.Image)
        Me.NewToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.NewToolStripButton.Name = "NewToolStripButton"
        Me.NewToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.NewToolStripButton.Text = "Nuovo file .wsx"
        '
        'OpenToolStripButton
        '
        Me.OpenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenToolStripButton.Image = CType(resources.GetObject("OpenToolStripButton.Image"), System.Drawing.Image)
        Me.OpenToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.OpenToolStripButton.Name = "OpenToolStripButton"
        Me.OpenToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.OpenToolStripButton.Text = "Apri file .wsx"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'DitteToolStripButton
        '
        Me.DitteToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.DitteToolStripButton.Image = CType(resources.GetObject("DitteToolStripButton.Image"), System.Drawing.Image)
        Me.DitteToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.DitteToolStripButton.Name = "DitteToolStripButton"
        Me.DitteToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.DitteToolStripButton.Text = "Save"
        '
        'LavoratoriToolStripButton
        '
        Me.LavoratoriToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.LavoratoriToolStripButton.Image = CType(resources.GetObject("LavoratoriToolStripButton.Image"), System.Drawing.Image)
        Me.LavoratoriToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.LavoratoriToolStripButton.Name = "LavoratoriToolStripButton"
        Me.LavoratoriToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.LavoratoriToolStripButton.Text = "Print"
        '
        'StrutturaToolStripButton
        '
        Me.StrutturaToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.StrutturaToolStripButton.Image = CType(resources.GetObject("StrutturaToolStripButton.Image"), System.Drawing.Image)
        Me.StrutturaToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.StrutturaToolStripButton.Name = "StrutturaToolStripButton"
        Me.StrutturaToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.StrutturaToolStripButton.Text = "Struttura"
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusBar_Version, Me.StatusBar_SistemaDB, Me.StatusBar_User, Me.StatusBar_Archivio, Me.StatusBar_ProgressBar, Me.StatusBar_ProgressLabel, Me.StatusBar_ProgressButtonAnnulla})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 717)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(1016, 24)
        Me.StatusStrip.TabIndex = 7
        Me.StatusStrip.Text = "StatusStrip"
        '
        'StatusBar_Version
        '
        Me.StatusBar_Version.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.StatusBar_Version.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.StatusBar_Version.Name = "StatusBar_Version"
        Me.StatusBar_Version.Size = New System.Drawing.Size(81, 19)
        Me.StatusBar_Version.Text = "Versione x.y.z"
        Me.StatusBar_Version.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusBar_SistemaDB
        '
        Me.StatusBar_SistemaDB.Name = "StatusBar_SistemaDB"
        Me.StatusBar_SistemaDB.Size = New System.Drawing.Size(63, 19)
        Me.StatusBar_SistemaDB.Text = "SistemaDB"
        '
        'StatusBar_User
        '
        Me.StatusBar_User.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.StatusBar_User.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.StatusBar_User.Name = "StatusBar_User"
        Me.StatusBar_User.Size = New System.Drawing.Size(57, 19)
        Me.StatusBar_User.Text = "Utente U"
        Me.StatusBar_User.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusBar_Archivio
        '
        Me.StatusBar_Archivio.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.StatusBar_Archivio.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.StatusBar_Archivio.Name = "StatusBar_Archivio"
        Me.StatusBar_Archivio.Size = New System.Drawing.Size(66, 19)
        Me.StatusBar_Archivio.Text = "Archivio A"
        Me.StatusBar_Archivio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusBar_ProgressBar
        '
        Me.StatusBar_ProgressBar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.StatusBar_ProgressBar.Maximum = 1000
        Me.StatusBar_ProgressBar.Name = "StatusBar_ProgressBar"
        Me.StatusBar_ProgressBar.Size = New System.Drawing.Size(500, 18)
        Me.StatusBar_ProgressBar.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        '
        'StatusBar_ProgressLabel
        '
        Me.StatusBar_ProgressLabel.Name = "StatusBar_ProgressLabel"
        Me.StatusBar_ProgressLabel.Size = New System.Drawing.Size(0, 19)
        '
        'StatusBar_ProgressButtonAnnulla
        '
        Me.StatusBar_ProgressButtonAnnulla.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.StatusBar_ProgressButtonAnnulla.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.StatusBar_ProgressButtonAnnulla.ImageTransparentColor = System.Drawing.Color.Black
        Me.StatusBar_ProgressButtonAnnulla.Name = "StatusBar_ProgressButtonAnnulla"
        Me.StatusBar_ProgressButtonAnnulla.Size = New System.Drawing.Size(53, 22)
        Me.StatusBar_ProgressButtonAnnulla.Text = "Annulla"
        '
        'mnuCustom_Reset
        '
        Me.mnuCustom_Reset.Name = "mnuCustom_Reset"
        Me.mnuCustom_Reset.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.mnuCustom_Reset.ShowShortcutKeys = False
        Me.mnuCustom_Reset.Size = New System.Drawing.Size(188, 22)
        Me.mnuCustom_Reset.Text = "Reset add-on PRO"
        '
        'MainMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1016, 741)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "MainMenu"
        Me.Text = "Sytebex NE"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
