''' <summary>
''' Record card for one workplace inspection of a company. codice = 0 means a new record, saved by insert; any other value is an existing record,
''' loaded read-only and saved by update.
''' </summary>
Public Class D_Sopralluogo

  ''' <summary>
  ''' 0 for an inspection not yet saved. The code returned by the insert replaces it, and
  ''' Nuovo/Modifica put it back to 0.
  ''' </summary>
  Public codice As Integer = 0   'Codice della tabella in SQL
  Public codiceDitta As Integer = 0   'Codice collegato della Ditta
  ''' <summary>
  ''' Used only while codice is 0 and cleared after the insert, so the next refresh reads the saved
  ''' inspection.
  ''' </summary>
  Public codiceModello As Integer = 0 'Se <> 0 il form si riferisce ad un nuovo per duplicazione del codiceModello
  ''' <summary>
  ''' Set by Modifica to the inspection being replaced. After the new copy is inserted, that
  ''' inspection is set to "N" and this field returns to 0.
  ''' </summary>
  Private _codiceDaSostituire As Integer = 0    'Record da disattivare dopo il salvataggio di una sostituzione
  ''' <summary>
  ''' Filled by CalcolaCodiciAdiacenti only when an existing inspection is shown read-only; 0 means
  ''' there is no neighbour.
  ''' </summary>
  Private _codPrev As Integer = 0
  Private _codNext As Integer = 0
  Private _stato As String = ""  '(edit,readOnly)
  Private _editabile As Boolean = False
  ''' <summary>
  ''' True throughout the edit state and False in read-only; it does not track actual changes to the
  ''' fields.
  ''' </summary>
  Private _modificato As Boolean = False          'se true è stato modificato il contenuto
  ''' <summary>
  ''' Taken from attivo = "S" and saved back as "S" or "N". It chooses between Rimuovi and
  ''' Ripristina and decides the removed tag in the title.
  ''' </summary>
  Private _recordAttivo As Boolean = False

  ''' <summary>
  ''' Imposta la modalità Read Only del form e lo riempie coi dati del db
  ''' </summary>
  Public Sub Aggiorna()
    Try
      MainMenu.ProgressBar_Attiva(301, 30, False, "", False)
      _codPrev = 0
      _codNext = 0
      ' Three cases: a blank new inspection, a copy of codiceModello, or an existing inspection
      ' shown read-only with its neighbours.
      If codice = 0 Then
        'Nuovo Record
        _editabile = True
        ' A copy also inherits codiceDitta and the active flag from the model.
        If codiceModello <> 0 Then
          'Duplicazione da modello esistente
          Carica(codiceModello)
        Else
          _recordAttivo = True
          ' Reset puts the visit date on today and empties every other field.
          Reset()
        End If
        CambiaStato("edit")
      Else
        'Edit Record
        _editabile = False
        Carica(codice)
        ' Neighbours are searched within codiceDitta, which Carica has just set from the record.
        FunzioniLoc.CalcolaCodiciAdiacenti("D_Sopralluogo", codiceDitta, codice, _codPrev, _codNext)
        CambiaStato("readOnly")
      End If

      ' LeggiLabel sets the base caption, and the company name and removed tag are appended
      ' afterwards.
      LeggiLabel()
      Me.Text = Me.Text & " - " & FunzioniLoc.archivioDB.GetAttributo("D_nomeGerarchia", codiceDitta, #1/1/1900#, #1/1/1900#, "", 0)
      If Not _recordAttivo Then
        Me.Text = Me.Text & " - " & FunzioniLoc.systemDB.get_VociLingua(9999, "RIMOSSO")
      End If

      ' Overrides the state set by CambiaStato, so users above Amministratore_Light never see
      ' Rimuovi or Ripristina enabled.
      If actUser.Tipo > TipoUtente.Amministratore_Light Then  'se non è root o amministratore
        mnuDocumento_Rimuovi.Enabled = False
        mnuDocumento_Ripristina.Enabled = False
      End If

    Catch ex As Exception
      ExceptionMessage(ex)
    Finally
      MainMenu.ProgressBar_Disattiva()
    End Try
  End Sub

  Private Sub D_Sopralluogo_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    ' Asks on every close from edit mode; No keeps the form open.
    If _modificato Then
      If Messaggio(TipoMsg.YesNo, systemDB.get_VociLingua(5574, "Annullare le modifiche?")) = MsgBoxResult.No Then
        e.Cancel = True  ' Imposto a True per bloccare la chiusura
      End If
    End If
  End Sub

  Private Sub D_Sopralluogo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Try
      ColoraForm(Me)
      Aggiorna()
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub D_Sopralluogo_Resize(sender As Object, e As EventArgs) Handles Me.Resize
    ColoraForm(Me)
  End Sub

  Private Sub CambiaStato(ByVal newStato As String)
    Try
      _stato = newStato
      ' Only "readOnly" and "edit" are handled. The two branches give each button opposite
      ' settings, except that Rimuovi and Ripristina are both off in edit.
      Select Case _stato
        Case "readOnly"
          _modificato = False
          AggiornaToolStripButton.Enabled = True
          PrecedenteToolStripButton.Enabled = True
          SuccessivoToolStripButton.Enabled = True
          SalvaToolStripButton.Enabled = False
          SalvaEsciToolStripButton.Enabled = False
          AnnullaToolStripButton.Enabled = False
          ResetToolStripButton.Enabled = False
          mnuDocumento_Nuovo.Enabled = True
          mnuDocumento_Modifica.Enabled = True
          mnuDocumento_ApriDitta.Enabled = True
          ' Active inspections can be removed, removed ones restored.
          mnuDocumento_Rimuovi.Enabled = _recordAttivo
          mnuDocumento_Ripristina.Enabled = Not _recordAttivo
          mnuControllo.Enabled = True
          abilitaOggetti(Panel1, False, False)

        Case "edit"
          _modificato = True
          AggiornaToolStripButton.Enabled = False
          PrecedenteToolStripButton.Enabled = False
          SuccessivoToolStripButton.Enabled = False
          SalvaToolStripButton.Enabled = True
          SalvaEsciToolStripButton.Enabled = True
          AnnullaToolStripButton.Enabled = True
          ResetToolStripButton.Enabled = True
          mnuDocumento_Nuovo.Enabled = False
          mnuDocumento_Modifica.Enabled = False
          mnuDocumento_ApriDitta.Enabled = False
          mnuDocumento_Rimuovi.Enabled = False
          mnuDocumento_Ripristina.Enabled = False
          mnuControllo.Enabled = False
          abilitaOggetti(Panel1, True, False)

      End Select
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub LeggiLabel()
    Try
      ' The visit date label is marked mandatory only while the inspection is editable.
      If _editabile Then
        LabelDataVisita.ForeColor = coloreCampoObbligatorio
      Else
        LabelDataVisita.ForeColor = SystemColors.ControlText
      End If

      Me.Text = systemDB.get_VociLingua(9999, "Sopralluogo")

      mnuDocumento.Text = systemDB.get_VociLingua(5581, mnuDocumento.Text)
      mnuDocumento_Nuovo.Text = systemDB.get_VociLingua(3054, mnuDocumento_Nuovo.Text)
      mnuDocumento_Modifica.Text = systemDB.get_VociLingua(1070, mnuDocumento_Modifica.Text)
      mnuDocumento_ApriDitta.Text = systemDB.get_VociLingua(9999, mnuDocumento_ApriDitta.Text)
      mnuDocumento_Rimuovi.Text = systemDB.get_VociLingua(1045, mnuDocumento_Rimuovi.Text)
      mnuDocumento_Ripristina.Text = systemDB.get_VociLingua(1046, mnuDocumento_Ripristina.Text)
      mnuDocumento_Esci.Text = systemDB.get_VociLingua(3634, mnuDocumento_Esci.Text)
      mnuControllo.Text = systemDB.get_VociLingua(3071, mnuControllo.Text)

      AggiornaToolStripButton.Text = systemDB.get_VociLingua(5563, AggiornaToolStripButton.Text)
      SalvaToolStripButton.Text = systemDB.get_VociLingua(3014, SalvaToolStripButton.Text)
      SalvaEsciToolStripButton.Text = systemDB.get_VociLingua(9999, SalvaEsciToolStripButton.Text)
      AnnullaToolStripButton.Text = systemDB.get_VociLingua(2031, AnnullaToolStripButton.Text)
      ResetToolStripButton.Text = systemDB.get_VociLingua(3684, ResetToolStripButton.Text)

      ' Each label text is passed to get_VociLingua together with its current text, and the result
      ' replaces it.
      LabelDataVisita.Text = systemDB.get_VociLingua(9999, LabelDataVisita.Text)
      LabelUnitaProd.Text = systemDB.get_VociLingua(9999, LabelUnitaProd.Text)
      LabelDurata.Text = systemDB.get_VociLingua(9999, LabelDurata.Text)
      LabelAccompagnato.Text = systemDB.get_VociLingua(9999, LabelAccompagnato.Text)
      LabelReparto.Text = systemDB.get_VociLingua(9999, LabelReparto.Text)
      LabelOsserva.Text = systemDB.get_VociLingua(9999, LabelOsserva.Text)
      LabelPartecipanti.Text = systemDB.get_VociLingua(9999, LabelPartecipanti.Text)
      LabelModifiche.Text = systemDB.get_VociLingua(9999, LabelModifiche.Text)
      LabelIgiene.Text = systemDB.get_VociLingua(9999, LabelIgiene.Text)
      LabelCondizioni.Text = systemDB.get_VociLingua(9999, LabelCondizioni.Text)
      LabelAggiornamenti.Text = systemDB.get_VociLingua(9999, LabelAggiornamenti.Text)
      LabelCommenti.Text = systemDB.get_VociLingua(3216, LabelCommenti.Text)
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub AggiornaToolStripButton_Click(sender As Object, e As EventArgs) Handles AggiornaToolStripButton.Click
    Aggiorna()
  End Sub

  Private Sub SalvaToolStripButton_Click(sender As Object, e As EventArgs) Handles SalvaToolStripButton.Click
    Dim nuovoRec As Record_Ditte_Sopralluoghi = Nothing
    Dim newCod As Integer
    Try
      ' Texts are trimmed and truncated in the panel first, so the values read below are the
      ' cleaned ones.
      eliminaSpazi(Panel1)  ' Toglie eventuali spazi prima e dopo i testi
      troncaTesti(Panel1)
      ' Fields left unset below keep the value given by Reset(True).
      nuovoRec.Reset(True)
      nuovoRec.codice = codice
      nuovoRec.codDitta = codiceDitta
      ' Only the date part is kept; the picker's time is dropped.
      nuovoRec.dataVisita = DateTimePickerDataVisita.Value.Date
      If TextBoxUnitaProd.Text <> "" Then nuovoRec.unitaProd = TextBoxUnitaProd.Text
      ' A blank or non-numeric duration leaves durata as Reset set it. A value above 32767 passes
      ' IsNumeric but makes CShort throw, so the Catch shows the error and nothing is saved.
      If IsNumeric(MaskedTextBoxDurata.Text) Then nuovoRec.durata = CShort(MaskedTextBoxDurata.Text)
      If TextBoxAccompagnato.Text <> "" Then nuovoRec.accompagnato = TextBoxAccompagnato.Text
      ' Indices 0 to 5 pair TextBoxReparto1..6 and TextBoxOsserva1..6 with positions 0 to 5 of the
      ' record's arrays; empty boxes are skipped.
      For i As Integer = 0 To 5
        If BoxReparti()(i).Text <> "" Then nuovoRec.reparto(i) = BoxReparti()(i).Text
        If BoxOsserva()(i).Text <> "" Then nuovoRec.osserva(i) = BoxOsserva()(i).Text
      Next
      If TextBoxPartecipanti.Text <> "" Then nuovoRec.partecipanti = TextBoxPartecipanti.Text
      If TextBoxModifiche.Text <> "" Then nuovoRec.modifiche = TextBoxModifiche.Text
      If TextBoxIgiene.Text <> "" Then nuovoRec.igiene = TextBoxIgiene.Text
      If TextBoxCondizioni.Text <> "" Then nuovoRec.condizioni = TextBoxCondizioni.Text
      If TextBoxAggiornamenti.Text <> "" Then nuovoRec.aggiornamenti = TextBoxAggiornamenti.Text
      If TextBoxCommenti.Text <> "" Then nuovoRec.commenti = TextBoxCommenti.Text
      If _recordAttivo Then nuovoRec.attivo = "S" Else nuovoRec.attivo = "N"
      nuovoRec.mod_data = Now.Date
      nuovoRec.mod_user = actUser.CF

      ' If validation fails the form stays in edit with _modificato True.
      If nuovoRec.DatiValidi(True) Then
        If codice = 0 Then
          newCod = archivioDB.Table_DitteSopralluoghi_Insert(nuovoRec, True)
        Else
          newCod = archivioDB.Table_DitteSopralluoghi_Update(nuovoRec, True)
        End If
        ' A negative code means the save failed. codice is left untouched, so a later retry
        ' repeats the same insert or update.
        If newCod < 0 Then
          Messaggio(TipoMsg.Exclamation, systemDB.get_VociLingua(2084, "Errore. Documento non salvato"))
          Exit Sub
        End If
        ' Only a first insert needs the new code and, for a replacement, the deactivation of the
        ' old inspection.
        If codice = 0 Then
          codice = newCod
          codiceModello = 0
          If _codiceDaSostituire <> 0 Then
            'Disattivare il record _codiceDaSostituire
            archivioDB.Ri_Dis_Attiva("D_Sopralluogo", _codiceDaSostituire, "N", True)
            _codiceDaSostituire = 0
          End If
        End If

        ' Returns to read-only with the data reloaded, which clears _modificato.
        Aggiorna()
      End If

    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub AnnullaToolStripButton_Click(sender As Object, e As EventArgs) Handles AnnullaToolStripButton.Click
    ' Discarding reloads through Aggiorna. While codice is 0 that means the model or a blank form
    ' again, still in edit.
    If _modificato Then
      If Messaggio(TipoMsg.YesNo, systemDB.get_VociLingua(5574, "Annullare le modifiche?")) = MsgBoxResult.Yes Then
        Aggiorna()
      End If
    End If
  End Sub

  Private Sub ResetToolStripButton_Click(sender As Object, e As EventArgs) Handles ResetToolStripButton.Click
    ' Clears all fields but stays in edit.
    Reset()
  End Sub

  Private Sub mnuDocumento_Nuovo_Click(sender As Object, e As EventArgs) Handles mnuDocumento_Nuovo.Click
    ' Starts a new inspection prefilled from the current one; the current one stays active.
    codiceModello = codice
    codice = 0
    Aggiorna()
  End Sub

  Private Sub mnuDocumento_Modifica_Click(sender As Object, e As EventArgs) Handles mnuDocumento_Modifica.Click
    ' Edits by replacement: the copy is saved as a new inspection, and only then is the current
    ' one deactivated.
    codiceModello = codice
    _codiceDaSostituire = codice
    codice = 0
    Aggiorna()
  End Sub

  Private Sub mnuDocumento_Rimuovi_Click(sender As Object, e As EventArgs) Handles mnuDocumento_Rimuovi.Click
    RiDisAttiva("N")
  End Sub

  Private Sub mnuDocumento_Ripristina_Click(sender As Object, e As EventArgs) Handles mnuDocumento_Ripristina.Click
    RiDisAttiva("S")
  End Sub

  Private Sub RiDisAttiva(ByVal newStato As String)
    Try
      ' Same permission test that Aggiorna uses to disable the menu items.
      If actUser.Tipo > TipoUtente.Amministratore_Light Then  'se non è root o amministratore
        Messaggio(TipoMsg.Exclamation, systemDB.get_VociLingua(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
        Exit Sub
      End If
      ' The form is refreshed only when the call returns a positive value, so a failed change
      ' leaves the display as it was.
      If archivioDB.Ri_Dis_Attiva("D_Sopralluogo", codice, newStato, True) > 0 Then
        Aggiorna()
      End If
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub mnuDocumento_Esci_Click(sender As Object, e As EventArgs) Handles mnuDocumento_Esci.Click
    Me.Close()
  End Sub

  Private Sub mnuControllo_Click(sender As Object, e As EventArgs) Handles mnuControllo.Click
    archivioDB.ShowControlloInfo("D_Sopralluogo", codice)
  End Sub

  Private Sub Reset()
    Try
      ' New inspections default to today's date.
      DateTimePickerDataVisita.Value = Now.Date
      TextBoxUnitaProd.Text = ""
      MaskedTextBoxDurata.Text = ""
      TextBoxAccompagnato.Text = ""
      ' The loop covers the six boxes of each group returned by BoxReparti and BoxOsserva.
      For i As Integer = 0 To 5
        BoxReparti()(i).Text = ""
        BoxOsserva()(i).Text = ""
      Next
      TextBoxPartecipanti.Text = ""
      TextBoxModifiche.Text = ""
      TextBoxIgiene.Text = ""
      TextBoxCondizioni.Text = ""
      TextBoxAggiornamenti.Text = ""
      TextBoxCommenti.Text = ""
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  ''' <summary>
  ''' The parameter hides the field codice. The field is not changed here.
  ''' </summary>
  Private Sub Carica(ByVal codice As Integer)
    Dim rec As Record_Ditte_Sopralluoghi = Nothing
    Try
      ' On an exception the message is shown, and fields already set keep their values.
      rec = archivioDB.Table_DitteSopralluoghi_Get(codice, False)
      ' Comparison, not assignment: _recordAttivo = (rec.attivo = "S").
      _recordAttivo = rec.attivo = "S"
      codiceDitta = rec.codDitta
      ' A stored date of 1/1/1900 is not shown; the picker keeps the date it already held.
      If rec.dataVisita <> #1/1/1900# Then DateTimePickerDataVisita.Value = rec.dataVisita
      TextBoxUnitaProd.Text = rec.unitaProd
      ' Cleared first so that a duration from a previously shown record does not remain when this
      ' one has 0.
      MaskedTextBoxDurata.Text = ""
      If rec.durata > 0 Then MaskedTextBoxDurata.Text = rec.durata.ToString
      TextBoxAccompagnato.Text = rec.accompagnato
      For i As Integer = 0 To 5
        BoxReparti()(i).Text = rec.reparto(i)
        BoxOsserva()(i).Text = rec.osserva(i)
      Next
      TextBoxPartecipanti.Text = rec.partecipanti
      TextBoxModifiche.Text = rec.modifiche
      TextBoxIgiene.Text = rec.igiene
      TextBoxCondizioni.Text = rec.condizioni
      TextBoxAggiornamenti.Text = rec.aggiornamenti
      TextBoxCommenti.Text = rec.commenti
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub mnuDocumento_ApriDitta_Click(sender As Object, e As EventArgs) Handles mnuDocumento_ApriDitta.Click
    Try
      ' Nothing happens for an inspection with no company.
      If codiceDitta > 0 Then ApriScheda("Ditta", codiceDitta, 0, 0, "")
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub PrecedenteToolStripButton_Click(sender As Object, e As EventArgs) Handles PrecedenteToolStripButton.Click
    ApriAdiacente(_codPrev)
  End Sub

  Private Sub SuccessivoToolStripButton_Click(sender As Object, e As EventArgs) Handles SuccessivoToolStripButton.Click
    ApriAdiacente(_codNext)
  End Sub

  Private Sub ApriAdiacente(ByVal cod As Integer)
    Try
      ' Opens the neighbouring inspection in a new form and closes this one without a prompt,
      ' because navigation is enabled only in read-only mode.
      If cod > 0 Then
        ApriScheda("D_Sopralluogo", cod, 0, 0, "")
        Me.Close()
      Else
        Beep()
      End If
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub SalvaEsciToolStripButton_Click(sender As Object, e As EventArgs) Handles SalvaEsciToolStripButton.Click
    Try
      ' Errors are handled inside the save handler, so _modificato is the only sign of success.
      ' The form closes only if the save ended in read-only mode.
      SalvaToolStripButton_Click(sender, e)
      If Not _modificato Then Me.Close()
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  ''' <summary>
  ''' Builds a new array on each call; position i holds TextBoxReparto(i+1).
  ''' </summary>
  Private Function BoxReparti() As TextBox()
    Return New TextBox() {TextBoxReparto1, TextBoxReparto2, TextBoxReparto3, TextBoxReparto4, TextBoxReparto5, TextBoxReparto6}
  End Function

  ''' <summary>
  ''' Same order as BoxReparti, so the same index pairs a Reparto box with its Osserva box.
  ''' </summary>
  Private Function BoxOsserva() As TextBox()
    Return New TextBox() {TextBoxOsserva1, TextBoxOsserva2, TextBoxOsserva3, TextBoxOsserva4, TextBoxOsserva5, TextBoxOsserva6}
  End Function

End Class
