''' <summary>
''' Record card for one job role of a company: its risks (edited with DL_Rischio) and its health-surveillance protocol (exams and periods). codice = 0 means a new record, saved by insert; any other value is an existing record,
''' loaded read-only and saved by update.
''' </summary>
Public Class D_Mansione

  ''' <summary>
  ''' Zero means new: Aggiorna edits and Salva inserts. The key returned by an insert is stored
  ''' here, so the following Aggiorna loads read-only.
  ''' </summary>
  Public codice As Integer = 0   'Codice della tabella in SQL
  ''' <summary>
  ''' Carica replaces this with the record's company. A blank card relies on the caller's value for
  ''' saving, the title and the company menu.
  ''' </summary>
  Public codiceDitta As Integer = 0   'Codice collegato della Ditta
  ''' <summary>
  ''' Nuovo and Modifica point this at the record being copied. A successful insert clears it.
  ''' </summary>
  Public codiceModello As Integer = 0 'Se <> 0 il form si riferisce ad un nuovo per duplicazione del codiceModello
  ''' <summary>
  ''' Only Modifica fills this. The replaced record is set to "N" only after the copy has been
  ''' inserted.
  ''' </summary>
  Private _codiceDaSostituire As Integer = 0    'Record da disattivare dopo il salvataggio di una sostituzione
  ''' <summary>
  ''' Computed only for read-only cards. Zero disables navigation in that direction with a beep.
  ''' </summary>
  Private _codPrev As Integer = 0
  Private _codNext As Integer = 0
  Private _stato As String = ""  '(edit,readOnly)
  ''' <summary>
  ''' Set true on the new-record path; LeggiLabel then marks the job label as required.
  ''' </summary>
  Private _editabile As Boolean = False
  ''' <summary>
  ''' Follows the mode, not real edits: true from entering edit until the next read-only reload, so
  ''' leaving edit always prompts.
  ''' </summary>
  Private _modificato As Boolean = False          'se true è stato modificato il contenuto
  ''' <summary>
  ''' Read from the record by Carica, saved back as "S"/"N", and used for the title and the
  ''' Rimuovi/Ripristina menus.
  ''' </summary>
  Private _recordAttivo As Boolean = False
  ''' <summary>
  ''' Risk rows edited in memory through the grid and DL_Rischio; written to the record only on
  ''' save. Its positions are the hidden Codice values in the grid.
  ''' </summary>
  Private _elencoRischi As New List(Of Record_Rischi)

  ''' <summary>
  ''' Imposta la modalità Read Only del form e lo riempie coi dati del db
  ''' </summary>
  Public Sub Aggiorna()
    Try
      ' Turned off in Finally, including when loading fails.
      MainMenu.ProgressBar_Attiva(301, 30, False, "", False)
      ' Cleared so edit mode never navigates with stale neighbour codes.
      _codPrev = 0
      _codNext = 0
      ' Example: Modifica on job 30 sets codiceModello and _codiceDaSostituire to 30 and codice to
      ' 0. This branch then loads 30's fields and risks into an editable copy.
      If codice = 0 Then
        'Nuovo Record
        _editabile = True
        If codiceModello <> 0 Then
          'Duplicazione da modello esistente
          Carica(codiceModello)
        Else
          _recordAttivo = True
          Reset()
        End If
        CambiaStato("edit")
      Else
        'Edit Record
        _editabile = False
        ' Carica runs first because it supplies codiceDitta to the neighbour lookup.
        Carica(codice)
        FunzioniLoc.CalcolaCodiciAdiacenti("D_Mansione", codiceDitta, codice, _codPrev, _codNext)
        CambiaStato("readOnly")
      End If

      ' LeggiLabel overwrites Me.Text, so the suffixes below must follow it.
      LeggiLabel()
      Me.Text = Me.Text & " - " & FunzioniLoc.archivioDB.GetAttributo("D_nomeGerarchia", codiceDitta, #1/1/1900#, #1/1/1900#, "", 0)
      If Not _recordAttivo Then
        Me.Text = Me.Text & " - " & FunzioniLoc.systemDB.get_VociLingua(9999, "RIMOSSO")
      End If

      ' Must follow CambiaStato, which would otherwise re-enable these menus for users ranked
      ' above Amministratore_Light.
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

  ''' <summary>
  ''' In edit mode every close asks first; No cancels it.
  ''' </summary>
  Private Sub D_Mansione_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    If _modificato Then
      If Messaggio(TipoMsg.YesNo, systemDB.get_VociLingua(5574, "Annullare le modifiche?")) = MsgBoxResult.No Then
        e.Cancel = True  ' Imposto a True per bloccare la chiusura
      End If
    End If
  End Sub

  ''' <summary>
  ''' The first Aggiorna depends on codice and codiceModello being set before the form loads.
  ''' </summary>
  Private Sub D_Mansione_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Try
      ColoraForm(Me)
      Aggiorna()
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub D_Mansione_Resize(sender As Object, e As EventArgs) Handles Me.Resize
    ColoraForm(Me)
  End Sub

  ''' <summary>
  ''' Read-only enables navigation and the document menu and locks Panel1; edit unlocks Panel1 and
  ''' disables those. _stato is later read by the risk dialogs.
  ''' </summary>
  Private Sub CambiaStato(ByVal newStato As String)
    Try
      _stato = newStato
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
          ' Only the action opposite to the current state is offered.
          mnuDocumento_Rimuovi.Enabled = _recordAttivo
          mnuDocumento_Ripristina.Enabled = Not _recordAttivo
          mnuControllo.Enabled = True
          abilitaOggetti(Panel1, False, False)
          ' Enabled after Panel1 is locked, so a read-only card can still open risks, which
          ' DL_Rischio gets with editabile False.
          ButtonApri.Enabled = True
          DataGridViewRischi.Enabled = True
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

  ''' <summary>
  ''' Depends on _editabile for the required-label colour and resets Me.Text, which Aggiorna extends
  ''' afterwards.
  ''' </summary>
  Private Sub LeggiLabel()
    Try
      If _editabile Then
        LabelMansione.ForeColor = coloreCampoObbligatorio
      Else
        LabelMansione.ForeColor = SystemColors.ControlText
      End If

      Me.Text = systemDB.get_VociLingua(9999, "Mansione")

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

      LabelMansione.Text = systemDB.get_VociLingua(9999, LabelMansione.Text)
      LabelVoceInail.Text = systemDB.get_VociLingua(9999, LabelVoceInail.Text)
      LabelEsami.Text = systemDB.get_VociLingua(9999, LabelEsami.Text)
      ButtonProtocolloStandard.Text = systemDB.get_VociLingua(9999, ButtonProtocolloStandard.Text)
      LabelRischi.Text = systemDB.get_VociLingua(9999, LabelRischi.Text)
      ButtonAdd.Text = systemDB.get_VociLingua(9999, ButtonAdd.Text)
      ButtonApri.Text = systemDB.get_VociLingua(9999, ButtonApri.Text)
      ButtonElimina.Text = systemDB.get_VociLingua(9999, ButtonElimina.Text)
      LabelCommenti.Text = systemDB.get_VociLingua(3216, LabelCommenti.Text)
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub AggiornaToolStripButton_Click(sender As Object, e As EventArgs) Handles AggiornaToolStripButton.Click
    Aggiorna()
  End Sub

  ''' <summary>
  ''' Collects fields, exam/month pairs and the risk list into one record, validates it, then
  ''' inserts or updates. Failure keeps edit mode and input.
  ''' </summary>
  Private Sub SalvaToolStripButton_Click(sender As Object, e As EventArgs) Handles SalvaToolStripButton.Click
    Dim nuovoRec As Record_Ditte_Mansioni = Nothing
    Dim newCod As Integer
    Try
      ' Runs before the boxes are read, so the stored texts are trimmed and truncated.
      eliminaSpazi(Panel1)  ' Toglie eventuali spazi prima e dopo i testi
      troncaTesti(Panel1)
      nuovoRec.Reset(True)
      nuovoRec.codice = codice
      nuovoRec.codDitta = codiceDitta
      ' Empty boxes leave the fields as Reset(True) made them.
      If TextBoxMansione.Text <> "" Then nuovoRec.mansione = TextBoxMansione.Text
      If TextBoxVoceInail.Text <> "" Then nuovoRec.voceInail = TextBoxVoceInail.Text
      ' Each slot i pairs TextBoxEsame(i+1) with MaskedTextBoxMesi(i+1). A months box reading "24"
      ' sets periodi(i) to 24; a blank one leaves periodi(i) untouched.
      For i As Integer = 0 To 11
        If BoxEsami()(i).Text <> "" Then nuovoRec.esami(i) = BoxEsami()(i).Text
        If IsNumeric(BoxMesi()(i).Text) Then nuovoRec.periodi(i) = CShort(BoxMesi()(i).Text)
      Next
      If TextBoxCommenti.Text <> "" Then nuovoRec.commenti = TextBoxCommenti.Text
      ' The in-memory list edited through the grid, including any unsaved additions or deletions.
      nuovoRec.elencoRischi = _elencoRischi
      If _recordAttivo Then nuovoRec.attivo = "S" Else nuovoRec.attivo = "N"
      nuovoRec.mod_data = Now.Date
      nuovoRec.mod_user = actUser.CF

      ' Invalid data writes nothing and keeps the card editable.
      If nuovoRec.DatiValidi(True) Then
        If codice = 0 Then
          newCod = archivioDB.Table_DitteMansioni_Insert(nuovoRec, True)
        Else
          newCod = archivioDB.Table_DitteMansioni_Update(nuovoRec, True)
        End If
        ' A negative key stops here with an error message; _modificato stays true, so Salva e Esci
        ' does not close.
        If newCod < 0 Then
          Messaggio(TipoMsg.Exclamation, systemDB.get_VociLingua(2084, "Errore. Documento non salvato"))
          Exit Sub
        End If
        ' nuovoRec still holds the pre-save codice, so AggiornaMansioneLav below runs only after
        ' an update, never after an insert.
        If codice = 0 Then
          codice = newCod
          codiceModello = 0
          If _codiceDaSostituire <> 0 Then
            'Disattivare il record _codiceDaSostituire
            archivioDB.Ri_Dis_Attiva("D_Mansione", _codiceDaSostituire, "N", True)
            _codiceDaSostituire = 0
          End If
        End If
        ' Le modifiche della mansione passano alle anamnesi lavorative che la usano
        If nuovoRec.codice <> 0 Then archivioDB.AggiornaMansioneLav(codice)
        ' With codice now set, the reload goes read-only, reloads the risks from the database and
        ' clears _modificato.
        Aggiorna()
      End If

    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  ''' <summary>
  ''' Yes reruns Aggiorna, which while codice is 0 reloads the model or blanks the card and stays in
  ''' edit.
  ''' </summary>
  Private Sub AnnullaToolStripButton_Click(sender As Object, e As EventArgs) Handles AnnullaToolStripButton.Click
    If _modificato Then
      If Messaggio(TipoMsg.YesNo, systemDB.get_VociLingua(5574, "Annullare le modifiche?")) = MsgBoxResult.Yes Then
        Aggiorna()
      End If
    End If
  End Sub

  Private Sub ResetToolStripButton_Click(sender As Object, e As EventArgs) Handles ResetToolStripButton.Click
    Reset()
  End Sub

  Private Sub mnuDocumento_Nuovo_Click(sender As Object, e As EventArgs) Handles mnuDocumento_Nuovo.Click
    ' Duplicates the current job as a new record and leaves the original active.
    codiceModello = codice
    codice = 0
    Aggiorna()
  End Sub

  Private Sub mnuDocumento_Modifica_Click(sender As Object, e As EventArgs) Handles mnuDocumento_Modifica.Click
    ' Changes are saved as a new record copied from this one, and the old record is deactivated
    ' after that insert.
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

  ''' <summary>
  ''' "N" removes and "S" restores. Users ranked above Amministratore_Light are refused, and the
  ''' card reloads only on a positive result.
  ''' </summary>
  Private Sub RiDisAttiva(ByVal newStato As String)
    Try
      If actUser.Tipo > TipoUtente.Amministratore_Light Then  'se non è root o amministratore
        Messaggio(TipoMsg.Exclamation, systemDB.get_VociLingua(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
        Exit Sub
      End If
      If archivioDB.Ri_Dis_Attiva("D_Mansione", codice, newStato, True) > 0 Then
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
    archivioDB.ShowControlloInfo("D_Mansione", codice)
  End Sub

  ''' <summary>
  ''' Besides the text fields, this replaces the risk list with an empty one and redraws the grid so
  ''' its indexes match.
  ''' </summary>
  Private Sub Reset()
    Try
      TextBoxMansione.Text = ""
      TextBoxVoceInail.Text = ""
      For i As Integer = 0 To 11
        BoxEsami()(i).Text = ""
        BoxMesi()(i).Text = ""
      Next
      TextBoxCommenti.Text = ""
      _elencoRischi = New List(Of Record_Rischi)
      CaricaGriglia()
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  ''' <summary>
  ''' The parameter hides the field codice. The field is not changed here.
  ''' </summary>
  Private Sub Carica(ByVal codice As Integer)
    Dim rec As Record_Ditte_Mansioni = Nothing
    Try
      ' The parameter is codiceModello when duplicating, so a copy takes the model's company,
      ' active flag and risks.
      rec = archivioDB.Table_DitteMansioni_Get(codice, False)
      _recordAttivo = rec.attivo = "S"
      codiceDitta = rec.codDitta
      TextBoxMansione.Text = rec.mansione
      TextBoxVoceInail.Text = rec.voceInail
      For i As Integer = 0 To 11
        BoxEsami()(i).Text = rec.esami(i)
        ' Each months box is cleared first; a period of 0 stays empty and 6 shows "6".
        BoxMesi()(i).Text = ""
        If rec.periodi(i) > 0 Then BoxMesi()(i).Text = rec.periodi(i).ToString
      Next
      TextBoxCommenti.Text = rec.commenti
      ' The grid is rebuilt straight away so its hidden indexes refer to this list.
      _elencoRischi = rec.elencoRischi
      CaricaGriglia()
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub mnuDocumento_ApriDitta_Click(sender As Object, e As EventArgs) Handles mnuDocumento_ApriDitta.Click
    Try
      ' Skipped while no company code is known.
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

  ''' <summary>
  ''' Opens the neighbour card and closes this one. Code 0 means no neighbour and only beeps.
  ''' </summary>
  Private Sub ApriAdiacente(ByVal cod As Integer)
    Try
      If cod > 0 Then
        ApriScheda("D_Mansione", cod, 0, 0, "")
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
      SalvaToolStripButton_Click(sender, e)
      ' _modificato is false only if the save reached Aggiorna; otherwise the form stays open with
      ' the input.
      If Not _modificato Then Me.Close()
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Function BoxEsami() As TextBox()
    ' Rebuilt on every call in a fixed order; index i is TextBoxEsame(i+1), matching BoxMesi index
    ' i.
    Return New TextBox() {TextBoxEsame1, TextBoxEsame2, TextBoxEsame3, TextBoxEsame4, TextBoxEsame5, TextBoxEsame6, TextBoxEsame7, TextBoxEsame8, TextBoxEsame9, TextBoxEsame10, TextBoxEsame11, TextBoxEsame12}
  End Function

  ''' <summary>
  ''' Fills the exam slot of the ",,," button pressed from the exam lookup.
  ''' </summary>
  Private Sub ButtonLookupEsame_Click(sender As Object, e As EventArgs) Handles ButtonLookupEsame1.Click, ButtonLookupEsame2.Click, ButtonLookupEsame3.Click, ButtonLookupEsame4.Click, ButtonLookupEsame5.Click, ButtonLookupEsame6.Click, ButtonLookupEsame7.Click, ButtonLookupEsame8.Click, ButtonLookupEsame9.Click, ButtonLookupEsame10.Click, ButtonLookupEsame11.Click, ButtonLookupEsame12.Click
    Dim res As resCascata
    Try
      ' The lookup's result is written only when esito is 0.
      res = goCascata(TipoCascata.L, "", "4700", False)
      If res.esito = 0 Then
        ' Substring(17) removes "ButtonLookupEsame". ButtonLookupEsame12 gives "12" and fills
        ' index 11.
        BoxEsami()(CInt(CType(sender, Button).Name.Substring(17)) - 1).Text = res.testo
      End If
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Function BoxMesi() As MaskedTextBox()
    ' Same ordering as BoxEsami, so slot i holds the months for exam slot i.
    Return New MaskedTextBox() {MaskedTextBoxMesi1, MaskedTextBoxMesi2, MaskedTextBoxMesi3, MaskedTextBoxMesi4, MaskedTextBoxMesi5, MaskedTextBoxMesi6, MaskedTextBoxMesi7, MaskedTextBoxMesi8, MaskedTextBoxMesi9, MaskedTextBoxMesi10, MaskedTextBoxMesi11, MaskedTextBoxMesi12}
  End Function

  ''' <summary>
  ''' Picks the job from the risk-profile library. A job of kind "M" brings its risk profile (as
  ''' company risks, tipo "D") and then the standard protocol of those risks.
  ''' </summary>
  Private Sub ButtonLookupMansione_Click(sender As Object, e As EventArgs) Handles ButtonLookupMansione.Click
    Dim res As resCascata
    Try
      res = goCascata(TipoCascata.LM, "", "3", False)
      ' Only an entry with codice2 "M" is taken. A non-numeric codice1 sets just the text and
      ' keeps the current risks and exams.
      If res.esito = 0 And res.codice2 = "M" Then
        TextBoxMansione.Text = res.testo
        If IsNumeric(res.codice1) Then
          ' The old risks are replaced, not merged. Each new risk is tagged "D" before it is
          ' added.
          _elencoRischi.Clear()
          For Each rischio As Record_Rischi In systemDB.getRischiMansione(CInt(res.codice1), 0)
            rischio.tipo = "D"
            _elencoRischi.Add(rischio)
          Next
          CaricaGriglia()
          ' Runs after the list is replaced, so the exams follow the new risks.
          ButtonProtocolloStandard_Click(sender, e)
        End If
      End If
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  ''' <summary>
  ''' Rebuilds the twelve exam slots from the standard protocol of the current risk list.
  ''' </summary>
  Private Sub ButtonProtocolloStandard_Click(sender As Object, e As EventArgs) Handles ButtonProtocolloStandard.Click
    Dim conta As Integer = 0
    Try
      ' All twelve pairs are cleared first, so an empty protocol leaves every slot blank.
      For i As Integer = 0 To 11
        BoxEsami()(i).Text = ""
        BoxMesi()(i).Text = ""
      Next
      For Each protocollo As Record_Protocollo In systemDB.getProtocolloRischi(_elencoRischi)
        ' Only the first twelve protocol entries fit. With 15 entries, slots 0 to 11 are filled
        ' and the last three are dropped.
        If conta <= 11 Then
          BoxEsami()(conta).Text = protocollo.descrizione
          BoxMesi()(conta).Text = protocollo.periodo.ToString
        End If
        conta += 1
      Next
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub CaricaGriglia()
    Dim dt As New DataTable
    Try
      dt.Columns.Add("Codice", Type.GetType("System.Int32"))
      dt.Columns.Add("Rischio", Type.GetType("System.String"))
      ' Codice is the position in _elencoRischi, used by Apri and Elimina.
      For i As Integer = 0 To _elencoRischi.Count - 1
        dt.Rows.Add(i, _elencoRischi(i).rischio)
      Next
      ' The grid is rebuilt from scratch on every change, so after RemoveAt(1) on three risks the
      ' remaining rows are renumbered 0 and 1.
      DataGridViewRischi.DataSource = dt
      DataGridViewRischi.Columns("Rischio").HeaderText = systemDB.VociLingua(9999, "Rischio")
      DataGridViewRischi.Columns("Codice").Visible = False
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  ''' <summary>
  ''' Opens DL_Rischio on a blank risk tagged "D" and carrying this job's codice. The risk is added
  ''' only if its name is neither empty nor "@@@@@".
  ''' </summary>
  Private Sub ButtonAdd_Click(sender As Object, e As EventArgs) Handles ButtonAdd.Click
    Dim dlg As DL_Rischio
    Dim rec As New Record_Rischi
    Try
      rec.Reset(True)
      rec.tipo = "D"
      rec.codice = codice
      dlg = New DL_Rischio
      dlg.editabile = _stato = "edit"
      dlg.etichetta = Me.Text
      dlg.actRischio = rec
      dlg.ShowDialog(Me)
      rec = dlg.actRischio
      If rec.rischio <> "" And rec.rischio <> "@@@@@" Then
        _elencoRischi.Add(rec)
        CaricaGriglia()
        ' inserisciAncora chains another Add through recursion. It is ignored when the returned
        ' risk is rejected.
        If dlg.inserisciAncora Then ButtonAdd_Click(sender, e)
      End If
      dlg.Dispose()
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub ButtonApri_Click(sender As Object, e As EventArgs) Handles ButtonApri.Click
    Dim indice As Integer = -1
    Dim dlg As DL_Rischio
    Try
      ' The hidden Codice cell holds the risk's position in _elencoRischi; with no selected row,
      ' indice stays -1 and nothing opens.
      If DataGridViewRischi.SelectedRows.Count > 0 Then indice = CInt(DataGridViewRischi.SelectedRows(0).Cells("Codice").Value)
      If indice >= 0 Then
        dlg = New DL_Rischio
        dlg.editabile = _stato = "edit"
        dlg.etichetta = Me.Text
        dlg.actRischio = _elencoRischi.Item(indice)
        dlg.ShowDialog(Me)
        ' The dialog's risk is written back without the name check that Add applies, so the grid
        ' shows whatever it returns.
        _elencoRischi.Item(indice) = dlg.actRischio
        CaricaGriglia()
        If dlg.inserisciAncora Then ButtonAdd_Click(sender, e)
        dlg.Dispose()
      End If
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub ButtonElimina_Click(sender As Object, e As EventArgs) Handles ButtonElimina.Click
    Dim indice As Integer = -1
    Try
      If DataGridViewRischi.SelectedRows.Count > 0 Then indice = CInt(DataGridViewRischi.SelectedRows(0).Cells("Codice").Value)
      If indice >= 0 Then
        ' After confirmation, the risk at the selected position is removed and the grid is rebuilt
        ' to keep positions aligned.
        If Messaggio(TipoMsg.YesNo, systemDB.VociLingua(9999, "Eliminare il rischio selezionato?")) = MsgBoxResult.Yes Then
          _elencoRischi.RemoveAt(indice)
          CaricaGriglia()
        End If
      End If
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub DataGridViewRischi_DoubleClick(sender As Object, e As EventArgs) Handles DataGridViewRischi.DoubleClick
    ' Double-clicking opens the selected row, the same as Apri.
    ButtonApri_Click(sender, e)
  End Sub

End Class
