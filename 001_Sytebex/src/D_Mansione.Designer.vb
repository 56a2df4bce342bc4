<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class D_Mansione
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

  'Richiesto da Progettazione form
  Private components As System.ComponentModel.IContainer

  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
    Me.mnuDocumento = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuDocumento_Nuovo = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuDocumento_Modifica = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
    Me.mnuDocumento_ApriDitta = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
    Me.mnuDocumento_Rimuovi = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuDocumento_Ripristina = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
    Me.mnuDocumento_Esci = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuControllo = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
    Me.AggiornaToolStripButton = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
    Me.PrecedenteToolStripButton = New System.Windows.Forms.ToolStripButton()
    Me.SuccessivoToolStripButton = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
    Me.SalvaToolStripButton = New System.Windows.Forms.ToolStripButton()
    Me.SalvaEsciToolStripButton = New System.Windows.Forms.ToolStripButton()
    Me.AnnullaToolStripButton = New System.Windows.Forms.ToolStripButton()
    Me.ResetToolStripButton = New System.Windows.Forms.ToolStripButton()
    Me.Panel1 = New System.Windows.Forms.Panel()
    Me.LabelMansione = New System.Windows.Forms.Label()
    Me.TextBoxMansione = New System.Windows.Forms.TextBox()
    Me.ButtonLookupMansione = New System.Windows.Forms.Button()
    Me.LabelVoceInail = New System.Windows.Forms.Label()
    Me.TextBoxVoceInail = New System.Windows.Forms.TextBox()
    Me.LabelEsami = New System.Windows.Forms.Label()
    Me.ButtonProtocolloStandard = New System.Windows.Forms.Button()
    Me.TextBoxEsame1 = New System.Windows.Forms.TextBox()
    Me.ButtonLookupEsame1 = New System.Windows.Forms.Button()
    Me.MaskedTextBoxMesi1 = New System.Windows.Forms.MaskedTextBox()
    Me.TextBoxEsame2 = New System.Windows.Forms.TextBox()
    Me.ButtonLookupEsame2 = New System.Windows.Forms.Button()
    Me.MaskedTextBoxMesi2 = New System.Windows.Forms.MaskedTextBox()
    Me.TextBoxEsame3 = New System.Windows.Forms.TextBox()
    Me.ButtonLookupEsame3 = New System.Windows.Forms.Button()
    Me.MaskedTextBoxMesi3 = New System.Windows.Forms.MaskedTextBox()
    Me.TextBoxEsame4 = New System.Windows.Forms.TextBox()
    Me.ButtonLookupEsame4 = New System.Windows.Forms.Button()
    Me.MaskedTextBoxMesi4 = New System.Windows.Forms.MaskedTextBox()
    Me.TextBoxEsame5 = New System.Windows.Forms.TextBox()
    Me.ButtonLookupEsame5 = New System.Windows.Forms.Button()
    Me.MaskedTextBoxMesi5 = New System.Windows.Forms.MaskedTextBox()
    Me.TextBoxEsame6 = New System.Windows.Forms.TextBox()
    Me.ButtonLookupEsame6 = New System.Windows.Forms.Button()
    Me.MaskedTextBoxMesi6 = New System.Windows.Forms.MaskedTextBox()
    Me.TextBoxEsame7 = New System.Windows.Forms.TextBox()
    Me.ButtonLookupEsame7 = New System.Windows.Forms.Button()
    Me.MaskedTextBoxMesi7 = New System.Windows.Forms.MaskedTextBox()
    Me.TextBoxEsame8 = New System.Windows.Forms.TextBox()
    Me.ButtonLookupEsame8 = New System.Windows.Forms.Button()
    Me.MaskedTextBoxMesi8 = New System.Windows.Forms.MaskedTextBox()
    Me.TextBoxEsame9 = New System.Windows.Forms.TextBox()
    Me.ButtonLookupEsame9 = New System.Windows.Forms.Button()
    Me.MaskedTextBoxMesi9 = New System.Windows.Forms.MaskedTextBox()
    Me.TextBoxEsame10 = New System.Windows.Forms.TextBox()
    Me.ButtonLookupEsame10 = New System.Windows.Forms.Button()
    Me.MaskedTextBoxMesi10 = New System.Windows.Forms.MaskedTextBox()
    Me.TextBoxEsame11 = New System.Windows.Forms.TextBox()
    Me.ButtonLookupEsame11 = New System.Windows.Forms.Button()
    Me.MaskedTextBoxMesi11 = New System.Windows.Forms.MaskedTextBox()
    Me.TextBoxEsame12 = New System.Windows.Forms.TextBox()
    Me.ButtonLookupEsame12 = New System.Windows.Forms.Button()
    Me.MaskedTextBoxMesi12 = New System.Windows.Forms.MaskedTextBox()
    Me.LabelRischi = New System.Windows.Forms.Label()
    Me.DataGridViewRischi = New System.Windows.Forms.DataGridView()
    Me.ButtonAdd = New System.Windows.Forms.Button()
    Me.ButtonApri = New System.Windows.Forms.Button()
    Me.ButtonElimina = New System.Windows.Forms.Button()
    Me.LabelCommenti = New System.Windows.Forms.Label()
    Me.TextBoxCommenti = New System.Windows.Forms.TextBox()
    Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
    Me.SuspendLayout()
    '
    'MenuStrip1
    '
    Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDocumento, Me.mnuControllo})
    Me.MenuStrip1.Name = "MenuStrip1"
    Me.MenuStrip1.Text = "MenuStrip1"
    '
    'mnuDocumento
    '
    Me.mnuDocumento.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDocumento_Nuovo, Me.mnuDocumento_Modifica, Me.ToolStripSeparator3, Me.mnuDocumento_ApriDitta, Me.ToolStripSeparator4, Me.mnuDocumento_Rimuovi, Me.mnuDocumento_Ripristina, Me.ToolStripSeparator1, Me.mnuDocumento_Esci})
    Me.mnuDocumento.Text = "Documento"
    Me.mnuDocumento.Name = "mnuDocumento"
    '
    'mnuDocumento_Nuovo
    '
    Me.mnuDocumento_Nuovo.Text = "Nuovo"
    Me.mnuDocumento_Nuovo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
    Me.mnuDocumento_Nuovo.Name = "mnuDocumento_Nuovo"
    '
    'mnuDocumento_Modifica
    '
    Me.mnuDocumento_Modifica.Text = "Modifica"
    Me.mnuDocumento_Modifica.Name = "mnuDocumento_Modifica"
    '
    'ToolStripSeparator3
    '
    Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
    '
    'mnuDocumento_ApriDitta
    '
    Me.mnuDocumento_ApriDitta.Text = "Apri Azienda"
    Me.mnuDocumento_ApriDitta.Name = "mnuDocumento_ApriDitta"
    '
    'ToolStripSeparator4
    '
    Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
    '
    'mnuDocumento_Rimuovi
    '
    Me.mnuDocumento_Rimuovi.Text = "Rimuovi"
    Me.mnuDocumento_Rimuovi.Name = "mnuDocumento_Rimuovi"
    '
    'mnuDocumento_Ripristina
    '
    Me.mnuDocumento_Ripristina.Text = "Ripristina"
    Me.mnuDocumento_Ripristina.Name = "mnuDocumento_Ripristina"
    '
    'ToolStripSeparator1
    '
    Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
    '
    'mnuDocumento_Esci
    '
    Me.mnuDocumento_Esci.Text = "Esci"
    Me.mnuDocumento_Esci.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
    Me.mnuDocumento_Esci.Name = "mnuDocumento_Esci"
    '
    'mnuControllo
    '
    Me.mnuControllo.Text = "Controllo"
    Me.mnuControllo.Name = "mnuControllo"
    '
    'ToolStrip1
    '
    Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AggiornaToolStripButton, Me.ToolStripSeparator2, Me.PrecedenteToolStripButton, Me.SuccessivoToolStripButton, Me.ToolStripSeparator5, Me.SalvaToolStripButton, Me.SalvaEsciToolStripButton, Me.AnnullaToolStripButton, Me.ResetToolStripButton})
    Me.ToolStrip1.Name = "ToolStrip1"
    Me.ToolStrip1.Text = "ToolStrip1"
    '
    'AggiornaToolStripButton
    '
    Me.AggiornaToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    Me.AggiornaToolStripButton.Text = "Aggiorna"
    Me.AggiornaToolStripButton.Name = "AggiornaToolStripButton"
    '
    'ToolStripSeparator2
    '
    Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
    '
    'PrecedenteToolStripButton
    '
    Me.PrecedenteToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    Me.PrecedenteToolStripButton.Text = "<"
    Me.PrecedenteToolStripButton.Name = "PrecedenteToolStripButton"
    '
    'SuccessivoToolStripButton
    '
    Me.SuccessivoToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    Me.SuccessivoToolStripButton.Text = ">"
    Me.SuccessivoToolStripButton.Name = "SuccessivoToolStripButton"
    '
    'ToolStripSeparator5
    '
    Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
    '
    'SalvaToolStripButton
    '
    Me.SalvaToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    Me.SalvaToolStripButton.Text = "Salva"
    Me.SalvaToolStripButton.Name = "SalvaToolStripButton"
    '
    'SalvaEsciToolStripButton
    '
    Me.SalvaEsciToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    Me.SalvaEsciToolStripButton.Text = "Salva + Esci"
    Me.SalvaEsciToolStripButton.Name = "SalvaEsciToolStripButton"
    '
    'AnnullaToolStripButton
    '
    Me.AnnullaToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    Me.AnnullaToolStripButton.Text = "Annulla"
    Me.AnnullaToolStripButton.Name = "AnnullaToolStripButton"
    '
    'ResetToolStripButton
    '
    Me.ResetToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    Me.ResetToolStripButton.Text = "Reset"
    Me.ResetToolStripButton.Name = "ResetToolStripButton"
    '
    'Panel1
    '
    Me.Panel1.Controls.Add(Me.LabelMansione)
    Me.Panel1.Controls.Add(Me.TextBoxMansione)
    Me.Panel1.Controls.Add(Me.ButtonLookupMansione)
    Me.Panel1.Controls.Add(Me.LabelVoceInail)
    Me.Panel1.Controls.Add(Me.TextBoxVoceInail)
    Me.Panel1.Controls.Add(Me.LabelEsami)
    Me.Panel1.Controls.Add(Me.ButtonProtocolloStandard)
    Me.Panel1.Controls.Add(Me.TextBoxEsame1)
    Me.Panel1.Controls.Add(Me.ButtonLookupEsame1)
    Me.Panel1.Controls.Add(Me.MaskedTextBoxMesi1)
    Me.Panel1.Controls.Add(Me.TextBoxEsame2)
    Me.Panel1.Controls.Add(Me.ButtonLookupEsame2)
    Me.Panel1.Controls.Add(Me.MaskedTextBoxMesi2)
    Me.Panel1.Controls.Add(Me.TextBoxEsame3)
    Me.Panel1.Controls.Add(Me.ButtonLookupEsame3)
    Me.Panel1.Controls.Add(Me.MaskedTextBoxMesi3)
    Me.Panel1.Controls.Add(Me.TextBoxEsame4)
    Me.Panel1.Controls.Add(Me.ButtonLookupEsame4)
    Me.Panel1.Controls.Add(Me.MaskedTextBoxMesi4)
    Me.Panel1.Controls.Add(Me.TextBoxEsame5)
    Me.Panel1.Controls.Add(Me.ButtonLookupEsame5)
    Me.Panel1.Controls.Add(Me.MaskedTextBoxMesi5)
    Me.Panel1.Controls.Add(Me.TextBoxEsame6)
    Me.Panel1.Controls.Add(Me.ButtonLookupEsame6)
    Me.Panel1.Controls.Add(Me.MaskedTextBoxMesi6)
    Me.Panel1.Controls.Add(Me.TextBoxEsame7)
    Me.Panel1.Controls.Add(Me.ButtonLookupEsame7)
    Me.Panel1.Controls.Add(Me.MaskedTextBoxMesi7)
    Me.Panel1.Controls.Add(Me.TextBoxEsame8)
    Me.Panel1.Controls.Add(Me.ButtonLookupEsame8)
    Me.Panel1.Controls.Add(Me.MaskedTextBoxMesi8)
    Me.Panel1.Controls.Add(Me.TextBoxEsame9)
    Me.Panel1.Controls.Add(Me.ButtonLookupEsame9)
    Me.Panel1.Controls.Add(Me.MaskedTextBoxMesi9)
    Me.Panel1.Controls.Add(Me.TextBoxEsame10)
    Me.Panel1.Controls.Add(Me.ButtonLookupEsame10)
    Me.Panel1.Controls.Add(Me.MaskedTextBoxMesi10)
    Me.Panel1.Controls.Add(Me.TextBoxEsame11)
    Me.Panel1.Controls.Add(Me.ButtonLookupEsame11)
    Me.Panel1.Controls.Add(Me.MaskedTextBoxMesi11)
    Me.Panel1.Controls.Add(Me.TextBoxEsame12)
    Me.Panel1.Controls.Add(Me.ButtonLookupEsame12)
    Me.Panel1.Controls.Add(Me.MaskedTextBoxMesi12)
    Me.Panel1.Controls.Add(Me.LabelRischi)
    Me.Panel1.Controls.Add(Me.DataGridViewRischi)
    Me.Panel1.Controls.Add(Me.ButtonAdd)
    Me.Panel1.Controls.Add(Me.ButtonApri)
    Me.Panel1.Controls.Add(Me.ButtonElimina)
    Me.Panel1.Controls.Add(Me.LabelCommenti)
    Me.Panel1.Controls.Add(Me.TextBoxCommenti)
    Me.Panel1.Location = New System.Drawing.Point(0, 52)
    Me.Panel1.Size = New System.Drawing.Size(665, 484)
    Me.Panel1.AutoScroll = True
    Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Panel1.Name = "Panel1"
    '
    'LabelMansione
    '
    Me.LabelMansione.Location = New System.Drawing.Point(12, 6)
    Me.LabelMansione.AutoSize = True
    Me.LabelMansione.Text = "Mansione"
    Me.LabelMansione.Name = "LabelMansione"
    '
    'TextBoxMansione
    '
    Me.TextBoxMansione.Location = New System.Drawing.Point(12, 22)
    Me.TextBoxMansione.Size = New System.Drawing.Size(560, 20)
    Me.TextBoxMansione.MaxLength = 100
    Me.TextBoxMansione.Name = "TextBoxMansione"
    '
    'ButtonLookupMansione
    '
    Me.ButtonLookupMansione.Location = New System.Drawing.Point(575, 22)
    Me.ButtonLookupMansione.Size = New System.Drawing.Size(22, 20)
    Me.ButtonLookupMansione.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold)
    Me.ButtonLookupMansione.Text = ",,,"
    Me.ButtonLookupMansione.UseVisualStyleBackColor = True
    Me.ButtonLookupMansione.Name = "ButtonLookupMansione"
    '
    'LabelVoceInail
    '
    Me.LabelVoceInail.Location = New System.Drawing.Point(12, 48)
    Me.LabelVoceInail.AutoSize = True
    Me.LabelVoceInail.Text = "Voce INAIL"
    Me.LabelVoceInail.Name = "LabelVoceInail"
    '
    'TextBoxVoceInail
    '
    Me.TextBoxVoceInail.Location = New System.Drawing.Point(12, 64)
    Me.TextBoxVoceInail.Size = New System.Drawing.Size(200, 20)
    Me.TextBoxVoceInail.MaxLength = 50
    Me.TextBoxVoceInail.Name = "TextBoxVoceInail"
    '
    'LabelEsami
    '
    Me.LabelEsami.Location = New System.Drawing.Point(12, 94)
    Me.LabelEsami.AutoSize = True
    Me.LabelEsami.Text = "Protocollo sanitario (esame, periodo in mesi)"
    Me.LabelEsami.Name = "LabelEsami"
    '
    'ButtonProtocolloStandard
    '
    Me.ButtonProtocolloStandard.Location = New System.Drawing.Point(430, 88)
    Me.ButtonProtocolloStandard.Size = New System.Drawing.Size(180, 22)
    Me.ButtonProtocolloStandard.Text = "Protocollo standard"
    Me.ButtonProtocolloStandard.UseVisualStyleBackColor = True
    Me.ButtonProtocolloStandard.Name = "ButtonProtocolloStandard"
    '
    'TextBoxEsame1
    '
    Me.TextBoxEsame1.Location = New System.Drawing.Point(12, 112)
    Me.TextBoxEsame1.Size = New System.Drawing.Size(230, 20)
    Me.TextBoxEsame1.MaxLength = 100
    Me.TextBoxEsame1.Name = "TextBoxEsame1"
    '
    'ButtonLookupEsame1
    '
    Me.ButtonLookupEsame1.Location = New System.Drawing.Point(244, 112)
    Me.ButtonLookupEsame1.Size = New System.Drawing.Size(22, 20)
    Me.ButtonLookupEsame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold)
    Me.ButtonLookupEsame1.Text = ",,,"
    Me.ButtonLookupEsame1.UseVisualStyleBackColor = True
    Me.ButtonLookupEsame1.Name = "ButtonLookupEsame1"
    '
    'MaskedTextBoxMesi1
    '
    Me.MaskedTextBoxMesi1.Location = New System.Drawing.Point(270, 112)
    Me.MaskedTextBoxMesi1.Size = New System.Drawing.Size(35, 20)
    Me.MaskedTextBoxMesi1.Mask = "999"
    Me.MaskedTextBoxMesi1.Name = "MaskedTextBoxMesi1"
    '
    'TextBoxEsame2
    '
    Me.TextBoxEsame2.Location = New System.Drawing.Point(12, 138)
    Me.TextBoxEsame2.Size = New System.Drawing.Size(230, 20)
    Me.TextBoxEsame2.MaxLength = 100
    Me.TextBoxEsame2.Name = "TextBoxEsame2"
    '
    'ButtonLookupEsame2
    '
    Me.ButtonLookupEsame2.Location = New System.Drawing.Point(244, 138)
    Me.ButtonLookupEsame2.Size = New System.Drawing.Size(22, 20)
    Me.ButtonLookupEsame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold)
    Me.ButtonLookupEsame2.Text = ",,,"
    Me.ButtonLookupEsame2.UseVisualStyleBackColor = True
    Me.ButtonLookupEsame2.Name = "ButtonLookupEsame2"
    '
    'MaskedTextBoxMesi2
    '
    Me.MaskedTextBoxMesi2.Location = New System.Drawing.Point(270, 138)
    Me.MaskedTextBoxMesi2.Size = New System.Drawing.Size(35, 20)
    Me.MaskedTextBoxMesi2.Mask = "999"
    Me.MaskedTextBoxMesi2.Name = "MaskedTextBoxMesi2"
    '
    'TextBoxEsame3
    '
    Me.TextBoxEsame3.Location = New System.Drawing.Point(12, 164)
    Me.TextBoxEsame3.Size = New System.Drawing.Size(230, 20)
    Me.TextBoxEsame3.MaxLength = 100
    Me.TextBoxEsame3.Name = "TextBoxEsame3"
    '
    'ButtonLookupEsame3
    '
    Me.ButtonLookupEsame3.Location = New System.Drawing.Point(244, 164)
    Me.ButtonLookupEsame3.Size = New System.Drawing.Size(22, 20)
    Me.ButtonLookupEsame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold)
    Me.ButtonLookupEsame3.Text = ",,,"
    Me.ButtonLookupEsame3.UseVisualStyleBackColor = True
    Me.ButtonLookupEsame3.Name = "ButtonLookupEsame3"
    '
    'MaskedTextBoxMesi3
    '
    Me.MaskedTextBoxMesi3.Location = New System.Drawing.Point(270, 164)
    Me.MaskedTextBoxMesi3.Size = New System.Drawing.Size(35, 20)
    Me.MaskedTextBoxMesi3.Mask = "999"
    Me.MaskedTextBoxMesi3.Name = "MaskedTextBoxMesi3"
    '
    'TextBoxEsame4
    '
    Me.TextBoxEsame4.Location = New System.Drawing.Point(12, 190)
    Me.TextBoxEsame4.Size = New System.Drawing.Size(230, 20)
    Me.TextBoxEsame4.MaxLength = 100
    Me.TextBoxEsame4.Name = "TextBoxEsame4"
    '
    'ButtonLookupEsame4
    '
    Me.ButtonLookupEsame4.Location = New System.Drawing.Point(244, 190)
    Me.ButtonLookupEsame4.Size = New System.Drawing.Size(22, 20)
    Me.ButtonLookupEsame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold)
    Me.ButtonLookupEsame4.Text = ",,,"
    Me.ButtonLookupEsame4.UseVisualStyleBackColor = True
    Me.ButtonLookupEsame4.Name = "ButtonLookupEsame4"
    '
    'MaskedTextBoxMesi4
    '
    Me.MaskedTextBoxMesi4.Location = New System.Drawing.Point(270, 190)
    Me.MaskedTextBoxMesi4.Size = New System.Drawing.Size(35, 20)
    Me.MaskedTextBoxMesi4.Mask = "999"
    Me.MaskedTextBoxMesi4.Name = "MaskedTextBoxMesi4"
    '
    'TextBoxEsame5
    '
    Me.TextBoxEsame5.Location = New System.Drawing.Point(12, 216)
    Me.TextBoxEsame5.Size = New System.Drawing.Size(230, 20)
    Me.TextBoxEsame5.MaxLength = 100
    Me.TextBoxEsame5.Name = "TextBoxEsame5"
    '
    'ButtonLookupEsame5
    '
    Me.ButtonLookupEsame5.Location = New System.Drawing.Point(244, 216)
    Me.ButtonLookupEsame5.Size = New System.Drawing.Size(22, 20)
    Me.ButtonLookupEsame5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold)
    Me.ButtonLookupEsame5.Text = ",,,"
    Me.ButtonLookupEsame5.UseVisualStyleBackColor = True
    Me.ButtonLookupEsame5.Name = "ButtonLookupEsame5"
    '
    'MaskedTextBoxMesi5
    '
    Me.MaskedTextBoxMesi5.Location = New System.Drawing.Point(270, 216)
    Me.MaskedTextBoxMesi5.Size = New System.Drawing.Size(35, 20)
    Me.MaskedTextBoxMesi5.Mask = "999"
    Me.MaskedTextBoxMesi5.Name = "MaskedTextBoxMesi5"
    '
    'TextBoxEsame6
    '
    Me.TextBoxEsame6.Location = New System.Drawing.Point(12, 242)
    Me.TextBoxEsame6.Size = New System.Drawing.Size(230, 20)
    Me.TextBoxEsame6.MaxLength = 100
    Me.TextBoxEsame6.Name = "TextBoxEsame6"
    '
    'ButtonLookupEsame6
    '
    Me.ButtonLookupEsame6.Location = New System.Drawing.Point(244, 242)
    Me.ButtonLookupEsame6.Size = New System.Drawing.Size(22, 20)
    Me.ButtonLookupEsame6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold)
    Me.ButtonLookupEsame6.Text = ",,,"
    Me.ButtonLookupEsame6.UseVisualStyleBackColor = True
    Me.ButtonLookupEsame6.Name = "ButtonLookupEsame6"
    '
    'MaskedTextBoxMesi6
    '
    Me.MaskedTextBoxMesi6.Location = New System.Drawing.Point(270, 242)
    Me.MaskedTextBoxMesi6.Size = New System.Drawing.Size(35, 20)
    Me.MaskedTextBoxMesi6.Mask = "999"
    Me.MaskedTextBoxMesi6.Name = "MaskedTextBoxMesi6"
    '
    'TextBoxEsame7
    '
    Me.TextBoxEsame7.Location = New System.Drawing.Point(338, 112)
    Me.TextBoxEsame7.Size = New System.Drawing.Size(230, 20)
    Me.TextBoxEsame7.MaxLength = 100
    Me.TextBoxEsame7.Name = "TextBoxEsame7"
    '
    'ButtonLookupEsame7
    '
    Me.ButtonLookupEsame7.Location = New System.Drawing.Point(570, 112)
    Me.ButtonLookupEsame7.Size = New System.Drawing.Size(22, 20)
    Me.ButtonLookupEsame7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold)
    Me.ButtonLookupEsame7.Text = ",,,"
    Me.ButtonLookupEsame7.UseVisualStyleBackColor = True
    Me.ButtonLookupEsame7.Name = "ButtonLookupEsame7"
    '
    'MaskedTextBoxMesi7
    '
    Me.MaskedTextBoxMesi7.Location = New System.Drawing.Point(596, 112)
    Me.MaskedTextBoxMesi7.Size = New System.Drawing.Size(35, 20)
    Me.MaskedTextBoxMesi7.Mask = "999"
    Me.MaskedTextBoxMesi7.Name = "MaskedTextBoxMesi7"
    '
    'TextBoxEsame8
    '
    Me.TextBoxEsame8.Location = New System.Drawing.Point(338, 138)
    Me.TextBoxEsame8.Size = New System.Drawing.Size(230, 20)
    Me.TextBoxEsame8.MaxLength = 100
    Me.TextBoxEsame8.Name = "TextBoxEsame8"
    '
    'ButtonLookupEsame8
    '
    Me.ButtonLookupEsame8.Location = New System.Drawing.Point(570, 138)
    Me.ButtonLookupEsame8.Size = New System.Drawing.Size(22, 20)
    Me.ButtonLookupEsame8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold)
    Me.ButtonLookupEsame8.Text = ",,,"
    Me.ButtonLookupEsame8.UseVisualStyleBackColor = True
    Me.ButtonLookupEsame8.Name = "ButtonLookupEsame8"
    '
    'MaskedTextBoxMesi8
    '
    Me.MaskedTextBoxMesi8.Location = New System.Drawing.Point(596, 138)
    Me.MaskedTextBoxMesi8.Size = New System.Drawing.Size(35, 20)
    Me.MaskedTextBoxMesi8.Mask = "999"
    Me.MaskedTextBoxMesi8.Name = "MaskedTextBoxMesi8"
    '
    'TextBoxEsame9
    '
    Me.TextBoxEsame9.Location = New System.Drawing.Point(338, 164)
    Me.TextBoxEsame9.Size = New System.Drawing.Size(230, 20)
    Me.TextBoxEsame9.MaxLength = 100
    Me.TextBoxEsame9.Name = "TextBoxEsame9"
    '
    'ButtonLookupEsame9
    '
    Me.ButtonLookupEsame9.Location = New System.Drawing.Point(570, 164)
    Me.ButtonLookupEsame9.Size = New System.Drawing.Size(22, 20)
    Me.ButtonLookupEsame9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold)
    Me.ButtonLookupEsame9.Text = ",,,"
    Me.ButtonLookupEsame9.UseVisualStyleBackColor = True
    Me.ButtonLookupEsame9.Name = "ButtonLookupEsame9"
    '
    'MaskedTextBoxMesi9
    '
    Me.MaskedTextBoxMesi9.Location = New System.Drawing.Point(596, 164)
    Me.MaskedTextBoxMesi9.Size = New System.Drawing.Size(35, 20)
    Me.MaskedTextBoxMesi9.Mask = "999"
    Me.MaskedTextBoxMesi9.Name = "MaskedTextBoxMesi9"
    '
    'TextBoxEsame10
    '
    Me.TextBoxEsame10.Location = New System.Drawing.Point(338, 190)
    Me.TextBoxEsame10.Size = New System.Drawing.Size(230, 20)
    Me.TextBoxEsame10.MaxLength = 100
    Me.TextBoxEsame10.Name = "TextBoxEsame10"
    '
    'ButtonLookupEsame10
    '
    Me.ButtonLookupEsame10.Location = New System.Drawing.Point(570, 190)
    Me.ButtonLookupEsame10.Size = New System.Drawing.Size(22, 20)
    Me.ButtonLookupEsame10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold)
    Me.ButtonLookupEsame10.Text = ",,,"
    Me.ButtonLookupEsame10.UseVisualStyleBackColor = True
    Me.ButtonLookupEsame10.Name = "ButtonLookupEsame10"
    '
    'MaskedTextBoxMesi10
    '
    Me.MaskedTextBoxMesi10.Location = New System.Drawing.Point(596, 190)
    Me.MaskedTextBoxMesi10.Size = New System.Drawing.Size(35, 20)
    Me.MaskedTextBoxMesi10.Mask = "999"
    Me.MaskedTextBoxMesi10.Name = "MaskedTextBoxMesi10"
    '
    'TextBoxEsame11
    '
    Me.TextBoxEsame11.Location = New System.Drawing.Point(338, 216)
    Me.TextBoxEsame11.Size = New System.Drawing.Size(230, 20)
    Me.TextBoxEsame11.MaxLength = 100
    Me.TextBoxEsame11.Name = "TextBoxEsame11"
    '
    'ButtonLookupEsame11
    '
    Me.ButtonLookupEsame11.Location = New System.Drawing.Point(570, 216)
    Me.ButtonLookupEsame11.Size = New System.Drawing.Size(22, 20)
    Me.ButtonLookupEsame11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold)
    Me.ButtonLookupEsame11.Text = ",,,"
    Me.ButtonLookupEsame11.UseVisualStyleBackColor = True
    Me.ButtonLookupEsame11.Name = "ButtonLookupEsame11"
    '
    'MaskedTextBoxMesi11
    '
    Me.MaskedTextBoxMesi11.Location = New System.Drawing.Point(596, 216)
    Me.MaskedTextBoxMesi11.Size = New System.Drawing.Size(35, 20)
    Me.MaskedTextBoxMesi11.Mask = "999"
    Me.MaskedTextBoxMesi11.Name = "MaskedTextBoxMesi11"
    '
    'TextBoxEsame12
    '
    Me.TextBoxEsame12.Location = New System.Drawing.Point(338, 242)
    Me.TextBoxEsame12.Size = New System.Drawing.Size(230, 20)
    Me.TextBoxEsame12.MaxLength = 100
    Me.TextBoxEsame12.Name = "TextBoxEsame12"
    '
    'ButtonLookupEsame12
    '
    Me.ButtonLookupEsame12.Location = New System.Drawing.Point(570, 242)
    Me.ButtonLookupEsame12.Size = New System.Drawing.Size(22, 20)
    Me.ButtonLookupEsame12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold)
    Me.ButtonLookupEsame12.Text = ",,,"
    Me.ButtonLookupEsame12.UseVisualStyleBackColor = True
    Me.ButtonLookupEsame12.Name = "ButtonLookupEsame12"
    '
    'MaskedTextBoxMesi12
    '
    Me.MaskedTextBoxMesi12.Location = New System.Drawing.Point(596, 242)
    Me.MaskedTextBoxMesi12.Size = New System.Drawing.Size(35, 20)
    Me.MaskedTextBoxMesi12.Mask = "999"
    Me.MaskedTextBoxMesi12.Name = "MaskedTextBoxMesi12"
    '
    'LabelRischi
    '
    Me.LabelRischi.Location = New System.Drawing.Point(12, 272)
    Me.LabelRischi.AutoSize = True
    Me.LabelRischi.Text = "Rischi"
    Me.LabelRischi.Name = "LabelRischi"
    '
    'DataGridViewRischi
    '
    Me.DataGridViewRischi.Location = New System.Drawing.Point(12, 288)
    Me.DataGridViewRischi.Size = New System.Drawing.Size(540, 110)
    Me.DataGridViewRischi.AllowUserToAddRows = False
    Me.DataGridViewRischi.AllowUserToDeleteRows = False
    Me.DataGridViewRischi.ReadOnly = True
    Me.DataGridViewRischi.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.DataGridViewRischi.RowHeadersVisible = False
    Me.DataGridViewRischi.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
    Me.DataGridViewRischi.MultiSelect = False
    Me.DataGridViewRischi.Name = "DataGridViewRischi"
    '
    'ButtonAdd
    '
    Me.ButtonAdd.Location = New System.Drawing.Point(560, 288)
    Me.ButtonAdd.Size = New System.Drawing.Size(90, 23)
    Me.ButtonAdd.Text = "Aggiungi"
    Me.ButtonAdd.UseVisualStyleBackColor = True
    Me.ButtonAdd.Name = "ButtonAdd"
    '
    'ButtonApri
    '
    Me.ButtonApri.Location = New System.Drawing.Point(560, 315)
    Me.ButtonApri.Size = New System.Drawing.Size(90, 23)
    Me.ButtonApri.Text = "Apri"
    Me.ButtonApri.UseVisualStyleBackColor = True
    Me.ButtonApri.Name = "ButtonApri"
    '
    'ButtonElimina
    '
    Me.ButtonElimina.Location = New System.Drawing.Point(560, 342)
    Me.ButtonElimina.Size = New System.Drawing.Size(90, 23)
    Me.ButtonElimina.Text = "Elimina"
    Me.ButtonElimina.UseVisualStyleBackColor = True
    Me.ButtonElimina.Name = "ButtonElimina"
    '
    'LabelCommenti
    '
    Me.LabelCommenti.Location = New System.Drawing.Point(12, 404)
    Me.LabelCommenti.AutoSize = True
    Me.LabelCommenti.Text = "Note"
    Me.LabelCommenti.Name = "LabelCommenti"
    '
    'TextBoxCommenti
    '
    Me.TextBoxCommenti.Location = New System.Drawing.Point(12, 420)
    Me.TextBoxCommenti.Size = New System.Drawing.Size(641, 50)
    Me.TextBoxCommenti.Multiline = True
    Me.TextBoxCommenti.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Me.TextBoxCommenti.MaxLength = 1000
    Me.TextBoxCommenti.Name = "TextBoxCommenti"
    '
    'MenuStrip2
    '
    Me.MenuStrip2.Name = "MenuStrip2"
    Me.MenuStrip2.Visible = False
    '
    'D_Mansione
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(665, 536)
    Me.Controls.Add(Me.Panel1)
    Me.Controls.Add(Me.ToolStrip1)
    Me.Controls.Add(Me.MenuStrip1)
    Me.Controls.Add(Me.MenuStrip2)
    Me.MainMenuStrip = Me.MenuStrip2
    Me.Name = "D_Mansione"
    Me.Text = "Mansione"
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
  Friend WithEvents mnuDocumento As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuDocumento_Nuovo As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuDocumento_Modifica As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents mnuDocumento_ApriDitta As System.Windows.Forms.ToolStripMenuItem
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
  Friend WithEvents Panel1 As System.Windows.Forms.Panel
  Friend WithEvents LabelMansione As System.Windows.Forms.Label
  Friend WithEvents TextBoxMansione As System.Windows.Forms.TextBox
  Friend WithEvents ButtonLookupMansione As System.Windows.Forms.Button
  Friend WithEvents LabelVoceInail As System.Windows.Forms.Label
  Friend WithEvents TextBoxVoceInail As System.Windows.Forms.TextBox
  Friend WithEvents LabelEsami As System.Windows.Forms.Label
  Friend WithEvents ButtonProtocolloStandard As System.Windows.Forms.Button
  Friend WithEvents TextBoxEsame1 As System.Windows.Forms.TextBox
  Friend WithEvents ButtonLookupEsame1 As System.Windows.Forms.Button
  Friend WithEvents MaskedTextBoxMesi1 As System.Windows.Forms.MaskedTextBox
  Friend WithEvents TextBoxEsame2 As System.Windows.Forms.TextBox
  Friend WithEvents ButtonLookupEsame2 As System.Windows.Forms.Button
  Friend WithEvents MaskedTextBoxMesi2 As System.Windows.Forms.MaskedTextBox
  Friend WithEvents TextBoxEsame3 As System.Windows.Forms.TextBox
  Friend WithEvents ButtonLookupEsame3 As System.Windows.Forms.Button
  Friend WithEvents MaskedTextBoxMesi3 As System.Windows.Forms.MaskedTextBox
  Friend WithEvents TextBoxEsame4 As System.Windows.Forms.TextBox
  Friend WithEvents ButtonLookupEsame4 As System.Windows.Forms.Button
  Friend WithEvents MaskedTextBoxMesi4 As System.Windows.Forms.MaskedTextBox
  Friend WithEvents TextBoxEsame5 As System.Windows.Forms.TextBox
  Friend WithEvents ButtonLookupEsame5 As System.Windows.Forms.Button
  Friend WithEvents MaskedTextBoxMesi5 As System.Windows.Forms.MaskedTextBox
  Friend WithEvents TextBoxEsame6 As System.Windows.Forms.TextBox
  Friend WithEvents ButtonLookupEsame6 As System.Windows.Forms.Button
  Friend WithEvents MaskedTextBoxMesi6 As System.Windows.Forms.MaskedTextBox
  Friend WithEvents TextBoxEsame7 As System.Windows.Forms.TextBox
  Friend WithEvents ButtonLookupEsame7 As System.Windows.Forms.Button
  Friend WithEvents MaskedTextBoxMesi7 As System.Windows.Forms.MaskedTextBox
  Friend WithEvents TextBoxEsame8 As System.Windows.Forms.TextBox
  Friend WithEvents ButtonLookupEsame8 As System.Windows.Forms.Button
  Friend WithEvents MaskedTextBoxMesi8 As System.Windows.Forms.MaskedTextBox
  Friend WithEvents TextBoxEsame9 As System.Windows.Forms.TextBox
  Friend WithEvents ButtonLookupEsame9 As System.Windows.Forms.Button
  Friend WithEvents MaskedTextBoxMesi9 As System.Windows.Forms.MaskedTextBox
  Friend WithEvents TextBoxEsame10 As System.Windows.Forms.TextBox
  Friend WithEvents ButtonLookupEsame10 As System.Windows.Forms.Button
  Friend WithEvents MaskedTextBoxMesi10 As System.Windows.Forms.MaskedTextBox
  Friend WithEvents TextBoxEsame11 As System.Windows.Forms.TextBox
  Friend WithEvents ButtonLookupEsame11 As System.Windows.Forms.Button
  Friend WithEvents MaskedTextBoxMesi11 As System.Windows.Forms.MaskedTextBox
  Friend WithEvents TextBoxEsame12 As System.Windows.Forms.TextBox
  Friend WithEvents ButtonLookupEsame12 As System.Windows.Forms.Button
  Friend WithEvents MaskedTextBoxMesi12 As System.Windows.Forms.MaskedTextBox
  Friend WithEvents LabelRischi As System.Windows.Forms.Label
  Friend WithEvents DataGridViewRischi As System.Windows.Forms.DataGridView
  Friend WithEvents ButtonAdd As System.Windows.Forms.Button
  Friend WithEvents ButtonApri As System.Windows.Forms.Button
  Friend WithEvents ButtonElimina As System.Windows.Forms.Button
  Friend WithEvents LabelCommenti As System.Windows.Forms.Label
  Friend WithEvents TextBoxCommenti As System.Windows.Forms.TextBox
  Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
End Class
