<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PwdChange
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
        Me.LabelPwdAttuale = New System.Windows.Forms.Label()
        Me.TextBoxPwdAttuale = New System.Windows.Forms.TextBox()
        Me.LabelPwdNuova = New System.Windows.Forms.Label()
        Me.TextBoxPwdNuova = New System.Windows.Forms.TextBox()
        Me.LabelPwdConferma = New System.Windows.Forms.Label()
        Me.TextBoxPwdConferma = New System.Windows.Forms.TextBox()
        Me.ButtonOK = New System.Windows.Forms.Button()
        Me.ButtonAnnulla = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LabelPwdAttuale
        '
        Me.LabelPwdAttuale.AutoSize = True
        Me.LabelPwdAttuale.Location = New System.Drawing.Point(12, 15)
        Me.LabelPwdAttuale.Text = "Password attuale"
        Me.LabelPwdAttuale.Name = "LabelPwdAttuale"
        Me.LabelPwdAttuale.TabIndex = 0
        '
        'TextBoxPwdAttuale
        '
        Me.TextBoxPwdAttuale.Location = New System.Drawing.Point(130, 12)
        Me.TextBoxPwdAttuale.Size = New System.Drawing.Size(170, 20)
        Me.TextBoxPwdAttuale.MaxLength = 16
        Me.TextBoxPwdAttuale.UseSystemPasswordChar = True
        Me.TextBoxPwdAttuale.Name = "TextBoxPwdAttuale"
        Me.TextBoxPwdAttuale.TabIndex = 1
        '
        'LabelPwdNuova
        '
        Me.LabelPwdNuova.AutoSize = True
        Me.LabelPwdNuova.Location = New System.Drawing.Point(12, 45)
        Me.LabelPwdNuova.Text = "Nuova password"
        Me.LabelPwdNuova.Name = "LabelPwdNuova"
        Me.LabelPwdNuova.TabIndex = 2
        '
        'TextBoxPwdNuova
        '
        Me.TextBoxPwdNuova.Location = New System.Drawing.Point(130, 42)
        Me.TextBoxPwdNuova.Size = New System.Drawing.Size(170, 20)
        Me.TextBoxPwdNuova.MaxLength = 16
        Me.TextBoxPwdNuova.UseSystemPasswordChar = True
        Me.TextBoxPwdNuova.Name = "TextBoxPwdNuova"
        Me.TextBoxPwdNuova.TabIndex = 3
        '
        'LabelPwdConferma
        '
        Me.LabelPwdConferma.AutoSize = True
        Me.LabelPwdConferma.Location = New System.Drawing.Point(12, 75)
        Me.LabelPwdConferma.Text = "Conferma password"
        Me.LabelPwdConferma.Name = "LabelPwdConferma"
        Me.LabelPwdConferma.TabIndex = 4
        '
        'TextBoxPwdConferma
        '
        Me.TextBoxPwdConferma.Location = New System.Drawing.Point(130, 72)
        Me.TextBoxPwdConferma.Size = New System.Drawing.Size(170, 20)
        Me.TextBoxPwdConferma.MaxLength = 16
        Me.TextBoxPwdConferma.UseSystemPasswordChar = True
        Me.TextBoxPwdConferma.Name = "TextBoxPwdConferma"
        Me.TextBoxPwdConferma.TabIndex = 5
        '
        'ButtonOK
        '
        Me.ButtonOK.Location = New System.Drawing.Point(144, 110)
        Me.ButtonOK.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOK.Text = "OK"
        Me.ButtonOK.UseVisualStyleBackColor = True
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.TabIndex = 6
        '
        'ButtonAnnulla
        '
        Me.ButtonAnnulla.Location = New System.Drawing.Point(225, 110)
        Me.ButtonAnnulla.Size = New System.Drawing.Size(75, 23)
        Me.ButtonAnnulla.Text = "Annulla"
        Me.ButtonAnnulla.UseVisualStyleBackColor = True
        Me.ButtonAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonAnnulla.Name = "ButtonAnnulla"
        Me.ButtonAnnulla.TabIndex = 7
        '
        'PwdChange
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(314, 146)
        Me.Controls.Add(Me.ButtonAnnulla)
        Me.Controls.Add(Me.ButtonOK)
        Me.Controls.Add(Me.TextBoxPwdConferma)
        Me.Controls.Add(Me.LabelPwdConferma)
        Me.Controls.Add(Me.TextBoxPwdNuova)
        Me.Controls.Add(Me.LabelPwdNuova)
        Me.Controls.Add(Me.TextBoxPwdAttuale)
        Me.Controls.Add(Me.LabelPwdAttuale)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.AcceptButton = Me.ButtonOK
        Me.CancelButton = Me.ButtonAnnulla
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PwdChange"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Cambio password"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelPwdAttuale As System.Windows.Forms.Label
    Friend WithEvents TextBoxPwdAttuale As System.Windows.Forms.TextBox
    Friend WithEvents LabelPwdNuova As System.Windows.Forms.Label
    Friend WithEvents TextBoxPwdNuova As System.Windows.Forms.TextBox
    Friend WithEvents LabelPwdConferma As System.Windows.Forms.Label
    Friend WithEvents TextBoxPwdConferma As System.Windows.Forms.TextBox
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents ButtonAnnulla As System.Windows.Forms.Button
End Class
