Partial Public Class DbArchivio

#Region " Importazione dati da Excel"

    ''' <summary>
    ''' Importa nell'archivio corrente i dati di un file .mdb ricavato da fogli Excel: tabella Ditte
    ''' (Codice, RagSoc, CF, PI, Indirizzo, Comune, Provincia, CAP, Telefono) e tabella Lavoratori
    ''' (Ditta = Codice della ditta nel file, CF, Nome, Sesso, DataNascita, ComuneNascita, Mansione,
    ''' DataAssunzione). recordNonImportati conta le righe scartate perché irregolari.
    ''' Ritorna False se il file non si apre o un inserimento fallisce (nulla resta importato).
    ''' </summary>
    Friend Function ImportaArchivioExcel(ByVal nomeFile As String, ByRef recordNonImportati As Integer) As Boolean
        ' Separate connection to the imported file; the records themselves are written through
        ' _db.
        Dim conn As New DataAccess.Database
        Dim ris As DataAccess.cursore
        ' Maps the Codice of each imported company row to the code returned by Table_Ditte_Insert.
        ' Lavoratori rows are linked to companies through this map.
        Dim elencoDitte As New Dictionary(Of Integer, Integer)
        ' The transaction on _db opens at the first valid row, so a file whose rows are all
        ' rejected never starts one. Commit and rollback both check this flag.
        Dim flagTrans As Boolean = False

        Try
            recordNonImportati = 0
            If ApriFileAccess(conn, nomeFile, "mdb") <= 0 Then
                conn.Chiudi()
                Messaggio(FunzioniGen.TipoMsg.Exclamation, systemDB.VociLingua(19, "File non compatibile. Impossibile aprire"))
                Return False
            End If
            MainMenu.ProgressBar_Incrementa()

            ' *************************** ditte **********************************
            ris = conn.Query("SELECT * FROM Ditte ORDER BY Codice")
            Do While Not ris.Eof
                Dim recDitta As New Record_Ditte
                recDitta.Reset(True)
                recDitta.ragSoc = TestoExcel(ris, "RagSoc")
                recDitta.cf = TestoExcel(ris, "CF")
                recDitta.pi = TestoExcel(ris, "PI")
                recDitta.s_indirizzo = TestoExcel(ris, "Indirizzo")
                recDitta.s_comune = TestoExcel(ris, "Comune")
                recDitta.s_provincia = TestoExcel(ris, "Provincia")
                recDitta.s_cap = TestoExcel(ris, "CAP")
                recDitta.s_telefono = TestoExcel(ris, "Telefono")
                ' Imported companies are added as level-1 entries with no parent.
                recDitta.livello = 1
                recDitta.codPadre = 0
                recDitta.attivo = "S"
                recDitta.mod_data = Now
                recDitta.mod_user = actUser.CF
                ' A row without Codice cannot be referenced by workers, so it is counted as
                ' rejected, just like one that fails DatiValidi.
                If ris.Campi("Codice").IsNull Or Not recDitta.DatiValidi(False) Then
                    recordNonImportati += 1
                Else
                    If Not flagTrans Then
                        _db.TransBegin(True)
                        flagTrans = True
                    End If
                    Dim nuovoCodice As Integer = Table_Ditte_Insert(recDitta, False)
                    ' Throwing sends control to the Catch, which rolls back every row inserted so
                    ' far.
                    If nuovoCodice <= 0 Then Throw New ApplicationException("Ditte " & recDitta.ragSoc)
                    ' If the file repeats a Codice, the later row overwrites the entry, so workers
                    ' referring to it link to the last company inserted.
                    elencoDitte(CInt(ris.Campi("Codice").Valore)) = nuovoCodice
                End If
                MainMenu.ProgressBar_Incrementa()
                ris.MoveNext()
            Loop
            ris.Chiudi()

            ' *************************** lavoratori **********************************
            ris = conn.Query("SELECT * FROM Lavoratori")
            Do While Not ris.Eof
                Dim recAna As New Record_Lav_Anagrafica
                recAna.Reset(True)
                recAna.codLav = 0
                recAna.cf = TestoExcel(ris, "CF")
                recAna.nome = TestoExcel(ris, "Nome")
                ' ToUpper lets "m"/"f" pass. The sentinel "@@@@@" is unchanged and fails the sex
                ' check.
                recAna.sesso = TestoExcel(ris, "Sesso").ToUpper
                If Not ris.Campi("DataNascita").IsNull AndAlso IsDate(ris.Campi("DataNascita").Valore) Then recAna.n_data = CDate(ris.Campi("DataNascita").Valore)
                recAna.n_comune = TestoExcel(ris, "ComuneNascita")
                If Not ris.Campi("DataAssunzione").IsNull AndAlso IsDate(ris.Campi("DataAssunzione").Valore) Then recAna.dataAssunzione = CDate(ris.Campi("DataAssunzione").Valore)
                recAna.attivo = "S"
                recAna.mod_data = Now
                recAna.mod_user = actUser.CF
                Dim codDitta As Integer = 0
                If Not ris.Campi("Ditta").IsNull AndAlso IsNumeric(ris.Campi("Ditta").Valore) Then
                    ' When the code is not in the map, TryGetValue leaves codDitta at 0.
                    elencoDitte.TryGetValue(CInt(ris.Campi("Ditta").Valore), codDitta)
                End If
                ' A row is rejected for a missing Nome, a sex other than M/F, a birth date equal
                ' to defaultDate, or a Ditta value that maps to no imported company. Example:
                ' Ditta = 7, whose company row was rejected, gives codDitta 0 and rejects the
                ' worker; an empty Ditta instead imports the worker with no company.
                If recAna.nome = "@@@@@" Or (recAna.sesso <> "M" And recAna.sesso <> "F") Or recAna.n_data = defaultDate _
                   Or (Not ris.Campi("Ditta").IsNull And codDitta = 0) Then
                    recordNonImportati += 1
                Else
                    If Not flagTrans Then
                        _db.TransBegin(True)
                        flagTrans = True
                    End If
                    Dim codAna As Integer = Table_LavAnagrafica_Insert(recAna, False, True)
                    If codAna <= 0 Then Throw New ApplicationException("Lavoratori " & recAna.nome)
                    If codDitta > 0 Then
                        ' la ditta diventa la mansione attuale del lavoratore (anamnesi lavorativa)
                        Dim recLav As New Record_Lav_AnamLav
                        recLav.Reset(True)
                        ' The anamnesis needs the codLav stored with the new record, which is read
                        ' back through its code.
                        recLav.codLav = Table_LavAnagrafica_Get(codAna, False).codLav
                        recLav.codDitta = codDitta
                        recLav.mansione = TestoExcel(ris, "Mansione")
                        ' Without a hiring date, the job starts today.
                        recLav.inizio = If(recAna.dataAssunzione <> defaultDate, recAna.dataAssunzione, Today)
                        recLav.attivo = "S"
                        recLav.mod_data = Now
                        recLav.mod_user = actUser.CF
                        If Table_LavAnamLav_Insert(recLav, False) <= 0 Then Throw New ApplicationException("Lavoratori " & recAna.nome)
                    End If
                End If
                MainMenu.ProgressBar_Incrementa()
                ris.MoveNext()
            Loop
            ris.Chiudi()

            ' Commits companies and workers together; if no row was valid there is nothing to
            ' commit.
            If flagTrans Then _db.TransCommit()
            conn.Chiudi()
            Return True

        Catch ex As Exception
            ExceptionMessage(ex)
            ' recordNonImportati keeps the count reached before the error.
            If flagTrans Then _db.TransRollBack()
            conn.Chiudi()
            Return False
        End Try
    End Function

    ' Testo di una colonna del file importato; "@@@@@" (non impostato) se Null o vuoto
    Private Function TestoExcel(ByVal ris As DataAccess.cursore, ByVal campo As String) As String
        If ris.Campi(campo).IsNull Then Return "@@@@@"
        Dim s As String = ris.Campi(campo).Valore.ToString.Trim
        If s = "" Then Return "@@@@@"
        Return s
    End Function

#End Region

End Class
