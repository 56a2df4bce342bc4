<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ElencoUtenti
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
        Me.DataGridViewUtenti = New System.Windows.Forms.DataGridView()
        Me.ButtonNuovo = New System.Windows.Forms.Button()
        Me.ButtonModifica = New System.Windows.Forms.Button()
        Me.ButtonPassword = New System.Windows.Forms.Button()
        Me.ButtonEsci = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'DataGridViewUtenti
        '
        Me.DataGridViewUtenti.AllowUserToAddRows = False
        Me.DataGridViewUtenti.AllowUserToDeleteRows = False
        Me.DataGridViewUtenti.ReadOnly = True
        Me.DataGridViewUtenti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridViewUtenti.MultiSelect = False
        Me.DataGridViewUtenti.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridViewUtenti.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridViewUtenti.Location = New System.Drawing.Point(12, 12)
        Me.DataGridViewUtenti.Size = New System.Drawing.Size(520, 260)
        Me.DataGridViewUtenti.Name = "DataGridViewUtenti"
        Me.DataGridViewUtenti.TabIndex = 0
        '
        'ButtonNuovo
        '
        Me.ButtonNuovo.Location = New System.Drawing.Point(12, 282)
        Me.ButtonNuovo.Size = New System.Drawing.Size(75, 23)
        Me.ButtonNuovo.Text = "Nuovo"
        Me.ButtonNuovo.UseVisualStyleBackColor = True
        Me.ButtonNuovo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonNuovo.Name = "ButtonNuovo"
        Me.ButtonNuovo.TabIndex = 1
        '
        'ButtonModifica
        '
        Me.ButtonModifica.Location = New System.Drawing.Point(93, 282)
        Me.ButtonModifica.Size = New System.Drawing.Size(75, 23)
        Me.ButtonModifica.Text = "Modifica"
        Me.ButtonModifica.UseVisualStyleBackColor = True
        Me.ButtonModifica.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonModifica.Name = "ButtonModifica"
        Me.ButtonModifica.TabIndex = 2
        '
        'ButtonPassword
        '
        Me.ButtonPassword.Location = New System.Drawing.Point(174, 282)
        Me.ButtonPassword.Size = New System.Drawing.Size(75, 23)
        Me.ButtonPassword.Text = "Password"
        Me.ButtonPassword.UseVisualStyleBackColor = True
        Me.ButtonPassword.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonPassword.Name = "ButtonPassword"
        Me.ButtonPassword.TabIndex = 3
        '
        'ButtonEsci
        '
        Me.ButtonEsci.Location = New System.Drawing.Point(255, 282)
        Me.ButtonEsci.Size = New System.Drawing.Size(75, 23)
        Me.ButtonEsci.Text = "Esci"
        Me.ButtonEsci.UseVisualStyleBackColor = True
        Me.ButtonEsci.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonEsci.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonEsci.Name = "ButtonEsci"
        Me.ButtonEsci.TabIndex = 4
        '
        'ElencoUtenti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(544, 317)
        Me.Controls.Add(Me.ButtonEsci)
        Me.Controls.Add(Me.ButtonPassword)
        Me.Controls.Add(Me.ButtonModifica)
        Me.Controls.Add(Me.ButtonNuovo)
        Me.Controls.Add(Me.DataGridViewUtenti)
        Me.CancelButton = Me.ButtonEsci
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ElencoUtenti"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Utenti"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridViewUtenti As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonNuovo As System.Windows.Forms.Button
    Friend WithEvents ButtonModifica As System.Windows.Forms.Button
    Friend WithEvents ButtonPassword As System.Windows.Forms.Button
    Friend WithEvents ButtonEsci As System.Windows.Forms.Button
End Class
