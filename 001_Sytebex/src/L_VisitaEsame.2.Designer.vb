Partial Class L_VisitaEsame
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.TabPage2.Controls.Add(Me.Label2_5)
        Me.TabPage2.Controls.Add(Me.CheckBox2_11)
        Me.TabPage2.Controls.Add(Me.TextBox2_4)
        Me.TabPage2.Controls.Add(Me.Label2_4)
        Me.TabPage2.Controls.Add(Me.TextBox2_3)
        Me.TabPage2.Controls.Add(Me.Label2_3)
        Me.TabPage2.Controls.Add(Me.CheckBox2_10)
        Me.TabPage2.Controls.Add(Me.CheckBox2_9)
        Me.TabPage2.Controls.Add(Me.CheckBox2_8)
        Me.TabPage2.Controls.Add(Me.TextBox2_2)
        Me.TabPage2.Controls.Add(Me.Label2_2)
        Me.TabPage2.Controls.Add(Me.CheckBox2_7)
        Me.TabPage2.Controls.Add(Me.CheckBox2_6)
        Me.TabPage2.Controls.Add(Me.CheckBox2_5)
        Me.TabPage2.Controls.Add(Me.CheckBox2_4)
        Me.TabPage2.Controls.Add(Me.TextBox2_1)
        Me.TabPage2.Controls.Add(Me.Label2_1)
        Me.TabPage2.Controls.Add(Me.CheckBox2_3)
        Me.TabPage2.Controls.Add(Me.CheckBox2_2)
        Me.TabPage2.Controls.Add(Me.TextBox2_0)
        Me.TabPage2.Controls.Add(Me.Label2_0)
        Me.TabPage2.Controls.Add(Me.CheckBox2_1)
        Me.TabPage2.Controls.Add(Me.CheckBox2_0)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(795, 528)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "EQ_2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TextBox2_6
        '
        Me.TextBox2_6.Location = New System.Drawing.Point(228, 433)
        Me.TextBox2_6.MaxLength = 100
        Me.TextBox2_6.Name = "TextBox2_6"
        Me.TextBox2_6.Size = New System.Drawing.Size(514, 20)
        Me.TextBox2_6.TabIndex = 43
        '
        'Label2_6
        '
        Me.Label2_6.AutoSize = True
        Me.Label2_6.Location = New System.Drawing.Point(8, 436)
        Me.Label2_6.Name = "Label2_6"
        Me.Label2_6.Size = New System.Drawing.Size(48, 13)
        Me.Label2_6.TabIndex = 44
        Me.Label2_6.Text = "Farmaco"
        '
        'TextBox2_5
        '
        Me.TextBox2_5.Location = New System.Drawing.Point(228, 407)
        Me.TextBox2_5.MaxLength = 100
        Me.TextBox2_5.Name = "TextBox2_5"
        Me.TextBox2_5.Size = New System.Drawing.Size(514, 20)
        Me.TextBox2_5.TabIndex = 41
        '
        'Label2_5
        '
        Me.Label2_5.AutoSize = True
        Me.Label2_5.Location = New System.Drawing.Point(8, 410)
        Me.Label2_5.Name = "Label2_5"
        Me.Label2_5.Size = New System.Drawing.Size(48, 13)
        Me.Label2_5.TabIndex = 42
        Me.Label2_5.Text = "Farmaco"
        '
        'CheckBox2_11
        '
        Me.CheckBox2_11.AutoSize = True
        Me.CheckBox2_11.Location = New System.Drawing.Point(8, 384)
        Me.CheckBox2_11.Name = "CheckBox2_11"
        Me.CheckBox2_11.Size = New System.Drawing.Size(200, 17)
        Me.CheckBox2_11.TabIndex = 40
        Me.CheckBox2_11.Text = "Assume farmaci per respirare meglio?"
        Me.CheckBox2_11.UseVisualStyleBackColor = True
        '
        'TextBox2_4
        '
        Me.TextBox2_4.Location = New System.Drawing.Point(228, 360)
        Me.TextBox2_4.MaxLength = 100
        Me.TextBox2_4.Name = "TextBox2_4"
        Me.TextBox2_4.Size = New System.Drawing.Size(514, 20)
        Me.TextBox2_4.TabIndex = 38
        '
        'Label2_4
        '
        Me.Label2_4.AutoSize = True
        Me.Label2_4.Location = New System.Drawing.Point(8, 363)
        Me.Label2_4.Name = "Label2_4"
        Me.Label2_4.Size = New System.Drawing.Size(44, 13)
        Me.Label2_4.TabIndex = 39
        Me.Label2_4.Text = "Malattia"
        '
        'TextBox2_3
        '
        Me.TextBox2_3.Location = New System.Drawing.Point(228, 334)
        Me.TextBox2_3.MaxLength = 100
        Me.TextBox2_3.Name = "TextBox2_3"
        Me.TextBox2_3.Size = New System.Drawing.Size(514, 20)
        Me.TextBox2_3.TabIndex = 36
        '
        'Label2_3
        '
        Me.Label2_3.AutoSize = True
        Me.Label2_3.Location = New System.Drawing.Point(8, 337)
        Me.Label2_3.Name = "Label2_3"
        Me.Label2_3.Size = New System.Drawing.Size(44, 13)
        Me.Label2_3.TabIndex = 37
        Me.Label2_3.Text = "Malattia"
        '
        'CheckBox2_10
        '
        Me.CheckBox2_10.AutoSize = True
        Me.CheckBox2_10.Location = New System.Drawing.Point(8, 311)
        Me.CheckBox2_10.Name = "CheckBox2_10"
        Me.CheckBox2_10.Size = New System.Drawing.Size(207, 17)
        Me.CheckBox2_10.TabIndex = 35
        Me.CheckBox2_10.Text = "Ha mai sofferto di malattie respiratorie?"
        Me.CheckBox2_10.UseVisualStyleBackColor = True
        '
        'CheckBox2_9
        '
        Me.CheckBox2_9.AutoSize = True
        Me.CheckBox2_9.Location = New System.Drawing.Point(8, 288)
        Me.CheckBox2_9.Name = "CheckBox2_9"
        Me.CheckBox2_9.Size = New System.Drawing.Size(219, 17)
        Me.CheckBox2_9.TabIndex = 34
        Me.CheckBox2_9.Text = "Ha mai sofferto di raffreddore stagionale?"
        Me.CheckBox2_9.UseVisualStyleBackColor = True
        '
        'CheckBox2_8
        '
        Me.CheckBox2_8.AutoSize = True
        Me.CheckBox2_8.Location = New System.Drawing.Point(8, 266)
        Me.CheckBox2_8.Name = "CheckBox2_8"
        Me.CheckBox2_8.Size = New System.Drawing.Size(224, 17)
        Me.CheckBox2_8.TabIndex = 33
        Me.CheckBox2_8.Text = "Ha mai avuto crisi di mancanza di respiro?"
        Me.CheckBox2_8.UseVisualStyleBackColor = True
        '
        'TextBox2_2
        '
        Me.TextBox2_2.Location = New System.Drawing.Point(228, 241)
        Me.TextBox2_2.MaxLength = 100
        Me.TextBox2_2.Name = "TextBox2_2"
        Me.TextBox2_2.Size = New System.Drawing.Size(514, 20)
        Me.TextBox2_2.TabIndex = 31
        '
        'Label2_2
        '
        Me.Label2_2.AutoSize = True
        Me.Label2_2.Location = New System.Drawing.Point(8, 244)
        Me.Label2_2.Name = "Label2_2"
        Me.Label2_2.Size = New System.Drawing.Size(82, 13)
        Me.Label2_2.TabIndex = 32
        Me.Label2_2.Text = "Da quanti anni?"
        '
        'CheckBox2_7
        '
        Me.CheckBox2_7.AutoSize = True
        Me.CheckBox2_7.Location = New System.Drawing.Point(8, 218)
        Me.CheckBox2_7.Name = "CheckBox2_7"
        Me.CheckBox2_7.Size = New System.Drawing.Size(241, 17)
        Me.CheckBox2_7.TabIndex = 30
        Me.CheckBox2_7.Text = "Un medico le ha mai detto che soffre d'asma?"
        Me.CheckBox2_7.UseVisualStyleBackColor = True
        '
        'CheckBox2_6
        '
        Me.CheckBox2_6.AutoSize = True
        Me.CheckBox2_6.Location = New System.Drawing.Point(8, 195)
        Me.CheckBox2_6.Name = "CheckBox2_6"
        Me.CheckBox2_6.Size = New System.Drawing.Size(243, 17)
        Me.CheckBox2_6.TabIndex = 29
        Me.CheckBox2_6.Text = "Le viene affanno quando si veste e si sveste?"
        Me.CheckBox2_6.UseVisualStyleBackColor = True
        '
        'CheckBox2_5
        '
        Me.CheckBox2_5.AutoSize = True
        Me.CheckBox2_5.Location = New System.Drawing.Point(8, 173)
        Me.CheckBox2_5.Name = "CheckBox2_5"
        Me.CheckBox2_5.Size = New System.Drawing.Size(345, 17)
        Me.CheckBox2_5.TabIndex = 28
        Me.CheckBox2_5.Text = "Le viene affanno quando sale una rampa di scale a passo normale?"
        Me.CheckBox2_5.UseVisualStyleBackColor = True
        '
        'CheckBox2_4
        '
        Me.CheckBox2_4.AutoSize = True
        Me.CheckBox2_4.Location = New System.Drawing.Point(8, 150)
        Me.CheckBox2_4.Name = "CheckBox2_4"
        Me.CheckBox2_4.Size = New System.Drawing.Size(325, 17)
        Me.CheckBox2_4.TabIndex = 27
        Me.CheckBox2_4.Text = "Le viene affanno quando cammina in pianura a passo normale?"
        Me.CheckBox2_4.UseVisualStyleBackColor = True
        '
        'TextBox2_1
        '
        Me.TextBox2_1.Location = New System.Drawing.Point(228, 122)
        Me.TextBox2_1.MaxLength = 100
        Me.TextBox2_1.Name = "TextBox2_1"
        Me.TextBox2_1.Size = New System.Drawing.Size(514, 20)
        Me.TextBox2_1.TabIndex = 25
        '
        'Label2_1
        '
        Me.Label2_1.AutoSize = True
        Me.Label2_1.Location = New System.Drawing.Point(8, 125)
        Me.Label2_1.Name = "Label2_1"
        Me.Label2_1.Size = New System.Drawing.Size(82, 13)
        Me.Label2_1.TabIndex = 26
        Me.Label2_1.Text = "Da quanti anni?"
        '
        'CheckBox2_3
        '
        Me.CheckBox2_3.AutoSize = True
        Me.CheckBox2_3.Location = New System.Drawing.Point(8, 99)
        Me.CheckBox2_3.Name = "CheckBox2_3"
        Me.CheckBox2_3.Size = New System.Drawing.Size(232, 17)
        Me.CheckBox2_3.TabIndex = 24
        Me.CheckBox2_3.Text = "Espettora così per almeno tre mesi all'anno?"
        Me.CheckBox2_3.UseVisualStyleBackColor = True
        '
        'CheckBox2_2
        '
        Me.CheckBox2_2.AutoSize = True
        Me.CheckBox2_2.Location = New System.Drawing.Point(8, 76)
        Me.CheckBox2_2.Name = "CheckBox2_2"
        Me.CheckBox2_2.Size = New System.Drawing.Size(336, 17)
        Me.CheckBox2_2.TabIndex = 23
        Me.CheckBox2_2.Text = "Espettora abitualmente quando si alza durante il giorno o la notte?"
        Me.CheckBox2_2.UseVisualStyleBackColor = True
        '
        'TextBox2_0
        '
        Me.TextBox2_0.Location = New System.Drawing.Point(228, 52)
        Me.TextBox2_0.MaxLength = 100
        Me.TextBox2_0.Name = "TextBox2_0"
        Me.TextBox2_0.Size = New System.Drawing.Size(514, 20)
        Me.TextBox2_0.TabIndex = 21
        '
        'Label2_0
        '
        Me.Label2_0.AutoSize = True
        Me.Label2_0.Location = New System.Drawing.Point(8, 55)
        Me.Label2_0.Name = "Label2_0"
        Me.Label2_0.Size = New System.Drawing.Size(82, 13)
        Me.Label2_0.TabIndex = 22
        Me.Label2_0.Text = "Da quanti anni?"
        '
        'CheckBox2_1
        '
        Me.CheckBox2_1.AutoSize = True
        Me.CheckBox2_1.Location = New System.Drawing.Point(8, 29)
        Me.CheckBox2_1.Name = "CheckBox2_1"
        Me.CheckBox2_1.Size = New System.Drawing.Size(229, 17)
        Me.CheckBox2_1.TabIndex = 16
        Me.CheckBox2_1.Text = "Tossisce così per almeno tre mesi all'anno?"
        Me.CheckBox2_1.UseVisualStyleBackColor = True
        '
        'CheckBox2_0
        '
        Me.CheckBox2_0.AutoSize = True
        Me.CheckBox2_0.Location = New System.Drawing.Point(8, 6)
        Me.CheckBox2_0.Name = "CheckBox2_0"
        Me.CheckBox2_0.Size = New System.Drawing.Size(295, 17)
        Me.CheckBox2_0.TabIndex = 15
        Me.CheckBox2_0.Text = "Tossisce abitualmente quando si alza o durante il giorno?"
        Me.CheckBox2_0.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(795, 528)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "EQ_3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.AutoScroll = True
        Me.TabPage4.Controls.Add(Me.TextBox4_6)
        Me.TabPage4.Controls.Add(Me.Label4_6)
        Me.TabPage4.Controls.Add(Me.CheckBox4_8)
        Me.TabPage4.Controls.Add(Me.TextBox4_5)
        Me.TabPage4.Controls.Add(Me.Label4_5)
        Me.TabPage4.Controls.Add(Me.CheckBox4_7)
        Me.TabPage4.Controls.Add(Me.TextBox4_4)
        Me.TabPage4.Controls.Add(Me.Label4_4)
        Me.TabPage4.Controls.Add(Me.CheckBox4_6)
        Me.TabPage4.Controls.Add(Me.TextBox4_3)
        Me.TabPage4.Controls.Add(Me.Label4_3)
        Me.TabPage4.Controls.Add(Me.CheckBox4_5)
        Me.TabPage4.Controls.Add(Me.CheckBox4_4)
        Me.TabPage4.Controls.Add(Me.CheckBox4_3)
        Me.TabPage4.Controls.Add(Me.TextBox4_2)
        Me.TabPage4.Controls.Add(Me.Label4_2)
        Me.TabPage4.Controls.Add(Me.CheckBox4_2)
        Me.TabPage4.Controls.Add(Me.TextBox4_1)
        Me.TabPage4.Controls.Add(Me.Label4_1)
        Me.TabPage4.Controls.Add(Me.CheckBox4_1)
        Me.TabPage4.Controls.Add(Me.TextBox4_0)
        Me.TabPage4.Controls.Add(Me.Label4_0)
        Me.TabPage4.Controls.Add(Me.CheckBox4_0)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(795, 528)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "EQ_4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TextBox4_6
        '
        Me.TextBox4_6.Location = New System.Drawing.Point(228, 361)
        Me.TextBox4_6.MaxLength = 100
        Me.TextBox4_6.Name = "TextBox4_6"
        Me.TextBox4_6.Size = New System.Drawing.Size(514, 20)
        Me.TextBox4_6.TabIndex = 46
        '
        'Label4_6
        '
        Me.Label4_6.AutoSize = True
        Me.Label4_6.Location = New System.Drawing.Point(8, 364)
        Me.Label4_6.Name = "Label4_6"
        Me.Label4_6.Size = New System.Drawing.Size(66, 13)
        Me.Label4_6.TabIndex = 47
        Me.Label4_6.Text = "Se si, dove?"
        '
        'CheckBox4_8
        '
        Me.CheckBox4_8.AutoSize = True
        Me.CheckBox4_8.Location = New System.Drawing.Point(8, 338)
        Me.CheckBox4_8.Name = "CheckBox4_8"
        Me.CheckBox4_8.Size = New System.Drawing.Size(261, 17)
        Me.CheckBox4_8.TabIndex = 45
        Me.CheckBox4_8.Text = "Sa di essere allergico/a a qualche altra sostanza?"
        Me.CheckBox4_8.UseVisualStyleBackColor = True
        '
        'TextBox4_5
        '
        Me.TextBox4_5.Location = New System.Drawing.Point(228, 313)
        Me.TextBox4_5.MaxLength = 100
        Me.TextBox4_5.Name = "TextBox4_5"
        Me.TextBox4_5.Size = New System.Drawing.Size(514, 20)
        Me.TextBox4_5.TabIndex = 43
        '
        'Label4_5
        '
        Me.Label4_5.AutoSize = True
        Me.Label4_5.Location = New System.Drawing.Point(8, 316)
        Me.Label4_5.Name = "Label4_5"
        Me.Label4_5.Size = New System.Drawing.Size(68, 13)
        Me.Label4_5.TabIndex = 44
        Me.Label4_5.Text = "Se si, quale?"
        '
        'CheckBox4_7
        '
        Me.CheckBox4_7.AutoSize = True
        Me.CheckBox4_7.Location = New System.Drawing.Point(8, 290)
        Me.CheckBox4_7.Name = "CheckBox4_7"
        Me.CheckBox4_7.Size = New System.Drawing.Size(410, 17)
        Me.CheckBox4_7.TabIndex = 42
        Me.CheckBox4_7.Text = "Sa di essere allergico/a a qualche puntura di insetto, cosmetico, profumo, metall" & _
            "i?"
        Me.CheckBox4_7.UseVisualStyleBackColor = True
        '
        'TextBox4_4
        '
        Me.TextBox4_4.Location = New System.Drawing.Point(228, 266)
        Me.TextBox4_4.MaxLength = 100
        Me.TextBox4_4.Name = "TextBox4_4"
        Me.TextBox4_4.Size = New System.Drawing.Size(514, 20)
        Me.TextBox4_4.TabIndex = 40
        '
        'Label4_4
        '
        Me.Label4_4.AutoSize = True
        Me.Label4_4.Location = New System.Drawing.Point(8, 269)
        Me.Label4_4.Name = "Label4_4"
        Me.Label4_4.Size = New System.Drawing.Size(68, 13)
        Me.Label4_4.TabIndex = 41
        Me.Label4_4.Text = "Se si, quale?"
        '
        'CheckBox4_6
        '
        Me.CheckBox4_6.AutoSize = True
        Me.CheckBox4_6.Location = New System.Drawing.Point(8, 243)
        Me.CheckBox4_6.Name = "CheckBox4_6"
        Me.CheckBox4_6.Size = New System.Drawing.Size(270, 17)
        Me.CheckBox4_6.TabIndex = 39
        Me.CheckBox4_6.Text = "Sa di essere allergico/a a qualche cibo o bevanda?"
        Me.CheckBox4_6.UseVisualStyleBackColor = True
        '
        'TextBox4_3
        '
        Me.TextBox4_3.Location = New System.Drawing.Point(228, 218)
        Me.TextBox4_3.MaxLength = 100
        Me.TextBox4_3.Name = "TextBox4_3"
        Me.TextBox4_3.Size = New System.Drawing.Size(514, 20)
        Me.TextBox4_3.TabIndex = 37
        '
        'Label4_3
        '
        Me.Label4_3.AutoSize = True
        Me.Label4_3.Location = New System.Drawing.Point(8, 221)
        Me.Label4_3.Name = "Label4_3"
        Me.Label4_3.Size = New System.Drawing.Size(64, 13)
        Me.Label4_3.TabIndex = 38
        Me.Label4_3.Text = "Se si, quali?"
        '
        'CheckBox4_5
        '
        Me.CheckBox4_5.AutoSize = True
        Me.CheckBox4_5.Location = New System.Drawing.Point(8, 195)
        Me.CheckBox4_5.Name = "CheckBox4_5"
        Me.CheckBox4_5.Size = New System.Drawing.Size(288, 17)
        Me.CheckBox4_5.TabIndex = 36
        Me.CheckBox4_5.Text = "Sa di essere allergico/a a qualche medicina o vaccino?"
        Me.CheckBox4_5.UseVisualStyleBackColor = True
        '
        'CheckBox4_4
        '
        Me.CheckBox4_4.AutoSize = True
        Me.CheckBox4_4.Location = New System.Drawing.Point(8, 172)
        Me.CheckBox4_4.Name = "CheckBox4_4"
        Me.CheckBox4_4.Size = New System.Drawing.Size(314, 17)
        Me.CheckBox4_4.TabIndex = 35
        Me.CheckBox4_4.Text = "Sa o le hanno detto che soffre di congiuntivite, rinite o asma?"
        Me.CheckBox4_4.UseVisualStyleBackColor = True
        '
        'CheckBox4_3
        '
        Me.CheckBox4_3.AutoSize = True
        Me.CheckBox4_3.Location = New System.Drawing.Point(8, 150)
        Me.CheckBox4_3.Name = "CheckBox4_3"
        Me.CheckBox4_3.Size = New System.Drawing.Size(255, 17)
        Me.CheckBox4_3.TabIndex = 34
        Me.CheckBox4_3.Text = "Un medico le ha mai diagnosticato una orticaria?"
        Me.CheckBox4_3.UseVisualStyleBackColor = True
        '
        'TextBox4_2
        '
        Me.TextBox4_2.Location = New System.Drawing.Point(228, 124)
        Me.TextBox4_2.MaxLength = 100
        Me.TextBox4_2.Name = "TextBox4_2"
        Me.TextBox4_2.Size = New System.Drawing.Size(514, 20)
        Me.TextBox4_2.TabIndex = 30
        '
        'Label4_2
        '
        Me.Label4_2.AutoSize = True
        Me.Label4_2.Location = New System.Drawing.Point(8, 127)
        Me.Label4_2.Name = "Label4_2"
        Me.Label4_2.Size = New System.Drawing.Size(66, 13)
        Me.Label4_2.TabIndex = 31
        Me.Label4_2.Text = "Se si, dove?"
        '
        'CheckBox4_2
        '
        Me.CheckBox4_2.AutoSize = True
        Me.CheckBox4_2.Location = New System.Drawing.Point(8, 101)
        Me.CheckBox4_2.Name = "CheckBox4_2"
        Me.CheckBox4_2.Size = New System.Drawing.Size(292, 17)
        Me.CheckBox4_2.TabIndex = 29
        Me.CheckBox4_2.Text = "Ha mai avuto crisi ripetute di prurito localizzato o diffuso?"
        Me.CheckBox4_2.UseVisualStyleBackColor = True
        '
        'TextBox4_1
        '
        Me.TextBox4_1.Location = New System.Drawing.Point(228, 76)
        Me.TextBox4_1.MaxLength = 100
        Me.TextBox4_1.Name = "TextBox4_1"
        Me.TextBox4_1.Size = New System.Drawing.Size(514, 20)
        Me.TextBox4_1.TabIndex = 27
        '
        'Label4_1
        '
        Me.Label4_1.AutoSize = True
        Me.Label4_1.Location = New System.Drawing.Point(8, 79)
        Me.Label4_1.Name = "Label4_1"
        Me.Label4_1.Size = New System.Drawing.Size(68, 13)
        Me.Label4_1.TabIndex = 28
        Me.Label4_1.Text = "Se si, quale?"
        '
        'CheckBox4_1
        '
        Me.CheckBox4_1.AutoSize = True
        Me.CheckBox4_1.Location = New System.Drawing.Point(8, 53)
        Me.CheckBox4_1.Name = "CheckBox4_1"
        Me.CheckBox4_1.Size = New System.Drawing.Size(307, 17)
        Me.CheckBox4_1.TabIndex = 26
        Me.CheckBox4_1.Text = "Ha mai avuto malattie della pelle, ed in particolare dermatiti?"
        Me.CheckBox4_1.UseVisualStyleBackColor = True
        '
        'TextBox4_0
        '
        Me.TextBox4_0.Location = New System.Drawing.Point(228, 29)
        Me.TextBox4_0.MaxLength = 100
        Me.TextBox4_0.Name = "TextBox4_0"
        Me.TextBox4_0.Size = New System.Drawing.Size(514, 20)
        Me.TextBox4_0.TabIndex = 24
        '
        'Label4_0
        '
        Me.Label4_0.AutoSize = True
        Me.Label4_0.Location = New System.Drawing.Point(8, 32)
        Me.Label4_0.Name = "Label4_0"
        Me.Label4_0.Size = New System.Drawing.Size(68, 13)
        Me.Label4_0.TabIndex = 25
        Me.Label4_0.Text = "Se si, quale?"
        '
        'CheckBox4_0
        '
        Me.CheckBox4_0.AutoSize = True
        Me.CheckBox4_0.Location = New System.Drawing.Point(8, 6)
        Me.CheckBox4_0.Name = "CheckBox4_0"
        Me.CheckBox4_0.Size = New System.Drawing.Size(443, 17)
        Me.CheckBox4_0.TabIndex = 23
        Me.CheckBox4_0.Text = "Esiste qualche malattia allergica accertata tra i suoi parenti stretti (nonni, gen" & _
            "itori, fratelli)?"
        Me.CheckBox4_0.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.AutoScroll = True
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(795, 528)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "EQ_5"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.AutoScroll = True
        Me.TabPage6.Controls.Add(Me.ButtonLookup6_9)
        Me.TabPage6.Controls.Add(Me.TextBox6_9)
        Me.TabPage6.Controls.Add(Me.ButtonLookup6_8)
        Me.TabPage6.Controls.Add(Me.TextBox6_8)
        Me.TabPage6.Controls.Add(Me.Label6_5)
        Me.TabPage6.Controls.Add(Me.ButtonLookup6_7)
        Me.TabPage6.Controls.Add(Me.TextBox6_7)
        Me.TabPage6.Controls.Add(Me.ButtonLookup6_6)
        Me.TabPage6.Controls.Add(Me.TextBox6_6)
        Me.TabPage6.Controls.Add(Me.Label6_4)
        Me.TabPage6.Controls.Add(Me.ButtonLookup6_5)
        Me.TabPage6.Controls.Add(Me.TextBox6_5)
        Me.TabPage6.Controls.Add(Me.ButtonLookup6_4)
        Me.TabPage6.Controls.Add(Me.TextBox6_4)
        Me.TabPage6.Controls.Add(Me.Label6_3)
        Me.TabPage6.Controls.Add(Me.ButtonLookup6_3)
        Me.TabPage6.Controls.Add(Me.TextBox6_3)
        Me.TabPage6.Controls.Add(Me.ButtonLookup6_2)
        Me.TabPage6.Controls.Add(Me.TextBox6_2)
        Me.TabPage6.Controls.Add(Me.Label6_2)
        Me.TabPage6.Controls.Add(Me.ButtonLookup6_1)
        Me.TabPage6.Controls.Add(Me.TextBox6_1)
        Me.TabPage6.Controls.Add(Me.Label6_1)
        Me.TabPage6.Controls.Add(Me.ButtonLookup6_0)
        Me.TabPage6.Controls.Add(Me.TextBox6_0)
        Me.TabPage6.Controls.Add(Me.Label6_0)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(795, 528)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "EQ_6"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'ButtonLookup6_9
        '
        Me.ButtonLookup6_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup6_9.Location = New System.Drawing.Point(748, 239)
        Me.ButtonLookup6_9.Name = "ButtonLookup6_9"
        Me.ButtonLookup6_9.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup6_9.TabIndex = 53
        Me.ButtonLookup6_9.Text = ",,,"
        Me.ButtonLookup6_9.UseVisualStyleBackColor = True
        '
        'TextBox6_9
        '
        Me.TextBox6_9.Location = New System.Drawing.Point(228, 238)
        Me.TextBox6_9.MaxLength = 100
        Me.TextBox6_9.Name = "TextBox6_9"
        Me.TextBox6_9.Size = New System.Drawing.Size(514, 20)
        Me.TextBox6_9.TabIndex = 52
        '
        'ButtonLookup6_8
        '
        Me.ButtonLookup6_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup6_8.Location = New System.Drawing.Point(748, 213)
        Me.ButtonLookup6_8.Name = "ButtonLookup6_8"
        Me.ButtonLookup6_8.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup6_8.TabIndex = 51
        Me.ButtonLookup6_8.Text = ",,,"
        Me.ButtonLookup6_8.UseVisualStyleBackColor = True
        '
        'TextBox6_8
        '
        Me.TextBox6_8.Location = New System.Drawing.Point(228, 212)
        Me.TextBox6_8.MaxLength = 100
        Me.TextBox6_8.Name = "TextBox6_8"
        Me.TextBox6_8.Size = New System.Drawing.Size(514, 20)
        Me.TextBox6_8.TabIndex = 49
        '
        'Label6_5
        '
        Me.Label6_5.AutoSize = True
        Me.Label6_5.Location = New System.Drawing.Point(8, 215)
        Me.Label6_5.Name = "Label6_5"
        Me.Label6_5.Size = New System.Drawing.Size(88, 13)
        Me.Label6_5.TabIndex = 50
        Me.Label6_5.Text = "Rumori patologici"
        '
        'ButtonLookup6_7
        '
        Me.ButtonLookup6_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup6_7.Location = New System.Drawing.Point(748, 187)
        Me.ButtonLookup6_7.Name = "ButtonLookup6_7"
        Me.ButtonLookup6_7.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup6_7.TabIndex = 48
        Me.ButtonLookup6_7.Text = ",,,"
        Me.ButtonLookup6_7.UseVisualStyleBackColor = True
        '
        'TextBox6_7
        '
        Me.TextBox6_7.Location = New System.Drawing.Point(228, 186)
        Me.TextBox6_7.MaxLength = 100
        Me.TextBox6_7.Name = "TextBox6_7"
        Me.TextBox6_7.Size = New System.Drawing.Size(514, 20)
        Me.TextBox6_7.TabIndex = 47
        '
        'ButtonLookup6_6
        '
        Me.ButtonLookup6_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup6_6.Location = New System.Drawing.Point(748, 161)
        Me.ButtonLookup6_6.Name = "ButtonLookup6_6"
        Me.ButtonLookup6_6.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup6_6.TabIndex = 46
        Me.ButtonLookup6_6.Text = ",,,"
        Me.ButtonLookup6_6.UseVisualStyleBackColor = True
        '
        'TextBox6_6
        '
        Me.TextBox6_6.Location = New System.Drawing.Point(228, 160)
        Me.TextBox6_6.MaxLength = 100
        Me.TextBox6_6.Name = "TextBox6_6"
        Me.TextBox6_6.Size = New System.Drawing.Size(514, 20)
        Me.TextBox6_6.TabIndex = 44
        '
        'Label6_4
        '
        Me.Label6_4.AutoSize = True
        Me.Label6_4.Location = New System.Drawing.Point(8, 163)
        Me.Label6_4.Name = "Label6_4"
        Me.Label6_4.Size = New System.Drawing.Size(67, 13)
        Me.Label6_4.TabIndex = 45
        Me.Label6_4.Text = "Ascoltazione"
        '
        'ButtonLookup6_5
        '
        Me.ButtonLookup6_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup6_5.Location = New System.Drawing.Point(748, 135)
        Me.ButtonLookup6_5.Name = "ButtonLookup6_5"
        Me.ButtonLookup6_5.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup6_5.TabIndex = 43
        Me.ButtonLookup6_5.Text = ",,,"
        Me.ButtonLookup6_5.UseVisualStyleBackColor = True
        '
        'TextBox6_5
        '
        Me.TextBox6_5.Location = New System.Drawing.Point(228, 134)
        Me.TextBox6_5.MaxLength = 100
        Me.TextBox6_5.Name = "TextBox6_5"
        Me.TextBox6_5.Size = New System.Drawing.Size(514, 20)
        Me.TextBox6_5.TabIndex = 42
        '
        'ButtonLookup6_4
        '
        Me.ButtonLookup6_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup6_4.Location = New System.Drawing.Point(748, 109)
        Me.ButtonLookup6_4.Name = "ButtonLookup6_4"
        Me.ButtonLookup6_4.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup6_4.TabIndex = 41
        Me.ButtonLookup6_4.Text = ",,,"
        Me.ButtonLookup6_4.UseVisualStyleBackColor = True
        '
        'TextBox6_4
        '
        Me.TextBox6_4.Location = New System.Drawing.Point(228, 108)
        Me.TextBox6_4.MaxLength = 100
        Me.TextBox6_4.Name = "TextBox6_4"
        Me.TextBox6_4.Size = New System.Drawing.Size(514, 20)
        Me.TextBox6_4.TabIndex = 39
        '
        'Label6_3
        '
        Me.Label6_3.AutoSize = True
        Me.Label6_3.Location = New System.Drawing.Point(8, 111)
        Me.Label6_3.Name = "Label6_3"
        Me.Label6_3.Size = New System.Drawing.Size(65, 13)
        Me.Label6_3.TabIndex = 40
        Me.Label6_3.Text = "Percussione"
        '
        'ButtonLookup6_3
        '
        Me.ButtonLookup6_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup6_3.Location = New System.Drawing.Point(748, 83)
        Me.ButtonLookup6_3.Name = "ButtonLookup6_3"
        Me.ButtonLookup6_3.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup6_3.TabIndex = 38
        Me.ButtonLookup6_3.Text = ",,,"
        Me.ButtonLookup6_3.UseVisualStyleBackColor = True
        '
        'TextBox6_3
        '
        Me.TextBox6_3.Location = New System.Drawing.Point(228, 82)
        Me.TextBox6_3.MaxLength = 100
        Me.TextBox6_3.Name = "TextBox6_3"
        Me.TextBox6_3.Size = New System.Drawing.Size(514, 20)
        Me.TextBox6_3.TabIndex = 37
        '
        'ButtonLookup6_2
        '
        Me.ButtonLookup6_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup6_2.Location = New System.Drawing.Point(748, 57)
        Me.ButtonLookup6_2.Name = "ButtonLookup6_2"
        Me.ButtonLookup6_2.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup6_2.TabIndex = 36
        Me.ButtonLookup6_2.Text = ",,,"
        Me.ButtonLookup6_2.UseVisualStyleBackColor = True
        '
        'TextBox6_2
        '
        Me.TextBox6_2.Location = New System.Drawing.Point(228, 56)
        Me.TextBox6_2.MaxLength = 100
        Me.TextBox6_2.Name = "TextBox6_2"
        Me.TextBox6_2.Size = New System.Drawing.Size(514, 20)
        Me.TextBox6_2.TabIndex = 34
        '
        'Label6_2
        '
        Me.Label6_2.AutoSize = True
        Me.Label6_2.Location = New System.Drawing.Point(8, 59)
        Me.Label6_2.Name = "Label6_2"
        Me.Label6_2.Size = New System.Drawing.Size(59, 13)
        Me.Label6_2.TabIndex = 35
        Me.Label6_2.Text = "Palpazione"
        '
        'ButtonLookup6_1
        '
        Me.ButtonLookup6_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup6_1.Location = New System.Drawing.Point(748, 30)
        Me.ButtonLookup6_1.Name = "ButtonLookup6_1"
        Me.ButtonLookup6_1.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup6_1.TabIndex = 33
        Me.ButtonLookup6_1.Text = ",,,"
        Me.ButtonLookup6_1.UseVisualStyleBackColor = True
        '
        'TextBox6_1
        '
        Me.TextBox6_1.Location = New System.Drawing.Point(228, 29)
        Me.TextBox6_1.MaxLength = 100
        Me.TextBox6_1.Name = "TextBox6_1"
        Me.TextBox6_1.Size = New System.Drawing.Size(514, 20)
        Me.TextBox6_1.TabIndex = 31
        '
        'Label6_1
        '
        Me.Label6_1.AutoSize = True
        Me.Label6_1.Location = New System.Drawing.Point(8, 32)
        Me.Label6_1.Name = "Label6_1"
        Me.Label6_1.Size = New System.Drawing.Size(66, 13)
        Me.Label6_1.TabIndex = 32
        Me.Label6_1.Text = "Espandibilità"
        '
        'ButtonLookup6_0
        '
        Me.ButtonLookup6_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup6_0.Location = New System.Drawing.Point(748, 4)
        Me.ButtonLookup6_0.Name = "ButtonLookup6_0"
        Me.ButtonLookup6_0.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup6_0.TabIndex = 30
        Me.ButtonLookup6_0.Text = ",,,"
        Me.ButtonLookup6_0.UseVisualStyleBackColor = True
        '
        'TextBox6_0
        '
        Me.TextBox6_0.Location = New System.Drawing.Point(228, 3)
        Me.TextBox6_0.MaxLength = 100
        Me.TextBox6_0.Name = "TextBox6_0"
        Me.TextBox6_0.Size = New System.Drawing.Size(514, 20)
        Me.TextBox6_0.TabIndex = 21
        '
        'Label6_0
        '
        Me.Label6_0.AutoSize = True
        Me.Label6_0.Location = New System.Drawing.Point(8, 6)
        Me.Label6_0.Name = "Label6_0"
        Me.Label6_0.Size = New System.Drawing.Size(52, 13)
        Me.Label6_0.TabIndex = 22
        Me.Label6_0.Text = "Ispezione"
        '
        'TabPage7
        '
        Me.TabPage7.AutoScroll = True
        Me.TabPage7.Controls.Add(Me.TextBox7_6)
        Me.TabPage7.Controls.Add(Me.Label7_6)
        Me.TabPage7.Controls.Add(Me.ButtonLookup7_5)
        Me.TabPage7.Controls.Add(Me.TextBox7_5)
        Me.TabPage7.Controls.Add(Me.Label7_5)
        Me.TabPage7.Controls.Add(Me.ButtonLookup7_4)
        Me.TabPage7.Controls.Add(Me.TextBox7_4)
        Me.TabPage7.Controls.Add(Me.Label7_4)
        Me.TabPage7.Controls.Add(Me.ButtonLookup7_3)
        Me.TabPage7.Controls.Add(Me.TextBox7_3)
        Me.TabPage7.Controls.Add(Me.Label7_3)
        Me.TabPage7.Controls.Add(Me.ButtonLookup7_2)
        Me.TabPage7.Controls.Add(Me.TextBox7_2)
        Me.TabPage7.Controls.Add(Me.Label7_2)
        Me.TabPage7.Controls.Add(Me.ButtonLookup7_1)
        Me.TabPage7.Controls.Add(Me.TextBox7_1)
        Me.TabPage7.Controls.Add(Me.Label7_1)
        Me.TabPage7.Controls.Add(Me.ButtonLookup7_0)
        Me.TabPage7.Controls.Add(Me.TextBox7_0)
        Me.TabPage7.Controls.Add(Me.Label7_0)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(795, 528)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "EQ_7"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'TextBox7_6
        '
        Me.TextBox7_6.Location = New System.Drawing.Point(228, 161)
        Me.TextBox7_6.MaxLength = 100
        Me.TextBox7_6.Name = "TextBox7_6"
        Me.TextBox7_6.Size = New System.Drawing.Size(514, 20)
        Me.TextBox7_6.TabIndex = 55
        '
        'Label7_6
        '
        Me.Label7_6.AutoSize = True
        Me.Label7_6.Location = New System.Drawing.Point(8, 164)
        Me.Label7_6.Name = "Label7_6"
        Me.Label7_6.Size = New System.Drawing.Size(30, 13)
        Me.Label7_6.TabIndex = 56
        Me.Label7_6.Text = "Note"
        '
        'ButtonLookup7_5
        '
        Me.ButtonLookup7_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup7_5.Location = New System.Drawing.Point(748, 136)
        Me.ButtonLookup7_5.Name = "ButtonLookup7_5"
        Me.ButtonLookup7_5.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup7_5.TabIndex = 54
        Me.ButtonLookup7_5.Text = ",,,"
        Me.ButtonLookup7_5.UseVisualStyleBackColor = True
        '
        'TextBox7_5
        '
        Me.TextBox7_5.Location = New System.Drawing.Point(228, 135)
        Me.TextBox7_5.MaxLength = 100
        Me.TextBox7_5.Name = "TextBox7_5"
        Me.TextBox7_5.Size = New System.Drawing.Size(514, 20)
        Me.TextBox7_5.TabIndex = 52
        '
        'Label7_5
        '
        Me.Label7_5.AutoSize = True
        Me.Label7_5.Location = New System.Drawing.Point(8, 138)
        Me.Label7_5.Name = "Label7_5"
        Me.Label7_5.Size = New System.Drawing.Size(130, 13)
        Me.Label7_5.TabIndex = 53
        Me.Label7_5.Text = "Circolo venoso arti inferiori"
        '
        'ButtonLookup7_4
        '
        Me.ButtonLookup7_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup7_4.Location = New System.Drawing.Point(748, 109)
        Me.ButtonLookup7_4.Name = "ButtonLookup7_4"
        Me.ButtonLookup7_4.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup7_4.TabIndex = 51
        Me.ButtonLookup7_4.Text = ",,,"
        Me.ButtonLookup7_4.UseVisualStyleBackColor = True
        '
        'TextBox7_4
        '
        Me.TextBox7_4.Location = New System.Drawing.Point(228, 108)
        Me.TextBox7_4.MaxLength = 100
        Me.TextBox7_4.Name = "TextBox7_4"
        Me.TextBox7_4.Size = New System.Drawing.Size(514, 20)
        Me.TextBox7_4.TabIndex = 49
        '
        'Label7_4
        '
        Me.Label7_4.AutoSize = True
        Me.Label7_4.Location = New System.Drawing.Point(8, 111)
        Me.Label7_4.Name = "Label7_4"
        Me.Label7_4.Size = New System.Drawing.Size(110, 13)
        Me.Label7_4.TabIndex = 50
        Me.Label7_4.Text = "Polsi arteriosi periferici"
        '
        'ButtonLookup7_3
        '
        Me.ButtonLookup7_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup7_3.Location = New System.Drawing.Point(748, 83)
        Me.ButtonLookup7_3.Name = "ButtonLookup7_3"
        Me.ButtonLookup7_3.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup7_3.TabIndex = 48
        Me.ButtonLookup7_3.Text = ",,,"
        Me.ButtonLookup7_3.UseVisualStyleBackColor = True
        '
        'TextBox7_3
        '
        Me.TextBox7_3.Location = New System.Drawing.Point(228, 82)
        Me.TextBox7_3.MaxLength = 100
        Me.TextBox7_3.Name = "TextBox7_3"
        Me.TextBox7_3.Size = New System.Drawing.Size(514, 20)
        Me.TextBox7_3.TabIndex = 46
        '
        'Label7_3
        '
        Me.Label7_3.AutoSize = True
        Me.Label7_3.Location = New System.Drawing.Point(8, 85)
        Me.Label7_3.Name = "Label7_3"
        Me.Label7_3.Size = New System.Drawing.Size(83, 13)
        Me.Label7_3.TabIndex = 47
        Me.Label7_3.Text = "Azione cardiaca"
        '
        'ButtonLookup7_2
        '
        Me.ButtonLookup7_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup7_2.Location = New System.Drawing.Point(748, 57)
        Me.ButtonLookup7_2.Name = "ButtonLookup7_2"
        Me.ButtonLookup7_2.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup7_2.TabIndex = 45
        Me.ButtonLookup7_2.Text = ",,,"
        Me.ButtonLookup7_2.UseVisualStyleBackColor = True
        '
        'TextBox7_2
        '
        Me.TextBox7_2.Location = New System.Drawing.Point(228, 56)
        Me.TextBox7_2.MaxLength = 100
        Me.TextBox7_2.Name = "TextBox7_2"
        Me.TextBox7_2.Size = New System.Drawing.Size(514, 20)
        Me.TextBox7_2.TabIndex = 43
        '
        'Label7_2
        '
        Me.Label7_2.AutoSize = True
        Me.Label7_2.Location = New System.Drawing.Point(8, 59)
        Me.Label7_2.Name = "Label7_2"
        Me.Label7_2.Size = New System.Drawing.Size(37, 13)
        Me.Label7_2.TabIndex = 44
        Me.Label7_2.Text = "Pause"
        '
        'ButtonLookup7_1
        '
        Me.ButtonLookup7_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup7_1.Location = New System.Drawing.Point(748, 30)
        Me.ButtonLookup7_1.Name = "ButtonLookup7_1"
        Me.ButtonLookup7_1.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup7_1.TabIndex = 42
        Me.ButtonLookup7_1.Text = ",,,"
        Me.ButtonLookup7_1.UseVisualStyleBackColor = True
        '
        'TextBox7_1
        '
        Me.TextBox7_1.Location = New System.Drawing.Point(228, 29)
        Me.TextBox7_1.MaxLength = 100
        Me.TextBox7_1.Name = "TextBox7_1"
        Me.TextBox7_1.Size = New System.Drawing.Size(514, 20)
        Me.TextBox7_1.TabIndex = 40
        '
        'Label7_1
        '
        Me.Label7_1.AutoSize = True
        Me.Label7_1.Location = New System.Drawing.Point(8, 32)
        Me.Label7_1.Name = "Label7_1"
        Me.Label7_1.Size = New System.Drawing.Size(28, 13)
        Me.Label7_1.TabIndex = 41
        Me.Label7_1.Text = "Toni"
        '
        'ButtonLookup7_0
        '
        Me.ButtonLookup7_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup7_0.Location = New System.Drawing.Point(748, 4)
        Me.ButtonLookup7_0.Name = "ButtonLookup7_0"
        Me.ButtonLookup7_0.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup7_0.TabIndex = 39
        Me.ButtonLookup7_0.Text = ",,,"
        Me.ButtonLookup7_0.UseVisualStyleBackColor = True
        '
        'TextBox7_0
        '
        Me.TextBox7_0.Location = New System.Drawing.Point(228, 3)
        Me.TextBox7_0.MaxLength = 100
        Me.TextBox7_0.Name = "TextBox7_0"
        Me.TextBox7_0.Size = New System.Drawing.Size(514, 20)
        Me.TextBox7_0.TabIndex = 37
        '
        'Label7_0
        '
        Me.Label7_0.AutoSize = True
        Me.Label7_0.Location = New System.Drawing.Point(8, 6)
        Me.Label7_0.Name = "Label7_0"
        Me.Label7_0.Size = New System.Drawing.Size(52, 13)
        Me.Label7_0.TabIndex = 38
        Me.Label7_0.Text = "Ispezione"
        '
        'TabPage8
        '
        Me.TabPage8.AutoScroll = True
        Me.TabPage8.Controls.Add(Me.TextBox8_5)
        Me.TabPage8.Controls.Add(Me.Label8_5)
        Me.TabPage8.Controls.Add(Me.TextBox8_4)
        Me.TabPage8.Controls.Add(Me.Label8_4)
        Me.TabPage8.Controls.Add(Me.ButtonLookup8_3)
        Me.TabPage8.Controls.Add(Me.TextBox8_3)
        Me.TabPage8.Controls.Add(Me.Label8_3)
        Me.TabPage8.Controls.Add(Me.TextBox8_2)
        Me.TabPage8.Controls.Add(Me.Label8_2)
        Me.TabPage8.Controls.Add(Me.ButtonLookup8_1)
        Me.TabPage8.Controls.Add(Me.TextBox8_1)
        Me.TabPage8.Controls.Add(Me.Label8_1)
        Me.TabPage8.Controls.Add(Me.ButtonLookup8_0)
        Me.TabPage8.Controls.Add(Me.TextBox8_0)
        Me.TabPage8.Controls.Add(Me.Label8_0)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(795, 528)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "EQ_8"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'TextBox8_5
        '
        Me.TextBox8_5.Location = New System.Drawing.Point(228, 135)
        Me.TextBox8_5.MaxLength = 100
        Me.TextBox8_5.Name = "TextBox8_5"
        Me.TextBox8_5.Size = New System.Drawing.Size(514, 20)
        Me.TextBox8_5.TabIndex = 58
        '
        'Label8_5
        '
        Me.Label8_5.AutoSize = True
        Me.Label8_5.Location = New System.Drawing.Point(8, 138)
        Me.Label8_5.Name = "Label8_5"
        Me.Label8_5.Size = New System.Drawing.Size(30, 13)
        Me.Label8_5.TabIndex = 59
        Me.Label8_5.Text = "Note"
        '
        'TextBox8_4
        '
        Me.TextBox8_4.Location = New System.Drawing.Point(228, 109)
        Me.TextBox8_4.MaxLength = 100
        Me.TextBox8_4.Name = "TextBox8_4"
        Me.TextBox8_4.Size = New System.Drawing.Size(514, 20)
        Me.TextBox8_4.TabIndex = 56
        '
        'Label8_4
        '
        Me.Label8_4.AutoSize = True
        Me.Label8_4.Location = New System.Drawing.Point(8, 112)
        Me.Label8_4.Name = "Label8_4"
        Me.Label8_4.Size = New System.Drawing.Size(42, 13)
        Me.Label8_4.TabIndex = 57
        Me.Label8_4.Text = "Murphy"
        '
        'ButtonLookup8_3
        '
        Me.ButtonLookup8_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup8_3.Location = New System.Drawing.Point(748, 83)
        Me.ButtonLookup8_3.Name = "ButtonLookup8_3"
        Me.ButtonLookup8_3.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup8_3.TabIndex = 55
        Me.ButtonLookup8_3.Text = ",,,"
        Me.ButtonLookup8_3.UseVisualStyleBackColor = True
        '
        'TextBox8_3
        '
        Me.TextBox8_3.Location = New System.Drawing.Point(228, 82)
        Me.TextBox8_3.MaxLength = 100
        Me.TextBox8_3.Name = "TextBox8_3"
        Me.TextBox8_3.Size = New System.Drawing.Size(514, 20)
        Me.TextBox8_3.TabIndex = 53
        '
        'Label8_3
        '
        Me.Label8_3.AutoSize = True
        Me.Label8_3.Location = New System.Drawing.Point(8, 85)
        Me.Label8_3.Name = "Label8_3"
        Me.Label8_3.Size = New System.Drawing.Size(50, 13)
        Me.Label8_3.TabIndex = 54
        Me.Label8_3.Text = "Giordano"
        '
        'TextBox8_2
        '
        Me.TextBox8_2.Location = New System.Drawing.Point(228, 56)
        Me.TextBox8_2.MaxLength = 100
        Me.TextBox8_2.Name = "TextBox8_2"
        Me.TextBox8_2.Size = New System.Drawing.Size(514, 20)
        Me.TextBox8_2.TabIndex = 51
        '
        'Label8_2
        '
        Me.Label8_2.AutoSize = True
        Me.Label8_2.Location = New System.Drawing.Point(8, 59)
        Me.Label8_2.Name = "Label8_2"
        Me.Label8_2.Size = New System.Drawing.Size(218, 13)
        Me.Label8_2.TabIndex = 52
        Me.Label8_2.Text = "Debordo del margine inferiore del fegato (cm)"
        '
        'ButtonLookup8_1
        '
        Me.ButtonLookup8_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup8_1.Location = New System.Drawing.Point(748, 30)
        Me.ButtonLookup8_1.Name = "ButtonLookup8_1"
        Me.ButtonLookup8_1.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup8_1.TabIndex = 50
        Me.ButtonLookup8_1.Text = ",,,"
        Me.ButtonLookup8_1.UseVisualStyleBackColor = True
        '
        'TextBox8_1
        '
        Me.TextBox8_1.Location = New System.Drawing.Point(228, 29)
        Me.TextBox8_1.MaxLength = 100
        Me.TextBox8_1.Name = "TextBox8_1"
        Me.TextBox8_1.Size = New System.Drawing.Size(514, 20)
        Me.TextBox8_1.TabIndex = 48
        '
        'Label8_1
        '
        Me.Label8_1.AutoSize = True
        Me.Label8_1.Location = New System.Drawing.Point(8, 32)
        Me.Label8_1.Name = "Label8_1"
        Me.Label8_1.Size = New System.Drawing.Size(59, 13)
        Me.Label8_1.TabIndex = 49
        Me.Label8_1.Text = "Palpazione"
        '
        'ButtonLookup8_0
        '
        Me.ButtonLookup8_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup8_0.Location = New System.Drawing.Point(748, 4)
        Me.ButtonLookup8_0.Name = "ButtonLookup8_0"
        Me.ButtonLookup8_0.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup8_0.TabIndex = 47
        Me.ButtonLookup8_0.Text = ",,,"
        Me.ButtonLookup8_0.UseVisualStyleBackColor = True
        '
        'TextBox8_0
        '
        Me.TextBox8_0.Location = New System.Drawing.Point(228, 3)
        Me.TextBox8_0.MaxLength = 100
        Me.TextBox8_0.Name = "TextBox8_0"
        Me.TextBox8_0.Size = New System.Drawing.Size(514, 20)
        Me.TextBox8_0.TabIndex = 45
        '
        'Label8_0
        '
        Me.Label8_0.AutoSize = True
        Me.Label8_0.Location = New System.Drawing.Point(8, 6)
        Me.Label8_0.Name = "Label8_0"
        Me.Label8_0.Size = New System.Drawing.Size(52, 13)
        Me.Label8_0.TabIndex = 46
        Me.Label8_0.Text = "Ispezione"
        '
        'TabPage9
        '
        Me.TabPage9.AutoScroll = True
        Me.TabPage9.Controls.Add(Me.TextBox9_6)

    End Sub

End Class
