Partial Class SelezioneLavoratori
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SelezioneLavoratori))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.MaskedTextBox_1_dataNascMax = New System.Windows.Forms.MaskedTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RadioButton_1_entrambi = New System.Windows.Forms.RadioButton()
        Me.MaskedTextBox_1_dataNascMin = New System.Windows.Forms.MaskedTextBox()
        Me.Label_1_dataNasc = New System.Windows.Forms.Label()
        Me.RadioButton_1_femmina = New System.Windows.Forms.RadioButton()
        Me.RadioButton_1_maschio = New System.Windows.Forms.RadioButton()
        Me.Label_1_sesso = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ComboBox_2_Mansione = New System.Windows.Forms.ComboBox()
        Me.CheckBox_2_espChimici = New System.Windows.Forms.CheckBox()
        Me.CheckBox_2_espCancerogeni = New System.Windows.Forms.CheckBox()
        Me.ButtonLookup_2_Rischio_4 = New System.Windows.Forms.Button()
        Me.TextBox_2_Rischio_4 = New System.Windows.Forms.TextBox()
        Me.ButtonLookup_2_Rischio_3 = New System.Windows.Forms.Button()
        Me.TextBox_2_Rischio_3 = New System.Windows.Forms.TextBox()
        Me.ButtonLookup_2_Rischio_2 = New System.Windows.Forms.Button()
        Me.TextBox_2_Rischio_2 = New System.Windows.Forms.TextBox()
        Me.ButtonLookup_2_Rischio_1 = New System.Windows.Forms.Button()
        Me.TextBox_2_Rischio_1 = New System.Windows.Forms.TextBox()
        Me.MaskedTextBox_2_dataMax = New System.Windows.Forms.MaskedTextBox()
        Me.MaskedTextBox_2_dataMin = New System.Windows.Forms.MaskedTextBox()
        Me.ComboBox_2_ditta = New System.Windows.Forms.ComboBox()
        Me.Label_2_rischi = New System.Windows.Forms.Label()
        Me.Label_2_2 = New System.Windows.Forms.Label()
        Me.Label_2_1 = New System.Windows.Forms.Label()
        Me.Label_2_mansione = New System.Windows.Forms.Label()
        Me.Label_2_ditta = New System.Windows.Forms.Label()
        Me.Label_2_dataInizio = New System.Windows.Forms.Label()
        Me.CheckBox_2_soloLavAtt = New System.Windows.Forms.CheckBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.MaskedTextBox_3_etaMenopausa_max = New System.Windows.Forms.MaskedTextBox()
        Me.MaskedTextBox_3_etaMenopausa_min = New System.Windows.Forms.MaskedTextBox()
        Me.Label_3_4 = New System.Windows.Forms.Label()
        Me.Label_3_3 = New System.Windows.Forms.Label()
        Me.Label_3_etaMenopausa = New System.Windows.Forms.Label()
        Me.CheckBox_3_dismenorrea = New System.Windows.Forms.CheckBox()
        Me.TextBox_3_ciclo = New System.Windows.Forms.TextBox()
        Me.Label_3_ciclo = New System.Windows.Forms.Label()
        Me.MaskedTextBox_3_etaMenarca_max = New System.Windows.Forms.MaskedTextBox()
        Me.MaskedTextBox_3_etaMenarca_min = New System.Windows.Forms.MaskedTextBox()
        Me.Label_3_2 = New System.Windows.Forms.Label()
        Me.Label_3_1 = New System.Windows.Forms.Label()
        Me.Label_3_etaMenarca = New System.Windows.Forms.Label()
        Me.ComboBox_3_servMil = New System.Windows.Forms.ComboBox()
        Me.Label_3_servMil = New System.Windows.Forms.Label()
        Me.ButtonLookup_3_scolarita = New System.Windows.Forms.Button()
        Me.TextBox_3_scolarita = New System.Windows.Forms.TextBox()
        Me.Label_3_scolarita = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.CheckBox_4_inAtto_5 = New System.Windows.Forms.CheckBox()
        Me.MaskedTextBox_4_etaMax_5 = New System.Windows.Forms.MaskedTextBox()
        Me.MaskedTextBox_4_etaMin_5 = New System.Windows.Forms.MaskedTextBox()
        Me.ComboBox_4_patologia_5 = New System.Windows.Forms.ComboBox()
        Me.Label_4_10 = New System.Windows.Forms.Label()
        Me.Label_4_9 = New System.Windows.Forms.Label()
        Me.Label_4_etaIns_5 = New System.Windows.Forms.Label()
        Me.Label_4_patologia_5 = New System.Windows.Forms.Label()
        Me.CheckBox_4_inAtto_4 = New System.Windows.Forms.CheckBox()
        Me.MaskedTextBox_4_etaMax_4 = New System.Windows.Forms.MaskedTextBox()
        Me.MaskedTextBox_4_etaMin_4 = New System.Windows.Forms.MaskedTextBox()
        Me.ComboBox_4_patologia_4 = New System.Windows.Forms.ComboBox()
        Me.Label_4_8 = New System.Windows.Forms.Label()
        Me.Label_4_7 = New System.Windows.Forms.Label()
        Me.Label_4_etaIns_4 = New System.Windows.Forms.Label()
        Me.Label_4_patologia_4 = New System.Windows.Forms.Label()
        Me.CheckBox_4_inAtto_3 = New System.Windows.Forms.CheckBox()
        Me.MaskedTextBox_4_etaMax_3 = New System.Windows.Forms.MaskedTextBox()
        Me.MaskedTextBox_4_etaMin_3 = New System.Windows.Forms.MaskedTextBox()
        Me.ComboBox_4_patologia_3 = New System.Windows.Forms.ComboBox()
        Me.Label_4_6 = New System.Windows.Forms.Label()
        Me.Label_4_5 = New System.Windows.Forms.Label()
        Me.Label_4_etaIns_3 = New System.Windows.Forms.Label()
        Me.Label_4_patologia_3 = New System.Windows.Forms.Label()
        Me.CheckBox_4_inAtto_2 = New System.Windows.Forms.CheckBox()
        Me.MaskedTextBox_4_etaMax_2 = New System.Windows.Forms.MaskedTextBox()
        Me.MaskedTextBox_4_etaMin_2 = New System.Windows.Forms.MaskedTextBox()
        Me.ComboBox_4_patologia_2 = New System.Windows.Forms.ComboBox()
        Me.Label_4_4 = New System.Windows.Forms.Label()
        Me.Label_4_3 = New System.Windows.Forms.Label()
        Me.Label_4_etaIns_2 = New System.Windows.Forms.Label()
        Me.Label_4_patologia_2 = New System.Windows.Forms.Label()
        Me.CheckBox_4_inAtto_1 = New System.Windows.Forms.CheckBox()
        Me.MaskedTextBox_4_etaMax_1 = New System.Windows.Forms.MaskedTextBox()
        Me.MaskedTextBox_4_etaMin_1 = New System.Windows.Forms.MaskedTextBox()
        Me.ComboBox_4_patologia_1 = New System.Windows.Forms.ComboBox()
        Me.Label_4_2 = New System.Windows.Forms.Label()
        Me.Label_4_1 = New System.Windows.Forms.Label()
        Me.Label_4_etaIns_1 = New System.Windows.Forms.Label()
        Me.Label_4_patologia_1 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.ComboBox_5_madreCausaDec = New System.Windows.Forms.ComboBox()
        Me.ComboBox_5_madreAffetta = New System.Windows.Forms.ComboBox()
        Me.Label_5_madreCausaDec = New System.Windows.Forms.Label()
        Me.Label_5_madreAffetta = New System.Windows.Forms.Label()
        Me.ComboBox_5_padreCausaDec = New System.Windows.Forms.ComboBox()
        Me.ComboBox_5_padreAffetto = New System.Windows.Forms.ComboBox()
        Me.Label_5_padreCausaDec = New System.Windows.Forms.Label()
        Me.Label_5_padreAffetto = New System.Windows.Forms.Label()
        Me.CheckBox_5_patFam = New System.Windows.Forms.CheckBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Label_6_3 = New System.Windows.Forms.Label()
        Me.Label_6_gradoInv = New System.Windows.Forms.Label()
        Me.MaskedTextBox_6_gradoInv = New System.Windows.Forms.MaskedTextBox()
        Me.ComboBox_6_domanda = New System.Windows.Forms.ComboBox()
        Me.Label_6_domanda = New System.Windows.Forms.Label()
        Me.ComboBox_6_tipoDanno = New System.Windows.Forms.ComboBox()
        Me.Label_6_tipoDanno = New System.Windows.Forms.Label()
        Me.MaskedTextBox_6_dataMax = New System.Windows.Forms.MaskedTextBox()
        Me.MaskedTextBox_6_dataMin = New System.Windows.Forms.MaskedTextBox()
        Me.Label_6_2 = New System.Windows.Forms.Label()
        Me.Label_6_1 = New System.Windows.Forms.Label()
        Me.Label_6_data = New System.Windows.Forms.Label()
        Me.ButtonLookup_6_ambito = New System.Windows.Forms.Button()
        Me.TextBox_6_ambito = New System.Windows.Forms.TextBox()
        Me.Label_6_ambito = New System.Windows.Forms.Label()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.ComboBox_7_risposta = New System.Windows.Forms.ComboBox()
        Me.Label_7_risposta = New System.Windows.Forms.Label()
        Me.MaskedTextBox_7_dataMax = New System.Windows.Forms.MaskedTextBox()
        Me.MaskedTextBox_7_dataMin = New System.Windows.Forms.MaskedTextBox()
        Me.Label_7_2 = New System.Windows.Forms.Label()
        Me.Label_7_1 = New System.Windows.Forms.Label()
        Me.Label_7_data = New System.Windows.Forms.Label()
        Me.ButtonLookup_7_tipo = New System.Windows.Forms.Button()
        Me.TextBox_7_tipo = New System.Windows.Forms.TextBox()
        Me.Label_7_tipo = New System.Windows.Forms.Label()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.CheckBox_8_nellaNorma_2 = New System.Windows.Forms.CheckBox()
        Me.MaskedTextBox_8_dataMax_2 = New System.Windows.Forms.MaskedTextBox()
        Me.MaskedTextBox_8_dataMin_2 = New System.Windows.Forms.MaskedTextBox()
        Me.Label_8_4 = New System.Windows.Forms.Label()
        Me.Label_8_3 = New System.Windows.Forms.Label()
        Me.Label_8_data_2 = New System.Windows.Forms.Label()
        Me.ButtonLookup_8_tipo_2 = New System.Windows.Forms.Button()
        Me.TextBox_8_tipo_2 = New System.Windows.Forms.TextBox()
        Me.Label_8_tipo_2 = New System.Windows.Forms.Label()
        Me.CheckBox_8_nellaNorma_1 = New System.Windows.Forms.CheckBox()
        Me.MaskedTextBox_8_dataMax_1 = New System.Windows.Forms.MaskedTextBox()
        Me.MaskedTextBox_8_dataMin_1 = New System.Windows.Forms.MaskedTextBox()
        Me.Label_8_2 = New System.Windows.Forms.Label()
        Me.Label_8_1 = New System.Windows.Forms.Label()
        Me.Label_8_data_1 = New System.Windows.Forms.Label()
        Me.ButtonLookup_8_tipo_1 = New System.Windows.Forms.Button()
        Me.TextBox_8_tipo_1 = New System.Windows.Forms.TextBox()
        Me.Label_8_tipo_1 = New System.Windows.Forms.Label()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.DataGrid_9_Esami = New System.Windows.Forms.DataGridView()
        Me.TextBox_9_dose3 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label_9_dose3 = New System.Windows.Forms.Label()
        Me.TextBox_9_dose2 = New System.Windows.Forms.TextBox()
        Me.Label_9_10 = New System.Windows.Forms.Label()
        Me.Label_9_dose2 = New System.Windows.Forms.Label()
        Me.TextBox_9_dose1 = New System.Windows.Forms.TextBox()
        Me.Label_9_9 = New System.Windows.Forms.Label()
        Me.ComboBox_9_conclusioni = New System.Windows.Forms.ComboBox()
        Me.Label_9_conclusioni = New System.Windows.Forms.Label()
        Me.Label_9_fumo = New System.Windows.Forms.Label()
        Me.ComboBox_9_fumo = New System.Windows.Forms.ComboBox()
        Me.CheckBox_9_insonnia = New System.Windows.Forms.CheckBox()
        Me.MaskedTextBox_9_pressSist_max = New System.Windows.Forms.MaskedTextBox()
        Me.MaskedTextBox_9_pressSist_min = New System.Windows.Forms.MaskedTextBox()
        Me.Label_9_6 = New System.Windows.Forms.Label()
        Me.Label_9_5 = New System.Windows.Forms.Label()
        Me.Label_9_pressSist = New System.Windows.Forms.Label()
        Me.MaskedTextBox_9_pressDiast_max = New System.Windows.Forms.MaskedTextBox()
        Me.MaskedTextBox_9_pressDiast_min = New System.Windows.Forms.MaskedTextBox()
        Me.Label_9_8 = New System.Windows.Forms.Label()
        Me.Label_9_7 = New System.Windows.Forms.Label()
        Me.Label_9_pressDiast = New System.Windows.Forms.Label()
        Me.MaskedTextBox_9_peso_max = New System.Windows.Forms.MaskedTextBox()
        Me.MaskedTextBox_9_peso_min = New System.Windows.Forms.MaskedTextBox()
        Me.Label_9_4 = New System.Windows.Forms.Label()
        Me.Label_9_3 = New System.Windows.Forms.Label()
        Me.Label_9_peso = New System.Windows.Forms.Label()
        Me.ButtonLookup_9_tipo = New System.Windows.Forms.Button()
        Me.TextBox_9_tipo = New System.Windows.Forms.TextBox()
        Me.ComboBox_9_sintomi_4 = New System.Windows.Forms.ComboBox()
        Me.ComboBox_9_sintomi_2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox_9_sintomi_3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox_9_sintomi_1 = New System.Windows.Forms.ComboBox()
        Me.Label_9_sintomi = New System.Windows.Forms.Label()
        Me.ComboBox_9_rischi = New System.Windows.Forms.ComboBox()
        Me.Label_9_rischi = New System.Windows.Forms.Label()
        Me.MaskedTextBox_9_dataMax = New System.Windows.Forms.MaskedTextBox()
        Me.MaskedTextBox_9_dataMin = New System.Windows.Forms.MaskedTextBox()
        Me.Label_9_2 = New System.Windows.Forms.Label()
        Me.Label_9_1 = New System.Windows.Forms.Label()
        Me.Label_9_data = New System.Windows.Forms.Label()
        Me.Label_9_tipo = New System.Windows.Forms.Label()
        Me.CheckBox_9_soloUltima = New System.Windows.Forms.CheckBox()
        Me.Label_9_dose1 = New System.Windows.Forms.Label()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.ComboBox_10_consigliRI = New System.Windows.Forms.ComboBox()
        Me.Label_10_consigliRI = New System.Windows.Forms.Label()
        Me.ComboBox_10_consigliMans = New System.Windows.Forms.ComboBox()
        Me.Label_10_consigliMans = New System.Windows.Forms.Label()
        Me.ComboBox_10_giudizioRI = New System.Windows.Forms.ComboBox()
        Me.Label_10_giudizioRI = New System.Windows.Forms.Label()
        Me.ComboBox_10_giudizioMans = New System.Windows.Forms.ComboBox()
        Me.Label_10_giudizioMans = New System.Windows.Forms.Label()
        Me.ComboBox_10_rischi = New System.Windows.Forms.ComboBox()
        Me.MaskedTextBox_10_dataMax = New System.Windows.Forms.MaskedTextBox()
        Me.MaskedTextBox_10_dataMin = New System.Windows.Forms.MaskedTextBox()
        Me.Label_10_2 = New System.Windows.Forms.Label()
        Me.Label_10_1 = New System.Windows.Forms.Label()
        Me.Label_10_data = New System.Windows.Forms.Label()
        Me.Label_10_rischi = New System.Windows.Forms.Label()
        Me.CheckBox_10_soloUltimo = New System.Windows.Forms.CheckBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.SalvaEsciToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.AnnullaEsciToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ResetToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ComboBox_2_RapportoLav = New System.Windows.Forms.ComboBox()
        Me.Label_2_RapportoLav = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        CType(Me.DataGrid_9_Esami, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage10.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = True
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.TabControl1)
        Me.Panel1.Location = New System.Drawing.Point(0, 28)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(798, 545)
        Me.Panel1.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.Location = New System.Drawing.Point(-5, 3)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(796, 540)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.MaskedTextBox_1_dataNascMax)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.RadioButton_1_entrambi)
        Me.TabPage1.Controls.Add(Me.MaskedTextBox_1_dataNascMin)
        Me.TabPage1.Controls.Add(Me.Label_1_dataNasc)
        Me.TabPage1.Controls.Add(Me.RadioButton_1_femmina)
        Me.TabPage1.Controls.Add(Me.RadioButton_1_maschio)
        Me.TabPage1.Controls.Add(Me.Label_1_sesso)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(788, 514)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Anagrafica"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(191, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 13)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "<="
        '
        'MaskedTextBox_1_dataNascMax
        '
        Me.MaskedTextBox_1_dataNascMax.HidePromptOnLeave = True
        Me.MaskedTextBox_1_dataNascMax.Location = New System.Drawing.Point(233, 72)
        Me.MaskedTextBox_1_dataNascMax.Mask = "00/00/0000"
        Me.MaskedTextBox_1_dataNascMax.Name = "MaskedTextBox_1_dataNascMax"
        Me.MaskedTextBox_1_dataNascMax.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBox_1_dataNascMax.Size = New System.Drawing.Size(113, 20)
        Me.MaskedTextBox_1_dataNascMax.TabIndex = 4
        Me.MaskedTextBox_1_dataNascMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBox_1_dataNascMax.ValidatingType = GetType(Date)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(191, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(21, 13)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = ">="
        '
        'RadioButton_1_entrambi
        '
        Me.RadioButton_1_entrambi.AutoSize = True
        Me.RadioButton_1_entrambi.Checked = True
        Me.RadioButton_1_entrambi.Location = New System.Drawing.Point(194, 15)
        Me.RadioButton_1_entrambi.Name = "RadioButton_1_entrambi"
        Me.RadioButton_1_entrambi.Size = New System.Drawing.Size(66, 17)
        Me.RadioButton_1_entrambi.TabIndex = 0
        Me.RadioButton_1_entrambi.TabStop = True
        Me.RadioButton_1_entrambi.Text = "Entrambi"
        Me.RadioButton_1_entrambi.UseVisualStyleBackColor = True
        '
        'MaskedTextBox_1_dataNascMin
        '
        Me.MaskedTextBox_1_dataNascMin.HidePromptOnLeave = True
        Me.MaskedTextBox_1_dataNascMin.Location = New System.Drawing.Point(233, 46)
        Me.MaskedTextBox_1_dataNascMin.Mask = "00/00/0000"
        Me.MaskedTextBox_1_dataNascMin.Name = "MaskedTextBox_1_dataNascMin"
        Me.MaskedTextBox_1_dataNascMin.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBox_1_dataNascMin.Size = New System.Drawing.Size(113, 20)
        Me.MaskedTextBox_1_dataNascMin.TabIndex = 3
        Me.MaskedTextBox_1_dataNascMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBox_1_dataNascMin.ValidatingType = GetType(Date)
        '
        'Label_1_dataNasc
        '
        Me.Label_1_dataNasc.AutoSize = True
        Me.Label_1_dataNasc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_1_dataNasc.Location = New System.Drawing.Point(15, 46)
        Me.Label_1_dataNasc.Name = "Label_1_dataNasc"
        Me.Label_1_dataNasc.Size = New System.Drawing.Size(93, 13)
        Me.Label_1_dataNasc.TabIndex = 21
        Me.Label_1_dataNasc.Text = "Data di nascita"
        '
        'RadioButton_1_femmina
        '
        Me.RadioButton_1_femmina.AutoSize = True
        Me.RadioButton_1_femmina.Location = New System.Drawing.Point(461, 15)
        Me.RadioButton_1_femmina.Name = "RadioButton_1_femmina"
        Me.RadioButton_1_femmina.Size = New System.Drawing.Size(67, 17)
        Me.RadioButton_1_femmina.TabIndex = 2
        Me.RadioButton_1_femmina.Text = "Femmina"
        Me.RadioButton_1_femmina.UseVisualStyleBackColor = True
        '
        'RadioButton_1_maschio
        '
        Me.RadioButton_1_maschio.AutoSize = True
        Me.RadioButton_1_maschio.Checked = False
        Me.RadioButton_1_maschio.Location = New System.Drawing.Point(328, 15)
        Me.RadioButton_1_maschio.Name = "RadioButton_1_maschio"
        Me.RadioButton_1_maschio.Size = New System.Drawing.Size(65, 17)
        Me.RadioButton_1_maschio.TabIndex = 1
        Me.RadioButton_1_maschio.TabStop = True
        Me.RadioButton_1_maschio.Text = "Maschio"
        Me.RadioButton_1_maschio.UseVisualStyleBackColor = True
        '
        'Label_1_sesso
        '
        Me.Label_1_sesso.AutoSize = True
        Me.Label_1_sesso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_1_sesso.Location = New System.Drawing.Point(15, 15)
        Me.Label_1_sesso.Name = "Label_1_sesso"
        Me.Label_1_sesso.Size = New System.Drawing.Size(41, 13)
        Me.Label_1_sesso.TabIndex = 7
        Me.Label_1_sesso.Text = "Sesso"
        '
        'TabPage2
        '
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.Controls.Add(Me.ComboBox_2_RapportoLav)
        Me.TabPage2.Controls.Add(Me.Label_2_RapportoLav)
        Me.TabPage2.Controls.Add(Me.ComboBox_2_Mansione)
        Me.TabPage2.Controls.Add(Me.CheckBox_2_espChimici)
        Me.TabPage2.Controls.Add(Me.CheckBox_2_espCancerogeni)
        Me.TabPage2.Controls.Add(Me.ButtonLookup_2_Rischio_4)
        Me.TabPage2.Controls.Add(Me.TextBox_2_Rischio_4)
        Me.TabPage2.Controls.Add(Me.ButtonLookup_2_Rischio_3)
        Me.TabPage2.Controls.Add(Me.TextBox_2_Rischio_3)
        Me.TabPage2.Controls.Add(Me.ButtonLookup_2_Rischio_2)
        Me.TabPage2.Controls.Add(Me.TextBox_2_Rischio_2)
        Me.TabPage2.Controls.Add(Me.ButtonLookup_2_Rischio_1)
        Me.TabPage2.Controls.Add(Me.TextBox_2_Rischio_1)
        Me.TabPage2.Controls.Add(Me.MaskedTextBox_2_dataMax)
        Me.TabPage2.Controls.Add(Me.MaskedTextBox_2_dataMin)
        Me.TabPage2.Controls.Add(Me.ComboBox_2_ditta)
        Me.TabPage2.Controls.Add(Me.Label_2_rischi)
        Me.TabPage2.Controls.Add(Me.Label_2_2)
        Me.TabPage2.Controls.Add(Me.Label_2_1)
        Me.TabPage2.Controls.Add(Me.Label_2_mansione)
        Me.TabPage2.Controls.Add(Me.Label_2_ditta)
        Me.TabPage2.Controls.Add(Me.Label_2_dataInizio)
        Me.TabPage2.Controls.Add(Me.CheckBox_2_soloLavAtt)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(788, 514)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Anam. lav."
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ComboBox_2_Mansione
        '
        Me.ComboBox_2_Mansione.FormattingEnabled = True
        Me.ComboBox_2_Mansione.Location = New System.Drawing.Point(225, 119)
        Me.ComboBox_2_Mansione.MaxLength = 100
        Me.ComboBox_2_Mansione.Name = "ComboBox_2_Mansione"
        Me.ComboBox_2_Mansione.Size = New System.Drawing.Size(418, 21)
        Me.ComboBox_2_Mansione.TabIndex = 3
        '
        'CheckBox_2_espChimici
        '
        Me.CheckBox_2_espChimici.AutoSize = True
        Me.CheckBox_2_espChimici.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_2_espChimici.Location = New System.Drawing.Point(225, 399)
        Me.CheckBox_2_espChimici.Name = "CheckBox_2_espChimici"
        Me.CheckBox_2_espChimici.Size = New System.Drawing.Size(166, 17)
        Me.CheckBox_2_espChimici.TabIndex = 15
        Me.CheckBox_2_espChimici.Text = "Esposti a rischio chimico"
        Me.CheckBox_2_espChimici.UseVisualStyleBackColor = True
        '
        'CheckBox_2_espCancerogeni
        '
        Me.CheckBox_2_espCancerogeni.AutoSize = True
        Me.CheckBox_2_espCancerogeni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_2_espCancerogeni.Location = New System.Drawing.Point(225, 364)
        Me.CheckBox_2_espCancerogeni.Name = "CheckBox_2_espCancerogeni"
        Me.CheckBox_2_espCancerogeni.Size = New System.Drawing.Size(152, 17)
        Me.CheckBox_2_espCancerogeni.TabIndex = 14
        Me.CheckBox_2_espCancerogeni.Text = "Esposti a cancerogeni"
        Me.CheckBox_2_espCancerogeni.UseVisualStyleBackColor = True
        '
        'ButtonLookup_2_Rischio_4
        '
        Me.ButtonLookup_2_Rischio_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup_2_Rischio_4.Location = New System.Drawing.Point(649, 329)
        Me.ButtonLookup_2_Rischio_4.Name = "ButtonLookup_2_Rischio_4"
        Me.ButtonLookup_2_Rischio_4.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup_2_Rischio_4.TabIndex = 13
        Me.ButtonLookup_2_Rischio_4.Text = ",,,"
        Me.ButtonLookup_2_Rischio_4.UseVisualStyleBackColor = True
        '
        'TextBox_2_Rischio_4
        '
        Me.TextBox_2_Rischio_4.Location = New System.Drawing.Point(225, 329)
        Me.TextBox_2_Rischio_4.MaxLength = 100
        Me.TextBox_2_Rischio_4.Name = "TextBox_2_Rischio_4"
        Me.TextBox_2_Rischio_4.Size = New System.Drawing.Size(418, 20)
        Me.TextBox_2_Rischio_4.TabIndex = 12
        '
        'ButtonLookup_2_Rischio_3
        '
        Me.ButtonLookup_2_Rischio_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup_2_Rischio_3.Location = New System.Drawing.Point(649, 294)
        Me.ButtonLookup_2_Rischio_3.Name = "ButtonLookup_2_Rischio_3"
        Me.ButtonLookup_2_Rischio_3.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup_2_Rischio_3.TabIndex = 11
        Me.ButtonLookup_2_Rischio_3.Text = ",,,"
        Me.ButtonLookup_2_Rischio_3.UseVisualStyleBackColor = True
        '
        'TextBox_2_Rischio_3
        '
        Me.TextBox_2_Rischio_3.Location = New System.Drawing.Point(225, 294)
        Me.TextBox_2_Rischio_3.MaxLength = 100
        Me.TextBox_2_Rischio_3.Name = "TextBox_2_Rischio_3"
        Me.TextBox_2_Rischio_3.Size = New System.Drawing.Size(418, 20)
        Me.TextBox_2_Rischio_3.TabIndex = 10
        '
        'ButtonLookup_2_Rischio_2
        '
        Me.ButtonLookup_2_Rischio_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup_2_Rischio_2.Location = New System.Drawing.Point(649, 259)
        Me.ButtonLookup_2_Rischio_2.Name = "ButtonLookup_2_Rischio_2"
        Me.ButtonLookup_2_Rischio_2.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup_2_Rischio_2.TabIndex = 9
        Me.ButtonLookup_2_Rischio_2.Text = ",,,"
        Me.ButtonLookup_2_Rischio_2.UseVisualStyleBackColor = True
        '
        'TextBox_2_Rischio_2
        '
        Me.TextBox_2_Rischio_2.Location = New System.Drawing.Point(225, 259)
        Me.TextBox_2_Rischio_2.MaxLength = 100
        Me.TextBox_2_Rischio_2.Name = "TextBox_2_Rischio_2"
        Me.TextBox_2_Rischio_2.Size = New System.Drawing.Size(418, 20)
        Me.TextBox_2_Rischio_2.TabIndex = 8
        '
        'ButtonLookup_2_Rischio_1
        '
        Me.ButtonLookup_2_Rischio_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup_2_Rischio_1.Location = New System.Drawing.Point(649, 224)
        Me.ButtonLookup_2_Rischio_1.Name = "ButtonLookup_2_Rischio_1"
        Me.ButtonLookup_2_Rischio_1.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup_2_Rischio_1.TabIndex = 7
        Me.ButtonLookup_2_Rischio_1.Text = ",,,"
        Me.ButtonLookup_2_Rischio_1.UseVisualStyleBackColor = True
        '
        'TextBox_2_Rischio_1
        '
        Me.TextBox_2_Rischio_1.Location = New System.Drawing.Point(225, 224)
        Me.TextBox_2_Rischio_1.MaxLength = 100
        Me.TextBox_2_Rischio_1.Name = "TextBox_2_Rischio_1"
        Me.TextBox_2_Rischio_1.Size = New System.Drawing.Size(418, 20)
        Me.TextBox_2_Rischio_1.TabIndex = 6
        '
        'MaskedTextBox_2_dataMax
        '
        Me.MaskedTextBox_2_dataMax.HidePromptOnLeave = True
        Me.MaskedTextBox_2_dataMax.Location = New System.Drawing.Point(225, 189)
        Me.MaskedTextBox_2_dataMax.Mask = "00/00/0000"
        Me.MaskedTextBox_2_dataMax.Name = "MaskedTextBox_2_dataMax"
        Me.MaskedTextBox_2_dataMax.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBox_2_dataMax.Size = New System.Drawing.Size(113, 20)
        Me.MaskedTextBox_2_dataMax.TabIndex = 5
        Me.MaskedTextBox_2_dataMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBox_2_dataMax.ValidatingType = GetType(Date)
        '
        'MaskedTextBox_2_dataMin
        '
        Me.MaskedTextBox_2_dataMin.HidePromptOnLeave = True
        Me.MaskedTextBox_2_dataMin.Location = New System.Drawing.Point(225, 154)
        Me.MaskedTextBox_2_dataMin.Mask = "00/00/0000"
        Me.MaskedTextBox_2_dataMin.Name = "MaskedTextBox_2_dataMin"
        Me.MaskedTextBox_2_dataMin.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBox_2_dataMin.Size = New System.Drawing.Size(113, 20)
        Me.MaskedTextBox_2_dataMin.TabIndex = 4
        Me.MaskedTextBox_2_dataMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBox_2_dataMin.ValidatingType = GetType(Date)
        '
        'ComboBox_2_ditta
        '
        Me.ComboBox_2_ditta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_2_ditta.FormattingEnabled = True
        Me.ComboBox_2_ditta.Location = New System.Drawing.Point(225, 47)
        Me.ComboBox_2_ditta.MaxLength = 100
        Me.ComboBox_2_ditta.Name = "ComboBox_2_ditta"
        Me.ComboBox_2_ditta.Size = New System.Drawing.Size(418, 21)
        Me.ComboBox_2_ditta.TabIndex = 1
        '
        'Label_2_rischi
        '
        Me.Label_2_rischi.AutoSize = True
        Me.Label_2_rischi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_2_rischi.Location = New System.Drawing.Point(12, 224)
        Me.Label_2_rischi.Name = "Label_2_rischi"
        Me.Label_2_rischi.Size = New System.Drawing.Size(42, 13)
        Me.Label_2_rischi.TabIndex = 72
        Me.Label_2_rischi.Text = "Rischi"
        '
        'Label_2_2
        '
        Me.Label_2_2.AutoSize = True
        Me.Label_2_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_2_2.Location = New System.Drawing.Point(190, 189)
        Me.Label_2_2.Name = "Label_2_2"
        Me.Label_2_2.Size = New System.Drawing.Size(21, 13)
        Me.Label_2_2.TabIndex = 71
        Me.Label_2_2.Text = "<="
        '
        'Label_2_1
        '
        Me.Label_2_1.AutoSize = True
        Me.Label_2_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_2_1.Location = New System.Drawing.Point(190, 154)
        Me.Label_2_1.Name = "Label_2_1"
        Me.Label_2_1.Size = New System.Drawing.Size(21, 13)
        Me.Label_2_1.TabIndex = 70
        Me.Label_2_1.Text = ">="
        '
        'Label_2_mansione
        '
        Me.Label_2_mansione.AutoSize = True
        Me.Label_2_mansione.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_2_mansione.Location = New System.Drawing.Point(12, 119)
        Me.Label_2_mansione.Name = "Label_2_mansione"
        Me.Label_2_mansione.Size = New System.Drawing.Size(136, 13)
        Me.Label_2_mansione.TabIndex = 69
        Me.Label_2_mansione.Text = "Lavorazione/Mansione"
        '
        'Label_2_ditta
        '
        Me.Label_2_ditta.AutoSize = True
        Me.Label_2_ditta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_2_ditta.Location = New System.Drawing.Point(12, 50)
        Me.Label_2_ditta.Name = "Label_2_ditta"
        Me.Label_2_ditta.Size = New System.Drawing.Size(75, 13)
        Me.Label_2_ditta.TabIndex = 68
        Me.Label_2_ditta.Text = "Unità locale"
        '
        'Label_2_dataInizio
        '
        Me.Label_2_dataInizio.AutoSize = True
        Me.Label_2_dataInizio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_2_dataInizio.Location = New System.Drawing.Point(12, 154)
        Me.Label_2_dataInizio.Name = "Label_2_dataInizio"
        Me.Label_2_dataInizio.Size = New System.Drawing.Size(67, 13)
        Me.Label_2_dataInizio.TabIndex = 67
        Me.Label_2_dataInizio.Text = "Data inizio"
        '
        'CheckBox_2_soloLavAtt
        '
        Me.CheckBox_2_soloLavAtt.AutoSize = True
        Me.CheckBox_2_soloLavAtt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_2_soloLavAtt.Location = New System.Drawing.Point(15, 15)
        Me.CheckBox_2_soloLavAtt.Name = "CheckBox_2_soloLavAtt"
        Me.CheckBox_2_soloLavAtt.Size = New System.Drawing.Size(133, 17)
        Me.CheckBox_2_soloLavAtt.TabIndex = 0
        Me.CheckBox_2_soloLavAtt.Text = "Solo lavoro attuale"
        Me.CheckBox_2_soloLavAtt.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.Controls.Add(Me.MaskedTextBox_3_etaMenopausa_max)
        Me.TabPage3.Controls.Add(Me.MaskedTextBox_3_etaMenopausa_min)
        Me.TabPage3.Controls.Add(Me.Label_3_4)
        Me.TabPage3.Controls.Add(Me.Label_3_3)
        Me.TabPage3.Controls.Add(Me.Label_3_etaMenopausa)
        Me.TabPage3.Controls.Add(Me.CheckBox_3_dismenorrea)
        Me.TabPage3.Controls.Add(Me.TextBox_3_ciclo)
        Me.TabPage3.Controls.Add(Me.Label_3_ciclo)
        Me.TabPage3.Controls.Add(Me.MaskedTextBox_3_etaMenarca_max)
        Me.TabPage3.Controls.Add(Me.MaskedTextBox_3_etaMenarca_min)
        Me.TabPage3.Controls.Add(Me.Label_3_2)
        Me.TabPage3.Controls.Add(Me.Label_3_1)
        Me.TabPage3.Controls.Add(Me.Label_3_etaMenarca)
        Me.TabPage3.Controls.Add(Me.ComboBox_3_servMil)
        Me.TabPage3.Controls.Add(Me.Label_3_servMil)
        Me.TabPage3.Controls.Add(Me.ButtonLookup_3_scolarita)
        Me.TabPage3.Controls.Add(Me.TextBox_3_scolarita)
        Me.TabPage3.Controls.Add(Me.Label_3_scolarita)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(788, 514)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Anam. fis."
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'MaskedTextBox_3_etaMenopausa_max
        '
        Me.MaskedTextBox_3_etaMenopausa_max.BeepOnError = True
        Me.MaskedTextBox_3_etaMenopausa_max.HidePromptOnLeave = True
        Me.MaskedTextBox_3_etaMenopausa_max.Location = New System.Drawing.Point(228, 260)
        Me.MaskedTextBox_3_etaMenopausa_max.Mask = "999"
        Me.MaskedTextBox_3_etaMenopausa_max.Name = "MaskedTextBox_3_etaMenopausa_max"
        Me.MaskedTextBox_3_etaMenopausa_max.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBox_3_etaMenopausa_max.Size = New System.Drawing.Size(73, 20)
        Me.MaskedTextBox_3_etaMenopausa_max.TabIndex = 8
        Me.MaskedTextBox_3_etaMenopausa_max.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MaskedTextBox_3_etaMenopausa_min
        '
        Me.MaskedTextBox_3_etaMenopausa_min.BeepOnError = True
        Me.MaskedTextBox_3_etaMenopausa_min.HidePromptOnLeave = True
        Me.MaskedTextBox_3_etaMenopausa_min.Location = New System.Drawing.Point(228, 225)
        Me.MaskedTextBox_3_etaMenopausa_min.Mask = "999"
        Me.MaskedTextBox_3_etaMenopausa_min.Name = "MaskedTextBox_3_etaMenopausa_min"
        Me.MaskedTextBox_3_etaMenopausa_min.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBox_3_etaMenopausa_min.Size = New System.Drawing.Size(73, 20)
        Me.MaskedTextBox_3_etaMenopausa_min.TabIndex = 7
        Me.MaskedTextBox_3_etaMenopausa_min.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label_3_4
        '
        Me.Label_3_4.AutoSize = True
        Me.Label_3_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_3_4.Location = New System.Drawing.Point(194, 260)
        Me.Label_3_4.Name = "Label_3_4"
        Me.Label_3_4.Size = New System.Drawing.Size(21, 13)
        Me.Label_3_4.TabIndex = 103
        Me.Label_3_4.Text = "<="
        '
        'Label_3_3
        '
        Me.Label_3_3.AutoSize = True
        Me.Label_3_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_3_3.Location = New System.Drawing.Point(194, 225)
        Me.Label_3_3.Name = "Label_3_3"
        Me.Label_3_3.Size = New System.Drawing.Size(21, 13)
        Me.Label_3_3.TabIndex = 102
        Me.Label_3_3.Text = ">="
        '
        'Label_3_etaMenopausa
        '
        Me.Label_3_etaMenopausa.AutoSize = True
        Me.Label_3_etaMenopausa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_3_etaMenopausa.Location = New System.Drawing.Point(15, 225)
        Me.Label_3_etaMenopausa.Name = "Label_3_etaMenopausa"
        Me.Label_3_etaMenopausa.Size = New System.Drawing.Size(94, 13)
        Me.Label_3_etaMenopausa.TabIndex = 101
        Me.Label_3_etaMenopausa.Text = "Età menopausa"
        '
        'CheckBox_3_dismenorrea
        '
        Me.CheckBox_3_dismenorrea.AutoSize = True
        Me.CheckBox_3_dismenorrea.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_3_dismenorrea.Location = New System.Drawing.Point(15, 190)
        Me.CheckBox_3_dismenorrea.Name = "CheckBox_3_dismenorrea"
        Me.CheckBox_3_dismenorrea.Size = New System.Drawing.Size(96, 17)
        Me.CheckBox_3_dismenorrea.TabIndex = 6
        Me.CheckBox_3_dismenorrea.Text = "Dismenorrea"
        Me.CheckBox_3_dismenorrea.UseVisualStyleBackColor = True
        '
        'TextBox_3_ciclo
        '
        Me.TextBox_3_ciclo.Location = New System.Drawing.Point(228, 155)
        Me.TextBox_3_ciclo.MaxLength = 1
        Me.TextBox_3_ciclo.Name = "TextBox_3_ciclo"
        Me.TextBox_3_ciclo.Size = New System.Drawing.Size(32, 20)
        Me.TextBox_3_ciclo.TabIndex = 5
        '
        'Label_3_ciclo
        '
        Me.Label_3_ciclo.AutoSize = True
        Me.Label_3_ciclo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_3_ciclo.Location = New System.Drawing.Point(15, 155)
        Me.Label_3_ciclo.Name = "Label_3_ciclo"
        Me.Label_3_ciclo.Size = New System.Drawing.Size(93, 13)
        Me.Label_3_ciclo.TabIndex = 96
        Me.Label_3_ciclo.Text = "Ciclo mestruale"
        '
        'MaskedTextBox_3_etaMenarca_max
        '
        Me.MaskedTextBox_3_etaMenarca_max.BeepOnError = True
        Me.MaskedTextBox_3_etaMenarca_max.HidePromptOnLeave = True
        Me.MaskedTextBox_3_etaMenarca_max.Location = New System.Drawing.Point(228, 120)
        Me.MaskedTextBox_3_etaMenarca_max.Mask = "999"
        Me.MaskedTextBox_3_etaMenarca_max.Name = "MaskedTextBox_3_etaMenarca_max"
        Me.MaskedTextBox_3_etaMenarca_max.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBox_3_etaMenarca_max.Size = New System.Drawing.Size(73, 20)
        Me.MaskedTextBox_3_etaMenarca_max.TabIndex = 4
        Me.MaskedTextBox_3_etaMenarca_max.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MaskedTextBox_3_etaMenarca_min
        '
        Me.MaskedTextBox_3_etaMenarca_min.BeepOnError = True
        Me.MaskedTextBox_3_etaMenarca_min.HidePromptOnLeave = True
        Me.MaskedTextBox_3_etaMenarca_min.Location = New System.Drawing.Point(228, 85)
        Me.MaskedTextBox_3_etaMenarca_min.Mask = "999"
        Me.MaskedTextBox_3_etaMenarca_min.Name = "MaskedTextBox_3_etaMenarca_min"
        Me.MaskedTextBox_3_etaMenarca_min.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBox_3_etaMenarca_min.Size = New System.Drawing.Size(73, 20)
        Me.MaskedTextBox_3_etaMenarca_min.TabIndex = 3
        Me.MaskedTextBox_3_etaMenarca_min.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label_3_2
        '
        Me.Label_3_2.AutoSize = True
        Me.Label_3_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_3_2.Location = New System.Drawing.Point(194, 120)
        Me.Label_3_2.Name = "Label_3_2"
        Me.Label_3_2.Size = New System.Drawing.Size(21, 13)
        Me.Label_3_2.TabIndex = 95
        Me.Label_3_2.Text = "<="
        '
        'Label_3_1
        '
        Me.Label_3_1.AutoSize = True
        Me.Label_3_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_3_1.Location = New System.Drawing.Point(194, 85)
        Me.Label_3_1.Name = "Label_3_1"
        Me.Label_3_1.Size = New System.Drawing.Size(21, 13)
        Me.Label_3_1.TabIndex = 94
        Me.Label_3_1.Text = ">="
        '
        'Label_3_etaMenarca
        '
        Me.Label_3_etaMenarca.AutoSize = True
        Me.Label_3_etaMenarca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_3_etaMenarca.Location = New System.Drawing.Point(15, 85)
        Me.Label_3_etaMenarca.Name = "Label_3_etaMenarca"
        Me.Label_3_etaMenarca.Size = New System.Drawing.Size(78, 13)
        Me.Label_3_etaMenarca.TabIndex = 93
        Me.Label_3_etaMenarca.Text = "Età menarca"
        '
        'ComboBox_3_servMil
        '
        Me.ComboBox_3_servMil.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_3_servMil.FormattingEnabled = True
        Me.ComboBox_3_servMil.Location = New System.Drawing.Point(228, 47)
        Me.ComboBox_3_servMil.MaxLength = 100
        Me.ComboBox_3_servMil.Name = "ComboBox_3_servMil"
        Me.ComboBox_3_servMil.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox_3_servMil.TabIndex = 2
        '
        'Label_3_servMil
        '
        Me.Label_3_servMil.AutoSize = True
        Me.Label_3_servMil.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_3_servMil.Location = New System.Drawing.Point(15, 50)
        Me.Label_3_servMil.Name = "Label_3_servMil"
        Me.Label_3_servMil.Size = New System.Drawing.Size(96, 13)
        Me.Label_3_servMil.TabIndex = 90
        Me.Label_3_servMil.Text = "Servizio militare"
        '
        'ButtonLookup_3_scolarita
        '
        Me.ButtonLookup_3_scolarita.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup_3_scolarita.Location = New System.Drawing.Point(652, 15)
        Me.ButtonLookup_3_scolarita.Name = "ButtonLookup_3_scolarita"
        Me.ButtonLookup_3_scolarita.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup_3_scolarita.TabIndex = 1
        Me.ButtonLookup_3_scolarita.Text = ",,,"
        Me.ButtonLookup_3_scolarita.UseVisualStyleBackColor = True
        '
        'TextBox_3_scolarita
        '
        Me.TextBox_3_scolarita.Location = New System.Drawing.Point(228, 15)
        Me.TextBox_3_scolarita.MaxLength = 100
        Me.TextBox_3_scolarita.Name = "TextBox_3_scolarita"
        Me.TextBox_3_scolarita.Size = New System.Drawing.Size(418, 20)
        Me.TextBox_3_scolarita.TabIndex = 0
        '
        'Label_3_scolarita
        '
        Me.Label_3_scolarita.AutoSize = True
        Me.Label_3_scolarita.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_3_scolarita.Location = New System.Drawing.Point(15, 15)
        Me.Label_3_scolarita.Name = "Label_3_scolarita"
        Me.Label_3_scolarita.Size = New System.Drawing.Size(57, 13)
        Me.Label_3_scolarita.TabIndex = 88
        Me.Label_3_scolarita.Text = "Scolarità"
        '
        'TabPage4
        '
        Me.TabPage4.AutoScroll = True
        Me.TabPage4.Controls.Add(Me.CheckBox_4_inAtto_5)
        Me.TabPage4.Controls.Add(Me.MaskedTextBox_4_etaMax_5)
        Me.TabPage4.Controls.Add(Me.MaskedTextBox_4_etaMin_5)
        Me.TabPage4.Controls.Add(Me.ComboBox_4_patologia_5)
        Me.TabPage4.Controls.Add(Me.Label_4_10)
        Me.TabPage4.Controls.Add(Me.Label_4_9)
        Me.TabPage4.Controls.Add(Me.Label_4_etaIns_5)
        Me.TabPage4.Controls.Add(Me.Label_4_patologia_5)
        Me.TabPage4.Controls.Add(Me.CheckBox_4_inAtto_4)
        Me.TabPage4.Controls.Add(Me.MaskedTextBox_4_etaMax_4)
        Me.TabPage4.Controls.Add(Me.MaskedTextBox_4_etaMin_4)
        Me.TabPage4.Controls.Add(Me.ComboBox_4_patologia_4)
        Me.TabPage4.Controls.Add(Me.Label_4_8)
        Me.TabPage4.Controls.Add(Me.Label_4_7)
        Me.TabPage4.Controls.Add(Me.Label_4_etaIns_4)
        Me.TabPage4.Controls.Add(Me.Label_4_patologia_4)
        Me.TabPage4.Controls.Add(Me.CheckBox_4_inAtto_3)
        Me.TabPage4.Controls.Add(Me.MaskedTextBox_4_etaMax_3)
        Me.TabPage4.Controls.Add(Me.MaskedTextBox_4_etaMin_3)
        Me.TabPage4.Controls.Add(Me.ComboBox_4_patologia_3)
        Me.TabPage4.Controls.Add(Me.Label_4_6)
        Me.TabPage4.Controls.Add(Me.Label_4_5)
        Me.TabPage4.Controls.Add(Me.Label_4_etaIns_3)
        Me.TabPage4.Controls.Add(Me.Label_4_patologia_3)
        Me.TabPage4.Controls.Add(Me.CheckBox_4_inAtto_2)
        Me.TabPage4.Controls.Add(Me.MaskedTextBox_4_etaMax_2)
        Me.TabPage4.Controls.Add(Me.MaskedTextBox_4_etaMin_2)
        Me.TabPage4.Controls.Add(Me.ComboBox_4_patologia_2)
        Me.TabPage4.Controls.Add(Me.Label_4_4)
        Me.TabPage4.Controls.Add(Me.Label_4_3)
        Me.TabPage4.Controls.Add(Me.Label_4_etaIns_2)
        Me.TabPage4.Controls.Add(Me.Label_4_patologia_2)
        Me.TabPage4.Controls.Add(Me.CheckBox_4_inAtto_1)
        Me.TabPage4.Controls.Add(Me.MaskedTextBox_4_etaMax_1)
        Me.TabPage4.Controls.Add(Me.MaskedTextBox_4_etaMin_1)
        Me.TabPage4.Controls.Add(Me.ComboBox_4_patologia_1)
        Me.TabPage4.Controls.Add(Me.Label_4_2)
        Me.TabPage4.Controls.Add(Me.Label_4_1)
        Me.TabPage4.Controls.Add(Me.Label_4_etaIns_1)
        Me.TabPage4.Controls.Add(Me.Label_4_patologia_1)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(788, 514)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Anam. pat."
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'CheckBox_4_inAtto_5
        '
        Me.CheckBox_4_inAtto_5.AutoSize = True
        Me.CheckBox_4_inAtto_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_4_inAtto_5.Location = New System.Drawing.Point(155, 320)
        Me.CheckBox_4_inAtto_5.Name = "CheckBox_4_inAtto_5"
        Me.CheckBox_4_inAtto_5.Size = New System.Drawing.Size(63, 17)
        Me.CheckBox_4_inAtto_5.TabIndex = 19
        Me.CheckBox_4_inAtto_5.Text = "In atto"
        Me.CheckBox_4_inAtto_5.UseVisualStyleBackColor = True
        '
        'MaskedTextBox_4_etaMax_5
        '
        Me.MaskedTextBox_4_etaMax_5.BeepOnError = True
        Me.MaskedTextBox_4_etaMax_5.HidePromptOnLeave = True
        Me.MaskedTextBox_4_etaMax_5.Location = New System.Drawing.Point(687, 320)
        Me.MaskedTextBox_4_etaMax_5.Mask = "999"
        Me.MaskedTextBox_4_etaMax_5.Name = "MaskedTextBox_4_etaMax_5"
        Me.MaskedTextBox_4_etaMax_5.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBox_4_etaMax_5.Size = New System.Drawing.Size(73, 20)
        Me.MaskedTextBox_4_etaMax_5.TabIndex = 18
        Me.MaskedTextBox_4_etaMax_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MaskedTextBox_4_etaMin_5
        '
        Me.MaskedTextBox_4_etaMin_5.BeepOnError = True
        Me.MaskedTextBox_4_etaMin_5.HidePromptOnLeave = True
        Me.MaskedTextBox_4_etaMin_5.Location = New System.Drawing.Point(687, 295)
        Me.MaskedTextBox_4_etaMin_5.Mask = "999"
        Me.MaskedTextBox_4_etaMin_5.Name = "MaskedTextBox_4_etaMin_5"
        Me.MaskedTextBox_4_etaMin_5.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBox_4_etaMin_5.Size = New System.Drawing.Size(73, 20)
        Me.MaskedTextBox_4_etaMin_5.TabIndex = 17
        Me.MaskedTextBox_4_etaMin_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ComboBox_4_patologia_5
        '
        Me.ComboBox_4_patologia_5.FormattingEnabled = True
        Me.ComboBox_4_patologia_5.Location = New System.Drawing.Point(155, 295)
        Me.ComboBox_4_patologia_5.MaxLength = 100
        Me.ComboBox_4_patologia_5.Name = "ComboBox_4_patologia_5"
        Me.ComboBox_4_patologia_5.Size = New System.Drawing.Size(285, 21)
        Me.ComboBox_4_patologia_5.TabIndex = 16
        '
        'Label_4_10
        '
        Me.Label_4_10.AutoSize = True
        Me.Label_4_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_4_10.Location = New System.Drawing.Point(653, 320)
        Me.Label_4_10.Name = "Label_4_10"
        Me.Label_4_10.Size = New System.Drawing.Size(21, 13)
        Me.Label_4_10.TabIndex = 116
        Me.Label_4_10.Text = "<="
        '
        'Label_4_9
        '
        Me.Label_4_9.AutoSize = True
        Me.Label_4_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_4_9.Location = New System.Drawing.Point(653, 295)
        Me.Label_4_9.Name = "Label_4_9"
        Me.Label_4_9.Size = New System.Drawing.Size(21, 13)
        Me.Label_4_9.TabIndex = 115
        Me.Label_4_9.Text = ">="
        '
        'Label_4_etaIns_5
        '
        Me.Label_4_etaIns_5.AutoSize = True
        Me.Label_4_etaIns_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_4_etaIns_5.Location = New System.Drawing.Point(490, 295)
        Me.Label_4_etaIns_5.Name = "Label_4_etaIns_5"
        Me.Label_4_etaIns_5.Size = New System.Drawing.Size(91, 13)
        Me.Label_4_etaIns_5.TabIndex = 113
        Me.Label_4_etaIns_5.Text = "Età insorgenza"
        '
        'Label_4_patologia_5
        '
        Me.Label_4_patologia_5.AutoSize = True
        Me.Label_4_patologia_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_4_patologia_5.Location = New System.Drawing.Point(15, 295)
        Me.Label_4_patologia_5.Name = "Label_4_patologia_5"
        Me.Label_4_patologia_5.Size = New System.Drawing.Size(60, 13)
        Me.Label_4_patologia_5.TabIndex = 114
        Me.Label_4_patologia_5.Text = "Patologia"
        '
        'CheckBox_4_inAtto_4
        '
        Me.CheckBox_4_inAtto_4.AutoSize = True
        Me.CheckBox_4_inAtto_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_4_inAtto_4.Location = New System.Drawing.Point(155, 250)
        Me.CheckBox_4_inAtto_4.Name = "CheckBox_4_inAtto_4"
        Me.CheckBox_4_inAtto_4.Size = New System.Drawing.Size(63, 17)
        Me.CheckBox_4_inAtto_4.TabIndex = 15
        Me.CheckBox_4_inAtto_4.Text = "In atto"
        Me.CheckBox_4_inAtto_4.UseVisualStyleBackColor = True
        '
        'MaskedTextBox_4_etaMax_4
        '
        Me.MaskedTextBox_4_etaMax_4.BeepOnError = True
        Me.MaskedTextBox_4_etaMax_4.HidePromptOnLeave = True
        Me.MaskedTextBox_4_etaMax_4.Location = New System.Drawing.Point(687, 250)
        Me.MaskedTextBox_4_etaMax_4.Mask = "999"
        Me.MaskedTextBox_4_etaMax_4.Name = "MaskedTextBox_4_etaMax_4"
        Me.MaskedTextBox_4_etaMax_4.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBox_4_etaMax_4.Size = New System.Drawing.Size(73, 20)
        Me.MaskedTextBox_4_etaMax_4.TabIndex = 14
        Me.MaskedTextBox_4_etaMax_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MaskedTextBox_4_etaMin_4
        '
        Me.MaskedTextBox_4_etaMin_4.BeepOnError = True
        Me.MaskedTextBox_4_etaMin_4.HidePromptOnLeave = True
        Me.MaskedTextBox_4_etaMin_4.Location = New System.Drawing.Point(687, 225)
        Me.MaskedTextBox_4_etaMin_4.Mask = "999"
        Me.MaskedTextBox_4_etaMin_4.Name = "MaskedTextBox_4_etaMin_4"
        Me.MaskedTextBox_4_etaMin_4.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBox_4_etaMin_4.Size = New System.Drawing.Size(73, 20)
        Me.MaskedTextBox_4_etaMin_4.TabIndex = 13
        Me.MaskedTextBox_4_etaMin_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ComboBox_4_patologia_4
        '
        Me.ComboBox_4_patologia_4.FormattingEnabled = True
        Me.ComboBox_4_patologia_4.Location = New System.Drawing.Point(155, 225)
        Me.ComboBox_4_patologia_4.MaxLength = 100
        Me.ComboBox_4_patologia_4.Name = "ComboBox_4_patologia_4"
        Me.ComboBox_4_patologia_4.Size = New System.Drawing.Size(285, 21)
        Me.ComboBox_4_patologia_4.TabIndex = 12
        '
        'Label_4_8
        '
        Me.Label_4_8.AutoSize = True
        Me.Label_4_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_4_8.Location = New System.Drawing.Point(653, 250)
        Me.Label_4_8.Name = "Label_4_8"
        Me.Label_4_8.Size = New System.Drawing.Size(21, 13)
        Me.Label_4_8.TabIndex = 108
        Me.Label_4_8.Text = "<="
        '
        'Label_4_7
        '
        Me.Label_4_7.AutoSize = True
        Me.Label_4_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_4_7.Location = New System.Drawing.Point(653, 225)
        Me.Label_4_7.Name = "Label_4_7"
        Me.Label_4_7.Size = New System.Drawing.Size(21, 13)
        Me.Label_4_7.TabIndex = 107
        Me.Label_4_7.Text = ">="
        '
        'Label_4_etaIns_4
        '
        Me.Label_4_etaIns_4.AutoSize = True
        Me.Label_4_etaIns_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_4_etaIns_4.Location = New System.Drawing.Point(490, 225)
        Me.Label_4_etaIns_4.Name = "Label_4_etaIns_4"
        Me.Label_4_etaIns_4.Size = New System.Drawing.Size(91, 13)
        Me.Label_4_etaIns_4.TabIndex = 105
        Me.Label_4_etaIns_4.Text = "Età insorgenza"
        '
        'Label_4_patologia_4
        '
        Me.Label_4_patologia_4.AutoSize = True
        Me.Label_4_patologia_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_4_patologia_4.Location = New System.Drawing.Point(15, 225)
        Me.Label_4_patologia_4.Name = "Label_4_patologia_4"
        Me.Label_4_patologia_4.Size = New System.Drawing.Size(60, 13)
        Me.Label_4_patologia_4.TabIndex = 106
        Me.Label_4_patologia_4.Text = "Patologia"
        '
        'CheckBox_4_inAtto_3
        '
        Me.CheckBox_4_inAtto_3.AutoSize = True
        Me.CheckBox_4_inAtto_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_4_inAtto_3.Location = New System.Drawing.Point(155, 180)
        Me.CheckBox_4_inAtto_3.Name = "CheckBox_4_inAtto_3"
        Me.CheckBox_4_inAtto_3.Size = New System.Drawing.Size(63, 17)
        Me.CheckBox_4_inAtto_3.TabIndex = 11
        Me.CheckBox_4_inAtto_3.Text = "In atto"
        Me.CheckBox_4_inAtto_3.UseVisualStyleBackColor = True
        '
        'MaskedTextBox_4_etaMax_3
        '
        Me.MaskedTextBox_4_etaMax_3.BeepOnError = True
        Me.MaskedTextBox_4_etaMax_3.HidePromptOnLeave = True
        Me.MaskedTextBox_4_etaMax_3.Location = New System.Drawing.Point(687, 180)
        Me.MaskedTextBox_4_etaMax_3.Mask = "999"
        Me.MaskedTextBox_4_etaMax_3.Name = "MaskedTextBox_4_etaMax_3"
        Me.MaskedTextBox_4_etaMax_3.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBox_4_etaMax_3.Size = New System.Drawing.Size(73, 20)
        Me.MaskedTextBox_4_etaMax_3.TabIndex = 10
        Me.MaskedTextBox_4_etaMax_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MaskedTextBox_4_etaMin_3
        '
        Me.MaskedTextBox_4_etaMin_3.BeepOnError = True
        Me.MaskedTextBox_4_etaMin_3.HidePromptOnLeave = True
        Me.MaskedTextBox_4_etaMin_3.Location = New System.Drawing.Point(687, 155)
        Me.MaskedTextBox_4_etaMin_3.Mask = "999"
        Me.MaskedTextBox_4_etaMin_3.Name = "MaskedTextBox_4_etaMin_3"
        Me.MaskedTextBox_4_etaMin_3.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBox_4_etaMin_3.Size = New System.Drawing.Size(73, 20)
        Me.MaskedTextBox_4_etaMin_3.TabIndex = 9
        Me.MaskedTextBox_4_etaMin_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ComboBox_4_patologia_3
        '
        Me.ComboBox_4_patologia_3.FormattingEnabled = True
        Me.ComboBox_4_patologia_3.Location = New System.Drawing.Point(155, 155)
        Me.ComboBox_4_patologia_3.MaxLength = 100
        Me.ComboBox_4_patologia_3.Name = "ComboBox_4_patologia_3"
        Me.ComboBox_4_patologia_3.Size = New System.Drawing.Size(285, 21)
        Me.ComboBox_4_patologia_3.TabIndex = 8
        '
        'Label_4_6
        '
        Me.Label_4_6.AutoSize = True
        Me.Label_4_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_4_6.Location = New System.Drawing.Point(653, 180)
        Me.Label_4_6.Name = "Label_4_6"
        Me.Label_4_6.Size = New System.Drawing.Size(21, 13)
        Me.Label_4_6.TabIndex = 100
        Me.Label_4_6.Text = "<="
        '
        'Label_4_5
        '
        Me.Label_4_5.AutoSize = True
        Me.Label_4_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_4_5.Location = New System.Drawing.Point(653, 155)
        Me.Label_4_5.Name = "Label_4_5"
        Me.Label_4_5.Size = New System.Drawing.Size(21, 13)
        Me.Label_4_5.TabIndex = 99
        Me.Label_4_5.Text = ">="
        '
        'Label_4_etaIns_3
        '
        Me.Label_4_etaIns_3.AutoSize = True
        Me.Label_4_etaIns_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_4_etaIns_3.Location = New System.Drawing.Point(490, 155)
        Me.Label_4_etaIns_3.Name = "Label_4_etaIns_3"
        Me.Label_4_etaIns_3.Size = New System.Drawing.Size(91, 13)
        Me.Label_4_etaIns_3.TabIndex = 97
        Me.Label_4_etaIns_3.Text = "Età insorgenza"
        '
        'Label_4_patologia_3
        '
        Me.Label_4_patologia_3.AutoSize = True
        Me.Label_4_patologia_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_4_patologia_3.Location = New System.Drawing.Point(15, 155)
        Me.Label_4_patologia_3.Name = "Label_4_patologia_3"
        Me.Label_4_patologia_3.Size = New System.Drawing.Size(60, 13)
        Me.Label_4_patologia_3.TabIndex = 98
        Me.Label_4_patologia_3.Text = "Patologia"
        '
        'CheckBox_4_inAtto_2
        '
        Me.CheckBox_4_inAtto_2.AutoSize = True
        Me.CheckBox_4_inAtto_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_4_inAtto_2.Location = New System.Drawing.Point(155, 110)
        Me.CheckBox_4_inAtto_2.Name = "CheckBox_4_inAtto_2"
        Me.CheckBox_4_inAtto_2.Size = New System.Drawing.Size(63, 17)
        Me.CheckBox_4_inAtto_2.TabIndex = 7
        Me.CheckBox_4_inAtto_2.Text = "In atto"
        Me.CheckBox_4_inAtto_2.UseVisualStyleBackColor = True
        '
        'MaskedTextBox_4_etaMax_2
        '
        Me.MaskedTextBox_4_etaMax_2.BeepOnError = True
        Me.MaskedTextBox_4_etaMax_2.HidePromptOnLeave = True
        Me.MaskedTextBox_4_etaMax_2.Location = New System.Drawing.Point(687, 110)
        Me.MaskedTextBox_4_etaMax_2.Mask = "999"
        Me.MaskedTextBox_4_etaMax_2.Name = "MaskedTextBox_4_etaMax_2"
        Me.MaskedTextBox_4_etaMax_2.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBox_4_etaMax_2.Size = New System.Drawing.Size(73, 20)
        Me.MaskedTextBox_4_etaMax_2.TabIndex = 6
        Me.MaskedTextBox_4_etaMax_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MaskedTextBox_4_etaMin_2
        '
        Me.MaskedTextBox_4_etaMin_2.BeepOnError = True
        Me.MaskedTextBox_4_etaMin_2.HidePromptOnLeave = True
        Me.MaskedTextBox_4_etaMin_2.Location = New System.Drawing.Point(687, 85)
        Me.MaskedTextBox_4_etaMin_2.Mask = "999"
        Me.MaskedTextBox_4_etaMin_2.Name = "MaskedTextBox_4_etaMin_2"
        Me.MaskedTextBox_4_etaMin_2.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBox_4_etaMin_2.Size = New System.Drawing.Size(73, 20)
        Me.MaskedTextBox_4_etaMin_2.TabIndex = 5
        Me.MaskedTextBox_4_etaMin_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ComboBox_4_patologia_2
        '
        Me.ComboBox_4_patologia_2.FormattingEnabled = True
        Me.ComboBox_4_patologia_2.Location = New System.Drawing.Point(155, 85)
        Me.ComboBox_4_patologia_2.MaxLength = 100
        Me.ComboBox_4_patologia_2.Name = "ComboBox_4_patologia_2"
        Me.ComboBox_4_patologia_2.Size = New System.Drawing.Size(285, 21)
        Me.ComboBox_4_patologia_2.TabIndex = 4
        '
        'Label_4_4
        '
        Me.Label_4_4.AutoSize = True
        Me.Label_4_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_4_4.Location = New System.Drawing.Point(653, 110)
        Me.Label_4_4.Name = "Label_4_4"
        Me.Label_4_4.Size = New System.Drawing.Size(21, 13)
        Me.Label_4_4.TabIndex = 92
        Me.Label_4_4.Text = "<="
        '
        'Label_4_3
        '
        Me.Label_4_3.AutoSize = True
        Me.Label_4_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_4_3.Location = New System.Drawing.Point(653, 85)
        Me.Label_4_3.Name = "Label_4_3"
        Me.Label_4_3.Size = New System.Drawing.Size(21, 13)
        Me.Label_4_3.TabIndex = 91
        Me.Label_4_3.Text = ">="
        '
        'Label_4_etaIns_2
        '
        Me.Label_4_etaIns_2.AutoSize = True
        Me.Label_4_etaIns_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_4_etaIns_2.Location = New System.Drawing.Point(490, 85)
        Me.Label_4_etaIns_2.Name = "Label_4_etaIns_2"
        Me.Label_4_etaIns_2.Size = New System.Drawing.Size(91, 13)
        Me.Label_4_etaIns_2.TabIndex = 89
        Me.Label_4_etaIns_2.Text = "Età insorgenza"
        '
        'Label_4_patologia_2
        '
        Me.Label_4_patologia_2.AutoSize = True
        Me.Label_4_patologia_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_4_patologia_2.Location = New System.Drawing.Point(15, 85)
        Me.Label_4_patologia_2.Name = "Label_4_patologia_2"
        Me.Label_4_patologia_2.Size = New System.Drawing.Size(60, 13)
        Me.Label_4_patologia_2.TabIndex = 90
        Me.Label_4_patologia_2.Text = "Patologia"
        '
        'CheckBox_4_inAtto_1
        '
        Me.CheckBox_4_inAtto_1.AutoSize = True
        Me.CheckBox_4_inAtto_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_4_inAtto_1.Location = New System.Drawing.Point(155, 40)
        Me.CheckBox_4_inAtto_1.Name = "CheckBox_4_inAtto_1"
        Me.CheckBox_4_inAtto_1.Size = New System.Drawing.Size(63, 17)
        Me.CheckBox_4_inAtto_1.TabIndex = 3
        Me.CheckBox_4_inAtto_1.Text = "In atto"
        Me.CheckBox_4_inAtto_1.UseVisualStyleBackColor = True
        '
        'MaskedTextBox_4_etaMax_1
        '
        Me.MaskedTextBox_4_etaMax_1.BeepOnError = True
        Me.MaskedTextBox_4_etaMax_1.HidePromptOnLeave = True
        Me.MaskedTextBox_4_etaMax_1.Location = New System.Drawing.Point(687, 40)
        Me.MaskedTextBox_4_etaMax_1.Mask = "999"
        Me.MaskedTextBox_4_etaMax_1.Name = "MaskedTextBox_4_etaMax_1"
        Me.MaskedTextBox_4_etaMax_1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBox_4_etaMax_1.Size = New System.Drawing.Size(73, 20)
        Me.MaskedTextBox_4_etaMax_1.TabIndex = 2
        Me.MaskedTextBox_4_etaMax_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MaskedTextBox_4_etaMin_1
        '
        Me.MaskedTextBox_4_etaMin_1.BeepOnError = True
        Me.MaskedTextBox_4_etaMin_1.HidePromptOnLeave = True
        Me.MaskedTextBox_4_etaMin_1.Location = New System.Drawing.Point(687, 15)
        Me.MaskedTextBox_4_etaMin_1.Mask = "999"
        Me.MaskedTextBox_4_etaMin_1.Name = "MaskedTextBox_4_etaMin_1"
        Me.MaskedTextBox_4_etaMin_1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBox_4_etaMin_1.Size = New System.Drawing.Size(73, 20)
        Me.MaskedTextBox_4_etaMin_1.TabIndex = 1
        Me.MaskedTextBox_4_etaMin_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ComboBox_4_patologia_1
        '
        Me.ComboBox_4_patologia_1.FormattingEnabled = True
        Me.ComboBox_4_patologia_1.Location = New System.Drawing.Point(155, 15)
        Me.ComboBox_4_patologia_1.MaxLength = 100
        Me.ComboBox_4_patologia_1.Name = "ComboBox_4_patologia_1"
        Me.ComboBox_4_patologia_1.Size = New System.Drawing.Size(285, 21)
        Me.ComboBox_4_patologia_1.TabIndex = 0
        '
        'Label_4_2
        '
        Me.Label_4_2.AutoSize = True
        Me.Label_4_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_4_2.Location = New System.Drawing.Point(653, 40)
        Me.Label_4_2.Name = "Label_4_2"
        Me.Label_4_2.Size = New System.Drawing.Size(21, 13)
        Me.Label_4_2.TabIndex = 84
        Me.Label_4_2.Text = "<="
        '
        'Label_4_1
        '
        Me.Label_4_1.AutoSize = True
        Me.Label_4_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_4_1.Location = New System.Drawing.Point(653, 15)
        Me.Label_4_1.Name = "Label_4_1"
        Me.Label_4_1.Size = New System.Drawing.Size(21, 13)
        Me.Label_4_1.TabIndex = 83
        Me.Label_4_1.Text = ">="
        '
        'Label_4_etaIns_1
        '
        Me.Label_4_etaIns_1.AutoSize = True
        Me.Label_4_etaIns_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_4_etaIns_1.Location = New System.Drawing.Point(490, 15)
        Me.Label_4_etaIns_1.Name = "Label_4_etaIns_1"
        Me.Label_4_etaIns_1.Size = New System.Drawing.Size(91, 13)
        Me.Label_4_etaIns_1.TabIndex = 81
        Me.Label_4_etaIns_1.Text = "Età insorgenza"
        '
        'Label_4_patologia_1
        '
        Me.Label_4_patologia_1.AutoSize = True
        Me.Label_4_patologia_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_4_patologia_1.Location = New System.Drawing.Point(15, 15)
        Me.Label_4_patologia_1.Name = "Label_4_patologia_1"
        Me.Label_4_patologia_1.Size = New System.Drawing.Size(60, 13)
        Me.Label_4_patologia_1.TabIndex = 82
        Me.Label_4_patologia_1.Text = "Patologia"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.ComboBox_5_madreCausaDec)
        Me.TabPage5.Controls.Add(Me.ComboBox_5_madreAffetta)
        Me.TabPage5.Controls.Add(Me.Label_5_madreCausaDec)
        Me.TabPage5.Controls.Add(Me.Label_5_madreAffetta)
        Me.TabPage5.Controls.Add(Me.ComboBox_5_padreCausaDec)
        Me.TabPage5.Controls.Add(Me.ComboBox_5_padreAffetto)
        Me.TabPage5.Controls.Add(Me.Label_5_padreCausaDec)
        Me.TabPage5.Controls.Add(Me.Label_5_padreAffetto)
        Me.TabPage5.Controls.Add(Me.CheckBox_5_patFam)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(788, 514)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Anam. fam."
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'ComboBox_5_madreCausaDec
        '
        Me.ComboBox_5_madreCausaDec.FormattingEnabled = True
        Me.ComboBox_5_madreCausaDec.Location = New System.Drawing.Point(225, 155)
        Me.ComboBox_5_madreCausaDec.MaxLength = 100
        Me.ComboBox_5_madreCausaDec.Name = "ComboBox_5_madreCausaDec"
        Me.ComboBox_5_madreCausaDec.Size = New System.Drawing.Size(418, 21)
        Me.ComboBox_5_madreCausaDec.TabIndex = 4
        '
        'ComboBox_5_madreAffetta
        '
        Me.ComboBox_5_madreAffetta.FormattingEnabled = True
        Me.ComboBox_5_madreAffetta.Location = New System.Drawing.Point(225, 120)
        Me.ComboBox_5_madreAffetta.MaxLength = 100
        Me.ComboBox_5_madreAffetta.Name = "ComboBox_5_madreAffetta"
        Me.ComboBox_5_madreAffetta.Size = New System.Drawing.Size(418, 21)
        Me.ComboBox_5_madreAffetta.TabIndex = 3
        '
        'Label_5_madreCausaDec
        '
        Me.Label_5_madreCausaDec.AutoSize = True
        Me.Label_5_madreCausaDec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_5_madreCausaDec.Location = New System.Drawing.Point(12, 155)
        Me.Label_5_madreCausaDec.Name = "Label_5_madreCausaDec"
        Me.Label_5_madreCausaDec.Size = New System.Drawing.Size(131, 13)
        Me.Label_5_madreCausaDec.TabIndex = 78
        Me.Label_5_madreCausaDec.Text = "Causa decesso madre"
        '
        'Label_5_madreAffetta
        '
        Me.Label_5_madreAffetta.AutoSize = True
        Me.Label_5_madreAffetta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_5_madreAffetta.Location = New System.Drawing.Point(12, 120)
        Me.Label_5_madreAffetta.Name = "Label_5_madreAffetta"
        Me.Label_5_madreAffetta.Size = New System.Drawing.Size(101, 13)
        Me.Label_5_madreAffetta.TabIndex = 77
        Me.Label_5_madreAffetta.Text = "Madre affetta da"
        '
        'ComboBox_5_padreCausaDec
        '
        Me.ComboBox_5_padreCausaDec.FormattingEnabled = True
        Me.ComboBox_5_padreCausaDec.Location = New System.Drawing.Point(225, 85)
        Me.ComboBox_5_padreCausaDec.MaxLength = 100
        Me.ComboBox_5_padreCausaDec.Name = "ComboBox_5_padreCausaDec"
        Me.ComboBox_5_padreCausaDec.Size = New System.Drawing.Size(418, 21)
        Me.ComboBox_5_padreCausaDec.TabIndex = 2
        '
        'ComboBox_5_padreAffetto
        '
        Me.ComboBox_5_padreAffetto.FormattingEnabled = True
        Me.ComboBox_5_padreAffetto.Location = New System.Drawing.Point(225, 47)
        Me.ComboBox_5_padreAffetto.MaxLength = 100
        Me.ComboBox_5_padreAffetto.Name = "ComboBox_5_padreAffetto"
        Me.ComboBox_5_padreAffetto.Size = New System.Drawing.Size(418, 21)
        Me.ComboBox_5_padreAffetto.TabIndex = 1
        '
        'Label_5_padreCausaDec
        '
        Me.Label_5_padreCausaDec.AutoSize = True
        Me.Label_5_padreCausaDec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_5_padreCausaDec.Location = New System.Drawing.Point(12, 85)
        Me.Label_5_padreCausaDec.Name = "Label_5_padreCausaDec"
        Me.Label_5_padreCausaDec.Size = New System.Drawing.Size(129, 13)
        Me.Label_5_padreCausaDec.TabIndex = 74
        Me.Label_5_padreCausaDec.Text = "Causa decesso padre"
        '
        'Label_5_padreAffetto
        '
        Me.Label_5_padreAffetto.AutoSize = True
        Me.Label_5_padreAffetto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_5_padreAffetto.Location = New System.Drawing.Point(12, 50)
        Me.Label_5_padreAffetto.Name = "Label_5_padreAffetto"
        Me.Label_5_padreAffetto.Size = New System.Drawing.Size(99, 13)
        Me.Label_5_padreAffetto.TabIndex = 73
        Me.Label_5_padreAffetto.Text = "Padre affetto da"
        '
        'CheckBox_5_patFam
        '
        Me.CheckBox_5_patFam.AutoSize = True
        Me.CheckBox_5_patFam.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_5_patFam.Location = New System.Drawing.Point(15, 15)
        Me.CheckBox_5_patFam.Name = "CheckBox_5_patFam"
        Me.CheckBox_5_patFam.Size = New System.Drawing.Size(126, 17)
        Me.CheckBox_5_patFam.TabIndex = 0
        Me.CheckBox_5_patFam.Text = "Patologie familiari"
        Me.CheckBox_5_patFam.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Label_6_3)
        Me.TabPage6.Controls.Add(Me.Label_6_gradoInv)
        Me.TabPage6.Controls.Add(Me.MaskedTextBox_6_gradoInv)
        Me.TabPage6.Controls.Add(Me.ComboBox_6_domanda)
        Me.TabPage6.Controls.Add(Me.Label_6_domanda)
        Me.TabPage6.Controls.Add(Me.ComboBox_6_tipoDanno)
        Me.TabPage6.Controls.Add(Me.Label_6_tipoDanno)
        Me.TabPage6.Controls.Add(Me.MaskedTextBox_6_dataMax)
        Me.TabPage6.Controls.Add(Me.MaskedTextBox_6_dataMin)
        Me.TabPage6.Controls.Add(Me.Label_6_2)
        Me.TabPage6.Controls.Add(Me.Label_6_1)
        Me.TabPage6.Controls.Add(Me.Label_6_data)
        Me.TabPage6.Controls.Add(Me.ButtonLookup_6_ambito)
        Me.TabPage6.Controls.Add(Me.TextBox_6_ambito)
        Me.TabPage6.Controls.Add(Me.Label_6_ambito)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(788, 514)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Inf., MP, inv."
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Label_6_3
        '
        Me.Label_6_3.AutoSize = True
        Me.Label_6_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_6_3.Location = New System.Drawing.Point(193, 187)
        Me.Label_6_3.Name = "Label_6_3"
        Me.Label_6_3.Size = New System.Drawing.Size(21, 13)
        Me.Label_6_3.TabIndex = 105
        Me.Label_6_3.Text = ">="
        '
        'Label_6_gradoInv
        '
        Me.Label_6_gradoInv.AutoSize = True
        Me.Label_6_gradoInv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_6_gradoInv.Location = New System.Drawing.Point(15, 190)
        Me.Label_6_gradoInv.Name = "Label_6_gradoInv"
        Me.Label_6_gradoInv.Size = New System.Drawing.Size(131, 13)
        Me.Label_6_gradoInv.TabIndex = 104
        Me.Label_6_gradoInv.Text = "Grado di invalidità (%)"
        '
        'MaskedTextBox_6_gradoInv
        '
        Me.MaskedTextBox_6_gradoInv.BeepOnError = True
        Me.MaskedTextBox_6_gradoInv.HidePromptOnLeave = True
        Me.MaskedTextBox_6_gradoInv.Location = New System.Drawing.Point(228, 187)
        Me.MaskedTextBox_6_gradoInv.Mask = "999"
        Me.MaskedTextBox_6_gradoInv.Name = "MaskedTextBox_6_gradoInv"
        Me.MaskedTextBox_6_gradoInv.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBox_6_gradoInv.Size = New System.Drawing.Size(73, 20)
        Me.MaskedTextBox_6_gradoInv.TabIndex = 6
        Me.MaskedTextBox_6_gradoInv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ComboBox_6_domanda
        '
        Me.ComboBox_6_domanda.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_6_domanda.FormattingEnabled = True
        Me.ComboBox_6_domanda.Location = New System.Drawing.Point(228, 152)
        Me.ComboBox_6_domanda.MaxLength = 100
        Me.ComboBox_6_domanda.Name = "ComboBox_6_domanda"
        Me.ComboBox_6_domanda.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox_6_domanda.TabIndex = 5
        '
        'Label_6_domanda
        '
        Me.Label_6_domanda.AutoSize = True
        Me.Label_6_domanda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_6_domanda.Location = New System.Drawing.Point(15, 155)
        Me.Label_6_domanda.Name = "Label_6_domanda"
        Me.Label_6_domanda.Size = New System.Drawing.Size(92, 13)
        Me.Label_6_domanda.TabIndex = 102
        Me.Label_6_domanda.Text = "Stato domanda"
        '
        'ComboBox_6_tipoDanno
        '
        Me.ComboBox_6_tipoDanno.FormattingEnabled = True
        Me.ComboBox_6_tipoDanno.Location = New System.Drawing.Point(228, 50)
        Me.ComboBox_6_tipoDanno.MaxLength = 100
        Me.ComboBox_6_tipoDanno.Name = "ComboBox_6_tipoDanno"
        Me.ComboBox_6_tipoDanno.Size = New System.Drawing.Size(418, 21)
        Me.ComboBox_6_tipoDanno.TabIndex = 2
        '
        'Label_6_tipoDanno
        '
        Me.Label_6_tipoDanno.AutoSize = True
        Me.Label_6_tipoDanno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_6_tipoDanno.Location = New System.Drawing.Point(15, 50)
        Me.Label_6_tipoDanno.Name = "Label_6_tipoDanno"
        Me.Label_6_tipoDanno.Size = New System.Drawing.Size(71, 13)
        Me.Label_6_tipoDanno.TabIndex = 100
        Me.Label_6_tipoDanno.Text = "Tipo danno"
        '
        'MaskedTextBox_6_dataMax
        '
        Me.MaskedTextBox_6_dataMax.HidePromptOnLeave = True
        Me.MaskedTextBox_6_dataMax.Location = New System.Drawing.Point(228, 120)
        Me.MaskedTextBox_6_dataMax.Mask = "00/00/0000"
        Me.MaskedTextBox_6_dataMax.Name = "MaskedTextBox_6_dataMax"
        Me.MaskedTextBox_6_dataMax.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBox_6_dataMax.Size = New System.Drawing.Size(113, 20)
        Me.MaskedTextBox_6_dataMax.TabIndex = 4
        Me.MaskedTextBox_6_dataMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBox_6_dataMax.ValidatingType = GetType(Date)
        '
        'MaskedTextBox_6_dataMin
        '
        Me.MaskedTextBox_6_dataMin.HidePromptOnLeave = True
        Me.MaskedTextBox_6_dataMin.Location = New System.Drawing.Point(228, 85)
        Me.MaskedTextBox_6_dataMin.Mask = "00/00/0000"
        Me.MaskedTextBox_6_dataMin.Name = "MaskedTextBox_6_dataMin"
        Me.MaskedTextBox_6_dataMin.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBox_6_dataMin.Size = New System.Drawing.Size(113, 20)
        Me.MaskedTextBox_6_dataMin.TabIndex = 3
        Me.MaskedTextBox_6_dataMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBox_6_dataMin.ValidatingType = GetType(Date)
        '
        'Label_6_2
        '
        Me.Label_6_2.AutoSize = True
        Me.Label_6_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_6_2.Location = New System.Drawing.Point(193, 120)
        Me.Label_6_2.Name = "Label_6_2"
        Me.Label_6_2.Size = New System.Drawing.Size(21, 13)
        Me.Label_6_2.TabIndex = 99
        Me.Label_6_2.Text = "<="
        '
        'Label_6_1
        '
        Me.Label_6_1.AutoSize = True
        Me.Label_6_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_6_1.Location = New System.Drawing.Point(193, 85)
        Me.Label_6_1.Name = "Label_6_1"
        Me.Label_6_1.Size = New System.Drawing.Size(21, 13)
        Me.Label_6_1.TabIndex = 98
        Me.Label_6_1.Text = ">="
        '
        'Label_6_data
        '
        Me.Label_6_data.AutoSize = True
        Me.Label_6_data.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_6_data.Location = New System.Drawing.Point(15, 85)
        Me.Label_6_data.Name = "Label_6_data"
        Me.Label_6_data.Size = New System.Drawing.Size(34, 13)
        Me.Label_6_data.TabIndex = 97
        Me.Label_6_data.Text = "Data"
        '
        'ButtonLookup_6_ambito
        '
        Me.ButtonLookup_6_ambito.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup_6_ambito.Location = New System.Drawing.Point(652, 15)
        Me.ButtonLookup_6_ambito.Name = "ButtonLookup_6_ambito"
        Me.ButtonLookup_6_ambito.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup_6_ambito.TabIndex = 1
        Me.ButtonLookup_6_ambito.Text = ",,,"
        Me.ButtonLookup_6_ambito.UseVisualStyleBackColor = True
        '
        'TextBox_6_ambito
        '
        Me.TextBox_6_ambito.Location = New System.Drawing.Point(228, 15)
        Me.TextBox_6_ambito.MaxLength = 100
        Me.TextBox_6_ambito.Name = "TextBox_6_ambito"
        Me.TextBox_6_ambito.Size = New System.Drawing.Size(418, 20)
        Me.TextBox_6_ambito.TabIndex = 0
        '
        'Label_6_ambito
        '
        Me.Label_6_ambito.AutoSize = True
        Me.Label_6_ambito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_6_ambito.Location = New System.Drawing.Point(15, 15)
        Me.Label_6_ambito.Name = "Label_6_ambito"
        Me.Label_6_ambito.Size = New System.Drawing.Size(45, 13)
        Me.Label_6_ambito.TabIndex = 96
        Me.Label_6_ambito.Text = "Ambito"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.ComboBox_7_risposta)
        Me.TabPage7.Controls.Add(Me.Label_7_risposta)
        Me.TabPage7.Controls.Add(Me.MaskedTextBox_7_dataMax)
        Me.TabPage7.Controls.Add(Me.MaskedTextBox_7_dataMin)
        Me.TabPage7.Controls.Add(Me.Label_7_2)
        Me.TabPage7.Controls.Add(Me.Label_7_1)
        Me.TabPage7.Controls.Add(Me.Label_7_data)
        Me.TabPage7.Controls.Add(Me.ButtonLookup_7_tipo)
        Me.TabPage7.Controls.Add(Me.TextBox_7_tipo)
        Me.TabPage7.Controls.Add(Me.Label_7_tipo)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(788, 514)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Vaccinazioni"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'ComboBox_7_risposta
        '
        Me.ComboBox_7_risposta.FormattingEnabled = True
        Me.ComboBox_7_risposta.Location = New System.Drawing.Point(228, 120)
        Me.ComboBox_7_risposta.MaxLength = 100
        Me.ComboBox_7_risposta.Name = "ComboBox_7_risposta"
        Me.ComboBox_7_risposta.Size = New System.Drawing.Size(418, 21)
        Me.ComboBox_7_risposta.TabIndex = 4
        '
        'Label_7_risposta
        '
        Me.Label_7_risposta.AutoSize = True
        Me.Label_7_risposta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_7_risposta.Location = New System.Drawing.Point(15, 120)
        Me.Label_7_risposta.Name = "Label_7_risposta"
        Me.Label_7_risposta.Size = New System.Drawing.Size(56, 13)
        Me.Label_7_risposta.TabIndex = 90
        Me.Label_7_risposta.Text = "Risposta"
        '
        'MaskedTextBox_7_dataMax
        '
        Me.MaskedTextBox_7_dataMax.HidePromptOnLeave = True
        Me.MaskedTextBox_7_dataMax.Location = New System.Drawing.Point(228, 85)
        Me.MaskedTextBox_7_dataMax.Mask = "00/00/0000"
        Me.MaskedTextBox_7_dataMax.Name = "MaskedTextBox_7_dataMax"
        Me.MaskedTextBox_7_dataMax.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBox_7_dataMax.Size = New System.Drawing.Size(113, 20)
        Me.MaskedTextBox_7_dataMax.TabIndex = 3
        Me.MaskedTextBox_7_dataMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBox_7_dataMax.ValidatingType = GetType(Date)
        '
        'MaskedTextBox_7_dataMin
        '
        Me.MaskedTextBox_7_dataMin.HidePromptOnLeave = True
        Me.MaskedTextBox_7_dataMin.Location = New System.Drawing.Point(228, 50)
        Me.MaskedTextBox_7_dataMin.Mask = "00/00/0000"
        Me.MaskedTextBox_7_dataMin.Name = "MaskedTextBox_7_dataMin"
        Me.MaskedTextBox_7_dataMin.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBox_7_dataMin.Size = New System.Drawing.Size(113, 20)
        Me.MaskedTextBox_7_dataMin.TabIndex = 2
        Me.MaskedTextBox_7_dataMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBox_7_dataMin.ValidatingType = GetType(Date)
        '
        'Label_7_2
        '
        Me.Label_7_2.AutoSize = True
        Me.Label_7_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_7_2.Location = New System.Drawing.Point(193, 85)
        Me.Label_7_2.Name = "Label_7_2"
        Me.Label_7_2.Size = New System.Drawing.Size(21, 13)
        Me.Label_7_2.TabIndex = 88
        Me.Label_7_2.Text = "<="
        '
        'Label_7_1
        '
        Me.Label_7_1.AutoSize = True
        Me.Label_7_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_7_1.Location = New System.Drawing.Point(193, 50)
        Me.Label_7_1.Name = "Label_7_1"
        Me.Label_7_1.Size = New System.Drawing.Size(21, 13)
        Me.Label_7_1.TabIndex = 87
        Me.Label_7_1.Text = ">="
        '
        'Label_7_data
        '
        Me.Label_7_data.AutoSize = True
        Me.Label_7_data.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_7_data.Location = New System.Drawing.Point(15, 50)
        Me.Label_7_data.Name = "Label_7_data"
        Me.Label_7_data.Size = New System.Drawing.Size(65, 13)
        Me.Label_7_data.TabIndex = 86
        Me.Label_7_data.Text = "Data dose"
        '
        'ButtonLookup_7_tipo
        '
        Me.ButtonLookup_7_tipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup_7_tipo.Location = New System.Drawing.Point(652, 15)
        Me.ButtonLookup_7_tipo.Name = "ButtonLookup_7_tipo"
        Me.ButtonLookup_7_tipo.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup_7_tipo.TabIndex = 1
        Me.ButtonLookup_7_tipo.Text = ",,,"
        Me.ButtonLookup_7_tipo.UseVisualStyleBackColor = True
        '
        'TextBox_7_tipo
        '
        Me.TextBox_7_tipo.Location = New System.Drawing.Point(228, 15)
        Me.TextBox_7_tipo.MaxLength = 100
        Me.TextBox_7_tipo.Name = "TextBox_7_tipo"
        Me.TextBox_7_tipo.Size = New System.Drawing.Size(418, 20)
        Me.TextBox_7_tipo.TabIndex = 0
        '
        'Label_7_tipo
        '
        Me.Label_7_tipo.AutoSize = True
        Me.Label_7_tipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_7_tipo.Location = New System.Drawing.Point(15, 15)
        Me.Label_7_tipo.Name = "Label_7_tipo"
        Me.Label_7_tipo.Size = New System.Drawing.Size(111, 13)
        Me.Label_7_tipo.TabIndex = 85
        Me.Label_7_tipo.Text = "Tipo vaccinazione"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.CheckBox_8_nellaNorma_2)
        Me.TabPage8.Controls.Add(Me.MaskedTextBox_8_dataMax_2)
        Me.TabPage8.Controls.Add(Me.MaskedTextBox_8_dataMin_2)
        Me.TabPage8.Controls.Add(Me.Label_8_4)
        Me.TabPage8.Controls.Add(Me.Label_8_3)
        Me.TabPage8.Controls.Add(Me.Label_8_data_2)
        Me.TabPage8.Controls.Add(Me.ButtonLookup_8_tipo_2)
        Me.TabPage8.Controls.Add(Me.TextBox_8_tipo_2)
        Me.TabPage8.Controls.Add(Me.Label_8_tipo_2)
        Me.TabPage8.Controls.Add(Me.CheckBox_8_nellaNorma_1)
        Me.TabPage8.Controls.Add(Me.MaskedTextBox_8_dataMax_1)
        Me.TabPage8.Controls.Add(Me.MaskedTextBox_8_dataMin_1)
        Me.TabPage8.Controls.Add(Me.Label_8_2)
        Me.TabPage8.Controls.Add(Me.Label_8_1)
        Me.TabPage8.Controls.Add(Me.Label_8_data_1)
        Me.TabPage8.Controls.Add(Me.ButtonLookup_8_tipo_1)
        Me.TabPage8.Controls.Add(Me.TextBox_8_tipo_1)
        Me.TabPage8.Controls.Add(Me.Label_8_tipo_1)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(788, 514)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Esami"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'CheckBox_8_nellaNorma_2
        '
        Me.CheckBox_8_nellaNorma_2.AutoSize = True
        Me.CheckBox_8_nellaNorma_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_8_nellaNorma_2.Location = New System.Drawing.Point(18, 265)
        Me.CheckBox_8_nellaNorma_2.Name = "CheckBox_8_nellaNorma_2"
        Me.CheckBox_8_nellaNorma_2.Size = New System.Drawing.Size(145, 17)
        Me.CheckBox_8_nellaNorma_2.TabIndex = 9
        Me.CheckBox_8_nellaNorma_2.Text = "Risultato nella norma"
        Me.CheckBox_8_nellaNorma_2.UseVisualStyleBackColor = True
        '
        'MaskedTextBox_8_dataMax_2
        '
        Me.MaskedTextBox_8_dataMax_2.HidePromptOnLeave = True
        Me.MaskedTextBox_8_dataMax_2.Location = New System.Drawing.Point(228, 240)
        Me.MaskedTextBox_8_dataMax_2.Mask = "00/00/0000"
        Me.MaskedTextBox_8_dataMax_2.Name = "MaskedTextBox_8_dataMax_2"
        Me.MaskedTextBox_8_dataMax_2.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBox_8_dataMax_2.Size = New System.Drawing.Size(113, 20)
        Me.MaskedTextBox_8_dataMax_2.TabIndex = 8
        Me.MaskedTextBox_8_dataMax_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBox_8_dataMax_2.ValidatingType = GetType(Date)
        '
        'MaskedTextBox_8_dataMin_2
        '
        Me.MaskedTextBox_8_dataMin_2.HidePromptOnLeave = True
        Me.MaskedTextBox_8_dataMin_2.Location = New System.Drawing.Point(228, 215)
        Me.MaskedTextBox_8_dataMin_2.Mask = "00/00/0000"
        Me.MaskedTextBox_8_dataMin_2.Name = "MaskedTextBox_8_dataMin_2"
        Me.MaskedTextBox_8_dataMin_2.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBox_8_dataMin_2.Size = New System.Drawing.Size(113, 20)
        Me.MaskedTextBox_8_dataMin_2.TabIndex = 7
        Me.MaskedTextBox_8_dataMin_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBox_8_dataMin_2.ValidatingType = GetType(Date)
        '
        'Label_8_4
        '
        Me.Label_8_4.AutoSize = True
        Me.Label_8_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_8_4.Location = New System.Drawing.Point(193, 240)
        Me.Label_8_4.Name = "Label_8_4"
        Me.Label_8_4.Size = New System.Drawing.Size(21, 13)
        Me.Label_8_4.TabIndex = 89
        Me.Label_8_4.Text = "<="
        '
        'Label_8_3
        '
        Me.Label_8_3.AutoSize = True
        Me.Label_8_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_8_3.Location = New System.Drawing.Point(193, 215)
        Me.Label_8_3.Name = "Label_8_3"
        Me.Label_8_3.Size = New System.Drawing.Size(21, 13)
        Me.Label_8_3.TabIndex = 88
        Me.Label_8_3.Text = ">="
        '
        'Label_8_data_2
        '
        Me.Label_8_data_2.AutoSize = True
        Me.Label_8_data_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_8_data_2.Location = New System.Drawing.Point(15, 215)
        Me.Label_8_data_2.Name = "Label_8_data_2"
        Me.Label_8_data_2.Size = New System.Drawing.Size(34, 13)
        Me.Label_8_data_2.TabIndex = 87
        Me.Label_8_data_2.Text = "Data"
        '
        'ButtonLookup_8_tipo_2
        '
        Me.ButtonLookup_8_tipo_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup_8_tipo_2.Location = New System.Drawing.Point(652, 190)
        Me.ButtonLookup_8_tipo_2.Name = "ButtonLookup_8_tipo_2"
        Me.ButtonLookup_8_tipo_2.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup_8_tipo_2.TabIndex = 6
        Me.ButtonLookup_8_tipo_2.Text = ",,,"
        Me.ButtonLookup_8_tipo_2.UseVisualStyleBackColor = True
        '
        'TextBox_8_tipo_2
        '
        Me.TextBox_8_tipo_2.Location = New System.Drawing.Point(228, 190)
        Me.TextBox_8_tipo_2.MaxLength = 100
        Me.TextBox_8_tipo_2.Name = "TextBox_8_tipo_2"
        Me.TextBox_8_tipo_2.Size = New System.Drawing.Size(418, 20)
        Me.TextBox_8_tipo_2.TabIndex = 5
        '
        'Label_8_tipo_2
        '
        Me.Label_8_tipo_2.AutoSize = True
        Me.Label_8_tipo_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_8_tipo_2.Location = New System.Drawing.Point(15, 190)
        Me.Label_8_tipo_2.Name = "Label_8_tipo_2"
        Me.Label_8_tipo_2.Size = New System.Drawing.Size(72, 13)
        Me.Label_8_tipo_2.TabIndex = 84
        Me.Label_8_tipo_2.Text = "Tipo esame"
        '
        'CheckBox_8_nellaNorma_1
        '
        Me.CheckBox_8_nellaNorma_1.AutoSize = True
        Me.CheckBox_8_nellaNorma_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_8_nellaNorma_1.Location = New System.Drawing.Point(18, 90)
        Me.CheckBox_8_nellaNorma_1.Name = "CheckBox_8_nellaNorma_1"
        Me.CheckBox_8_nellaNorma_1.Size = New System.Drawing.Size(145, 17)
        Me.CheckBox_8_nellaNorma_1.TabIndex = 4
        Me.CheckBox_8_nellaNorma_1.Text = "Risultato nella norma"
        Me.CheckBox_8_nellaNorma_1.UseVisualStyleBackColor = True
        '
        'MaskedTextBox_8_dataMax_1
        '
        Me.MaskedTextBox_8_dataMax_1.HidePromptOnLeave = True
        Me.MaskedTextBox_8_dataMax_1.Location = New System.Drawing.Point(228, 65)
        Me.MaskedTextBox_8_dataMax_1.Mask = "00/00/0000"
        Me.MaskedTextBox_8_dataMax_1.Name = "MaskedTextBox_8_dataMax_1"
        Me.MaskedTextBox_8_dataMax_1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBox_8_dataMax_1.Size = New System.Drawing.Size(113, 20)
        Me.MaskedTextBox_8_dataMax_1.TabIndex = 3
        Me.MaskedTextBox_8_dataMax_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBox_8_dataMax_1.ValidatingType = GetType(Date)
        '
        'MaskedTextBox_8_dataMin_1
        '
        Me.MaskedTextBox_8_dataMin_1.HidePromptOnLeave = True
        Me.MaskedTextBox_8_dataMin_1.Location = New System.Drawing.Point(228, 40)
        Me.MaskedTextBox_8_dataMin_1.Mask = "00/00/0000"
        Me.MaskedTextBox_8_dataMin_1.Name = "MaskedTextBox_8_dataMin_1"
        Me.MaskedTextBox_8_dataMin_1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBox_8_dataMin_1.Size = New System.Drawing.Size(113, 20)
        Me.MaskedTextBox_8_dataMin_1.TabIndex = 2
        Me.MaskedTextBox_8_dataMin_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBox_8_dataMin_1.ValidatingType = GetType(Date)
        '
        'Label_8_2
        '
        Me.Label_8_2.AutoSize = True
        Me.Label_8_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_8_2.Location = New System.Drawing.Point(193, 65)
        Me.Label_8_2.Name = "Label_8_2"
        Me.Label_8_2.Size = New System.Drawing.Size(21, 13)
        Me.Label_8_2.TabIndex = 80
        Me.Label_8_2.Text = "<="
        '
        'Label_8_1
        '
        Me.Label_8_1.AutoSize = True
        Me.Label_8_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_8_1.Location = New System.Drawing.Point(193, 40)
        Me.Label_8_1.Name = "Label_8_1"
        Me.Label_8_1.Size = New System.Drawing.Size(21, 13)
        Me.Label_8_1.TabIndex = 79
        Me.Label_8_1.Text = ">="
        '
        'Label_8_data_1
        '
        Me.Label_8_data_1.AutoSize = True
        Me.Label_8_data_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_8_data_1.Location = New System.Drawing.Point(15, 40)
        Me.Label_8_data_1.Name = "Label_8_data_1"
        Me.Label_8_data_1.Size = New System.Drawing.Size(34, 13)
        Me.Label_8_data_1.TabIndex = 78
        Me.Label_8_data_1.Text = "Data"
        '
        'ButtonLookup_8_tipo_1
        '
        Me.ButtonLookup_8_tipo_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup_8_tipo_1.Location = New System.Drawing.Point(652, 15)
        Me.ButtonLookup_8_tipo_1.Name = "ButtonLookup_8_tipo_1"
        Me.ButtonLookup_8_tipo_1.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup_8_tipo_1.TabIndex = 1
        Me.ButtonLookup_8_tipo_1.Text = ",,,"
        Me.ButtonLookup_8_tipo_1.UseVisualStyleBackColor = True
        '
        'TextBox_8_tipo_1
        '
        Me.TextBox_8_tipo_1.Location = New System.Drawing.Point(228, 15)
        Me.TextBox_8_tipo_1.MaxLength = 100
        Me.TextBox_8_tipo_1.Name = "TextBox_8_tipo_1"
        Me.TextBox_8_tipo_1.Size = New System.Drawing.Size(418, 20)
        Me.TextBox_8_tipo_1.TabIndex = 0
        '
        'Label_8_tipo_1
        '
        Me.Label_8_tipo_1.AutoSize = True
        Me.Label_8_tipo_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_8_tipo_1.Location = New System.Drawing.Point(15, 15)
        Me.Label_8_tipo_1.Name = "Label_8_tipo_1"
        Me.Label_8_tipo_1.Size = New System.Drawing.Size(72, 13)
        Me.Label_8_tipo_1.TabIndex = 75
        Me.Label_8_tipo_1.Text = "Tipo esame"
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.DataGrid_9_Esami)
        Me.TabPage9.Controls.Add(Me.TextBox_9_dose3)
        Me.TabPage9.Controls.Add(Me.Label20)
        Me.TabPage9.Controls.Add(Me.Label_9_dose3)
        Me.TabPage9.Controls.Add(Me.TextBox_9_dose2)
        Me.TabPage9.Controls.Add(Me.Label_9_10)
        Me.TabPage9.Controls.Add(Me.Label_9_dose2)
        Me.TabPage9.Controls.Add(Me.TextBox_9_dose1)
        Me.TabPage9.Controls.Add(Me.Label_9_9)
        Me.TabPage9.Controls.Add(Me.ComboBox_9_conclusioni)
        Me.TabPage9.Controls.Add(Me.Label_9_conclusioni)
        Me.TabPage9.Controls.Add(Me.Label_9_fumo)
        Me.TabPage9.Controls.Add(Me.ComboBox_9_fumo)
        Me.TabPage9.Controls.Add(Me.CheckBox_9_insonnia)
        Me.TabPage9.Controls.Add(Me.MaskedTextBox_9_pressSist_max)
        Me.TabPage9.Controls.Add(Me.MaskedTextBox_9_pressSist_min)
        Me.TabPage9.Controls.Add(Me.Label_9_6)
        Me.TabPage9.Controls.Add(Me.Label_9_5)
        Me.TabPage9.Controls.Add(Me.Label_9_pressSist)
        Me.TabPage9.Controls.Add(Me.MaskedTextBox_9_pressDiast_max)
        Me.TabPage9.Controls.Add(Me.MaskedTextBox_9_pressDiast_min)
        Me.TabPage9.Controls.Add(Me.Label_9_8)
        Me.TabPage9.Controls.Add(Me.Label_9_7)
        Me.TabPage9.Controls.Add(Me.Label_9_pressDiast)
        Me.TabPage9.Controls.Add(Me.MaskedTextBox_9_peso_max)
        Me.TabPage9.Controls.Add(Me.MaskedTextBox_9_peso_min)
        Me.TabPage9.Controls.Add(Me.Label_9_4)
        Me.TabPage9.Controls.Add(Me.Label_9_3)
        Me.TabPage9.Controls.Add(Me.Label_9_peso)
        Me.TabPage9.Controls.Add(Me.ButtonLookup_9_tipo)
        Me.TabPage9.Controls.Add(Me.TextBox_9_tipo)
        Me.TabPage9.Controls.Add(Me.ComboBox_9_sintomi_4)
        Me.TabPage9.Controls.Add(Me.ComboBox_9_sintomi_2)
        Me.TabPage9.Controls.Add(Me.ComboBox_9_sintomi_3)
        Me.TabPage9.Controls.Add(Me.ComboBox_9_sintomi_1)
        Me.TabPage9.Controls.Add(Me.Label_9_sintomi)
        Me.TabPage9.Controls.Add(Me.ComboBox_9_rischi)
        Me.TabPage9.Controls.Add(Me.Label_9_rischi)
        Me.TabPage9.Controls.Add(Me.MaskedTextBox_9_dataMax)
        Me.TabPage9.Controls.Add(Me.MaskedTextBox_9_dataMin)
        Me.TabPage9.Controls.Add(Me.Label_9_2)
        Me.TabPage9.Controls.Add(Me.Label_9_1)
        Me.TabPage9.Controls.Add(Me.Label_9_data)
        Me.TabPage9.Controls.Add(Me.Label_9_tipo)
        Me.TabPage9.Controls.Add(Me.CheckBox_9_soloUltima)
        Me.TabPage9.Controls.Add(Me.Label_9_dose1)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(788, 514)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "Visite"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'DataGrid_9_Esami
        '
        Me.DataGrid_9_Esami.AllowUserToAddRows = False
        Me.DataGrid_9_Esami.AllowUserToDeleteRows = False
        Me.DataGrid_9_Esami.AllowUserToOrderColumns = True
        Me.DataGrid_9_Esami.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DataGrid_9_Esami.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGrid_9_Esami.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGrid_9_Esami.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGrid_9_Esami.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGrid_9_Esami.Location = New System.Drawing.Point(15, 291)
        Me.DataGrid_9_Esami.Name = "DataGrid_9_Esami"
        Me.DataGrid_9_Esami.Size = New System.Drawing.Size(562, 218)
        Me.DataGrid_9_Esami.TabIndex = 120
        '
        'TextBox_9_dose3
        '
        Me.TextBox_9_dose3.Location = New System.Drawing.Point(477, 265)
        Me.TextBox_9_dose3.MaxLength = 8
        Me.TextBox_9_dose3.Name = "TextBox_9_dose3"
        Me.TextBox_9_dose3.Size = New System.Drawing.Size(101, 20)
        Me.TextBox_9_dose3.TabIndex = 21
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(445, 265)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(21, 13)
        Me.Label20.TabIndex = 119
        Me.Label20.Text = ">="
        '
        'Label_9_dose3
        '
        Me.Label_9_dose3.AutoSize = True
        Me.Label_9_dose3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_9_dose3.Location = New System.Drawing.Point(12, 265)
        Me.Label_9_dose3.Name = "Label_9_dose3"
        Me.Label_9_dose3.Size = New System.Drawing.Size(328, 13)
        Me.Label_9_dose3.TabIndex = 118
        Me.Label_9_dose3.Text = "Dose accumulata per esposizione a parti del corpo: mani"
        '
        'TextBox_9_dose2
        '
        Me.TextBox_9_dose2.Location = New System.Drawing.Point(476, 240)
        Me.TextBox_9_dose2.MaxLength = 8
        Me.TextBox_9_dose2.Name = "TextBox_9_dose2"
        Me.TextBox_9_dose2.Size = New System.Drawing.Size(101, 20)
        Me.TextBox_9_dose2.TabIndex = 20
        '
        'Label_9_10
        '
        Me.Label_9_10.AutoSize = True
        Me.Label_9_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_9_10.Location = New System.Drawing.Point(444, 240)
        Me.Label_9_10.Name = "Label_9_10"
        Me.Label_9_10.Size = New System.Drawing.Size(21, 13)
        Me.Label_9_10.TabIndex = 116
        Me.Label_9_10.Text = ">="
        '
        'Label_9_dose2
        '
        Me.Label_9_dose2.AutoSize = True
        Me.Label_9_dose2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_9_dose2.Location = New System.Drawing.Point(11, 240)
        Me.Label_9_dose2.Name = "Label_9_dose2"
        Me.Label_9_dose2.Size = New System.Drawing.Size(148, 13)
        Me.Label_9_dose2.TabIndex = 115
        Me.Label_9_dose2.Text = "Dose efficace impegnata"
        '
        'TextBox_9_dose1
        '
        Me.TextBox_9_dose1.Location = New System.Drawing.Point(476, 215)
        Me.TextBox_9_dose1.MaxLength = 8
        Me.TextBox_9_dose1.Name = "TextBox_9_dose1"
        Me.TextBox_9_dose1.Size = New System.Drawing.Size(101, 20)
        Me.TextBox_9_dose1.TabIndex = 19
        '
        'Label_9_9
        '
        Me.Label_9_9.AutoSize = True
        Me.Label_9_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_9_9.Location = New System.Drawing.Point(445, 215)
        Me.Label_9_9.Name = "Label_9_9"
        Me.Label_9_9.Size = New System.Drawing.Size(21, 13)
        Me.Label_9_9.TabIndex = 113
        Me.Label_9_9.Text = ">="
        '
        'ComboBox_9_conclusioni
        '
        Me.ComboBox_9_conclusioni.FormattingEnabled = True
        Me.ComboBox_9_conclusioni.Location = New System.Drawing.Point(476, 190)
        Me.ComboBox_9_conclusioni.MaxLength = 100
        Me.ComboBox_9_conclusioni.Name = "ComboBox_9_conclusioni"
        Me.ComboBox_9_conclusioni.Size = New System.Drawing.Size(285, 21)
        Me.ComboBox_9_conclusioni.TabIndex = 18
        '
        'Label_9_conclusioni
        '
        Me.Label_9_conclusioni.AutoSize = True
        Me.Label_9_conclusioni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_9_conclusioni.Location = New System.Drawing.Point(361, 190)
        Me.Label_9_conclusioni.Name = "Label_9_conclusioni"
        Me.Label_9_conclusioni.Size = New System.Drawing.Size(72, 13)
        Me.Label_9_conclusioni.TabIndex = 111
        Me.Label_9_conclusioni.Text = "Conclusioni"
        '
        'Label_9_fumo
        '
        Me.Label_9_fumo.AutoSize = True
        Me.Label_9_fumo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_9_fumo.Location = New System.Drawing.Point(149, 190)
        Me.Label_9_fumo.Name = "Label_9_fumo"
        Me.Label_9_fumo.Size = New System.Drawing.Size(37, 13)
        Me.Label_9_fumo.TabIndex = 109
        Me.Label_9_fumo.Text = "Fumo"
        '
        'ComboBox_9_fumo
        '
        Me.ComboBox_9_fumo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_9_fumo.FormattingEnabled = True
        Me.ComboBox_9_fumo.Location = New System.Drawing.Point(233, 188)
        Me.ComboBox_9_fumo.Name = "ComboBox_9_fumo"
        Me.ComboBox_9_fumo.Size = New System.Drawing.Size(91, 21)
        Me.ComboBox_9_fumo.TabIndex = 17
        '
        'CheckBox_9_insonnia
        '
        Me.CheckBox_9_insonnia.AutoSize = True
        Me.CheckBox_9_insonnia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_9_insonnia.Location = New System.Drawing.Point(15, 190)
        Me.CheckBox_9_insonnia.Name = "CheckBox_9_insonnia"
        Me.CheckBox_9_insonnia.Size = New System.Drawing.Size(74, 17)
        Me.CheckBox_9_insonnia.TabIndex = 16
        Me.CheckBox_9_insonnia.Text = "Insonnia"
        Me.CheckBox_9_insonnia.UseVisualStyleBackColor = True
        '
        'MaskedTextBox_9_pressSist_max
        '
        Me.MaskedTextBox_9_pressSist_max.BeepOnError = True
        Me.MaskedTextBox_9_pressSist_max.HidePromptOnLeave = True
        Me.MaskedTextBox_9_pressSist_max.Location = New System.Drawing.Point(423, 165)
        Me.MaskedTextBox_9_pressSist_max.Mask = "999"
        Me.MaskedTextBox_9_pressSist_max.Name = "MaskedTextBox_9_pressSist_max"
        Me.MaskedTextBox_9_pressSist_max.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBox_9_pressSist_max.Size = New System.Drawing.Size(55, 20)
        Me.MaskedTextBox_9_pressSist_max.TabIndex = 13
        Me.MaskedTextBox_9_pressSist_max.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MaskedTextBox_9_pressSist_min
        '
        Me.MaskedTextBox_9_pressSist_min.BeepOnError = True
        Me.MaskedTextBox_9_pressSist_min.HidePromptOnLeave = True
        Me.MaskedTextBox_9_pressSist_min.Location = New System.Drawing.Point(423, 140)
        Me.MaskedTextBox_9_pressSist_min.Mask = "999"
        Me.MaskedTextBox_9_pressSist_min.Name = "MaskedTextBox_9_pressSist_min"
        Me.MaskedTextBox_9_pressSist_min.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBox_9_pressSist_min.Size = New System.Drawing.Size(55, 20)
        Me.MaskedTextBox_9_pressSist_min.TabIndex = 12
        Me.MaskedTextBox_9_pressSist_min.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label_9_6
        '
        Me.Label_9_6.AutoSize = True
        Me.Label_9_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_9_6.Location = New System.Drawing.Point(393, 165)
        Me.Label_9_6.Name = "Label_9_6"
        Me.Label_9_6.Size = New System.Drawing.Size(21, 13)
        Me.Label_9_6.TabIndex = 104
        Me.Label_9_6.Text = "<="
        '
        'Label_9_5
        '
        Me.Label_9_5.AutoSize = True
        Me.Label_9_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_9_5.Location = New System.Drawing.Point(393, 140)
        Me.Label_9_5.Name = "Label_9_5"
        Me.Label_9_5.Size = New System.Drawing.Size(21, 13)
        Me.Label_9_5.TabIndex = 103
        Me.Label_9_5.Text = ">="
        '
        'Label_9_pressSist
        '
        Me.Label_9_pressSist.AutoSize = True
        Me.Label_9_pressSist.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_9_pressSist.Location = New System.Drawing.Point(214, 140)
        Me.Label_9_pressSist.Name = "Label_9_pressSist"
        Me.Label_9_pressSist.Size = New System.Drawing.Size(112, 13)
        Me.Label_9_pressSist.TabIndex = 102
        Me.Label_9_pressSist.Text = "Pressione sistolica"
        '
        'MaskedTextBox_9_pressDiast_max
        '
        Me.MaskedTextBox_9_pressDiast_max.BeepOnError = True
        Me.MaskedTextBox_9_pressDiast_max.HidePromptOnLeave = True
        Me.MaskedTextBox_9_pressDiast_max.Location = New System.Drawing.Point(706, 165)
        Me.MaskedTextBox_9_pressDiast_max.Mask = "999"
        Me.MaskedTextBox_9_pressDiast_max.Name = "MaskedTextBox_9_pressDiast_max"
        Me.MaskedTextBox_9_pressDiast_max.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBox_9_pressDiast_max.Size = New System.Drawing.Size(55, 20)
        Me.MaskedTextBox_9_pressDiast_max.TabIndex = 15
        Me.MaskedTextBox_9_pressDiast_max.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MaskedTextBox_9_pressDiast_min
        '
        Me.MaskedTextBox_9_pressDiast_min.BeepOnError = True
        Me.MaskedTextBox_9_pressDiast_min.HidePromptOnLeave = True
        Me.MaskedTextBox_9_pressDiast_min.Location = New System.Drawing.Point(706, 140)
        Me.MaskedTextBox_9_pressDiast_min.Mask = "999"
        Me.MaskedTextBox_9_pressDiast_min.Name = "MaskedTextBox_9_pressDiast_min"
        Me.MaskedTextBox_9_pressDiast_min.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBox_9_pressDiast_min.Size = New System.Drawing.Size(55, 20)
        Me.MaskedTextBox_9_pressDiast_min.TabIndex = 14
        Me.MaskedTextBox_9_pressDiast_min.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label_9_8
        '
        Me.Label_9_8.AutoSize = True
        Me.Label_9_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_9_8.Location = New System.Drawing.Point(676, 165)
        Me.Label_9_8.Name = "Label_9_8"
        Me.Label_9_8.Size = New System.Drawing.Size(21, 13)
        Me.Label_9_8.TabIndex = 99
        Me.Label_9_8.Text = "<="
        '
        'Label_9_7
        '
        Me.Label_9_7.AutoSize = True
        Me.Label_9_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_9_7.Location = New System.Drawing.Point(676, 140)
        Me.Label_9_7.Name = "Label_9_7"
        Me.Label_9_7.Size = New System.Drawing.Size(21, 13)
        Me.Label_9_7.TabIndex = 98
        Me.Label_9_7.Text = ">="
        '
        'Label_9_pressDiast
        '
        Me.Label_9_pressDiast.AutoSize = True
        Me.Label_9_pressDiast.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_9_pressDiast.Location = New System.Drawing.Point(497, 140)
        Me.Label_9_pressDiast.Name = "Label_9_pressDiast"
        Me.Label_9_pressDiast.Size = New System.Drawing.Size(120, 13)
        Me.Label_9_pressDiast.TabIndex = 97
        Me.Label_9_pressDiast.Text = "Pressione diastolica"
        '
        'MaskedTextBox_9_peso_max
        '
        Me.MaskedTextBox_9_peso_max.BeepOnError = True
        Me.MaskedTextBox_9_peso_max.HidePromptOnLeave = True
        Me.MaskedTextBox_9_peso_max.Location = New System.Drawing.Point(152, 165)
        Me.MaskedTextBox_9_peso_max.Mask = "999"
        Me.MaskedTextBox_9_peso_max.Name = "MaskedTextBox_9_peso_max"
        Me.MaskedTextBox_9_peso_max.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBox_9_peso_max.Size = New System.Drawing.Size(55, 20)
        Me.MaskedTextBox_9_peso_max.TabIndex = 11
        Me.MaskedTextBox_9_peso_max.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MaskedTextBox_9_peso_min
        '
        Me.MaskedTextBox_9_peso_min.BeepOnError = True
        Me.MaskedTextBox_9_peso_min.HidePromptOnLeave = True
        Me.MaskedTextBox_9_peso_min.Location = New System.Drawing.Point(152, 140)
        Me.MaskedTextBox_9_peso_min.Mask = "999"
        Me.MaskedTextBox_9_peso_min.Name = "MaskedTextBox_9_peso_min"
        Me.MaskedTextBox_9_peso_min.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBox_9_peso_min.Size = New System.Drawing.Size(55, 20)
        Me.MaskedTextBox_9_peso_min.TabIndex = 10
        Me.MaskedTextBox_9_peso_min.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label_9_4
        '
        Me.Label_9_4.AutoSize = True
        Me.Label_9_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_9_4.Location = New System.Drawing.Point(122, 165)
        Me.Label_9_4.Name = "Label_9_4"
        Me.Label_9_4.Size = New System.Drawing.Size(21, 13)
        Me.Label_9_4.TabIndex = 94
        Me.Label_9_4.Text = "<="
        '
        'Label_9_3
        '
        Me.Label_9_3.AutoSize = True
        Me.Label_9_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_9_3.Location = New System.Drawing.Point(122, 140)
        Me.Label_9_3.Name = "Label_9_3"
        Me.Label_9_3.Size = New System.Drawing.Size(21, 13)
        Me.Label_9_3.TabIndex = 93
        Me.Label_9_3.Text = ">="
        '
        'Label_9_peso
        '
        Me.Label_9_peso.AutoSize = True
        Me.Label_9_peso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_9_peso.Location = New System.Drawing.Point(12, 140)
        Me.Label_9_peso.Name = "Label_9_peso"
        Me.Label_9_peso.Size = New System.Drawing.Size(35, 13)
        Me.Label_9_peso.TabIndex = 92
        Me.Label_9_peso.Text = "Peso"
        '
        'ButtonLookup_9_tipo
        '
        Me.ButtonLookup_9_tipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup_9_tipo.Location = New System.Drawing.Point(443, 41)
        Me.ButtonLookup_9_tipo.Name = "ButtonLookup_9_tipo"
        Me.ButtonLookup_9_tipo.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup_9_tipo.TabIndex = 2
        Me.ButtonLookup_9_tipo.Text = ",,,"
        Me.ButtonLookup_9_tipo.UseVisualStyleBackColor = True
        '
        'TextBox_9_tipo
        '
        Me.TextBox_9_tipo.Location = New System.Drawing.Point(152, 41)
        Me.TextBox_9_tipo.MaxLength = 100
        Me.TextBox_9_tipo.Name = "TextBox_9_tipo"
        Me.TextBox_9_tipo.Size = New System.Drawing.Size(285, 20)
        Me.TextBox_9_tipo.TabIndex = 1
        '
        'ComboBox_9_sintomi_4
        '
        Me.ComboBox_9_sintomi_4.FormattingEnabled = True
        Me.ComboBox_9_sintomi_4.Location = New System.Drawing.Point(476, 115)
        Me.ComboBox_9_sintomi_4.MaxLength = 100
        Me.ComboBox_9_sintomi_4.Name = "ComboBox_9_sintomi_4"
        Me.ComboBox_9_sintomi_4.Size = New System.Drawing.Size(285, 21)
        Me.ComboBox_9_sintomi_4.TabIndex = 9
        '
        'ComboBox_9_sintomi_2
        '
        Me.ComboBox_9_sintomi_2.FormattingEnabled = True
        Me.ComboBox_9_sintomi_2.Location = New System.Drawing.Point(476, 90)
        Me.ComboBox_9_sintomi_2.MaxLength = 100
        Me.ComboBox_9_sintomi_2.Name = "ComboBox_9_sintomi_2"
        Me.ComboBox_9_sintomi_2.Size = New System.Drawing.Size(285, 21)
        Me.ComboBox_9_sintomi_2.TabIndex = 7
        '
        'ComboBox_9_sintomi_3
        '
        Me.ComboBox_9_sintomi_3.FormattingEnabled = True
        Me.ComboBox_9_sintomi_3.Location = New System.Drawing.Point(152, 115)
        Me.ComboBox_9_sintomi_3.MaxLength = 100
        Me.ComboBox_9_sintomi_3.Name = "ComboBox_9_sintomi_3"
        Me.ComboBox_9_sintomi_3.Size = New System.Drawing.Size(285, 21)
        Me.ComboBox_9_sintomi_3.TabIndex = 8
        '
        'ComboBox_9_sintomi_1
        '
        Me.ComboBox_9_sintomi_1.FormattingEnabled = True
        Me.ComboBox_9_sintomi_1.Location = New System.Drawing.Point(152, 90)
        Me.ComboBox_9_sintomi_1.MaxLength = 100
        Me.ComboBox_9_sintomi_1.Name = "ComboBox_9_sintomi_1"
        Me.ComboBox_9_sintomi_1.Size = New System.Drawing.Size(285, 21)
        Me.ComboBox_9_sintomi_1.TabIndex = 6
        '
        'Label_9_sintomi
        '
        Me.Label_9_sintomi.AutoSize = True
        Me.Label_9_sintomi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_9_sintomi.Location = New System.Drawing.Point(12, 90)
        Me.Label_9_sintomi.Name = "Label_9_sintomi"
        Me.Label_9_sintomi.Size = New System.Drawing.Size(48, 13)
        Me.Label_9_sintomi.TabIndex = 91
        Me.Label_9_sintomi.Text = "Sintomi"
        '
        'ComboBox_9_rischi
        '
        Me.ComboBox_9_rischi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_9_rischi.FormattingEnabled = True
        Me.ComboBox_9_rischi.Location = New System.Drawing.Point(152, 65)
        Me.ComboBox_9_rischi.MaxLength = 100
        Me.ComboBox_9_rischi.Name = "ComboBox_9_rischi"
        Me.ComboBox_9_rischi.Size = New System.Drawing.Size(285, 21)
        Me.ComboBox_9_rischi.TabIndex = 3
        '
        'Label_9_rischi
        '
        Me.Label_9_rischi.AutoSize = True
        Me.Label_9_rischi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_9_rischi.Location = New System.Drawing.Point(12, 65)
        Me.Label_9_rischi.Name = "Label_9_rischi"
        Me.Label_9_rischi.Size = New System.Drawing.Size(42, 13)
        Me.Label_9_rischi.TabIndex = 89
        Me.Label_9_rischi.Text = "Rischi"
        '
        'MaskedTextBox_9_dataMax
        '
        Me.MaskedTextBox_9_dataMax.HidePromptOnLeave = True
        Me.MaskedTextBox_9_dataMax.Location = New System.Drawing.Point(648, 65)
        Me.MaskedTextBox_9_dataMax.Mask = "00/00/0000"
        Me.MaskedTextBox_9_dataMax.Name = "MaskedTextBox_9_dataMax"
        Me.MaskedTextBox_9_dataMax.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBox_9_dataMax.Size = New System.Drawing.Size(113, 20)
        Me.MaskedTextBox_9_dataMax.TabIndex = 5
        Me.MaskedTextBox_9_dataMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBox_9_dataMax.ValidatingType = GetType(Date)
        '
        'MaskedTextBox_9_dataMin
        '
        Me.MaskedTextBox_9_dataMin.HidePromptOnLeave = True
        Me.MaskedTextBox_9_dataMin.Location = New System.Drawing.Point(648, 40)
        Me.MaskedTextBox_9_dataMin.Mask = "00/00/0000"
        Me.MaskedTextBox_9_dataMin.Name = "MaskedTextBox_9_dataMin"
        Me.MaskedTextBox_9_dataMin.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBox_9_dataMin.Size = New System.Drawing.Size(113, 20)
        Me.MaskedTextBox_9_dataMin.TabIndex = 4
        Me.MaskedTextBox_9_dataMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBox_9_dataMin.ValidatingType = GetType(Date)
        '
        'Label_9_2
        '
        Me.Label_9_2.AutoSize = True
        Me.Label_9_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_9_2.Location = New System.Drawing.Point(617, 65)
        Me.Label_9_2.Name = "Label_9_2"
        Me.Label_9_2.Size = New System.Drawing.Size(21, 13)
        Me.Label_9_2.TabIndex = 87
        Me.Label_9_2.Text = "<="
        '
        'Label_9_1
        '
        Me.Label_9_1.AutoSize = True
        Me.Label_9_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_9_1.Location = New System.Drawing.Point(617, 40)
        Me.Label_9_1.Name = "Label_9_1"
        Me.Label_9_1.Size = New System.Drawing.Size(21, 13)
        Me.Label_9_1.TabIndex = 86
        Me.Label_9_1.Text = ">="
        '
        'Label_9_data
        '
        Me.Label_9_data.AutoSize = True
        Me.Label_9_data.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_9_data.Location = New System.Drawing.Point(507, 40)
        Me.Label_9_data.Name = "Label_9_data"
        Me.Label_9_data.Size = New System.Drawing.Size(34, 13)
        Me.Label_9_data.TabIndex = 84
        Me.Label_9_data.Text = "Data"
        '
        'Label_9_tipo
        '
        Me.Label_9_tipo.AutoSize = True
        Me.Label_9_tipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_9_tipo.Location = New System.Drawing.Point(12, 40)
        Me.Label_9_tipo.Name = "Label_9_tipo"
        Me.Label_9_tipo.Size = New System.Drawing.Size(66, 13)
        Me.Label_9_tipo.TabIndex = 85
        Me.Label_9_tipo.Text = "Tipo visita"
        '
        'CheckBox_9_soloUltima
        '
        Me.CheckBox_9_soloUltima.AutoSize = True
        Me.CheckBox_9_soloUltima.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_9_soloUltima.Location = New System.Drawing.Point(15, 15)
        Me.CheckBox_9_soloUltima.Name = "CheckBox_9_soloUltima"
        Me.CheckBox_9_soloUltima.Size = New System.Drawing.Size(122, 17)
        Me.CheckBox_9_soloUltima.TabIndex = 0
        Me.CheckBox_9_soloUltima.Text = "Solo ultima visita"
        Me.CheckBox_9_soloUltima.UseVisualStyleBackColor = True
        '
        'Label_9_dose1
        '
        Me.Label_9_dose1.AutoSize = True
        Me.Label_9_dose1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_9_dose1.Location = New System.Drawing.Point(12, 215)
        Me.Label_9_dose1.Name = "Label_9_dose1"
        Me.Label_9_dose1.Size = New System.Drawing.Size(225, 13)
        Me.Label_9_dose1.TabIndex = 112
        Me.Label_9_dose1.Text = "Dose accumulata per esposizioni totali"
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.ComboBox_10_consigliRI)
        Me.TabPage10.Controls.Add(Me.Label_10_consigliRI)
        Me.TabPage10.Controls.Add(Me.ComboBox_10_consigliMans)
        Me.TabPage10.Controls.Add(Me.Label_10_consigliMans)
        Me.TabPage10.Controls.Add(Me.ComboBox_10_giudizioRI)
        Me.TabPage10.Controls.Add(Me.Label_10_giudizioRI)
        Me.TabPage10.Controls.Add(Me.ComboBox_10_giudizioMans)
        Me.TabPage10.Controls.Add(Me.Label_10_giudizioMans)
        Me.TabPage10.Controls.Add(Me.ComboBox_10_rischi)
        Me.TabPage10.Controls.Add(Me.MaskedTextBox_10_dataMax)
        Me.TabPage10.Controls.Add(Me.MaskedTextBox_10_dataMin)
        Me.TabPage10.Controls.Add(Me.Label_10_2)
        Me.TabPage10.Controls.Add(Me.Label_10_1)
        Me.TabPage10.Controls.Add(Me.Label_10_data)
        Me.TabPage10.Controls.Add(Me.Label_10_rischi)
        Me.TabPage10.Controls.Add(Me.CheckBox_10_soloUltimo)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(788, 514)
        Me.TabPage10.TabIndex = 9
        Me.TabPage10.Text = "Giudizi"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'ComboBox_10_consigliRI
        '
        Me.ComboBox_10_consigliRI.FormattingEnabled = True
        Me.ComboBox_10_consigliRI.Location = New System.Drawing.Point(343, 225)
        Me.ComboBox_10_consigliRI.MaxLength = 100
        Me.ComboBox_10_consigliRI.Name = "ComboBox_10_consigliRI"
        Me.ComboBox_10_consigliRI.Size = New System.Drawing.Size(418, 21)
        Me.ComboBox_10_consigliRI.TabIndex = 7
        '
        'Label_10_consigliRI
        '
        Me.Label_10_consigliRI.AutoSize = True
        Me.Label_10_consigliRI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_10_consigliRI.Location = New System.Drawing.Point(12, 225)
        Me.Label_10_consigliRI.Name = "Label_10_consigliRI"
        Me.Label_10_consigliRI.Size = New System.Drawing.Size(245, 13)
        Me.Label_10_consigliRI.TabIndex = 87
        Me.Label_10_consigliRI.Text = "Idoneità all'esposizione alle RI: condizioni"
        '
        'ComboBox_10_consigliMans
        '
        Me.ComboBox_10_consigliMans.FormattingEnabled = True
        Me.ComboBox_10_consigliMans.Location = New System.Drawing.Point(343, 190)
        Me.ComboBox_10_consigliMans.MaxLength = 100
        Me.ComboBox_10_consigliMans.Name = "ComboBox_10_consigliMans"
        Me.ComboBox_10_consigliMans.Size = New System.Drawing.Size(418, 21)
        Me.ComboBox_10_consigliMans.TabIndex = 6
        '
        'Label_10_consigliMans
        '
        Me.Label_10_consigliMans.AutoSize = True
        Me.Label_10_consigliMans.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_10_consigliMans.Location = New System.Drawing.Point(12, 190)
        Me.Label_10_consigliMans.Name = "Label_10_consigliMans"
        Me.Label_10_consigliMans.Size = New System.Drawing.Size(322, 13)
        Me.Label_10_consigliMans.TabIndex = 85
        Me.Label_10_consigliMans.Text = "Idoneità alla mansione specifica: limitazioni/prescrizioni"
        '
        'ComboBox_10_giudizioRI
        '
        Me.ComboBox_10_giudizioRI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_10_giudizioRI.FormattingEnabled = True
        Me.ComboBox_10_giudizioRI.Location = New System.Drawing.Point(343, 155)
        Me.ComboBox_10_giudizioRI.MaxLength = 100
        Me.ComboBox_10_giudizioRI.Name = "ComboBox_10_giudizioRI"
        Me.ComboBox_10_giudizioRI.Size = New System.Drawing.Size(418, 21)
        Me.ComboBox_10_giudizioRI.TabIndex = 5
        '
        'Label_10_giudizioRI
        '
        Me.Label_10_giudizioRI.AutoSize = True
        Me.Label_10_giudizioRI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_10_giudizioRI.Location = New System.Drawing.Point(12, 155)
        Me.Label_10_giudizioRI.Name = "Label_10_giudizioRI"
        Me.Label_10_giudizioRI.Size = New System.Drawing.Size(242, 13)
        Me.Label_10_giudizioRI.TabIndex = 83
        Me.Label_10_giudizioRI.Text = "Giudizio di idoneità all'esposizione alle RI"
        '
        'ComboBox_10_giudizioMans
        '
        Me.ComboBox_10_giudizioMans.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_10_giudizioMans.FormattingEnabled = True
        Me.ComboBox_10_giudizioMans.Location = New System.Drawing.Point(343, 120)
        Me.ComboBox_10_giudizioMans.MaxLength = 100
        Me.ComboBox_10_giudizioMans.Name = "ComboBox_10_giudizioMans"
        Me.ComboBox_10_giudizioMans.Size = New System.Drawing.Size(418, 21)
        Me.ComboBox_10_giudizioMans.TabIndex = 4
        '
        'Label_10_giudizioMans
        '
        Me.Label_10_giudizioMans.AutoSize = True
        Me.Label_10_giudizioMans.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_10_giudizioMans.Location = New System.Drawing.Point(12, 120)
        Me.Label_10_giudizioMans.Name = "Label_10_giudizioMans"
        Me.Label_10_giudizioMans.Size = New System.Drawing.Size(251, 13)
        Me.Label_10_giudizioMans.TabIndex = 81
        Me.Label_10_giudizioMans.Text = "Giudizio di idoneità alla mansione specifica"
        '
        'ComboBox_10_rischi
        '
        Me.ComboBox_10_rischi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_10_rischi.FormattingEnabled = True
        Me.ComboBox_10_rischi.Location = New System.Drawing.Point(152, 50)
        Me.ComboBox_10_rischi.MaxLength = 100
        Me.ComboBox_10_rischi.Name = "ComboBox_10_rischi"
        Me.ComboBox_10_rischi.Size = New System.Drawing.Size(285, 21)
        Me.ComboBox_10_rischi.TabIndex = 1
        '
        'MaskedTextBox_10_dataMax
        '
        Me.MaskedTextBox_10_dataMax.HidePromptOnLeave = True
        Me.MaskedTextBox_10_dataMax.Location = New System.Drawing.Point(648, 85)
        Me.MaskedTextBox_10_dataMax.Mask = "00/00/0000"
        Me.MaskedTextBox_10_dataMax.Name = "MaskedTextBox_10_dataMax"
        Me.MaskedTextBox_10_dataMax.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBox_10_dataMax.Size = New System.Drawing.Size(113, 20)
        Me.MaskedTextBox_10_dataMax.TabIndex = 3
        Me.MaskedTextBox_10_dataMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBox_10_dataMax.ValidatingType = GetType(Date)
        '
        'MaskedTextBox_10_dataMin
        '
        Me.MaskedTextBox_10_dataMin.HidePromptOnLeave = True
        Me.MaskedTextBox_10_dataMin.Location = New System.Drawing.Point(648, 50)
        Me.MaskedTextBox_10_dataMin.Mask = "00/00/0000"
        Me.MaskedTextBox_10_dataMin.Name = "MaskedTextBox_10_dataMin"
        Me.MaskedTextBox_10_dataMin.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBox_10_dataMin.Size = New System.Drawing.Size(113, 20)
        Me.MaskedTextBox_10_dataMin.TabIndex = 2
        Me.MaskedTextBox_10_dataMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBox_10_dataMin.ValidatingType = GetType(Date)
        '
        'Label_10_2
        '
        Me.Label_10_2.AutoSize = True
        Me.Label_10_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_10_2.Location = New System.Drawing.Point(617, 85)
        Me.Label_10_2.Name = "Label_10_2"
        Me.Label_10_2.Size = New System.Drawing.Size(21, 13)
        Me.Label_10_2.TabIndex = 79
        Me.Label_10_2.Text = "<="
        '
        'Label_10_1
        '
        Me.Label_10_1.AutoSize = True
        Me.Label_10_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_10_1.Location = New System.Drawing.Point(617, 50)
        Me.Label_10_1.Name = "Label_10_1"
        Me.Label_10_1.Size = New System.Drawing.Size(21, 13)
        Me.Label_10_1.TabIndex = 78
        Me.Label_10_1.Text = ">="
        '
        'Label_10_data
        '
        Me.Label_10_data.AutoSize = True
        Me.Label_10_data.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_10_data.Location = New System.Drawing.Point(507, 50)
        Me.Label_10_data.Name = "Label_10_data"
        Me.Label_10_data.Size = New System.Drawing.Size(34, 13)
        Me.Label_10_data.TabIndex = 76
        Me.Label_10_data.Text = "Data"
        '
        'Label_10_rischi
        '
        Me.Label_10_rischi.AutoSize = True
        Me.Label_10_rischi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_10_rischi.Location = New System.Drawing.Point(12, 50)
        Me.Label_10_rischi.Name = "Label_10_rischi"
        Me.Label_10_rischi.Size = New System.Drawing.Size(42, 13)
        Me.Label_10_rischi.TabIndex = 77
        Me.Label_10_rischi.Text = "Rischi"
        '
        'CheckBox_10_soloUltimo
        '
        Me.CheckBox_10_soloUltimo.AutoSize = True
        Me.CheckBox_10_soloUltimo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_10_soloUltimo.Location = New System.Drawing.Point(15, 15)
        Me.CheckBox_10_soloUltimo.Name = "CheckBox_10_soloUltimo"
        Me.CheckBox_10_soloUltimo.Size = New System.Drawing.Size(135, 17)
        Me.CheckBox_10_soloUltimo.TabIndex = 0
        Me.CheckBox_10_soloUltimo.Text = "Solo ultimo giudizio"
        Me.CheckBox_10_soloUltimo.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SalvaEsciToolStripButton, Me.AnnullaEsciToolStripButton, Me.ResetToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(798, 25)
        Me.ToolStrip1.TabIndex = 10
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'SalvaEsciToolStripButton
        '
        Me.SalvaEsciToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SalvaEsciToolStripButton.Image = CType(resources.GetObject("SalvaEsciToolStripButton.Image"), System.Drawing.Image)
        Me.SalvaEsciToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SalvaEsciToolStripButton.Name = "SalvaEsciToolStripButton"
        Me.SalvaEsciToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.SalvaEsciToolStripButton.Text = "Salva ed esci"
        '
        'AnnullaEsciToolStripButton
        '
        Me.AnnullaEsciToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AnnullaEsciToolStripButton.Image = CType(resources.GetObject("AnnullaEsciToolStripButton.Image"), System.Drawing.Image)
        Me.AnnullaEsciToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AnnullaEsciToolStripButton.Name = "AnnullaEsciToolStripButton"
        Me.AnnullaEsciToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.AnnullaEsciToolStripButton.Text = "Esci senza salvare"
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
        'ComboBox_2_RapportoLav
        '
        Me.ComboBox_2_RapportoLav.FormattingEnabled = True
        Me.ComboBox_2_RapportoLav.Location = New System.Drawing.Point(225, 82)
        Me.ComboBox_2_RapportoLav.MaxLength = 100
        Me.ComboBox_2_RapportoLav.Name = "ComboBox_2_RapportoLav"
        Me.ComboBox_2_RapportoLav.Size = New System.Drawing.Size(418, 21)
        Me.ComboBox_2_RapportoLav.TabIndex = 2
        '
        'Label_2_RapportoLav
        '
        Me.Label_2_RapportoLav.AutoSize = True
        Me.Label_2_RapportoLav.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_2_RapportoLav.Location = New System.Drawing.Point(12, 82)
        Me.Label_2_RapportoLav.Name = "Label_2_RapportoLav"
        Me.Label_2_RapportoLav.Size = New System.Drawing.Size(112, 13)
        Me.Label_2_RapportoLav.TabIndex = 74
        Me.Label_2_RapportoLav.Text = "Rapporto di lavoro"
        '
        'SelezioneLavoratori
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(798, 573)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SelezioneLavoratori"
        Me.ShowInTaskbar = False
        Me.Text = "Estrapolazione dati"
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        CType(Me.DataGrid_9_Esami, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
