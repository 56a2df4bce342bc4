' Builds and checks the client archive data, with every query limited to the current archive
' through _indiceArchivio and run on _db. GetGerarchia returns the children of a node ("D" or "G")
' as a flat list of typed rows for display. CheckLivelli, CheckTariffaDuplicata and
' CheckNomeDittaDuplicato validate data before it is saved. The
' CheckAnamLav_SovrapposizionePeriodi pair tests a worker's work-history periods for overlap. Each
' method opens a cursore, reads it and closes it with Chiudi on its normal paths. On an exception,
' each one reports through FunzioniGen.ExceptionMessage and returns a result that makes the caller
' stop.
Partial Public Class DbArchivio

#Region "Clienti"

   '*****************************************
   '*      CLIENTI - GERARCHIA
   '*****************************************
   Public Function GetGerarchia(ByVal tipoPadre As String, ByVal codPadre As Integer, Optional ByVal flagLavoratori As Boolean = False) As List(Of String())
      ' Each entry is a four-string array holding the node type ("D" for an a_Ditte row, "G" for a
      ' group, "L" for a worker), then the code, the level and the display name. Groups always get
      ' level "6" and workers level "7".
      Dim result As New List(Of String())
      Dim rec As DataAccess.cursore
      Dim campi() As String
      Dim fg As Boolean = False

      Try
         result.Clear()
         ' fg is whether the "gruppiLav" custom permission is on. It decides whether group rows
         ' are listed and whether a company's worker list leaves out workers assigned to a group.
         fg = VersioniCustom.CustPermesso("gruppiLav")
         ' ****************************************************
         ' Estraggo le ditte discendenti dal codice passato
         ' ****************************************************
         If tipoPadre = "D" Then
            Dim sql As String
            sql = "SELECT Codice, RagSoc, Livello FROM a_Ditte"
            sql &= " WHERE Archivio = " & _indiceArchivio.ToString
            sql &= " AND Attivo = 'S' AND CodPadre = " & codPadre.ToString
            sql &= " ORDER BY RagSoc"
            rec = _db.Query(sql)
            Do While Not rec.Eof
               campi = New String() {"D", rec.Campi("Codice").Valore.ToString, rec.Campi("Livello").Valore.ToString, rec.Campi("RagSoc").Valore.ToString}
               result.Add(campi)
               rec.MoveNext()
            Loop
            rec.Chiudi()
            ' ****************************************************
            ' Estraggo i gruppi gestiti dalla ditta
            ' ****************************************************
            If codPadre > 0 And fg Then
               sql = "SELECT Codice, Gruppo FROM a_Ditte_Gruppi"
               sql &= " WHERE Archivio = " & _indiceArchivio.ToString
               sql &= " AND Attivo = 'S' AND Ditta = " & codPadre.ToString
               sql &= " ORDER BY Gruppo"
               rec = _db.Query(sql)
               Do While Not rec.Eof
                  campi = New String() {"G", rec.Campi("Codice").Valore.ToString, "6", rec.Campi("Gruppo").Valore.ToString}
                  result.Add(campi)
                  rec.MoveNext()
               Loop
               rec.Chiudi()
            End If
         End If
         ' ****************************************************
         ' Estraggo i lavoratori per la ditta o il gruppo selezionato
         ' ****************************************************
         If codPadre > 0 And flagLavoratori Then
            Dim sql As String = ""

            If tipoPadre = "D" Then
               ' With groups enabled, Gruppo = 0 keeps grouped workers out of the company's list.
               ' They appear instead when the group node is expanded with tipoPadre "G".
               If fg Then
                  sql = "SELECT Codice, Nome, Sesso, MaxLav"
                  sql &= " FROM a_Lav"
                  sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                  sql &= " AND Ditta = " & codPadre.ToString
                  sql &= " AND Gruppo = 0"
                  sql &= " AND Attivo = 'S'"
                  sql &= " ORDER BY Nome"
               Else
                  sql = "SELECT Codice, Nome, Sesso, MaxLav"
                  sql &= " FROM a_Lav"
                  sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                  sql &= " AND Ditta = " & codPadre.ToString
                  sql &= " AND Attivo = 'S'"
                  sql &= " ORDER BY Nome"
               End If
            ElseIf tipoPadre = "G" Then
               sql = "SELECT Codice, Nome, Sesso, MaxLav"
               sql &= " FROM a_Lav"
               sql &= " WHERE Archivio = " & _indiceArchivio.ToString
               sql &= " AND Gruppo = " & codPadre.ToString
               sql &= " AND Attivo = 'S'"
               sql &= " ORDER BY Nome"
            End If
            ' For a tipoPadre other than "D" or "G", sql stays empty and no worker query runs.
            If sql <> "" Then
               rec = _db.Query(sql)
               Do While Not rec.Eof
                  campi = New String() {"L", rec.Campi("Codice").Valore.ToString, "7", rec.Campi("Nome").Valore.ToString}
                  result.Add(campi)
                  rec.MoveNext()
               Loop
               rec.Chiudi()
            End If
         End If

         Return result

      Catch ex As Exception
         ' The list is cleared so the caller gets an empty hierarchy rather than a partial one.
         FunzioniGen.ExceptionMessage(ex)
         result.Clear()
         Return result
      End Try

   End Function

   ''' <summary>
   ''' Returns "" when actLivello fits, otherwise a localized message. codDitta 0 means a record not
   ''' yet saved, so only the parent rules apply. Example: level 2 under a parent of level 1 returns
   ''' "", while level 2 under a parent of level 3 returns the wrong-parent message.
   ''' </summary>
   Public Function CheckLivelli(ByVal codDitta As Integer, ByVal actLivello As Integer, ByVal codPadre As Integer) As String
      Dim rec As DataAccess.cursore
      Dim padreLivello As Integer
      Dim recLivello As Integer
      Dim sql As String

      Try
         ' ****************************************************
         ' Controllo del padre
         ' - il livello 1 non può avere un padre
         ' - se il livello del padre è corretto per il livello attuale
         ' ****************************************************
         If codPadre <> 0 Then
            ' Level 1 with a parent is rejected before any query runs.
            If actLivello = 1 Then
               Return systemDB.VociLingua(5458, "Questo livello non può avere ascendenti")
            End If
            sql = "SELECT Livello FROM a_Ditte"
            sql &= " WHERE Archivio = " & _indiceArchivio.ToString
            sql &= " AND Codice = " & codPadre.ToString
            rec = _db.Query(sql)
            If Not rec.Eof Then padreLivello = rec.Campi("Livello").Valore
            rec.Chiudi()
            ' If the parent code is not found, padreLivello stays 0. Levels 2, 4 and 5 then fail,
            ' but level 3 passes. Level 3 accepts a parent of level 1 or 2, and level 5 accepts a
            ' parent of level 3 or 4.
            Select Case actLivello
               Case 2
                  If padreLivello <> 1 Then
                     Return systemDB.VociLingua(5460, "Ascendente non corretto per questo livello")
                  End If
               Case 3
                  If padreLivello > 2 Then
                     Return systemDB.VociLingua(5460, "Ascendente non corretto per questo livello")
                  End If
               Case 4
                  If padreLivello <> 3 Then
                     Return systemDB.VociLingua(5460, "Ascendente non corretto per questo livello")
                  End If
               Case 5
                  If padreLivello < 3 Or padreLivello > 4 Then
                     Return systemDB.VociLingua(5460, "Ascendente non corretto per questo livello")
                  End If
            End Select
         Else
            ' Without a parent, levels 1 to 3 pass and higher levels are rejected. For example,
            ' level 5 with codPadre 0 gets the must-have-parent message.
            If actLivello > 3 Then
               Return systemDB.VociLingua(5459, "Questo livello deve avere un ascendente")
            End If
         End If
         ' ****************************************************
         ' Controllo discendenti della ditta per impostare il livello della ditta
         ' ****************************************************
         If codDitta <> 0 Then
            ' === Codice padre coincidente al codice della ditta
            If codDitta = codPadre Then
               Return systemDB.VociLingua(5576, "La ditta non può discendere da se stessa")
            End If

            ' === Controllo discendenti
            If actLivello < 3 Then
               ' === Non esistono mansioni per questa ditta
               sql = "SELECT Codice FROM a_Ditte_Mansioni"
               sql &= " WHERE Archivio = " & _indiceArchivio.ToString
               sql &= " AND Ditta = " & codDitta.ToString
               sql &= " AND Attivo = 'S'"
               rec = _db.Query(sql)
               If Not rec.Eof Then
                  rec.Chiudi()
                  Return systemDB.VociLingua(5461, "Questo livello non può contenere mansioni")
               End If
               rec.Chiudi()
               ' === Non esistono lavoratori per questa ditta
               sql = "SELECT Codice FROM a_Lav"
               sql &= " WHERE Archivio = " & _indiceArchivio.ToString
               sql &= " AND  Ditta = " & codDitta.ToString
               rec = _db.Query(sql)
               If Not rec.Eof Then
                  rec.Chiudi()
                  Return systemDB.VociLingua(5462, "Questo livello non può contenere lavoratori")
               End If
               rec.Chiudi()
               ' === Sopralluoghi
               sql = "SELECT Codice FROM a_Ditte_Sopralluoghi"
               sql &= " WHERE Archivio = " & _indiceArchivio.ToString
               sql &= " AND Ditta = " & codDitta.ToString
               sql &= " AND Attivo = 'S'"
               rec = _db.Query(sql)
               If Not rec.Eof Then
                  rec.Chiudi()
                  Return systemDB.VociLingua(5472, "Questo livello non può contenere sopralluoghi")
               End If
               rec.Chiudi()
               ' === Note e cicli produttivi
               sql = "SELECT * FROM a_Ditte_Note"
               sql &= " WHERE Archivio = " & _indiceArchivio.ToString
               sql &= " AND Ditta = " & codDitta.ToString
               sql &= " AND Attivo = 'S'"
               rec = _db.Query(sql)
               If Not rec.Eof Then
                  rec.Chiudi()
                  Return systemDB.VociLingua(5473, "Questo livello non può contenere note e/o cicli produttivi")
               End If
               rec.Chiudi()
               ' === Gruppi
               If VersioniCustom.CustPermesso("gruppiLav") Then
                  sql = "SELECT Codice FROM a_Ditte_Gruppi"
                  sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                  sql &= " AND Ditta = " & codDitta.ToString
                  sql &= " AND Attivo = 'S'"
                  rec = _db.Query(sql)
                  If Not rec.Eof Then
                     rec.Chiudi()
                     Return systemDB.VociLingua(5471, "Questo livello non può contenere gruppi")
                  End If
                  rec.Chiudi()
               End If
            End If

            ' === Controllo per cambiamento di ascendenza (livello)
            sql = "SELECT DISTINCT Livello FROM a_Ditte"
            sql &= " WHERE Archivio = " & _indiceArchivio.ToString
            sql &= " AND CodPadre = " & codDitta.ToString
            sql &= " AND Attivo = 'S'"
            rec = _db.Query(sql)
            Do While Not rec.Eof
               recLivello = rec.Campi("Livello").Valore
               Select Case recLivello
                  Case 1
                     rec.Chiudi()
                     Return systemDB.VociLingua(5465, "Questo livello non è compatibile con gli attuali discendenti")
                  Case 2
                     If Not actLivello = 1 Then
                        rec.Chiudi()
                        Return systemDB.VociLingua(5465, "Questo livello non è compatibile con gli attuali discendenti")
                     End If
                  Case 3
                     If actLivello > 2 Then
                        rec.Chiudi()
                        Return systemDB.VociLingua(5465, "Questo livello non è compatibile con gli attuali discendenti")
                     End If
                  Case 4
                     If Not actLivello = 3 Then
                        rec.Chiudi()
                        Return systemDB.VociLingua(5465, "Questo livello non è compatibile con gli attuali discendenti")
                     End If
                  Case 5
                     ' Not binds tighter than And, so this reads (actLivello <> 3) And (actLivello
                     ' <> 4).
                     If Not actLivello = 3 And Not actLivello = 4 Then
                        rec.Chiudi()
                        Return systemDB.VociLingua(5465, "Questo livello non è compatibile con gli attuali discendenti")
                     End If
               End Select
               rec.MoveNext()
            Loop
            rec.Chiudi()
         End If
         Return ""
      Catch ex As Exception
         FunzioniGen.ExceptionMessage(ex)
         ' An exception becomes a non-empty message, so the caller treats the level as invalid.
         Return systemDB.VociLingua(5463, "Errore nella definizione dei livelli")
      End Try
   End Function

   ''' <summary>
   ''' Returns True when a_Tariffe already has a row for the same archive, year, company and
   ''' Prestazione. When tipo is given, the row must also have the same Tipo. A non-zero codice
   ''' leaves out the row being edited. String values pass through TogliApici before being placed in
   ''' quotes.
   ''' </summary>
   Public Function CheckTariffaDuplicata(ByVal codice As Integer, ByVal anno As Integer, ByVal codDitta As Integer, ByVal prestazione As String, ByVal tipo As String) As Boolean
      Dim rec As DataAccess.cursore
      Dim sql As String

      Try
         sql = "SELECT Codice FROM a_Tariffe"
         sql &= " WHERE Archivio = " & _indiceArchivio.ToString
         sql &= " AND Anno = " & anno.ToString
         sql &= " AND Ditta = " & codDitta.ToString
         sql &= " AND Prestazione = '" & FunzioniGen.TogliApici(prestazione) & "'"
         ' An empty tipo does not filter on Tipo, so a row with any Tipo counts as a duplicate.
         If tipo <> "" Then
            sql &= " AND Tipo = '" & FunzioniGen.TogliApici(tipo) & "'"
         End If
         If codice <> 0 Then
            sql &= " AND Codice <> " & codice.ToString
         End If
         rec = _db.Query(sql)
         If Not rec.Eof Then
            rec.Chiudi()
            Return True
         End If
         rec.Chiudi()
         Return False
      Catch ex As Exception
         FunzioniGen.ExceptionMessage(ex)
         ' On error, returning True makes the caller treat the tariff as a duplicate and stop the
         ' save.
         Return True
      End Try
   End Function

   ''' <summary>
   ''' Returns True when another a_Ditte row in the archive has exactly actNome as RagSoc. A
   ''' non-zero codDitta leaves out the record itself.
   ''' </summary>
   Public Function CheckNomeDittaDuplicato(ByVal codDitta As Integer, ByVal actLivello As Integer, ByVal actNome As String) As Boolean
      Dim rec As DataAccess.cursore
      Dim sql As String

      Try
         ' === Ditta duplicata
         sql = "SELECT Codice FROM a_Ditte"
         sql &= " WHERE Archivio = " & _indiceArchivio.ToString
         sql &= " AND RagSoc = '" & FunzioniGen.TogliApici(actNome) & "'"
         If codDitta <> 0 Then
            sql &= " AND Codice <> " & codDitta.ToString
         End If
         ' === I clienti non devono avere controllo duplicati
         If actLivello > 3 Then
            sql &= " AND Livello < 4"
         End If
         rec = _db.Query(sql)
         If Not rec.Eof Then
            rec.Chiudi()
            Return True
         End If
         rec.Chiudi()

         Return False
      Catch ex As Exception
         FunzioniGen.ExceptionMessage(ex)
         Return True
      End Try
   End Function

#End Region

#Region "Anamnesi"

#Region "Anamnesi lavorativa"

   ''' <summary>
   ''' Loads the record by code and then runs the record-based overload on it. A load error returns
   ''' True, as an overlap would.
   ''' </summary>
   Friend Function CheckAnamLav_SovrapposizionePeriodi(ByVal codiceAnamLav As Integer, Optional ByVal codiceEsclusione As Integer = 0, Optional flagMessaggio As Boolean = False) As Boolean
      Try
         ' ****************************************
         ' Controllo sovrapposizione periodi anamnesi
         ' ****************************************

         Dim recordAnamLav As New Record_Lav_AnamLav

         recordAnamLav = Table_LavAnamLav_Get(codiceAnamLav, True)
         Return CheckAnamLav_SovrapposizionePeriodi(recordAnamLav, codiceEsclusione, flagMessaggio)
      Catch ex As Exception
         FunzioniGen.ExceptionMessage(ex)
         Return True
      End Try
   End Function

   ''' <summary>
   ''' Returns True when the record's period overlaps a period of another record of the same worker.
   ''' A fine equal to the 1900 sentinel means the period is still open. The record itself and
   ''' codiceEsclusione are skipped, which lets the caller leave out a record it is about to
   ''' replace.
   ''' </summary>
   Friend Function CheckAnamLav_SovrapposizionePeriodi(ByVal recordAnamLav As Record_Lav_AnamLav, Optional ByVal codiceEsclusione As Integer = 0, Optional flagMessaggio As Boolean = False) As Boolean
      Dim sql As String
      Dim rec As DataAccess.cursore
      Dim codiceAnamLav As Integer = 0
      Dim codiceLav As Integer = 0
      Dim dInizioNuovo As New Date(1900, 1, 1)
      Dim dFineNuovo As New Date(1900, 1, 1)
      Dim lista As New List(Of Integer)
      Dim periodiTrovati As Boolean = False
      Dim recordAnamLav_esaminato As Record_Lav_AnamLav
      Dim msg As String
      Dim codicePeriodo As Integer

      Try
         ' ****************************************
         ' Controllo sovrapposizione periodi anamnesi
         ' ****************************************

         codiceAnamLav = recordAnamLav.codice
         codiceLav = recordAnamLav.codLav
         dInizioNuovo = recordAnamLav.inizio
         dFineNuovo = recordAnamLav.fine
         ' === Estrazione elenco delle anamnesi lavorative del lavoratore
         lista = FunzioniLoc.archivioDB.GetElencoCodici("ElencoMansioniLavoratore", codiceLav, New Date(1900, 1, 1), New Date(1900, 1, 1), "", False)
         For Each codicePeriodo In lista
            If codicePeriodo <> codiceAnamLav And codicePeriodo <> codiceEsclusione Then
               recordAnamLav_esaminato = New Record_Lav_AnamLav
               recordAnamLav_esaminato = Table_LavAnamLav_Get(codicePeriodo, True)
               ' The test splits on which period starts first, and touching dates count as an
               ' overlap. If the other period starts on or before the new start, it overlaps when
               ' it is open or ends on or after the new start. Example: other days 10–20 and new
               ' start 20 overlap. Otherwise, it overlaps when the new period is open or the other
               ' starts on or before the new end. The first hit ends the loop.
               If recordAnamLav_esaminato.inizio <= dInizioNuovo Then
                  If recordAnamLav_esaminato.fine = New Date(1900, 1, 1) Then
                     periodiTrovati = True
                     Exit For
                  ElseIf recordAnamLav_esaminato.fine >= dInizioNuovo Then
                     periodiTrovati = True
                     Exit For
                  End If
               Else
                  If dFineNuovo = New Date(1900, 1, 1) Then
                     periodiTrovati = True
                     Exit For
                  ElseIf recordAnamLav_esaminato.inizio <= dFineNuovo Then
                     periodiTrovati = True
                     Exit For
                  End If
               End If
            End If
         Next
         ' The warning is shown only on request. The result is returned either way, so silent
         ' callers must report it themselves.
         If periodiTrovati And flagMessaggio Then
            msg = ""
            msg = systemDB.VociLingua(9999, "Impossibile portare a termine l'operazione") & ": "
            msg &= systemDB.VociLingua(9999, "per il lavoratore risulterebbero periodi lavorativi sovrapposti.")
            msg = msg & systemDB.VociLingua(9999, "Chiudere o modificare i record di anamnesi lavorativa  con periodi sovrapposti") & " "
            msg = msg & systemDB.VociLingua(9999, "e ripetere l'operazione") & "."
            FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, msg)
         End If
         Return periodiTrovati

      Catch ex As Exception
         FunzioniGen.ExceptionMessage(ex)
         ' An error counts as an overlap, so the calling operation is blocked.
         Return True
      End Try
   End Function

#End Region

#End Region

End Class
