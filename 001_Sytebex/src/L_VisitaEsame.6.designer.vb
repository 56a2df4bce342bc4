Partial Class L_VisitaEsame
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla con l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        '
        'CheckBox20_8
        '
        Me.CheckBox20_8.UseVisualStyleBackColor = True
        '
        'CheckBox20_7
        '
        Me.CheckBox20_7.AutoSize = True
        Me.CheckBox20_7.Location = New System.Drawing.Point(404, 105)
        Me.CheckBox20_7.Name = "CheckBox20_7"
        Me.CheckBox20_7.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox20_7.TabIndex = 13
        Me.CheckBox20_7.UseVisualStyleBackColor = True
        '
        'CheckBox20_6
        '
        Me.CheckBox20_6.AutoSize = True
        Me.CheckBox20_6.Location = New System.Drawing.Point(321, 105)
        Me.CheckBox20_6.Name = "CheckBox20_6"
        Me.CheckBox20_6.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox20_6.TabIndex = 12
        Me.CheckBox20_6.UseVisualStyleBackColor = True
        '
        'Label20_10
        '
        Me.Label20_10.AutoSize = True
        Me.Label20_10.Location = New System.Drawing.Point(8, 83)
        Me.Label20_10.Name = "Label20_10"
        Me.Label20_10.Size = New System.Drawing.Size(78, 13)
        Me.Label20_10.TabIndex = 108
        Me.Label20_10.Text = "Dolore a riposo"
        '
        'CheckBox20_5
        '
        Me.CheckBox20_5.AutoSize = True
        Me.CheckBox20_5.Location = New System.Drawing.Point(741, 83)
        Me.CheckBox20_5.Name = "CheckBox20_5"
        Me.CheckBox20_5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox20_5.TabIndex = 11
        Me.CheckBox20_5.UseVisualStyleBackColor = True
        '
        'Label20_9
        '
        Me.Label20_9.AutoSize = True
        Me.Label20_9.Location = New System.Drawing.Point(738, 58)
        Me.Label20_9.Name = "Label20_9"
        Me.Label20_9.Size = New System.Drawing.Size(20, 13)
        Me.Label20_9.TabIndex = 5
        Me.Label20_9.Text = "Dx"
        '
        'CheckBox20_4
        '
        Me.CheckBox20_4.AutoSize = True
        Me.CheckBox20_4.Location = New System.Drawing.Point(659, 83)
        Me.CheckBox20_4.Name = "CheckBox20_4"
        Me.CheckBox20_4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox20_4.TabIndex = 10
        Me.CheckBox20_4.UseVisualStyleBackColor = True
        '
        'Label20_8
        '
        Me.Label20_8.AutoSize = True
        Me.Label20_8.Location = New System.Drawing.Point(656, 58)
        Me.Label20_8.Name = "Label20_8"
        Me.Label20_8.Size = New System.Drawing.Size(20, 13)
        Me.Label20_8.TabIndex = 4
        Me.Label20_8.Text = "Sn"
        '
        'CheckBox20_3
        '
        Me.CheckBox20_3.AutoSize = True
        Me.CheckBox20_3.Location = New System.Drawing.Point(575, 83)
        Me.CheckBox20_3.Name = "CheckBox20_3"
        Me.CheckBox20_3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox20_3.TabIndex = 9
        Me.CheckBox20_3.UseVisualStyleBackColor = True
        '
        'Label20_7
        '
        Me.Label20_7.AutoSize = True
        Me.Label20_7.Location = New System.Drawing.Point(572, 58)
        Me.Label20_7.Name = "Label20_7"
        Me.Label20_7.Size = New System.Drawing.Size(20, 13)
        Me.Label20_7.TabIndex = 3
        Me.Label20_7.Text = "Dx"
        '
        'CheckBox20_2
        '
        Me.CheckBox20_2.AutoSize = True
        Me.CheckBox20_2.Location = New System.Drawing.Point(490, 83)
        Me.CheckBox20_2.Name = "CheckBox20_2"
        Me.CheckBox20_2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox20_2.TabIndex = 8
        Me.CheckBox20_2.UseVisualStyleBackColor = True
        '
        'Label20_6
        '
        Me.Label20_6.AutoSize = True
        Me.Label20_6.Location = New System.Drawing.Point(487, 58)
        Me.Label20_6.Name = "Label20_6"
        Me.Label20_6.Size = New System.Drawing.Size(20, 13)
        Me.Label20_6.TabIndex = 2
        Me.Label20_6.Text = "Sn"
        '
        'CheckBox20_1
        '
        Me.CheckBox20_1.AutoSize = True
        Me.CheckBox20_1.Location = New System.Drawing.Point(404, 83)
        Me.CheckBox20_1.Name = "CheckBox20_1"
        Me.CheckBox20_1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox20_1.TabIndex = 7
        Me.CheckBox20_1.UseVisualStyleBackColor = True
        '
        'Label20_5
        '
        Me.Label20_5.AutoSize = True
        Me.Label20_5.Location = New System.Drawing.Point(401, 58)
        Me.Label20_5.Name = "Label20_5"
        Me.Label20_5.Size = New System.Drawing.Size(20, 13)
        Me.Label20_5.TabIndex = 1
        Me.Label20_5.Text = "Dx"
        '
        'CheckBox20_0
        '
        Me.CheckBox20_0.AutoSize = True
        Me.CheckBox20_0.Location = New System.Drawing.Point(321, 83)
        Me.CheckBox20_0.Name = "CheckBox20_0"
        Me.CheckBox20_0.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox20_0.TabIndex = 6
        Me.CheckBox20_0.UseVisualStyleBackColor = True
        '
        'Label20_4
        '
        Me.Label20_4.AutoSize = True
        Me.Label20_4.Location = New System.Drawing.Point(318, 58)
        Me.Label20_4.Name = "Label20_4"
        Me.Label20_4.Size = New System.Drawing.Size(20, 13)
        Me.Label20_4.TabIndex = 0
        Me.Label20_4.Text = "Sn"
        '
        'Label20_3
        '
        Me.Label20_3.AutoSize = True
        Me.Label20_3.Location = New System.Drawing.Point(682, 33)
        Me.Label20_3.Name = "Label20_3"
        Me.Label20_3.Size = New System.Drawing.Size(43, 13)
        Me.Label20_3.TabIndex = 95
        Me.Label20_3.Text = "POLSO"
        '
        'Label20_2
        '
        Me.Label20_2.AutoSize = True
        Me.Label20_2.Location = New System.Drawing.Point(512, 33)
        Me.Label20_2.Name = "Label20_2"
        Me.Label20_2.Size = New System.Drawing.Size(50, 13)
        Me.Label20_2.TabIndex = 94
        Me.Label20_2.Text = "GOMITO"
        '
        'Label20_1
        '
        Me.Label20_1.AutoSize = True
        Me.Label20_1.Location = New System.Drawing.Point(345, 33)
        Me.Label20_1.Name = "Label20_1"
        Me.Label20_1.Size = New System.Drawing.Size(47, 13)
        Me.Label20_1.TabIndex = 93
        Me.Label20_1.Text = "SPALLA"
        '
        'Label20_0
        '
        Me.Label20_0.AutoSize = True
        Me.Label20_0.Location = New System.Drawing.Point(8, 6)
        Me.Label20_0.Name = "Label20_0"
        Me.Label20_0.Size = New System.Drawing.Size(426, 13)
        Me.Label20_0.TabIndex = 60
        Me.Label20_0.Text = "Presenta attualmente, o ha presentato in passato, qualcuno dei seguenti sintomi o " & _
            "segni?"
        '
        'TabPage21
        '
        Me.TabPage21.AutoScroll = True
        Me.TabPage21.Controls.Add(Me.TextBox21_0)
        Me.TabPage21.Controls.Add(Me.Label21_24)
        Me.TabPage21.Controls.Add(Me.Label21_23)
        Me.TabPage21.Controls.Add(Me.CheckBox21_47)
        Me.TabPage21.Controls.Add(Me.CheckBox21_46)
        Me.TabPage21.Controls.Add(Me.CheckBox21_45)
        Me.TabPage21.Controls.Add(Me.Label21_22)
        Me.TabPage21.Controls.Add(Me.CheckBox21_44)
        Me.TabPage21.Controls.Add(Me.CheckBox21_43)
        Me.TabPage21.Controls.Add(Me.CheckBox21_42)
        Me.TabPage21.Controls.Add(Me.Label21_21)
        Me.TabPage21.Controls.Add(Me.CheckBox21_41)
        Me.TabPage21.Controls.Add(Me.CheckBox21_40)
        Me.TabPage21.Controls.Add(Me.CheckBox21_39)
        Me.TabPage21.Controls.Add(Me.Label21_20)
        Me.TabPage21.Controls.Add(Me.CheckBox21_38)
        Me.TabPage21.Controls.Add(Me.CheckBox21_37)
        Me.TabPage21.Controls.Add(Me.CheckBox21_36)
        Me.TabPage21.Controls.Add(Me.Label21_19)
        Me.TabPage21.Controls.Add(Me.CheckBox21_35)
        Me.TabPage21.Controls.Add(Me.Label21_18)
        Me.TabPage21.Controls.Add(Me.CheckBox21_34)
        Me.TabPage21.Controls.Add(Me.CheckBox21_33)
        Me.TabPage21.Controls.Add(Me.Label21_17)
        Me.TabPage21.Controls.Add(Me.Label21_16)
        Me.TabPage21.Controls.Add(Me.Label21_15)
        Me.TabPage21.Controls.Add(Me.Label21_14)
        Me.TabPage21.Controls.Add(Me.CheckBox21_32)
        Me.TabPage21.Controls.Add(Me.CheckBox21_31)
        Me.TabPage21.Controls.Add(Me.CheckBox21_30)
        Me.TabPage21.Controls.Add(Me.Label21_13)
        Me.TabPage21.Controls.Add(Me.CheckBox21_29)
        Me.TabPage21.Controls.Add(Me.CheckBox21_28)
        Me.TabPage21.Controls.Add(Me.CheckBox21_27)
        Me.TabPage21.Controls.Add(Me.Label21_12)
        Me.TabPage21.Controls.Add(Me.CheckBox21_26)
        Me.TabPage21.Controls.Add(Me.CheckBox21_25)
        Me.TabPage21.Controls.Add(Me.CheckBox21_24)
        Me.TabPage21.Controls.Add(Me.Label21_11)
        Me.TabPage21.Controls.Add(Me.CheckBox21_23)
        Me.TabPage21.Controls.Add(Me.CheckBox21_22)
        Me.TabPage21.Controls.Add(Me.CheckBox21_21)
        Me.TabPage21.Controls.Add(Me.Label21_10)
        Me.TabPage21.Controls.Add(Me.CheckBox21_20)
        Me.TabPage21.Controls.Add(Me.CheckBox21_19)
        Me.TabPage21.Controls.Add(Me.CheckBox21_18)
        Me.TabPage21.Controls.Add(Me.Label21_9)
        Me.TabPage21.Controls.Add(Me.CheckBox21_17)
        Me.TabPage21.Controls.Add(Me.CheckBox21_16)
        Me.TabPage21.Controls.Add(Me.CheckBox21_15)
        Me.TabPage21.Controls.Add(Me.Label21_8)
        Me.TabPage21.Controls.Add(Me.CheckBox21_14)
        Me.TabPage21.Controls.Add(Me.CheckBox21_13)
        Me.TabPage21.Controls.Add(Me.CheckBox21_12)
        Me.TabPage21.Controls.Add(Me.Label21_7)
        Me.TabPage21.Controls.Add(Me.CheckBox21_11)
        Me.TabPage21.Controls.Add(Me.CheckBox21_10)
        Me.TabPage21.Controls.Add(Me.CheckBox21_9)
        Me.TabPage21.Controls.Add(Me.Label21_6)
        Me.TabPage21.Controls.Add(Me.CheckBox21_8)
        Me.TabPage21.Controls.Add(Me.CheckBox21_7)
        Me.TabPage21.Controls.Add(Me.CheckBox21_6)
        Me.TabPage21.Controls.Add(Me.Label21_5)
        Me.TabPage21.Controls.Add(Me.CheckBox21_5)
        Me.TabPage21.Controls.Add(Me.CheckBox21_4)
        Me.TabPage21.Controls.Add(Me.CheckBox21_3)
        Me.TabPage21.Controls.Add(Me.Label21_4)
        Me.TabPage21.Controls.Add(Me.CheckBox21_2)
        Me.TabPage21.Controls.Add(Me.Label21_3)
        Me.TabPage21.Controls.Add(Me.CheckBox21_1)
        Me.TabPage21.Controls.Add(Me.CheckBox21_0)
        Me.TabPage21.Controls.Add(Me.Label21_2)
        Me.TabPage21.Controls.Add(Me.Label21_1)
        Me.TabPage21.Controls.Add(Me.Label21_0)
        Me.TabPage21.Location = New System.Drawing.Point(4, 22)
        Me.TabPage21.Name = "TabPage21"
        Me.TabPage21.Size = New System.Drawing.Size(795, 528)
        Me.TabPage21.TabIndex = 20
        Me.TabPage21.Text = "EQ_21"
        Me.TabPage21.UseVisualStyleBackColor = True
        '
        'TextBox21_0
        '
        Me.TextBox21_0.Location = New System.Drawing.Point(228, 375)
        Me.TextBox21_0.MaxLength = 100
        Me.TextBox21_0.Name = "TextBox21_0"
        Me.TextBox21_0.Size = New System.Drawing.Size(514, 20)
        Me.TextBox21_0.TabIndex = 159
        '
        'Label21_24
        '
        Me.Label21_24.AutoSize = True
        Me.Label21_24.Location = New System.Drawing.Point(8, 378)
        Me.Label21_24.Name = "Label21_24"
        Me.Label21_24.Size = New System.Drawing.Size(30, 13)
        Me.Label21_24.TabIndex = 160
        Me.Label21_24.Text = "Note"
        '
        'Label21_23
        '
        Me.Label21_23.AutoSize = True
        Me.Label21_23.Location = New System.Drawing.Point(8, 343)
        Me.Label21_23.Name = "Label21_23"
        Me.Label21_23.Size = New System.Drawing.Size(44, 13)
        Me.Label21_23.TabIndex = 158
        Me.Label21_23.Text = "Vertigini"
        '
        'CheckBox21_47
        '
        Me.CheckBox21_47.AutoSize = True
        Me.CheckBox21_47.Location = New System.Drawing.Point(722, 343)
        Me.CheckBox21_47.Name = "CheckBox21_47"
        Me.CheckBox21_47.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_47.TabIndex = 157
        Me.CheckBox21_47.UseVisualStyleBackColor = True
        '
        'CheckBox21_46
        '
        Me.CheckBox21_46.AutoSize = True
        Me.CheckBox21_46.Location = New System.Drawing.Point(597, 343)
        Me.CheckBox21_46.Name = "CheckBox21_46"
        Me.CheckBox21_46.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_46.TabIndex = 156
        Me.CheckBox21_46.UseVisualStyleBackColor = True
        '
        'CheckBox21_45
        '
        Me.CheckBox21_45.AutoSize = True
        Me.CheckBox21_45.Location = New System.Drawing.Point(499, 343)
        Me.CheckBox21_45.Name = "CheckBox21_45"
        Me.CheckBox21_45.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_45.TabIndex = 155
        Me.CheckBox21_45.UseVisualStyleBackColor = True
        '
        'Label21_22
        '
        Me.Label21_22.AutoSize = True
        Me.Label21_22.Location = New System.Drawing.Point(8, 325)
        Me.Label21_22.Name = "Label21_22"
        Me.Label21_22.Size = New System.Drawing.Size(53, 13)
        Me.Label21_22.TabIndex = 154
        Me.Label21_22.Text = "Dispepsia"
        '
        'CheckBox21_44
        '
        Me.CheckBox21_44.AutoSize = True
        Me.CheckBox21_44.Location = New System.Drawing.Point(722, 325)
        Me.CheckBox21_44.Name = "CheckBox21_44"
        Me.CheckBox21_44.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_44.TabIndex = 153
        Me.CheckBox21_44.UseVisualStyleBackColor = True
        '
        'CheckBox21_43
        '
        Me.CheckBox21_43.AutoSize = True
        Me.CheckBox21_43.Location = New System.Drawing.Point(597, 325)
        Me.CheckBox21_43.Name = "CheckBox21_43"
        Me.CheckBox21_43.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_43.TabIndex = 152
        Me.CheckBox21_43.UseVisualStyleBackColor = True
        '
        'CheckBox21_42
        '
        Me.CheckBox21_42.AutoSize = True
        Me.CheckBox21_42.Location = New System.Drawing.Point(499, 325)
        Me.CheckBox21_42.Name = "CheckBox21_42"
        Me.CheckBox21_42.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_42.TabIndex = 151
        Me.CheckBox21_42.UseVisualStyleBackColor = True
        '
        'Label21_21
        '
        Me.Label21_21.AutoSize = True
        Me.Label21_21.Location = New System.Drawing.Point(8, 307)
        Me.Label21_21.Name = "Label21_21"
        Me.Label21_21.Size = New System.Drawing.Size(44, 13)
        Me.Label21_21.TabIndex = 150
        Me.Label21_21.Text = "Nausea"
        '
        'CheckBox21_41
        '
        Me.CheckBox21_41.AutoSize = True
        Me.CheckBox21_41.Location = New System.Drawing.Point(722, 307)
        Me.CheckBox21_41.Name = "CheckBox21_41"
        Me.CheckBox21_41.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_41.TabIndex = 149
        Me.CheckBox21_41.UseVisualStyleBackColor = True
        '
        'CheckBox21_40
        '
        Me.CheckBox21_40.AutoSize = True
        Me.CheckBox21_40.Location = New System.Drawing.Point(597, 307)
        Me.CheckBox21_40.Name = "CheckBox21_40"
        Me.CheckBox21_40.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_40.TabIndex = 148
        Me.CheckBox21_40.UseVisualStyleBackColor = True
        '
        'CheckBox21_39
        '
        Me.CheckBox21_39.AutoSize = True
        Me.CheckBox21_39.Location = New System.Drawing.Point(499, 307)
        Me.CheckBox21_39.Name = "CheckBox21_39"
        Me.CheckBox21_39.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_39.TabIndex = 147
        Me.CheckBox21_39.UseVisualStyleBackColor = True
        '
        'Label21_20
        '
        Me.Label21_20.AutoSize = True
        Me.Label21_20.Location = New System.Drawing.Point(8, 289)
        Me.Label21_20.Name = "Label21_20"
        Me.Label21_20.Size = New System.Drawing.Size(42, 13)
        Me.Label21_20.TabIndex = 146
        Me.Label21_20.Text = "Astenia"
        '
        'CheckBox21_38
        '
        Me.CheckBox21_38.AutoSize = True
        Me.CheckBox21_38.Location = New System.Drawing.Point(722, 289)
        Me.CheckBox21_38.Name = "CheckBox21_38"
        Me.CheckBox21_38.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_38.TabIndex = 145
        Me.CheckBox21_38.UseVisualStyleBackColor = True
        '
        'CheckBox21_37
        '
        Me.CheckBox21_37.AutoSize = True
        Me.CheckBox21_37.Location = New System.Drawing.Point(597, 289)
        Me.CheckBox21_37.Name = "CheckBox21_37"
        Me.CheckBox21_37.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_37.TabIndex = 144
        Me.CheckBox21_37.UseVisualStyleBackColor = True
        '
        'CheckBox21_36
        '
        Me.CheckBox21_36.AutoSize = True
        Me.CheckBox21_36.Location = New System.Drawing.Point(499, 289)
        Me.CheckBox21_36.Name = "CheckBox21_36"
        Me.CheckBox21_36.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_36.TabIndex = 143
        Me.CheckBox21_36.UseVisualStyleBackColor = True
        '
        'Label21_19
        '
        Me.Label21_19.AutoSize = True
        Me.Label21_19.Location = New System.Drawing.Point(8, 271)
        Me.Label21_19.Name = "Label21_19"
        Me.Label21_19.Size = New System.Drawing.Size(43, 13)
        Me.Label21_19.TabIndex = 142
        Me.Label21_19.Text = "Cefalea"
        '
        'CheckBox21_35
        '
        Me.CheckBox21_35.AutoSize = True
        Me.CheckBox21_35.Location = New System.Drawing.Point(722, 271)
        Me.CheckBox21_35.Name = "CheckBox21_35"
        Me.CheckBox21_35.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_35.TabIndex = 141
        Me.CheckBox21_35.UseVisualStyleBackColor = True
        '
        'Label21_18
        '
        Me.Label21_18.AutoSize = True
        Me.Label21_18.Location = New System.Drawing.Point(682, 246)
        Me.Label21_18.Name = "Label21_18"
        Me.Label21_18.Size = New System.Drawing.Size(95, 13)
        Me.Label21_18.TabIndex = 140
        Me.Label21_18.Text = "> 3volte/settimana"
        '
        'CheckBox21_34
        '
        Me.CheckBox21_34.AutoSize = True
        Me.CheckBox21_34.Location = New System.Drawing.Point(597, 271)
        Me.CheckBox21_34.Name = "CheckBox21_34"
        Me.CheckBox21_34.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_34.TabIndex = 139
        Me.CheckBox21_34.UseVisualStyleBackColor = True
        '
        'CheckBox21_33
        '
        Me.CheckBox21_33.AutoSize = True
        Me.CheckBox21_33.Location = New System.Drawing.Point(499, 271)
        Me.CheckBox21_33.Name = "CheckBox21_33"
        Me.CheckBox21_33.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_33.TabIndex = 138
        Me.CheckBox21_33.UseVisualStyleBackColor = True
        '
        'Label21_17
        '
        Me.Label21_17.AutoSize = True
        Me.Label21_17.Location = New System.Drawing.Point(557, 246)
        Me.Label21_17.Name = "Label21_17"
        Me.Label21_17.Size = New System.Drawing.Size(95, 13)
        Me.Label21_17.TabIndex = 137
        Me.Label21_17.Text = "< 3volte/settimana"
        '
        'Label21_16
        '
        Me.Label21_16.AutoSize = True
        Me.Label21_16.Location = New System.Drawing.Point(494, 246)
        Me.Label21_16.Name = "Label21_16"
        Me.Label21_16.Size = New System.Drawing.Size(24, 13)
        Me.Label21_16.TabIndex = 136
        Me.Label21_16.Text = "Mai"
        '
        'Label21_15
        '
        Me.Label21_15.AutoSize = True
        Me.Label21_15.Location = New System.Drawing.Point(8, 246)
        Me.Label21_15.Name = "Label21_15"
        Me.Label21_15.Size = New System.Drawing.Size(81, 13)
        Me.Label21_15.TabIndex = 135
        Me.Label21_15.Text = "Sintomi generali"
        '
        'Label21_14
        '
        Me.Label21_14.AutoSize = True
        Me.Label21_14.Location = New System.Drawing.Point(8, 211)
        Me.Label21_14.Name = "Label21_14"
        Me.Label21_14.Size = New System.Drawing.Size(114, 13)
        Me.Label21_14.TabIndex = 134
        Me.Label21_14.Text = "Secchezza degli occhi"
        '
        'CheckBox21_32
        '
        Me.CheckBox21_32.AutoSize = True
        Me.CheckBox21_32.Location = New System.Drawing.Point(722, 211)
        Me.CheckBox21_32.Name = "CheckBox21_32"
        Me.CheckBox21_32.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_32.TabIndex = 133
        Me.CheckBox21_32.UseVisualStyleBackColor = True
        '
        'CheckBox21_31
        '
        Me.CheckBox21_31.AutoSize = True
        Me.CheckBox21_31.Location = New System.Drawing.Point(597, 211)
        Me.CheckBox21_31.Name = "CheckBox21_31"
        Me.CheckBox21_31.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_31.TabIndex = 132
        Me.CheckBox21_31.UseVisualStyleBackColor = True
        '
        'CheckBox21_30
        '
        Me.CheckBox21_30.AutoSize = True
        Me.CheckBox21_30.Location = New System.Drawing.Point(499, 211)
        Me.CheckBox21_30.Name = "CheckBox21_30"
        Me.CheckBox21_30.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_30.TabIndex = 131
        Me.CheckBox21_30.UseVisualStyleBackColor = True
        '
        'Label21_13
        '
        Me.Label21_13.AutoSize = True
        Me.Label21_13.Location = New System.Drawing.Point(8, 193)
        Me.Label21_13.Name = "Label21_13"
        Me.Label21_13.Size = New System.Drawing.Size(69, 13)
        Me.Label21_13.TabIndex = 130
        Me.Label21_13.Text = "Peso oculare"
        '
        'CheckBox21_29
        '
        Me.CheckBox21_29.AutoSize = True
        Me.CheckBox21_29.Location = New System.Drawing.Point(722, 193)
        Me.CheckBox21_29.Name = "CheckBox21_29"
        Me.CheckBox21_29.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_29.TabIndex = 129
        Me.CheckBox21_29.UseVisualStyleBackColor = True
        '
        'CheckBox21_28
        '
        Me.CheckBox21_28.AutoSize = True
        Me.CheckBox21_28.Location = New System.Drawing.Point(597, 193)
        Me.CheckBox21_28.Name = "CheckBox21_28"
        Me.CheckBox21_28.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_28.TabIndex = 128
        Me.CheckBox21_28.UseVisualStyleBackColor = True
        '
        'CheckBox21_27
        '
        Me.CheckBox21_27.AutoSize = True
        Me.CheckBox21_27.Location = New System.Drawing.Point(499, 193)
        Me.CheckBox21_27.Name = "CheckBox21_27"
        Me.CheckBox21_27.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_27.TabIndex = 127
        Me.CheckBox21_27.UseVisualStyleBackColor = True
        '
        'Label21_12
        '
        Me.Label21_12.AutoSize = True
        Me.Label21_12.Location = New System.Drawing.Point(8, 175)
        Me.Label21_12.Name = "Label21_12"
        Me.Label21_12.Size = New System.Drawing.Size(127, 13)
        Me.Label21_12.TabIndex = 126
        Me.Label21_12.Text = "Ammiccamento frequente"
        '
        'CheckBox21_26
        '
        Me.CheckBox21_26.AutoSize = True
        Me.CheckBox21_26.Location = New System.Drawing.Point(722, 175)
        Me.CheckBox21_26.Name = "CheckBox21_26"
        Me.CheckBox21_26.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_26.TabIndex = 125
        Me.CheckBox21_26.UseVisualStyleBackColor = True
        '
        'CheckBox21_25
        '
        Me.CheckBox21_25.AutoSize = True
        Me.CheckBox21_25.Location = New System.Drawing.Point(597, 175)
        Me.CheckBox21_25.Name = "CheckBox21_25"
        Me.CheckBox21_25.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_25.TabIndex = 124
        Me.CheckBox21_25.UseVisualStyleBackColor = True
        '
        'CheckBox21_24
        '
        Me.CheckBox21_24.AutoSize = True
        Me.CheckBox21_24.Location = New System.Drawing.Point(499, 175)
        Me.CheckBox21_24.Name = "CheckBox21_24"
        Me.CheckBox21_24.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_24.TabIndex = 123
        Me.CheckBox21_24.UseVisualStyleBackColor = True
        '
        'Label21_11
        '
        Me.Label21_11.AutoSize = True
        Me.Label21_11.Location = New System.Drawing.Point(8, 157)
        Me.Label21_11.Name = "Label21_11"
        Me.Label21_11.Size = New System.Drawing.Size(86, 13)
        Me.Label21_11.TabIndex = 122
        Me.Label21_11.Text = "Dolore agli occhi"
        '
        'CheckBox21_23
        '
        Me.CheckBox21_23.AutoSize = True
        Me.CheckBox21_23.Location = New System.Drawing.Point(722, 157)
        Me.CheckBox21_23.Name = "CheckBox21_23"
        Me.CheckBox21_23.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_23.TabIndex = 121
        Me.CheckBox21_23.UseVisualStyleBackColor = True
        '
        'CheckBox21_22
        '
        Me.CheckBox21_22.AutoSize = True
        Me.CheckBox21_22.Location = New System.Drawing.Point(597, 157)
        Me.CheckBox21_22.Name = "CheckBox21_22"
        Me.CheckBox21_22.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_22.TabIndex = 120
        Me.CheckBox21_22.UseVisualStyleBackColor = True
        '
        'CheckBox21_21
        '
        Me.CheckBox21_21.AutoSize = True
        Me.CheckBox21_21.Location = New System.Drawing.Point(499, 157)
        Me.CheckBox21_21.Name = "CheckBox21_21"
        Me.CheckBox21_21.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_21.TabIndex = 119
        Me.CheckBox21_21.UseVisualStyleBackColor = True
        '
        'Label21_10
        '
        Me.Label21_10.AutoSize = True
        Me.Label21_10.Location = New System.Drawing.Point(8, 139)
        Me.Label21_10.Name = "Label21_10"
        Me.Label21_10.Size = New System.Drawing.Size(46, 13)
        Me.Label21_10.TabIndex = 118
        Me.Label21_10.Text = "Bruciore"
        '
        'CheckBox21_20
        '
        Me.CheckBox21_20.AutoSize = True
        Me.CheckBox21_20.Location = New System.Drawing.Point(722, 139)
        Me.CheckBox21_20.Name = "CheckBox21_20"
        Me.CheckBox21_20.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_20.TabIndex = 117
        Me.CheckBox21_20.UseVisualStyleBackColor = True
        '
        'CheckBox21_19
        '
        Me.CheckBox21_19.AutoSize = True
        Me.CheckBox21_19.Location = New System.Drawing.Point(597, 139)
        Me.CheckBox21_19.Name = "CheckBox21_19"
        Me.CheckBox21_19.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_19.TabIndex = 116
        Me.CheckBox21_19.UseVisualStyleBackColor = True
        '
        'CheckBox21_18
        '
        Me.CheckBox21_18.AutoSize = True
        Me.CheckBox21_18.Location = New System.Drawing.Point(499, 139)
        Me.CheckBox21_18.Name = "CheckBox21_18"
        Me.CheckBox21_18.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_18.TabIndex = 115
        Me.CheckBox21_18.UseVisualStyleBackColor = True
        '
        'Label21_9
        '
        Me.Label21_9.AutoSize = True
        Me.Label21_9.Location = New System.Drawing.Point(8, 121)
        Me.Label21_9.Name = "Label21_9"
        Me.Label21_9.Size = New System.Drawing.Size(37, 13)
        Me.Label21_9.TabIndex = 114
        Me.Label21_9.Text = "Prurito"
        '
        'CheckBox21_17
        '
        Me.CheckBox21_17.AutoSize = True
        Me.CheckBox21_17.Location = New System.Drawing.Point(722, 121)
        Me.CheckBox21_17.Name = "CheckBox21_17"
        Me.CheckBox21_17.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_17.TabIndex = 113
        Me.CheckBox21_17.UseVisualStyleBackColor = True
        '
        'CheckBox21_16
        '
        Me.CheckBox21_16.AutoSize = True
        Me.CheckBox21_16.Location = New System.Drawing.Point(597, 121)
        Me.CheckBox21_16.Name = "CheckBox21_16"
        Me.CheckBox21_16.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_16.TabIndex = 112
        Me.CheckBox21_16.UseVisualStyleBackColor = True
        '
        'CheckBox21_15
        '
        Me.CheckBox21_15.AutoSize = True
        Me.CheckBox21_15.Location = New System.Drawing.Point(499, 121)
        Me.CheckBox21_15.Name = "CheckBox21_15"
        Me.CheckBox21_15.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_15.TabIndex = 111
        Me.CheckBox21_15.UseVisualStyleBackColor = True
        '
        'Label21_8
        '
        Me.Label21_8.AutoSize = True
        Me.Label21_8.Location = New System.Drawing.Point(8, 103)
        Me.Label21_8.Name = "Label21_8"
        Me.Label21_8.Size = New System.Drawing.Size(69, 13)
        Me.Label21_8.TabIndex = 110
        Me.Label21_8.Text = "Lacrimazione"
        '
        'CheckBox21_14
        '
        Me.CheckBox21_14.AutoSize = True
        Me.CheckBox21_14.Location = New System.Drawing.Point(722, 103)
        Me.CheckBox21_14.Name = "CheckBox21_14"
        Me.CheckBox21_14.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_14.TabIndex = 109
        Me.CheckBox21_14.UseVisualStyleBackColor = True
        '
        'CheckBox21_13
        '
        Me.CheckBox21_13.AutoSize = True
        Me.CheckBox21_13.Location = New System.Drawing.Point(597, 103)
        Me.CheckBox21_13.Name = "CheckBox21_13"
        Me.CheckBox21_13.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_13.TabIndex = 108
        Me.CheckBox21_13.UseVisualStyleBackColor = True
        '
        'CheckBox21_12
        '
        Me.CheckBox21_12.AutoSize = True
        Me.CheckBox21_12.Location = New System.Drawing.Point(499, 103)
        Me.CheckBox21_12.Name = "CheckBox21_12"
        Me.CheckBox21_12.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_12.TabIndex = 107
        Me.CheckBox21_12.UseVisualStyleBackColor = True
        '
        'Label21_7
        '
        Me.Label21_7.AutoSize = True
        Me.Label21_7.Location = New System.Drawing.Point(8, 85)
        Me.Label21_7.Name = "Label21_7"
        Me.Label21_7.Size = New System.Drawing.Size(133, 13)
        Me.Label21_7.TabIndex = 106
        Me.Label21_7.Text = "Percezione di aloni colorati"
        '
        'CheckBox21_11
        '
        Me.CheckBox21_11.AutoSize = True
        Me.CheckBox21_11.Location = New System.Drawing.Point(722, 85)
        Me.CheckBox21_11.Name = "CheckBox21_11"
        Me.CheckBox21_11.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_11.TabIndex = 105
        Me.CheckBox21_11.UseVisualStyleBackColor = True
        '
        'CheckBox21_10
        '
        Me.CheckBox21_10.AutoSize = True
        Me.CheckBox21_10.Location = New System.Drawing.Point(597, 85)
        Me.CheckBox21_10.Name = "CheckBox21_10"
        Me.CheckBox21_10.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_10.TabIndex = 104
        Me.CheckBox21_10.UseVisualStyleBackColor = True
        '
        'CheckBox21_9
        '
        Me.CheckBox21_9.AutoSize = True
        Me.CheckBox21_9.Location = New System.Drawing.Point(499, 85)
        Me.CheckBox21_9.Name = "CheckBox21_9"
        Me.CheckBox21_9.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_9.TabIndex = 103
        Me.CheckBox21_9.UseVisualStyleBackColor = True
        '
        'Label21_6
        '
        Me.Label21_6.AutoSize = True
        Me.Label21_6.Location = New System.Drawing.Point(8, 67)
        Me.Label21_6.Name = "Label21_6"
        Me.Label21_6.Size = New System.Drawing.Size(90, 13)
        Me.Label21_6.TabIndex = 102
        Me.Label21_6.Text = "Visione sdoppiata"
        '
        'CheckBox21_8
        '
        Me.CheckBox21_8.AutoSize = True
        Me.CheckBox21_8.Location = New System.Drawing.Point(722, 67)
        Me.CheckBox21_8.Name = "CheckBox21_8"
        Me.CheckBox21_8.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_8.TabIndex = 101
        Me.CheckBox21_8.UseVisualStyleBackColor = True
        '
        'CheckBox21_7
        '
        Me.CheckBox21_7.AutoSize = True
        Me.CheckBox21_7.Location = New System.Drawing.Point(597, 67)
        Me.CheckBox21_7.Name = "CheckBox21_7"
        Me.CheckBox21_7.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_7.TabIndex = 100
        Me.CheckBox21_7.UseVisualStyleBackColor = True
        '
        'CheckBox21_6
        '
        Me.CheckBox21_6.AutoSize = True
        Me.CheckBox21_6.Location = New System.Drawing.Point(499, 67)
        Me.CheckBox21_6.Name = "CheckBox21_6"
        Me.CheckBox21_6.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_6.TabIndex = 99
        Me.CheckBox21_6.UseVisualStyleBackColor = True
        '
        'Label21_5
        '
        Me.Label21_5.AutoSize = True
        Me.Label21_5.Location = New System.Drawing.Point(8, 49)
        Me.Label21_5.Name = "Label21_5"
        Me.Label21_5.Size = New System.Drawing.Size(85, 13)
        Me.Label21_5.TabIndex = 98
        Me.Label21_5.Text = "Visione sfuocata"
        '
        'CheckBox21_5
        '
        Me.CheckBox21_5.AutoSize = True
        Me.CheckBox21_5.Location = New System.Drawing.Point(722, 49)
        Me.CheckBox21_5.Name = "CheckBox21_5"
        Me.CheckBox21_5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_5.TabIndex = 97
        Me.CheckBox21_5.UseVisualStyleBackColor = True
        '
        'CheckBox21_4
        '
        Me.CheckBox21_4.AutoSize = True
        Me.CheckBox21_4.Location = New System.Drawing.Point(597, 49)
        Me.CheckBox21_4.Name = "CheckBox21_4"
        Me.CheckBox21_4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_4.TabIndex = 96
        Me.CheckBox21_4.UseVisualStyleBackColor = True
        '
        'CheckBox21_3
        '
        Me.CheckBox21_3.AutoSize = True
        Me.CheckBox21_3.Location = New System.Drawing.Point(499, 49)
        Me.CheckBox21_3.Name = "CheckBox21_3"
        Me.CheckBox21_3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_3.TabIndex = 95
        Me.CheckBox21_3.UseVisualStyleBackColor = True
        '
        'Label21_4
        '
        Me.Label21_4.AutoSize = True
        Me.Label21_4.Location = New System.Drawing.Point(8, 31)
        Me.Label21_4.Name = "Label21_4"
        Me.Label21_4.Size = New System.Drawing.Size(51, 13)
        Me.Label21_4.TabIndex = 94
        Me.Label21_4.Text = "Fotofobia"
        '
        'CheckBox21_2
        '
        Me.CheckBox21_2.AutoSize = True
        Me.CheckBox21_2.Location = New System.Drawing.Point(722, 31)
        Me.CheckBox21_2.Name = "CheckBox21_2"
        Me.CheckBox21_2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_2.TabIndex = 93
        Me.CheckBox21_2.UseVisualStyleBackColor = True
        '
        'Label21_3
        '
        Me.Label21_3.AutoSize = True
        Me.Label21_3.Location = New System.Drawing.Point(682, 6)
        Me.Label21_3.Name = "Label21_3"
        Me.Label21_3.Size = New System.Drawing.Size(95, 13)
        Me.Label21_3.TabIndex = 92
        Me.Label21_3.Text = "> 3volte/settimana"
        '
        'CheckBox21_1
        '
        Me.CheckBox21_1.AutoSize = True
        Me.CheckBox21_1.Location = New System.Drawing.Point(597, 31)
        Me.CheckBox21_1.Name = "CheckBox21_1"
        Me.CheckBox21_1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_1.TabIndex = 91
        Me.CheckBox21_1.UseVisualStyleBackColor = True
        '
        'CheckBox21_0
        '
        Me.CheckBox21_0.AutoSize = True
        Me.CheckBox21_0.Location = New System.Drawing.Point(499, 31)
        Me.CheckBox21_0.Name = "CheckBox21_0"
        Me.CheckBox21_0.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21_0.TabIndex = 90
        Me.CheckBox21_0.UseVisualStyleBackColor = True
        '
        'Label21_2
        '
        Me.Label21_2.AutoSize = True
        Me.Label21_2.Location = New System.Drawing.Point(557, 6)
        Me.Label21_2.Name = "Label21_2"
        Me.Label21_2.Size = New System.Drawing.Size(95, 13)
        Me.Label21_2.TabIndex = 89
        Me.Label21_2.Text = "< 3volte/settimana"
        '
        'Label21_1
        '
        Me.Label21_1.AutoSize = True
        Me.Label21_1.Location = New System.Drawing.Point(494, 6)
        Me.Label21_1.Name = "Label21_1"
        Me.Label21_1.Size = New System.Drawing.Size(24, 13)
        Me.Label21_1.TabIndex = 88
        Me.Label21_1.Text = "Mai"
        '
        'Label21_0
        '
        Me.Label21_0.AutoSize = True
        Me.Label21_0.Location = New System.Drawing.Point(8, 6)
        Me.Label21_0.Name = "Label21_0"
        Me.Label21_0.Size = New System.Drawing.Size(75, 13)
        Me.Label21_0.TabIndex = 87
        Me.Label21_0.Text = "Sintomi oculari"
        '
        'TabPage22
        '
        Me.TabPage22.AutoScroll = True
        Me.TabPage22.Controls.Add(Me.CheckBox22_11)
        Me.TabPage22.Controls.Add(Me.CheckBox22_10)
        Me.TabPage22.Controls.Add(Me.ButtonLookup22_5)
        Me.TabPage22.Controls.Add(Me.TextBox22_5)
        Me.TabPage22.Controls.Add(Me.CheckBox22_9)
        Me.TabPage22.Controls.Add(Me.CheckBox22_8)
        Me.TabPage22.Controls.Add(Me.ButtonLookup22_4)
        Me.TabPage22.Controls.Add(Me.TextBox22_4)
        Me.TabPage22.Controls.Add(Me.CheckBox22_7)
        Me.TabPage22.Controls.Add(Me.CheckBox22_6)
        Me.TabPage22.Controls.Add(Me.ButtonLookup22_3)
        Me.TabPage22.Controls.Add(Me.TextBox22_3)
        Me.TabPage22.Controls.Add(Me.CheckBox22_5)
        Me.TabPage22.Controls.Add(Me.CheckBox22_4)
        Me.TabPage22.Controls.Add(Me.ButtonLookup22_2)
        Me.TabPage22.Controls.Add(Me.TextBox22_2)
        Me.TabPage22.Controls.Add(Me.CheckBox22_3)
        Me.TabPage22.Controls.Add(Me.CheckBox22_2)
        Me.TabPage22.Controls.Add(Me.ButtonLookup22_1)
        Me.TabPage22.Controls.Add(Me.TextBox22_1)
        Me.TabPage22.Controls.Add(Me.CheckBox22_1)
        Me.TabPage22.Controls.Add(Me.CheckBox22_0)
        Me.TabPage22.Controls.Add(Me.Label22_2)
        Me.TabPage22.Controls.Add(Me.Label22_1)
        Me.TabPage22.Controls.Add(Me.ButtonLookup22_0)
        Me.TabPage22.Controls.Add(Me.TextBox22_0)
        Me.TabPage22.Controls.Add(Me.Label22_0)
        Me.TabPage22.Location = New System.Drawing.Point(4, 22)
        Me.TabPage22.Name = "TabPage22"
        Me.TabPage22.Size = New System.Drawing.Size(795, 528)
        Me.TabPage22.TabIndex = 21
        Me.TabPage22.Text = "EQ_22"
        Me.TabPage22.UseVisualStyleBackColor = True
        '
        'CheckBox22_11
        '
        Me.CheckBox22_11.AutoSize = True
        Me.CheckBox22_11.Location = New System.Drawing.Point(719, 161)
        Me.CheckBox22_11.Name = "CheckBox22_11"
        Me.CheckBox22_11.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox22_11.TabIndex = 106
        Me.CheckBox22_11.UseVisualStyleBackColor = True
        '
        'CheckBox22_10
        '
        Me.CheckBox22_10.AutoSize = True
        Me.CheckBox22_10.Location = New System.Drawing.Point(630, 161)
        Me.CheckBox22_10.Name = "CheckBox22_10"
        Me.CheckBox22_10.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox22_10.TabIndex = 105
        Me.CheckBox22_10.UseVisualStyleBackColor = True
        '
        'ButtonLookup22_5
        '
        Me.ButtonLookup22_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup22_5.Location = New System.Drawing.Point(517, 162)
        Me.ButtonLookup22_5.Name = "ButtonLookup22_5"
        Me.ButtonLookup22_5.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup22_5.TabIndex = 104
        Me.ButtonLookup22_5.Text = ",,,"
        Me.ButtonLookup22_5.UseVisualStyleBackColor = True
        '
        'TextBox22_5
        '
        Me.TextBox22_5.Location = New System.Drawing.Point(11, 161)
        Me.TextBox22_5.MaxLength = 100
        Me.TextBox22_5.Name = "TextBox22_5"
        Me.TextBox22_5.Size = New System.Drawing.Size(500, 20)
        Me.TextBox22_5.TabIndex = 103
        '
        'CheckBox22_9
        '
        Me.CheckBox22_9.AutoSize = True
        Me.CheckBox22_9.Location = New System.Drawing.Point(719, 135)
        Me.CheckBox22_9.Name = "CheckBox22_9"
        Me.CheckBox22_9.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox22_9.TabIndex = 102
        Me.CheckBox22_9.UseVisualStyleBackColor = True
        '
        'CheckBox22_8
        '
        Me.CheckBox22_8.AutoSize = True
        Me.CheckBox22_8.Location = New System.Drawing.Point(630, 135)
        Me.CheckBox22_8.Name = "CheckBox22_8"
        Me.CheckBox22_8.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox22_8.TabIndex = 101
        Me.CheckBox22_8.UseVisualStyleBackColor = True
        '
        'ButtonLookup22_4
        '
        Me.ButtonLookup22_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup22_4.Location = New System.Drawing.Point(517, 136)
        Me.ButtonLookup22_4.Name = "ButtonLookup22_4"
        Me.ButtonLookup22_4.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup22_4.TabIndex = 100
        Me.ButtonLookup22_4.Text = ",,,"
        Me.ButtonLookup22_4.UseVisualStyleBackColor = True
        '
        'TextBox22_4
        '
        Me.TextBox22_4.Location = New System.Drawing.Point(11, 135)
        Me.TextBox22_4.MaxLength = 100
        Me.TextBox22_4.Name = "TextBox22_4"
        Me.TextBox22_4.Size = New System.Drawing.Size(500, 20)
        Me.TextBox22_4.TabIndex = 99
        '
        'CheckBox22_7
        '
        Me.CheckBox22_7.AutoSize = True
        Me.CheckBox22_7.Location = New System.Drawing.Point(719, 109)
        Me.CheckBox22_7.Name = "CheckBox22_7"
        Me.CheckBox22_7.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox22_7.TabIndex = 98
        Me.CheckBox22_7.UseVisualStyleBackColor = True
        '
        'CheckBox22_6
        '
        Me.CheckBox22_6.AutoSize = True
        Me.CheckBox22_6.Location = New System.Drawing.Point(630, 109)
        Me.CheckBox22_6.Name = "CheckBox22_6"
        Me.CheckBox22_6.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox22_6.TabIndex = 97
        Me.CheckBox22_6.UseVisualStyleBackColor = True
        '
        'ButtonLookup22_3
        '
        Me.ButtonLookup22_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup22_3.Location = New System.Drawing.Point(517, 110)
        Me.ButtonLookup22_3.Name = "ButtonLookup22_3"
        Me.ButtonLookup22_3.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup22_3.TabIndex = 96
        Me.ButtonLookup22_3.Text = ",,,"
        Me.ButtonLookup22_3.UseVisualStyleBackColor = True
        '
        'TextBox22_3
        '
        Me.TextBox22_3.Location = New System.Drawing.Point(11, 109)
        Me.TextBox22_3.MaxLength = 100
        Me.TextBox22_3.Name = "TextBox22_3"
        Me.TextBox22_3.Size = New System.Drawing.Size(500, 20)
        Me.TextBox22_3.TabIndex = 95
        '
        'CheckBox22_5
        '
        Me.CheckBox22_5.AutoSize = True
        Me.CheckBox22_5.Location = New System.Drawing.Point(719, 83)
        Me.CheckBox22_5.Name = "CheckBox22_5"
        Me.CheckBox22_5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox22_5.TabIndex = 94
        Me.CheckBox22_5.UseVisualStyleBackColor = True
        '
        'CheckBox22_4
        '
        Me.CheckBox22_4.AutoSize = True
        Me.CheckBox22_4.Location = New System.Drawing.Point(630, 83)
        Me.CheckBox22_4.Name = "CheckBox22_4"
        Me.CheckBox22_4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox22_4.TabIndex = 93
        Me.CheckBox22_4.UseVisualStyleBackColor = True
        '
        'ButtonLookup22_2
        '
        Me.ButtonLookup22_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup22_2.Location = New System.Drawing.Point(517, 84)
        Me.ButtonLookup22_2.Name = "ButtonLookup22_2"
        Me.ButtonLookup22_2.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup22_2.TabIndex = 92
        Me.ButtonLookup22_2.Text = ",,,"
        Me.ButtonLookup22_2.UseVisualStyleBackColor = True
        '
        'TextBox22_2
        '
        Me.TextBox22_2.Location = New System.Drawing.Point(11, 83)
        Me.TextBox22_2.MaxLength = 100
        Me.TextBox22_2.Name = "TextBox22_2"
        Me.TextBox22_2.Size = New System.Drawing.Size(500, 20)
        Me.TextBox22_2.TabIndex = 91
        '
        'CheckBox22_3
        '
        Me.CheckBox22_3.AutoSize = True
        Me.CheckBox22_3.Location = New System.Drawing.Point(719, 57)
        Me.CheckBox22_3.Name = "CheckBox22_3"
        Me.CheckBox22_3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox22_3.TabIndex = 90
        Me.CheckBox22_3.UseVisualStyleBackColor = True
        '
        'CheckBox22_2
        '
        Me.CheckBox22_2.AutoSize = True
        Me.CheckBox22_2.Location = New System.Drawing.Point(630, 57)
        Me.CheckBox22_2.Name = "CheckBox22_2"
        Me.CheckBox22_2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox22_2.TabIndex = 89
        Me.CheckBox22_2.UseVisualStyleBackColor = True
        '
        'ButtonLookup22_1
        '
        Me.ButtonLookup22_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup22_1.Location = New System.Drawing.Point(517, 58)
        Me.ButtonLookup22_1.Name = "ButtonLookup22_1"
        Me.ButtonLookup22_1.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup22_1.TabIndex = 88
        Me.ButtonLookup22_1.Text = ",,,"
        Me.ButtonLookup22_1.UseVisualStyleBackColor = True
        '
        'TextBox22_1
        '
        Me.TextBox22_1.Location = New System.Drawing.Point(11, 57)
        Me.TextBox22_1.MaxLength = 100
        Me.TextBox22_1.Name = "TextBox22_1"
        Me.TextBox22_1.Size = New System.Drawing.Size(500, 20)
        Me.TextBox22_1.TabIndex = 87
        '
        'CheckBox22_1
        '
        Me.CheckBox22_1.AutoSize = True
        Me.CheckBox22_1.Location = New System.Drawing.Point(719, 31)
        Me.CheckBox22_1.Name = "CheckBox22_1"
        Me.CheckBox22_1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox22_1.TabIndex = 86
        Me.CheckBox22_1.UseVisualStyleBackColor = True
        '
        'CheckBox22_0
        '
        Me.CheckBox22_0.AutoSize = True
        Me.CheckBox22_0.Location = New System.Drawing.Point(630, 31)
        Me.CheckBox22_0.Name = "CheckBox22_0"
        Me.CheckBox22_0.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox22_0.TabIndex = 85
        Me.CheckBox22_0.UseVisualStyleBackColor = True
        '
        'Label22_2
        '
        Me.Label22_2.AutoSize = True
        Me.Label22_2.Location = New System.Drawing.Point(709, 6)
        Me.Label22_2.Name = "Label22_2"
        Me.Label22_2.Size = New System.Drawing.Size(35, 13)
        Me.Label22_2.TabIndex = 84
        Me.Label22_2.Text = "Usato"
        '
        'Label22_1
        '
        Me.Label22_1.AutoSize = True
        Me.Label22_1.Location = New System.Drawing.Point(618, 6)
        Me.Label22_1.Name = "Label22_1"
        Me.Label22_1.Size = New System.Drawing.Size(39, 13)
        Me.Label22_1.TabIndex = 83
        Me.Label22_1.Text = "Fornito"
        '
        'ButtonLookup22_0
        '
        Me.ButtonLookup22_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup22_0.Location = New System.Drawing.Point(517, 32)
        Me.ButtonLookup22_0.Name = "ButtonLookup22_0"
    End Sub

End Class
