<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class L_AnamPatRem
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
        Me.LabelPatologia = New System.Windows.Forms.Label
        Me.ComboBoxPatologia = New System.Windows.Forms.ComboBox
        Me.CheckBoxInAtto = New System.Windows.Forms.CheckBox
        Me.CheckBoxCompatibile = New System.Windows.Forms.CheckBox
        Me.LabelDataDiagnosi = New System.Windows.Forms.Label
        Me.DateTimePickerDataDiagnosi = New System.Windows.Forms.DateTimePicker
        Me.LabelDataComunicazione = New System.Windows.Forms.Label
        Me.DateTimePickerDataComunicazione = New System.Windows.Forms.DateTimePicker
        Me.LabelDataInizio = New System.Windows.Forms.Label
        Me.DateTimePickerDataInizio = New System.Windows.Forms.DateTimePicker
        Me.LabelDataFine = New System.Windows.Forms.Label
        Me.DateTimePickerDataFine = New System.Windows.Forms.DateTimePicker
        Me.LabelEtaInizio = New System.Windows.Forms.Label
        Me.TextBoxEtaInizio = New System.Windows.Forms.TextBox
        Me.LabelDose = New System.Windows.Forms.Label
        Me.TextBoxDose = New System.Windows.Forms.TextBox
        Me.LabelDurataAnni = New System.Windows.Forms.Label
        Me.TextBoxDurataAnni = New System.Windows.Forms.TextBox
        Me.LabelTerapia1 = New System.Windows.Forms.Label
        Me.TextBoxTerapia1 = New System.Windows.Forms.TextBox
        Me.LabelTerapia2 = New System.Windows.Forms.Label
        Me.TextBoxTerapia2 = New System.Windows.Forms.TextBox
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
        Me.Panel1.Controls.Add(Me.LabelPatologia)
        Me.Panel1.Controls.Add(Me.ComboBoxPatologia)
        Me.Panel1.Controls.Add(Me.CheckBoxInAtto)
        Me.Panel1.Controls.Add(Me.CheckBoxCompatibile)
        Me.Panel1.Controls.Add(Me.LabelDataDiagnosi)
        Me.Panel1.Controls.Add(Me.DateTimePickerDataDiagnosi)
        Me.Panel1.Controls.Add(Me.LabelDataComunicazione)
        Me.Panel1.Controls.Add(Me.DateTimePickerDataComunicazione)
        Me.Panel1.Controls.Add(Me.LabelDataInizio)
        Me.Panel1.Controls.Add(Me.DateTimePickerDataInizio)
        Me.Panel1.Controls.Add(Me.LabelDataFine)
        Me.Panel1.Controls.Add(Me.DateTimePickerDataFine)
        Me.Panel1.Controls.Add(Me.LabelEtaInizio)
        Me.Panel1.Controls.Add(Me.TextBoxEtaInizio)
        Me.Panel1.Controls.Add(Me.LabelDose)
        Me.Panel1.Controls.Add(Me.TextBoxDose)
        Me.Panel1.Controls.Add(Me.LabelDurataAnni)
        Me.Panel1.Controls.Add(Me.TextBoxDurataAnni)
        Me.Panel1.Controls.Add(Me.LabelTerapia1)
        Me.Panel1.Controls.Add(Me.TextBoxTerapia1)
        Me.Panel1.Controls.Add(Me.LabelTerapia2)
        Me.Panel1.Controls.Add(Me.TextBoxTerapia2)
        Me.Panel1.Controls.Add(Me.LabelCommenti)
        Me.Panel1.Controls.Add(Me.TextBoxCommenti)
        Me.Panel1.Location = New System.Drawing.Point(0, 52)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(665, 307)
        Me.Panel1.TabIndex = 10
        '
        Me.LabelPatologia.AutoSize = True
        Me.LabelPatologia.Location = New System.Drawing.Point(12, 6)
        Me.LabelPatologia.Name = "LabelPatologia"
        Me.LabelPatologia.Text = "Patologia"
        Me.ComboBoxPatologia.MaxLength = 255
        Me.ComboBoxPatologia.Location = New System.Drawing.Point(12, 22)
        Me.ComboBoxPatologia.Name = "ComboBoxPatologia"
        Me.ComboBoxPatologia.Size = New System.Drawing.Size(440, 20)
        Me.ComboBoxPatologia.TabIndex = 0
        Me.CheckBoxInAtto.AutoSize = True
        Me.CheckBoxInAtto.Text = "In atto"
        Me.CheckBoxInAtto.Location = New System.Drawing.Point(470, 24)
        Me.CheckBoxInAtto.Name = "CheckBoxInAtto"
        Me.CheckBoxInAtto.TabIndex = 1
        Me.CheckBoxCompatibile.AutoSize = True
        Me.CheckBoxCompatibile.Text = "Compatibile con i rischi professionali"
        Me.CheckBoxCompatibile.Location = New System.Drawing.Point(12, 51)
        Me.CheckBoxCompatibile.Name = "CheckBoxCompatibile"
        Me.CheckBoxCompatibile.TabIndex = 2
        Me.LabelDataDiagnosi.AutoSize = True
        Me.LabelDataDiagnosi.Location = New System.Drawing.Point(12, 76)
        Me.LabelDataDiagnosi.Name = "LabelDataDiagnosi"
        Me.LabelDataDiagnosi.Text = "Data diagnosi"
        Me.DateTimePickerDataDiagnosi.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePickerDataDiagnosi.ShowCheckBox = True
        Me.DateTimePickerDataDiagnosi.Location = New System.Drawing.Point(12, 92)
        Me.DateTimePickerDataDiagnosi.Name = "DateTimePickerDataDiagnosi"
        Me.DateTimePickerDataDiagnosi.Size = New System.Drawing.Size(120, 20)
        Me.DateTimePickerDataDiagnosi.TabIndex = 3
        Me.LabelDataComunicazione.AutoSize = True
        Me.LabelDataComunicazione.Location = New System.Drawing.Point(170, 76)
        Me.LabelDataComunicazione.Name = "LabelDataComunicazione"
        Me.LabelDataComunicazione.Text = "Data comunicazione al Medico"
        Me.DateTimePickerDataComunicazione.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePickerDataComunicazione.ShowCheckBox = True
        Me.DateTimePickerDataComunicazione.Location = New System.Drawing.Point(170, 92)
        Me.DateTimePickerDataComunicazione.Name = "DateTimePickerDataComunicazione"
        Me.DateTimePickerDataComunicazione.Size = New System.Drawing.Size(120, 20)
        Me.DateTimePickerDataComunicazione.TabIndex = 4
        Me.LabelDataInizio.AutoSize = True
        Me.LabelDataInizio.Location = New System.Drawing.Point(350, 76)
        Me.LabelDataInizio.Name = "LabelDataInizio"
        Me.LabelDataInizio.Text = "Data inizio"
        Me.DateTimePickerDataInizio.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePickerDataInizio.ShowCheckBox = True
        Me.DateTimePickerDataInizio.Location = New System.Drawing.Point(350, 92)
        Me.DateTimePickerDataInizio.Name = "DateTimePickerDataInizio"
        Me.DateTimePickerDataInizio.Size = New System.Drawing.Size(120, 20)
        Me.DateTimePickerDataInizio.TabIndex = 5
        Me.LabelDataFine.AutoSize = True
        Me.LabelDataFine.Location = New System.Drawing.Point(500, 76)
        Me.LabelDataFine.Name = "LabelDataFine"
        Me.LabelDataFine.Text = "Data fine"
        Me.DateTimePickerDataFine.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePickerDataFine.ShowCheckBox = True
        Me.DateTimePickerDataFine.Location = New System.Drawing.Point(500, 92)
        Me.DateTimePickerDataFine.Name = "DateTimePickerDataFine"
        Me.DateTimePickerDataFine.Size = New System.Drawing.Size(120, 20)
        Me.DateTimePickerDataFine.TabIndex = 6
        Me.LabelEtaInizio.AutoSize = True
        Me.LabelEtaInizio.Location = New System.Drawing.Point(12, 121)
        Me.LabelEtaInizio.Name = "LabelEtaInizio"
        Me.LabelEtaInizio.Text = "Età inizio"
        Me.TextBoxEtaInizio.MaxLength = 3
        Me.TextBoxEtaInizio.Location = New System.Drawing.Point(12, 137)
        Me.TextBoxEtaInizio.Name = "TextBoxEtaInizio"
        Me.TextBoxEtaInizio.Size = New System.Drawing.Size(60, 20)
        Me.TextBoxEtaInizio.TabIndex = 7
        Me.LabelDose.AutoSize = True
        Me.LabelDose.Location = New System.Drawing.Point(170, 121)
        Me.LabelDose.Name = "LabelDose"
        Me.LabelDose.Text = "Dose"
        Me.TextBoxDose.MaxLength = 6
        Me.TextBoxDose.Location = New System.Drawing.Point(170, 137)
        Me.TextBoxDose.Name = "TextBoxDose"
        Me.TextBoxDose.Size = New System.Drawing.Size(60, 20)
        Me.TextBoxDose.TabIndex = 8
        Me.LabelDurataAnni.AutoSize = True
        Me.LabelDurataAnni.Location = New System.Drawing.Point(350, 121)
        Me.LabelDurataAnni.Name = "LabelDurataAnni"
        Me.LabelDurataAnni.Text = "Durata [anni]"
        Me.TextBoxDurataAnni.MaxLength = 3
        Me.TextBoxDurataAnni.Location = New System.Drawing.Point(350, 137)
        Me.TextBoxDurataAnni.Name = "TextBoxDurataAnni"
        Me.TextBoxDurataAnni.Size = New System.Drawing.Size(60, 20)
        Me.TextBoxDurataAnni.TabIndex = 9
        Me.LabelTerapia1.AutoSize = True
        Me.LabelTerapia1.Location = New System.Drawing.Point(12, 166)
        Me.LabelTerapia1.Name = "LabelTerapia1"
        Me.LabelTerapia1.Text = "Terapia 1"
        Me.TextBoxTerapia1.MaxLength = 200
        Me.TextBoxTerapia1.Location = New System.Drawing.Point(12, 182)
        Me.TextBoxTerapia1.Name = "TextBoxTerapia1"
        Me.TextBoxTerapia1.Size = New System.Drawing.Size(310, 20)
        Me.TextBoxTerapia1.TabIndex = 10
        Me.LabelTerapia2.AutoSize = True
        Me.LabelTerapia2.Location = New System.Drawing.Point(330, 166)
        Me.LabelTerapia2.Name = "LabelTerapia2"
        Me.LabelTerapia2.Text = "Terapia 2"
        Me.TextBoxTerapia2.MaxLength = 200
        Me.TextBoxTerapia2.Location = New System.Drawing.Point(330, 182)
        Me.TextBoxTerapia2.Name = "TextBoxTerapia2"
        Me.TextBoxTerapia2.Size = New System.Drawing.Size(323, 20)
        Me.TextBoxTerapia2.TabIndex = 11
        Me.LabelCommenti.AutoSize = True
        Me.LabelCommenti.Location = New System.Drawing.Point(12, 211)
        Me.LabelCommenti.Name = "LabelCommenti"
        Me.LabelCommenti.Text = "Note"
        Me.TextBoxCommenti.MaxLength = 1000
        Me.TextBoxCommenti.Multiline = True
        Me.TextBoxCommenti.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxCommenti.Location = New System.Drawing.Point(12, 227)
        Me.TextBoxCommenti.Name = "TextBoxCommenti"
        Me.TextBoxCommenti.Size = New System.Drawing.Size(641, 60)
        Me.TextBoxCommenti.TabIndex = 12
        '
        'L_AnamPatRem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(665, 359)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.MenuStrip2)
        Me.MainMenuStrip = Me.MenuStrip2
        Me.Name = "L_AnamPatRem"
        Me.Text = "Anamnesi patologica"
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
    Friend WithEvents LabelPatologia As System.Windows.Forms.Label
    Friend WithEvents ComboBoxPatologia As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxInAtto As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCompatibile As System.Windows.Forms.CheckBox
    Friend WithEvents LabelDataDiagnosi As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerDataDiagnosi As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelDataComunicazione As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerDataComunicazione As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelDataInizio As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerDataInizio As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelDataFine As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerDataFine As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelEtaInizio As System.Windows.Forms.Label
    Friend WithEvents TextBoxEtaInizio As System.Windows.Forms.TextBox
    Friend WithEvents LabelDose As System.Windows.Forms.Label
    Friend WithEvents TextBoxDose As System.Windows.Forms.TextBox
    Friend WithEvents LabelDurataAnni As System.Windows.Forms.Label
    Friend WithEvents TextBoxDurataAnni As System.Windows.Forms.TextBox
    Friend WithEvents LabelTerapia1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxTerapia1 As System.Windows.Forms.TextBox
    Friend WithEvents LabelTerapia2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxTerapia2 As System.Windows.Forms.TextBox
    Friend WithEvents LabelCommenti As System.Windows.Forms.Label
    Friend WithEvents TextBoxCommenti As System.Windows.Forms.TextBox
End Class
