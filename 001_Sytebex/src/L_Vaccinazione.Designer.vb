<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class L_Vaccinazione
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
        Me.LabelTipo = New System.Windows.Forms.Label
        Me.TextBoxTipo = New System.Windows.Forms.TextBox
        Me.LabelData_1 = New System.Windows.Forms.Label
        Me.DateTimePickerData_1 = New System.Windows.Forms.DateTimePicker
        Me.CheckBoxPrestExt_1 = New System.Windows.Forms.CheckBox
        Me.LabelData_2 = New System.Windows.Forms.Label
        Me.DateTimePickerData_2 = New System.Windows.Forms.DateTimePicker
        Me.CheckBoxPrestExt_2 = New System.Windows.Forms.CheckBox
        Me.LabelData_3 = New System.Windows.Forms.Label
        Me.DateTimePickerData_3 = New System.Windows.Forms.DateTimePicker
        Me.CheckBoxPrestExt_3 = New System.Windows.Forms.CheckBox
        Me.LabelData_4 = New System.Windows.Forms.Label
        Me.DateTimePickerData_4 = New System.Windows.Forms.DateTimePicker
        Me.CheckBoxPrestExt_4 = New System.Windows.Forms.CheckBox
        Me.LabelData_5 = New System.Windows.Forms.Label
        Me.DateTimePickerData_5 = New System.Windows.Forms.DateTimePicker
        Me.CheckBoxPrestExt_5 = New System.Windows.Forms.CheckBox
        Me.LabelRisposta = New System.Windows.Forms.Label
        Me.ComboBoxRisposta = New System.Windows.Forms.ComboBox
        Me.LabelProxScadenza = New System.Windows.Forms.Label
        Me.DateTimePickerProxScadenza = New System.Windows.Forms.DateTimePicker
        Me.CheckBoxCicloCompleto = New System.Windows.Forms.CheckBox
        Me.LabelTitoli = New System.Windows.Forms.Label
        Me.TextBoxTitoli = New System.Windows.Forms.TextBox
        Me.LabelCommenti = New System.Windows.Forms.Label
        Me.TextBoxCommenti = New System.Windows.Forms.TextBox
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        Me.Panel1.Controls.Add(Me.LabelTipo)
        Me.Panel1.Controls.Add(Me.TextBoxTipo)
        Me.Panel1.Controls.Add(Me.LabelData_1)
        Me.Panel1.Controls.Add(Me.DateTimePickerData_1)
        Me.Panel1.Controls.Add(Me.CheckBoxPrestExt_1)
        Me.Panel1.Controls.Add(Me.LabelData_2)
        Me.Panel1.Controls.Add(Me.DateTimePickerData_2)
        Me.Panel1.Controls.Add(Me.CheckBoxPrestExt_2)
        Me.Panel1.Controls.Add(Me.LabelData_3)
        Me.Panel1.Controls.Add(Me.DateTimePickerData_3)
        Me.Panel1.Controls.Add(Me.CheckBoxPrestExt_3)
        Me.Panel1.Controls.Add(Me.LabelData_4)
        Me.Panel1.Controls.Add(Me.DateTimePickerData_4)
        Me.Panel1.Controls.Add(Me.CheckBoxPrestExt_4)
        Me.Panel1.Controls.Add(Me.LabelData_5)
        Me.Panel1.Controls.Add(Me.DateTimePickerData_5)
        Me.Panel1.Controls.Add(Me.CheckBoxPrestExt_5)
        Me.Panel1.Controls.Add(Me.LabelRisposta)
        Me.Panel1.Controls.Add(Me.ComboBoxRisposta)
        Me.Panel1.Controls.Add(Me.LabelProxScadenza)
        Me.Panel1.Controls.Add(Me.DateTimePickerProxScadenza)
        Me.Panel1.Controls.Add(Me.CheckBoxCicloCompleto)
        Me.Panel1.Controls.Add(Me.LabelTitoli)
        Me.Panel1.Controls.Add(Me.TextBoxTitoli)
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
        Me.Panel1.Size = New System.Drawing.Size(665, 308)
        Me.Panel1.TabIndex = 10
        '
        'LabelTipo
        '
        Me.LabelTipo.AutoSize = True
        Me.LabelTipo.Location = New System.Drawing.Point(12, 6)
        Me.LabelTipo.Name = "LabelTipo"
        Me.LabelTipo.Text = "Vaccinazione"
        '
        'TextBoxTipo
        '
        Me.TextBoxTipo.Location = New System.Drawing.Point(12, 22)
        Me.TextBoxTipo.Name = "TextBoxTipo"
        Me.TextBoxTipo.Size = New System.Drawing.Size(400, 20)
        Me.TextBoxTipo.MaxLength = 100
        Me.TextBoxTipo.TabIndex = 1
        '
        'LabelData_1
        '
        Me.LabelData_1.AutoSize = True
        Me.LabelData_1.Location = New System.Drawing.Point(12, 48)
        Me.LabelData_1.Name = "LabelData_1"
        Me.LabelData_1.Text = "Data dose 1"
        '
        'DateTimePickerData_1
        '
        Me.DateTimePickerData_1.Location = New System.Drawing.Point(12, 64)
        Me.DateTimePickerData_1.Name = "DateTimePickerData_1"
        Me.DateTimePickerData_1.Size = New System.Drawing.Size(110, 20)
        Me.DateTimePickerData_1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePickerData_1.ShowCheckBox = True
        Me.DateTimePickerData_1.TabIndex = 2
        '
        'CheckBoxPrestExt_1
        '
        Me.CheckBoxPrestExt_1.AutoSize = True
        Me.CheckBoxPrestExt_1.Location = New System.Drawing.Point(12, 90)
        Me.CheckBoxPrestExt_1.Name = "CheckBoxPrestExt_1"
        Me.CheckBoxPrestExt_1.Text = "Prest. esterna"
        Me.CheckBoxPrestExt_1.TabIndex = 3
        '
        'LabelData_2
        '
        Me.LabelData_2.AutoSize = True
        Me.LabelData_2.Location = New System.Drawing.Point(137, 48)
        Me.LabelData_2.Name = "LabelData_2"
        Me.LabelData_2.Text = "Data dose 2"
        '
        'DateTimePickerData_2
        '
        Me.DateTimePickerData_2.Location = New System.Drawing.Point(137, 64)
        Me.DateTimePickerData_2.Name = "DateTimePickerData_2"
        Me.DateTimePickerData_2.Size = New System.Drawing.Size(110, 20)
        Me.DateTimePickerData_2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePickerData_2.ShowCheckBox = True
        Me.DateTimePickerData_2.TabIndex = 4
        '
        'CheckBoxPrestExt_2
        '
        Me.CheckBoxPrestExt_2.AutoSize = True
        Me.CheckBoxPrestExt_2.Location = New System.Drawing.Point(137, 90)
        Me.CheckBoxPrestExt_2.Name = "CheckBoxPrestExt_2"
        Me.CheckBoxPrestExt_2.Text = "Prest. esterna"
        Me.CheckBoxPrestExt_2.TabIndex = 5
        '
        'LabelData_3
        '
        Me.LabelData_3.AutoSize = True
        Me.LabelData_3.Location = New System.Drawing.Point(262, 48)
        Me.LabelData_3.Name = "LabelData_3"
        Me.LabelData_3.Text = "Data dose 3"
        '
        'DateTimePickerData_3
        '
        Me.DateTimePickerData_3.Location = New System.Drawing.Point(262, 64)
        Me.DateTimePickerData_3.Name = "DateTimePickerData_3"
        Me.DateTimePickerData_3.Size = New System.Drawing.Size(110, 20)
        Me.DateTimePickerData_3.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePickerData_3.ShowCheckBox = True
        Me.DateTimePickerData_3.TabIndex = 6
        '
        'CheckBoxPrestExt_3
        '
        Me.CheckBoxPrestExt_3.AutoSize = True
        Me.CheckBoxPrestExt_3.Location = New System.Drawing.Point(262, 90)
        Me.CheckBoxPrestExt_3.Name = "CheckBoxPrestExt_3"
        Me.CheckBoxPrestExt_3.Text = "Prest. esterna"
        Me.CheckBoxPrestExt_3.TabIndex = 7
        '
        'LabelData_4
        '
        Me.LabelData_4.AutoSize = True
        Me.LabelData_4.Location = New System.Drawing.Point(387, 48)
        Me.LabelData_4.Name = "LabelData_4"
        Me.LabelData_4.Text = "Data dose 4"
        '
        'DateTimePickerData_4
        '
        Me.DateTimePickerData_4.Location = New System.Drawing.Point(387, 64)
        Me.DateTimePickerData_4.Name = "DateTimePickerData_4"
        Me.DateTimePickerData_4.Size = New System.Drawing.Size(110, 20)
        Me.DateTimePickerData_4.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePickerData_4.ShowCheckBox = True
        Me.DateTimePickerData_4.TabIndex = 8
        '
        'CheckBoxPrestExt_4
        '
        Me.CheckBoxPrestExt_4.AutoSize = True
        Me.CheckBoxPrestExt_4.Location = New System.Drawing.Point(387, 90)
        Me.CheckBoxPrestExt_4.Name = "CheckBoxPrestExt_4"
        Me.CheckBoxPrestExt_4.Text = "Prest. esterna"
        Me.CheckBoxPrestExt_4.TabIndex = 9
        '
        'LabelData_5
        '
        Me.LabelData_5.AutoSize = True
        Me.LabelData_5.Location = New System.Drawing.Point(512, 48)
        Me.LabelData_5.Name = "LabelData_5"
        Me.LabelData_5.Text = "Data dose 5"
        '
        'DateTimePickerData_5
        '
        Me.DateTimePickerData_5.Location = New System.Drawing.Point(512, 64)
        Me.DateTimePickerData_5.Name = "DateTimePickerData_5"
        Me.DateTimePickerData_5.Size = New System.Drawing.Size(110, 20)
        Me.DateTimePickerData_5.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePickerData_5.ShowCheckBox = True
        Me.DateTimePickerData_5.TabIndex = 10
        '
        'CheckBoxPrestExt_5
        '
        Me.CheckBoxPrestExt_5.AutoSize = True
        Me.CheckBoxPrestExt_5.Location = New System.Drawing.Point(512, 90)
        Me.CheckBoxPrestExt_5.Name = "CheckBoxPrestExt_5"
        Me.CheckBoxPrestExt_5.Text = "Prest. esterna"
        Me.CheckBoxPrestExt_5.TabIndex = 11
        '
        'LabelRisposta
        '
        Me.LabelRisposta.AutoSize = True
        Me.LabelRisposta.Location = New System.Drawing.Point(12, 114)
        Me.LabelRisposta.Name = "LabelRisposta"
        Me.LabelRisposta.Text = "Risposta"
        '
        'ComboBoxRisposta
        '
        Me.ComboBoxRisposta.Location = New System.Drawing.Point(12, 130)
        Me.ComboBoxRisposta.Name = "ComboBoxRisposta"
        Me.ComboBoxRisposta.Size = New System.Drawing.Size(300, 20)
        Me.ComboBoxRisposta.TabIndex = 12
        '
        'LabelProxScadenza
        '
        Me.LabelProxScadenza.AutoSize = True
        Me.LabelProxScadenza.Location = New System.Drawing.Point(330, 114)
        Me.LabelProxScadenza.Name = "LabelProxScadenza"
        Me.LabelProxScadenza.Text = "Prossima scadenza"
        '
        'DateTimePickerProxScadenza
        '
        Me.DateTimePickerProxScadenza.Location = New System.Drawing.Point(330, 130)
        Me.DateTimePickerProxScadenza.Name = "DateTimePickerProxScadenza"
        Me.DateTimePickerProxScadenza.Size = New System.Drawing.Size(110, 20)
        Me.DateTimePickerProxScadenza.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePickerProxScadenza.ShowCheckBox = True
        Me.DateTimePickerProxScadenza.TabIndex = 13
        '
        'CheckBoxCicloCompleto
        '
        Me.CheckBoxCicloCompleto.AutoSize = True
        Me.CheckBoxCicloCompleto.Location = New System.Drawing.Point(450, 130)
        Me.CheckBoxCicloCompleto.Name = "CheckBoxCicloCompleto"
        Me.CheckBoxCicloCompleto.Text = "Ciclo completo"
        Me.CheckBoxCicloCompleto.TabIndex = 14
        '
        'LabelTitoli
        '
        Me.LabelTitoli.AutoSize = True
        Me.LabelTitoli.Location = New System.Drawing.Point(12, 156)
        Me.LabelTitoli.Name = "LabelTitoli"
        Me.LabelTitoli.Text = "Titolo anticorpale"
        '
        'TextBoxTitoli
        '
        Me.TextBoxTitoli.Location = New System.Drawing.Point(12, 172)
        Me.TextBoxTitoli.Name = "TextBoxTitoli"
        Me.TextBoxTitoli.Size = New System.Drawing.Size(300, 20)
        Me.TextBoxTitoli.MaxLength = 100
        Me.TextBoxTitoli.TabIndex = 15
        '
        'LabelCommenti
        '
        Me.LabelCommenti.AutoSize = True
        Me.LabelCommenti.Location = New System.Drawing.Point(12, 198)
        Me.LabelCommenti.Name = "LabelCommenti"
        Me.LabelCommenti.Text = "Note"
        '
        'TextBoxCommenti
        '
        Me.TextBoxCommenti.Location = New System.Drawing.Point(12, 214)
        Me.TextBoxCommenti.Name = "TextBoxCommenti"
        Me.TextBoxCommenti.Size = New System.Drawing.Size(641, 80)
        Me.TextBoxCommenti.MaxLength = 1000
        Me.TextBoxCommenti.Multiline = True
        Me.TextBoxCommenti.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxCommenti.TabIndex = 16
        '
        'L_Vaccinazione
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(665, 360)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.MenuStrip2)
        Me.MainMenuStrip = Me.MenuStrip2
        Me.Name = "L_Vaccinazione"
        Me.Text = "Vaccinazione"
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
    Friend WithEvents LabelTipo As System.Windows.Forms.Label
    Friend WithEvents TextBoxTipo As System.Windows.Forms.TextBox
    Friend WithEvents LabelData_1 As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerData_1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents CheckBoxPrestExt_1 As System.Windows.Forms.CheckBox
    Friend WithEvents LabelData_2 As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerData_2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents CheckBoxPrestExt_2 As System.Windows.Forms.CheckBox
    Friend WithEvents LabelData_3 As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerData_3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents CheckBoxPrestExt_3 As System.Windows.Forms.CheckBox
    Friend WithEvents LabelData_4 As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerData_4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents CheckBoxPrestExt_4 As System.Windows.Forms.CheckBox
    Friend WithEvents LabelData_5 As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerData_5 As System.Windows.Forms.DateTimePicker
    Friend WithEvents CheckBoxPrestExt_5 As System.Windows.Forms.CheckBox
    Friend WithEvents LabelRisposta As System.Windows.Forms.Label
    Friend WithEvents ComboBoxRisposta As System.Windows.Forms.ComboBox
    Friend WithEvents LabelProxScadenza As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerProxScadenza As System.Windows.Forms.DateTimePicker
    Friend WithEvents CheckBoxCicloCompleto As System.Windows.Forms.CheckBox
    Friend WithEvents LabelTitoli As System.Windows.Forms.Label
    Friend WithEvents TextBoxTitoli As System.Windows.Forms.TextBox
    Friend WithEvents LabelCommenti As System.Windows.Forms.Label
    Friend WithEvents TextBoxCommenti As System.Windows.Forms.TextBox
End Class
