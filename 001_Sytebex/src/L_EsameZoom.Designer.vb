Partial Class L_EsameZoom
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(L_EsameZoom))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox1_0 = New System.Windows.Forms.GroupBox
        Me.Label1_33 = New System.Windows.Forms.Label
        Me.TextBox1_71 = New System.Windows.Forms.TextBox
        Me.TextBox1_57 = New System.Windows.Forms.TextBox
        Me.TextBox1_45 = New System.Windows.Forms.TextBox
        Me.TextBox1_33 = New System.Windows.Forms.TextBox
        Me.Label1_32 = New System.Windows.Forms.Label
        Me.TextBox1_70 = New System.Windows.Forms.TextBox
        Me.TextBox1_56 = New System.Windows.Forms.TextBox
        Me.TextBox1_44 = New System.Windows.Forms.TextBox
        Me.TextBox1_32 = New System.Windows.Forms.TextBox
        Me.Label1_31 = New System.Windows.Forms.Label
        Me.TextBox1_69 = New System.Windows.Forms.TextBox
        Me.TextBox1_55 = New System.Windows.Forms.TextBox
        Me.TextBox1_43 = New System.Windows.Forms.TextBox
        Me.TextBox1_31 = New System.Windows.Forms.TextBox
        Me.Label1_30 = New System.Windows.Forms.Label
        Me.TextBox1_68 = New System.Windows.Forms.TextBox
        Me.TextBox1_54 = New System.Windows.Forms.TextBox
        Me.TextBox1_42 = New System.Windows.Forms.TextBox
        Me.TextBox1_30 = New System.Windows.Forms.TextBox
        Me.Label1_29 = New System.Windows.Forms.Label
        Me.TextBox1_67 = New System.Windows.Forms.TextBox
        Me.TextBox1_53 = New System.Windows.Forms.TextBox
        Me.TextBox1_41 = New System.Windows.Forms.TextBox
        Me.TextBox1_29 = New System.Windows.Forms.TextBox
        Me.Label1_28 = New System.Windows.Forms.Label
        Me.TextBox1_64 = New System.Windows.Forms.TextBox
        Me.TextBox1_52 = New System.Windows.Forms.TextBox
        Me.TextBox1_40 = New System.Windows.Forms.TextBox
        Me.TextBox1_28 = New System.Windows.Forms.TextBox
        Me.Label1_27 = New System.Windows.Forms.Label
        Me.TextBox1_63 = New System.Windows.Forms.TextBox
        Me.TextBox1_51 = New System.Windows.Forms.TextBox
        Me.TextBox1_39 = New System.Windows.Forms.TextBox
        Me.TextBox1_27 = New System.Windows.Forms.TextBox
        Me.Label1_26 = New System.Windows.Forms.Label
        Me.TextBox1_62 = New System.Windows.Forms.TextBox
        Me.TextBox1_50 = New System.Windows.Forms.TextBox
        Me.TextBox1_38 = New System.Windows.Forms.TextBox
        Me.TextBox1_26 = New System.Windows.Forms.TextBox
        Me.Label1_25 = New System.Windows.Forms.Label
        Me.TextBox1_61 = New System.Windows.Forms.TextBox
        Me.TextBox1_49 = New System.Windows.Forms.TextBox
        Me.TextBox1_37 = New System.Windows.Forms.TextBox
        Me.TextBox1_25 = New System.Windows.Forms.TextBox
        Me.Label1_24 = New System.Windows.Forms.Label
        Me.TextBox1_60 = New System.Windows.Forms.TextBox
        Me.TextBox1_48 = New System.Windows.Forms.TextBox
        Me.TextBox1_36 = New System.Windows.Forms.TextBox
        Me.TextBox1_24 = New System.Windows.Forms.TextBox
        Me.Label1_44 = New System.Windows.Forms.Label
        Me.Label1_43 = New System.Windows.Forms.Label
        Me.Label1_42 = New System.Windows.Forms.Label
        Me.Label1_23 = New System.Windows.Forms.Label
        Me.Label1_48 = New System.Windows.Forms.Label
        Me.Label1_47 = New System.Windows.Forms.Label
        Me.Label1_46 = New System.Windows.Forms.Label
        Me.TextBox1_59 = New System.Windows.Forms.TextBox
        Me.TextBox1_47 = New System.Windows.Forms.TextBox
        Me.TextBox1_35 = New System.Windows.Forms.TextBox
        Me.TextBox1_23 = New System.Windows.Forms.TextBox
        Me.Label1_45 = New System.Windows.Forms.Label
        Me.Label1_22 = New System.Windows.Forms.Label
        Me.TextBox1_22 = New System.Windows.Forms.TextBox
        Me.TextBox1_21 = New System.Windows.Forms.TextBox
        Me.Label1_21 = New System.Windows.Forms.Label
        Me.CheckBox1_20 = New System.Windows.Forms.CheckBox
        Me.Label1_19 = New System.Windows.Forms.Label
        Me.TextBox1_19 = New System.Windows.Forms.TextBox
        Me.TextBox1_18 = New System.Windows.Forms.TextBox
        Me.Label1_41 = New System.Windows.Forms.Label
        Me.TextBox1_17 = New System.Windows.Forms.TextBox
        Me.TextBox1_16 = New System.Windows.Forms.TextBox
        Me.Label1_16 = New System.Windows.Forms.Label
        Me.TextBox1_15 = New System.Windows.Forms.TextBox
        Me.Label1_15 = New System.Windows.Forms.Label
        Me.TextBox1_14 = New System.Windows.Forms.TextBox
        Me.Label1_14 = New System.Windows.Forms.Label
        Me.TextBox1_13 = New System.Windows.Forms.TextBox
        Me.Label1_13 = New System.Windows.Forms.Label
        Me.Label1_40 = New System.Windows.Forms.Label
        Me.Label1_11 = New System.Windows.Forms.Label
        Me.TextBox1_11 = New System.Windows.Forms.TextBox
        Me.Label1_12 = New System.Windows.Forms.Label
        Me.TextBox1_12 = New System.Windows.Forms.TextBox
        Me.Label1_9 = New System.Windows.Forms.Label
        Me.TextBox1_9 = New System.Windows.Forms.TextBox
        Me.Label1_10 = New System.Windows.Forms.Label
        Me.TextBox1_10 = New System.Windows.Forms.TextBox
        Me.CheckBox1_8 = New System.Windows.Forms.CheckBox
        Me.Label1_7 = New System.Windows.Forms.Label
        Me.TextBox1_7 = New System.Windows.Forms.TextBox
        Me.TextBox1_6 = New System.Windows.Forms.TextBox
        Me.Label1_6 = New System.Windows.Forms.Label
        Me.CheckBox1_5 = New System.Windows.Forms.CheckBox
        Me.Label1_4 = New System.Windows.Forms.Label
        Me.TextBox1_4 = New System.Windows.Forms.TextBox
        Me.CheckBox1_3 = New System.Windows.Forms.CheckBox
        Me.CheckBox1_2 = New System.Windows.Forms.CheckBox
        Me.TextBox1_1 = New System.Windows.Forms.TextBox
        Me.Label1_1 = New System.Windows.Forms.Label
        Me.CheckBox1_0 = New System.Windows.Forms.CheckBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox2_0 = New System.Windows.Forms.GroupBox
        Me.TextBox2_40 = New System.Windows.Forms.TextBox
        Me.TextBox2_30 = New System.Windows.Forms.TextBox
        Me.Label2_30 = New System.Windows.Forms.Label
        Me.TextBox2_39 = New System.Windows.Forms.TextBox
        Me.TextBox2_29 = New System.Windows.Forms.TextBox
        Me.Label2_29 = New System.Windows.Forms.Label
        Me.TextBox2_38 = New System.Windows.Forms.TextBox
        Me.TextBox2_28 = New System.Windows.Forms.TextBox
        Me.Label2_28 = New System.Windows.Forms.Label
        Me.TextBox2_37 = New System.Windows.Forms.TextBox
        Me.TextBox2_27 = New System.Windows.Forms.TextBox
        Me.Label2_27 = New System.Windows.Forms.Label
        Me.TextBox2_36 = New System.Windows.Forms.TextBox
        Me.TextBox2_26 = New System.Windows.Forms.TextBox
        Me.Label2_26 = New System.Windows.Forms.Label
        Me.TextBox2_35 = New System.Windows.Forms.TextBox
        Me.TextBox2_25 = New System.Windows.Forms.TextBox
        Me.Label2_25 = New System.Windows.Forms.Label
        Me.TextBox2_34 = New System.Windows.Forms.TextBox
        Me.TextBox2_24 = New System.Windows.Forms.TextBox
        Me.Label2_24 = New System.Windows.Forms.Label
        Me.TextBox2_33 = New System.Windows.Forms.TextBox
        Me.TextBox2_23 = New System.Windows.Forms.TextBox
        Me.Label2_23 = New System.Windows.Forms.Label
        Me.TextBox2_32 = New System.Windows.Forms.TextBox
        Me.TextBox2_22 = New System.Windows.Forms.TextBox
        Me.Label2_22 = New System.Windows.Forms.Label
        Me.TextBox2_31 = New System.Windows.Forms.TextBox
        Me.TextBox2_21 = New System.Windows.Forms.TextBox
        Me.Label2_21 = New System.Windows.Forms.Label
        Me.Label2_20 = New System.Windows.Forms.Label
        Me.TextBox2_20 = New System.Windows.Forms.TextBox
        Me.Label2_18 = New System.Windows.Forms.Label
        Me.TextBox2_18 = New System.Windows.Forms.TextBox
        Me.Label2_17 = New System.Windows.Forms.Label
        Me.TextBox2_17 = New System.Windows.Forms.TextBox
        Me.CheckBox2_16 = New System.Windows.Forms.CheckBox
        Me.Label2_15 = New System.Windows.Forms.Label
        Me.TextBox2_15 = New System.Windows.Forms.TextBox
        Me.Label2_14 = New System.Windows.Forms.Label
        Me.TextBox2_14 = New System.Windows.Forms.TextBox
        Me.CheckBox2_13 = New System.Windows.Forms.CheckBox
        Me.CheckBox2_12 = New System.Windows.Forms.CheckBox
        Me.CheckBox2_11 = New System.Windows.Forms.CheckBox
        Me.TextBox2_10 = New System.Windows.Forms.TextBox
        Me.Label2_10 = New System.Windows.Forms.Label
        Me.CheckBox2_9 = New System.Windows.Forms.CheckBox
        Me.CheckBox2_8 = New System.Windows.Forms.CheckBox
        Me.CheckBox2_7 = New System.Windows.Forms.CheckBox
        Me.CheckBox2_6 = New System.Windows.Forms.CheckBox
        Me.TextBox2_5 = New System.Windows.Forms.TextBox
        Me.Label2_5 = New System.Windows.Forms.Label
        Me.CheckBox2_4 = New System.Windows.Forms.CheckBox
        Me.CheckBox2_3 = New System.Windows.Forms.CheckBox
        Me.TextBox2_2 = New System.Windows.Forms.TextBox
        Me.Label2_2 = New System.Windows.Forms.Label
        Me.CheckBox2_1 = New System.Windows.Forms.CheckBox
        Me.CheckBox2_0 = New System.Windows.Forms.CheckBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Label3_29 = New System.Windows.Forms.Label
        Me.Label3_25 = New System.Windows.Forms.Label
        Me.TextBox3_80 = New System.Windows.Forms.TextBox
        Me.Label3_24 = New System.Windows.Forms.Label
        Me.Label3_28 = New System.Windows.Forms.Label
        Me.Label3_27 = New System.Windows.Forms.Label
        Me.TextBox3_79 = New System.Windows.Forms.TextBox
        Me.TextBox3_78 = New System.Windows.Forms.TextBox
        Me.TextBox3_77 = New System.Windows.Forms.TextBox
        Me.Label3_26 = New System.Windows.Forms.Label
        Me.Label3_23 = New System.Windows.Forms.Label
        Me.TextBox3_76 = New System.Windows.Forms.TextBox
        Me.Label3_22 = New System.Windows.Forms.Label
        Me.TextBox3_75 = New System.Windows.Forms.TextBox
        Me.Label3_21 = New System.Windows.Forms.Label
        Me.TextBox3_73 = New System.Windows.Forms.TextBox
        Me.TextBox3_72 = New System.Windows.Forms.TextBox
        Me.TextBox3_70 = New System.Windows.Forms.TextBox
        Me.Label3_20 = New System.Windows.Forms.Label
        Me.TextBox3_68 = New System.Windows.Forms.TextBox
        Me.TextBox3_67 = New System.Windows.Forms.TextBox
        Me.TextBox3_65 = New System.Windows.Forms.TextBox
        Me.Label3_19 = New System.Windows.Forms.Label
        Me.TextBox3_63 = New System.Windows.Forms.TextBox
        Me.TextBox3_62 = New System.Windows.Forms.TextBox
        Me.TextBox3_60 = New System.Windows.Forms.TextBox
        Me.Label3_18 = New System.Windows.Forms.Label
        Me.TextBox3_58 = New System.Windows.Forms.TextBox
        Me.TextBox3_57 = New System.Windows.Forms.TextBox
        Me.TextBox3_55 = New System.Windows.Forms.TextBox
        Me.Label3_17 = New System.Windows.Forms.Label
        Me.TextBox3_53 = New System.Windows.Forms.TextBox
        Me.TextBox3_52 = New System.Windows.Forms.TextBox
        Me.TextBox3_50 = New System.Windows.Forms.TextBox
        Me.Label3_16 = New System.Windows.Forms.Label
        Me.TextBox3_49 = New System.Windows.Forms.TextBox
        Me.TextBox3_48 = New System.Windows.Forms.TextBox
        Me.TextBox3_46 = New System.Windows.Forms.TextBox
        Me.TextBox3_45 = New System.Windows.Forms.TextBox
        Me.Label3_15 = New System.Windows.Forms.Label
        Me.TextBox3_44 = New System.Windows.Forms.TextBox
        Me.TextBox3_43 = New System.Windows.Forms.TextBox
        Me.TextBox3_41 = New System.Windows.Forms.TextBox
        Me.TextBox3_40 = New System.Windows.Forms.TextBox
        Me.Label3_14 = New System.Windows.Forms.Label
        Me.TextBox3_39 = New System.Windows.Forms.TextBox
        Me.TextBox3_38 = New System.Windows.Forms.TextBox
        Me.TextBox3_36 = New System.Windows.Forms.TextBox
        Me.TextBox3_35 = New System.Windows.Forms.TextBox
        Me.Label3_13 = New System.Windows.Forms.Label
        Me.TextBox3_34 = New System.Windows.Forms.TextBox
        Me.TextBox3_33 = New System.Windows.Forms.TextBox
        Me.TextBox3_31 = New System.Windows.Forms.TextBox
        Me.TextBox3_30 = New System.Windows.Forms.TextBox
        Me.Label3_12 = New System.Windows.Forms.Label
        Me.Label3_11 = New System.Windows.Forms.Label
        Me.TextBox3_29 = New System.Windows.Forms.TextBox
        Me.TextBox3_28 = New System.Windows.Forms.TextBox
        Me.TextBox3_26 = New System.Windows.Forms.TextBox
        Me.TextBox3_25 = New System.Windows.Forms.TextBox
        Me.Label3_10 = New System.Windows.Forms.Label
        Me.TextBox3_23 = New System.Windows.Forms.TextBox
        Me.TextBox3_22 = New System.Windows.Forms.TextBox
        Me.TextBox3_20 = New System.Windows.Forms.TextBox
        Me.Label3_9 = New System.Windows.Forms.Label
        Me.TextBox3_18 = New System.Windows.Forms.TextBox
        Me.TextBox3_17 = New System.Windows.Forms.TextBox
        Me.TextBox3_15 = New System.Windows.Forms.TextBox
        Me.Label3_8 = New System.Windows.Forms.Label
        Me.TextBox3_13 = New System.Windows.Forms.TextBox
        Me.TextBox3_12 = New System.Windows.Forms.TextBox
        Me.TextBox3_10 = New System.Windows.Forms.TextBox
        Me.Label3_7 = New System.Windows.Forms.Label
        Me.Label3_6 = New System.Windows.Forms.Label
        Me.TextBox3_8 = New System.Windows.Forms.TextBox
        Me.TextBox3_7 = New System.Windows.Forms.TextBox
        Me.TextBox3_5 = New System.Windows.Forms.TextBox
        Me.Label3_5 = New System.Windows.Forms.Label
        Me.Label3_4 = New System.Windows.Forms.Label
        Me.TextBox3_3 = New System.Windows.Forms.TextBox
        Me.Label3_3 = New System.Windows.Forms.Label
        Me.TextBox3_2 = New System.Windows.Forms.TextBox
        Me.Label3_2 = New System.Windows.Forms.Label
        Me.Label3_1 = New System.Windows.Forms.Label
        Me.TextBox3_0 = New System.Windows.Forms.TextBox
        Me.Label3_0 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.TextBox4_25 = New System.Windows.Forms.TextBox
        Me.TextBox4_24 = New System.Windows.Forms.TextBox
        Me.TextBox4_23 = New System.Windows.Forms.TextBox
        Me.Label4_13 = New System.Windows.Forms.Label
        Me.TextBox4_22 = New System.Windows.Forms.TextBox
        Me.Label4_19 = New System.Windows.Forms.Label
        Me.TextBox4_21 = New System.Windows.Forms.TextBox
        Me.Label4_18 = New System.Windows.Forms.Label
        Me.TextBox4_20 = New System.Windows.Forms.TextBox
        Me.Label4_17 = New System.Windows.Forms.Label
        Me.TextBox4_19 = New System.Windows.Forms.TextBox
        Me.Label4_12 = New System.Windows.Forms.Label
        Me.TextBox4_18 = New System.Windows.Forms.TextBox
        Me.Label4_16 = New System.Windows.Forms.Label
        Me.TextBox4_17 = New System.Windows.Forms.TextBox
        Me.Label4_11 = New System.Windows.Forms.Label
        Me.TextBox4_16 = New System.Windows.Forms.TextBox
        Me.Label4_15 = New System.Windows.Forms.Label
        Me.TextBox4_15 = New System.Windows.Forms.TextBox
        Me.Label4_10 = New System.Windows.Forms.Label
        Me.TextBox4_14 = New System.Windows.Forms.TextBox
        Me.Label4_14 = New System.Windows.Forms.Label
        Me.TextBox4_13 = New System.Windows.Forms.TextBox
        Me.Label4_9 = New System.Windows.Forms.Label
        Me.TextBox4_12 = New System.Windows.Forms.TextBox
        Me.TextBox4_11 = New System.Windows.Forms.TextBox
        Me.Label4_8 = New System.Windows.Forms.Label
        Me.TextBox4_10 = New System.Windows.Forms.TextBox
        Me.TextBox4_9 = New System.Windows.Forms.TextBox
        Me.Label4_7 = New System.Windows.Forms.Label
        Me.TextBox4_8 = New System.Windows.Forms.TextBox
        Me.TextBox4_7 = New System.Windows.Forms.TextBox
        Me.Label4_6 = New System.Windows.Forms.Label
        Me.TextBox4_6 = New System.Windows.Forms.TextBox
        Me.TextBox4_5 = New System.Windows.Forms.TextBox
        Me.Label4_5 = New System.Windows.Forms.Label
        Me.TextBox4_4 = New System.Windows.Forms.TextBox
        Me.Label4_4 = New System.Windows.Forms.Label
        Me.TextBox4_3 = New System.Windows.Forms.TextBox
        Me.TextBox4_2 = New System.Windows.Forms.TextBox
        Me.Label4_3 = New System.Windows.Forms.Label
        Me.TextBox4_1 = New System.Windows.Forms.TextBox
        Me.TextBox4_0 = New System.Windows.Forms.TextBox
        Me.Label4_2 = New System.Windows.Forms.Label
        Me.Label4_1 = New System.Windows.Forms.Label
        Me.Label4_0 = New System.Windows.Forms.Label
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.GraficoToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.SalvaEsciToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.AnnullaEsciToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.CheckBox3_87 = New System.Windows.Forms.CheckBox
        Me.CheckBox3_86 = New System.Windows.Forms.CheckBox
        Me.CheckBox3_85 = New System.Windows.Forms.CheckBox
        Me.CheckBox3_84 = New System.Windows.Forms.CheckBox
        Me.CheckBox3_83 = New System.Windows.Forms.CheckBox
        Me.CheckBox3_82 = New System.Windows.Forms.CheckBox
        Me.CheckBox3_81 = New System.Windows.Forms.CheckBox
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1_0.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox2_0.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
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
        Me.Panel1.Size = New System.Drawing.Size(798, 565)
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
        Me.TabControl1.Location = New System.Drawing.Point(3, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(788, 558)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.Controls.Add(Me.GroupBox1_0)
        Me.TabPage1.Controls.Add(Me.Label1_22)
        Me.TabPage1.Controls.Add(Me.TextBox1_22)
        Me.TabPage1.Controls.Add(Me.TextBox1_21)
        Me.TabPage1.Controls.Add(Me.Label1_21)
        Me.TabPage1.Controls.Add(Me.CheckBox1_20)
        Me.TabPage1.Controls.Add(Me.Label1_19)
        Me.TabPage1.Controls.Add(Me.TextBox1_19)
        Me.TabPage1.Controls.Add(Me.TextBox1_18)
        Me.TabPage1.Controls.Add(Me.Label1_41)
        Me.TabPage1.Controls.Add(Me.TextBox1_17)
        Me.TabPage1.Controls.Add(Me.TextBox1_16)
        Me.TabPage1.Controls.Add(Me.Label1_16)
        Me.TabPage1.Controls.Add(Me.TextBox1_15)
        Me.TabPage1.Controls.Add(Me.Label1_15)
        Me.TabPage1.Controls.Add(Me.TextBox1_14)
        Me.TabPage1.Controls.Add(Me.Label1_14)
        Me.TabPage1.Controls.Add(Me.TextBox1_13)
        Me.TabPage1.Controls.Add(Me.Label1_13)
        Me.TabPage1.Controls.Add(Me.Label1_40)
        Me.TabPage1.Controls.Add(Me.Label1_11)
        Me.TabPage1.Controls.Add(Me.TextBox1_11)
        Me.TabPage1.Controls.Add(Me.Label1_12)
        Me.TabPage1.Controls.Add(Me.TextBox1_12)
        Me.TabPage1.Controls.Add(Me.Label1_9)
        Me.TabPage1.Controls.Add(Me.TextBox1_9)
        Me.TabPage1.Controls.Add(Me.Label1_10)
        Me.TabPage1.Controls.Add(Me.TextBox1_10)
        Me.TabPage1.Controls.Add(Me.CheckBox1_8)
        Me.TabPage1.Controls.Add(Me.Label1_7)
        Me.TabPage1.Controls.Add(Me.TextBox1_7)
        Me.TabPage1.Controls.Add(Me.TextBox1_6)
        Me.TabPage1.Controls.Add(Me.Label1_6)
        Me.TabPage1.Controls.Add(Me.CheckBox1_5)
        Me.TabPage1.Controls.Add(Me.Label1_4)
        Me.TabPage1.Controls.Add(Me.TextBox1_4)
        Me.TabPage1.Controls.Add(Me.CheckBox1_3)
        Me.TabPage1.Controls.Add(Me.CheckBox1_2)
        Me.TabPage1.Controls.Add(Me.TextBox1_1)
        Me.TabPage1.Controls.Add(Me.Label1_1)
        Me.TabPage1.Controls.Add(Me.CheckBox1_0)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(780, 532)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Zoom1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox1_0
        '
        Me.GroupBox1_0.Controls.Add(Me.Label1_33)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_71)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_57)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_45)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_33)
        Me.GroupBox1_0.Controls.Add(Me.Label1_32)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_70)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_56)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_44)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_32)
        Me.GroupBox1_0.Controls.Add(Me.Label1_31)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_69)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_55)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_43)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_31)
        Me.GroupBox1_0.Controls.Add(Me.Label1_30)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_68)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_54)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_42)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_30)
        Me.GroupBox1_0.Controls.Add(Me.Label1_29)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_67)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_53)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_41)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_29)
        Me.GroupBox1_0.Controls.Add(Me.Label1_28)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_64)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_52)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_40)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_28)
        Me.GroupBox1_0.Controls.Add(Me.Label1_27)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_63)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_51)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_39)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_27)
        Me.GroupBox1_0.Controls.Add(Me.Label1_26)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_62)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_50)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_38)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_26)
        Me.GroupBox1_0.Controls.Add(Me.Label1_25)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_61)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_49)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_37)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_25)
        Me.GroupBox1_0.Controls.Add(Me.Label1_24)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_60)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_48)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_36)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_24)
        Me.GroupBox1_0.Controls.Add(Me.Label1_44)
        Me.GroupBox1_0.Controls.Add(Me.Label1_43)
        Me.GroupBox1_0.Controls.Add(Me.Label1_42)
        Me.GroupBox1_0.Controls.Add(Me.Label1_23)
        Me.GroupBox1_0.Controls.Add(Me.Label1_48)
        Me.GroupBox1_0.Controls.Add(Me.Label1_47)
        Me.GroupBox1_0.Controls.Add(Me.Label1_46)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_59)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_47)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_35)
        Me.GroupBox1_0.Controls.Add(Me.TextBox1_23)
        Me.GroupBox1_0.Controls.Add(Me.Label1_45)
        Me.GroupBox1_0.Location = New System.Drawing.Point(6, 503)
        Me.GroupBox1_0.Name = "GroupBox1_0"
        Me.GroupBox1_0.Size = New System.Drawing.Size(747, 346)
        Me.GroupBox1_0.TabIndex = 164
        Me.GroupBox1_0.TabStop = False
        '
        'Label1_33
        '
        Me.Label1_33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_33.Location = New System.Drawing.Point(39, 309)
        Me.Label1_33.Name = "Label1_33"
        Me.Label1_33.Size = New System.Drawing.Size(96, 20)
        Me.Label1_33.TabIndex = 140
        Me.Label1_33.Text = "8000"
        Me.Label1_33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox1_71
        '
        Me.TextBox1_71.Location = New System.Drawing.Point(447, 309)
        Me.TextBox1_71.MaxLength = 6
        Me.TextBox1_71.Name = "TextBox1_71"
        Me.TextBox1_71.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_71.TabIndex = 139
        Me.TextBox1_71.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1_57
        '
        Me.TextBox1_57.Location = New System.Drawing.Point(345, 309)
        Me.TextBox1_57.MaxLength = 6
        Me.TextBox1_57.Name = "TextBox1_57"
        Me.TextBox1_57.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_57.TabIndex = 138
        Me.TextBox1_57.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1_45
        '
        Me.TextBox1_45.Location = New System.Drawing.Point(243, 309)
        Me.TextBox1_45.MaxLength = 6
        Me.TextBox1_45.Name = "TextBox1_45"
        Me.TextBox1_45.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_45.TabIndex = 137
        Me.TextBox1_45.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1_33
        '
        Me.TextBox1_33.Location = New System.Drawing.Point(141, 309)
        Me.TextBox1_33.MaxLength = 6
        Me.TextBox1_33.Name = "TextBox1_33"
        Me.TextBox1_33.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_33.TabIndex = 136
        Me.TextBox1_33.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1_32
        '
        Me.Label1_32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_32.Location = New System.Drawing.Point(39, 283)
        Me.Label1_32.Name = "Label1_32"
        Me.Label1_32.Size = New System.Drawing.Size(96, 20)
        Me.Label1_32.TabIndex = 135
        Me.Label1_32.Text = "6000"
        Me.Label1_32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox1_70
        '
        Me.TextBox1_70.Location = New System.Drawing.Point(447, 283)
        Me.TextBox1_70.MaxLength = 6
        Me.TextBox1_70.Name = "TextBox1_70"
        Me.TextBox1_70.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_70.TabIndex = 134
        Me.TextBox1_70.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1_56
        '
        Me.TextBox1_56.Location = New System.Drawing.Point(345, 283)
        Me.TextBox1_56.MaxLength = 6
        Me.TextBox1_56.Name = "TextBox1_56"
        Me.TextBox1_56.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_56.TabIndex = 133
        Me.TextBox1_56.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1_44
        '
        Me.TextBox1_44.Location = New System.Drawing.Point(243, 283)
        Me.TextBox1_44.MaxLength = 6
        Me.TextBox1_44.Name = "TextBox1_44"
        Me.TextBox1_44.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_44.TabIndex = 132
        Me.TextBox1_44.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1_32
        '
        Me.TextBox1_32.Location = New System.Drawing.Point(141, 283)
        Me.TextBox1_32.MaxLength = 6
        Me.TextBox1_32.Name = "TextBox1_32"
        Me.TextBox1_32.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_32.TabIndex = 131
        Me.TextBox1_32.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1_31
        '
        Me.Label1_31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_31.Location = New System.Drawing.Point(39, 257)
        Me.Label1_31.Name = "Label1_31"
        Me.Label1_31.Size = New System.Drawing.Size(96, 20)
        Me.Label1_31.TabIndex = 130
        Me.Label1_31.Text = "4000"
        Me.Label1_31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox1_69
        '
        Me.TextBox1_69.Location = New System.Drawing.Point(447, 257)
        Me.TextBox1_69.MaxLength = 6
        Me.TextBox1_69.Name = "TextBox1_69"
        Me.TextBox1_69.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_69.TabIndex = 129
        Me.TextBox1_69.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1_55
        '
        Me.TextBox1_55.Location = New System.Drawing.Point(345, 257)
        Me.TextBox1_55.MaxLength = 6
        Me.TextBox1_55.Name = "TextBox1_55"
        Me.TextBox1_55.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_55.TabIndex = 128
        Me.TextBox1_55.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1_43
        '
        Me.TextBox1_43.Location = New System.Drawing.Point(243, 257)
        Me.TextBox1_43.MaxLength = 6
        Me.TextBox1_43.Name = "TextBox1_43"
        Me.TextBox1_43.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_43.TabIndex = 127
        Me.TextBox1_43.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1_31
        '
        Me.TextBox1_31.Location = New System.Drawing.Point(141, 257)
        Me.TextBox1_31.MaxLength = 6
        Me.TextBox1_31.Name = "TextBox1_31"
        Me.TextBox1_31.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_31.TabIndex = 126
        Me.TextBox1_31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1_30
        '
        Me.Label1_30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_30.Location = New System.Drawing.Point(39, 231)
        Me.Label1_30.Name = "Label1_30"
        Me.Label1_30.Size = New System.Drawing.Size(96, 20)
        Me.Label1_30.TabIndex = 125
        Me.Label1_30.Text = "3000"
        Me.Label1_30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox1_68
        '
        Me.TextBox1_68.Location = New System.Drawing.Point(447, 231)
        Me.TextBox1_68.MaxLength = 6
        Me.TextBox1_68.Name = "TextBox1_68"
        Me.TextBox1_68.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_68.TabIndex = 124
        Me.TextBox1_68.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1_54
        '
        Me.TextBox1_54.Location = New System.Drawing.Point(345, 231)
        Me.TextBox1_54.MaxLength = 6
        Me.TextBox1_54.Name = "TextBox1_54"
        Me.TextBox1_54.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_54.TabIndex = 123
        Me.TextBox1_54.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1_42
        '
        Me.TextBox1_42.Location = New System.Drawing.Point(243, 231)
        Me.TextBox1_42.MaxLength = 6
        Me.TextBox1_42.Name = "TextBox1_42"
        Me.TextBox1_42.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_42.TabIndex = 122
        Me.TextBox1_42.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1_30
        '
        Me.TextBox1_30.Location = New System.Drawing.Point(141, 231)
        Me.TextBox1_30.MaxLength = 6
        Me.TextBox1_30.Name = "TextBox1_30"
        Me.TextBox1_30.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_30.TabIndex = 121
        Me.TextBox1_30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1_29
        '
        Me.Label1_29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_29.Location = New System.Drawing.Point(39, 205)
        Me.Label1_29.Name = "Label1_29"
        Me.Label1_29.Size = New System.Drawing.Size(96, 20)
        Me.Label1_29.TabIndex = 120
        Me.Label1_29.Text = "2000"
        Me.Label1_29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox1_67
        '
        Me.TextBox1_67.Location = New System.Drawing.Point(447, 205)
        Me.TextBox1_67.MaxLength = 6
        Me.TextBox1_67.Name = "TextBox1_67"
        Me.TextBox1_67.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_67.TabIndex = 119
        Me.TextBox1_67.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1_53
        '
        Me.TextBox1_53.Location = New System.Drawing.Point(345, 205)
        Me.TextBox1_53.MaxLength = 6
        Me.TextBox1_53.Name = "TextBox1_53"
        Me.TextBox1_53.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_53.TabIndex = 118
        Me.TextBox1_53.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1_41
        '
        Me.TextBox1_41.Location = New System.Drawing.Point(243, 205)
        Me.TextBox1_41.MaxLength = 6
        Me.TextBox1_41.Name = "TextBox1_41"
        Me.TextBox1_41.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_41.TabIndex = 117
        Me.TextBox1_41.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1_29
        '
        Me.TextBox1_29.Location = New System.Drawing.Point(141, 205)
        Me.TextBox1_29.MaxLength = 6
        Me.TextBox1_29.Name = "TextBox1_29"
        Me.TextBox1_29.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_29.TabIndex = 116
        Me.TextBox1_29.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1_28
        '
        Me.Label1_28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_28.Location = New System.Drawing.Point(39, 179)
        Me.Label1_28.Name = "Label1_28"
        Me.Label1_28.Size = New System.Drawing.Size(96, 20)
        Me.Label1_28.TabIndex = 115
        Me.Label1_28.Text = "1500"
        Me.Label1_28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox1_64
        '
        Me.TextBox1_64.Location = New System.Drawing.Point(447, 179)
        Me.TextBox1_64.MaxLength = 6
        Me.TextBox1_64.Name = "TextBox1_64"
        Me.TextBox1_64.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_64.TabIndex = 114
        Me.TextBox1_64.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1_52
        '
        Me.TextBox1_52.Location = New System.Drawing.Point(345, 179)
        Me.TextBox1_52.MaxLength = 6
        Me.TextBox1_52.Name = "TextBox1_52"
        Me.TextBox1_52.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_52.TabIndex = 113
        Me.TextBox1_52.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1_40
        '
        Me.TextBox1_40.Location = New System.Drawing.Point(243, 179)
        Me.TextBox1_40.MaxLength = 6
        Me.TextBox1_40.Name = "TextBox1_40"
        Me.TextBox1_40.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_40.TabIndex = 112
        Me.TextBox1_40.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1_28
        '
        Me.TextBox1_28.Location = New System.Drawing.Point(141, 179)
        Me.TextBox1_28.MaxLength = 6
        Me.TextBox1_28.Name = "TextBox1_28"
        Me.TextBox1_28.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_28.TabIndex = 111
        Me.TextBox1_28.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1_27
        '
        Me.Label1_27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_27.Location = New System.Drawing.Point(39, 153)
        Me.Label1_27.Name = "Label1_27"
        Me.Label1_27.Size = New System.Drawing.Size(96, 20)
        Me.Label1_27.TabIndex = 110
        Me.Label1_27.Text = "1000"
        Me.Label1_27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox1_63
        '
        Me.TextBox1_63.Location = New System.Drawing.Point(447, 153)
        Me.TextBox1_63.MaxLength = 6
        Me.TextBox1_63.Name = "TextBox1_63"
        Me.TextBox1_63.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_63.TabIndex = 109
        Me.TextBox1_63.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1_51
        '
        Me.TextBox1_51.Location = New System.Drawing.Point(345, 153)
        Me.TextBox1_51.MaxLength = 6
        Me.TextBox1_51.Name = "TextBox1_51"
        Me.TextBox1_51.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_51.TabIndex = 108
        Me.TextBox1_51.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1_39
        '
        Me.TextBox1_39.Location = New System.Drawing.Point(243, 153)
        Me.TextBox1_39.MaxLength = 6
        Me.TextBox1_39.Name = "TextBox1_39"
        Me.TextBox1_39.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_39.TabIndex = 107
        Me.TextBox1_39.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1_27
        '
        Me.TextBox1_27.Location = New System.Drawing.Point(141, 153)
        Me.TextBox1_27.MaxLength = 6
        Me.TextBox1_27.Name = "TextBox1_27"
        Me.TextBox1_27.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_27.TabIndex = 106
        Me.TextBox1_27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1_26
        '
        Me.Label1_26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_26.Location = New System.Drawing.Point(39, 127)
        Me.Label1_26.Name = "Label1_26"
        Me.Label1_26.Size = New System.Drawing.Size(96, 20)
        Me.Label1_26.TabIndex = 105
        Me.Label1_26.Text = "750"
        Me.Label1_26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox1_62
        '
        Me.TextBox1_62.Location = New System.Drawing.Point(447, 127)
        Me.TextBox1_62.MaxLength = 6
        Me.TextBox1_62.Name = "TextBox1_62"
        Me.TextBox1_62.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_62.TabIndex = 104
        Me.TextBox1_62.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1_50
        '
        Me.TextBox1_50.Location = New System.Drawing.Point(345, 127)
        Me.TextBox1_50.MaxLength = 6
        Me.TextBox1_50.Name = "TextBox1_50"
        Me.TextBox1_50.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_50.TabIndex = 103
        Me.TextBox1_50.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1_38
        '
        Me.TextBox1_38.Location = New System.Drawing.Point(243, 127)
        Me.TextBox1_38.MaxLength = 6
        Me.TextBox1_38.Name = "TextBox1_38"
        Me.TextBox1_38.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_38.TabIndex = 102
        Me.TextBox1_38.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1_26
        '
        Me.TextBox1_26.Location = New System.Drawing.Point(141, 127)
        Me.TextBox1_26.MaxLength = 6
        Me.TextBox1_26.Name = "TextBox1_26"
        Me.TextBox1_26.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_26.TabIndex = 101
        Me.TextBox1_26.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1_25
        '
        Me.Label1_25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_25.Location = New System.Drawing.Point(39, 101)
        Me.Label1_25.Name = "Label1_25"
        Me.Label1_25.Size = New System.Drawing.Size(96, 20)
        Me.Label1_25.TabIndex = 100
        Me.Label1_25.Text = "500"
        Me.Label1_25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox1_61
        '
        Me.TextBox1_61.Location = New System.Drawing.Point(447, 101)
        Me.TextBox1_61.MaxLength = 6
        Me.TextBox1_61.Name = "TextBox1_61"
        Me.TextBox1_61.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_61.TabIndex = 99
        Me.TextBox1_61.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1_49
        '
        Me.TextBox1_49.Location = New System.Drawing.Point(345, 101)
        Me.TextBox1_49.MaxLength = 6
        Me.TextBox1_49.Name = "TextBox1_49"
        Me.TextBox1_49.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_49.TabIndex = 98
        Me.TextBox1_49.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1_37
        '
        Me.TextBox1_37.Location = New System.Drawing.Point(243, 101)
        Me.TextBox1_37.MaxLength = 6
        Me.TextBox1_37.Name = "TextBox1_37"
        Me.TextBox1_37.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_37.TabIndex = 97
        Me.TextBox1_37.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1_25
        '
        Me.TextBox1_25.Location = New System.Drawing.Point(141, 101)
        Me.TextBox1_25.MaxLength = 6
        Me.TextBox1_25.Name = "TextBox1_25"
        Me.TextBox1_25.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_25.TabIndex = 96
        Me.TextBox1_25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1_24
        '
        Me.Label1_24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_24.Location = New System.Drawing.Point(39, 75)
        Me.Label1_24.Name = "Label1_24"
        Me.Label1_24.Size = New System.Drawing.Size(96, 20)
        Me.Label1_24.TabIndex = 95
        Me.Label1_24.Text = "250"
        Me.Label1_24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox1_60
        '
        Me.TextBox1_60.Location = New System.Drawing.Point(447, 75)
        Me.TextBox1_60.MaxLength = 6
        Me.TextBox1_60.Name = "TextBox1_60"
        Me.TextBox1_60.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_60.TabIndex = 94
        Me.TextBox1_60.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1_48
        '
        Me.TextBox1_48.Location = New System.Drawing.Point(345, 75)
        Me.TextBox1_48.MaxLength = 6
        Me.TextBox1_48.Name = "TextBox1_48"
        Me.TextBox1_48.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_48.TabIndex = 93
        Me.TextBox1_48.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1_36
        '
        Me.TextBox1_36.Location = New System.Drawing.Point(243, 75)
        Me.TextBox1_36.MaxLength = 6
        Me.TextBox1_36.Name = "TextBox1_36"
        Me.TextBox1_36.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_36.TabIndex = 92
        Me.TextBox1_36.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1_24
        '
        Me.TextBox1_24.Location = New System.Drawing.Point(141, 75)
        Me.TextBox1_24.MaxLength = 6
        Me.TextBox1_24.Name = "TextBox1_24"
        Me.TextBox1_24.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_24.TabIndex = 91
        Me.TextBox1_24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1_44
        '
        Me.Label1_44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_44.Location = New System.Drawing.Point(39, 31)
        Me.Label1_44.Name = "Label1_44"
        Me.Label1_44.Size = New System.Drawing.Size(96, 15)
        Me.Label1_44.TabIndex = 90
        Me.Label1_44.Text = "(Hz)"
        Me.Label1_44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1_43
        '
        Me.Label1_43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_43.Location = New System.Drawing.Point(345, 14)
        Me.Label1_43.Name = "Label1_43"
        Me.Label1_43.Size = New System.Drawing.Size(198, 15)
        Me.Label1_43.TabIndex = 89
        Me.Label1_43.Text = "Via Ossea"
        Me.Label1_43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1_42
        '
        Me.Label1_42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_42.Location = New System.Drawing.Point(141, 14)
        Me.Label1_42.Name = "Label1_42"
        Me.Label1_42.Size = New System.Drawing.Size(198, 15)
        Me.Label1_42.TabIndex = 88
        Me.Label1_42.Text = "Via Aerea"
        Me.Label1_42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1_23
        '
        Me.Label1_23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_23.Location = New System.Drawing.Point(39, 49)
        Me.Label1_23.Name = "Label1_23"
        Me.Label1_23.Size = New System.Drawing.Size(96, 20)
        Me.Label1_23.TabIndex = 87
        Me.Label1_23.Text = "125"
        Me.Label1_23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1_48
        '
        Me.Label1_48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_48.Location = New System.Drawing.Point(447, 31)
        Me.Label1_48.Name = "Label1_48"
        Me.Label1_48.Size = New System.Drawing.Size(96, 15)
        Me.Label1_48.TabIndex = 86
        Me.Label1_48.Text = "OS"
        Me.Label1_48.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1_47
        '
        Me.Label1_47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_47.Location = New System.Drawing.Point(345, 31)
        Me.Label1_47.Name = "Label1_47"
        Me.Label1_47.Size = New System.Drawing.Size(96, 15)
        Me.Label1_47.TabIndex = 85
        Me.Label1_47.Text = "OD"
        Me.Label1_47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1_46
        '
        Me.Label1_46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_46.Location = New System.Drawing.Point(243, 31)
        Me.Label1_46.Name = "Label1_46"
        Me.Label1_46.Size = New System.Drawing.Size(96, 15)
        Me.Label1_46.TabIndex = 84
        Me.Label1_46.Text = "OS"
        Me.Label1_46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox1_59
        '
        Me.TextBox1_59.Location = New System.Drawing.Point(447, 49)
        Me.TextBox1_59.MaxLength = 6
        Me.TextBox1_59.Name = "TextBox1_59"
        Me.TextBox1_59.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_59.TabIndex = 83
        Me.TextBox1_59.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1_47
        '
        Me.TextBox1_47.Location = New System.Drawing.Point(345, 49)
        Me.TextBox1_47.MaxLength = 6
        Me.TextBox1_47.Name = "TextBox1_47"
        Me.TextBox1_47.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_47.TabIndex = 82
        Me.TextBox1_47.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1_35
        '
        Me.TextBox1_35.Location = New System.Drawing.Point(243, 49)
        Me.TextBox1_35.MaxLength = 6
        Me.TextBox1_35.Name = "TextBox1_35"
        Me.TextBox1_35.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_35.TabIndex = 81
        Me.TextBox1_35.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1_23
        '
        Me.TextBox1_23.Location = New System.Drawing.Point(141, 49)
        Me.TextBox1_23.MaxLength = 6
        Me.TextBox1_23.Name = "TextBox1_23"
        Me.TextBox1_23.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_23.TabIndex = 80
        Me.TextBox1_23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1_45
        '
        Me.Label1_45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_45.Location = New System.Drawing.Point(141, 31)
        Me.Label1_45.Name = "Label1_45"
        Me.Label1_45.Size = New System.Drawing.Size(96, 15)
        Me.Label1_45.TabIndex = 79
        Me.Label1_45.Text = "OD"
        Me.Label1_45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1_22
        '
        Me.Label1_22.AutoSize = True
        Me.Label1_22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_22.Location = New System.Drawing.Point(6, 445)
        Me.Label1_22.Name = "Label1_22"
        Me.Label1_22.Size = New System.Drawing.Size(30, 13)
        Me.Label1_22.TabIndex = 163
        Me.Label1_22.Text = "Note"
        '
        'TextBox1_22
        '
        Me.TextBox1_22.Location = New System.Drawing.Point(249, 442)
        Me.TextBox1_22.MaxLength = 100
        Me.TextBox1_22.Multiline = True
        Me.TextBox1_22.Name = "TextBox1_22"
        Me.TextBox1_22.Size = New System.Drawing.Size(504, 54)
        Me.TextBox1_22.TabIndex = 162
        '
        'TextBox1_21
        '
        Me.TextBox1_21.Location = New System.Drawing.Point(249, 416)
        Me.TextBox1_21.MaxLength = 3
        Me.TextBox1_21.Name = "TextBox1_21"
        Me.TextBox1_21.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_21.TabIndex = 160
        Me.TextBox1_21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1_21
        '
        Me.Label1_21.AutoSize = True
        Me.Label1_21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_21.Location = New System.Drawing.Point(6, 419)
        Me.Label1_21.Name = "Label1_21"
        Me.Label1_21.Size = New System.Drawing.Size(64, 13)
        Me.Label1_21.TabIndex = 161
        Me.Label1_21.Text = "Riposo [ore]"
        '
        'CheckBox1_20
        '
        Me.CheckBox1_20.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox1_20.Location = New System.Drawing.Point(3, 393)
        Me.CheckBox1_20.Name = "CheckBox1_20"
        Me.CheckBox1_20.Size = New System.Drawing.Size(350, 17)
        Me.CheckBox1_20.TabIndex = 159
        Me.CheckBox1_20.Text = "Esposizione extralavorativa"
        Me.CheckBox1_20.UseVisualStyleBackColor = True
        '
        'Label1_19
        '
        Me.Label1_19.AutoSize = True
        Me.Label1_19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_19.Location = New System.Drawing.Point(6, 367)
        Me.Label1_19.Name = "Label1_19"
        Me.Label1_19.Size = New System.Drawing.Size(136, 13)
        Me.Label1_19.TabIndex = 158
        Me.Label1_19.Text = "Domanda INAIL [X/C/R/A]"
        '
        'TextBox1_19
        '
        Me.TextBox1_19.Location = New System.Drawing.Point(249, 364)
        Me.TextBox1_19.MaxLength = 1
        Me.TextBox1_19.Name = "TextBox1_19"
        Me.TextBox1_19.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_19.TabIndex = 157
        '
        'TextBox1_18
        '
        Me.TextBox1_18.Location = New System.Drawing.Point(249, 338)
        Me.TextBox1_18.MaxLength = 50
        Me.TextBox1_18.Name = "TextBox1_18"
        Me.TextBox1_18.Size = New System.Drawing.Size(504, 20)
        Me.TextBox1_18.TabIndex = 156
        '
        'Label1_41
        '
        Me.Label1_41.AutoSize = True
        Me.Label1_41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_41.Location = New System.Drawing.Point(6, 315)
        Me.Label1_41.Name = "Label1_41"
        Me.Label1_41.Size = New System.Drawing.Size(122, 13)
        Me.Label1_41.TabIndex = 155
        Me.Label1_41.Text = "Mezzi di protezione usati"
        '
        'TextBox1_17
        '
        Me.TextBox1_17.Location = New System.Drawing.Point(249, 312)
        Me.TextBox1_17.MaxLength = 50
        Me.TextBox1_17.Name = "TextBox1_17"
        Me.TextBox1_17.Size = New System.Drawing.Size(504, 20)
        Me.TextBox1_17.TabIndex = 154
        '
        'TextBox1_16
        '
        Me.TextBox1_16.Location = New System.Drawing.Point(249, 286)
        Me.TextBox1_16.MaxLength = 6
        Me.TextBox1_16.Name = "TextBox1_16"
        Me.TextBox1_16.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_16.TabIndex = 152
        Me.TextBox1_16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1_16
        '
        Me.Label1_16.AutoSize = True
        Me.Label1_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_16.Location = New System.Drawing.Point(6, 289)
        Me.Label1_16.Name = "Label1_16"
        Me.Label1_16.Size = New System.Drawing.Size(185, 13)
        Me.Label1_16.TabIndex = 153
        Me.Label1_16.Text = "Attuale esposizione personale [Lep/d]"
        '
        'TextBox1_15
        '
        Me.TextBox1_15.Location = New System.Drawing.Point(249, 260)
        Me.TextBox1_15.MaxLength = 2
        Me.TextBox1_15.Name = "TextBox1_15"
        Me.TextBox1_15.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_15.TabIndex = 150
        Me.TextBox1_15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1_15
        '
        Me.Label1_15.AutoSize = True
        Me.Label1_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_15.Location = New System.Drawing.Point(6, 263)
        Me.Label1_15.Name = "Label1_15"
        Me.Label1_15.Size = New System.Drawing.Size(189, 13)
        Me.Label1_15.TabIndex = 151
        Me.Label1_15.Text = "Anzianità lavorativa di esposizione [aa]"
        '
        'TextBox1_14
        '
        Me.TextBox1_14.Location = New System.Drawing.Point(249, 234)
        Me.TextBox1_14.MaxLength = 2
        Me.TextBox1_14.Name = "TextBox1_14"
        Me.TextBox1_14.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_14.TabIndex = 148
        Me.TextBox1_14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1_14
        '
        Me.Label1_14.AutoSize = True
        Me.Label1_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_14.Location = New System.Drawing.Point(6, 237)
        Me.Label1_14.Name = "Label1_14"
        Me.Label1_14.Size = New System.Drawing.Size(179, 13)
        Me.Label1_14.TabIndex = 149
        Me.Label1_14.Text = "Anzianità lavorativa di mansione [aa]"
        '
        'TextBox1_13
        '
        Me.TextBox1_13.Location = New System.Drawing.Point(249, 208)
        Me.TextBox1_13.MaxLength = 2
        Me.TextBox1_13.Name = "TextBox1_13"
        Me.TextBox1_13.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_13.TabIndex = 146
        Me.TextBox1_13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1_13
        '
        Me.Label1_13.AutoSize = True
        Me.Label1_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_13.Location = New System.Drawing.Point(6, 211)
        Me.Label1_13.Name = "Label1_13"
        Me.Label1_13.Size = New System.Drawing.Size(149, 13)
        Me.Label1_13.TabIndex = 147
        Me.Label1_13.Text = "Anzianità lavorativa totale [aa]"
        '
        'Label1_40
        '
        Me.Label1_40.AutoSize = True
        Me.Label1_40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_40.Location = New System.Drawing.Point(6, 185)
        Me.Label1_40.Name = "Label1_40"
        Me.Label1_40.Size = New System.Drawing.Size(213, 13)
        Me.Label1_40.TabIndex = 145
        Me.Label1_40.Text = "ESPOSIZIONE LAVORATIVA A RUMORE:"
        '
        'Label1_11
        '
        Me.Label1_11.AutoSize = True
        Me.Label1_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_11.Location = New System.Drawing.Point(6, 159)
        Me.Label1_11.Name = "Label1_11"
        Me.Label1_11.Size = New System.Drawing.Size(48, 13)
        Me.Label1_11.TabIndex = 144
        Me.Label1_11.Text = "Farmaco"
        '
        'TextBox1_11
        '
        Me.TextBox1_11.Location = New System.Drawing.Point(249, 156)
        Me.TextBox1_11.MaxLength = 30
        Me.TextBox1_11.Name = "TextBox1_11"
        Me.TextBox1_11.Size = New System.Drawing.Size(253, 20)
        Me.TextBox1_11.TabIndex = 141
        '
        'Label1_12
        '
        Me.Label1_12.AutoSize = True
        Me.Label1_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_12.Location = New System.Drawing.Point(537, 157)
        Me.Label1_12.Name = "Label1_12"
        Me.Label1_12.Size = New System.Drawing.Size(45, 13)
        Me.Label1_12.TabIndex = 143
        Me.Label1_12.Text = "per anni"
        '
        'TextBox1_12
        '
        Me.TextBox1_12.Location = New System.Drawing.Point(657, 152)
        Me.TextBox1_12.MaxLength = 3
        Me.TextBox1_12.Name = "TextBox1_12"
        Me.TextBox1_12.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_12.TabIndex = 142
        Me.TextBox1_12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1_9
        '
        Me.Label1_9.AutoSize = True
        Me.Label1_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_9.Location = New System.Drawing.Point(6, 133)
        Me.Label1_9.Name = "Label1_9"
        Me.Label1_9.Size = New System.Drawing.Size(48, 13)
        Me.Label1_9.TabIndex = 140
        Me.Label1_9.Text = "Farmaco"
        '
        'TextBox1_9
        '
        Me.TextBox1_9.Location = New System.Drawing.Point(249, 130)
        Me.TextBox1_9.MaxLength = 30
        Me.TextBox1_9.Name = "TextBox1_9"
        Me.TextBox1_9.Size = New System.Drawing.Size(253, 20)
        Me.TextBox1_9.TabIndex = 9
        '
        'Label1_10
        '
        Me.Label1_10.AutoSize = True
        Me.Label1_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_10.Location = New System.Drawing.Point(537, 131)
        Me.Label1_10.Name = "Label1_10"
        Me.Label1_10.Size = New System.Drawing.Size(45, 13)
        Me.Label1_10.TabIndex = 138
        Me.Label1_10.Text = "per anni"
        '
        'TextBox1_10
        '
        Me.TextBox1_10.Location = New System.Drawing.Point(657, 126)
        Me.TextBox1_10.MaxLength = 3
        Me.TextBox1_10.Name = "TextBox1_10"
        Me.TextBox1_10.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_10.TabIndex = 10
        Me.TextBox1_10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBox1_8
        '
        Me.CheckBox1_8.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox1_8.Location = New System.Drawing.Point(3, 107)
        Me.CheckBox1_8.Name = "CheckBox1_8"
        Me.CheckBox1_8.Size = New System.Drawing.Size(350, 17)
        Me.CheckBox1_8.TabIndex = 8
        Me.CheckBox1_8.Text = "Terapie con farmaci ototoss."
        Me.CheckBox1_8.UseVisualStyleBackColor = True
        '
        'Label1_7
        '
        Me.Label1_7.AutoSize = True
        Me.Label1_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_7.Location = New System.Drawing.Point(640, 82)
        Me.Label1_7.Name = "Label1_7"
        Me.Label1_7.Size = New System.Drawing.Size(10, 13)
        Me.Label1_7.TabIndex = 135
        Me.Label1_7.Text = "-"
        '
        'TextBox1_7
        '
        Me.TextBox1_7.Location = New System.Drawing.Point(657, 79)
        Me.TextBox1_7.MaxLength = 4
        Me.TextBox1_7.Name = "TextBox1_7"
        Me.TextBox1_7.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_7.TabIndex = 7
        Me.TextBox1_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1_6
        '
        Me.TextBox1_6.Location = New System.Drawing.Point(537, 79)
        Me.TextBox1_6.MaxLength = 4
        Me.TextBox1_6.Name = "TextBox1_6"
        Me.TextBox1_6.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_6.TabIndex = 6
        Me.TextBox1_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1_6
        '
        Me.Label1_6.AutoSize = True
        Me.Label1_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_6.Location = New System.Drawing.Point(375, 82)
        Me.Label1_6.Name = "Label1_6"
        Me.Label1_6.Size = New System.Drawing.Size(72, 13)
        Me.Label1_6.TabIndex = 132
        Me.Label1_6.Text = "In quale anno"
        '
        'CheckBox1_5
        '
        Me.CheckBox1_5.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox1_5.Location = New System.Drawing.Point(3, 81)
        Me.CheckBox1_5.Name = "CheckBox1_5"
        Me.CheckBox1_5.Size = New System.Drawing.Size(350, 17)
        Me.CheckBox1_5.TabIndex = 5
        Me.CheckBox1_5.Text = "Ha avuto traumi cranici?"
        Me.CheckBox1_5.UseVisualStyleBackColor = True
        '
        'Label1_4
        '
        Me.Label1_4.AutoSize = True
        Me.Label1_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_4.Location = New System.Drawing.Point(6, 55)
        Me.Label1_4.Name = "Label1_4"
        Me.Label1_4.Size = New System.Drawing.Size(31, 13)
        Me.Label1_4.TabIndex = 130
        Me.Label1_4.Text = "Quali"
        '
        'TextBox1_4
        '
        Me.TextBox1_4.Location = New System.Drawing.Point(249, 52)
        Me.TextBox1_4.MaxLength = 50
        Me.TextBox1_4.Name = "TextBox1_4"
        Me.TextBox1_4.Size = New System.Drawing.Size(504, 20)
        Me.TextBox1_4.TabIndex = 4
        '
        'CheckBox1_3
        '
        Me.CheckBox1_3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox1_3.Location = New System.Drawing.Point(375, 29)
        Me.CheckBox1_3.Name = "CheckBox1_3"
        Me.CheckBox1_3.Size = New System.Drawing.Size(378, 17)
        Me.CheckBox1_3.TabIndex = 3
        Me.CheckBox1_3.Text = "Ha avuto malattie dell'apparato uditivo?"
        Me.CheckBox1_3.UseVisualStyleBackColor = True
        '
        'CheckBox1_2
        '
        Me.CheckBox1_2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox1_2.Location = New System.Drawing.Point(3, 29)
        Me.CheckBox1_2.Name = "CheckBox1_2"
        Me.CheckBox1_2.Size = New System.Drawing.Size(350, 17)
        Me.CheckBox1_2.TabIndex = 2
        Me.CheckBox1_2.Text = "Presenta acufeni?"
        Me.CheckBox1_2.UseVisualStyleBackColor = True
        '
        'TextBox1_1
        '
        Me.TextBox1_1.Location = New System.Drawing.Point(657, 4)
        Me.TextBox1_1.MaxLength = 3
        Me.TextBox1_1.Name = "TextBox1_1"
        Me.TextBox1_1.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1_1.TabIndex = 1
        Me.TextBox1_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1_1
        '
        Me.Label1_1.AutoSize = True
        Me.Label1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_1.Location = New System.Drawing.Point(375, 7)
        Me.Label1_1.Name = "Label1_1"
        Me.Label1_1.Size = New System.Drawing.Size(254, 13)
        Me.Label1_1.TabIndex = 81
        Me.Label1_1.Text = "Da quanti mesi ha notato una diminuzione dell'udito?"
        '
        'CheckBox1_0
        '
        Me.CheckBox1_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox1_0.Location = New System.Drawing.Point(3, 3)
        Me.CheckBox1_0.Name = "CheckBox1_0"
        Me.CheckBox1_0.Size = New System.Drawing.Size(350, 17)
        Me.CheckBox1_0.TabIndex = 0
        Me.CheckBox1_0.Text = "Secondo lei ci sente?"
        Me.CheckBox1_0.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.Controls.Add(Me.GroupBox2_0)
        Me.TabPage2.Controls.Add(Me.Label2_20)
        Me.TabPage2.Controls.Add(Me.TextBox2_20)
        Me.TabPage2.Controls.Add(Me.Label2_18)
        Me.TabPage2.Controls.Add(Me.TextBox2_18)
        Me.TabPage2.Controls.Add(Me.Label2_17)
        Me.TabPage2.Controls.Add(Me.TextBox2_17)
        Me.TabPage2.Controls.Add(Me.CheckBox2_16)
        Me.TabPage2.Controls.Add(Me.Label2_15)
        Me.TabPage2.Controls.Add(Me.TextBox2_15)
        Me.TabPage2.Controls.Add(Me.Label2_14)
        Me.TabPage2.Controls.Add(Me.TextBox2_14)
        Me.TabPage2.Controls.Add(Me.CheckBox2_13)
        Me.TabPage2.Controls.Add(Me.CheckBox2_12)
        Me.TabPage2.Controls.Add(Me.CheckBox2_11)
        Me.TabPage2.Controls.Add(Me.TextBox2_10)
        Me.TabPage2.Controls.Add(Me.Label2_10)
        Me.TabPage2.Controls.Add(Me.CheckBox2_9)
        Me.TabPage2.Controls.Add(Me.CheckBox2_8)
        Me.TabPage2.Controls.Add(Me.CheckBox2_7)
        Me.TabPage2.Controls.Add(Me.CheckBox2_6)
        Me.TabPage2.Controls.Add(Me.TextBox2_5)
        Me.TabPage2.Controls.Add(Me.Label2_5)
        Me.TabPage2.Controls.Add(Me.CheckBox2_4)
        Me.TabPage2.Controls.Add(Me.CheckBox2_3)
        Me.TabPage2.Controls.Add(Me.TextBox2_2)
        Me.TabPage2.Controls.Add(Me.Label2_2)
        Me.TabPage2.Controls.Add(Me.CheckBox2_1)
        Me.TabPage2.Controls.Add(Me.CheckBox2_0)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(780, 532)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Zoom2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox2_0
        '
        Me.GroupBox2_0.Controls.Add(Me.TextBox2_40)
        Me.GroupBox2_0.Controls.Add(Me.TextBox2_30)
        Me.GroupBox2_0.Controls.Add(Me.Label2_30)
        Me.GroupBox2_0.Controls.Add(Me.TextBox2_39)
        Me.GroupBox2_0.Controls.Add(Me.TextBox2_29)
        Me.GroupBox2_0.Controls.Add(Me.Label2_29)
        Me.GroupBox2_0.Controls.Add(Me.TextBox2_38)
        Me.GroupBox2_0.Controls.Add(Me.TextBox2_28)
        Me.GroupBox2_0.Controls.Add(Me.Label2_28)
        Me.GroupBox2_0.Controls.Add(Me.TextBox2_37)
        Me.GroupBox2_0.Controls.Add(Me.TextBox2_27)
        Me.GroupBox2_0.Controls.Add(Me.Label2_27)
        Me.GroupBox2_0.Controls.Add(Me.TextBox2_36)
        Me.GroupBox2_0.Controls.Add(Me.TextBox2_26)
        Me.GroupBox2_0.Controls.Add(Me.Label2_26)
        Me.GroupBox2_0.Controls.Add(Me.TextBox2_35)
        Me.GroupBox2_0.Controls.Add(Me.TextBox2_25)
        Me.GroupBox2_0.Controls.Add(Me.Label2_25)
        Me.GroupBox2_0.Controls.Add(Me.TextBox2_34)
        Me.GroupBox2_0.Controls.Add(Me.TextBox2_24)
        Me.GroupBox2_0.Controls.Add(Me.Label2_24)
        Me.GroupBox2_0.Controls.Add(Me.TextBox2_33)
        Me.GroupBox2_0.Controls.Add(Me.TextBox2_23)
        Me.GroupBox2_0.Controls.Add(Me.Label2_23)
        Me.GroupBox2_0.Controls.Add(Me.TextBox2_32)
        Me.GroupBox2_0.Controls.Add(Me.TextBox2_22)
        Me.GroupBox2_0.Controls.Add(Me.Label2_22)
        Me.GroupBox2_0.Controls.Add(Me.TextBox2_31)
        Me.GroupBox2_0.Controls.Add(Me.TextBox2_21)
        Me.GroupBox2_0.Controls.Add(Me.Label2_21)
        Me.GroupBox2_0.Location = New System.Drawing.Point(6, 444)
        Me.GroupBox2_0.Name = "GroupBox2_0"
        Me.GroupBox2_0.Size = New System.Drawing.Size(747, 285)
        Me.GroupBox2_0.TabIndex = 138
        Me.GroupBox2_0.TabStop = False
        Me.GroupBox2_0.Text = "Parametri Mis. Teor. %"
        '
        'TextBox2_40
        '
        Me.TextBox2_40.Location = New System.Drawing.Point(345, 253)
        Me.TextBox2_40.MaxLength = 6
        Me.TextBox2_40.Name = "TextBox2_40"
        Me.TextBox2_40.Size = New System.Drawing.Size(96, 20)
        Me.TextBox2_40.TabIndex = 105
        Me.TextBox2_40.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox2_30
        '
        Me.TextBox2_30.Location = New System.Drawing.Point(243, 253)
        Me.TextBox2_30.MaxLength = 6
        Me.TextBox2_30.Name = "TextBox2_30"
        Me.TextBox2_30.Size = New System.Drawing.Size(96, 20)
        Me.TextBox2_30.TabIndex = 104
        Me.TextBox2_30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2_30
        '
        Me.Label2_30.AutoSize = True
        Me.Label2_30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2_30.Location = New System.Drawing.Point(13, 253)
        Me.Label2_30.Name = "Label2_30"
        Me.Label2_30.Size = New System.Drawing.Size(56, 13)
        Me.Label2_30.TabIndex = 103
        Me.Label2_30.Text = "FET 100%"
        '
        'TextBox2_39
        '
        Me.TextBox2_39.Location = New System.Drawing.Point(345, 227)
        Me.TextBox2_39.MaxLength = 6
        Me.TextBox2_39.Name = "TextBox2_39"
        Me.TextBox2_39.Size = New System.Drawing.Size(96, 20)
        Me.TextBox2_39.TabIndex = 102
        Me.TextBox2_39.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox2_29
        '
        Me.TextBox2_29.Location = New System.Drawing.Point(243, 227)
        Me.TextBox2_29.MaxLength = 6
        Me.TextBox2_29.Name = "TextBox2_29"
        Me.TextBox2_29.Size = New System.Drawing.Size(96, 20)
        Me.TextBox2_29.TabIndex = 101
        Me.TextBox2_29.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2_29
        '
        Me.Label2_29.AutoSize = True
        Me.Label2_29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2_29.Location = New System.Drawing.Point(13, 227)
        Me.Label2_29.Name = "Label2_29"
        Me.Label2_29.Size = New System.Drawing.Size(48, 13)
        Me.Label2_29.TabIndex = 100
        Me.Label2_29.Text = "Vmax 75"
        '
        'TextBox2_38
        '
        Me.TextBox2_38.Location = New System.Drawing.Point(345, 201)
        Me.TextBox2_38.MaxLength = 6
        Me.TextBox2_38.Name = "TextBox2_38"
        Me.TextBox2_38.Size = New System.Drawing.Size(96, 20)
        Me.TextBox2_38.TabIndex = 99
        Me.TextBox2_38.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox2_28
        '
        Me.TextBox2_28.Location = New System.Drawing.Point(243, 201)
        Me.TextBox2_28.MaxLength = 6
        Me.TextBox2_28.Name = "TextBox2_28"
        Me.TextBox2_28.Size = New System.Drawing.Size(96, 20)
        Me.TextBox2_28.TabIndex = 98
        Me.TextBox2_28.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2_28
        '
        Me.Label2_28.AutoSize = True
        Me.Label2_28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2_28.Location = New System.Drawing.Point(13, 201)
        Me.Label2_28.Name = "Label2_28"
        Me.Label2_28.Size = New System.Drawing.Size(48, 13)
        Me.Label2_28.TabIndex = 97
        Me.Label2_28.Text = "Vmax 50"
        '
        'TextBox2_37
        '
        Me.TextBox2_37.Location = New System.Drawing.Point(345, 175)
        Me.TextBox2_37.MaxLength = 6
        Me.TextBox2_37.Name = "TextBox2_37"
        Me.TextBox2_37.Size = New System.Drawing.Size(96, 20)
        Me.TextBox2_37.TabIndex = 96
        Me.TextBox2_37.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox2_27
        '
        Me.TextBox2_27.Location = New System.Drawing.Point(243, 175)
        Me.TextBox2_27.MaxLength = 6
        Me.TextBox2_27.Name = "TextBox2_27"
        Me.TextBox2_27.Size = New System.Drawing.Size(96, 20)
        Me.TextBox2_27.TabIndex = 95
        Me.TextBox2_27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2_27
        '
        Me.Label2_27.AutoSize = True
        Me.Label2_27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2_27.Location = New System.Drawing.Point(13, 175)
        Me.Label2_27.Name = "Label2_27"
        Me.Label2_27.Size = New System.Drawing.Size(48, 13)
        Me.Label2_27.TabIndex = 94
        Me.Label2_27.Text = "Vmax 25"
        '
        'TextBox2_36
        '
        Me.TextBox2_36.Location = New System.Drawing.Point(345, 149)
        Me.TextBox2_36.MaxLength = 6
        Me.TextBox2_36.Name = "TextBox2_36"
        Me.TextBox2_36.Size = New System.Drawing.Size(96, 20)
        Me.TextBox2_36.TabIndex = 93
        Me.TextBox2_36.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox2_26
        '
        Me.TextBox2_26.Location = New System.Drawing.Point(243, 149)
        Me.TextBox2_26.MaxLength = 6
        Me.TextBox2_26.Name = "TextBox2_26"
        Me.TextBox2_26.Size = New System.Drawing.Size(96, 20)
        Me.TextBox2_26.TabIndex = 92
        Me.TextBox2_26.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2_26
        '
        Me.Label2_26.AutoSize = True
        Me.Label2_26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2_26.Location = New System.Drawing.Point(13, 149)
        Me.Label2_26.Name = "Label2_26"
        Me.Label2_26.Size = New System.Drawing.Size(58, 13)
        Me.Label2_26.TabIndex = 91
        Me.Label2_26.Text = "FEF 25/75"
        '
        'TextBox2_35
        '
        Me.TextBox2_35.Location = New System.Drawing.Point(345, 123)
        Me.TextBox2_35.MaxLength = 6
        Me.TextBox2_35.Name = "TextBox2_35"
        Me.TextBox2_35.Size = New System.Drawing.Size(96, 20)
        Me.TextBox2_35.TabIndex = 90
        Me.TextBox2_35.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox2_25
        '
        Me.TextBox2_25.Location = New System.Drawing.Point(243, 123)
        Me.TextBox2_25.MaxLength = 6
        Me.TextBox2_25.Name = "TextBox2_25"
        Me.TextBox2_25.Size = New System.Drawing.Size(96, 20)
        Me.TextBox2_25.TabIndex = 89
        Me.TextBox2_25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2_25
        '
        Me.Label2_25.AutoSize = True
        Me.Label2_25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2_25.Location = New System.Drawing.Point(13, 123)
        Me.Label2_25.Name = "Label2_25"
        Me.Label2_25.Size = New System.Drawing.Size(46, 13)
        Me.Label2_25.TabIndex = 88
        Me.Label2_25.Text = "Tiffenau"
        '
        'TextBox2_34
        '
        Me.TextBox2_34.Location = New System.Drawing.Point(345, 97)
        Me.TextBox2_34.MaxLength = 6
        Me.TextBox2_34.Name = "TextBox2_34"
        Me.TextBox2_34.Size = New System.Drawing.Size(96, 20)
        Me.TextBox2_34.TabIndex = 87
        Me.TextBox2_34.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox2_24
        '
        Me.TextBox2_24.Location = New System.Drawing.Point(243, 97)
        Me.TextBox2_24.MaxLength = 6
        Me.TextBox2_24.Name = "TextBox2_24"
        Me.TextBox2_24.Size = New System.Drawing.Size(96, 20)
        Me.TextBox2_24.TabIndex = 86
        Me.TextBox2_24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2_24
        '
        Me.Label2_24.AutoSize = True
        Me.Label2_24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2_24.Location = New System.Drawing.Point(13, 97)
        Me.Label2_24.Name = "Label2_24"
        Me.Label2_24.Size = New System.Drawing.Size(33, 13)
        Me.Label2_24.TabIndex = 85
        Me.Label2_24.Text = "FEV1"
        '
        'TextBox2_33
        '
        Me.TextBox2_33.Location = New System.Drawing.Point(345, 71)
        Me.TextBox2_33.MaxLength = 6
        Me.TextBox2_33.Name = "TextBox2_33"
        Me.TextBox2_33.Size = New System.Drawing.Size(96, 20)
        Me.TextBox2_33.TabIndex = 84
        Me.TextBox2_33.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox2_23
        '
        Me.TextBox2_23.Location = New System.Drawing.Point(243, 71)
        Me.TextBox2_23.MaxLength = 6
        Me.TextBox2_23.Name = "TextBox2_23"
        Me.TextBox2_23.Size = New System.Drawing.Size(96, 20)
        Me.TextBox2_23.TabIndex = 83
        Me.TextBox2_23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2_23
        '
        Me.Label2_23.AutoSize = True
        Me.Label2_23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2_23.Location = New System.Drawing.Point(13, 71)
        Me.Label2_23.Name = "Label2_23"
        Me.Label2_23.Size = New System.Drawing.Size(27, 13)
        Me.Label2_23.TabIndex = 82
        Me.Label2_23.Text = "PEF"
        '
        'TextBox2_32
        '
        Me.TextBox2_32.Location = New System.Drawing.Point(345, 45)
        Me.TextBox2_32.MaxLength = 6
        Me.TextBox2_32.Name = "TextBox2_32"
        Me.TextBox2_32.Size = New System.Drawing.Size(96, 20)
        Me.TextBox2_32.TabIndex = 81
        Me.TextBox2_32.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox2_22
        '
        Me.TextBox2_22.Location = New System.Drawing.Point(243, 45)
        Me.TextBox2_22.MaxLength = 6
        Me.TextBox2_22.Name = "TextBox2_22"
        Me.TextBox2_22.Size = New System.Drawing.Size(96, 20)
        Me.TextBox2_22.TabIndex = 80
        Me.TextBox2_22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2_22
        '
        Me.Label2_22.AutoSize = True
        Me.Label2_22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2_22.Location = New System.Drawing.Point(13, 45)
        Me.Label2_22.Name = "Label2_22"
        Me.Label2_22.Size = New System.Drawing.Size(27, 13)
        Me.Label2_22.TabIndex = 79
        Me.Label2_22.Text = "FVC"
        '
        'TextBox2_31
        '
        Me.TextBox2_31.Location = New System.Drawing.Point(345, 19)
        Me.TextBox2_31.MaxLength = 6
        Me.TextBox2_31.Name = "TextBox2_31"
        Me.TextBox2_31.Size = New System.Drawing.Size(96, 20)
        Me.TextBox2_31.TabIndex = 78
        Me.TextBox2_31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox2_21
        '
        Me.TextBox2_21.Location = New System.Drawing.Point(243, 19)
        Me.TextBox2_21.MaxLength = 6
        Me.TextBox2_21.Name = "TextBox2_21"
        Me.TextBox2_21.Size = New System.Drawing.Size(96, 20)
        Me.TextBox2_21.TabIndex = 77
        Me.TextBox2_21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2_21
        '
        Me.Label2_21.AutoSize = True
        Me.Label2_21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2_21.Location = New System.Drawing.Point(13, 19)
        Me.Label2_21.Name = "Label2_21"
        Me.Label2_21.Size = New System.Drawing.Size(21, 13)
        Me.Label2_21.TabIndex = 76
        Me.Label2_21.Text = "VC"
        '
        'Label2_20
        '
        Me.Label2_20.AutoSize = True
        Me.Label2_20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2_20.Location = New System.Drawing.Point(6, 386)
        Me.Label2_20.Name = "Label2_20"
        Me.Label2_20.Size = New System.Drawing.Size(30, 13)
        Me.Label2_20.TabIndex = 137
        Me.Label2_20.Text = "Note"
        '
        'TextBox2_20
        '
        Me.TextBox2_20.Location = New System.Drawing.Point(249, 383)
        Me.TextBox2_20.MaxLength = 100
        Me.TextBox2_20.Multiline = True
        Me.TextBox2_20.Name = "TextBox2_20"
        Me.TextBox2_20.Size = New System.Drawing.Size(504, 54)
        Me.TextBox2_20.TabIndex = 136
        '
        'Label2_18
        '
        Me.Label2_18.AutoSize = True
        Me.Label2_18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2_18.Location = New System.Drawing.Point(6, 360)
        Me.Label2_18.Name = "Label2_18"
        Me.Label2_18.Size = New System.Drawing.Size(48, 13)
        Me.Label2_18.TabIndex = 135
        Me.Label2_18.Text = "Farmaco"
        '
        'TextBox2_18
        '
        Me.TextBox2_18.Location = New System.Drawing.Point(249, 357)
        Me.TextBox2_18.MaxLength = 50
        Me.TextBox2_18.Name = "TextBox2_18"
        Me.TextBox2_18.Size = New System.Drawing.Size(504, 20)
        Me.TextBox2_18.TabIndex = 134
        '
        'Label2_17
        '
        Me.Label2_17.AutoSize = True
        Me.Label2_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2_17.Location = New System.Drawing.Point(6, 334)
        Me.Label2_17.Name = "Label2_17"
        Me.Label2_17.Size = New System.Drawing.Size(48, 13)
        Me.Label2_17.TabIndex = 133
        Me.Label2_17.Text = "Farmaco"
        '
        'TextBox2_17
        '
        Me.TextBox2_17.Location = New System.Drawing.Point(249, 331)
        Me.TextBox2_17.MaxLength = 50
        Me.TextBox2_17.Name = "TextBox2_17"
        Me.TextBox2_17.Size = New System.Drawing.Size(504, 20)
        Me.TextBox2_17.TabIndex = 132
        '
        'CheckBox2_16
        '
        Me.CheckBox2_16.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox2_16.Location = New System.Drawing.Point(3, 308)
        Me.CheckBox2_16.Name = "CheckBox2_16"
        Me.CheckBox2_16.Size = New System.Drawing.Size(425, 17)
        Me.CheckBox2_16.TabIndex = 131
        Me.CheckBox2_16.Text = "Assume farmaci per respirare meglio?"
        Me.CheckBox2_16.UseVisualStyleBackColor = True
        '
        'Label2_15
        '
        Me.Label2_15.AutoSize = True
        Me.Label2_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2_15.Location = New System.Drawing.Point(6, 285)
        Me.Label2_15.Name = "Label2_15"
        Me.Label2_15.Size = New System.Drawing.Size(44, 13)
        Me.Label2_15.TabIndex = 130
        Me.Label2_15.Text = "Malattia"
        '
        'TextBox2_15
        '
        Me.TextBox2_15.Location = New System.Drawing.Point(249, 282)
        Me.TextBox2_15.MaxLength = 50
        Me.TextBox2_15.Name = "TextBox2_15"
        Me.TextBox2_15.Size = New System.Drawing.Size(504, 20)
        Me.TextBox2_15.TabIndex = 129
        '
        'Label2_14
        '
        Me.Label2_14.AutoSize = True
        Me.Label2_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2_14.Location = New System.Drawing.Point(6, 259)
        Me.Label2_14.Name = "Label2_14"
        Me.Label2_14.Size = New System.Drawing.Size(44, 13)
        Me.Label2_14.TabIndex = 128
        Me.Label2_14.Text = "Malattia"
        '
        'TextBox2_14
        '
        Me.TextBox2_14.Location = New System.Drawing.Point(249, 256)
        Me.TextBox2_14.MaxLength = 50
        Me.TextBox2_14.Name = "TextBox2_14"
        Me.TextBox2_14.Size = New System.Drawing.Size(504, 20)
        Me.TextBox2_14.TabIndex = 127
        '
        'CheckBox2_13
        '
        Me.CheckBox2_13.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox2_13.Location = New System.Drawing.Point(3, 233)
        Me.CheckBox2_13.Name = "CheckBox2_13"
        Me.CheckBox2_13.Size = New System.Drawing.Size(425, 17)
        Me.CheckBox2_13.TabIndex = 92
        Me.CheckBox2_13.Text = "Ha mai sofferto di malattie respiratorie?"
        Me.CheckBox2_13.UseVisualStyleBackColor = True
        '
        'CheckBox2_12
        '
        Me.CheckBox2_12.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox2_12.Location = New System.Drawing.Point(3, 210)
        Me.CheckBox2_12.Name = "CheckBox2_12"
        Me.CheckBox2_12.Size = New System.Drawing.Size(425, 17)
        Me.CheckBox2_12.TabIndex = 91
        Me.CheckBox2_12.Text = "Ha mai sofferto di raffreddore allergico?"
        Me.CheckBox2_12.UseVisualStyleBackColor = True
        '
        'CheckBox2_11
        '
        Me.CheckBox2_11.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox2_11.Location = New System.Drawing.Point(3, 187)
        Me.CheckBox2_11.Name = "CheckBox2_11"
        Me.CheckBox2_11.Size = New System.Drawing.Size(425, 17)
        Me.CheckBox2_11.TabIndex = 90
        Me.CheckBox2_11.Text = "Ha mai avuto crisi di mancanza di respiro?"
        Me.CheckBox2_11.UseVisualStyleBackColor = True
        '
        'TextBox2_10
        '
        Me.TextBox2_10.Location = New System.Drawing.Point(657, 165)
        Me.TextBox2_10.MaxLength = 3
        Me.TextBox2_10.Name = "TextBox2_10"
        Me.TextBox2_10.Size = New System.Drawing.Size(96, 20)
        Me.TextBox2_10.TabIndex = 89
        Me.TextBox2_10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2_10
        '
        Me.Label2_10.AutoSize = True
        Me.Label2_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2_10.Location = New System.Drawing.Point(482, 165)
        Me.Label2_10.Name = "Label2_10"
        Me.Label2_10.Size = New System.Drawing.Size(82, 13)
        Me.Label2_10.TabIndex = 88
        Me.Label2_10.Text = "Da quanti anni?"
        '
        'CheckBox2_9
        '
        Me.CheckBox2_9.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox2_9.Location = New System.Drawing.Point(3, 164)
        Me.CheckBox2_9.Name = "CheckBox2_9"
        Me.CheckBox2_9.Size = New System.Drawing.Size(425, 17)
        Me.CheckBox2_9.TabIndex = 87
        Me.CheckBox2_9.Text = "Un medico le ha mai detto che soffre di asma?"
        Me.CheckBox2_9.UseVisualStyleBackColor = True
        '
        'CheckBox2_8
        '
        Me.CheckBox2_8.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox2_8.Location = New System.Drawing.Point(3, 141)
        Me.CheckBox2_8.Name = "CheckBox2_8"
        Me.CheckBox2_8.Size = New System.Drawing.Size(425, 17)
        Me.CheckBox2_8.TabIndex = 86
        Me.CheckBox2_8.Text = "Le viene affanno quando si veste o si sveste?"
        Me.CheckBox2_8.UseVisualStyleBackColor = True
        '
        'CheckBox2_7
        '
        Me.CheckBox2_7.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox2_7.Location = New System.Drawing.Point(3, 118)
        Me.CheckBox2_7.Name = "CheckBox2_7"
        Me.CheckBox2_7.Size = New System.Drawing.Size(425, 17)
        Me.CheckBox2_7.TabIndex = 85
        Me.CheckBox2_7.Text = "Le viene affanno quando sale una rampa di scale a passo normale?"
        Me.CheckBox2_7.UseVisualStyleBackColor = True
        '
        'CheckBox2_6
        '
        Me.CheckBox2_6.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox2_6.Location = New System.Drawing.Point(3, 95)
        Me.CheckBox2_6.Name = "CheckBox2_6"
        Me.CheckBox2_6.Size = New System.Drawing.Size(425, 17)
        Me.CheckBox2_6.TabIndex = 84
        Me.CheckBox2_6.Text = "Le viene affanno quando cammina in pianura a passo normale?"
        Me.CheckBox2_6.UseVisualStyleBackColor = True
        '
        'TextBox2_5
        '
        Me.TextBox2_5.Location = New System.Drawing.Point(657, 73)
        Me.TextBox2_5.MaxLength = 3
        Me.TextBox2_5.Name = "TextBox2_5"
        Me.TextBox2_5.Size = New System.Drawing.Size(96, 20)
        Me.TextBox2_5.TabIndex = 83
        Me.TextBox2_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2_5
        '
        Me.Label2_5.AutoSize = True
        Me.Label2_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2_5.Location = New System.Drawing.Point(482, 73)
        Me.Label2_5.Name = "Label2_5"
        Me.Label2_5.Size = New System.Drawing.Size(82, 13)
        Me.Label2_5.TabIndex = 82
        Me.Label2_5.Text = "Da quanti anni?"
        '
        'CheckBox2_4
        '
        Me.CheckBox2_4.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox2_4.Location = New System.Drawing.Point(3, 72)
        Me.CheckBox2_4.Name = "CheckBox2_4"
        Me.CheckBox2_4.Size = New System.Drawing.Size(425, 17)
        Me.CheckBox2_4.TabIndex = 81
        Me.CheckBox2_4.Text = "Espettora cos' per almeno 3 mesi all'anno?"
        Me.CheckBox2_4.UseVisualStyleBackColor = True
        '
        'CheckBox2_3
        '
        Me.CheckBox2_3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox2_3.Location = New System.Drawing.Point(3, 49)
        Me.CheckBox2_3.Name = "CheckBox2_3"
        Me.CheckBox2_3.Size = New System.Drawing.Size(425, 17)
        Me.CheckBox2_3.TabIndex = 80
        Me.CheckBox2_3.Text = "Espettora abitualmente quando si alza, durante il giorno o la notte?"
        Me.CheckBox2_3.UseVisualStyleBackColor = True
        '
        'TextBox2_2
        '
        Me.TextBox2_2.Location = New System.Drawing.Point(657, 27)
        Me.TextBox2_2.MaxLength = 3
        Me.TextBox2_2.Name = "TextBox2_2"
        Me.TextBox2_2.Size = New System.Drawing.Size(96, 20)
        Me.TextBox2_2.TabIndex = 79
        Me.TextBox2_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2_2
        '
        Me.Label2_2.AutoSize = True
        Me.Label2_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2_2.Location = New System.Drawing.Point(482, 27)
        Me.Label2_2.Name = "Label2_2"
        Me.Label2_2.Size = New System.Drawing.Size(82, 13)
        Me.Label2_2.TabIndex = 78
        Me.Label2_2.Text = "Da quanti anni?"
        '
        'CheckBox2_1
        '
        Me.CheckBox2_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox2_1.Location = New System.Drawing.Point(3, 26)
        Me.CheckBox2_1.Name = "CheckBox2_1"
        Me.CheckBox2_1.Size = New System.Drawing.Size(425, 17)
        Me.CheckBox2_1.TabIndex = 16
        Me.CheckBox2_1.Text = "Tossisce così per almeno 3 mesi all'anno?"
        Me.CheckBox2_1.UseVisualStyleBackColor = True
        '
        'CheckBox2_0
        '
        Me.CheckBox2_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox2_0.Location = New System.Drawing.Point(3, 3)
        Me.CheckBox2_0.Name = "CheckBox2_0"
        Me.CheckBox2_0.Size = New System.Drawing.Size(425, 17)
        Me.CheckBox2_0.TabIndex = 15
        Me.CheckBox2_0.Text = "Tossisce abitualmente quando si alza o durante il giorno?"
        Me.CheckBox2_0.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.Controls.Add(Me.CheckBox3_87)
        Me.TabPage3.Controls.Add(Me.CheckBox3_86)
        Me.TabPage3.Controls.Add(Me.CheckBox3_85)
        Me.TabPage3.Controls.Add(Me.CheckBox3_84)
        Me.TabPage3.Controls.Add(Me.CheckBox3_83)
        Me.TabPage3.Controls.Add(Me.CheckBox3_82)
        Me.TabPage3.Controls.Add(Me.CheckBox3_81)
        Me.TabPage3.Controls.Add(Me.Label3_29)
        Me.TabPage3.Controls.Add(Me.Label3_25)
        Me.TabPage3.Controls.Add(Me.TextBox3_80)
        Me.TabPage3.Controls.Add(Me.Label3_24)
        Me.TabPage3.Controls.Add(Me.Label3_28)
        Me.TabPage3.Controls.Add(Me.Label3_27)
        Me.TabPage3.Controls.Add(Me.TextBox3_79)
        Me.TabPage3.Controls.Add(Me.TextBox3_78)
        Me.TabPage3.Controls.Add(Me.TextBox3_77)
        Me.TabPage3.Controls.Add(Me.Label3_26)
        Me.TabPage3.Controls.Add(Me.Label3_23)
        Me.TabPage3.Controls.Add(Me.TextBox3_76)
        Me.TabPage3.Controls.Add(Me.Label3_22)
        Me.TabPage3.Controls.Add(Me.TextBox3_75)
        Me.TabPage3.Controls.Add(Me.Label3_21)
        Me.TabPage3.Controls.Add(Me.TextBox3_73)
        Me.TabPage3.Controls.Add(Me.TextBox3_72)
        Me.TabPage3.Controls.Add(Me.TextBox3_70)
        Me.TabPage3.Controls.Add(Me.Label3_20)
        Me.TabPage3.Controls.Add(Me.TextBox3_68)
        Me.TabPage3.Controls.Add(Me.TextBox3_67)
        Me.TabPage3.Controls.Add(Me.TextBox3_65)
        Me.TabPage3.Controls.Add(Me.Label3_19)
        Me.TabPage3.Controls.Add(Me.TextBox3_63)
        Me.TabPage3.Controls.Add(Me.TextBox3_62)
        Me.TabPage3.Controls.Add(Me.TextBox3_60)
        Me.TabPage3.Controls.Add(Me.Label3_18)
        Me.TabPage3.Controls.Add(Me.TextBox3_58)
        Me.TabPage3.Controls.Add(Me.TextBox3_57)
        Me.TabPage3.Controls.Add(Me.TextBox3_55)
        Me.TabPage3.Controls.Add(Me.Label3_17)
        Me.TabPage3.Controls.Add(Me.TextBox3_53)
        Me.TabPage3.Controls.Add(Me.TextBox3_52)
        Me.TabPage3.Controls.Add(Me.TextBox3_50)
        Me.TabPage3.Controls.Add(Me.Label3_16)
        Me.TabPage3.Controls.Add(Me.TextBox3_49)
        Me.TabPage3.Controls.Add(Me.TextBox3_48)
        Me.TabPage3.Controls.Add(Me.TextBox3_46)
        Me.TabPage3.Controls.Add(Me.TextBox3_45)
        Me.TabPage3.Controls.Add(Me.Label3_15)
        Me.TabPage3.Controls.Add(Me.TextBox3_44)
        Me.TabPage3.Controls.Add(Me.TextBox3_43)
        Me.TabPage3.Controls.Add(Me.TextBox3_41)
        Me.TabPage3.Controls.Add(Me.TextBox3_40)
        Me.TabPage3.Controls.Add(Me.Label3_14)
        Me.TabPage3.Controls.Add(Me.TextBox3_39)
        Me.TabPage3.Controls.Add(Me.TextBox3_38)
        Me.TabPage3.Controls.Add(Me.TextBox3_36)
        Me.TabPage3.Controls.Add(Me.TextBox3_35)
        Me.TabPage3.Controls.Add(Me.Label3_13)
        Me.TabPage3.Controls.Add(Me.TextBox3_34)
        Me.TabPage3.Controls.Add(Me.TextBox3_33)
        Me.TabPage3.Controls.Add(Me.TextBox3_31)
        Me.TabPage3.Controls.Add(Me.TextBox3_30)
        Me.TabPage3.Controls.Add(Me.Label3_12)
        Me.TabPage3.Controls.Add(Me.Label3_11)
        Me.TabPage3.Controls.Add(Me.TextBox3_29)
        Me.TabPage3.Controls.Add(Me.TextBox3_28)
        Me.TabPage3.Controls.Add(Me.TextBox3_26)
        Me.TabPage3.Controls.Add(Me.TextBox3_25)
        Me.TabPage3.Controls.Add(Me.Label3_10)
        Me.TabPage3.Controls.Add(Me.TextBox3_23)
        Me.TabPage3.Controls.Add(Me.TextBox3_22)
        Me.TabPage3.Controls.Add(Me.TextBox3_20)
        Me.TabPage3.Controls.Add(Me.Label3_9)
        Me.TabPage3.Controls.Add(Me.TextBox3_18)
        Me.TabPage3.Controls.Add(Me.TextBox3_17)
        Me.TabPage3.Controls.Add(Me.TextBox3_15)
        Me.TabPage3.Controls.Add(Me.Label3_8)
        Me.TabPage3.Controls.Add(Me.TextBox3_13)
        Me.TabPage3.Controls.Add(Me.TextBox3_12)
        Me.TabPage3.Controls.Add(Me.TextBox3_10)
        Me.TabPage3.Controls.Add(Me.Label3_7)
        Me.TabPage3.Controls.Add(Me.Label3_6)
        Me.TabPage3.Controls.Add(Me.TextBox3_8)
        Me.TabPage3.Controls.Add(Me.TextBox3_7)
        Me.TabPage3.Controls.Add(Me.TextBox3_5)
        Me.TabPage3.Controls.Add(Me.Label3_5)
        Me.TabPage3.Controls.Add(Me.Label3_4)
        Me.TabPage3.Controls.Add(Me.TextBox3_3)
        Me.TabPage3.Controls.Add(Me.Label3_3)
        Me.TabPage3.Controls.Add(Me.TextBox3_2)
        Me.TabPage3.Controls.Add(Me.Label3_2)
        Me.TabPage3.Controls.Add(Me.Label3_1)
        Me.TabPage3.Controls.Add(Me.TextBox3_0)
        Me.TabPage3.Controls.Add(Me.Label3_0)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(780, 532)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Zoom3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label3_29
        '
        Me.Label3_29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3_29.Location = New System.Drawing.Point(555, 579)
        Me.Label3_29.Name = "Label3_29"
        Me.Label3_29.Size = New System.Drawing.Size(96, 15)
        Me.Label3_29.TabIndex = 141
        Me.Label3_29.Text = "---"
        Me.Label3_29.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3_25
        '
        Me.Label3_25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3_25.Location = New System.Drawing.Point(3, 568)
        Me.Label3_25.Name = "Label3_25"
        Me.Label3_25.Size = New System.Drawing.Size(96, 20)
        Me.Label3_25.TabIndex = 140
        Me.Label3_25.Text = "Trigliceridi"
        '
        'TextBox3_80
        '
        Me.TextBox3_80.Location = New System.Drawing.Point(249, 568)
        Me.TextBox3_80.MaxLength = 4
        Me.TextBox3_80.Name = "TextBox3_80"
        Me.TextBox3_80.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_80.TabIndex = 137
        Me.TextBox3_80.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3_24
        '
        Me.Label3_24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3_24.Location = New System.Drawing.Point(3, 542)
        Me.Label3_24.Name = "Label3_24"
        Me.Label3_24.Size = New System.Drawing.Size(96, 20)
        Me.Label3_24.TabIndex = 136
        Me.Label3_24.Text = "Colesterolo"
        '
        'Label3_28
        '
        Me.Label3_28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3_28.Location = New System.Drawing.Point(450, 516)
        Me.Label3_28.Name = "Label3_28"
        Me.Label3_28.Size = New System.Drawing.Size(96, 15)
        Me.Label3_28.TabIndex = 135
        Me.Label3_28.Text = "LDL"
        Me.Label3_28.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3_27
        '
        Me.Label3_27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3_27.Location = New System.Drawing.Point(348, 516)
        Me.Label3_27.Name = "Label3_27"
        Me.Label3_27.Size = New System.Drawing.Size(96, 15)
        Me.Label3_27.TabIndex = 134
        Me.Label3_27.Text = "HDL"
        Me.Label3_27.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox3_79
        '
        Me.TextBox3_79.Location = New System.Drawing.Point(453, 542)
        Me.TextBox3_79.MaxLength = 4
        Me.TextBox3_79.Name = "TextBox3_79"
        Me.TextBox3_79.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_79.TabIndex = 133
        Me.TextBox3_79.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox3_78
        '
        Me.TextBox3_78.Location = New System.Drawing.Point(351, 542)
        Me.TextBox3_78.MaxLength = 4
        Me.TextBox3_78.Name = "TextBox3_78"
        Me.TextBox3_78.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_78.TabIndex = 132
        Me.TextBox3_78.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox3_77
        '
        Me.TextBox3_77.Location = New System.Drawing.Point(249, 542)
        Me.TextBox3_77.MaxLength = 4
        Me.TextBox3_77.Name = "TextBox3_77"
        Me.TextBox3_77.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_77.TabIndex = 131
        Me.TextBox3_77.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3_26
        '
        Me.Label3_26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3_26.Location = New System.Drawing.Point(246, 516)
        Me.Label3_26.Name = "Label3_26"
        Me.Label3_26.Size = New System.Drawing.Size(96, 15)
        Me.Label3_26.TabIndex = 130
        Me.Label3_26.Text = "Totale"
        Me.Label3_26.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3_23
        '
        Me.Label3_23.AutoSize = True
        Me.Label3_23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3_23.Location = New System.Drawing.Point(3, 490)
        Me.Label3_23.Name = "Label3_23"
        Me.Label3_23.Size = New System.Drawing.Size(54, 13)
        Me.Label3_23.TabIndex = 128
        Me.Label3_23.Text = "Altri esami"
        '
        'TextBox3_76
        '
        Me.TextBox3_76.Location = New System.Drawing.Point(249, 487)
        Me.TextBox3_76.MaxLength = 100
        Me.TextBox3_76.Name = "TextBox3_76"
        Me.TextBox3_76.Size = New System.Drawing.Size(504, 20)
        Me.TextBox3_76.TabIndex = 127
        '
        'Label3_22
        '
        Me.Label3_22.AutoSize = True
        Me.Label3_22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3_22.Location = New System.Drawing.Point(3, 464)
        Me.Label3_22.Name = "Label3_22"
        Me.Label3_22.Size = New System.Drawing.Size(48, 13)
        Me.Label3_22.TabIndex = 126
        Me.Label3_22.Text = "Es. urine"
        '
        'TextBox3_75
        '
        Me.TextBox3_75.Location = New System.Drawing.Point(249, 461)
        Me.TextBox3_75.MaxLength = 100
        Me.TextBox3_75.Name = "TextBox3_75"
        Me.TextBox3_75.Size = New System.Drawing.Size(504, 20)
        Me.TextBox3_75.TabIndex = 125
        '
        'Label3_21
        '
        Me.Label3_21.AutoSize = True
        Me.Label3_21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3_21.Location = New System.Drawing.Point(3, 438)
        Me.Label3_21.Name = "Label3_21"
        Me.Label3_21.Size = New System.Drawing.Size(61, 13)
        Me.Label3_21.TabIndex = 124
        Me.Label3_21.Text = "Gamma GT"
        '
        'TextBox3_73
        '
        Me.TextBox3_73.Location = New System.Drawing.Point(555, 435)
        Me.TextBox3_73.MaxLength = 9
        Me.TextBox3_73.Name = "TextBox3_73"
        Me.TextBox3_73.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_73.TabIndex = 122
        Me.TextBox3_73.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox3_72
        '
        Me.TextBox3_72.Location = New System.Drawing.Point(453, 435)
        Me.TextBox3_72.MaxLength = 7
        Me.TextBox3_72.Name = "TextBox3_72"
        Me.TextBox3_72.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_72.TabIndex = 121
        Me.TextBox3_72.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox3_70
        '
        Me.TextBox3_70.Location = New System.Drawing.Point(249, 435)
        Me.TextBox3_70.MaxLength = 5
        Me.TextBox3_70.Name = "TextBox3_70"
        Me.TextBox3_70.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_70.TabIndex = 119
        Me.TextBox3_70.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3_20
        '
        Me.Label3_20.AutoSize = True
        Me.Label3_20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3_20.Location = New System.Drawing.Point(3, 412)
        Me.Label3_20.Name = "Label3_20"
        Me.Label3_20.Size = New System.Drawing.Size(54, 13)
        Me.Label3_20.TabIndex = 118
        Me.Label3_20.Text = "GPT/ALT"
        '
        'TextBox3_68
        '
        Me.TextBox3_68.Location = New System.Drawing.Point(555, 409)
        Me.TextBox3_68.MaxLength = 9
        Me.TextBox3_68.Name = "TextBox3_68"
        Me.TextBox3_68.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_68.TabIndex = 116
        Me.TextBox3_68.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox3_67
        '
        Me.TextBox3_67.Location = New System.Drawing.Point(453, 409)
        Me.TextBox3_67.MaxLength = 7
        Me.TextBox3_67.Name = "TextBox3_67"
        Me.TextBox3_67.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_67.TabIndex = 115
        Me.TextBox3_67.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox3_65
        '
        Me.TextBox3_65.Location = New System.Drawing.Point(249, 409)
        Me.TextBox3_65.MaxLength = 5
        Me.TextBox3_65.Name = "TextBox3_65"
        Me.TextBox3_65.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_65.TabIndex = 113
        Me.TextBox3_65.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3_19
        '
        Me.Label3_19.AutoSize = True
        Me.Label3_19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3_19.Location = New System.Drawing.Point(3, 386)
        Me.Label3_19.Name = "Label3_19"
        Me.Label3_19.Size = New System.Drawing.Size(55, 13)
        Me.Label3_19.TabIndex = 112
        Me.Label3_19.Text = "GOT/ASL"
        '
        'TextBox3_63
        '
        Me.TextBox3_63.Location = New System.Drawing.Point(555, 383)
        Me.TextBox3_63.MaxLength = 9
        Me.TextBox3_63.Name = "TextBox3_63"
        Me.TextBox3_63.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_63.TabIndex = 110
        Me.TextBox3_63.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox3_62
        '
        Me.TextBox3_62.Location = New System.Drawing.Point(453, 383)
        Me.TextBox3_62.MaxLength = 7
        Me.TextBox3_62.Name = "TextBox3_62"
        Me.TextBox3_62.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_62.TabIndex = 109
        Me.TextBox3_62.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox3_60
        '
        Me.TextBox3_60.Location = New System.Drawing.Point(249, 383)
        Me.TextBox3_60.MaxLength = 5
        Me.TextBox3_60.Name = "TextBox3_60"
        Me.TextBox3_60.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_60.TabIndex = 107
        Me.TextBox3_60.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3_18
        '
        Me.Label3_18.AutoSize = True
        Me.Label3_18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3_18.Location = New System.Drawing.Point(3, 360)
        Me.Label3_18.Name = "Label3_18"
        Me.Label3_18.Size = New System.Drawing.Size(54, 13)
        Me.Label3_18.TabIndex = 106
        Me.Label3_18.Text = "Creatinina"
        '
        'TextBox3_58
        '
        Me.TextBox3_58.Location = New System.Drawing.Point(555, 357)
        Me.TextBox3_58.MaxLength = 9
        Me.TextBox3_58.Name = "TextBox3_58"
        Me.TextBox3_58.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_58.TabIndex = 104
        Me.TextBox3_58.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox3_57
        '
        Me.TextBox3_57.Location = New System.Drawing.Point(453, 357)
        Me.TextBox3_57.MaxLength = 7
        Me.TextBox3_57.Name = "TextBox3_57"
        Me.TextBox3_57.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_57.TabIndex = 103
        Me.TextBox3_57.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox3_55
        '
        Me.TextBox3_55.Location = New System.Drawing.Point(249, 357)
        Me.TextBox3_55.MaxLength = 5
        Me.TextBox3_55.Name = "TextBox3_55"
        Me.TextBox3_55.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_55.TabIndex = 101
        Me.TextBox3_55.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3_17
        '
        Me.Label3_17.AutoSize = True
        Me.Label3_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3_17.Location = New System.Drawing.Point(3, 334)
        Me.Label3_17.Name = "Label3_17"
        Me.Label3_17.Size = New System.Drawing.Size(47, 13)
        Me.Label3_17.TabIndex = 100
        Me.Label3_17.Text = "Glicemia"
        '
        'TextBox3_53
        '
        Me.TextBox3_53.Location = New System.Drawing.Point(555, 331)
        Me.TextBox3_53.MaxLength = 9
        Me.TextBox3_53.Name = "TextBox3_53"
        Me.TextBox3_53.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_53.TabIndex = 98
        Me.TextBox3_53.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox3_52
        '
        Me.TextBox3_52.Location = New System.Drawing.Point(453, 331)
        Me.TextBox3_52.MaxLength = 7
        Me.TextBox3_52.Name = "TextBox3_52"
        Me.TextBox3_52.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_52.TabIndex = 97
        Me.TextBox3_52.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox3_50
        '
        Me.TextBox3_50.Location = New System.Drawing.Point(249, 331)
        Me.TextBox3_50.MaxLength = 5
        Me.TextBox3_50.Name = "TextBox3_50"
        Me.TextBox3_50.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_50.TabIndex = 95
        Me.TextBox3_50.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3_16
        '
        Me.Label3_16.AutoSize = True
        Me.Label3_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3_16.Location = New System.Drawing.Point(57, 308)
        Me.Label3_16.Name = "Label3_16"
        Me.Label3_16.Size = New System.Drawing.Size(40, 13)
        Me.Label3_16.TabIndex = 94
        Me.Label3_16.Text = "Basofili"
        '
        'TextBox3_49
        '
        Me.TextBox3_49.Location = New System.Drawing.Point(657, 305)
        Me.TextBox3_49.MaxLength = 9
        Me.TextBox3_49.Name = "TextBox3_49"
        Me.TextBox3_49.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_49.TabIndex = 93
        Me.TextBox3_49.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox3_48
        '
        Me.TextBox3_48.Location = New System.Drawing.Point(555, 305)
        Me.TextBox3_48.MaxLength = 9
        Me.TextBox3_48.Name = "TextBox3_48"
        Me.TextBox3_48.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_48.TabIndex = 92
        Me.TextBox3_48.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox3_46
        '
        Me.TextBox3_46.Location = New System.Drawing.Point(351, 305)
        Me.TextBox3_46.MaxLength = 4
        Me.TextBox3_46.Name = "TextBox3_46"
        Me.TextBox3_46.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_46.TabIndex = 90
        Me.TextBox3_46.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox3_45
        '
        Me.TextBox3_45.Location = New System.Drawing.Point(249, 305)
        Me.TextBox3_45.MaxLength = 5
        Me.TextBox3_45.Name = "TextBox3_45"
        Me.TextBox3_45.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_45.TabIndex = 89
        Me.TextBox3_45.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3_15
        '
        Me.Label3_15.AutoSize = True
        Me.Label3_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3_15.Location = New System.Drawing.Point(57, 282)
        Me.Label3_15.Name = "Label3_15"
        Me.Label3_15.Size = New System.Drawing.Size(48, 13)
        Me.Label3_15.TabIndex = 88
        Me.Label3_15.Text = "Eosinofili"
        '
        'TextBox3_44
        '
        Me.TextBox3_44.Location = New System.Drawing.Point(657, 279)
        Me.TextBox3_44.MaxLength = 9
        Me.TextBox3_44.Name = "TextBox3_44"
        Me.TextBox3_44.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_44.TabIndex = 87
        Me.TextBox3_44.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox3_43
        '
        Me.TextBox3_43.Location = New System.Drawing.Point(555, 279)
        Me.TextBox3_43.MaxLength = 9
        Me.TextBox3_43.Name = "TextBox3_43"
        Me.TextBox3_43.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_43.TabIndex = 86
        Me.TextBox3_43.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox3_41
        '
        Me.TextBox3_41.Location = New System.Drawing.Point(351, 279)
        Me.TextBox3_41.MaxLength = 4
        Me.TextBox3_41.Name = "TextBox3_41"
        Me.TextBox3_41.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_41.TabIndex = 84
        Me.TextBox3_41.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox3_40
        '
        Me.TextBox3_40.Location = New System.Drawing.Point(249, 279)
        Me.TextBox3_40.MaxLength = 5
        Me.TextBox3_40.Name = "TextBox3_40"
        Me.TextBox3_40.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_40.TabIndex = 83
        Me.TextBox3_40.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3_14
        '
        Me.Label3_14.AutoSize = True
        Me.Label3_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3_14.Location = New System.Drawing.Point(57, 256)
        Me.Label3_14.Name = "Label3_14"
        Me.Label3_14.Size = New System.Drawing.Size(47, 13)
        Me.Label3_14.TabIndex = 82
        Me.Label3_14.Text = "Monociti"
        '
        'TextBox3_39
        '
        Me.TextBox3_39.Location = New System.Drawing.Point(657, 253)
        Me.TextBox3_39.MaxLength = 9
        Me.TextBox3_39.Name = "TextBox3_39"
        Me.TextBox3_39.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_39.TabIndex = 81
        Me.TextBox3_39.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox3_38
        '
        Me.TextBox3_38.Location = New System.Drawing.Point(555, 253)
        Me.TextBox3_38.MaxLength = 9
        Me.TextBox3_38.Name = "TextBox3_38"
        Me.TextBox3_38.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_38.TabIndex = 80
        Me.TextBox3_38.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox3_36
        '
        Me.TextBox3_36.Location = New System.Drawing.Point(351, 253)
        Me.TextBox3_36.MaxLength = 4
        Me.TextBox3_36.Name = "TextBox3_36"
        Me.TextBox3_36.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_36.TabIndex = 78
        Me.TextBox3_36.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox3_35
        '
        Me.TextBox3_35.Location = New System.Drawing.Point(249, 253)
        Me.TextBox3_35.MaxLength = 5
        Me.TextBox3_35.Name = "TextBox3_35"
        Me.TextBox3_35.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_35.TabIndex = 77
        Me.TextBox3_35.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3_13
        '
        Me.Label3_13.AutoSize = True
        Me.Label3_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3_13.Location = New System.Drawing.Point(57, 230)
        Me.Label3_13.Name = "Label3_13"
        Me.Label3_13.Size = New System.Drawing.Size(43, 13)
        Me.Label3_13.TabIndex = 76
        Me.Label3_13.Text = "Linfociti"
        '
        'TextBox3_34
        '
        Me.TextBox3_34.Location = New System.Drawing.Point(657, 227)
        Me.TextBox3_34.MaxLength = 9
        Me.TextBox3_34.Name = "TextBox3_34"
        Me.TextBox3_34.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_34.TabIndex = 75
        Me.TextBox3_34.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox3_33
        '
        Me.TextBox3_33.Location = New System.Drawing.Point(555, 227)
        Me.TextBox3_33.MaxLength = 9
        Me.TextBox3_33.Name = "TextBox3_33"
        Me.TextBox3_33.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_33.TabIndex = 74
        Me.TextBox3_33.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox3_31
        '
        Me.TextBox3_31.Location = New System.Drawing.Point(351, 227)
        Me.TextBox3_31.MaxLength = 4
        Me.TextBox3_31.Name = "TextBox3_31"
        Me.TextBox3_31.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_31.TabIndex = 72
        Me.TextBox3_31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox3_30
        '
        Me.TextBox3_30.Location = New System.Drawing.Point(249, 227)
        Me.TextBox3_30.MaxLength = 5
        Me.TextBox3_30.Name = "TextBox3_30"
        Me.TextBox3_30.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_30.TabIndex = 71
        Me.TextBox3_30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3_12
        '
        Me.Label3_12.AutoSize = True
        Me.Label3_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3_12.Location = New System.Drawing.Point(57, 204)
        Me.Label3_12.Name = "Label3_12"
        Me.Label3_12.Size = New System.Drawing.Size(48, 13)
        Me.Label3_12.TabIndex = 70
        Me.Label3_12.Text = "Neutrofili"
        '
        'Label3_11
        '
        Me.Label3_11.AutoSize = True
        Me.Label3_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3_11.Location = New System.Drawing.Point(3, 178)
        Me.Label3_11.Name = "Label3_11"
        Me.Label3_11.Size = New System.Drawing.Size(101, 13)
        Me.Label3_11.TabIndex = 69
        Me.Label3_11.Text = "Formula leucocitaria"
        '
        'TextBox3_29
        '
        Me.TextBox3_29.Location = New System.Drawing.Point(657, 201)
        Me.TextBox3_29.MaxLength = 9
        Me.TextBox3_29.Name = "TextBox3_29"
        Me.TextBox3_29.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_29.TabIndex = 68
        Me.TextBox3_29.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox3_28
        '
        Me.TextBox3_28.Location = New System.Drawing.Point(555, 201)
        Me.TextBox3_28.MaxLength = 9
        Me.TextBox3_28.Name = "TextBox3_28"
        Me.TextBox3_28.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_28.TabIndex = 67
        Me.TextBox3_28.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox3_26
        '
        Me.TextBox3_26.Location = New System.Drawing.Point(351, 201)
        Me.TextBox3_26.MaxLength = 4
        Me.TextBox3_26.Name = "TextBox3_26"
        Me.TextBox3_26.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_26.TabIndex = 65
        Me.TextBox3_26.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox3_25
        '
        Me.TextBox3_25.Location = New System.Drawing.Point(249, 201)
        Me.TextBox3_25.MaxLength = 5
        Me.TextBox3_25.Name = "TextBox3_25"
        Me.TextBox3_25.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_25.TabIndex = 64
        Me.TextBox3_25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3_10
        '
        Me.Label3_10.AutoSize = True
        Me.Label3_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3_10.Location = New System.Drawing.Point(57, 152)
        Me.Label3_10.Name = "Label3_10"
        Me.Label3_10.Size = New System.Drawing.Size(47, 13)
        Me.Label3_10.TabIndex = 63
        Me.Label3_10.Text = "Piastrine"
        '
        'TextBox3_23
        '
        Me.TextBox3_23.Location = New System.Drawing.Point(555, 149)
        Me.TextBox3_23.MaxLength = 9
        Me.TextBox3_23.Name = "TextBox3_23"
        Me.TextBox3_23.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_23.TabIndex = 61
        Me.TextBox3_23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox3_22
        '
        Me.TextBox3_22.Location = New System.Drawing.Point(453, 149)
        Me.TextBox3_22.MaxLength = 7
        Me.TextBox3_22.Name = "TextBox3_22"
        Me.TextBox3_22.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_22.TabIndex = 60
        Me.TextBox3_22.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox3_20
        '
        Me.TextBox3_20.Location = New System.Drawing.Point(249, 149)
        Me.TextBox3_20.MaxLength = 5
        Me.TextBox3_20.Name = "TextBox3_20"
        Me.TextBox3_20.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_20.TabIndex = 58
        Me.TextBox3_20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3_9
        '
        Me.Label3_9.AutoSize = True
        Me.Label3_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3_9.Location = New System.Drawing.Point(57, 126)
        Me.Label3_9.Name = "Label3_9"
        Me.Label3_9.Size = New System.Drawing.Size(62, 13)
        Me.Label3_9.TabIndex = 57
        Me.Label3_9.Text = "Emoglobina"
        '
        'TextBox3_18
        '
        Me.TextBox3_18.Location = New System.Drawing.Point(555, 123)
        Me.TextBox3_18.MaxLength = 9
        Me.TextBox3_18.Name = "TextBox3_18"
        Me.TextBox3_18.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_18.TabIndex = 55
        Me.TextBox3_18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox3_17
        '
        Me.TextBox3_17.Location = New System.Drawing.Point(453, 123)
        Me.TextBox3_17.MaxLength = 7
        Me.TextBox3_17.Name = "TextBox3_17"
        Me.TextBox3_17.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_17.TabIndex = 54
        Me.TextBox3_17.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox3_15
        '
        Me.TextBox3_15.Location = New System.Drawing.Point(249, 123)
        Me.TextBox3_15.MaxLength = 5
        Me.TextBox3_15.Name = "TextBox3_15"
        Me.TextBox3_15.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_15.TabIndex = 52
        Me.TextBox3_15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3_8
        '
        Me.Label3_8.AutoSize = True
        Me.Label3_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3_8.Location = New System.Drawing.Point(57, 100)
        Me.Label3_8.Name = "Label3_8"
        Me.Label3_8.Size = New System.Drawing.Size(57, 13)
        Me.Label3_8.TabIndex = 51
        Me.Label3_8.Text = "Ematocrito"
        '
        'TextBox3_13
        '
        Me.TextBox3_13.Location = New System.Drawing.Point(555, 97)
        Me.TextBox3_13.MaxLength = 9
        Me.TextBox3_13.Name = "TextBox3_13"
        Me.TextBox3_13.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_13.TabIndex = 49
        Me.TextBox3_13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox3_12
        '
        Me.TextBox3_12.Location = New System.Drawing.Point(453, 97)
        Me.TextBox3_12.MaxLength = 7
        Me.TextBox3_12.Name = "TextBox3_12"
        Me.TextBox3_12.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_12.TabIndex = 48
        Me.TextBox3_12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox3_10
        '
        Me.TextBox3_10.Location = New System.Drawing.Point(249, 97)
        Me.TextBox3_10.MaxLength = 5
        Me.TextBox3_10.Name = "TextBox3_10"
        Me.TextBox3_10.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_10.TabIndex = 46
        Me.TextBox3_10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3_7
        '
        Me.Label3_7.AutoSize = True
        Me.Label3_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3_7.Location = New System.Drawing.Point(57, 74)
        Me.Label3_7.Name = "Label3_7"
        Me.Label3_7.Size = New System.Drawing.Size(44, 13)
        Me.Label3_7.TabIndex = 45
        Me.Label3_7.Text = "Eritrociti"
        '
        'Label3_6
        '
        Me.Label3_6.AutoSize = True
        Me.Label3_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3_6.Location = New System.Drawing.Point(57, 48)
        Me.Label3_6.Name = "Label3_6"
        Me.Label3_6.Size = New System.Drawing.Size(50, 13)
        Me.Label3_6.TabIndex = 44
        Me.Label3_6.Text = "Leucociti"
        '
        'TextBox3_8
        '
        Me.TextBox3_8.Location = New System.Drawing.Point(555, 71)
        Me.TextBox3_8.MaxLength = 9
        Me.TextBox3_8.Name = "TextBox3_8"
        Me.TextBox3_8.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_8.TabIndex = 42
        Me.TextBox3_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox3_7
        '
        Me.TextBox3_7.Location = New System.Drawing.Point(453, 71)
        Me.TextBox3_7.MaxLength = 7
        Me.TextBox3_7.Name = "TextBox3_7"
        Me.TextBox3_7.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_7.TabIndex = 41
        Me.TextBox3_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox3_5
        '
        Me.TextBox3_5.Location = New System.Drawing.Point(249, 71)
        Me.TextBox3_5.MaxLength = 5
        Me.TextBox3_5.Name = "TextBox3_5"
        Me.TextBox3_5.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_5.TabIndex = 39
        Me.TextBox3_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3_5
        '
        Me.Label3_5.AutoSize = True
        Me.Label3_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3_5.Location = New System.Drawing.Point(3, 22)
        Me.Label3_5.Name = "Label3_5"
        Me.Label3_5.Size = New System.Drawing.Size(57, 13)
        Me.Label3_5.TabIndex = 38
        Me.Label3_5.Text = "Emocromo"
        '
        'Label3_4
        '
        Me.Label3_4.Location = New System.Drawing.Point(657, 3)
        Me.Label3_4.Name = "Label3_4"
        Me.Label3_4.Size = New System.Drawing.Size(96, 13)
        Me.Label3_4.TabIndex = 37
        Me.Label3_4.Text = "Val. rif. %"
        Me.Label3_4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox3_3
        '
        Me.TextBox3_3.Location = New System.Drawing.Point(555, 45)
        Me.TextBox3_3.MaxLength = 9
        Me.TextBox3_3.Name = "TextBox3_3"
        Me.TextBox3_3.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_3.TabIndex = 34
        Me.TextBox3_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3_3
        '
        Me.Label3_3.Location = New System.Drawing.Point(555, 3)
        Me.Label3_3.Name = "Label3_3"
        Me.Label3_3.Size = New System.Drawing.Size(96, 13)
        Me.Label3_3.TabIndex = 35
        Me.Label3_3.Text = "Val. rif."
        Me.Label3_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox3_2
        '
        Me.TextBox3_2.Location = New System.Drawing.Point(453, 45)
        Me.TextBox3_2.MaxLength = 7
        Me.TextBox3_2.Name = "TextBox3_2"
        Me.TextBox3_2.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_2.TabIndex = 32
        Me.TextBox3_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3_2
        '
        Me.Label3_2.Location = New System.Drawing.Point(453, 3)
        Me.Label3_2.Name = "Label3_2"
        Me.Label3_2.Size = New System.Drawing.Size(96, 13)
        Me.Label3_2.TabIndex = 33
        Me.Label3_2.Text = "U.M."
        Me.Label3_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3_1
        '
        Me.Label3_1.Location = New System.Drawing.Point(351, 3)
        Me.Label3_1.Name = "Label3_1"
        Me.Label3_1.Size = New System.Drawing.Size(96, 13)
        Me.Label3_1.TabIndex = 31
        Me.Label3_1.Text = "Val. %"
        Me.Label3_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox3_0
        '
        Me.TextBox3_0.Location = New System.Drawing.Point(249, 45)
        Me.TextBox3_0.MaxLength = 5
        Me.TextBox3_0.Name = "TextBox3_0"
        Me.TextBox3_0.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3_0.TabIndex = 28
        Me.TextBox3_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3_0
        '
        Me.Label3_0.Location = New System.Drawing.Point(249, 3)
        Me.Label3_0.Name = "Label3_0"
        Me.Label3_0.Size = New System.Drawing.Size(96, 13)
        Me.Label3_0.TabIndex = 29
        Me.Label3_0.Text = "Risultato"
        Me.Label3_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage4
        '
        Me.TabPage4.AutoScroll = True
        Me.TabPage4.Controls.Add(Me.TextBox4_25)
        Me.TabPage4.Controls.Add(Me.TextBox4_24)
        Me.TabPage4.Controls.Add(Me.TextBox4_23)
        Me.TabPage4.Controls.Add(Me.Label4_13)
        Me.TabPage4.Controls.Add(Me.TextBox4_22)
        Me.TabPage4.Controls.Add(Me.Label4_19)
        Me.TabPage4.Controls.Add(Me.TextBox4_21)
        Me.TabPage4.Controls.Add(Me.Label4_18)
        Me.TabPage4.Controls.Add(Me.TextBox4_20)
        Me.TabPage4.Controls.Add(Me.Label4_17)
        Me.TabPage4.Controls.Add(Me.TextBox4_19)
        Me.TabPage4.Controls.Add(Me.Label4_12)
        Me.TabPage4.Controls.Add(Me.TextBox4_18)
        Me.TabPage4.Controls.Add(Me.Label4_16)
        Me.TabPage4.Controls.Add(Me.TextBox4_17)
        Me.TabPage4.Controls.Add(Me.Label4_11)
        Me.TabPage4.Controls.Add(Me.TextBox4_16)
        Me.TabPage4.Controls.Add(Me.Label4_15)
        Me.TabPage4.Controls.Add(Me.TextBox4_15)
        Me.TabPage4.Controls.Add(Me.Label4_10)
        Me.TabPage4.Controls.Add(Me.TextBox4_14)
        Me.TabPage4.Controls.Add(Me.Label4_14)
        Me.TabPage4.Controls.Add(Me.TextBox4_13)
        Me.TabPage4.Controls.Add(Me.Label4_9)
        Me.TabPage4.Controls.Add(Me.TextBox4_12)
        Me.TabPage4.Controls.Add(Me.TextBox4_11)
        Me.TabPage4.Controls.Add(Me.Label4_8)
        Me.TabPage4.Controls.Add(Me.TextBox4_10)
        Me.TabPage4.Controls.Add(Me.TextBox4_9)
        Me.TabPage4.Controls.Add(Me.Label4_7)
        Me.TabPage4.Controls.Add(Me.TextBox4_8)
        Me.TabPage4.Controls.Add(Me.TextBox4_7)
        Me.TabPage4.Controls.Add(Me.Label4_6)
        Me.TabPage4.Controls.Add(Me.TextBox4_6)
        Me.TabPage4.Controls.Add(Me.TextBox4_5)
        Me.TabPage4.Controls.Add(Me.Label4_5)
        Me.TabPage4.Controls.Add(Me.TextBox4_4)
        Me.TabPage4.Controls.Add(Me.Label4_4)
        Me.TabPage4.Controls.Add(Me.TextBox4_3)
        Me.TabPage4.Controls.Add(Me.TextBox4_2)
        Me.TabPage4.Controls.Add(Me.Label4_3)
        Me.TabPage4.Controls.Add(Me.TextBox4_1)
        Me.TabPage4.Controls.Add(Me.TextBox4_0)
        Me.TabPage4.Controls.Add(Me.Label4_2)
        Me.TabPage4.Controls.Add(Me.Label4_1)
        Me.TabPage4.Controls.Add(Me.Label4_0)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(780, 532)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Zoom4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TextBox4_25
        '
        Me.TextBox4_25.Location = New System.Drawing.Point(249, 412)
        Me.TextBox4_25.MaxLength = 100
        Me.TextBox4_25.Name = "TextBox4_25"
        Me.TextBox4_25.Size = New System.Drawing.Size(504, 20)
        Me.TextBox4_25.TabIndex = 108
        '
        'TextBox4_24
        '
        Me.TextBox4_24.Location = New System.Drawing.Point(249, 386)
        Me.TextBox4_24.MaxLength = 100
        Me.TextBox4_24.Name = "TextBox4_24"
        Me.TextBox4_24.Size = New System.Drawing.Size(504, 20)
        Me.TextBox4_24.TabIndex = 107
        '
        'TextBox4_23
        '
        Me.TextBox4_23.Location = New System.Drawing.Point(249, 360)
        Me.TextBox4_23.MaxLength = 100
        Me.TextBox4_23.Name = "TextBox4_23"
        Me.TextBox4_23.Size = New System.Drawing.Size(504, 20)
        Me.TextBox4_23.TabIndex = 106
        '
        'Label4_13
        '
        Me.Label4_13.AutoSize = True
        Me.Label4_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4_13.Location = New System.Drawing.Point(3, 360)
        Me.Label4_13.Name = "Label4_13"
        Me.Label4_13.Size = New System.Drawing.Size(137, 13)
        Me.Label4_13.TabIndex = 105
        Me.Label4_13.Text = "Diagnosi conclusiva e Note"
        '
        'TextBox4_22
        '
        Me.TextBox4_22.Location = New System.Drawing.Point(657, 334)
        Me.TextBox4_22.MaxLength = 1
        Me.TextBox4_22.Name = "TextBox4_22"
        Me.TextBox4_22.Size = New System.Drawing.Size(96, 20)
        Me.TextBox4_22.TabIndex = 104
        '
        'Label4_19
        '
        Me.Label4_19.AutoSize = True
        Me.Label4_19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4_19.Location = New System.Drawing.Point(411, 334)
        Me.Label4_19.Name = "Label4_19"
        Me.Label4_19.Size = New System.Drawing.Size(203, 13)
        Me.Label4_19.TabIndex = 103
        Me.Label4_19.Text = "Visione Mesopica (N=normale/A=alterato)"
        '
        'TextBox4_21
        '
        Me.TextBox4_21.Location = New System.Drawing.Point(657, 308)
        Me.TextBox4_21.MaxLength = 1
        Me.TextBox4_21.Name = "TextBox4_21"
        Me.TextBox4_21.Size = New System.Drawing.Size(96, 20)
        Me.TextBox4_21.TabIndex = 102
        '
        'Label4_18
        '
        Me.Label4_18.AutoSize = True
        Me.Label4_18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4_18.Location = New System.Drawing.Point(411, 308)
        Me.Label4_18.Name = "Label4_18"
        Me.Label4_18.Size = New System.Drawing.Size(198, 13)
        Me.Label4_18.TabIndex = 101
        Me.Label4_18.Text = "Visione Contrasti (N=normale/A=alterato)"
        '
        'TextBox4_20
        '
        Me.TextBox4_20.Location = New System.Drawing.Point(657, 282)
        Me.TextBox4_20.MaxLength = 1
        Me.TextBox4_20.Name = "TextBox4_20"
        Me.TextBox4_20.Size = New System.Drawing.Size(96, 20)
        Me.TextBox4_20.TabIndex = 100
        '
        'Label4_17
        '
        Me.Label4_17.AutoSize = True
        Me.Label4_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4_17.Location = New System.Drawing.Point(411, 282)
        Me.Label4_17.Name = "Label4_17"
        Me.Label4_17.Size = New System.Drawing.Size(183, 13)
        Me.Label4_17.TabIndex = 99
        Me.Label4_17.Text = "Visione Colori (N=normale/A=alterato)"
        '
        'TextBox4_19
        '
        Me.TextBox4_19.Location = New System.Drawing.Point(249, 282)
        Me.TextBox4_19.MaxLength = 3
        Me.TextBox4_19.Name = "TextBox4_19"
        Me.TextBox4_19.Size = New System.Drawing.Size(96, 20)
        Me.TextBox4_19.TabIndex = 98
        Me.TextBox4_19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4_12
        '
        Me.Label4_12.AutoSize = True
        Me.Label4_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4_12.Location = New System.Drawing.Point(3, 282)
        Me.Label4_12.Name = "Label4_12"
        Me.Label4_12.Size = New System.Drawing.Size(142, 13)
        Me.Label4_12.TabIndex = 97
        Me.Label4_12.Text = "Acuità binoculare da lontano"
        '
        'TextBox4_18
        '
        Me.TextBox4_18.Location = New System.Drawing.Point(657, 256)
        Me.TextBox4_18.MaxLength = 1
        Me.TextBox4_18.Name = "TextBox4_18"
        Me.TextBox4_18.Size = New System.Drawing.Size(96, 20)
        Me.TextBox4_18.TabIndex = 96
        '
        'Label4_16
        '
        Me.Label4_16.AutoSize = True
        Me.Label4_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4_16.Location = New System.Drawing.Point(411, 256)
        Me.Label4_16.Name = "Label4_16"
        Me.Label4_16.Size = New System.Drawing.Size(182, 13)
        Me.Label4_16.TabIndex = 95
        Me.Label4_16.Text = "Stereoscopia (N=normale/A=alterato)"
        '
        'TextBox4_17
        '
        Me.TextBox4_17.Location = New System.Drawing.Point(249, 256)
        Me.TextBox4_17.MaxLength = 3
        Me.TextBox4_17.Name = "TextBox4_17"
        Me.TextBox4_17.Size = New System.Drawing.Size(96, 20)
        Me.TextBox4_17.TabIndex = 94
        Me.TextBox4_17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4_11
        '
        Me.Label4_11.AutoSize = True
        Me.Label4_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4_11.Location = New System.Drawing.Point(3, 256)
        Me.Label4_11.Name = "Label4_11"
        Me.Label4_11.Size = New System.Drawing.Size(140, 13)
        Me.Label4_11.TabIndex = 93
        Me.Label4_11.Text = "Acuità binoculare intermedia"
        '
        'TextBox4_16
        '
        Me.TextBox4_16.Location = New System.Drawing.Point(657, 230)
        Me.TextBox4_16.MaxLength = 1
        Me.TextBox4_16.Name = "TextBox4_16"
        Me.TextBox4_16.Size = New System.Drawing.Size(96, 20)
        Me.TextBox4_16.TabIndex = 92
        '
        'Label4_15
        '
        Me.Label4_15.AutoSize = True
        Me.Label4_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4_15.Location = New System.Drawing.Point(411, 230)
        Me.Label4_15.Name = "Label4_15"
        Me.Label4_15.Size = New System.Drawing.Size(157, 13)
        Me.Label4_15.TabIndex = 91
        Me.Label4_15.Text = "Fusione (N=normale/A=alterato)"
        '
        'TextBox4_15
        '
        Me.TextBox4_15.Location = New System.Drawing.Point(249, 230)
        Me.TextBox4_15.MaxLength = 3
        Me.TextBox4_15.Name = "TextBox4_15"
        Me.TextBox4_15.Size = New System.Drawing.Size(96, 20)
        Me.TextBox4_15.TabIndex = 90
        Me.TextBox4_15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4_10
        '
        Me.Label4_10.AutoSize = True
        Me.Label4_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4_10.Location = New System.Drawing.Point(3, 230)
        Me.Label4_10.Name = "Label4_10"
        Me.Label4_10.Size = New System.Drawing.Size(135, 13)
        Me.Label4_10.TabIndex = 89
        Me.Label4_10.Text = "Acuità binoculare da vicino"
        '
        'TextBox4_14
        '
        Me.TextBox4_14.Location = New System.Drawing.Point(657, 204)
        Me.TextBox4_14.MaxLength = 1
        Me.TextBox4_14.Name = "TextBox4_14"
        Me.TextBox4_14.Size = New System.Drawing.Size(96, 20)
        Me.TextBox4_14.TabIndex = 88
        '
        'Label4_14
        '
        Me.Label4_14.AutoSize = True
        Me.Label4_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4_14.Location = New System.Drawing.Point(411, 204)
        Me.Label4_14.Name = "Label4_14"
        Me.Label4_14.Size = New System.Drawing.Size(162, 13)
        Me.Label4_14.TabIndex = 87
        Me.Label4_14.Text = "Forie V.I. (N=normale/A=alterato)"
        '
        'TextBox4_13
        '
        Me.TextBox4_13.Location = New System.Drawing.Point(249, 204)
        Me.TextBox4_13.MaxLength = 1
        Me.TextBox4_13.Name = "TextBox4_13"
        Me.TextBox4_13.Size = New System.Drawing.Size(96, 20)
        Me.TextBox4_13.TabIndex = 86
        '
        'Label4_9
        '
        Me.Label4_9.AutoSize = True
        Me.Label4_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4_9.Location = New System.Drawing.Point(3, 204)
        Me.Label4_9.Name = "Label4_9"
        Me.Label4_9.Size = New System.Drawing.Size(165, 13)
        Me.Label4_9.TabIndex = 85
        Me.Label4_9.Text = "Forie V.L. (N=normale/A=alterato)"
        '
        'TextBox4_12
        '
        Me.TextBox4_12.Location = New System.Drawing.Point(351, 178)
        Me.TextBox4_12.MaxLength = 1
        Me.TextBox4_12.Name = "TextBox4_12"
        Me.TextBox4_12.Size = New System.Drawing.Size(96, 20)
        Me.TextBox4_12.TabIndex = 84
        '
        'TextBox4_11
        '
        Me.TextBox4_11.Location = New System.Drawing.Point(249, 178)
        Me.TextBox4_11.MaxLength = 1
        Me.TextBox4_11.Name = "TextBox4_11"
        Me.TextBox4_11.Size = New System.Drawing.Size(96, 20)
        Me.TextBox4_11.TabIndex = 83
        '
        'Label4_8
        '
        Me.Label4_8.AutoSize = True
        Me.Label4_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4_8.Location = New System.Drawing.Point(3, 178)
        Me.Label4_8.Name = "Label4_8"
        Me.Label4_8.Size = New System.Drawing.Size(182, 13)
        Me.Label4_8.TabIndex = 82
        Me.Label4_8.Text = "Astigmatismo (U=uguale/S=sfuocato)"
        '
        'TextBox4_10
        '
        Me.TextBox4_10.Location = New System.Drawing.Point(351, 152)
        Me.TextBox4_10.MaxLength = 1
        Me.TextBox4_10.Name = "TextBox4_10"
        Me.TextBox4_10.Size = New System.Drawing.Size(96, 20)
        Me.TextBox4_10.TabIndex = 81
        '
        'TextBox4_9
        '
        Me.TextBox4_9.Location = New System.Drawing.Point(249, 152)
        Me.TextBox4_9.MaxLength = 1
        Me.TextBox4_9.Name = "TextBox4_9"
        Me.TextBox4_9.Size = New System.Drawing.Size(96, 20)
        Me.TextBox4_9.TabIndex = 80
        '
        'Label4_7
        '
        Me.Label4_7.AutoSize = True
        Me.Label4_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4_7.Location = New System.Drawing.Point(3, 152)
        Me.Label4_7.Name = "Label4_7"
        Me.Label4_7.Size = New System.Drawing.Size(172, 13)
        Me.Label4_7.TabIndex = 79
        Me.Label4_7.Text = "Test Rosso-Verde (U=uguale/R/V)"
        '
        'TextBox4_8
        '
        Me.TextBox4_8.Location = New System.Drawing.Point(351, 126)
        Me.TextBox4_8.MaxLength = 1
        Me.TextBox4_8.Name = "TextBox4_8"
        Me.TextBox4_8.Size = New System.Drawing.Size(96, 20)
        Me.TextBox4_8.TabIndex = 78
        '
        'TextBox4_7
        '
        Me.TextBox4_7.Location = New System.Drawing.Point(249, 126)
        Me.TextBox4_7.MaxLength = 1
        Me.TextBox4_7.Name = "TextBox4_7"
        Me.TextBox4_7.Size = New System.Drawing.Size(96, 20)
        Me.TextBox4_7.TabIndex = 77
        '
        'Label4_6
        '
        Me.Label4_6.AutoSize = True
        Me.Label4_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4_6.Location = New System.Drawing.Point(3, 126)
        Me.Label4_6.Name = "Label4_6"
        Me.Label4_6.Size = New System.Drawing.Size(188, 13)
        Me.Label4_6.TabIndex = 76
        Me.Label4_6.Text = "Lente + 1D (U=uguale/M=meno bene)"
        '
        'TextBox4_6
        '
        Me.TextBox4_6.Location = New System.Drawing.Point(351, 100)
        Me.TextBox4_6.MaxLength = 3
        Me.TextBox4_6.Name = "TextBox4_6"
        Me.TextBox4_6.Size = New System.Drawing.Size(96, 20)
        Me.TextBox4_6.TabIndex = 75
        Me.TextBox4_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox4_5
        '
        Me.TextBox4_5.Location = New System.Drawing.Point(249, 100)
        Me.TextBox4_5.MaxLength = 3
        Me.TextBox4_5.Name = "TextBox4_5"
        Me.TextBox4_5.Size = New System.Drawing.Size(96, 20)
        Me.TextBox4_5.TabIndex = 74
        Me.TextBox4_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4_5
        '
        Me.Label4_5.AutoSize = True
        Me.Label4_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4_5.Location = New System.Drawing.Point(3, 100)
        Me.Label4_5.Name = "Label4_5"
        Me.Label4_5.Size = New System.Drawing.Size(140, 13)
        Me.Label4_5.TabIndex = 73
        Me.Label4_5.Text = "Acuità della vista da lontano"
        '
        'TextBox4_4
        '
        Me.TextBox4_4.Location = New System.Drawing.Point(249, 74)
        Me.TextBox4_4.MaxLength = 100
        Me.TextBox4_4.Name = "TextBox4_4"
        Me.TextBox4_4.Size = New System.Drawing.Size(504, 20)
        Me.TextBox4_4.TabIndex = 72
        '
        'Label4_4
        '
        Me.Label4_4.AutoSize = True
        Me.Label4_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4_4.Location = New System.Drawing.Point(3, 74)
        Me.Label4_4.Name = "Label4_4"
        Me.Label4_4.Size = New System.Drawing.Size(91, 13)
        Me.Label4_4.TabIndex = 71
        Me.Label4_4.Text = "Tipo di correzione"
        '
        'TextBox4_3
        '
        Me.TextBox4_3.Location = New System.Drawing.Point(351, 48)
        Me.TextBox4_3.MaxLength = 1
        Me.TextBox4_3.Name = "TextBox4_3"
        Me.TextBox4_3.Size = New System.Drawing.Size(96, 20)
        Me.TextBox4_3.TabIndex = 70
        '
        'TextBox4_2
        '
        Me.TextBox4_2.Location = New System.Drawing.Point(249, 48)
        Me.TextBox4_2.MaxLength = 1
        Me.TextBox4_2.Name = "TextBox4_2"
        Me.TextBox4_2.Size = New System.Drawing.Size(96, 20)
        Me.TextBox4_2.TabIndex = 69
        '
        'Label4_3
        '
        Me.Label4_3.AutoSize = True
        Me.Label4_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4_3.Location = New System.Drawing.Point(3, 48)
        Me.Label4_3.Name = "Label4_3"
        Me.Label4_3.Size = New System.Drawing.Size(137, 13)
        Me.Label4_3.TabIndex = 68
        Me.Label4_3.Text = "Correzione in uso per vicino"
        '
        'TextBox4_1
        '
        Me.TextBox4_1.Location = New System.Drawing.Point(351, 22)
        Me.TextBox4_1.MaxLength = 1
        Me.TextBox4_1.Name = "TextBox4_1"
        Me.TextBox4_1.Size = New System.Drawing.Size(96, 20)
        Me.TextBox4_1.TabIndex = 67
        '
        'TextBox4_0
        '
        Me.TextBox4_0.Location = New System.Drawing.Point(249, 22)
        Me.TextBox4_0.MaxLength = 1
        Me.TextBox4_0.Name = "TextBox4_0"
        Me.TextBox4_0.Size = New System.Drawing.Size(96, 20)
        Me.TextBox4_0.TabIndex = 66
        '
        'Label4_2
        '
        Me.Label4_2.AutoSize = True
        Me.Label4_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4_2.Location = New System.Drawing.Point(3, 22)
        Me.Label4_2.Name = "Label4_2"
        Me.Label4_2.Size = New System.Drawing.Size(144, 13)
        Me.Label4_2.TabIndex = 39
        Me.Label4_2.Text = "Correzione in uso per lontano"
        '
        'Label4_1
        '
        Me.Label4_1.Location = New System.Drawing.Point(351, 3)
        Me.Label4_1.Name = "Label4_1"
        Me.Label4_1.Size = New System.Drawing.Size(96, 13)
        Me.Label4_1.TabIndex = 31
        Me.Label4_1.Text = "O.S."
        Me.Label4_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4_0
        '
        Me.Label4_0.Location = New System.Drawing.Point(249, 3)
        Me.Label4_0.Name = "Label4_0"
        Me.Label4_0.Size = New System.Drawing.Size(96, 13)
        Me.Label4_0.TabIndex = 30
        Me.Label4_0.Text = "O.D."
        Me.Label4_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GraficoToolStripButton, Me.ToolStripSeparator1, Me.SalvaEsciToolStripButton, Me.AnnullaEsciToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(798, 25)
        Me.ToolStrip1.TabIndex = 10
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'GraficoToolStripButton
        '
        Me.GraficoToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.GraficoToolStripButton.Image = CType(resources.GetObject("GraficoToolStripButton.Image"), System.Drawing.Image)
        Me.GraficoToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.GraficoToolStripButton.Name = "GraficoToolStripButton"
        Me.GraficoToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.GraficoToolStripButton.Text = "Grafico"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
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
        'CheckBox3_87
        '
        Me.CheckBox3_87.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox3_87.Location = New System.Drawing.Point(6, 732)
        Me.CheckBox3_87.Name = "CheckBox3_87"
        Me.CheckBox3_87.Size = New System.Drawing.Size(425, 17)
        Me.CheckBox3_87.TabIndex = 148
        Me.CheckBox3_87.Text = "Colesterolo/TG [LDL] [HDL] [COL. TOT.]"
        Me.CheckBox3_87.UseVisualStyleBackColor = True
        '
        'CheckBox3_86
        '
        Me.CheckBox3_86.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox3_86.Location = New System.Drawing.Point(6, 709)
        Me.CheckBox3_86.Name = "CheckBox3_86"
        Me.CheckBox3_86.Size = New System.Drawing.Size(425, 17)
        Me.CheckBox3_86.TabIndex = 147
        Me.CheckBox3_86.Text = "Elettroforesi"
        Me.CheckBox3_86.UseVisualStyleBackColor = True
        '
        'CheckBox3_85
        '
        Me.CheckBox3_85.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox3_85.Location = New System.Drawing.Point(6, 686)
        Me.CheckBox3_85.Name = "CheckBox3_85"
        Me.CheckBox3_85.Size = New System.Drawing.Size(425, 17)
        Me.CheckBox3_85.TabIndex = 146
        Me.CheckBox3_85.Text = "Esami urine"
        Me.CheckBox3_85.UseVisualStyleBackColor = True
        '
        'CheckBox3_84
        '
        Me.CheckBox3_84.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox3_84.Location = New System.Drawing.Point(6, 663)
        Me.CheckBox3_84.Name = "CheckBox3_84"
        Me.CheckBox3_84.Size = New System.Drawing.Size(425, 17)
        Me.CheckBox3_84.TabIndex = 145
        Me.CheckBox3_84.Text = "Transaminasi"
        Me.CheckBox3_84.UseVisualStyleBackColor = True
        '
        'CheckBox3_83
        '
        Me.CheckBox3_83.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox3_83.Location = New System.Drawing.Point(6, 640)
        Me.CheckBox3_83.Name = "CheckBox3_83"
        Me.CheckBox3_83.Size = New System.Drawing.Size(425, 17)
        Me.CheckBox3_83.TabIndex = 144
        Me.CheckBox3_83.Text = "Glicemia"
        Me.CheckBox3_83.UseVisualStyleBackColor = True
        '
        'CheckBox3_82
        '
        Me.CheckBox3_82.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox3_82.Location = New System.Drawing.Point(6, 617)
        Me.CheckBox3_82.Name = "CheckBox3_82"
        Me.CheckBox3_82.Size = New System.Drawing.Size(425, 17)
        Me.CheckBox3_82.TabIndex = 143
        Me.CheckBox3_82.Text = "RBC/anemie"
        Me.CheckBox3_82.UseVisualStyleBackColor = True
        '
        'CheckBox3_81
        '
        Me.CheckBox3_81.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox3_81.Location = New System.Drawing.Point(6, 594)
        Me.CheckBox3_81.Name = "CheckBox3_81"
        Me.CheckBox3_81.Size = New System.Drawing.Size(425, 17)
        Me.CheckBox3_81.TabIndex = 142
        Me.CheckBox3_81.Text = "Leucociti"
        Me.CheckBox3_81.UseVisualStyleBackColor = True
        '
        'L_EsameZoom
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(798, 593)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "L_EsameZoom"
        Me.ShowInTaskbar = False
        Me.Text = "L_EsameZoom"
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox1_0.ResumeLayout(False)
        Me.GroupBox1_0.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox2_0.ResumeLayout(False)
        Me.GroupBox2_0.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
