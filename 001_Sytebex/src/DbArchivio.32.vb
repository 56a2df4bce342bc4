' Reads and writes rows of the risk, worker visit-exam and print tables through the shared _db
' connection, and every statement is scoped to the current archive by _indiceArchivio. Inserts
' build one positional VALUES list by string concatenation, writing SQL Null, or 'N' for the risk
' flags, wherever a field holds the "@@@@@" text marker, -99.99 or the 1/1/1900 date. When
' flagTransazioneLoc is True, each write method opens its own transaction and commits or rolls it
' back. List-level methods call the single-row ones with False, so the outer transaction covers
' every row. Reads first reset a record to defaults and then copy only the non-null columns over
' it.
Imports System.Data.OleDb
Imports Librering

Partial Public Class DbArchivio

#Region "Routine archivio rischi"
    ''' <summary>
    ''' Returns the progressive number given to the new row, or -1 on any failure. The number is
    ''' always recomputed here from the table, so any progressivo the caller set beforehand is
    ''' replaced.
    ''' </summary>
    Private Function Table_Rischi_Insert(actRecord As Record_Rischi, Optional flagTransazioneLoc As Boolean = False) As Integer

        Dim sSQL As String
        Dim vTmp As Object
        Dim ret As Integer
        Dim flagTrans As Boolean = False
        Dim i As Integer

        Try

            ' Next progressive is per (archive, tipo, codice): if the highest existing value is 3
            ' the new row gets 4, and if no row matches the aggregate yields DBNull and the row
            ' gets 1.
            sSQL = "SELECT Max(Progressivo) FROM a_Rischi"
            sSQL = sSQL & " WHERE Archivio = " & _indiceArchivio.ToString
            sSQL = sSQL & " AND Tipo = '" & FunzioniGen.TogliApici(actRecord.tipo) & "'"
            sSQL = sSQL & " AND Codice = " & actRecord.codice.ToString


            ' This lookup runs before any local transaction is opened, so it is not covered by the
            ' rollback below.
            vTmp = _db.QueryScalar(sSQL)
            If vTmp Is DBNull.Value Or vTmp Is Nothing Then
                actRecord.progressivo = 1
            Else
                actRecord.progressivo = CInt(vTmp) + 1
            End If

            ' The INSERT has no column list, so the order of the appends below must match the
            ' column order of a_Rischi exactly: 4 keys, 6 risk fields, 12 groups of 7 fields,
            ' comments and 5 flags, 100 values in all.
            sSQL = "INSERT INTO a_Rischi VALUES ("
            sSQL = sSQL & _indiceArchivio.ToString & ","
            sSQL = sSQL & "'" & FunzioniGen.TogliApici(actRecord.tipo) & "',"
            sSQL = sSQL & actRecord.codice.ToString & ","
            sSQL = sSQL & actRecord.progressivo.ToString & ","

            ' Text fields equal to the "@@@@@" marker are stored as Null; other text goes through
            ' TogliApici before being placed inside single quotes.
            If actRecord.rischio = "@@@@@" Then
                sSQL = sSQL & "Null,"
            Else
                sSQL = sSQL & "'" & FunzioniGen.TogliApici(actRecord.rischio) & "',"
            End If
            ' For numbers the Null marker is -99.99, and the value is passed through
            ' ScriviDecimale rather than written with ToString alone.
            If actRecord.misura = -99.99 Then
                sSQL = sSQL & "Null,"
            Else
                sSQL = sSQL & _db.ScriviDecimale(actRecord.misura.ToString) & ","
            End If
            If actRecord.um = "@@@@@" Then
                sSQL = sSQL & "Null,"
            Else
                sSQL = sSQL & "'" & FunzioniGen.TogliApici(actRecord.um) & "',"
            End If

            If actRecord.stima = "@@@@@" Then
                sSQL = sSQL & "Null,"
            Else
                sSQL = sSQL & "'" & FunzioniGen.TogliApici(actRecord.stima) & "',"
            End If

            ' For dates the Null marker is 1/1/1900, and ScriviData formats the literal.
            If actRecord.data = #1/1/1900# Then
                sSQL = sSQL & "Null,"
            Else
                sSQL = sSQL & _db.ScriviData(actRecord.data.ToString) & ","
            End If

            If actRecord.tipoAgente = "@@@@@" Then
                sSQL = sSQL & "Null,"
            Else
                sSQL = sSQL & "'" & FunzioniGen.TogliApici(actRecord.tipoAgente) & "',"
            End If

            ' Indexes 0 to 11 give twelve groups, each written in the fixed order nCas, qtaAnno,
            ' umN, metodo, tempo, inizio, fine; every array must hold at least 12 elements or the
            ' loop throws.
            For i = 0 To 11
                If actRecord.nCas(i) = "@@@@@" Then
                    sSQL = sSQL & "Null,"
                Else
                    sSQL = sSQL & "'" & FunzioniGen.TogliApici(actRecord.nCas(i)) & "',"
                End If
                If actRecord.qtaAnno(i) = -99.99 Then
                    sSQL = sSQL & "Null,"
                Else
                    sSQL = sSQL & _db.ScriviDecimale(actRecord.qtaAnno(i).ToString) & ","
                End If
                If actRecord.umN(i) = "@@@@@" Then
                    sSQL = sSQL & "Null,"
                Else
                    sSQL = sSQL & "'" & FunzioniGen.TogliApici(actRecord.umN(i)) & "',"
                End If
                If actRecord.metodo(i) = "@@@@@" Then
                    sSQL = sSQL & "Null,"
                Else
                    sSQL = sSQL & "'" & FunzioniGen.TogliApici(actRecord.metodo(i)) & "',"
                End If
                If actRecord.tempo(i) = "@@@@@" Then
                    sSQL = sSQL & "Null,"
                Else
                    sSQL = sSQL & "'" & FunzioniGen.TogliApici(actRecord.tempo(i)) & "',"
                End If

                If actRecord.inizio(i) = #1/1/1900# Then
                    sSQL = sSQL & "Null,"
                Else
                    sSQL = sSQL & _db.ScriviData(actRecord.inizio(i).ToString) & ","
                End If

                If actRecord.fine(i) = #1/1/1900# Then
                    sSQL = sSQL & "Null,"
                Else
                    sSQL = sSQL & _db.ScriviData(actRecord.fine(i).ToString) & ","
                End If

            Next

            If actRecord.commenti = "@@@@@" Then
                sSQL = sSQL & "Null,"
            Else
                sSQL = sSQL & "'" & FunzioniGen.TogliApici(actRecord.commenti) & "',"
            End If

            ' Unlike the other fields, the flag fields never become Null: the marker is stored as
            ' 'N'.
            If actRecord.isCancerogeno = "@@@@@" Then
                sSQL = sSQL & "'N',"
            Else
                sSQL = sSQL & "'" & FunzioniGen.TogliApici(actRecord.isCancerogeno) & "',"
            End If

            If actRecord.isChimico = "@@@@@" Then
                sSQL = sSQL & "'N',"
            Else
                sSQL = sSQL & "'" & FunzioniGen.TogliApici(actRecord.isChimico) & "',"
            End If

            If actRecord.isPosturale = "@@@@@" Then
                sSQL = sSQL & "'N',"
            Else
                sSQL = sSQL & "'" & FunzioniGen.TogliApici(actRecord.isPosturale) & "',"
            End If

            If actRecord.isMutageno = "@@@@@" Then
                sSQL = sSQL & "'N',"
            Else
                sSQL = sSQL & "'" & FunzioniGen.TogliApici(actRecord.isMutageno) & "',"
            End If

            If actRecord.isBiologico = "@@@@@" Then
                ' The last value closes the list with ")" instead of a trailing comma, so adding a
                ' column means moving this closing bracket.
                sSQL = sSQL & "'N')"
            Else
                sSQL = sSQL & "'" & FunzioniGen.TogliApici(actRecord.isBiologico) & "')"
            End If

            ' The transaction starts only after the statement is fully built, so an exception
            ' while building needs no rollback.
            If flagTransazioneLoc Then
                _db.TransBegin(False)
                flagTrans = True
            End If


            ' A result of zero or less counts as failure, so an insert that affects no row returns
            ' -1.
            If _db.EseguiComando(sSQL) <= 0 Then
                If flagTransazioneLoc And flagTrans Then
                    _db.TransRollBack()
                    flagTrans = False
                End If
                Return -1
            End If

            If flagTransazioneLoc And flagTrans Then
                _db.TransCommit()
                flagTrans = False
            End If

            ' The caller receives the progressive computed above, not a row count.
            Return actRecord.progressivo

        Catch ex As Exception
            ' ExceptionMessage is called with the exception, then the local transaction, if one
            ' was opened, is rolled back.
            FunzioniGen.ExceptionMessage(ex)
            If flagTransazioneLoc And flagTrans Then _db.TransRollBack()
            Return -1
        End Try


    End Function
    ''' <summary>
    ''' Builds the full list of risk records for one tipo and codice by reading their progressive
    ''' numbers and loading each record through Table_Rischi_Get. Rows come back in whatever order
    ''' the query returns them, since there is no ORDER BY.
    ''' </summary>
    Private Function Table_Rischi_Elenco_Get(tipo As String, codice As Integer, flagDefault As Boolean) As List(Of Record_Rischi)
        Dim elenco As New List(Of Record_Rischi)
        Dim risc As Record_Rischi
        Dim i As Integer
        Dim myC As DataAccess.cursore
        Dim sSQL As String

        Try

            elenco.Clear()

            ' Only the key column is read here; every other field is loaded by the per-row call,
            ' which costs one more query for each row.
            sSQL = "SELECT Progressivo FROM a_Rischi"
            sSQL = sSQL & " WHERE Archivio = " & _indiceArchivio.ToString
            sSQL = sSQL & " AND Tipo = '" & FunzioniGen.TogliApici(tipo) & "'"
            sSQL = sSQL & " AND Codice = " & codice.ToString

            myC = _db.Query(sSQL)

            ' The cursor stays open while Table_Rischi_Get runs its own query, so the connection
            ' must allow a second query while this one is still being read.
            While Not myC.Eof

                If Not myC.Campi("Progressivo").IsNull Then

                    risc = New Record_Rischi
                    i = CInt(myC.Campi("Progressivo").Valore)

                    ' Table_Rischi_Get receives the raw tipo and does its own quoting.
                    risc = Table_Rischi_Get(tipo, codice, i, flagDefault)
                    elenco.Add(risc)

                End If

                myC.MoveNext()
            End While
            myC.Chiudi()

            Return elenco

        Catch ex As Exception
            ' On any error the caller gets an empty list, so an empty result can mean either no
            ' rows or a failure.
            FunzioniGen.ExceptionMessage(ex)
            elenco.Clear()
            Return elenco

        End Try

    End Function
    ''' <summary>
    ''' Replaces the whole risk list of one tipo and codice: it calls Table_Rischi_Delete with
    ''' progressive 0, then inserts every element in order. It returns 1 on success and -1 on
    ''' failure.
    ''' </summary>
    Private Function Table_Rischi_Elenco_Insert(tipo As String, codice As Integer, elenco As List(Of Record_Rischi), Optional flagTransazioneLoc As Boolean = False) As Integer
        Dim ret As Integer = 0
        Dim flagTrans As Boolean = False
        Dim recRischio As Record_Rischi
        Dim i As Integer

        Try

            ' A single transaction opened here wraps the delete and all inserts; without
            ' flagTransazioneLoc a failure part way through leaves the rows already written in
            ' place.
            If flagTransazioneLoc Then
                _db.TransBegin(False)
                flagTrans = True
            End If

            ' The delete must return exactly 1; any other value aborts before anything is
            ' inserted.
            If Table_Rischi_Delete(tipo, codice, 0, False) <> 1 Then
                If flagTransazioneLoc And flagTrans Then
                    _db.TransRollBack()
                    flagTrans = False
                End If
                Return -1
            End If

            ' An empty list still runs the delete and returns 1.
            For Each recRischio In elenco
                i += 1
                recRischio.tipo = tipo
                recRischio.codice = codice
                ' Numbering here runs 1 to n, but Table_Rischi_Insert recomputes progressivo from
                ' Max+1 anyway, so the stored number depends on what rows the delete left.
                recRischio.progressivo = i

                ' Each insert is called with False so it joins the transaction opened above
                ' instead of opening a nested one.
                If Table_Rischi_Insert(recRischio, False) <= 0 Then
                    recRischio.codice = codice
                    If flagTransazioneLoc And flagTrans Then
                        _db.TransRollBack()
                        flagTrans = False
                    End If
                    Return -1

                End If
            Next

            If flagTransazioneLoc And flagTrans Then
                _db.TransCommit()
                flagTrans = False
            End If

            ' Success is reported as 1, not as the number of rows inserted.
            Return 1
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
            If flagTransazioneLoc And flagTrans Then _db.TransRollBack()
            Return -1
        End Try

    End Function
#End Region

#Region "Routine archivio tabellato lavoratori"
    ''' <summary>
    ''' Loads one exam row for a visit and exam code. If no row exists, the result is the record as
    ''' reset for codEsame, with visita set to the requested visit.
    ''' </summary>
    Private Function Table_VisiteEsami_Get(visita As Integer, codEsame As Integer, flagDefault As Boolean) As Record_Lav_Visite_Esami
        Dim myRecord As New Record_Lav_Visite_Esami
        Dim myC As DataAccess.cursore
        Dim sSql As String
        Dim i As Integer
        Dim valoreString As String

        Try
            ' Reset receives codEsame, so the defaults can depend on the exam code before any
            ' column is read.
            myRecord.Reset(flagDefault, codEsame)

            sSql = "SELECT * FROM a_Lav_Visite_Esami"
            sSql = sSql & " WHERE Archivio = " & _indiceArchivio.ToString
            sSql = sSql & " AND Visita = " & visita.ToString
            sSql = sSql & " AND CodEsame = " & codEsame.ToString

            myC = _db.Query(sSql)

            If Not myC.Eof Then

                If Not myC.Campi("Visita").IsNull Then myRecord.visita = CInt(myC.Campi("Visita").Valore)
                If Not myC.Campi("CodEsame").IsNull Then myRecord.codEsame = CInt(myC.Campi("CodEsame").Valore)
                If Not myC.Campi("Stato").IsNull Then myRecord.stato = CShort(myC.Campi("Stato").Valore)
                If Not myC.Campi("Sel").IsNull Then myRecord.sel = CStr(myC.Campi("Sel").Valore).ToString

                ' Columns D_1 to D_100 map to campo(0) to campo(99); null columns keep the value
                ' set by Reset.
                For i = 1 To 100
                    If Not myC.Campi("D_" & i.ToString).IsNull Then myRecord.campo(i - 1) = CStr(myC.Campi("D_" & i.ToString).Valore).ToString
                Next

                If Not myC.Campi("StatoComp").IsNull Then myRecord.statoComp = CStr(myC.Campi("StatoComp").Valore).ToString
                If Not myC.Campi("Commenti").IsNull Then myRecord.commenti = CStr(myC.Campi("Commenti").Valore).ToString

            Else
                ' With no matching row the record still carries the requested visit, so a caller
                ' can insert it directly.
                myRecord.visita = visita

            End If
            myC.Chiudi()

            Return myRecord
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
            ' On error the record is reset again, discarding any fields already copied from the
            ' row.
            myRecord.Reset(flagDefault, codEsame)
            Return myRecord

        End Try

    End Function
    ''' <summary>
    ''' Inserts one exam row and returns its codEsame on success or -1 on failure. Nothing here
    ''' checks whether the row already exists.
    ''' </summary>
    Private Function Table_VisiteEsami_Insert(actRecord As Record_Lav_Visite_Esami, Optional flagTransazioneLoc As Boolean = False) As Integer
        Dim sSql As String
        Dim ret As Integer
        Dim flagTrans As Boolean = False
        Dim i As Integer

        Try

            ' Positional INSERT: Archivio, Visita, CodEsame, Stato, Sel, D_1 to D_100, StatoComp,
            ' Commenti, 106 values in that order.
            sSql = "INSERT INTO a_Lav_Visite_Esami VALUES ("
            sSql = sSql & _indiceArchivio.ToString & ","
            sSql = sSql & actRecord.visita.ToString & ","
            sSql = sSql & actRecord.codEsame.ToString & ","
            ' Stato is written as a bare number and has no Null marker.
            sSql = sSql & actRecord.stato.ToString & ","

            If actRecord.sel = "@@@@@" Then
                sSql = sSql & "Null,"
            Else
                sSql = sSql & "'" & FunzioniGen.TogliApici(actRecord.sel) & "',"
            End If

            ' campo must hold at least 100 elements; each "@@@@@" entry becomes Null.
            For i = 0 To 99
                If actRecord.campo(i) = "@@@@@" Then
                    sSql = sSql & "Null,"
                Else
                    sSql = sSql & "'" & FunzioniGen.TogliApici(actRecord.campo(i)) & "',"
                End If
            Next

            If actRecord.statoComp = "@@@@@" Then
                sSql = sSql & "Null,"
            Else
                sSql = sSql & "'" & FunzioniGen.TogliApici(actRecord.statoComp) & "',"
            End If

            If actRecord.commenti = "@@@@@" Then
                ' Commenti is the last column, so its value closes the VALUES list.
                sSql = sSql & "Null)"
            Else
                sSql = sSql & "'" & FunzioniGen.TogliApici(actRecord.commenti) & "')"
            End If

            If flagTransazioneLoc Then
                _db.TransBegin(False)
                flagTrans = True
            End If

            If _db.EseguiComando(sSql) <= 0 Then
                If flagTransazioneLoc And flagTrans Then
                    _db.TransRollBack()
                    flagTrans = False
                End If
                Return -1
            End If
            If flagTransazioneLoc And flagTrans Then
                _db.TransCommit()
                flagTrans = False
            End If
            ' The exam code is returned because the row has no generated key of its own.
            Return actRecord.codEsame


        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
            If flagTransazioneLoc And flagTrans Then _db.TransRollBack()
            Return -1
        End Try

    End Function
#End Region

#Region "STAMPE"
    ''' <summary>
    ''' Loads a print header by ID together with its detail rows in elencoRighe. Details are read
    ''' only when the header exists, so an unknown ID returns a record with default values only.
    ''' </summary>
    Friend Function Table_Stampa_Get(codice As Integer, flagDefault As Boolean) As FunzioniLoc.Record_Stampa_Tes
        Dim myRecord As New FunzioniLoc.Record_Stampa_Tes
        Dim rigaRecord As New FunzioniLoc.Record_Stampa_Det
        Dim myC As DataAccess.cursore
        Dim sSql As String
        Dim flagTrovatoTes As Boolean = False

        Dim i As Integer, j As Integer, k As Integer

        Try
            ' The reset record is what the caller gets for a missing ID or after an error.
            myRecord.Reset(flagDefault)

            sSql = "SELECT * FROM a_StampaTes"
            sSql = sSql & " WHERE Archivio = " & _indiceArchivio.ToString
            sSql = sSql & " AND ID = " & codice.ToString

            myC = _db.Query(sSql)

            If Not myC.Eof Then

                flagTrovatoTes = True

                If Not myC.Campi("ID").IsNull Then myRecord.ID = CInt(myC.Campi("ID").Valore)
                If Not myC.Campi("Titolo").IsNull Then myRecord.titolo = CStr(myC.Campi("Titolo").Valore).ToString
                If Not myC.Campi("Commenti").IsNull Then myRecord.commenti = CStr(myC.Campi("Commenti").Valore).ToString

                ' Columns Testo1 to Testo25 and Ore1 to Ore25 fill testo(0..24) and ore(0..24).
                For i = 1 To 25
                    If Not myC.Campi("Testo" & i.ToString).IsNull Then myRecord.testo(i - 1) = CStr(myC.Campi("Testo" & i.ToString).Valore).ToString

                    If Not myC.Campi("Ore" & i.ToString).IsNull Then myRecord.ore(i - 1) = CStr(myC.Campi("Ore" & i.ToString).Valore).ToString
                Next

                ' DocKey_1 to DocKey_10 fill docKey(0..9).
                For j = 1 To 10
                    If Not myC.Campi("DocKey_" & j.ToString).IsNull Then myRecord.docKey(j - 1) = CStr(myC.Campi("DocKey_" & j.ToString).Valore).ToString
                Next

            End If

            myC.Chiudi()

            ' The detail query filters on the header ID passed in, not on the value read into
            ' myRecord.ID.
            If flagTrovatoTes Then
                sSql = "SELECT * FROM a_StampaDet"
                sSql = sSql & " WHERE Archivio = " & _indiceArchivio.ToString
                sSql = sSql & " AND testata = " & codice.ToString

                myC = _db.Query(sSql)

                While Not myC.Eof
                    ' The detail record is reset before each row so that values from the previous
                    ' row do not carry over into null columns.
                    rigaRecord.Reset(flagDefault)
                    If Not myC.Campi("Testata").IsNull Then rigaRecord.testataID = CInt(myC.Campi("Testata").Valore)
                    If Not myC.Campi("Riga").IsNull Then rigaRecord.riga = CInt(myC.Campi("Riga").Valore)
                    If Not myC.Campi("Gruppo").IsNull Then rigaRecord.gruppo = CInt(myC.Campi("Gruppo").Valore)
                    If Not myC.Campi("Tipo").IsNull Then rigaRecord.tipo = CStr(myC.Campi("Tipo").Valore).ToString
                    If Not myC.Campi("Tipo2").IsNull Then rigaRecord.tipo2 = CStr(myC.Campi("Tipo2").Valore).ToString
                    If Not myC.Campi("Tipo3").IsNull Then rigaRecord.tipo3 = CStr(myC.Campi("Tipo3").Valore).ToString
                    If Not myC.Campi("Descrizione").IsNull Then rigaRecord.descrizione = CStr(myC.Campi("Descrizione").Valore).ToString

                    ' Detail rows have 30 hour columns, Ore1 to Ore30, unlike the 25 in the
                    ' header.
                    For k = 1 To 30
                        If Not myC.Campi("Ore" & k.ToString).IsNull Then rigaRecord.ore(k - 1) = CStr(myC.Campi("Ore" & k.ToString).Valore).ToString
                    Next

                    myRecord.elencoRighe.Add(rigaRecord)

                    myC.MoveNext()

                End While


                myC.Chiudi()
            End If


            Return myRecord
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
            myRecord.Reset(flagDefault)
            Return myRecord

        End Try

    End Function
    ''' <summary>
    ''' Inserts a print header and all its detail rows under a newly generated ID and returns that
    ''' ID, or -1 on failure.
    ''' </summary>
    Friend Function Table_Stampa_Insert(actRecord As FunzioniLoc.Record_Stampa_Tes, Optional flagTransazioneLoc As Boolean = False) As Integer
        Dim sSql As String
        Dim ret As Integer
        Dim flagTrans As Boolean = False
        Dim i As Integer, j As Integer, k As Integer


        Try

            ' The ID comes from GetNewCodice before any local transaction is opened; a negative
            ' result aborts without writing anything.
            actRecord.ID = GetNewCodice("a_StampaTes")
            If actRecord.ID < 0 Then Return -1

            ' docKey(3) is always overwritten with the new ID in text form, whatever the caller
            ' put there.
            actRecord.docKey(3) = actRecord.ID.ToString
            ' Header values in order: Archivio, ID, Titolo, Testo 1 to 25, Commenti, Ore 1 to 25,
            ' DocKey 1 to 10, 64 in all; this must match the a_StampaTes column order.
            sSql = "INSERT INTO a_StampaTes VALUES ("
            sSql = sSql & _indiceArchivio.ToString & ","
            sSql = sSql & actRecord.ID.ToString & ","
            If actRecord.titolo = "@@@@@" Then
                sSql = sSql & "Null,"
            Else
                sSql = sSql & "'" & FunzioniGen.TogliApici(actRecord.titolo) & "',"
            End If

            For i = 0 To 24
                If actRecord.testo(i) = "@@@@@" Then
                    sSql = sSql & "Null,"
                Else
                    sSql = sSql & "'" & FunzioniGen.TogliApici(actRecord.testo(i)) & "',"
                End If
            Next

            If actRecord.commenti = "@@@@@" Then
                sSql = sSql & "Null,"
            Else
                sSql = sSql & "'" & FunzioniGen.TogliApici(actRecord.commenti) & "',"
            End If

            ' The header writes 25 hour values, indexes 0 to 24.
            For j = 0 To 24

                If actRecord.ore(j) = "@@@@@" Then
                    sSql = sSql & "Null,"
                Else
                    sSql = sSql & "'" & FunzioniGen.TogliApici(actRecord.ore(j)) & "',"
                End If
            Next

            ' Only docKey(0) to docKey(8) are written in this loop, because docKey(9) must close
            ' the list with ")".
            For k = 0 To 8

                If actRecord.docKey(k) = "@@@@@" Then
                    sSql = sSql & "Null,"
                Else
                    sSql = sSql & "'" & FunzioniGen.TogliApici(actRecord.docKey(k)) & "',"
                End If

            Next

            If actRecord.docKey(9) = "@@@@@" Then
                sSql = sSql & "Null)"
            Else
                sSql = sSql & "'" & FunzioniGen.TogliApici(actRecord.docKey(9)) & "')"
            End If

            ' One transaction covers the header and every detail row, but only when
            ' flagTransazioneLoc is True.
            If flagTransazioneLoc Then
                _db.TransBegin(False)
                flagTrans = True

            End If

            ' Zero affected rows counts as failure for the header insert.
            If _db.EseguiComando(sSql) <= 0 Then
                If flagTransazioneLoc And flagTrans Then
                    _db.TransRollBack()
                    flagTrans = False
                End If

                Return -1
            End If



            ' Each detail row is stamped with the new header ID before it is written, so the
            ' caller's testataID values are ignored.
            For Each rigaR As FunzioniLoc.Record_Stampa_Det In actRecord.elencoRighe
                rigaR.testataID = actRecord.ID
                sSql = "INSERT INTO a_StampaDet VALUES ("
                sSql = sSql & _indiceArchivio.ToString & ","
                sSql = sSql & rigaR.testataID.ToString & ","
                sSql = sSql & rigaR.riga.ToString & ","
                sSql = sSql & rigaR.gruppo.ToString & ","

                If rigaR.tipo = "@@@@@" Then
                    sSql = sSql & "Null,"
                Else
                    sSql = sSql & "'" & FunzioniGen.TogliApici(rigaR.tipo) & "',"
                End If

                If rigaR.tipo2 = "@@@@@" Then
                    sSql = sSql & "Null,"
                Else
                    sSql = sSql & "'" & FunzioniGen.TogliApici(rigaR.tipo2) & "',"
                End If

                If rigaR.tipo3 = "@@@@@" Then
                    sSql = sSql & "Null,"
                Else
                    sSql = sSql & "'" & FunzioniGen.TogliApici(rigaR.tipo3) & "',"
                End If



                If rigaR.descrizione = "@@@@@" Then
                    sSql = sSql & "Null,"
                Else
                    sSql = sSql & "'" & FunzioniGen.TogliApici(rigaR.descrizione) & "',"
                End If


                ' Detail rows write 30 hour values; indexes 0 to 28 end with a comma and ore(29)
                ' closes the list.
                For k = 0 To 28

                    If rigaR.ore(k) = "@@@@@" Then
                        sSql = sSql & "Null,"
                    Else
                        sSql = sSql & "'" & FunzioniGen.TogliApici(rigaR.ore(k)) & "',"
                    End If
                Next

                If rigaR.ore(29) = "@@@@@" Then
                    sSql = sSql & "Null)"
                Else
                    sSql = sSql & "'" & FunzioniGen.TogliApici(rigaR.ore(29)) & "')"
                End If

                ' If a detail insert fails without a local transaction, the header and earlier
                ' detail rows remain in the table.
                If _db.EseguiComando(sSql) <= 0 Then
                    If flagTransazioneLoc And flagTrans Then
                        _db.TransRollBack()
                        flagTrans = False
                    End If

                    Return -1
                End If

            Next

            If flagTransazioneLoc And flagTrans Then
                _db.TransCommit()
                flagTrans = False
            End If

            ' The generated ID is returned so the caller can reload the print with
            ' Table_Stampa_Get.
            Return actRecord.ID

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
            If flagTransazioneLoc And flagTrans Then _db.TransRollBack()
            Return -1
        End Try

    End Function
    ''' <summary>
    ''' Deletes one print, or every print of the current archive when testata is 0 or negative, and
    ''' returns 1 or -1.
    ''' </summary>
    Friend Function Table_Stampa_Delete(Optional testata As Integer = 0, Optional flagTransazioneLoc As Boolean = False) As Integer
        Dim sSql As String
        Dim ret As Integer
        Dim flagTrans As Boolean = False

        Try

            ' Details are removed before headers, so a failure between the two statements never
            ' leaves detail rows without their header.
            sSql = "DELETE FROM a_StampaDet"
            sSql = sSql & " WHERE Archivio = " & _indiceArchivio.ToString
            ' With the default testata of 0 the filter is omitted and every detail row of the
            ' archive is deleted.
            If testata > 0 Then sSql = sSql & " AND Testata = " & testata.ToString
            If flagTransazioneLoc Then
                _db.TransBegin(False)
                flagTrans = True
            End If

            ' Only a negative result counts as failure, so deleting zero rows still succeeds.
            If _db.EseguiComando(sSql) < 0 Then
                If flagTransazioneLoc And flagTrans Then
                    _db.TransRollBack()
                    flagTrans = False
                End If
                Return -1
            End If

            ' The header delete uses the same testata rule, matched against ID.
            sSql = "DELETE FROM a_StampaTes"
            sSql = sSql & " WHERE Archivio = " & _indiceArchivio.ToString
            If testata > 0 Then sSql = sSql & " AND ID = " & testata.ToString

            If _db.EseguiComando(sSql) < 0 Then
                If flagTransazioneLoc And flagTrans Then
                    _db.TransRollBack()
                    flagTrans = False
                End If
                Return -1
            End If

            If flagTransazioneLoc And flagTrans Then
                _db.TransCommit()
                flagTrans = False
            End If
            ' Returns 1 whether or not any rows were actually deleted.
            Return 1

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
            If flagTransazioneLoc And flagTrans Then _db.TransRollBack()
            Return -1
        End Try


    End Function
#End Region

End Class
