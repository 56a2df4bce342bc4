Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Module FunzioniStampa


#Region "Registro Esposti"
    ''' <summary>
    ''' Fills the header and detail rows of actStampa for the register of workers exposed to
    ''' carcinogens. Tipo "A" lists company roles with carcinogenic risks, "B" lists each worker's
    ''' latest job record, and any other value is handled as "C" (earlier roles). Returns 1 on
    ''' success and -1 after an exception is shown.
    ''' </summary>
    Private Function riempiTab_RegEsposti_Registro(ByRef actStampa As Record_Stampa_Tes, ByVal codiceDitta As Integer, ByVal tipo As String) As Integer
        Dim risDB As Integer
        Dim recDitta As Record_Ditte
        Dim recDettaglio As New Record_Stampa_Det
        Dim contRec As Integer = 0
        Dim contGruppo As Integer = 0
        Dim colonna As Integer
        Dim testo(,) As String
        recDitta = New Record_Ditte
        Dim d As Integer = 0
        Dim tmpString As String
        Dim nome As String = ""
        Dim elencoDitteReparti As List(Of Integer)
        Dim recDittaReparto As Record_Ditte_Mansioni
        Dim i, ii, contaRischi, ax As Integer
        Dim recRischio As Record_Rischi
        Dim rig, n As Integer
        Dim recRepartoLoop As Record_Ditte_Mansioni
        Dim recRischioLoop As Record_Rischi
        Dim m As Integer
        Dim elencoLavDitta As List(Of Integer)
        Dim rLav As Record_Lav
        Dim rLavAnagr As Record_Lav_Anagrafica
        Dim rLavAnamLav As Record_Lav_AnamLav
        Dim contaRischiLav, ul, tmpInt, numLavMans As Integer
        Dim recRischioLav As Record_Rischi
        Dim elencoLavDitta_conMans As List(Of Integer)
        Dim recLav_Anagrafica As Record_Lav_Anagrafica
        Dim rLavORG As Record_Lav
        Dim elencoMansPrecLav As List(Of Integer)
        Dim codMans As Integer
        Dim rLavAnamLavMans As Record_Lav_AnamLav
        Dim primoRischio As Boolean
        Dim recRischioLavMans As Record_Rischi
        Dim arrRischi As Integer

        Try
            ' The "X" in testo(11) passes the system's print-date lock setting on to the report.
            If systemDB(DbSistema.ParamType.SysBloccaDataStampa) = "S" Then
                actStampa.testo(11) = "X"
            End If

            ' The company name printed in testo(0) comes from the D_nomeDittaReparto attribute of
            ' codiceDitta, not from recDitta. recDitta supplies every other header field: the
            ' registered-office (s_) and local-unit (ul_) data, the tax codes and the employer's
            ' details.
            tmpString = archivioDB.GetAttributo("D_nomeDittaReparto", codiceDitta, #1/1/1900#, #1/1/1900#, "", 0)  'Ragione sociale
            recDitta = archivioDB.Table_Ditte_Get(codiceDitta, False)
            actStampa.testo(0) = Strings.Left(tmpString, 100)   'ragione sociale
            'ind.sede comune e prov
            tmpString = recDitta.s_indirizzo & " " & recDitta.s_comune
            ' The parenthesis is added only when a province is present. An empty province gives
            ' just "address town", with no trailing brackets.
            If recDitta.s_provincia <> "" Then tmpString = tmpString & " (" & recDitta.s_provincia & ")"
            actStampa.testo(1) = Strings.Left(tmpString, 100)
            'ind.ul.loc comune e prov
            tmpString = recDitta.ul_indirizzo & " " & recDitta.ul_comune
            If recDitta.ul_provincia <> "" Then tmpString = tmpString & " (" & recDitta.ul_provincia & ")"
            actStampa.testo(2) = Strings.Left(tmpString, 100)

            ' The same address and town values are also written separately to testo(3)..testo(6),
            ' besides the combined lines in testo(1) and testo(2).
            actStampa.testo(3) = Strings.Left(recDitta.ul_indirizzo, 100)   'indirizzo ul locazione
            actStampa.testo(4) = Strings.Left(recDitta.s_indirizzo, 100)    'indirizzo sede
            actStampa.testo(5) = Strings.Left(recDitta.ul_comune, 100)  'comune ul locazione
            actStampa.testo(6) = Strings.Left(recDitta.s_comune, 100)   'comune sede

            ' Header values in ore are cut to 40 characters, and names and addresses in testo to
            ' 100.
            actStampa.ore(0) = Strings.Left(recDitta.cf, 40)
            actStampa.ore(1) = Strings.Left(recDitta.pi, 40)
            actStampa.ore(3) = Strings.Left(recDitta.ul_cap, 40)
            actStampa.ore(4) = Strings.Left(recDitta.s_cap, 40)
            actStampa.ore(5) = Strings.Left(recDitta.ul_provincia, 40)
            actStampa.ore(6) = Strings.Left(recDitta.s_provincia, 40)
            actStampa.ore(7) = Strings.Left(recDitta.ul_telefono, 40)
            actStampa.ore(8) = Strings.Left(recDitta.s_telefono, 40)
            actStampa.ore(9) = Strings.Left(recDitta.ul_codIstat, 40)
            actStampa.ore(10) = Strings.Left(recDitta.s_codIstat, 40)
            actStampa.ore(11) = Strings.Left(recDitta.ul_asl, 40)
            actStampa.ore(12) = Strings.Left(recDitta.codIstat, 40)
            actStampa.ore(13) = Strings.Left(recDitta.lavorazione, 40)
            actStampa.ore(14) = Strings.Left(recDitta.voceInail, 40)

            ' Fax numbers and employer data go to testo(17)..testo(23) with a 40-character cut,
            ' not the 100 used for the other testo entries.
            actStampa.testo(17) = Strings.Left(recDitta.ul_fax, 40)
            actStampa.testo(18) = Strings.Left(recDitta.s_fax, 40)

            actStampa.testo(19) = Strings.Left(recDitta.datoreLav_nome, 40)
            ' A birth date of 1/1/1900 is treated as unset and prints blank. Any other date is
            ' turned into text using the current culture before it is cut, unlike the fixed format
            ' used for ore(2).
            actStampa.testo(20) = If(recDitta.datoreLav_natoIl = #1/1/1900#, "", Strings.Left(recDitta.datoreLav_natoIl, 40))
            actStampa.testo(21) = Strings.Left(recDitta.datoreLav_natoA, 40)
            actStampa.testo(22) = Strings.Left(recDitta.datoreLav_indirizzo, 40)
            actStampa.testo(23) = Strings.Left(recDitta.datoreLav_qualifica, 40)

            ' Writes the current date as dd/MM/yyyy, whatever the machine culture.
            actStampa.ore(2) = Now.Date.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
            ' Only tipo "A" fills the header counts in ore(21)..ore(24): men, men with
            ' carcinogenic risk, women, and women with carcinogenic risk.
            If tipo = "A" Then
                ' CInt throws on a non-numeric attribute. The Catch below then turns this into -1.
                d = CInt(archivioDB.GetAttributo("D_numMaschi", codiceDitta, #1/1/1900#, #1/1/1900#, "", 0))
                actStampa.ore(21) = d
                d = CInt(archivioDB.GetAttributo("D_numRisCancMaschi", codiceDitta, #1/1/1900#, #1/1/1900#, "", 0))
                actStampa.ore(22) = d
                d = CInt(archivioDB.GetAttributo("D_numFemmine", codiceDitta, #1/1/1900#, #1/1/1900#, "", 0))
                actStampa.ore(23) = d
                d = CInt(archivioDB.GetAttributo("D_numRisCancFemmine", codiceDitta, #1/1/1900#, #1/1/1900#, "", 0))
                actStampa.ore(24) = d
            End If

            If tipo = "A" Then
                elencoDitteReparti = New List(Of Integer)
                ' Tipo A walks every role returned for ElencoMansioniDittaConRischioCanc and every
                ' risk in that role's elencoRischi. Each risk whose isCancerogeno is "S" becomes
                ' one group of exactly four detail rows, so a role with two such risks yields two
                ' groups.
                elencoDitteReparti = archivioDB.GetElencoCodici("ElencoMansioniDittaConRischioCanc", codiceDitta, #1/1/1900#, #1/1/1900#, "", False)
                For Each rep As Integer In elencoDitteReparti
                    recDittaReparto = New Record_Ditte_Mansioni
                    recDittaReparto = archivioDB.Table_DitteMansioni_Get(rep, True)
                    For Each recRischio In recDittaReparto.elencoRischi
                        If recRischio.isCancerogeno = "S" Then
                            'nuovo esposto nuovo gruppo avvio un nuovo foglio
                            Erase testo
                            ' Rows 1-20 become ore(0..19), and columns 1-4 are the four printed
                            ' lines of one group. Index 0 is never read. The array is rebuilt for
                            ' every risk so that no cell carries over from the previous group.
                            ReDim testo(20, 4)
                            ' tipoAgente chooses the layout. "S" puts one CAS number and quantity
                            ' in rows 1-2 of column 1. "P" spreads twelve components over rows 1-6
                            ' of all four columns. Any other value puts four components in rows
                            ' 7-8.
                            If recRischio.tipoAgente = "S" Then
                                'sost
                                If recRischio.nCas(0) <> "@@@@@" Then testo(1, 1) = recRischio.nCas(0)
                                tmpString = ""
                                ' The numeric quantity becomes text by implicit conversion, and
                                ' the unit follows after two spaces.
                                If recRischio.qtaAnno(0) <> -99.99 Then tmpString = recRischio.qtaAnno(0)
                                If recRischio.umN(0) <> "@@@@@" Then tmpString = tmpString & "  " & recRischio.umN(0)
                                testo(2, 1) = tmpString
                            ElseIf recRischio.tipoAgente = "P" Then
                                'prep
                                contaRischi = 0
                                ' Each pass takes three consecutive components, and i = 0, 3, 6, 9
                                ' maps to columns 1 to 4, so indices 0 through 11 are all used.
                                ' For i = 3, components 3, 4 and 5 land in rows 1-2, 3-4 and 5-6
                                ' of column 2.
                                For i = 0 To 9 Step 3
                                    contaRischi = contaRischi + 1
                                    If recRischio.nCas(i) <> "@@@@@" Then testo(1, contaRischi) = recRischio.nCas(i)
                                    tmpString = ""
                                    If recRischio.qtaAnno(i) <> -99.99 Then tmpString = recRischio.qtaAnno(i)
                                    If recRischio.umN(i) <> "@@@@@" Then tmpString = tmpString & "  " & recRischio.umN(i)
                                    testo(2, contaRischi) = tmpString

                                    If recRischio.nCas(i + 1) <> "@@@@@" Then testo(3, contaRischi) = recRischio.nCas(i + 1)
                                    tmpString = ""
                                    If recRischio.qtaAnno(i + 1) <> -99.99 Then tmpString = recRischio.qtaAnno(i + 1)
                                    If recRischio.umN(i + 1) <> "@@@@@" Then tmpString = tmpString & "  " & recRischio.umN(i + 1)
                                    testo(4, contaRischi) = tmpString

                                    If recRischio.nCas(i + 2) <> "@@@@@" Then testo(5, contaRischi) = recRischio.nCas(i + 2)
                                    tmpString = ""
                                    If recRischio.qtaAnno(i + 2) <> -99.99 Then tmpString = recRischio.qtaAnno(i + 2)
                                    If recRischio.umN(i + 2) <> "@@@@@" Then tmpString = tmpString & "  " & recRischio.umN(i + 2)
                                    testo(6, contaRischi) = tmpString
                                Next
                            Else
                                'preps
                                For i = 1 To 4
                                    ' Components 0 to 3 fill columns 1 to 4, one each. For
                                    ' example, nCas(2) goes to testo(7, 3) and its quantity text
                                    ' to testo(8, 3).
                                    If recRischio.nCas(i - 1) <> "@@@@@" Then testo(7, i) = recRischio.nCas(i - 1)
                                    tmpString = ""
                                    If recRischio.qtaAnno(i - 1) <> -99.99 Then tmpString = recRischio.qtaAnno(i - 1)
                                    If recRischio.umN(i - 1) <> "@@@@@" Then tmpString = tmpString & "  " & recRischio.umN(i - 1)
                                    testo(8, i) = tmpString
                                Next
                            End If
                            ' Rows 9 to 12 are set in column 1 only, so they appear on the first
                            ' of the group's four rows. Rows 10-12 act as agent-type boxes: the
                            ' matching one gets "X" and the other two get ".".
                            testo(9, 1) = recRischio.rischio
                            testo(10, 1) = "."
                            testo(11, 1) = "."
                            testo(12, 1) = "."
                            If recRischio.tipoAgente = "S" Then
                                testo(10, 1) = "X"
                            ElseIf recRischio.tipoAgente = "P" Then
                                testo(11, 1) = "X"
                            Else
                                testo(12, 1) = "X"
                            End If

                            ' The role that owns the risk and its INAIL code go in rows 19 and 20
                            ' of column 1. Other roles sharing the same risk are collected in
                            ' column 4 below.
                            testo(19, 1) = recDittaReparto.mansione
                            If recDittaReparto.voceInail <> "@@@@@" Then testo(20, 1) = recDittaReparto.voceInail

                            'controllo se per un rischio ci sono più mansioni 
                            For Each rep2 As Integer In elencoDitteReparti
                                If rep2 <> rep Then
                                    recRepartoLoop = New Record_Ditte_Mansioni
                                    recRepartoLoop = archivioDB.Table_DitteMansioni_Get(rep2, True)
                                    For Each recRischioLoop In recRepartoLoop.elencoRischi
                                        If recRischio.rischio = recRischioLoop.rischio Then
                                            'trovato aggiungo la mansione
                                            For ax = 13 To 15
                                                ' A cell never assigned since the ReDim holds
                                                ' Nothing, and VB string comparison treats Nothing
                                                ' as equal to "", so untouched slots count as free.
                                                If testo(ax, 4) = "" Then
                                                    testo(ax, 4) = recRepartoLoop.mansione
                                                    If recRepartoLoop.voceInail <> "@@@@@" Then testo(ax + 3, 4) = recRepartoLoop.voceInail
                                                    Exit For
                                                End If
                                            Next
                                        End If
                                    Next
                                End If
                            Next
                            'creo le rige
                            contGruppo = contGruppo + 1
                            ' Column ii of testo becomes detail row ii, and grid row r goes to
                            ' ore(r - 1). For example, testo(19, 1) lands in ore(18) of the
                            ' group's first row, and testo(13, 4) in ore(12) of its fourth row.
                            For ii = 1 To 4
                                recDettaglio.Reset(True)
                                recDettaglio.gruppo = contGruppo
                                ' contRec keeps counting across groups and workers, so riga
                                ' numbers run 1, 2, 3 through the whole print with no reset per
                                ' group.
                                contRec = contRec + 1
                                recDettaglio.riga = contRec
                                For colonna = 1 To 20
                                    recDettaglio.ore(colonna - 1) = Strings.Left(testo(colonna, ii), 100)
                                Next
                                actStampa.elencoRighe.Add(recDettaglio)
                            Next
                        End If
                    Next
                Next
            ElseIf tipo = "B" Then
                elencoLavDitta = New List(Of Integer)
                ' Tipo B takes each worker of the company, loads their personal record at maxAnagr
                ' and their job record at maxLav, and prints one line per carcinogenic risk of
                ' that job, plus one extra line for each further filled component of the risk.
                elencoLavDitta = archivioDB.GetElencoCodici("ElencoLavoratoriDitta", codiceDitta, #1/1/1900#, #1/1/1900#, "", True)
                For Each lavoratore As Integer In elencoLavDitta
                    rLav = New Record_Lav
                    rLavAnagr = New Record_Lav_Anagrafica
                    rLavAnamLav = New Record_Lav_AnamLav
                    contaRischiLav = 0
                    ul = 0
                    tmpInt = 0
                    rLav = archivioDB.Table_Lav_Get(lavoratore, False)
                    rLavAnagr = archivioDB.Table_LavAnagrafica_Get(rLav.maxAnagr, False)
                    rLavAnamLav = archivioDB.Table_LavAnamLav_Get(rLav.maxLav, True)  'True perché è l'ultimo record
                    ' Erase clears the previous worker's grid. A worker with no carcinogenic risk
                    ' keeps ul at 0 and adds no rows, because the row loop below runs from 1 to 0
                    ' and never touches the erased array.
                    Erase testo
                    For Each recRischioLav In rLavAnamLav.elencoRischi
                        If recRischioLav.isCancerogeno = "S" Then
                            contaRischiLav = contaRischiLav + 1
                            ul = ul + 1
                            ' ReDim Preserve can only grow the last dimension, so rows stay fixed
                            ' at 12 and ul counts printed lines. Erase leaves testo as Nothing,
                            ' and ReDim Preserve still works from there.
                            ReDim Preserve testo(12, ul)
                            ' Row 1 holds the risk's ordinal within this worker (1, 2, 3),
                            ' converted to text. It appears only on the risk's first line, not on
                            ' its continuation lines.
                            testo(1, ul) = contaRischiLav
                            testo(2, ul) = nome
                            testo(3, ul) = rLavAnamLav.mansione
                            testo(4, ul) = nome
                            ' The agent type is printed as a code: "1" for tipoAgente "S", "2" for
                            ' "P", and "3" for any other value, including an empty one.
                            If recRischioLav.tipoAgente = "S" Then
                                tmpString = "1"
                            ElseIf recRischioLav.tipoAgente = "P" Then
                                tmpString = "2"
                            Else
                                tmpString = "3"
                            End If
                            testo(5, ul) = tmpString
                            testo(6, ul) = recRischioLav.rischio
                            ' The first filled component goes on the risk's own row, and tmpInt
                            ' keeps its index. The loop below adds one extra row for each later
                            ' filled component, leaving rows 1-6 empty on those rows.
                            For m = 0 To 11
                                ' Besides CAS and quantity, the method and time texts use the
                                ' "@@@@@" unset marker, and the start and end dates use 1/1/1900.
                                ' Unset cells stay empty, so the print shows no placeholder.
                                If recRischioLav.nCas(m) <> "@@@@@" Then
                                    testo(7, ul) = recRischioLav.nCas(m)
                                    tmpString = ""
                                    If recRischioLav.qtaAnno(m) <> -99.99 Then tmpString = recRischioLav.qtaAnno(m)
                                    If recRischioLav.umN(m) <> "@@@@@" Then tmpString = tmpString & "  " & recRischioLav.umN(m)
                                    testo(8, ul) = tmpString
                                    If recRischioLav.metodo(m) <> "@@@@@" Then testo(9, ul) = recRischioLav.metodo(m)
                                    If recRischioLav.tempo(m) <> "@@@@@" Then testo(10, ul) = recRischioLav.tempo(m)
                                    If recRischioLav.inizio(m) <> #1/1/1900# Then testo(11, ul) = recRischioLav.inizio(m)
                                    If recRischioLav.fine(m) <> #1/1/1900# Then testo(12, ul) = recRischioLav.fine(m)
                                    tmpInt = m
                                    Exit For
                                End If
                            Next
                            ' Suppose components at indices 2 and 7 are filled. The first loop
                            ' puts index 2 on the risk's line and sets tmpInt = 2. This loop then
                            ' starts at 3 and adds one line for index 7. If no component is
                            ' filled, tmpInt stays 0 and nothing is added.
                            For n = tmpInt + 1 To 11
                                If recRischioLav.nCas(n) <> "@@@@@" Then
                                    ul = ul + 1
                                    ReDim Preserve testo(12, ul)
                                    testo(7, ul) = recRischioLav.nCas(n)
                                    tmpString = ""
                                    If recRischioLav.qtaAnno(n) <> -99.99 Then tmpString = recRischioLav.qtaAnno(n)
                                    If recRischioLav.umN(n) <> "@@@@@" Then tmpString = tmpString & "  " & recRischioLav.umN(n)
                                    testo(8, ul) = tmpString
                                    If recRischioLav.metodo(n) <> "@@@@@" Then testo(9, ul) = recRischioLav.metodo(n)
                                    If recRischioLav.tempo(n) <> "@@@@@" Then testo(10, ul) = recRischioLav.tempo(n)
                                    If recRischioLav.inizio(n) <> #1/1/1900# Then testo(11, ul) = recRischioLav.inizio(n)
                                    If recRischioLav.fine(n) <> #1/1/1900# Then testo(12, ul) = recRischioLav.fine(n)
                                End If
                            Next
                        End If
                    Next
                    'lavoratore trattato 
                    'creo le rige
                    For rig = 1 To ul
                        recDettaglio.Reset(True)
                        recDettaglio.gruppo = contGruppo
                        contRec = contRec + 1
                        recDettaglio.riga = contRec
                        For m = 1 To 12
                            recDettaglio.ore(m - 1) = Strings.Left(testo(m, rig), 100)
                        Next
                        ' The worker's personal data is written on the first row of the group
                        ' only.
                        If rig = 1 Then
                            ' The tax code, sex and birth province are cut to 40 characters, and
                            ' the name and towns to 100, matching the header widths used above.
                            recDettaglio.ore(12) = Strings.Left(rLav.cf, 40)
                            recDettaglio.ore(13) = Strings.Left(rLav.nome, 100)
                            recDettaglio.ore(14) = Strings.Left(rLav.sesso, 40)
                            ' A birth date of 1/1/1900 is treated as unset and left blank. Other
                            ' dates become text in the current culture.
                            If rLav.n_data <> #1/1/1900# Then recDettaglio.ore(15) = Strings.Left(rLav.n_data, 40)
                            recDettaglio.ore(16) = Strings.Left(rLavAnagr.n_comune, 100)
                            recDettaglio.ore(17) = Strings.Left(rLavAnagr.n_prov, 40)
                            recDettaglio.ore(18) = Strings.Left(rLavAnagr.res_comune, 100)
                            recDettaglio.ore(19) = Strings.Left(rLavAnagr.res_provincia, 40)
                        End If
                        actStampa.elencoRighe.Add(recDettaglio)
                    Next
                    ' Here the group number is raised after the rows, so the first worker's group
                    ' is 0. Every listed worker uses up a number, even one that produced no rows.
                    contGruppo = contGruppo + 1
                Next
            Else
                'tipo C
                elencoLavDitta_conMans = New List(Of Integer)
                ' Tipo C reads the same worker list as tipo B. For each worker it then fetches the
                ' earlier roles with carcinogenic exposure from ElencoMansPrecEspCancLavoratore,
                ' and builds a single wide row from them.
                elencoLavDitta_conMans = archivioDB.GetElencoCodici("ElencoLavoratoriDitta", codiceDitta, #1/1/1900#, #1/1/1900#, "", True)
                For Each lavoratore As Integer In elencoLavDitta_conMans
                    rLavORG = New Record_Lav
                    recLav_Anagrafica = New Record_Lav_Anagrafica
                    elencoMansPrecLav = New List(Of Integer)
                    numLavMans = 0
                    rLavORG = archivioDB.Table_Lav_Get(lavoratore, False)
                    recLav_Anagrafica = archivioDB.Table_LavAnagrafica_Get(rLavORG.maxAnagr, False)
                    elencoMansPrecLav = archivioDB.GetElencoCodici("ElencoMansPrecEspCancLavoratore", lavoratore, #1/1/1900#, #1/1/1900#, "", False)
                    ' Only workers with at least one earlier role that had carcinogenic exposure
                    ' get a row, one row per worker.
                    If elencoMansPrecLav.Count > 0 Then
                        'inserimento lav
                        recDettaglio.Reset(True)
                        recDettaglio.gruppo = contGruppo
                        contRec = contRec + 1
                        recDettaglio.riga = contRec

                        ' Personal data fill ore(0)..ore(5), all cut to 100 characters here, which
                        ' leaves ore(6)..ore(17) for up to six label and risk pairs.
                        recDettaglio.ore(0) = Strings.Left(rLavORG.cf, 100)
                        recDettaglio.ore(1) = Strings.Left(rLavORG.nome, 100)
                        recDettaglio.ore(2) = Strings.Left(rLavORG.sesso, 100)
                        If rLavORG.n_data <> #1/1/1900# Then recDettaglio.ore(3) = Strings.Left(rLavORG.n_data, 100)
                        recDettaglio.ore(4) = Strings.Left(recLav_Anagrafica.n_comune, 100)
                        recDettaglio.ore(5) = Strings.Left(recLav_Anagrafica.n_prov, 100)
                        Erase testo
                        ' numLavMans counts risks across all earlier roles of the worker. Only the
                        ' first carcinogenic risk of each role gets the "company - role" label, so
                        ' later risks of the same role print with a blank label.
                        For Each codMans In elencoMansPrecLav
                            rLavAnamLavMans = New Record_Lav_AnamLav
                            primoRischio = True
                            ' Each earlier role's job record is loaded on its own, and only its
                            ' risks with isCancerogeno "S" are counted and stored.
                            rLavAnamLavMans = archivioDB.Table_LavAnamLav_Get(codMans, True)
                            For Each recRischioLavMans In rLavAnamLavMans.elencoRischi
                                If recRischioLavMans.isCancerogeno = "S" Then
                                    numLavMans = numLavMans + 1
                                    ' The second dimension grows by one for each carcinogenic
                                    ' risk, keeping the earlier entries. Row 1 holds the label
                                    ' (blank after a role's first risk) and row 2 holds the
                                    ' rischio.
                                    ReDim Preserve testo(2, numLavMans)
                                    If primoRischio = True Then
                                        primoRischio = False
                                        ' The label names the company of that earlier role, looked
                                        ' up from the job record's codDitta rather than
                                        ' codiceDitta, followed by " - " and the role. A result
                                        ' looks like "company - role".
                                        tmpString = archivioDB.GetAttributo("D_nomeDittaReparto", rLavAnamLavMans.codDitta, #1/1/1900#, #1/1/1900#, "", 0)
                                        tmpString = tmpString & " - " & rLavAnamLavMans.mansione
                                        testo(1, numLavMans) = tmpString
                                    End If
                                    testo(2, numLavMans) = recRischioLavMans.rischio
                                End If
                            Next
                        Next
                        'copio
                        For arrRischi = 1 To numLavMans
                            ' Only the first six risks fit in the row. Risk 1 goes to ore(6) and
                            ' ore(7), and risk 6 goes to ore(16) and ore(17). Later risks are
                            ' counted but not printed.
                            If arrRischi <= 6 Then
                                recDettaglio.ore(4 + (arrRischi * 2)) = Strings.Left(testo(1, arrRischi), 100)   'attivita
                                recDettaglio.ore(5 + (arrRischi * 2)) = Strings.Left(testo(2, arrRischi), 100)     'rischio
                            End If
                        Next

                        ' A worker whose earlier-role list is not empty gets a row even if none of
                        ' those roles has a carcinogenic risk. In that case numLavMans is 0 and
                        ' ore(6) onward stays blank.
                        actStampa.elencoRighe.Add(recDettaglio)
                    End If
                Next

            End If
            ' Reached only when every branch has completed without an exception.
            risDB = 1

        Catch exception As Exception

            ' Rows added before the failure stay in actStampa.elencoRighe.
            ExceptionMessage(exception)

            ' Any exception from the database calls, a CInt conversion or array access ends the
            ' whole fill. No further groups or workers are processed after it.
            risDB = -1

        End Try

        ' Callers get only 1 or -1, because both the normal path and the Catch assign risDB before
        ' this line.
        Return risDB

    End Function


#End Region

End Module
