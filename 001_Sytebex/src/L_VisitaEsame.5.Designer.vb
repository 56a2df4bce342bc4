Partial Class L_VisitaEsame
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Me.Label18_13.Location = New System.Drawing.Point(8, 338)
        Me.Label18_13.Name = "Label18_13"
        Me.Label18_13.Size = New System.Drawing.Size(172, 13)
        Me.Label18_13.TabIndex = 202
        Me.Label18_13.Text = "Usi medicine per i suddetti disturbi?"
        '
        'TextBox18_14
        '
        Me.TextBox18_14.Location = New System.Drawing.Point(640, 310)
        Me.TextBox18_14.MaxLength = 100
        Me.TextBox18_14.Name = "TextBox18_14"
        Me.TextBox18_14.Size = New System.Drawing.Size(120, 20)
        Me.TextBox18_14.TabIndex = 197
        '
        'TextBox18_13
        '
        Me.TextBox18_13.Location = New System.Drawing.Point(456, 310)
        Me.TextBox18_13.MaxLength = 100
        Me.TextBox18_13.Name = "TextBox18_13"
        Me.TextBox18_13.Size = New System.Drawing.Size(120, 20)
        Me.TextBox18_13.TabIndex = 196
        '
        'TextBox18_12
        '
        Me.TextBox18_12.Location = New System.Drawing.Point(278, 310)
        Me.TextBox18_12.MaxLength = 100
        Me.TextBox18_12.Name = "TextBox18_12"
        Me.TextBox18_12.Size = New System.Drawing.Size(120, 20)
        Me.TextBox18_12.TabIndex = 195
        '
        'Label18_12
        '
        Me.Label18_12.AutoSize = True
        Me.Label18_12.Location = New System.Drawing.Point(8, 313)
        Me.Label18_12.Name = "Label18_12"
        Me.Label18_12.Size = New System.Drawing.Size(189, 13)
        Me.Label18_12.TabIndex = 198
        Me.Label18_12.Text = "Da quanti anni presenti questi disturbi?"
        '
        'CheckBox18_21
        '
        Me.CheckBox18_21.AutoSize = True
        Me.CheckBox18_21.Location = New System.Drawing.Point(640, 288)
        Me.CheckBox18_21.Name = "CheckBox18_21"
        Me.CheckBox18_21.Size = New System.Drawing.Size(95, 17)
        Me.CheckBox18_21.TabIndex = 194
        Me.CheckBox18_21.Text = "agli arti inferiori"
        Me.CheckBox18_21.UseVisualStyleBackColor = True
        '
        'CheckBox18_20
        '
        Me.CheckBox18_20.AutoSize = True
        Me.CheckBox18_20.Location = New System.Drawing.Point(456, 288)
        Me.CheckBox18_20.Name = "CheckBox18_20"
        Me.CheckBox18_20.Size = New System.Drawing.Size(134, 17)
        Me.CheckBox18_20.TabIndex = 193
        Me.CheckBox18_20.Text = "anteriormente al torace"
        Me.CheckBox18_20.UseVisualStyleBackColor = True
        '
        'CheckBox18_19
        '
        Me.CheckBox18_19.AutoSize = True
        Me.CheckBox18_19.Location = New System.Drawing.Point(278, 288)
        Me.CheckBox18_19.Name = "CheckBox18_19"
        Me.CheckBox18_19.Size = New System.Drawing.Size(101, 17)
        Me.CheckBox18_19.TabIndex = 192
        Me.CheckBox18_19.Text = "agli arti superiori"
        Me.CheckBox18_19.UseVisualStyleBackColor = True
        '
        'Label18_11
        '
        Me.Label18_11.AutoSize = True
        Me.Label18_11.Location = New System.Drawing.Point(8, 268)
        Me.Label18_11.Name = "Label18_11"
        Me.Label18_11.Size = New System.Drawing.Size(123, 13)
        Me.Label18_11.TabIndex = 191
        Me.Label18_11.Text = "Hai dolore che si irradia?"
        '
        'CheckBox18_18
        '
        Me.CheckBox18_18.AutoSize = True
        Me.CheckBox18_18.Location = New System.Drawing.Point(278, 268)
        Me.CheckBox18_18.Name = "CheckBox18_18"
        Me.CheckBox18_18.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox18_18.TabIndex = 190
        Me.CheckBox18_18.UseVisualStyleBackColor = True
        '
        'TextBox18_11
        '
        Me.TextBox18_11.Location = New System.Drawing.Point(640, 241)
        Me.TextBox18_11.MaxLength = 100
        Me.TextBox18_11.Name = "TextBox18_11"
        Me.TextBox18_11.Size = New System.Drawing.Size(120, 20)
        Me.TextBox18_11.TabIndex = 188
        '
        'TextBox18_10
        '
        Me.TextBox18_10.Location = New System.Drawing.Point(456, 241)
        Me.TextBox18_10.MaxLength = 100
        Me.TextBox18_10.Name = "TextBox18_10"
        Me.TextBox18_10.Size = New System.Drawing.Size(120, 20)
        Me.TextBox18_10.TabIndex = 187
        '
        'TextBox18_9
        '
        Me.TextBox18_9.Location = New System.Drawing.Point(278, 241)
        Me.TextBox18_9.MaxLength = 100
        Me.TextBox18_9.Name = "TextBox18_9"
        Me.TextBox18_9.Size = New System.Drawing.Size(120, 20)
        Me.TextBox18_9.TabIndex = 186
        '
        'Label18_10
        '
        Me.Label18_10.AutoSize = True
        Me.Label18_10.Location = New System.Drawing.Point(8, 244)
        Me.Label18_10.Name = "Label18_10"
        Me.Label18_10.Size = New System.Drawing.Size(114, 13)
        Me.Label18_10.TabIndex = 189
        Me.Label18_10.Text = "Quanti giorni è durato?"
        '
        'TextBox18_8
        '
        Me.TextBox18_8.Location = New System.Drawing.Point(640, 216)
        Me.TextBox18_8.MaxLength = 100
        Me.TextBox18_8.Name = "TextBox18_8"
        Me.TextBox18_8.Size = New System.Drawing.Size(120, 20)
        Me.TextBox18_8.TabIndex = 184
        '
        'TextBox18_7
        '
        Me.TextBox18_7.Location = New System.Drawing.Point(456, 216)
        Me.TextBox18_7.MaxLength = 100
        Me.TextBox18_7.Name = "TextBox18_7"
        Me.TextBox18_7.Size = New System.Drawing.Size(120, 20)
        Me.TextBox18_7.TabIndex = 183
        '
        'TextBox18_6
        '
        Me.TextBox18_6.Location = New System.Drawing.Point(278, 216)
        Me.TextBox18_6.MaxLength = 100
        Me.TextBox18_6.Name = "TextBox18_6"
        Me.TextBox18_6.Size = New System.Drawing.Size(120, 20)
        Me.TextBox18_6.TabIndex = 182
        '
        'Label18_9
        '
        Me.Label18_9.AutoSize = True
        Me.Label18_9.Location = New System.Drawing.Point(8, 219)
        Me.Label18_9.Name = "Label18_9"
        Me.Label18_9.Size = New System.Drawing.Size(164, 13)
        Me.Label18_9.TabIndex = 185
        Me.Label18_9.Text = "Quante volte negli ultimi 12 mesi?"
        '
        'CheckBox18_17
        '
        Me.CheckBox18_17.AutoSize = True
        Me.CheckBox18_17.Location = New System.Drawing.Point(640, 194)
        Me.CheckBox18_17.Name = "CheckBox18_17"
        Me.CheckBox18_17.Size = New System.Drawing.Size(58, 17)
        Me.CheckBox18_17.TabIndex = 181
        Me.CheckBox18_17.Text = "a volte"
        Me.CheckBox18_17.UseVisualStyleBackColor = True
        '
        'CheckBox18_15
        '
        Me.CheckBox18_15.AutoSize = True
        Me.CheckBox18_15.Location = New System.Drawing.Point(456, 194)
        Me.CheckBox18_15.Name = "CheckBox18_15"
        Me.CheckBox18_15.Size = New System.Drawing.Size(58, 17)
        Me.CheckBox18_15.TabIndex = 180
        Me.CheckBox18_15.Text = "a volte"
        Me.CheckBox18_15.UseVisualStyleBackColor = True
        '
        'CheckBox18_13
        '
        Me.CheckBox18_13.AutoSize = True
        Me.CheckBox18_13.Location = New System.Drawing.Point(278, 194)
        Me.CheckBox18_13.Name = "CheckBox18_13"
        Me.CheckBox18_13.Size = New System.Drawing.Size(58, 17)
        Me.CheckBox18_13.TabIndex = 179
        Me.CheckBox18_13.Text = "a volte"
        Me.CheckBox18_13.UseVisualStyleBackColor = True
        '
        'Label18_8
        '
        Me.Label18_8.AutoSize = True
        Me.Label18_8.Location = New System.Drawing.Point(8, 171)
        Me.Label18_8.Name = "Label18_8"
        Me.Label18_8.Size = New System.Drawing.Size(101, 13)
        Me.Label18_8.TabIndex = 178
        Me.Label18_8.Text = "Se si, quante volte?"
        '
        'CheckBox18_16
        '
        Me.CheckBox18_16.AutoSize = True
        Me.CheckBox18_16.Location = New System.Drawing.Point(640, 171)
        Me.CheckBox18_16.Name = "CheckBox18_16"
        Me.CheckBox18_16.Size = New System.Drawing.Size(76, 17)
        Me.CheckBox18_16.TabIndex = 177
        Me.CheckBox18_16.Text = "tutti i giorni"
        Me.CheckBox18_16.UseVisualStyleBackColor = True
        '
        'CheckBox18_14
        '
        Me.CheckBox18_14.AutoSize = True
        Me.CheckBox18_14.Location = New System.Drawing.Point(456, 171)
        Me.CheckBox18_14.Name = "CheckBox18_14"
        Me.CheckBox18_14.Size = New System.Drawing.Size(76, 17)
        Me.CheckBox18_14.TabIndex = 176
        Me.CheckBox18_14.Text = "tutti i giorni"
        Me.CheckBox18_14.UseVisualStyleBackColor = True
        '
        'CheckBox18_12
        '
        Me.CheckBox18_12.AutoSize = True
        Me.CheckBox18_12.Location = New System.Drawing.Point(278, 171)
        Me.CheckBox18_12.Name = "CheckBox18_12"
        Me.CheckBox18_12.Size = New System.Drawing.Size(76, 17)
        Me.CheckBox18_12.TabIndex = 175
        Me.CheckBox18_12.Text = "tutti i giorni"
        Me.CheckBox18_12.UseVisualStyleBackColor = True
        '
        'Label18_7
        '
        Me.Label18_7.AutoSize = True
        Me.Label18_7.Location = New System.Drawing.Point(8, 149)
        Me.Label18_7.Name = "Label18_7"
        Me.Label18_7.Size = New System.Drawing.Size(61, 13)
        Me.Label18_7.TabIndex = 174
        Me.Label18_7.Text = "Hai dolore?"
        '
        'CheckBox18_11
        '
        Me.CheckBox18_11.AutoSize = True
        Me.CheckBox18_11.Location = New System.Drawing.Point(640, 149)
        Me.CheckBox18_11.Name = "CheckBox18_11"
        Me.CheckBox18_11.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox18_11.TabIndex = 173
        Me.CheckBox18_11.UseVisualStyleBackColor = True
        '
        'CheckBox18_10
        '
        Me.CheckBox18_10.AutoSize = True
        Me.CheckBox18_10.Location = New System.Drawing.Point(456, 149)
        Me.CheckBox18_10.Name = "CheckBox18_10"
        Me.CheckBox18_10.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox18_10.TabIndex = 172
        Me.CheckBox18_10.UseVisualStyleBackColor = True
        '
        'CheckBox18_9
        '
        Me.CheckBox18_9.AutoSize = True
        Me.CheckBox18_9.Location = New System.Drawing.Point(278, 149)
        Me.CheckBox18_9.Name = "CheckBox18_9"
        Me.CheckBox18_9.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox18_9.TabIndex = 171
        Me.CheckBox18_9.UseVisualStyleBackColor = True
        '
        'TextBox18_5
        '
        Me.TextBox18_5.Location = New System.Drawing.Point(640, 123)
        Me.TextBox18_5.MaxLength = 100
        Me.TextBox18_5.Name = "TextBox18_5"
        Me.TextBox18_5.Size = New System.Drawing.Size(120, 20)
        Me.TextBox18_5.TabIndex = 169
        '
        'TextBox18_4
        '
        Me.TextBox18_4.Location = New System.Drawing.Point(456, 123)
        Me.TextBox18_4.MaxLength = 100
        Me.TextBox18_4.Name = "TextBox18_4"
        Me.TextBox18_4.Size = New System.Drawing.Size(120, 20)
        Me.TextBox18_4.TabIndex = 168
        '
        'TextBox18_3
        '
        Me.TextBox18_3.Location = New System.Drawing.Point(278, 123)
        Me.TextBox18_3.MaxLength = 100
        Me.TextBox18_3.Name = "TextBox18_3"
        Me.TextBox18_3.Size = New System.Drawing.Size(120, 20)
        Me.TextBox18_3.TabIndex = 167
        '
        'Label18_6
        '
        Me.Label18_6.AutoSize = True
        Me.Label18_6.Location = New System.Drawing.Point(8, 126)
        Me.Label18_6.Name = "Label18_6"
        Me.Label18_6.Size = New System.Drawing.Size(114, 13)
        Me.Label18_6.TabIndex = 170
        Me.Label18_6.Text = "Quanti giorni è durato?"
        '
        'TextBox18_2
        '
        Me.TextBox18_2.Location = New System.Drawing.Point(640, 98)
        Me.TextBox18_2.MaxLength = 100
        Me.TextBox18_2.Name = "TextBox18_2"
        Me.TextBox18_2.Size = New System.Drawing.Size(120, 20)
        Me.TextBox18_2.TabIndex = 165
        '
        'TextBox18_1
        '
        Me.TextBox18_1.Location = New System.Drawing.Point(456, 98)
        Me.TextBox18_1.MaxLength = 100
        Me.TextBox18_1.Name = "TextBox18_1"
        Me.TextBox18_1.Size = New System.Drawing.Size(120, 20)
        Me.TextBox18_1.TabIndex = 164
        '
        'TextBox18_0
        '
        Me.TextBox18_0.Location = New System.Drawing.Point(278, 98)
        Me.TextBox18_0.MaxLength = 100
        Me.TextBox18_0.Name = "TextBox18_0"
        Me.TextBox18_0.Size = New System.Drawing.Size(120, 20)
        Me.TextBox18_0.TabIndex = 163
        '
        'Label18_5
        '
        Me.Label18_5.AutoSize = True
        Me.Label18_5.Location = New System.Drawing.Point(8, 101)
        Me.Label18_5.Name = "Label18_5"
        Me.Label18_5.Size = New System.Drawing.Size(164, 13)
        Me.Label18_5.TabIndex = 166
        Me.Label18_5.Text = "Quante volte negli ultimi 12 mesi?"
        '
        'CheckBox18_8
        '
        Me.CheckBox18_8.AutoSize = True
        Me.CheckBox18_8.Location = New System.Drawing.Point(640, 76)
        Me.CheckBox18_8.Name = "CheckBox18_8"
        Me.CheckBox18_8.Size = New System.Drawing.Size(58, 17)
        Me.CheckBox18_8.TabIndex = 109
        Me.CheckBox18_8.Text = "a volte"
        Me.CheckBox18_8.UseVisualStyleBackColor = True
        '
        'CheckBox18_6
        '
        Me.CheckBox18_6.AutoSize = True
        Me.CheckBox18_6.Location = New System.Drawing.Point(456, 76)
        Me.CheckBox18_6.Name = "CheckBox18_6"
        Me.CheckBox18_6.Size = New System.Drawing.Size(58, 17)
        Me.CheckBox18_6.TabIndex = 108
        Me.CheckBox18_6.Text = "a volte"
        Me.CheckBox18_6.UseVisualStyleBackColor = True
        '
        'CheckBox18_4
        '
        Me.CheckBox18_4.AutoSize = True
        Me.CheckBox18_4.Location = New System.Drawing.Point(278, 76)
        Me.CheckBox18_4.Name = "CheckBox18_4"
        Me.CheckBox18_4.Size = New System.Drawing.Size(58, 17)
        Me.CheckBox18_4.TabIndex = 107
        Me.CheckBox18_4.Text = "a volte"
        Me.CheckBox18_4.UseVisualStyleBackColor = True
        '
        'Label18_4
        '
        Me.Label18_4.AutoSize = True
        Me.Label18_4.Location = New System.Drawing.Point(8, 53)
        Me.Label18_4.Name = "Label18_4"
        Me.Label18_4.Size = New System.Drawing.Size(101, 13)
        Me.Label18_4.TabIndex = 106
        Me.Label18_4.Text = "Se si, quante volte?"
        '
        'CheckBox18_7
        '
        Me.CheckBox18_7.AutoSize = True
        Me.CheckBox18_7.Location = New System.Drawing.Point(640, 53)
        Me.CheckBox18_7.Name = "CheckBox18_7"
        Me.CheckBox18_7.Size = New System.Drawing.Size(76, 17)
        Me.CheckBox18_7.TabIndex = 105
        Me.CheckBox18_7.Text = "tutti i giorni"
        Me.CheckBox18_7.UseVisualStyleBackColor = True
        '
        'CheckBox18_5
        '
        Me.CheckBox18_5.AutoSize = True
        Me.CheckBox18_5.Location = New System.Drawing.Point(456, 53)
        Me.CheckBox18_5.Name = "CheckBox18_5"
        Me.CheckBox18_5.Size = New System.Drawing.Size(76, 17)
        Me.CheckBox18_5.TabIndex = 104
        Me.CheckBox18_5.Text = "tutti i giorni"
        Me.CheckBox18_5.UseVisualStyleBackColor = True
        '
        'CheckBox18_3
        '
        Me.CheckBox18_3.AutoSize = True
        Me.CheckBox18_3.Location = New System.Drawing.Point(278, 53)
        Me.CheckBox18_3.Name = "CheckBox18_3"
        Me.CheckBox18_3.Size = New System.Drawing.Size(76, 17)
        Me.CheckBox18_3.TabIndex = 103
        Me.CheckBox18_3.Text = "tutti i giorni"
        Me.CheckBox18_3.UseVisualStyleBackColor = True
        '
        'Label18_3
        '
        Me.Label18_3.AutoSize = True
        Me.Label18_3.Location = New System.Drawing.Point(8, 31)
        Me.Label18_3.Name = "Label18_3"
        Me.Label18_3.Size = New System.Drawing.Size(65, 13)
        Me.Label18_3.TabIndex = 102
        Me.Label18_3.Text = "Hai fastidio?"
        '
        'CheckBox18_2
        '
        Me.CheckBox18_2.AutoSize = True
        Me.CheckBox18_2.Location = New System.Drawing.Point(640, 31)
        Me.CheckBox18_2.Name = "CheckBox18_2"
        Me.CheckBox18_2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox18_2.TabIndex = 101
        Me.CheckBox18_2.UseVisualStyleBackColor = True
        '
        'Label18_2
        '
        Me.Label18_2.AutoSize = True
        Me.Label18_2.Location = New System.Drawing.Point(640, 6)
        Me.Label18_2.Name = "Label18_2"
        Me.Label18_2.Size = New System.Drawing.Size(79, 13)
        Me.Label18_2.TabIndex = 100
        Me.Label18_2.Text = "Tratto Lombare"
        '
        'CheckBox18_1
        '
        Me.CheckBox18_1.AutoSize = True
        Me.CheckBox18_1.Location = New System.Drawing.Point(456, 31)
        Me.CheckBox18_1.Name = "CheckBox18_1"
        Me.CheckBox18_1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox18_1.TabIndex = 99
        Me.CheckBox18_1.UseVisualStyleBackColor = True
        '
        'CheckBox18_0
        '
        Me.CheckBox18_0.AutoSize = True
        Me.CheckBox18_0.Location = New System.Drawing.Point(278, 31)
        Me.CheckBox18_0.Name = "CheckBox18_0"
        Me.CheckBox18_0.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox18_0.TabIndex = 98
        Me.CheckBox18_0.UseVisualStyleBackColor = True
        '
        'Label18_1
        '
        Me.Label18_1.AutoSize = True
        Me.Label18_1.Location = New System.Drawing.Point(456, 6)
        Me.Label18_1.Name = "Label18_1"
        Me.Label18_1.Size = New System.Drawing.Size(74, 13)
        Me.Label18_1.TabIndex = 97
        Me.Label18_1.Text = "Tratto Dorsale"
        '
        'Label18_0
        '
        Me.Label18_0.AutoSize = True
        Me.Label18_0.Location = New System.Drawing.Point(278, 6)
        Me.Label18_0.Name = "Label18_0"
        Me.Label18_0.Size = New System.Drawing.Size(81, 13)
        Me.Label18_0.TabIndex = 96
        Me.Label18_0.Text = "Tratto cervicale"
        '
        'TabPage19
        '
        Me.TabPage19.AutoScroll = True
        Me.TabPage19.Controls.Add(Me.TextBox19_0)
        Me.TabPage19.Controls.Add(Me.Label19_10)
        Me.TabPage19.Controls.Add(Me.Label19_9)
        Me.TabPage19.Controls.Add(Me.CheckBox19_13)
        Me.TabPage19.Controls.Add(Me.CheckBox19_12)
        Me.TabPage19.Controls.Add(Me.Label19_8)
        Me.TabPage19.Controls.Add(Me.CheckBox19_11)
        Me.TabPage19.Controls.Add(Me.CheckBox19_10)
        Me.TabPage19.Controls.Add(Me.Label19_7)
        Me.TabPage19.Controls.Add(Me.CheckBox19_9)
        Me.TabPage19.Controls.Add(Me.CheckBox19_8)
        Me.TabPage19.Controls.Add(Me.Label19_6)
        Me.TabPage19.Controls.Add(Me.CheckBox19_7)
        Me.TabPage19.Controls.Add(Me.CheckBox19_6)
        Me.TabPage19.Controls.Add(Me.Label19_5)
        Me.TabPage19.Controls.Add(Me.CheckBox19_5)
        Me.TabPage19.Controls.Add(Me.CheckBox19_4)
        Me.TabPage19.Controls.Add(Me.Label19_4)
        Me.TabPage19.Controls.Add(Me.CheckBox19_3)
        Me.TabPage19.Controls.Add(Me.CheckBox19_2)
        Me.TabPage19.Controls.Add(Me.Label19_3)
        Me.TabPage19.Controls.Add(Me.CheckBox19_1)
        Me.TabPage19.Controls.Add(Me.CheckBox19_0)
        Me.TabPage19.Controls.Add(Me.Label19_2)
        Me.TabPage19.Controls.Add(Me.Label19_1)
        Me.TabPage19.Controls.Add(Me.Label19_0)
        Me.TabPage19.Location = New System.Drawing.Point(4, 22)
        Me.TabPage19.Name = "TabPage19"
        Me.TabPage19.Size = New System.Drawing.Size(795, 528)
        Me.TabPage19.TabIndex = 18
        Me.TabPage19.Text = "EQ_19"
        Me.TabPage19.UseVisualStyleBackColor = True
        '
        'TextBox19_0
        '
        Me.TextBox19_0.Location = New System.Drawing.Point(228, 257)
        Me.TextBox19_0.MaxLength = 100
        Me.TextBox19_0.Name = "TextBox19_0"
        Me.TextBox19_0.Size = New System.Drawing.Size(514, 20)
        Me.TextBox19_0.TabIndex = 83
        '
        'Label19_10
        '
        Me.Label19_10.AutoSize = True
        Me.Label19_10.Location = New System.Drawing.Point(8, 260)
        Me.Label19_10.Name = "Label19_10"
        Me.Label19_10.Size = New System.Drawing.Size(97, 13)
        Me.Label19_10.TabIndex = 84
        Me.Label19_10.Text = "Altri sintomi cutanei"
        '
        'Label19_9
        '
        Me.Label19_9.AutoSize = True
        Me.Label19_9.Location = New System.Drawing.Point(189, 231)
        Me.Label19_9.Name = "Label19_9"
        Me.Label19_9.Size = New System.Drawing.Size(142, 13)
        Me.Label19_9.TabIndex = 82
        Me.Label19_9.Text = "Ischemia alle dita della mano"
        '
        'CheckBox19_13
        '
        Me.CheckBox19_13.AutoSize = True
        Me.CheckBox19_13.Location = New System.Drawing.Point(120, 230)
        Me.CheckBox19_13.Name = "CheckBox19_13"
        Me.CheckBox19_13.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox19_13.TabIndex = 81
        Me.CheckBox19_13.UseVisualStyleBackColor = True
        '
        'CheckBox19_12
        '
        Me.CheckBox19_12.AutoSize = True
        Me.CheckBox19_12.Location = New System.Drawing.Point(32, 230)
        Me.CheckBox19_12.Name = "CheckBox19_12"
        Me.CheckBox19_12.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox19_12.TabIndex = 80
        Me.CheckBox19_12.UseVisualStyleBackColor = True
        '
        'Label19_8
        '
        Me.Label19_8.AutoSize = True
        Me.Label19_8.Location = New System.Drawing.Point(189, 200)
        Me.Label19_8.Name = "Label19_8"
        Me.Label19_8.Size = New System.Drawing.Size(213, 13)
        Me.Label19_8.TabIndex = 79
        Me.Label19_8.Text = "Vescicole, gonfiore e cute arrossata al volto"
        '
        'CheckBox19_11
        '
        Me.CheckBox19_11.AutoSize = True
        Me.CheckBox19_11.Location = New System.Drawing.Point(120, 199)
        Me.CheckBox19_11.Name = "CheckBox19_11"
        Me.CheckBox19_11.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox19_11.TabIndex = 78
        Me.CheckBox19_11.UseVisualStyleBackColor = True
        '
        'CheckBox19_10
        '
        Me.CheckBox19_10.AutoSize = True
        Me.CheckBox19_10.Location = New System.Drawing.Point(32, 199)
        Me.CheckBox19_10.Name = "CheckBox19_10"
        Me.CheckBox19_10.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox19_10.TabIndex = 77
        Me.CheckBox19_10.UseVisualStyleBackColor = True
        '
        'Label19_7
        '
        Me.Label19_7.AutoSize = True
        Me.Label19_7.Location = New System.Drawing.Point(189, 170)
        Me.Label19_7.Name = "Label19_7"
        Me.Label19_7.Size = New System.Drawing.Size(298, 13)
        Me.Label19_7.TabIndex = 76
        Me.Label19_7.Text = "Vescicole, gonfiore e cute arrossata alle mani e/o avambracci"
        '
        'CheckBox19_9
        '
        Me.CheckBox19_9.AutoSize = True
        Me.CheckBox19_9.Location = New System.Drawing.Point(120, 169)
        Me.CheckBox19_9.Name = "CheckBox19_9"
        Me.CheckBox19_9.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox19_9.TabIndex = 75
        Me.CheckBox19_9.UseVisualStyleBackColor = True
        '
        'CheckBox19_8
        '
        Me.CheckBox19_8.AutoSize = True
        Me.CheckBox19_8.Location = New System.Drawing.Point(32, 169)
        Me.CheckBox19_8.Name = "CheckBox19_8"
        Me.CheckBox19_8.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox19_8.TabIndex = 74
        Me.CheckBox19_8.UseVisualStyleBackColor = True
        '
        'Label19_6
        '
        Me.Label19_6.AutoSize = True
        Me.Label19_6.Location = New System.Drawing.Point(189, 142)
        Me.Label19_6.Name = "Label19_6"
        Me.Label19_6.Size = New System.Drawing.Size(171, 13)
        Me.Label19_6.TabIndex = 73
        Me.Label19_6.Text = "Bruciature e cute arrossata al volto"
        '
        'CheckBox19_7
        '
        Me.CheckBox19_7.AutoSize = True
        Me.CheckBox19_7.Location = New System.Drawing.Point(120, 141)
        Me.CheckBox19_7.Name = "CheckBox19_7"
        Me.CheckBox19_7.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox19_7.TabIndex = 72
        Me.CheckBox19_7.UseVisualStyleBackColor = True
        '
        'CheckBox19_6
        '
        Me.CheckBox19_6.AutoSize = True
        Me.CheckBox19_6.Location = New System.Drawing.Point(32, 141)
        Me.CheckBox19_6.Name = "CheckBox19_6"
        Me.CheckBox19_6.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox19_6.TabIndex = 71
        Me.CheckBox19_6.UseVisualStyleBackColor = True
        '
        'Label19_5
        '
        Me.Label19_5.AutoSize = True
        Me.Label19_5.Location = New System.Drawing.Point(189, 114)
        Me.Label19_5.Name = "Label19_5"
        Me.Label19_5.Size = New System.Drawing.Size(256, 13)
        Me.Label19_5.TabIndex = 70
        Me.Label19_5.Text = "Bruciature e cute arrossata alle mani e/o avambracci"
        '
        'CheckBox19_5
        '
        Me.CheckBox19_5.AutoSize = True
        Me.CheckBox19_5.Location = New System.Drawing.Point(120, 113)
        Me.CheckBox19_5.Name = "CheckBox19_5"
        Me.CheckBox19_5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox19_5.TabIndex = 69
        Me.CheckBox19_5.UseVisualStyleBackColor = True
        '
        'CheckBox19_4
        '
        Me.CheckBox19_4.AutoSize = True
        Me.CheckBox19_4.Location = New System.Drawing.Point(32, 113)
        Me.CheckBox19_4.Name = "CheckBox19_4"
        Me.CheckBox19_4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox19_4.TabIndex = 68
        Me.CheckBox19_4.UseVisualStyleBackColor = True
        '
        'Label19_4
        '
        Me.Label19_4.AutoSize = True
        Me.Label19_4.Location = New System.Drawing.Point(189, 87)
        Me.Label19_4.Name = "Label19_4"
        Me.Label19_4.Size = New System.Drawing.Size(111, 13)
        Me.Label19_4.TabIndex = 67
        Me.Label19_4.Text = "Prurito o pomfi al volto"
        '
        'CheckBox19_3
        '
        Me.CheckBox19_3.AutoSize = True
        Me.CheckBox19_3.Location = New System.Drawing.Point(120, 86)
        Me.CheckBox19_3.Name = "CheckBox19_3"
        Me.CheckBox19_3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox19_3.TabIndex = 66
        Me.CheckBox19_3.UseVisualStyleBackColor = True
        '
        'CheckBox19_2
        '
        Me.CheckBox19_2.AutoSize = True
        Me.CheckBox19_2.Location = New System.Drawing.Point(32, 86)
        Me.CheckBox19_2.Name = "CheckBox19_2"
        Me.CheckBox19_2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox19_2.TabIndex = 65
        Me.CheckBox19_2.UseVisualStyleBackColor = True
        '
        'Label19_3
        '
        Me.Label19_3.AutoSize = True
        Me.Label19_3.Location = New System.Drawing.Point(189, 61)
        Me.Label19_3.Name = "Label19_3"
        Me.Label19_3.Size = New System.Drawing.Size(196, 13)
        Me.Label19_3.TabIndex = 64
        Me.Label19_3.Text = "Prurito o pomfi alle mani e/o avambracci"
        '
        'CheckBox19_1
        '
        Me.CheckBox19_1.AutoSize = True
        Me.CheckBox19_1.Location = New System.Drawing.Point(120, 60)
        Me.CheckBox19_1.Name = "CheckBox19_1"
        Me.CheckBox19_1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox19_1.TabIndex = 63
        Me.CheckBox19_1.UseVisualStyleBackColor = True
        '
        'CheckBox19_0
        '
        Me.CheckBox19_0.AutoSize = True
        Me.CheckBox19_0.Location = New System.Drawing.Point(32, 60)
        Me.CheckBox19_0.Name = "CheckBox19_0"
        Me.CheckBox19_0.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox19_0.TabIndex = 62
        Me.CheckBox19_0.UseVisualStyleBackColor = True
        '
        'Label19_2
        '
        Me.Label19_2.AutoSize = True
        Me.Label19_2.Location = New System.Drawing.Point(99, 35)
        Me.Label19_2.Name = "Label19_2"
        Me.Label19_2.Size = New System.Drawing.Size(56, 13)
        Me.Label19_2.TabIndex = 61
        Me.Label19_2.Text = "In passato"
        '
        'Label19_1
        '
        Me.Label19_1.AutoSize = True
        Me.Label19_1.Location = New System.Drawing.Point(8, 35)
        Me.Label19_1.Name = "Label19_1"
        Me.Label19_1.Size = New System.Drawing.Size(63, 13)
        Me.Label19_1.TabIndex = 60
        Me.Label19_1.Text = "Attualmente"
        '
        'Label19_0
        '
        Me.Label19_0.AutoSize = True
        Me.Label19_0.Location = New System.Drawing.Point(8, 6)
        Me.Label19_0.Name = "Label19_0"
        Me.Label19_0.Size = New System.Drawing.Size(426, 13)
        Me.Label19_0.TabIndex = 59
        Me.Label19_0.Text = "Presenta attualmente, o ha presentato in passato, qualcuno dei seguenti sintomi o " & _
            "segni?"
        '
        'TabPage20
        '
        Me.TabPage20.AutoScroll = True
        Me.TabPage20.Controls.Add(Me.TextBox20_0)
        Me.TabPage20.Controls.Add(Me.Label20_24)
        Me.TabPage20.Controls.Add(Me.TextBox20_6)
        Me.TabPage20.Controls.Add(Me.TextBox20_9)
        Me.TabPage20.Controls.Add(Me.Label20_23)
        Me.TabPage20.Controls.Add(Me.TextBox20_8)
        Me.TabPage20.Controls.Add(Me.Label20_22)
        Me.TabPage20.Controls.Add(Me.Label20_21)
        Me.TabPage20.Controls.Add(Me.CheckBox20_28)
        Me.TabPage20.Controls.Add(Me.Label20_20)
        Me.TabPage20.Controls.Add(Me.CheckBox20_27)
        Me.TabPage20.Controls.Add(Me.TextBox20_7)
        Me.TabPage20.Controls.Add(Me.Label20_19)
        Me.TabPage20.Controls.Add(Me.Label20_18)
        Me.TabPage20.Controls.Add(Me.CheckBox20_26)
        Me.TabPage20.Controls.Add(Me.Label20_17)
        Me.TabPage20.Controls.Add(Me.CheckBox20_25)
        Me.TabPage20.Controls.Add(Me.Label20_16)
        Me.TabPage20.Controls.Add(Me.CheckBox20_24)
        Me.TabPage20.Controls.Add(Me.Label20_15)
        Me.TabPage20.Controls.Add(Me.TextBox20_5)
        Me.TabPage20.Controls.Add(Me.TextBox20_4)
        Me.TabPage20.Controls.Add(Me.TextBox20_3)
        Me.TabPage20.Controls.Add(Me.TextBox20_2)
        Me.TabPage20.Controls.Add(Me.TextBox20_1)
        Me.TabPage20.Controls.Add(Me.Label20_14)
        Me.TabPage20.Controls.Add(Me.Label20_13)
        Me.TabPage20.Controls.Add(Me.CheckBox20_23)
        Me.TabPage20.Controls.Add(Me.CheckBox20_22)
        Me.TabPage20.Controls.Add(Me.CheckBox20_21)
        Me.TabPage20.Controls.Add(Me.CheckBox20_20)
        Me.TabPage20.Controls.Add(Me.CheckBox20_19)
        Me.TabPage20.Controls.Add(Me.CheckBox20_18)
        Me.TabPage20.Controls.Add(Me.Label20_12)
        Me.TabPage20.Controls.Add(Me.CheckBox20_17)
        Me.TabPage20.Controls.Add(Me.CheckBox20_16)
        Me.TabPage20.Controls.Add(Me.CheckBox20_15)
        Me.TabPage20.Controls.Add(Me.CheckBox20_14)
        Me.TabPage20.Controls.Add(Me.CheckBox20_13)
        Me.TabPage20.Controls.Add(Me.CheckBox20_12)
        Me.TabPage20.Controls.Add(Me.Label20_11)
        Me.TabPage20.Controls.Add(Me.CheckBox20_11)
        Me.TabPage20.Controls.Add(Me.CheckBox20_10)
        Me.TabPage20.Controls.Add(Me.CheckBox20_9)
        Me.TabPage20.Controls.Add(Me.CheckBox20_8)
        Me.TabPage20.Controls.Add(Me.CheckBox20_7)
        Me.TabPage20.Controls.Add(Me.CheckBox20_6)
        Me.TabPage20.Controls.Add(Me.Label20_10)
        Me.TabPage20.Controls.Add(Me.CheckBox20_5)
        Me.TabPage20.Controls.Add(Me.Label20_9)
        Me.TabPage20.Controls.Add(Me.CheckBox20_4)
        Me.TabPage20.Controls.Add(Me.Label20_8)
        Me.TabPage20.Controls.Add(Me.CheckBox20_3)
        Me.TabPage20.Controls.Add(Me.Label20_7)
        Me.TabPage20.Controls.Add(Me.CheckBox20_2)
        Me.TabPage20.Controls.Add(Me.Label20_6)
        Me.TabPage20.Controls.Add(Me.CheckBox20_1)
        Me.TabPage20.Controls.Add(Me.Label20_5)
        Me.TabPage20.Controls.Add(Me.CheckBox20_0)
        Me.TabPage20.Controls.Add(Me.Label20_4)
        Me.TabPage20.Controls.Add(Me.Label20_3)
        Me.TabPage20.Controls.Add(Me.Label20_2)
        Me.TabPage20.Controls.Add(Me.Label20_1)
        Me.TabPage20.Controls.Add(Me.Label20_0)
        Me.TabPage20.Location = New System.Drawing.Point(4, 22)
        Me.TabPage20.Name = "TabPage20"
        Me.TabPage20.Size = New System.Drawing.Size(795, 528)
        Me.TabPage20.TabIndex = 19
        Me.TabPage20.Text = "EQ_20"
        Me.TabPage20.UseVisualStyleBackColor = True
        '
        'TextBox20_0
        '
        Me.TextBox20_0.Location = New System.Drawing.Point(295, 427)
        Me.TextBox20_0.MaxLength = 100
        Me.TextBox20_0.Multiline = True
        Me.TextBox20_0.Name = "TextBox20_0"
        Me.TextBox20_0.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox20_0.Size = New System.Drawing.Size(451, 61)
        Me.TextBox20_0.TabIndex = 44
        '
        'Label20_24
        '
        Me.Label20_24.AutoSize = True
        Me.Label20_24.Location = New System.Drawing.Point(12, 430)
        Me.Label20_24.Name = "Label20_24"
        Me.Label20_24.Size = New System.Drawing.Size(30, 13)
        Me.Label20_24.TabIndex = 186
        Me.Label20_24.Text = "Note"
        '
        'TextBox20_6
        '
        Me.TextBox20_6.Location = New System.Drawing.Point(708, 169)
        Me.TextBox20_6.MaxLength = 100
        Me.TextBox20_6.Name = "TextBox20_6"
        Me.TextBox20_6.Size = New System.Drawing.Size(80, 20)
        Me.TextBox20_6.TabIndex = 35
        '
        'TextBox20_9
        '
        Me.TextBox20_9.Location = New System.Drawing.Point(295, 401)
        Me.TextBox20_9.MaxLength = 100
        Me.TextBox20_9.Name = "TextBox20_9"
        Me.TextBox20_9.Size = New System.Drawing.Size(449, 20)
        Me.TextBox20_9.TabIndex = 43
        '
        'Label20_23
        '
        Me.Label20_23.AutoSize = True
        Me.Label20_23.Location = New System.Drawing.Point(8, 404)
        Me.Label20_23.Name = "Label20_23"
        Me.Label20_23.Size = New System.Drawing.Size(95, 13)
        Me.Label20_23.TabIndex = 183
        Me.Label20_23.Text = "Da quanto tempo?"
        '
        'TextBox20_8
        '
        Me.TextBox20_8.Location = New System.Drawing.Point(295, 375)
        Me.TextBox20_8.MaxLength = 100
        Me.TextBox20_8.Name = "TextBox20_8"
        Me.TextBox20_8.Size = New System.Drawing.Size(449, 20)
        Me.TextBox20_8.TabIndex = 42
        '
        'Label20_22
        '
        Me.Label20_22.AutoSize = True
        Me.Label20_22.Location = New System.Drawing.Point(8, 378)
        Me.Label20_22.Name = "Label20_22"
        Me.Label20_22.Size = New System.Drawing.Size(93, 13)
        Me.Label20_22.TabIndex = 181
        Me.Label20_22.Text = "Se si, a quali dita?"
        '
        'Label20_21
        '
        Me.Label20_21.AutoSize = True
        Me.Label20_21.Location = New System.Drawing.Point(8, 355)
        Me.Label20_21.Name = "Label20_21"
        Me.Label20_21.Size = New System.Drawing.Size(95, 13)
        Me.Label20_21.TabIndex = 179
        Me.Label20_21.Text = "Parestesie alle dita"
        '
        'CheckBox20_28
        '
        Me.CheckBox20_28.AutoSize = True
        Me.CheckBox20_28.Location = New System.Drawing.Point(398, 355)
        Me.CheckBox20_28.Name = "CheckBox20_28"
        Me.CheckBox20_28.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox20_28.TabIndex = 41
        Me.CheckBox20_28.UseVisualStyleBackColor = True
        '
        'Label20_20
        '
        Me.Label20_20.AutoSize = True
        Me.Label20_20.Location = New System.Drawing.Point(8, 333)
        Me.Label20_20.Name = "Label20_20"
        Me.Label20_20.Size = New System.Drawing.Size(171, 13)
        Me.Label20_20.TabIndex = 177
        Me.Label20_20.Text = "Limitazione funzionale ai movimenti"
        '
        'CheckBox20_27
        '
        Me.CheckBox20_27.AutoSize = True
        Me.CheckBox20_27.Location = New System.Drawing.Point(398, 333)
        Me.CheckBox20_27.Name = "CheckBox20_27"
        Me.CheckBox20_27.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox20_27.TabIndex = 40
        Me.CheckBox20_27.UseVisualStyleBackColor = True
        '
        'TextBox20_7
        '
        Me.TextBox20_7.Location = New System.Drawing.Point(295, 307)
        Me.TextBox20_7.MaxLength = 100
        Me.TextBox20_7.Name = "TextBox20_7"
        Me.TextBox20_7.Size = New System.Drawing.Size(449, 20)
        Me.TextBox20_7.TabIndex = 39
        '
        'Label20_19
        '
        Me.Label20_19.AutoSize = True
        Me.Label20_19.Location = New System.Drawing.Point(8, 310)
        Me.Label20_19.Name = "Label20_19"
        Me.Label20_19.Size = New System.Drawing.Size(182, 13)
        Me.Label20_19.TabIndex = 175
        Me.Label20_19.Text = "Se si, a riposo o durante i movimenti?"
        '
        'Label20_18
        '
        Me.Label20_18.AutoSize = True
        Me.Label20_18.Location = New System.Drawing.Point(8, 287)
        Me.Label20_18.Name = "Label20_18"
        Me.Label20_18.Size = New System.Drawing.Size(109, 13)
        Me.Label20_18.TabIndex = 173
        Me.Label20_18.Text = "Dolore a palmo/dorso"
        '
        'CheckBox20_26
        '
        Me.CheckBox20_26.AutoSize = True
        Me.CheckBox20_26.Location = New System.Drawing.Point(398, 287)
        Me.CheckBox20_26.Name = "CheckBox20_26"
        Me.CheckBox20_26.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox20_26.TabIndex = 38
        Me.CheckBox20_26.UseVisualStyleBackColor = True
        '
        'Label20_17
        '
        Me.Label20_17.AutoSize = True
        Me.Label20_17.Location = New System.Drawing.Point(8, 265)
        Me.Label20_17.Name = "Label20_17"
        Me.Label20_17.Size = New System.Drawing.Size(100, 13)
        Me.Label20_17.TabIndex = 171
        Me.Label20_17.Text = "Dolore alle altre dita"
        '
        'CheckBox20_25
        '
        Me.CheckBox20_25.AutoSize = True
        Me.CheckBox20_25.Location = New System.Drawing.Point(398, 265)
        Me.CheckBox20_25.Name = "CheckBox20_25"
        Me.CheckBox20_25.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox20_25.TabIndex = 37
        Me.CheckBox20_25.UseVisualStyleBackColor = True
        '
        'Label20_16
        '
        Me.Label20_16.AutoSize = True
        Me.Label20_16.Location = New System.Drawing.Point(8, 243)
        Me.Label20_16.Name = "Label20_16"
        Me.Label20_16.Size = New System.Drawing.Size(92, 13)
        Me.Label20_16.TabIndex = 169
        Me.Label20_16.Text = "Dolore al 1mo dito"
        '
        'CheckBox20_24
        '
        Me.CheckBox20_24.AutoSize = True
        Me.CheckBox20_24.Location = New System.Drawing.Point(398, 243)
        Me.CheckBox20_24.Name = "CheckBox20_24"
        Me.CheckBox20_24.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox20_24.TabIndex = 36
        Me.CheckBox20_24.UseVisualStyleBackColor = True
        '
        'Label20_15
        '
        Me.Label20_15.AutoSize = True
        Me.Label20_15.Location = New System.Drawing.Point(8, 219)
        Me.Label20_15.Name = "Label20_15"
        Me.Label20_15.Size = New System.Drawing.Size(39, 13)
        Me.Label20_15.TabIndex = 167
        Me.Label20_15.Text = "MANO"
        '
        'TextBox20_5
        '
        Me.TextBox20_5.Location = New System.Drawing.Point(626, 169)
        Me.TextBox20_5.MaxLength = 100
        Me.TextBox20_5.Name = "TextBox20_5"
        Me.TextBox20_5.Size = New System.Drawing.Size(80, 20)
        Me.TextBox20_5.TabIndex = 34
        '
        'TextBox20_4
        '
        Me.TextBox20_4.Location = New System.Drawing.Point(542, 169)
        Me.TextBox20_4.MaxLength = 100
        Me.TextBox20_4.Name = "TextBox20_4"
        Me.TextBox20_4.Size = New System.Drawing.Size(80, 20)
        Me.TextBox20_4.TabIndex = 33
        '
        'TextBox20_3
        '
        Me.TextBox20_3.Location = New System.Drawing.Point(457, 169)
        Me.TextBox20_3.MaxLength = 100
        Me.TextBox20_3.Name = "TextBox20_3"
        Me.TextBox20_3.Size = New System.Drawing.Size(80, 20)
        Me.TextBox20_3.TabIndex = 32
        '
        'TextBox20_2
        '
        Me.TextBox20_2.Location = New System.Drawing.Point(371, 169)
        Me.TextBox20_2.MaxLength = 100
        Me.TextBox20_2.Name = "TextBox20_2"
        Me.TextBox20_2.Size = New System.Drawing.Size(80, 20)
        Me.TextBox20_2.TabIndex = 31
        '
        'TextBox20_1
        '
        Me.TextBox20_1.Location = New System.Drawing.Point(288, 169)
        Me.TextBox20_1.MaxLength = 100
        Me.TextBox20_1.Name = "TextBox20_1"
        Me.TextBox20_1.Size = New System.Drawing.Size(80, 20)
        Me.TextBox20_1.TabIndex = 30
        '
        'Label20_14
        '
        Me.Label20_14.AutoSize = True
        Me.Label20_14.Location = New System.Drawing.Point(8, 172)
        Me.Label20_14.Name = "Label20_14"
        Me.Label20_14.Size = New System.Drawing.Size(125, 13)
        Me.Label20_14.TabIndex = 162
        Me.Label20_14.Text = "Se si, per quanto tempo?"
        '
        'Label20_13
        '
        Me.Label20_13.AutoSize = True
        Me.Label20_13.Location = New System.Drawing.Point(8, 149)
        Me.Label20_13.Name = "Label20_13"
        Me.Label20_13.Size = New System.Drawing.Size(56, 13)
        Me.Label20_13.TabIndex = 129
        Me.Label20_13.Text = "Parestesie"
        '
        'CheckBox20_23
        '
        Me.CheckBox20_23.AutoSize = True
        Me.CheckBox20_23.Location = New System.Drawing.Point(741, 149)
        Me.CheckBox20_23.Name = "CheckBox20_23"
        Me.CheckBox20_23.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox20_23.TabIndex = 29
        Me.CheckBox20_23.UseVisualStyleBackColor = True
        '
        'CheckBox20_22
        '
        Me.CheckBox20_22.AutoSize = True
        Me.CheckBox20_22.Location = New System.Drawing.Point(659, 149)
        Me.CheckBox20_22.Name = "CheckBox20_22"
        Me.CheckBox20_22.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox20_22.TabIndex = 28
        Me.CheckBox20_22.UseVisualStyleBackColor = True
        '
        'CheckBox20_21
        '
        Me.CheckBox20_21.AutoSize = True
        Me.CheckBox20_21.Location = New System.Drawing.Point(575, 149)
        Me.CheckBox20_21.Name = "CheckBox20_21"
        Me.CheckBox20_21.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox20_21.TabIndex = 27
        Me.CheckBox20_21.UseVisualStyleBackColor = True
        '
        'CheckBox20_20
        '
        Me.CheckBox20_20.AutoSize = True
        Me.CheckBox20_20.Location = New System.Drawing.Point(490, 149)
        Me.CheckBox20_20.Name = "CheckBox20_20"
        Me.CheckBox20_20.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox20_20.TabIndex = 26
        Me.CheckBox20_20.UseVisualStyleBackColor = True
        '
        'CheckBox20_19
        '
        Me.CheckBox20_19.AutoSize = True
        Me.CheckBox20_19.Location = New System.Drawing.Point(404, 149)
        Me.CheckBox20_19.Name = "CheckBox20_19"
        Me.CheckBox20_19.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox20_19.TabIndex = 25
        Me.CheckBox20_19.UseVisualStyleBackColor = True
        '
        'CheckBox20_18
        '
        Me.CheckBox20_18.AutoSize = True
        Me.CheckBox20_18.Location = New System.Drawing.Point(321, 149)
        Me.CheckBox20_18.Name = "CheckBox20_18"
        Me.CheckBox20_18.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox20_18.TabIndex = 24
        Me.CheckBox20_18.UseVisualStyleBackColor = True
        '
        'Label20_12
        '
        Me.Label20_12.AutoSize = True
        Me.Label20_12.Location = New System.Drawing.Point(8, 127)
        Me.Label20_12.Name = "Label20_12"
        Me.Label20_12.Size = New System.Drawing.Size(171, 13)
        Me.Label20_12.TabIndex = 122
        Me.Label20_12.Text = "Limitazione funzionale ai movimenti"
        '
        'CheckBox20_17
        '
        Me.CheckBox20_17.AutoSize = True
        Me.CheckBox20_17.Location = New System.Drawing.Point(741, 127)
        Me.CheckBox20_17.Name = "CheckBox20_17"
        Me.CheckBox20_17.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox20_17.TabIndex = 23
        Me.CheckBox20_17.UseVisualStyleBackColor = True
        '
        'CheckBox20_16
        '
        Me.CheckBox20_16.AutoSize = True
        Me.CheckBox20_16.Location = New System.Drawing.Point(659, 127)
        Me.CheckBox20_16.Name = "CheckBox20_16"
        Me.CheckBox20_16.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox20_16.TabIndex = 22
        Me.CheckBox20_16.UseVisualStyleBackColor = True
        '
        'CheckBox20_15
        '
        Me.CheckBox20_15.AutoSize = True
        Me.CheckBox20_15.Location = New System.Drawing.Point(575, 127)
        Me.CheckBox20_15.Name = "CheckBox20_15"
        Me.CheckBox20_15.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox20_15.TabIndex = 21
        Me.CheckBox20_15.UseVisualStyleBackColor = True
        '
        'CheckBox20_14
        '
        Me.CheckBox20_14.AutoSize = True
        Me.CheckBox20_14.Location = New System.Drawing.Point(490, 127)
        Me.CheckBox20_14.Name = "CheckBox20_14"
        Me.CheckBox20_14.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox20_14.TabIndex = 20
        Me.CheckBox20_14.UseVisualStyleBackColor = True
        '
        'CheckBox20_13
        '
        Me.CheckBox20_13.AutoSize = True
        Me.CheckBox20_13.Location = New System.Drawing.Point(404, 127)
        Me.CheckBox20_13.Name = "CheckBox20_13"
        Me.CheckBox20_13.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox20_13.TabIndex = 19
        Me.CheckBox20_13.UseVisualStyleBackColor = True
        '
        'CheckBox20_12
        '
        Me.CheckBox20_12.AutoSize = True
        Me.CheckBox20_12.Location = New System.Drawing.Point(321, 127)
        Me.CheckBox20_12.Name = "CheckBox20_12"
        Me.CheckBox20_12.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox20_12.TabIndex = 18
        Me.CheckBox20_12.UseVisualStyleBackColor = True
        '
        'Label20_11
        '
        Me.Label20_11.AutoSize = True
        Me.Label20_11.Location = New System.Drawing.Point(8, 105)
        Me.Label20_11.Name = "Label20_11"
        Me.Label20_11.Size = New System.Drawing.Size(99, 13)
        Me.Label20_11.TabIndex = 115
        Me.Label20_11.Text = "Dolore ai movimenti"
        '
        'CheckBox20_11
        '
        Me.CheckBox20_11.AutoSize = True
        Me.CheckBox20_11.Location = New System.Drawing.Point(741, 105)
        Me.CheckBox20_11.Name = "CheckBox20_11"
        Me.CheckBox20_11.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox20_11.TabIndex = 17
        Me.CheckBox20_11.UseVisualStyleBackColor = True
        '
        'CheckBox20_10
        '
        Me.CheckBox20_10.AutoSize = True
        Me.CheckBox20_10.Location = New System.Drawing.Point(659, 105)
        Me.CheckBox20_10.Name = "CheckBox20_10"
        Me.CheckBox20_10.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox20_10.TabIndex = 16
        Me.CheckBox20_10.UseVisualStyleBackColor = True
        '
        'CheckBox20_9
        '
        Me.CheckBox20_9.AutoSize = True
        Me.CheckBox20_9.Location = New System.Drawing.Point(575, 105)
        Me.CheckBox20_9.Name = "CheckBox20_9"
        Me.CheckBox20_9.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox20_9.TabIndex = 15
        Me.CheckBox20_9.UseVisualStyleBackColor = True
        '
        'CheckBox20_8
        '
        Me.CheckBox20_8.AutoSize = True
        Me.CheckBox20_8.Location = New System.Drawing.Point(490, 105)
        Me.CheckBox20_8.Name = "CheckBox20_8"
        Me.CheckBox20_8.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox20_8.TabIndex = 14
    End Sub
End Class
