<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Text3_Edit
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Text3_Edit))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFile_Salva = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFile_Esci = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextBoxRiga1 = New System.Windows.Forms.TextBox()
        Me.LabelRiga1 = New System.Windows.Forms.Label()
        Me.TextBoxRiga2 = New System.Windows.Forms.TextBox()
        Me.LabelRiga2 = New System.Windows.Forms.Label()
        Me.TextBoxRiga3 = New System.Windows.Forms.TextBox()
        Me.LabelRiga3 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButtonSalva = New System.Windows.Forms.ToolStripButton()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(699, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile_Salva, Me.ToolStripSeparator1, Me.mnuFile_Esci})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(35, 20)
        Me.mnuFile.Text = "File"
        '
        'mnuFile_Salva
        '
        Me.mnuFile_Salva.Name = "mnuFile_Salva"
        Me.mnuFile_Salva.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuFile_Salva.Size = New System.Drawing.Size(152, 22)
        Me.mnuFile_Salva.Text = "Salva"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(149, 6)
        '
        'mnuFile_Esci
        '
        Me.mnuFile_Esci.Name = "mnuFile_Esci"
        Me.mnuFile_Esci.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuFile_Esci.Size = New System.Drawing.Size(152, 22)
        Me.mnuFile_Esci.Text = "Esci"
        '
        'TextBoxRiga1
        '
        Me.TextBoxRiga1.Location = New System.Drawing.Point(10, 75)
        Me.TextBoxRiga1.MaxLength = 80
        Me.TextBoxRiga1.Name = "TextBoxRiga1"
        Me.TextBoxRiga1.Size = New System.Drawing.Size(677, 20)
        Me.TextBoxRiga1.TabIndex = 36
        '
        'LabelRiga1
        '
        Me.LabelRiga1.AutoSize = True
        Me.LabelRiga1.Location = New System.Drawing.Point(10, 59)
        Me.LabelRiga1.Name = "LabelRiga1"
        Me.LabelRiga1.Size = New System.Drawing.Size(35, 13)
        Me.LabelRiga1.TabIndex = 37
        Me.LabelRiga1.Text = "Riga1"
        '
        'TextBoxRiga2
        '
        Me.TextBoxRiga2.Location = New System.Drawing.Point(10, 115)
        Me.TextBoxRiga2.MaxLength = 80
        Me.TextBoxRiga2.Name = "TextBoxRiga2"
        Me.TextBoxRiga2.Size = New System.Drawing.Size(677, 20)
        Me.TextBoxRiga2.TabIndex = 38
        '
        'LabelRiga2
        '
        Me.LabelRiga2.AutoSize = True
        Me.LabelRiga2.Location = New System.Drawing.Point(10, 99)
        Me.LabelRiga2.Name = "LabelRiga2"
        Me.LabelRiga2.Size = New System.Drawing.Size(35, 13)
        Me.LabelRiga2.TabIndex = 39
        Me.LabelRiga2.Text = "Riga2"
        '
        'TextBoxRiga3
        '
        Me.TextBoxRiga3.Location = New System.Drawing.Point(10, 156)
        Me.TextBoxRiga3.MaxLength = 80
        Me.TextBoxRiga3.Name = "TextBoxRiga3"
        Me.TextBoxRiga3.Size = New System.Drawing.Size(677, 20)
        Me.TextBoxRiga3.TabIndex = 40
        '
        'LabelRiga3
        '
        Me.LabelRiga3.AutoSize = True
        Me.LabelRiga3.Location = New System.Drawing.Point(10, 140)
        Me.LabelRiga3.Name = "LabelRiga3"
        Me.LabelRiga3.Size = New System.Drawing.Size(35, 13)
        Me.LabelRiga3.TabIndex = 41
        Me.LabelRiga3.Text = "Riga3"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonSalva})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(699, 25)
        Me.ToolStrip1.TabIndex = 71
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButtonSalva
        '
        Me.ToolStripButtonSalva.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonSalva.Image = CType(resources.GetObject("ToolStripButtonSalva.Image"), System.Drawing.Image)
        Me.ToolStripButtonSalva.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonSalva.Name = "ToolStripButtonSalva"
        Me.ToolStripButtonSalva.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonSalva.Text = "Salva"
        '
        'Text3_Edit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(699, 196)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.TextBoxRiga3)
        Me.Controls.Add(Me.LabelRiga3)
        Me.Controls.Add(Me.TextBoxRiga2)
        Me.Controls.Add(Me.LabelRiga2)
        Me.Controls.Add(Me.TextBoxRiga1)
        Me.Controls.Add(Me.LabelRiga1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Text3_Edit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Text3_Edit"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFile_Salva As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFile_Esci As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBoxRiga1 As System.Windows.Forms.TextBox
    Friend WithEvents LabelRiga1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxRiga2 As System.Windows.Forms.TextBox
    Friend WithEvents LabelRiga2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxRiga3 As System.Windows.Forms.TextBox
    Friend WithEvents LabelRiga3 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButtonSalva As System.Windows.Forms.ToolStripButton
End Class
