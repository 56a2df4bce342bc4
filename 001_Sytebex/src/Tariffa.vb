''' <summary>
''' Record card for one tariff (price of a service: exam, vaccination, visit or inspection). Year 0
''' and company 0 mean the default. codice = 0 means a new record, saved by insert; any other value
''' is updated.
''' </summary>
Public Class Tariffa

  ''' <summary>
  ''' 0 means a new record. After the first insert, SalvaToolStripButton_Click stores the new code
  ''' here.
  ''' </summary>
  Public codice As Integer = 0   'Codice della tabella in SQL
  Public codiceModello As Integer = 0 'Se <> 0 il form si riferisce ad un nuovo per duplicazione del codiceModello
  ''' <summary>
  ''' "edit" or "readOnly", set only through CambiaStato.
  ''' </summary>
  Private _stato As String = ""  '(edit,readOnly)
  ''' <summary>
  ''' Follows the mode, not actual edits: CambiaStato sets it True when editing starts. Closing
  ''' therefore asks for confirmation whenever the form is in edit mode.
  ''' </summary>
  Private _modificato As Boolean = False          'se true è stato modificato il contenuto
  ''' <summary>
  ''' Service codes by combo position. The order must match the items added in RiempiCombo, because
  ''' indices are converted both ways.
  ''' </summary>
  Private ReadOnly _prestazioni() As String = {"E", "VA", "VI", "S"}

  ''' <summary>
  ''' Imposta la modalità Read Only del form e lo riempie coi dati del db
  ''' </summary>
  Public Sub Aggiorna()
    Try
      ' Labels and combos are filled before Carica, since Carica selects a company by value on the
      ' bound combo. A new record starts as a copy of the template or blank in edit mode, and an
      ' existing one opens read-only.
      LeggiLabel()
      RiempiCombo()
      If codice = 0 Then
        If codiceModello <> 0 Then Carica(codiceModello) Else Reset()
        CambiaStato("edit")
      Else
        Carica(codice)
        CambiaStato("readOnly")
      End If
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub Tariffa_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    ' Choosing No cancels the close; Yes lets it go ahead and discards the edits.
    If _modificato Then
      If Messaggio(TipoMsg.YesNo, systemDB.get_VociLingua(5574, "Annullare le modifiche?")) = MsgBoxResult.No Then
        e.Cancel = True  ' Imposto a True per bloccare la chiusura
      End If
    End If
  End Sub

  Private Sub Tariffa_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Try
      ColoraForm(Me)
      Aggiorna()
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub Tariffa_Resize(sender As Object, e As EventArgs) Handles Me.Resize
    ColoraForm(Me)
  End Sub

  Private Sub CambiaStato(ByVal newStato As String)
    _stato = newStato
    ' The toolbar mirrors the mode: saving, cancelling and resetting work only while editing, and
    ' refreshing and the document menu only while read-only.
    _modificato = (_stato = "edit")
    AggiornaToolStripButton.Enabled = Not _modificato
    SalvaToolStripButton.Enabled = _modificato
    SalvaEsciToolStripButton.Enabled = _modificato
    AnnullaToolStripButton.Enabled = _modificato
    ResetToolStripButton.Enabled = _modificato
    mnuDocumento_Nuovo.Enabled = Not _modificato
    mnuDocumento_Modifica.Enabled = Not _modificato
    abilitaOggetti(Panel1, _modificato, False)
  End Sub

  Private Sub LeggiLabel()
    Me.Text = systemDB.get_VociLingua(9999, "Tariffa")
    mnuDocumento.Text = systemDB.get_VociLingua(5581, mnuDocumento.Text)
    mnuDocumento_Nuovo.Text = systemDB.get_VociLingua(3054, mnuDocumento_Nuovo.Text)
    mnuDocumento_Modifica.Text = systemDB.get_VociLingua(1070, mnuDocumento_Modifica.Text)
    mnuDocumento_Esci.Text = systemDB.get_VociLingua(3634, mnuDocumento_Esci.Text)
    AggiornaToolStripButton.Text = systemDB.get_VociLingua(5563, AggiornaToolStripButton.Text)
    SalvaToolStripButton.Text = systemDB.get_VociLingua(3014, SalvaToolStripButton.Text)
    SalvaEsciToolStripButton.Text = systemDB.get_VociLingua(9999, SalvaEsciToolStripButton.Text)
    AnnullaToolStripButton.Text = systemDB.get_VociLingua(2031, AnnullaToolStripButton.Text)
    ResetToolStripButton.Text = systemDB.get_VociLingua(3684, ResetToolStripButton.Text)
    LabelPrestazione.Text = systemDB.get_VociLingua(9999, LabelPrestazione.Text)
    LabelTipo.Text = systemDB.get_VociLingua(9999, LabelTipo.Text)
    LabelDitta.Text = systemDB.get_VociLingua(9999, LabelDitta.Text)
    LabelAnno.Text = systemDB.get_VociLingua(9999, LabelAnno.Text)
    LabelTariffa.Text = systemDB.get_VociLingua(9999, LabelTariffa.Text)
    LabelPrestazione.ForeColor = coloreCampoObbligatorio
  End Sub

  ''' <summary>
  ''' Services in the order of _prestazioni; companies from ListaDitte, whose first row (code 0)
  ''' stands for every company.
  ''' </summary>
  Private Sub RiempiCombo()
    ComboBoxPrestazione.Items.Clear()
    ComboBoxPrestazione.Items.Add(systemDB.VociLingua(9999, "Esame"))
    ComboBoxPrestazione.Items.Add(systemDB.VociLingua(9999, "Vaccinazione"))
    ComboBoxPrestazione.Items.Add(systemDB.VociLingua(9999, "Visita medica"))
    ComboBoxPrestazione.Items.Add(systemDB.VociLingua(9999, "Sopralluogo"))
    ComboBoxDitta.DataSource = archivioDB.GetDataTable("ListaDitte")
    ComboBoxDitta.DisplayMember = "RagSoc"
    ComboBoxDitta.ValueMember = "Codice"
  End Sub

  Private Sub Reset()
    ComboBoxPrestazione.SelectedIndex = -1
    TextBoxTipo.Text = ""
    ' Selects the first company row, code 0, which stands for every company. The year "0" is the
    ' default year.
    If ComboBoxDitta.Items.Count > 0 Then ComboBoxDitta.SelectedIndex = 0
    MaskedTextBoxAnno.Text = "0"
    TextBoxTariffa.Text = ""
  End Sub

  Private Sub Carica(ByVal codice As Integer)
    Dim rec As Record_Tariffe
    Try
      rec = archivioDB.Table_Tariffe_Get(codice, False)
      ' Array.IndexOf gives -1 for a code not in _prestazioni, which leaves the combo blank.
      ComboBoxPrestazione.SelectedIndex = Array.IndexOf(_prestazioni, rec.prestazione)
      TextBoxTipo.Text = rec.tipo
      ' Matched against the Codice column; it only works after RiempiCombo has bound the data
      ' source.
      ComboBoxDitta.SelectedValue = rec.codDitta
      MaskedTextBoxAnno.Text = rec.anno.ToString
      ' Two decimals, e.g. 12.5 becomes "12.50", with the current culture's decimal separator.
      TextBoxTariffa.Text = rec.tariffa.ToString("0.00")
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub SalvaToolStripButton_Click(sender As Object, e As EventArgs) Handles SalvaToolStripButton.Click
    Dim nuovoRec As New Record_Tariffe
    Dim newCod As Integer
    Try
      ' Trims the fields before they are read.
      eliminaSpazi(Panel1)
      nuovoRec.Reset(True)
      nuovoRec.codice = codice
      ' With no service selected, prestazione keeps the value from Reset(True), and DatiValidi
      ' judges it.
      If ComboBoxPrestazione.SelectedIndex >= 0 Then nuovoRec.prestazione = _prestazioni(ComboBoxPrestazione.SelectedIndex)
      ' Only exams and vaccinations have a type.
      If TextBoxTipo.Text <> "" And (nuovoRec.prestazione = "E" Or nuovoRec.prestazione = "VA") Then nuovoRec.tipo = TextBoxTipo.Text
      If ComboBoxDitta.SelectedValue IsNot Nothing Then nuovoRec.codDitta = CInt(ComboBoxDitta.SelectedValue)
      ' Non-numeric year or tariff text leaves the default in place rather than failing here.
      If IsNumeric(MaskedTextBoxAnno.Text) Then nuovoRec.anno = CInt(MaskedTextBoxAnno.Text)
      If IsNumeric(TextBoxTariffa.Text) Then nuovoRec.tariffa = CSng(TextBoxTariffa.Text)

      If Not nuovoRec.DatiValidi(True) Then Exit Sub
      ' Passing codice lets the check leave this record's own row out when it is updated.
      If archivioDB.CheckTariffaDuplicata(codice, nuovoRec.anno, nuovoRec.codDitta, nuovoRec.prestazione, nuovoRec.tipo.Replace("@@@@@", "")) Then
        Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Tariffa già presente"))
        Exit Sub
      End If
      If codice = 0 Then
        newCod = archivioDB.Table_Tariffe_Insert(nuovoRec, True)
      Else
        newCod = archivioDB.Table_Tariffe_Update(nuovoRec, True)
      End If
      ' A negative result means failure: the form stays in edit mode with the data unchanged.
      If newCod < 0 Then
        Messaggio(TipoMsg.Exclamation, systemDB.get_VociLingua(2084, "Errore. Documento non salvato"))
        Exit Sub
      End If
      ' After an insert the form points at the new row. Clearing codiceModello keeps a later Nuovo
      ' from copying a stale template; Aggiorna then reloads the record read-only.
      If codice = 0 Then
        codice = newCod
        codiceModello = 0
      End If
      Aggiorna()

    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub ButtonLookupTipo_Click(sender As Object, e As EventArgs) Handles ButtonLookupTipo.Click
    Dim res As resCascata
    Try
      res = goCascata(TipoCascata.L, "", "4700", False)
      If res.esito = 0 Then TextBoxTipo.Text = res.testo
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub AggiornaToolStripButton_Click(sender As Object, e As EventArgs) Handles AggiornaToolStripButton.Click
    Aggiorna()
  End Sub

  Private Sub AnnullaToolStripButton_Click(sender As Object, e As EventArgs) Handles AnnullaToolStripButton.Click
    ' Yes discards the edits by reloading from the database, or by rebuilding the copy or blank
    ' form for a new record.
    If Messaggio(TipoMsg.YesNo, systemDB.get_VociLingua(5574, "Annullare le modifiche?")) = MsgBoxResult.Yes Then Aggiorna()
  End Sub

  Private Sub ResetToolStripButton_Click(sender As Object, e As EventArgs) Handles ResetToolStripButton.Click
    ' Clears the fields but stays in edit mode.
    Reset()
  End Sub

  Private Sub mnuDocumento_Nuovo_Click(sender As Object, e As EventArgs) Handles mnuDocumento_Nuovo.Click
    ' The shown record becomes the template: with codice 15, the form shows a copy of 15 in edit
    ' mode and saves it as a new insert. From a new, unsaved form the template is 0, giving a
    ' blank form.
    codiceModello = codice
    codice = 0
    Aggiorna()
  End Sub

  Private Sub mnuDocumento_Modifica_Click(sender As Object, e As EventArgs) Handles mnuDocumento_Modifica.Click
    CambiaStato("edit")
  End Sub

  Private Sub mnuDocumento_Esci_Click(sender As Object, e As EventArgs) Handles mnuDocumento_Esci.Click
    Me.Close()
  End Sub

  Private Sub SalvaEsciToolStripButton_Click(sender As Object, e As EventArgs) Handles SalvaEsciToolStripButton.Click
    ' Relies on a successful save ending in read-only mode, which sets _modificato to False. After
    ' a validation stop or an error it stays True, so the form remains open.
    SalvaToolStripButton_Click(sender, e)
    If Not _modificato Then Me.Close()
  End Sub
End Class
