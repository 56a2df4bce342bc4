<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class L_Infortunio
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
        Me.LabelData = New System.Windows.Forms.Label
        Me.DateTimePickerData = New System.Windows.Forms.DateTimePicker
        Me.LabelTipo = New System.Windows.Forms.Label
        Me.TextBoxTipo = New System.Windows.Forms.TextBox
        Me.LabelTipoDanno1 = New System.Windows.Forms.Label
        Me.ComboBoxTipoDanno1 = New System.Windows.Forms.ComboBox
        Me.LabelTipoDanno2 = New System.Windows.Forms.Label
        Me.ComboBoxTipoDanno2 = New System.Windows.Forms.ComboBox
        Me.LabelDomanda = New System.Windows.Forms.Label
        Me.TextBoxDomanda = New System.Windows.Forms.TextBox
        Me.LabelGradoInvalidita = New System.Windows.Forms.Label
        Me.TextBoxGradoInvalidita = New System.Windows.Forms.TextBox
        Me.LabelCodiceMP = New System.Windows.Forms.Label
        Me.TextBoxCodiceMP = New System.Windows.Forms.TextBox
        Me.CheckBoxSegnalato = New System.Windows.Forms.CheckBox
        Me.LabelCommenti = New System.Windows.Forms.Label
        Me.TextBoxCommenti = New System.Windows.Forms.TextBox
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        Me.Panel1.Controls.Add(Me.LabelData)
        Me.Panel1.Controls.Add(Me.DateTimePickerData)
        Me.Panel1.Controls.Add(Me.LabelTipo)
        Me.Panel1.Controls.Add(Me.TextBoxTipo)
        Me.Panel1.Controls.Add(Me.LabelTipoDanno1)
        Me.Panel1.Controls.Add(Me.ComboBoxTipoDanno1)
        Me.Panel1.Controls.Add(Me.LabelTipoDanno2)
        Me.Panel1.Controls.Add(Me.ComboBoxTipoDanno2)
        Me.Panel1.Controls.Add(Me.LabelDomanda)
        Me.Panel1.Controls.Add(Me.TextBoxDomanda)
        Me.Panel1.Controls.Add(Me.LabelGradoInvalidita)
        Me.Panel1.Controls.Add(Me.TextBoxGradoInvalidita)
        Me.Panel1.Controls.Add(Me.LabelCodiceMP)
        Me.Panel1.Controls.Add(Me.TextBoxCodiceMP)
        Me.Panel1.Controls.Add(Me.CheckBoxSegnalato)
        Me.Panel1.Controls.Add(Me.LabelCommenti)
        Me.Panel1.Controls.Add(Me.TextBoxCommenti)
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDocumento, Me.mnuControllo})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(665, 24)
        Me.MenuStrip1.TabIndex = 7
        Me.mnuDocumento.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDocumento_Nuovo, Me.mnuDocumento_Modifica, Me.ToolStripSeparator3, Me.mnuDocumento_ApriLavoratore, Me.ToolStripSeparator4, Me.mnuDocumento_Rimuovi, Me.mnuDocumento_Ripristina, Me.ToolStripSeparator1, Me.mnuDocumento_Esci})
        Me.mnuDocumento.Name = "mnuDocumento"
        Me.mnuDocumento.Text = "Documento"
        Me.mnuDocumento_Nuovo.Name = "mnuDocumento_Nuovo"
        Me.mnuDocumento_Nuovo.Text = "Nuovo"
        Me.mnuDocumento_Nuovo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuDocumento_Modifica.Name = "mnuDocumento_Modifica"
        Me.mnuDocumento_Modifica.Text = "Modifica"
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.mnuDocumento_ApriLavoratore.Name = "mnuDocumento_ApriLavoratore"
        Me.mnuDocumento_ApriLavoratore.Text = "Apri Lavoratore"
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.mnuDocumento_Rimuovi.Name = "mnuDocumento_Rimuovi"
        Me.mnuDocumento_Rimuovi.Text = "Rimuovi"
        Me.mnuDocumento_Ripristina.Name = "mnuDocumento_Ripristina"
        Me.mnuDocumento_Ripristina.Text = "Ripristina"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.mnuDocumento_Esci.Name = "mnuDocumento_Esci"
        Me.mnuDocumento_Esci.Text = "Esci"
        Me.mnuDocumento_Esci.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuControllo.Name = "mnuControllo"
        Me.mnuControllo.Text = "Controllo"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AggiornaToolStripButton, Me.ToolStripSeparator2, Me.PrecedenteToolStripButton, Me.SuccessivoToolStripButton, Me.ToolStripSeparator5, Me.SalvaToolStripButton, Me.SalvaEsciToolStripButton, Me.AnnullaToolStripButton, Me.ResetToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(665, 25)
        Me.ToolStrip1.TabIndex = 8
        Me.AggiornaToolStripButton.Name = "AggiornaToolStripButton"
        Me.AggiornaToolStripButton.Text = "Aggiorna"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.PrecedenteToolStripButton.Name = "PrecedenteToolStripButton"
        Me.PrecedenteToolStripButton.Text = "Precedente"
        Me.SuccessivoToolStripButton.Name = "SuccessivoToolStripButton"
        Me.SuccessivoToolStripButton.Text = "Successivo"
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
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
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = True
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Location = New System.Drawing.Point(0, 52)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(665, 278)
        Me.Panel1.TabIndex = 10
        '
        'LabelData
        '
        Me.LabelData.AutoSize = True
        Me.LabelData.Location = New System.Drawing.Point(12, 6)
        Me.LabelData.Name = "LabelData"
        Me.LabelData.Text = "Data"
        '
        'DateTimePickerData
        '
        Me.DateTimePickerData.Location = New System.Drawing.Point(12, 22)
        Me.DateTimePickerData.Name = "DateTimePickerData"
        Me.DateTimePickerData.Size = New System.Drawing.Size(110, 20)
        Me.DateTimePickerData.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePickerData.ShowCheckBox = True
        Me.DateTimePickerData.TabIndex = 1
        '
        'LabelTipo
        '
        Me.LabelTipo.AutoSize = True
        Me.LabelTipo.Location = New System.Drawing.Point(140, 6)
        Me.LabelTipo.Name = "LabelTipo"
        Me.LabelTipo.Text = "Ambito"
        '
        'TextBoxTipo
        '
        Me.TextBoxTipo.Location = New System.Drawing.Point(140, 22)
        Me.TextBoxTipo.Name = "TextBoxTipo"
        Me.TextBoxTipo.Size = New System.Drawing.Size(300, 20)
        Me.TextBoxTipo.MaxLength = 100
        Me.TextBoxTipo.TabIndex = 2
        '
        'LabelTipoDanno1
        '
        Me.LabelTipoDanno1.AutoSize = True
        Me.LabelTipoDanno1.Location = New System.Drawing.Point(12, 48)
        Me.LabelTipoDanno1.Name = "LabelTipoDanno1"
        Me.LabelTipoDanno1.Text = "Tipo danno 1"
        '
        'ComboBoxTipoDanno1
        '
        Me.ComboBoxTipoDanno1.Location = New System.Drawing.Point(12, 64)
        Me.ComboBoxTipoDanno1.Name = "ComboBoxTipoDanno1"
        Me.ComboBoxTipoDanno1.Size = New System.Drawing.Size(300, 20)
        Me.ComboBoxTipoDanno1.TabIndex = 3
        '
        'LabelTipoDanno2
        '
        Me.LabelTipoDanno2.AutoSize = True
        Me.LabelTipoDanno2.Location = New System.Drawing.Point(330, 48)
        Me.LabelTipoDanno2.Name = "LabelTipoDanno2"
        Me.LabelTipoDanno2.Text = "Tipo danno 2"
        '
        'ComboBoxTipoDanno2
        '
        Me.ComboBoxTipoDanno2.Location = New System.Drawing.Point(330, 64)
        Me.ComboBoxTipoDanno2.Name = "ComboBoxTipoDanno2"
        Me.ComboBoxTipoDanno2.Size = New System.Drawing.Size(300, 20)
        Me.ComboBoxTipoDanno2.TabIndex = 4
        '
        'LabelDomanda
        '
        Me.LabelDomanda.AutoSize = True
        Me.LabelDomanda.Location = New System.Drawing.Point(12, 90)
        Me.LabelDomanda.Name = "LabelDomanda"
        Me.LabelDomanda.Text = "Domanda"
        '
        'TextBoxDomanda
        '
        Me.TextBoxDomanda.Location = New System.Drawing.Point(12, 106)
        Me.TextBoxDomanda.Name = "TextBoxDomanda"
        Me.TextBoxDomanda.Size = New System.Drawing.Size(300, 20)
        Me.TextBoxDomanda.MaxLength = 100
        Me.TextBoxDomanda.TabIndex = 5
        '
        'LabelGradoInvalidita
        '
        Me.LabelGradoInvalidita.AutoSize = True
        Me.LabelGradoInvalidita.Location = New System.Drawing.Point(330, 90)
        Me.LabelGradoInvalidita.Name = "LabelGradoInvalidita"
        Me.LabelGradoInvalidita.Text = "Grado invalidità (%)"
        '
        'TextBoxGradoInvalidita
        '
        Me.TextBoxGradoInvalidita.Location = New System.Drawing.Point(330, 106)
        Me.TextBoxGradoInvalidita.Name = "TextBoxGradoInvalidita"
        Me.TextBoxGradoInvalidita.Size = New System.Drawing.Size(80, 20)
        Me.TextBoxGradoInvalidita.TabIndex = 6
        '
        'LabelCodiceMP
        '
        Me.LabelCodiceMP.AutoSize = True
        Me.LabelCodiceMP.Location = New System.Drawing.Point(430, 90)
        Me.LabelCodiceMP.Name = "LabelCodiceMP"
        Me.LabelCodiceMP.Text = "Codice malattia professionale"
        '
        'TextBoxCodiceMP
        '
        Me.TextBoxCodiceMP.Location = New System.Drawing.Point(430, 106)
        Me.TextBoxCodiceMP.Name = "TextBoxCodiceMP"
        Me.TextBoxCodiceMP.Size = New System.Drawing.Size(200, 20)
        Me.TextBoxCodiceMP.MaxLength = 50
        Me.TextBoxCodiceMP.TabIndex = 7
        '
        'CheckBoxSegnalato
        '
        Me.CheckBoxSegnalato.AutoSize = True
        Me.CheckBoxSegnalato.Location = New System.Drawing.Point(12, 134)
        Me.CheckBoxSegnalato.Name = "CheckBoxSegnalato"
        Me.CheckBoxSegnalato.Text = "Segnalato"
        Me.CheckBoxSegnalato.TabIndex = 8
        '
        'LabelCommenti
        '
        Me.LabelCommenti.AutoSize = True
        Me.LabelCommenti.Location = New System.Drawing.Point(12, 156)
        Me.LabelCommenti.Name = "LabelCommenti"
        Me.LabelCommenti.Text = "Note"
        '
        'TextBoxCommenti
        '
        Me.TextBoxCommenti.Location = New System.Drawing.Point(12, 172)
        Me.TextBoxCommenti.Name = "TextBoxCommenti"
        Me.TextBoxCommenti.Size = New System.Drawing.Size(641, 90)
        Me.TextBoxCommenti.MaxLength = 1000
        Me.TextBoxCommenti.Multiline = True
        Me.TextBoxCommenti.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxCommenti.TabIndex = 9
        '
        'L_Infortunio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(665, 330)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.MenuStrip2)
        Me.MainMenuStrip = Me.MenuStrip2
        Me.Name = "L_Infortunio"
        Me.Text = "Infortunio, malattia professionale, invalidità"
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
    Friend WithEvents LabelData As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerData As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelTipo As System.Windows.Forms.Label
    Friend WithEvents TextBoxTipo As System.Windows.Forms.TextBox
    Friend WithEvents LabelTipoDanno1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxTipoDanno1 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelTipoDanno2 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxTipoDanno2 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelDomanda As System.Windows.Forms.Label
    Friend WithEvents TextBoxDomanda As System.Windows.Forms.TextBox
    Friend WithEvents LabelGradoInvalidita As System.Windows.Forms.Label
    Friend WithEvents TextBoxGradoInvalidita As System.Windows.Forms.TextBox
    Friend WithEvents LabelCodiceMP As System.Windows.Forms.Label
    Friend WithEvents TextBoxCodiceMP As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxSegnalato As System.Windows.Forms.CheckBox
    Friend WithEvents LabelCommenti As System.Windows.Forms.Label
    Friend WithEvents TextBoxCommenti As System.Windows.Forms.TextBox
End Class
