<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class L_Anagrafica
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
        Me.LabelNome = New System.Windows.Forms.Label
        Me.TextBoxNome = New System.Windows.Forms.TextBox
        Me.LabelSesso = New System.Windows.Forms.Label
        Me.ComboBoxSesso = New System.Windows.Forms.ComboBox
        Me.LabelCF = New System.Windows.Forms.Label
        Me.TextBoxCF = New System.Windows.Forms.TextBox
        Me.LabelN_Data = New System.Windows.Forms.Label
        Me.DateTimePickerN_Data = New System.Windows.Forms.DateTimePicker
        Me.LabelN_Comune = New System.Windows.Forms.Label
        Me.TextBoxN_Comune = New System.Windows.Forms.TextBox
        Me.ButtonLookupN_Comune = New System.Windows.Forms.Button
        Me.LabelN_Prov = New System.Windows.Forms.Label
        Me.TextBoxN_Prov = New System.Windows.Forms.TextBox
        Me.LabelN_Stato = New System.Windows.Forms.Label
        Me.TextBoxN_Stato = New System.Windows.Forms.TextBox
        Me.LabelNazionalita = New System.Windows.Forms.Label
        Me.TextBoxNazionalita = New System.Windows.Forms.TextBox
        Me.LabelRecapito = New System.Windows.Forms.Label
        Me.TextBoxRecapito = New System.Windows.Forms.TextBox
        Me.LabelEmail = New System.Windows.Forms.Label
        Me.TextBoxEmail = New System.Windows.Forms.TextBox
        Me.LabelRes_Indirizzo = New System.Windows.Forms.Label
        Me.TextBoxRes_Indirizzo = New System.Windows.Forms.TextBox
        Me.LabelRes_Comune = New System.Windows.Forms.Label
        Me.TextBoxRes_Comune = New System.Windows.Forms.TextBox
        Me.ButtonLookupRes_Comune = New System.Windows.Forms.Button
        Me.LabelRes_Provincia = New System.Windows.Forms.Label
        Me.TextBoxRes_Provincia = New System.Windows.Forms.TextBox
        Me.LabelRes_CAP = New System.Windows.Forms.Label
        Me.TextBoxRes_CAP = New System.Windows.Forms.TextBox
        Me.LabelRes_Telefono = New System.Windows.Forms.Label
        Me.TextBoxRes_Telefono = New System.Windows.Forms.TextBox
        Me.LabelDataAssunzione = New System.Windows.Forms.Label
        Me.DateTimePickerDataAssunzione = New System.Windows.Forms.DateTimePicker
        Me.LabelMatricola = New System.Windows.Forms.Label
        Me.TextBoxMatricola = New System.Windows.Forms.TextBox
        Me.LabelMed_Nome = New System.Windows.Forms.Label
        Me.TextBoxMed_Nome = New System.Windows.Forms.TextBox
        Me.LabelMed_Indirizzo = New System.Windows.Forms.Label
        Me.TextBoxMed_Indirizzo = New System.Windows.Forms.TextBox
        Me.LabelMed_Telefono = New System.Windows.Forms.Label
        Me.TextBoxMed_Telefono = New System.Windows.Forms.TextBox
        Me.LabelMed_Email = New System.Windows.Forms.Label
        Me.TextBoxMed_Email = New System.Windows.Forms.TextBox
        Me.LabelMed_CF = New System.Windows.Forms.Label
        Me.TextBoxMed_CF = New System.Windows.Forms.TextBox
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
        Me.Panel1.Controls.Add(Me.LabelNome)
        Me.Panel1.Controls.Add(Me.TextBoxNome)
        Me.Panel1.Controls.Add(Me.LabelSesso)
        Me.Panel1.Controls.Add(Me.ComboBoxSesso)
        Me.Panel1.Controls.Add(Me.LabelCF)
        Me.Panel1.Controls.Add(Me.TextBoxCF)
        Me.Panel1.Controls.Add(Me.LabelN_Data)
        Me.Panel1.Controls.Add(Me.DateTimePickerN_Data)
        Me.Panel1.Controls.Add(Me.LabelN_Comune)
        Me.Panel1.Controls.Add(Me.TextBoxN_Comune)
        Me.Panel1.Controls.Add(Me.ButtonLookupN_Comune)
        Me.Panel1.Controls.Add(Me.LabelN_Prov)
        Me.Panel1.Controls.Add(Me.TextBoxN_Prov)
        Me.Panel1.Controls.Add(Me.LabelN_Stato)
        Me.Panel1.Controls.Add(Me.TextBoxN_Stato)
        Me.Panel1.Controls.Add(Me.LabelNazionalita)
        Me.Panel1.Controls.Add(Me.TextBoxNazionalita)
        Me.Panel1.Controls.Add(Me.LabelRecapito)
        Me.Panel1.Controls.Add(Me.TextBoxRecapito)
        Me.Panel1.Controls.Add(Me.LabelEmail)
        Me.Panel1.Controls.Add(Me.TextBoxEmail)
        Me.Panel1.Controls.Add(Me.LabelRes_Indirizzo)
        Me.Panel1.Controls.Add(Me.TextBoxRes_Indirizzo)
        Me.Panel1.Controls.Add(Me.LabelRes_Comune)
        Me.Panel1.Controls.Add(Me.TextBoxRes_Comune)
        Me.Panel1.Controls.Add(Me.ButtonLookupRes_Comune)
        Me.Panel1.Controls.Add(Me.LabelRes_Provincia)
        Me.Panel1.Controls.Add(Me.TextBoxRes_Provincia)
        Me.Panel1.Controls.Add(Me.LabelRes_CAP)
        Me.Panel1.Controls.Add(Me.TextBoxRes_CAP)
        Me.Panel1.Controls.Add(Me.LabelRes_Telefono)
        Me.Panel1.Controls.Add(Me.TextBoxRes_Telefono)
        Me.Panel1.Controls.Add(Me.LabelDataAssunzione)
        Me.Panel1.Controls.Add(Me.DateTimePickerDataAssunzione)
        Me.Panel1.Controls.Add(Me.LabelMatricola)
        Me.Panel1.Controls.Add(Me.TextBoxMatricola)
        Me.Panel1.Controls.Add(Me.LabelMed_Nome)
        Me.Panel1.Controls.Add(Me.TextBoxMed_Nome)
        Me.Panel1.Controls.Add(Me.LabelMed_Indirizzo)
        Me.Panel1.Controls.Add(Me.TextBoxMed_Indirizzo)
        Me.Panel1.Controls.Add(Me.LabelMed_Telefono)
        Me.Panel1.Controls.Add(Me.TextBoxMed_Telefono)
        Me.Panel1.Controls.Add(Me.LabelMed_Email)
        Me.Panel1.Controls.Add(Me.TextBoxMed_Email)
        Me.Panel1.Controls.Add(Me.LabelMed_CF)
        Me.Panel1.Controls.Add(Me.TextBoxMed_CF)
        Me.Panel1.Controls.Add(Me.LabelCommenti)
        Me.Panel1.Controls.Add(Me.TextBoxCommenti)
        Me.Panel1.Location = New System.Drawing.Point(0, 52)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(665, 417)
        Me.Panel1.TabIndex = 10
        '
        Me.LabelNome.AutoSize = True
        Me.LabelNome.Location = New System.Drawing.Point(12, 6)
        Me.LabelNome.Name = "LabelNome"
        Me.LabelNome.Text = "Nominativo"
        Me.TextBoxNome.MaxLength = 50
        Me.TextBoxNome.Location = New System.Drawing.Point(12, 22)
        Me.TextBoxNome.Name = "TextBoxNome"
        Me.TextBoxNome.Size = New System.Drawing.Size(380, 20)
        Me.TextBoxNome.TabIndex = 0
        Me.LabelSesso.AutoSize = True
        Me.LabelSesso.Location = New System.Drawing.Point(400, 6)
        Me.LabelSesso.Name = "LabelSesso"
        Me.LabelSesso.Text = "Sesso"
        Me.ComboBoxSesso.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxSesso.Items.AddRange(New Object() {"M", "F"})
        Me.ComboBoxSesso.Location = New System.Drawing.Point(400, 22)
        Me.ComboBoxSesso.Name = "ComboBoxSesso"
        Me.ComboBoxSesso.Size = New System.Drawing.Size(60, 20)
        Me.ComboBoxSesso.TabIndex = 1
        Me.LabelCF.AutoSize = True
        Me.LabelCF.Location = New System.Drawing.Point(470, 6)
        Me.LabelCF.Name = "LabelCF"
        Me.LabelCF.Text = "Codice Fiscale"
        Me.TextBoxCF.MaxLength = 16
        Me.TextBoxCF.Location = New System.Drawing.Point(470, 22)
        Me.TextBoxCF.Name = "TextBoxCF"
        Me.TextBoxCF.Size = New System.Drawing.Size(183, 20)
        Me.TextBoxCF.TabIndex = 2
        Me.LabelN_Data.AutoSize = True
        Me.LabelN_Data.Location = New System.Drawing.Point(12, 51)
        Me.LabelN_Data.Name = "LabelN_Data"
        Me.LabelN_Data.Text = "Data di nascita"
        Me.DateTimePickerN_Data.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePickerN_Data.ShowCheckBox = True
        Me.DateTimePickerN_Data.Location = New System.Drawing.Point(12, 67)
        Me.DateTimePickerN_Data.Name = "DateTimePickerN_Data"
        Me.DateTimePickerN_Data.Size = New System.Drawing.Size(120, 20)
        Me.DateTimePickerN_Data.TabIndex = 3
        Me.LabelN_Comune.AutoSize = True
        Me.LabelN_Comune.Location = New System.Drawing.Point(150, 51)
        Me.LabelN_Comune.Name = "LabelN_Comune"
        Me.LabelN_Comune.Text = "Comune di nascita"
        Me.TextBoxN_Comune.MaxLength = 50
        Me.TextBoxN_Comune.Location = New System.Drawing.Point(150, 67)
        Me.TextBoxN_Comune.Name = "TextBoxN_Comune"
        Me.TextBoxN_Comune.Size = New System.Drawing.Size(270, 20)
        Me.TextBoxN_Comune.TabIndex = 4
        Me.ButtonLookupN_Comune.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupN_Comune.Text = ",,,"
        Me.ButtonLookupN_Comune.UseVisualStyleBackColor = True
        Me.ButtonLookupN_Comune.Location = New System.Drawing.Point(426, 67)
        Me.ButtonLookupN_Comune.Name = "ButtonLookupN_Comune"
        Me.ButtonLookupN_Comune.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupN_Comune.TabIndex = 5
        Me.LabelN_Prov.AutoSize = True
        Me.LabelN_Prov.Location = New System.Drawing.Point(456, 51)
        Me.LabelN_Prov.Name = "LabelN_Prov"
        Me.LabelN_Prov.Text = "Provincia"
        Me.TextBoxN_Prov.MaxLength = 2
        Me.TextBoxN_Prov.Location = New System.Drawing.Point(456, 67)
        Me.TextBoxN_Prov.Name = "TextBoxN_Prov"
        Me.TextBoxN_Prov.Size = New System.Drawing.Size(40, 20)
        Me.TextBoxN_Prov.TabIndex = 6
        Me.LabelN_Stato.AutoSize = True
        Me.LabelN_Stato.Location = New System.Drawing.Point(505, 51)
        Me.LabelN_Stato.Name = "LabelN_Stato"
        Me.LabelN_Stato.Text = "Stato"
        Me.TextBoxN_Stato.MaxLength = 50
        Me.TextBoxN_Stato.Location = New System.Drawing.Point(505, 67)
        Me.TextBoxN_Stato.Name = "TextBoxN_Stato"
        Me.TextBoxN_Stato.Size = New System.Drawing.Size(148, 20)
        Me.TextBoxN_Stato.TabIndex = 7
        Me.LabelNazionalita.AutoSize = True
        Me.LabelNazionalita.Location = New System.Drawing.Point(12, 96)
        Me.LabelNazionalita.Name = "LabelNazionalita"
        Me.LabelNazionalita.Text = "Nazionalità"
        Me.TextBoxNazionalita.MaxLength = 50
        Me.TextBoxNazionalita.Location = New System.Drawing.Point(12, 112)
        Me.TextBoxNazionalita.Name = "TextBoxNazionalita"
        Me.TextBoxNazionalita.Size = New System.Drawing.Size(200, 20)
        Me.TextBoxNazionalita.TabIndex = 8
        Me.LabelRecapito.AutoSize = True
        Me.LabelRecapito.Location = New System.Drawing.Point(220, 96)
        Me.LabelRecapito.Name = "LabelRecapito"
        Me.LabelRecapito.Text = "Recapito"
        Me.TextBoxRecapito.MaxLength = 100
        Me.TextBoxRecapito.Location = New System.Drawing.Point(220, 112)
        Me.TextBoxRecapito.Name = "TextBoxRecapito"
        Me.TextBoxRecapito.Size = New System.Drawing.Size(200, 20)
        Me.TextBoxRecapito.TabIndex = 9
        Me.LabelEmail.AutoSize = True
        Me.LabelEmail.Location = New System.Drawing.Point(430, 96)
        Me.LabelEmail.Name = "LabelEmail"
        Me.LabelEmail.Text = "email"
        Me.TextBoxEmail.MaxLength = 100
        Me.TextBoxEmail.Location = New System.Drawing.Point(430, 112)
        Me.TextBoxEmail.Name = "TextBoxEmail"
        Me.TextBoxEmail.Size = New System.Drawing.Size(223, 20)
        Me.TextBoxEmail.TabIndex = 10
        Me.LabelRes_Indirizzo.AutoSize = True
        Me.LabelRes_Indirizzo.Location = New System.Drawing.Point(12, 141)
        Me.LabelRes_Indirizzo.Name = "LabelRes_Indirizzo"
        Me.LabelRes_Indirizzo.Text = "Indirizzo di residenza"
        Me.TextBoxRes_Indirizzo.MaxLength = 100
        Me.TextBoxRes_Indirizzo.Location = New System.Drawing.Point(12, 157)
        Me.TextBoxRes_Indirizzo.Name = "TextBoxRes_Indirizzo"
        Me.TextBoxRes_Indirizzo.Size = New System.Drawing.Size(300, 20)
        Me.TextBoxRes_Indirizzo.TabIndex = 11
        Me.LabelRes_Comune.AutoSize = True
        Me.LabelRes_Comune.Location = New System.Drawing.Point(320, 141)
        Me.LabelRes_Comune.Name = "LabelRes_Comune"
        Me.LabelRes_Comune.Text = "Comune"
        Me.TextBoxRes_Comune.MaxLength = 50
        Me.TextBoxRes_Comune.Location = New System.Drawing.Point(320, 157)
        Me.TextBoxRes_Comune.Name = "TextBoxRes_Comune"
        Me.TextBoxRes_Comune.Size = New System.Drawing.Size(200, 20)
        Me.TextBoxRes_Comune.TabIndex = 12
        Me.ButtonLookupRes_Comune.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLookupRes_Comune.Text = ",,,"
        Me.ButtonLookupRes_Comune.UseVisualStyleBackColor = True
        Me.ButtonLookupRes_Comune.Location = New System.Drawing.Point(526, 157)
        Me.ButtonLookupRes_Comune.Name = "ButtonLookupRes_Comune"
        Me.ButtonLookupRes_Comune.Size = New System.Drawing.Size(22, 20)
        Me.ButtonLookupRes_Comune.TabIndex = 13
        Me.LabelRes_Provincia.AutoSize = True
        Me.LabelRes_Provincia.Location = New System.Drawing.Point(556, 141)
        Me.LabelRes_Provincia.Name = "LabelRes_Provincia"
        Me.LabelRes_Provincia.Text = "Provincia"
        Me.TextBoxRes_Provincia.MaxLength = 2
        Me.TextBoxRes_Provincia.Location = New System.Drawing.Point(556, 157)
        Me.TextBoxRes_Provincia.Name = "TextBoxRes_Provincia"
        Me.TextBoxRes_Provincia.Size = New System.Drawing.Size(40, 20)
        Me.TextBoxRes_Provincia.TabIndex = 14
        Me.LabelRes_CAP.AutoSize = True
        Me.LabelRes_CAP.Location = New System.Drawing.Point(603, 141)
        Me.LabelRes_CAP.Name = "LabelRes_CAP"
        Me.LabelRes_CAP.Text = "CAP"
        Me.TextBoxRes_CAP.MaxLength = 5
        Me.TextBoxRes_CAP.Location = New System.Drawing.Point(603, 157)
        Me.TextBoxRes_CAP.Name = "TextBoxRes_CAP"
        Me.TextBoxRes_CAP.Size = New System.Drawing.Size(50, 20)
        Me.TextBoxRes_CAP.TabIndex = 15
        Me.LabelRes_Telefono.AutoSize = True
        Me.LabelRes_Telefono.Location = New System.Drawing.Point(12, 186)
        Me.LabelRes_Telefono.Name = "LabelRes_Telefono"
        Me.LabelRes_Telefono.Text = "Telefono"
        Me.TextBoxRes_Telefono.MaxLength = 30
        Me.TextBoxRes_Telefono.Location = New System.Drawing.Point(12, 202)
        Me.TextBoxRes_Telefono.Name = "TextBoxRes_Telefono"
        Me.TextBoxRes_Telefono.Size = New System.Drawing.Size(150, 20)
        Me.TextBoxRes_Telefono.TabIndex = 16
        Me.LabelDataAssunzione.AutoSize = True
        Me.LabelDataAssunzione.Location = New System.Drawing.Point(170, 186)
        Me.LabelDataAssunzione.Name = "LabelDataAssunzione"
        Me.LabelDataAssunzione.Text = "Data di assunzione"
        Me.DateTimePickerDataAssunzione.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePickerDataAssunzione.ShowCheckBox = True
        Me.DateTimePickerDataAssunzione.Location = New System.Drawing.Point(170, 202)
        Me.DateTimePickerDataAssunzione.Name = "DateTimePickerDataAssunzione"
        Me.DateTimePickerDataAssunzione.Size = New System.Drawing.Size(120, 20)
        Me.DateTimePickerDataAssunzione.TabIndex = 17
        Me.LabelMatricola.AutoSize = True
        Me.LabelMatricola.Location = New System.Drawing.Point(300, 186)
        Me.LabelMatricola.Name = "LabelMatricola"
        Me.LabelMatricola.Text = "Matricola"
        Me.TextBoxMatricola.MaxLength = 20
        Me.TextBoxMatricola.Location = New System.Drawing.Point(300, 202)
        Me.TextBoxMatricola.Name = "TextBoxMatricola"
        Me.TextBoxMatricola.Size = New System.Drawing.Size(150, 20)
        Me.TextBoxMatricola.TabIndex = 18
        Me.LabelMed_Nome.AutoSize = True
        Me.LabelMed_Nome.Location = New System.Drawing.Point(12, 231)
        Me.LabelMed_Nome.Name = "LabelMed_Nome"
        Me.LabelMed_Nome.Text = "Medico curante"
        Me.TextBoxMed_Nome.MaxLength = 50
        Me.TextBoxMed_Nome.Location = New System.Drawing.Point(12, 247)
        Me.TextBoxMed_Nome.Name = "TextBoxMed_Nome"
        Me.TextBoxMed_Nome.Size = New System.Drawing.Size(300, 20)
        Me.TextBoxMed_Nome.TabIndex = 19
        Me.LabelMed_Indirizzo.AutoSize = True
        Me.LabelMed_Indirizzo.Location = New System.Drawing.Point(320, 231)
        Me.LabelMed_Indirizzo.Name = "LabelMed_Indirizzo"
        Me.LabelMed_Indirizzo.Text = "Indirizzo"
        Me.TextBoxMed_Indirizzo.MaxLength = 100
        Me.TextBoxMed_Indirizzo.Location = New System.Drawing.Point(320, 247)
        Me.TextBoxMed_Indirizzo.Name = "TextBoxMed_Indirizzo"
        Me.TextBoxMed_Indirizzo.Size = New System.Drawing.Size(333, 20)
        Me.TextBoxMed_Indirizzo.TabIndex = 20
        Me.LabelMed_Telefono.AutoSize = True
        Me.LabelMed_Telefono.Location = New System.Drawing.Point(12, 276)
        Me.LabelMed_Telefono.Name = "LabelMed_Telefono"
        Me.LabelMed_Telefono.Text = "Telefono"
        Me.TextBoxMed_Telefono.MaxLength = 30
        Me.TextBoxMed_Telefono.Location = New System.Drawing.Point(12, 292)
        Me.TextBoxMed_Telefono.Name = "TextBoxMed_Telefono"
        Me.TextBoxMed_Telefono.Size = New System.Drawing.Size(150, 20)
        Me.TextBoxMed_Telefono.TabIndex = 21
        Me.LabelMed_Email.AutoSize = True
        Me.LabelMed_Email.Location = New System.Drawing.Point(170, 276)
        Me.LabelMed_Email.Name = "LabelMed_Email"
        Me.LabelMed_Email.Text = "email"
        Me.TextBoxMed_Email.MaxLength = 100
        Me.TextBoxMed_Email.Location = New System.Drawing.Point(170, 292)
        Me.TextBoxMed_Email.Name = "TextBoxMed_Email"
        Me.TextBoxMed_Email.Size = New System.Drawing.Size(250, 20)
        Me.TextBoxMed_Email.TabIndex = 22
        Me.LabelMed_CF.AutoSize = True
        Me.LabelMed_CF.Location = New System.Drawing.Point(430, 276)
        Me.LabelMed_CF.Name = "LabelMed_CF"
        Me.LabelMed_CF.Text = "Codice Fiscale"
        Me.TextBoxMed_CF.MaxLength = 16
        Me.TextBoxMed_CF.Location = New System.Drawing.Point(430, 292)
        Me.TextBoxMed_CF.Name = "TextBoxMed_CF"
        Me.TextBoxMed_CF.Size = New System.Drawing.Size(223, 20)
        Me.TextBoxMed_CF.TabIndex = 23
        Me.LabelCommenti.AutoSize = True
        Me.LabelCommenti.Location = New System.Drawing.Point(12, 321)
        Me.LabelCommenti.Name = "LabelCommenti"
        Me.LabelCommenti.Text = "Note"
        Me.TextBoxCommenti.MaxLength = 1000
        Me.TextBoxCommenti.Multiline = True
        Me.TextBoxCommenti.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxCommenti.Location = New System.Drawing.Point(12, 337)
        Me.TextBoxCommenti.Name = "TextBoxCommenti"
        Me.TextBoxCommenti.Size = New System.Drawing.Size(641, 60)
        Me.TextBoxCommenti.TabIndex = 24
        '
        'L_Anagrafica
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(665, 469)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.MenuStrip2)
        Me.MainMenuStrip = Me.MenuStrip2
        Me.Name = "L_Anagrafica"
        Me.Text = "Anagrafica"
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
    Friend WithEvents LabelNome As System.Windows.Forms.Label
    Friend WithEvents TextBoxNome As System.Windows.Forms.TextBox
    Friend WithEvents LabelSesso As System.Windows.Forms.Label
    Friend WithEvents ComboBoxSesso As System.Windows.Forms.ComboBox
    Friend WithEvents LabelCF As System.Windows.Forms.Label
    Friend WithEvents TextBoxCF As System.Windows.Forms.TextBox
    Friend WithEvents LabelN_Data As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerN_Data As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelN_Comune As System.Windows.Forms.Label
    Friend WithEvents TextBoxN_Comune As System.Windows.Forms.TextBox
    Friend WithEvents ButtonLookupN_Comune As System.Windows.Forms.Button
    Friend WithEvents LabelN_Prov As System.Windows.Forms.Label
    Friend WithEvents TextBoxN_Prov As System.Windows.Forms.TextBox
    Friend WithEvents LabelN_Stato As System.Windows.Forms.Label
    Friend WithEvents TextBoxN_Stato As System.Windows.Forms.TextBox
    Friend WithEvents LabelNazionalita As System.Windows.Forms.Label
    Friend WithEvents TextBoxNazionalita As System.Windows.Forms.TextBox
    Friend WithEvents LabelRecapito As System.Windows.Forms.Label
    Friend WithEvents TextBoxRecapito As System.Windows.Forms.TextBox
    Friend WithEvents LabelEmail As System.Windows.Forms.Label
    Friend WithEvents TextBoxEmail As System.Windows.Forms.TextBox
    Friend WithEvents LabelRes_Indirizzo As System.Windows.Forms.Label
    Friend WithEvents TextBoxRes_Indirizzo As System.Windows.Forms.TextBox
    Friend WithEvents LabelRes_Comune As System.Windows.Forms.Label
    Friend WithEvents TextBoxRes_Comune As System.Windows.Forms.TextBox
    Friend WithEvents ButtonLookupRes_Comune As System.Windows.Forms.Button
    Friend WithEvents LabelRes_Provincia As System.Windows.Forms.Label
    Friend WithEvents TextBoxRes_Provincia As System.Windows.Forms.TextBox
    Friend WithEvents LabelRes_CAP As System.Windows.Forms.Label
    Friend WithEvents TextBoxRes_CAP As System.Windows.Forms.TextBox
    Friend WithEvents LabelRes_Telefono As System.Windows.Forms.Label
    Friend WithEvents TextBoxRes_Telefono As System.Windows.Forms.TextBox
    Friend WithEvents LabelDataAssunzione As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerDataAssunzione As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelMatricola As System.Windows.Forms.Label
    Friend WithEvents TextBoxMatricola As System.Windows.Forms.TextBox
    Friend WithEvents LabelMed_Nome As System.Windows.Forms.Label
    Friend WithEvents TextBoxMed_Nome As System.Windows.Forms.TextBox
    Friend WithEvents LabelMed_Indirizzo As System.Windows.Forms.Label
    Friend WithEvents TextBoxMed_Indirizzo As System.Windows.Forms.TextBox
    Friend WithEvents LabelMed_Telefono As System.Windows.Forms.Label
    Friend WithEvents TextBoxMed_Telefono As System.Windows.Forms.TextBox
    Friend WithEvents LabelMed_Email As System.Windows.Forms.Label
    Friend WithEvents TextBoxMed_Email As System.Windows.Forms.TextBox
    Friend WithEvents LabelMed_CF As System.Windows.Forms.Label
    Friend WithEvents TextBoxMed_CF As System.Windows.Forms.TextBox
    Friend WithEvents LabelCommenti As System.Windows.Forms.Label
    Friend WithEvents TextBoxCommenti As System.Windows.Forms.TextBox
End Class
