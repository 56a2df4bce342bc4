<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ElencoLavoratori
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButtonSeleziona = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonAdd = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonApri = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonCriteri = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonCriteriReset = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripComboBoxCriteri = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripButtonCriteriSalva = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonCriteriElimina = New System.Windows.Forms.ToolStripButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.RadioButtonAttivi = New System.Windows.Forms.RadioButton
        Me.RadioButtonRimossi = New System.Windows.Forms.RadioButton
        Me.RadioButtonTutti = New System.Windows.Forms.RadioButton
        Me.LabelNome = New System.Windows.Forms.Label
        Me.TextBoxCerca = New System.Windows.Forms.TextBox
        Me.ButtonCerca = New System.Windows.Forms.Button
        Me.CheckBoxGiudizio = New System.Windows.Forms.CheckBox
        Me.CheckBoxOR = New System.Windows.Forms.CheckBox
        Me.LabelCriteri = New System.Windows.Forms.Label
        Me.TextBoxCriteri = New System.Windows.Forms.TextBox
        Me.LabelSelezionati = New System.Windows.Forms.Label
        Me.DataGridElenco = New System.Windows.Forms.DataGridView
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.DataGridElenco, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonSeleziona, Me.ToolStripButtonAdd, Me.ToolStripButtonApri, Me.ToolStripSeparator1, Me.ToolStripButtonCriteri, Me.ToolStripButtonCriteriReset, Me.ToolStripSeparator2, Me.ToolStripComboBoxCriteri, Me.ToolStripButtonCriteriSalva, Me.ToolStripButtonCriteriElimina})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(950, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStripButtonSeleziona.Name = "ToolStripButtonSeleziona"
        Me.ToolStripButtonSeleziona.Text = "Inverti selezione"
        Me.ToolStripButtonAdd.Name = "ToolStripButtonAdd"
        Me.ToolStripButtonAdd.Text = "Nuovo"
        Me.ToolStripButtonApri.Name = "ToolStripButtonApri"
        Me.ToolStripButtonApri.Text = "Apri elemento"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripButtonCriteri.Name = "ToolStripButtonCriteri"
        Me.ToolStripButtonCriteri.Text = "Selezione avanzata"
        Me.ToolStripButtonCriteriReset.Name = "ToolStripButtonCriteriReset"
        Me.ToolStripButtonCriteriReset.Text = "Annulla selezione"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripComboBoxCriteri.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ToolStripComboBoxCriteri.Name = "ToolStripComboBoxCriteri"
        Me.ToolStripComboBoxCriteri.Size = New System.Drawing.Size(100, 25)
        Me.ToolStripButtonCriteriSalva.Name = "ToolStripButtonCriteriSalva"
        Me.ToolStripButtonCriteriSalva.Text = "Salva criteri"
        Me.ToolStripButtonCriteriElimina.Name = "ToolStripButtonCriteriElimina"
        Me.ToolStripButtonCriteriElimina.Text = "Elimina criteri"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.RadioButtonAttivi)
        Me.Panel1.Controls.Add(Me.RadioButtonRimossi)
        Me.Panel1.Controls.Add(Me.RadioButtonTutti)
        Me.Panel1.Controls.Add(Me.LabelNome)
        Me.Panel1.Controls.Add(Me.TextBoxCerca)
        Me.Panel1.Controls.Add(Me.ButtonCerca)
        Me.Panel1.Controls.Add(Me.CheckBoxGiudizio)
        Me.Panel1.Controls.Add(Me.CheckBoxOR)
        Me.Panel1.Controls.Add(Me.LabelCriteri)
        Me.Panel1.Controls.Add(Me.TextBoxCriteri)
        Me.Panel1.Controls.Add(Me.LabelSelezionati)
        Me.Panel1.Controls.Add(Me.DataGridElenco)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 25)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(950, 448)
        Me.Panel1.TabIndex = 0
        '
        'RadioButtonAttivi, RadioButtonRimossi, RadioButtonTutti
        '
        Me.RadioButtonAttivi.AutoSize = True
        Me.RadioButtonAttivi.Checked = True
        Me.RadioButtonAttivi.Location = New System.Drawing.Point(15, 5)
        Me.RadioButtonAttivi.Name = "RadioButtonAttivi"
        Me.RadioButtonAttivi.TabIndex = 0
        Me.RadioButtonAttivi.TabStop = True
        Me.RadioButtonAttivi.Text = "Solo attivi"
        Me.RadioButtonRimossi.AutoSize = True
        Me.RadioButtonRimossi.Location = New System.Drawing.Point(120, 5)
        Me.RadioButtonRimossi.Name = "RadioButtonRimossi"
        Me.RadioButtonRimossi.TabIndex = 1
        Me.RadioButtonRimossi.Text = "Solo rimossi"
        Me.RadioButtonTutti.AutoSize = True
        Me.RadioButtonTutti.Location = New System.Drawing.Point(240, 5)
        Me.RadioButtonTutti.Name = "RadioButtonTutti"
        Me.RadioButtonTutti.TabIndex = 2
        Me.RadioButtonTutti.Text = "Tutti"
        '
        'LabelNome, TextBoxCerca, ButtonCerca
        '
        Me.LabelNome.AutoSize = True
        Me.LabelNome.Location = New System.Drawing.Point(12, 34)
        Me.LabelNome.Name = "LabelNome"
        Me.LabelNome.Text = "Nominativo"
        Me.TextBoxCerca.Location = New System.Drawing.Point(90, 31)
        Me.TextBoxCerca.Name = "TextBoxCerca"
        Me.TextBoxCerca.Size = New System.Drawing.Size(200, 20)
        Me.TextBoxCerca.TabIndex = 3
        Me.ButtonCerca.Location = New System.Drawing.Point(292, 30)
        Me.ButtonCerca.Name = "ButtonCerca"
        Me.ButtonCerca.Size = New System.Drawing.Size(60, 22)
        Me.ButtonCerca.TabIndex = 4
        Me.ButtonCerca.Text = "Cerca"
        '
        'CheckBoxGiudizio, CheckBoxOR
        '
        Me.CheckBoxGiudizio.AutoSize = True
        Me.CheckBoxGiudizio.Location = New System.Drawing.Point(370, 33)
        Me.CheckBoxGiudizio.Name = "CheckBoxGiudizio"
        Me.CheckBoxGiudizio.TabIndex = 5
        Me.CheckBoxGiudizio.Text = "Ultimo giudizio"
        Me.CheckBoxOR.AutoSize = True
        Me.CheckBoxOR.Location = New System.Drawing.Point(500, 33)
        Me.CheckBoxOR.Name = "CheckBoxOR"
        Me.CheckBoxOR.TabIndex = 6
        Me.CheckBoxOR.Text = "Basta un gruppo di criteri"
        '
        'LabelCriteri, TextBoxCriteri, LabelSelezionati
        '
        Me.LabelCriteri.AutoSize = True
        Me.LabelCriteri.Location = New System.Drawing.Point(12, 60)
        Me.LabelCriteri.Name = "LabelCriteri"
        Me.LabelCriteri.Text = "Criteri di selezione"
        Me.TextBoxCriteri.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxCriteri.Location = New System.Drawing.Point(12, 76)
        Me.TextBoxCriteri.Multiline = True
        Me.TextBoxCriteri.Name = "TextBoxCriteri"
        Me.TextBoxCriteri.ReadOnly = True
        Me.TextBoxCriteri.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxCriteri.Size = New System.Drawing.Size(922, 50)
        Me.TextBoxCriteri.TabIndex = 7
        Me.LabelSelezionati.AutoSize = True
        Me.LabelSelezionati.ForeColor = System.Drawing.Color.Blue
        Me.LabelSelezionati.Location = New System.Drawing.Point(12, 132)
        Me.LabelSelezionati.Name = "LabelSelezionati"
        Me.LabelSelezionati.Text = "Selezionati"
        '
        'DataGridElenco
        '
        Me.DataGridElenco.AllowUserToAddRows = False
        Me.DataGridElenco.AllowUserToDeleteRows = False
        Me.DataGridElenco.AllowUserToOrderColumns = True
        Me.DataGridElenco.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridElenco.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridElenco.Location = New System.Drawing.Point(0, 150)
        Me.DataGridElenco.Name = "DataGridElenco"
        Me.DataGridElenco.ReadOnly = True
        Me.DataGridElenco.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridElenco.Size = New System.Drawing.Size(946, 294)
        Me.DataGridElenco.TabIndex = 8
        '
        'ElencoLavoratori
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(950, 473)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "ElencoLavoratori"
        Me.Text = "Menu gestione Lavoratori"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DataGridElenco, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButtonSeleziona As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonApri As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonCriteri As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonCriteriReset As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripComboBoxCriteri As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripButtonCriteriSalva As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonCriteriElimina As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents RadioButtonAttivi As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonRimossi As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonTutti As System.Windows.Forms.RadioButton
    Friend WithEvents LabelNome As System.Windows.Forms.Label
    Friend WithEvents TextBoxCerca As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCerca As System.Windows.Forms.Button
    Friend WithEvents CheckBoxGiudizio As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxOR As System.Windows.Forms.CheckBox
    Friend WithEvents LabelCriteri As System.Windows.Forms.Label
    Friend WithEvents TextBoxCriteri As System.Windows.Forms.TextBox
    Friend WithEvents LabelSelezionati As System.Windows.Forms.Label
    Friend WithEvents DataGridElenco As System.Windows.Forms.DataGridView
End Class
