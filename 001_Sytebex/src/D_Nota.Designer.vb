<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class D_Nota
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
    Me.LabelTesto = New System.Windows.Forms.Label()
    Me.TextBoxTesto = New System.Windows.Forms.TextBox()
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
    Me.Panel1.Controls.Add(Me.LabelTesto)
    Me.Panel1.Controls.Add(Me.TextBoxTesto)
    Me.Panel1.Location = New System.Drawing.Point(0, 52)
    Me.Panel1.Size = New System.Drawing.Size(665, 248)
    Me.Panel1.AutoScroll = True
    Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Panel1.Name = "Panel1"
    '
    'LabelTesto
    '
    Me.LabelTesto.Location = New System.Drawing.Point(12, 6)
    Me.LabelTesto.AutoSize = True
    Me.LabelTesto.Text = "Testo"
    Me.LabelTesto.Name = "LabelTesto"
    '
    'TextBoxTesto
    '
    Me.TextBoxTesto.Location = New System.Drawing.Point(12, 22)
    Me.TextBoxTesto.Size = New System.Drawing.Size(641, 220)
    Me.TextBoxTesto.Multiline = True
    Me.TextBoxTesto.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Me.TextBoxTesto.MaxLength = 4000
    Me.TextBoxTesto.Name = "TextBoxTesto"
    '
    'MenuStrip2
    '
    Me.MenuStrip2.Name = "MenuStrip2"
    Me.MenuStrip2.Visible = False
    '
    'D_Nota
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(665, 300)
    Me.Controls.Add(Me.Panel1)
    Me.Controls.Add(Me.ToolStrip1)
    Me.Controls.Add(Me.MenuStrip1)
    Me.Controls.Add(Me.MenuStrip2)
    Me.MainMenuStrip = Me.MenuStrip2
    Me.Name = "D_Nota"
    Me.Text = "Nota"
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
  Friend WithEvents LabelTesto As System.Windows.Forms.Label
  Friend WithEvents TextBoxTesto As System.Windows.Forms.TextBox
  Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
End Class
