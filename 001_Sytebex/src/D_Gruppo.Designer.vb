<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class D_Gruppo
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
    Me.LabelGruppo = New System.Windows.Forms.Label()
    Me.TextBoxGruppo = New System.Windows.Forms.TextBox()
    Me.LabelDataInizio = New System.Windows.Forms.Label()
    Me.DateTimePickerDataInizio = New System.Windows.Forms.DateTimePicker()
    Me.LabelPeriodo = New System.Windows.Forms.Label()
    Me.MaskedTextBoxPeriodo = New System.Windows.Forms.MaskedTextBox()
    Me.LabelEsami = New System.Windows.Forms.Label()
    Me.TextBoxEsame1 = New System.Windows.Forms.TextBox()
    Me.ButtonLookupEsame1 = New System.Windows.Forms.Button()
    Me.TextBoxEsame2 = New System.Windows.Forms.TextBox()
    Me.ButtonLookupEsame2 = New System.Windows.Forms.Button()
    Me.TextBoxEsame3 = New System.Windows.Forms.TextBox()
    Me.ButtonLookupEsame3 = New System.Windows.Forms.Button()
    Me.TextBoxEsame4 = New System.Windows.Forms.TextBox()
    Me.ButtonLookupEsame4 = New System.Windows.Forms.Button()
    Me.TextBoxEsame5 = New System.Windows.Forms.TextBox()
    Me.ButtonLookupEsame5 = New System.Windows.Forms.Button()
    Me.TextBoxEsame6 = New System.Windows.Forms.TextBox()
    Me.ButtonLookupEsame6 = New System.Windows.Forms.Button()
    Me.TextBoxEsame7 = New System.Windows.Forms.TextBox()
    Me.ButtonLookupEsame7 = New System.Windows.Forms.Button()
    Me.TextBoxEsame8 = New System.Windows.Forms.TextBox()
    Me.ButtonLookupEsame8 = New System.Windows.Forms.Button()
    Me.TextBoxEsame9 = New System.Windows.Forms.TextBox()
    Me.ButtonLookupEsame9 = New System.Windows.Forms.Button()
    Me.TextBoxEsame10 = New System.Windows.Forms.TextBox()
    Me.ButtonLookupEsame10 = New System.Windows.Forms.Button()
    Me.TextBoxEsame11 = New System.Windows.Forms.TextBox()
    Me.ButtonLookupEsame11 = New System.Windows.Forms.Button()
    Me.TextBoxEsame12 = New System.Windows.Forms.TextBox()
    Me.ButtonLookupEsame12 = New System.Windows.Forms.Button()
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
    Me.Panel1.Controls.Add(Me.LabelGruppo)
    Me.Panel1.Controls.Add(Me.TextBoxGruppo)
    Me.Panel1.Controls.Add(Me.LabelDataInizio)
    Me.Panel1.Controls.Add(Me.DateTimePickerDataInizio)
    Me.Panel1.Controls.Add(Me.LabelPeriodo)
    Me.Panel1.Controls.Add(Me.MaskedTextBoxPeriodo)
    Me.Panel1.Controls.Add(Me.LabelEsami)
    Me.Panel1.Controls.Add(Me.TextBoxEsame1)
    Me.Panel1.Controls.Add(Me.ButtonLookupEsame1)
    Me.Panel1.Controls.Add(Me.TextBoxEsame2)
    Me.Panel1.Controls.Add(Me.ButtonLookupEsame2)
    Me.Panel1.Controls.Add(Me.TextBoxEsame3)
    Me.Panel1.Controls.Add(Me.ButtonLookupEsame3)
    Me.Panel1.Controls.Add(Me.TextBoxEsame4)
    Me.Panel1.Controls.Add(Me.ButtonLookupEsame4)
    Me.Panel1.Controls.Add(Me.TextBoxEsame5)
    Me.Panel1.Controls.Add(Me.ButtonLookupEsame5)
    Me.Panel1.Controls.Add(Me.TextBoxEsame6)
    Me.Panel1.Controls.Add(Me.ButtonLookupEsame6)
    Me.Panel1.Controls.Add(Me.TextBoxEsame7)
    Me.Panel1.Controls.Add(Me.ButtonLookupEsame7)
    Me.Panel1.Controls.Add(Me.TextBoxEsame8)
    Me.Panel1.Controls.Add(Me.ButtonLookupEsame8)
    Me.Panel1.Controls.Add(Me.TextBoxEsame9)
    Me.Panel1.Controls.Add(Me.ButtonLookupEsame9)
    Me.Panel1.Controls.Add(Me.TextBoxEsame10)
    Me.Panel1.Controls.Add(Me.ButtonLookupEsame10)
    Me.Panel1.Controls.Add(Me.TextBoxEsame11)
    Me.Panel1.Controls.Add(Me.ButtonLookupEsame11)
    Me.Panel1.Controls.Add(Me.TextBoxEsame12)
    Me.Panel1.Controls.Add(Me.ButtonLookupEsame12)
    Me.Panel1.Controls.Add(Me.LabelCommenti)
    Me.Panel1.Controls.Add(Me.TextBoxCommenti)
    Me.Panel1.Location = New System.Drawing.Point(0, 52)
    Me.Panel1.Size = New System.Drawing.Size(665, 318)
    Me.Panel1.AutoScroll = True
    Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Panel1.Name = "Panel1"
    '
    'LabelGruppo
    '
    Me.LabelGruppo.Location = New System.Drawing.Point(12, 6)
    Me.LabelGruppo.AutoSize = True
    Me.LabelGruppo.Text = "Gruppo"
    Me.LabelGruppo.Name = "LabelGruppo"
    '
    'TextBoxGruppo
    '
    Me.TextBoxGruppo.Location = New System.Drawing.Point(12, 22)
    Me.TextBoxGruppo.Size = New System.Drawing.Size(400, 20)
    Me.TextBoxGruppo.MaxLength = 100
    Me.TextBoxGruppo.Name = "TextBoxGruppo"
    '
    'LabelDataInizio
    '
    Me.LabelDataInizio.Location = New System.Drawing.Point(430, 6)
    Me.LabelDataInizio.AutoSize = True
    Me.LabelDataInizio.Text = "Data inizio"
    Me.LabelDataInizio.Name = "LabelDataInizio"
    '
    'DateTimePickerDataInizio
    '
    Me.DateTimePickerDataInizio.Location = New System.Drawing.Point(430, 22)
    Me.DateTimePickerDataInizio.Size = New System.Drawing.Size(100, 20)
    Me.DateTimePickerDataInizio.Format = System.Windows.Forms.DateTimePickerFormat.Short
    Me.DateTimePickerDataInizio.Name = "DateTimePickerDataInizio"
    '
    'LabelPeriodo
    '
    Me.LabelPeriodo.Location = New System.Drawing.Point(560, 6)
    Me.LabelPeriodo.AutoSize = True
    Me.LabelPeriodo.Text = "Periodo (mesi)"
    Me.LabelPeriodo.Name = "LabelPeriodo"
    '
    'MaskedTextBoxPeriodo
    '
    Me.MaskedTextBoxPeriodo.Location = New System.Drawing.Point(560, 22)
    Me.MaskedTextBoxPeriodo.Size = New System.Drawing.Size(50, 20)
    Me.MaskedTextBoxPeriodo.Mask = "990"
    Me.MaskedTextBoxPeriodo.Name = "MaskedTextBoxPeriodo"
    '
    'LabelEsami
    '
    Me.LabelEsami.Location = New System.Drawing.Point(12, 50)
    Me.LabelEsami.AutoSize = True
    Me.LabelEsami.Text = "Esami"
    Me.LabelEsami.Name = "LabelEsami"
    '
    'TextBoxEsame1
    '
    Me.TextBoxEsame1.Location = New System.Drawing.Point(12, 66)
    Me.TextBoxEsame1.Size = New System.Drawing.Size(290, 20)
    Me.TextBoxEsame1.MaxLength = 100
    Me.TextBoxEsame1.Name = "TextBoxEsame1"
    '
    'ButtonLookupEsame1
    '
    Me.ButtonLookupEsame1.Location = New System.Drawing.Point(304, 66)
    Me.ButtonLookupEsame1.Size = New System.Drawing.Size(22, 20)
    Me.ButtonLookupEsame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold)
    Me.ButtonLookupEsame1.Text = ",,,"
    Me.ButtonLookupEsame1.UseVisualStyleBackColor = True
    Me.ButtonLookupEsame1.Name = "ButtonLookupEsame1"
    '
    'TextBoxEsame2
    '
    Me.TextBoxEsame2.Location = New System.Drawing.Point(12, 92)
    Me.TextBoxEsame2.Size = New System.Drawing.Size(290, 20)
    Me.TextBoxEsame2.MaxLength = 100
    Me.TextBoxEsame2.Name = "TextBoxEsame2"
    '
    'ButtonLookupEsame2
    '
    Me.ButtonLookupEsame2.Location = New System.Drawing.Point(304, 92)
    Me.ButtonLookupEsame2.Size = New System.Drawing.Size(22, 20)
    Me.ButtonLookupEsame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold)
    Me.ButtonLookupEsame2.Text = ",,,"
    Me.ButtonLookupEsame2.UseVisualStyleBackColor = True
    Me.ButtonLookupEsame2.Name = "ButtonLookupEsame2"
    '
    'TextBoxEsame3
    '
    Me.TextBoxEsame3.Location = New System.Drawing.Point(12, 118)
    Me.TextBoxEsame3.Size = New System.Drawing.Size(290, 20)
    Me.TextBoxEsame3.MaxLength = 100
    Me.TextBoxEsame3.Name = "TextBoxEsame3"
    '
    'ButtonLookupEsame3
    '
    Me.ButtonLookupEsame3.Location = New System.Drawing.Point(304, 118)
    Me.ButtonLookupEsame3.Size = New System.Drawing.Size(22, 20)
    Me.ButtonLookupEsame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold)
    Me.ButtonLookupEsame3.Text = ",,,"
    Me.ButtonLookupEsame3.UseVisualStyleBackColor = True
    Me.ButtonLookupEsame3.Name = "ButtonLookupEsame3"
    '
    'TextBoxEsame4
    '
    Me.TextBoxEsame4.Location = New System.Drawing.Point(12, 144)
    Me.TextBoxEsame4.Size = New System.Drawing.Size(290, 20)
    Me.TextBoxEsame4.MaxLength = 100
    Me.TextBoxEsame4.Name = "TextBoxEsame4"
    '
    'ButtonLookupEsame4
    '
    Me.ButtonLookupEsame4.Location = New System.Drawing.Point(304, 144)
    Me.ButtonLookupEsame4.Size = New System.Drawing.Size(22, 20)
    Me.ButtonLookupEsame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold)
    Me.ButtonLookupEsame4.Text = ",,,"
    Me.ButtonLookupEsame4.UseVisualStyleBackColor = True
    Me.ButtonLookupEsame4.Name = "ButtonLookupEsame4"
    '
    'TextBoxEsame5
    '
    Me.TextBoxEsame5.Location = New System.Drawing.Point(12, 170)
    Me.TextBoxEsame5.Size = New System.Drawing.Size(290, 20)
    Me.TextBoxEsame5.MaxLength = 100
    Me.TextBoxEsame5.Name = "TextBoxEsame5"
    '
    'ButtonLookupEsame5
    '
    Me.ButtonLookupEsame5.Location = New System.Drawing.Point(304, 170)
    Me.ButtonLookupEsame5.Size = New System.Drawing.Size(22, 20)
    Me.ButtonLookupEsame5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold)
    Me.ButtonLookupEsame5.Text = ",,,"
    Me.ButtonLookupEsame5.UseVisualStyleBackColor = True
    Me.ButtonLookupEsame5.Name = "ButtonLookupEsame5"
    '
    'TextBoxEsame6
    '
    Me.TextBoxEsame6.Location = New System.Drawing.Point(12, 196)
    Me.TextBoxEsame6.Size = New System.Drawing.Size(290, 20)
    Me.TextBoxEsame6.MaxLength = 100
    Me.TextBoxEsame6.Name = "TextBoxEsame6"
    '
    'ButtonLookupEsame6
    '
    Me.ButtonLookupEsame6.Location = New System.Drawing.Point(304, 196)
    Me.ButtonLookupEsame6.Size = New System.Drawing.Size(22, 20)
    Me.ButtonLookupEsame6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold)
    Me.ButtonLookupEsame6.Text = ",,,"
    Me.ButtonLookupEsame6.UseVisualStyleBackColor = True
    Me.ButtonLookupEsame6.Name = "ButtonLookupEsame6"
    '
    'TextBoxEsame7
    '
    Me.TextBoxEsame7.Location = New System.Drawing.Point(338, 66)
    Me.TextBoxEsame7.Size = New System.Drawing.Size(290, 20)
    Me.TextBoxEsame7.MaxLength = 100
    Me.TextBoxEsame7.Name = "TextBoxEsame7"
    '
    'ButtonLookupEsame7
    '
    Me.ButtonLookupEsame7.Location = New System.Drawing.Point(630, 66)
    Me.ButtonLookupEsame7.Size = New System.Drawing.Size(22, 20)
    Me.ButtonLookupEsame7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold)
    Me.ButtonLookupEsame7.Text = ",,,"
    Me.ButtonLookupEsame7.UseVisualStyleBackColor = True
    Me.ButtonLookupEsame7.Name = "ButtonLookupEsame7"
    '
    'TextBoxEsame8
    '
    Me.TextBoxEsame8.Location = New System.Drawing.Point(338, 92)
    Me.TextBoxEsame8.Size = New System.Drawing.Size(290, 20)
    Me.TextBoxEsame8.MaxLength = 100
    Me.TextBoxEsame8.Name = "TextBoxEsame8"
    '
    'ButtonLookupEsame8
    '
    Me.ButtonLookupEsame8.Location = New System.Drawing.Point(630, 92)
    Me.ButtonLookupEsame8.Size = New System.Drawing.Size(22, 20)
    Me.ButtonLookupEsame8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold)
    Me.ButtonLookupEsame8.Text = ",,,"
    Me.ButtonLookupEsame8.UseVisualStyleBackColor = True
    Me.ButtonLookupEsame8.Name = "ButtonLookupEsame8"
    '
    'TextBoxEsame9
    '
    Me.TextBoxEsame9.Location = New System.Drawing.Point(338, 118)
    Me.TextBoxEsame9.Size = New System.Drawing.Size(290, 20)
    Me.TextBoxEsame9.MaxLength = 100
    Me.TextBoxEsame9.Name = "TextBoxEsame9"
    '
    'ButtonLookupEsame9
    '
    Me.ButtonLookupEsame9.Location = New System.Drawing.Point(630, 118)
    Me.ButtonLookupEsame9.Size = New System.Drawing.Size(22, 20)
    Me.ButtonLookupEsame9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold)
    Me.ButtonLookupEsame9.Text = ",,,"
    Me.ButtonLookupEsame9.UseVisualStyleBackColor = True
    Me.ButtonLookupEsame9.Name = "ButtonLookupEsame9"
    '
    'TextBoxEsame10
    '
    Me.TextBoxEsame10.Location = New System.Drawing.Point(338, 144)
    Me.TextBoxEsame10.Size = New System.Drawing.Size(290, 20)
    Me.TextBoxEsame10.MaxLength = 100
    Me.TextBoxEsame10.Name = "TextBoxEsame10"
    '
    'ButtonLookupEsame10
    '
    Me.ButtonLookupEsame10.Location = New System.Drawing.Point(630, 144)
    Me.ButtonLookupEsame10.Size = New System.Drawing.Size(22, 20)
    Me.ButtonLookupEsame10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold)
    Me.ButtonLookupEsame10.Text = ",,,"
    Me.ButtonLookupEsame10.UseVisualStyleBackColor = True
    Me.ButtonLookupEsame10.Name = "ButtonLookupEsame10"
    '
    'TextBoxEsame11
    '
    Me.TextBoxEsame11.Location = New System.Drawing.Point(338, 170)
    Me.TextBoxEsame11.Size = New System.Drawing.Size(290, 20)
    Me.TextBoxEsame11.MaxLength = 100
    Me.TextBoxEsame11.Name = "TextBoxEsame11"
    '
    'ButtonLookupEsame11
    '
    Me.ButtonLookupEsame11.Location = New System.Drawing.Point(630, 170)
    Me.ButtonLookupEsame11.Size = New System.Drawing.Size(22, 20)
    Me.ButtonLookupEsame11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold)
    Me.ButtonLookupEsame11.Text = ",,,"
    Me.ButtonLookupEsame11.UseVisualStyleBackColor = True
    Me.ButtonLookupEsame11.Name = "ButtonLookupEsame11"
    '
    'TextBoxEsame12
    '
    Me.TextBoxEsame12.Location = New System.Drawing.Point(338, 196)
    Me.TextBoxEsame12.Size = New System.Drawing.Size(290, 20)
    Me.TextBoxEsame12.MaxLength = 100
    Me.TextBoxEsame12.Name = "TextBoxEsame12"
    '
    'ButtonLookupEsame12
    '
    Me.ButtonLookupEsame12.Location = New System.Drawing.Point(630, 196)
    Me.ButtonLookupEsame12.Size = New System.Drawing.Size(22, 20)
    Me.ButtonLookupEsame12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold)
    Me.ButtonLookupEsame12.Text = ",,,"
    Me.ButtonLookupEsame12.UseVisualStyleBackColor = True
    Me.ButtonLookupEsame12.Name = "ButtonLookupEsame12"
    '
    'LabelCommenti
    '
    Me.LabelCommenti.Location = New System.Drawing.Point(12, 226)
    Me.LabelCommenti.AutoSize = True
    Me.LabelCommenti.Text = "Note"
    Me.LabelCommenti.Name = "LabelCommenti"
    '
    'TextBoxCommenti
    '
    Me.TextBoxCommenti.Location = New System.Drawing.Point(12, 242)
    Me.TextBoxCommenti.Size = New System.Drawing.Size(641, 60)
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
    'D_Gruppo
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(665, 370)
    Me.Controls.Add(Me.Panel1)
    Me.Controls.Add(Me.ToolStrip1)
    Me.Controls.Add(Me.MenuStrip1)
    Me.Controls.Add(Me.MenuStrip2)
    Me.MainMenuStrip = Me.MenuStrip2
    Me.Name = "D_Gruppo"
    Me.Text = "Gruppo"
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
  Friend WithEvents LabelGruppo As System.Windows.Forms.Label
  Friend WithEvents TextBoxGruppo As System.Windows.Forms.TextBox
  Friend WithEvents LabelDataInizio As System.Windows.Forms.Label
  Friend WithEvents DateTimePickerDataInizio As System.Windows.Forms.DateTimePicker
  Friend WithEvents LabelPeriodo As System.Windows.Forms.Label
  Friend WithEvents MaskedTextBoxPeriodo As System.Windows.Forms.MaskedTextBox
  Friend WithEvents LabelEsami As System.Windows.Forms.Label
  Friend WithEvents TextBoxEsame1 As System.Windows.Forms.TextBox
  Friend WithEvents ButtonLookupEsame1 As System.Windows.Forms.Button
  Friend WithEvents TextBoxEsame2 As System.Windows.Forms.TextBox
  Friend WithEvents ButtonLookupEsame2 As System.Windows.Forms.Button
  Friend WithEvents TextBoxEsame3 As System.Windows.Forms.TextBox
  Friend WithEvents ButtonLookupEsame3 As System.Windows.Forms.Button
  Friend WithEvents TextBoxEsame4 As System.Windows.Forms.TextBox
  Friend WithEvents ButtonLookupEsame4 As System.Windows.Forms.Button
  Friend WithEvents TextBoxEsame5 As System.Windows.Forms.TextBox
  Friend WithEvents ButtonLookupEsame5 As System.Windows.Forms.Button
  Friend WithEvents TextBoxEsame6 As System.Windows.Forms.TextBox
  Friend WithEvents ButtonLookupEsame6 As System.Windows.Forms.Button
  Friend WithEvents TextBoxEsame7 As System.Windows.Forms.TextBox
  Friend WithEvents ButtonLookupEsame7 As System.Windows.Forms.Button
  Friend WithEvents TextBoxEsame8 As System.Windows.Forms.TextBox
  Friend WithEvents ButtonLookupEsame8 As System.Windows.Forms.Button
  Friend WithEvents TextBoxEsame9 As System.Windows.Forms.TextBox
  Friend WithEvents ButtonLookupEsame9 As System.Windows.Forms.Button
  Friend WithEvents TextBoxEsame10 As System.Windows.Forms.TextBox
  Friend WithEvents ButtonLookupEsame10 As System.Windows.Forms.Button
  Friend WithEvents TextBoxEsame11 As System.Windows.Forms.TextBox
  Friend WithEvents ButtonLookupEsame11 As System.Windows.Forms.Button
  Friend WithEvents TextBoxEsame12 As System.Windows.Forms.TextBox
  Friend WithEvents ButtonLookupEsame12 As System.Windows.Forms.Button
  Friend WithEvents LabelCommenti As System.Windows.Forms.Label
  Friend WithEvents TextBoxCommenti As System.Windows.Forms.TextBox
  Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
End Class
