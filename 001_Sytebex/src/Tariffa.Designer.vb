<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Tariffa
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
    Me.mnuDocumento_Esci = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
    Me.AggiornaToolStripButton = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
    Me.SalvaToolStripButton = New System.Windows.Forms.ToolStripButton()
    Me.SalvaEsciToolStripButton = New System.Windows.Forms.ToolStripButton()
    Me.AnnullaToolStripButton = New System.Windows.Forms.ToolStripButton()
    Me.ResetToolStripButton = New System.Windows.Forms.ToolStripButton()
    Me.Panel1 = New System.Windows.Forms.Panel()
    Me.LabelPrestazione = New System.Windows.Forms.Label()
    Me.ComboBoxPrestazione = New System.Windows.Forms.ComboBox()
    Me.LabelTipo = New System.Windows.Forms.Label()
    Me.TextBoxTipo = New System.Windows.Forms.TextBox()
    Me.ButtonLookupTipo = New System.Windows.Forms.Button()
    Me.LabelDitta = New System.Windows.Forms.Label()
    Me.ComboBoxDitta = New System.Windows.Forms.ComboBox()
    Me.LabelAnno = New System.Windows.Forms.Label()
    Me.MaskedTextBoxAnno = New System.Windows.Forms.MaskedTextBox()
    Me.LabelTariffa = New System.Windows.Forms.Label()
    Me.TextBoxTariffa = New System.Windows.Forms.TextBox()
    Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
    Me.SuspendLayout()
    '
    'MenuStrip1
    '
    Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDocumento})
    Me.MenuStrip1.Name = "MenuStrip1"
    Me.MenuStrip1.Text = "MenuStrip1"
    '
    'mnuDocumento
    '
    Me.mnuDocumento.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDocumento_Nuovo, Me.mnuDocumento_Modifica, Me.ToolStripSeparator3, Me.mnuDocumento_Esci})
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
    'mnuDocumento_Esci
    '
    Me.mnuDocumento_Esci.Text = "Esci"
    Me.mnuDocumento_Esci.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
    Me.mnuDocumento_Esci.Name = "mnuDocumento_Esci"
    '
    'ToolStrip1
    '
    Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AggiornaToolStripButton, Me.ToolStripSeparator2, Me.SalvaToolStripButton, Me.SalvaEsciToolStripButton, Me.AnnullaToolStripButton, Me.ResetToolStripButton})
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
    Me.Panel1.Controls.Add(Me.LabelPrestazione)
    Me.Panel1.Controls.Add(Me.ComboBoxPrestazione)
    Me.Panel1.Controls.Add(Me.LabelTipo)
    Me.Panel1.Controls.Add(Me.TextBoxTipo)
    Me.Panel1.Controls.Add(Me.ButtonLookupTipo)
    Me.Panel1.Controls.Add(Me.LabelDitta)
    Me.Panel1.Controls.Add(Me.ComboBoxDitta)
    Me.Panel1.Controls.Add(Me.LabelAnno)
    Me.Panel1.Controls.Add(Me.MaskedTextBoxAnno)
    Me.Panel1.Controls.Add(Me.LabelTariffa)
    Me.Panel1.Controls.Add(Me.TextBoxTariffa)
    Me.Panel1.Location = New System.Drawing.Point(0, 52)
    Me.Panel1.Size = New System.Drawing.Size(580, 148)
    Me.Panel1.AutoScroll = True
    Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Panel1.Name = "Panel1"
    '
    'LabelPrestazione
    '
    Me.LabelPrestazione.Location = New System.Drawing.Point(12, 6)
    Me.LabelPrestazione.AutoSize = True
    Me.LabelPrestazione.Text = "Prestazione"
    Me.LabelPrestazione.Name = "LabelPrestazione"
    '
    'ComboBoxPrestazione
    '
    Me.ComboBoxPrestazione.Location = New System.Drawing.Point(12, 22)
    Me.ComboBoxPrestazione.Size = New System.Drawing.Size(200, 21)
    Me.ComboBoxPrestazione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBoxPrestazione.Name = "ComboBoxPrestazione"
    '
    'LabelTipo
    '
    Me.LabelTipo.Location = New System.Drawing.Point(230, 6)
    Me.LabelTipo.AutoSize = True
    Me.LabelTipo.Text = "Tipo (esame o vaccinazione)"
    Me.LabelTipo.Name = "LabelTipo"
    '
    'TextBoxTipo
    '
    Me.TextBoxTipo.Location = New System.Drawing.Point(230, 22)
    Me.TextBoxTipo.Size = New System.Drawing.Size(300, 20)
    Me.TextBoxTipo.MaxLength = 100
    Me.TextBoxTipo.Name = "TextBoxTipo"
    '
    'ButtonLookupTipo
    '
    Me.ButtonLookupTipo.Location = New System.Drawing.Point(533, 22)
    Me.ButtonLookupTipo.Size = New System.Drawing.Size(22, 20)
    Me.ButtonLookupTipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold)
    Me.ButtonLookupTipo.Text = ",,,"
    Me.ButtonLookupTipo.UseVisualStyleBackColor = True
    Me.ButtonLookupTipo.Name = "ButtonLookupTipo"
    '
    'LabelDitta
    '
    Me.LabelDitta.Location = New System.Drawing.Point(12, 50)
    Me.LabelDitta.AutoSize = True
    Me.LabelDitta.Text = "Azienda / Reparto"
    Me.LabelDitta.Name = "LabelDitta"
    '
    'ComboBoxDitta
    '
    Me.ComboBoxDitta.Location = New System.Drawing.Point(12, 66)
    Me.ComboBoxDitta.Size = New System.Drawing.Size(400, 21)
    Me.ComboBoxDitta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBoxDitta.Name = "ComboBoxDitta"
    '
    'LabelAnno
    '
    Me.LabelAnno.Location = New System.Drawing.Point(430, 50)
    Me.LabelAnno.AutoSize = True
    Me.LabelAnno.Text = "Anno (0 = tutti)"
    Me.LabelAnno.Name = "LabelAnno"
    '
    'MaskedTextBoxAnno
    '
    Me.MaskedTextBoxAnno.Location = New System.Drawing.Point(430, 66)
    Me.MaskedTextBoxAnno.Size = New System.Drawing.Size(50, 20)
    Me.MaskedTextBoxAnno.Mask = "9999"
    Me.MaskedTextBoxAnno.Name = "MaskedTextBoxAnno"
    '
    'LabelTariffa
    '
    Me.LabelTariffa.Location = New System.Drawing.Point(12, 94)
    Me.LabelTariffa.AutoSize = True
    Me.LabelTariffa.Text = "Tariffa"
    Me.LabelTariffa.Name = "LabelTariffa"
    '
    'TextBoxTariffa
    '
    Me.TextBoxTariffa.Location = New System.Drawing.Point(12, 110)
    Me.TextBoxTariffa.Size = New System.Drawing.Size(100, 20)
    Me.TextBoxTariffa.MaxLength = 12
    Me.TextBoxTariffa.Name = "TextBoxTariffa"
    '
    'MenuStrip2
    '
    Me.MenuStrip2.Name = "MenuStrip2"
    Me.MenuStrip2.Visible = False
    '
    'Tariffa
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(580, 200)
    Me.Controls.Add(Me.Panel1)
    Me.Controls.Add(Me.ToolStrip1)
    Me.Controls.Add(Me.MenuStrip1)
    Me.Controls.Add(Me.MenuStrip2)
    Me.MainMenuStrip = Me.MenuStrip2
    Me.Name = "Tariffa"
    Me.Text = "Tariffa"
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
  Friend WithEvents mnuDocumento As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuDocumento_Nuovo As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuDocumento_Modifica As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents mnuDocumento_Esci As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
  Friend WithEvents AggiornaToolStripButton As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents SalvaToolStripButton As System.Windows.Forms.ToolStripButton
  Friend WithEvents SalvaEsciToolStripButton As System.Windows.Forms.ToolStripButton
  Friend WithEvents AnnullaToolStripButton As System.Windows.Forms.ToolStripButton
  Friend WithEvents ResetToolStripButton As System.Windows.Forms.ToolStripButton
  Friend WithEvents Panel1 As System.Windows.Forms.Panel
  Friend WithEvents LabelPrestazione As System.Windows.Forms.Label
  Friend WithEvents ComboBoxPrestazione As System.Windows.Forms.ComboBox
  Friend WithEvents LabelTipo As System.Windows.Forms.Label
  Friend WithEvents TextBoxTipo As System.Windows.Forms.TextBox
  Friend WithEvents ButtonLookupTipo As System.Windows.Forms.Button
  Friend WithEvents LabelDitta As System.Windows.Forms.Label
  Friend WithEvents ComboBoxDitta As System.Windows.Forms.ComboBox
  Friend WithEvents LabelAnno As System.Windows.Forms.Label
  Friend WithEvents MaskedTextBoxAnno As System.Windows.Forms.MaskedTextBox
  Friend WithEvents LabelTariffa As System.Windows.Forms.Label
  Friend WithEvents TextBoxTariffa As System.Windows.Forms.TextBox
  Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
End Class
