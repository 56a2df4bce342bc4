Partial Class L_VisitaEsame
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TextBox1_5 = New System.Windows.Forms.TextBox
        Me.Label1_5 = New System.Windows.Forms.Label
        Me.CheckBox1_5 = New System.Windows.Forms.CheckBox
        Me.TextBox1_4 = New System.Windows.Forms.TextBox
        Me.Label1_4 = New System.Windows.Forms.Label
        Me.TextBox1_3 = New System.Windows.Forms.TextBox
        Me.Label1_3 = New System.Windows.Forms.Label
        Me.CheckBox1_4 = New System.Windows.Forms.CheckBox
        Me.TextBox1_2 = New System.Windows.Forms.TextBox
        Me.Label1_2 = New System.Windows.Forms.Label
        Me.CheckBox1_3 = New System.Windows.Forms.CheckBox
        Me.TextBox1_1 = New System.Windows.Forms.TextBox
        Me.Label1_1 = New System.Windows.Forms.Label
        Me.CheckBox1_2 = New System.Windows.Forms.CheckBox
        Me.CheckBox1_1 = New System.Windows.Forms.CheckBox
        Me.TextBox1_0 = New System.Windows.Forms.TextBox
        Me.Label1_0 = New System.Windows.Forms.Label
        Me.CheckBox1_0 = New System.Windows.Forms.CheckBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TextBox2_6 = New System.Windows.Forms.TextBox
        Me.Label2_6 = New System.Windows.Forms.Label
        Me.TextBox2_5 = New System.Windows.Forms.TextBox
        Me.Label2_5 = New System.Windows.Forms.Label
        Me.CheckBox2_11 = New System.Windows.Forms.CheckBox
        Me.TextBox2_4 = New System.Windows.Forms.TextBox
        Me.Label2_4 = New System.Windows.Forms.Label
        Me.TextBox2_3 = New System.Windows.Forms.TextBox
        Me.Label2_3 = New System.Windows.Forms.Label
        Me.CheckBox2_10 = New System.Windows.Forms.CheckBox
        Me.CheckBox2_9 = New System.Windows.Forms.CheckBox
        Me.CheckBox2_8 = New System.Windows.Forms.CheckBox
        Me.TextBox2_2 = New System.Windows.Forms.TextBox
        Me.Label2_2 = New System.Windows.Forms.Label
        Me.CheckBox2_7 = New System.Windows.Forms.CheckBox
        Me.CheckBox2_6 = New System.Windows.Forms.CheckBox
        Me.CheckBox2_5 = New System.Windows.Forms.CheckBox
        Me.CheckBox2_4 = New System.Windows.Forms.CheckBox
        Me.TextBox2_1 = New System.Windows.Forms.TextBox
        Me.Label2_1 = New System.Windows.Forms.Label
        Me.CheckBox2_3 = New System.Windows.Forms.CheckBox
        Me.CheckBox2_2 = New System.Windows.Forms.CheckBox
        Me.TextBox2_0 = New System.Windows.Forms.TextBox
        Me.Label2_0 = New System.Windows.Forms.Label
        Me.CheckBox2_1 = New System.Windows.Forms.CheckBox
        Me.CheckBox2_0 = New System.Windows.Forms.CheckBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.TextBox4_6 = New System.Windows.Forms.TextBox
        Me.Label4_6 = New System.Windows.Forms.Label
        Me.CheckBox4_8 = New System.Windows.Forms.CheckBox
        Me.TextBox4_5 = New System.Windows.Forms.TextBox
        Me.Label4_5 = New System.Windows.Forms.Label
        Me.CheckBox4_7 = New System.Windows.Forms.CheckBox
        Me.TextBox4_4 = New System.Windows.Forms.TextBox
        Me.Label4_4 = New System.Windows.Forms.Label
        Me.CheckBox4_6 = New System.Windows.Forms.CheckBox
        Me.TextBox4_3 = New System.Windows.Forms.TextBox
        Me.Label4_3 = New System.Windows.Forms.Label
        Me.CheckBox4_5 = New System.Windows.Forms.CheckBox
        Me.CheckBox4_4 = New System.Windows.Forms.CheckBox
        Me.CheckBox4_3 = New System.Windows.Forms.CheckBox
        Me.TextBox4_2 = New System.Windows.Forms.TextBox
        Me.Label4_2 = New System.Windows.Forms.Label
        Me.CheckBox4_2 = New System.Windows.Forms.CheckBox
        Me.TextBox4_1 = New System.Windows.Forms.TextBox
        Me.Label4_1 = New System.Windows.Forms.Label
        Me.CheckBox4_1 = New System.Windows.Forms.CheckBox
        Me.TextBox4_0 = New System.Windows.Forms.TextBox
        Me.Label4_0 = New System.Windows.Forms.Label
        Me.CheckBox4_0 = New System.Windows.Forms.CheckBox
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.ButtonLookup6_9 = New System.Windows.Forms.Button
        Me.TextBox6_9 = New System.Windows.Forms.TextBox
        Me.ButtonLookup6_8 = New System.Windows.Forms.Button
        Me.TextBox6_8 = New System.Windows.Forms.TextBox
        Me.Label6_5 = New System.Windows.Forms.Label
        Me.ButtonLookup6_7 = New System.Windows.Forms.Button
        Me.TextBox6_7 = New System.Windows.Forms.TextBox
        Me.ButtonLookup6_6 = New System.Windows.Forms.Button
        Me.TextBox6_6 = New System.Windows.Forms.TextBox
        Me.Label6_4 = New System.Windows.Forms.Label
        Me.ButtonLookup6_5 = New System.Windows.Forms.Button
        Me.TextBox6_5 = New System.Windows.Forms.TextBox
        Me.ButtonLookup6_4 = New System.Windows.Forms.Button
        Me.TextBox6_4 = New System.Windows.Forms.TextBox
        Me.Label6_3 = New System.Windows.Forms.Label
        Me.ButtonLookup6_3 = New System.Windows.Forms.Button
        Me.TextBox6_3 = New System.Windows.Forms.TextBox
        Me.ButtonLookup6_2 = New System.Windows.Forms.Button
        Me.TextBox6_2 = New System.Windows.Forms.TextBox
        Me.Label6_2 = New System.Windows.Forms.Label
        Me.ButtonLookup6_1 = New System.Windows.Forms.Button
        Me.TextBox6_1 = New System.Windows.Forms.TextBox
        Me.Label6_1 = New System.Windows.Forms.Label
        Me.ButtonLookup6_0 = New System.Windows.Forms.Button
        Me.TextBox6_0 = New System.Windows.Forms.TextBox
        Me.Label6_0 = New System.Windows.Forms.Label
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.TextBox7_6 = New System.Windows.Forms.TextBox
        Me.Label7_6 = New System.Windows.Forms.Label
        Me.ButtonLookup7_5 = New System.Windows.Forms.Button
        Me.TextBox7_5 = New System.Windows.Forms.TextBox
        Me.Label7_5 = New System.Windows.Forms.Label
        Me.ButtonLookup7_4 = New System.Windows.Forms.Button
        Me.TextBox7_4 = New System.Windows.Forms.TextBox
        Me.Label7_4 = New System.Windows.Forms.Label
        Me.ButtonLookup7_3 = New System.Windows.Forms.Button
        Me.TextBox7_3 = New System.Windows.Forms.TextBox
        Me.Label7_3 = New System.Windows.Forms.Label
        Me.ButtonLookup7_2 = New System.Windows.Forms.Button
        Me.TextBox7_2 = New System.Windows.Forms.TextBox
        Me.Label7_2 = New System.Windows.Forms.Label
        Me.ButtonLookup7_1 = New System.Windows.Forms.Button
        Me.TextBox7_1 = New System.Windows.Forms.TextBox
        Me.Label7_1 = New System.Windows.Forms.Label
        Me.ButtonLookup7_0 = New System.Windows.Forms.Button
        Me.TextBox7_0 = New System.Windows.Forms.TextBox
        Me.Label7_0 = New System.Windows.Forms.Label
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.TextBox8_5 = New System.Windows.Forms.TextBox
        Me.Label8_5 = New System.Windows.Forms.Label
        Me.TextBox8_4 = New System.Windows.Forms.TextBox
        Me.Label8_4 = New System.Windows.Forms.Label
        Me.ButtonLookup8_3 = New System.Windows.Forms.Button
        Me.TextBox8_3 = New System.Windows.Forms.TextBox
        Me.Label8_3 = New System.Windows.Forms.Label
        Me.TextBox8_2 = New System.Windows.Forms.TextBox
        Me.Label8_2 = New System.Windows.Forms.Label
        Me.ButtonLookup8_1 = New System.Windows.Forms.Button
        Me.TextBox8_1 = New System.Windows.Forms.TextBox
        Me.Label8_1 = New System.Windows.Forms.Label
        Me.ButtonLookup8_0 = New System.Windows.Forms.Button
        Me.TextBox8_0 = New System.Windows.Forms.TextBox
        Me.Label8_0 = New System.Windows.Forms.Label
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.TextBox9_6 = New System.Windows.Forms.TextBox
        Me.Label9_1 = New System.Windows.Forms.Label
        Me.ButtonLookup9_5 = New System.Windows.Forms.Button
        Me.TextBox9_5 = New System.Windows.Forms.TextBox
        Me.ButtonLookup9_4 = New System.Windows.Forms.Button
        Me.TextBox9_4 = New System.Windows.Forms.TextBox
        Me.ButtonLookup9_3 = New System.Windows.Forms.Button
        Me.TextBox9_3 = New System.Windows.Forms.TextBox
        Me.ButtonLookup9_2 = New System.Windows.Forms.Button
        Me.TextBox9_2 = New System.Windows.Forms.TextBox
        Me.ButtonLookup9_1 = New System.Windows.Forms.Button
        Me.TextBox9_1 = New System.Windows.Forms.TextBox
        Me.ButtonLookup9_0 = New System.Windows.Forms.Button
        Me.TextBox9_0 = New System.Windows.Forms.TextBox
        Me.Label9_0 = New System.Windows.Forms.Label
        Me.CheckBox9_1 = New System.Windows.Forms.CheckBox
        Me.CheckBox9_0 = New System.Windows.Forms.CheckBox
        Me.TabPage10 = New System.Windows.Forms.TabPage
        Me.TextBox10_8 = New System.Windows.Forms.TextBox
        Me.Label10_3 = New System.Windows.Forms.Label
        Me.ButtonLookup10_7 = New System.Windows.Forms.Button
        Me.TextBox10_7 = New System.Windows.Forms.TextBox
        Me.Label10_2 = New System.Windows.Forms.Label
        Me.ButtonLookup10_6 = New System.Windows.Forms.Button
        Me.TextBox10_6 = New System.Windows.Forms.TextBox
        Me.Label10_1 = New System.Windows.Forms.Label
        Me.ButtonLookup10_5 = New System.Windows.Forms.Button
        Me.TextBox10_5 = New System.Windows.Forms.TextBox
        Me.ButtonLookup10_4 = New System.Windows.Forms.Button
        Me.TextBox10_4 = New System.Windows.Forms.TextBox
        Me.ButtonLookup10_3 = New System.Windows.Forms.Button
        Me.TextBox10_3 = New System.Windows.Forms.TextBox
        Me.ButtonLookup10_2 = New System.Windows.Forms.Button
        Me.TextBox10_2 = New System.Windows.Forms.TextBox
        Me.ButtonLookup10_1 = New System.Windows.Forms.Button
        Me.TextBox10_1 = New System.Windows.Forms.TextBox
        Me.ButtonLookup10_0 = New System.Windows.Forms.Button
        Me.TextBox10_0 = New System.Windows.Forms.TextBox
        Me.Label10_0 = New System.Windows.Forms.Label
        Me.CheckBox10_2 = New System.Windows.Forms.CheckBox
        Me.CheckBox10_1 = New System.Windows.Forms.CheckBox
        Me.CheckBox10_0 = New System.Windows.Forms.CheckBox
        Me.TabPage11 = New System.Windows.Forms.TabPage
        Me.GroupBox11_3 = New System.Windows.Forms.GroupBox
        Me.Label11_22 = New System.Windows.Forms.Label
        Me.ButtonLookup11_33 = New System.Windows.Forms.Button
        Me.TextBox11_33 = New System.Windows.Forms.TextBox
        Me.Label11_21 = New System.Windows.Forms.Label
        Me.ButtonLookup11_32 = New System.Windows.Forms.Button
        Me.TextBox11_32 = New System.Windows.Forms.TextBox
        Me.Label11_20 = New System.Windows.Forms.Label
        Me.ButtonLookup11_31 = New System.Windows.Forms.Button
        Me.TextBox11_31 = New System.Windows.Forms.TextBox
        Me.Label11_19 = New System.Windows.Forms.Label
        Me.ButtonLookup11_30 = New System.Windows.Forms.Button
        Me.TextBox11_30 = New System.Windows.Forms.TextBox
        Me.Label11_18 = New System.Windows.Forms.Label
        Me.ButtonLookup11_29 = New System.Windows.Forms.Button
        Me.TextBox11_29 = New System.Windows.Forms.TextBox
        Me.Label11_17 = New System.Windows.Forms.Label
        Me.ButtonLookup11_28 = New System.Windows.Forms.Button
        Me.TextBox11_28 = New System.Windows.Forms.TextBox
        Me.ButtonLookup11_27 = New System.Windows.Forms.Button
        Me.TextBox11_27 = New System.Windows.Forms.TextBox
        Me.Label11_16 = New System.Windows.Forms.Label
        Me.ButtonLookup11_26 = New System.Windows.Forms.Button
        Me.TextBox11_26 = New System.Windows.Forms.TextBox
        Me.GroupBox11_2 = New System.Windows.Forms.GroupBox
        Me.ButtonLookup11_25 = New System.Windows.Forms.Button
        Me.TextBox11_25 = New System.Windows.Forms.TextBox
        Me.Label11_15 = New System.Windows.Forms.Label
        Me.ButtonLookup11_24 = New System.Windows.Forms.Button
        Me.TextBox11_24 = New System.Windows.Forms.TextBox
        Me.ButtonLookup11_23 = New System.Windows.Forms.Button
        Me.TextBox11_23 = New System.Windows.Forms.TextBox
        Me.Label11_14 = New System.Windows.Forms.Label
        Me.ButtonLookup11_22 = New System.Windows.Forms.Button
        Me.TextBox11_22 = New System.Windows.Forms.TextBox
        Me.ButtonLookup11_21 = New System.Windows.Forms.Button
        Me.TextBox11_21 = New System.Windows.Forms.TextBox
        Me.Label11_13 = New System.Windows.Forms.Label
        Me.ButtonLookup11_20 = New System.Windows.Forms.Button
        Me.TextBox11_20 = New System.Windows.Forms.TextBox
        Me.ButtonLookup11_19 = New System.Windows.Forms.Button
        Me.TextBox11_19 = New System.Windows.Forms.TextBox
        Me.Label11_12 = New System.Windows.Forms.Label
        Me.ButtonLookup11_18 = New System.Windows.Forms.Button
        Me.TextBox11_18 = New System.Windows.Forms.TextBox
        Me.Label11_11 = New System.Windows.Forms.Label
        Me.ButtonLookup11_17 = New System.Windows.Forms.Button
        Me.TextBox11_17 = New System.Windows.Forms.TextBox
        Me.GroupBox11_1 = New System.Windows.Forms.GroupBox
        Me.ButtonLookup11_16 = New System.Windows.Forms.Button
        Me.TextBox11_16 = New System.Windows.Forms.TextBox
        Me.Label11_10 = New System.Windows.Forms.Label
        Me.ButtonLookup11_15 = New System.Windows.Forms.Button
        Me.TextBox11_15 = New System.Windows.Forms.TextBox
        Me.ButtonLookup11_14 = New System.Windows.Forms.Button
        Me.TextBox11_14 = New System.Windows.Forms.TextBox
        Me.Label11_9 = New System.Windows.Forms.Label
        Me.ButtonLookup11_13 = New System.Windows.Forms.Button
        Me.TextBox11_13 = New System.Windows.Forms.TextBox
        Me.ButtonLookup11_12 = New System.Windows.Forms.Button
        Me.TextBox11_12 = New System.Windows.Forms.TextBox
        Me.Label11_8 = New System.Windows.Forms.Label
        Me.ButtonLookup11_11 = New System.Windows.Forms.Button
        Me.TextBox11_11 = New System.Windows.Forms.TextBox
        Me.ButtonLookup11_10 = New System.Windows.Forms.Button
        Me.TextBox11_10 = New System.Windows.Forms.TextBox
        Me.Label11_7 = New System.Windows.Forms.Label
        Me.ButtonLookup11_9 = New System.Windows.Forms.Button
        Me.TextBox11_9 = New System.Windows.Forms.TextBox
        Me.ButtonLookup11_8 = New System.Windows.Forms.Button
        Me.TextBox11_8 = New System.Windows.Forms.TextBox
        Me.Label11_6 = New System.Windows.Forms.Label
        Me.ButtonLookup11_7 = New System.Windows.Forms.Button
        Me.TextBox11_7 = New System.Windows.Forms.TextBox
        Me.Label11_5 = New System.Windows.Forms.Label
        Me.ButtonLookup11_6 = New System.Windows.Forms.Button
        Me.TextBox11_6 = New System.Windows.Forms.TextBox
        Me.GroupBox11_0 = New System.Windows.Forms.GroupBox
        Me.Label11_4 = New System.Windows.Forms.Label
        Me.ButtonLookup11_5 = New System.Windows.Forms.Button
        Me.TextBox11_5 = New System.Windows.Forms.TextBox
        Me.Label11_3 = New System.Windows.Forms.Label
        Me.ButtonLookup11_4 = New System.Windows.Forms.Button
        Me.TextBox11_4 = New System.Windows.Forms.TextBox
        Me.Label11_2 = New System.Windows.Forms.Label
        Me.ButtonLookup11_3 = New System.Windows.Forms.Button
        Me.TextBox11_3 = New System.Windows.Forms.TextBox
        Me.Label11_1 = New System.Windows.Forms.Label
        Me.ButtonLookup11_2 = New System.Windows.Forms.Button
        Me.TextBox11_2 = New System.Windows.Forms.TextBox
        Me.ButtonLookup11_1 = New System.Windows.Forms.Button
        Me.TextBox11_1 = New System.Windows.Forms.TextBox
        Me.Label11_0 = New System.Windows.Forms.Label
        Me.ButtonLookup11_0 = New System.Windows.Forms.Button
        Me.TextBox11_0 = New System.Windows.Forms.TextBox
        Me.CheckBox11_0 = New System.Windows.Forms.CheckBox
        Me.TabPage12 = New System.Windows.Forms.TabPage
        Me.GroupBox12_2 = New System.Windows.Forms.GroupBox
        Me.CheckBox12_3 = New System.Windows.Forms.CheckBox
        Me.ButtonLookup12_18 = New System.Windows.Forms.Button
        Me.TextBox12_18 = New System.Windows.Forms.TextBox
        Me.Label12_10 = New System.Windows.Forms.Label
        Me.ButtonLookup12_17 = New System.Windows.Forms.Button
        Me.TextBox12_17 = New System.Windows.Forms.TextBox
        Me.ButtonLookup12_16 = New System.Windows.Forms.Button
        Me.TextBox12_16 = New System.Windows.Forms.TextBox
        Me.Label12_9 = New System.Windows.Forms.Label
        Me.ButtonLookup12_15 = New System.Windows.Forms.Button
        Me.TextBox12_15 = New System.Windows.Forms.TextBox
        Me.Label12_8 = New System.Windows.Forms.Label
        Me.ButtonLookup12_14 = New System.Windows.Forms.Button
        Me.TextBox12_14 = New System.Windows.Forms.TextBox
        Me.Label12_7 = New System.Windows.Forms.Label
        Me.ButtonLookup12_13 = New System.Windows.Forms.Button
        Me.TextBox12_13 = New System.Windows.Forms.TextBox
        Me.CheckBox12_2 = New System.Windows.Forms.CheckBox
        Me.GroupBox12_1 = New System.Windows.Forms.GroupBox
        Me.CheckBox12_1 = New System.Windows.Forms.CheckBox
        Me.ButtonLookup12_12 = New System.Windows.Forms.Button
        Me.TextBox12_12 = New System.Windows.Forms.TextBox
        Me.Label12_6 = New System.Windows.Forms.Label
        Me.ButtonLookup12_11 = New System.Windows.Forms.Button
        Me.TextBox12_11 = New System.Windows.Forms.TextBox
        Me.ButtonLookup12_10 = New System.Windows.Forms.Button
        Me.TextBox12_10 = New System.Windows.Forms.TextBox
        Me.Label12_5 = New System.Windows.Forms.Label
        Me.ButtonLookup12_9 = New System.Windows.Forms.Button
        Me.TextBox12_9 = New System.Windows.Forms.TextBox
        Me.Label12_4 = New System.Windows.Forms.Label
        Me.ButtonLookup12_8 = New System.Windows.Forms.Button
        Me.TextBox12_8 = New System.Windows.Forms.TextBox
        Me.GroupBox12_0 = New System.Windows.Forms.GroupBox
        Me.ButtonLookup12_7 = New System.Windows.Forms.Button
        Me.TextBox12_7 = New System.Windows.Forms.TextBox
        Me.Label12_3 = New System.Windows.Forms.Label
        Me.ButtonLookup12_6 = New System.Windows.Forms.Button
        Me.TextBox12_6 = New System.Windows.Forms.TextBox
        Me.ButtonLookup12_5 = New System.Windows.Forms.Button
        Me.TextBox12_5 = New System.Windows.Forms.TextBox
        Me.Label12_2 = New System.Windows.Forms.Label
        Me.ButtonLookup12_4 = New System.Windows.Forms.Button
        Me.TextBox12_4 = New System.Windows.Forms.TextBox
        Me.ButtonLookup12_3 = New System.Windows.Forms.Button
        Me.TextBox12_3 = New System.Windows.Forms.TextBox
        Me.Label12_1 = New System.Windows.Forms.Label
        Me.ButtonLookup12_2 = New System.Windows.Forms.Button
        Me.TextBox12_2 = New System.Windows.Forms.TextBox
        Me.ButtonLookup12_1 = New System.Windows.Forms.Button
        Me.TextBox12_1 = New System.Windows.Forms.TextBox
        Me.Label12_0 = New System.Windows.Forms.Label
        Me.ButtonLookup12_0 = New System.Windows.Forms.Button
        Me.TextBox12_0 = New System.Windows.Forms.TextBox
        Me.CheckBox12_0 = New System.Windows.Forms.CheckBox
        Me.TabPage13 = New System.Windows.Forms.TabPage
        Me.TextBox13_10 = New System.Windows.Forms.TextBox
        Me.Label13_5 = New System.Windows.Forms.Label
        Me.ButtonLookup13_9 = New System.Windows.Forms.Button
        Me.TextBox13_9 = New System.Windows.Forms.TextBox
        Me.ButtonLookup13_8 = New System.Windows.Forms.Button
        Me.TextBox13_8 = New System.Windows.Forms.TextBox
        Me.ButtonLookup13_7 = New System.Windows.Forms.Button
        Me.TextBox13_7 = New System.Windows.Forms.TextBox
        Me.ButtonLookup13_6 = New System.Windows.Forms.Button
        Me.TextBox13_6 = New System.Windows.Forms.TextBox
        Me.ButtonLookup13_5 = New System.Windows.Forms.Button
        Me.TextBox13_5 = New System.Windows.Forms.TextBox
        Me.ButtonLookup13_4 = New System.Windows.Forms.Button
        Me.TextBox13_4 = New System.Windows.Forms.TextBox
        Me.Label13_4 = New System.Windows.Forms.Label
        Me.ButtonLookup13_3 = New System.Windows.Forms.Button
        Me.TextBox13_3 = New System.Windows.Forms.TextBox
        Me.Label13_3 = New System.Windows.Forms.Label
        Me.ButtonLookup13_2 = New System.Windows.Forms.Button
        Me.TextBox13_2 = New System.Windows.Forms.TextBox
        Me.Label13_2 = New System.Windows.Forms.Label
        Me.ButtonLookup13_1 = New System.Windows.Forms.Button
        Me.TextBox13_1 = New System.Windows.Forms.TextBox
        Me.Label13_1 = New System.Windows.Forms.Label
        Me.ButtonLookup13_0 = New System.Windows.Forms.Button
        Me.TextBox13_0 = New System.Windows.Forms.TextBox
        Me.Label13_0 = New System.Windows.Forms.Label
        Me.TabPage14 = New System.Windows.Forms.TabPage
        Me.TextBox14_4 = New System.Windows.Forms.TextBox
        Me.Label14_2 = New System.Windows.Forms.Label
        Me.TextBox14_3 = New System.Windows.Forms.TextBox
        Me.TextBox14_2 = New System.Windows.Forms.TextBox
        Me.Label14_1 = New System.Windows.Forms.Label
        Me.ButtonLookup14_1 = New System.Windows.Forms.Button
        Me.TextBox14_1 = New System.Windows.Forms.TextBox
        Me.ButtonLookup14_0 = New System.Windows.Forms.Button
        Me.TextBox14_0 = New System.Windows.Forms.TextBox
        Me.Label14_0 = New System.Windows.Forms.Label
        Me.TabPage15 = New System.Windows.Forms.TabPage
        Me.TextBox15_4 = New System.Windows.Forms.TextBox
        Me.Label15_11 = New System.Windows.Forms.Label
        Me.TextBox15_12 = New System.Windows.Forms.TextBox
        Me.Label15_10 = New System.Windows.Forms.Label
        Me.TextBox15_11 = New System.Windows.Forms.TextBox
        Me.Label15_9 = New System.Windows.Forms.Label
        Me.GroupBox15_3 = New System.Windows.Forms.GroupBox
        Me.Label15_8 = New System.Windows.Forms.Label
        Me.TextBox15_10 = New System.Windows.Forms.TextBox
        Me.Label15_7 = New System.Windows.Forms.Label
        Me.TextBox15_9 = New System.Windows.Forms.TextBox
        Me.Label15_6 = New System.Windows.Forms.Label
        Me.TextBox15_8 = New System.Windows.Forms.TextBox
        Me.Label15_5 = New System.Windows.Forms.Label
        Me.TextBox15_7 = New System.Windows.Forms.TextBox
        Me.Label15_4 = New System.Windows.Forms.Label
        Me.TextBox15_6 = New System.Windows.Forms.TextBox
        Me.Label15_3 = New System.Windows.Forms.Label
        Me.TextBox15_5 = New System.Windows.Forms.TextBox
        Me.GroupBox15_2 = New System.Windows.Forms.GroupBox
        Me.ButtonLookup15_3 = New System.Windows.Forms.Button
        Me.TextBox15_3 = New System.Windows.Forms.TextBox
        Me.Label15_2 = New System.Windows.Forms.Label
        Me.ButtonLookup15_2 = New System.Windows.Forms.Button
        Me.TextBox15_2 = New System.Windows.Forms.TextBox
        Me.GroupBox15_1 = New System.Windows.Forms.GroupBox
        Me.ButtonLookup15_1 = New System.Windows.Forms.Button
        Me.TextBox15_1 = New System.Windows.Forms.TextBox
        Me.Label15_1 = New System.Windows.Forms.Label
        Me.Label15_0 = New System.Windows.Forms.Label
        Me.ButtonLookup15_0 = New System.Windows.Forms.Button
        Me.TextBox15_0 = New System.Windows.Forms.TextBox
        Me.GroupBox15_0 = New System.Windows.Forms.GroupBox
        Me.CheckBox15_0 = New System.Windows.Forms.CheckBox
        Me.TabPage16 = New System.Windows.Forms.TabPage
        Me.TextBox16_5 = New System.Windows.Forms.TextBox
        Me.Label16_5 = New System.Windows.Forms.Label
        Me.ButtonLookup16_4 = New System.Windows.Forms.Button
        Me.TextBox16_4 = New System.Windows.Forms.TextBox
        Me.Label16_4 = New System.Windows.Forms.Label
        Me.ButtonLookup16_3 = New System.Windows.Forms.Button
        Me.TextBox16_3 = New System.Windows.Forms.TextBox
        Me.Label16_3 = New System.Windows.Forms.Label
        Me.ButtonLookup16_2 = New System.Windows.Forms.Button
        Me.TextBox16_2 = New System.Windows.Forms.TextBox
        Me.Label16_2 = New System.Windows.Forms.Label
        Me.ButtonLookup16_1 = New System.Windows.Forms.Button
        Me.TextBox16_1 = New System.Windows.Forms.TextBox
        Me.Label16_1 = New System.Windows.Forms.Label
        Me.ButtonLookup16_0 = New System.Windows.Forms.Button
        Me.TextBox16_0 = New System.Windows.Forms.TextBox
        Me.Label16_0 = New System.Windows.Forms.Label
        Me.TabPage17 = New System.Windows.Forms.TabPage
        Me.TextBox17_5 = New System.Windows.Forms.TextBox
        Me.TextBox17_4 = New System.Windows.Forms.TextBox
        Me.TextBox17_3 = New System.Windows.Forms.TextBox
        Me.TextBox17_2 = New System.Windows.Forms.TextBox
        Me.TextBox17_1 = New System.Windows.Forms.TextBox
        Me.TextBox17_0 = New System.Windows.Forms.TextBox
        Me.TabPage18 = New System.Windows.Forms.TabPage
        Me.CheckBox18_42 = New System.Windows.Forms.CheckBox
        Me.CheckBox18_41 = New System.Windows.Forms.CheckBox
        Me.CheckBox18_40 = New System.Windows.Forms.CheckBox
        Me.CheckBox18_39 = New System.Windows.Forms.CheckBox
        Me.CheckBox18_38 = New System.Windows.Forms.CheckBox
        Me.CheckBox18_37 = New System.Windows.Forms.CheckBox
        Me.CheckBox18_36 = New System.Windows.Forms.CheckBox
        Me.CheckBox18_35 = New System.Windows.Forms.CheckBox
        Me.CheckBox18_34 = New System.Windows.Forms.CheckBox
        Me.CheckBox18_33 = New System.Windows.Forms.CheckBox
        Me.CheckBox18_32 = New System.Windows.Forms.CheckBox
        Me.CheckBox18_31 = New System.Windows.Forms.CheckBox
        Me.Label18_17 = New System.Windows.Forms.Label
        Me.CheckBox18_30 = New System.Windows.Forms.CheckBox
        Me.CheckBox18_29 = New System.Windows.Forms.CheckBox
        Me.CheckBox18_28 = New System.Windows.Forms.CheckBox
        Me.Label18_16 = New System.Windows.Forms.Label
        Me.CheckBox18_27 = New System.Windows.Forms.CheckBox
        Me.CheckBox18_26 = New System.Windows.Forms.CheckBox
        Me.CheckBox18_25 = New System.Windows.Forms.CheckBox
        Me.TextBox18_20 = New System.Windows.Forms.TextBox
        Me.TextBox18_19 = New System.Windows.Forms.TextBox
        Me.TextBox18_18 = New System.Windows.Forms.TextBox
        Me.Label18_15 = New System.Windows.Forms.Label
        Me.Label18_14 = New System.Windows.Forms.Label
        Me.CheckBox18_24 = New System.Windows.Forms.CheckBox
        Me.CheckBox18_23 = New System.Windows.Forms.CheckBox
        Me.CheckBox18_22 = New System.Windows.Forms.CheckBox
        Me.TextBox18_17 = New System.Windows.Forms.TextBox
        Me.TextBox18_16 = New System.Windows.Forms.TextBox
        Me.TextBox18_15 = New System.Windows.Forms.TextBox
        Me.Label18_13 = New System.Windows.Forms.Label
        Me.TextBox18_14 = New System.Windows.Forms.TextBox
        Me.TextBox18_13 = New System.Windows.Forms.TextBox
        Me.TextBox18_12 = New System.Windows.Forms.TextBox
        Me.Label18_12 = New System.Windows.Forms.Label
        Me.CheckBox18_21 = New System.Windows.Forms.CheckBox
        Me.CheckBox18_20 = New System.Windows.Forms.CheckBox
        Me.CheckBox18_19 = New System.Windows.Forms.CheckBox
        Me.Label18_11 = New System.Windows.Forms.Label
        Me.CheckBox18_18 = New System.Windows.Forms.CheckBox
        Me.TextBox18_11 = New System.Windows.Forms.TextBox
        Me.TextBox18_10 = New System.Windows.Forms.TextBox
        Me.TextBox18_9 = New System.Windows.Forms.TextBox
        Me.Label18_10 = New System.Windows.Forms.Label
        Me.TextBox18_8 = New System.Windows.Forms.TextBox
        Me.TextBox18_7 = New System.Windows.Forms.TextBox
        Me.TextBox18_6 = New System.Windows.Forms.TextBox
        Me.Label18_9 = New System.Windows.Forms.Label
        Me.CheckBox18_17 = New System.Windows.Forms.CheckBox
        Me.CheckBox18_15 = New System.Windows.Forms.CheckBox
        Me.CheckBox18_13 = New System.Windows.Forms.CheckBox
        Me.Label18_8 = New System.Windows.Forms.Label
        Me.CheckBox18_16 = New System.Windows.Forms.CheckBox
        Me.CheckBox18_14 = New System.Windows.Forms.CheckBox
        Me.CheckBox18_12 = New System.Windows.Forms.CheckBox
        Me.Label18_7 = New System.Windows.Forms.Label
        Me.CheckBox18_11 = New System.Windows.Forms.CheckBox
        Me.CheckBox18_10 = New System.Windows.Forms.CheckBox
        Me.CheckBox18_9 = New System.Windows.Forms.CheckBox
        Me.TextBox18_5 = New System.Windows.Forms.TextBox
        Me.TextBox18_4 = New System.Windows.Forms.TextBox
        Me.TextBox18_3 = New System.Windows.Forms.TextBox
        Me.Label18_6 = New System.Windows.Forms.Label
        Me.TextBox18_2 = New System.Windows.Forms.TextBox
        Me.TextBox18_1 = New System.Windows.Forms.TextBox
        Me.TextBox18_0 = New System.Windows.Forms.TextBox
        Me.Label18_5 = New System.Windows.Forms.Label
        Me.CheckBox18_8 = New System.Windows.Forms.CheckBox
        Me.CheckBox18_6 = New System.Windows.Forms.CheckBox
        Me.CheckBox18_4 = New System.Windows.Forms.CheckBox
        Me.Label18_4 = New System.Windows.Forms.Label
        Me.CheckBox18_7 = New System.Windows.Forms.CheckBox
        Me.CheckBox18_5 = New System.Windows.Forms.CheckBox
        Me.CheckBox18_3 = New System.Windows.Forms.CheckBox
        Me.Label18_3 = New System.Windows.Forms.Label
        Me.CheckBox18_2 = New System.Windows.Forms.CheckBox
        Me.Label18_2 = New System.Windows.Forms.Label
        Me.CheckBox18_1 = New System.Windows.Forms.CheckBox
        Me.CheckBox18_0 = New System.Windows.Forms.CheckBox
        Me.Label18_1 = New System.Windows.Forms.Label
        Me.Label18_0 = New System.Windows.Forms.Label
        Me.TabPage19 = New System.Windows.Forms.TabPage
        Me.TextBox19_0 = New System.Windows.Forms.TextBox
        Me.Label19_10 = New System.Windows.Forms.Label
        Me.Label19_9 = New System.Windows.Forms.Label
        Me.CheckBox19_13 = New System.Windows.Forms.CheckBox
        Me.CheckBox19_12 = New System.Windows.Forms.CheckBox
        Me.Label19_8 = New System.Windows.Forms.Label
        Me.CheckBox19_11 = New System.Windows.Forms.CheckBox
        Me.CheckBox19_10 = New System.Windows.Forms.CheckBox
        Me.Label19_7 = New System.Windows.Forms.Label
        Me.CheckBox19_9 = New System.Windows.Forms.CheckBox
        Me.CheckBox19_8 = New System.Windows.Forms.CheckBox
        Me.Label19_6 = New System.Windows.Forms.Label
        Me.CheckBox19_7 = New System.Windows.Forms.CheckBox
        Me.CheckBox19_6 = New System.Windows.Forms.CheckBox
        Me.Label19_5 = New System.Windows.Forms.Label
        Me.CheckBox19_5 = New System.Windows.Forms.CheckBox
        Me.CheckBox19_4 = New System.Windows.Forms.CheckBox
        Me.Label19_4 = New System.Windows.Forms.Label
        Me.CheckBox19_3 = New System.Windows.Forms.CheckBox
        Me.CheckBox19_2 = New System.Windows.Forms.CheckBox
        Me.Label19_3 = New System.Windows.Forms.Label
        Me.CheckBox19_1 = New System.Windows.Forms.CheckBox
        Me.CheckBox19_0 = New System.Windows.Forms.CheckBox
        Me.Label19_2 = New System.Windows.Forms.Label
        Me.Label19_1 = New System.Windows.Forms.Label
        Me.Label19_0 = New System.Windows.Forms.Label
        Me.TabPage20 = New System.Windows.Forms.TabPage
        Me.TextBox20_0 = New System.Windows.Forms.TextBox
        Me.Label20_24 = New System.Windows.Forms.Label
        Me.TextBox20_6 = New System.Windows.Forms.TextBox
        Me.TextBox20_9 = New System.Windows.Forms.TextBox
        Me.Label20_23 = New System.Windows.Forms.Label
        Me.TextBox20_8 = New System.Windows.Forms.TextBox
        Me.Label20_22 = New System.Windows.Forms.Label
        Me.Label20_21 = New System.Windows.Forms.Label
        Me.CheckBox20_28 = New System.Windows.Forms.CheckBox
        Me.Label20_20 = New System.Windows.Forms.Label
        Me.CheckBox20_27 = New System.Windows.Forms.CheckBox
        Me.TextBox20_7 = New System.Windows.Forms.TextBox
        Me.Label20_19 = New System.Windows.Forms.Label
        Me.Label20_18 = New System.Windows.Forms.Label
        Me.CheckBox20_26 = New System.Windows.Forms.CheckBox
        Me.Label20_17 = New System.Windows.Forms.Label
        Me.CheckBox20_25 = New System.Windows.Forms.CheckBox
        Me.Label20_16 = New System.Windows.Forms.Label
        Me.CheckBox20_24 = New System.Windows.Forms.CheckBox
        Me.Label20_15 = New System.Windows.Forms.Label
        Me.TextBox20_5 = New System.Windows.Forms.TextBox
        Me.TextBox20_4 = New System.Windows.Forms.TextBox
        Me.TextBox20_3 = New System.Windows.Forms.TextBox
        Me.TextBox20_2 = New System.Windows.Forms.TextBox
        Me.TextBox20_1 = New System.Windows.Forms.TextBox
        Me.Label20_14 = New System.Windows.Forms.Label
        Me.Label20_13 = New System.Windows.Forms.Label
        Me.CheckBox20_23 = New System.Windows.Forms.CheckBox
        Me.CheckBox20_22 = New System.Windows.Forms.CheckBox
        Me.CheckBox20_21 = New System.Windows.Forms.CheckBox
        Me.CheckBox20_20 = New System.Windows.Forms.CheckBox
        Me.CheckBox20_19 = New System.Windows.Forms.CheckBox
        Me.CheckBox20_18 = New System.Windows.Forms.CheckBox
        Me.Label20_12 = New System.Windows.Forms.Label
        Me.CheckBox20_17 = New System.Windows.Forms.CheckBox
        Me.CheckBox20_16 = New System.Windows.Forms.CheckBox
        Me.CheckBox20_15 = New System.Windows.Forms.CheckBox
        Me.CheckBox20_14 = New System.Windows.Forms.CheckBox
        Me.CheckBox20_13 = New System.Windows.Forms.CheckBox
        Me.CheckBox20_12 = New System.Windows.Forms.CheckBox
        Me.Label20_11 = New System.Windows.Forms.Label
        Me.CheckBox20_11 = New System.Windows.Forms.CheckBox
        Me.CheckBox20_10 = New System.Windows.Forms.CheckBox
        Me.CheckBox20_9 = New System.Windows.Forms.CheckBox
        Me.CheckBox20_8 = New System.Windows.Forms.CheckBox
        Me.CheckBox20_7 = New System.Windows.Forms.CheckBox
        Me.CheckBox20_6 = New System.Windows.Forms.CheckBox
        Me.Label20_10 = New System.Windows.Forms.Label
        Me.CheckBox20_5 = New System.Windows.Forms.CheckBox
        Me.Label20_9 = New System.Windows.Forms.Label
        Me.CheckBox20_4 = New System.Windows.Forms.CheckBox
        Me.Label20_8 = New System.Windows.Forms.Label
        Me.CheckBox20_3 = New System.Windows.Forms.CheckBox
        Me.Label20_7 = New System.Windows.Forms.Label
        Me.CheckBox20_2 = New System.Windows.Forms.CheckBox
        Me.Label20_6 = New System.Windows.Forms.Label
        Me.CheckBox20_1 = New System.Windows.Forms.CheckBox
        Me.Label20_5 = New System.Windows.Forms.Label
        Me.CheckBox20_0 = New System.Windows.Forms.CheckBox
        Me.Label20_4 = New System.Windows.Forms.Label
        Me.Label20_3 = New System.Windows.Forms.Label
        Me.Label20_2 = New System.Windows.Forms.Label
        Me.Label20_1 = New System.Windows.Forms.Label
        Me.Label20_0 = New System.Windows.Forms.Label
        Me.TabPage21 = New System.Windows.Forms.TabPage
        Me.TextBox21_0 = New System.Windows.Forms.TextBox
        Me.Label21_24 = New System.Windows.Forms.Label
        Me.Label21_23 = New System.Windows.Forms.Label
        Me.CheckBox21_47 = New System.Windows.Forms.CheckBox
        Me.CheckBox21_46 = New System.Windows.Forms.CheckBox
        Me.CheckBox21_45 = New System.Windows.Forms.CheckBox
        Me.Label21_22 = New System.Windows.Forms.Label
        Me.CheckBox21_44 = New System.Windows.Forms.CheckBox
        Me.CheckBox21_43 = New System.Windows.Forms.CheckBox
        Me.CheckBox21_42 = New System.Windows.Forms.CheckBox
        Me.Label21_21 = New System.Windows.Forms.Label
        Me.CheckBox21_41 = New System.Windows.Forms.CheckBox
        Me.CheckBox21_40 = New System.Windows.Forms.CheckBox
        Me.CheckBox21_39 = New System.Windows.Forms.CheckBox
        Me.Label21_20 = New System.Windows.Forms.Label
        Me.CheckBox21_38 = New System.Windows.Forms.CheckBox
        Me.CheckBox21_37 = New System.Windows.Forms.CheckBox
        Me.CheckBox21_36 = New System.Windows.Forms.CheckBox
        Me.Label21_19 = New System.Windows.Forms.Label
        Me.CheckBox21_35 = New System.Windows.Forms.CheckBox
        Me.Label21_18 = New System.Windows.Forms.Label
        Me.CheckBox21_34 = New System.Windows.Forms.CheckBox
        Me.CheckBox21_33 = New System.Windows.Forms.CheckBox
        Me.Label21_17 = New System.Windows.Forms.Label
        Me.Label21_16 = New System.Windows.Forms.Label
        Me.Label21_15 = New System.Windows.Forms.Label
        Me.Label21_14 = New System.Windows.Forms.Label
        Me.CheckBox21_32 = New System.Windows.Forms.CheckBox
        Me.CheckBox21_31 = New System.Windows.Forms.CheckBox
        Me.CheckBox21_30 = New System.Windows.Forms.CheckBox
        Me.Label21_13 = New System.Windows.Forms.Label
        Me.CheckBox21_29 = New System.Windows.Forms.CheckBox
        Me.CheckBox21_28 = New System.Windows.Forms.CheckBox
        Me.CheckBox21_27 = New System.Windows.Forms.CheckBox
        Me.Label21_12 = New System.Windows.Forms.Label
        Me.CheckBox21_26 = New System.Windows.Forms.CheckBox
        Me.CheckBox21_25 = New System.Windows.Forms.CheckBox
        Me.CheckBox21_24 = New System.Windows.Forms.CheckBox
        Me.Label21_11 = New System.Windows.Forms.Label
        Me.CheckBox21_23 = New System.Windows.Forms.CheckBox
        Me.CheckBox21_22 = New System.Windows.Forms.CheckBox
        Me.CheckBox21_21 = New System.Windows.Forms.CheckBox
        Me.Label21_10 = New System.Windows.Forms.Label
        Me.CheckBox21_20 = New System.Windows.Forms.CheckBox
        Me.CheckBox21_19 = New System.Windows.Forms.CheckBox
        Me.CheckBox21_18 = New System.Windows.Forms.CheckBox
        Me.Label21_9 = New System.Windows.Forms.Label
        Me.CheckBox21_17 = New System.Windows.Forms.CheckBox
        Me.CheckBox21_16 = New System.Windows.Forms.CheckBox
        Me.CheckBox21_15 = New System.Windows.Forms.CheckBox
        Me.Label21_8 = New System.Windows.Forms.Label
        Me.CheckBox21_14 = New System.Windows.Forms.CheckBox
        Me.CheckBox21_13 = New System.Windows.Forms.CheckBox
        Me.CheckBox21_12 = New System.Windows.Forms.CheckBox
        Me.Label21_7 = New System.Windows.Forms.Label
        Me.CheckBox21_11 = New System.Windows.Forms.CheckBox
        Me.CheckBox21_10 = New System.Windows.Forms.CheckBox
        Me.CheckBox21_9 = New System.Windows.Forms.CheckBox
        Me.Label21_6 = New System.Windows.Forms.Label
        Me.CheckBox21_8 = New System.Windows.Forms.CheckBox
        Me.CheckBox21_7 = New System.Windows.Forms.CheckBox
        Me.CheckBox21_6 = New System.Windows.Forms.CheckBox
        Me.Label21_5 = New System.Windows.Forms.Label
        Me.CheckBox21_5 = New System.Windows.Forms.CheckBox
        Me.CheckBox21_4 = New System.Windows.Forms.CheckBox
        Me.CheckBox21_3 = New System.Windows.Forms.CheckBox
        Me.Label21_4 = New System.Windows.Forms.Label
        Me.CheckBox21_2 = New System.Windows.Forms.CheckBox
        Me.Label21_3 = New System.Windows.Forms.Label
        Me.CheckBox21_1 = New System.Windows.Forms.CheckBox
        Me.CheckBox21_0 = New System.Windows.Forms.CheckBox
        Me.Label21_2 = New System.Windows.Forms.Label
        Me.Label21_1 = New System.Windows.Forms.Label
        Me.Label21_0 = New System.Windows.Forms.Label
        Me.TabPage22 = New System.Windows.Forms.TabPage
        Me.CheckBox22_11 = New System.Windows.Forms.CheckBox
        Me.CheckBox22_10 = New System.Windows.Forms.CheckBox
        Me.ButtonLookup22_5 = New System.Windows.Forms.Button
        Me.TextBox22_5 = New System.Windows.Forms.TextBox
        Me.CheckBox22_9 = New System.Windows.Forms.CheckBox
        Me.CheckBox22_8 = New System.Windows.Forms.CheckBox
        Me.ButtonLookup22_4 = New System.Windows.Forms.Button
        Me.TextBox22_4 = New System.Windows.Forms.TextBox
        Me.CheckBox22_7 = New System.Windows.Forms.CheckBox
        Me.CheckBox22_6 = New System.Windows.Forms.CheckBox
        Me.ButtonLookup22_3 = New System.Windows.Forms.Button
        Me.TextBox22_3 = New System.Windows.Forms.TextBox
        Me.CheckBox22_5 = New System.Windows.Forms.CheckBox
        Me.CheckBox22_4 = New System.Windows.Forms.CheckBox
        Me.ButtonLookup22_2 = New System.Windows.Forms.Button
        Me.TextBox22_2 = New System.Windows.Forms.TextBox
        Me.CheckBox22_3 = New System.Windows.Forms.CheckBox
        Me.CheckBox22_2 = New System.Windows.Forms.CheckBox
        Me.ButtonLookup22_1 = New System.Windows.Forms.Button
        Me.TextBox22_1 = New System.Windows.Forms.TextBox
        Me.CheckBox22_1 = New System.Windows.Forms.CheckBox
        Me.CheckBox22_0 = New System.Windows.Forms.CheckBox
        Me.Label22_2 = New System.Windows.Forms.Label
        Me.Label22_1 = New System.Windows.Forms.Label
        Me.ButtonLookup22_0 = New System.Windows.Forms.Button
        Me.TextBox22_0 = New System.Windows.Forms.TextBox
        Me.Label22_0 = New System.Windows.Forms.Label
        Me.TabPage23 = New System.Windows.Forms.TabPage
        Me.ComboBox23_2 = New System.Windows.Forms.ComboBox
        Me.Label23_18 = New System.Windows.Forms.Label
        Me.ComboBox23_1 = New System.Windows.Forms.ComboBox
        Me.Label23_17 = New System.Windows.Forms.Label
        Me.ComboBox23_0 = New System.Windows.Forms.ComboBox
        Me.Label23_16 = New System.Windows.Forms.Label
        Me.Label23_15 = New System.Windows.Forms.Label
        Me.ButtonLookup23_12 = New System.Windows.Forms.Button
        Me.TextBox23_12 = New System.Windows.Forms.TextBox
        Me.Label23_14 = New System.Windows.Forms.Label
        Me.CheckBox23_15 = New System.Windows.Forms.CheckBox
        Me.CheckBox23_14 = New System.Windows.Forms.CheckBox
        Me.CheckBox23_13 = New System.Windows.Forms.CheckBox
        Me.CheckBox23_12 = New System.Windows.Forms.CheckBox
        Me.Label23_13 = New System.Windows.Forms.Label
        Me.CheckBox23_11 = New System.Windows.Forms.CheckBox
        Me.CheckBox23_10 = New System.Windows.Forms.CheckBox
        Me.ButtonLookup23_11 = New System.Windows.Forms.Button
        Me.TextBox23_11 = New System.Windows.Forms.TextBox
        Me.Label23_12 = New System.Windows.Forms.Label
        Me.CheckBox23_9 = New System.Windows.Forms.CheckBox
        Me.CheckBox23_8 = New System.Windows.Forms.CheckBox
        Me.ButtonLookup23_10 = New System.Windows.Forms.Button
        Me.TextBox23_10 = New System.Windows.Forms.TextBox
        Me.Label23_11 = New System.Windows.Forms.Label
        Me.ButtonLookup23_9 = New System.Windows.Forms.Button
        Me.TextBox23_9 = New System.Windows.Forms.TextBox
        Me.Label23_10 = New System.Windows.Forms.Label
        Me.ButtonLookup23_8 = New System.Windows.Forms.Button
        Me.TextBox23_8 = New System.Windows.Forms.TextBox
        Me.Label23_9 = New System.Windows.Forms.Label
        Me.ButtonLookup23_7 = New System.Windows.Forms.Button
        Me.TextBox23_7 = New System.Windows.Forms.TextBox
        Me.Label23_8 = New System.Windows.Forms.Label
        Me.CheckBox23_7 = New System.Windows.Forms.CheckBox
        Me.CheckBox23_6 = New System.Windows.Forms.CheckBox
        Me.CheckBox23_5 = New System.Windows.Forms.CheckBox
        Me.CheckBox23_4 = New System.Windows.Forms.CheckBox
        Me.ButtonLookup23_6 = New System.Windows.Forms.Button
        Me.TextBox23_6 = New System.Windows.Forms.TextBox
        Me.Label23_7 = New System.Windows.Forms.Label
        Me.Label23_6 = New System.Windows.Forms.Label
        Me.ButtonLookup23_5 = New System.Windows.Forms.Button
        Me.TextBox23_5 = New System.Windows.Forms.TextBox
        Me.Label23_5 = New System.Windows.Forms.Label
        Me.TextBox23_4 = New System.Windows.Forms.TextBox
        Me.Label23_4 = New System.Windows.Forms.Label
        Me.TextBox23_3 = New System.Windows.Forms.TextBox
        Me.Label23_3 = New System.Windows.Forms.Label
        Me.CheckBox23_3 = New System.Windows.Forms.CheckBox
        Me.TextBox23_2 = New System.Windows.Forms.TextBox
        Me.Label23_2 = New System.Windows.Forms.Label
        Me.CheckBox23_2 = New System.Windows.Forms.CheckBox
        Me.TextBox23_1 = New System.Windows.Forms.TextBox
        Me.Label23_1 = New System.Windows.Forms.Label
        Me.CheckBox23_1 = New System.Windows.Forms.CheckBox
        Me.TextBox23_0 = New System.Windows.Forms.TextBox
        Me.Label23_0 = New System.Windows.Forms.Label
        Me.CheckBox23_0 = New System.Windows.Forms.CheckBox
        Me.CheckBoxCompatibile = New System.Windows.Forms.CheckBox
        Me.ComboBoxStatoEsame = New System.Windows.Forms.ComboBox
        Me.LabelEQ = New System.Windows.Forms.Label
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.StampaQToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.SalvaEsciToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.AnnullaEsciToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.GroupBox11_3.SuspendLayout()
        Me.GroupBox11_2.SuspendLayout()
        Me.GroupBox11_1.SuspendLayout()
        Me.GroupBox11_0.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.GroupBox12_2.SuspendLayout()
        Me.GroupBox12_1.SuspendLayout()
        Me.GroupBox12_0.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        Me.TabPage15.SuspendLayout()
        Me.GroupBox15_3.SuspendLayout()
        Me.GroupBox15_2.SuspendLayout()
        Me.GroupBox15_1.SuspendLayout()
        Me.GroupBox15_0.SuspendLayout()
        Me.TabPage16.SuspendLayout()
        Me.TabPage17.SuspendLayout()
        Me.TabPage18.SuspendLayout()
        Me.TabPage19.SuspendLayout()
        Me.TabPage20.SuspendLayout()
        Me.TabPage21.SuspendLayout()
        Me.TabPage22.SuspendLayout()
        Me.TabPage23.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = True
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.TabControl1)
        Me.Panel1.Controls.Add(Me.CheckBoxCompatibile)
        Me.Panel1.Controls.Add(Me.ComboBoxStatoEsame)
        Me.Panel1.Controls.Add(Me.LabelEQ)
        Me.Panel1.Location = New System.Drawing.Point(0, 28)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(813, 602)
        Me.Panel1.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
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
        Me.TabControl1.Controls.Add(Me.TabPage11)
        Me.TabControl1.Controls.Add(Me.TabPage12)
        Me.TabControl1.Controls.Add(Me.TabPage13)
        Me.TabControl1.Controls.Add(Me.TabPage14)
        Me.TabControl1.Controls.Add(Me.TabPage15)
        Me.TabControl1.Controls.Add(Me.TabPage16)
        Me.TabControl1.Controls.Add(Me.TabPage17)
        Me.TabControl1.Controls.Add(Me.TabPage18)
        Me.TabControl1.Controls.Add(Me.TabPage19)
        Me.TabControl1.Controls.Add(Me.TabPage20)
        Me.TabControl1.Controls.Add(Me.TabPage21)
        Me.TabControl1.Controls.Add(Me.TabPage22)
        Me.TabControl1.Controls.Add(Me.TabPage23)
        Me.TabControl1.Location = New System.Drawing.Point(3, 41)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(803, 554)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.Controls.Add(Me.TextBox1_5)
        Me.TabPage1.Controls.Add(Me.Label1_5)
        Me.TabPage1.Controls.Add(Me.CheckBox1_5)
        Me.TabPage1.Controls.Add(Me.TextBox1_4)
        Me.TabPage1.Controls.Add(Me.Label1_4)
        Me.TabPage1.Controls.Add(Me.TextBox1_3)
        Me.TabPage1.Controls.Add(Me.Label1_3)
        Me.TabPage1.Controls.Add(Me.CheckBox1_4)
        Me.TabPage1.Controls.Add(Me.TextBox1_2)
        Me.TabPage1.Controls.Add(Me.Label1_2)
        Me.TabPage1.Controls.Add(Me.CheckBox1_3)
        Me.TabPage1.Controls.Add(Me.TextBox1_1)
        Me.TabPage1.Controls.Add(Me.Label1_1)
        Me.TabPage1.Controls.Add(Me.CheckBox1_2)
        Me.TabPage1.Controls.Add(Me.CheckBox1_1)
        Me.TabPage1.Controls.Add(Me.TextBox1_0)
        Me.TabPage1.Controls.Add(Me.Label1_0)
        Me.TabPage1.Controls.Add(Me.CheckBox1_0)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(795, 528)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "EQ_1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TextBox1_5
        '
        Me.TextBox1_5.Location = New System.Drawing.Point(228, 333)
        Me.TextBox1_5.MaxLength = 100
        Me.TextBox1_5.Name = "TextBox1_5"
        Me.TextBox1_5.Size = New System.Drawing.Size(514, 20)
        Me.TextBox1_5.TabIndex = 34
        '
        'Label1_5
        '
        Me.Label1_5.AutoSize = True
        Me.Label1_5.Location = New System.Drawing.Point(8, 336)
        Me.Label1_5.Name = "Label1_5"
        Me.Label1_5.Size = New System.Drawing.Size(119, 13)
        Me.Label1_5.TabIndex = 35
        Me.Label1_5.Text = "Se si da quanto tempo?"
        '
        'CheckBox1_5
        '
        Me.CheckBox1_5.AutoSize = True
        Me.CheckBox1_5.Location = New System.Drawing.Point(8, 306)
        Me.CheckBox1_5.Name = "CheckBox1_5"
        Me.CheckBox1_5.Size = New System.Drawing.Size(153, 17)
        Me.CheckBox1_5.TabIndex = 33
        Me.CheckBox1_5.Text = "Ha mai sofferto di vertigini?"
        Me.CheckBox1_5.UseVisualStyleBackColor = True
        '
        'TextBox1_4
        '
        Me.TextBox1_4.Location = New System.Drawing.Point(228, 273)
        Me.TextBox1_4.MaxLength = 100
        Me.TextBox1_4.Name = "TextBox1_4"
        Me.TextBox1_4.Size = New System.Drawing.Size(514, 20)
        Me.TextBox1_4.TabIndex = 31
        '
        'Label1_4
        '
        Me.Label1_4.AutoSize = True
        Me.Label1_4.Location = New System.Drawing.Point(8, 276)
        Me.Label1_4.Name = "Label1_4"
        Me.Label1_4.Size = New System.Drawing.Size(45, 13)
        Me.Label1_4.TabIndex = 32
        Me.Label1_4.Text = "farmaco"
        '
        'TextBox1_3
        '
        Me.TextBox1_3.Location = New System.Drawing.Point(228, 243)
        Me.TextBox1_3.MaxLength = 100
        Me.TextBox1_3.Name = "TextBox1_3"
        Me.TextBox1_3.Size = New System.Drawing.Size(514, 20)
        Me.TextBox1_3.TabIndex = 29
        '
        'Label1_3
        '
        Me.Label1_3.AutoSize = True
        Me.Label1_3.Location = New System.Drawing.Point(8, 246)
        Me.Label1_3.Name = "Label1_3"
        Me.Label1_3.Size = New System.Drawing.Size(45, 13)
        Me.Label1_3.TabIndex = 30
        Me.Label1_3.Text = "per anni"
        '
        'CheckBox1_4
        '
        Me.CheckBox1_4.AutoSize = True
        Me.CheckBox1_4.Location = New System.Drawing.Point(8, 216)
        Me.CheckBox1_4.Name = "CheckBox1_4"
        Me.CheckBox1_4.Size = New System.Drawing.Size(152, 17)
        Me.CheckBox1_4.TabIndex = 28
        Me.CheckBox1_4.Text = "Terapie con farmaci tossici"
        Me.CheckBox1_4.UseVisualStyleBackColor = True
        '
        'TextBox1_2
        '
        Me.TextBox1_2.Location = New System.Drawing.Point(228, 183)
        Me.TextBox1_2.MaxLength = 100
        Me.TextBox1_2.Name = "TextBox1_2"
        Me.TextBox1_2.Size = New System.Drawing.Size(514, 20)
        Me.TextBox1_2.TabIndex = 26
        '
        'Label1_2
        '
        Me.Label1_2.AutoSize = True
        Me.Label1_2.Location = New System.Drawing.Point(8, 186)
        Me.Label1_2.Name = "Label1_2"
        Me.Label1_2.Size = New System.Drawing.Size(78, 13)
        Me.Label1_2.TabIndex = 27
        Me.Label1_2.Text = "In quale anno?"
        '
        'CheckBox1_3
        '
        Me.CheckBox1_3.AutoSize = True
        Me.CheckBox1_3.Location = New System.Drawing.Point(8, 156)
        Me.CheckBox1_3.Name = "CheckBox1_3"
        Me.CheckBox1_3.Size = New System.Drawing.Size(160, 17)
        Me.CheckBox1_3.TabIndex = 25
        Me.CheckBox1_3.Text = "Ha mai avuto traumi cranici?"
        Me.CheckBox1_3.UseVisualStyleBackColor = True
        '
        'TextBox1_1
        '
        Me.TextBox1_1.Location = New System.Drawing.Point(228, 123)
        Me.TextBox1_1.MaxLength = 100
        Me.TextBox1_1.Name = "TextBox1_1"
        Me.TextBox1_1.Size = New System.Drawing.Size(514, 20)
        Me.TextBox1_1.TabIndex = 23
        '
        'Label1_1
        '
        Me.Label1_1.AutoSize = True
        Me.Label1_1.Location = New System.Drawing.Point(8, 126)
        Me.Label1_1.Name = "Label1_1"
        Me.Label1_1.Size = New System.Drawing.Size(112, 13)
        Me.Label1_1.TabIndex = 24
        Me.Label1_1.Text = "Se si da quanto quali?"
        '
        'CheckBox1_2
        '
        Me.CheckBox1_2.AutoSize = True
        Me.CheckBox1_2.Location = New System.Drawing.Point(8, 96)
        Me.CheckBox1_2.Name = "CheckBox1_2"
        Me.CheckBox1_2.Size = New System.Drawing.Size(231, 17)
        Me.CheckBox1_2.TabIndex = 22
        Me.CheckBox1_2.Text = "Ha mai avuto malattie dell'apparato uditivo?"
        Me.CheckBox1_2.UseVisualStyleBackColor = True
        '
        'CheckBox1_1
        '
        Me.CheckBox1_1.AutoSize = True
        Me.CheckBox1_1.Location = New System.Drawing.Point(8, 66)
        Me.CheckBox1_1.Name = "CheckBox1_1"
        Me.CheckBox1_1.Size = New System.Drawing.Size(112, 17)
        Me.CheckBox1_1.TabIndex = 21
        Me.CheckBox1_1.Text = "Presenta acufeni?"
        Me.CheckBox1_1.UseVisualStyleBackColor = True
        '
        'TextBox1_0
        '
        Me.TextBox1_0.Location = New System.Drawing.Point(228, 33)
        Me.TextBox1_0.MaxLength = 100
        Me.TextBox1_0.Name = "TextBox1_0"
        Me.TextBox1_0.Size = New System.Drawing.Size(514, 20)
        Me.TextBox1_0.TabIndex = 19
        '
        'Label1_0
        '
        Me.Label1_0.AutoSize = True
        Me.Label1_0.Location = New System.Drawing.Point(8, 36)
        Me.Label1_0.Name = "Label1_0"
        Me.Label1_0.Size = New System.Drawing.Size(119, 13)
        Me.Label1_0.TabIndex = 20
        Me.Label1_0.Text = "Se si da quanto tempo?"
        '
        'CheckBox1_0
        '
        Me.CheckBox1_0.AutoSize = True
        Me.CheckBox1_0.Location = New System.Drawing.Point(8, 6)
        Me.CheckBox1_0.Name = "CheckBox1_0"
        Me.CheckBox1_0.Size = New System.Drawing.Size(189, 17)
        Me.CheckBox1_0.TabIndex = 14
        Me.CheckBox1_0.Text = "Ha notato una riduzione dell'udito?"
        Me.CheckBox1_0.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.Controls.Add(Me.TextBox2_6)
        Me.TabPage2.Controls.Add(Me.Label2_6)
        Me.TabPage2.Controls.Add(Me.TextBox2_5)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
        InitializeComponentPart8()

    End Sub

End Class
