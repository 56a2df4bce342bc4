<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PR_Edit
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PR_Edit))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.mnuPR = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPR_NuovaVoce = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPR_EliminaVoce = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPR_TrasformaVoce = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPR_TrasformaIn_Ditta = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPR_TrasformaIn_Mansione = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPR_TrasformaIn_Rischio = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPR_TrasformaIn_Esame = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuPR_Esplora = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPR_Modifica = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPR_Modifica_Ditta = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPR_Modifica_Mansione = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPR_Modifica_Rischio = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPR_Modifica_Esame = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuPR_Esci = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButtonSalva = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonAnnulla = New System.Windows.Forms.ToolStripButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBoxFigli = New System.Windows.Forms.GroupBox
        Me.ButtonFigliAdd = New System.Windows.Forms.Button
        Me.ButtonFigliElimina = New System.Windows.Forms.Button
        Me.DataGridViewFigli = New System.Windows.Forms.DataGridView
        Me.GroupBoxPadri = New System.Windows.Forms.GroupBox
        Me.ButtonPadriAdd = New System.Windows.Forms.Button
        Me.ButtonPadriElimina = New System.Windows.Forms.Button
        Me.DataGridViewPadri = New System.Windows.Forms.DataGridView
        Me.GroupBoxDescrizione = New System.Windows.Forms.GroupBox
        Me.Label_Lingua5 = New System.Windows.Forms.Label
        Me.TextBox_Lingua5 = New System.Windows.Forms.TextBox
        Me.Label_Lingua4 = New System.Windows.Forms.Label
        Me.TextBox_Lingua4 = New System.Windows.Forms.TextBox
        Me.Label_Lingua3 = New System.Windows.Forms.Label
        Me.TextBox_Lingua3 = New System.Windows.Forms.TextBox
        Me.Label_Lingua2 = New System.Windows.Forms.Label
        Me.TextBox_Lingua2 = New System.Windows.Forms.TextBox
        Me.Label_Lingua1 = New System.Windows.Forms.Label
        Me.TextBox_Lingua1 = New System.Windows.Forms.TextBox
        Me.LabelTipoPR = New System.Windows.Forms.Label
        Me.ComboBoxTipoPR = New System.Windows.Forms.ComboBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBoxFigli.SuspendLayout()
        CType(Me.DataGridViewFigli, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxPadri.SuspendLayout()
        CType(Me.DataGridViewPadri, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxDescrizione.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPR})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(717, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuPR
        '
        Me.mnuPR.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPR_NuovaVoce, Me.mnuPR_EliminaVoce, Me.mnuPR_TrasformaVoce, Me.ToolStripSeparator1, Me.mnuPR_Esplora, Me.mnuPR_Modifica, Me.ToolStripSeparator2, Me.mnuPR_Esci})
        Me.mnuPR.Name = "mnuPR"
        Me.mnuPR.Size = New System.Drawing.Size(92, 20)
        Me.mnuPR.Text = "Profili di Rischio"
        '
        'mnuPR_NuovaVoce
        '
        Me.mnuPR_NuovaVoce.Name = "mnuPR_NuovaVoce"
        Me.mnuPR_NuovaVoce.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuPR_NuovaVoce.Size = New System.Drawing.Size(219, 22)
        Me.mnuPR_NuovaVoce.Text = "Inserisci nuova voce"
        '
        'mnuPR_EliminaVoce
        '
        Me.mnuPR_EliminaVoce.Name = "mnuPR_EliminaVoce"
        Me.mnuPR_EliminaVoce.Size = New System.Drawing.Size(219, 22)
        Me.mnuPR_EliminaVoce.Text = "Elimina voce"
        '
        'mnuPR_TrasformaVoce
        '
        Me.mnuPR_TrasformaVoce.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPR_TrasformaIn_Ditta, Me.mnuPR_TrasformaIn_Mansione, Me.mnuPR_TrasformaIn_Rischio, Me.mnuPR_TrasformaIn_Esame})
        Me.mnuPR_TrasformaVoce.Name = "mnuPR_TrasformaVoce"
        Me.mnuPR_TrasformaVoce.Size = New System.Drawing.Size(219, 22)
        Me.mnuPR_TrasformaVoce.Text = "Trasforma voce in"
        '
        'mnuPR_TrasformaIn_Ditta
        '
        Me.mnuPR_TrasformaIn_Ditta.Name = "mnuPR_TrasformaIn_Ditta"
        Me.mnuPR_TrasformaIn_Ditta.Size = New System.Drawing.Size(181, 22)
        Me.mnuPR_TrasformaIn_Ditta.Text = "Azienda/Reparto"
        '
        'mnuPR_TrasformaIn_Mansione
        '
        Me.mnuPR_TrasformaIn_Mansione.Name = "mnuPR_TrasformaIn_Mansione"
        Me.mnuPR_TrasformaIn_Mansione.Size = New System.Drawing.Size(181, 22)
        Me.mnuPR_TrasformaIn_Mansione.Text = "Lavorazione/Mansione"
        '
        'mnuPR_TrasformaIn_Rischio
        '
        Me.mnuPR_TrasformaIn_Rischio.Name = "mnuPR_TrasformaIn_Rischio"
        Me.mnuPR_TrasformaIn_Rischio.Size = New System.Drawing.Size(181, 22)
        Me.mnuPR_TrasformaIn_Rischio.Text = "Rischio"
        '
        'mnuPR_TrasformaIn_Esame
        '
        Me.mnuPR_TrasformaIn_Esame.Name = "mnuPR_TrasformaIn_Esame"
        Me.mnuPR_TrasformaIn_Esame.Size = New System.Drawing.Size(181, 22)
        Me.mnuPR_TrasformaIn_Esame.Text = "Esame"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(216, 6)
        '
        'mnuPR_Esplora
        '
        Me.mnuPR_Esplora.Name = "mnuPR_Esplora"
        Me.mnuPR_Esplora.Size = New System.Drawing.Size(219, 22)
        Me.mnuPR_Esplora.Text = "Esplora"
        '
        'mnuPR_Modifica
        '
        Me.mnuPR_Modifica.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPR_Modifica_Ditta, Me.mnuPR_Modifica_Mansione, Me.mnuPR_Modifica_Rischio, Me.mnuPR_Modifica_Esame})
        Me.mnuPR_Modifica.Name = "mnuPR_Modifica"
        Me.mnuPR_Modifica.Size = New System.Drawing.Size(219, 22)
        Me.mnuPR_Modifica.Text = "Modifica"
        '
        'mnuPR_Modifica_Ditta
        '
        Me.mnuPR_Modifica_Ditta.Name = "mnuPR_Modifica_Ditta"
        Me.mnuPR_Modifica_Ditta.Size = New System.Drawing.Size(181, 22)
        Me.mnuPR_Modifica_Ditta.Text = "Azienda/Reparto"
        '
        'mnuPR_Modifica_Mansione
        '
        Me.mnuPR_Modifica_Mansione.Name = "mnuPR_Modifica_Mansione"
        Me.mnuPR_Modifica_Mansione.Size = New System.Drawing.Size(181, 22)
        Me.mnuPR_Modifica_Mansione.Text = "Lavorazione/Mansione"
        '
        'mnuPR_Modifica_Rischio
        '
        Me.mnuPR_Modifica_Rischio.Name = "mnuPR_Modifica_Rischio"
        Me.mnuPR_Modifica_Rischio.Size = New System.Drawing.Size(181, 22)
        Me.mnuPR_Modifica_Rischio.Text = "Rischio"
        '
        'mnuPR_Modifica_Esame
        '
        Me.mnuPR_Modifica_Esame.Name = "mnuPR_Modifica_Esame"
        Me.mnuPR_Modifica_Esame.Size = New System.Drawing.Size(181, 22)
        Me.mnuPR_Modifica_Esame.Text = "Esame"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(216, 6)
        '
        'mnuPR_Esci
        '
        Me.mnuPR_Esci.Name = "mnuPR_Esci"
        Me.mnuPR_Esci.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuPR_Esci.Size = New System.Drawing.Size(219, 22)
        Me.mnuPR_Esci.Text = "Esci"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonSalva, Me.ToolStripButtonAnnulla})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(717, 25)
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
        'ToolStripButtonAnnulla
        '
        Me.ToolStripButtonAnnulla.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonAnnulla.Image = CType(resources.GetObject("ToolStripButtonAnnulla.Image"), System.Drawing.Image)
        Me.ToolStripButtonAnnulla.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonAnnulla.Name = "ToolStripButtonAnnulla"
        Me.ToolStripButtonAnnulla.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonAnnulla.Text = "Annulla"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = True
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.GroupBoxFigli)
        Me.Panel1.Controls.Add(Me.GroupBoxPadri)
        Me.Panel1.Controls.Add(Me.GroupBoxDescrizione)
        Me.Panel1.Controls.Add(Me.LabelTipoPR)
        Me.Panel1.Controls.Add(Me.ComboBoxTipoPR)
        Me.Panel1.Location = New System.Drawing.Point(0, 52)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(717, 621)
        Me.Panel1.TabIndex = 72
        '
        'GroupBoxFigli
        '
        Me.GroupBoxFigli.Controls.Add(Me.ButtonFigliAdd)
        Me.GroupBoxFigli.Controls.Add(Me.ButtonFigliElimina)
        Me.GroupBoxFigli.Controls.Add(Me.DataGridViewFigli)
        Me.GroupBoxFigli.Location = New System.Drawing.Point(4, 409)
        Me.GroupBoxFigli.Name = "GroupBoxFigli"
        Me.GroupBoxFigli.Size = New System.Drawing.Size(706, 205)
        Me.GroupBoxFigli.TabIndex = 75
        Me.GroupBoxFigli.TabStop = False
        Me.GroupBoxFigli.Text = "Figli"
        '
        'ButtonFigliAdd
        '
        Me.ButtonFigliAdd.Image = CType(resources.GetObject("ButtonFigliAdd.Image"), System.Drawing.Image)
        Me.ButtonFigliAdd.Location = New System.Drawing.Point(665, 19)
        Me.ButtonFigliAdd.Name = "ButtonFigliAdd"
        Me.ButtonFigliAdd.Size = New System.Drawing.Size(27, 23)
        Me.ButtonFigliAdd.TabIndex = 5
        Me.ButtonFigliAdd.UseVisualStyleBackColor = True
        '
        'ButtonFigliElimina
        '
        Me.ButtonFigliElimina.Image = CType(resources.GetObject("ButtonFigliElimina.Image"), System.Drawing.Image)
        Me.ButtonFigliElimina.Location = New System.Drawing.Point(665, 48)
        Me.ButtonFigliElimina.Name = "ButtonFigliElimina"
        Me.ButtonFigliElimina.Size = New System.Drawing.Size(27, 23)
        Me.ButtonFigliElimina.TabIndex = 6
        Me.ButtonFigliElimina.UseVisualStyleBackColor = True
        '
        'DataGridViewFigli
        '
        Me.DataGridViewFigli.AllowUserToAddRows = False
        Me.DataGridViewFigli.AllowUserToDeleteRows = False
        Me.DataGridViewFigli.AllowUserToOrderColumns = True
        Me.DataGridViewFigli.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridViewFigli.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewFigli.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewFigli.Location = New System.Drawing.Point(6, 19)
        Me.DataGridViewFigli.Name = "DataGridViewFigli"
        Me.DataGridViewFigli.ReadOnly = True
        Me.DataGridViewFigli.Size = New System.Drawing.Size(653, 180)
        Me.DataGridViewFigli.TabIndex = 4
        '
        'GroupBoxPadri
        '
        Me.GroupBoxPadri.Controls.Add(Me.ButtonPadriAdd)
        Me.GroupBoxPadri.Controls.Add(Me.ButtonPadriElimina)
        Me.GroupBoxPadri.Controls.Add(Me.DataGridViewPadri)
        Me.GroupBoxPadri.Location = New System.Drawing.Point(3, 196)
        Me.GroupBoxPadri.Name = "GroupBoxPadri"
        Me.GroupBoxPadri.Size = New System.Drawing.Size(706, 205)
        Me.GroupBoxPadri.TabIndex = 74
        Me.GroupBoxPadri.TabStop = False
        Me.GroupBoxPadri.Text = "Padri"
        '
        'ButtonPadriAdd
        '
        Me.ButtonPadriAdd.Image = CType(resources.GetObject("ButtonPadriAdd.Image"), System.Drawing.Image)
        Me.ButtonPadriAdd.Location = New System.Drawing.Point(665, 19)
        Me.ButtonPadriAdd.Name = "ButtonPadriAdd"
        Me.ButtonPadriAdd.Size = New System.Drawing.Size(27, 23)
        Me.ButtonPadriAdd.TabIndex = 5
        Me.ButtonPadriAdd.UseVisualStyleBackColor = True
        '
        'ButtonPadriElimina
        '
        Me.ButtonPadriElimina.Image = CType(resources.GetObject("ButtonPadriElimina.Image"), System.Drawing.Image)
        Me.ButtonPadriElimina.Location = New System.Drawing.Point(665, 48)
        Me.ButtonPadriElimina.Name = "ButtonPadriElimina"
        Me.ButtonPadriElimina.Size = New System.Drawing.Size(27, 23)
        Me.ButtonPadriElimina.TabIndex = 6
        Me.ButtonPadriElimina.UseVisualStyleBackColor = True
        '
        'DataGridViewPadri
        '
        Me.DataGridViewPadri.AllowUserToAddRows = False
        Me.DataGridViewPadri.AllowUserToDeleteRows = False
        Me.DataGridViewPadri.AllowUserToOrderColumns = True
        Me.DataGridViewPadri.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridViewPadri.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewPadri.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewPadri.Location = New System.Drawing.Point(6, 19)
        Me.DataGridViewPadri.Name = "DataGridViewPadri"
        Me.DataGridViewPadri.ReadOnly = True
        Me.DataGridViewPadri.Size = New System.Drawing.Size(653, 180)
        Me.DataGridViewPadri.TabIndex = 4
        '
        'GroupBoxDescrizione
        '
        Me.GroupBoxDescrizione.Controls.Add(Me.Label_Lingua5)
        Me.GroupBoxDescrizione.Controls.Add(Me.TextBox_Lingua5)
        Me.GroupBoxDescrizione.Controls.Add(Me.Label_Lingua4)
        Me.GroupBoxDescrizione.Controls.Add(Me.TextBox_Lingua4)
        Me.GroupBoxDescrizione.Controls.Add(Me.Label_Lingua3)
        Me.GroupBoxDescrizione.Controls.Add(Me.TextBox_Lingua3)
        Me.GroupBoxDescrizione.Controls.Add(Me.Label_Lingua2)
        Me.GroupBoxDescrizione.Controls.Add(Me.TextBox_Lingua2)
        Me.GroupBoxDescrizione.Controls.Add(Me.Label_Lingua1)
        Me.GroupBoxDescrizione.Controls.Add(Me.TextBox_Lingua1)
        Me.GroupBoxDescrizione.Location = New System.Drawing.Point(3, 32)
        Me.GroupBoxDescrizione.Name = "GroupBoxDescrizione"
        Me.GroupBoxDescrizione.Size = New System.Drawing.Size(706, 158)
        Me.GroupBoxDescrizione.TabIndex = 73
        Me.GroupBoxDescrizione.TabStop = False
        '
        'Label_Lingua5
        '
        Me.Label_Lingua5.AutoSize = True
        Me.Label_Lingua5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_Lingua5.Location = New System.Drawing.Point(12, 126)
        Me.Label_Lingua5.Name = "Label_Lingua5"
        Me.Label_Lingua5.Size = New System.Drawing.Size(48, 13)
        Me.Label_Lingua5.TabIndex = 138
        Me.Label_Lingua5.Text = "Lingua 5"
        '
        'TextBox_Lingua5
        '
        Me.TextBox_Lingua5.Location = New System.Drawing.Point(188, 123)
        Me.TextBox_Lingua5.MaxLength = 50
        Me.TextBox_Lingua5.Name = "TextBox_Lingua5"
        Me.TextBox_Lingua5.Size = New System.Drawing.Size(504, 20)
        Me.TextBox_Lingua5.TabIndex = 137
        '
        'Label_Lingua4
        '
        Me.Label_Lingua4.AutoSize = True
        Me.Label_Lingua4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_Lingua4.Location = New System.Drawing.Point(12, 100)
        Me.Label_Lingua4.Name = "Label_Lingua4"
        Me.Label_Lingua4.Size = New System.Drawing.Size(48, 13)
        Me.Label_Lingua4.TabIndex = 136
        Me.Label_Lingua4.Text = "Lingua 4"
        '
        'TextBox_Lingua4
        '
        Me.TextBox_Lingua4.Location = New System.Drawing.Point(188, 97)
        Me.TextBox_Lingua4.MaxLength = 50
        Me.TextBox_Lingua4.Name = "TextBox_Lingua4"
        Me.TextBox_Lingua4.Size = New System.Drawing.Size(504, 20)
        Me.TextBox_Lingua4.TabIndex = 135
        '
        'Label_Lingua3
        '
        Me.Label_Lingua3.AutoSize = True
        Me.Label_Lingua3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_Lingua3.Location = New System.Drawing.Point(12, 74)
        Me.Label_Lingua3.Name = "Label_Lingua3"
        Me.Label_Lingua3.Size = New System.Drawing.Size(48, 13)
        Me.Label_Lingua3.TabIndex = 134
        Me.Label_Lingua3.Text = "Lingua 3"
        '
        'TextBox_Lingua3
        '
        Me.TextBox_Lingua3.Location = New System.Drawing.Point(188, 71)
        Me.TextBox_Lingua3.MaxLength = 50
        Me.TextBox_Lingua3.Name = "TextBox_Lingua3"
        Me.TextBox_Lingua3.Size = New System.Drawing.Size(504, 20)
        Me.TextBox_Lingua3.TabIndex = 133
        '
        'Label_Lingua2
        '
        Me.Label_Lingua2.AutoSize = True
        Me.Label_Lingua2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_Lingua2.Location = New System.Drawing.Point(12, 48)
        Me.Label_Lingua2.Name = "Label_Lingua2"
        Me.Label_Lingua2.Size = New System.Drawing.Size(48, 13)
        Me.Label_Lingua2.TabIndex = 132
        Me.Label_Lingua2.Text = "Lingua 2"
        '
        'TextBox_Lingua2
        '
        Me.TextBox_Lingua2.Location = New System.Drawing.Point(188, 45)
        Me.TextBox_Lingua2.MaxLength = 50
        Me.TextBox_Lingua2.Name = "TextBox_Lingua2"
        Me.TextBox_Lingua2.Size = New System.Drawing.Size(504, 20)
        Me.TextBox_Lingua2.TabIndex = 131
        '
        'Label_Lingua1
        '
        Me.Label_Lingua1.AutoSize = True
        Me.Label_Lingua1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_Lingua1.Location = New System.Drawing.Point(12, 22)
        Me.Label_Lingua1.Name = "Label_Lingua1"
        Me.Label_Lingua1.Size = New System.Drawing.Size(48, 13)
        Me.Label_Lingua1.TabIndex = 130
        Me.Label_Lingua1.Text = "Lingua 1"
        '
        'TextBox_Lingua1
        '
        Me.TextBox_Lingua1.Location = New System.Drawing.Point(188, 19)
        Me.TextBox_Lingua1.MaxLength = 50
        Me.TextBox_Lingua1.Name = "TextBox_Lingua1"
        Me.TextBox_Lingua1.Size = New System.Drawing.Size(504, 20)
        Me.TextBox_Lingua1.TabIndex = 129
        '
        'LabelTipoPR
        '
        Me.LabelTipoPR.AutoSize = True
        Me.LabelTipoPR.Location = New System.Drawing.Point(3, 6)
        Me.LabelTipoPR.Name = "LabelTipoPR"
        Me.LabelTipoPR.Size = New System.Drawing.Size(46, 13)
        Me.LabelTipoPR.TabIndex = 72
        Me.LabelTipoPR.Text = "Tipo PR"
        '
        'ComboBoxTipoPR
        '
        Me.ComboBoxTipoPR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxTipoPR.FormattingEnabled = True
        Me.ComboBoxTipoPR.Location = New System.Drawing.Point(194, 6)
        Me.ComboBoxTipoPR.Name = "ComboBoxTipoPR"
        Me.ComboBoxTipoPR.Size = New System.Drawing.Size(405, 21)
        Me.ComboBoxTipoPR.TabIndex = 71
        '
        'PR_Edit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(717, 673)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "PR_Edit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Profili di Rischio"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBoxFigli.ResumeLayout(False)
        CType(Me.DataGridViewFigli, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxPadri.ResumeLayout(False)
        CType(Me.DataGridViewPadri, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxDescrizione.ResumeLayout(False)
        Me.GroupBoxDescrizione.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuPR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPR_NuovaVoce As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuPR_Esci As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButtonSalva As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuPR_EliminaVoce As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPR_TrasformaVoce As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPR_Esplora As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPR_Modifica As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuPR_TrasformaIn_Ditta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPR_TrasformaIn_Mansione As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPR_TrasformaIn_Rischio As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPR_TrasformaIn_Esame As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPR_Modifica_Ditta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPR_Modifica_Mansione As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPR_Modifica_Rischio As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPR_Modifica_Esame As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LabelTipoPR As System.Windows.Forms.Label
    Friend WithEvents ComboBoxTipoPR As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBoxDescrizione As System.Windows.Forms.GroupBox
    Friend WithEvents Label_Lingua3 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Lingua3 As System.Windows.Forms.TextBox
    Friend WithEvents Label_Lingua2 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Lingua2 As System.Windows.Forms.TextBox
    Friend WithEvents Label_Lingua1 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Lingua1 As System.Windows.Forms.TextBox
    Friend WithEvents Label_Lingua5 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Lingua5 As System.Windows.Forms.TextBox
    Friend WithEvents Label_Lingua4 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Lingua4 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxPadri As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridViewPadri As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBoxFigli As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonFigliAdd As System.Windows.Forms.Button
    Friend WithEvents ButtonFigliElimina As System.Windows.Forms.Button
    Friend WithEvents DataGridViewFigli As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonPadriAdd As System.Windows.Forms.Button
    Friend WithEvents ButtonPadriElimina As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripButtonAnnulla As System.Windows.Forms.ToolStripButton
End Class
