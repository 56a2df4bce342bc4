<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UtenteEdit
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UtenteEdit))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuUtente = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtente_Salva = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuUtente_Esci = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextBoxLoginName = New System.Windows.Forms.TextBox()
        Me.LabelLoginName = New System.Windows.Forms.Label()
        Me.TextBoxCognome = New System.Windows.Forms.TextBox()
        Me.LabelCognome = New System.Windows.Forms.Label()
        Me.TextBoxNome = New System.Windows.Forms.TextBox()
        Me.LabelNome = New System.Windows.Forms.Label()
        Me.TextBoxCF = New System.Windows.Forms.TextBox()
        Me.LabelCF = New System.Windows.Forms.Label()
        Me.TextBoxTimbro1 = New System.Windows.Forms.TextBox()
        Me.LabelTimbro = New System.Windows.Forms.Label()
        Me.TextBoxTimbro2 = New System.Windows.Forms.TextBox()
        Me.LabelTipo = New System.Windows.Forms.Label()
        Me.ComboBoxTipo = New System.Windows.Forms.ComboBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButtonSalva = New System.Windows.Forms.ToolStripButton()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUtente})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(317, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuUtente
        '
        Me.mnuUtente.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUtente_Salva, Me.ToolStripSeparator1, Me.mnuUtente_Esci})
        Me.mnuUtente.Name = "mnuUtente"
        Me.mnuUtente.Size = New System.Drawing.Size(52, 20)
        Me.mnuUtente.Text = "Utente"
        '
        'mnuUtente_Salva
        '
        Me.mnuUtente_Salva.Name = "mnuUtente_Salva"
        Me.mnuUtente_Salva.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuUtente_Salva.Size = New System.Drawing.Size(152, 22)
        Me.mnuUtente_Salva.Text = "Salva"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(149, 6)
        '
        'mnuUtente_Esci
        '
        Me.mnuUtente_Esci.Name = "mnuUtente_Esci"
        Me.mnuUtente_Esci.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuUtente_Esci.Size = New System.Drawing.Size(152, 22)
        Me.mnuUtente_Esci.Text = "Esci"
        '
        'TextBoxLoginName
        '
        Me.TextBoxLoginName.Location = New System.Drawing.Point(10, 75)
        Me.TextBoxLoginName.MaxLength = 16
        Me.TextBoxLoginName.Name = "TextBoxLoginName"
        Me.TextBoxLoginName.Size = New System.Drawing.Size(272, 20)
        Me.TextBoxLoginName.TabIndex = 36
        '
        'LabelLoginName
        '
        Me.LabelLoginName.AutoSize = True
        Me.LabelLoginName.Location = New System.Drawing.Point(10, 59)
        Me.LabelLoginName.Name = "LabelLoginName"
        Me.LabelLoginName.Size = New System.Drawing.Size(58, 13)
        Me.LabelLoginName.TabIndex = 37
        Me.LabelLoginName.Text = "User name"
        '
        'TextBoxCognome
        '
        Me.TextBoxCognome.Location = New System.Drawing.Point(10, 115)
        Me.TextBoxCognome.MaxLength = 25
        Me.TextBoxCognome.Name = "TextBoxCognome"
        Me.TextBoxCognome.Size = New System.Drawing.Size(272, 20)
        Me.TextBoxCognome.TabIndex = 38
        '
        'LabelCognome
        '
        Me.LabelCognome.AutoSize = True
        Me.LabelCognome.Location = New System.Drawing.Point(10, 99)
        Me.LabelCognome.Name = "LabelCognome"
        Me.LabelCognome.Size = New System.Drawing.Size(52, 13)
        Me.LabelCognome.TabIndex = 39
        Me.LabelCognome.Text = "Cognome"
        '
        'TextBoxNome
        '
        Me.TextBoxNome.Location = New System.Drawing.Point(10, 156)
        Me.TextBoxNome.MaxLength = 25
        Me.TextBoxNome.Name = "TextBoxNome"
        Me.TextBoxNome.Size = New System.Drawing.Size(272, 20)
        Me.TextBoxNome.TabIndex = 40
        '
        'LabelNome
        '
        Me.LabelNome.AutoSize = True
        Me.LabelNome.Location = New System.Drawing.Point(10, 140)
        Me.LabelNome.Name = "LabelNome"
        Me.LabelNome.Size = New System.Drawing.Size(35, 13)
        Me.LabelNome.TabIndex = 41
        Me.LabelNome.Text = "Nome"
        '
        'TextBoxCF
        '
        Me.TextBoxCF.Location = New System.Drawing.Point(10, 196)
        Me.TextBoxCF.MaxLength = 16
        Me.TextBoxCF.Name = "TextBoxCF"
        Me.TextBoxCF.Size = New System.Drawing.Size(272, 20)
        Me.TextBoxCF.TabIndex = 42
        '
        'LabelCF
        '
        Me.LabelCF.AutoSize = True
        Me.LabelCF.Location = New System.Drawing.Point(10, 180)
        Me.LabelCF.Name = "LabelCF"
        Me.LabelCF.Size = New System.Drawing.Size(73, 13)
        Me.LabelCF.TabIndex = 43
        Me.LabelCF.Text = "Codice fiscale"
        '
        'TextBoxTimbro1
        '
        Me.TextBoxTimbro1.Location = New System.Drawing.Point(10, 235)
        Me.TextBoxTimbro1.MaxLength = 50
        Me.TextBoxTimbro1.Name = "TextBoxTimbro1"
        Me.TextBoxTimbro1.Size = New System.Drawing.Size(272, 20)
        Me.TextBoxTimbro1.TabIndex = 44
        '
        'LabelTimbro
        '
        Me.LabelTimbro.AutoSize = True
        Me.LabelTimbro.Location = New System.Drawing.Point(10, 219)
        Me.LabelTimbro.Name = "LabelTimbro"
        Me.LabelTimbro.Size = New System.Drawing.Size(39, 13)
        Me.LabelTimbro.TabIndex = 45
        Me.LabelTimbro.Text = "Timbro"
        '
        'TextBoxTimbro2
        '
        Me.TextBoxTimbro2.Location = New System.Drawing.Point(10, 261)
        Me.TextBoxTimbro2.MaxLength = 50
        Me.TextBoxTimbro2.Name = "TextBoxTimbro2"
        Me.TextBoxTimbro2.Size = New System.Drawing.Size(272, 20)
        Me.TextBoxTimbro2.TabIndex = 46
        '
        'LabelTipo
        '
        Me.LabelTipo.AutoSize = True
        Me.LabelTipo.Location = New System.Drawing.Point(10, 287)
        Me.LabelTipo.Name = "LabelTipo"
        Me.LabelTipo.Size = New System.Drawing.Size(61, 13)
        Me.LabelTipo.TabIndex = 70
        Me.LabelTipo.Text = "Tipo utente"
        '
        'ComboBoxTipo
        '
        Me.ComboBoxTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxTipo.FormattingEnabled = True
        Me.ComboBoxTipo.Location = New System.Drawing.Point(10, 303)
        Me.ComboBoxTipo.Name = "ComboBoxTipo"
        Me.ComboBoxTipo.Size = New System.Drawing.Size(272, 21)
        Me.ComboBoxTipo.TabIndex = 69
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonSalva})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(317, 25)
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
        'UtenteEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(317, 333)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.LabelTipo)
        Me.Controls.Add(Me.ComboBoxTipo)
        Me.Controls.Add(Me.TextBoxTimbro2)
        Me.Controls.Add(Me.TextBoxTimbro1)
        Me.Controls.Add(Me.LabelTimbro)
        Me.Controls.Add(Me.TextBoxCF)
        Me.Controls.Add(Me.LabelCF)
        Me.Controls.Add(Me.TextBoxNome)
        Me.Controls.Add(Me.LabelNome)
        Me.Controls.Add(Me.TextBoxCognome)
        Me.Controls.Add(Me.LabelCognome)
        Me.Controls.Add(Me.TextBoxLoginName)
        Me.Controls.Add(Me.LabelLoginName)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "UtenteEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Utente"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuUtente As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUtente_Salva As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuUtente_Esci As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBoxLoginName As System.Windows.Forms.TextBox
    Friend WithEvents LabelLoginName As System.Windows.Forms.Label
    Friend WithEvents TextBoxCognome As System.Windows.Forms.TextBox
    Friend WithEvents LabelCognome As System.Windows.Forms.Label
    Friend WithEvents TextBoxNome As System.Windows.Forms.TextBox
    Friend WithEvents LabelNome As System.Windows.Forms.Label
    Friend WithEvents TextBoxCF As System.Windows.Forms.TextBox
    Friend WithEvents LabelCF As System.Windows.Forms.Label
    Friend WithEvents TextBoxTimbro1 As System.Windows.Forms.TextBox
    Friend WithEvents LabelTimbro As System.Windows.Forms.Label
    Friend WithEvents TextBoxTimbro2 As System.Windows.Forms.TextBox
    Friend WithEvents LabelTipo As System.Windows.Forms.Label
    Friend WithEvents ComboBoxTipo As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButtonSalva As System.Windows.Forms.ToolStripButton
End Class
