<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class L_AnamFam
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.mnuDocumento = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDocumento_Nuovo = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDocumento_Modifica = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuDocumento_ApriLavoratore = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuDocumento_Rimuovi = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDocumento_Ripristina = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuDocumento_Esci = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuControllo = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.AggiornaToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.PrecedenteToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.SuccessivoToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.SalvaToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.SalvaEsciToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.AnnullaToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ResetToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.CheckBoxEredopatie = New System.Windows.Forms.CheckBox
        Me.LabelPatologia1 = New System.Windows.Forms.Label
        Me.LabelPatologia2 = New System.Windows.Forms.Label
        Me.LabelEtaDecesso = New System.Windows.Forms.Label
        Me.LabelCausaDecesso = New System.Windows.Forms.Label
        Me.LabelPadre = New System.Windows.Forms.Label
        Me.ComboBoxPadre_Patologia1 = New System.Windows.Forms.ComboBox
        Me.ComboBoxPadre_Patologia2 = New System.Windows.Forms.ComboBox
        Me.TextBoxPadre_EtaDecesso = New System.Windows.Forms.TextBox
        Me.ComboBoxPadre_CausaDecesso = New System.Windows.Forms.ComboBox
        Me.LabelMadre = New System.Windows.Forms.Label
        Me.ComboBoxMadre_Patologia1 = New System.Windows.Forms.ComboBox
        Me.ComboBoxMadre_Patologia2 = New System.Windows.Forms.ComboBox
        Me.TextBoxMadre_EtaDecesso = New System.Windows.Forms.TextBox
        Me.ComboBoxMadre_CausaDecesso = New System.Windows.Forms.ComboBox
        Me.LabelCollaterali = New System.Windows.Forms.Label
        Me.TextBoxCollaterale1 = New System.Windows.Forms.TextBox
        Me.ComboBoxCollaterale1_Patologia1 = New System.Windows.Forms.ComboBox
        Me.ComboBoxCollaterale1_Patologia2 = New System.Windows.Forms.ComboBox
        Me.TextBoxCollaterale2 = New System.Windows.Forms.TextBox
        Me.ComboBoxCollaterale2_Patologia1 = New System.Windows.Forms.ComboBox
        Me.ComboBoxCollaterale2_Patologia2 = New System.Windows.Forms.ComboBox
        Me.TextBoxCollaterale3 = New System.Windows.Forms.TextBox
        Me.ComboBoxCollaterale3_Patologia1 = New System.Windows.Forms.ComboBox
        Me.ComboBoxCollaterale3_Patologia2 = New System.Windows.Forms.ComboBox
        Me.TextBoxCollaterale4 = New System.Windows.Forms.TextBox
        Me.ComboBoxCollaterale4_Patologia1 = New System.Windows.Forms.ComboBox
        Me.ComboBoxCollaterale4_Patologia2 = New System.Windows.Forms.ComboBox
        Me.LabelCommenti = New System.Windows.Forms.Label
        Me.TextBoxCommenti = New System.Windows.Forms.TextBox
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDocumento, Me.mnuControllo})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(665, 24)
        Me.MenuStrip1.TabIndex = 7
        '
        'mnuDocumento
        '
        Me.mnuDocumento.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDocumento_Nuovo, Me.mnuDocumento_Modifica, Me.ToolStripSeparator3, Me.mnuDocumento_ApriLavoratore, Me.ToolStripSeparator4, Me.mnuDocumento_Rimuovi, Me.mnuDocumento_Ripristina, Me.ToolStripSeparator1, Me.mnuDocumento_Esci})
        Me.mnuDocumento.Name = "mnuDocumento"
        Me.mnuDocumento.Text = "Documento"
        Me.mnuDocumento_Nuovo.Name = "mnuDocumento_Nuovo"
        Me.mnuDocumento_Nuovo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuDocumento_Nuovo.Text = "Nuovo"
        Me.mnuDocumento_Modifica.Name = "mnuDocumento_Modifica"
        Me.mnuDocumento_Modifica.Text = "Modifica"
        Me.mnuDocumento_ApriLavoratore.Name = "mnuDocumento_ApriLavoratore"
        Me.mnuDocumento_ApriLavoratore.Text = "Apri Lavoratore"
        Me.mnuDocumento_Rimuovi.Name = "mnuDocumento_Rimuovi"
        Me.mnuDocumento_Rimuovi.Text = "Rimuovi"
        Me.mnuDocumento_Ripristina.Name = "mnuDocumento_Ripristina"
        Me.mnuDocumento_Ripristina.Text = "Ripristina"
        Me.mnuDocumento_Esci.Name = "mnuDocumento_Esci"
        Me.mnuDocumento_Esci.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuDocumento_Esci.Text = "Esci"
        Me.mnuControllo.Name = "mnuControllo"
        Me.mnuControllo.Text = "Controllo"
        '
        'ToolStrip1: no images, the buttons show their text
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AggiornaToolStripButton, Me.ToolStripSeparator2, Me.PrecedenteToolStripButton, Me.SuccessivoToolStripButton, Me.ToolStripSeparator5, Me.SalvaToolStripButton, Me.SalvaEsciToolStripButton, Me.AnnullaToolStripButton, Me.ResetToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(665, 25)
        Me.ToolStrip1.TabIndex = 8
        Me.AggiornaToolStripButton.Name = "AggiornaToolStripButton"
        Me.AggiornaToolStripButton.Text = "Aggiorna"
        Me.PrecedenteToolStripButton.Name = "PrecedenteToolStripButton"
        Me.PrecedenteToolStripButton.Text = "Precedente"
        Me.SuccessivoToolStripButton.Name = "SuccessivoToolStripButton"
        Me.SuccessivoToolStripButton.Text = "Successivo"
        Me.SalvaToolStripButton.Name = "SalvaToolStripButton"
        Me.SalvaToolStripButton.Text = "Salva"
        Me.SalvaEsciToolStripButton.Name = "SalvaEsciToolStripButton"
        Me.SalvaEsciToolStripButton.Text = "Salva + Esci"
        Me.AnnullaToolStripButton.Name = "AnnullaToolStripButton"
        Me.AnnullaToolStripButton.Text = "Annulla"
        Me.ResetToolStripButton.Name = "ResetToolStripButton"
        Me.ResetToolStripButton.Text = "Reset"
        '
        'MenuStrip2
        '
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.TabIndex = 9
        Me.MenuStrip2.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = True
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.CheckBoxEredopatie)
        Me.Panel1.Controls.Add(Me.LabelPatologia1)
        Me.Panel1.Controls.Add(Me.LabelPatologia2)
        Me.Panel1.Controls.Add(Me.LabelEtaDecesso)
        Me.Panel1.Controls.Add(Me.LabelCausaDecesso)
        Me.Panel1.Controls.Add(Me.LabelPadre)
        Me.Panel1.Controls.Add(Me.ComboBoxPadre_Patologia1)
        Me.Panel1.Controls.Add(Me.ComboBoxPadre_Patologia2)
        Me.Panel1.Controls.Add(Me.TextBoxPadre_EtaDecesso)
        Me.Panel1.Controls.Add(Me.ComboBoxPadre_CausaDecesso)
        Me.Panel1.Controls.Add(Me.LabelMadre)
        Me.Panel1.Controls.Add(Me.ComboBoxMadre_Patologia1)
        Me.Panel1.Controls.Add(Me.ComboBoxMadre_Patologia2)
        Me.Panel1.Controls.Add(Me.TextBoxMadre_EtaDecesso)
        Me.Panel1.Controls.Add(Me.ComboBoxMadre_CausaDecesso)
        Me.Panel1.Controls.Add(Me.LabelCollaterali)
        Me.Panel1.Controls.Add(Me.TextBoxCollaterale1)
        Me.Panel1.Controls.Add(Me.ComboBoxCollaterale1_Patologia1)
        Me.Panel1.Controls.Add(Me.ComboBoxCollaterale1_Patologia2)
        Me.Panel1.Controls.Add(Me.TextBoxCollaterale2)
        Me.Panel1.Controls.Add(Me.ComboBoxCollaterale2_Patologia1)
        Me.Panel1.Controls.Add(Me.ComboBoxCollaterale2_Patologia2)
        Me.Panel1.Controls.Add(Me.TextBoxCollaterale3)
        Me.Panel1.Controls.Add(Me.ComboBoxCollaterale3_Patologia1)
        Me.Panel1.Controls.Add(Me.ComboBoxCollaterale3_Patologia2)
        Me.Panel1.Controls.Add(Me.TextBoxCollaterale4)
        Me.Panel1.Controls.Add(Me.ComboBoxCollaterale4_Patologia1)
        Me.Panel1.Controls.Add(Me.ComboBoxCollaterale4_Patologia2)
        Me.Panel1.Controls.Add(Me.LabelCommenti)
        Me.Panel1.Controls.Add(Me.TextBoxCommenti)
        Me.Panel1.Location = New System.Drawing.Point(0, 52)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(665, 326)
        Me.Panel1.TabIndex = 10
        '
        Me.CheckBoxEredopatie.AutoSize = True
        Me.CheckBoxEredopatie.Text = "Eredopatie"
        Me.CheckBoxEredopatie.Location = New System.Drawing.Point(12, 6)
        Me.CheckBoxEredopatie.Name = "CheckBoxEredopatie"
        Me.CheckBoxEredopatie.TabIndex = 0
        Me.LabelPatologia1.AutoSize = True
        Me.LabelPatologia1.Text = "Patologia 1"
        Me.LabelPatologia1.Location = New System.Drawing.Point(100, 31)
        Me.LabelPatologia1.Name = "LabelPatologia1"
        Me.LabelPatologia2.AutoSize = True
        Me.LabelPatologia2.Text = "Patologia 2"
        Me.LabelPatologia2.Location = New System.Drawing.Point(280, 31)
        Me.LabelPatologia2.Name = "LabelPatologia2"
        Me.LabelEtaDecesso.AutoSize = True
        Me.LabelEtaDecesso.Text = "Età decesso"
        Me.LabelEtaDecesso.Location = New System.Drawing.Point(460, 31)
        Me.LabelEtaDecesso.Name = "LabelEtaDecesso"
        Me.LabelCausaDecesso.AutoSize = True
        Me.LabelCausaDecesso.Text = "Causa decesso"
        Me.LabelCausaDecesso.Location = New System.Drawing.Point(530, 31)
        Me.LabelCausaDecesso.Name = "LabelCausaDecesso"
        Me.LabelPadre.AutoSize = True
        Me.LabelPadre.Text = "Padre"
        Me.LabelPadre.Location = New System.Drawing.Point(12, 50)
        Me.LabelPadre.Name = "LabelPadre"
        Me.ComboBoxPadre_Patologia1.MaxLength = 100
        Me.ComboBoxPadre_Patologia1.Location = New System.Drawing.Point(100, 47)
        Me.ComboBoxPadre_Patologia1.Name = "ComboBoxPadre_Patologia1"
        Me.ComboBoxPadre_Patologia1.Size = New System.Drawing.Size(170, 20)
        Me.ComboBoxPadre_Patologia1.TabIndex = 1
        Me.ComboBoxPadre_Patologia2.MaxLength = 100
        Me.ComboBoxPadre_Patologia2.Location = New System.Drawing.Point(280, 47)
        Me.ComboBoxPadre_Patologia2.Name = "ComboBoxPadre_Patologia2"
        Me.ComboBoxPadre_Patologia2.Size = New System.Drawing.Size(170, 20)
        Me.ComboBoxPadre_Patologia2.TabIndex = 2
        Me.TextBoxPadre_EtaDecesso.MaxLength = 3
        Me.TextBoxPadre_EtaDecesso.Location = New System.Drawing.Point(460, 47)
        Me.TextBoxPadre_EtaDecesso.Name = "TextBoxPadre_EtaDecesso"
        Me.TextBoxPadre_EtaDecesso.Size = New System.Drawing.Size(60, 20)
        Me.TextBoxPadre_EtaDecesso.TabIndex = 3
        Me.ComboBoxPadre_CausaDecesso.MaxLength = 100
        Me.ComboBoxPadre_CausaDecesso.Location = New System.Drawing.Point(530, 47)
        Me.ComboBoxPadre_CausaDecesso.Name = "ComboBoxPadre_CausaDecesso"
        Me.ComboBoxPadre_CausaDecesso.Size = New System.Drawing.Size(123, 20)
        Me.ComboBoxPadre_CausaDecesso.TabIndex = 4
        Me.LabelMadre.AutoSize = True
        Me.LabelMadre.Text = "Madre"
        Me.LabelMadre.Location = New System.Drawing.Point(12, 76)
        Me.LabelMadre.Name = "LabelMadre"
        Me.ComboBoxMadre_Patologia1.MaxLength = 100
        Me.ComboBoxMadre_Patologia1.Location = New System.Drawing.Point(100, 73)
        Me.ComboBoxMadre_Patologia1.Name = "ComboBoxMadre_Patologia1"
        Me.ComboBoxMadre_Patologia1.Size = New System.Drawing.Size(170, 20)
        Me.ComboBoxMadre_Patologia1.TabIndex = 5
        Me.ComboBoxMadre_Patologia2.MaxLength = 100
        Me.ComboBoxMadre_Patologia2.Location = New System.Drawing.Point(280, 73)
        Me.ComboBoxMadre_Patologia2.Name = "ComboBoxMadre_Patologia2"
        Me.ComboBoxMadre_Patologia2.Size = New System.Drawing.Size(170, 20)
        Me.ComboBoxMadre_Patologia2.TabIndex = 6
        Me.TextBoxMadre_EtaDecesso.MaxLength = 3
        Me.TextBoxMadre_EtaDecesso.Location = New System.Drawing.Point(460, 73)
        Me.TextBoxMadre_EtaDecesso.Name = "TextBoxMadre_EtaDecesso"
        Me.TextBoxMadre_EtaDecesso.Size = New System.Drawing.Size(60, 20)
        Me.TextBoxMadre_EtaDecesso.TabIndex = 7
        Me.ComboBoxMadre_CausaDecesso.MaxLength = 100
        Me.ComboBoxMadre_CausaDecesso.Location = New System.Drawing.Point(530, 73)
        Me.ComboBoxMadre_CausaDecesso.Name = "ComboBoxMadre_CausaDecesso"
        Me.ComboBoxMadre_CausaDecesso.Size = New System.Drawing.Size(123, 20)
        Me.ComboBoxMadre_CausaDecesso.TabIndex = 8
        Me.LabelCollaterali.AutoSize = True
        Me.LabelCollaterali.Text = "Collaterali"
        Me.LabelCollaterali.Location = New System.Drawing.Point(12, 105)
        Me.LabelCollaterali.Name = "LabelCollaterali"
        Me.TextBoxCollaterale1.MaxLength = 50
        Me.TextBoxCollaterale1.Location = New System.Drawing.Point(12, 121)
        Me.TextBoxCollaterale1.Name = "TextBoxCollaterale1"
        Me.TextBoxCollaterale1.Size = New System.Drawing.Size(80, 20)
        Me.TextBoxCollaterale1.TabIndex = 9
        Me.ComboBoxCollaterale1_Patologia1.MaxLength = 100
        Me.ComboBoxCollaterale1_Patologia1.Location = New System.Drawing.Point(100, 121)
        Me.ComboBoxCollaterale1_Patologia1.Name = "ComboBoxCollaterale1_Patologia1"
        Me.ComboBoxCollaterale1_Patologia1.Size = New System.Drawing.Size(170, 20)
        Me.ComboBoxCollaterale1_Patologia1.TabIndex = 10
        Me.ComboBoxCollaterale1_Patologia2.MaxLength = 100
        Me.ComboBoxCollaterale1_Patologia2.Location = New System.Drawing.Point(280, 121)
        Me.ComboBoxCollaterale1_Patologia2.Name = "ComboBoxCollaterale1_Patologia2"
        Me.ComboBoxCollaterale1_Patologia2.Size = New System.Drawing.Size(170, 20)
        Me.ComboBoxCollaterale1_Patologia2.TabIndex = 11
        Me.TextBoxCollaterale2.MaxLength = 50
        Me.TextBoxCollaterale2.Location = New System.Drawing.Point(12, 147)
        Me.TextBoxCollaterale2.Name = "TextBoxCollaterale2"
        Me.TextBoxCollaterale2.Size = New System.Drawing.Size(80, 20)
        Me.TextBoxCollaterale2.TabIndex = 12
        Me.ComboBoxCollaterale2_Patologia1.MaxLength = 100
        Me.ComboBoxCollaterale2_Patologia1.Location = New System.Drawing.Point(100, 147)
        Me.ComboBoxCollaterale2_Patologia1.Name = "ComboBoxCollaterale2_Patologia1"
        Me.ComboBoxCollaterale2_Patologia1.Size = New System.Drawing.Size(170, 20)
        Me.ComboBoxCollaterale2_Patologia1.TabIndex = 13
        Me.ComboBoxCollaterale2_Patologia2.MaxLength = 100
        Me.ComboBoxCollaterale2_Patologia2.Location = New System.Drawing.Point(280, 147)
        Me.ComboBoxCollaterale2_Patologia2.Name = "ComboBoxCollaterale2_Patologia2"
        Me.ComboBoxCollaterale2_Patologia2.Size = New System.Drawing.Size(170, 20)
        Me.ComboBoxCollaterale2_Patologia2.TabIndex = 14
        Me.TextBoxCollaterale3.MaxLength = 50
        Me.TextBoxCollaterale3.Location = New System.Drawing.Point(12, 173)
        Me.TextBoxCollaterale3.Name = "TextBoxCollaterale3"
        Me.TextBoxCollaterale3.Size = New System.Drawing.Size(80, 20)
        Me.TextBoxCollaterale3.TabIndex = 15
        Me.ComboBoxCollaterale3_Patologia1.MaxLength = 100
        Me.ComboBoxCollaterale3_Patologia1.Location = New System.Drawing.Point(100, 173)
        Me.ComboBoxCollaterale3_Patologia1.Name = "ComboBoxCollaterale3_Patologia1"
        Me.ComboBoxCollaterale3_Patologia1.Size = New System.Drawing.Size(170, 20)
        Me.ComboBoxCollaterale3_Patologia1.TabIndex = 16
        Me.ComboBoxCollaterale3_Patologia2.MaxLength = 100
        Me.ComboBoxCollaterale3_Patologia2.Location = New System.Drawing.Point(280, 173)
        Me.ComboBoxCollaterale3_Patologia2.Name = "ComboBoxCollaterale3_Patologia2"
        Me.ComboBoxCollaterale3_Patologia2.Size = New System.Drawing.Size(170, 20)
        Me.ComboBoxCollaterale3_Patologia2.TabIndex = 17
        Me.TextBoxCollaterale4.MaxLength = 50
        Me.TextBoxCollaterale4.Location = New System.Drawing.Point(12, 199)
        Me.TextBoxCollaterale4.Name = "TextBoxCollaterale4"
        Me.TextBoxCollaterale4.Size = New System.Drawing.Size(80, 20)
        Me.TextBoxCollaterale4.TabIndex = 18
        Me.ComboBoxCollaterale4_Patologia1.MaxLength = 100
        Me.ComboBoxCollaterale4_Patologia1.Location = New System.Drawing.Point(100, 199)
        Me.ComboBoxCollaterale4_Patologia1.Name = "ComboBoxCollaterale4_Patologia1"
        Me.ComboBoxCollaterale4_Patologia1.Size = New System.Drawing.Size(170, 20)
        Me.ComboBoxCollaterale4_Patologia1.TabIndex = 19
        Me.ComboBoxCollaterale4_Patologia2.MaxLength = 100
        Me.ComboBoxCollaterale4_Patologia2.Location = New System.Drawing.Point(280, 199)
        Me.ComboBoxCollaterale4_Patologia2.Name = "ComboBoxCollaterale4_Patologia2"
        Me.ComboBoxCollaterale4_Patologia2.Size = New System.Drawing.Size(170, 20)
        Me.ComboBoxCollaterale4_Patologia2.TabIndex = 20
        Me.LabelCommenti.AutoSize = True
        Me.LabelCommenti.Location = New System.Drawing.Point(12, 230)
        Me.LabelCommenti.Name = "LabelCommenti"
        Me.LabelCommenti.Text = "Note"
        Me.TextBoxCommenti.MaxLength = 1000
        Me.TextBoxCommenti.Multiline = True
        Me.TextBoxCommenti.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxCommenti.Location = New System.Drawing.Point(12, 246)
        Me.TextBoxCommenti.Name = "TextBoxCommenti"
        Me.TextBoxCommenti.Size = New System.Drawing.Size(641, 60)
        Me.TextBoxCommenti.TabIndex = 21
        '
        'L_AnamFam
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(665, 378)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.MenuStrip2)
        Me.MainMenuStrip = Me.MenuStrip2
        Me.Name = "L_AnamFam"
        Me.Text = "Anamnesi familiare"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuDocumento As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDocumento_Nuovo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDocumento_Modifica As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuDocumento_ApriLavoratore As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuDocumento_Rimuovi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDocumento_Ripristina As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuDocumento_Esci As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuControllo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents AggiornaToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrecedenteToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SuccessivoToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalvaToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SalvaEsciToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents AnnullaToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ResetToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CheckBoxEredopatie As System.Windows.Forms.CheckBox
    Friend WithEvents LabelPatologia1 As System.Windows.Forms.Label
    Friend WithEvents LabelPatologia2 As System.Windows.Forms.Label
    Friend WithEvents LabelEtaDecesso As System.Windows.Forms.Label
    Friend WithEvents LabelCausaDecesso As System.Windows.Forms.Label
    Friend WithEvents LabelPadre As System.Windows.Forms.Label
    Friend WithEvents ComboBoxPadre_Patologia1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxPadre_Patologia2 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBoxPadre_EtaDecesso As System.Windows.Forms.TextBox
    Friend WithEvents ComboBoxPadre_CausaDecesso As System.Windows.Forms.ComboBox
    Friend WithEvents LabelMadre As System.Windows.Forms.Label
    Friend WithEvents ComboBoxMadre_Patologia1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxMadre_Patologia2 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBoxMadre_EtaDecesso As System.Windows.Forms.TextBox
    Friend WithEvents ComboBoxMadre_CausaDecesso As System.Windows.Forms.ComboBox
    Friend WithEvents LabelCollaterali As System.Windows.Forms.Label
    Friend WithEvents TextBoxCollaterale1 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBoxCollaterale1_Patologia1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxCollaterale1_Patologia2 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBoxCollaterale2 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBoxCollaterale2_Patologia1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxCollaterale2_Patologia2 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBoxCollaterale3 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBoxCollaterale3_Patologia1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxCollaterale3_Patologia2 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBoxCollaterale4 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBoxCollaterale4_Patologia1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxCollaterale4_Patologia2 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelCommenti As System.Windows.Forms.Label
    Friend WithEvents TextBoxCommenti As System.Windows.Forms.TextBox
End Class
