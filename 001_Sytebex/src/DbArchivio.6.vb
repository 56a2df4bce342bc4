' Resolves one attribute of a company-hierarchy node, a group or a worker to a display string. The
' attribute is picked by a string key and looked up in the archive selected by _indiceArchivio.
' Keys starting with D_ read a_Ditte and count workers, G_ reads groups, and L_ keys read a
' worker's records and history tables. Derived keys call GetAttributo recursively: hierarchy names
' climb CodPadre links, and most worker attributes first resolve the current work-history row
' through L_maxLav, then read one column of it. A date of 1/1/1900 means "not set", both for the
' optional bounds and for stored values, and numeric results come back as text, usually "0" when
' nothing is found.
Imports Microsoft.VisualBasic.FileIO

Partial Public Class DbArchivio

#Region " Funzioni per ditte"

  ''' <summary>
  ''' Returns the value named by tipo for the record codice as a string. dataMax and dataMin act as
  ''' bounds only when they differ from 1/1/1900. descr narrows L_codProxAccertamento by type, and
  ''' codFiltro restricts L_maxLav to a company subtree. A tipo that matches no Case, or a case that
  ''' finds nothing and has no default of its own, returns an empty string.
  ''' </summary>
  Public Function GetAttributo(ByVal tipo As String, ByVal codice As Integer, _
                               Optional ByVal dataMax As Date = #1/1/1900#, _
                               Optional ByVal dataMin As Date = #1/1/1900#, _
                               Optional ByVal descr As String = "", _
                               Optional ByVal codFiltro As Integer = 0) As String

    ' nomeDitta is reused as a general result buffer by many worker cases, not only for company
    ' names. Its empty value is what their "not found" checks test.
    Dim nomeDitta As String = ""
    Dim nomeGerarchia As String = ""

    Dim query As String
    Dim valore As Object
    Dim cursor As DataAccess.cursore
    ' Results of nested calls are assigned to Integer variables such as livello and codPadre
    ' through implicit string conversion. The nested keys used that way therefore default to "0"
    ' rather than to an empty string.
    Dim livello As Integer
    Dim codPadre As Integer

    ' Any exception, including a failed conversion of a nested result, ends in the Catch below and
    ' yields an empty string.
    Try
      Select Case tipo
        Case "G_nome"
          query = "SELECT Gruppo FROM a_Ditte_Gruppi"
          query &= " WHERE Archivio = " & _indiceArchivio.ToString
          query &= " AND Codice = " & codice.ToString
          valore = _db.QueryScalar(query)
          ' Both DBNull and Nothing are rejected: Nothing covers a missing row and DBNull a null
          ' column. Either falls through to the empty string at the end of the function.
          If Not (valore Is DBNull.Value Or valore Is Nothing) Then
            Return valore.ToString
          End If
        Case "D_nome"
          query = "SELECT RagSoc FROM a_Ditte"
          query &= " WHERE Archivio = " & _indiceArchivio.ToString
          query &= " AND Codice = " & codice.ToString
          valore = _db.QueryScalar(query)
          If Not (valore Is DBNull.Value Or valore Is Nothing) Then
            Return valore.ToString
          End If
        ' Walks up CodPadre until it reaches a node at level 3 or below, then returns that node's
        ' name. Example: a level 5 department 50 whose parent is company 10 returns the name of
        ' 10, while a level 1 or 2 node returns its own name.
        Case "D_nomeDitta"
          livello = GetAttributo("D_codLivello", codice)
          If livello <= 3 Then 'ditta
            Return GetAttributo("D_nome", codice)
          Else
            codPadre = GetAttributo("D_codPadre", codice)
            Return GetAttributo("D_nomeDitta", codPadre)
          End If
        ' Builds the path downwards from the nearest node at level 3 or below, joined by " / ".
        ' Example: department 50 under company 10 gives "name of 10 / name of 50", and each nested
        ' department level adds one more segment.
        Case "D_nomeDittaReparto"
          livello = GetAttributo("D_codLivello", codice)
          If livello <= 3 Then 'ditta
            Return GetAttributo("D_nome", codice)
          Else
            Dim nomeDittaReparto As String = ""
            codPadre = GetAttributo("D_codPadre", codice)
            nomeDittaReparto = GetAttributo("D_nomeDittaReparto", codPadre)
            If livello > 3 Then 'compreso reparto
              Return nomeDittaReparto & " / " & GetAttributo("D_nome", codice)
            Else
              Return nomeDittaReparto
            End If
          End If
        ' Climbs parents until a level 1 node is found. If a node has no parent (CodPadre 0)
        ' before that, nothing is returned and the result is empty.
        Case "D_nomeComparto"
          livello = GetAttributo("D_codLivello", codice)
          If livello = 1 Then 'comparto
            Return GetAttributo("D_nome", codice)
          Else
            codPadre = GetAttributo("D_codPadre", codice)
            If codPadre > 0 Then
              Return GetAttributo("D_nomeComparto", codPadre)
            End If
          End If
        ' A level 1 node gives an empty result because it sits above any area. Deeper nodes climb
        ' until a level 2 node is met.
        Case "D_nomeArea"
          livello = GetAttributo("D_codLivello", codice)
          If livello = 2 Then 'area
            Return GetAttributo("D_nome", codice)
          ElseIf livello > 2 Then
            codPadre = GetAttributo("D_codPadre", codice)
            If codPadre > 0 Then
              Return GetAttributo("D_nomeArea", codPadre)
            End If
          End If
        ' Reads name, level and parent in a single query. For nodes deeper than level 3 it
        ' prefixes the parent's full path, and the climb stops at level 3, so areas and sectors
        ' never appear in the path. A missing node gives level 0 and an empty name.
        Case "D_nomeGerarchia", "D_nomeGerarchiaLivello"
          query = "SELECT RagSoc, Livello, CodPadre FROM a_Ditte"
          query &= " WHERE Archivio = " & _indiceArchivio.ToString
          query &= " AND Codice = " & codice.ToString
          cursor = _db.Query(query)
          Try
            If Not cursor.Eof Then
              nomeDitta = cursor.Campi("RagSoc").Valore.ToString
              livello = cursor.Campi("Livello").Valore
              codPadre = cursor.Campi("CodPadre").Valore
            Else
              livello = 0
              codPadre = 0
            End If
          Finally
            ' Closing in Finally releases the cursor even when reading a field fails.
            cursor.Chiudi()
          End Try
          ' Example: department 50 "Reparto A" at level 5, whose parent 10 "Ditta X" is at level
          ' 3, gives "Ditta X / Reparto A". An empty parent path leaves the name unchanged.
          If livello > 3 Then 'ditta
            nomeGerarchia = GetAttributo("D_nomeGerarchia", codPadre)
            If nomeGerarchia <> "" Then
              nomeDitta = nomeGerarchia & " / " & nomeDitta
            End If
          End If
          ' The Livello variant appends the localized label of the node's level, taken from the
          ' LivelliDitte list, inside brackets after three spaces.
          If tipo = "D_nomeGerarchiaLivello" Then
            nomeDitta &= "   [" & systemDB.VociLinguaElenco("LivelliDitte", livello) & "]"
          End If
          Return nomeDitta
        Case "D_codClass"
          query = "SELECT CodClass FROM a_Ditte"
          query &= " WHERE Archivio = " & _indiceArchivio.ToString
          query &= " AND Codice = " & codice.ToString
          valore = _db.QueryScalar(query)
          If Not (valore Is DBNull.Value Or valore Is Nothing) Then
            Return valore.ToString
          End If
        Case "D_datoreLavoro"
          query = "SELECT Rappr_Nome FROM a_Ditte"
          query &= " WHERE Archivio = " & _indiceArchivio.ToString
          query &= " AND Codice = " & codice.ToString
          valore = _db.QueryScalar(query)
          If Not (valore Is DBNull.Value Or valore Is Nothing) Then
            Return valore.ToString
          End If
        ' Returns "0" for a missing node so that the climbing cases above can assign the result to
        ' an Integer and stop on codPadre 0.
        Case "D_codPadre"
          query = "SELECT CodPadre FROM a_Ditte"
          query &= " WHERE Archivio = " & _indiceArchivio.ToString
          query &= " AND Codice = " & codice.ToString
          valore = _db.QueryScalar(query)
          If Not (valore Is DBNull.Value Or valore Is Nothing) Then
            Return valore.ToString
          End If
          Return "0"
        ' Finds the level 3 company that contains the node. Levels below 3 have none and give "0",
        ' and level 3 returns itself. Deeper levels climb parents until a level 3 node is reached,
        ' or give "0" at a root.
        Case "D_codAntenatoDitta"
          livello = GetAttributo("D_codLivello", codice)
          If livello < 3 Then
            Return "0"
          ElseIf livello = 3 Then
            Return codice.ToString
          Else
            codPadre = GetAttributo("D_codPadre", codice)
            If codPadre > 0 Then
              Return GetAttributo("D_codAntenatoDitta", codPadre)
            End If
            Return "0"
          End If
        Case "D_codLivello"
          'livello della ditta nella gerarchia aziendale:
          '1 = comparto; 2 = area; 3 = ditta; 5 = reparto
          query = "SELECT Livello FROM a_Ditte"
          query &= " WHERE Archivio = " & _indiceArchivio.ToString
          query &= " AND Codice = " & codice.ToString
          valore = _db.QueryScalar(query)
          If Not (valore Is DBNull.Value Or valore Is Nothing) Then
            Return valore.ToString
          End If
          Return "0"
        ' Counts active male workers whose Ditta is exactly codice, so workers filed under child
        ' departments are not included. D_numFemmine below does the same with Sesso "F".
        Case "D_numMaschi"
          query = "SELECT Count(Codice) FROM a_Lav"
          query &= " WHERE Archivio = " & _indiceArchivio.ToString
          query &= " AND Sesso = 'M'"
          query &= " AND Ditta = " & codice.ToString
          query &= " AND Attivo = 'S'"
          valore = _db.QueryScalar(query)
          If Not (valore Is DBNull.Value Or valore Is Nothing) Then
            Return valore.ToString
          End If
          Return "0"
        Case "D_numFemmine"
          query = "SELECT Count(Codice) FROM a_Lav"
          query &= " WHERE Archivio = " & _indiceArchivio.ToString
          query &= " AND Sesso = 'F'"
          query &= " AND Ditta = " & codice.ToString
          query &= " AND Attivo = 'S'"
          valore = _db.QueryScalar(query)
          If Not (valore Is DBNull.Value Or valore Is Nothing) Then
            Return valore.ToString
          End If
          Return "0"
        ' Counts this company's active work-history rows that are still open, meaning no end date
        ' or an end after the database's current date from FunzioneGetData. Each counted row's
        ' Codice must appear among a_Rischi rows of type L flagged Cancerogeno, and the row must
        ' be the current MaxLav of some worker.
        Case "D_numRisCanc"
          query = "SELECT Count(Codice) FROM a_Lav_AnamLav"
          query &= " WHERE Archivio = " & _indiceArchivio.ToString
          query &= " AND Ditta = " & codice.ToString
          query &= " AND Attivo = 'S'"
          query &= " AND (Fine Is Null Or Fine > " & _db.FunzioneGetData & ")"
          query &= " AND Codice IN (SELECT Codice FROM a_Rischi WHERE Archivio = " & _indiceArchivio.ToString
          query &= " AND Tipo = 'L' AND Cancerogeno = 'S')"
          query &= " AND Codice IN (SELECT MaxLav FROM a_Lav WHERE Archivio = " & _indiceArchivio.ToString & ")"
          valore = _db.QueryScalar(query)
          If Not (valore Is DBNull.Value Or valore Is Nothing) Then
            Return valore.ToString
          End If
          Return "0"
        ' Same count as D_numRisCanc, limited to rows that are the current history row of a male
        ' worker. The Femmine case below mirrors it with Sesso "F".
        Case "D_numRisCancMaschi"
          query = "SELECT Count(Codice) FROM a_Lav_AnamLav"
          query &= " WHERE Archivio = " & _indiceArchivio.ToString
          query &= " AND Ditta = " & codice.ToString
          query &= " AND Attivo = 'S'"
          query &= " AND (Fine Is Null Or Fine > " & _db.FunzioneGetData & ")"
          query &= " AND Codice IN (SELECT Codice FROM a_Rischi WHERE Archivio = " & _indiceArchivio.ToString
          query &= " AND Tipo = 'L' AND Cancerogeno = 'S')"
          query &= " AND Codice IN (SELECT MaxLav FROM a_Lav WHERE Archivio = " & _indiceArchivio.ToString
          query &= " AND Sesso = 'M')"
          valore = _db.QueryScalar(query)
          If Not (valore Is DBNull.Value Or valore Is Nothing) Then
            Return valore.ToString
          End If
          Return "0"
        Case "D_numRisCancFemmine"
          query = "SELECT Count(Codice) FROM a_Lav_AnamLav"
          query &= " WHERE Archivio = " & _indiceArchivio.ToString
          query &= " AND Ditta = " & codice.ToString
          query &= " AND Attivo = 'S'"
          query &= " AND (Fine Is Null Or Fine > " & _db.FunzioneGetData & ")"
          query &= " AND Codice IN (SELECT Codice FROM a_Rischi WHERE Archivio = " & _indiceArchivio.ToString
          query &= " AND Tipo = 'L' AND Cancerogeno = 'S')"
          query &= " AND Codice IN (SELECT MaxLav FROM a_Lav WHERE Archivio = " & _indiceArchivio.ToString
          query &= " AND Sesso = 'F')"
          valore = _db.QueryScalar(query)
          If Not (valore Is DBNull.Value Or valore Is Nothing) Then
            Return valore.ToString
          End If
          Return "0"
        ' Same shape as D_numRisCanc, but it selects a_Rischi rows with the Chimico flag instead
        ' of Cancerogeno.
        Case "D_numRisBio"
          query = "SELECT Count(Codice) FROM a_Lav_AnamLav"
          query &= " WHERE Archivio = " & _indiceArchivio.ToString
          query &= " AND Ditta = " & codice.ToString
          query &= " AND Attivo = 'S'"
          query &= " AND (Fine Is Null Or Fine > " & _db.FunzioneGetData & ")"
          query &= " AND Codice IN (SELECT Codice FROM a_Rischi WHERE Archivio = " & _indiceArchivio.ToString
          query &= " AND Tipo = 'L' AND Chimico = 'S')"
          query &= " AND Codice IN (SELECT MaxLav FROM a_Lav WHERE Archivio = " & _indiceArchivio.ToString & ")"
          valore = _db.QueryScalar(query)
          If Not (valore Is DBNull.Value Or valore Is Nothing) Then
            Return valore.ToString
          End If
          Return "0"
        Case "L_nome"
          query = "SELECT Nome FROM a_Lav"
          query &= " WHERE Archivio = " & _indiceArchivio.ToString
          query &= " AND Codice = " & codice.ToString
          valore = _db.QueryScalar(query)
          If Not (valore Is DBNull.Value Or valore Is Nothing) Then
            Return valore.ToString
          End If
        Case "L_nascita"
          query = "SELECT Nato_Data FROM a_Lav"
          query &= " WHERE Archivio = " & _indiceArchivio.ToString
          query &= " AND Codice = " & codice.ToString
          valore = _db.QueryScalar(query)
          If Not (valore Is DBNull.Value Or valore Is Nothing) Then
            Return valore.ToString
          End If
        Case "L_nomeNascita"
          ' Returns the worker's name followed by the birth date in short form inside parentheses.
          ' A missing worker gives an empty string.
          query = "SELECT Nome, Nato_Data FROM a_Lav"
          query &= " WHERE Archivio = " & _indiceArchivio.ToString
          query &= " AND Codice = " & codice.ToString
          cursor = _db.Query(query)
          If Not cursor.Eof Then
            nomeDitta = cursor.Campi("Nome").Valore.ToString
            Dim nato As Date = cursor.Campi("Nato_Data").Valore
            ' #1/1/1900# marks an unknown birth date, which is left out.
            If nato <> #1/1/1900# Then
              nomeDitta &= " (" & nato.ToShortDateString & ")"
            End If
          End If
          cursor.Chiudi()
          Return nomeDitta
        ' Resolves which work-history row counts as the worker's current one. With no bounds and
        ' no filter it reads the MaxLav column stored on a_Lav; otherwise it searches
        ' a_Lav_AnamLav directly. Many L_ cases below depend on this result, and "0" means no row.
        Case "L_maxLav"
          If dataMax = #1/1/1900# And dataMin = #1/1/1900# And codFiltro = 0 Then
            query = "SELECT MaxLav FROM a_Lav"
            query &= " WHERE Archivio = " & _indiceArchivio.ToString
            query &= " AND Codice = " & codice.ToString
            valore = _db.QueryScalar(query)
            If Not (valore Is DBNull.Value Or valore Is Nothing) Then
              Return valore.ToString
            End If
            Return "0"
          Else
            ' The latest matching row wins: rows are ordered by Inizio and then Codice, both
            ' descending, and only the first row is read.
            query = "SELECT Codice FROM a_Lav_AnamLav"
            query &= " WHERE Archivio = " & _indiceArchivio.ToString
            query &= " AND Lavoratore = " & codice.ToString
            query &= " AND Attivo = 'S'"
            ' dataMax limits the start and dataMin the end, so a row matches when its period
            ' overlaps the range, and null ends always pass. Example: with dataMin 1/1/2020 and
            ' dataMax 31/12/2020, a row running from 1/6/2019 to 1/3/2020 matches, but one
            ' starting 1/1/2021 does not.
            If dataMax <> #1/1/1900# Then
              query &= " AND ((Inizio Is Null) Or (Inizio<=" & _db.ScriviData(dataMax.ToString) & "))"
            End If
            If dataMin <> #1/1/1900# Then
              query &= " AND ((Fine Is Null) Or (Fine>=" & _db.ScriviData(dataMin.ToString) & "))"
            End If
            If codFiltro <> 0 Then   ' 24-11-2010
              ' The text from FiltroDiscendentiDitta is appended directly after " AND Ditta ", so
              ' it must complete a condition on that column.
              Dim discendenti As String = FiltroDiscendentiDitta(codFiltro)
              query &= " AND Ditta " & discendenti
            End If
            query &= " ORDER BY Inizio DESC, Codice DESC"
            cursor = _db.Query(query)
            If Not cursor.Eof Then
              nomeDitta = cursor.Campi("Codice").Valore.ToString
            End If
            cursor.Chiudi()
            If nomeDitta <> "" Then
              Return nomeDitta
            Else
              Return "0"
            End If
          End If
        ' Reads the Ditta of the current history row. Only the date bounds are passed on, so
        ' codFiltro does not affect which row is chosen here.
        Case "L_codDitta"
          Dim maxLav As Integer = GetAttributo("L_maxLav", codice, dataMax, dataMin)
          If maxLav = 0 Then
            Return "0"
          End If
          query = "SELECT Ditta FROM a_Lav_AnamLav"
          query &= " WHERE Archivio = " & _indiceArchivio.ToString
          query &= " AND Codice = " & maxLav.ToString
          valore = _db.QueryScalar(query)
          If Not (valore Is DBNull.Value Or valore Is Nothing) Then
            Return valore.ToString
          End If
          Return "0"
        ' Returns the free-text company description stored on the current history row. The cases
        ' below use it when that row is not linked to a coded company.
        Case "L_dittaNoClass"
          Dim maxLav As Integer = GetAttributo("L_maxLav", codice, dataMax, dataMin)
          If maxLav > 0 Then
            query = "SELECT DittaDescr FROM a_Lav_AnamLav"
            query &= " WHERE Archivio = " & _indiceArchivio.ToString
            query &= " AND Codice = " & maxLav.ToString
            valore = _db.QueryScalar(query)
            If Not (valore Is DBNull.Value Or valore Is Nothing) Then
              Return valore.ToString
            End If
          End If
        ' Uses the coded company's name when the history row points to one (codDitta above 0),
        ' otherwise the free-text description under the same bounds.
        Case "L_ditta"
          Dim codDitta As Integer = GetAttributo("L_codDitta", codice, dataMax, dataMin)
          If codDitta > 0 Then
            Return GetAttributo("D_nome", codDitta)
          Else
            Return GetAttributo("L_dittaNoClass", codice, dataMax, dataMin)
          End If
        ' Like L_ditta, but resolves the coded company up to its level 3 name. The fallback here
        ' is looked up without the date bounds.
        Case "L_nomeDitta"
          Dim codDitta As Integer = GetAttributo("L_codDitta", codice, dataMax, dataMin)
          If codDitta > 0 Then
            Return GetAttributo("D_nomeDitta", codDitta)
          Else
            Return GetAttributo("L_dittaNoClass", codice)
          End If
        Case "L_nomeDittaReparto"
          Dim codDitta As Integer = GetAttributo("L_codDitta", codice, dataMax, dataMin)
          If codDitta > 0 Then
            Return GetAttributo("D_nomeDittaReparto", codDitta)
          Else
            Return GetAttributo("L_dittaNoClass", codice)
          End If
        ' Same pattern for the full hierarchy path; the next case adds the level label.
        Case "L_dittaGerarchia"
          Dim codDitta As Integer = GetAttributo("L_codDitta", codice, dataMax, dataMin)
          If codDitta > 0 Then
            Return GetAttributo("D_nomeGerarchia", codDitta)
          Else
            Return GetAttributo("L_dittaNoClass", codice)
          End If
        Case "L_dittaGerarchiaLivello"
          Dim codDitta As Integer = GetAttributo("L_codDitta", codice, dataMax, dataMin)
          If codDitta > 0 Then
            Return GetAttributo("D_nomeGerarchiaLivello", codDitta)
          Else
            Return GetAttributo("L_dittaNoClass", codice)
          End If
        Case "L_mansione"
          Dim maxLav As Integer = GetAttributo("L_maxLav", codice, dataMax, dataMin)
          If maxLav > 0 Then
            query = "SELECT Mansione FROM a_Lav_AnamLav"
            query &= " WHERE Archivio = " & _indiceArchivio.ToString
            query &= " AND Codice = " & maxLav.ToString
            valore = _db.QueryScalar(query)
            If Not (valore Is DBNull.Value Or valore Is Nothing) Then
              Return valore.ToString
            End If
          End If
        Case "L_sede"
          Dim maxLav As Integer = GetAttributo("L_maxLav", codice, dataMax, dataMin)
          If maxLav > 0 Then
            query = "SELECT Sede FROM a_Lav_AnamLav"
            query &= " WHERE Archivio = " & _indiceArchivio.ToString
            query &= " AND Codice = " & maxLav.ToString
            valore = _db.QueryScalar(query)
            If Not (valore Is DBNull.Value Or valore Is Nothing) Then
              Return valore.ToString
            End If
          End If
        ' CodContratto, and CodOrario in the next case, are stored as codes. They are turned into
        ' localized text through the Contratto and Orario lists.
        Case "L_rapportoLavoro"
          Dim maxLav As Integer = GetAttributo("L_maxLav", codice, dataMax, dataMin)
          If maxLav > 0 Then
            query = "SELECT CodContratto FROM a_Lav_AnamLav"
            query &= " WHERE Archivio = " & _indiceArchivio.ToString
            query &= " AND Codice = " & maxLav.ToString
            valore = _db.QueryScalar(query)
            If Not (valore Is DBNull.Value Or valore Is Nothing) Then
              Dim cod As Integer = valore
              Return systemDB.VociLinguaElenco("Contratto", cod)
            End If
          End If
        Case "L_orario"
          Dim maxLav As Integer = GetAttributo("L_maxLav", codice, dataMax, dataMin)
          If maxLav > 0 Then
            query = "SELECT CodOrario FROM a_Lav_AnamLav"
            query &= " WHERE Archivio = " & _indiceArchivio.ToString
            query &= " AND Codice = " & maxLav.ToString
            valore = _db.QueryScalar(query)
            If Not (valore Is DBNull.Value Or valore Is Nothing) Then
              Dim cod As Integer = valore
              Return systemDB.VociLinguaElenco("Orario", cod)
            End If
          End If
        ' Reads the Gruppo code of the current history row and returns that group's name. A zero
        ' or missing group gives an empty string.
        Case "L_descrGruppo"
          Dim gruppo As Integer = 0
          Dim maxLav As Integer = GetAttributo("L_maxLav", codice, dataMax, dataMin)
          If maxLav > 0 Then
            query = "SELECT Gruppo FROM a_Lav_AnamLav"
            query &= " WHERE Archivio = " & _indiceArchivio.ToString
            query &= " AND Codice = " & maxLav.ToString
            cursor = _db.Query(query)
            Try
              If Not cursor.Eof Then
                gruppo = cursor.Campi("Gruppo").Valore
              End If
            Finally
              cursor.Chiudi()
            End Try
          End If
          If gruppo > 0 Then
            Return GetAttributo("G_nome", gruppo)
          Else
            Return ""
          End If
        Case "L_maxAnagr"
          query = "SELECT MaxAnagr FROM a_Lav"
          query &= " WHERE Archivio = " & _indiceArchivio.ToString
          query &= " AND Codice = " & codice.ToString
          valore = _db.QueryScalar(query)
          If Not (valore Is DBNull.Value Or valore Is Nothing) Then
            Return valore.ToString
          End If
          Return "0"
        ' Picks the active family-history row with the highest Codice; unlike L_maxLav, no dates
        ' are considered. L_maxAnamFis below does the same on a_Lav_AnamFis.
        Case "L_maxAnamFam"
          query = "SELECT Codice FROM a_Lav_AnamFam"
          query &= " WHERE Archivio = " & _indiceArchivio.ToString
          query &= " AND Lavoratore = " & codice.ToString
          query &= " AND Attivo = 'S'"
          query &= " ORDER BY Codice DESC"
          cursor = _db.Query(query)
          If Not cursor.Eof Then
            nomeDitta = cursor.Campi("Codice").Valore.ToString
          End If
          cursor.Chiudi()
          If nomeDitta <> "" Then
            Return nomeDitta
          Else
            Return "0"
          End If
        Case "L_maxAnamFis"
          query = "SELECT Codice FROM a_Lav_AnamFis"
          query &= " WHERE Archivio = " & _indiceArchivio.ToString
          query &= " AND Lavoratore = " & codice.ToString
          query &= " AND Attivo = 'S'"
          query &= " ORDER BY Codice DESC"
          cursor = _db.Query(query)
          If Not cursor.Eof Then
            nomeDitta = cursor.Campi("Codice").Valore.ToString
          End If
          cursor.Chiudi()
          If nomeDitta <> "" Then
            Return nomeDitta
          Else
            Return "0"
          End If
        ' Defaults to "M" when the worker is missing or Sesso is null, so callers always get a
        ' value.
        Case "L_sesso"
          query = "SELECT Sesso FROM a_Lav"
          query &= " WHERE Archivio = " & _indiceArchivio.ToString
          query &= " AND Codice = " & codice.ToString
          valore = _db.QueryScalar(query)
          If Not (valore Is DBNull.Value Or valore Is Nothing) Then
            Return valore.ToString
          End If
          Return "M"
        ' Scans the worker's active judgements oldest first, within the optional inclusive date
        ' range, and returns the first whose TipoRischio is below 4. Example: rows of types 5, 2
        ' and 1 in date order give the code of the type 2 row. If no row qualifies, the result is
        ' "0".
        Case "L_codPrimoGiudizioRI"
          query = "SELECT Codice, TipoRischio FROM a_Lav_Giudizi"
          query &= " WHERE Archivio = " & _indiceArchivio.ToString
          query &= " AND Lavoratore = " & codice.ToString
          query &= " AND Attivo = 'S'"
          If dataMax <> #1/1/1900# Then
            query &= " AND Data <= " & _db.ScriviData(dataMax.ToString)
          End If
          If dataMin <> #1/1/1900# Then
            query &= " AND Data >= " & _db.ScriviData(dataMin.ToString)
          End If
          query &= " ORDER BY Data, Codice"
          cursor = _db.Query(query)
          While Not cursor.Eof
            If CInt(cursor.Campi("TipoRischio").Valore) < 4 Then
              nomeDitta = cursor.Campi("Codice").Valore.ToString
              Exit While
            End If
            cursor.MoveNext()
          End While
          cursor.Chiudi()
          If nomeDitta <> "" Then
            Return nomeDitta
          Else
            Return "0"
          End If
        ' Reads the date of that first qualifying judgement and returns it in short form. A
        ' missing or 1/1/1900 date gives "-".
        Case "L_dataPrimoGiudizioRI"
          Dim giud As Integer = GetAttributo("L_codPrimoGiudizioRI", codice, dataMax, dataMin)
          If giud > 0 Then
            query = "SELECT Data FROM a_Lav_Giudizi"
            query &= " WHERE Archivio = " & _indiceArchivio.ToString
            query &= " AND Codice = " & giud.ToString
            valore = _db.QueryScalar(query)
            If Not (valore Is DBNull.Value Or valore Is Nothing) Then
              If IsDate(valore) Then
                If CDate(valore) <> #1/1/1900# Then
                  Return CDate(valore).ToShortDateString
                End If
              End If
            End If
          End If
          If nomeDitta <> "" Then
            Return nomeDitta
          Else
            Return "-"
          End If
        ' Returns the latest active judgement by date and then Codice, within the inclusive
        ' bounds, or "0" when there is none.
        Case "L_codUltimoGiudizio"
          query = "SELECT Codice FROM a_Lav_Giudizi"
          query &= " WHERE Archivio = " & _indiceArchivio.ToString
          query &= " AND Lavoratore = " & codice.ToString
          query &= " AND Attivo = 'S'"
          If dataMax <> #1/1/1900# Then
            query &= " AND Data <= " & _db.ScriviData(dataMax.ToString)
          End If
          If dataMin <> #1/1/1900# Then
            query &= " AND Data >= " & _db.ScriviData(dataMin.ToString)
          End If
          query &= " ORDER BY Data DESC, Codice DESC"
          cursor = _db.Query(query)
          If Not cursor.Eof Then
            nomeDitta = cursor.Campi("Codice").Valore.ToString
          End If
          cursor.Chiudi()
          If nomeDitta <> "" Then
            Return nomeDitta
          Else
            Return "0"
          End If
        ' Loads the whole judgement record through Table_LavGiudizi_Get and returns element 4 of
        ' its GiudizioMans array. It returns "-" when there is no judgement or its date is
        ' 1/1/1900.
        Case "L_ultimoGiudizioMans"
          Dim giudizio As Record_Lav_Giudizi = Nothing
          Dim giudMans() As String
          Dim codGiud As Integer = GetAttributo("L_codUltimoGiudizio", codice, dataMax, dataMin)
          If codGiud > 0 Then
            giudizio = Table_LavGiudizi_Get(codGiud, False)
            If giudizio.data <> #1/1/1900# Then
              giudMans = giudizio.GiudizioMans
              nomeDitta = giudMans(4)
            End If
          End If
          If nomeDitta <> "" Then
            Return nomeDitta
          Else
            Return "-"
          End If
        Case "L_ultimoGiudizioMansData"
          Dim giudizio As Record_Lav_Giudizi = Nothing
          Dim giudMans() As String
          Dim codGiud As Integer = GetAttributo("L_codUltimoGiudizio", codice, dataMax, dataMin)
          If codGiud > 0 Then
            giudizio = Table_LavGiudizi_Get(codGiud, False)
            If giudizio.data <> #1/1/1900# Then
              giudMans = giudizio.GiudizioMans
              ' The first 10 characters of the date's ToString are joined to the text with no
              ' separator, so the prefix depends on the current culture's date format. For
              ' example, "05/03/2021 00:00:00" gives "05/03/2021".
              nomeDitta = giudizio.data.ToString.Substring(0, 10) & giudMans(4)
            End If
          End If
          If nomeDitta <> "" Then
            Return nomeDitta
          Else
            Return "-"
          End If
        ' Returns the latest active visit within the inclusive bounds. L_codPrimaVisita below runs
        ' the same query in ascending order, so it returns the earliest visit.
        Case "L_codUltimaVisita"
          query = "SELECT Codice FROM a_Lav_Visite"
          query &= " WHERE Archivio = " & _indiceArchivio.ToString
          query &= " AND Lavoratore = " & codice.ToString
          query &= " AND Attivo = 'S'"
          If dataMax <> #1/1/1900# Then
            query &= " AND Data <= " & _db.ScriviData(dataMax.ToString)
          End If
          If dataMin <> #1/1/1900# Then
            query &= " AND Data >= " & _db.ScriviData(dataMin.ToString)
          End If
          query &= " ORDER BY Data DESC, Codice DESC"
          cursor = _db.Query(query)
          If Not cursor.Eof Then
            nomeDitta = cursor.Campi("Codice").Valore.ToString
          End If
          cursor.Chiudi()
          If nomeDitta <> "" Then
            Return nomeDitta
          Else
            Return "0"
          End If
        Case "L_codPrimaVisita"
          query = "SELECT Codice FROM a_Lav_Visite"
          query &= " WHERE Archivio = " & _indiceArchivio.ToString
          query &= " AND Lavoratore = " & codice.ToString
          query &= " AND Attivo = 'S'"
          If dataMax <> #1/1/1900# Then
            query &= " AND Data <= " & _db.ScriviData(dataMax.ToString)
          End If
          If dataMin <> #1/1/1900# Then
            query &= " AND Data >= " & _db.ScriviData(dataMin.ToString)
          End If
          query &= " ORDER BY Data, Codice"
          cursor = _db.Query(query)
          If Not cursor.Eof Then
            nomeDitta = cursor.Campi("Codice").Valore.ToString
          End If
          cursor.Chiudi()
          If nomeDitta <> "" Then
            Return nomeDitta
          Else
            Return "0"
          End If
        ' Both visit-date cases fall through to the empty string at the end of the function when
        ' there is no visit or the stored date is unusable.
        Case "L_dataUltimaVisita"
          Dim visita As Integer = GetAttributo("L_codUltimaVisita", codice, dataMax, dataMin)
          If visita > 0 Then
            query = "SELECT Data FROM a_Lav_Visite"
            query &= " WHERE Archivio = " & _indiceArchivio.ToString
            query &= " AND Codice = " & visita.ToString
            valore = _db.QueryScalar(query)
            ' The date comes back as a short date, and #1/1/1900# is treated as no date.
            If Not (valore Is DBNull.Value Or valore Is Nothing) Then
              If IsDate(valore) Then
                If CDate(valore) <> #1/1/1900# Then
                  Return CDate(valore).ToShortDateString
                End If
              End If
            End If
          End If
        Case "L_dataPrimaVisita"
          Dim visita As Integer = GetAttributo("L_codPrimaVisita", codice, dataMax, dataMin)
          If visita > 0 Then
            query = "SELECT Data FROM a_Lav_Visite"
            query &= " WHERE Archivio = " & _indiceArchivio.ToString
            query &= " AND Codice = " & visita.ToString
            valore = _db.QueryScalar(query)
            If Not (valore Is DBNull.Value Or valore Is Nothing) Then
              If IsDate(valore) Then
                If CDate(valore) <> #1/1/1900# Then
                  Return CDate(valore).ToShortDateString
                End If
              End If
            End If
          End If
        ' Adds to the last visit date the period, in months, of the first exam slot whose name
        ' equals the text of systemDB.VociLingua(4061, "Visita medica"), ignoring case. Example: a
        ' last visit on 15/03/2022 with period 12 gives 15/03/2023. The result uses the full Date
        ' ToString, including the time part.
        Case "L_dataProxVisitaMedica"
          Dim txt As String = ""
          Dim maxLav As Integer = 0
          Dim periodo As Integer = 0
          Dim dataUltimaVisita As Date = #1/1/1900#
          Dim dataProxVisita As Date = #1/1/1900#
          Dim Rec As Record_Lav_AnamLav = Nothing
          txt = GetAttributo("L_maxLav", codice)
          If IsNumeric(txt) Then
            maxLav = txt
            Rec = Table_LavAnamLav_Get(maxLav, False)
            ' The esami and periodi arrays of the history record are read in parallel at indexes 0
            ' to 11, so slot i's name and period belong together.
            For i As Integer = 0 To 11
              If Rec.esami(i).ToLower = systemDB.VociLingua(4061, "Visita medica").ToLower Then
                periodo = Rec.periodi(i)
                Exit For
              End If
            Next
            txt = GetAttributo("L_dataUltimaVisita", codice)
            If IsDate(txt) And periodo > 0 Then
              dataUltimaVisita = txt
              dataProxVisita = DateAdd(DateInterval.Month, periodo, dataUltimaVisita)
              Return dataProxVisita.ToString
            End If
          End If
        ' Returns the requested check with the earliest Scadenza. These bounds are strict, unlike
        ' the inclusive ones for visits. A non-empty descr must equal Tipo either as given or in
        ' upper case, after passing through TogliApici.
        Case "L_codProxAccertamento"
          query = "SELECT Codice FROM a_Lav_AccertRichiesti"
          query &= " WHERE Archivio = " & _indiceArchivio.ToString
          query &= " AND Lavoratore = " & codice.ToString
          query &= " AND Attivo = 'S'"
          If dataMax <> #1/1/1900# Then
            query &= " AND Scadenza < " & _db.ScriviData(dataMax.ToString)
          End If
          If dataMin <> #1/1/1900# Then
            query &= " AND Scadenza > " & _db.ScriviData(dataMin.ToString)
          End If
          If descr <> "" Then
            query &= " AND (Tipo = '" & TogliApici(descr) & "'"
            query &= " OR Tipo = '" & TogliApici(descr.ToUpper) & "')"
          End If
          query &= " ORDER BY Scadenza, Codice"
          cursor = _db.Query(query)
          If Not cursor.Eof Then
            nomeDitta = cursor.Campi("Codice").Valore.ToString
          End If
          cursor.Chiudi()
          If nomeDitta <> "" Then
            Return nomeDitta
          Else
            Return "0"
          End If
        ' Returns that check's due date in short form. No check, or a 1/1/1900 date, leaves the
        ' result empty.
        Case "L_scadenzaProxAccertamento"
          Dim accertamento As Integer = GetAttributo("L_codProxAccertamento", codice, dataMax, dataMin, descr)
          If accertamento > 0 Then
            query = "SELECT Scadenza FROM a_Lav_AccertRichiesti"
            query &= " WHERE Archivio = " & _indiceArchivio.ToString
            query &= " AND Codice = " & accertamento.ToString
            valore = _db.QueryScalar(query)
            If Not (valore Is DBNull.Value Or valore Is Nothing) Then
              If IsDate(valore) Then
                If CDate(valore) <> #1/1/1900# Then
                  Return CDate(valore).ToShortDateString
                End If
              End If
            End If
          End If
        ' Combines the periodic visit schedule with explicitly requested visits. With a last
        ' visit, it adds the visit period and then compares the result with the earliest request
        ' due after that visit. Without a last visit, it takes the earliest requested visit of any
        ' date, and an empty result means no date was found.
        Case "L_dataProxVisita"
          Dim Rec As Record_Lav_AnamLav = Nothing
          Dim dataUltimaVisita As Date = #1/1/1900#
          Dim dataProxVisita As Date = #1/1/1900#
          Dim str As String = ""
          Dim str1 As String = ""
          Dim str2 As String = ""
          Dim maxLav As Integer = 0
          Dim mesi As Integer = 0

          str = GetAttributo("L_dataUltimaVisita", codice)
          If IsDate(str) Then
            dataUltimaVisita = str
            ' These lookups go through archivioDB rather than Me, so they use whatever archive
            ' that object is set to.
            str1 = archivioDB.GetAttributo("L_maxLav", codice)
            If IsNumeric(str1) Then
              maxLav = CInt(str1)
              Rec = archivioDB.Table_LavAnamLav_Get(maxLav, False)
              ' Every slot is checked without stopping, so when several slots carry a visit label
              ' the period of the last one is kept. Three spellings of the label are accepted.
              For i As Integer = 0 To 11
                If Rec.esami(i) <> "" Then
                  If Rec.esami(i).ToLower = "visita" Or Rec.esami(i).ToLower = "visita medica" Or Rec.esami(i).ToLower = systemDB.VociLingua(4061, "Visita medica").ToLower Then
                    mesi = Rec.periodi(i)
                  End If
                End If
              Next
            End If
            ' A zero period leaves the next visit equal to the last visit, which the comparison
            ' below treats as "no schedule".
            If mesi <> 0 Then
              dataProxVisita = DateAdd(DateInterval.Month, mesi, dataUltimaVisita)
            Else
              dataProxVisita = dataUltimaVisita
            End If
            ' Passing the last visit as dataMin means only requests due strictly after it are
            ' considered.
            str2 = archivioDB.GetAttributo("L_scadenzaProxAccertamento", codice, #1/1/1900#, dataUltimaVisita, _
                                           systemDB.VociLingua(4061, "Visita medica"))
            If IsDate(str2) Then
              ' With no schedule, a requested date replaces the placeholder only if it is later;
              ' with a schedule, it wins only if it comes earlier. Example: a last visit on
              ' 10/01/2023 with a 12-month period gives 10/01/2024, and a request due 01/06/2023
              ' brings it forward to 01/06/2023.
              If dataProxVisita = dataUltimaVisita Then
                If CDate(str2) > dataProxVisita Then
                  dataProxVisita = str2
                End If
              ElseIf CDate(str2) < dataProxVisita Then
                dataProxVisita = str2
              End If
            End If
          Else
            ' With no usable last visit, any active request for a visit is taken, since both
            ' bounds are left unset.
            str2 = archivioDB.GetAttributo("L_scadenzaProxAccertamento", codice, #1/1/1900#, #1/1/1900#, systemDB.VociLingua(4061, "Visita medica"))
            If IsDate(str2) Then
              dataProxVisita = str2
            End If
          End If
          ' The value stays 1/1/1900 only when no date was set anywhere, and that is returned as
          ' an empty string.
          If dataProxVisita <> #1/1/1900# Then
            Return dataProxVisita.ToShortDateString
          Else
            Return ""
          End If
      End Select

      ' Reached by cases that found nothing and have no default of their own, and by any tipo not
      ' listed above.
      Return ""

    Catch ex As Exception
      ' The exception goes to ExceptionMessage and the caller receives an empty string. If an
      ' enclosing call converts that string to Integer, the conversion raises a new exception
      ' there, which is reported in turn and also ends in an empty string.
      ExceptionMessage(ex)
      Return ""
    End Try

  End Function

#End Region

End Class
