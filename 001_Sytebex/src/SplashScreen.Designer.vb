<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SplashScreen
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
        Me.LabelTitolo = New System.Windows.Forms.Label()
        Me.LabelInfo = New System.Windows.Forms.Label()
        Me.ButtonOK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LabelTitolo
        '
        Me.LabelTitolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold)
        Me.LabelTitolo.Location = New System.Drawing.Point(12, 12)
        Me.LabelTitolo.Size = New System.Drawing.Size(336, 30)
        Me.LabelTitolo.Name = "LabelTitolo"
        Me.LabelTitolo.TabIndex = 0
        '
        'LabelInfo
        '
        Me.LabelInfo.Location = New System.Drawing.Point(12, 50)
        Me.LabelInfo.Size = New System.Drawing.Size(336, 60)
        Me.LabelInfo.Name = "LabelInfo"
        Me.LabelInfo.TabIndex = 1
        '
        'ButtonOK
        '
        Me.ButtonOK.Location = New System.Drawing.Point(273, 125)
        Me.ButtonOK.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOK.Text = "OK"
        Me.ButtonOK.UseVisualStyleBackColor = True
        Me.ButtonOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.TabIndex = 2
        '
        'SplashScreen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 160)
        Me.Controls.Add(Me.ButtonOK)
        Me.Controls.Add(Me.LabelInfo)
        Me.Controls.Add(Me.LabelTitolo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.AcceptButton = Me.ButtonOK
        Me.CancelButton = Me.ButtonOK
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SplashScreen"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = ""
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelTitolo As System.Windows.Forms.Label
    Friend WithEvents LabelInfo As System.Windows.Forms.Label
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
End Class
