<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ElencoArchivi
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.DataGridViewElenco = New System.Windows.Forms.DataGridView
        Me.PanelPulsanti = New System.Windows.Forms.FlowLayoutPanel
        Me.ButtonChiudi = New System.Windows.Forms.Button
        Me.ButtonSeleziona = New System.Windows.Forms.Button
        CType(Me.DataGridViewElenco, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPulsanti.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridViewElenco
        '
        Me.DataGridViewElenco.AllowUserToAddRows = False
        Me.DataGridViewElenco.AllowUserToDeleteRows = False
        Me.DataGridViewElenco.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridViewElenco.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewElenco.MultiSelect = False
        Me.DataGridViewElenco.Name = "DataGridViewElenco"
        Me.DataGridViewElenco.ReadOnly = True
        Me.DataGridViewElenco.RowHeadersVisible = False
        Me.DataGridViewElenco.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridViewElenco.TabIndex = 0
        '
        'PanelPulsanti
        '
        Me.PanelPulsanti.Controls.Add(Me.ButtonChiudi)
        Me.PanelPulsanti.Controls.Add(Me.ButtonSeleziona)
        Me.PanelPulsanti.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelPulsanti.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.PanelPulsanti.Height = 36
        Me.PanelPulsanti.Name = "PanelPulsanti"
        Me.PanelPulsanti.TabIndex = 1
        '
        'ButtonChiudi
        '
        Me.ButtonChiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonChiudi.Name = "ButtonChiudi"
        Me.ButtonChiudi.Size = New System.Drawing.Size(90, 25)
        Me.ButtonChiudi.Text = "Chiudi"
        '
        'ButtonSeleziona
        '
        Me.ButtonSeleziona.Name = "ButtonSeleziona"
        Me.ButtonSeleziona.Size = New System.Drawing.Size(90, 25)
        Me.ButtonSeleziona.Text = "Seleziona"
        '
        'ElencoArchivi
        '
        Me.AcceptButton = Me.ButtonSeleziona
        Me.CancelButton = Me.ButtonChiudi
        Me.ClientSize = New System.Drawing.Size(480, 300)
        Me.Controls.Add(Me.DataGridViewElenco)
        Me.Controls.Add(Me.PanelPulsanti)
        Me.MinimizeBox = False
        Me.Name = "ElencoArchivi"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Archivi"
        CType(Me.DataGridViewElenco, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPulsanti.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGridViewElenco As System.Windows.Forms.DataGridView
    Friend WithEvents PanelPulsanti As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ButtonChiudi As System.Windows.Forms.Button
    Friend WithEvents ButtonSeleziona As System.Windows.Forms.Button
End Class
