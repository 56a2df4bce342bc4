<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ElencoGen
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
    Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
    Me.ToolStripButtonAggiorna = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripButtonSeleziona = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
    Me.ToolStripButtonAdd = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripButtonApri = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripButtonElimina = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripButtonStampa = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripButtonCartella = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripButtonExcel = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
    Me.ToolStripButtonConferma = New System.Windows.Forms.ToolStripButton()
    Me.DataGridElenco = New System.Windows.Forms.DataGridView()
    Me.PanelValore = New System.Windows.Forms.Panel()
    Me.LabelValore = New System.Windows.Forms.Label()
    Me.TextBoxValore = New System.Windows.Forms.TextBox()
    Me.ButtonSalvaValore = New System.Windows.Forms.Button()
    Me.SuspendLayout()
    '
    'ToolStrip1
    '
    Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonAggiorna, Me.ToolStripButtonSeleziona, Me.ToolStripSeparator1, Me.ToolStripButtonAdd, Me.ToolStripButtonApri, Me.ToolStripButtonElimina, Me.ToolStripButtonStampa, Me.ToolStripButtonCartella, Me.ToolStripButtonExcel, Me.ToolStripSeparator2, Me.ToolStripButtonConferma})
    Me.ToolStrip1.Name = "ToolStrip1"
    Me.ToolStrip1.Text = "ToolStrip1"
    '
    'ToolStripButtonAggiorna
    '
    Me.ToolStripButtonAggiorna.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    Me.ToolStripButtonAggiorna.Text = "Aggiorna"
    Me.ToolStripButtonAggiorna.Name = "ToolStripButtonAggiorna"
    '
    'ToolStripButtonSeleziona
    '
    Me.ToolStripButtonSeleziona.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    Me.ToolStripButtonSeleziona.Text = "Inverti selezione"
    Me.ToolStripButtonSeleziona.Name = "ToolStripButtonSeleziona"
    '
    'ToolStripSeparator1
    '
    Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
    '
    'ToolStripButtonAdd
    '
    Me.ToolStripButtonAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    Me.ToolStripButtonAdd.Text = "Nuovo"
    Me.ToolStripButtonAdd.Name = "ToolStripButtonAdd"
    '
    'ToolStripButtonApri
    '
    Me.ToolStripButtonApri.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    Me.ToolStripButtonApri.Text = "Apri elemento"
    Me.ToolStripButtonApri.Name = "ToolStripButtonApri"
    '
    'ToolStripButtonElimina
    '
    Me.ToolStripButtonElimina.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    Me.ToolStripButtonElimina.Text = "Elimina"
    Me.ToolStripButtonElimina.Name = "ToolStripButtonElimina"
    '
    'ToolStripButtonStampa
    '
    Me.ToolStripButtonStampa.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    Me.ToolStripButtonStampa.Text = "Stampa"
    Me.ToolStripButtonStampa.Name = "ToolStripButtonStampa"
    '
    'ToolStripButtonCartella
    '
    Me.ToolStripButtonCartella.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    Me.ToolStripButtonCartella.Text = "Cambia cartella"
    Me.ToolStripButtonCartella.Name = "ToolStripButtonCartella"
    '
    'ToolStripButtonExcel
    '
    Me.ToolStripButtonExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    Me.ToolStripButtonExcel.Text = "Esporta in Excel"
    Me.ToolStripButtonExcel.Name = "ToolStripButtonExcel"
    '
    'ToolStripSeparator2
    '
    Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
    '
    'ToolStripButtonConferma
    '
    Me.ToolStripButtonConferma.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    Me.ToolStripButtonConferma.Text = "Conferma"
    Me.ToolStripButtonConferma.Name = "ToolStripButtonConferma"
    '
    'DataGridElenco
    '
    Me.DataGridElenco.Location = New System.Drawing.Point(0, 0)
    Me.DataGridElenco.Size = New System.Drawing.Size(700, 300)
    Me.DataGridElenco.AllowUserToAddRows = False
    Me.DataGridElenco.AllowUserToDeleteRows = False
    Me.DataGridElenco.ReadOnly = True
    Me.DataGridElenco.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.DataGridElenco.RowHeadersVisible = False
    Me.DataGridElenco.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
    Me.DataGridElenco.MultiSelect = True
    Me.DataGridElenco.Dock = System.Windows.Forms.DockStyle.Fill
    Me.DataGridElenco.Name = "DataGridElenco"
    '
    'PanelValore
    '
    Me.PanelValore.Controls.Add(Me.LabelValore)
    Me.PanelValore.Controls.Add(Me.TextBoxValore)
    Me.PanelValore.Controls.Add(Me.ButtonSalvaValore)
    Me.PanelValore.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.PanelValore.Size = New System.Drawing.Size(700, 110)
    Me.PanelValore.Name = "PanelValore"
    '
    'LabelValore
    '
    Me.LabelValore.Location = New System.Drawing.Point(6, 4)
    Me.LabelValore.AutoSize = True
    Me.LabelValore.Text = "Testo"
    Me.LabelValore.Name = "LabelValore"
    '
    'TextBoxValore
    '
    Me.TextBoxValore.Location = New System.Drawing.Point(6, 20)
    Me.TextBoxValore.Size = New System.Drawing.Size(580, 84)
    Me.TextBoxValore.Multiline = True
    Me.TextBoxValore.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Me.TextBoxValore.MaxLength = 4000
    Me.TextBoxValore.Name = "TextBoxValore"
    '
    'ButtonSalvaValore
    '
    Me.ButtonSalvaValore.Location = New System.Drawing.Point(592, 20)
    Me.ButtonSalvaValore.Size = New System.Drawing.Size(100, 23)
    Me.ButtonSalvaValore.Text = "Salva"
    Me.ButtonSalvaValore.UseVisualStyleBackColor = True
    Me.ButtonSalvaValore.Name = "ButtonSalvaValore"
    '
    'ElencoGen
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(700, 440)
    Me.Controls.Add(Me.DataGridElenco)
    Me.Controls.Add(Me.PanelValore)
    Me.Controls.Add(Me.ToolStrip1)
    Me.Name = "ElencoGen"
    Me.Text = "Elenco"
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
  Friend WithEvents ToolStripButtonAggiorna As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripButtonSeleziona As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ToolStripButtonAdd As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripButtonApri As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripButtonElimina As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripButtonStampa As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripButtonCartella As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripButtonExcel As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ToolStripButtonConferma As System.Windows.Forms.ToolStripButton
  Friend WithEvents DataGridElenco As System.Windows.Forms.DataGridView
  Friend WithEvents PanelValore As System.Windows.Forms.Panel
  Friend WithEvents LabelValore As System.Windows.Forms.Label
  Friend WithEvents TextBoxValore As System.Windows.Forms.TextBox
  Friend WithEvents ButtonSalvaValore As System.Windows.Forms.Button
End Class
