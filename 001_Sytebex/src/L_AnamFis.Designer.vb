<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class L_AnamFis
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
        Me.LabelParto = New System.Windows.Forms.Label
        Me.TextBoxParto = New System.Windows.Forms.TextBox
        Me.LabelSviluppo = New System.Windows.Forms.Label
        Me.TextBoxSviluppo = New System.Windows.Forms.TextBox
        Me.LabelScolarita = New System.Windows.Forms.Label
        Me.TextBoxScolarita = New System.Windows.Forms.TextBox
        Me.LabelServMilit = New System.Windows.Forms.Label
        Me.ComboBoxServMilit = New System.Windows.Forms.ComboBox
        Me.CheckBoxAttFis = New System.Windows.Forms.CheckBox
        Me.LabelAttFisTipo = New System.Windows.Forms.Label
        Me.TextBoxAttFisTipo = New System.Windows.Forms.TextBox
        Me.GroupBoxDonna = New System.Windows.Forms.GroupBox
        Me.LabelMenarca = New System.Windows.Forms.Label
        Me.TextBoxMenarca = New System.Windows.Forms.TextBox
        Me.LabelCiclo = New System.Windows.Forms.Label
        Me.TextBoxCiclo = New System.Windows.Forms.TextBox
        Me.CheckBoxDismenorrea = New System.Windows.Forms.CheckBox
        Me.LabelNoteCiclo = New System.Windows.Forms.Label
        Me.TextBoxNoteCiclo = New System.Windows.Forms.TextBox
        Me.LabelAnamOstetrica1 = New System.Windows.Forms.Label
        Me.TextBoxAnamOstetrica1 = New System.Windows.Forms.TextBox
        Me.LabelAnamOstetrica2 = New System.Windows.Forms.Label
        Me.TextBoxAnamOstetrica2 = New System.Windows.Forms.TextBox
        Me.LabelAnamOstetrica3 = New System.Windows.Forms.Label
        Me.TextBoxAnamOstetrica3 = New System.Windows.Forms.TextBox
        Me.LabelAnamOstetrica4 = New System.Windows.Forms.Label
        Me.TextBoxAnamOstetrica4 = New System.Windows.Forms.TextBox
        Me.LabelMenop_Tipo = New System.Windows.Forms.Label
        Me.TextBoxMenop_Tipo = New System.Windows.Forms.TextBox
        Me.LabelMenop_Anni = New System.Windows.Forms.Label
        Me.TextBoxMenop_Anni = New System.Windows.Forms.TextBox
        Me.LabelMenop_Disturbi = New System.Windows.Forms.Label
        Me.TextBoxMenop_Disturbi = New System.Windows.Forms.TextBox
        Me.LabelCommenti = New System.Windows.Forms.Label
        Me.TextBoxCommenti = New System.Windows.Forms.TextBox
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBoxDonna.SuspendLayout()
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
        Me.Panel1.Controls.Add(Me.LabelParto)
        Me.Panel1.Controls.Add(Me.TextBoxParto)
        Me.Panel1.Controls.Add(Me.LabelSviluppo)
        Me.Panel1.Controls.Add(Me.TextBoxSviluppo)
        Me.Panel1.Controls.Add(Me.LabelScolarita)
        Me.Panel1.Controls.Add(Me.TextBoxScolarita)
        Me.Panel1.Controls.Add(Me.LabelServMilit)
        Me.Panel1.Controls.Add(Me.ComboBoxServMilit)
        Me.Panel1.Controls.Add(Me.CheckBoxAttFis)
        Me.Panel1.Controls.Add(Me.LabelAttFisTipo)
        Me.Panel1.Controls.Add(Me.TextBoxAttFisTipo)
        Me.Panel1.Controls.Add(Me.GroupBoxDonna)
        Me.Panel1.Controls.Add(Me.LabelCommenti)
        Me.Panel1.Controls.Add(Me.TextBoxCommenti)
        Me.Panel1.Location = New System.Drawing.Point(0, 52)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(665, 358)
        Me.Panel1.TabIndex = 10
        '
        Me.GroupBoxDonna.Controls.Add(Me.LabelMenarca)
        Me.GroupBoxDonna.Controls.Add(Me.TextBoxMenarca)
        Me.GroupBoxDonna.Controls.Add(Me.LabelCiclo)
        Me.GroupBoxDonna.Controls.Add(Me.TextBoxCiclo)
        Me.GroupBoxDonna.Controls.Add(Me.CheckBoxDismenorrea)
        Me.GroupBoxDonna.Controls.Add(Me.LabelNoteCiclo)
        Me.GroupBoxDonna.Controls.Add(Me.TextBoxNoteCiclo)
        Me.GroupBoxDonna.Controls.Add(Me.LabelAnamOstetrica1)
        Me.GroupBoxDonna.Controls.Add(Me.TextBoxAnamOstetrica1)
        Me.GroupBoxDonna.Controls.Add(Me.LabelAnamOstetrica2)
        Me.GroupBoxDonna.Controls.Add(Me.TextBoxAnamOstetrica2)
        Me.GroupBoxDonna.Controls.Add(Me.LabelAnamOstetrica3)
        Me.GroupBoxDonna.Controls.Add(Me.TextBoxAnamOstetrica3)
        Me.GroupBoxDonna.Controls.Add(Me.LabelAnamOstetrica4)
        Me.GroupBoxDonna.Controls.Add(Me.TextBoxAnamOstetrica4)
        Me.GroupBoxDonna.Controls.Add(Me.LabelMenop_Tipo)
        Me.GroupBoxDonna.Controls.Add(Me.TextBoxMenop_Tipo)
        Me.GroupBoxDonna.Controls.Add(Me.LabelMenop_Anni)
        Me.GroupBoxDonna.Controls.Add(Me.TextBoxMenop_Anni)
        Me.GroupBoxDonna.Controls.Add(Me.LabelMenop_Disturbi)
        Me.GroupBoxDonna.Controls.Add(Me.TextBoxMenop_Disturbi)
        Me.LabelParto.AutoSize = True
        Me.LabelParto.Location = New System.Drawing.Point(12, 6)
        Me.LabelParto.Name = "LabelParto"
        Me.LabelParto.Text = "Nato/a con parto"
        Me.TextBoxParto.MaxLength = 50
        Me.TextBoxParto.Location = New System.Drawing.Point(12, 22)
        Me.TextBoxParto.Name = "TextBoxParto"
        Me.TextBoxParto.Size = New System.Drawing.Size(200, 20)
        Me.TextBoxParto.TabIndex = 0
        Me.LabelSviluppo.AutoSize = True
        Me.LabelSviluppo.Location = New System.Drawing.Point(220, 6)
        Me.LabelSviluppo.Name = "LabelSviluppo"
        Me.LabelSviluppo.Text = "Sviluppo psico-fisico infantile"
        Me.TextBoxSviluppo.MaxLength = 50
        Me.TextBoxSviluppo.Location = New System.Drawing.Point(220, 22)
        Me.TextBoxSviluppo.Name = "TextBoxSviluppo"
        Me.TextBoxSviluppo.Size = New System.Drawing.Size(210, 20)
        Me.TextBoxSviluppo.TabIndex = 1
        Me.LabelScolarita.AutoSize = True
        Me.LabelScolarita.Location = New System.Drawing.Point(440, 6)
        Me.LabelScolarita.Name = "LabelScolarita"
        Me.LabelScolarita.Text = "Scolarità"
        Me.TextBoxScolarita.MaxLength = 50
        Me.TextBoxScolarita.Location = New System.Drawing.Point(440, 22)
        Me.TextBoxScolarita.Name = "TextBoxScolarita"
        Me.TextBoxScolarita.Size = New System.Drawing.Size(213, 20)
        Me.TextBoxScolarita.TabIndex = 2
        Me.LabelServMilit.AutoSize = True
        Me.LabelServMilit.Location = New System.Drawing.Point(12, 51)
        Me.LabelServMilit.Name = "LabelServMilit"
        Me.LabelServMilit.Text = "Servizio militare"
        Me.ComboBoxServMilit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxServMilit.Items.AddRange(New Object() {"", "assolto", "non espletato per motivi non sanitari", "esonerato per motivi sanitari"})
        Me.ComboBoxServMilit.Location = New System.Drawing.Point(12, 67)
        Me.ComboBoxServMilit.Name = "ComboBoxServMilit"
        Me.ComboBoxServMilit.Size = New System.Drawing.Size(250, 20)
        Me.ComboBoxServMilit.TabIndex = 3
        Me.CheckBoxAttFis.AutoSize = True
        Me.CheckBoxAttFis.Text = "Attività fisica"
        Me.CheckBoxAttFis.Location = New System.Drawing.Point(280, 69)
        Me.CheckBoxAttFis.Name = "CheckBoxAttFis"
        Me.CheckBoxAttFis.TabIndex = 4
        Me.LabelAttFisTipo.AutoSize = True
        Me.LabelAttFisTipo.Location = New System.Drawing.Point(400, 51)
        Me.LabelAttFisTipo.Name = "LabelAttFisTipo"
        Me.LabelAttFisTipo.Text = "Tipo attività fisica"
        Me.TextBoxAttFisTipo.MaxLength = 100
        Me.TextBoxAttFisTipo.Location = New System.Drawing.Point(400, 67)
        Me.TextBoxAttFisTipo.Name = "TextBoxAttFisTipo"
        Me.TextBoxAttFisTipo.Size = New System.Drawing.Size(253, 20)
        Me.TextBoxAttFisTipo.TabIndex = 5
        Me.GroupBoxDonna.Text = "Anamnesi femminile"
        Me.GroupBoxDonna.Location = New System.Drawing.Point(12, 96)
        Me.GroupBoxDonna.Name = "GroupBoxDonna"
        Me.GroupBoxDonna.Size = New System.Drawing.Size(641, 160)
        Me.LabelMenarca.AutoSize = True
        Me.LabelMenarca.Location = New System.Drawing.Point(10, 20)
        Me.LabelMenarca.Name = "LabelMenarca"
        Me.LabelMenarca.Text = "Età del Menarca [Anni]"
        Me.TextBoxMenarca.MaxLength = 3
        Me.TextBoxMenarca.Location = New System.Drawing.Point(10, 36)
        Me.TextBoxMenarca.Name = "TextBoxMenarca"
        Me.TextBoxMenarca.Size = New System.Drawing.Size(60, 20)
        Me.TextBoxMenarca.TabIndex = 6
        Me.LabelCiclo.AutoSize = True
        Me.LabelCiclo.Location = New System.Drawing.Point(170, 20)
        Me.LabelCiclo.Name = "LabelCiclo"
        Me.LabelCiclo.Text = "Ciclo Mestruale"
        Me.TextBoxCiclo.MaxLength = 50
        Me.TextBoxCiclo.Location = New System.Drawing.Point(170, 36)
        Me.TextBoxCiclo.Name = "TextBoxCiclo"
        Me.TextBoxCiclo.Size = New System.Drawing.Size(150, 20)
        Me.TextBoxCiclo.TabIndex = 7
        Me.CheckBoxDismenorrea.AutoSize = True
        Me.CheckBoxDismenorrea.Text = "Dismenorrea"
        Me.CheckBoxDismenorrea.Location = New System.Drawing.Point(330, 38)
        Me.CheckBoxDismenorrea.Name = "CheckBoxDismenorrea"
        Me.CheckBoxDismenorrea.TabIndex = 8
        Me.LabelNoteCiclo.AutoSize = True
        Me.LabelNoteCiclo.Location = New System.Drawing.Point(440, 20)
        Me.LabelNoteCiclo.Name = "LabelNoteCiclo"
        Me.LabelNoteCiclo.Text = "Note ciclo"
        Me.TextBoxNoteCiclo.MaxLength = 100
        Me.TextBoxNoteCiclo.Location = New System.Drawing.Point(440, 36)
        Me.TextBoxNoteCiclo.Name = "TextBoxNoteCiclo"
        Me.TextBoxNoteCiclo.Size = New System.Drawing.Size(190, 20)
        Me.TextBoxNoteCiclo.TabIndex = 9
        Me.LabelAnamOstetrica1.AutoSize = True
        Me.LabelAnamOstetrica1.Location = New System.Drawing.Point(10, 65)
        Me.LabelAnamOstetrica1.Name = "LabelAnamOstetrica1"
        Me.LabelAnamOstetrica1.Text = "Parti a termine"
        Me.TextBoxAnamOstetrica1.MaxLength = 3
        Me.TextBoxAnamOstetrica1.Location = New System.Drawing.Point(10, 81)
        Me.TextBoxAnamOstetrica1.Name = "TextBoxAnamOstetrica1"
        Me.TextBoxAnamOstetrica1.Size = New System.Drawing.Size(60, 20)
        Me.TextBoxAnamOstetrica1.TabIndex = 10
        Me.LabelAnamOstetrica2.AutoSize = True
        Me.LabelAnamOstetrica2.Location = New System.Drawing.Point(170, 65)
        Me.LabelAnamOstetrica2.Name = "LabelAnamOstetrica2"
        Me.LabelAnamOstetrica2.Text = "Parti pretermine"
        Me.TextBoxAnamOstetrica2.MaxLength = 3
        Me.TextBoxAnamOstetrica2.Location = New System.Drawing.Point(170, 81)
        Me.TextBoxAnamOstetrica2.Name = "TextBoxAnamOstetrica2"
        Me.TextBoxAnamOstetrica2.Size = New System.Drawing.Size(60, 20)
        Me.TextBoxAnamOstetrica2.TabIndex = 11
        Me.LabelAnamOstetrica3.AutoSize = True
        Me.LabelAnamOstetrica3.Location = New System.Drawing.Point(330, 65)
        Me.LabelAnamOstetrica3.Name = "LabelAnamOstetrica3"
        Me.LabelAnamOstetrica3.Text = "Aborti spontanei"
        Me.TextBoxAnamOstetrica3.MaxLength = 3
        Me.TextBoxAnamOstetrica3.Location = New System.Drawing.Point(330, 81)
        Me.TextBoxAnamOstetrica3.Name = "TextBoxAnamOstetrica3"
        Me.TextBoxAnamOstetrica3.Size = New System.Drawing.Size(60, 20)
        Me.TextBoxAnamOstetrica3.TabIndex = 12
        Me.LabelAnamOstetrica4.AutoSize = True
        Me.LabelAnamOstetrica4.Location = New System.Drawing.Point(440, 65)
        Me.LabelAnamOstetrica4.Name = "LabelAnamOstetrica4"
        Me.LabelAnamOstetrica4.Text = "Figli viventi"
        Me.TextBoxAnamOstetrica4.MaxLength = 3
        Me.TextBoxAnamOstetrica4.Location = New System.Drawing.Point(440, 81)
        Me.TextBoxAnamOstetrica4.Name = "TextBoxAnamOstetrica4"
        Me.TextBoxAnamOstetrica4.Size = New System.Drawing.Size(60, 20)
        Me.TextBoxAnamOstetrica4.TabIndex = 13
        Me.LabelMenop_Tipo.AutoSize = True
        Me.LabelMenop_Tipo.Location = New System.Drawing.Point(10, 110)
        Me.LabelMenop_Tipo.Name = "LabelMenop_Tipo"
        Me.LabelMenop_Tipo.Text = "Menopausa"
        Me.TextBoxMenop_Tipo.MaxLength = 50
        Me.TextBoxMenop_Tipo.Location = New System.Drawing.Point(10, 126)
        Me.TextBoxMenop_Tipo.Name = "TextBoxMenop_Tipo"
        Me.TextBoxMenop_Tipo.Size = New System.Drawing.Size(150, 20)
        Me.TextBoxMenop_Tipo.TabIndex = 14
        Me.LabelMenop_Anni.AutoSize = True
        Me.LabelMenop_Anni.Location = New System.Drawing.Point(170, 110)
        Me.LabelMenop_Anni.Name = "LabelMenop_Anni"
        Me.LabelMenop_Anni.Text = "Età della Menopausa [Anni]"
        Me.TextBoxMenop_Anni.MaxLength = 3
        Me.TextBoxMenop_Anni.Location = New System.Drawing.Point(170, 126)
        Me.TextBoxMenop_Anni.Name = "TextBoxMenop_Anni"
        Me.TextBoxMenop_Anni.Size = New System.Drawing.Size(60, 20)
        Me.TextBoxMenop_Anni.TabIndex = 15
        Me.LabelMenop_Disturbi.AutoSize = True
        Me.LabelMenop_Disturbi.Location = New System.Drawing.Point(330, 110)
        Me.LabelMenop_Disturbi.Name = "LabelMenop_Disturbi"
        Me.LabelMenop_Disturbi.Text = "Disturbi in Menopausa"
        Me.TextBoxMenop_Disturbi.MaxLength = 100
        Me.TextBoxMenop_Disturbi.Location = New System.Drawing.Point(330, 126)
        Me.TextBoxMenop_Disturbi.Name = "TextBoxMenop_Disturbi"
        Me.TextBoxMenop_Disturbi.Size = New System.Drawing.Size(300, 20)
        Me.TextBoxMenop_Disturbi.TabIndex = 16
        Me.LabelCommenti.AutoSize = True
        Me.LabelCommenti.Location = New System.Drawing.Point(12, 262)
        Me.LabelCommenti.Name = "LabelCommenti"
        Me.LabelCommenti.Text = "Note"
        Me.TextBoxCommenti.MaxLength = 1000
        Me.TextBoxCommenti.Multiline = True
        Me.TextBoxCommenti.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxCommenti.Location = New System.Drawing.Point(12, 278)
        Me.TextBoxCommenti.Name = "TextBoxCommenti"
        Me.TextBoxCommenti.Size = New System.Drawing.Size(641, 60)
        Me.TextBoxCommenti.TabIndex = 17
        '
        'L_AnamFis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(665, 410)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.MenuStrip2)
        Me.MainMenuStrip = Me.MenuStrip2
        Me.Name = "L_AnamFis"
        Me.Text = "Anamnesi fisiologica"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBoxDonna.ResumeLayout(False)
        Me.GroupBoxDonna.PerformLayout()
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
    Friend WithEvents LabelParto As System.Windows.Forms.Label
    Friend WithEvents TextBoxParto As System.Windows.Forms.TextBox
    Friend WithEvents LabelSviluppo As System.Windows.Forms.Label
    Friend WithEvents TextBoxSviluppo As System.Windows.Forms.TextBox
    Friend WithEvents LabelScolarita As System.Windows.Forms.Label
    Friend WithEvents TextBoxScolarita As System.Windows.Forms.TextBox
    Friend WithEvents LabelServMilit As System.Windows.Forms.Label
    Friend WithEvents ComboBoxServMilit As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxAttFis As System.Windows.Forms.CheckBox
    Friend WithEvents LabelAttFisTipo As System.Windows.Forms.Label
    Friend WithEvents TextBoxAttFisTipo As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxDonna As System.Windows.Forms.GroupBox
    Friend WithEvents LabelMenarca As System.Windows.Forms.Label
    Friend WithEvents TextBoxMenarca As System.Windows.Forms.TextBox
    Friend WithEvents LabelCiclo As System.Windows.Forms.Label
    Friend WithEvents TextBoxCiclo As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxDismenorrea As System.Windows.Forms.CheckBox
    Friend WithEvents LabelNoteCiclo As System.Windows.Forms.Label
    Friend WithEvents TextBoxNoteCiclo As System.Windows.Forms.TextBox
    Friend WithEvents LabelAnamOstetrica1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxAnamOstetrica1 As System.Windows.Forms.TextBox
    Friend WithEvents LabelAnamOstetrica2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxAnamOstetrica2 As System.Windows.Forms.TextBox
    Friend WithEvents LabelAnamOstetrica3 As System.Windows.Forms.Label
    Friend WithEvents TextBoxAnamOstetrica3 As System.Windows.Forms.TextBox
    Friend WithEvents LabelAnamOstetrica4 As System.Windows.Forms.Label
    Friend WithEvents TextBoxAnamOstetrica4 As System.Windows.Forms.TextBox
    Friend WithEvents LabelMenop_Tipo As System.Windows.Forms.Label
    Friend WithEvents TextBoxMenop_Tipo As System.Windows.Forms.TextBox
    Friend WithEvents LabelMenop_Anni As System.Windows.Forms.Label
    Friend WithEvents TextBoxMenop_Anni As System.Windows.Forms.TextBox
    Friend WithEvents LabelMenop_Disturbi As System.Windows.Forms.Label
    Friend WithEvents TextBoxMenop_Disturbi As System.Windows.Forms.TextBox
    Friend WithEvents LabelCommenti As System.Windows.Forms.Label
    Friend WithEvents TextBoxCommenti As System.Windows.Forms.TextBox
End Class
