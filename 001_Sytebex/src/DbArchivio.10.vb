Imports Microsoft.VisualBasic
Imports System
Imports System.IO
Imports System.Security.Cryptography
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Collections.Generic
Imports GestioneDB
Imports Sytebex.FunzioniLoc


Partial Public Class DbArchivio

#Region "Metodi pubblici"

    ''' <summary>
    ''' Builds a report table chosen by tipo. elencoCodici holds worker codes for "Programmazione",
    ''' "AllegatiLav" and "PrestazioniLav", and company codes for the others. filtro picks the
    ''' service class for the "Prestazioni" cases. #12/30/1899# is the "no date" value. flagAnnulla
    ''' is passed by reference to the list builders, which can set it. An unknown tipo returns a
    ''' table with no columns.
    ''' </summary>
    Public Function GetDataTable(ByVal tipo As String, ByVal elencoCodici As List(Of Integer), Optional ByVal filtro As String = "", _
                                 Optional ByVal dataInizio As Date = #12/30/1899#, Optional ByVal dataFine As Date = #12/30/1899#, _
                                 Optional ByRef flagAnnulla As Boolean = False) As DataTable

        Dim QC As New System.Data.DataTable
        Dim Ql As New System.Data.DataTable
        Dim dr As System.Data.DataRow
        Dim strSQL As String
        Dim myCursor As DataAccess.cursore
        Dim conta As Integer = 0

        Try

            Select Case tipo

                Case "Programmazione"

                    QC.Columns.Add("NumRiga", Type.GetType("System.Int32"))
                    QC.Columns.Add("CodiceDitta", Type.GetType("System.Int32"))
                    QC.Columns.Add("DittaReparto", Type.GetType("System.String"))
                    QC.Columns.Add("Asl", Type.GetType("System.String"))
                    QC.Columns.Add("Note", Type.GetType("System.String"))
                    QC.Columns.Add("ComuneProv", Type.GetType("System.String"))
                    QC.Columns.Add("CodiceLavoratore", Type.GetType("System.Int32"))
                    QC.Columns.Add("Sede", Type.GetType("System.String"))
                    QC.Columns.Add("Nome", Type.GetType("System.String"))
                    QC.Columns.Add("Sesso", Type.GetType("System.String"))
                    QC.Columns.Add("DataNasc", Type.GetType("System.DateTime"))
                    QC.Columns.Add("Mansione", Type.GetType("System.String"))
                    QC.Columns.Add("Accertamento", Type.GetType("System.String"))
                    QC.Columns.Add("DataLast", Type.GetType("System.DateTime"))
                    QC.Columns.Add("DataNext", Type.GetType("System.DateTime"))
                    QC.Columns.Add("Periodo", Type.GetType("System.Int32"))
                    QC.Columns.Add("TipoAccertamento", Type.GetType("System.String"))
                    QC.Columns.Add("TipoScadenza", Type.GetType("System.String")) ' valori possibili: none, past, next

                    For Each codLav As Integer In elencoCodici

                        Dim rLav As New Record_Lav_Anagrafica
                        Dim rDttLav As New Record_Lav_AnamLav
                        Dim rDitta As New Record_Ditte
                        Dim tmpS As String = ""

                        Dim nomeLav As String = ""
                        Dim mansioneLav As String = ""
                        Dim sedeLav As String = ""
                        Dim noteAzienda As String = ""
                        Dim asl As String = ""
                        Dim sesso As String = ""
                        Dim dataNasc As Date
                        Dim comProvAzienda As String = ""
                        Dim codAnamnesi As Integer = 0
                        Dim codDitta As Integer = 0
                        ' matrice holds one column per check with four rows: 0 is the lowercase
                        ' check name, 1 is the last date as text, 2 is the next due date as text,
                        ' and 3 is the period in months as text. An empty string means no date.
                        ' maxIndice is the last used column, so -1 means the worker has no checks
                        ' yet.
                        Dim maxIndice As Integer = -1
                        Dim esitoCiclo As Boolean = True
                        Dim qNomeRischio As String = ""

                        ' carico dati anagrafici
                        Dim matrice(,) As String = Nothing

                        ' For each worker, rows are emitted only if both the personal record and
                        ' the work-history record are found (esitoCiclo).
                        tmpS = GetAttributo("L_maxAnagr", codLav, #1/1/1900#, #1/1/1900#, "", 0)
                        If IsNumeric(tmpS) Then
                            codAnamnesi = CInt(tmpS)
                            rLav = Table_LavAnagrafica_Get(codAnamnesi, False)
                            nomeLav = rLav.nome
                            sesso = rLav.sesso
                            dataNasc = rLav.n_data
                        Else
                            ' Without a personal record the worker is skipped. Further lookups are
                            ' not done, and no rows are written for this worker.
                            esitoCiclo = False
                        End If

                        ' recupero dati ditta di occ
                        If esitoCiclo Then
                            tmpS = GetAttributo("L_maxLav", codLav, #1/1/1900#, #1/1/1900#, "", 0)
                            If IsNumeric(tmpS) Then
                                codAnamnesi = CInt(tmpS)
                                rDttLav = Table_LavAnamLav_Get(codAnamnesi, False)
                                codDitta = rDttLav.codDitta
                                ' A codDitta of 0 means the work history has no linked company.
                                ' The free-text company name is used instead, and Asl, notes and
                                ' municipality stay empty.
                                If Not codDitta = 0 Then
                                    qNomeRischio = GetAttributo("D_nomeGerarchia", codDitta, #1/1/1900#, #1/1/1900#, "", 0)
                                    ' The name comes from the company's own hierarchy, while ASL,
                                    ' notes and municipality come from the record returned for
                                    ' D_codAntenatoDitta.
                                    tmpS = GetAttributo("D_codAntenatoDitta", codDitta, #1/1/1900#, #1/1/1900#, "", 0)
                                    If IsNumeric(tmpS) Then
                                        codAnamnesi = CInt(tmpS)
                                        rDitta = Table_Ditte_Get(codAnamnesi, False)
                                        asl = rDitta.ul_asl
                                        noteAzienda = rDitta.commenti
                                        ' The local unit's municipality is preferred. The
                                        ' registered office is used only when the local unit has
                                        ' none. For example, "Town - PR".
                                        If Not rDitta.ul_comune = "" Then
                                            comProvAzienda = rDitta.ul_comune & " - " & rDitta.ul_provincia
                                        Else
                                            comProvAzienda = rDitta.s_comune & " - " & rDitta.s_provincia
                                        End If
                                    End If
                                Else
                                    qNomeRischio = rDttLav.descrDitta
                                End If
                                mansioneLav = rDttLav.mansione
                                sedeLav = rDttLav.sede
                                ' The work history has 12 exam slots, with the period for each
                                ' slot in periodi. Empty slots are skipped, and the first period
                                ' wins for duplicate names.
                                For i As Integer = 0 To 11
                                    If Not rDttLav.esami(i) = "" Then
                                        Dim esisteEsame As Boolean = False
                                        If Not maxIndice < 0 Then
                                            For j As Integer = 0 To maxIndice
                                                ' Column 0 is always stored lowercase, so every
                                                ' match on check type is case-insensitive.
                                                If rDttLav.esami(i).ToLower = matrice(0, j) Then
                                                    esisteEsame = True
                                                    Exit For
                                                End If
                                            Next
                                        End If
                                        If Not esisteEsame Then
                                            maxIndice = maxIndice + 1
                                            ' ReDim Preserve can only grow the last dimension, so
                                            ' the check index has to be the second subscript and
                                            ' the four fields the first.
                                            ReDim Preserve matrice(3, maxIndice)
                                            matrice(0, maxIndice) = rDttLav.esami(i).ToLower
                                            matrice(1, maxIndice) = ""
                                            matrice(2, maxIndice) = ""
                                            matrice(3, maxIndice) = rDttLav.periodi(i).ToString
                                        End If
                                    End If
                                Next


                                ' recupero dati accertamenti con proxScadenza
                                strSQL = "SELECT ProxScadenza, Tipo"
                                ' The query reads the active vaccination records of this worker in
                                ' the current archive that have a due date. The archive and worker
                                ' codes are written into the SQL text with ToString.
                                strSQL += " FROM a_Lav_Vaccinazioni"
                                strSQL += " WHERE Archivio = " & _indiceArchivio.ToString
                                strSQL += " AND Lavoratore = " & codLav.ToString
                                strSQL += " AND ProxScadenza Is Not Null"
                                strSQL += " AND Attivo = 'S'"
                                strSQL += " ORDER BY ProxScadenza DESC, Codice DESC"

                                myCursor = _db.Query(strSQL)


                                While Not myCursor.Eof
                                    Dim qTipoE As String = ""
                                    Dim proxScadE As Date = #12/30/1899#
                                    Dim esisteEsame As Boolean = False
                                    Dim j As Integer

                                    qTipoE = myCursor.Campi("Tipo").Valore.ToString.ToLower
                                    If Not myCursor.Campi("ProxScadenza").IsNull Then
                                        proxScadE = CDate(myCursor.Campi("ProxScadenza").Valore)
                                    End If

                                    If Not maxIndice < 0 Then
                                        For j = 0 To maxIndice
                                            If qTipoE = matrice(0, j) Then
                                                esisteEsame = True
                                                Exit For
                                            End If
                                        Next
                                    End If
                                    ' Vaccination types not yet scheduled are added with their due
                                    ' date and period "0", so they are never recomputed from a
                                    ' period.
                                    If Not esisteEsame Then
                                        maxIndice = maxIndice + 1
                                        ReDim Preserve matrice(3, maxIndice)
                                        matrice(0, maxIndice) = qTipoE
                                        matrice(1, maxIndice) = ""
                                        matrice(2, maxIndice) = proxScadE.ToString
                                        matrice(3, maxIndice) = "0"
                                    Else
                                        ' j still holds the index where Exit For stopped. It is
                                        ' read only when esisteEsame is True.
                                        If matrice(2, j) = "" Then
                                            matrice(2, j) = proxScadE.ToString
                                        Else
                                            ' The earliest ProxScadenza per type is kept whatever
                                            ' the ORDER BY, so the sort order does not change the
                                            ' result.
                                            If proxScadE < CDate(matrice(2, j)) Then
                                                matrice(2, j) = proxScadE.ToString
                                            End If
                                        End If
                                    End If

                                    myCursor.MoveNext()
                                End While
                                myCursor.Chiudi()


                                ' recupero dati ultima visita medica
                                If Not maxIndice < 0 Then

                                    tmpS = GetAttributo("L_dataUltimaVisita", codLav, #1/1/1900#, #1/1/1900#, "", 0)
                                    ' The visit date is kept as the text returned by GetAttributo
                                    ' and is parsed again with CDate when compared or written out.
                                    If IsDate(tmpS) Then

                                        ' aggiungo la visita medica alla matrice 
                                        Dim esisteEsame As Boolean = False
                                        Dim j As Integer
                                        For j = 0 To maxIndice
                                            ' The visit is keyed by the localized label, so it
                                            ' merges with a work-history check of the same name
                                            ' regardless of case.
                                            If matrice(0, j).ToLower = systemDB.VociLingua(4061, "Visita medica").ToLower Then
                                                esisteEsame = True
                                                Exit For
                                            End If
                                        Next
                                        If Not esisteEsame Then
                                            maxIndice = maxIndice + 1
                                            ReDim Preserve matrice(3, maxIndice)
                                            matrice(0, maxIndice) = systemDB.VociLingua(4061, "Visita medica").ToLower
                                            matrice(1, maxIndice) = tmpS
                                            matrice(2, maxIndice) = ""
                                            matrice(3, maxIndice) = "0"
                                        Else
                                            If matrice(1, j) = "" Then
                                                matrice(1, j) = tmpS
                                            Else
                                                If CDate(tmpS) > CDate(matrice(1, j)) Then
                                                    matrice(1, j) = tmpS
                                                End If
                                            End If
                                        End If

                                    End If

                                    ' recupero dati ultimo esame
                                    strSQL = "SELECT Data, Tipo FROM a_Lav_Esami"
                                    strSQL += " WHERE Archivio = " & _indiceArchivio.ToString
                                    strSQL += " AND Lavoratore = " & codLav.ToString
                                    strSQL += " AND Attivo = 'S'"
                                    strSQL += " ORDER BY Data DESC, Codice DESC"

                                    myCursor = _db.Query(strSQL)

                                    While Not myCursor.Eof

                                        Dim qTipoE As String = ""
                                        Dim dataE As Date = #12/30/1899#
                                        Dim esisteEsame As Boolean = False
                                        Dim j As Integer

                                        qTipoE = myCursor.Campi("Tipo").Valore.ToString.ToLower

                                        If Not myCursor.Campi("Data").IsNull Then
                                            dataE = CDate(myCursor.Campi("Data").Valore)
                                            If Not maxIndice < 0 Then
                                                For j = 0 To maxIndice
                                                    If qTipoE = matrice(0, j) Then
                                                        esisteEsame = True
                                                        Exit For
                                                    End If
                                                Next
                                            End If
                                            ' Exams whose type is not already in the matrix are
                                            ' skipped. Only checks from the work history or from
                                            ' vaccination due dates get a last date from here.
                                            If esisteEsame Then

                                                If matrice(1, j) = "" Then
                                                    matrice(1, j) = dataE.ToString
                                                Else
                                                    If dataE > CDate(matrice(1, j)) Then
                                                        matrice(1, j) = dataE.ToString
                                                    End If
                                                End If

                                            End If
                                        End If

                                        myCursor.MoveNext()

                                    End While
                                    myCursor.Chiudi()


                                    ' recupero dati ultima immunizzazione con data su cicli futuri
                                    strSQL = "SELECT Tipo, Data_1, Data_2, Data_3, Data_4, Data_5"
                                    strSQL += " FROM a_Lav_Vaccinazioni"
                                    strSQL += " WHERE Archivio = " & _indiceArchivio.ToString
                                    strSQL += " AND Lavoratore = " & codLav.ToString
                                    strSQL += " AND Attivo = 'S'"
                                    strSQL += " ORDER BY Data_1 DESC, Codice DESC"

                                    myCursor = _db.Query(strSQL)

                                    While Not myCursor.Eof

                                        Dim qTipoE As String = ""
                                        Dim dataE As Date = #12/30/1899#
                                        Dim esisteEsame As Boolean = False
                                        Dim dataInvioItem As Date
                                        Dim j As Integer

                                        qTipoE = myCursor.Campi("Tipo").Valore.ToString.ToLower

                                        ' The check date is the latest of Data_1 to Data_5. The
                                        ' #12/30/1899# value stands for "no date yet", so it is
                                        ' replaced by the first non-null value found.
                                        For i As Integer = 1 To 5
                                            dataInvioItem = #12/30/1899#
                                            If Not myCursor.Campi("Data_" & i.ToString).IsNull Then
                                                dataInvioItem = CDate(myCursor.Campi("Data_" & i.ToString).Valore.ToString)
                                                If dataE = #12/30/1899# Then
                                                    dataE = dataInvioItem
                                                Else
                                                    If dataE < dataInvioItem Then
                                                        dataE = dataInvioItem
                                                    End If
                                                End If
                                            End If
                                        Next
                                        If Not dataE = #12/30/1899# Then

                                            If Not maxIndice < 0 Then
                                                For j = 0 To maxIndice
                                                    If qTipoE = matrice(0, j) Then
                                                        esisteEsame = True
                                                        Exit For
                                                    End If
                                                Next
                                            End If

                                            ' As with exams, vaccinations only update checks that
                                            ' are already present, and the latest date wins.
                                            If esisteEsame Then

                                                If matrice(1, j) = "" Then
                                                    matrice(1, j) = dataE.ToString
                                                Else
                                                    If dataE > CDate(matrice(1, j)) Then
                                                        matrice(1, j) = dataE.ToString
                                                    End If
                                                End If

                                            End If

                                        End If

                                        myCursor.MoveNext()

                                    End While
                                    myCursor.Chiudi()


                                End If

                            Else
                                ' A worker with no work-history record is skipped the same way.
                                esitoCiclo = False
                            End If
                        End If


                        If esitoCiclo Then

                            'Ricalcolo le scadenze degli accertamenti che non ne hanno una specifica
                            For i As Integer = 0 To maxIndice
                                If IsDate(matrice(1, i)) And CInt(matrice(3, i)) > 0 Then
                                    Dim qData As Date = CDate(matrice(1, i))
                                    Dim qPeriodo As Integer = CInt(matrice(3, i))
                                    Dim dataScad As Date = DateAdd(DateInterval.Month, qPeriodo, qData)
                                    If matrice(2, i) = "" Then
                                        matrice(2, i) = dataScad.ToString
                                    Else
                                        ' When the check already has a due date from a vaccination
                                        ' record, the earlier of the two dates wins.
                                        If dataScad < CDate(matrice(2, i)) Then
                                            matrice(2, i) = dataScad.ToString
                                        End If
                                    End If
                                End If

                                ' correggo eventali incongruenze delle date
                                If IsDate(matrice(1, i)) And IsDate(matrice(2, i)) Then
                                    If CDate(matrice(2, i)) < CDate(matrice(1, i)) Then
                                        matrice(2, i) = ""
                                    End If
                                End If

                            Next

                        End If


                        ' recupero eventuali altri Accertamenti richiesti
                        strSQL = "SELECT Scadenza, Tipo FROM a_Lav_AccertRichiesti"
                        strSQL += " WHERE Archivio = " & _indiceArchivio.ToString
                        strSQL += " AND Lavoratore = " & codLav.ToString
                        strSQL += " AND Attivo = 'S'"
                        strSQL += " ORDER BY Scadenza, Codice"

                        myCursor = _db.Query(strSQL)

                        Dim tmpRiga As Integer

                        While Not myCursor.Eof

                            Dim qTipoE As String = ""
                            Dim proxScadE As Date = #12/30/1899#
                            Dim esisteAccertamento As Boolean = False

                            qTipoE = myCursor.Campi("Tipo").Valore.ToString.ToLower
                            If Not myCursor.Campi("Scadenza").IsNull Then
                                proxScadE = CDate(myCursor.Campi("Scadenza").Valore)

                                If Not maxIndice < 0 Then
                                    For j As Integer = 0 To maxIndice
                                        If qTipoE = matrice(0, j) Then
                                            esisteAccertamento = True
                                            tmpRiga = j
                                            Exit For
                                        End If
                                    Next
                                End If
                                If Not esisteAccertamento Then
                                    maxIndice = maxIndice + 1
                                    ReDim Preserve matrice(3, maxIndice)
                                    matrice(0, maxIndice) = qTipoE
                                    matrice(1, maxIndice) = ""
                                    matrice(2, maxIndice) = proxScadE.ToString
                                    matrice(3, maxIndice) = "0"
                                Else
                                    ' On an existing check, a required-check date is accepted only
                                    ' if it is later than the last date (when there is one) and
                                    ' earlier than the current due date (when there is one). New
                                    ' check types are added with this date and no last date.
                                    If matrice(2, tmpRiga) = "" Then
                                        If IsDate(matrice(1, tmpRiga)) Then
                                            If proxScadE > CDate(matrice(1, tmpRiga)) Then
                                                matrice(2, tmpRiga) = proxScadE.ToString
                                            End If
                                        Else
                                            matrice(2, tmpRiga) = proxScadE.ToString
                                        End If
                                    Else
                                        If proxScadE < CDate(matrice(2, tmpRiga)) Then
                                            If IsDate(matrice(1, tmpRiga)) Then
                                                If proxScadE > CDate(matrice(1, tmpRiga)) Then
                                                    matrice(2, tmpRiga) = proxScadE.ToString
                                                End If
                                            Else
                                                matrice(2, tmpRiga) = proxScadE.ToString
                                            End If
                                        End If
                                    End If
                                End If
                            End If

                            myCursor.MoveNext()

                        End While

                        myCursor.Chiudi()

                        If esitoCiclo Then

                            For i As Integer = 0 To maxIndice

                                ' conta is not reset per worker, so NumRiga runs from 1 across the
                                ' whole table.
                                conta = conta + 1
                                dr = QC.NewRow()

                                dr("NumRiga") = conta
                                dr("CodiceDitta") = codDitta
                                dr("DittaReparto") = qNomeRischio
                                dr("Asl") = asl
                                dr("Note") = noteAzienda
                                dr("ComuneProv") = comProvAzienda
                                dr("CodiceLavoratore") = codLav
                                dr("Sede") = sedeLav
                                dr("Nome") = nomeLav
                                dr("Sesso") = sesso
                                dr("DataNasc") = dataNasc
                                dr("Mansione") = mansioneLav
                                dr("Accertamento") = matrice(0, i)
                                ' An empty date leaves the cell DBNull.
                                If Not matrice(1, i) = "" Then
                                    dr("DataLast") = CDate(matrice(1, i))
                                End If
                                If Not matrice(2, i) = "" Then
                                    dr("DataNext") = CDate(matrice(2, i))
                                    ' Now includes the time of day, so a due date of today at
                                    ' midnight already counts as "past".
                                    If CDate(matrice(2, i)) < Now Then
                                        dr("TipoScadenza") = "past"
                                    Else
                                        dr("TipoScadenza") = "next"
                                    End If
                                Else
                                    dr("TipoScadenza") = "none"
                                End If
                                ' Periodo is 0 for checks that have no period from the work
                                ' history.
                                dr("Periodo") = CInt(matrice(3, i))
                                ' This label must be built the same way as the visit entry above,
                                ' lowercase and from VociLingua(4061), or the visit row would be
                                ' tagged "E+VA".
                                If matrice(0, i).ToLower = systemDB.VociLingua(4061, "Visita medica").ToLower Then
                                    dr("TipoAccertamento") = "VI"
                                Else
                                    dr("TipoAccertamento") = "E+VA"
                                End If

                                QC.Rows.Add(dr)

                            Next

                        End If

                    Next
                    Return QC

                Case "AllegatiDitta"

                    QC.Columns.Add("Codice", Type.GetType("System.Int32"))
                    QC.Columns.Add("Ditta", Type.GetType("System.Int32"))
                    QC.Columns.Add("DittaReparto", Type.GetType("System.String"))
                    QC.Columns.Add("Descrizione", Type.GetType("System.String"))
                    QC.Columns.Add("Path", Type.GetType("System.String"))
                    QC.Columns.Add("File", Type.GetType("System.String"))

                    For Each codDitta As Integer In elencoCodici

                        Dim qNomeRischio As String = ""


                        ' The company name is read once per company and repeated on each
                        ' attachment row.
                        qNomeRischio = GetAttributo("D_nomeGerarchia", codDitta, #1/1/1900#, #1/1/1900#, "", 0)

                        strSQL = "SELECT Codice, Descrizione, [File]"
                        strSQL += " FROM a_Ditte_Allegati"
                        strSQL += " WHERE Archivio = " & _indiceArchivio.ToString
                        strSQL += " AND Ditta = " & codDitta.ToString
                        strSQL += " AND Attivo = 'S'"
                        strSQL += " ORDER BY Descrizione, Codice DESC"

                        myCursor = _db.Query(strSQL)

                        While Not myCursor.Eof

                            Dim fullName As String
                            Dim llindice As Integer

                            dr = QC.NewRow()
                            dr("Codice") = CInt(myCursor.Campi("Codice").Valore)
                            dr("Ditta") = codDitta
                            dr("DittaReparto") = qNomeRischio
                            dr("Descrizione") = myCursor.Campi("Descrizione").Valore.ToString
                            fullName = myCursor.Campi("File").Valore.ToString
                            ' For example, "C:\doc\a.pdf" gives Path "C:\doc" and File "a.pdf".
                            ' With no backslash, or one only at index 0, the whole string goes in
                            ' File and Path stays empty.
                            llindice = fullName.LastIndexOf("\")
                            If llindice <= 0 Then
                                dr("Path") = ""
                                dr("File") = fullName
                            Else
                                dr("Path") = fullName.Substring(0, llindice)
                                dr("File") = fullName.Substring(llindice + 1)
                            End If
                            QC.Rows.Add(dr)

                            myCursor.MoveNext()

                        End While

                        myCursor.Chiudi()

                    Next
                    Return QC

                Case "AllegatiLav"

                    QC.Columns.Add("Codice", Type.GetType("System.Int32"))
                    QC.Columns.Add("Lavoratore", Type.GetType("System.Int32"))
                    QC.Columns.Add("NomeLav", Type.GetType("System.String"))
                    QC.Columns.Add("Descrizione", Type.GetType("System.String"))
                    QC.Columns.Add("Path", Type.GetType("System.String"))
                    QC.Columns.Add("File", Type.GetType("System.String"))

                    For Each codLav As Integer In elencoCodici

                        Dim qNomeLav As String = ""


                        qNomeLav = GetAttributo("L_nome", codLav, #1/1/1900#, #1/1/1900#, "", 0)

                        strSQL = "SELECT Codice, Descrizione, [File]"
                        strSQL += " FROM a_Lav_Allegati"
                        strSQL += " WHERE Archivio = " & _indiceArchivio.ToString
                        strSQL += " AND Lavoratore = " & codLav.ToString
                        strSQL += " AND Attivo = 'S'"
                        strSQL += " ORDER BY Descrizione, Codice DESC"

                        myCursor = _db.Query(strSQL)

                        While Not myCursor.Eof

                            Dim fullName As String
                            Dim llindice As Integer

                            dr = QC.NewRow()
                            dr("Codice") = CInt(myCursor.Campi("Codice").Valore)
                            dr("Lavoratore") = codLav
                            dr("NomeLav") = qNomeLav
                            dr("Descrizione") = myCursor.Campi("Descrizione").Valore.ToString
                            fullName = myCursor.Campi("File").Valore.ToString
                            ' The path is split the same way as for company attachments.
                            llindice = fullName.LastIndexOf("\")
                            If llindice <= 0 Then
                                dr("Path") = ""
                                dr("File") = fullName
                            Else
                                dr("Path") = fullName.Substring(0, llindice)
                                dr("File") = fullName.Substring(llindice + 1)
                            End If
                            QC.Rows.Add(dr)

                            myCursor.MoveNext()

                        End While

                        myCursor.Chiudi()

                    Next
                    Return QC

                Case "PrestazioniDitta"

                    Dim elencoP As New List(Of Record_Prestazione) ' elenco definitivo prestazioni
                    QC.Columns.Add("ClassePrestazione", Type.GetType("System.String"))
                    QC.Columns.Add("CodicePrestazione", Type.GetType("System.Int32"))
                    QC.Columns.Add("CodiceDitta", Type.GetType("System.Int32"))
                    QC.Columns.Add("CodiceLav", Type.GetType("System.Int32"))
                    QC.Columns.Add("Comparto", Type.GetType("System.String"))
                    QC.Columns.Add("Area", Type.GetType("System.String"))
                    QC.Columns.Add("DittaReparto", Type.GetType("System.String"))
                    QC.Columns.Add("Nome", Type.GetType("System.String"))
                    QC.Columns.Add("Sesso", Type.GetType("System.String"))
                    QC.Columns.Add("DataNasc", Type.GetType("System.DateTime"))
                    QC.Columns.Add("Mansione", Type.GetType("System.String"))
                    QC.Columns.Add("Tipo", Type.GetType("System.String"))
                    QC.Columns.Add("NumAllegato", Type.GetType("System.String"))
                    QC.Columns.Add("Data", Type.GetType("System.DateTime"))
                    QC.Columns.Add("DataFine", Type.GetType("System.DateTime"))
                    QC.Columns.Add("NellaNorma", Type.GetType("System.String"))
                    QC.Columns.Add("Compatibile", Type.GetType("System.String"))
                    QC.Columns.Add("GiudizioMans", Type.GetType("System.String"))
                    QC.Columns.Add("LimitazioniMans", Type.GetType("System.String"))
                    QC.Columns.Add("PrescrizioniMans", Type.GetType("System.String"))
                    QC.Columns.Add("Prestazione_Ext", Type.GetType("System.String"))
                    QC.Columns.Add("Tariffa", Type.GetType("System.Single"))

                    If Not filtro = "S" Then '------------------------------------------------ se filtro prestazione è "S" allora cerco nei sopralluoghi, quindi non eseguo questo blocco
                        For Each codDitta As Integer In elencoCodici

                            Dim elencoL As New List(Of Integer)
                            Dim elencoR As New List(Of Record_Prestazione)

                            elencoL = GetElencoCodici("ElencoLavoratoriDitta", codDitta, dataFine, dataInizio, "", False)

                            Select Case filtro
                                Case "T"
                                    elencoR = GetElencoPrestazioni(elencoL, True, False, True, True, dataInizio, dataFine, codDitta, True, True, flagAnnulla)
                                Case "E"
                                    elencoR = GetElencoPrestazioni(elencoL, True, False, False, False, dataInizio, dataFine, codDitta, False, True, flagAnnulla)
                                Case "G"
                                    elencoR = GetElencoPrestazioni(elencoL, False, True, False, False, dataInizio, dataFine, codDitta, False, True, flagAnnulla)
                                Case "VA"
                                    elencoR = GetElencoPrestazioni(elencoL, False, False, True, False, dataInizio, dataFine, codDitta, False, True, flagAnnulla)
                                Case "VI"
                                    elencoR = GetElencoPrestazioni(elencoL, False, False, False, True, dataInizio, dataFine, codDitta, False, True, flagAnnulla)
                                Case "I"
                                    elencoR = GetElencoInfortuni(elencoL, dataInizio, dataFine, codDitta, True, flagAnnulla)
                                Case "AR"
                                    elencoR = GetElencoAccertamentiRichiesti(elencoL, dataInizio, dataFine, codDitta, True, flagAnnulla)
                                Case "AL"
                                    elencoR = GetElencoAnamLav(elencoL, dataInizio, dataFine, codDitta, True, flagAnnulla)
                            End Select

                            For Each rec As Record_Prestazione In elencoR
                                Dim esisteInserita As Boolean = False
                                For Each rec1 As Record_Prestazione In elencoP
                                    ' The same service returned for more than one company in
                                    ' elencoCodici is added once. The key is class, code and
                                    ' subcode, and the first occurrence is kept.
                                    If rec1.classePrestazione = rec.classePrestazione And rec1.codicePrestazione = rec.codicePrestazione And rec1.subCodicePrestazione = rec.subCodicePrestazione Then
                                        esisteInserita = True
                                        Exit For
                                    End If
                                Next
                                If Not esisteInserita Then
                                    elencoP.Add(rec)
                                End If
                            Next

                        Next
                    End If

                    ' When flagAnnulla is already set, the site-inspection step is skipped. The
                    ' services collected so far are still written to the table.
                    If Not flagAnnulla Then
                        If filtro = "S" Or filtro = "T" Then

                            Dim elencoS As New List(Of Record_Prestazione)
                            Dim elencoDitte As New List(Of Integer)

                            ' Inspections are searched across each company and all its
                            ' descendants, merged into one list without duplicates.
                            For Each codDitta As Integer In elencoCodici
                                Dim listD As New List(Of Integer)
                                listD = ElencoDiscendentiDitta(codDitta)
                                If elencoDitte.Count = 0 Then
                                    elencoDitte = listD
                                Else
                                    For Each codD As Integer In listD
                                        If Not elencoDitte.Contains(codD) Then
                                            elencoDitte.Add(codD)
                                        End If
                                    Next
                                End If
                            Next

                            If filtro = "T" Then
                                elencoS = GetElencoSopralluoghi(elencoDitte, dataInizio, dataFine, True, True, flagAnnulla)
                            Else
                                elencoS = GetElencoSopralluoghi(elencoDitte, dataInizio, dataFine, False, True, flagAnnulla)
                            End If

                            ' Setting flagAnnulla during the inspection fetch throws away the
                            ' services gathered before it.
                            If flagAnnulla Then
                                elencoP.Clear()
                            End If

                            For Each rec As Record_Prestazione In elencoS
                                Dim esisteInserita As Boolean = False
                                For Each rec1 As Record_Prestazione In elencoP
                                    ' Inspections are matched on code alone, and only against
                                    ' entries of class "S" already in the list.
                                    If rec1.classePrestazione = "S" And rec1.codicePrestazione = rec.codicePrestazione Then
                                        esisteInserita = True
                                        Exit For
                                    End If
                                Next
                                If Not esisteInserita Then
                                    elencoP.Add(rec)
                                End If
                            Next

                        End If
                    End If

                    ' a questo punto carico la tabella

                    For Each rec As Record_Prestazione In elencoP

                        dr = QC.NewRow()

                        dr("ClassePrestazione") = rec.classePrestazione
                        dr("CodicePrestazione") = rec.codicePrestazione
                        dr("CodiceDitta") = rec.codDitta
                        dr("CodiceLav") = rec.codLav
                        dr("Comparto") = rec.comparto
                        dr("Area") = rec.area
                        dr("DittaReparto") = rec.dittaReparto
                        dr("Nome") = rec.nome
                        dr("Sesso") = rec.sesso
                        ' A birth date equal to #1/1/1900# is left DBNull rather than shown.
                        If Not rec.n_data = #1/1/1900# Then
                            dr("DataNasc") = rec.n_data
                        End If
                        dr("Mansione") = rec.mansione
                        dr("Tipo") = rec.tipo.ToLower
                        dr("NumAllegato") = rec.numAllegato.ToLower
                        dr("Data") = rec.data
                        dr("DataFine") = rec.dataFine
                        dr("NellaNorma") = rec.nellaNorma
                        dr("Compatibile") = rec.compatibile
                        dr("GiudizioMans") = rec.mansGiudizio
                        dr("LimitazioniMans") = rec.mansLimitazioni
                        dr("PrescrizioniMans") = rec.mansPrescrizioni
                        dr("Prestazione_Ext") = rec.prestExt
                        dr("Tariffa") = rec.tariffa

                        QC.Rows.Add(dr)

                    Next

                Case "PrestazioniLav"

                    Dim elencoP As New List(Of Record_Prestazione)
                    QC.Columns.Add("ClassePrestazione", Type.GetType("System.String"))
                    QC.Columns.Add("CodicePrestazione", Type.GetType("System.Int32"))
                    QC.Columns.Add("CodiceDitta", Type.GetType("System.Int32"))
                    QC.Columns.Add("CodiceLav", Type.GetType("System.Int32"))
                    QC.Columns.Add("Comparto", Type.GetType("System.String"))
                    QC.Columns.Add("Area", Type.GetType("System.String"))
                    QC.Columns.Add("DittaReparto", Type.GetType("System.String"))
                    QC.Columns.Add("Nome", Type.GetType("System.String"))
                    QC.Columns.Add("Sesso", Type.GetType("System.String"))
                    QC.Columns.Add("DataNasc", Type.GetType("System.DateTime"))
                    QC.Columns.Add("Mansione", Type.GetType("System.String"))
                    QC.Columns.Add("Tipo", Type.GetType("System.String"))
                    QC.Columns.Add("NumAllegato", Type.GetType("System.String"))
                    QC.Columns.Add("Data", Type.GetType("System.DateTime"))
                    QC.Columns.Add("DataFine", Type.GetType("System.DateTime"))
                    QC.Columns.Add("NellaNorma", Type.GetType("System.String"))
                    QC.Columns.Add("Compatibile", Type.GetType("System.String"))
                    QC.Columns.Add("GiudizioMans", Type.GetType("System.String"))
                    QC.Columns.Add("LimitazioniMans", Type.GetType("System.String"))
                    QC.Columns.Add("PrescrizioniMans", Type.GetType("System.String"))
                    QC.Columns.Add("Prestazione_Ext", Type.GetType("System.String"))
                    QC.Columns.Add("Tariffa", Type.GetType("System.Single"))

                    ' An unmatched filtro leaves elencoP empty, so the table has columns and no
                    ' rows.
                    Select Case filtro
                        Case "T"
                            elencoP = GetElencoPrestazioni(elencoCodici, True, False, True, True, dataInizio, dataFine, 0, True, True, flagAnnulla)
                        Case "E"
                            elencoP = GetElencoPrestazioni(elencoCodici, True, False, False, False, dataInizio, dataFine, 0, True, True, flagAnnulla)
                        Case "G"
                            elencoP = GetElencoPrestazioni(elencoCodici, False, True, False, False, dataInizio, dataFine, 0, True, True, flagAnnulla)
                        Case "VA"
                            elencoP = GetElencoPrestazioni(elencoCodici, False, False, True, False, dataInizio, dataFine, 0, True, True, flagAnnulla)
                        Case "VI"
                            elencoP = GetElencoPrestazioni(elencoCodici, False, False, False, True, dataInizio, dataFine, 0, True, True, flagAnnulla)
                        Case "I"
                            elencoP = GetElencoInfortuni(elencoCodici, dataInizio, dataFine, 0, True, flagAnnulla)
                        Case "AR"
                            elencoP = GetElencoAccertamentiRichiesti(elencoCodici, dataInizio, dataFine, 0, True, flagAnnulla)
                        Case "P"
                            elencoP = GetElencoPatologie(elencoCodici, True, flagAnnulla)
                        Case "PF"
                            elencoP = GetElencoPatologieFamiliari(elencoCodici, True, flagAnnulla)
                        Case "AL"
                            elencoP = GetElencoAnamLav(elencoCodici, dataInizio, dataFine, 0, True, flagAnnulla)
                    End Select

                    For Each rec As Record_Prestazione In elencoP

                        dr = QC.NewRow()

                        dr("ClassePrestazione") = rec.classePrestazione
                        dr("CodicePrestazione") = rec.codicePrestazione
                        dr("CodiceDitta") = rec.codDitta
                        dr("CodiceLav") = rec.codLav
                        dr("Comparto") = rec.comparto
                        dr("Area") = rec.area
                        dr("DittaReparto") = rec.dittaReparto
                        dr("Nome") = rec.nome
                        dr("Sesso") = rec.sesso
                        dr("DataNasc") = rec.n_data
                        dr("Mansione") = rec.mansione
                        dr("Tipo") = rec.tipo.ToLower
                        dr("NumAllegato") = rec.numAllegato.ToLower
                        dr("Data") = rec.data
                        dr("DataFine") = rec.dataFine
                        dr("NellaNorma") = rec.nellaNorma
                        dr("Compatibile") = rec.compatibile
                        dr("GiudizioMans") = rec.mansGiudizio
                        dr("LimitazioniMans") = rec.mansLimitazioni
                        dr("PrescrizioniMans") = rec.mansPrescrizioni
                        dr("Prestazione_Ext") = rec.prestExt
                        dr("Tariffa") = rec.tariffa

                        QC.Rows.Add(dr)

                    Next


            End Select

            ' The two "Prestazioni" cases end here with their filled table.
            Return QC


        Catch ex As Exception
            ' After an error the message is shown, and the table comes back with whatever rows
            ' were added before the failure.
            FunzioniGen.ExceptionMessage(ex)
            Return QC
        End Try

    End Function

#End Region

End Class
