<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConnessioneEdit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ConnessioneEdit))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.mnuConnessione = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuConnessione_Salva = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuConnessione_Annulla = New System.Windows.Forms.ToolStripMenuItem
        Me.TextBoxDataSource = New System.Windows.Forms.TextBox
        Me.LabelDataSource = New System.Windows.Forms.Label
        Me.TextBoxUserID = New System.Windows.Forms.TextBox
        Me.LabelUserID = New System.Windows.Forms.Label
        Me.TextBoxPassword = New System.Windows.Forms.TextBox
        Me.LabelPassword = New System.Windows.Forms.Label
        Me.LabelTipo = New System.Windows.Forms.Label
        Me.ComboBoxTipo = New System.Windows.Forms.ComboBox
        Me.TextBoxDescrizione = New System.Windows.Forms.TextBox
        Me.LabelDescrizione = New System.Windows.Forms.Label
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButtonSalva = New System.Windows.Forms.ToolStripButton
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        'MenuStrip1
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuConnessione})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(394, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        'mnuConnessione
        Me.mnuConnessione.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuConnessione_Salva, Me.mnuConnessione_Annulla})
        Me.mnuConnessione.Name = "mnuConnessione"
        Me.mnuConnessione.Size = New System.Drawing.Size(80, 20)
        Me.mnuConnessione.Text = "Connessione"
        'mnuConnessione_Salva
        Me.mnuConnessione_Salva.Name = "mnuConnessione_Salva"
        Me.mnuConnessione_Salva.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuConnessione_Salva.Size = New System.Drawing.Size(152, 22)
        Me.mnuConnessione_Salva.Text = "Salva"
        'mnuConnessione_Annulla
        Me.mnuConnessione_Annulla.Name = "mnuConnessione_Annulla"
        Me.mnuConnessione_Annulla.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuConnessione_Annulla.Size = New System.Drawing.Size(152, 22)
        Me.mnuConnessione_Annulla.Text = "Esci"
        'TextBoxDataSource
        Me.TextBoxDataSource.Location = New System.Drawing.Point(12, 154)
        Me.TextBoxDataSource.MaxLength = 100
        Me.TextBoxDataSource.Name = "TextBoxDataSource"
        Me.TextBoxDataSource.Size = New System.Drawing.Size(367, 20)
        Me.TextBoxDataSource.TabIndex = 2
        'LabelDataSource
        Me.LabelDataSource.AutoSize = True
        Me.LabelDataSource.Location = New System.Drawing.Point(12, 138)
        Me.LabelDataSource.Name = "LabelDataSource"
        Me.LabelDataSource.Size = New System.Drawing.Size(65, 13)
        Me.LabelDataSource.TabIndex = 37
        Me.LabelDataSource.Text = "Data source"
        'TextBoxUserID
        Me.TextBoxUserID.Location = New System.Drawing.Point(12, 193)
        Me.TextBoxUserID.MaxLength = 50
        Me.TextBoxUserID.Name = "TextBoxUserID"
        Me.TextBoxUserID.Size = New System.Drawing.Size(367, 20)
        Me.TextBoxUserID.TabIndex = 3
        'LabelUserID
        Me.LabelUserID.AutoSize = True
        Me.LabelUserID.Location = New System.Drawing.Point(12, 177)
        Me.LabelUserID.Name = "LabelUserID"
        Me.LabelUserID.Size = New System.Drawing.Size(43, 13)
        Me.LabelUserID.TabIndex = 39
        Me.LabelUserID.Text = "User ID"
        'TextBoxPassword
        Me.TextBoxPassword.Location = New System.Drawing.Point(12, 232)
        Me.TextBoxPassword.MaxLength = 50
        Me.TextBoxPassword.Name = "TextBoxPassword"
        Me.TextBoxPassword.Size = New System.Drawing.Size(367, 20)
        Me.TextBoxPassword.TabIndex = 4
        'LabelPassword
        Me.LabelPassword.AutoSize = True
        Me.LabelPassword.Location = New System.Drawing.Point(12, 216)
        Me.LabelPassword.Name = "LabelPassword"
        Me.LabelPassword.Size = New System.Drawing.Size(53, 13)
        Me.LabelPassword.TabIndex = 41
        Me.LabelPassword.Text = "Password"
        'LabelTipo
        Me.LabelTipo.AutoSize = True
        Me.LabelTipo.Location = New System.Drawing.Point(12, 98)
        Me.LabelTipo.Name = "LabelTipo"
        Me.LabelTipo.Size = New System.Drawing.Size(75, 13)
        Me.LabelTipo.TabIndex = 70
        Me.LabelTipo.Text = "Tipo database"
        'ComboBoxTipo
        Me.ComboBoxTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxTipo.FormattingEnabled = True
        Me.ComboBoxTipo.Location = New System.Drawing.Point(12, 114)
        Me.ComboBoxTipo.Name = "ComboBoxTipo"
        Me.ComboBoxTipo.Size = New System.Drawing.Size(367, 21)
        Me.ComboBoxTipo.TabIndex = 1
        'TextBoxDescrizione
        Me.TextBoxDescrizione.Location = New System.Drawing.Point(12, 75)
        Me.TextBoxDescrizione.MaxLength = 100
        Me.TextBoxDescrizione.Name = "TextBoxDescrizione"
        Me.TextBoxDescrizione.Size = New System.Drawing.Size(367, 20)
        Me.TextBoxDescrizione.TabIndex = 0
        'LabelDescrizione
        Me.LabelDescrizione.AutoSize = True
        Me.LabelDescrizione.Location = New System.Drawing.Point(12, 59)
        Me.LabelDescrizione.Name = "LabelDescrizione"
        Me.LabelDescrizione.Size = New System.Drawing.Size(62, 13)
        Me.LabelDescrizione.TabIndex = 72
        Me.LabelDescrizione.Text = "Descrizione"
        'ToolStrip1
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonSalva})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(394, 25)
        Me.ToolStrip1.TabIndex = 73
        Me.ToolStrip1.Text = "ToolStrip1"
        'ToolStripButtonSalva
        Me.ToolStripButtonSalva.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonSalva.Image = CType(resources.GetObject("ToolStripButtonSalva.Image"), System.Drawing.Image)
        Me.ToolStripButtonSalva.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonSalva.Name = "ToolStripButtonSalva"
        Me.ToolStripButtonSalva.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonSalva.Text = "Salva"
        'ConnessioneEdit
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(394, 266)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.TextBoxDescrizione)
        Me.Controls.Add(Me.LabelDescrizione)
        Me.Controls.Add(Me.LabelTipo)
        Me.Controls.Add(Me.ComboBoxTipo)
        Me.Controls.Add(Me.TextBoxPassword)
        Me.Controls.Add(Me.LabelPassword)
        Me.Controls.Add(Me.TextBoxUserID)
        Me.Controls.Add(Me.LabelUserID)
        Me.Controls.Add(Me.TextBoxDataSource)
        Me.Controls.Add(Me.LabelDataSource)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ConnessioneEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Connessione"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuConnessione As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuConnessione_Salva As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuConnessione_Annulla As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBoxDataSource As System.Windows.Forms.TextBox
    Friend WithEvents LabelDataSource As System.Windows.Forms.Label
    Friend WithEvents TextBoxUserID As System.Windows.Forms.TextBox
    Friend WithEvents LabelUserID As System.Windows.Forms.Label
    Friend WithEvents TextBoxPassword As System.Windows.Forms.TextBox
    Friend WithEvents LabelPassword As System.Windows.Forms.Label
    Friend WithEvents LabelTipo As System.Windows.Forms.Label
    Friend WithEvents ComboBoxTipo As System.Windows.Forms.ComboBox
    Friend WithEvents TextBoxDescrizione As System.Windows.Forms.TextBox
    Friend WithEvents LabelDescrizione As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButtonSalva As System.Windows.Forms.ToolStripButton
End Class
