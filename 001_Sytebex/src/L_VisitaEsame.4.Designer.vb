Partial Class L_VisitaEsame
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.TextBox11_11.Location = New System.Drawing.Point(127, 96)
        Me.TextBox11_11.MaxLength = 100
        Me.TextBox11_11.Name = "TextBox11_11"
        Me.TextBox11_11.Size = New System.Drawing.Size(280, 20)
        Me.TextBox11_11.TabIndex = 95
        '
        'ButtonLookup11_10
        '
        Me.ButtonLookup11_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup11_10.Location = New System.Drawing.Point(736, 71)
        Me.ButtonLookup11_10.Name = "ButtonLookup11_10"
        Me.ButtonLookup11_10.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup11_10.TabIndex = 94
        Me.ButtonLookup11_10.Text = ",,,"
        Me.ButtonLookup11_10.UseVisualStyleBackColor = True
        '
        'TextBox11_10
        '
        Me.TextBox11_10.Location = New System.Drawing.Point(450, 70)
        Me.TextBox11_10.MaxLength = 100
        Me.TextBox11_10.Name = "TextBox11_10"
        Me.TextBox11_10.Size = New System.Drawing.Size(280, 20)
        Me.TextBox11_10.TabIndex = 93
        '
        'Label11_7
        '
        Me.Label11_7.AutoSize = True
        Me.Label11_7.Location = New System.Drawing.Point(6, 73)
        Me.Label11_7.Name = "Label11_7"
        Me.Label11_7.Size = New System.Drawing.Size(51, 13)
        Me.Label11_7.TabIndex = 92
        Me.Label11_7.Text = "Flessione"
        '
        'ButtonLookup11_9
        '
        Me.ButtonLookup11_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup11_9.Location = New System.Drawing.Point(413, 71)
        Me.ButtonLookup11_9.Name = "ButtonLookup11_9"
        Me.ButtonLookup11_9.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup11_9.TabIndex = 91
        Me.ButtonLookup11_9.Text = ",,,"
        Me.ButtonLookup11_9.UseVisualStyleBackColor = True
        '
        'TextBox11_9
        '
        Me.TextBox11_9.Location = New System.Drawing.Point(127, 70)
        Me.TextBox11_9.MaxLength = 100
        Me.TextBox11_9.Name = "TextBox11_9"
        Me.TextBox11_9.Size = New System.Drawing.Size(280, 20)
        Me.TextBox11_9.TabIndex = 90
        '
        'ButtonLookup11_8
        '
        Me.ButtonLookup11_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup11_8.Location = New System.Drawing.Point(736, 45)
        Me.ButtonLookup11_8.Name = "ButtonLookup11_8"
        Me.ButtonLookup11_8.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup11_8.TabIndex = 89
        Me.ButtonLookup11_8.Text = ",,,"
        Me.ButtonLookup11_8.UseVisualStyleBackColor = True
        '
        'TextBox11_8
        '
        Me.TextBox11_8.Location = New System.Drawing.Point(450, 44)
        Me.TextBox11_8.MaxLength = 100
        Me.TextBox11_8.Name = "TextBox11_8"
        Me.TextBox11_8.Size = New System.Drawing.Size(280, 20)
        Me.TextBox11_8.TabIndex = 88
        '
        'Label11_6
        '
        Me.Label11_6.AutoSize = True
        Me.Label11_6.Location = New System.Drawing.Point(6, 47)
        Me.Label11_6.Name = "Label11_6"
        Me.Label11_6.Size = New System.Drawing.Size(59, 13)
        Me.Label11_6.TabIndex = 87
        Me.Label11_6.Text = "Palpazione"
        '
        'ButtonLookup11_7
        '
        Me.ButtonLookup11_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup11_7.Location = New System.Drawing.Point(413, 45)
        Me.ButtonLookup11_7.Name = "ButtonLookup11_7"
        Me.ButtonLookup11_7.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup11_7.TabIndex = 86
        Me.ButtonLookup11_7.Text = ",,,"
        Me.ButtonLookup11_7.UseVisualStyleBackColor = True
        '
        'TextBox11_7
        '
        Me.TextBox11_7.Location = New System.Drawing.Point(127, 44)
        Me.TextBox11_7.MaxLength = 100
        Me.TextBox11_7.Name = "TextBox11_7"
        Me.TextBox11_7.Size = New System.Drawing.Size(280, 20)
        Me.TextBox11_7.TabIndex = 85
        '
        'Label11_5
        '
        Me.Label11_5.AutoSize = True
        Me.Label11_5.Location = New System.Drawing.Point(6, 22)
        Me.Label11_5.Name = "Label11_5"
        Me.Label11_5.Size = New System.Drawing.Size(52, 13)
        Me.Label11_5.TabIndex = 84
        Me.Label11_5.Text = "Ispezione"
        '
        'ButtonLookup11_6
        '
        Me.ButtonLookup11_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup11_6.Location = New System.Drawing.Point(413, 20)
        Me.ButtonLookup11_6.Name = "ButtonLookup11_6"
        Me.ButtonLookup11_6.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup11_6.TabIndex = 83
        Me.ButtonLookup11_6.Text = ",,,"
        Me.ButtonLookup11_6.UseVisualStyleBackColor = True
        '
        'TextBox11_6
        '
        Me.TextBox11_6.Location = New System.Drawing.Point(127, 19)
        Me.TextBox11_6.MaxLength = 100
        Me.TextBox11_6.Name = "TextBox11_6"
        Me.TextBox11_6.Size = New System.Drawing.Size(280, 20)
        Me.TextBox11_6.TabIndex = 82
        '
        'GroupBox11_0
        '
        Me.GroupBox11_0.Controls.Add(Me.Label11_4)
        Me.GroupBox11_0.Controls.Add(Me.ButtonLookup11_5)
        Me.GroupBox11_0.Controls.Add(Me.TextBox11_5)
        Me.GroupBox11_0.Controls.Add(Me.Label11_3)
        Me.GroupBox11_0.Controls.Add(Me.ButtonLookup11_4)
        Me.GroupBox11_0.Controls.Add(Me.TextBox11_4)
        Me.GroupBox11_0.Controls.Add(Me.Label11_2)
        Me.GroupBox11_0.Controls.Add(Me.ButtonLookup11_3)
        Me.GroupBox11_0.Controls.Add(Me.TextBox11_3)
        Me.GroupBox11_0.Controls.Add(Me.Label11_1)
        Me.GroupBox11_0.Controls.Add(Me.ButtonLookup11_2)
        Me.GroupBox11_0.Controls.Add(Me.TextBox11_2)
        Me.GroupBox11_0.Controls.Add(Me.ButtonLookup11_1)
        Me.GroupBox11_0.Controls.Add(Me.TextBox11_1)
        Me.GroupBox11_0.Controls.Add(Me.Label11_0)
        Me.GroupBox11_0.Controls.Add(Me.ButtonLookup11_0)
        Me.GroupBox11_0.Controls.Add(Me.TextBox11_0)
        Me.GroupBox11_0.Controls.Add(Me.CheckBox11_0)
        Me.GroupBox11_0.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox11_0.Name = "GroupBox11_0"
        Me.GroupBox11_0.Size = New System.Drawing.Size(762, 169)
        Me.GroupBox11_0.TabIndex = 0
        Me.GroupBox11_0.TabStop = False
        Me.GroupBox11_0.Text = "Articolazione scapolo-omerale"
        '
        'Label11_4
        '
        Me.Label11_4.AutoSize = True
        Me.Label11_4.Location = New System.Drawing.Point(6, 144)
        Me.Label11_4.Name = "Label11_4"
        Me.Label11_4.Size = New System.Drawing.Size(93, 13)
        Me.Label11_4.TabIndex = 95
        Me.Label11_4.Text = "Rotazione esterna"
        '
        'ButtonLookup11_5
        '
        Me.ButtonLookup11_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup11_5.Location = New System.Drawing.Point(413, 142)
        Me.ButtonLookup11_5.Name = "ButtonLookup11_5"
        Me.ButtonLookup11_5.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup11_5.TabIndex = 94
        Me.ButtonLookup11_5.Text = ",,,"
        Me.ButtonLookup11_5.UseVisualStyleBackColor = True
        '
        'TextBox11_5
        '
        Me.TextBox11_5.Location = New System.Drawing.Point(127, 141)
        Me.TextBox11_5.MaxLength = 100
        Me.TextBox11_5.Name = "TextBox11_5"
        Me.TextBox11_5.Size = New System.Drawing.Size(280, 20)
        Me.TextBox11_5.TabIndex = 93
        '
        'Label11_3
        '
        Me.Label11_3.AutoSize = True
        Me.Label11_3.Location = New System.Drawing.Point(6, 117)
        Me.Label11_3.Name = "Label11_3"
        Me.Label11_3.Size = New System.Drawing.Size(90, 13)
        Me.Label11_3.TabIndex = 92
        Me.Label11_3.Text = "Rotazione interna"
        '
        'ButtonLookup11_4
        '
        Me.ButtonLookup11_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup11_4.Location = New System.Drawing.Point(413, 115)
        Me.ButtonLookup11_4.Name = "ButtonLookup11_4"
        Me.ButtonLookup11_4.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup11_4.TabIndex = 91
        Me.ButtonLookup11_4.Text = ",,,"
        Me.ButtonLookup11_4.UseVisualStyleBackColor = True
        '
        'TextBox11_4
        '
        Me.TextBox11_4.Location = New System.Drawing.Point(127, 114)
        Me.TextBox11_4.MaxLength = 100
        Me.TextBox11_4.Name = "TextBox11_4"
        Me.TextBox11_4.Size = New System.Drawing.Size(280, 20)
        Me.TextBox11_4.TabIndex = 90
        '
        'Label11_2
        '
        Me.Label11_2.AutoSize = True
        Me.Label11_2.Location = New System.Drawing.Point(6, 91)
        Me.Label11_2.Name = "Label11_2"
        Me.Label11_2.Size = New System.Drawing.Size(57, 13)
        Me.Label11_2.TabIndex = 89
        Me.Label11_2.Text = "Abduzione"
        '
        'ButtonLookup11_3
        '
        Me.ButtonLookup11_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup11_3.Location = New System.Drawing.Point(413, 89)
        Me.ButtonLookup11_3.Name = "ButtonLookup11_3"
        Me.ButtonLookup11_3.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup11_3.TabIndex = 88
        Me.ButtonLookup11_3.Text = ",,,"
        Me.ButtonLookup11_3.UseVisualStyleBackColor = True
        '
        'TextBox11_3
        '
        Me.TextBox11_3.Location = New System.Drawing.Point(127, 88)
        Me.TextBox11_3.MaxLength = 100
        Me.TextBox11_3.Name = "TextBox11_3"
        Me.TextBox11_3.Size = New System.Drawing.Size(280, 20)
        Me.TextBox11_3.TabIndex = 87
        '
        'Label11_1
        '
        Me.Label11_1.AutoSize = True
        Me.Label11_1.Location = New System.Drawing.Point(6, 65)
        Me.Label11_1.Name = "Label11_1"
        Me.Label11_1.Size = New System.Drawing.Size(59, 13)
        Me.Label11_1.TabIndex = 86
        Me.Label11_1.Text = "Elevazione"
        '
        'ButtonLookup11_2
        '
        Me.ButtonLookup11_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup11_2.Location = New System.Drawing.Point(413, 63)
        Me.ButtonLookup11_2.Name = "ButtonLookup11_2"
        Me.ButtonLookup11_2.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup11_2.TabIndex = 85
        Me.ButtonLookup11_2.Text = ",,,"
        Me.ButtonLookup11_2.UseVisualStyleBackColor = True
        '
        'TextBox11_2
        '
        Me.TextBox11_2.Location = New System.Drawing.Point(127, 62)
        Me.TextBox11_2.MaxLength = 100
        Me.TextBox11_2.Name = "TextBox11_2"
        Me.TextBox11_2.Size = New System.Drawing.Size(280, 20)
        Me.TextBox11_2.TabIndex = 84
        '
        'ButtonLookup11_1
        '
        Me.ButtonLookup11_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup11_1.Location = New System.Drawing.Point(736, 37)
        Me.ButtonLookup11_1.Name = "ButtonLookup11_1"
        Me.ButtonLookup11_1.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup11_1.TabIndex = 83
        Me.ButtonLookup11_1.Text = ",,,"
        Me.ButtonLookup11_1.UseVisualStyleBackColor = True
        '
        'TextBox11_1
        '
        Me.TextBox11_1.Location = New System.Drawing.Point(450, 36)
        Me.TextBox11_1.MaxLength = 100
        Me.TextBox11_1.Name = "TextBox11_1"
        Me.TextBox11_1.Size = New System.Drawing.Size(280, 20)
        Me.TextBox11_1.TabIndex = 82
        '
        'Label11_0
        '
        Me.Label11_0.AutoSize = True
        Me.Label11_0.Location = New System.Drawing.Point(6, 39)
        Me.Label11_0.Name = "Label11_0"
        Me.Label11_0.Size = New System.Drawing.Size(52, 13)
        Me.Label11_0.TabIndex = 81
        Me.Label11_0.Text = "Ispezione"
        '
        'ButtonLookup11_0
        '
        Me.ButtonLookup11_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup11_0.Location = New System.Drawing.Point(413, 37)
        Me.ButtonLookup11_0.Name = "ButtonLookup11_0"
        Me.ButtonLookup11_0.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup11_0.TabIndex = 80
        Me.ButtonLookup11_0.Text = ",,,"
        Me.ButtonLookup11_0.UseVisualStyleBackColor = True
        '
        'TextBox11_0
        '
        Me.TextBox11_0.Location = New System.Drawing.Point(127, 36)
        Me.TextBox11_0.MaxLength = 100
        Me.TextBox11_0.Name = "TextBox11_0"
        Me.TextBox11_0.Size = New System.Drawing.Size(280, 20)
        Me.TextBox11_0.TabIndex = 78
        '
        'CheckBox11_0
        '
        Me.CheckBox11_0.AutoSize = True
        Me.CheckBox11_0.Location = New System.Drawing.Point(6, 19)
        Me.CheckBox11_0.Name = "CheckBox11_0"
        Me.CheckBox11_0.Size = New System.Drawing.Size(89, 17)
        Me.CheckBox11_0.TabIndex = 19
        Me.CheckBox11_0.Text = "Alterato si/no"
        Me.CheckBox11_0.UseVisualStyleBackColor = True
        '
        'TabPage12
        '
        Me.TabPage12.AutoScroll = True
        Me.TabPage12.Controls.Add(Me.GroupBox12_2)
        Me.TabPage12.Controls.Add(Me.GroupBox12_1)
        Me.TabPage12.Controls.Add(Me.GroupBox12_0)
        Me.TabPage12.Location = New System.Drawing.Point(4, 22)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(795, 528)
        Me.TabPage12.TabIndex = 11
        Me.TabPage12.Text = "EQ_12"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'GroupBox12_2
        '
        Me.GroupBox12_2.Controls.Add(Me.CheckBox12_3)
        Me.GroupBox12_2.Controls.Add(Me.ButtonLookup12_18)
        Me.GroupBox12_2.Controls.Add(Me.TextBox12_18)
        Me.GroupBox12_2.Controls.Add(Me.Label12_10)
        Me.GroupBox12_2.Controls.Add(Me.ButtonLookup12_17)
        Me.GroupBox12_2.Controls.Add(Me.TextBox12_17)
        Me.GroupBox12_2.Controls.Add(Me.ButtonLookup12_16)
        Me.GroupBox12_2.Controls.Add(Me.TextBox12_16)
        Me.GroupBox12_2.Controls.Add(Me.Label12_9)
        Me.GroupBox12_2.Controls.Add(Me.ButtonLookup12_15)
        Me.GroupBox12_2.Controls.Add(Me.TextBox12_15)
        Me.GroupBox12_2.Controls.Add(Me.Label12_8)
        Me.GroupBox12_2.Controls.Add(Me.ButtonLookup12_14)
        Me.GroupBox12_2.Controls.Add(Me.TextBox12_14)
        Me.GroupBox12_2.Controls.Add(Me.Label12_7)
        Me.GroupBox12_2.Controls.Add(Me.ButtonLookup12_13)
        Me.GroupBox12_2.Controls.Add(Me.TextBox12_13)
        Me.GroupBox12_2.Controls.Add(Me.CheckBox12_2)
        Me.GroupBox12_2.Location = New System.Drawing.Point(8, 308)
        Me.GroupBox12_2.Name = "GroupBox12_2"
        Me.GroupBox12_2.Size = New System.Drawing.Size(762, 171)
        Me.GroupBox12_2.TabIndex = 3
        Me.GroupBox12_2.TabStop = False
        Me.GroupBox12_2.Text = "Articolazione tibio-astralgica"
        '
        'CheckBox12_3
        '
        Me.CheckBox12_3.AutoSize = True
        Me.CheckBox12_3.Location = New System.Drawing.Point(6, 144)
        Me.CheckBox12_3.Name = "CheckBox12_3"
        Me.CheckBox12_3.Size = New System.Drawing.Size(185, 17)
        Me.CheckBox12_3.TabIndex = 100
        Me.CheckBox12_3.Text = "Ipomiotrofia di sura presente si/no"
        Me.CheckBox12_3.UseVisualStyleBackColor = True
        '
        'ButtonLookup12_18
        '
        Me.ButtonLookup12_18.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup12_18.Location = New System.Drawing.Point(736, 115)
        Me.ButtonLookup12_18.Name = "ButtonLookup12_18"
        Me.ButtonLookup12_18.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup12_18.TabIndex = 98
        Me.ButtonLookup12_18.Text = ",,,"
        Me.ButtonLookup12_18.UseVisualStyleBackColor = True
        '
        'TextBox12_18
        '
        Me.TextBox12_18.Location = New System.Drawing.Point(450, 114)
        Me.TextBox12_18.MaxLength = 100
        Me.TextBox12_18.Name = "TextBox12_18"
        Me.TextBox12_18.Size = New System.Drawing.Size(280, 20)
        Me.TextBox12_18.TabIndex = 97
        '
        'Label12_10
        '
        Me.Label12_10.AutoSize = True
        Me.Label12_10.Location = New System.Drawing.Point(6, 117)
        Me.Label12_10.Name = "Label12_10"
        Me.Label12_10.Size = New System.Drawing.Size(92, 13)
        Me.Label12_10.TabIndex = 96
        Me.Label12_10.Text = "Flessione plantare"
        '
        'ButtonLookup12_17
        '
        Me.ButtonLookup12_17.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup12_17.Location = New System.Drawing.Point(413, 115)
        Me.ButtonLookup12_17.Name = "ButtonLookup12_17"
        Me.ButtonLookup12_17.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup12_17.TabIndex = 95
        Me.ButtonLookup12_17.Text = ",,,"
        Me.ButtonLookup12_17.UseVisualStyleBackColor = True
        '
        'TextBox12_17
        '
        Me.TextBox12_17.Location = New System.Drawing.Point(127, 114)
        Me.TextBox12_17.MaxLength = 100
        Me.TextBox12_17.Name = "TextBox12_17"
        Me.TextBox12_17.Size = New System.Drawing.Size(280, 20)
        Me.TextBox12_17.TabIndex = 94
        '
        'ButtonLookup12_16
        '
        Me.ButtonLookup12_16.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup12_16.Location = New System.Drawing.Point(736, 89)
        Me.ButtonLookup12_16.Name = "ButtonLookup12_16"
        Me.ButtonLookup12_16.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup12_16.TabIndex = 93
        Me.ButtonLookup12_16.Text = ",,,"
        Me.ButtonLookup12_16.UseVisualStyleBackColor = True
        '
        'TextBox12_16
        '
        Me.TextBox12_16.Location = New System.Drawing.Point(450, 88)
        Me.TextBox12_16.MaxLength = 100
        Me.TextBox12_16.Name = "TextBox12_16"
        Me.TextBox12_16.Size = New System.Drawing.Size(280, 20)
        Me.TextBox12_16.TabIndex = 92
        '
        'Label12_9
        '
        Me.Label12_9.AutoSize = True
        Me.Label12_9.Location = New System.Drawing.Point(6, 91)
        Me.Label12_9.Name = "Label12_9"
        Me.Label12_9.Size = New System.Drawing.Size(88, 13)
        Me.Label12_9.TabIndex = 91
        Me.Label12_9.Text = "Flessione dorsale"
        '
        'ButtonLookup12_15
        '
        Me.ButtonLookup12_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup12_15.Location = New System.Drawing.Point(413, 89)
        Me.ButtonLookup12_15.Name = "ButtonLookup12_15"
        Me.ButtonLookup12_15.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup12_15.TabIndex = 90
        Me.ButtonLookup12_15.Text = ",,,"
        Me.ButtonLookup12_15.UseVisualStyleBackColor = True
        '
        'TextBox12_15
        '
        Me.TextBox12_15.Location = New System.Drawing.Point(127, 88)
        Me.TextBox12_15.MaxLength = 100
        Me.TextBox12_15.Name = "TextBox12_15"
        Me.TextBox12_15.Size = New System.Drawing.Size(280, 20)
        Me.TextBox12_15.TabIndex = 89
        '
        'Label12_8
        '
        Me.Label12_8.AutoSize = True
        Me.Label12_8.Location = New System.Drawing.Point(6, 65)
        Me.Label12_8.Name = "Label12_8"
        Me.Label12_8.Size = New System.Drawing.Size(59, 13)
        Me.Label12_8.TabIndex = 86
        Me.Label12_8.Text = "Palpazione"
        '
        'ButtonLookup12_14
        '
        Me.ButtonLookup12_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup12_14.Location = New System.Drawing.Point(413, 63)
        Me.ButtonLookup12_14.Name = "ButtonLookup12_14"
        Me.ButtonLookup12_14.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup12_14.TabIndex = 85
        Me.ButtonLookup12_14.Text = ",,,"
        Me.ButtonLookup12_14.UseVisualStyleBackColor = True
        '
        'TextBox12_14
        '
        Me.TextBox12_14.Location = New System.Drawing.Point(127, 62)
        Me.TextBox12_14.MaxLength = 100
        Me.TextBox12_14.Name = "TextBox12_14"
        Me.TextBox12_14.Size = New System.Drawing.Size(280, 20)
        Me.TextBox12_14.TabIndex = 84
        '
        'Label12_7
        '
        Me.Label12_7.AutoSize = True
        Me.Label12_7.Location = New System.Drawing.Point(6, 39)
        Me.Label12_7.Name = "Label12_7"
        Me.Label12_7.Size = New System.Drawing.Size(52, 13)
        Me.Label12_7.TabIndex = 81
        Me.Label12_7.Text = "Ispezione"
        '
        'ButtonLookup12_13
        '
        Me.ButtonLookup12_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup12_13.Location = New System.Drawing.Point(413, 37)
        Me.ButtonLookup12_13.Name = "ButtonLookup12_13"
        Me.ButtonLookup12_13.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup12_13.TabIndex = 80
        Me.ButtonLookup12_13.Text = ",,,"
        Me.ButtonLookup12_13.UseVisualStyleBackColor = True
        '
        'TextBox12_13
        '
        Me.TextBox12_13.Location = New System.Drawing.Point(127, 36)
        Me.TextBox12_13.MaxLength = 100
        Me.TextBox12_13.Name = "TextBox12_13"
        Me.TextBox12_13.Size = New System.Drawing.Size(280, 20)
        Me.TextBox12_13.TabIndex = 78
        '
        'CheckBox12_2
        '
        Me.CheckBox12_2.AutoSize = True
        Me.CheckBox12_2.Location = New System.Drawing.Point(6, 19)
        Me.CheckBox12_2.Name = "CheckBox12_2"
        Me.CheckBox12_2.Size = New System.Drawing.Size(89, 17)
        Me.CheckBox12_2.TabIndex = 19
        Me.CheckBox12_2.Text = "Alterata si/no"
        Me.CheckBox12_2.UseVisualStyleBackColor = True
        '
        'GroupBox12_1
        '
        Me.GroupBox12_1.Controls.Add(Me.CheckBox12_1)
        Me.GroupBox12_1.Controls.Add(Me.ButtonLookup12_12)
        Me.GroupBox12_1.Controls.Add(Me.TextBox12_12)
        Me.GroupBox12_1.Controls.Add(Me.Label12_6)
        Me.GroupBox12_1.Controls.Add(Me.ButtonLookup12_11)
        Me.GroupBox12_1.Controls.Add(Me.TextBox12_11)
        Me.GroupBox12_1.Controls.Add(Me.ButtonLookup12_10)
        Me.GroupBox12_1.Controls.Add(Me.TextBox12_10)
        Me.GroupBox12_1.Controls.Add(Me.Label12_5)
        Me.GroupBox12_1.Controls.Add(Me.ButtonLookup12_9)
        Me.GroupBox12_1.Controls.Add(Me.TextBox12_9)
        Me.GroupBox12_1.Controls.Add(Me.Label12_4)
        Me.GroupBox12_1.Controls.Add(Me.ButtonLookup12_8)
        Me.GroupBox12_1.Controls.Add(Me.TextBox12_8)
        Me.GroupBox12_1.Location = New System.Drawing.Point(8, 164)
        Me.GroupBox12_1.Name = "GroupBox12_1"
        Me.GroupBox12_1.Size = New System.Drawing.Size(762, 138)
        Me.GroupBox12_1.TabIndex = 2
        Me.GroupBox12_1.TabStop = False
        Me.GroupBox12_1.Text = "Articolazione del ginocchio"
        '
        'CheckBox12_1
        '
        Me.CheckBox12_1.AutoSize = True
        Me.CheckBox12_1.Location = New System.Drawing.Point(6, 111)
        Me.CheckBox12_1.Name = "CheckBox12_1"
        Me.CheckBox12_1.Size = New System.Drawing.Size(196, 17)
        Me.CheckBox12_1.TabIndex = 99
        Me.CheckBox12_1.Text = "Ipomiotrofia di coscia presente si/no"
        Me.CheckBox12_1.UseVisualStyleBackColor = True
        '
        'ButtonLookup12_12
        '
        Me.ButtonLookup12_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup12_12.Location = New System.Drawing.Point(736, 72)
        Me.ButtonLookup12_12.Name = "ButtonLookup12_12"
        Me.ButtonLookup12_12.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup12_12.TabIndex = 98
        Me.ButtonLookup12_12.Text = ",,,"
        Me.ButtonLookup12_12.UseVisualStyleBackColor = True
        '
        'TextBox12_12
        '
        Me.TextBox12_12.Location = New System.Drawing.Point(450, 71)
        Me.TextBox12_12.MaxLength = 100
        Me.TextBox12_12.Name = "TextBox12_12"
        Me.TextBox12_12.Size = New System.Drawing.Size(280, 20)
        Me.TextBox12_12.TabIndex = 97
        '
        'Label12_6
        '
        Me.Label12_6.Location = New System.Drawing.Point(6, 74)
        Me.Label12_6.Name = "Label12_6"
        Me.Label12_6.Size = New System.Drawing.Size(115, 29)
        Me.Label12_6.TabIndex = 96
        Me.Label12_6.Text = "Flessione della gamba sulla coscia"
        '
        'ButtonLookup12_11
        '
        Me.ButtonLookup12_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup12_11.Location = New System.Drawing.Point(413, 72)
        Me.ButtonLookup12_11.Name = "ButtonLookup12_11"
        Me.ButtonLookup12_11.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup12_11.TabIndex = 95
        Me.ButtonLookup12_11.Text = ",,,"
        Me.ButtonLookup12_11.UseVisualStyleBackColor = True
        '
        'TextBox12_11
        '
        Me.TextBox12_11.Location = New System.Drawing.Point(127, 71)
        Me.TextBox12_11.MaxLength = 100
        Me.TextBox12_11.Name = "TextBox12_11"
        Me.TextBox12_11.Size = New System.Drawing.Size(280, 20)
        Me.TextBox12_11.TabIndex = 94
        '
        'ButtonLookup12_10
        '
        Me.ButtonLookup12_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup12_10.Location = New System.Drawing.Point(736, 46)
        Me.ButtonLookup12_10.Name = "ButtonLookup12_10"
        Me.ButtonLookup12_10.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup12_10.TabIndex = 88
        Me.ButtonLookup12_10.Text = ",,,"
        Me.ButtonLookup12_10.UseVisualStyleBackColor = True
        '
        'TextBox12_10
        '
        Me.TextBox12_10.Location = New System.Drawing.Point(450, 45)
        Me.TextBox12_10.MaxLength = 100
        Me.TextBox12_10.Name = "TextBox12_10"
        Me.TextBox12_10.Size = New System.Drawing.Size(280, 20)
        Me.TextBox12_10.TabIndex = 87
        '
        'Label12_5
        '
        Me.Label12_5.AutoSize = True
        Me.Label12_5.Location = New System.Drawing.Point(6, 48)
        Me.Label12_5.Name = "Label12_5"
        Me.Label12_5.Size = New System.Drawing.Size(59, 13)
        Me.Label12_5.TabIndex = 86
        Me.Label12_5.Text = "Palpazione"
        '
        'ButtonLookup12_9
        '
        Me.ButtonLookup12_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup12_9.Location = New System.Drawing.Point(413, 46)
        Me.ButtonLookup12_9.Name = "ButtonLookup12_9"
        Me.ButtonLookup12_9.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup12_9.TabIndex = 85
        Me.ButtonLookup12_9.Text = ",,,"
        Me.ButtonLookup12_9.UseVisualStyleBackColor = True
        '
        'TextBox12_9
        '
        Me.TextBox12_9.Location = New System.Drawing.Point(127, 45)
        Me.TextBox12_9.MaxLength = 100
        Me.TextBox12_9.Name = "TextBox12_9"
        Me.TextBox12_9.Size = New System.Drawing.Size(280, 20)
        Me.TextBox12_9.TabIndex = 84
        '
        'Label12_4
        '
        Me.Label12_4.AutoSize = True
        Me.Label12_4.Location = New System.Drawing.Point(6, 22)
        Me.Label12_4.Name = "Label12_4"
        Me.Label12_4.Size = New System.Drawing.Size(52, 13)
        Me.Label12_4.TabIndex = 81
        Me.Label12_4.Text = "Ispezione"
        '
        'ButtonLookup12_8
        '
        Me.ButtonLookup12_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup12_8.Location = New System.Drawing.Point(413, 20)
        Me.ButtonLookup12_8.Name = "ButtonLookup12_8"
        Me.ButtonLookup12_8.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup12_8.TabIndex = 80
        Me.ButtonLookup12_8.Text = ",,,"
        Me.ButtonLookup12_8.UseVisualStyleBackColor = True
        '
        'TextBox12_8
        '
        Me.TextBox12_8.Location = New System.Drawing.Point(127, 19)
        Me.TextBox12_8.MaxLength = 100
        Me.TextBox12_8.Name = "TextBox12_8"
        Me.TextBox12_8.Size = New System.Drawing.Size(280, 20)
        Me.TextBox12_8.TabIndex = 78
        '
        'GroupBox12_0
        '
        Me.GroupBox12_0.Controls.Add(Me.ButtonLookup12_7)
        Me.GroupBox12_0.Controls.Add(Me.TextBox12_7)
        Me.GroupBox12_0.Controls.Add(Me.Label12_3)
        Me.GroupBox12_0.Controls.Add(Me.ButtonLookup12_6)
        Me.GroupBox12_0.Controls.Add(Me.TextBox12_6)
        Me.GroupBox12_0.Controls.Add(Me.ButtonLookup12_5)
        Me.GroupBox12_0.Controls.Add(Me.TextBox12_5)
        Me.GroupBox12_0.Controls.Add(Me.Label12_2)
        Me.GroupBox12_0.Controls.Add(Me.ButtonLookup12_4)
        Me.GroupBox12_0.Controls.Add(Me.TextBox12_4)
        Me.GroupBox12_0.Controls.Add(Me.ButtonLookup12_3)
        Me.GroupBox12_0.Controls.Add(Me.TextBox12_3)
        Me.GroupBox12_0.Controls.Add(Me.Label12_1)
        Me.GroupBox12_0.Controls.Add(Me.ButtonLookup12_2)
        Me.GroupBox12_0.Controls.Add(Me.TextBox12_2)
        Me.GroupBox12_0.Controls.Add(Me.ButtonLookup12_1)
        Me.GroupBox12_0.Controls.Add(Me.TextBox12_1)
        Me.GroupBox12_0.Controls.Add(Me.Label12_0)
        Me.GroupBox12_0.Controls.Add(Me.ButtonLookup12_0)
        Me.GroupBox12_0.Controls.Add(Me.TextBox12_0)
        Me.GroupBox12_0.Controls.Add(Me.CheckBox12_0)
        Me.GroupBox12_0.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox12_0.Name = "GroupBox12_0"
        Me.GroupBox12_0.Size = New System.Drawing.Size(762, 152)
        Me.GroupBox12_0.TabIndex = 1
        Me.GroupBox12_0.TabStop = False
        Me.GroupBox12_0.Text = "Articolazione coxo-femorale"
        '
        'ButtonLookup12_7
        '
        Me.ButtonLookup12_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup12_7.Location = New System.Drawing.Point(736, 115)
        Me.ButtonLookup12_7.Name = "ButtonLookup12_7"
        Me.ButtonLookup12_7.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup12_7.TabIndex = 98
        Me.ButtonLookup12_7.Text = ",,,"
        Me.ButtonLookup12_7.UseVisualStyleBackColor = True
        '
        'TextBox12_7
        '
        Me.TextBox12_7.Location = New System.Drawing.Point(450, 114)
        Me.TextBox12_7.MaxLength = 100
        Me.TextBox12_7.Name = "TextBox12_7"
        Me.TextBox12_7.Size = New System.Drawing.Size(280, 20)
        Me.TextBox12_7.TabIndex = 97
        '
        'Label12_3
        '
        Me.Label12_3.Location = New System.Drawing.Point(6, 117)
        Me.Label12_3.Name = "Label12_3"
        Me.Label12_3.Size = New System.Drawing.Size(115, 29)
        Me.Label12_3.TabIndex = 96
        Me.Label12_3.Text = "Rotazione interna ed esterna"
        '
        'ButtonLookup12_6
        '
        Me.ButtonLookup12_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup12_6.Location = New System.Drawing.Point(413, 115)
        Me.ButtonLookup12_6.Name = "ButtonLookup12_6"
        Me.ButtonLookup12_6.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup12_6.TabIndex = 95
        Me.ButtonLookup12_6.Text = ",,,"
        Me.ButtonLookup12_6.UseVisualStyleBackColor = True
        '
        'TextBox12_6
        '
        Me.TextBox12_6.Location = New System.Drawing.Point(127, 114)
        Me.TextBox12_6.MaxLength = 100
        Me.TextBox12_6.Name = "TextBox12_6"
        Me.TextBox12_6.Size = New System.Drawing.Size(280, 20)
        Me.TextBox12_6.TabIndex = 94
        '
        'ButtonLookup12_5
        '
        Me.ButtonLookup12_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup12_5.Location = New System.Drawing.Point(736, 89)
        Me.ButtonLookup12_5.Name = "ButtonLookup12_5"
        Me.ButtonLookup12_5.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup12_5.TabIndex = 93
        Me.ButtonLookup12_5.Text = ",,,"
        Me.ButtonLookup12_5.UseVisualStyleBackColor = True
        '
        'TextBox12_5
        '
        Me.TextBox12_5.Location = New System.Drawing.Point(450, 88)
        Me.TextBox12_5.MaxLength = 100
        Me.TextBox12_5.Name = "TextBox12_5"
        Me.TextBox12_5.Size = New System.Drawing.Size(280, 20)
        Me.TextBox12_5.TabIndex = 92
        '
        'Label12_2
        '
        Me.Label12_2.AutoSize = True
        Me.Label12_2.Location = New System.Drawing.Point(6, 91)
        Me.Label12_2.Name = "Label12_2"
        Me.Label12_2.Size = New System.Drawing.Size(57, 13)
        Me.Label12_2.TabIndex = 91
        Me.Label12_2.Text = "Adduzione"
        '
        'ButtonLookup12_4
        '
        Me.ButtonLookup12_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup12_4.Location = New System.Drawing.Point(413, 89)
        Me.ButtonLookup12_4.Name = "ButtonLookup12_4"
        Me.ButtonLookup12_4.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup12_4.TabIndex = 90
        Me.ButtonLookup12_4.Text = ",,,"
        Me.ButtonLookup12_4.UseVisualStyleBackColor = True
        '
        'TextBox12_4
        '
        Me.TextBox12_4.Location = New System.Drawing.Point(127, 88)
        Me.TextBox12_4.MaxLength = 100
        Me.TextBox12_4.Name = "TextBox12_4"
        Me.TextBox12_4.Size = New System.Drawing.Size(280, 20)
        Me.TextBox12_4.TabIndex = 89
        '
        'ButtonLookup12_3
        '
        Me.ButtonLookup12_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup12_3.Location = New System.Drawing.Point(736, 63)
        Me.ButtonLookup12_3.Name = "ButtonLookup12_3"
        Me.ButtonLookup12_3.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup12_3.TabIndex = 88
        Me.ButtonLookup12_3.Text = ",,,"
        Me.ButtonLookup12_3.UseVisualStyleBackColor = True
        '
        'TextBox12_3
        '
        Me.TextBox12_3.Location = New System.Drawing.Point(450, 62)
        Me.TextBox12_3.MaxLength = 100
        Me.TextBox12_3.Name = "TextBox12_3"
        Me.TextBox12_3.Size = New System.Drawing.Size(280, 20)
        Me.TextBox12_3.TabIndex = 87
        '
        'Label12_1
        '
        Me.Label12_1.AutoSize = True
        Me.Label12_1.Location = New System.Drawing.Point(6, 65)
        Me.Label12_1.Name = "Label12_1"
        Me.Label12_1.Size = New System.Drawing.Size(57, 13)
        Me.Label12_1.TabIndex = 86
        Me.Label12_1.Text = "Abduzione"
        '
        'ButtonLookup12_2
        '
        Me.ButtonLookup12_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup12_2.Location = New System.Drawing.Point(413, 63)
        Me.ButtonLookup12_2.Name = "ButtonLookup12_2"
        Me.ButtonLookup12_2.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup12_2.TabIndex = 85
        Me.ButtonLookup12_2.Text = ",,,"
        Me.ButtonLookup12_2.UseVisualStyleBackColor = True
        '
        'TextBox12_2
        '
        Me.TextBox12_2.Location = New System.Drawing.Point(127, 62)
        Me.TextBox12_2.MaxLength = 100
        Me.TextBox12_2.Name = "TextBox12_2"
        Me.TextBox12_2.Size = New System.Drawing.Size(280, 20)
        Me.TextBox12_2.TabIndex = 84
        '
        'ButtonLookup12_1
        '
        Me.ButtonLookup12_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup12_1.Location = New System.Drawing.Point(736, 37)
        Me.ButtonLookup12_1.Name = "ButtonLookup12_1"
        Me.ButtonLookup12_1.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup12_1.TabIndex = 83
        Me.ButtonLookup12_1.Text = ",,,"
        Me.ButtonLookup12_1.UseVisualStyleBackColor = True
        '
        'TextBox12_1
        '
        Me.TextBox12_1.Location = New System.Drawing.Point(450, 36)
        Me.TextBox12_1.MaxLength = 100
        Me.TextBox12_1.Name = "TextBox12_1"
        Me.TextBox12_1.Size = New System.Drawing.Size(280, 20)
        Me.TextBox12_1.TabIndex = 82
        '
        'Label12_0
        '
        Me.Label12_0.AutoSize = True
        Me.Label12_0.Location = New System.Drawing.Point(6, 39)
        Me.Label12_0.Name = "Label12_0"
        Me.Label12_0.Size = New System.Drawing.Size(51, 13)
        Me.Label12_0.TabIndex = 81
        Me.Label12_0.Text = "Flessione"
        '
        'ButtonLookup12_0
        '
        Me.ButtonLookup12_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup12_0.Location = New System.Drawing.Point(413, 37)
        Me.ButtonLookup12_0.Name = "ButtonLookup12_0"
        Me.ButtonLookup12_0.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup12_0.TabIndex = 80
        Me.ButtonLookup12_0.Text = ",,,"
        Me.ButtonLookup12_0.UseVisualStyleBackColor = True
        '
        'TextBox12_0
        '
        Me.TextBox12_0.Location = New System.Drawing.Point(127, 36)
        Me.TextBox12_0.MaxLength = 100
        Me.TextBox12_0.Name = "TextBox12_0"
        Me.TextBox12_0.Size = New System.Drawing.Size(280, 20)
        Me.TextBox12_0.TabIndex = 78
        '
        'CheckBox12_0
        '
        Me.CheckBox12_0.AutoSize = True
        Me.CheckBox12_0.Location = New System.Drawing.Point(6, 19)
        Me.CheckBox12_0.Name = "CheckBox12_0"
        Me.CheckBox12_0.Size = New System.Drawing.Size(89, 17)
        Me.CheckBox12_0.TabIndex = 19
        Me.CheckBox12_0.Text = "Alterata si/no"
        Me.CheckBox12_0.UseVisualStyleBackColor = True
        '
        'TabPage13
        '
        Me.TabPage13.AutoScroll = True
        Me.TabPage13.Controls.Add(Me.TextBox13_10)
        Me.TabPage13.Controls.Add(Me.Label13_5)
        Me.TabPage13.Controls.Add(Me.ButtonLookup13_9)
        Me.TabPage13.Controls.Add(Me.TextBox13_9)
        Me.TabPage13.Controls.Add(Me.ButtonLookup13_8)
        Me.TabPage13.Controls.Add(Me.TextBox13_8)
        Me.TabPage13.Controls.Add(Me.ButtonLookup13_7)
        Me.TabPage13.Controls.Add(Me.TextBox13_7)
        Me.TabPage13.Controls.Add(Me.ButtonLookup13_6)
        Me.TabPage13.Controls.Add(Me.TextBox13_6)
        Me.TabPage13.Controls.Add(Me.ButtonLookup13_5)
        Me.TabPage13.Controls.Add(Me.TextBox13_5)
        Me.TabPage13.Controls.Add(Me.ButtonLookup13_4)
        Me.TabPage13.Controls.Add(Me.TextBox13_4)
        Me.TabPage13.Controls.Add(Me.Label13_4)
        Me.TabPage13.Controls.Add(Me.ButtonLookup13_3)
        Me.TabPage13.Controls.Add(Me.TextBox13_3)
        Me.TabPage13.Controls.Add(Me.Label13_3)
        Me.TabPage13.Controls.Add(Me.ButtonLookup13_2)
        Me.TabPage13.Controls.Add(Me.TextBox13_2)
        Me.TabPage13.Controls.Add(Me.Label13_2)
        Me.TabPage13.Controls.Add(Me.ButtonLookup13_1)
        Me.TabPage13.Controls.Add(Me.TextBox13_1)
        Me.TabPage13.Controls.Add(Me.Label13_1)
        Me.TabPage13.Controls.Add(Me.ButtonLookup13_0)
        Me.TabPage13.Controls.Add(Me.TextBox13_0)
        Me.TabPage13.Controls.Add(Me.Label13_0)
        Me.TabPage13.Location = New System.Drawing.Point(4, 22)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Size = New System.Drawing.Size(795, 528)
        Me.TabPage13.TabIndex = 12
        Me.TabPage13.Text = "EQ_13"
        Me.TabPage13.UseVisualStyleBackColor = True
        '
        'TextBox13_10
        '
        Me.TextBox13_10.Location = New System.Drawing.Point(228, 266)
        Me.TextBox13_10.MaxLength = 100
        Me.TextBox13_10.Name = "TextBox13_10"
        Me.TextBox13_10.Size = New System.Drawing.Size(514, 20)
        Me.TextBox13_10.TabIndex = 85
        '
        'Label13_5
        '
        Me.Label13_5.AutoSize = True
        Me.Label13_5.Location = New System.Drawing.Point(8, 269)
        Me.Label13_5.Name = "Label13_5"
        Me.Label13_5.Size = New System.Drawing.Size(30, 13)
        Me.Label13_5.TabIndex = 86
        Me.Label13_5.Text = "Note"
        '
        'ButtonLookup13_9
        '
        Me.ButtonLookup13_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup13_9.Location = New System.Drawing.Point(748, 241)
        Me.ButtonLookup13_9.Name = "ButtonLookup13_9"
        Me.ButtonLookup13_9.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup13_9.TabIndex = 84
        Me.ButtonLookup13_9.Text = ",,,"
        Me.ButtonLookup13_9.UseVisualStyleBackColor = True
        '
        'TextBox13_9
        '
        Me.TextBox13_9.Location = New System.Drawing.Point(228, 240)
        Me.TextBox13_9.MaxLength = 100
        Me.TextBox13_9.Name = "TextBox13_9"
        Me.TextBox13_9.Size = New System.Drawing.Size(514, 20)
        Me.TextBox13_9.TabIndex = 83
        '
        'ButtonLookup13_8
        '
        Me.ButtonLookup13_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup13_8.Location = New System.Drawing.Point(748, 214)
        Me.ButtonLookup13_8.Name = "ButtonLookup13_8"
        Me.ButtonLookup13_8.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup13_8.TabIndex = 82
        Me.ButtonLookup13_8.Text = ",,,"
        Me.ButtonLookup13_8.UseVisualStyleBackColor = True
        '
        'TextBox13_8
        '
        Me.TextBox13_8.Location = New System.Drawing.Point(228, 213)
        Me.TextBox13_8.MaxLength = 100
        Me.TextBox13_8.Name = "TextBox13_8"
        Me.TextBox13_8.Size = New System.Drawing.Size(514, 20)
        Me.TextBox13_8.TabIndex = 81
        '
        'ButtonLookup13_7
        '
        Me.ButtonLookup13_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup13_7.Location = New System.Drawing.Point(748, 188)
        Me.ButtonLookup13_7.Name = "ButtonLookup13_7"
        Me.ButtonLookup13_7.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup13_7.TabIndex = 80
        Me.ButtonLookup13_7.Text = ",,,"
        Me.ButtonLookup13_7.UseVisualStyleBackColor = True
        '
        'TextBox13_7
        '
        Me.TextBox13_7.Location = New System.Drawing.Point(228, 187)
        Me.TextBox13_7.MaxLength = 100
        Me.TextBox13_7.Name = "TextBox13_7"
        Me.TextBox13_7.Size = New System.Drawing.Size(514, 20)
        Me.TextBox13_7.TabIndex = 79
        '
        'ButtonLookup13_6
        '
        Me.ButtonLookup13_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup13_6.Location = New System.Drawing.Point(748, 162)
        Me.ButtonLookup13_6.Name = "ButtonLookup13_6"
        Me.ButtonLookup13_6.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup13_6.TabIndex = 78
        Me.ButtonLookup13_6.Text = ",,,"
        Me.ButtonLookup13_6.UseVisualStyleBackColor = True
        '
        'TextBox13_6
        '
        Me.TextBox13_6.Location = New System.Drawing.Point(228, 161)
        Me.TextBox13_6.MaxLength = 100
        Me.TextBox13_6.Name = "TextBox13_6"
        Me.TextBox13_6.Size = New System.Drawing.Size(514, 20)
        Me.TextBox13_6.TabIndex = 77
        '
        'ButtonLookup13_5
        '
        Me.ButtonLookup13_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup13_5.Location = New System.Drawing.Point(748, 135)
        Me.ButtonLookup13_5.Name = "ButtonLookup13_5"
        Me.ButtonLookup13_5.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup13_5.TabIndex = 76
        Me.ButtonLookup13_5.Text = ",,,"
        Me.ButtonLookup13_5.UseVisualStyleBackColor = True
        '
        'TextBox13_5
        '
        Me.TextBox13_5.Location = New System.Drawing.Point(228, 134)
        Me.TextBox13_5.MaxLength = 100
        Me.TextBox13_5.Name = "TextBox13_5"
        Me.TextBox13_5.Size = New System.Drawing.Size(514, 20)
        Me.TextBox13_5.TabIndex = 75
        '
        'ButtonLookup13_4
        '
        Me.ButtonLookup13_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup13_4.Location = New System.Drawing.Point(748, 109)
        Me.ButtonLookup13_4.Name = "ButtonLookup13_4"
        Me.ButtonLookup13_4.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup13_4.TabIndex = 74
        Me.ButtonLookup13_4.Text = ",,,"
        Me.ButtonLookup13_4.UseVisualStyleBackColor = True
        '
        'TextBox13_4
        '
        Me.TextBox13_4.Location = New System.Drawing.Point(228, 108)
        Me.TextBox13_4.MaxLength = 100
        Me.TextBox13_4.Name = "TextBox13_4"
        Me.TextBox13_4.Size = New System.Drawing.Size(514, 20)
        Me.TextBox13_4.TabIndex = 72
        '
        'Label13_4
        '
        Me.Label13_4.AutoSize = True
        Me.Label13_4.Location = New System.Drawing.Point(8, 111)
        Me.Label13_4.Name = "Label13_4"
        Me.Label13_4.Size = New System.Drawing.Size(55, 13)
        Me.Label13_4.TabIndex = 73
        Me.Label13_4.Text = "Alterazioni"
        '
        'ButtonLookup13_3
        '
        Me.ButtonLookup13_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup13_3.Location = New System.Drawing.Point(748, 83)
        Me.ButtonLookup13_3.Name = "ButtonLookup13_3"
        Me.ButtonLookup13_3.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup13_3.TabIndex = 60
        Me.ButtonLookup13_3.Text = ",,,"
        Me.ButtonLookup13_3.UseVisualStyleBackColor = True
        '
        'TextBox13_3
        '
        Me.TextBox13_3.Location = New System.Drawing.Point(228, 82)
        Me.TextBox13_3.MaxLength = 100
        Me.TextBox13_3.Name = "TextBox13_3"
        Me.TextBox13_3.Size = New System.Drawing.Size(514, 20)
        Me.TextBox13_3.TabIndex = 58
        '
        'Label13_3
        '
        Me.Label13_3.AutoSize = True
        Me.Label13_3.Location = New System.Drawing.Point(8, 85)
        Me.Label13_3.Name = "Label13_3"
        Me.Label13_3.Size = New System.Drawing.Size(45, 13)
        Me.Label13_3.TabIndex = 59
        Me.Label13_3.Text = "Mucose"
        '
        'ButtonLookup13_2
        '
        Me.ButtonLookup13_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup13_2.Location = New System.Drawing.Point(748, 57)
        Me.ButtonLookup13_2.Name = "ButtonLookup13_2"
        Me.ButtonLookup13_2.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup13_2.TabIndex = 57
        Me.ButtonLookup13_2.Text = ",,,"
        Me.ButtonLookup13_2.UseVisualStyleBackColor = True
        '
        'TextBox13_2
        '
        Me.TextBox13_2.Location = New System.Drawing.Point(228, 56)
        Me.TextBox13_2.MaxLength = 100
        Me.TextBox13_2.Name = "TextBox13_2"
    End Sub

End Class
