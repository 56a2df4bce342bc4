Partial Class L_VisitaEsame
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        TabPage9.Controls.Add(Label9_1)
        TabPage9.Controls.Add(ButtonLookup9_5)
        TabPage9.Controls.Add(TextBox9_5)
        TabPage9.Controls.Add(ButtonLookup9_4)
        TabPage9.Controls.Add(TextBox9_4)
        TabPage9.Controls.Add(ButtonLookup9_3)
        TabPage9.Controls.Add(TextBox9_3)
        TabPage9.Controls.Add(ButtonLookup9_2)
        TabPage9.Controls.Add(TextBox9_2)
        TabPage9.Controls.Add(ButtonLookup9_1)
        TabPage9.Controls.Add(TextBox9_1)
        TabPage9.Controls.Add(ButtonLookup9_0)
        TabPage9.Controls.Add(TextBox9_0)
        TabPage9.Controls.Add(Label9_0)
        TabPage9.Controls.Add(CheckBox9_1)
        TabPage9.Controls.Add(CheckBox9_0)
        TabPage9.Location = New System.Drawing.Point(4, 22)
        TabPage9.Name = "TabPage9"
        TabPage9.Size = New System.Drawing.Size(795, 528)
        TabPage9.TabIndex = 8
        TabPage9.Text = "EQ_9"
        TabPage9.UseVisualStyleBackColor = True
        '
        'TextBox9_6
        '
        TextBox9_6.Location = New System.Drawing.Point(228, 205)
        TextBox9_6.MaxLength = 100
        TextBox9_6.Name = "TextBox9_6"
        TextBox9_6.Size = New System.Drawing.Size(514, 20)
        TextBox9_6.TabIndex = 70
        '
        'Label9_1
        '
        Label9_1.AutoSize = True
        Label9_1.Location = New System.Drawing.Point(8, 208)
        Label9_1.Name = "Label9_1"
        Label9_1.Size = New System.Drawing.Size(30, 13)
        Label9_1.TabIndex = 71
        Label9_1.Text = "Note"
        '
        'ButtonLookup9_5
        '
        ButtonLookup9_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ButtonLookup9_5.Location = New System.Drawing.Point(748, 180)
        ButtonLookup9_5.Name = "ButtonLookup9_5"
        ButtonLookup9_5.Size = New System.Drawing.Size(22, 20)
        ButtonLookup9_5.TabIndex = 69
        ButtonLookup9_5.Text = ",,,"
        ButtonLookup9_5.UseVisualStyleBackColor = True
        '
        'TextBox9_5
        '
        TextBox9_5.Location = New System.Drawing.Point(228, 179)
        TextBox9_5.MaxLength = 100
        TextBox9_5.Name = "TextBox9_5"
        TextBox9_5.Size = New System.Drawing.Size(514, 20)
        TextBox9_5.TabIndex = 68
        '
        'ButtonLookup9_4
        '
        ButtonLookup9_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ButtonLookup9_4.Location = New System.Drawing.Point(748, 153)
        ButtonLookup9_4.Name = "ButtonLookup9_4"
        ButtonLookup9_4.Size = New System.Drawing.Size(22, 20)
        ButtonLookup9_4.TabIndex = 67
        ButtonLookup9_4.Text = ",,,"
        ButtonLookup9_4.UseVisualStyleBackColor = True
        '
        'TextBox9_4
        '
        TextBox9_4.Location = New System.Drawing.Point(228, 152)
        TextBox9_4.MaxLength = 100
        TextBox9_4.Name = "TextBox9_4"
        TextBox9_4.Size = New System.Drawing.Size(514, 20)
        TextBox9_4.TabIndex = 66
        '
        'ButtonLookup9_3
        '
        ButtonLookup9_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ButtonLookup9_3.Location = New System.Drawing.Point(748, 127)
        ButtonLookup9_3.Name = "ButtonLookup9_3"
        ButtonLookup9_3.Size = New System.Drawing.Size(22, 20)
        ButtonLookup9_3.TabIndex = 65
        ButtonLookup9_3.Text = ",,,"
        ButtonLookup9_3.UseVisualStyleBackColor = True
        '
        'TextBox9_3
        '
        TextBox9_3.Location = New System.Drawing.Point(228, 126)
        TextBox9_3.MaxLength = 100
        TextBox9_3.Name = "TextBox9_3"
        TextBox9_3.Size = New System.Drawing.Size(514, 20)
        TextBox9_3.TabIndex = 64
        '
        'ButtonLookup9_2
        '
        ButtonLookup9_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ButtonLookup9_2.Location = New System.Drawing.Point(748, 101)
        ButtonLookup9_2.Name = "ButtonLookup9_2"
        ButtonLookup9_2.Size = New System.Drawing.Size(22, 20)
        ButtonLookup9_2.TabIndex = 63
        ButtonLookup9_2.Text = ",,,"
        ButtonLookup9_2.UseVisualStyleBackColor = True
        '
        'TextBox9_2
        '
        TextBox9_2.Location = New System.Drawing.Point(228, 100)
        TextBox9_2.MaxLength = 100
        TextBox9_2.Name = "TextBox9_2"
        TextBox9_2.Size = New System.Drawing.Size(514, 20)
        TextBox9_2.TabIndex = 62
        '
        'ButtonLookup9_1
        '
        ButtonLookup9_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ButtonLookup9_1.Location = New System.Drawing.Point(748, 74)
        ButtonLookup9_1.Name = "ButtonLookup9_1"
        ButtonLookup9_1.Size = New System.Drawing.Size(22, 20)
        ButtonLookup9_1.TabIndex = 61
        ButtonLookup9_1.Text = ",,,"
        ButtonLookup9_1.UseVisualStyleBackColor = True
        '
        'TextBox9_1
        '
        TextBox9_1.Location = New System.Drawing.Point(228, 73)
        TextBox9_1.MaxLength = 100
        TextBox9_1.Name = "TextBox9_1"
        TextBox9_1.Size = New System.Drawing.Size(514, 20)
        TextBox9_1.TabIndex = 60
        '
        'ButtonLookup9_0
        '
        ButtonLookup9_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ButtonLookup9_0.Location = New System.Drawing.Point(748, 48)
        ButtonLookup9_0.Name = "ButtonLookup9_0"
        ButtonLookup9_0.Size = New System.Drawing.Size(22, 20)
        ButtonLookup9_0.TabIndex = 59
        ButtonLookup9_0.Text = ",,,"
        ButtonLookup9_0.UseVisualStyleBackColor = True
        '
        'TextBox9_0
        '
        TextBox9_0.Location = New System.Drawing.Point(228, 47)
        TextBox9_0.MaxLength = 100
        TextBox9_0.Name = "TextBox9_0"
        TextBox9_0.Size = New System.Drawing.Size(514, 20)
        TextBox9_0.TabIndex = 57
        '
        'Label9_0
        '
        Label9_0.AutoSize = True
        Label9_0.Location = New System.Drawing.Point(8, 50)
        Label9_0.Name = "Label9_0"
        Label9_0.Size = New System.Drawing.Size(55, 13)
        Label9_0.TabIndex = 58
        Label9_0.Text = "Alterazioni"
        '
        'CheckBox9_1
        '
        CheckBox9_1.AutoSize = True
        CheckBox9_1.Location = New System.Drawing.Point(8, 29)
        CheckBox9_1.Name = "CheckBox9_1"
        CheckBox9_1.Size = New System.Drawing.Size(137, 17)
        CheckBox9_1.TabIndex = 18
        CheckBox9_1.Text = "Apofisi vertebrali dolenti"
        CheckBox9_1.UseVisualStyleBackColor = True
        '
        'CheckBox9_0
        '
        CheckBox9_0.AutoSize = True
        CheckBox9_0.Location = New System.Drawing.Point(8, 6)
        CheckBox9_0.Name = "CheckBox9_0"
        CheckBox9_0.Size = New System.Drawing.Size(193, 17)
        CheckBox9_0.TabIndex = 17
        CheckBox9_0.Text = "Muscolatura paravertebrale dolente"
        CheckBox9_0.UseVisualStyleBackColor = True
        '
        'TabPage10
        '
        TabPage10.AutoScroll = True
        TabPage10.Controls.Add(TextBox10_8)
        TabPage10.Controls.Add(Label10_3)
        TabPage10.Controls.Add(ButtonLookup10_7)
        TabPage10.Controls.Add(TextBox10_7)
        TabPage10.Controls.Add(Label10_2)
        TabPage10.Controls.Add(ButtonLookup10_6)
        TabPage10.Controls.Add(TextBox10_6)
        TabPage10.Controls.Add(Label10_1)
        TabPage10.Controls.Add(ButtonLookup10_5)
        TabPage10.Controls.Add(TextBox10_5)
        TabPage10.Controls.Add(ButtonLookup10_4)
        TabPage10.Controls.Add(TextBox10_4)
        TabPage10.Controls.Add(ButtonLookup10_3)
        TabPage10.Controls.Add(TextBox10_3)
        TabPage10.Controls.Add(ButtonLookup10_2)
        TabPage10.Controls.Add(TextBox10_2)
        TabPage10.Controls.Add(ButtonLookup10_1)
        TabPage10.Controls.Add(TextBox10_1)
        TabPage10.Controls.Add(ButtonLookup10_0)
        TabPage10.Controls.Add(TextBox10_0)
        TabPage10.Controls.Add(Label10_0)
        TabPage10.Controls.Add(CheckBox10_2)
        TabPage10.Controls.Add(CheckBox10_1)
        TabPage10.Controls.Add(CheckBox10_0)
        TabPage10.Location = New System.Drawing.Point(4, 22)
        TabPage10.Name = "TabPage10"
        TabPage10.Size = New System.Drawing.Size(795, 528)
        TabPage10.TabIndex = 9
        TabPage10.Text = "EQ_10"
        TabPage10.UseVisualStyleBackColor = True
        '
        'TextBox10_8
        '
        TextBox10_8.Location = New System.Drawing.Point(228, 281)
        TextBox10_8.MaxLength = 100
        TextBox10_8.Name = "TextBox10_8"
        TextBox10_8.Size = New System.Drawing.Size(514, 20)
        TextBox10_8.TabIndex = 91
        '
        'Label10_3
        '
        Label10_3.AutoSize = True
        Label10_3.Location = New System.Drawing.Point(8, 284)
        Label10_3.Name = "Label10_3"
        Label10_3.Size = New System.Drawing.Size(30, 13)
        Label10_3.TabIndex = 92
        Label10_3.Text = "Note"
        '
        'ButtonLookup10_7
        '
        ButtonLookup10_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ButtonLookup10_7.Location = New System.Drawing.Point(748, 256)
        ButtonLookup10_7.Name = "ButtonLookup10_7"
        ButtonLookup10_7.Size = New System.Drawing.Size(22, 20)
        ButtonLookup10_7.TabIndex = 90
        ButtonLookup10_7.Text = ",,,"
        ButtonLookup10_7.UseVisualStyleBackColor = True
        '
        'TextBox10_7
        '
        TextBox10_7.Location = New System.Drawing.Point(228, 255)
        TextBox10_7.MaxLength = 100
        TextBox10_7.Name = "TextBox10_7"
        TextBox10_7.Size = New System.Drawing.Size(514, 20)
        TextBox10_7.TabIndex = 88
        '
        'Label10_2
        '
        Label10_2.AutoSize = True
        Label10_2.Location = New System.Drawing.Point(8, 258)
        Label10_2.Name = "Label10_2"
        Label10_2.Size = New System.Drawing.Size(111, 13)
        Label10_2.TabIndex = 89
        Label10_2.Text = "Prova di Wassermann"
        '
        'ButtonLookup10_6
        '
        ButtonLookup10_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ButtonLookup10_6.Location = New System.Drawing.Point(748, 229)
        ButtonLookup10_6.Name = "ButtonLookup10_6"
        ButtonLookup10_6.Size = New System.Drawing.Size(22, 20)
        ButtonLookup10_6.TabIndex = 87
        ButtonLookup10_6.Text = ",,,"
        ButtonLookup10_6.UseVisualStyleBackColor = True
        '
        'TextBox10_6
        '
        TextBox10_6.Location = New System.Drawing.Point(228, 228)
        TextBox10_6.MaxLength = 100
        TextBox10_6.Name = "TextBox10_6"
        TextBox10_6.Size = New System.Drawing.Size(514, 20)
        TextBox10_6.TabIndex = 85
        '
        'Label10_1
        '
        Label10_1.AutoSize = True
        Label10_1.Location = New System.Drawing.Point(8, 231)
        Label10_1.Name = "Label10_1"
        Label10_1.Size = New System.Drawing.Size(48, 13)
        Label10_1.TabIndex = 86
        Label10_1.Text = "Lasègue"
        '
        'ButtonLookup10_5
        '
        ButtonLookup10_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ButtonLookup10_5.Location = New System.Drawing.Point(748, 203)
        ButtonLookup10_5.Name = "ButtonLookup10_5"
        ButtonLookup10_5.Size = New System.Drawing.Size(22, 20)
        ButtonLookup10_5.TabIndex = 84
        ButtonLookup10_5.Text = ",,,"
        ButtonLookup10_5.UseVisualStyleBackColor = True
        '
        'TextBox10_5
        '
        TextBox10_5.Location = New System.Drawing.Point(228, 202)
        TextBox10_5.MaxLength = 100
        TextBox10_5.Name = "TextBox10_5"
        TextBox10_5.Size = New System.Drawing.Size(514, 20)
        TextBox10_5.TabIndex = 83
        '
        'ButtonLookup10_4
        '
        ButtonLookup10_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ButtonLookup10_4.Location = New System.Drawing.Point(748, 176)
        ButtonLookup10_4.Name = "ButtonLookup10_4"
        ButtonLookup10_4.Size = New System.Drawing.Size(22, 20)
        ButtonLookup10_4.TabIndex = 82
        ButtonLookup10_4.Text = ",,,"
        ButtonLookup10_4.UseVisualStyleBackColor = True
        '
        'TextBox10_4
        '
        TextBox10_4.Location = New System.Drawing.Point(228, 175)
        TextBox10_4.MaxLength = 100
        TextBox10_4.Name = "TextBox10_4"
        TextBox10_4.Size = New System.Drawing.Size(514, 20)
        TextBox10_4.TabIndex = 81
        '
        'ButtonLookup10_3
        '
        ButtonLookup10_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ButtonLookup10_3.Location = New System.Drawing.Point(748, 150)
        ButtonLookup10_3.Name = "ButtonLookup10_3"
        ButtonLookup10_3.Size = New System.Drawing.Size(22, 20)
        ButtonLookup10_3.TabIndex = 80
        ButtonLookup10_3.Text = ",,,"
        ButtonLookup10_3.UseVisualStyleBackColor = True
        '
        'TextBox10_3
        '
        TextBox10_3.Location = New System.Drawing.Point(228, 149)
        TextBox10_3.MaxLength = 100
        TextBox10_3.Name = "TextBox10_3"
        TextBox10_3.Size = New System.Drawing.Size(514, 20)
        TextBox10_3.TabIndex = 79
        '
        'ButtonLookup10_2
        '
        ButtonLookup10_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ButtonLookup10_2.Location = New System.Drawing.Point(748, 124)
        ButtonLookup10_2.Name = "ButtonLookup10_2"
        ButtonLookup10_2.Size = New System.Drawing.Size(22, 20)
        ButtonLookup10_2.TabIndex = 78
        ButtonLookup10_2.Text = ",,,"
        ButtonLookup10_2.UseVisualStyleBackColor = True
        '
        'TextBox10_2
        '
        TextBox10_2.Location = New System.Drawing.Point(228, 123)
        TextBox10_2.MaxLength = 100
        TextBox10_2.Name = "TextBox10_2"
        TextBox10_2.Size = New System.Drawing.Size(514, 20)
        TextBox10_2.TabIndex = 77
        '
        'ButtonLookup10_1
        '
        ButtonLookup10_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ButtonLookup10_1.Location = New System.Drawing.Point(748, 97)
        ButtonLookup10_1.Name = "ButtonLookup10_1"
        ButtonLookup10_1.Size = New System.Drawing.Size(22, 20)
        ButtonLookup10_1.TabIndex = 76
        ButtonLookup10_1.Text = ",,,"
        ButtonLookup10_1.UseVisualStyleBackColor = True
        '
        'TextBox10_1
        '
        TextBox10_1.Location = New System.Drawing.Point(228, 96)
        TextBox10_1.MaxLength = 100
        TextBox10_1.Name = "TextBox10_1"
        TextBox10_1.Size = New System.Drawing.Size(514, 20)
        TextBox10_1.TabIndex = 75
        '
        'ButtonLookup10_0
        '
        ButtonLookup10_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ButtonLookup10_0.Location = New System.Drawing.Point(748, 71)
        ButtonLookup10_0.Name = "ButtonLookup10_0"
        ButtonLookup10_0.Size = New System.Drawing.Size(22, 20)
        ButtonLookup10_0.TabIndex = 74
        ButtonLookup10_0.Text = ",,,"
        ButtonLookup10_0.UseVisualStyleBackColor = True
        '
        'TextBox10_0
        '
        TextBox10_0.Location = New System.Drawing.Point(228, 70)
        TextBox10_0.MaxLength = 100
        TextBox10_0.Name = "TextBox10_0"
        TextBox10_0.Size = New System.Drawing.Size(514, 20)
        TextBox10_0.TabIndex = 72
        '
        'Label10_0
        '
        Label10_0.AutoSize = True
        Label10_0.Location = New System.Drawing.Point(8, 73)
        Label10_0.Name = "Label10_0"
        Label10_0.Size = New System.Drawing.Size(55, 13)
        Label10_0.TabIndex = 73
        Label10_0.Text = "Alterazioni"
        '
        'CheckBox10_2
        '
        CheckBox10_2.AutoSize = True
        CheckBox10_2.Location = New System.Drawing.Point(8, 52)
        CheckBox10_2.Name = "CheckBox10_2"
        CheckBox10_2.Size = New System.Drawing.Size(160, 17)
        CheckBox10_2.TabIndex = 71
        CheckBox10_2.Text = "Ritmo dorso-lombare alterato"
        CheckBox10_2.UseVisualStyleBackColor = True
        '
        'CheckBox10_1
        '
        CheckBox10_1.AutoSize = True
        CheckBox10_1.Location = New System.Drawing.Point(8, 29)
        CheckBox10_1.Name = "CheckBox10_1"
        CheckBox10_1.Size = New System.Drawing.Size(137, 17)
        CheckBox10_1.TabIndex = 70
        CheckBox10_1.Text = "Apofisi vertebrali dolenti"
        CheckBox10_1.UseVisualStyleBackColor = True
        '
        'CheckBox10_0
        '
        CheckBox10_0.AutoSize = True
        CheckBox10_0.Location = New System.Drawing.Point(8, 6)
        CheckBox10_0.Name = "CheckBox10_0"
        CheckBox10_0.Size = New System.Drawing.Size(193, 17)
        CheckBox10_0.TabIndex = 18
        CheckBox10_0.Text = "Muscolatura paravertebrale dolente"
        CheckBox10_0.UseVisualStyleBackColor = True
        '
        'TabPage11
        '
        TabPage11.AutoScroll = True
        TabPage11.Controls.Add(GroupBox11_3)
        TabPage11.Controls.Add(GroupBox11_2)
        TabPage11.Controls.Add(GroupBox11_1)
        TabPage11.Controls.Add(GroupBox11_0)
        TabPage11.Location = New System.Drawing.Point(4, 22)
        TabPage11.Name = "TabPage11"
        TabPage11.Size = New System.Drawing.Size(795, 528)
        TabPage11.TabIndex = 10
        TabPage11.Text = "EQ_11"
        TabPage11.UseVisualStyleBackColor = True
        '
        'GroupBox11_3
        '
        GroupBox11_3.Controls.Add(Label11_22)
        GroupBox11_3.Controls.Add(ButtonLookup11_33)
        GroupBox11_3.Controls.Add(TextBox11_33)
        GroupBox11_3.Controls.Add(Label11_21)
        GroupBox11_3.Controls.Add(ButtonLookup11_32)
        GroupBox11_3.Controls.Add(TextBox11_32)
        GroupBox11_3.Controls.Add(Label11_20)
        GroupBox11_3.Controls.Add(ButtonLookup11_31)
        GroupBox11_3.Controls.Add(TextBox11_31)
        GroupBox11_3.Controls.Add(Label11_19)
        GroupBox11_3.Controls.Add(ButtonLookup11_30)
        GroupBox11_3.Controls.Add(TextBox11_30)
        GroupBox11_3.Controls.Add(Label11_18)
        GroupBox11_3.Controls.Add(ButtonLookup11_29)
        GroupBox11_3.Controls.Add(TextBox11_29)
        GroupBox11_3.Controls.Add(Label11_17)
        GroupBox11_3.Controls.Add(ButtonLookup11_28)
        GroupBox11_3.Controls.Add(TextBox11_28)
        GroupBox11_3.Controls.Add(ButtonLookup11_27)
        GroupBox11_3.Controls.Add(TextBox11_27)
        GroupBox11_3.Controls.Add(Label11_16)
        GroupBox11_3.Controls.Add(ButtonLookup11_26)
        GroupBox11_3.Controls.Add(TextBox11_26)
        GroupBox11_3.Location = New System.Drawing.Point(6, 529)
        GroupBox11_3.Name = "GroupBox11_3"
        GroupBox11_3.Size = New System.Drawing.Size(761, 212)
        GroupBox11_3.TabIndex = 110
        GroupBox11_3.TabStop = False
        GroupBox11_3.Text = "Test funzionali arti superiori"
        '
        'Label11_22
        '
        Label11_22.AutoSize = True
        Label11_22.Location = New System.Drawing.Point(6, 180)
        Label11_22.Name = "Label11_22"
        Label11_22.Size = New System.Drawing.Size(57, 13)
        Label11_22.TabIndex = 109
        Label11_22.Text = "Finkelstein"
        '
        'ButtonLookup11_33
        '
        ButtonLookup11_33.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ButtonLookup11_33.Location = New System.Drawing.Point(413, 177)
        ButtonLookup11_33.Name = "ButtonLookup11_33"
        ButtonLookup11_33.Size = New System.Drawing.Size(22, 20)
        ButtonLookup11_33.TabIndex = 108
        ButtonLookup11_33.Text = ",,,"
        ButtonLookup11_33.UseVisualStyleBackColor = True
        '
        'TextBox11_33
        '
        TextBox11_33.Location = New System.Drawing.Point(127, 177)
        TextBox11_33.MaxLength = 100
        TextBox11_33.Name = "TextBox11_33"
        TextBox11_33.Size = New System.Drawing.Size(280, 20)
        TextBox11_33.TabIndex = 107
        '
        'Label11_21
        '
        Label11_21.AutoSize = True
        Label11_21.Location = New System.Drawing.Point(6, 154)
        Label11_21.Name = "Label11_21"
        Label11_21.Size = New System.Drawing.Size(67, 13)
        Label11_21.TabIndex = 106
        Label11_21.Text = "Dito a scatto"
        '
        'ButtonLookup11_32
        '
        ButtonLookup11_32.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ButtonLookup11_32.Location = New System.Drawing.Point(413, 152)
        ButtonLookup11_32.Name = "ButtonLookup11_32"
        ButtonLookup11_32.Size = New System.Drawing.Size(22, 20)
        ButtonLookup11_32.TabIndex = 105
        ButtonLookup11_32.Text = ",,,"
        ButtonLookup11_32.UseVisualStyleBackColor = True
        '
        'TextBox11_32
        '
        TextBox11_32.Location = New System.Drawing.Point(127, 151)
        TextBox11_32.MaxLength = 100
        TextBox11_32.Name = "TextBox11_32"
        TextBox11_32.Size = New System.Drawing.Size(280, 20)
        TextBox11_32.TabIndex = 104
        '
        'Label11_20
        '
        Label11_20.AutoSize = True
        Label11_20.Location = New System.Drawing.Point(6, 128)
        Label11_20.Name = "Label11_20"
        Label11_20.Size = New System.Drawing.Size(84, 13)
        Label11_20.TabIndex = 103
        Label11_20.Text = "Test epicondilite"
        '
        'ButtonLookup11_31
        '
        ButtonLookup11_31.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ButtonLookup11_31.Location = New System.Drawing.Point(413, 126)
        ButtonLookup11_31.Name = "ButtonLookup11_31"
        ButtonLookup11_31.Size = New System.Drawing.Size(22, 20)
        ButtonLookup11_31.TabIndex = 102
        ButtonLookup11_31.Text = ",,,"
        ButtonLookup11_31.UseVisualStyleBackColor = True
        '
        'TextBox11_31
        '
        TextBox11_31.Location = New System.Drawing.Point(127, 125)
        TextBox11_31.MaxLength = 100
        TextBox11_31.Name = "TextBox11_31"
        TextBox11_31.Size = New System.Drawing.Size(280, 20)
        TextBox11_31.TabIndex = 101
        '
        'Label11_19
        '
        Label11_19.AutoSize = True
        Label11_19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label11_19.Location = New System.Drawing.Point(8, 101)
        Label11_19.Name = "Label11_19"
        Label11_19.Size = New System.Drawing.Size(87, 13)
        Label11_19.TabIndex = 100
        Label11_19.Text = "Test di pressione"
        '
        'ButtonLookup11_30
        '
        ButtonLookup11_30.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ButtonLookup11_30.Location = New System.Drawing.Point(736, 72)
        ButtonLookup11_30.Name = "ButtonLookup11_30"
        ButtonLookup11_30.Size = New System.Drawing.Size(22, 20)
        ButtonLookup11_30.TabIndex = 99
        ButtonLookup11_30.Text = ",,,"
        ButtonLookup11_30.UseVisualStyleBackColor = True
        '
        'TextBox11_30
        '
        TextBox11_30.Location = New System.Drawing.Point(450, 71)
        TextBox11_30.MaxLength = 100
        TextBox11_30.Name = "TextBox11_30"
        TextBox11_30.Size = New System.Drawing.Size(280, 20)
        TextBox11_30.TabIndex = 98
        '
        'Label11_18
        '
        Label11_18.AutoSize = True
        Label11_18.Location = New System.Drawing.Point(6, 74)
        Label11_18.Name = "Label11_18"
        Label11_18.Size = New System.Drawing.Size(60, 13)
        Label11_18.TabIndex = 97
        Label11_18.Text = "Phalen test"
        '
        'ButtonLookup11_29
        '
        ButtonLookup11_29.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ButtonLookup11_29.Location = New System.Drawing.Point(413, 72)
        ButtonLookup11_29.Name = "ButtonLookup11_29"
        ButtonLookup11_29.Size = New System.Drawing.Size(22, 20)
        ButtonLookup11_29.TabIndex = 96
        ButtonLookup11_29.Text = ",,,"
        ButtonLookup11_29.UseVisualStyleBackColor = True
        '
        'TextBox11_29
        '
        TextBox11_29.Location = New System.Drawing.Point(127, 71)
        TextBox11_29.MaxLength = 100
        TextBox11_29.Name = "TextBox11_29"
        TextBox11_29.Size = New System.Drawing.Size(280, 20)
        TextBox11_29.TabIndex = 95
        '
        'Label11_17
        '
        Label11_17.AutoSize = True
        Label11_17.Location = New System.Drawing.Point(6, 48)
        Label11_17.Name = "Label11_17"
        Label11_17.Size = New System.Drawing.Size(97, 13)
        Label11_17.TabIndex = 94
        Label11_17.Text = "Test del candeliere"
        '
        'ButtonLookup11_28
        '
        ButtonLookup11_28.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ButtonLookup11_28.Location = New System.Drawing.Point(413, 46)
        ButtonLookup11_28.Name = "ButtonLookup11_28"
        ButtonLookup11_28.Size = New System.Drawing.Size(22, 20)
        ButtonLookup11_28.TabIndex = 93
        ButtonLookup11_28.Text = ",,,"
        ButtonLookup11_28.UseVisualStyleBackColor = True
        '
        'TextBox11_28
        '
        TextBox11_28.Location = New System.Drawing.Point(127, 45)
        TextBox11_28.MaxLength = 100
        TextBox11_28.Name = "TextBox11_28"
        TextBox11_28.Size = New System.Drawing.Size(280, 20)
        TextBox11_28.TabIndex = 92
        '
        'ButtonLookup11_27
        '
        ButtonLookup11_27.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ButtonLookup11_27.Location = New System.Drawing.Point(736, 20)
        ButtonLookup11_27.Name = "ButtonLookup11_27"
        ButtonLookup11_27.Size = New System.Drawing.Size(22, 20)
        ButtonLookup11_27.TabIndex = 91
        ButtonLookup11_27.Text = ",,,"
        ButtonLookup11_27.UseVisualStyleBackColor = True
        '
        'TextBox11_27
        '
        TextBox11_27.Location = New System.Drawing.Point(450, 19)
        TextBox11_27.MaxLength = 100
        TextBox11_27.Name = "TextBox11_27"
        TextBox11_27.Size = New System.Drawing.Size(280, 20)
        TextBox11_27.TabIndex = 90
        '
        'Label11_16
        '
        Label11_16.AutoSize = True
        Label11_16.Location = New System.Drawing.Point(6, 22)
        Label11_16.Name = "Label11_16"
        Label11_16.Size = New System.Drawing.Size(95, 13)
        Label11_16.TabIndex = 89
        Label11_16.Text = "Test di stancabilità"
        '
        'ButtonLookup11_26
        '
        ButtonLookup11_26.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ButtonLookup11_26.Location = New System.Drawing.Point(413, 20)
        ButtonLookup11_26.Name = "ButtonLookup11_26"
        ButtonLookup11_26.Size = New System.Drawing.Size(22, 20)
        ButtonLookup11_26.TabIndex = 88
        ButtonLookup11_26.Text = ",,,"
        ButtonLookup11_26.UseVisualStyleBackColor = True
        '
        'TextBox11_26
        '
        TextBox11_26.Location = New System.Drawing.Point(127, 19)
        TextBox11_26.MaxLength = 100
        TextBox11_26.Name = "TextBox11_26"
        TextBox11_26.Size = New System.Drawing.Size(280, 20)
        TextBox11_26.TabIndex = 87
        '
        'GroupBox11_2
        '
        GroupBox11_2.Controls.Add(ButtonLookup11_25)
        GroupBox11_2.Controls.Add(TextBox11_25)
        GroupBox11_2.Controls.Add(Label11_15)
        GroupBox11_2.Controls.Add(ButtonLookup11_24)
        GroupBox11_2.Controls.Add(TextBox11_24)
        GroupBox11_2.Controls.Add(ButtonLookup11_23)
        GroupBox11_2.Controls.Add(TextBox11_23)
        GroupBox11_2.Controls.Add(Label11_14)
        GroupBox11_2.Controls.Add(ButtonLookup11_22)
        GroupBox11_2.Controls.Add(TextBox11_22)
        GroupBox11_2.Controls.Add(ButtonLookup11_21)
        GroupBox11_2.Controls.Add(TextBox11_21)
        GroupBox11_2.Controls.Add(Label11_13)
        GroupBox11_2.Controls.Add(ButtonLookup11_20)
        GroupBox11_2.Controls.Add(TextBox11_20)
        GroupBox11_2.Controls.Add(ButtonLookup11_19)
        GroupBox11_2.Controls.Add(TextBox11_19)
        GroupBox11_2.Controls.Add(Label11_12)
        GroupBox11_2.Controls.Add(ButtonLookup11_18)
        GroupBox11_2.Controls.Add(TextBox11_18)
        GroupBox11_2.Controls.Add(Label11_11)
        GroupBox11_2.Controls.Add(ButtonLookup11_17)
        GroupBox11_2.Controls.Add(TextBox11_17)
        GroupBox11_2.Location = New System.Drawing.Point(6, 368)
        GroupBox11_2.Name = "GroupBox11_2"
        GroupBox11_2.Size = New System.Drawing.Size(762, 155)
        GroupBox11_2.TabIndex = 2
        GroupBox11_2.TabStop = False
        GroupBox11_2.Text = "Artcolazione radio-carpica"
        '
        'ButtonLookup11_25
        '
        ButtonLookup11_25.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ButtonLookup11_25.Location = New System.Drawing.Point(736, 123)
        ButtonLookup11_25.Name = "ButtonLookup11_25"
        ButtonLookup11_25.Size = New System.Drawing.Size(22, 20)
        ButtonLookup11_25.TabIndex = 104
        ButtonLookup11_25.Text = ",,,"
        ButtonLookup11_25.UseVisualStyleBackColor = True
        '
        'TextBox11_25
        '
        TextBox11_25.Location = New System.Drawing.Point(450, 122)
        TextBox11_25.MaxLength = 100
        TextBox11_25.Name = "TextBox11_25"
        TextBox11_25.Size = New System.Drawing.Size(280, 20)
        TextBox11_25.TabIndex = 103
        '
        'Label11_15
        '
        Label11_15.AutoSize = True
        Label11_15.Location = New System.Drawing.Point(6, 125)
        Label11_15.Name = "Label11_15"
        Label11_15.Size = New System.Drawing.Size(100, 13)
        Label11_15.TabIndex = 102
        Label11_15.Text = "Inclinazione laterale"
        '
        'ButtonLookup11_24
        '
        ButtonLookup11_24.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ButtonLookup11_24.Location = New System.Drawing.Point(413, 123)
        ButtonLookup11_24.Name = "ButtonLookup11_24"
        ButtonLookup11_24.Size = New System.Drawing.Size(22, 20)
        ButtonLookup11_24.TabIndex = 101
        ButtonLookup11_24.Text = ",,,"
        ButtonLookup11_24.UseVisualStyleBackColor = True
        '
        'TextBox11_24
        '
        TextBox11_24.Location = New System.Drawing.Point(127, 122)
        TextBox11_24.MaxLength = 100
        TextBox11_24.Name = "TextBox11_24"
        TextBox11_24.Size = New System.Drawing.Size(280, 20)
        TextBox11_24.TabIndex = 100
        '
        'ButtonLookup11_23
        '
        ButtonLookup11_23.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ButtonLookup11_23.Location = New System.Drawing.Point(736, 97)
        ButtonLookup11_23.Name = "ButtonLookup11_23"
        ButtonLookup11_23.Size = New System.Drawing.Size(22, 20)
        ButtonLookup11_23.TabIndex = 99
        ButtonLookup11_23.Text = ",,,"
        ButtonLookup11_23.UseVisualStyleBackColor = True
        '
        'TextBox11_23
        '
        TextBox11_23.Location = New System.Drawing.Point(450, 96)
        TextBox11_23.MaxLength = 100
        TextBox11_23.Name = "TextBox11_23"
        TextBox11_23.Size = New System.Drawing.Size(280, 20)
        TextBox11_23.TabIndex = 98
        '
        'Label11_14
        '
        Label11_14.AutoSize = True
        Label11_14.Location = New System.Drawing.Point(6, 99)
        Label11_14.Name = "Label11_14"
        Label11_14.Size = New System.Drawing.Size(51, 13)
        Label11_14.TabIndex = 97
        Label11_14.Text = "Flessione"
        '
        'ButtonLookup11_22
        '
        ButtonLookup11_22.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ButtonLookup11_22.Location = New System.Drawing.Point(413, 97)
        ButtonLookup11_22.Name = "ButtonLookup11_22"
        ButtonLookup11_22.Size = New System.Drawing.Size(22, 20)
        ButtonLookup11_22.TabIndex = 96
        ButtonLookup11_22.Text = ",,,"
        ButtonLookup11_22.UseVisualStyleBackColor = True
        '
        'TextBox11_22
        '
        TextBox11_22.Location = New System.Drawing.Point(127, 96)
        TextBox11_22.MaxLength = 100
        TextBox11_22.Name = "TextBox11_22"
        TextBox11_22.Size = New System.Drawing.Size(280, 20)
        TextBox11_22.TabIndex = 95
        '
        'ButtonLookup11_21
        '
        ButtonLookup11_21.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ButtonLookup11_21.Location = New System.Drawing.Point(736, 71)
        ButtonLookup11_21.Name = "ButtonLookup11_21"
        ButtonLookup11_21.Size = New System.Drawing.Size(22, 20)
        ButtonLookup11_21.TabIndex = 94
        ButtonLookup11_21.Text = ",,,"
        ButtonLookup11_21.UseVisualStyleBackColor = True
        '
        'TextBox11_21
        '
        TextBox11_21.Location = New System.Drawing.Point(450, 70)
        TextBox11_21.MaxLength = 100
        TextBox11_21.Name = "TextBox11_21"
        TextBox11_21.Size = New System.Drawing.Size(280, 20)
        TextBox11_21.TabIndex = 93
        '
        'Label11_13
        '
        Label11_13.AutoSize = True
        Label11_13.Location = New System.Drawing.Point(6, 73)
        Label11_13.Name = "Label11_13"
        Label11_13.Size = New System.Drawing.Size(59, 13)
        Label11_13.TabIndex = 92
        Label11_13.Text = "Estensione"
        '
        'ButtonLookup11_20
        '
        ButtonLookup11_20.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ButtonLookup11_20.Location = New System.Drawing.Point(413, 71)
        ButtonLookup11_20.Name = "ButtonLookup11_20"
        ButtonLookup11_20.Size = New System.Drawing.Size(22, 20)
        ButtonLookup11_20.TabIndex = 91
        ButtonLookup11_20.Text = ",,,"
        ButtonLookup11_20.UseVisualStyleBackColor = True
        '
        'TextBox11_20
        '
        TextBox11_20.Location = New System.Drawing.Point(127, 70)
        TextBox11_20.MaxLength = 100
        TextBox11_20.Name = "TextBox11_20"
        TextBox11_20.Size = New System.Drawing.Size(280, 20)
        TextBox11_20.TabIndex = 90
        '
        'ButtonLookup11_19
        '
        ButtonLookup11_19.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ButtonLookup11_19.Location = New System.Drawing.Point(736, 45)
        ButtonLookup11_19.Name = "ButtonLookup11_19"
        ButtonLookup11_19.Size = New System.Drawing.Size(22, 20)
        ButtonLookup11_19.TabIndex = 89
        ButtonLookup11_19.Text = ",,,"
        ButtonLookup11_19.UseVisualStyleBackColor = True
        '
        'TextBox11_19
        '
        TextBox11_19.Location = New System.Drawing.Point(450, 44)
        TextBox11_19.MaxLength = 100
        TextBox11_19.Name = "TextBox11_19"
        TextBox11_19.Size = New System.Drawing.Size(280, 20)
        TextBox11_19.TabIndex = 88
        '
        'Label11_12
        '
        Label11_12.AutoSize = True
        Label11_12.Location = New System.Drawing.Point(6, 47)
        Label11_12.Name = "Label11_12"
        Label11_12.Size = New System.Drawing.Size(59, 13)
        Label11_12.TabIndex = 87
        Label11_12.Text = "Palpazione"
        '
        'ButtonLookup11_18
        '
        ButtonLookup11_18.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ButtonLookup11_18.Location = New System.Drawing.Point(413, 45)
        ButtonLookup11_18.Name = "ButtonLookup11_18"
        ButtonLookup11_18.Size = New System.Drawing.Size(22, 20)
        ButtonLookup11_18.TabIndex = 86
        ButtonLookup11_18.Text = ",,,"
        ButtonLookup11_18.UseVisualStyleBackColor = True
        '
        'TextBox11_18
        '
        TextBox11_18.Location = New System.Drawing.Point(127, 44)
        TextBox11_18.MaxLength = 100
        TextBox11_18.Name = "TextBox11_18"
        TextBox11_18.Size = New System.Drawing.Size(280, 20)
        TextBox11_18.TabIndex = 85
        '
        'Label11_11
        '
        Label11_11.AutoSize = True
        Label11_11.Location = New System.Drawing.Point(6, 22)
        Label11_11.Name = "Label11_11"
        Label11_11.Size = New System.Drawing.Size(52, 13)
        Label11_11.TabIndex = 84
        Label11_11.Text = "Ispezione"
        '
        'ButtonLookup11_17
        '
        ButtonLookup11_17.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ButtonLookup11_17.Location = New System.Drawing.Point(413, 20)
        ButtonLookup11_17.Name = "ButtonLookup11_17"
        ButtonLookup11_17.Size = New System.Drawing.Size(22, 20)
        ButtonLookup11_17.TabIndex = 83
        ButtonLookup11_17.Text = ",,,"
        ButtonLookup11_17.UseVisualStyleBackColor = True
        '
        'TextBox11_17
        '
        TextBox11_17.Location = New System.Drawing.Point(127, 19)
        TextBox11_17.MaxLength = 100
        TextBox11_17.Name = "TextBox11_17"
        TextBox11_17.Size = New System.Drawing.Size(280, 20)
        TextBox11_17.TabIndex = 82
        '
        'GroupBox11_1
        '
        GroupBox11_1.Controls.Add(ButtonLookup11_16)
        GroupBox11_1.Controls.Add(TextBox11_16)
        GroupBox11_1.Controls.Add(Label11_10)
        GroupBox11_1.Controls.Add(ButtonLookup11_15)
        GroupBox11_1.Controls.Add(TextBox11_15)
        GroupBox11_1.Controls.Add(ButtonLookup11_14)
        GroupBox11_1.Controls.Add(TextBox11_14)
        GroupBox11_1.Controls.Add(Label11_9)
        GroupBox11_1.Controls.Add(ButtonLookup11_13)
        GroupBox11_1.Controls.Add(TextBox11_13)
        GroupBox11_1.Controls.Add(ButtonLookup11_12)
        GroupBox11_1.Controls.Add(TextBox11_12)
        GroupBox11_1.Controls.Add(Label11_8)
        GroupBox11_1.Controls.Add(ButtonLookup11_11)
        GroupBox11_1.Controls.Add(TextBox11_11)
        GroupBox11_1.Controls.Add(ButtonLookup11_10)
        GroupBox11_1.Controls.Add(TextBox11_10)
        GroupBox11_1.Controls.Add(Label11_7)
        GroupBox11_1.Controls.Add(ButtonLookup11_9)
        GroupBox11_1.Controls.Add(TextBox11_9)
        GroupBox11_1.Controls.Add(ButtonLookup11_8)
        GroupBox11_1.Controls.Add(TextBox11_8)
        GroupBox11_1.Controls.Add(Label11_6)
        GroupBox11_1.Controls.Add(ButtonLookup11_7)
        GroupBox11_1.Controls.Add(TextBox11_7)
        GroupBox11_1.Controls.Add(Label11_5)
        GroupBox11_1.Controls.Add(ButtonLookup11_6)
        GroupBox11_1.Controls.Add(TextBox11_6)
        GroupBox11_1.Location = New System.Drawing.Point(8, 181)
        GroupBox11_1.Name = "GroupBox11_1"
        GroupBox11_1.Size = New System.Drawing.Size(762, 181)
        GroupBox11_1.TabIndex = 1
        GroupBox11_1.TabStop = False
        GroupBox11_1.Text = "Artcolazione del gomito"
        '
        'ButtonLookup11_16
        '
        ButtonLookup11_16.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ButtonLookup11_16.Location = New System.Drawing.Point(736, 149)
        ButtonLookup11_16.Name = "ButtonLookup11_16"
        ButtonLookup11_16.Size = New System.Drawing.Size(22, 20)
        ButtonLookup11_16.TabIndex = 109
        ButtonLookup11_16.Text = ",,,"
        ButtonLookup11_16.UseVisualStyleBackColor = True
        '
        'TextBox11_16
        '
        TextBox11_16.Location = New System.Drawing.Point(450, 148)
        TextBox11_16.MaxLength = 100
        TextBox11_16.Name = "TextBox11_16"
        TextBox11_16.Size = New System.Drawing.Size(280, 20)
        TextBox11_16.TabIndex = 108
        '
        'Label11_10
        '
        Label11_10.AutoSize = True
        Label11_10.Location = New System.Drawing.Point(6, 151)
        Label11_10.Name = "Label11_10"
        Label11_10.Size = New System.Drawing.Size(65, 13)
        Label11_10.TabIndex = 107
        Label11_10.Text = "Supinazione"
        '
        'ButtonLookup11_15
        '
        ButtonLookup11_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ButtonLookup11_15.Location = New System.Drawing.Point(413, 149)
        ButtonLookup11_15.Name = "ButtonLookup11_15"
        ButtonLookup11_15.Size = New System.Drawing.Size(22, 20)
        ButtonLookup11_15.TabIndex = 106
        ButtonLookup11_15.Text = ",,,"
        ButtonLookup11_15.UseVisualStyleBackColor = True
        '
        'TextBox11_15
        '
        TextBox11_15.Location = New System.Drawing.Point(127, 148)
        TextBox11_15.MaxLength = 100
        TextBox11_15.Name = "TextBox11_15"
        TextBox11_15.Size = New System.Drawing.Size(280, 20)
        TextBox11_15.TabIndex = 105
        '
        'ButtonLookup11_14
        '
        ButtonLookup11_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ButtonLookup11_14.Location = New System.Drawing.Point(736, 123)
        ButtonLookup11_14.Name = "ButtonLookup11_14"
        ButtonLookup11_14.Size = New System.Drawing.Size(22, 20)
        ButtonLookup11_14.TabIndex = 104
        ButtonLookup11_14.Text = ",,,"
        ButtonLookup11_14.UseVisualStyleBackColor = True
        '
        'TextBox11_14
        '
        TextBox11_14.Location = New System.Drawing.Point(450, 122)
        TextBox11_14.MaxLength = 100
        TextBox11_14.Name = "TextBox11_14"
        TextBox11_14.Size = New System.Drawing.Size(280, 20)
        TextBox11_14.TabIndex = 103
        '
        'Label11_9
        '
        Label11_9.AutoSize = True
        Label11_9.Location = New System.Drawing.Point(6, 125)
        Label11_9.Name = "Label11_9"
        Label11_9.Size = New System.Drawing.Size(60, 13)
        Label11_9.TabIndex = 102
        Label11_9.Text = "Pronazione"
        '
        'ButtonLookup11_13
        '
        ButtonLookup11_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ButtonLookup11_13.Location = New System.Drawing.Point(413, 123)
        ButtonLookup11_13.Name = "ButtonLookup11_13"
        ButtonLookup11_13.Size = New System.Drawing.Size(22, 20)
        ButtonLookup11_13.TabIndex = 101
        ButtonLookup11_13.Text = ",,,"
        ButtonLookup11_13.UseVisualStyleBackColor = True
        '
        'TextBox11_13
        '
        TextBox11_13.Location = New System.Drawing.Point(127, 122)
        TextBox11_13.MaxLength = 100
        TextBox11_13.Name = "TextBox11_13"
        TextBox11_13.Size = New System.Drawing.Size(280, 20)
        TextBox11_13.TabIndex = 100
        '
        'ButtonLookup11_12
        '
        ButtonLookup11_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ButtonLookup11_12.Location = New System.Drawing.Point(736, 97)
        ButtonLookup11_12.Name = "ButtonLookup11_12"
        ButtonLookup11_12.Size = New System.Drawing.Size(22, 20)
        ButtonLookup11_12.TabIndex = 99
        ButtonLookup11_12.Text = ",,,"
        ButtonLookup11_12.UseVisualStyleBackColor = True
        '
        'TextBox11_12
        '
        TextBox11_12.Location = New System.Drawing.Point(450, 96)
        TextBox11_12.MaxLength = 100
        TextBox11_12.Name = "TextBox11_12"
        TextBox11_12.Size = New System.Drawing.Size(280, 20)
        TextBox11_12.TabIndex = 98
        '
        'Label11_8
        '
        Label11_8.AutoSize = True
        Label11_8.Location = New System.Drawing.Point(6, 99)
        Label11_8.Name = "Label11_8"
        Label11_8.Size = New System.Drawing.Size(59, 13)
        Label11_8.TabIndex = 97
        Label11_8.Text = "Estensione"
        '
        'ButtonLookup11_11
        '
        ButtonLookup11_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ButtonLookup11_11.Location = New System.Drawing.Point(413, 97)
        ButtonLookup11_11.Name = "ButtonLookup11_11"
        ButtonLookup11_11.Size = New System.Drawing.Size(22, 20)
        ButtonLookup11_11.TabIndex = 96
        ButtonLookup11_11.Text = ",,,"
        ButtonLookup11_11.UseVisualStyleBackColor = True
    End Sub

End Class
