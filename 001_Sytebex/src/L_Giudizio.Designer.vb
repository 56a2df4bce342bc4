<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class L_Giudizio
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.mnuDocumento = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDocumento_Nuovo = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDocumento_Modifica = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuDocumento_ApriLavoratore = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuDocumento_Rimuovi = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDocumento_Ripristina = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuDocumento_Esci = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuControllo = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.AggiornaToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.PrecedenteToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.SuccessivoToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.SalvaToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.SalvaEsciToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.AnnullaToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ResetToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LabelData = New System.Windows.Forms.Label
        Me.DateTimePickerData = New System.Windows.Forms.DateTimePicker
        Me.RadioButtonRischi_0 = New System.Windows.Forms.RadioButton
        Me.RadioButtonRischi_1 = New System.Windows.Forms.RadioButton
        Me.RadioButtonRischi_2 = New System.Windows.Forms.RadioButton
        Me.RadioButtonRischi_3 = New System.Windows.Forms.RadioButton
        Me.RadioButtonRischi_4 = New System.Windows.Forms.RadioButton
        Me.RadioButtonRischi_5 = New System.Windows.Forms.RadioButton
        Me.CheckBoxAltriRischi_1 = New System.Windows.Forms.CheckBox
        Me.CheckBoxAltriRischi_2 = New System.Windows.Forms.CheckBox
        Me.CheckBoxAltriRischi_3 = New System.Windows.Forms.CheckBox
        Me.CheckBoxAltriRischi_4 = New System.Windows.Forms.CheckBox
        Me.CheckBoxAltriRischi_5 = New System.Windows.Forms.CheckBox
        Me.LabelMansTipoGiudizio = New System.Windows.Forms.Label
        Me.ComboBoxMansTipoGiudizio = New System.Windows.Forms.ComboBox
        Me.LabelRITipoGiudizio = New System.Windows.Forms.Label
        Me.ComboBoxRITipoGiudizio = New System.Windows.Forms.ComboBox
        Me.LabelMansLimitazioni = New System.Windows.Forms.Label
        Me.ComboBoxMansLimitazioni = New System.Windows.Forms.ComboBox
        Me.LabelRICondizioni = New System.Windows.Forms.Label
        Me.ComboBoxRICondizioni = New System.Windows.Forms.ComboBox
        Me.LabelMansPrescrizioni = New System.Windows.Forms.Label
        Me.ComboBoxMansPrescrizioni = New System.Windows.Forms.ComboBox
        Me.LabelRIPrescrizioni = New System.Windows.Forms.Label
        Me.TextBoxRIPrescrizioni = New System.Windows.Forms.TextBox
        Me.LabelLimCat = New System.Windows.Forms.Label
        Me.CheckedListBoxLimCat = New System.Windows.Forms.CheckedListBox
        Me.LabelPrescCat = New System.Windows.Forms.Label
        Me.CheckedListBoxPrescCat = New System.Windows.Forms.CheckedListBox
        Me.LabelCommenti = New System.Windows.Forms.Label
        Me.TextBoxCommenti = New System.Windows.Forms.TextBox
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        Me.Panel1.Controls.Add(Me.LabelData)
        Me.Panel1.Controls.Add(Me.DateTimePickerData)
        Me.Panel1.Controls.Add(Me.RadioButtonRischi_0)
        Me.Panel1.Controls.Add(Me.RadioButtonRischi_1)
        Me.Panel1.Controls.Add(Me.RadioButtonRischi_2)
        Me.Panel1.Controls.Add(Me.RadioButtonRischi_3)
        Me.Panel1.Controls.Add(Me.RadioButtonRischi_4)
        Me.Panel1.Controls.Add(Me.RadioButtonRischi_5)
        Me.Panel1.Controls.Add(Me.CheckBoxAltriRischi_1)
        Me.Panel1.Controls.Add(Me.CheckBoxAltriRischi_2)
        Me.Panel1.Controls.Add(Me.CheckBoxAltriRischi_3)
        Me.Panel1.Controls.Add(Me.CheckBoxAltriRischi_4)
        Me.Panel1.Controls.Add(Me.CheckBoxAltriRischi_5)
        Me.Panel1.Controls.Add(Me.LabelMansTipoGiudizio)
        Me.Panel1.Controls.Add(Me.ComboBoxMansTipoGiudizio)
        Me.Panel1.Controls.Add(Me.LabelRITipoGiudizio)
        Me.Panel1.Controls.Add(Me.ComboBoxRITipoGiudizio)
        Me.Panel1.Controls.Add(Me.LabelMansLimitazioni)
        Me.Panel1.Controls.Add(Me.ComboBoxMansLimitazioni)
        Me.Panel1.Controls.Add(Me.LabelRICondizioni)
        Me.Panel1.Controls.Add(Me.ComboBoxRICondizioni)
        Me.Panel1.Controls.Add(Me.LabelMansPrescrizioni)
        Me.Panel1.Controls.Add(Me.ComboBoxMansPrescrizioni)
        Me.Panel1.Controls.Add(Me.LabelRIPrescrizioni)
        Me.Panel1.Controls.Add(Me.TextBoxRIPrescrizioni)
        Me.Panel1.Controls.Add(Me.LabelLimCat)
        Me.Panel1.Controls.Add(Me.CheckedListBoxLimCat)
        Me.Panel1.Controls.Add(Me.LabelPrescCat)
        Me.Panel1.Controls.Add(Me.CheckedListBoxPrescCat)
        Me.Panel1.Controls.Add(Me.LabelCommenti)
        Me.Panel1.Controls.Add(Me.TextBoxCommenti)
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDocumento, Me.mnuControllo})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(665, 24)
        Me.MenuStrip1.TabIndex = 7
        Me.mnuDocumento.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDocumento_Nuovo, Me.mnuDocumento_Modifica, Me.ToolStripSeparator3, Me.mnuDocumento_ApriLavoratore, Me.ToolStripSeparator4, Me.mnuDocumento_Rimuovi, Me.mnuDocumento_Ripristina, Me.ToolStripSeparator1, Me.mnuDocumento_Esci})
        Me.mnuDocumento.Name = "mnuDocumento"
        Me.mnuDocumento.Text = "Documento"
        Me.mnuDocumento_Nuovo.Name = "mnuDocumento_Nuovo"
        Me.mnuDocumento_Nuovo.Text = "Nuovo"
        Me.mnuDocumento_Nuovo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuDocumento_Modifica.Name = "mnuDocumento_Modifica"
        Me.mnuDocumento_Modifica.Text = "Modifica"
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.mnuDocumento_ApriLavoratore.Name = "mnuDocumento_ApriLavoratore"
        Me.mnuDocumento_ApriLavoratore.Text = "Apri Lavoratore"
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.mnuDocumento_Rimuovi.Name = "mnuDocumento_Rimuovi"
        Me.mnuDocumento_Rimuovi.Text = "Rimuovi"
        Me.mnuDocumento_Ripristina.Name = "mnuDocumento_Ripristina"
        Me.mnuDocumento_Ripristina.Text = "Ripristina"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.mnuDocumento_Esci.Name = "mnuDocumento_Esci"
        Me.mnuDocumento_Esci.Text = "Esci"
        Me.mnuDocumento_Esci.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuControllo.Name = "mnuControllo"
        Me.mnuControllo.Text = "Controllo"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AggiornaToolStripButton, Me.ToolStripSeparator2, Me.PrecedenteToolStripButton, Me.SuccessivoToolStripButton, Me.ToolStripSeparator5, Me.SalvaToolStripButton, Me.SalvaEsciToolStripButton, Me.AnnullaToolStripButton, Me.ResetToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(665, 25)
        Me.ToolStrip1.TabIndex = 8
        Me.AggiornaToolStripButton.Name = "AggiornaToolStripButton"
        Me.AggiornaToolStripButton.Text = "Aggiorna"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.PrecedenteToolStripButton.Name = "PrecedenteToolStripButton"
        Me.PrecedenteToolStripButton.Text = "Precedente"
        Me.SuccessivoToolStripButton.Name = "SuccessivoToolStripButton"
        Me.SuccessivoToolStripButton.Text = "Successivo"
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.SalvaToolStripButton.Name = "SalvaToolStripButton"
        Me.SalvaToolStripButton.Text = "Salva"
        Me.SalvaEsciToolStripButton.Name = "SalvaEsciToolStripButton"
        Me.SalvaEsciToolStripButton.Text = "Salva + Esci"
        Me.AnnullaToolStripButton.Name = "AnnullaToolStripButton"
        Me.AnnullaToolStripButton.Text = "Annulla"
        Me.ResetToolStripButton.Name = "ResetToolStripButton"
        Me.ResetToolStripButton.Text = "Reset"
        '
        'MenuStrip2
        '
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.TabIndex = 9
        Me.MenuStrip2.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = True
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Location = New System.Drawing.Point(0, 52)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(665, 628)
        Me.Panel1.TabIndex = 10
        '
        'LabelData
        '
        Me.LabelData.AutoSize = True
        Me.LabelData.Location = New System.Drawing.Point(12, 6)
        Me.LabelData.Name = "LabelData"
        Me.LabelData.Text = "Data"
        '
        'DateTimePickerData
        '
        Me.DateTimePickerData.Location = New System.Drawing.Point(12, 22)
        Me.DateTimePickerData.Name = "DateTimePickerData"
        Me.DateTimePickerData.Size = New System.Drawing.Size(110, 20)
        Me.DateTimePickerData.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePickerData.ShowCheckBox = True
        Me.DateTimePickerData.TabIndex = 1
        '
        'RadioButtonRischi_0
        '
        Me.RadioButtonRischi_0.AutoSize = True
        Me.RadioButtonRischi_0.Location = New System.Drawing.Point(12, 48)
        Me.RadioButtonRischi_0.Name = "RadioButtonRischi_0"
        Me.RadioButtonRischi_0.Text = "Esposizione alle radiazioni ionizzanti cat. A"
        Me.RadioButtonRischi_0.TabIndex = 2
        '
        'RadioButtonRischi_1
        '
        Me.RadioButtonRischi_1.AutoSize = True
        Me.RadioButtonRischi_1.Location = New System.Drawing.Point(12, 68)
        Me.RadioButtonRischi_1.Name = "RadioButtonRischi_1"
        Me.RadioButtonRischi_1.Text = "Esposizione alle radiazioni ionizzanti cat. B"
        Me.RadioButtonRischi_1.TabIndex = 3
        '
        'RadioButtonRischi_2
        '
        Me.RadioButtonRischi_2.AutoSize = True
        Me.RadioButtonRischi_2.Location = New System.Drawing.Point(12, 88)
        Me.RadioButtonRischi_2.Name = "RadioButtonRischi_2"
        Me.RadioButtonRischi_2.Text = "Esp. alle radiazioni ionizzanti cat. A e altri fattori di rischio"
        Me.RadioButtonRischi_2.TabIndex = 4
        '
        'RadioButtonRischi_3
        '
        Me.RadioButtonRischi_3.AutoSize = True
        Me.RadioButtonRischi_3.Location = New System.Drawing.Point(12, 108)
        Me.RadioButtonRischi_3.Name = "RadioButtonRischi_3"
        Me.RadioButtonRischi_3.Text = "Esp. alle radiazioni ionizzanti cat. B e altri fattori di rischio"
        Me.RadioButtonRischi_3.TabIndex = 5
        '
        'RadioButtonRischi_4
        '
        Me.RadioButtonRischi_4.AutoSize = True
        Me.RadioButtonRischi_4.Location = New System.Drawing.Point(12, 128)
        Me.RadioButtonRischi_4.Name = "RadioButtonRischi_4"
        Me.RadioButtonRischi_4.Text = "Esp. ai fattori di rischio 81/2008"
        Me.RadioButtonRischi_4.TabIndex = 6
        '
        'RadioButtonRischi_5
        '
        Me.RadioButtonRischi_5.AutoSize = True
        Me.RadioButtonRischi_5.Location = New System.Drawing.Point(12, 148)
        Me.RadioButtonRischi_5.Name = "RadioButtonRischi_5"
        Me.RadioButtonRischi_5.Text = "Assenza di rischi professionali"
        Me.RadioButtonRischi_5.TabIndex = 7
        '
        'CheckBoxAltriRischi_1
        '
        Me.CheckBoxAltriRischi_1.AutoSize = True
        Me.CheckBoxAltriRischi_1.Location = New System.Drawing.Point(12, 172)
        Me.CheckBoxAltriRischi_1.Name = "CheckBoxAltriRischi_1"
        Me.CheckBoxAltriRischi_1.Text = "Lavoro notturno (D. Lgs 66/2003 e D. Lgs 213/2004)"
        Me.CheckBoxAltriRischi_1.TabIndex = 8
        '
        'CheckBoxAltriRischi_2
        '
        Me.CheckBoxAltriRischi_2.AutoSize = True
        Me.CheckBoxAltriRischi_2.Location = New System.Drawing.Point(12, 192)
        Me.CheckBoxAltriRischi_2.Name = "CheckBoxAltriRischi_2"
        Me.CheckBoxAltriRischi_2.Text = "Alcol dipendenza (L. 125/2001)"
        Me.CheckBoxAltriRischi_2.TabIndex = 9
        '
        'CheckBoxAltriRischi_3
        '
        Me.CheckBoxAltriRischi_3.AutoSize = True
        Me.CheckBoxAltriRischi_3.Location = New System.Drawing.Point(12, 212)
        Me.CheckBoxAltriRischi_3.Name = "CheckBoxAltriRischi_3"
        Me.CheckBoxAltriRischi_3.Text = "Tossicodipendenza (Intesa della C.U. del 30 ottobre 2007)"
        Me.CheckBoxAltriRischi_3.TabIndex = 10
        '
        'CheckBoxAltriRischi_4
        '
        Me.CheckBoxAltriRischi_4.AutoSize = True
        Me.CheckBoxAltriRischi_4.Location = New System.Drawing.Point(12, 232)
        Me.CheckBoxAltriRischi_4.Name = "CheckBoxAltriRischi_4"
        Me.CheckBoxAltriRischi_4.Text = "Campi magnetici statici ad alta intensità (D. Lgs 159 del 1 agosto 2016)"
        Me.CheckBoxAltriRischi_4.TabIndex = 11
        '
        'CheckBoxAltriRischi_5
        '
        Me.CheckBoxAltriRischi_5.AutoSize = True
        Me.CheckBoxAltriRischi_5.Location = New System.Drawing.Point(12, 252)
        Me.CheckBoxAltriRischi_5.Name = "CheckBoxAltriRischi_5"
        Me.CheckBoxAltriRischi_5.Text = "Lavoratore marittimo (D. Lgs 271/1999)"
        Me.CheckBoxAltriRischi_5.TabIndex = 12
        '
        'LabelMansTipoGiudizio
        '
        Me.LabelMansTipoGiudizio.AutoSize = True
        Me.LabelMansTipoGiudizio.Location = New System.Drawing.Point(12, 276)
        Me.LabelMansTipoGiudizio.Name = "LabelMansTipoGiudizio"
        Me.LabelMansTipoGiudizio.Text = "Idoneità alla mansione specifica"
        '
        'ComboBoxMansTipoGiudizio
        '
        Me.ComboBoxMansTipoGiudizio.Location = New System.Drawing.Point(12, 292)
        Me.ComboBoxMansTipoGiudizio.Name = "ComboBoxMansTipoGiudizio"
        Me.ComboBoxMansTipoGiudizio.Size = New System.Drawing.Size(300, 20)
        Me.ComboBoxMansTipoGiudizio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMansTipoGiudizio.TabIndex = 13
        '
        'LabelRITipoGiudizio
        '
        Me.LabelRITipoGiudizio.AutoSize = True
        Me.LabelRITipoGiudizio.Location = New System.Drawing.Point(330, 276)
        Me.LabelRITipoGiudizio.Name = "LabelRITipoGiudizio"
        Me.LabelRITipoGiudizio.Text = "Idoneità all'esp. alle RI"
        '
        'ComboBoxRITipoGiudizio
        '
        Me.ComboBoxRITipoGiudizio.Location = New System.Drawing.Point(330, 292)
        Me.ComboBoxRITipoGiudizio.Name = "ComboBoxRITipoGiudizio"
        Me.ComboBoxRITipoGiudizio.Size = New System.Drawing.Size(300, 20)
        Me.ComboBoxRITipoGiudizio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxRITipoGiudizio.TabIndex = 14
        '
        'LabelMansLimitazioni
        '
        Me.LabelMansLimitazioni.AutoSize = True
        Me.LabelMansLimitazioni.Location = New System.Drawing.Point(12, 318)
        Me.LabelMansLimitazioni.Name = "LabelMansLimitazioni"
        Me.LabelMansLimitazioni.Text = "Limitazioni"
        '
        'ComboBoxMansLimitazioni
        '
        Me.ComboBoxMansLimitazioni.Location = New System.Drawing.Point(12, 334)
        Me.ComboBoxMansLimitazioni.Name = "ComboBoxMansLimitazioni"
        Me.ComboBoxMansLimitazioni.Size = New System.Drawing.Size(300, 20)
        Me.ComboBoxMansLimitazioni.TabIndex = 15
        '
        'LabelRICondizioni
        '
        Me.LabelRICondizioni.AutoSize = True
        Me.LabelRICondizioni.Location = New System.Drawing.Point(330, 318)
        Me.LabelRICondizioni.Name = "LabelRICondizioni"
        Me.LabelRICondizioni.Text = "Condizioni RI"
        '
        'ComboBoxRICondizioni
        '
        Me.ComboBoxRICondizioni.Location = New System.Drawing.Point(330, 334)
        Me.ComboBoxRICondizioni.Name = "ComboBoxRICondizioni"
        Me.ComboBoxRICondizioni.Size = New System.Drawing.Size(300, 20)
        Me.ComboBoxRICondizioni.TabIndex = 16
        '
        'LabelMansPrescrizioni
        '
        Me.LabelMansPrescrizioni.AutoSize = True
        Me.LabelMansPrescrizioni.Location = New System.Drawing.Point(12, 360)
        Me.LabelMansPrescrizioni.Name = "LabelMansPrescrizioni"
        Me.LabelMansPrescrizioni.Text = "Prescrizioni"
        '
        'ComboBoxMansPrescrizioni
        '
        Me.ComboBoxMansPrescrizioni.Location = New System.Drawing.Point(12, 376)
        Me.ComboBoxMansPrescrizioni.Name = "ComboBoxMansPrescrizioni"
        Me.ComboBoxMansPrescrizioni.Size = New System.Drawing.Size(300, 20)
        Me.ComboBoxMansPrescrizioni.TabIndex = 17
        '
        'LabelRIPrescrizioni
        '
        Me.LabelRIPrescrizioni.AutoSize = True
        Me.LabelRIPrescrizioni.Location = New System.Drawing.Point(330, 360)
        Me.LabelRIPrescrizioni.Name = "LabelRIPrescrizioni"
        Me.LabelRIPrescrizioni.Text = "Prescrizioni RI"
        '
        'TextBoxRIPrescrizioni
        '
        Me.TextBoxRIPrescrizioni.Location = New System.Drawing.Point(330, 376)
        Me.TextBoxRIPrescrizioni.Name = "TextBoxRIPrescrizioni"
        Me.TextBoxRIPrescrizioni.Size = New System.Drawing.Size(300, 20)
        Me.TextBoxRIPrescrizioni.MaxLength = 255
        Me.TextBoxRIPrescrizioni.TabIndex = 18
        '
        'LabelLimCat
        '
        Me.LabelLimCat.AutoSize = True
        Me.LabelLimCat.Location = New System.Drawing.Point(12, 402)
        Me.LabelLimCat.Name = "LabelLimCat"
        Me.LabelLimCat.Text = "Categorie limitazioni"
        '
        'CheckedListBoxLimCat
        '
        Me.CheckedListBoxLimCat.Location = New System.Drawing.Point(12, 418)
        Me.CheckedListBoxLimCat.Name = "CheckedListBoxLimCat"
        Me.CheckedListBoxLimCat.Size = New System.Drawing.Size(300, 100)
        Me.CheckedListBoxLimCat.CheckOnClick = True
        Me.CheckedListBoxLimCat.TabIndex = 19
        '
        'LabelPrescCat
        '
        Me.LabelPrescCat.AutoSize = True
        Me.LabelPrescCat.Location = New System.Drawing.Point(330, 402)
        Me.LabelPrescCat.Name = "LabelPrescCat"
        Me.LabelPrescCat.Text = "Categorie prescrizioni"
        '
        'CheckedListBoxPrescCat
        '
        Me.CheckedListBoxPrescCat.Location = New System.Drawing.Point(330, 418)
        Me.CheckedListBoxPrescCat.Name = "CheckedListBoxPrescCat"
        Me.CheckedListBoxPrescCat.Size = New System.Drawing.Size(300, 100)
        Me.CheckedListBoxPrescCat.CheckOnClick = True
        Me.CheckedListBoxPrescCat.TabIndex = 20
        '
        'LabelCommenti
        '
        Me.LabelCommenti.AutoSize = True
        Me.LabelCommenti.Location = New System.Drawing.Point(12, 522)
        Me.LabelCommenti.Name = "LabelCommenti"
        Me.LabelCommenti.Text = "Note"
        '
        'TextBoxCommenti
        '
        Me.TextBoxCommenti.Location = New System.Drawing.Point(12, 538)
        Me.TextBoxCommenti.Name = "TextBoxCommenti"
        Me.TextBoxCommenti.Size = New System.Drawing.Size(641, 60)
        Me.TextBoxCommenti.MaxLength = 1000
        Me.TextBoxCommenti.Multiline = True
        Me.TextBoxCommenti.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxCommenti.TabIndex = 21
        '
        'L_Giudizio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(665, 680)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.MenuStrip2)
        Me.MainMenuStrip = Me.MenuStrip2
        Me.Name = "L_Giudizio"
        Me.Text = "Giudizio di idoneità"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuDocumento As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDocumento_Nuovo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDocumento_Modifica As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuDocumento_ApriLavoratore As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuDocumento_Rimuovi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDocumento_Ripristina As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuDocumento_Esci As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuControllo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents AggiornaToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrecedenteToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SuccessivoToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalvaToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SalvaEsciToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents AnnullaToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ResetToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LabelData As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerData As System.Windows.Forms.DateTimePicker
    Friend WithEvents RadioButtonRischi_0 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonRischi_1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonRischi_2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonRischi_3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonRischi_4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonRischi_5 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBoxAltriRischi_1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxAltriRischi_2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxAltriRischi_3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxAltriRischi_4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxAltriRischi_5 As System.Windows.Forms.CheckBox
    Friend WithEvents LabelMansTipoGiudizio As System.Windows.Forms.Label
    Friend WithEvents ComboBoxMansTipoGiudizio As System.Windows.Forms.ComboBox
    Friend WithEvents LabelRITipoGiudizio As System.Windows.Forms.Label
    Friend WithEvents ComboBoxRITipoGiudizio As System.Windows.Forms.ComboBox
    Friend WithEvents LabelMansLimitazioni As System.Windows.Forms.Label
    Friend WithEvents ComboBoxMansLimitazioni As System.Windows.Forms.ComboBox
    Friend WithEvents LabelRICondizioni As System.Windows.Forms.Label
    Friend WithEvents ComboBoxRICondizioni As System.Windows.Forms.ComboBox
    Friend WithEvents LabelMansPrescrizioni As System.Windows.Forms.Label
    Friend WithEvents ComboBoxMansPrescrizioni As System.Windows.Forms.ComboBox
    Friend WithEvents LabelRIPrescrizioni As System.Windows.Forms.Label
    Friend WithEvents TextBoxRIPrescrizioni As System.Windows.Forms.TextBox
    Friend WithEvents LabelLimCat As System.Windows.Forms.Label
    Friend WithEvents CheckedListBoxLimCat As System.Windows.Forms.CheckedListBox
    Friend WithEvents LabelPrescCat As System.Windows.Forms.Label
    Friend WithEvents CheckedListBoxPrescCat As System.Windows.Forms.CheckedListBox
    Friend WithEvents LabelCommenti As System.Windows.Forms.Label
    Friend WithEvents TextBoxCommenti As System.Windows.Forms.TextBox
End Class
