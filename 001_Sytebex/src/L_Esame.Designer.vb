<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class L_Esame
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
        Me.LabelTipo = New System.Windows.Forms.Label
        Me.TextBoxTipo = New System.Windows.Forms.TextBox
        Me.ButtonLookupTipo = New System.Windows.Forms.Button
        Me.ButtonZoom = New System.Windows.Forms.Button
        Me.LabelNumAllegato = New System.Windows.Forms.Label
        Me.TextBoxNumAllegato = New System.Windows.Forms.TextBox
        Me.CheckBoxPrestExt = New System.Windows.Forms.CheckBox
        Me.LabelRisultato_1 = New System.Windows.Forms.Label
        Me.TextBoxRisultato_1 = New System.Windows.Forms.TextBox
        Me.LabelRisultato_2 = New System.Windows.Forms.Label
        Me.TextBoxRisultato_2 = New System.Windows.Forms.TextBox
        Me.LabelRisultato_3 = New System.Windows.Forms.Label
        Me.TextBoxRisultato_3 = New System.Windows.Forms.TextBox
        Me.LabelRisultato_4 = New System.Windows.Forms.Label
        Me.TextBoxRisultato_4 = New System.Windows.Forms.TextBox
        Me.LabelRisultato_5 = New System.Windows.Forms.Label
        Me.TextBoxRisultato_5 = New System.Windows.Forms.TextBox
        Me.LabelUM = New System.Windows.Forms.Label
        Me.TextBoxUM = New System.Windows.Forms.TextBox
        Me.CheckBoxNellaNorma = New System.Windows.Forms.CheckBox
        Me.CheckBoxCompatibile = New System.Windows.Forms.CheckBox
        Me.LabelConclusioni_1 = New System.Windows.Forms.Label
        Me.TextBoxConclusioni_1 = New System.Windows.Forms.TextBox
        Me.TextBoxConclusioni_2 = New System.Windows.Forms.TextBox
        Me.TextBoxConclusioni_3 = New System.Windows.Forms.TextBox
        Me.LabelCommenti = New System.Windows.Forms.Label
        Me.TextBoxCommenti = New System.Windows.Forms.TextBox
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        Me.Panel1.Controls.Add(Me.LabelData)
        Me.Panel1.Controls.Add(Me.DateTimePickerData)
        Me.Panel1.Controls.Add(Me.LabelTipo)
        Me.Panel1.Controls.Add(Me.TextBoxTipo)
        Me.Panel1.Controls.Add(Me.ButtonLookupTipo)
        Me.Panel1.Controls.Add(Me.ButtonZoom)
        Me.Panel1.Controls.Add(Me.LabelNumAllegato)
        Me.Panel1.Controls.Add(Me.TextBoxNumAllegato)
        Me.Panel1.Controls.Add(Me.CheckBoxPrestExt)
        Me.Panel1.Controls.Add(Me.LabelRisultato_1)
        Me.Panel1.Controls.Add(Me.TextBoxRisultato_1)
        Me.Panel1.Controls.Add(Me.LabelRisultato_2)
        Me.Panel1.Controls.Add(Me.TextBoxRisultato_2)
        Me.Panel1.Controls.Add(Me.LabelRisultato_3)
        Me.Panel1.Controls.Add(Me.TextBoxRisultato_3)
        Me.Panel1.Controls.Add(Me.LabelRisultato_4)
        Me.Panel1.Controls.Add(Me.TextBoxRisultato_4)
        Me.Panel1.Controls.Add(Me.LabelRisultato_5)
        Me.Panel1.Controls.Add(Me.TextBoxRisultato_5)
        Me.Panel1.Controls.Add(Me.LabelUM)
        Me.Panel1.Controls.Add(Me.TextBoxUM)
        Me.Panel1.Controls.Add(Me.CheckBoxNellaNorma)
        Me.Panel1.Controls.Add(Me.CheckBoxCompatibile)
        Me.Panel1.Controls.Add(Me.LabelConclusioni_1)
        Me.Panel1.Controls.Add(Me.TextBoxConclusioni_1)
        Me.Panel1.Controls.Add(Me.TextBoxConclusioni_2)
        Me.Panel1.Controls.Add(Me.TextBoxConclusioni_3)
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
        Me.Panel1.Size = New System.Drawing.Size(665, 348)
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
        'LabelTipo
        '
        Me.LabelTipo.AutoSize = True
        Me.LabelTipo.Location = New System.Drawing.Point(140, 6)
        Me.LabelTipo.Name = "LabelTipo"
        Me.LabelTipo.Text = "Esame"
        '
        'TextBoxTipo
        '
        Me.TextBoxTipo.Location = New System.Drawing.Point(140, 22)
        Me.TextBoxTipo.Name = "TextBoxTipo"
        Me.TextBoxTipo.Size = New System.Drawing.Size(360, 20)
        Me.TextBoxTipo.MaxLength = 100
        Me.TextBoxTipo.TabIndex = 2
        '
        'ButtonLookupTipo
        '
        Me.ButtonLookupTipo.Location = New System.Drawing.Point(502, 22)
        Me.ButtonLookupTipo.Name = "ButtonLookupTipo"
        Me.ButtonLookupTipo.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupTipo.Text = ",,,"
        Me.ButtonLookupTipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonLookupTipo.TabIndex = 3
        '
        'ButtonZoom
        '
        Me.ButtonZoom.Location = New System.Drawing.Point(535, 20)
        Me.ButtonZoom.Name = "ButtonZoom"
        Me.ButtonZoom.Size = New System.Drawing.Size(118, 23)
        Me.ButtonZoom.Text = "Dettaglio esame"
        Me.ButtonZoom.TabIndex = 4
        '
        'LabelNumAllegato
        '
        Me.LabelNumAllegato.AutoSize = True
        Me.LabelNumAllegato.Location = New System.Drawing.Point(12, 48)
        Me.LabelNumAllegato.Name = "LabelNumAllegato"
        Me.LabelNumAllegato.Text = "Numero allegato"
        '
        'TextBoxNumAllegato
        '
        Me.TextBoxNumAllegato.Location = New System.Drawing.Point(12, 64)
        Me.TextBoxNumAllegato.Name = "TextBoxNumAllegato"
        Me.TextBoxNumAllegato.Size = New System.Drawing.Size(120, 20)
        Me.TextBoxNumAllegato.MaxLength = 50
        Me.TextBoxNumAllegato.TabIndex = 5
        '
        'CheckBoxPrestExt
        '
        Me.CheckBoxPrestExt.AutoSize = True
        Me.CheckBoxPrestExt.Location = New System.Drawing.Point(150, 66)
        Me.CheckBoxPrestExt.Name = "CheckBoxPrestExt"
        Me.CheckBoxPrestExt.Text = "Prestazione esterna"
        Me.CheckBoxPrestExt.TabIndex = 6
        '
        'LabelRisultato_1
        '
        Me.LabelRisultato_1.AutoSize = True
        Me.LabelRisultato_1.Location = New System.Drawing.Point(12, 90)
        Me.LabelRisultato_1.Name = "LabelRisultato_1"
        Me.LabelRisultato_1.Text = "Risultato 1"
        '
        'TextBoxRisultato_1
        '
        Me.TextBoxRisultato_1.Location = New System.Drawing.Point(12, 106)
        Me.TextBoxRisultato_1.Name = "TextBoxRisultato_1"
        Me.TextBoxRisultato_1.Size = New System.Drawing.Size(80, 20)
        Me.TextBoxRisultato_1.TabIndex = 7
        '
        'LabelRisultato_2
        '
        Me.LabelRisultato_2.AutoSize = True
        Me.LabelRisultato_2.Location = New System.Drawing.Point(102, 90)
        Me.LabelRisultato_2.Name = "LabelRisultato_2"
        Me.LabelRisultato_2.Text = "Risultato 2"
        '
        'TextBoxRisultato_2
        '
        Me.TextBoxRisultato_2.Location = New System.Drawing.Point(102, 106)
        Me.TextBoxRisultato_2.Name = "TextBoxRisultato_2"
        Me.TextBoxRisultato_2.Size = New System.Drawing.Size(80, 20)
        Me.TextBoxRisultato_2.TabIndex = 8
        '
        'LabelRisultato_3
        '
        Me.LabelRisultato_3.AutoSize = True
        Me.LabelRisultato_3.Location = New System.Drawing.Point(192, 90)
        Me.LabelRisultato_3.Name = "LabelRisultato_3"
        Me.LabelRisultato_3.Text = "Risultato 3"
        '
        'TextBoxRisultato_3
        '
        Me.TextBoxRisultato_3.Location = New System.Drawing.Point(192, 106)
        Me.TextBoxRisultato_3.Name = "TextBoxRisultato_3"
        Me.TextBoxRisultato_3.Size = New System.Drawing.Size(80, 20)
        Me.TextBoxRisultato_3.TabIndex = 9
        '
        'LabelRisultato_4
        '
        Me.LabelRisultato_4.AutoSize = True
        Me.LabelRisultato_4.Location = New System.Drawing.Point(282, 90)
        Me.LabelRisultato_4.Name = "LabelRisultato_4"
        Me.LabelRisultato_4.Text = "Risultato 4"
        '
        'TextBoxRisultato_4
        '
        Me.TextBoxRisultato_4.Location = New System.Drawing.Point(282, 106)
        Me.TextBoxRisultato_4.Name = "TextBoxRisultato_4"
        Me.TextBoxRisultato_4.Size = New System.Drawing.Size(80, 20)
        Me.TextBoxRisultato_4.TabIndex = 10
        '
        'LabelRisultato_5
        '
        Me.LabelRisultato_5.AutoSize = True
        Me.LabelRisultato_5.Location = New System.Drawing.Point(372, 90)
        Me.LabelRisultato_5.Name = "LabelRisultato_5"
        Me.LabelRisultato_5.Text = "Risultato 5"
        '
        'TextBoxRisultato_5
        '
        Me.TextBoxRisultato_5.Location = New System.Drawing.Point(372, 106)
        Me.TextBoxRisultato_5.Name = "TextBoxRisultato_5"
        Me.TextBoxRisultato_5.Size = New System.Drawing.Size(80, 20)
        Me.TextBoxRisultato_5.TabIndex = 11
        '
        'LabelUM
        '
        Me.LabelUM.AutoSize = True
        Me.LabelUM.Location = New System.Drawing.Point(462, 90)
        Me.LabelUM.Name = "LabelUM"
        Me.LabelUM.Text = "Unità di misura"
        '
        'TextBoxUM
        '
        Me.TextBoxUM.Location = New System.Drawing.Point(462, 106)
        Me.TextBoxUM.Name = "TextBoxUM"
        Me.TextBoxUM.Size = New System.Drawing.Size(100, 20)
        Me.TextBoxUM.MaxLength = 50
        Me.TextBoxUM.TabIndex = 12
        '
        'CheckBoxNellaNorma
        '
        Me.CheckBoxNellaNorma.AutoSize = True
        Me.CheckBoxNellaNorma.Location = New System.Drawing.Point(12, 134)
        Me.CheckBoxNellaNorma.Name = "CheckBoxNellaNorma"
        Me.CheckBoxNellaNorma.Text = "Risultato nella norma"
        Me.CheckBoxNellaNorma.TabIndex = 13
        '
        'CheckBoxCompatibile
        '
        Me.CheckBoxCompatibile.AutoSize = True
        Me.CheckBoxCompatibile.Location = New System.Drawing.Point(200, 134)
        Me.CheckBoxCompatibile.Name = "CheckBoxCompatibile"
        Me.CheckBoxCompatibile.Text = "Compatibile"
        Me.CheckBoxCompatibile.TabIndex = 14
        '
        'LabelConclusioni_1
        '
        Me.LabelConclusioni_1.AutoSize = True
        Me.LabelConclusioni_1.Location = New System.Drawing.Point(12, 156)
        Me.LabelConclusioni_1.Name = "LabelConclusioni_1"
        Me.LabelConclusioni_1.Text = "Sintesi"
        '
        'TextBoxConclusioni_1
        '
        Me.TextBoxConclusioni_1.Location = New System.Drawing.Point(12, 172)
        Me.TextBoxConclusioni_1.Name = "TextBoxConclusioni_1"
        Me.TextBoxConclusioni_1.Size = New System.Drawing.Size(641, 20)
        Me.TextBoxConclusioni_1.MaxLength = 255
        Me.TextBoxConclusioni_1.TabIndex = 15
        '
        'TextBoxConclusioni_2
        '
        Me.TextBoxConclusioni_2.Location = New System.Drawing.Point(12, 190)
        Me.TextBoxConclusioni_2.Name = "TextBoxConclusioni_2"
        Me.TextBoxConclusioni_2.Size = New System.Drawing.Size(641, 20)
        Me.TextBoxConclusioni_2.MaxLength = 255
        Me.TextBoxConclusioni_2.TabIndex = 16
        '
        'TextBoxConclusioni_3
        '
        Me.TextBoxConclusioni_3.Location = New System.Drawing.Point(12, 216)
        Me.TextBoxConclusioni_3.Name = "TextBoxConclusioni_3"
        Me.TextBoxConclusioni_3.Size = New System.Drawing.Size(641, 20)
        Me.TextBoxConclusioni_3.MaxLength = 255
        Me.TextBoxConclusioni_3.TabIndex = 17
        '
        'LabelCommenti
        '
        Me.LabelCommenti.AutoSize = True
        Me.LabelCommenti.Location = New System.Drawing.Point(12, 250)
        Me.LabelCommenti.Name = "LabelCommenti"
        Me.LabelCommenti.Text = "Note"
        '
        'TextBoxCommenti
        '
        Me.TextBoxCommenti.Location = New System.Drawing.Point(12, 266)
        Me.TextBoxCommenti.Name = "TextBoxCommenti"
        Me.TextBoxCommenti.Size = New System.Drawing.Size(641, 70)
        Me.TextBoxCommenti.MaxLength = 1000
        Me.TextBoxCommenti.Multiline = True
        Me.TextBoxCommenti.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxCommenti.TabIndex = 18
        '
        'L_Esame
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(665, 400)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.MenuStrip2)
        Me.MainMenuStrip = Me.MenuStrip2
        Me.Name = "L_Esame"
        Me.Text = "Esame"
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
    Friend WithEvents LabelTipo As System.Windows.Forms.Label
    Friend WithEvents TextBoxTipo As System.Windows.Forms.TextBox
    Friend WithEvents ButtonLookupTipo As System.Windows.Forms.Button
    Friend WithEvents ButtonZoom As System.Windows.Forms.Button
    Friend WithEvents LabelNumAllegato As System.Windows.Forms.Label
    Friend WithEvents TextBoxNumAllegato As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxPrestExt As System.Windows.Forms.CheckBox
    Friend WithEvents LabelRisultato_1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxRisultato_1 As System.Windows.Forms.TextBox
    Friend WithEvents LabelRisultato_2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxRisultato_2 As System.Windows.Forms.TextBox
    Friend WithEvents LabelRisultato_3 As System.Windows.Forms.Label
    Friend WithEvents TextBoxRisultato_3 As System.Windows.Forms.TextBox
    Friend WithEvents LabelRisultato_4 As System.Windows.Forms.Label
    Friend WithEvents TextBoxRisultato_4 As System.Windows.Forms.TextBox
    Friend WithEvents LabelRisultato_5 As System.Windows.Forms.Label
    Friend WithEvents TextBoxRisultato_5 As System.Windows.Forms.TextBox
    Friend WithEvents LabelUM As System.Windows.Forms.Label
    Friend WithEvents TextBoxUM As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxNellaNorma As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCompatibile As System.Windows.Forms.CheckBox
    Friend WithEvents LabelConclusioni_1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxConclusioni_1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxConclusioni_2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxConclusioni_3 As System.Windows.Forms.TextBox
    Friend WithEvents LabelCommenti As System.Windows.Forms.Label
    Friend WithEvents TextBoxCommenti As System.Windows.Forms.TextBox
End Class
