' Builds lists of integer codes from the archive database for a category chosen by the caller. The
' categories are companies with their descendant companies, the workers of a set of companies
' (optionally narrowed by risk or by visits within a date window), all workers of the archive, job
' roles, job roles with a carcinogenic risk, and site inspections. GetElencoCodici picks the
' category from the tipo string and turns the given company codes into a filter through
' FiltroDiscendentiDitta. It then assembles SQL text restricted to the current archive index and
' reads the Lavoratore or Codice column row by row through a cursor, which it closes afterwards.
' The company-tree case calls GetElencoCodici recursively, and the visits case calls
' GetElencoPrestazioni once per candidate worker to check which companies performed that worker's
' services. The long unordered visits scan shows the main menu progress bar, and the Finally block
' turns it off once flagRestart has been set.
Imports System.Data.OleDb
Imports FunzioniLoc
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports System.Windows.Forms.DataVisualization.Charting


Partial Public Class DbArchivio


    ''' <summary>
    ''' Returns the codes for the category named by tipo, starting from the codes in elencoCodici.
    ''' The two dates form an optional window: #1/1/1900#, their default, means no bound on that
    ''' side, so passing only dataMax gives just an upper limit. param1 carries either the risk
    ''' selector or the ATTIVO flag, and flagOrderByName switches the worker cases to name order
    ''' with duplicate removal in memory. An unknown tipo yields an empty list, an exception is
    ''' shown and also yields an empty list, and a user cancel in the visits scan yields a list
    ''' holding only -1.
    ''' </summary>
    Public Function GetElencoCodici(ByVal tipo As String, ByVal elencoCodici As List(Of Integer), Optional ByVal dataMax As Date = #1/1/1900#, Optional ByVal dataMin As Date = #1/1/1900#, Optional ByVal param1 As String = "", Optional ByVal flagOrderByName As Boolean = False) As List(Of Integer)
        Dim cursore As DataAccess.cursore
        Dim elenco As New List(Of Integer)
        ' Set only right after the progress bar is activated, so Finally turns the bar off for a
        ' normal return, a cancel or an exception in that scan, and leaves it alone in every other
        ' case.
        Dim flagRestart As Boolean = False
        Try
            elenco.Clear()

            ' An empty input list returns at once for every tipo, including
            ' ElencoLavoratoriArchivio, which otherwise ignores the codes it is given. This is
            ' also what ends the recursion in ElencoDitteConDiscendenti when a level has no
            ' descendants.
            If elencoCodici.Count = 0 Then Return elenco

            Dim sql As String

            Select Case (tipo)
                ' Each starting company is added first, followed by whatever the recursive call
                ' returns for its descendants; the Contains checks keep every code once, even when
                ' two starting companies share descendants. Example: starting with 10, whose
                ' descendants are 11 and 12, the list becomes 10 followed by the recursive result
                ' for 11 and 12, which holds those two codes and their own descendants.
                Case "ElencoDitteConDiscendenti"
                    'a) le ditte indicate
                    'b) tutti i discendenti
                    'c) tutti le ditte legate ai discendenti (solo per lavoratori)

                    For Each codDitta As Integer In elencoCodici

                        Dim elencodiscendenti As New List(Of Integer)
                        Dim elencoDitteDisc As New List(Of Integer)

                        'Agiungo la ditta iniziale (sempre)
                        If elenco.Contains(codDitta) = False Then
                            elenco.Add(codDitta)
                        End If

                        'Estraggo elenco discendenti
                        elencodiscendenti = GetElencoCodici("ElencoDiscendentiDitta", codDitta)

                        ' The descendants are expanded by running this same case on the whole
                        ' descendant list, so each level adds its own companies plus theirs, and
                        ' the walk stops at a level whose list comes back empty.
                        If elencodiscendenti.Count > 0 Then
                            elencoDitteDisc = GetElencoCodici("ElencoDitteConDiscendenti", elencodiscendenti)
                            For Each disc As Integer In elencoDitteDisc
                                If elenco.Contains(disc) = False Then
                                    elenco.Add(disc)
                                End If
                            Next
                        End If
                    Next


                ' With no dates, workers are read from a_Lav by their current Ditta; with any date
                ' set, they are read from a_Lav_AnamLav, where a worker matches if one of their
                ' company periods overlaps the window.
                Case "ElencoLavoratoriDitta"
                    'ATTENZIONE: filtro sul medico NON previsto !!

                    '1) elenco lavoratori legati alla ditta (con discendenti se utilizzo alberi) e a tutti i discendenti
                    '2) se indicato definitivo anche tutti i lavoratori il cui definitivo e' societario alla ditta indicata (con discendenti) e ai discendenti

                    Dim filtroDitte As String
                    ' The returned text is placed straight after the Ditta column name in every
                    ' query of this case, so it has to be a complete comparison on its own.
                    filtroDitte = FiltroDiscendentiDitta(elencoCodici)


                    ' In name order, duplicates are removed with Contains because the join on
                    ' a_Lav_AnamLav can return a worker once per matching period and no DISTINCT
                    ' is used there.
                    If flagOrderByName = True Then
                        'Aggiunta per ordine nome
                        If dataMax = #1/1/1900# And dataMin = #1/1/1900# Then
                            'Soluzione 1
                            sql = "SELECT Codice AS Lavoratore FROM a_Lav"
                            sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                            sql &= " AND Ditta " & filtroDitte
                            sql &= " AND Attivo = 'S'"
                            sql &= " ORDER BY Nome"
                        Else
                            'Soluzione2
                            sql = "SELECT AL.Lavoratore"
                            ' The two tables are listed with a comma; the L.Codice = AL.Lavoratore
                            ' condition added further down is what links them, and a_Lav supplies
                            ' Nome for the ordering.
                            sql &= " FROM a_Lav_AnamLav AL, a_Lav L"
                            sql &= " WHERE AL.Archivio = " & _indiceArchivio.ToString
                            sql &= " AND AL.Ditta " & filtroDitte
                            sql &= " AND AL.Attivo = 'S'"

                            ' Overlap test: a period counts if it starts on or before dataMax and
                            ' ends on or after dataMin, with a null Inizio or Fine meaning
                            ' open-ended. Example: with only dataMax set, just the Inizio test is
                            ' added, so periods starting after dataMax drop out while periods with
                            ' no end are kept.
                            If dataMax <> #1/1/1900# Then
                                sql &= " AND ((AL.Inizio Is Null) Or (AL.Inizio<=" & _db.ScriviData(dataMax.ToString) & "))"
                            End If
                            If dataMin <> #1/1/1900# Then
                                sql &= " AND ((AL.Fine Is Null) Or (AL.Fine>=" & _db.ScriviData(dataMin.ToString) & "))"
                            End If
                            ' Both tables are restricted to the same archive index, as is every
                            ' subquery in this method.
                            sql &= " AND L.Archivio = " & _indiceArchivio.ToString
                            sql &= " AND L.Codice = AL.Lavoratore"
                            sql &= " ORDER BY L.Nome"
                        End If

                        cursore = _db.Query(sql)

                        While cursore.Eof = False
                            Dim codice As Integer
                            codice = cursore.Campi("Lavoratore").Valore
                            If elenco.Contains(codice) = False Then
                                elenco.Add(codice)
                            End If
                            cursore.MoveNext()
                        End While
                        cursore.Chiudi()

                    Else

                        ' Without name order every row is added as it comes, with no Contains
                        ' check: Soluzione 1 reads a_Lav rows directly and Soluzione 2 uses SELECT
                        ' DISTINCT.
                        If dataMax = #1/1/1900# And dataMin = #1/1/1900# Then
                            'Soluzione 1
                            sql = "SELECT Codice AS Lavoratore FROM a_Lav"
                            sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                            sql &= " AND Ditta " & filtroDitte
                            sql &= " AND Attivo = 'S'"
                        Else
                            'Soluzione2
                            sql = "SELECT DISTINCT Lavoratore"
                            sql &= " FROM a_Lav_AnamLav"
                            sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                            sql &= " AND Ditta " & filtroDitte
                            sql &= " AND Attivo = 'S'"

                            If dataMax <> #1/1/1900# Then
                                sql &= " AND ((Inizio Is Null) Or (Inizio<=" & _db.ScriviData(dataMax.ToString) & "))"
                            End If
                            If dataMin <> #1/1/1900# Then
                                sql &= " AND ((Fine Is Null) Or (Fine>=" & _db.ScriviData(dataMin.ToString) & "))"
                            End If
                        End If

                        cursore = _db.Query(sql)

                        While cursore.Eof = False
                            Dim codice As Integer
                            codice = cursore.Campi("Lavoratore").Valore
                            elenco.Add(codice)
                            cursore.MoveNext()
                        End While
                        cursore.Chiudi()

                    End If
                ' Same structure as ElencoLavoratoriDitta, plus a risk restriction chosen by
                ' param1. isCancerogeno and isChimico select a_Rischi codes of Tipo 'L' with the
                ' matching flag. Any other non-blank text is trimmed, upper-cased and matched
                ' against Rischio. A blank param1 adds no restriction, which makes the result
                ' equal to ElencoLavoratoriDitta. The two keywords are compared exactly, so
                ' different capitals turn them into a risk name.
                Case "ElencoLavoratoriDittaConRischio"
                    'ATTENZIONE: filtro sul medico NON previsto !!

                    'Deve utilizzare il profilo per il filtraggio dei lavoratori.
                    'param1 contine tpRischio o se cancerogeno (isCancerogeno) o chimico (isChimico) o rischio specifico
                    '                  es. "isCancerogeno"
                    '                          "isChimico"
                    '                          "rischio specifico"


                    '1) elenco lavoratori legati alla ditta (con discendenti se utilizzo alberi) e a tutti i discendenti con rischio
                    '2) se indicato definitivo anche tutti i lavoratori il cui definitivo e' societario alla ditta indicata (con discendenti) e  ai discendenti con rischio

                    Dim filtroDitte As String
                    filtroDitte = FiltroDiscendentiDitta(elencoCodici)


                    If flagOrderByName = True Then
                        'Aggiunta per ordine nome
                        If dataMax = #1/1/1900# And dataMin = #1/1/1900# Then
                            'Soluzione 1
                            sql = "SELECT Codice AS Lavoratore FROM a_Lav"
                            sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                            sql &= " AND Ditta " & filtroDitte
                            sql &= " AND Attivo = 'S'"
                            ' In Soluzione 1 the risk code is taken from the worker's MaxLav
                            ' column, whereas Soluzione 2 tests the Codice column of the
                            ' a_Lav_AnamLav row instead.
                            If param1 = "isCancerogeno" Then
                                sql &= " AND MaxLav IN (SELECT Codice FROM a_Rischi"
                                sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                                sql &= " AND Tipo = 'L'"
                                sql &= " AND Cancerogeno = 'S')"
                            ElseIf param1 = "isChimico" Then
                                sql &= " AND MaxLav IN (SELECT Codice FROM a_Rischi"
                                sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                                sql &= " AND Tipo = 'L'"
                                sql &= " AND Chimico = 'S')"
                            ElseIf param1.Trim <> "" Then
                                sql &= " AND MaxLav IN (SELECT Codice FROM a_Rischi"
                                sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                                sql &= " AND Tipo = 'L'"
                                ' The trimmed, upper-cased text is passed through
                                ' FunzioniGen.TogliApici before it is placed between the single
                                ' quotes of the literal.
                                sql &= " AND Rischio = '" & FunzioniGen.TogliApici(param1.Trim.ToUpper) & "')"
                            End If

                            sql &= " ORDER BY Nome"
                        Else
                            'Soluzione2
                            sql = "SELECT AL.Lavoratore"
                            sql &= " FROM a_Lav_AnamLav AL, a_Lav L"
                            sql &= " WHERE AL.Archivio = " & _indiceArchivio.ToString
                            sql &= " AND AL.Ditta " & filtroDitte
                            ' Here the subquery compares a_Rischi codes with AL.Codice, the period
                            ' row's own code, not with any column of a_Lav.
                            If param1 = "isCancerogeno" Then
                                sql &= " AND AL.Codice IN (SELECT Codice FROM a_Rischi"
                                sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                                sql &= " AND Tipo = 'L'"
                                sql &= " AND Cancerogeno = 'S')"
                            ElseIf param1 = "isChimico" Then
                                sql &= " AND AL.Codice IN (SELECT Codice FROM a_Rischi"
                                sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                                sql &= " AND Tipo = 'L'"
                                sql &= " AND Chimico = 'S')"
                            ElseIf param1.Trim <> "" Then
                                sql &= " AND AL.Codice IN (SELECT Codice FROM a_Rischi"
                                sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                                sql &= " AND Tipo = 'L'"
                                sql &= " AND Rischio = '" & FunzioniGen.TogliApici(param1.Trim.ToUpper) & "')"
                            End If

                            ' The Attivo test follows the risk subquery, but all conditions are
                            ' joined by AND, so its position does not change the result.
                            sql &= " AND AL.Attivo = 'S'"

                            If dataMax <> #1/1/1900# Then
                                sql &= " AND ((AL.Inizio Is Null) Or (AL.Inizio<=" & _db.ScriviData(dataMax.ToString) & "))"
                            End If
                            If dataMin <> #1/1/1900# Then
                                sql &= " AND ((AL.Fine Is Null) Or (AL.Fine>=" & _db.ScriviData(dataMin.ToString) & "))"
                            End If
                            sql &= " AND L.Archivio = " & _indiceArchivio.ToString
                            sql &= " AND L.Codice = AL.Lavoratore"
                            sql &= " ORDER BY L.Nome"
                        End If

                        cursore = _db.Query(sql)

                        While cursore.Eof = False
                            Dim codice As Integer
                            codice = cursore.Campi("Lavoratore").Valore
                            If elenco.Contains(codice) = False Then
                                elenco.Add(codice)
                            End If
                            cursore.MoveNext()
                        End While
                        cursore.Chiudi()

                    Else

                        ' This is the unordered variant of the risk query. As in
                        ' ElencoLavoratoriDitta, no Contains check follows, because Soluzione 1
                        ' reads a_Lav rows and Soluzione 2 is DISTINCT.
                        If dataMax = #1/1/1900# And dataMin = #1/1/1900# Then
                            'Soluzione 1
                            sql = "SELECT Codice AS Lavoratore FROM a_Lav"
                            sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                            sql &= " AND Ditta " & filtroDitte
                            sql &= " AND Attivo = 'S'"
                            If param1 = "isCancerogeno" Then
                                sql &= " AND MaxLav IN (SELECT Codice FROM a_Rischi"
                                sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                                sql &= " AND Tipo = 'L'"
                                sql &= " AND Cancerogeno = 'S')"
                            ElseIf param1 = "isChimico" Then
                                sql &= " AND MaxLav IN (SELECT Codice FROM a_Rischi"
                                sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                                sql &= " AND Tipo = 'L'"
                                sql &= " AND Chimico = 'S')"
                            ElseIf param1.Trim <> "" Then
                                sql &= " AND MaxLav IN (SELECT Codice FROM a_Rischi"
                                sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                                sql &= " AND Tipo = 'L'"
                                sql &= " AND Rischio = '" & FunzioniGen.TogliApici(param1.Trim.ToUpper) & "')"
                            End If
                        Else
                            'Soluzione2
                            sql = "SELECT DISTINCT Lavoratore"
                            sql &= " FROM a_Lav_AnamLav"
                            sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                            sql &= " AND Ditta " & filtroDitte
                            If param1 = "isCancerogeno" Then
                                sql &= " AND Codice IN (SELECT Codice FROM a_Rischi"
                                sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                                sql &= " AND Tipo = 'L'"
                                sql &= " AND Cancerogeno = 'S')"
                            ElseIf param1 = "isChimico" Then
                                sql &= " AND Codice IN (SELECT Codice FROM a_Rischi"
                                sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                                sql &= " AND Tipo = 'L'"
                                sql &= " AND Chimico = 'S')"
                            ElseIf param1.Trim <> "" Then
                                sql &= " AND Codice IN (SELECT Codice FROM a_Rischi"
                                sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                                sql &= " AND Tipo = 'L'"
                                sql &= " AND Rischio = '" & FunzioniGen.TogliApici(param1.Trim.ToUpper) & "')"
                            End If

                            sql &= " AND Attivo = 'S'"

                            If dataMax <> #1/1/1900# Then
                                sql &= " AND ((Inizio Is Null) Or (Inizio<=" & _db.ScriviData(dataMax.ToString) & "))"
                            End If
                            If dataMin <> #1/1/1900# Then
                                sql &= " AND ((Fine Is Null) Or (Fine>=" & _db.ScriviData(dataMin.ToString) & "))"
                            End If
                        End If

                        cursore = _db.Query(sql)

                        While cursore.Eof = False
                            Dim codice As Integer
                            codice = cursore.Campi("Lavoratore").Valore
                            elenco.Add(codice)
                            cursore.MoveNext()
                        End While
                        cursore.Chiudi()

                    End If

                ' Workers qualify only with an active row in a_Lav_Visite. With no dates any such
                ' visit is enough. With dates the visit must fall in the window, and
                ' GetElencoPrestazioni must also return, for that worker, at least one service
                ' whose codDitta is in elencoDitte.
                Case "ElencoLavoratoriDittaConVisite"
                    'ATTENZIONE: filtro sul medico NON previsto !!

                    '1) elenco lavoratori legati alla ditta (con discendenti se utilizzo alberi) in cui la ditta ha eseguito una visita
                    '2) se indicato definitivo anche tutti i lavoratori il cui definitivo e' societario alla ditta indicata (con discendenti) in cui la ditta ha eseguito una visita



                    'speculare a quella di GetElencoPrestazioni per la ditta e date indicate

                    'creo elenco ditte

                    Dim elencoDitte As New List(Of Integer)
                    Dim filtroDitte As String

                    filtroDitte = FiltroDiscendentiDitta(elencoCodici)

                    'tutte le ditte
                    For Each codDitta As Integer In elencoCodici
                        Dim elencodiscendenti As New List(Of Integer)
                        ' elencoDitte gathers, without repeats, what ElencoDiscendentiDitta
                        ' returns for each starting company; it is used only for the per-worker
                        ' service check, while the SQL text relies on filtroDitte.
                        elencodiscendenti = ElencoDiscendentiDitta(codDitta)
                        'Prima volta
                        If elencoDitte.Count = 0 Then
                            ' While elencoDitte is still empty, the next result is taken as the
                            ' list itself (the same object, not a copy); after that, new codes are
                            ' merged in with Contains.
                            elencoDitte = elencodiscendenti
                        Else
                            For Each disc As Integer In elencodiscendenti
                                'aggiungo nuovo codice all'elenco
                                If elencoDitte.Contains(disc) = False Then
                                    elencoDitte.Add(disc)
                                End If
                            Next
                        End If
                    Next

                    ' On the name-ordered path the Contains test comes before the check, so a
                    ' worker repeated by the join is looked up only once and the service lookup is
                    ' not repeated.
                    If flagOrderByName = True Then
                        'Aggiunta per ordine nome
                        If dataMax = #1/1/1900# And dataMin = #1/1/1900# Then
                            'Soluzione 1
                            sql = "SELECT Codice AS Lavoratore FROM a_Lav"
                            sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                            sql &= " AND Ditta " & filtroDitte
                            sql &= " AND Attivo = 'S'"
                            sql &= " AND Codice IN (SELECT Lavoratore FROM a_Lav_Visite"
                            sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                            sql &= " AND Attivo = 'S')"
                            sql &= " ORDER BY Nome"
                        Else
                            'Soluzione2
                            sql = "SELECT AL.Lavoratore"
                            sql &= " FROM a_Lav_AnamLav AL, a_Lav L"
                            sql &= " WHERE AL.Archivio = " & _indiceArchivio.ToString
                            sql &= " AND AL.Ditta " & filtroDitte
                            ' The visit subquery applies the window to the visit Data, and the
                            ' period tests below apply it again to the company period, so with
                            ' dates both must overlap the window.
                            sql &= " AND AL.Lavoratore IN (SELECT Lavoratore FROM a_Lav_Visite"
                            sql &= " WHERE Archivio = " & _indiceArchivio.ToString

                            If dataMax <> #1/1/1900# Then
                                sql &= " AND Data<=" & _db.ScriviData(dataMax.ToString)
                            End If
                            If dataMin <> #1/1/1900# Then
                                sql &= " AND Data>=" & _db.ScriviData(dataMin.ToString)
                            End If

                            sql &= " AND Attivo = 'S')"
                            sql &= " AND AL.Attivo = 'S'"

                            If dataMax <> #1/1/1900# Then
                                sql &= " AND ((AL.Inizio Is Null) Or (AL.Inizio<=" & _db.ScriviData(dataMax.ToString) & "))"
                            End If
                            If dataMin <> #1/1/1900# Then
                                sql &= " AND ((AL.Fine Is Null) Or (AL.Fine>=" & _db.ScriviData(dataMin.ToString) & "))"
                            End If

                            sql &= " AND L.Archivio = " & _indiceArchivio.ToString
                            sql &= " AND L.Codice = AL.Lavoratore"
                            sql &= " ORDER BY L.Nome"
                        End If

                        cursore = _db.Query(sql)

                        While cursore.Eof = False
                            Dim codice As Integer
                            codice = cursore.Campi("Lavoratore").Valore

                            'Se il lavoratore non e' presente nell'elenco lo controllo ed eventualmente lo aggiungo
                            If elenco.Contains(codice) = False Then

                                Dim flagOk As Boolean = False
                                ' Without dates the SQL alone decides, so every worker it returns
                                ' is accepted.
                                If dataMax = #1/1/1900# And dataMin = #1/1/1900# Then
                                    flagOk = True
                                Else
                                    'caricamento prestazioni del lavoratore tra le date indicate
                                    'in base alle date selezionate
                                    Dim listaPrest As New List(Of FunzioniLoc.Record_Prestazione)
                                    Dim elencoLavoratore As New List(Of Integer)
                                    elencoLavoratore.Add(codice)

                                    ' Loads the services of this single worker between dataMin and
                                    ' dataMax; the remaining arguments are fixed flags whose
                                    ' meaning belongs to GetElencoPrestazioni. The loop stops at
                                    ' the first service of a company in elencoDitte. Example:
                                    ' services at companies 7 and 9, with elencoDitte holding 3
                                    ' and 7, accept the worker at company 7.
                                    listaPrest = GetElencoPrestazioni(elencoLavoratore, False, False, False, True, dataMin, dataMax, 0, False, False, False)


                                    For Each prest As FunzioniLoc.Record_Prestazione In listaPrest
                                        If elencoDitte.Contains(prest.codDitta) Then
                                            flagOk = True
                                            Exit For
                                        End If
                                    Next
                                End If

                                If flagOk = True Then
                                    elenco.Add(codice)
                                End If
                            End If

                            cursore.MoveNext()
                        End While
                        cursore.Chiudi()

                    Else

                        'Conto i lavoratori
                        sql = "SELECT COUNT(Codice) FROM a_Lav"
                        sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                        sql &= " AND Ditta " & filtroDitte
                        sql &= " AND Attivo = 'S'"
                        sql &= " AND Codice IN (SELECT Lavoratore FROM a_Lav_Visite"
                        sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                        sql &= " AND Attivo = 'S')"

                        Dim objCount As Object

                        ' The count only sets the progress bar maximum. It always uses the
                        ' date-free query, so with dates the maximum can differ from the number of
                        ' rows actually read.
                        objCount = _db.QueryScalar(sql)

                        Dim numElementiDaControllare As Integer = 0

                        ' A null or DBNull count leaves the bar with a maximum of 1 rather than 0.
                        If Not (objCount Is DBNull.Value Or objCount Is Nothing) Then
                            numElementiDaControllare = CType(objCount, Integer)
                        Else
                            numElementiDaControllare = 1
                        End If

                        If dataMax = #1/1/1900# And dataMin = #1/1/1900# Then
                            'Soluzione 1
                            sql = "SELECT Codice AS Lavoratore FROM a_Lav"
                            sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                            sql &= " AND Ditta " & filtroDitte
                            sql &= " AND Attivo = 'S'"
                            sql &= " AND Codice IN (SELECT Lavoratore FROM a_Lav_Visite"
                            sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                            sql &= " AND Attivo = 'S')"
                        Else
                            'Soluzione2
                            sql = "SELECT DISTINCT Lavoratore"
                            sql &= " FROM a_Lav_AnamLav"
                            sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                            sql &= " AND Ditta " & filtroDitte
                            sql &= " AND Lavoratore IN (SELECT Lavoratore FROM a_Lav_Visite"
                            sql &= " WHERE Archivio = " & _indiceArchivio.ToString

                            If dataMax <> #1/1/1900# Then
                                sql &= " AND Data<=" & _db.ScriviData(dataMax.ToString)
                            End If
                            If dataMin <> #1/1/1900# Then
                                sql &= " AND Data>=" & _db.ScriviData(dataMin.ToString)
                            End If

                            sql &= " AND Attivo = 'S')"
                            sql &= " AND Attivo = 'S'"

                            If dataMax <> #1/1/1900# Then
                                sql &= " AND ((Inizio Is Null) Or (Inizio<=" & _db.ScriviData(dataMax.ToString) & "))"
                            End If
                            If dataMin <> #1/1/1900# Then
                                sql &= " AND ((Fine Is Null) Or (Fine>=" & _db.ScriviData(dataMin.ToString) & "))"
                            End If
                        End If

                        ' The bar is activated before flagRestart is set, and from here on the
                        ' Finally block turns it off on every way out of the method.
                        My.Forms.MainMenu.ProgressBar_Attiva(numElementiDaControllare, 1, True, FunzioniLoc.systemDB.VociLingua(9999, "Record"), True)
                        flagRestart = True

                        cursore = _db.Query(sql)

                        While cursore.Eof = False

                            My.Forms.MainMenu.ProgressBar_Incrementa()
                            ' Cancelling closes the cursor and returns a list holding only -1,
                            ' which callers must tell apart from real worker codes; the row just
                            ' reached is not examined.
                            If My.Forms.MainMenu.ProgressBar_ButtonAnnullaClicked Then
                                'annullo tutto
                                cursore.Chiudi()
                                elenco.Clear()
                                elenco.Add(-1)
                                Return elenco
                            End If

                            Dim codice As Integer
                            codice = cursore.Campi("Lavoratore").Valore

                            Dim flagOk As Boolean = False
                            ' Same acceptance rule as the name-ordered path, applied to every row.
                            ' There is no Contains check, since Soluzione 1 reads a_Lav rows and
                            ' Soluzione 2 is DISTINCT.
                            If dataMax = #1/1/1900# And dataMin = #1/1/1900# Then
                                flagOk = True
                            Else
                                Dim listaPrest As New List(Of FunzioniLoc.Record_Prestazione)
                                Dim elencoLavoratore As New List(Of Integer)
                                elencoLavoratore.Add(codice)

                                listaPrest = GetElencoPrestazioni(elencoLavoratore, False, False, False, True, dataMin, dataMax, 0, False, False, False)


                                For Each prest As FunzioniLoc.Record_Prestazione In listaPrest
                                    If elencoDitte.Contains(prest.codDitta) Then
                                        flagOk = True
                                        Exit For
                                    End If
                                Next
                            End If

                            If flagOk Then
                                elenco.Add(codice)
                            End If
                            cursore.MoveNext()
                        End While
                        cursore.Chiudi()

                    End If

                ' Lists worker codes of the whole archive, using the company list only for the
                ' non-empty check at the top. Only the exact value ATTIVO in param1 restricts the
                ' list to active workers; any other value also returns inactive ones.
                Case "ElencoLavoratoriArchivio"
                    'a) Tutti tutte le ditte
                    'b) Solo quelli attivi (param1 = ATTIVO)
                    sql = "SELECT Codice FROM a_Lav"
                    sql += " WHERE Archivio = " & _indiceArchivio.ToString
                    If param1 = "ATTIVO" Then
                        sql &= " AND Attivo = 'S'"
                    End If
                    sql &= " ORDER BY Codice"

                    cursore = _db.Query(sql)
                    While cursore.Eof = False
                        Dim codice As Integer
                        codice = cursore.Campi("Codice").Valore
                        elenco.Add(codice)
                        cursore.MoveNext()
                    End While
                    cursore.Chiudi()


                ' Job-role codes for the companies matched by filtroDitte, sorted by Mansione and
                ' then Ditta, so the same role from different companies appears side by side.
                Case "ElencoMansioniDitta"
                    '1) elenco tutte le mansioni della ditta

                    Dim filtroDitte As String
                    filtroDitte = FiltroDiscendentiDitta(elencoCodici)

                    sql = "SELECT Codice FROM a_Ditte_Mansioni"
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    sql &= " AND Ditta " & filtroDitte
                    sql &= " AND Attivo = 'S'"
                    sql &= " ORDER BY Mansione, Ditta"

                    cursore = _db.Query(sql)

                    While cursore.Eof = False
                        Dim codice As Integer
                        codice = cursore.Campi("Codice").Valore
                        elenco.Add(codice)
                        cursore.MoveNext()
                    End While
                    cursore.Chiudi()
                Case "ElencoMansioniDittaConRischioCanc"
                    '1) elenco tutte le mansioni della ditta con rischio cancerogeno

                    Dim filtroDitte As String
                    filtroDitte = FiltroDiscendentiDitta(elencoCodici)

                    sql = "SELECT Codice FROM a_Ditte_Mansioni"
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    sql &= " AND Ditta " & filtroDitte
                    sql &= " AND Attivo = 'S'"
                    ' Role risks are looked up in a_Rischi with Tipo 'D', while the worker cases
                    ' above use Tipo 'L'; only the Cancerogeno flag is tested here.
                    sql &= " AND Codice IN (SELECT Codice FROM a_Rischi"
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    sql &= " AND Tipo = 'D'"
                    sql &= " AND Cancerogeno = 'S')"
                    sql &= " ORDER BY Mansione, Ditta"

                    cursore = _db.Query(sql)

                    While cursore.Eof = False
                        Dim codice As Integer
                        codice = cursore.Campi("Codice").Valore
                        elenco.Add(codice)
                        cursore.MoveNext()
                    End While
                    cursore.Chiudi()

                Case "ElencoSopralluoghiDitta"
                    '1) elenco tutte i sopralluoghi de dell'elenco ditte

                    Dim filtroDitte As String
                    filtroDitte = FiltroDiscendentiDitta(elencoCodici)

                    sql = "SELECT Codice FROM a_Ditte_Sopralluoghi"
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    sql &= " AND Ditta " & filtroDitte
                    ' A null DataVisita passes both bounds, so undated inspections are returned
                    ' for any window. Their place in the DataVisita, Codice ordering follows how
                    ' the database sorts nulls.
                    If dataMax <> #1/1/1900# Then
                        sql &= " AND ((DataVisita Is Null) Or (DataVisita <=" & _db.ScriviData(dataMax.ToString) & "))"
                    End If
                    If dataMin <> #1/1/1900# Then
                        sql &= " AND ((DataVisita Is Null) Or (DataVisita >=" & _db.ScriviData(dataMin.ToString) & "))"
                    End If
                    sql &= " AND Attivo = 'S'"
                    sql &= " ORDER BY DataVisita, Codice"

                    cursore = _db.Query(sql)

                    While cursore.Eof = False
                        Dim codice As Integer
                        codice = cursore.Campi("Codice").Valore
                        elenco.Add(codice)
                        cursore.MoveNext()
                    End While
                    cursore.Chiudi()



            End Select

            ' An unrecognised tipo reaches this line with the list still empty.
            Return elenco
        Catch ex As Exception
            ' On error the message is shown and the partial list is cleared, so callers get the
            ' same empty result as for no matches.
            FunzioniGen.ExceptionMessage(ex)
            elenco.Clear()
            Return elenco
        Finally
            ' Runs after Return, cancel and Catch alike; the flag limits it to the unordered
            ' visits scan that activated the bar.
            If flagRestart = True Then
                My.Forms.MainMenu.ProgressBar_Disattiva()
            End If
        End Try
    End Function

End Class
