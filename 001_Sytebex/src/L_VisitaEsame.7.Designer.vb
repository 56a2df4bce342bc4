Partial Class L_VisitaEsame
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(L_VisitaEsame))
        Me.ButtonLookup22_0.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup22_0.TabIndex = 82
        Me.ButtonLookup22_0.Text = ",,,"
        Me.ButtonLookup22_0.UseVisualStyleBackColor = True
        Me.TextBox22_0.Location = New System.Drawing.Point(11, 31)
        Me.TextBox22_0.MaxLength = 100
        Me.TextBox22_0.Name = "TextBox22_0"
        Me.TextBox22_0.Size = New System.Drawing.Size(500, 20)
        Me.TextBox22_0.TabIndex = 81
        Me.Label22_0.AutoSize = True
        Me.Label22_0.Location = New System.Drawing.Point(8, 6)
        Me.Label22_0.Name = "Label22_0"
        Me.Label22_0.Size = New System.Drawing.Size(58, 13)
        Me.Label22_0.TabIndex = 60
        Me.Label22_0.Text = "Dispositivo"
        Me.TabPage23.AutoScroll = True
        Me.TabPage23.Controls.Add(Me.ComboBox23_2)
        Me.TabPage23.Controls.Add(Me.Label23_18)
        Me.TabPage23.Controls.Add(Me.ComboBox23_1)
        Me.TabPage23.Controls.Add(Me.Label23_17)
        Me.TabPage23.Controls.Add(Me.ComboBox23_0)
        Me.TabPage23.Controls.Add(Me.Label23_16)
        Me.TabPage23.Controls.Add(Me.Label23_15)
        Me.TabPage23.Controls.Add(Me.ButtonLookup23_12)
        Me.TabPage23.Controls.Add(Me.TextBox23_12)
        Me.TabPage23.Controls.Add(Me.Label23_14)
        Me.TabPage23.Controls.Add(Me.CheckBox23_15)
        Me.TabPage23.Controls.Add(Me.CheckBox23_14)
        Me.TabPage23.Controls.Add(Me.CheckBox23_13)
        Me.TabPage23.Controls.Add(Me.CheckBox23_12)
        Me.TabPage23.Controls.Add(Me.Label23_13)
        Me.TabPage23.Controls.Add(Me.CheckBox23_11)
        Me.TabPage23.Controls.Add(Me.CheckBox23_10)
        Me.TabPage23.Controls.Add(Me.ButtonLookup23_11)
        Me.TabPage23.Controls.Add(Me.TextBox23_11)
        Me.TabPage23.Controls.Add(Me.Label23_12)
        Me.TabPage23.Controls.Add(Me.CheckBox23_9)
        Me.TabPage23.Controls.Add(Me.CheckBox23_8)
        Me.TabPage23.Controls.Add(Me.ButtonLookup23_10)
        Me.TabPage23.Controls.Add(Me.TextBox23_10)
        Me.TabPage23.Controls.Add(Me.Label23_11)
        Me.TabPage23.Controls.Add(Me.ButtonLookup23_9)
        Me.TabPage23.Controls.Add(Me.TextBox23_9)
        Me.TabPage23.Controls.Add(Me.Label23_10)
        Me.TabPage23.Controls.Add(Me.ButtonLookup23_8)
        Me.TabPage23.Controls.Add(Me.TextBox23_8)
        Me.TabPage23.Controls.Add(Me.Label23_9)
        Me.TabPage23.Controls.Add(Me.ButtonLookup23_7)
        Me.TabPage23.Controls.Add(Me.TextBox23_7)
        Me.TabPage23.Controls.Add(Me.Label23_8)
        Me.TabPage23.Controls.Add(Me.CheckBox23_7)
        Me.TabPage23.Controls.Add(Me.CheckBox23_6)
        Me.TabPage23.Controls.Add(Me.CheckBox23_5)
        Me.TabPage23.Controls.Add(Me.CheckBox23_4)
        Me.TabPage23.Controls.Add(Me.ButtonLookup23_6)
        Me.TabPage23.Controls.Add(Me.TextBox23_6)
        Me.TabPage23.Controls.Add(Me.Label23_7)
        Me.TabPage23.Controls.Add(Me.Label23_6)
        Me.TabPage23.Controls.Add(Me.ButtonLookup23_5)
        Me.TabPage23.Controls.Add(Me.TextBox23_5)
        Me.TabPage23.Controls.Add(Me.Label23_5)
        Me.TabPage23.Controls.Add(Me.TextBox23_4)
        Me.TabPage23.Controls.Add(Me.Label23_4)
        Me.TabPage23.Controls.Add(Me.TextBox23_3)
        Me.TabPage23.Controls.Add(Me.Label23_3)
        Me.TabPage23.Controls.Add(Me.CheckBox23_3)
        Me.TabPage23.Controls.Add(Me.TextBox23_2)
        Me.TabPage23.Controls.Add(Me.Label23_2)
        Me.TabPage23.Controls.Add(Me.CheckBox23_2)
        Me.TabPage23.Controls.Add(Me.TextBox23_1)
        Me.TabPage23.Controls.Add(Me.Label23_1)
        Me.TabPage23.Controls.Add(Me.CheckBox23_1)
        Me.TabPage23.Controls.Add(Me.TextBox23_0)
        Me.TabPage23.Controls.Add(Me.Label23_0)
        Me.TabPage23.Controls.Add(Me.CheckBox23_0)
        Me.TabPage23.Location = New System.Drawing.Point(4, 22)
        Me.TabPage23.Name = "TabPage23"
        Me.TabPage23.Size = New System.Drawing.Size(795, 528)
        Me.TabPage23.TabIndex = 22
        Me.TabPage23.Text = "EQ_23"
        Me.TabPage23.UseVisualStyleBackColor = True
        Me.ComboBox23_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox23_2.FormattingEnabled = True
        Me.ComboBox23_2.Location = New System.Drawing.Point(8, 916)
        Me.ComboBox23_2.Name = "ComboBox23_2"
        Me.ComboBox23_2.Size = New System.Drawing.Size(494, 21)
        Me.ComboBox23_2.TabIndex = 43
        Me.Label23_18.AutoSize = True
        Me.Label23_18.Location = New System.Drawing.Point(8, 896)
        Me.Label23_18.Name = "Label23_18"
        Me.Label23_18.Size = New System.Drawing.Size(498, 13)
        Me.Label23_18.TabIndex = 42
        Me.Label23_18.Text = "Con quale frequenza le è capitato di bere sei o più bicchieri di bevande alcoliche" & _
    " in un'unica occasione?"
        Me.ComboBox23_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox23_1.FormattingEnabled = True
        Me.ComboBox23_1.Location = New System.Drawing.Point(8, 865)
        Me.ComboBox23_1.Name = "ComboBox23_1"
        Me.ComboBox23_1.Size = New System.Drawing.Size(494, 21)
        Me.ComboBox23_1.TabIndex = 41
        Me.Label23_17.AutoSize = True
        Me.Label23_17.Location = New System.Drawing.Point(8, 845)
        Me.Label23_17.Name = "Label23_17"
        Me.Label23_17.Size = New System.Drawing.Size(380, 13)
        Me.Label23_17.TabIndex = 40
        Me.Label23_17.Text = "Quanti bicchieri standard  di bevande alcoliche consuma in media in un giorno?"
        Me.ComboBox23_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox23_0.FormattingEnabled = True
        Me.ComboBox23_0.Location = New System.Drawing.Point(8, 814)
        Me.ComboBox23_0.Name = "ComboBox23_0"
        Me.ComboBox23_0.Size = New System.Drawing.Size(494, 21)
        Me.ComboBox23_0.TabIndex = 39
        Me.Label23_16.AutoSize = True
        Me.Label23_16.Location = New System.Drawing.Point(8, 794)
        Me.Label23_16.Name = "Label23_16"
        Me.Label23_16.Size = New System.Drawing.Size(247, 13)
        Me.Label23_16.TabIndex = 38
        Me.Label23_16.Text = "Con quale frequenza consuma bevande alcoliche?"
        Me.Label23_15.AutoSize = True
        Me.Label23_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23_15.ForeColor = System.Drawing.Color.Blue
        Me.Label23_15.Location = New System.Drawing.Point(8, 763)
        Me.Label23_15.Name = "Label23_15"
        Me.Label23_15.Size = New System.Drawing.Size(41, 13)
        Me.Label23_15.TabIndex = 79
        Me.Label23_15.Text = "Audit-C"
        Me.ButtonLookup23_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup23_12.Location = New System.Drawing.Point(748, 959)
        Me.ButtonLookup23_12.Name = "ButtonLookup23_12"
        Me.ButtonLookup23_12.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup23_12.TabIndex = 78
        Me.ButtonLookup23_12.Text = ",,,"
        Me.ButtonLookup23_12.UseVisualStyleBackColor = True
        Me.TextBox23_12.Location = New System.Drawing.Point(228, 958)
        Me.TextBox23_12.MaxLength = 100
        Me.TextBox23_12.Name = "TextBox23_12"
        Me.TextBox23_12.Size = New System.Drawing.Size(514, 20)
        Me.TextBox23_12.TabIndex = 44
        Me.Label23_14.AutoSize = True
        Me.Label23_14.Location = New System.Drawing.Point(8, 961)
        Me.Label23_14.Name = "Label23_14"
        Me.Label23_14.Size = New System.Drawing.Size(61, 13)
        Me.Label23_14.TabIndex = 77
        Me.Label23_14.Text = "Conclusioni"
        Me.CheckBox23_15.AutoSize = True
        Me.CheckBox23_15.Location = New System.Drawing.Point(8, 732)
        Me.CheckBox23_15.Name = "CheckBox23_15"
        Me.CheckBox23_15.Size = New System.Drawing.Size(190, 17)
        Me.CheckBox23_15.TabIndex = 37
        Me.CheckBox23_15.Text = "Hai mai bevuto alcolici al risveglio?"
        Me.CheckBox23_15.UseVisualStyleBackColor = True
        Me.CheckBox23_14.AutoSize = True
        Me.CheckBox23_14.Location = New System.Drawing.Point(8, 709)
        Me.CheckBox23_14.Name = "CheckBox23_14"
        Me.CheckBox23_14.Size = New System.Drawing.Size(198, 17)
        Me.CheckBox23_14.TabIndex = 36
        Me.CheckBox23_14.Text = "Ti sei sentito in colpa per il tuo bere?"
        Me.CheckBox23_14.UseVisualStyleBackColor = True
        Me.CheckBox23_13.AutoSize = True
        Me.CheckBox23_13.Location = New System.Drawing.Point(8, 686)
        Me.CheckBox23_13.Name = "CheckBox23_13"
        Me.CheckBox23_13.Size = New System.Drawing.Size(316, 17)
        Me.CheckBox23_13.TabIndex = 35
        Me.CheckBox23_13.Text = "Ti sei mai irritato per osservazioni inerenti al tuo modo di bere?"
        Me.CheckBox23_13.UseVisualStyleBackColor = True
        Me.CheckBox23_12.AutoSize = True
        Me.CheckBox23_12.Location = New System.Drawing.Point(8, 663)
        Me.CheckBox23_12.Name = "CheckBox23_12"
        Me.CheckBox23_12.Size = New System.Drawing.Size(295, 17)
        Me.CheckBox23_12.TabIndex = 34
        Me.CheckBox23_12.Text = "Hai mai pensato recentemente di dover bere meno alcol?"
        Me.CheckBox23_12.UseVisualStyleBackColor = True
        Me.Label23_13.AutoSize = True
        Me.Label23_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23_13.Location = New System.Drawing.Point(8, 637)
        Me.Label23_13.Name = "Label23_13"
        Me.Label23_13.Size = New System.Drawing.Size(52, 13)
        Me.Label23_13.TabIndex = 71
        Me.Label23_13.Text = "Cage test"
        Me.CheckBox23_11.AutoSize = True
        Me.CheckBox23_11.Location = New System.Drawing.Point(8, 606)
        Me.CheckBox23_11.Name = "CheckBox23_11"
        Me.CheckBox23_11.Size = New System.Drawing.Size(280, 17)
        Me.CheckBox23_11.TabIndex = 33
        Me.CheckBox23_11.Text = "Segni di assunzione mediante aspirazione endonasale"
        Me.CheckBox23_11.UseVisualStyleBackColor = True
        Me.CheckBox23_10.AutoSize = True
        Me.CheckBox23_10.Location = New System.Drawing.Point(8, 583)
        Me.CheckBox23_10.Name = "CheckBox23_10"
        Me.CheckBox23_10.Size = New System.Drawing.Size(210, 17)
        Me.CheckBox23_10.TabIndex = 32
        Me.CheckBox23_10.Text = "Segni di assunzione mediante iniezione"
        Me.CheckBox23_10.UseVisualStyleBackColor = True
        Me.ButtonLookup23_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup23_11.Location = New System.Drawing.Point(748, 555)
        Me.ButtonLookup23_11.Name = "ButtonLookup23_11"
        Me.ButtonLookup23_11.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup23_11.TabIndex = 31
        Me.ButtonLookup23_11.Text = ",,,"
        Me.ButtonLookup23_11.UseVisualStyleBackColor = True
        Me.TextBox23_11.Location = New System.Drawing.Point(228, 554)
        Me.TextBox23_11.MaxLength = 100
        Me.TextBox23_11.Name = "TextBox23_11"
        Me.TextBox23_11.Size = New System.Drawing.Size(514, 20)
        Me.TextBox23_11.TabIndex = 30
        Me.Label23_12.AutoSize = True
        Me.Label23_12.Location = New System.Drawing.Point(8, 557)
        Me.Label23_12.Name = "Label23_12"
        Me.Label23_12.Size = New System.Drawing.Size(95, 13)
        Me.Label23_12.TabIndex = 29
        Me.Label23_12.Text = "Condizioni generali"
        Me.CheckBox23_9.AutoSize = True
        Me.CheckBox23_9.Location = New System.Drawing.Point(8, 534)
        Me.CheckBox23_9.Name = "CheckBox23_9"
        Me.CheckBox23_9.Size = New System.Drawing.Size(78, 17)
        Me.CheckBox23_9.TabIndex = 28
        Me.CheckBox23_9.Text = "Alitosi alcol"
        Me.CheckBox23_9.UseVisualStyleBackColor = True
        Me.CheckBox23_8.AutoSize = True
        Me.CheckBox23_8.Location = New System.Drawing.Point(8, 511)
        Me.CheckBox23_8.Name = "CheckBox23_8"
        Me.CheckBox23_8.Size = New System.Drawing.Size(132, 17)
        Me.CheckBox23_8.TabIndex = 27
        Me.CheckBox23_8.Text = "Iperemia congiuntivale"
        Me.CheckBox23_8.UseVisualStyleBackColor = True
        Me.ButtonLookup23_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup23_10.Location = New System.Drawing.Point(748, 487)
        Me.ButtonLookup23_10.Name = "ButtonLookup23_10"
        Me.ButtonLookup23_10.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup23_10.TabIndex = 26
        Me.ButtonLookup23_10.Text = ",,,"
        Me.ButtonLookup23_10.UseVisualStyleBackColor = True
        Me.TextBox23_10.Location = New System.Drawing.Point(228, 486)
        Me.TextBox23_10.MaxLength = 100
        Me.TextBox23_10.Name = "TextBox23_10"
        Me.TextBox23_10.Size = New System.Drawing.Size(514, 20)
        Me.TextBox23_10.TabIndex = 25
        Me.Label23_11.AutoSize = True
        Me.Label23_11.Location = New System.Drawing.Point(8, 489)
        Me.Label23_11.Name = "Label23_11"
        Me.Label23_11.Size = New System.Drawing.Size(38, 13)
        Me.Label23_11.TabIndex = 61
        Me.Label23_11.Text = "Pupille"
        Me.ButtonLookup23_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup23_9.Location = New System.Drawing.Point(748, 461)
        Me.ButtonLookup23_9.Name = "ButtonLookup23_9"
        Me.ButtonLookup23_9.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup23_9.TabIndex = 24
        Me.ButtonLookup23_9.Text = ",,,"
        Me.ButtonLookup23_9.UseVisualStyleBackColor = True
        Me.TextBox23_9.Location = New System.Drawing.Point(228, 460)
        Me.TextBox23_9.MaxLength = 100
        Me.TextBox23_9.Name = "TextBox23_9"
        Me.TextBox23_9.Size = New System.Drawing.Size(514, 20)
        Me.TextBox23_9.TabIndex = 23
        Me.Label23_10.AutoSize = True
        Me.Label23_10.Location = New System.Drawing.Point(8, 463)
        Me.Label23_10.Name = "Label23_10"
        Me.Label23_10.Size = New System.Drawing.Size(49, 13)
        Me.Label23_10.TabIndex = 58
        Me.Label23_10.Text = "Equilibrio"
        Me.ButtonLookup23_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup23_8.Location = New System.Drawing.Point(748, 435)
        Me.ButtonLookup23_8.Name = "ButtonLookup23_8"
        Me.ButtonLookup23_8.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup23_8.TabIndex = 22
        Me.ButtonLookup23_8.Text = ",,,"
        Me.ButtonLookup23_8.UseVisualStyleBackColor = True
        Me.TextBox23_8.Location = New System.Drawing.Point(228, 434)
        Me.TextBox23_8.MaxLength = 100
        Me.TextBox23_8.Name = "TextBox23_8"
        Me.TextBox23_8.Size = New System.Drawing.Size(514, 20)
        Me.TextBox23_8.TabIndex = 21
        Me.Label23_9.AutoSize = True
        Me.Label23_9.Location = New System.Drawing.Point(8, 437)
        Me.Label23_9.Name = "Label23_9"
        Me.Label23_9.Size = New System.Drawing.Size(59, 13)
        Me.Label23_9.TabIndex = 55
        Me.Label23_9.Text = "Linguaggio"
        Me.ButtonLookup23_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup23_7.Location = New System.Drawing.Point(748, 409)
        Me.ButtonLookup23_7.Name = "ButtonLookup23_7"
        Me.ButtonLookup23_7.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup23_7.TabIndex = 20
        Me.ButtonLookup23_7.Text = ",,,"
        Me.ButtonLookup23_7.UseVisualStyleBackColor = True
        Me.TextBox23_7.Location = New System.Drawing.Point(228, 408)
        Me.TextBox23_7.MaxLength = 100
        Me.TextBox23_7.Name = "TextBox23_7"
        Me.TextBox23_7.Size = New System.Drawing.Size(514, 20)
        Me.TextBox23_7.TabIndex = 19
        Me.Label23_8.AutoSize = True
        Me.Label23_8.Location = New System.Drawing.Point(8, 411)
        Me.Label23_8.Name = "Label23_8"
        Me.Label23_8.Size = New System.Drawing.Size(81, 13)
        Me.Label23_8.TabIndex = 18
        Me.Label23_8.Text = "Comportamento"
        Me.CheckBox23_7.AutoSize = True
        Me.CheckBox23_7.Location = New System.Drawing.Point(8, 388)
        Me.CheckBox23_7.Name = "CheckBox23_7"
        Me.CheckBox23_7.Size = New System.Drawing.Size(89, 17)
        Me.CheckBox23_7.TabIndex = 17
        Me.CheckBox23_7.Text = "Dispercezioni"
        Me.CheckBox23_7.UseVisualStyleBackColor = True
        Me.CheckBox23_6.AutoSize = True
        Me.CheckBox23_6.Location = New System.Drawing.Point(8, 365)
        Me.CheckBox23_6.Name = "CheckBox23_6"
        Me.CheckBox23_6.Size = New System.Drawing.Size(121, 17)
        Me.CheckBox23_6.TabIndex = 16
        Me.CheckBox23_6.Text = "Delirio - allucinazioni"
        Me.CheckBox23_6.UseVisualStyleBackColor = True
        Me.CheckBox23_5.AutoSize = True
        Me.CheckBox23_5.Location = New System.Drawing.Point(8, 342)
        Me.CheckBox23_5.Name = "CheckBox23_5"
        Me.CheckBox23_5.Size = New System.Drawing.Size(184, 17)
        Me.CheckBox23_5.TabIndex = 15
        Me.CheckBox23_5.Text = "Disorientamento spazio-temporale"
        Me.CheckBox23_5.UseVisualStyleBackColor = True
        Me.CheckBox23_4.AutoSize = True
        Me.CheckBox23_4.Location = New System.Drawing.Point(8, 319)
        Me.CheckBox23_4.Name = "CheckBox23_4"
        Me.CheckBox23_4.Size = New System.Drawing.Size(98, 17)
        Me.CheckBox23_4.TabIndex = 14
        Me.CheckBox23_4.Text = "Deficit memoria"
        Me.CheckBox23_4.UseVisualStyleBackColor = True
        Me.ButtonLookup23_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup23_6.Location = New System.Drawing.Point(748, 294)
        Me.ButtonLookup23_6.Name = "ButtonLookup23_6"
        Me.ButtonLookup23_6.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup23_6.TabIndex = 13
        Me.ButtonLookup23_6.Text = ",,,"
        Me.ButtonLookup23_6.UseVisualStyleBackColor = True
        Me.TextBox23_6.Location = New System.Drawing.Point(228, 293)
        Me.TextBox23_6.MaxLength = 100
        Me.TextBox23_6.Name = "TextBox23_6"
        Me.TextBox23_6.Size = New System.Drawing.Size(514, 20)
        Me.TextBox23_6.TabIndex = 12
        Me.Label23_7.AutoSize = True
        Me.Label23_7.Location = New System.Drawing.Point(8, 296)
        Me.Label23_7.Name = "Label23_7"
        Me.Label23_7.Size = New System.Drawing.Size(108, 13)
        Me.Label23_7.TabIndex = 45
        Me.Label23_7.Text = "Stato della coscienza"
        Me.Label23_6.AutoSize = True
        Me.Label23_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23_6.Location = New System.Drawing.Point(8, 272)
        Me.Label23_6.Name = "Label23_6"
        Me.Label23_6.Size = New System.Drawing.Size(115, 13)
        Me.Label23_6.TabIndex = 43
        Me.Label23_6.Text = "Esame clinico-obiettivo"
        Me.ButtonLookup23_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookup23_5.Location = New System.Drawing.Point(748, 245)
        Me.ButtonLookup23_5.Name = "ButtonLookup23_5"
        Me.ButtonLookup23_5.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookup23_5.TabIndex = 11
        Me.ButtonLookup23_5.Text = ",,,"
        Me.ButtonLookup23_5.UseVisualStyleBackColor = True
        Me.TextBox23_5.Location = New System.Drawing.Point(228, 244)
        Me.TextBox23_5.MaxLength = 100
        Me.TextBox23_5.Name = "TextBox23_5"
        Me.TextBox23_5.Size = New System.Drawing.Size(514, 20)
        Me.TextBox23_5.TabIndex = 10
        Me.Label23_5.AutoSize = True
        Me.Label23_5.Location = New System.Drawing.Point(8, 247)
        Me.Label23_5.Name = "Label23_5"
        Me.Label23_5.Size = New System.Drawing.Size(151, 13)
        Me.Label23_5.TabIndex = 41
        Me.Label23_5.Text = "Esame psico-comportamentale"
        Me.TextBox23_4.Location = New System.Drawing.Point(8, 218)
        Me.TextBox23_4.MaxLength = 100
        Me.TextBox23_4.Name = "TextBox23_4"
        Me.TextBox23_4.Size = New System.Drawing.Size(734, 20)
        Me.TextBox23_4.TabIndex = 9
        Me.Label23_4.AutoSize = True
        Me.Label23_4.Location = New System.Drawing.Point(8, 200)
        Me.Label23_4.Name = "Label23_4"
        Me.Label23_4.Size = New System.Drawing.Size(566, 13)
        Me.Label23_4.TabIndex = 8
        Me.Label23_4.Text = "Eventuale documentazione rilasciata da Divisioni ospedaliere, Unità di Pronto Sor" & _
    "ccorso, Unità di alcologia, SERT, altro"
        Me.TextBox23_3.Location = New System.Drawing.Point(228, 171)
        Me.TextBox23_3.MaxLength = 100
        Me.TextBox23_3.Name = "TextBox23_3"
        Me.TextBox23_3.Size = New System.Drawing.Size(514, 20)
        Me.TextBox23_3.TabIndex = 7
        Me.Label23_3.AutoSize = True
        Me.Label23_3.Location = New System.Drawing.Point(8, 174)
        Me.Label23_3.Name = "Label23_3"
        Me.Label23_3.Size = New System.Drawing.Size(61, 13)
        Me.Label23_3.TabIndex = 32
        Me.Label23_3.Text = "Se si quali?"
        Me.CheckBox23_3.AutoSize = True
        Me.CheckBox23_3.Location = New System.Drawing.Point(8, 148)
        Me.CheckBox23_3.Name = "CheckBox23_3"
        Me.CheckBox23_3.Size = New System.Drawing.Size(352, 17)
        Me.CheckBox23_3.TabIndex = 6
        Me.CheckBox23_3.Text = "Patologie in grado di interferire con le funzioni neurocognitive generali"
        Me.CheckBox23_3.UseVisualStyleBackColor = True
        Me.TextBox23_2.Location = New System.Drawing.Point(228, 124)
        Me.TextBox23_2.MaxLength = 100
        Me.TextBox23_2.Name = "TextBox23_2"
        Me.TextBox23_2.Size = New System.Drawing.Size(514, 20)
        Me.TextBox23_2.TabIndex = 5
        Me.Label23_2.AutoSize = True
        Me.Label23_2.Location = New System.Drawing.Point(8, 127)
        Me.Label23_2.Name = "Label23_2"
        Me.Label23_2.Size = New System.Drawing.Size(61, 13)
        Me.Label23_2.TabIndex = 29
        Me.Label23_2.Text = "Se si quali?"
        Me.CheckBox23_2.AutoSize = True
        Me.CheckBox23_2.Location = New System.Drawing.Point(8, 101)
        Me.CheckBox23_2.Name = "CheckBox23_2"
        Me.CheckBox23_2.Size = New System.Drawing.Size(449, 17)
        Me.CheckBox23_2.TabIndex = 4
        Me.CheckBox23_2.Text = "Terapie farmacologiche in atto con possibile interferenza con gli accertamenti to" & _
    "ssicologici"
        Me.CheckBox23_2.UseVisualStyleBackColor = True
        Me.TextBox23_1.Location = New System.Drawing.Point(228, 77)
        Me.TextBox23_1.MaxLength = 100
        Me.TextBox23_1.Name = "TextBox23_1"
        Me.TextBox23_1.Size = New System.Drawing.Size(514, 20)
        Me.TextBox23_1.TabIndex = 3
        Me.Label23_1.AutoSize = True
        Me.Label23_1.Location = New System.Drawing.Point(8, 80)
        Me.Label23_1.Name = "Label23_1"
        Me.Label23_1.Size = New System.Drawing.Size(61, 13)
        Me.Label23_1.TabIndex = 26
        Me.Label23_1.Text = "Se si quali?"
        Me.CheckBox23_1.AutoSize = True
        Me.CheckBox23_1.Location = New System.Drawing.Point(8, 54)
        Me.CheckBox23_1.Name = "CheckBox23_1"
        Me.CheckBox23_1.Size = New System.Drawing.Size(324, 17)
        Me.CheckBox23_1.TabIndex = 2
        Me.CheckBox23_1.Text = "Patologie correlate all'uso di sostanze stupefacenti o psicotrope"
        Me.CheckBox23_1.UseVisualStyleBackColor = True
        Me.TextBox23_0.Location = New System.Drawing.Point(228, 29)
        Me.TextBox23_0.MaxLength = 100
        Me.TextBox23_0.Name = "TextBox23_0"
        Me.TextBox23_0.Size = New System.Drawing.Size(514, 20)
        Me.TextBox23_0.TabIndex = 1
        Me.Label23_0.AutoSize = True
        Me.Label23_0.Location = New System.Drawing.Point(8, 32)
        Me.Label23_0.Name = "Label23_0"
        Me.Label23_0.Size = New System.Drawing.Size(61, 13)
        Me.Label23_0.TabIndex = 23
        Me.Label23_0.Text = "Se si quali?"
        Me.CheckBox23_0.AutoSize = True
        Me.CheckBox23_0.Location = New System.Drawing.Point(8, 6)
        Me.CheckBox23_0.Name = "CheckBox23_0"
        Me.CheckBox23_0.Size = New System.Drawing.Size(573, 17)
        Me.CheckBox23_0.TabIndex = 0
        Me.CheckBox23_0.Text = "Anamesi per assunzione di terapie farmacologiche in atto con possibile interferen" & _
    "za con gli accertamenti tossicologici"
        Me.CheckBox23_0.UseVisualStyleBackColor = True
        Me.CheckBoxCompatibile.AutoSize = True
        Me.CheckBoxCompatibile.Location = New System.Drawing.Point(390, 7)
        Me.CheckBoxCompatibile.Name = "CheckBoxCompatibile"
        Me.CheckBoxCompatibile.Size = New System.Drawing.Size(194, 17)
        Me.CheckBoxCompatibile.TabIndex = 1
        Me.CheckBoxCompatibile.Text = "Compatibile con i rischi professionali"
        Me.CheckBoxCompatibile.UseVisualStyleBackColor = True
        Me.ComboBoxStatoEsame.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxStatoEsame.FormattingEnabled = True
        Me.ComboBoxStatoEsame.Location = New System.Drawing.Point(156, 5)
        Me.ComboBoxStatoEsame.Name = "ComboBoxStatoEsame"
        Me.ComboBoxStatoEsame.Size = New System.Drawing.Size(180, 21)
        Me.ComboBoxStatoEsame.TabIndex = 0
        Me.LabelEQ.AutoSize = True
        Me.LabelEQ.Location = New System.Drawing.Point(10, 5)
        Me.LabelEQ.Name = "LabelEQ"
        Me.LabelEQ.Size = New System.Drawing.Size(103, 13)
        Me.LabelEQ.TabIndex = 83
        Me.LabelEQ.Text = "Esame/Questionario"
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StampaQToolStripButton, Me.ToolStripSeparator2, Me.SalvaEsciToolStripButton, Me.AnnullaEsciToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(813, 25)
        Me.ToolStrip1.TabIndex = 9
        Me.ToolStrip1.Text = "ToolStrip1"
        Me.StampaQToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.StampaQToolStripButton.Image = CType(resources.GetObject("StampaQToolStripButton.Image"), System.Drawing.Image)
        Me.StampaQToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.StampaQToolStripButton.Name = "StampaQToolStripButton"
        Me.StampaQToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.StampaQToolStripButton.Text = "Stampa questionario"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        Me.SalvaEsciToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SalvaEsciToolStripButton.Image = CType(resources.GetObject("SalvaEsciToolStripButton.Image"), System.Drawing.Image)
        Me.SalvaEsciToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SalvaEsciToolStripButton.Name = "SalvaEsciToolStripButton"
        Me.SalvaEsciToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.SalvaEsciToolStripButton.Text = "Salva ed esci"
        Me.AnnullaEsciToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AnnullaEsciToolStripButton.Image = CType(resources.GetObject("AnnullaEsciToolStripButton.Image"), System.Drawing.Image)
        Me.AnnullaEsciToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AnnullaEsciToolStripButton.Name = "AnnullaEsciToolStripButton"
        Me.AnnullaEsciToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.AnnullaEsciToolStripButton.Text = "Esci senza salvare"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(813, 631)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "L_VisitaEsame"
        Me.ShowInTaskbar = False
        Me.Text = "L_VisitaEsame"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.GroupBox11_3.ResumeLayout(False)
        Me.GroupBox11_3.PerformLayout()
        Me.GroupBox11_2.ResumeLayout(False)
        Me.GroupBox11_2.PerformLayout()
        Me.GroupBox11_1.ResumeLayout(False)
        Me.GroupBox11_1.PerformLayout()
        Me.GroupBox11_0.ResumeLayout(False)
        Me.GroupBox11_0.PerformLayout()
        Me.TabPage12.ResumeLayout(False)
        Me.GroupBox12_2.ResumeLayout(False)
        Me.GroupBox12_2.PerformLayout()
        Me.GroupBox12_1.ResumeLayout(False)
        Me.GroupBox12_1.PerformLayout()
        Me.GroupBox12_0.ResumeLayout(False)
        Me.GroupBox12_0.PerformLayout()
        Me.TabPage13.ResumeLayout(False)
        Me.TabPage13.PerformLayout()
        Me.TabPage14.ResumeLayout(False)
        Me.TabPage14.PerformLayout()
        Me.TabPage15.ResumeLayout(False)
        Me.TabPage15.PerformLayout()
        Me.GroupBox15_3.ResumeLayout(False)
        Me.GroupBox15_3.PerformLayout()
        Me.GroupBox15_2.ResumeLayout(False)
        Me.GroupBox15_2.PerformLayout()
        Me.GroupBox15_1.ResumeLayout(False)
        Me.GroupBox15_1.PerformLayout()
        Me.GroupBox15_0.ResumeLayout(False)
        Me.GroupBox15_0.PerformLayout()
        Me.TabPage16.ResumeLayout(False)
        Me.TabPage16.PerformLayout()
        Me.TabPage17.ResumeLayout(False)
        Me.TabPage17.PerformLayout()
        Me.TabPage18.ResumeLayout(False)
        Me.TabPage18.PerformLayout()
        Me.TabPage19.ResumeLayout(False)
        Me.TabPage19.PerformLayout()
        Me.TabPage20.ResumeLayout(False)
        Me.TabPage20.PerformLayout()
        Me.TabPage21.ResumeLayout(False)
        Me.TabPage21.PerformLayout()
        Me.TabPage22.ResumeLayout(False)
        Me.TabPage22.PerformLayout()
        Me.TabPage23.ResumeLayout(False)
        Me.TabPage23.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
