''' <summary>
''' A form for viewing, creating, duplicating and replacing one attachment record that belongs to a
''' company (Ditta), using the archivioDB table calls. Aggiorna is the central refresh. It chooses
''' between new, duplicate or existing record from codice and codiceModello, fills the fields
''' through Carica or Reset, and then CambiaStato switches toolbar and menus between "edit" and
''' "readOnly". Saving builds a Record_Ditte_Allegati from the text boxes, inserts or updates it,
''' and calls Aggiorna again. "Modifica" works as a copy plus replacement: the old record is
''' deactivated only after the new one is inserted. Previous/next navigation opens another form and
''' closes this one.
''' </summary>
Public Class D_Allegato

  ''' <summary>
  ''' Zero means the form holds a record not yet saved; Aggiorna, Salva and Annulla all branch on
  ''' this value.
  ''' </summary>
  Public codice As Integer = 0   'Codice della tabella in SQL
  Public codiceDitta As Integer = 0   'Codice collegato della Ditta
  Public codiceModello As Integer = 0 'Se <> 0 il form si riferisce ad un nuovo per duplicazione del codiceModello, se = 0 è un Edit o un Read
  Private _codiceDaSostituire As Integer = 0    'Serve per disattivare un Allegato quando si crea una sostituzione
  ''' <summary>
  ''' Codes of the adjacent records for the previous/next buttons, where 0 means there is none and
  ''' the button only beeps.
  ''' </summary>
  Private _codPrev As Integer = 0
  Private _codNext As Integer = 0
  Private _stato As String = ""  '(edit,readOnly)
  Private _formAttivo As Boolean = True
  ''' <summary>
  ''' True only while showing a record with codice = 0; LeggiLabel uses it to colour the required
  ''' field labels.
  ''' </summary>
  Private _editabile As Boolean = False
  Private _modificato As Boolean = False          'se true è stato modificato il contenuto
  ''' <summary>
  ''' Mirrors attivo = "S" of the loaded record. It decides which of remove/restore is enabled, adds
  ''' the removed suffix to the title, and is written back as attivo on save.
  ''' </summary>
  Private _recordAttivo As Boolean = False

  ''' <summary>
  ''' Imposta la modalità Read Only del form e lo riempie coi dati del db
  ''' </summary>
  Public Sub Aggiorna()
    Try
      MainMenu.ProgressBar_Attiva(301, 30, False, "", False)
      MainMenu.ProgressBar_Incrementa()
      _formAttivo = False
      _formAttivo = True
      ' Only the existing-record branch sets these again, so new or duplicated records have no
      ' navigation targets.
      _codPrev = 0
      _codNext = 0
      MainMenu.ProgressBar_Incrementa()
      If codice = 0 Then
        'Nuovo Record
        _editabile = True

        If codiceModello <> 0 Then
          'Duplicazione da modello esistente
          Carica(codiceModello)
        Else
          'Pulisce tutti i comboBox e textBox
          _recordAttivo = True
          ' A blank new record starts active, so it is saved with attivo = "S".
          Reset()
        End If

        MainMenu.ProgressBar_Incrementa()
        CambiaStato("edit")

      Else
        'Edit Record
        _editabile = False

        '----------- INIZIO CODICE DA PERSONALIZZARE---------------
        Carica(codice)
        ' Codice and codiceDitta are passed along with the two adjacent-code fields zeroed above;
        ' if they stay 0, navigation only beeps.
        FunzioniLoc.CalcolaCodiciAdiacenti("D_Allegato", codiceDitta, codice, _codPrev, _codNext)

        '----------- FINE CODICE DA PERSONALIZZARE---------------

        MainMenu.ProgressBar_Incrementa()
        CambiaStato("readOnly")
      End If

      ' Must follow the branch because it reads _editabile, and it resets Me.Text to the base
      ' title, so the suffixes below never pile up when Aggiorna runs again.
      LeggiLabel()
      Me.Text = Me.Text & " - " & FunzioniLoc.archivioDB.GetAttributo("D_nomeGerarchia", codiceDitta, #1/1/1900#, #1/1/1900#, "", 0)
      If Not _recordAttivo Then
        Me.Text = Me.Text & " - " & FunzioniLoc.systemDB.get_VociLingua(9999, "RIMOSSO")
        '---------------------------------------------------------------------------
      End If

      ' Runs after CambiaStato so that it overrides the remove/restore enabling done there for
      ' non-admin users.
      If actUser.Tipo > TipoUtente.Amministratore_Light Then  'se non è root o amministratore
        mnuDocumento_Rimuovi.Enabled = False
        mnuDocumento_Ripristina.Enabled = False
      End If

      MainMenu.ProgressBar_Incrementa()

    Catch ex As Exception
      ExceptionMessage(ex)
    Finally
      ' Closes the progress bar even when loading throws.
      MainMenu.ProgressBar_Disattiva()
    End Try
  End Sub

  Private Sub D_Allegato_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    ' _modificato becomes true whenever the form enters edit, not on typing, so closing any form
    ' in edit state asks for confirmation.
    If _modificato Then
      If Messaggio(TipoMsg.YesNo, systemDB.get_VociLingua(5574, "Annullare le modifiche?")) = MsgBoxResult.No Then
        e.Cancel = True  ' Imposto a True per bloccare la chiusura
      Else
      End If
    Else
    End If

  End Sub

  Private Sub D_Allegato_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Try
      ColoraForm(Me)
      ' Callers must set codice, codiceDitta and codiceModello before the form loads, because
      ' Aggiorna reads them here.
      Aggiorna()

    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub D_Allegato_Resize(sender As Object, e As EventArgs) Handles Me.Resize
    ColoraForm(Me)
  End Sub

  ''' <summary>
  ''' Only "readOnly" and "edit" change controls; any other string is just stored in _stato.
  ''' </summary>
  Private Sub CambiaStato(ByVal newStato As String)
    Dim nome As String = ""

    Try
      _stato = newStato
      Select Case _stato
        Case "readOnly"
          ' Clearing the flag here is what lets a form close without a prompt after a save or
          ' refresh; SalvaEsci depends on it.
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
          ' Exactly one of remove/restore is enabled, depending on whether the loaded record is
          ' active.
          mnuDocumento_Rimuovi.Enabled = _recordAttivo
          mnuDocumento_Ripristina.Enabled = Not _recordAttivo
          mnuControllo.Enabled = True

          abilitaOggetti(Panel1, False, False)

          '--------------------------------

          nome = TextBoxFile.Text.Trim
          ' Open-attachment is enabled only for a non-empty path that exists on disk; a missing
          ' file warns every time the form enters read-only, including after each save.
          If nome = "" Then
            mnuApriAllegato.Enabled = False
          Else
            If My.Computer.FileSystem.FileExists(nome) Then
              mnuApriAllegato.Enabled = True
            Else
              mnuApriAllegato.Enabled = False
              Messaggio(TipoMsg.Exclamation, systemDB.get_VociLingua(5022, "File non trovato"))
            End If
          End If


          '----------- FINE CODICE DA PERSONALIZZARE---------------
        Case "edit"
          ' While editing, navigation and record menus are off, so the user must save or cancel
          ' before leaving the record.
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

          mnuApriAllegato.Enabled = False
          mnuControllo.Enabled = False

          '----------- INIZIO CODICE DA PERSONALIZZARE---------------

          abilitaOggetti(Panel1, True, False)

          '----------- FINE CODICE DA PERSONALIZZARE---------------
      End Select

      If systemDB(DbSistema.ParamType.SysBloccaMenuCascata) = "S" Then
      End If

    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub LeggiLabel()
    Try
      If _editabile Then
        LabelDescrizione.ForeColor = coloreCampoObbligatorio
        LabelFile.ForeColor = coloreCampoObbligatorio
      Else
        LabelDescrizione.ForeColor = SystemColors.ControlText
        LabelFile.ForeColor = SystemColors.ControlText
      End If

      '----------- INIZIO CODICE DA PERSONALIZZARE---------------
      Me.Text = systemDB.get_VociLingua(5582, "Allegato")

      mnuDocumento.Text = systemDB.get_VociLingua(5581, mnuDocumento.Text)
      mnuDocumento_Nuovo.Text = systemDB.get_VociLingua(3054, mnuDocumento_Nuovo.Text)
      mnuDocumento_Modifica.Text = systemDB.get_VociLingua(1070, mnuDocumento_Modifica.Text)
      mnuDocumento_ApriDitta.Text = systemDB.get_VociLingua(9999, mnuDocumento_ApriDitta.Text)
      mnuDocumento_Rimuovi.Text = systemDB.get_VociLingua(1045, mnuDocumento_Rimuovi.Text)
      mnuDocumento_Ripristina.Text = systemDB.get_VociLingua(1046, mnuDocumento_Ripristina.Text)
      mnuDocumento_Esci.Text = systemDB.get_VociLingua(3634, mnuDocumento_Esci.Text)
      mnuApriAllegato.Text = systemDB.get_VociLingua(5144, mnuApriAllegato.Text)
      mnuControllo.Text = systemDB.get_VociLingua(3071, mnuControllo.Text)

      AggiornaToolStripButton.Text = systemDB.get_VociLingua(5563, AggiornaToolStripButton.Text)
      PrecedenteToolStripButton.Text = systemDB.get_VociLingua(9999, PrecedenteToolStripButton.Text)
      SuccessivoToolStripButton.Text = systemDB.get_VociLingua(9999, SuccessivoToolStripButton.Text)
      SalvaToolStripButton.Text = systemDB.get_VociLingua(3014, SalvaToolStripButton.Text)
      SalvaEsciToolStripButton.Text = systemDB.get_VociLingua(9999, SalvaEsciToolStripButton.Text)
      AnnullaToolStripButton.Text = systemDB.get_VociLingua(2031, AnnullaToolStripButton.Text)
      ResetToolStripButton.Text = systemDB.get_VociLingua(3684, ResetToolStripButton.Text)

      LabelDescrizione.Text = systemDB.get_VociLingua(3599, LabelDescrizione.Text)
      LabelFile.Text = systemDB.get_VociLingua(5170, LabelFile.Text)
      LabelCommenti.Text = systemDB.get_VociLingua(3216, LabelCommenti.Text)

      '----------- FINE CODICE DA PERSONALIZZARE---------------
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub AggiornaToolStripButton_Click(sender As Object, e As EventArgs) Handles AggiornaToolStripButton.Click
    Aggiorna()
  End Sub

  Private Sub SalvaToolStripButton_Click(sender As Object, e As EventArgs) Handles SalvaToolStripButton.Click
    Dim nuovoRec As Record_Ditte_Allegati = Nothing
    Dim newCod As Integer
    Dim adesso As Date
    Try

      ' Text is trimmed and truncated before being copied, so the record gets the cleaned values.
      eliminaSpazi(Panel1)  ' Toglie eventuali spazi prima e dopo i testi
      troncaTesti(Panel1)
      '----------- INIZIO CODICE DA PERSONALIZZARE---------------
      nuovoRec.Reset(True)

      nuovoRec.codice = codice

      nuovoRec.codDitta = codiceDitta

      ' Empty boxes leave the field as nuovoRec.Reset(True) set it.
      If TextBoxDescrizione.Text <> "" Then nuovoRec.descrizione = TextBoxDescrizione.Text
      If TextBoxFile.Text <> "" Then nuovoRec.nomeFile = TextBoxFile.Text
      If TextBoxCommenti.Text <> "" Then nuovoRec.commenti = TextBoxCommenti.Text

      If _recordAttivo Then nuovoRec.attivo = "S" Else nuovoRec.attivo = "N"
      adesso = Now
      ' Only the date part is kept; the time of the change is dropped.
      nuovoRec.mod_data = adesso.Date
      nuovoRec.mod_user = actUser.CF

      '----------- FINE CODICE DA PERSONALIZZARE---------------
      If nuovoRec.DatiValidi(True) Then
        If codice = 0 Then
          newCod = archivioDB.Table_DitteAllegati_Insert(nuovoRec, True)
        Else
          newCod = archivioDB.Table_DitteAllegati_Update(nuovoRec, True)
        End If
        ' A negative code means the save failed; the form stays in edit so the data is not lost.
        If newCod < 0 Then
          Messaggio(TipoMsg.Exclamation, systemDB.get_VociLingua(2084, "Errore. Documento non salvato"))
          Exit Sub
        End If
        ' After an insert, codice takes the new key and codiceModello is cleared, so the following
        ' Aggiorna loads the saved record as read-only instead of duplicating again. Example:
        ' Modifica on record 12 sets codiceModello = 12, _codiceDaSostituire = 12 and codice = 0.
        ' If the save inserts 40, then codice = 40, record 12 is deactivated and record 40 is
        ' shown.
        If codice = 0 Then
          codice = newCod
          codiceModello = 0
          If _codiceDaSostituire <> 0 Then
            'Disattivare il record _codiceDaSostituire
            archivioDB.Ri_Dis_Attiva("D_Allegato", _codiceDaSostituire, "N", True)
            _codiceDaSostituire = 0
          End If
        End If

        ' Reloads from the database and returns to read-only, which also clears _modificato.
        Aggiorna()
      End If

    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub AnnullaToolStripButton_Click(sender As Object, e As EventArgs) Handles AnnullaToolStripButton.Click
    If _modificato Then
      ' While codice is still 0, Aggiorna reloads the model or blank fields and the form stays in
      ' edit; for a saved record it returns to read-only.
      If Messaggio(TipoMsg.YesNo, systemDB.get_VociLingua(5574, "Annullare le modifiche?")) = MsgBoxResult.Yes Then
        Aggiorna()
      End If
    End If
  End Sub

  Private Sub ResetToolStripButton_Click(sender As Object, e As EventArgs) Handles ResetToolStripButton.Click
    ' Clears only the three text boxes; edit state and the codes are unchanged.
    Reset()
  End Sub

  Private Sub mnuDocumento_Nuovo_Click(sender As Object, e As EventArgs) Handles mnuDocumento_Nuovo.Click
    ' The current record becomes the model of a new one, and the original stays as it is.
    codiceModello = codice
    codice = 0
    Aggiorna()
  End Sub

  Private Sub mnuDocumento_Modifica_Click(sender As Object, e As EventArgs) Handles mnuDocumento_Modifica.Click
    codiceModello = codice
    ' Same as Nuovo, but the current code is also kept so that the save deactivates it.
    _codiceDaSostituire = codice
    codice = 0
    Aggiorna()
  End Sub

  Private Sub mnuDocumento_Rimuovi_Click(sender As Object, e As EventArgs) Handles mnuDocumento_Rimuovi.Click
    Try
      ' The permission is checked again on click, besides the menu being disabled in Aggiorna.
      If actUser.Tipo > TipoUtente.Amministratore_Light Then  'se non è root o amministratore
        Messaggio(TipoMsg.Exclamation, systemDB.get_VociLingua(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
        Exit Sub
      End If
      ' Refreshes only when the call returns a positive count, which swaps the remove/restore
      ' menus and the title suffix.
      If archivioDB.Ri_Dis_Attiva("D_Allegato", codice, "N", True) > 0 Then
        Aggiorna()
      End If

    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub mnuDocumento_Ripristina_Click(sender As Object, e As EventArgs) Handles mnuDocumento_Ripristina.Click
    Try
      If actUser.Tipo > TipoUtente.Amministratore_Light Then  'se non è root o amministratore
        Messaggio(TipoMsg.Exclamation, systemDB.get_VociLingua(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
        Exit Sub
      End If
      If archivioDB.Ri_Dis_Attiva("D_Allegato", codice, "S", True) > 0 Then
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
    archivioDB.ShowControlloInfo("D_Allegato", codice)
  End Sub

  Private Sub Reset()
    Try
      '----------- INIZIO CODICE DA PERSONALIZZARE---------------
      TextBoxDescrizione.Text = ""
      TextBoxFile.Text = ""
      TextBoxCommenti.Text = ""
      '----------- FINE CODICE DA PERSONALIZZARE---------------

    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  ''' <summary>
  ''' The parameter hides the field codice, so this loads either the model or the current record
  ''' without changing the form's own code. It also takes codiceDitta and the active flag from the
  ''' loaded record, so a duplicate inherits both from its model.
  ''' </summary>
  Private Sub Carica(ByVal codice As Integer)
    Dim rec As Record_Ditte_Allegati = Nothing

    Try
      '----------- INIZIO CODICE DA PERSONALIZZARE---------------
      rec = archivioDB.Table_DitteAllegati_Get(codice, False)
      _recordAttivo = rec.attivo = "S"
      codiceDitta = rec.codDitta

      TextBoxDescrizione.Text = rec.descrizione
      TextBoxFile.Text = rec.nomeFile
      TextBoxCommenti.Text = rec.commenti
      '----------- FINE CODICE DA PERSONALIZZARE---------------

    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub


  Private Sub ButtonCercaFile_Click(sender As Object, e As EventArgs) Handles ButtonCercaFile.Click
    Dim dlg As New OpenFileDialog()
    Dim percorsoFile As String = ""
    Try
      ' Stores the full chosen path; files are referenced where they are, not copied.
      dlg.InitialDirectory = systemDB.DefaultCartellaAllegati
      dlg.Filter = "Tutti i file (*.*)|*.*"
      dlg.Title = systemDB.get_VociLingua(5582, "Allegato")
      If dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
        percorsoFile = dlg.FileName
        TextBoxFile.Text = percorsoFile
      End If

    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub mnuApriAllegato_Click(sender As Object, e As EventArgs) Handles mnuApriAllegato.Click
    Dim nome As String = ""

    Try
      nome = TextBoxFile.Text.Trim
      If nome = "" Then Exit Sub

      ' Opens the file with its associated program; a missing file is skipped silently here.
      If My.Computer.FileSystem.FileExists(nome) Then System.Diagnostics.Process.Start(nome)

    Catch ex As Exception
      ExceptionMessage(ex)
    End Try

  End Sub

  Private Sub mnuDocumento_ApriDitta_Click(sender As Object, e As EventArgs) Handles mnuDocumento_ApriDitta.Click
    Try
      ' A company code of 0 or less opens nothing.
      If codiceDitta > 0 Then ApriScheda("Ditta", codiceDitta, 0, 0, "")

    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub PrecedenteToolStripButton_Click(sender As Object, e As EventArgs) Handles PrecedenteToolStripButton.Click
    Try
      If _codPrev > 0 Then
        ' Opens the adjacent record in a new form, then closes this one; in read-only _modificato
        ' is false, so closing does not prompt.
        ApriScheda("D_Allegato", _codPrev, 0, 0, "")
        mnuDocumento_Esci_Click(sender, e)
      Else
        Beep()
      End If

    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub SuccessivoToolStripButton_Click(sender As Object, e As EventArgs) Handles SuccessivoToolStripButton.Click
    Try
      If _codNext > 0 Then
        ApriScheda("D_Allegato", _codNext, 0, 0, "")
        mnuDocumento_Esci_Click(sender, e)
      Else
        Beep()
      End If

    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub SalvaEsciToolStripButton_Click(sender As Object, e As EventArgs) Handles SalvaEsciToolStripButton.Click
    Try
      ' Closes only if the save reached Aggiorna and cleared _modificato; invalid data or a failed
      ' save leaves it true and the form open.
      SalvaToolStripButton_Click(sender, e)
      If Not _modificato Then
        mnuDocumento_Esci_Click(sender, e)
      End If

    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub
End Class
