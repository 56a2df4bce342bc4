Namespace Global.GestioneDB

    Partial Friend Class DbSistema

#Region "Liste (Cascata)"

        ''' <summary>
        ''' Builds six text columns, C0-C5, in the layout the GetDataTable summary describes. An
        ''' empty table of this shape is also the result for unknown types.
        ''' </summary>
        Private Shared Function NuovaTabellaCascata() As DataTable
            Dim dt As New DataTable
            For i As Integer = 0 To 5
                dt.Columns.Add("C" & i.ToString, GetType(String))
            Next
            Return dt
        End Function

        ''' <summary>
        ''' Values beyond the sixth are ignored and missing ones become "", so callers pass only the
        ''' leading columns. The Comuni case passes four values, which leaves C4 and C5 empty.
        ''' </summary>
        Private Shared Sub AggiungiRiga(ByVal dt As DataTable, ParamArray ByVal valori() As String)
            Dim riga As DataRow = dt.NewRow
            For i As Integer = 0 To 5
                riga(i) = If(i < valori.Length, valori(i), "")
            Next
            dt.Rows.Add(riga)
        End Sub

        '''<summary>
        ''' Liste per Cascata (colonne C0 testo mostrato, C1 testo restituito, C2 codice, C3 secondo codice,
        ''' C4 "S" se ha sottolivelli, C5 tipo PR) e per PR_Edit ("PR_elenco": Codice, Descrizione).
        ''' Nelle liste annidate la riga 0 è l'intestazione del livello. Mai Nothing.
        '''</summary>
        Public Function GetDataTable(ByVal tipo As String, ByVal filtro As String) As DataTable
            Dim dt As DataTable = NuovaTabellaCascata()
            Dim cur As cursore = Nothing
            Try
                ' The filter is used as a LIKE prefix: "Ab" becomes "Ab%". A Nothing or empty
                ' filter becomes "%", which matches every row.
                Dim inizio As String = If(filtro, "") & "%"
                Select Case tipo
                    Case "Comuni"
                        cur = _dbLoc.Query("SELECT * FROM Comuni WHERE Comune LIKE @p0 ORDER BY Comune", inizio)
                        While cur IsNot Nothing AndAlso Not cur.Eof
                            Dim prov As String = Testo(cur, "Provincia")
                            ' The shown text carries the province in brackets, while the returned
                            ' text is the bare town name. C2 holds CodIstat and C3 holds CAP.
                            AggiungiRiga(dt, Testo(cur, "Comune") & If(prov = "", "", " (" & prov & ")"), Testo(cur, "Comune"), Testo(cur, "CodIstat"), Testo(cur, "CAP"))
                            cur.MoveNext()
                        End While
                    Case "Profess", "NCas", "XLII"
                        ' The three code lists differ only in table and code column. NCas uses its
                        ' own NCas column as the code and shows it before the description.
                        Dim tabella As String = If(tipo = "Profess", "Professioni", If(tipo = "XLII", "AllegatoXLII", "NCas"))
                        Dim campoCodice As String = If(tipo = "NCas", "NCas", "Codice")
                        ' The XLII list ignores the filter and always returns every row.
                        If tipo = "XLII" Then inizio = "%"
                        ' The same prefix is matched against both the description and the code.
                        cur = _dbLoc.Query("SELECT * FROM " & tabella & " WHERE Descrizione LIKE @p0 OR " & campoCodice & " LIKE @p1 ORDER BY Descrizione", inizio, inizio)
                        While cur IsNot Nothing AndAlso Not cur.Eof
                            Dim testoVoce As String = Testo(cur, "Descrizione")
                            AggiungiRiga(dt, If(tipo = "NCas", Testo(cur, "NCas") & " " & testoVoce, testoVoce), testoVoce, Testo(cur, campoCodice))
                            cur.MoveNext()
                        End While
                    Case "LibCascata"
                        Dim lingua As String = "Lingua_" & LinguaContenuti.ToString
                        ' An SQL expression that picks the content-language column and falls back
                        ' to Lingua_1 when that column is NULL or empty.
                        Dim testoLingua As String = "CASE WHEN " & lingua & " IS NULL OR " & lingua & " = '' THEN Lingua_1 ELSE " & lingua & " END"
                        ' Row 0 is the level heading: the text of node filtro itself, with C4 set
                        ' to "N". Val turns a non-numeric filter into 0.
                        AggiungiRiga(dt, ValoreTesto(_dbLoc, "SELECT " & testoLingua & " FROM LibCascata WHERE Codice = @p0", Val(filtro)), "", filtro, "", "N")
                        ' The correlated count of rows whose Padre is each child sets C4 to "S"
                        ' when that child has sub-levels.
                        cur = _dbLoc.Query("SELECT Codice, " & testoLingua & " AS Testo, (SELECT COUNT(*) FROM LibCascata f WHERE f.Padre = LibCascata.Codice) AS Figli FROM LibCascata WHERE Padre = @p0 ORDER BY Ordine, Codice", Val(filtro))
                        While cur IsNot Nothing AndAlso Not cur.Eof
                            AggiungiRiga(dt, Testo(cur, "Testo"), Testo(cur, "Testo"), Testo(cur, "Codice"), "", If(CInt(cur("Figli").Valore) > 0, "S", "N"))
                            cur.MoveNext()
                        End While
                    Case "PR_R", "PR_DR", "PR_PR", "PR_LM"
                        Dim padre As Sytebex.Record_PR_Lib = Table_PR_Lib_Get(CInt(Val(filtro)), False)
                        ' Heading row for the parent PR item, with its type in C5.
                        AggiungiRiga(dt, DescrizionePR(padre), DescrizionePR(padre), filtro, "", "N", padre.tipo)
                        Dim figli As New List(Of String())
                        For Each figlio As Sytebex.Record_PR_Parenti In Table_PR_Lib_GetPR_Parenti(CInt(Val(filtro)), "F")
                            ' A child gets "S" when it appears as Codice_1 of some link, that is,
                            ' when it has children of its own. A failed count gives "N".
                            Dim n As Object = _dbSys.QueryScalar("SELECT COUNT(*) FROM PR_Link WHERE Codice_1 = @p0", figlio.codice)
                            figli.Add({figlio.descrizione, figlio.descrizione, figlio.codice.ToString, "", If(n IsNot Nothing AndAlso CInt(n) > 0, "S", "N"), figlio.tipo})
                        Next
                        ' Children are gathered first and then added sorted by shown text, so only
                        ' the rows after the heading are ordered.
                        For Each figlio As String() In figli.OrderBy(Function(f) f(0))
                            AggiungiRiga(dt, figlio)
                        Next
                    Case "PR_elenco"
                        ' This type replaces the cascade layout with an integer Codice column and
                        ' a Descrizione column.
                        dt = New DataTable
                        dt.Columns.Add("Codice", GetType(Int32))
                        dt.Columns.Add("Descrizione", GetType(String))
                        cur = _dbSys.Query("SELECT * FROM PR_Lib WHERE Tipo = @p0", filtro)
                        While cur IsNot Nothing AndAlso Not cur.Eof
                            dt.Rows.Add(CInt(cur("Codice").Valore), DescrizionePR(LeggiPR(cur, False)))
                            cur.MoveNext()
                        End While
                    Case "Utenti"
                        dt = _dbSys.GetDataTable("SELECT UserID, Cognome, Nome, CF, Tipo, Attivo FROM Utenti ORDER BY UserID")
                    Case "Connessioni"
                        ' The connection named NomeRemSysDB is excluded from the list.
                        dt = _dbLoc.GetDataTable("SELECT Codice, Nome, Tipo, Stringa FROM Connessioni WHERE Nome <> @p0 ORDER BY Nome", NomeRemSysDB)
                End Select
            Catch ex As Exception
                ' On error the message is shown and the table built so far is returned, which may
                ' hold only some of the rows.
                Sytebex.FunzioniGen.ExceptionMessage(ex)
            Finally
                ' Only the cursor of the case that ran can be open, and it is closed on both the
                ' normal path and the error path.
                If cur IsNot Nothing Then cur.Chiudi()
            End Try
            ' Covers the DataTable query helpers returning Nothing, which keeps the never-Nothing
            ' promise.
            If dt Is Nothing Then dt = NuovaTabellaCascata()
            Return dt
        End Function

        '''<summary>Modulo di dettaglio per il tipo di esame: 1 udito, 2 spirometria, 3 chimico clinico, 4 otto; 0 se nessuno</summary>
        Public Function getTipoZoom(ByVal tipoEsame As String) As Short
            ' A missing exam, a missing row and a non-numeric value all give 0.
            Dim v As String = ValoreTesto(_dbLoc, "SELECT TipoZoom FROM TipoZoom WHERE Esame = @p0", If(tipoEsame, ""))
            If IsNumeric(v) Then Return CShort(v)
            Return 0
        End Function

#End Region

#Region "Stampa"

        '''<summary>
        ''' Scrive testata e righe di una stampa in TestataGen e RigheGen del Sistema.mdb locale, dove le
        ''' leggono i report. Ritorna il nuovo ID, -1 in caso di errore.
        '''</summary>
        Public Function Table_Stampa_Insert(ByVal rec As Sytebex.FunzioniLoc.Record_Stampa_Tes) As Integer
            Dim valori As New List(Of Object)
            Try
                ' The new ID is MAX(ID) + 1, so an empty table gives 1. A Nothing result is
                ' treated as a failed query.
                Dim maxID As Object = _dbLoc.QueryScalar("SELECT MAX(ID) FROM TestataGen")
                If maxID Is Nothing Then Return -1
                rec.ID = If(maxID Is DBNull.Value, 0, CInt(maxID)) + 1
                ' The ID is written into docKey(3) before the values are gathered, so the stored
                ' header carries it.
                rec.docKey(3) = rec.ID.ToString
                ' The INSERT names no columns, so this order must match TestataGen's column order:
                ' ID, titolo, 25 testo, commenti, 25 ore and 10 docKey, 62 values in all.
                valori.Add(rec.ID)
                valori.Add(NullSeDefault(rec.titolo))
                For i As Integer = 0 To 24 : valori.Add(NullSeDefault(rec.testo(i))) : Next
                valori.Add(NullSeDefault(rec.commenti))
                For i As Integer = 0 To 24 : valori.Add(NullSeDefault(rec.ore(i))) : Next
                For i As Integer = 0 To 9 : valori.Add(NullSeDefault(rec.docKey(i))) : Next
                ' Header and rows go into one transaction. Any failed insert rolls back
                ' everything, so no header is left without its rows.
                _dbLoc.TransBegin(False)
                If _dbLoc.EseguiComando("INSERT INTO TestataGen VALUES (" & Segnaposti(valori.Count) & ")", valori.ToArray) <= 0 Then
                    _dbLoc.TransRollBack()
                    Return -1
                End If
                For Each riga As Sytebex.FunzioniLoc.Record_Stampa_Det In rec.elencoRighe
                    valori.Clear()
                    ' Each detail row is ID, riga, gruppo, three types, description and 30 ore: 37
                    ' values, in RigheGen column order.
                    valori.AddRange({rec.ID, riga.riga, riga.gruppo, NullSeDefault(riga.tipo), NullSeDefault(riga.tipo2), NullSeDefault(riga.tipo3), NullSeDefault(riga.descrizione)})
                    For i As Integer = 0 To 29 : valori.Add(NullSeDefault(riga.ore(i))) : Next
                    If _dbLoc.EseguiComando("INSERT INTO RigheGen VALUES (" & Segnaposti(valori.Count) & ")", valori.ToArray) <= 0 Then
                        _dbLoc.TransRollBack()
                        Return -1
                    End If
                Next
                _dbLoc.TransCommit()
                Return rec.ID
            Catch ex As Exception
                Sytebex.FunzioniGen.ExceptionMessage(ex)
                _dbLoc.TransRollBack()
                Return -1
            End Try
        End Function

        Private Shared Function Segnaposti(ByVal n As Integer) As String
            Return String.Join(",", Enumerable.Range(0, n).Select(Function(i) "@p" & i.ToString))
        End Function

#End Region

#Region "Libreria profili di rischio (PR)"

        ' Nodo T che raccoglie le voci di ciascun tipo
        Private Shared Function CodiceCategoria(ByVal tipo As String) As Integer
            Select Case tipo
                Case "L" : Return 2
                Case "M" : Return 3
                Case "R" : Return 5
                Case "E" : Return 4
            End Select
            ' Any other type gives 0, which Table_PR_Lib_Insert and PR_Importa take to mean "no
            ' category link".
            Return 0
        End Function

        Private Function LeggiPR(ByVal cur As cursore, ByVal flagDefault As Boolean) As Sytebex.Record_PR_Lib
            Dim rec As New Sytebex.Record_PR_Lib
            rec.Reset(flagDefault)
            rec.codice = CInt(cur("Codice").Valore)
            rec.tipo = Testo(cur, "Tipo")
            ' Descrizione_1 to Descrizione_5 go into descrizione(0) to descrizione(4). NULL
            ' columns keep the value Reset gave them.
            For i As Integer = 0 To 4
                If Not cur("Descrizione_" & (i + 1).ToString).IsNull Then rec.descrizione(i) = Testo(cur, "Descrizione_" & (i + 1).ToString)
            Next
            Return rec
        End Function

        ' Descrizione nella lingua corrente, altrimenti la prima presente
        Private Function DescrizionePR(ByVal rec As Sytebex.Record_PR_Lib) As String
            If rec.descrizione Is Nothing Then Return ""
            ' LinguaCorrenteIndice is 1-based. Both "" and the "@@@@@" value count as no text, and
            ' in that case the first usable description in array order is taken.
            Dim d As String = rec.descrizione(LinguaCorrenteIndice - 1)
            If d <> "" And d <> "@@@@@" Then Return d
            For Each d In rec.descrizione
                If d <> "" And d <> "@@@@@" Then Return d
            Next
            Return ""
        End Function

        Public Function Table_PR_Lib_Get(ByVal codice As Integer, ByVal flagDefault As Boolean, Optional ByVal tipo As String = "") As Sytebex.Record_PR_Lib
            Dim rec As New Sytebex.Record_PR_Lib
            rec.Reset(flagDefault)
            ' tipo is always sent as @p1 but is used only when not empty, where it restricts the
            ' match to that type.
            Dim cur As cursore = _dbSys.Query("SELECT * FROM PR_Lib WHERE Codice = @p0" & If(tipo <> "", " AND Tipo = @p1", ""), codice, tipo)
            ' A failed query or a missing code returns the Reset record, whose code PR_Esporta
            ' compares with 0.
            If cur Is Nothing Then Return rec
            If Not cur.Eof Then rec = LeggiPR(cur, flagDefault)
            cur.Chiudi()
            Return rec
        End Function

        '''<summary>Padri ("P") o figli ("F") di una voce, con il periodo del legame. Mai Nothing.</summary>
        Public Function Table_PR_Lib_GetPR_Parenti(ByVal codice As Integer, ByVal direzione As String, Optional ByVal p3 As Integer = 0, Optional ByVal p4 As String = "", Optional ByVal p5 As Boolean = False) As List(Of Sytebex.Record_PR_Parenti)
            Dim elenco As New List(Of Sytebex.Record_PR_Parenti)
            ' PR_Link stores the parent in Codice_1 and the child in Codice_2. For "P" the item is
            ' matched as the child and the other end is returned. Any other direction value
            ' behaves like "F".
            Dim altro As String = If(direzione = "P", "Codice_1", "Codice_2")
            Dim questo As String = If(direzione = "P", "Codice_2", "Codice_1")
            Dim cur As cursore = _dbSys.Query("SELECT l.*, k.Periodo FROM PR_Lib l, PR_Link k WHERE k." & questo & " = @p0 AND l.Codice = k." & altro, codice)
            If cur Is Nothing Then Return elenco
            While Not cur.Eof
                Dim p As New Sytebex.Record_PR_Parenti
                Dim rec As Sytebex.Record_PR_Lib = LeggiPR(cur, False)
                p.codice = rec.codice
                p.tipo = rec.tipo
                p.descrizione = DescrizionePR(rec)
                ' A NULL Periodo reads as 0.
                p.periodo = CShort(If(cur("Periodo").IsNull, 0, cur("Periodo").Valore))
                elenco.Add(p)
                cur.MoveNext()
            End While
            cur.Chiudi()
            Return elenco
        End Function

        Private Function NuovoCodicePR() As Integer
            ' Returns MAX + 1, which is 1 for an empty table, or -1 when the query fails. It is
            ' computed again for every insert.
            Dim v As Object = _dbSys.QueryScalar("SELECT MAX(Codice) FROM PR_Lib")
            If v Is Nothing Then Return -1
            Return If(v Is DBNull.Value, 0, CInt(v)) + 1
        End Function

        Private Function ScriviPR(ByVal rec As Sytebex.Record_PR_Lib) As Integer
            Dim d(4) As Object
            For i As Integer = 0 To 4
                ' Empty descriptions are written as Nothing instead of being passed to
                ' NullSeDefault.
                d(i) = If(rec.descrizione(i) = "", Nothing, NullSeDefault(rec.descrizione(i)))
            Next
            ' The update is tried first, and the item is inserted only if no row changed. The
            ' result is 1 for an update, otherwise the insert's result.
            If _dbSys.EseguiComando("UPDATE PR_Lib SET Tipo = @p0, Descrizione_1 = @p1, Descrizione_2 = @p2, Descrizione_3 = @p3, Descrizione_4 = @p4, Descrizione_5 = @p5 WHERE Codice = @p6", rec.tipo, d(0), d(1), d(2), d(3), d(4), rec.codice) > 0 Then Return 1
            Return _dbSys.EseguiComando("INSERT INTO PR_Lib (Codice, Tipo, Descrizione_1, Descrizione_2, Descrizione_3, Descrizione_4, Descrizione_5) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6)", rec.codice, rec.tipo, d(0), d(1), d(2), d(3), d(4))
        End Function

        Private Function ScriviLink(ByVal padre As Integer, ByVal figlio As Integer, ByVal periodo As Short) As Integer
            ' An existing parent-child pair counts as success without changing its Periodo, so the
            ' same link is never written twice.
            Dim n As Object = _dbSys.QueryScalar("SELECT COUNT(*) FROM PR_Link WHERE Codice_1 = @p0 AND Codice_2 = @p1", padre, figlio)
            If n Is Nothing Then Return -1
            If CInt(n) > 0 Then Return 1
            Return _dbSys.EseguiComando("INSERT INTO PR_Link (Codice_1, Codice_2, Periodo) VALUES (@p0, @p1, @p2)", padre, figlio, periodo)
        End Function

        Private Function ScriviLegami(ByVal codice As Integer, ByVal padri As List(Of Sytebex.Record_PR_Parenti), ByVal figli As List(Of Sytebex.Record_PR_Parenti)) As Boolean
            ' Parents are linked to the item, and the item is linked to its children. The first
            ' failure stops the loop, and earlier links are undone only by an enclosing
            ' transaction.
            For Each p As Sytebex.Record_PR_Parenti In padri
                If ScriviLink(p.codice, codice, p.periodo) <= 0 Then Return False
            Next
            For Each f As Sytebex.Record_PR_Parenti In figli
                If ScriviLink(codice, f.codice, f.periodo) <= 0 Then Return False
            Next
            Return True
        End Function

        ' Esegue op in transazione (se richiesta); op ritorna &gt;0 se riuscita
        Private Function InTransazione(ByVal flagTrans As Boolean, ByVal op As Func(Of Integer)) As Integer
            Try
                ' Without flagTrans, every write done by op stays in place even when op fails
                ' partway through.
                If flagTrans Then _dbSys.TransBegin(False)
                Dim res As Integer = op()
                If flagTrans Then
                    ' Commits only for a positive result; 0 or a negative value rolls back.
                    If res > 0 Then _dbSys.TransCommit() Else _dbSys.TransRollBack()
                End If
                Return res
            Catch ex As Exception
                Sytebex.FunzioniGen.ExceptionMessage(ex)
                If flagTrans Then _dbSys.TransRollBack()
                Return -1
            End Try
        End Function

        '''<summary>Nuova voce con i suoi legami; flagCategoria la lega anche alla categoria del suo tipo. Ritorna il nuovo codice</summary>
        Public Function Table_PR_Lib_Insert(ByVal rec As Sytebex.Record_PR_Lib, ByVal padri As List(Of Sytebex.Record_PR_Parenti), ByVal figli As List(Of Sytebex.Record_PR_Parenti), Optional ByVal flagTransazioneLoc As Boolean = False, Optional ByVal flagCategoria As Boolean = False) As Integer
            Return InTransazione(flagTransazioneLoc,
                Function()
                    ' Code, record, links and the optional category link are written in this
                    ' order. Any non-positive step makes the whole operation return -1.
                    rec.codice = NuovoCodicePR()
                    If rec.codice <= 0 OrElse ScriviPR(rec) <= 0 Then Return -1
                    If Not ScriviLegami(rec.codice, padri, figli) Then Return -1
                    If flagCategoria AndAlso CodiceCategoria(rec.tipo) > 0 AndAlso ScriviLink(CodiceCategoria(rec.tipo), rec.codice, 0) <= 0 Then Return -1
                    Return rec.codice
                End Function)
        End Function

        '''<summary>Aggiorna la voce e sostituisce tutti i suoi legami con padri e figli</summary>
        Public Function Table_PR_Lib_Update(ByVal rec As Sytebex.Record_PR_Lib, ByVal padri As List(Of Sytebex.Record_PR_Parenti), ByVal figli As List(Of Sytebex.Record_PR_Parenti), Optional ByVal flagTransazioneLoc As Boolean = False) As Integer
            Return InTransazione(flagTransazioneLoc,
                Function()
                    If ScriviPR(rec) <= 0 Then Return -1
                    ' Deleting zero links is fine, so only a negative result counts as failure
                    ' here. Every link where the item is parent or child is removed before the new
                    ' ones are written.
                    If _dbSys.EseguiComando("DELETE FROM PR_Link WHERE Codice_1 = @p0 OR Codice_2 = @p1", rec.codice, rec.codice) < 0 Then Return -1
                    If Not ScriviLegami(rec.codice, padri, figli) Then Return -1
                    Return 1
                End Function)
        End Function

        Public Function Table_PR_Lib_Delete(ByVal codice As Integer, Optional ByVal flagTransazioneLoc As Boolean = False) As Integer
            Return InTransazione(flagTransazioneLoc,
                Function()
                    If _dbSys.EseguiComando("DELETE FROM PR_Link WHERE Codice_1 = @p0 OR Codice_2 = @p1", codice, codice) < 0 Then Return -1
                    ' Links are deleted first, then the record. The result is the number of
                    ' deleted records, so a missing code gives 0, which triggers a rollback inside
                    ' a transaction.
                    Return _dbSys.EseguiComando("DELETE FROM PR_Lib WHERE Codice = @p0", codice)
                End Function)
        End Function

        '''<summary>Cambia il tipo della voce: perde padri e figli e passa nella categoria del nuovo tipo</summary>
        Public Function Table_PR_Lib_CambiaTipo(ByVal codice As Integer, ByVal nuovoTipo As String) As Integer
            Return InTransazione(True,
                Function()
                    ' Always runs in a transaction. The type update must touch a row, then every
                    ' link is dropped and the item is linked to the category node of its new type.
                    If _dbSys.EseguiComando("UPDATE PR_Lib SET Tipo = @p0 WHERE Codice = @p1", nuovoTipo, codice) <= 0 Then Return -1
                    If _dbSys.EseguiComando("DELETE FROM PR_Link WHERE Codice_1 = @p0 OR Codice_2 = @p1", codice, codice) < 0 Then Return -1
                    Return ScriviLink(CodiceCategoria(nuovoTipo), codice, 0)
                End Function)
        End Function

        '''<summary>
        ''' Importa voci e legami da un file o da un archivio: i codici in ingresso valgono solo nel file.
        ''' Una voce dello stesso tipo e descrizione già presente viene riusata, le altre sono inserite
        ''' nella categoria del loro tipo. Ritorna il numero di voci, &lt;=0 in caso di errore.
        '''</summary>
        Public Function PR_Importa(ByVal elencoLib As List(Of Sytebex.Record_PR_Lib), ByVal elencoLink As List(Of Sytebex.Record_PR_Link)) As Integer
            ' An empty or missing list returns 0 without opening a transaction.
            If elencoLib Is Nothing OrElse elencoLib.Count = 0 Then Return 0
            Return InTransazione(True,
                Function()
                    ' Maps each code in the file to the code it has in the database, so the links
                    ' can be rewritten.
                    Dim nuoviCodici As New Dictionary(Of Integer, Integer)
                    For Each rec As Sytebex.Record_PR_Lib In elencoLib
                        Dim esistente As Object = Nothing
                        ' Only the first usable description, in language order, is compared. It is
                        ' checked against the column of the same language, within the same type.
                        For i As Integer = 0 To 4
                            If rec.descrizione(i) <> "" And rec.descrizione(i) <> "@@@@@" Then
                                esistente = _dbSys.QueryScalar("SELECT Codice FROM PR_Lib WHERE Tipo = @p0 AND Descrizione_" & (i + 1).ToString & " = @p1", rec.tipo, rec.descrizione(i))
                                Exit For
                            End If
                        Next
                        If esistente IsNot Nothing AndAlso esistente IsNot DBNull.Value Then
                            ' For example, a file item with code 7 that matches existing item 120
                            ' maps 7 to 120, so its links attach to 120.
                            nuoviCodici(rec.codice) = CInt(esistente)
                        Else
                            Dim nuovo As Sytebex.Record_PR_Lib = rec
                            nuovo.codice = NuovoCodicePR()
                            If nuovo.codice <= 0 OrElse ScriviPR(nuovo) <= 0 Then Return -1
                            ' New items get a link to their type's category node. Types without a
                            ' category node are left unlinked.
                            If CodiceCategoria(nuovo.tipo) > 0 AndAlso ScriviLink(CodiceCategoria(nuovo.tipo), nuovo.codice, 0) <= 0 Then Return -1
                            nuoviCodici(rec.codice) = nuovo.codice
                        End If
                    Next
                    For Each link As Sytebex.Record_PR_Link In elencoLink
                        ' A link is written only when both of its ends appear among the file's
                        ' items; links to codes outside elencoLib are skipped. Links already
                        ' present are kept as they are.
                        If nuoviCodici.ContainsKey(link.codicePadre) AndAlso nuoviCodici.ContainsKey(link.codiceFiglio) Then
                            If ScriviLink(nuoviCodici(link.codicePadre), nuoviCodici(link.codiceFiglio), link.periodo) <= 0 Then Return -1
                        End If
                    Next
                    ' The count includes items that were reused rather than inserted.
                    Return elencoLib.Count
                End Function)
        End Function

        '''<summary>Esporta la voce codice con tutto ciò che comprende (legami compresi). Ritorna il numero di voci, -1 se errore</summary>
        Public Function PR_Esporta(ByVal codice As Integer, ByVal elencoLib As List(Of Sytebex.Record_PR_Lib), ByVal elencoLink As List(Of Sytebex.Record_PR_Link), Optional ByVal livello As Integer = 0, Optional ByVal tipoRadice As String = "") As Integer
            Try
                ' tipoRadice filters only the first call, because recursive calls pass no type.
                Dim rec As Sytebex.Record_PR_Lib = Table_PR_Lib_Get(codice, True, tipoRadice)
                If rec.codice = 0 Then Return 0
                ' An item already exported is not walked again, so shared children and loops stop
                ' here, though the link leading to the item has still been added.
                If elencoLib.Any(Function(r) r.codice = codice) Then Return elencoLib.Count
                elencoLib.Add(rec)
                For Each figlio As Sytebex.Record_PR_Parenti In Table_PR_Lib_GetPR_Parenti(codice, "F")
                    Dim link As New Sytebex.Record_PR_Link
                    link.codicePadre = codice
                    link.codiceFiglio = figlio.codice
                    link.periodo = figlio.periodo
                    elencoLink.Add(link)
                    ' Depth-first: each link is recorded before its child is exported. A child
                    ' that is not found returns 0, and the walk goes on.
                    If PR_Esporta(figlio.codice, elencoLib, elencoLink, livello + 1) < 0 Then Return -1
                Next
                Return elencoLib.Count
            Catch ex As Exception
                Sytebex.FunzioniGen.ExceptionMessage(ex)
                Return -1
            End Try
        End Function

        '''<summary>Rischi (figli di tipo R) della mansione PR codiceMansione</summary>
        Public Function getRischiMansione(ByVal codiceMansione As Integer, Optional ByVal livello As Integer = 0) As List(Of Sytebex.Record_Rischi)
            Dim elenco As New List(Of Sytebex.Record_Rischi)
            For Each figlio As Sytebex.Record_PR_Parenti In Table_PR_Lib_GetPR_Parenti(codiceMansione, "F")
                ' Only direct children of type R count, and only their description is filled in.
                If figlio.tipo = "R" Then
                    Dim r As New Sytebex.Record_Rischi
                    r.Reset(True)
                    r.rischio = figlio.descrizione
                    elenco.Add(r)
                End If
            Next
            Return elenco
        End Function

        '''<summary>Esami (figli di tipo E delle voci R con la stessa descrizione) con il periodo più breve</summary>
        Public Function getProtocolloRischi(ByVal elencoRischi As List(Of Sytebex.Record_Rischi)) As List(Of Sytebex.Record_Protocollo)
            Dim elenco As New List(Of Sytebex.Record_Protocollo)
            For Each rischio As Sytebex.Record_Rischi In elencoRischi
                If rischio.rischio = "" Or rischio.rischio = "@@@@@" Then Continue For
                ' Every R item with this description in any language column is used, so same-named
                ' risks in separate entries add up.
                Dim cur As cursore = _dbSys.Query("SELECT Codice FROM PR_Lib WHERE Tipo = 'R' AND (Descrizione_1 = @p0 OR Descrizione_2 = @p1 OR Descrizione_3 = @p2 OR Descrizione_4 = @p3 OR Descrizione_5 = @p4)", rischio.rischio, rischio.rischio, rischio.rischio, rischio.rischio, rischio.rischio)
                Dim codiciR As New List(Of Integer)
                While cur IsNot Nothing AndAlso Not cur.Eof
                    codiciR.Add(CInt(cur("Codice").Valore))
                    cur.MoveNext()
                End While
                If cur IsNot Nothing Then cur.Chiudi()
                For Each codiceR As Integer In codiciR
                    For Each esame As Sytebex.Record_PR_Parenti In Table_PR_Lib_GetPR_Parenti(codiceR, "F")
                        If esame.tipo <> "E" Then Continue For
                        ' Exams are keyed by code. The first one found adds an entry, and later
                        ' ones only lower its periodo: 12 followed by 6 keeps 6.
                        Dim i As Integer = elenco.FindIndex(Function(p) p.codice = esame.codice)
                        If i < 0 Then
                            Dim p As New Sytebex.Record_Protocollo
                            p.codice = esame.codice
                            p.descrizione = esame.descrizione
                            p.periodo = esame.periodo
                            elenco.Add(p)
                        ElseIf esame.periodo < elenco(i).periodo Then
                            ' The entry is read, changed and stored back, so the list itself holds
                            ' the new periodo.
                            Dim p As Sytebex.Record_Protocollo = elenco(i)
                            p.periodo = esame.periodo
                            elenco(i) = p
                        End If
                    Next
                Next
            Next
            Return elenco
        End Function

        '''<summary>Protocollo sanitario (rischi, 12 esami e periodi) di ogni mansione della libreria PR</summary>
        Public Function getProtocolliMansione() As List(Of Sytebex.FunzioniLoc.ProtocolloMansione)
            Dim elenco As New List(Of Sytebex.FunzioniLoc.ProtocolloMansione)
            ' Mansions are the M-type children of the M category node.
            For Each mansione As Sytebex.Record_PR_Parenti In Table_PR_Lib_GetPR_Parenti(CodiceCategoria("M"), "F")
                If mansione.tipo <> "M" Then Continue For
                Dim p As New Sytebex.FunzioniLoc.ProtocolloMansione
                p.Reset(True)
                p.codice = mansione.codice
                p.mansione = mansione.descrizione
                Dim rischi As List(Of Sytebex.Record_Rischi) = getRischiMansione(mansione.codice)
                For Each r As Sytebex.Record_Rischi In rischi
                    p.elencoRischi.Add(r.rischio)
                Next
                Dim esami As List(Of Sytebex.Record_Protocollo) = getProtocolloRischi(rischi)
                ' At most 12 exams are kept, in the order getProtocolloRischi found them; the rest
                ' are dropped.
                For i As Integer = 0 To Math.Min(esami.Count, 12) - 1
                    p.esami(i) = esami(i).descrizione
                    p.periodi(i) = esami(i).periodo
                Next
                elenco.Add(p)
            Next
            Return elenco
        End Function

#End Region

    End Class

End Namespace
