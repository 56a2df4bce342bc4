<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Programmazione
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
    Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
    Me.ToolStripButtonApri = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripButtonStampa = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripButtonExcel = New System.Windows.Forms.ToolStripButton()
    Me.DataGridElenco = New System.Windows.Forms.DataGridView()
    Me.SuspendLayout()
    '
    'ToolStrip1
    '
    Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonAggiorna, Me.ToolStripSeparator1, Me.ToolStripButtonApri, Me.ToolStripButtonStampa, Me.ToolStripButtonExcel})
    Me.ToolStrip1.Name = "ToolStrip1"
    Me.ToolStrip1.Text = "ToolStrip1"
    '
    'ToolStripButtonAggiorna
    '
    Me.ToolStripButtonAggiorna.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    Me.ToolStripButtonAggiorna.Text = "Aggiorna"
    Me.ToolStripButtonAggiorna.Name = "ToolStripButtonAggiorna"
    '
    'ToolStripSeparator1
    '
    Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
    '
    'ToolStripButtonApri
    '
    Me.ToolStripButtonApri.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    Me.ToolStripButtonApri.Text = "Apri lavoratore"
    Me.ToolStripButtonApri.Name = "ToolStripButtonApri"
    '
    'ToolStripButtonStampa
    '
    Me.ToolStripButtonStampa.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    Me.ToolStripButtonStampa.Text = "Stampa"
    Me.ToolStripButtonStampa.Name = "ToolStripButtonStampa"
    '
    'ToolStripButtonExcel
    '
    Me.ToolStripButtonExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    Me.ToolStripButtonExcel.Text = "Esporta in Excel"
    Me.ToolStripButtonExcel.Name = "ToolStripButtonExcel"
    '
    'DataGridElenco
    '
    Me.DataGridElenco.Location = New System.Drawing.Point(0, 0)
    Me.DataGridElenco.Size = New System.Drawing.Size(800, 400)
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
    'Programmazione
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(800, 450)
    Me.Controls.Add(Me.DataGridElenco)
    Me.Controls.Add(Me.ToolStrip1)
    Me.Name = "Programmazione"
    Me.Text = "Programmazione accertamenti"
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
  Friend WithEvents ToolStripButtonAggiorna As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ToolStripButtonApri As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripButtonStampa As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripButtonExcel As System.Windows.Forms.ToolStripButton
  Friend WithEvents DataGridElenco As System.Windows.Forms.DataGridView
End Class
