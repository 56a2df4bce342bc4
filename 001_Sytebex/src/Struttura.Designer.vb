<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Struttura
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
    Me.ToolStripButtonApri = New System.Windows.Forms.ToolStripButton()
    Me.TreeViewStruttura = New System.Windows.Forms.TreeView()
    Me.SuspendLayout()
    '
    'ToolStrip1
    '
    Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonAggiorna, Me.ToolStripButtonApri})
    Me.ToolStrip1.Name = "ToolStrip1"
    Me.ToolStrip1.Text = "ToolStrip1"
    '
    'ToolStripButtonAggiorna
    '
    Me.ToolStripButtonAggiorna.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    Me.ToolStripButtonAggiorna.Text = "Aggiorna"
    Me.ToolStripButtonAggiorna.Name = "ToolStripButtonAggiorna"
    '
    'ToolStripButtonApri
    '
    Me.ToolStripButtonApri.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    Me.ToolStripButtonApri.Text = "Apri elemento"
    Me.ToolStripButtonApri.Name = "ToolStripButtonApri"
    '
    'TreeViewStruttura
    '
    Me.TreeViewStruttura.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TreeViewStruttura.HideSelection = False
    Me.TreeViewStruttura.Name = "TreeViewStruttura"
    '
    'Struttura
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(420, 520)
    Me.Controls.Add(Me.TreeViewStruttura)
    Me.Controls.Add(Me.ToolStrip1)
    Me.Name = "Struttura"
    Me.Text = "Struttura"
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
  Friend WithEvents ToolStripButtonAggiorna As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripButtonApri As System.Windows.Forms.ToolStripButton
  Friend WithEvents TreeViewStruttura As System.Windows.Forms.TreeView
End Class
