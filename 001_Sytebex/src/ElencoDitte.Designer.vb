Partial Class ElencoDitte
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ElencoDitte))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButtonSeleziona = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonAdd = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonApri = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonStampaElenco = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonExcel = New System.Windows.Forms.ToolStripButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LabelAzienda = New System.Windows.Forms.Label()
        Me.LabelArea = New System.Windows.Forms.Label()
        Me.LabelComparto = New System.Windows.Forms.Label()
        Me.LabelRagSoc = New System.Windows.Forms.Label()
        Me.ComboBoxAzienda = New System.Windows.Forms.ComboBox()
        Me.ComboBoxArea = New System.Windows.Forms.ComboBox()
        Me.ComboBoxComparto = New System.Windows.Forms.ComboBox()
        Me.LabelSelezionati = New System.Windows.Forms.Label()
        Me.CheckBoxStatistiche = New System.Windows.Forms.CheckBox()
        Me.LabelLivello = New System.Windows.Forms.Label()
        Me.ComboBoxLivello = New System.Windows.Forms.ComboBox()
        Me.DataGridElenco = New System.Windows.Forms.DataGridView()
        Me.ButtonCerca = New System.Windows.Forms.Button()
        Me.TextBoxCerca = New System.Windows.Forms.TextBox()
        Me.RadioButtonTutti = New System.Windows.Forms.RadioButton()
        Me.RadioButtonRimossi = New System.Windows.Forms.RadioButton()
        Me.RadioButtonAttivi = New System.Windows.Forms.RadioButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuStampe = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStampe_Relazione = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStampe_RegEsposti = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStampe_RegEsposti_Modelli = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStampe_RegEsposti_StampaElenco = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStampe_RegEsposti_StampaRegistro = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStampe_RegEsposti_StampaRichiestaAnnotazioni = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuStampe_Certificato = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStampe_DOSP = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStampe_UltimaVisita = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStampe_CartellaNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStampe_CartellaOld = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStampe_ElencoGiudizi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStampe_AnagDitte = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStampe_TelDitte = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil_Progr = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil_Esporta = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil_EsportaStat = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuUtil_Rimuovi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtil_Ripristina = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuProgrDitta = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuProgDitta_Sel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuProgDitta_Elenco = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuProgDitta_SetTrue = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuProgDitta_SetFalse = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuScadenzaDitta = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuScadenzaDitta_Sel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuScadenzaDitta_Sel_scadute = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuScadenzaDitta_Sel_vuote = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuScadenzaDitta_Sel_periodo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuScadenzaDitta_Stampa = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuScadenzaDitta_Stampa_ditte = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuScadenzaDitta_Stampa_ditteLav = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuScadenzaDitta_Mod = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuScadenzaDitta_Mod_input = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuScadenzaDitta_Mod_visitaPrev = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuScadenzaDitta_Mod_visitaPrima = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.mnuStampe_ElencoMansioni = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1.SuspendLayout
        Me.Panel1.SuspendLayout
        CType(Me.DataGridElenco,System.ComponentModel.ISupportInitialize).BeginInit
        Me.MenuStrip1.SuspendLayout
        Me.SuspendLayout
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonSeleziona, Me.ToolStripButtonAdd, Me.ToolStripButtonApri, Me.ToolStripButtonStampaElenco, Me.ToolStripButtonExcel})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(792, 25)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButtonSeleziona
        '
        Me.ToolStripButtonSeleziona.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonSeleziona.Image = CType(resources.GetObject("ToolStripButtonSeleziona.Image"),System.Drawing.Image)
        Me.ToolStripButtonSeleziona.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonSeleziona.Name = "ToolStripButtonSeleziona"
        Me.ToolStripButtonSeleziona.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonSeleziona.Text = "Inverti selezione"
        '
        'ToolStripButtonAdd
        '
        Me.ToolStripButtonAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonAdd.Image = CType(resources.GetObject("ToolStripButtonAdd.Image"),System.Drawing.Image)
        Me.ToolStripButtonAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonAdd.Name = "ToolStripButtonAdd"
        Me.ToolStripButtonAdd.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonAdd.Text = "Nuovo"
        '
        'ToolStripButtonApri
        '
        Me.ToolStripButtonApri.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonApri.Image = CType(resources.GetObject("ToolStripButtonApri.Image"),System.Drawing.Image)
        Me.ToolStripButtonApri.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonApri.Name = "ToolStripButtonApri"
        Me.ToolStripButtonApri.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonApri.Text = "Apri elemento"
        '
        'ToolStripButtonStampaElenco
        '
        Me.ToolStripButtonStampaElenco.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonStampaElenco.Image = CType(resources.GetObject("ToolStripButtonStampaElenco.Image"),System.Drawing.Image)
        Me.ToolStripButtonStampaElenco.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonStampaElenco.Name = "ToolStripButtonStampaElenco"
        Me.ToolStripButtonStampaElenco.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonStampaElenco.Text = "Stampa elenco"
        '
        'ToolStripButtonExcel
        '
        Me.ToolStripButtonExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonExcel.Image = CType(resources.GetObject("ToolStripButtonExcel.Image"),System.Drawing.Image)
        Me.ToolStripButtonExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonExcel.Name = "ToolStripButtonExcel"
        Me.ToolStripButtonExcel.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonExcel.Text = "Esporta in Excel"
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = true
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.LabelAzienda)
        Me.Panel1.Controls.Add(Me.LabelArea)
        Me.Panel1.Controls.Add(Me.LabelComparto)
        Me.Panel1.Controls.Add(Me.LabelRagSoc)
        Me.Panel1.Controls.Add(Me.ComboBoxAzienda)
        Me.Panel1.Controls.Add(Me.ComboBoxArea)
        Me.Panel1.Controls.Add(Me.ComboBoxComparto)
        Me.Panel1.Controls.Add(Me.LabelSelezionati)
        Me.Panel1.Controls.Add(Me.CheckBoxStatistiche)
        Me.Panel1.Controls.Add(Me.LabelLivello)
        Me.Panel1.Controls.Add(Me.ComboBoxLivello)
        Me.Panel1.Controls.Add(Me.DataGridElenco)
        Me.Panel1.Controls.Add(Me.ButtonCerca)
        Me.Panel1.Controls.Add(Me.TextBoxCerca)
        Me.Panel1.Controls.Add(Me.RadioButtonTutti)
        Me.Panel1.Controls.Add(Me.RadioButtonRimossi)
        Me.Panel1.Controls.Add(Me.RadioButtonAttivi)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 49)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(792, 424)
        Me.Panel1.TabIndex = 0
        '
        'LabelAzienda
        '
        Me.LabelAzienda.AutoSize = true
        Me.LabelAzienda.Location = New System.Drawing.Point(437, 59)
        Me.LabelAzienda.Name = "LabelAzienda"
        Me.LabelAzienda.Size = New System.Drawing.Size(45, 13)
        Me.LabelAzienda.TabIndex = 31
        Me.LabelAzienda.Text = "Azienda"
        '
        'LabelArea
        '
        Me.LabelArea.AutoSize = true
        Me.LabelArea.Location = New System.Drawing.Point(437, 32)
        Me.LabelArea.Name = "LabelArea"
        Me.LabelArea.Size = New System.Drawing.Size(29, 13)
        Me.LabelArea.TabIndex = 30
        Me.LabelArea.Text = "Area"
        '
        'LabelComparto
        '
        Me.LabelComparto.AutoSize = true
        Me.LabelComparto.Location = New System.Drawing.Point(437, 5)
        Me.LabelComparto.Name = "LabelComparto"
        Me.LabelComparto.Size = New System.Drawing.Size(52, 13)
        Me.LabelComparto.TabIndex = 29
        Me.LabelComparto.Text = "Comparto"
        '
        'LabelRagSoc
        '
        Me.LabelRagSoc.AutoSize = true
        Me.LabelRagSoc.Location = New System.Drawing.Point(12, 59)
        Me.LabelRagSoc.Name = "LabelRagSoc"
        Me.LabelRagSoc.Size = New System.Drawing.Size(83, 13)
        Me.LabelRagSoc.TabIndex = 28
        Me.LabelRagSoc.Text = "Ragione sociale"
        '
        'ComboBoxAzienda
        '
        Me.ComboBoxAzienda.FormattingEnabled = true
        Me.ComboBoxAzienda.Location = New System.Drawing.Point(586, 59)
        Me.ComboBoxAzienda.MaxLength = 100
        Me.ComboBoxAzienda.Name = "ComboBoxAzienda"
        Me.ComboBoxAzienda.Size = New System.Drawing.Size(192, 21)
        Me.ComboBoxAzienda.TabIndex = 8
        '
        'ComboBoxArea
        '
        Me.ComboBoxArea.FormattingEnabled = true
        Me.ComboBoxArea.Location = New System.Drawing.Point(586, 32)
        Me.ComboBoxArea.MaxLength = 100
        Me.ComboBoxArea.Name = "ComboBoxArea"
        Me.ComboBoxArea.Size = New System.Drawing.Size(192, 21)
        Me.ComboBoxArea.TabIndex = 7
        '
        'ComboBoxComparto
        '
        Me.ComboBoxComparto.FormattingEnabled = true
        Me.ComboBoxComparto.Location = New System.Drawing.Point(586, 5)
        Me.ComboBoxComparto.MaxLength = 100
        Me.ComboBoxComparto.Name = "ComboBoxComparto"
        Me.ComboBoxComparto.Size = New System.Drawing.Size(192, 21)
        Me.ComboBoxComparto.TabIndex = 6
        '
        'LabelSelezionati
        '
        Me.LabelSelezionati.AutoSize = true
        Me.LabelSelezionati.ForeColor = System.Drawing.Color.Blue
        Me.LabelSelezionati.Location = New System.Drawing.Point(270, 90)
        Me.LabelSelezionati.Name = "LabelSelezionati"
        Me.LabelSelezionati.Size = New System.Drawing.Size(58, 13)
        Me.LabelSelezionati.TabIndex = 23
        Me.LabelSelezionati.Text = "Selezionati"
        '
        'CheckBoxStatistiche
        '
        Me.CheckBoxStatistiche.AutoSize = true
        Me.CheckBoxStatistiche.Location = New System.Drawing.Point(15, 86)
        Me.CheckBoxStatistiche.Name = "CheckBoxStatistiche"
        Me.CheckBoxStatistiche.Size = New System.Drawing.Size(75, 17)
        Me.CheckBoxStatistiche.TabIndex = 10
        Me.CheckBoxStatistiche.Text = "Statistiche"
        Me.CheckBoxStatistiche.UseVisualStyleBackColor = true
        '
        'LabelLivello
        '
        Me.LabelLivello.AutoSize = true
        Me.LabelLivello.Location = New System.Drawing.Point(12, 32)
        Me.LabelLivello.Name = "LabelLivello"
        Me.LabelLivello.Size = New System.Drawing.Size(37, 13)
        Me.LabelLivello.TabIndex = 8
        Me.LabelLivello.Text = "Livello"
        '
        'ComboBoxLivello
        '
        Me.ComboBoxLivello.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxLivello.FormattingEnabled = true
        Me.ComboBoxLivello.Location = New System.Drawing.Point(153, 32)
        Me.ComboBoxLivello.Name = "ComboBoxLivello"
        Me.ComboBoxLivello.Size = New System.Drawing.Size(192, 21)
        Me.ComboBoxLivello.TabIndex = 3
        '
        'DataGridElenco
        '
        Me.DataGridElenco.AllowUserToAddRows = false
        Me.DataGridElenco.AllowUserToDeleteRows = false
        Me.DataGridElenco.AllowUserToOrderColumns = true
        Me.DataGridElenco.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.DataGridElenco.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridElenco.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridElenco.Location = New System.Drawing.Point(0, 116)
        Me.DataGridElenco.Name = "DataGridElenco"
        Me.DataGridElenco.ReadOnly = true
        Me.DataGridElenco.Size = New System.Drawing.Size(788, 304)
        Me.DataGridElenco.TabIndex = 7
        '
        'ButtonCerca
        '
        Me.ButtonCerca.Image = CType(resources.GetObject("ButtonCerca.Image"),System.Drawing.Image)
        Me.ButtonCerca.Location = New System.Drawing.Point(318, 59)
        Me.ButtonCerca.Name = "ButtonCerca"
        Me.ButtonCerca.Size = New System.Drawing.Size(27, 20)
        Me.ButtonCerca.TabIndex = 5
        Me.ButtonCerca.UseVisualStyleBackColor = true
        '
        'TextBoxCerca
        '
        Me.TextBoxCerca.AcceptsReturn = true
        Me.TextBoxCerca.Location = New System.Drawing.Point(153, 59)
        Me.TextBoxCerca.Name = "TextBoxCerca"
        Me.TextBoxCerca.Size = New System.Drawing.Size(165, 20)
        Me.TextBoxCerca.TabIndex = 4
        '
        'RadioButtonTutti
        '
        Me.RadioButtonTutti.AutoSize = true
        Me.RadioButtonTutti.Location = New System.Drawing.Point(204, 5)
        Me.RadioButtonTutti.Name = "RadioButtonTutti"
        Me.RadioButtonTutti.Size = New System.Drawing.Size(46, 17)
        Me.RadioButtonTutti.TabIndex = 2
        Me.RadioButtonTutti.Text = "Tutti"
        Me.RadioButtonTutti.UseVisualStyleBackColor = true
        '
        'RadioButtonRimossi
        '
        Me.RadioButtonRimossi.AutoSize = true
        Me.RadioButtonRimossi.Location = New System.Drawing.Point(101, 5)
        Me.RadioButtonRimossi.Name = "RadioButtonRimossi"
        Me.RadioButtonRimossi.Size = New System.Drawing.Size(80, 17)
        Me.RadioButtonRimossi.TabIndex = 1
        Me.RadioButtonRimossi.Text = "Solo rimossi"
        Me.RadioButtonRimossi.UseVisualStyleBackColor = true
        '
        'RadioButtonAttivi
        '
        Me.RadioButtonAttivi.AutoSize = true
        Me.RadioButtonAttivi.Checked = true
        Me.RadioButtonAttivi.Location = New System.Drawing.Point(15, 5)
        Me.RadioButtonAttivi.Name = "RadioButtonAttivi"
        Me.RadioButtonAttivi.Size = New System.Drawing.Size(71, 17)
        Me.RadioButtonAttivi.TabIndex = 0
        Me.RadioButtonAttivi.TabStop = true
        Me.RadioButtonAttivi.Text = "Solo attivi"
        Me.RadioButtonAttivi.UseVisualStyleBackColor = true
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuStampe, Me.mnuUtil, Me.mnuProgrDitta, Me.mnuScadenzaDitta})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(792, 24)
        Me.MenuStrip1.TabIndex = 3
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuStampe
        '
        Me.mnuStampe.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuStampe_Relazione, Me.mnuStampe_RegEsposti, Me.ToolStripSeparator2, Me.mnuStampe_Certificato, Me.mnuStampe_DOSP, Me.mnuStampe_UltimaVisita, Me.mnuStampe_CartellaNew, Me.mnuStampe_CartellaOld, Me.mnuStampe_ElencoGiudizi, Me.mnuStampe_ElencoMansioni, Me.mnuStampe_AnagDitte, Me.mnuStampe_TelDitte})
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
        Me.mnuStampe_RegEsposti.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuStampe_RegEsposti_Modelli, Me.mnuStampe_RegEsposti_StampaElenco, Me.mnuStampe_RegEsposti_StampaRegistro, Me.mnuStampe_RegEsposti_StampaRichiestaAnnotazioni})
        Me.mnuStampe_RegEsposti.Name = "mnuStampe_RegEsposti"
        Me.mnuStampe_RegEsposti.Size = New System.Drawing.Size(342, 22)
        Me.mnuStampe_RegEsposti.Text = "Registri degli Esposti"
        '
        'mnuStampe_RegEsposti_Modelli
        '
        Me.mnuStampe_RegEsposti_Modelli.Name = "mnuStampe_RegEsposti_Modelli"
        Me.mnuStampe_RegEsposti_Modelli.Size = New System.Drawing.Size(314, 22)
        Me.mnuStampe_RegEsposti_Modelli.Text = "Modelli"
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
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(339, 6)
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
        'mnuStampe_AnagDitte
        '
        Me.mnuStampe_AnagDitte.Name = "mnuStampe_AnagDitte"
        Me.mnuStampe_AnagDitte.Size = New System.Drawing.Size(342, 22)
        Me.mnuStampe_AnagDitte.Text = "Anagrafica aziende"
        '
        'mnuStampe_TelDitte
        '
        Me.mnuStampe_TelDitte.Name = "mnuStampe_TelDitte"
        Me.mnuStampe_TelDitte.Size = New System.Drawing.Size(342, 22)
        Me.mnuStampe_TelDitte.Text = "Elenco telefonico aziende"
        '
        'mnuUtil
        '
        Me.mnuUtil.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUtil_Progr, Me.mnuUtil_Esporta, Me.mnuUtil_EsportaStat, Me.mnuUtil_Prestazioni, Me.mnuUtil_Elenchi, Me.mnuUtil_Allegati, Me.mnuUtil_Allegato_3b, Me.ToolStripSeparator1, Me.mnuUtil_Rimuovi, Me.mnuUtil_Ripristina})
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
        'mnuUtil_Esporta
        '
        Me.mnuUtil_Esporta.Name = "mnuUtil_Esporta"
        Me.mnuUtil_Esporta.Size = New System.Drawing.Size(237, 22)
        Me.mnuUtil_Esporta.Text = "Esporta in un nuovo archivio"
        '
        'mnuUtil_EsportaStat
        '
        Me.mnuUtil_EsportaStat.Name = "mnuUtil_EsportaStat"
        Me.mnuUtil_EsportaStat.Size = New System.Drawing.Size(237, 22)
        Me.mnuUtil_EsportaStat.Text = "Esportazione statistica"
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(234, 6)
        '
        'mnuUtil_Rimuovi
        '
        Me.mnuUtil_Rimuovi.Name = "mnuUtil_Rimuovi"
        Me.mnuUtil_Rimuovi.Size = New System.Drawing.Size(237, 22)
        Me.mnuUtil_Rimuovi.Text = "Rimuovi"
        '
        'mnuUtil_Ripristina
        '
        Me.mnuUtil_Ripristina.Name = "mnuUtil_Ripristina"
        Me.mnuUtil_Ripristina.Size = New System.Drawing.Size(237, 22)
        Me.mnuUtil_Ripristina.Text = "Ripristina"
        '
        'mnuProgrDitta
        '
        Me.mnuProgrDitta.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuProgDitta_Sel, Me.mnuProgDitta_Elenco, Me.mnuProgDitta_SetTrue, Me.mnuProgDitta_SetFalse})
        Me.mnuProgrDitta.Name = "mnuProgrDitta"
        Me.mnuProgrDitta.Size = New System.Drawing.Size(155, 20)
        Me.mnuProgrDitta.Text = "Programmazione annuale"
        '
        'mnuProgDitta_Sel
        '
        Me.mnuProgDitta_Sel.Name = "mnuProgDitta_Sel"
        Me.mnuProgDitta_Sel.Size = New System.Drawing.Size(253, 22)
        Me.mnuProgDitta_Sel.Text = "Seleziona aziende non completate"
        '
        'mnuProgDitta_Elenco
        '
        Me.mnuProgDitta_Elenco.Name = "mnuProgDitta_Elenco"
        Me.mnuProgDitta_Elenco.Size = New System.Drawing.Size(253, 22)
        Me.mnuProgDitta_Elenco.Text = "Elenco aziende non completate"
        '
        'mnuProgDitta_SetTrue
        '
        Me.mnuProgDitta_SetTrue.Name = "mnuProgDitta_SetTrue"
        Me.mnuProgDitta_SetTrue.Size = New System.Drawing.Size(253, 22)
        Me.mnuProgDitta_SetTrue.Text = "Completata = Si"
        '
        'mnuProgDitta_SetFalse
        '
        Me.mnuProgDitta_SetFalse.Name = "mnuProgDitta_SetFalse"
        Me.mnuProgDitta_SetFalse.Size = New System.Drawing.Size(253, 22)
        Me.mnuProgDitta_SetFalse.Text = "Completata = No"
        '
        'mnuScadenzaDitta
        '
        Me.mnuScadenzaDitta.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuScadenzaDitta_Sel, Me.mnuScadenzaDitta_Stampa, Me.mnuScadenzaDitta_Mod})
        Me.mnuScadenzaDitta.Name = "mnuScadenzaDitta"
        Me.mnuScadenzaDitta.Size = New System.Drawing.Size(183, 20)
        Me.mnuScadenzaDitta.Text = "Programmazione visite azienda"
        '
        'mnuScadenzaDitta_Sel
        '
        Me.mnuScadenzaDitta_Sel.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuScadenzaDitta_Sel_scadute, Me.mnuScadenzaDitta_Sel_vuote, Me.mnuScadenzaDitta_Sel_periodo})
        Me.mnuScadenzaDitta_Sel.Name = "mnuScadenzaDitta_Sel"
        Me.mnuScadenzaDitta_Sel.Size = New System.Drawing.Size(166, 22)
        Me.mnuScadenzaDitta_Sel.Text = "Seleziona aziende"
        '
        'mnuScadenzaDitta_Sel_scadute
        '
        Me.mnuScadenzaDitta_Sel_scadute.Name = "mnuScadenzaDitta_Sel_scadute"
        Me.mnuScadenzaDitta_Sel_scadute.Size = New System.Drawing.Size(177, 22)
        Me.mnuScadenzaDitta_Sel_scadute.Text = "con data passata"
        '
        'mnuScadenzaDitta_Sel_vuote
        '
        Me.mnuScadenzaDitta_Sel_vuote.Name = "mnuScadenzaDitta_Sel_vuote"
        Me.mnuScadenzaDitta_Sel_vuote.Size = New System.Drawing.Size(177, 22)
        Me.mnuScadenzaDitta_Sel_vuote.Text = "senza data"
        '
        'mnuScadenzaDitta_Sel_periodo
        '
        Me.mnuScadenzaDitta_Sel_periodo.Name = "mnuScadenzaDitta_Sel_periodo"
        Me.mnuScadenzaDitta_Sel_periodo.Size = New System.Drawing.Size(177, 22)
        Me.mnuScadenzaDitta_Sel_periodo.Text = "con data in periodo"
        '
        'mnuScadenzaDitta_Stampa
        '
        Me.mnuScadenzaDitta_Stampa.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuScadenzaDitta_Stampa_ditte, Me.mnuScadenzaDitta_Stampa_ditteLav})
        Me.mnuScadenzaDitta_Stampa.Name = "mnuScadenzaDitta_Stampa"
        Me.mnuScadenzaDitta_Stampa.Size = New System.Drawing.Size(166, 22)
        Me.mnuScadenzaDitta_Stampa.Text = "Stampa"
        '
        'mnuScadenzaDitta_Stampa_ditte
        '
        Me.mnuScadenzaDitta_Stampa_ditte.Name = "mnuScadenzaDitta_Stampa_ditte"
        Me.mnuScadenzaDitta_Stampa_ditte.Size = New System.Drawing.Size(214, 22)
        Me.mnuScadenzaDitta_Stampa_ditte.Text = "Elenco aziende"
        '
        'mnuScadenzaDitta_Stampa_ditteLav
        '
        Me.mnuScadenzaDitta_Stampa_ditteLav.Name = "mnuScadenzaDitta_Stampa_ditteLav"
        Me.mnuScadenzaDitta_Stampa_ditteLav.Size = New System.Drawing.Size(214, 22)
        Me.mnuScadenzaDitta_Stampa_ditteLav.Text = "Elenco aziende e lavoratori"
        '
        'mnuScadenzaDitta_Mod
        '
        Me.mnuScadenzaDitta_Mod.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuScadenzaDitta_Mod_input, Me.mnuScadenzaDitta_Mod_visitaPrev, Me.mnuScadenzaDitta_Mod_visitaPrima})
        Me.mnuScadenzaDitta_Mod.Name = "mnuScadenzaDitta_Mod"
        Me.mnuScadenzaDitta_Mod.Size = New System.Drawing.Size(166, 22)
        Me.mnuScadenzaDitta_Mod.Text = "Modifica data"
        '
        'mnuScadenzaDitta_Mod_input
        '
        Me.mnuScadenzaDitta_Mod_input.Name = "mnuScadenzaDitta_Mod_input"
        Me.mnuScadenzaDitta_Mod_input.Size = New System.Drawing.Size(193, 22)
        Me.mnuScadenzaDitta_Mod_input.Text = "data in input"
        '
        'mnuScadenzaDitta_Mod_visitaPrev
        '
        Me.mnuScadenzaDitta_Mod_visitaPrev.Name = "mnuScadenzaDitta_Mod_visitaPrev"
        Me.mnuScadenzaDitta_Mod_visitaPrev.Size = New System.Drawing.Size(193, 22)
        Me.mnuScadenzaDitta_Mod_visitaPrev.Text = "data visita - prevalente"
        '
        'mnuScadenzaDitta_Mod_visitaPrima
        '
        Me.mnuScadenzaDitta_Mod_visitaPrima.Name = "mnuScadenzaDitta_Mod_visitaPrima"
        Me.mnuScadenzaDitta_Mod_visitaPrima.Size = New System.Drawing.Size(193, 22)
        Me.mnuScadenzaDitta_Mod_visitaPrima.Text = "data visita - prima"
        '
        'MenuStrip2
        '
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(792, 24)
        Me.MenuStrip2.TabIndex = 4
        Me.MenuStrip2.Text = "MenuStrip2"
        Me.MenuStrip2.Visible = false
        '
        'mnuStampe_ElencoMansioni
        '
        Me.mnuStampe_ElencoMansioni.Name = "mnuStampe_ElencoMansioni"
        Me.mnuStampe_ElencoMansioni.Size = New System.Drawing.Size(342, 22)
        Me.mnuStampe_ElencoMansioni.Text = "Elenco mansioni con protocollo"
        '
        'ElencoDitte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 473)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "ElencoDitte"
        Me.Text = "Menu gestione Aziende"
        Me.ToolStrip1.ResumeLayout(false)
        Me.ToolStrip1.PerformLayout
        Me.Panel1.ResumeLayout(false)
        Me.Panel1.PerformLayout
        CType(Me.DataGridElenco,System.ComponentModel.ISupportInitialize).EndInit
        Me.MenuStrip1.ResumeLayout(false)
        Me.MenuStrip1.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

    End Sub
End Class
