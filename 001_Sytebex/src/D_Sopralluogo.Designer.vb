<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class D_Sopralluogo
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

  'Richiesto da Progettazione form
  Private components As System.ComponentModel.IContainer

  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
    Me.mnuDocumento = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuDocumento_Nuovo = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuDocumento_Modifica = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
    Me.mnuDocumento_ApriDitta = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
    Me.mnuDocumento_Rimuovi = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuDocumento_Ripristina = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
    Me.mnuDocumento_Esci = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuControllo = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
    Me.AggiornaToolStripButton = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
    Me.PrecedenteToolStripButton = New System.Windows.Forms.ToolStripButton()
    Me.SuccessivoToolStripButton = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
    Me.SalvaToolStripButton = New System.Windows.Forms.ToolStripButton()
    Me.SalvaEsciToolStripButton = New System.Windows.Forms.ToolStripButton()
    Me.AnnullaToolStripButton = New System.Windows.Forms.ToolStripButton()
    Me.ResetToolStripButton = New System.Windows.Forms.ToolStripButton()
    Me.Panel1 = New System.Windows.Forms.Panel()
    Me.LabelDataVisita = New System.Windows.Forms.Label()
    Me.DateTimePickerDataVisita = New System.Windows.Forms.DateTimePicker()
    Me.LabelUnitaProd = New System.Windows.Forms.Label()
    Me.TextBoxUnitaProd = New System.Windows.Forms.TextBox()
    Me.LabelDurata = New System.Windows.Forms.Label()
    Me.MaskedTextBoxDurata = New System.Windows.Forms.MaskedTextBox()
    Me.LabelAccompagnato = New System.Windows.Forms.Label()
    Me.TextBoxAccompagnato = New System.Windows.Forms.TextBox()
    Me.LabelReparto = New System.Windows.Forms.Label()
    Me.LabelOsserva = New System.Windows.Forms.Label()
    Me.TextBoxReparto1 = New System.Windows.Forms.TextBox()
    Me.TextBoxOsserva1 = New System.Windows.Forms.TextBox()
    Me.TextBoxReparto2 = New System.Windows.Forms.TextBox()
    Me.TextBoxOsserva2 = New System.Windows.Forms.TextBox()
    Me.TextBoxReparto3 = New System.Windows.Forms.TextBox()
    Me.TextBoxOsserva3 = New System.Windows.Forms.TextBox()
    Me.TextBoxReparto4 = New System.Windows.Forms.TextBox()
    Me.TextBoxOsserva4 = New System.Windows.Forms.TextBox()
    Me.TextBoxReparto5 = New System.Windows.Forms.TextBox()
    Me.TextBoxOsserva5 = New System.Windows.Forms.TextBox()
    Me.TextBoxReparto6 = New System.Windows.Forms.TextBox()
    Me.TextBoxOsserva6 = New System.Windows.Forms.TextBox()
    Me.LabelPartecipanti = New System.Windows.Forms.Label()
    Me.TextBoxPartecipanti = New System.Windows.Forms.TextBox()
    Me.LabelModifiche = New System.Windows.Forms.Label()
    Me.TextBoxModifiche = New System.Windows.Forms.TextBox()
    Me.LabelIgiene = New System.Windows.Forms.Label()
    Me.TextBoxIgiene = New System.Windows.Forms.TextBox()
    Me.LabelCondizioni = New System.Windows.Forms.Label()
    Me.TextBoxCondizioni = New System.Windows.Forms.TextBox()
    Me.LabelAggiornamenti = New System.Windows.Forms.Label()
    Me.TextBoxAggiornamenti = New System.Windows.Forms.TextBox()
    Me.LabelCommenti = New System.Windows.Forms.Label()
    Me.TextBoxCommenti = New System.Windows.Forms.TextBox()
    Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
    Me.SuspendLayout()
    '
    'MenuStrip1
    '
    Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDocumento, Me.mnuControllo})
    Me.MenuStrip1.Name = "MenuStrip1"
    Me.MenuStrip1.Text = "MenuStrip1"
    '
    'mnuDocumento
    '
    Me.mnuDocumento.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDocumento_Nuovo, Me.mnuDocumento_Modifica, Me.ToolStripSeparator3, Me.mnuDocumento_ApriDitta, Me.ToolStripSeparator4, Me.mnuDocumento_Rimuovi, Me.mnuDocumento_Ripristina, Me.ToolStripSeparator1, Me.mnuDocumento_Esci})
    Me.mnuDocumento.Text = "Documento"
    Me.mnuDocumento.Name = "mnuDocumento"
    '
    'mnuDocumento_Nuovo
    '
    Me.mnuDocumento_Nuovo.Text = "Nuovo"
    Me.mnuDocumento_Nuovo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
    Me.mnuDocumento_Nuovo.Name = "mnuDocumento_Nuovo"
    '
    'mnuDocumento_Modifica
    '
    Me.mnuDocumento_Modifica.Text = "Modifica"
    Me.mnuDocumento_Modifica.Name = "mnuDocumento_Modifica"
    '
    'ToolStripSeparator3
    '
    Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
    '
    'mnuDocumento_ApriDitta
    '
    Me.mnuDocumento_ApriDitta.Text = "Apri Azienda"
    Me.mnuDocumento_ApriDitta.Name = "mnuDocumento_ApriDitta"
    '
    'ToolStripSeparator4
    '
    Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
    '
    'mnuDocumento_Rimuovi
    '
    Me.mnuDocumento_Rimuovi.Text = "Rimuovi"
    Me.mnuDocumento_Rimuovi.Name = "mnuDocumento_Rimuovi"
    '
    'mnuDocumento_Ripristina
    '
    Me.mnuDocumento_Ripristina.Text = "Ripristina"
    Me.mnuDocumento_Ripristina.Name = "mnuDocumento_Ripristina"
    '
    'ToolStripSeparator1
    '
    Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
    '
    'mnuDocumento_Esci
    '
    Me.mnuDocumento_Esci.Text = "Esci"
    Me.mnuDocumento_Esci.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
    Me.mnuDocumento_Esci.Name = "mnuDocumento_Esci"
    '
    'mnuControllo
    '
    Me.mnuControllo.Text = "Controllo"
    Me.mnuControllo.Name = "mnuControllo"
    '
    'ToolStrip1
    '
    Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AggiornaToolStripButton, Me.ToolStripSeparator2, Me.PrecedenteToolStripButton, Me.SuccessivoToolStripButton, Me.ToolStripSeparator5, Me.SalvaToolStripButton, Me.SalvaEsciToolStripButton, Me.AnnullaToolStripButton, Me.ResetToolStripButton})
    Me.ToolStrip1.Name = "ToolStrip1"
    Me.ToolStrip1.Text = "ToolStrip1"
    '
    'AggiornaToolStripButton
    '
    Me.AggiornaToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    Me.AggiornaToolStripButton.Text = "Aggiorna"
    Me.AggiornaToolStripButton.Name = "AggiornaToolStripButton"
    '
    'ToolStripSeparator2
    '
    Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
    '
    'PrecedenteToolStripButton
    '
    Me.PrecedenteToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    Me.PrecedenteToolStripButton.Text = "<"
    Me.PrecedenteToolStripButton.Name = "PrecedenteToolStripButton"
    '
    'SuccessivoToolStripButton
    '
    Me.SuccessivoToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    Me.SuccessivoToolStripButton.Text = ">"
    Me.SuccessivoToolStripButton.Name = "SuccessivoToolStripButton"
    '
    'ToolStripSeparator5
    '
    Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
    '
    'SalvaToolStripButton
    '
    Me.SalvaToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    Me.SalvaToolStripButton.Text = "Salva"
    Me.SalvaToolStripButton.Name = "SalvaToolStripButton"
    '
    'SalvaEsciToolStripButton
    '
    Me.SalvaEsciToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    Me.SalvaEsciToolStripButton.Text = "Salva + Esci"
    Me.SalvaEsciToolStripButton.Name = "SalvaEsciToolStripButton"
    '
    'AnnullaToolStripButton
    '
    Me.AnnullaToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    Me.AnnullaToolStripButton.Text = "Annulla"
    Me.AnnullaToolStripButton.Name = "AnnullaToolStripButton"
    '
    'ResetToolStripButton
    '
    Me.ResetToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    Me.ResetToolStripButton.Text = "Reset"
    Me.ResetToolStripButton.Name = "ResetToolStripButton"
    '
    'Panel1
    '
    Me.Panel1.Controls.Add(Me.LabelDataVisita)
    Me.Panel1.Controls.Add(Me.DateTimePickerDataVisita)
    Me.Panel1.Controls.Add(Me.LabelUnitaProd)
    Me.Panel1.Controls.Add(Me.TextBoxUnitaProd)
    Me.Panel1.Controls.Add(Me.LabelDurata)
    Me.Panel1.Controls.Add(Me.MaskedTextBoxDurata)
    Me.Panel1.Controls.Add(Me.LabelAccompagnato)
    Me.Panel1.Controls.Add(Me.TextBoxAccompagnato)
    Me.Panel1.Controls.Add(Me.LabelReparto)
    Me.Panel1.Controls.Add(Me.LabelOsserva)
    Me.Panel1.Controls.Add(Me.TextBoxReparto1)
    Me.Panel1.Controls.Add(Me.TextBoxOsserva1)
    Me.Panel1.Controls.Add(Me.TextBoxReparto2)
    Me.Panel1.Controls.Add(Me.TextBoxOsserva2)
    Me.Panel1.Controls.Add(Me.TextBoxReparto3)
    Me.Panel1.Controls.Add(Me.TextBoxOsserva3)
    Me.Panel1.Controls.Add(Me.TextBoxReparto4)
    Me.Panel1.Controls.Add(Me.TextBoxOsserva4)
    Me.Panel1.Controls.Add(Me.TextBoxReparto5)
    Me.Panel1.Controls.Add(Me.TextBoxOsserva5)
    Me.Panel1.Controls.Add(Me.TextBoxReparto6)
    Me.Panel1.Controls.Add(Me.TextBoxOsserva6)
    Me.Panel1.Controls.Add(Me.LabelPartecipanti)
    Me.Panel1.Controls.Add(Me.TextBoxPartecipanti)
    Me.Panel1.Controls.Add(Me.LabelModifiche)
    Me.Panel1.Controls.Add(Me.TextBoxModifiche)
    Me.Panel1.Controls.Add(Me.LabelIgiene)
    Me.Panel1.Controls.Add(Me.TextBoxIgiene)
    Me.Panel1.Controls.Add(Me.LabelCondizioni)
    Me.Panel1.Controls.Add(Me.TextBoxCondizioni)
    Me.Panel1.Controls.Add(Me.LabelAggiornamenti)
    Me.Panel1.Controls.Add(Me.TextBoxAggiornamenti)
    Me.Panel1.Controls.Add(Me.LabelCommenti)
    Me.Panel1.Controls.Add(Me.TextBoxCommenti)
    Me.Panel1.Location = New System.Drawing.Point(0, 52)
    Me.Panel1.Size = New System.Drawing.Size(665, 508)
    Me.Panel1.AutoScroll = True
    Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Panel1.Name = "Panel1"
    '
    'LabelDataVisita
    '
    Me.LabelDataVisita.Location = New System.Drawing.Point(12, 6)
    Me.LabelDataVisita.AutoSize = True
    Me.LabelDataVisita.Text = "Data visita"
    Me.LabelDataVisita.Name = "LabelDataVisita"
    '
    'DateTimePickerDataVisita
    '
    Me.DateTimePickerDataVisita.Location = New System.Drawing.Point(12, 22)
    Me.DateTimePickerDataVisita.Size = New System.Drawing.Size(100, 20)
    Me.DateTimePickerDataVisita.Format = System.Windows.Forms.DateTimePickerFormat.Short
    Me.DateTimePickerDataVisita.Name = "DateTimePickerDataVisita"
    '
    'LabelUnitaProd
    '
    Me.LabelUnitaProd.Location = New System.Drawing.Point(130, 6)
    Me.LabelUnitaProd.AutoSize = True
    Me.LabelUnitaProd.Text = "Unità produttiva"
    Me.LabelUnitaProd.Name = "LabelUnitaProd"
    '
    'TextBoxUnitaProd
    '
    Me.TextBoxUnitaProd.Location = New System.Drawing.Point(130, 22)
    Me.TextBoxUnitaProd.Size = New System.Drawing.Size(330, 20)
    Me.TextBoxUnitaProd.MaxLength = 100
    Me.TextBoxUnitaProd.Name = "TextBoxUnitaProd"
    '
    'LabelDurata
    '
    Me.LabelDurata.Location = New System.Drawing.Point(470, 6)
    Me.LabelDurata.AutoSize = True
    Me.LabelDurata.Text = "Durata (min)"
    Me.LabelDurata.Name = "LabelDurata"
    '
    'MaskedTextBoxDurata
    '
    Me.MaskedTextBoxDurata.Location = New System.Drawing.Point(470, 22)
    Me.MaskedTextBoxDurata.Size = New System.Drawing.Size(50, 20)
    Me.MaskedTextBoxDurata.Mask = "9990"
    Me.MaskedTextBoxDurata.Name = "MaskedTextBoxDurata"
    '
    'LabelAccompagnato
    '
    Me.LabelAccompagnato.Location = New System.Drawing.Point(12, 48)
    Me.LabelAccompagnato.AutoSize = True
    Me.LabelAccompagnato.Text = "Accompagnato da"
    Me.LabelAccompagnato.Name = "LabelAccompagnato"
    '
    'TextBoxAccompagnato
    '
    Me.TextBoxAccompagnato.Location = New System.Drawing.Point(12, 64)
    Me.TextBoxAccompagnato.Size = New System.Drawing.Size(620, 20)
    Me.TextBoxAccompagnato.MaxLength = 100
    Me.TextBoxAccompagnato.Name = "TextBoxAccompagnato"
    '
    'LabelReparto
    '
    Me.LabelReparto.Location = New System.Drawing.Point(12, 92)
    Me.LabelReparto.AutoSize = True
    Me.LabelReparto.Text = "Reparto"
    Me.LabelReparto.Name = "LabelReparto"
    '
    'LabelOsserva
    '
    Me.LabelOsserva.Location = New System.Drawing.Point(222, 92)
    Me.LabelOsserva.AutoSize = True
    Me.LabelOsserva.Text = "Osservazioni"
    Me.LabelOsserva.Name = "LabelOsserva"
    '
    'TextBoxReparto1
    '
    Me.TextBoxReparto1.Location = New System.Drawing.Point(12, 108)
    Me.TextBoxReparto1.Size = New System.Drawing.Size(200, 20)
    Me.TextBoxReparto1.MaxLength = 100
    Me.TextBoxReparto1.Name = "TextBoxReparto1"
    '
    'TextBoxOsserva1
    '
    Me.TextBoxOsserva1.Location = New System.Drawing.Point(222, 108)
    Me.TextBoxOsserva1.Size = New System.Drawing.Size(410, 20)
    Me.TextBoxOsserva1.MaxLength = 255
    Me.TextBoxOsserva1.Name = "TextBoxOsserva1"
    '
    'TextBoxReparto2
    '
    Me.TextBoxReparto2.Location = New System.Drawing.Point(12, 132)
    Me.TextBoxReparto2.Size = New System.Drawing.Size(200, 20)
    Me.TextBoxReparto2.MaxLength = 100
    Me.TextBoxReparto2.Name = "TextBoxReparto2"
    '
    'TextBoxOsserva2
    '
    Me.TextBoxOsserva2.Location = New System.Drawing.Point(222, 132)
    Me.TextBoxOsserva2.Size = New System.Drawing.Size(410, 20)
    Me.TextBoxOsserva2.MaxLength = 255
    Me.TextBoxOsserva2.Name = "TextBoxOsserva2"
    '
    'TextBoxReparto3
    '
    Me.TextBoxReparto3.Location = New System.Drawing.Point(12, 156)
    Me.TextBoxReparto3.Size = New System.Drawing.Size(200, 20)
    Me.TextBoxReparto3.MaxLength = 100
    Me.TextBoxReparto3.Name = "TextBoxReparto3"
    '
    'TextBoxOsserva3
    '
    Me.TextBoxOsserva3.Location = New System.Drawing.Point(222, 156)
    Me.TextBoxOsserva3.Size = New System.Drawing.Size(410, 20)
    Me.TextBoxOsserva3.MaxLength = 255
    Me.TextBoxOsserva3.Name = "TextBoxOsserva3"
    '
    'TextBoxReparto4
    '
    Me.TextBoxReparto4.Location = New System.Drawing.Point(12, 180)
    Me.TextBoxReparto4.Size = New System.Drawing.Size(200, 20)
    Me.TextBoxReparto4.MaxLength = 100
    Me.TextBoxReparto4.Name = "TextBoxReparto4"
    '
    'TextBoxOsserva4
    '
    Me.TextBoxOsserva4.Location = New System.Drawing.Point(222, 180)
    Me.TextBoxOsserva4.Size = New System.Drawing.Size(410, 20)
    Me.TextBoxOsserva4.MaxLength = 255
    Me.TextBoxOsserva4.Name = "TextBoxOsserva4"
    '
    'TextBoxReparto5
    '
    Me.TextBoxReparto5.Location = New System.Drawing.Point(12, 204)
    Me.TextBoxReparto5.Size = New System.Drawing.Size(200, 20)
    Me.TextBoxReparto5.MaxLength = 100
    Me.TextBoxReparto5.Name = "TextBoxReparto5"
    '
    'TextBoxOsserva5
    '
    Me.TextBoxOsserva5.Location = New System.Drawing.Point(222, 204)
    Me.TextBoxOsserva5.Size = New System.Drawing.Size(410, 20)
    Me.TextBoxOsserva5.MaxLength = 255
    Me.TextBoxOsserva5.Name = "TextBoxOsserva5"
    '
    'TextBoxReparto6
    '
    Me.TextBoxReparto6.Location = New System.Drawing.Point(12, 228)
    Me.TextBoxReparto6.Size = New System.Drawing.Size(200, 20)
    Me.TextBoxReparto6.MaxLength = 100
    Me.TextBoxReparto6.Name = "TextBoxReparto6"
    '
    'TextBoxOsserva6
    '
    Me.TextBoxOsserva6.Location = New System.Drawing.Point(222, 228)
    Me.TextBoxOsserva6.Size = New System.Drawing.Size(410, 20)
    Me.TextBoxOsserva6.MaxLength = 255
    Me.TextBoxOsserva6.Name = "TextBoxOsserva6"
    '
    'LabelPartecipanti
    '
    Me.LabelPartecipanti.Location = New System.Drawing.Point(12, 256)
    Me.LabelPartecipanti.AutoSize = True
    Me.LabelPartecipanti.Text = "Partecipanti"
    Me.LabelPartecipanti.Name = "LabelPartecipanti"
    '
    'TextBoxPartecipanti
    '
    Me.TextBoxPartecipanti.Location = New System.Drawing.Point(12, 272)
    Me.TextBoxPartecipanti.Size = New System.Drawing.Size(620, 40)
    Me.TextBoxPartecipanti.Multiline = True
    Me.TextBoxPartecipanti.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Me.TextBoxPartecipanti.MaxLength = 1000
    Me.TextBoxPartecipanti.Name = "TextBoxPartecipanti"
    '
    'LabelModifiche
    '
    Me.LabelModifiche.Location = New System.Drawing.Point(12, 316)
    Me.LabelModifiche.AutoSize = True
    Me.LabelModifiche.Text = "Modifiche"
    Me.LabelModifiche.Name = "LabelModifiche"
    '
    'TextBoxModifiche
    '
    Me.TextBoxModifiche.Location = New System.Drawing.Point(12, 332)
    Me.TextBoxModifiche.Size = New System.Drawing.Size(620, 40)
    Me.TextBoxModifiche.Multiline = True
    Me.TextBoxModifiche.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Me.TextBoxModifiche.MaxLength = 1000
    Me.TextBoxModifiche.Name = "TextBoxModifiche"
    '
    'LabelIgiene
    '
    Me.LabelIgiene.Location = New System.Drawing.Point(12, 376)
    Me.LabelIgiene.AutoSize = True
    Me.LabelIgiene.Text = "Igiene"
    Me.LabelIgiene.Name = "LabelIgiene"
    '
    'TextBoxIgiene
    '
    Me.TextBoxIgiene.Location = New System.Drawing.Point(12, 392)
    Me.TextBoxIgiene.Size = New System.Drawing.Size(620, 40)
    Me.TextBoxIgiene.Multiline = True
    Me.TextBoxIgiene.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Me.TextBoxIgiene.MaxLength = 1000
    Me.TextBoxIgiene.Name = "TextBoxIgiene"
    '
    'LabelCondizioni
    '
    Me.LabelCondizioni.Location = New System.Drawing.Point(12, 436)
    Me.LabelCondizioni.AutoSize = True
    Me.LabelCondizioni.Text = "Condizioni"
    Me.LabelCondizioni.Name = "LabelCondizioni"
    '
    'TextBoxCondizioni
    '
    Me.TextBoxCondizioni.Location = New System.Drawing.Point(12, 452)
    Me.TextBoxCondizioni.Size = New System.Drawing.Size(620, 40)
    Me.TextBoxCondizioni.Multiline = True
    Me.TextBoxCondizioni.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Me.TextBoxCondizioni.MaxLength = 1000
    Me.TextBoxCondizioni.Name = "TextBoxCondizioni"
    '
    'LabelAggiornamenti
    '
    Me.LabelAggiornamenti.Location = New System.Drawing.Point(12, 496)
    Me.LabelAggiornamenti.AutoSize = True
    Me.LabelAggiornamenti.Text = "Aggiornamenti"
    Me.LabelAggiornamenti.Name = "LabelAggiornamenti"
    '
    'TextBoxAggiornamenti
    '
    Me.TextBoxAggiornamenti.Location = New System.Drawing.Point(12, 512)
    Me.TextBoxAggiornamenti.Size = New System.Drawing.Size(620, 40)
    Me.TextBoxAggiornamenti.Multiline = True
    Me.TextBoxAggiornamenti.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Me.TextBoxAggiornamenti.MaxLength = 1000
    Me.TextBoxAggiornamenti.Name = "TextBoxAggiornamenti"
    '
    'LabelCommenti
    '
    Me.LabelCommenti.Location = New System.Drawing.Point(12, 556)
    Me.LabelCommenti.AutoSize = True
    Me.LabelCommenti.Text = "Note"
    Me.LabelCommenti.Name = "LabelCommenti"
    '
    'TextBoxCommenti
    '
    Me.TextBoxCommenti.Location = New System.Drawing.Point(12, 572)
    Me.TextBoxCommenti.Size = New System.Drawing.Size(620, 40)
    Me.TextBoxCommenti.Multiline = True
    Me.TextBoxCommenti.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Me.TextBoxCommenti.MaxLength = 1000
    Me.TextBoxCommenti.Name = "TextBoxCommenti"
    '
    'MenuStrip2
    '
    Me.MenuStrip2.Name = "MenuStrip2"
    Me.MenuStrip2.Visible = False
    '
    'D_Sopralluogo
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(665, 560)
    Me.Controls.Add(Me.Panel1)
    Me.Controls.Add(Me.ToolStrip1)
    Me.Controls.Add(Me.MenuStrip1)
    Me.Controls.Add(Me.MenuStrip2)
    Me.MainMenuStrip = Me.MenuStrip2
    Me.Name = "D_Sopralluogo"
    Me.Text = "Sopralluogo"
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
  Friend WithEvents mnuDocumento As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuDocumento_Nuovo As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuDocumento_Modifica As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents mnuDocumento_ApriDitta As System.Windows.Forms.ToolStripMenuItem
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
  Friend WithEvents Panel1 As System.Windows.Forms.Panel
  Friend WithEvents LabelDataVisita As System.Windows.Forms.Label
  Friend WithEvents DateTimePickerDataVisita As System.Windows.Forms.DateTimePicker
  Friend WithEvents LabelUnitaProd As System.Windows.Forms.Label
  Friend WithEvents TextBoxUnitaProd As System.Windows.Forms.TextBox
  Friend WithEvents LabelDurata As System.Windows.Forms.Label
  Friend WithEvents MaskedTextBoxDurata As System.Windows.Forms.MaskedTextBox
  Friend WithEvents LabelAccompagnato As System.Windows.Forms.Label
  Friend WithEvents TextBoxAccompagnato As System.Windows.Forms.TextBox
  Friend WithEvents LabelReparto As System.Windows.Forms.Label
  Friend WithEvents LabelOsserva As System.Windows.Forms.Label
  Friend WithEvents TextBoxReparto1 As System.Windows.Forms.TextBox
  Friend WithEvents TextBoxOsserva1 As System.Windows.Forms.TextBox
  Friend WithEvents TextBoxReparto2 As System.Windows.Forms.TextBox
  Friend WithEvents TextBoxOsserva2 As System.Windows.Forms.TextBox
  Friend WithEvents TextBoxReparto3 As System.Windows.Forms.TextBox
  Friend WithEvents TextBoxOsserva3 As System.Windows.Forms.TextBox
  Friend WithEvents TextBoxReparto4 As System.Windows.Forms.TextBox
  Friend WithEvents TextBoxOsserva4 As System.Windows.Forms.TextBox
  Friend WithEvents TextBoxReparto5 As System.Windows.Forms.TextBox
  Friend WithEvents TextBoxOsserva5 As System.Windows.Forms.TextBox
  Friend WithEvents TextBoxReparto6 As System.Windows.Forms.TextBox
  Friend WithEvents TextBoxOsserva6 As System.Windows.Forms.TextBox
  Friend WithEvents LabelPartecipanti As System.Windows.Forms.Label
  Friend WithEvents TextBoxPartecipanti As System.Windows.Forms.TextBox
  Friend WithEvents LabelModifiche As System.Windows.Forms.Label
  Friend WithEvents TextBoxModifiche As System.Windows.Forms.TextBox
  Friend WithEvents LabelIgiene As System.Windows.Forms.Label
  Friend WithEvents TextBoxIgiene As System.Windows.Forms.TextBox
  Friend WithEvents LabelCondizioni As System.Windows.Forms.Label
  Friend WithEvents TextBoxCondizioni As System.Windows.Forms.TextBox
  Friend WithEvents LabelAggiornamenti As System.Windows.Forms.Label
  Friend WithEvents TextBoxAggiornamenti As System.Windows.Forms.TextBox
  Friend WithEvents LabelCommenti As System.Windows.Forms.Label
  Friend WithEvents TextBoxCommenti As System.Windows.Forms.TextBox
  Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
End Class
