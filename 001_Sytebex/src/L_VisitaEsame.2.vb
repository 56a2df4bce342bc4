Partial Public Class L_VisitaEsame

    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponentPart5()
        '
        'TextBox13_2
        '
        Me.TextBox13_2.Size = New System.Drawing.Size(514, 20)
        Me.TextBox13_2.TabIndex = 55
        '
        'Label13_2
        '
        Me.Label13_2.AutoSize = True
        Me.Label13_2.Location = New System.Drawing.Point(8, 59)
        Me.Label13_2.Name = "Label13_2"
        Me.Label13_2.Size = New System.Drawing.Size(151, 13)
        Me.Label13_2.TabIndex = 56
        Me.Label13_2.Text = "Sottocute e pannicolo adiposo"
        '
        'ButtonLookup13_1
        '
        Me.ButtonLookup13_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup13_1.Location = New System.Drawing.Point(748, 30)
        Me.ButtonLookup13_1.Name = "ButtonLookup13_1"
        Me.ButtonLookup13_1.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup13_1.TabIndex = 54
        Me.ButtonLookup13_1.Text = ",,,"
        Me.ButtonLookup13_1.UseVisualStyleBackColor = True
        '
        'TextBox13_1
        '
        Me.TextBox13_1.Location = New System.Drawing.Point(228, 29)
        Me.TextBox13_1.MaxLength = 100
        Me.TextBox13_1.Name = "TextBox13_1"
        Me.TextBox13_1.Size = New System.Drawing.Size(514, 20)
        Me.TextBox13_1.TabIndex = 52
        '
        'Label13_1
        '
        Me.Label13_1.AutoSize = True
        Me.Label13_1.Location = New System.Drawing.Point(8, 32)
        Me.Label13_1.Name = "Label13_1"
        Me.Label13_1.Size = New System.Drawing.Size(82, 13)
        Me.Label13_1.TabIndex = 53
        Me.Label13_1.Text = "Annessi cutanei"
        '
        'ButtonLookup13_0
        '
        Me.ButtonLookup13_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup13_0.Location = New System.Drawing.Point(748, 4)
        Me.ButtonLookup13_0.Name = "ButtonLookup13_0"
        Me.ButtonLookup13_0.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup13_0.TabIndex = 51
        Me.ButtonLookup13_0.Text = ",,,"
        Me.ButtonLookup13_0.UseVisualStyleBackColor = True
        '
        'TextBox13_0
        '
        Me.TextBox13_0.Location = New System.Drawing.Point(228, 3)
        Me.TextBox13_0.MaxLength = 100
        Me.TextBox13_0.Name = "TextBox13_0"
        Me.TextBox13_0.Size = New System.Drawing.Size(514, 20)
        Me.TextBox13_0.TabIndex = 49
        '
        'Label13_0
        '
        Me.Label13_0.AutoSize = True
        Me.Label13_0.Location = New System.Drawing.Point(8, 6)
        Me.Label13_0.Name = "Label13_0"
        Me.Label13_0.Size = New System.Drawing.Size(29, 13)
        Me.Label13_0.TabIndex = 50
        Me.Label13_0.Text = "Cute"
        '
        'TabPage14
        '
        Me.TabPage14.AutoScroll = True
        Me.TabPage14.Controls.Add(Me.TextBox14_4)
        Me.TabPage14.Controls.Add(Me.Label14_2)
        Me.TabPage14.Controls.Add(Me.TextBox14_3)
        Me.TabPage14.Controls.Add(Me.TextBox14_2)
        Me.TabPage14.Controls.Add(Me.Label14_1)
        Me.TabPage14.Controls.Add(Me.ButtonLookup14_1)
        Me.TabPage14.Controls.Add(Me.TextBox14_1)
        Me.TabPage14.Controls.Add(Me.ButtonLookup14_0)
        Me.TabPage14.Controls.Add(Me.TextBox14_0)
        Me.TabPage14.Controls.Add(Me.Label14_0)
        Me.TabPage14.Location = New System.Drawing.Point(4, 22)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Size = New System.Drawing.Size(795, 528)
        Me.TabPage14.TabIndex = 13
        Me.TabPage14.Text = "EQ_14"
        Me.TabPage14.UseVisualStyleBackColor = True
        '
        'TextBox14_4
        '
        Me.TextBox14_4.Location = New System.Drawing.Point(228, 107)
        Me.TextBox14_4.MaxLength = 100
        Me.TextBox14_4.Name = "TextBox14_4"
        Me.TextBox14_4.Size = New System.Drawing.Size(514, 20)
        Me.TextBox14_4.TabIndex = 87
        '
        'Label14_2
        '
        Me.Label14_2.AutoSize = True
        Me.Label14_2.Location = New System.Drawing.Point(8, 110)
        Me.Label14_2.Name = "Label14_2"
        Me.Label14_2.Size = New System.Drawing.Size(30, 13)
        Me.Label14_2.TabIndex = 88
        Me.Label14_2.Text = "Note"
        '
        'TextBox14_3
        '
        Me.TextBox14_3.Location = New System.Drawing.Point(228, 81)
        Me.TextBox14_3.MaxLength = 100
        Me.TextBox14_3.Name = "TextBox14_3"
        Me.TextBox14_3.Size = New System.Drawing.Size(514, 20)
        Me.TextBox14_3.TabIndex = 84
        '
        'TextBox14_2
        '
        Me.TextBox14_2.Location = New System.Drawing.Point(228, 55)
        Me.TextBox14_2.MaxLength = 100
        Me.TextBox14_2.Name = "TextBox14_2"
        Me.TextBox14_2.Size = New System.Drawing.Size(514, 20)
        Me.TextBox14_2.TabIndex = 82
        '
        'Label14_1
        '
        Me.Label14_1.AutoSize = True
        Me.Label14_1.Location = New System.Drawing.Point(8, 58)
        Me.Label14_1.Name = "Label14_1"
        Me.Label14_1.Size = New System.Drawing.Size(112, 13)
        Me.Label14_1.TabIndex = 83
        Me.Label14_1.Text = "Altri organi ed apparati"
        '
        'ButtonLookup14_1
        '
        Me.ButtonLookup14_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup14_1.Location = New System.Drawing.Point(748, 30)
        Me.ButtonLookup14_1.Name = "ButtonLookup14_1"
        Me.ButtonLookup14_1.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup14_1.TabIndex = 81
        Me.ButtonLookup14_1.Text = ",,,"
        Me.ButtonLookup14_1.UseVisualStyleBackColor = True
        '
        'TextBox14_1
        '
        Me.TextBox14_1.Location = New System.Drawing.Point(228, 29)
        Me.TextBox14_1.MaxLength = 100
        Me.TextBox14_1.Name = "TextBox14_1"
        Me.TextBox14_1.Size = New System.Drawing.Size(514, 20)
        Me.TextBox14_1.TabIndex = 80
        '
        'ButtonLookup14_0
        '
        Me.ButtonLookup14_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup14_0.Location = New System.Drawing.Point(748, 4)
        Me.ButtonLookup14_0.Name = "ButtonLookup14_0"
        Me.ButtonLookup14_0.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup14_0.TabIndex = 79
        Me.ButtonLookup14_0.Text = ",,,"
        Me.ButtonLookup14_0.UseVisualStyleBackColor = True
        '
        'TextBox14_0
        '
        Me.TextBox14_0.Location = New System.Drawing.Point(228, 3)
        Me.TextBox14_0.MaxLength = 100
        Me.TextBox14_0.Name = "TextBox14_0"
        Me.TextBox14_0.Size = New System.Drawing.Size(514, 20)
        Me.TextBox14_0.TabIndex = 77
        '
        'Label14_0
        '
        Me.Label14_0.AutoSize = True
        Me.Label14_0.Location = New System.Drawing.Point(8, 6)
        Me.Label14_0.Name = "Label14_0"
        Me.Label14_0.Size = New System.Drawing.Size(55, 13)
        Me.Label14_0.TabIndex = 78
        Me.Label14_0.Text = "Alterazioni"
        '
        'TabPage15
        '
        Me.TabPage15.AutoScroll = True
        Me.TabPage15.Controls.Add(Me.TextBox15_4)
        Me.TabPage15.Controls.Add(Me.Label15_11)
        Me.TabPage15.Controls.Add(Me.TextBox15_12)
        Me.TabPage15.Controls.Add(Me.Label15_10)
        Me.TabPage15.Controls.Add(Me.TextBox15_11)
        Me.TabPage15.Controls.Add(Me.Label15_9)
        Me.TabPage15.Controls.Add(Me.GroupBox15_3)
        Me.TabPage15.Controls.Add(Me.GroupBox15_2)
        Me.TabPage15.Controls.Add(Me.GroupBox15_1)
        Me.TabPage15.Controls.Add(Me.GroupBox15_0)
        Me.TabPage15.Location = New System.Drawing.Point(4, 22)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Size = New System.Drawing.Size(795, 528)
        Me.TabPage15.TabIndex = 14
        Me.TabPage15.Text = "EQ_15"
        Me.TabPage15.UseVisualStyleBackColor = True
        '
        'TextBox15_4
        '
        Me.TextBox15_4.Location = New System.Drawing.Point(223, 369)
        Me.TextBox15_4.MaxLength = 100
        Me.TextBox15_4.Name = "TextBox15_4"
        Me.TextBox15_4.Size = New System.Drawing.Size(514, 20)
        Me.TextBox15_4.TabIndex = 6
        '
        'Label15_11
        '
        Me.Label15_11.AutoSize = True
        Me.Label15_11.Location = New System.Drawing.Point(3, 372)
        Me.Label15_11.Name = "Label15_11"
        Me.Label15_11.Size = New System.Drawing.Size(30, 13)
        Me.Label15_11.TabIndex = 79
        Me.Label15_11.Text = "Note"
        '
        'TextBox15_12
        '
        Me.TextBox15_12.Location = New System.Drawing.Point(223, 343)
        Me.TextBox15_12.MaxLength = 100
        Me.TextBox15_12.Name = "TextBox15_12"
        Me.TextBox15_12.Size = New System.Drawing.Size(514, 20)
        Me.TextBox15_12.TabIndex = 5
        '
        'Label15_10
        '
        Me.Label15_10.AutoSize = True
        Me.Label15_10.Location = New System.Drawing.Point(3, 346)
        Me.Label15_10.Name = "Label15_10"
        Me.Label15_10.Size = New System.Drawing.Size(55, 13)
        Me.Label15_10.TabIndex = 77
        Me.Label15_10.Text = "Otoscopia"
        '
        'TextBox15_11
        '
        Me.TextBox15_11.Location = New System.Drawing.Point(223, 317)
        Me.TextBox15_11.MaxLength = 100
        Me.TextBox15_11.Name = "TextBox15_11"
        Me.TextBox15_11.Size = New System.Drawing.Size(514, 20)
        Me.TextBox15_11.TabIndex = 4
        '
        'Label15_9
        '
        Me.Label15_9.AutoSize = True
        Me.Label15_9.Location = New System.Drawing.Point(3, 320)
        Me.Label15_9.Name = "Label15_9"
        Me.Label15_9.Size = New System.Drawing.Size(108, 13)
        Me.Label15_9.TabIndex = 75
        Me.Label15_9.Text = "Discriminazione colori"
        '
        'GroupBox15_3
        '
        Me.GroupBox15_3.Controls.Add(Me.Label15_8)
        Me.GroupBox15_3.Controls.Add(Me.TextBox15_10)
        Me.GroupBox15_3.Controls.Add(Me.Label15_7)
        Me.GroupBox15_3.Controls.Add(Me.TextBox15_9)
        Me.GroupBox15_3.Controls.Add(Me.Label15_6)
        Me.GroupBox15_3.Controls.Add(Me.TextBox15_8)
        Me.GroupBox15_3.Controls.Add(Me.Label15_5)
        Me.GroupBox15_3.Controls.Add(Me.TextBox15_7)
        Me.GroupBox15_3.Controls.Add(Me.Label15_4)
        Me.GroupBox15_3.Controls.Add(Me.TextBox15_6)
        Me.GroupBox15_3.Controls.Add(Me.Label15_3)
        Me.GroupBox15_3.Controls.Add(Me.TextBox15_5)
        Me.GroupBox15_3.Location = New System.Drawing.Point(8, 232)
        Me.GroupBox15_3.Name = "GroupBox15_3"
        Me.GroupBox15_3.Size = New System.Drawing.Size(762, 79)
        Me.GroupBox15_3.TabIndex = 3
        Me.GroupBox15_3.TabStop = False
        Me.GroupBox15_3.Text = "Visus"
        '
        'Label15_8
        '
        Me.Label15_8.AutoSize = True
        Me.Label15_8.Location = New System.Drawing.Point(560, 48)
        Me.Label15_8.Name = "Label15_8"
        Me.Label15_8.Size = New System.Drawing.Size(37, 13)
        Me.Label15_8.TabIndex = 98
        Me.Label15_8.Text = "BIN/C"
        '
        'TextBox15_10
        '
        Me.TextBox15_10.Location = New System.Drawing.Point(637, 45)
        Me.TextBox15_10.MaxLength = 100
        Me.TextBox15_10.Name = "TextBox15_10"
        Me.TextBox15_10.Size = New System.Drawing.Size(120, 20)
        Me.TextBox15_10.TabIndex = 5
        '
        'Label15_7
        '
        Me.Label15_7.AutoSize = True
        Me.Label15_7.Location = New System.Drawing.Point(298, 48)
        Me.Label15_7.Name = "Label15_7"
        Me.Label15_7.Size = New System.Drawing.Size(35, 13)
        Me.Label15_7.TabIndex = 96
        Me.Label15_7.Text = "OD/C"
        '
        'TextBox15_9
        '
        Me.TextBox15_9.Location = New System.Drawing.Point(376, 45)
        Me.TextBox15_9.MaxLength = 100
        Me.TextBox15_9.Name = "TextBox15_9"
        Me.TextBox15_9.Size = New System.Drawing.Size(120, 20)
        Me.TextBox15_9.TabIndex = 4
        '
        'Label15_6
        '
        Me.Label15_6.AutoSize = True
        Me.Label15_6.Location = New System.Drawing.Point(6, 48)
        Me.Label15_6.Name = "Label15_6"
        Me.Label15_6.Size = New System.Drawing.Size(34, 13)
        Me.Label15_6.TabIndex = 94
        Me.Label15_6.Text = "OS/C"
        '
        'TextBox15_8
        '
        Me.TextBox15_8.Location = New System.Drawing.Point(127, 45)
        Me.TextBox15_8.MaxLength = 100
        Me.TextBox15_8.Name = "TextBox15_8"
        Me.TextBox15_8.Size = New System.Drawing.Size(120, 20)
        Me.TextBox15_8.TabIndex = 3
        '
        'Label15_5
        '
        Me.Label15_5.AutoSize = True
        Me.Label15_5.Location = New System.Drawing.Point(560, 22)
        Me.Label15_5.Name = "Label15_5"
        Me.Label15_5.Size = New System.Drawing.Size(45, 13)
        Me.Label15_5.TabIndex = 92
        Me.Label15_5.Text = "BIN/NC"
        '
        'TextBox15_7
        '
        Me.TextBox15_7.Location = New System.Drawing.Point(637, 19)
        Me.TextBox15_7.MaxLength = 100
        Me.TextBox15_7.Name = "TextBox15_7"
        Me.TextBox15_7.Size = New System.Drawing.Size(120, 20)
        Me.TextBox15_7.TabIndex = 2
        '
        'Label15_4
        '
        Me.Label15_4.AutoSize = True
        Me.Label15_4.Location = New System.Drawing.Point(298, 22)
        Me.Label15_4.Name = "Label15_4"
        Me.Label15_4.Size = New System.Drawing.Size(43, 13)
        Me.Label15_4.TabIndex = 87
        Me.Label15_4.Text = "OD/NC"
        '
        'TextBox15_6
        '
        Me.TextBox15_6.Location = New System.Drawing.Point(376, 19)
        Me.TextBox15_6.MaxLength = 100
        Me.TextBox15_6.Name = "TextBox15_6"
        Me.TextBox15_6.Size = New System.Drawing.Size(120, 20)
        Me.TextBox15_6.TabIndex = 1
        '
        'Label15_3
        '
        Me.Label15_3.AutoSize = True
        Me.Label15_3.Location = New System.Drawing.Point(6, 22)
        Me.Label15_3.Name = "Label15_3"
        Me.Label15_3.Size = New System.Drawing.Size(42, 13)
        Me.Label15_3.TabIndex = 84
        Me.Label15_3.Text = "OS/NC"
        '
        'TextBox15_5
        '
        Me.TextBox15_5.Location = New System.Drawing.Point(127, 19)
        Me.TextBox15_5.MaxLength = 100
        Me.TextBox15_5.Name = "TextBox15_5"
        Me.TextBox15_5.Size = New System.Drawing.Size(120, 20)
        Me.TextBox15_5.TabIndex = 0
        '
        'GroupBox15_2
        '
        Me.GroupBox15_2.Controls.Add(Me.ButtonLookup15_3)
        Me.GroupBox15_2.Controls.Add(Me.TextBox15_3)
        Me.GroupBox15_2.Controls.Add(Me.Label15_2)
        Me.GroupBox15_2.Controls.Add(Me.ButtonLookup15_2)
        Me.GroupBox15_2.Controls.Add(Me.TextBox15_2)
        Me.GroupBox15_2.Location = New System.Drawing.Point(8, 147)
        Me.GroupBox15_2.Name = "GroupBox15_2"
        Me.GroupBox15_2.Size = New System.Drawing.Size(762, 79)
        Me.GroupBox15_2.TabIndex = 2
        Me.GroupBox15_2.TabStop = False
        Me.GroupBox15_2.Text = "Segni oculari"
        '
        'ButtonLookup15_3
        '
        Me.ButtonLookup15_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup15_3.Location = New System.Drawing.Point(735, 45)
        Me.ButtonLookup15_3.Name = "ButtonLookup15_3"
        Me.ButtonLookup15_3.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup15_3.TabIndex = 3
        Me.ButtonLookup15_3.Text = ",,,"
        Me.ButtonLookup15_3.UseVisualStyleBackColor = True
        '
        'TextBox15_3
        '
        Me.TextBox15_3.Location = New System.Drawing.Point(126, 45)
        Me.TextBox15_3.MaxLength = 100
        Me.TextBox15_3.Name = "TextBox15_3"
        Me.TextBox15_3.Size = New System.Drawing.Size(603, 20)
        Me.TextBox15_3.TabIndex = 2
        '
        'Label15_2
        '
        Me.Label15_2.AutoSize = True
        Me.Label15_2.Location = New System.Drawing.Point(5, 22)
        Me.Label15_2.Name = "Label15_2"
        Me.Label15_2.Size = New System.Drawing.Size(52, 13)
        Me.Label15_2.TabIndex = 81
        Me.Label15_2.Text = "Ispezione"
        '
        'ButtonLookup15_2
        '
        Me.ButtonLookup15_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup15_2.Location = New System.Drawing.Point(735, 19)
        Me.ButtonLookup15_2.Name = "ButtonLookup15_2"
        Me.ButtonLookup15_2.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup15_2.TabIndex = 1
        Me.ButtonLookup15_2.Text = ",,,"
        Me.ButtonLookup15_2.UseVisualStyleBackColor = True
        '
        'TextBox15_2
        '
        Me.TextBox15_2.Location = New System.Drawing.Point(126, 19)
        Me.TextBox15_2.MaxLength = 100
        Me.TextBox15_2.Name = "TextBox15_2"
        Me.TextBox15_2.Size = New System.Drawing.Size(603, 20)
        Me.TextBox15_2.TabIndex = 0
        '
        'GroupBox15_1
        '
        Me.GroupBox15_1.Controls.Add(Me.ButtonLookup15_1)
        Me.GroupBox15_1.Controls.Add(Me.TextBox15_1)
        Me.GroupBox15_1.Controls.Add(Me.Label15_1)
        Me.GroupBox15_1.Controls.Add(Me.Label15_0)
        Me.GroupBox15_1.Controls.Add(Me.ButtonLookup15_0)
        Me.GroupBox15_1.Controls.Add(Me.TextBox15_0)
        Me.GroupBox15_1.Location = New System.Drawing.Point(8, 62)
        Me.GroupBox15_1.Name = "GroupBox15_1"
        Me.GroupBox15_1.Size = New System.Drawing.Size(762, 79)
        Me.GroupBox15_1.TabIndex = 1
        Me.GroupBox15_1.TabStop = False
        Me.GroupBox15_1.Text = "Tiroide"
        '
        'ButtonLookup15_1
        '
        Me.ButtonLookup15_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup15_1.Location = New System.Drawing.Point(735, 45)
        Me.ButtonLookup15_1.Name = "ButtonLookup15_1"
        Me.ButtonLookup15_1.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup15_1.TabIndex = 3
        Me.ButtonLookup15_1.Text = ",,,"
        Me.ButtonLookup15_1.UseVisualStyleBackColor = True
        '
        'TextBox15_1
        '
        Me.TextBox15_1.Location = New System.Drawing.Point(126, 45)
        Me.TextBox15_1.MaxLength = 100
        Me.TextBox15_1.Name = "TextBox15_1"
        Me.TextBox15_1.Size = New System.Drawing.Size(603, 20)
        Me.TextBox15_1.TabIndex = 2
        '
        'Label15_1
        '
        Me.Label15_1.AutoSize = True
        Me.Label15_1.Location = New System.Drawing.Point(5, 48)
        Me.Label15_1.Name = "Label15_1"
        Me.Label15_1.Size = New System.Drawing.Size(59, 13)
        Me.Label15_1.TabIndex = 86
        Me.Label15_1.Text = "Palpazione"
        '
        'Label15_0
        '
        Me.Label15_0.AutoSize = True
        Me.Label15_0.Location = New System.Drawing.Point(5, 22)
        Me.Label15_0.Name = "Label15_0"
        Me.Label15_0.Size = New System.Drawing.Size(52, 13)
        Me.Label15_0.TabIndex = 81
        Me.Label15_0.Text = "Ispezione"
        '
        'ButtonLookup15_0
        '
        Me.ButtonLookup15_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup15_0.Location = New System.Drawing.Point(735, 19)
        Me.ButtonLookup15_0.Name = "ButtonLookup15_0"
        Me.ButtonLookup15_0.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup15_0.TabIndex = 1
        Me.ButtonLookup15_0.Text = ",,,"
        Me.ButtonLookup15_0.UseVisualStyleBackColor = True
        '
        'TextBox15_0
        '
        Me.TextBox15_0.Location = New System.Drawing.Point(126, 19)
        Me.TextBox15_0.MaxLength = 100
        Me.TextBox15_0.Name = "TextBox15_0"
        Me.TextBox15_0.Size = New System.Drawing.Size(603, 20)
        Me.TextBox15_0.TabIndex = 0
        '
        'GroupBox15_0
        '
        Me.GroupBox15_0.Controls.Add(Me.CheckBox15_0)
        Me.GroupBox15_0.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox15_0.Name = "GroupBox15_0"
        Me.GroupBox15_0.Size = New System.Drawing.Size(762, 50)
        Me.GroupBox15_0.TabIndex = 0
        Me.GroupBox15_0.TabStop = False
        Me.GroupBox15_0.Text = "Esame del collo e degli occhi"
        '
        'CheckBox15_0
        '
        Me.CheckBox15_0.AutoSize = True
        Me.CheckBox15_0.Location = New System.Drawing.Point(6, 19)
        Me.CheckBox15_0.Name = "CheckBox15_0"
        Me.CheckBox15_0.Size = New System.Drawing.Size(89, 17)
        Me.CheckBox15_0.TabIndex = 0
        Me.CheckBox15_0.Text = "Alterato si/no"
        Me.CheckBox15_0.UseVisualStyleBackColor = True
        '
        'TabPage16
        '
        Me.TabPage16.AutoScroll = True
        Me.TabPage16.Controls.Add(Me.TextBox16_5)
        Me.TabPage16.Controls.Add(Me.Label16_5)
        Me.TabPage16.Controls.Add(Me.ButtonLookup16_4)
        Me.TabPage16.Controls.Add(Me.TextBox16_4)
        Me.TabPage16.Controls.Add(Me.Label16_4)
        Me.TabPage16.Controls.Add(Me.ButtonLookup16_3)
        Me.TabPage16.Controls.Add(Me.TextBox16_3)
        Me.TabPage16.Controls.Add(Me.Label16_3)
        Me.TabPage16.Controls.Add(Me.ButtonLookup16_2)
        Me.TabPage16.Controls.Add(Me.TextBox16_2)
        Me.TabPage16.Controls.Add(Me.Label16_2)
        Me.TabPage16.Controls.Add(Me.ButtonLookup16_1)
        Me.TabPage16.Controls.Add(Me.TextBox16_1)
        Me.TabPage16.Controls.Add(Me.Label16_1)
        Me.TabPage16.Controls.Add(Me.ButtonLookup16_0)
        Me.TabPage16.Controls.Add(Me.TextBox16_0)
        Me.TabPage16.Controls.Add(Me.Label16_0)
        Me.TabPage16.Location = New System.Drawing.Point(4, 22)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.Size = New System.Drawing.Size(795, 528)
        Me.TabPage16.TabIndex = 15
        Me.TabPage16.Text = "EQ_16"
        Me.TabPage16.UseVisualStyleBackColor = True
        '
        'TextBox16_5
        '
        Me.TextBox16_5.Location = New System.Drawing.Point(228, 135)
        Me.TextBox16_5.MaxLength = 100
        Me.TextBox16_5.Name = "TextBox16_5"
        Me.TextBox16_5.Size = New System.Drawing.Size(514, 20)
        Me.TextBox16_5.TabIndex = 72
        '
        'Label16_5
        '
        Me.Label16_5.AutoSize = True
        Me.Label16_5.Location = New System.Drawing.Point(8, 138)
        Me.Label16_5.Name = "Label16_5"
        Me.Label16_5.Size = New System.Drawing.Size(30, 13)
        Me.Label16_5.TabIndex = 73
        Me.Label16_5.Text = "Note"
        '
        'ButtonLookup16_4
        '
        Me.ButtonLookup16_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup16_4.Location = New System.Drawing.Point(748, 110)
        Me.ButtonLookup16_4.Name = "ButtonLookup16_4"
        Me.ButtonLookup16_4.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup16_4.TabIndex = 71
        Me.ButtonLookup16_4.Text = ",,,"
        Me.ButtonLookup16_4.UseVisualStyleBackColor = True
        '
        'TextBox16_4
        '
        Me.TextBox16_4.Location = New System.Drawing.Point(228, 109)
        Me.TextBox16_4.MaxLength = 100
        Me.TextBox16_4.Name = "TextBox16_4"
        Me.TextBox16_4.Size = New System.Drawing.Size(514, 20)
        Me.TextBox16_4.TabIndex = 69
        '
        'Label16_4
        '
        Me.Label16_4.AutoSize = True
        Me.Label16_4.Location = New System.Drawing.Point(8, 112)
        Me.Label16_4.Name = "Label16_4"
        Me.Label16_4.Size = New System.Drawing.Size(65, 13)
        Me.Label16_4.TabIndex = 70
        Me.Label16_4.Text = "Muscolatura"
        '
        'ButtonLookup16_3
        '
        Me.ButtonLookup16_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup16_3.Location = New System.Drawing.Point(748, 83)
        Me.ButtonLookup16_3.Name = "ButtonLookup16_3"
        Me.ButtonLookup16_3.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup16_3.TabIndex = 68
        Me.ButtonLookup16_3.Text = ",,,"
        Me.ButtonLookup16_3.UseVisualStyleBackColor = True
        '
        'TextBox16_3
        '
        Me.TextBox16_3.Location = New System.Drawing.Point(228, 82)
        Me.TextBox16_3.MaxLength = 100
        Me.TextBox16_3.Name = "TextBox16_3"
        Me.TextBox16_3.Size = New System.Drawing.Size(514, 20)
        Me.TextBox16_3.TabIndex = 66
        '
        'Label16_3
        '
        Me.Label16_3.AutoSize = True
        Me.Label16_3.Location = New System.Drawing.Point(8, 85)
        Me.Label16_3.Name = "Label16_3"
        Me.Label16_3.Size = New System.Drawing.Size(104, 13)
        Me.Label16_3.TabIndex = 67
        Me.Label16_3.Text = "Manovra di Lasegue"
        '
        'ButtonLookup16_2
        '
        Me.ButtonLookup16_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup16_2.Location = New System.Drawing.Point(748, 57)
        Me.ButtonLookup16_2.Name = "ButtonLookup16_2"
        Me.ButtonLookup16_2.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup16_2.TabIndex = 65
        Me.ButtonLookup16_2.Text = ",,,"
        Me.ButtonLookup16_2.UseVisualStyleBackColor = True
        '
        'TextBox16_2
        '
        Me.TextBox16_2.Location = New System.Drawing.Point(228, 56)
        Me.TextBox16_2.MaxLength = 100
        Me.TextBox16_2.Name = "TextBox16_2"
        Me.TextBox16_2.Size = New System.Drawing.Size(514, 20)
        Me.TextBox16_2.TabIndex = 63
        '
        'Label16_2
        '
        Me.Label16_2.AutoSize = True
        Me.Label16_2.Location = New System.Drawing.Point(8, 59)
        Me.Label16_2.Name = "Label16_2"
        Me.Label16_2.Size = New System.Drawing.Size(92, 13)
        Me.Label16_2.TabIndex = 64
        Me.Label16_2.Text = "Prova indice naso"
        '
        'ButtonLookup16_1
        '
        Me.ButtonLookup16_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup16_1.Location = New System.Drawing.Point(748, 31)
        Me.ButtonLookup16_1.Name = "ButtonLookup16_1"
        Me.ButtonLookup16_1.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup16_1.TabIndex = 62
        Me.ButtonLookup16_1.Text = ",,,"
        Me.ButtonLookup16_1.UseVisualStyleBackColor = True
        '
        'TextBox16_1
        '
        Me.TextBox16_1.Location = New System.Drawing.Point(228, 30)
        Me.TextBox16_1.MaxLength = 100
        Me.TextBox16_1.Name = "TextBox16_1"
        Me.TextBox16_1.Size = New System.Drawing.Size(514, 20)
        Me.TextBox16_1.TabIndex = 60
        '
        'Label16_1
        '
        Me.Label16_1.AutoSize = True
        Me.Label16_1.Location = New System.Drawing.Point(8, 33)
        Me.Label16_1.Name = "Label16_1"
        Me.Label16_1.Size = New System.Drawing.Size(56, 13)
        Me.Label16_1.TabIndex = 61
        Me.Label16_1.Text = "Mingazzini"
        '
        'ButtonLookup16_0
        '
        Me.ButtonLookup16_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup16_0.Location = New System.Drawing.Point(748, 4)
        Me.ButtonLookup16_0.Name = "ButtonLookup16_0"
        Me.ButtonLookup16_0.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup16_0.TabIndex = 59
        Me.ButtonLookup16_0.Text = ",,,"
        Me.ButtonLookup16_0.UseVisualStyleBackColor = True
        '
        'TextBox16_0
        '
        Me.TextBox16_0.Location = New System.Drawing.Point(228, 3)
        Me.TextBox16_0.MaxLength = 100
        Me.TextBox16_0.Name = "TextBox16_0"
        Me.TextBox16_0.Size = New System.Drawing.Size(514, 20)
        Me.TextBox16_0.TabIndex = 57
        '
        'Label16_0
        '
        Me.Label16_0.AutoSize = True
        Me.Label16_0.Location = New System.Drawing.Point(8, 6)
        Me.Label16_0.Name = "Label16_0"
        Me.Label16_0.Size = New System.Drawing.Size(64, 13)
        Me.Label16_0.TabIndex = 58
        Me.Label16_0.Text = "Riflessi O.T."
        '
        'TabPage17
        '
        Me.TabPage17.AutoScroll = True
        Me.TabPage17.Controls.Add(Me.TextBox17_5)
        Me.TabPage17.Controls.Add(Me.TextBox17_4)
        Me.TabPage17.Controls.Add(Me.TextBox17_3)
        Me.TabPage17.Controls.Add(Me.TextBox17_2)
        Me.TabPage17.Controls.Add(Me.TextBox17_1)
        Me.TabPage17.Controls.Add(Me.TextBox17_0)
        Me.TabPage17.Location = New System.Drawing.Point(4, 22)
        Me.TabPage17.Name = "TabPage17"
        Me.TabPage17.Size = New System.Drawing.Size(795, 528)
        Me.TabPage17.TabIndex = 16
        Me.TabPage17.Text = "EQ_17"
        Me.TabPage17.UseVisualStyleBackColor = True
        '
        'TextBox17_5
        '
        Me.TextBox17_5.Location = New System.Drawing.Point(6, 313)
        Me.TextBox17_5.MaxLength = 100
        Me.TextBox17_5.Multiline = True
        Me.TextBox17_5.Name = "TextBox17_5"
        Me.TextBox17_5.Size = New System.Drawing.Size(734, 56)
        Me.TextBox17_5.TabIndex = 43
        '
        'TextBox17_4
        '
        Me.TextBox17_4.Location = New System.Drawing.Point(6, 251)
        Me.TextBox17_4.MaxLength = 100
        Me.TextBox17_4.Multiline = True
        Me.TextBox17_4.Name = "TextBox17_4"
        Me.TextBox17_4.Size = New System.Drawing.Size(734, 56)
        Me.TextBox17_4.TabIndex = 42
        '
        'TextBox17_3
        '
        Me.TextBox17_3.Location = New System.Drawing.Point(6, 189)
        Me.TextBox17_3.MaxLength = 100
        Me.TextBox17_3.Multiline = True
        Me.TextBox17_3.Name = "TextBox17_3"
        Me.TextBox17_3.Size = New System.Drawing.Size(734, 56)
        Me.TextBox17_3.TabIndex = 41
        '
        'TextBox17_2
        '
        Me.TextBox17_2.Location = New System.Drawing.Point(6, 127)
        Me.TextBox17_2.MaxLength = 100
        Me.TextBox17_2.Multiline = True
        Me.TextBox17_2.Name = "TextBox17_2"
        Me.TextBox17_2.Size = New System.Drawing.Size(734, 56)
        Me.TextBox17_2.TabIndex = 40
        '
        'TextBox17_1
        '
        Me.TextBox17_1.Location = New System.Drawing.Point(6, 65)
        Me.TextBox17_1.MaxLength = 100
        Me.TextBox17_1.Multiline = True
        Me.TextBox17_1.Name = "TextBox17_1"
        Me.TextBox17_1.Size = New System.Drawing.Size(734, 56)
        Me.TextBox17_1.TabIndex = 39
        '
        'TextBox17_0
        '
        Me.TextBox17_0.Location = New System.Drawing.Point(8, 3)
        Me.TextBox17_0.MaxLength = 100
        Me.TextBox17_0.Multiline = True
        Me.TextBox17_0.Name = "TextBox17_0"
        Me.TextBox17_0.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.TextBox17_0.Size = New System.Drawing.Size(734, 56)
        Me.TextBox17_0.TabIndex = 38
        '
        'TabPage18
        '
        Me.TabPage18.AutoScroll = True
        Me.TabPage18.Controls.Add(Me.CheckBox18_42)
        Me.TabPage18.Controls.Add(Me.CheckBox18_41)
        Me.TabPage18.Controls.Add(Me.CheckBox18_40)
        Me.TabPage18.Controls.Add(Me.CheckBox18_39)
        Me.TabPage18.Controls.Add(Me.CheckBox18_38)
        Me.TabPage18.Controls.Add(Me.CheckBox18_37)
        Me.TabPage18.Controls.Add(Me.CheckBox18_36)
        Me.TabPage18.Controls.Add(Me.CheckBox18_35)
        Me.TabPage18.Controls.Add(Me.CheckBox18_34)
        Me.TabPage18.Controls.Add(Me.CheckBox18_33)
        Me.TabPage18.Controls.Add(Me.CheckBox18_32)
        Me.TabPage18.Controls.Add(Me.CheckBox18_31)
        Me.TabPage18.Controls.Add(Me.Label18_17)
        Me.TabPage18.Controls.Add(Me.CheckBox18_30)
        Me.TabPage18.Controls.Add(Me.CheckBox18_29)
        Me.TabPage18.Controls.Add(Me.CheckBox18_28)
        Me.TabPage18.Controls.Add(Me.Label18_16)
        Me.TabPage18.Controls.Add(Me.CheckBox18_27)
        Me.TabPage18.Controls.Add(Me.CheckBox18_26)
        Me.TabPage18.Controls.Add(Me.CheckBox18_25)
        Me.TabPage18.Controls.Add(Me.TextBox18_20)
        Me.TabPage18.Controls.Add(Me.TextBox18_19)
        Me.TabPage18.Controls.Add(Me.TextBox18_18)
        Me.TabPage18.Controls.Add(Me.Label18_15)
        Me.TabPage18.Controls.Add(Me.Label18_14)
        Me.TabPage18.Controls.Add(Me.CheckBox18_24)
        Me.TabPage18.Controls.Add(Me.CheckBox18_23)
        Me.TabPage18.Controls.Add(Me.CheckBox18_22)
        Me.TabPage18.Controls.Add(Me.TextBox18_17)
        Me.TabPage18.Controls.Add(Me.TextBox18_16)
        Me.TabPage18.Controls.Add(Me.TextBox18_15)
        Me.TabPage18.Controls.Add(Me.Label18_13)
        Me.TabPage18.Controls.Add(Me.TextBox18_14)
        Me.TabPage18.Controls.Add(Me.TextBox18_13)
        Me.TabPage18.Controls.Add(Me.TextBox18_12)
        Me.TabPage18.Controls.Add(Me.Label18_12)
        Me.TabPage18.Controls.Add(Me.CheckBox18_21)
        Me.TabPage18.Controls.Add(Me.CheckBox18_20)
        Me.TabPage18.Controls.Add(Me.CheckBox18_19)
        Me.TabPage18.Controls.Add(Me.Label18_11)
        Me.TabPage18.Controls.Add(Me.CheckBox18_18)
        Me.TabPage18.Controls.Add(Me.TextBox18_11)
        Me.TabPage18.Controls.Add(Me.TextBox18_10)
        Me.TabPage18.Controls.Add(Me.TextBox18_9)
        Me.TabPage18.Controls.Add(Me.Label18_10)
        Me.TabPage18.Controls.Add(Me.TextBox18_8)
        Me.TabPage18.Controls.Add(Me.TextBox18_7)
        Me.TabPage18.Controls.Add(Me.TextBox18_6)
        Me.TabPage18.Controls.Add(Me.Label18_9)
        Me.TabPage18.Controls.Add(Me.CheckBox18_17)
        Me.TabPage18.Controls.Add(Me.CheckBox18_15)
        Me.TabPage18.Controls.Add(Me.CheckBox18_13)
        Me.TabPage18.Controls.Add(Me.Label18_8)
        Me.TabPage18.Controls.Add(Me.CheckBox18_16)
        Me.TabPage18.Controls.Add(Me.CheckBox18_14)
        Me.TabPage18.Controls.Add(Me.CheckBox18_12)
        Me.TabPage18.Controls.Add(Me.Label18_7)
        Me.TabPage18.Controls.Add(Me.CheckBox18_11)
        Me.TabPage18.Controls.Add(Me.CheckBox18_10)
        Me.TabPage18.Controls.Add(Me.CheckBox18_9)
        Me.TabPage18.Controls.Add(Me.TextBox18_5)
        Me.TabPage18.Controls.Add(Me.TextBox18_4)
        Me.TabPage18.Controls.Add(Me.TextBox18_3)
        Me.TabPage18.Controls.Add(Me.Label18_6)
        Me.TabPage18.Controls.Add(Me.TextBox18_2)
        Me.TabPage18.Controls.Add(Me.TextBox18_1)
        Me.TabPage18.Controls.Add(Me.TextBox18_0)
        Me.TabPage18.Controls.Add(Me.Label18_5)
        Me.TabPage18.Controls.Add(Me.CheckBox18_8)
        Me.TabPage18.Controls.Add(Me.CheckBox18_6)
        Me.TabPage18.Controls.Add(Me.CheckBox18_4)
        Me.TabPage18.Controls.Add(Me.Label18_4)
        Me.TabPage18.Controls.Add(Me.CheckBox18_7)
        Me.TabPage18.Controls.Add(Me.CheckBox18_5)
        Me.TabPage18.Controls.Add(Me.CheckBox18_3)
        Me.TabPage18.Controls.Add(Me.Label18_3)
        Me.TabPage18.Controls.Add(Me.CheckBox18_2)
        Me.TabPage18.Controls.Add(Me.Label18_2)
        Me.TabPage18.Controls.Add(Me.CheckBox18_1)
        Me.TabPage18.Controls.Add(Me.CheckBox18_0)
        Me.TabPage18.Controls.Add(Me.Label18_1)
        Me.TabPage18.Controls.Add(Me.Label18_0)
        Me.TabPage18.Location = New System.Drawing.Point(4, 22)
        Me.TabPage18.Name = "TabPage18"
        Me.TabPage18.Size = New System.Drawing.Size(795, 528)
        Me.TabPage18.TabIndex = 17
        Me.TabPage18.Text = "EQ_18"
        Me.TabPage18.UseVisualStyleBackColor = True
        '
        'CheckBox18_42
        '
        Me.CheckBox18_42.Location = New System.Drawing.Point(640, 661)
        Me.CheckBox18_42.Name = "CheckBox18_42"
        Me.CheckBox18_42.Size = New System.Drawing.Size(135, 56)
        Me.CheckBox18_42.TabIndex = 230
        Me.CheckBox18_42.Text = "Riesci ad allacciarti le scarpe?"
        Me.CheckBox18_42.UseVisualStyleBackColor = True
        '
        'CheckBox18_41
        '
        Me.CheckBox18_41.Location = New System.Drawing.Point(640, 599)
        Me.CheckBox18_41.Name = "CheckBox18_41"
        Me.CheckBox18_41.Size = New System.Drawing.Size(135, 56)
        Me.CheckBox18_41.TabIndex = 229
        Me.CheckBox18_41.Text = "Riesci a stare fermo/a in piedi per più di mezz'ora?"
        Me.CheckBox18_41.UseVisualStyleBackColor = True
        '
        'CheckBox18_40
        '
        Me.CheckBox18_40.Location = New System.Drawing.Point(456, 599)
        Me.CheckBox18_40.Name = "CheckBox18_40"
        Me.CheckBox18_40.Size = New System.Drawing.Size(160, 56)
        Me.CheckBox18_40.TabIndex = 228
        Me.CheckBox18_40.Text = "Da seduto/a riesci a ruotare il tronco senza muovere le gambe?"
        Me.CheckBox18_40.UseVisualStyleBackColor = True
        '
        'CheckBox18_39
        '
        Me.CheckBox18_39.Location = New System.Drawing.Point(640, 537)
        Me.CheckBox18_39.Name = "CheckBox18_39"
        Me.CheckBox18_39.Size = New System.Drawing.Size(135, 56)
        Me.CheckBox18_39.TabIndex = 227
        Me.CheckBox18_39.Text = "Riesci a stare seduto/a ininterrottamente per mezz'ora?"
        Me.CheckBox18_39.UseVisualStyleBackColor = True
        '
        'CheckBox18_38
        '
        Me.CheckBox18_38.Location = New System.Drawing.Point(456, 537)
        Me.CheckBox18_38.Name = "CheckBox18_38"
        Me.CheckBox18_38.Size = New System.Drawing.Size(160, 56)
        Me.CheckBox18_38.TabIndex = 226
        Me.CheckBox18_38.Text = "Riesci a far lavori con le braccia sollevate?"
        Me.CheckBox18_38.UseVisualStyleBackColor = True
        '
        'CheckBox18_37
        '
        Me.CheckBox18_37.Location = New System.Drawing.Point(278, 537)
        Me.CheckBox18_37.Name = "CheckBox18_37"
        Me.CheckBox18_37.Size = New System.Drawing.Size(160, 56)
        Me.CheckBox18_37.TabIndex = 225
        Me.CheckBox18_37.Text = "Riesci a guardare indietro ruotando soprattutto la testa e poco le spalle?"
        Me.CheckBox18_37.UseVisualStyleBackColor = True
        '
        'CheckBox18_36
        '
        Me.CheckBox18_36.Location = New System.Drawing.Point(640, 475)
        Me.CheckBox18_36.Name = "CheckBox18_36"
        Me.CheckBox18_36.Size = New System.Drawing.Size(135, 56)
        Me.CheckBox18_36.TabIndex = 224
        Me.CheckBox18_36.Text = "Riesci a sollevare un peso di circa 15 kg?"
        Me.CheckBox18_36.UseVisualStyleBackColor = True
        '
        'CheckBox18_35
        '
        Me.CheckBox18_35.Location = New System.Drawing.Point(456, 475)
        Me.CheckBox18_35.Name = "CheckBox18_35"
        Me.CheckBox18_35.Size = New System.Drawing.Size(160, 56)
        Me.CheckBox18_35.TabIndex = 223
        Me.CheckBox18_35.Text = "Riesci a camminare con una valigia di circa 15 kg?"
        Me.CheckBox18_35.UseVisualStyleBackColor = True
        '
        'CheckBox18_34
        '
        Me.CheckBox18_34.Location = New System.Drawing.Point(278, 475)
        Me.CheckBox18_34.Name = "CheckBox18_34"
        Me.CheckBox18_34.Size = New System.Drawing.Size(160, 56)
        Me.CheckBox18_34.TabIndex = 222
        Me.CheckBox18_34.Text = "Riesci a fare un lavoro mantenendo la testa fissa per più di mezz'ora?"
        Me.CheckBox18_34.UseVisualStyleBackColor = True
        '
        'CheckBox18_33
        '
        Me.CheckBox18_33.AutoSize = True
        Me.CheckBox18_33.Location = New System.Drawing.Point(640, 452)
        Me.CheckBox18_33.Name = "CheckBox18_33"
        Me.CheckBox18_33.Size = New System.Drawing.Size(82, 17)
        Me.CheckBox18_33.TabIndex = 221
        Me.CheckBox18_33.Text = "alla schiena"
        Me.CheckBox18_33.UseVisualStyleBackColor = True
        '
        'CheckBox18_32
        '
        Me.CheckBox18_32.AutoSize = True
        Me.CheckBox18_32.Location = New System.Drawing.Point(456, 452)
        Me.CheckBox18_32.Name = "CheckBox18_32"
        Me.CheckBox18_32.Size = New System.Drawing.Size(105, 17)
        Me.CheckBox18_32.TabIndex = 220
        Me.CheckBox18_32.Text = "al torace e dorso"
        Me.CheckBox18_32.UseVisualStyleBackColor = True
        '
        'CheckBox18_31
        '
        Me.CheckBox18_31.AutoSize = True
        Me.CheckBox18_31.Location = New System.Drawing.Point(278, 452)
        Me.CheckBox18_31.Name = "CheckBox18_31"
        Me.CheckBox18_31.Size = New System.Drawing.Size(59, 17)
        Me.CheckBox18_31.TabIndex = 219
        Me.CheckBox18_31.Text = "al collo"
        Me.CheckBox18_31.UseVisualStyleBackColor = True
        '
        'Label18_17
        '
        Me.Label18_17.AutoSize = True
        Me.Label18_17.Location = New System.Drawing.Point(8, 432)
        Me.Label18_17.Name = "Label18_17"
        Me.Label18_17.Size = New System.Drawing.Size(246, 13)
        Me.Label18_17.TabIndex = 218
        Me.Label18_17.Text = "Hai dovuto limitare l'attività lavorativa per i disturbi?"
        '
        'CheckBox18_30
        '
        Me.CheckBox18_30.AutoSize = True
        Me.CheckBox18_30.Location = New System.Drawing.Point(640, 432)
        Me.CheckBox18_30.Name = "CheckBox18_30"
        Me.CheckBox18_30.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox18_30.TabIndex = 217
        Me.CheckBox18_30.UseVisualStyleBackColor = True
        '
        'CheckBox18_29
        '
        Me.CheckBox18_29.AutoSize = True
        Me.CheckBox18_29.Location = New System.Drawing.Point(456, 432)
        Me.CheckBox18_29.Name = "CheckBox18_29"
        Me.CheckBox18_29.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox18_29.TabIndex = 216
        Me.CheckBox18_29.UseVisualStyleBackColor = True
        '
        'CheckBox18_28
        '
        Me.CheckBox18_28.AutoSize = True
        Me.CheckBox18_28.Location = New System.Drawing.Point(278, 432)
        Me.CheckBox18_28.Name = "CheckBox18_28"
        Me.CheckBox18_28.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox18_28.TabIndex = 215
        Me.CheckBox18_28.UseVisualStyleBackColor = True
        '
        'Label18_16
        '
        Me.Label18_16.AutoSize = True
        Me.Label18_16.Location = New System.Drawing.Point(8, 408)
        Me.Label18_16.Name = "Label18_16"
        Me.Label18_16.Size = New System.Drawing.Size(153, 13)
        Me.Label18_16.TabIndex = 214
        Me.Label18_16.Text = "Il sonno è disturbato dai dolori?"
        '
        'CheckBox18_27
        '
        Me.CheckBox18_27.AutoSize = True
        Me.CheckBox18_27.Location = New System.Drawing.Point(640, 408)
        Me.CheckBox18_27.Name = "CheckBox18_27"
        Me.CheckBox18_27.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox18_27.TabIndex = 213
        Me.CheckBox18_27.UseVisualStyleBackColor = True
        '
        'CheckBox18_26
        '
        Me.CheckBox18_26.AutoSize = True
        Me.CheckBox18_26.Location = New System.Drawing.Point(456, 408)
        Me.CheckBox18_26.Name = "CheckBox18_26"
        Me.CheckBox18_26.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox18_26.TabIndex = 212
        Me.CheckBox18_26.UseVisualStyleBackColor = True
        '
        'CheckBox18_25
        '
        Me.CheckBox18_25.AutoSize = True
        Me.CheckBox18_25.Location = New System.Drawing.Point(278, 408)
        Me.CheckBox18_25.Name = "CheckBox18_25"
        Me.CheckBox18_25.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox18_25.TabIndex = 211
        Me.CheckBox18_25.UseVisualStyleBackColor = True
        '
        'TextBox18_20
        '
        Me.TextBox18_20.Location = New System.Drawing.Point(640, 381)
        Me.TextBox18_20.MaxLength = 100
        Me.TextBox18_20.Name = "TextBox18_20"
        Me.TextBox18_20.Size = New System.Drawing.Size(120, 20)
        Me.TextBox18_20.TabIndex = 209
        '
        'TextBox18_19
        '
        Me.TextBox18_19.Location = New System.Drawing.Point(456, 381)
        Me.TextBox18_19.MaxLength = 100
        Me.TextBox18_19.Name = "TextBox18_19"
        Me.TextBox18_19.Size = New System.Drawing.Size(120, 20)
        Me.TextBox18_19.TabIndex = 208
        '
        'TextBox18_18
        '
        Me.TextBox18_18.Location = New System.Drawing.Point(278, 381)
        Me.TextBox18_18.MaxLength = 100
        Me.TextBox18_18.Name = "TextBox18_18"
        Me.TextBox18_18.Size = New System.Drawing.Size(120, 20)
        Me.TextBox18_18.TabIndex = 207
        '
        'Label18_15
        '
        Me.Label18_15.AutoSize = True
        Me.Label18_15.Location = New System.Drawing.Point(8, 384)
        Me.Label18_15.Name = "Label18_15"
        Me.Label18_15.Size = New System.Drawing.Size(245, 13)
        Me.Label18_15.TabIndex = 210
        Me.Label18_15.Text = "Accertamenti eseguiti (Rx, TAC, RMN, EMG, ecc.)"
        '
        'Label18_14
        '
        Me.Label18_14.AutoSize = True
        Me.Label18_14.Location = New System.Drawing.Point(8, 361)
        Me.Label18_14.Name = "Label18_14"
        Me.Label18_14.Size = New System.Drawing.Size(58, 13)
        Me.Label18_14.TabIndex = 206
        Me.Label18_14.Text = "Altre cure?"
        '
        'CheckBox18_24
        '
        Me.CheckBox18_24.AutoSize = True
        Me.CheckBox18_24.Location = New System.Drawing.Point(640, 361)
        Me.CheckBox18_24.Name = "CheckBox18_24"
        Me.CheckBox18_24.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox18_24.TabIndex = 205
        Me.CheckBox18_24.UseVisualStyleBackColor = True
        '
        'CheckBox18_23
        '
        Me.CheckBox18_23.AutoSize = True
        Me.CheckBox18_23.Location = New System.Drawing.Point(456, 361)
        Me.CheckBox18_23.Name = "CheckBox18_23"
        Me.CheckBox18_23.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox18_23.TabIndex = 204
        Me.CheckBox18_23.UseVisualStyleBackColor = True
        '
        'CheckBox18_22
        '
        Me.CheckBox18_22.AutoSize = True
        Me.CheckBox18_22.Location = New System.Drawing.Point(278, 361)
        Me.CheckBox18_22.Name = "CheckBox18_22"
        Me.CheckBox18_22.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox18_22.TabIndex = 203
        Me.CheckBox18_22.UseVisualStyleBackColor = True
        '
        'TextBox18_17
        '
        Me.TextBox18_17.Location = New System.Drawing.Point(640, 335)
        Me.TextBox18_17.MaxLength = 100
        Me.TextBox18_17.Name = "TextBox18_17"
        Me.TextBox18_17.Size = New System.Drawing.Size(120, 20)
        Me.TextBox18_17.TabIndex = 201
        '
        'TextBox18_16
        '
        Me.TextBox18_16.Location = New System.Drawing.Point(456, 335)
        Me.TextBox18_16.MaxLength = 100
        Me.TextBox18_16.Name = "TextBox18_16"
        Me.TextBox18_16.Size = New System.Drawing.Size(120, 20)
        Me.TextBox18_16.TabIndex = 200
        '
        'TextBox18_15
        '
        Me.TextBox18_15.Location = New System.Drawing.Point(278, 335)
        Me.TextBox18_15.MaxLength = 100
        Me.TextBox18_15.Name = "TextBox18_15"
        Me.TextBox18_15.Size = New System.Drawing.Size(120, 20)
        Me.TextBox18_15.TabIndex = 199
        '
        'Label18_13
        '
        Me.Label18_13.AutoSize = True
    End Sub

End Class
