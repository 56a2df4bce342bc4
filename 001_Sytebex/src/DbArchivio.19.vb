' Copies a chosen set of workers' records from the archive into a separate statistics database.
' Each row is built as SQL text and run through fileStat.EseguiComando. EsportaDatiStat first
' writes two ParametriStatistica rows, then fills DatiPersonali, AnamnesiLavorativa,
' AnamnesiPatologica, Vaccinazioni, Invalidita, EsamiStrumentali, Giudizi and Visite for each
' worker, and finally a Ditte row for every company linked in the exported job histories. All of a
' worker's rows carry one shared code string, which links the tables in the output. Text fields
' equal to "@@@@@" and numbers equal to -99 are written as SQL Null, and a powerUser permission
' turns failed inserts into an end-of-run report instead of a stop.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class DbArchivio

    ''' <summary>
    ''' Returns True when every section has been written. In power-user mode it also returns True
    ''' after failed rows. Outside that mode it returns False at the first failed insert, and it
    ''' returns False on any exception. Every GetElencoCodici call here receives dataFine before
    ''' dataInizio. flag_omettiNome hides identities, flag_soloLavAtt keeps only the current job,
    ''' and flag_soloUltVisit keeps only the latest judgment and the latest visit.
    ''' </summary>
    Friend Function EsportaDatiStat(ByVal fileStat As DataAccess.Database, ByVal elencoLavoratori As System.Collections.Generic.List(Of Integer), ByVal flag_omettiNome As Boolean, ByVal flag_soloLavAtt As Boolean, ByVal flag_soloUltVisit As Boolean, ByVal dataInizio As Date, ByVal dataFine As Date) As Boolean
        Dim descr As String = ""
        Dim numLav As Integer = 0
        Dim countLav, Flag_user, countInsQueryMax As Integer
        ' i_maxLav is reused by three sections in turn: the current job code, then the latest
        ' judgment code, then the latest visit code. Each section reloads it before its loop and
        ' compares each record code against it, so a reload must stay ahead of the loop that reads
        ' it.
        Dim i_maxLav As Integer = 0
        ' elencoCod holds the record codes for the section being written. It is cleared or
        ' replaced at the start of each section, so no section sees codes left over from the
        ' previous one.
        Dim elencoCod As New List(Of Integer)
        ' elencoDitte collects each distinct company code met in job-history rows, across all
        ' workers. After the worker loop it drives the Ditte table, so it must be filled before
        ' that loop ends.
        Dim elencoDitte As New List(Of Integer)
        Dim cf, errori, tipo, Query As String
        ' numErrori and errori change only in power-user mode: each failed statement adds one to
        ' the count and appends its SQL text, preceded by two line breaks.
        Dim numErrori As Long = 0
        Dim fl_power As Boolean = False
        Dim compet As String = ""
        Dim descrMans As String = ""

        Try
            ' When this returns True, a failed worker or company insert does not stop the export.
            ' The statement is recorded and the loops go on. The two parameter rows below are
            ' outside this rule and stop the export on any failure.
            fl_power = VersioniCustom.CustPermesso("powerUser")
            '----------------------------------------------------------------
            ' Crea la tabella con i parametri di estrazione
            descr = systemDB.VociLingua(3770, "Estrazione del") & " " & System.DateTime.Now.ToShortDateString()
            ' Row 1 holds the extraction label with today's short date text.
            ' Row 2 holds the archive name.
            Query = "INSERT INTO ParametriStatistica  VALUES (1,'" & TogliApici(descr) & "')"
            ' The result of EseguiComando is compared with zero. A value of zero or less counts as
            ' a failure, and the function returns False before any worker is processed.
            If fileStat.EseguiComando(Query) <= 0 Then
                EsportaDatiStat = False
                Exit Function
            End If
            ' Row 2 is the label plus the archive name without its path, cut to 255 characters
            ' before TogliApici is applied.
            descr = Left(systemDB.VociLingua(3771, "Archivio") & " " & NomeArchivioSenzaPath, 255)
            Query = "INSERT INTO ParametriStatistica  VALUES (2,'" & TogliApici(descr) & "')"
            If fileStat.EseguiComando(Query) <= 0 Then
                EsportaDatiStat = False
                Exit Function
            End If

            '----------------------------------------------------------------
            ' Compilazione tabella DatiPersonali
            MainMenu.ProgressBar_Incrementa()
            ' Each pass handles one worker code from elencoLavoratori, in list order. numLav
            ' counts workers from 1 and feeds the anonymous code and the anonymous name suffix.
            For Each countLav In elencoLavoratori
                Dim recLavAn As New Record_Lav_Anagrafica
                Dim recLavFam As New Record_Lav_AnamFam
                Dim recLavFis As New Record_Lav_AnamFis
                Dim temp, codice As String
                Dim cod As Integer
                temp = ""
                codice = ""
                cod = 0
                numLav += 1
                ' GetAttributo returns text. A non-numeric answer resets the registry record
                ' instead of loading it, so the fields below still have values to test against
                ' "@@@@@".
                temp = GetAttributo("L_maxAnagr", countLav, defaultDate, defaultDate)
                If IsNumeric(temp) Then
                    cod = CInt(temp)
                    recLavAn = Table_LavAnagrafica_Get(cod, True)
                Else
                    recLavAn.Reset(True)
                End If
                ' A code derived from recLavAn.cf through EsportaDatiStat_CodificaCF is used only
                ' when names are kept and cf is not "@@@@@". In every other case codice stays
                ' empty and the fallback below applies.
                If Not flag_omettiNome Then
                    If recLavAn.cf <> "@@@@@" Then
                        codice = EsportaDatiStat_CodificaCF(recLavAn.cf)
                    End If
                End If
                ' The fallback pads numLav with zeros to 25 characters. For numLav = 7, the
                ' concatenation gives 25 zeros plus "7", which is 26 characters. Substring(1)
                ' keeps the last 25: "0000000000000000000000007". The fallback also applies when
                ' the code routine returns an empty string.
                If codice = "" Then
                    codice = String.Concat("0000000000000000000000000", numLav.ToString)
                    codice = codice.Substring(codice.Length - 25)
                End If

                temp = GetAttributo("L_maxAnamFam", countLav, defaultDate, defaultDate)
                ' Unlike the registry lookup above, a text of "0" also counts as no record here,
                ' so the family history is reset instead of loaded. The physical history lookup
                ' below uses the same rule.
                If IsNumeric(temp) And temp <> "0" Then
                    cod = CInt(temp)
                    recLavFam = Table_LavAnamFam_Get(cod, True)
                Else
                    recLavFam.Reset(True)
                End If
                temp = GetAttributo("L_maxAnamFis", countLav, defaultDate, defaultDate)
                If IsNumeric(temp) And temp <> "0" Then
                    cod = CInt(temp)
                    recLavFis = Table_LavAnamFis_Get(cod, True)
                Else
                    recLavFis.Reset(True)
                End If


                ' DatiPersonali values are positional. The appends must follow the table's column
                ' order, and each branch of every If must add exactly one value with its comma, or
                ' the statement will not match the column count.
                Query = "INSERT INTO DatiPersonali VALUES ("
                Query &= "'" & Left(TogliApici(codice), 25) & "',"
                ' With names omitted, the name column gets "XXX_" plus the worker's sequence
                ' number, for example "XXX_7". The column that would hold recLavAn.cf gets Null
                ' further down.
                If flag_omettiNome Then
                    Query &= "'XXX_" & numLav.ToString & "',"
                Else
                    Query &= "'" & Left(TogliApici(recLavAn.nome), 50) & "',"
                End If

                Query &= "'" & TogliApici(recLavAn.sesso) & "',"
                ' The birth date is passed as text to ScriviData instead of being quoted here.
                ' Every date in this method follows this route.
                Query &= fileStat.ScriviData(recLavAn.n_data.ToString) & ","
                If recLavAn.n_comune = "@@@@@" Then
                    Query &= "Null" & ","
                Else
                    Query &= "'" & TogliApici(Left(recLavAn.n_comune, 100)) & "',"
                End If
                ' Both province columns are cut to two characters. Birthplace, state, nationality
                ' and residence town are cut to 100.
                If recLavAn.n_prov = "@@@@@" Then
                    Query &= "Null" & ","
                Else
                    Query &= "'" & TogliApici(Left(recLavAn.n_prov, 2)) & "',"
                End If
                If recLavAn.n_stato = "@@@@@" Then
                    Query &= "Null" & ","
                Else
                    Query &= "'" & TogliApici(Left(recLavAn.n_stato, 100)) & "',"
                End If
                If recLavAn.nazionalita = "@@@@@" Then
                    Query &= "Null" & ","
                Else
                    Query &= "'" & TogliApici(Left(recLavAn.nazionalita, 100)) & "',"
                End If
                If recLavAn.res_comune = "@@@@@" Then
                    Query &= "Null" & ","
                Else
                    Query &= "'" & TogliApici(Left(recLavAn.res_comune, 100)) & "',"
                End If
                If recLavAn.res_provincia = "@@@@@" Then
                    Query &= "Null" & ","
                Else
                    Query &= "'" & TogliApici(Left(recLavAn.res_provincia, 2)) & "',"
                End If
                If flag_omettiNome Then
                    Query &= "Null" & ","
                Else
                    If recLavAn.cf = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(recLavAn.cf, 16)) & "',"
                    End If
                End If
                If recLavFis.parto = "@@@@@" Then
                    Query &= "Null" & ","
                Else
                    Query &= "'" & TogliApici(Left(recLavFis.parto, 100)) & "',"
                End If
                If recLavFis.sviluppo = "@@@@@" Then
                    Query &= "Null" & ","
                Else
                    Query &= "'" & TogliApici(Left(recLavFis.sviluppo, 100)) & "',"
                End If
                If recLavFis.scolarita = "@@@@@" Then
                    Query &= "Null" & ","
                Else
                    Query &= "'" & TogliApici(Left(recLavFis.scolarita, 100)) & "',"
                End If
                ' Military service is the only field in this table that is Null both for "@@@@@"
                ' and for an empty string.
                If recLavFis.servMilit = "@@@@@" Or recLavFis.servMilit = "" Then
                    Query &= "Null" & ","
                Else
                    Query &= "'" & TogliApici(Left(recLavFis.servMilit, 1)) & "',"
                End If
                ' Male workers get eight Nulls, one for each value written in the Else branch:
                ' menarca, ciclo, dismenorrea, menop_anni and the four obstetric values. The two
                ' counts must stay equal. Any other sesso value, including empty, takes the Else
                ' branch.
                If recLavAn.sesso = "M" Then
                    Query &= "Null" & ","
                    Query &= "Null" & ","
                    Query &= "Null" & ","
                    Query &= "Null" & ","
                    Query &= "Null" & ","
                    Query &= "Null" & ","
                    Query &= "Null" & ","
                    Query &= "Null" & ","
                Else
                    ' These numbers are written quoted and cut to three characters of their text
                    ' form, so 12 becomes '12'. Only -99 gives Null.
                    If recLavFis.menarca = -99 Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & Left(recLavFis.menarca.ToString, 3) & "',"
                    End If
                    If recLavFis.ciclo = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(recLavFis.ciclo, 1)) & "',"
                    End If
                    If recLavFis.dismenorrea = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(recLavFis.dismenorrea, 1)) & "',"
                    End If
                    If recLavFis.menop_anni = -99 Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & Left(recLavFis.menop_anni.ToString, 3) & "',"
                    End If
                    If recLavFis.anamOstetrica1 = -99 Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & Left(recLavFis.anamOstetrica1.ToString, 3) & "',"
                    End If
                    If recLavFis.anamOstetrica2 = -99 Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & Left(recLavFis.anamOstetrica2.ToString, 3) & "',"
                    End If
                    If recLavFis.anamOstetrica3 = -99 Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & Left(recLavFis.anamOstetrica3.ToString, 3) & "',"
                    End If
                    If recLavFis.anamOstetrica4 = -99 Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & Left(recLavFis.anamOstetrica4.ToString, 3) & "',"
                    End If
                End If
                ' eredopatie has no "@@@@@" check. It is always written as a quoted value cut to
                ' one character.
                Query &= "'" & TogliApici(Left(recLavFam.eredopatie, 1)) & "',"
                If recLavFam.padre_patologia1 = "@@@@@" Then
                    Query &= "Null" & ","
                Else
                    Query &= "'" & TogliApici(Left(recLavFam.padre_patologia1, 100)) & "',"
                End If
                If recLavFam.padre_patologia2 = "@@@@@" Then
                    Query &= "Null" & ","
                Else
                    Query &= "'" & TogliApici(Left(recLavFam.padre_patologia2, 100)) & "',"
                End If
                If recLavFam.padre_causaDecesso = "@@@@@" Then
                    Query &= "Null" & ","
                Else
                    Query &= "'" & TogliApici(Left(recLavFam.padre_causaDecesso, 100)) & "',"
                End If
                If recLavFam.madre_patologia1 = "@@@@@" Then
                    Query &= "Null" & ","
                Else
                    Query &= "'" & TogliApici(Left(recLavFam.madre_patologia1, 100)) & "',"
                End If
                If recLavFam.madre_patologia2 = "@@@@@" Then
                    Query &= "Null" & ","
                Else
                    Query &= "'" & TogliApici(Left(recLavFam.madre_patologia2, 100)) & "',"
                End If
                If recLavFam.madre_causaDecesso = "@@@@@" Then
                    ' The last value closes the statement with ")" instead of a comma. Both
                    ' branches must keep this.
                    Query &= "Null" & ")"
                Else
                    Query &= "'" & TogliApici(Left(recLavFam.madre_causaDecesso, 100)) & "')"
                End If
                ' This failure handling follows every worker and company insert. In power-user
                ' mode it counts the failure, appends the SQL and moves on to the next row.
                ' Otherwise it returns False at once, and nothing after this point is written.
                If fileStat.EseguiComando(Query) <= 0 Then
                    If fl_power Then
                        numErrori += 1
                        errori &= vbCrLf & vbCrLf & Query
                    Else
                        EsportaDatiStat = False
                        Exit Function
                    End If
                End If

                '----------------------------------------------------------------
                ' Compilazione tabella Storia Lavorativa
                elencoCod.Clear()
                ' L_maxLav gives the worker's current job code. It filters the list in
                ' only-current mode and also marks the matching row with 'S' in either mode.
                temp = GetAttributo("L_maxLav", countLav, defaultDate, defaultDate)
                If IsNumeric(temp) Then
                    i_maxLav = CInt(temp)
                Else
                    i_maxLav = 0
                End If
                ' Only-current mode exports at most one job, and none when the code is 0 or not
                ' numeric. Otherwise every job that GetElencoCodici returns for the date range is
                ' exported.
                If flag_soloLavAtt Then
                    If i_maxLav <> 0 Then
                        elencoCod.Add(i_maxLav)
                    End If
                Else
                    elencoCod = GetElencoCodici("ElencoMansioniLavoratore", countLav, dataFine, dataInizio)
                End If

                For Each cod In elencoCod
                    Dim recLavAnam As New Record_Lav_AnamLav
                    Dim descrDitta As String = ""
                    ' ra(0) to ra(5) hold up to six risks for this job. Slots left at "@@@@@"
                    ' become Null columns.
                    Dim ra(5) As String
                    Dim countRischi, countEsami, contr As Integer
                    recLavAnam = Table_LavAnamLav_Get(cod, True)
                    For contr = 0 To 5
                        ra(contr) = "@@@@@"
                    Next
                    countRischi = 0
                    ' Risks are copied in list order and copying stops after the sixth. Once ra(5)
                    ' is filled, countRischi becomes 6, which is greater than 5, so the loop exits
                    ' before index 6 could be written. Any further risks are not exported.
                    For Each rischiRec In recLavAnam.elencoRischi
                        ra(countRischi) = rischiRec.rischio
                        countRischi += 1
                        If countRischi > 5 Then
                            Exit For
                        End If
                    Next
                    ' For a linked company, the name comes from the D_nomeDittaReparto attribute
                    ' and the code is added once to elencoDitte. Without a link, the job's
                    ' free-text company description is used and no Ditte row follows from it.
                    If recLavAnam.codDitta <> 0 Then
                        descrDitta = GetAttributo("D_nomeDittaReparto", recLavAnam.codDitta, defaultDate, defaultDate)
                        If Not elencoDitte.Contains(recLavAnam.codDitta) Then
                            elencoDitte.Add(recLavAnam.codDitta)
                        End If
                    Else
                        descrDitta = recLavAnam.descrDitta
                    End If

                    ' AnamnesiLavorativa columns, in order: code, start, end, company, task,
                    ' current flag, workplace, contract, hours, workstation, manager, six risks,
                    ' twelve exam and period pairs, and comments. Start and end dates equal to
                    ' defaultDate are written as Null.
                    Query = "INSERT INTO AnamnesiLavorativa VALUES ("
                    Query &= "'" & Left(TogliApici(codice), 25) & "',"  ' codice
                    If recLavAnam.inizio <> defaultDate Then
                        Query &= fileStat.ScriviData(recLavAnam.inizio.ToString) & ","  ' inizio
                    Else
                        Query &= "Null" & ","
                    End If
                    If recLavAnam.fine <> defaultDate Then
                        Query &= fileStat.ScriviData(recLavAnam.fine.ToString) & ","  ' fine
                    Else
                        Query &= "Null" & ","
                    End If
                    If descrDitta = "" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(descrDitta, 255)) & "',"
                    End If
                    If recLavAnam.mansione = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(recLavAnam.mansione, 100)) & "'," ' mansione
                    End If
                    ' 'S' marks the job whose code equals i_maxLav. In only-current mode this is
                    ' the single exported row.
                    If cod = i_maxLav Then
                        Query &= "'S',"
                    Else
                        Query &= "Null" & ","
                    End If
                    If recLavAnam.sede = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(recLavAnam.sede, 100)) & "',"  ' luogoLavoro
                    End If
                    ' Contract and hours codes above zero become list text through
                    ' VociLinguaElenco. Zero or negative codes are written as the literal 'n.d.',
                    ' not as Null.
                    If recLavAnam.codContratto > 0 Then
                        Query &= "'" & TogliApici(Left(systemDB.VociLinguaElenco("Contratto", recLavAnam.codContratto), 100)) & "',"  ' contratto
                    Else
                        Query &= "'n.d.',"  ' contratto
                    End If
                    If recLavAnam.codOrario > 0 Then
                        Query &= "'" & TogliApici(Left(systemDB.VociLinguaElenco("Orario", recLavAnam.codOrario), 100)) & "',"  ' orario
                    Else
                        Query &= "'n.d.',"  ' orario
                    End If
                    If recLavAnam.postazione = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(recLavAnam.postazione, 100)) & "',"  ' Postazione
                    End If
                    If recLavAnam.responsabile = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(recLavAnam.responsabile, 100)) & "',"  ' Responsabile
                    End If

                    For contr = 0 To 5
                        If ra(contr) <> "@@@@@" Then
                            Query &= "'" & TogliApici(Left(ra(contr), 100)) & "',"  ' Rischi
                        Else
                            Query &= "Null" & ","
                        End If
                    Next
                    ' Each of the twelve exam slots adds two columns, a name and a period. A
                    ' missing name writes two Nulls. A name with period -99 writes the name and
                    ' then Null, so every slot always adds exactly two values.
                    For countEsami = 0 To 11
                        If recLavAnam.esami(countEsami) <> "@@@@@" Then
                            Query &= "'" & TogliApici(Left(recLavAnam.esami(countEsami), 100)) & "',"  ' Esami
                            If recLavAnam.periodi(countEsami) <> -99 Then
                                Query &= recLavAnam.periodi(countEsami).ToString & "," ' Periodicità
                            Else
                                Query &= "Null" & ","
                            End If
                        Else
                            Query &= "Null" & ","
                            Query &= "Null" & ","
                        End If
                    Next
                    If recLavAnam.commenti = "@@@@@" Then
                        Query &= "Null" & ")"
                    Else
                        ' Job comments are written in full with no length cap. The same holds for
                        ' the free-text notes and comments in later tables.
                        Query &= "'" & TogliApici(recLavAnam.commenti) & "')"
                    End If
                    If fileStat.EseguiComando(Query) <= 0 Then
                        If fl_power Then
                            numErrori += 1
                            errori &= vbCrLf & vbCrLf & Query
                        Else
                            EsportaDatiStat = False
                            Exit Function
                        End If
                    End If
                Next

                '----------------------------------------------------------------
                ' Compilazione tabella Anamnesi Patologica
                elencoCod = GetElencoCodici("ElencoAnamPatRemLavoratore", countLav, dataFine, dataInizio)
                ' No flag limits this section, or the vaccination, accident and exam sections.
                ' Each of them exports every code that GetElencoCodici returns for the date range.
                For Each cod In elencoCod
                    Dim recPat As New Record_Lav_AnamPatRem
                    recPat = Table_LavAnamPatRem_Get(cod, True)

                    Query = "INSERT INTO AnamnesiPatologica VALUES ("
                    Query &= "'" & Left(TogliApici(codice), 25) & "',"  ' codice
                    If recPat.patologia = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(recPat.patologia, 100)) & "',"
                    End If
                    ' inAtto has no Null check. It is always written as a quoted value cut to one
                    ' character, while etaInizio below goes in as a bare number.
                    Query &= "'" & TogliApici(Left(recPat.inAtto, 1)) & "',"
                    If recPat.etaInizio = -99 Then
                        Query &= "Null" & ","
                    Else
                        Query &= recPat.etaInizio.ToString & ","
                    End If
                    If recPat.terapia1 = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(recPat.terapia1, 200)) & "',"
                    End If
                    If recPat.terapia2 = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(recPat.terapia2, 200)) & "',"
                    End If
                    ' dose and durataAnni are written quoted and cut to 10 and 4 characters of
                    ' their text. -99 gives Null.
                    If recPat.dose = -99 Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & Left(recPat.dose.ToString, 10) & "',"
                    End If
                    If recPat.durataAnni = -99 Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & Left(recPat.durataAnni.ToString, 4) & "',"
                    End If
                    If recPat.dataInizio <> defaultDate Then
                        Query &= fileStat.ScriviData(recPat.dataInizio.ToString) & ","  ' data
                    Else
                        Query &= "Null" & ","
                    End If
                    If recPat.dataFine <> defaultDate Then
                        Query &= fileStat.ScriviData(recPat.dataFine.ToString) & ","  ' data
                    Else
                        Query &= "Null" & ","
                    End If
                    If recPat.dataDiagnosi <> defaultDate Then
                        Query &= fileStat.ScriviData(recPat.dataDiagnosi.ToString) & ","  ' data
                    Else
                        Query &= "Null" & ","
                    End If
                    If recPat.dataComunicazione <> defaultDate Then
                        ' The communication date is the last column, so it closes the statement in
                        ' both branches.
                        Query &= fileStat.ScriviData(recPat.dataComunicazione.ToString) & ")"  ' data
                    Else
                        Query &= "Null" & ")"
                    End If
                    If fileStat.EseguiComando(Query) <= 0 Then
                        If fl_power Then
                            numErrori += 1
                            errori &= vbCrLf & vbCrLf & Query
                        Else
                            EsportaDatiStat = False
                            Exit Function
                        End If
                    End If
                Next

                '----------------------------------------------------------------
                ' Compilazione tabella Vaccinazioni
                elencoCod = GetElencoCodici("ElencoVaccinazioniLavoratore", countLav, dataFine, dataInizio)
                For Each cod In elencoCod
                    Dim recVacc As New Record_Lav_Vaccinazioni
                    Dim numVacc, contDate, codMans As Integer
                    Dim codDitta As Integer = 0
                    Dim tariffaPrest As Single = 0
                    Dim dataMin As Date = defaultDate
                    recVacc = Table_LavVaccinazioni_Get(cod, True)
                    ' numVacc starts at zero for each vaccination and is counted in the date loop
                    ' that builds the row below.
                    numVacc = 0
                    ' The earliest non-empty date among the five dose dates is used to look up the
                    ' company and task held at that time. dataMin stays defaultDate if every dose
                    ' date is empty.
                    For contDate = 0 To 4
                        If dataMin = defaultDate Then
                            If recVacc.data(contDate) <> defaultDate Then
                                dataMin = recVacc.data(contDate)
                                Exit For
                            End If
                        End If
                    Next
                    ' GetDittaMansione_Lav receives the worker and a date, and codDitta and
                    ' descrMans are read after the call. codDitta feeds the tariff lookup and
                    ' descrMans fills the task column. The next four sections follow the same
                    ' pattern, each with its own record date.
                    GetDittaMansione_Lav(countLav, dataMin, codDitta, compet, descrMans)
                    ' The vaccination tariff is looked up with category "VA", the vaccine type,
                    ' the year of dataMin and the company. When every dose date is empty, the year
                    ' comes from defaultDate.
                    tariffaPrest = GetTariffaPrestazione("VA", recVacc.tipo, Year(dataMin), codDitta)

                    Query = "INSERT INTO Vaccinazioni VALUES ("
                    Query &= "'" & Left(TogliApici(codice), 25) & "',"  ' codice
                    If recVacc.tipo = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(recVacc.tipo, 100)) & "',"
                    End If
                    If descrMans = "" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(descrMans, 255)) & "',"  ' mansione
                    End If

                    ' numVacc counts the non-empty dose dates while they are written. For example,
                    ' dates in slots 0 and 2 give the columns date, Null, date, Null, Null and a
                    ' numVacc of 2.
                    For contDate = 0 To 4
                        If recVacc.data(contDate) <> defaultDate Then
                            numVacc += 1
                            Query &= fileStat.ScriviData(recVacc.data(contDate).ToString) & ","  ' data
                        Else
                            Query &= "Null" & ","
                        End If
                    Next
                    If recVacc.risposta = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(recVacc.risposta, 100)) & "',"
                    End If
                    If recVacc.titoli = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(recVacc.titoli, 100)) & "',"
                    End If
                    Query &= numVacc.ToString & ","
                    ' Tariffs go through ScriviDecimale, while other numbers in this method are
                    ' appended as plain ToString text.
                    Query &= fileStat.ScriviDecimale(tariffaPrest.ToString) & ")"
                    If fileStat.EseguiComando(Query) <= 0 Then
                        If fl_power Then
                            numErrori += 1
                            errori &= vbCrLf & vbCrLf & Query
                        Else
                            EsportaDatiStat = False
                            Exit Function
                        End If
                    End If
                Next

                '----------------------------------------------------------------
                ' Compilazione tabella Invalidità
                elencoCod = GetElencoCodici("ElencoInfortuniLavoratore", countLav, dataFine, dataInizio)
                For Each cod In elencoCod
                    Dim recInfortuni As New Record_Lav_Infortuni
                    Dim codMans As Integer
                    Dim codDitta As Integer = 0
                    Dim tipoInval As String = ""
                    recInfortuni = Table_LavInfortuni_Get(cod, True)
                    ' The accident date decides which company and task are looked up for this row.
                    GetDittaMansione_Lav(countLav, recInfortuni.data, codDitta, compet, descrMans)

                    ' The two damage types are joined with one space. "A" and "B" give "A B", a
                    ' single type is used alone, and with neither tipoInval stays empty and is
                    ' written as Null.
                    If recInfortuni.tipoDanno1 <> "@@@@@" Then
                        tipoInval = recInfortuni.tipoDanno1
                    End If
                    If recInfortuni.tipoDanno2 <> "@@@@@" Then
                        If tipoInval <> "" Then
                            tipoInval &= " "
                        End If
                        tipoInval &= recInfortuni.tipoDanno2
                    End If

                    Query = "INSERT INTO Invalidita VALUES ("
                    Query &= "'" & Left(TogliApici(codice), 25) & "',"  ' codice
                    If recInfortuni.data <> defaultDate Then
                        Query &= fileStat.ScriviData(recInfortuni.data.ToString) & ","  ' data
                    Else
                        Query &= "Null" & ","
                    End If
                    If descrMans = "" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(descrMans, 255)) & "',"  ' mansione
                    End If
                    If recInfortuni.tipo = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(recInfortuni.tipo, 100)) & "',"  ' tipo
                    End If
                    If tipoInval = "" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(tipoInval, 200)) & "',"  ' tipo invalidità
                    End If
                    If recInfortuni.domanda = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(recInfortuni.domanda, 1)) & "',"  ' domanda
                    End If
                    If recInfortuni.gradoInvalidita = -99 Then
                        Query &= "Null" & ")"
                    Else
                        ' gradoInvalidita is written as a bare number and closes the statement.
                        Query &= recInfortuni.gradoInvalidita.ToString & ")"  ' grado invalidità
                    End If
                    If fileStat.EseguiComando(Query) <= 0 Then
                        If fl_power Then
                            numErrori += 1
                            errori &= vbCrLf & vbCrLf & Query
                        Else
                            EsportaDatiStat = False
                            Exit Function
                        End If
                    End If
                Next

                '----------------------------------------------------------------
                ' Compilazione tabella Esami
                elencoCod = GetElencoCodici("ElencoEsamiLavoratore", countLav, dataFine, dataInizio)
                For Each cod In elencoCod
                    Dim recEsami As New Record_Lav_Esami
                    Dim count, codMans As Integer
                    Dim codDitta As Integer = 0
                    Dim tariffaPrest As Single = 0
                    recEsami = Table_LavEsami_Get(cod, True)
                    GetDittaMansione_Lav(countLav, recEsami.data, codDitta, compet, descrMans)
                    ' The exam tariff uses category "E", the exam type and the year of the exam
                    ' date.
                    tariffaPrest = GetTariffaPrestazione("E", recEsami.tipo, Year(recEsami.data), codDitta)

                    Query = "INSERT INTO EsamiStrumentali VALUES ("
                    Query &= "'" & Left(TogliApici(codice), 25) & "',"  ' codice
                    If recEsami.data <> defaultDate Then
                        Query &= fileStat.ScriviData(recEsami.data.ToString) & ","  ' data
                    Else
                        Query &= "Null" & ","
                    End If
                    If descrMans = "" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(descrMans, 255)) & "',"  ' mansione
                    End If
                    If recEsami.tipo = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(recEsami.tipo, 100)) & "',"  ' tipo
                    End If
                    For count = 0 To 2
                        If recEsami.conclusioni(count) = "@@@@@" Then
                            Query &= "Null" & ","
                        Else
                            Query &= "'" & TogliApici(Left(recEsami.conclusioni(count), 100)) & "',"  ' conclusioni
                        End If
                    Next
                    ' Five numeric results follow, where -99.99 means missing. The text is trimmed
                    ' and a comma decimal separator becomes a dot, so "4,25" is written as 4.25.
                    ' An unquoted comma would split the value into two columns and shift
                    ' everything after it.
                    For count = 0 To 4
                        If recEsami.risultato(count) = -99.99 Then
                            Query &= "Null" & ","
                        Else
                            Dim rx As String = recEsami.risultato(count).ToString.Trim
                            rx = rx.Replace(",", ".")
                            Query &= rx & ","  ' risultato
                        End If
                    Next
                    If recEsami.um = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(recEsami.um, 10)) & "',"  ' um
                    End If
                    If recEsami.nellaNorma = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(recEsami.nellaNorma, 1)) & "',"  ' nella norma
                    End If
                    Query &= fileStat.ScriviDecimale(tariffaPrest.ToString) & ")"
                    If fileStat.EseguiComando(Query) <= 0 Then
                        If fl_power Then
                            numErrori += 1
                            errori &= vbCrLf & vbCrLf & Query
                        Else
                            EsportaDatiStat = False
                            Exit Function
                        End If
                    End If
                Next

                '----------------------------------------------------------------
                ' Compilazione tabella Giudizi
                elencoCod.Clear()
                ' L_codUltimoGiudizio gives the latest judgment code, used as i_maxLav was for
                ' jobs. flag_soloUltVisit governs both this section and Visite.
                temp = GetAttributo("L_codUltimoGiudizio", countLav, defaultDate, defaultDate)
                If IsNumeric(temp) Then
                    i_maxLav = CInt(temp)
                Else
                    i_maxLav = 0
                End If
                If flag_soloUltVisit Then
                    If i_maxLav <> 0 Then
                        elencoCod.Add(i_maxLav)
                    End If
                Else
                    elencoCod = GetElencoCodici("ElencoGiudiziLavoratore", countLav, dataFine, dataInizio)
                End If
                For Each cod In elencoCod
                    Dim recGiud As New Record_Lav_Giudizi
                    Dim codMans As Integer
                    Dim tipoRischio As String = ""
                    Dim giudizioMans As String = "@@@@@"
                    Dim giudizioRi As String = "@@@@@"
                    Dim codDitta As Integer = 0
                    recGiud = Table_LavGiudizi_Get(cod, True)
                    GetDittaMansione_Lav(countLav, recGiud.data, codDitta, compet, descrMans)
                    ' The task judgment uses the "TipoGiudizio" list text when its coded type is
                    ' above zero. Otherwise it uses the free text if that is not empty. Otherwise
                    ' it stays "@@@@@" and is written as Null. The RI judgment follows the same
                    ' rule with the "TipoGiudizioRI" list.
                    If recGiud.mansTipoGiudizio > 0 Then
                        giudizioMans = systemDB.VociLinguaElenco("TipoGiudizio", recGiud.mansTipoGiudizio)
                    ElseIf recGiud.mansGiudizio <> "" Then
                        giudizioMans = recGiud.mansGiudizio
                    End If
                    If recGiud.riTipoGiudizio > 0 Then
                        giudizioRi = systemDB.VociLinguaElenco("TipoGiudizioRI", recGiud.riTipoGiudizio)
                    ElseIf recGiud.riGiudizio <> "" Then
                        giudizioRi = recGiud.riGiudizio
                    End If

                    Query = "INSERT INTO Giudizi VALUES ("
                    Query &= "'" & Left(TogliApici(codice), 25) & "',"  ' codice
                    ' The judgment date is written without a defaultDate check, unlike the dates
                    ' in the earlier tables.
                    Query &= fileStat.ScriviData(recGiud.data.ToString) & ","  ' data
                    If descrMans = "" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(descrMans, 255)) & "',"  ' mansione
                    End If
                    If cod = i_maxLav Then
                        Query &= "'S',"
                    Else
                        Query &= "Null" & ","
                    End If
                    ' tipoRischio is always looked up and written as a quoted value, never as
                    ' Null.
                    tipoRischio = systemDB.VociLinguaElenco("TipoRischio", recGiud.tipoRischio)
                    Query &= "'" & TogliApici(Left(tipoRischio, 200)) & "',"  ' tipo rischio
                    If giudizioMans = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(giudizioMans, 255)) & "',"  ' giudizio mansione
                    End If
                    If recGiud.mansLimitazioni = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(recGiud.mansLimitazioni) & "',"  ' limitazioni
                    End If
                    If recGiud.mansPrescrizioni = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(recGiud.mansPrescrizioni) & "',"  ' prescrizioni
                    End If
                    If giudizioRi = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(giudizioRi, 255)) & "',"  ' giudizio RI
                    End If
                    If recGiud.riCondizioni = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(recGiud.riCondizioni) & "',"  ' condizioni RI
                    End If
                    If recGiud.commenti = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(recGiud.commenti) & "',"  ' commenti
                    End If
                    ' Nine limitation categories are written. A flag of "S" at index n writes the
                    ' text of list entry n + 1, so index 0 gives entry 1. Any other flag gives
                    ' Null.
                    For count2 As Integer = 0 To 8
                        If recGiud.mansLimitazioniCategorie(count2) = "S" Then
                            Query &= "'" & TogliApici(systemDB.VociLinguaElenco("CategorieLimitazioni", count2 + 1)) & "',"  ' Categorie Limitazioni
                        Else
                            Query &= "Null" & ","
                        End If
                    Next
                    ' Prescription categories 0 to 7 are written in this loop. Index 8, which is
                    ' list entry 9, is written separately because it is the last column and closes
                    ' the statement with ")".
                    For count2 As Integer = 0 To 7
                        If recGiud.mansPrescrizioniCategorie(count2) = "S" Then
                            Query &= "'" & TogliApici(systemDB.VociLinguaElenco("CategoriePrescrizioni", count2 + 1)) & "',"  ' Categorie Prescrizioni
                        Else
                            Query &= "Null" & ","
                        End If
                    Next

                    If recGiud.mansPrescrizioniCategorie(8) = "S" Then
                        Query &= "'" & TogliApici(systemDB.VociLinguaElenco("CategoriePrescrizioni", 9)) & "')"  ' Categorie Prescrizioni
                    Else
                        Query &= "Null" & ")"
                    End If
                    If fileStat.EseguiComando(Query) <= 0 Then
                        If fl_power Then
                            numErrori += 1
                            errori &= vbCrLf & vbCrLf & Query
                        Else
                            EsportaDatiStat = False
                            Exit Function
                        End If
                    End If
                Next

                '----------------------------------------------------------------
                ' Compilazione tabella Visite
                elencoCod.Clear()
                ' L_codUltimaVisita replaces the judgment code in i_maxLav, so from here on 'S'
                ' marks the latest visit.
                temp = GetAttributo("L_codUltimaVisita", countLav, defaultDate, defaultDate)
                If IsNumeric(temp) Then
                    i_maxLav = CInt(temp)
                Else
                    i_maxLav = 0
                End If
                If flag_soloUltVisit Then
                    If i_maxLav <> 0 Then
                        elencoCod.Add(i_maxLav)
                    End If
                Else
                    elencoCod = GetElencoCodici("ElencoVisiteLavoratore", countLav, dataFine, dataInizio)
                End If

                For Each cod In elencoCod
                    Dim recVisita As New Record_Lav_Visite
                    Dim codMans As Integer
                    Dim tipoRischio = ""
                    Dim pack As String = ""
                    Dim bmi As String = ""
                    Dim x_imc, conteggio As Integer
                    Dim tariffaPrest As Single = 0
                    Dim codDitta As Integer = 0
                    Dim nome As String = ""
                    Dim Motivo As String = ""
                    recVisita = Table_LavVisite_Get(cod, True)
                    GetDittaMansione_Lav(countLav, recVisita.data, codDitta, compet, descrMans)
                    ' The visit tariff uses category "VI" with an empty type and the year of the
                    ' visit date.
                    tariffaPrest = GetTariffaPrestazione("VI", "", Year(recVisita.data), codDitta)

                    ' Motiviumani has 21 slots, indexes 0 to 20, one line per exam or
                    ' questionnaire of the visit. Empty slots become Null.
                    Dim Motiviumani(20) As String
                    For I = 0 To 20
                        Motiviumani(I) = ""
                    Next

                    ' rp has 22 slots, indexes 0 to 21, filled from fixed fields of certain exams.
                    ' Slots that are not filled keep "@@@@@" and become Null.
                    Dim rp(21) As String

                    For I = 0 To 21
                        rp(I) = "@@@@@"
                    Next
                    '----- Compilazione motivi umani
                    conteggio = -1
                    ' conteggio starts at -1 and is raised before each store, so the first line
                    ' goes to index 0. The guard conteggio < 20 lets the last store reach index 20
                    ' and skips everything after it. Exams fill the slots first and questionnaires
                    ' take what remains, so with 21 or more exams no questionnaire line is
                    ' written. Obsolete entries are skipped.
                    For Each AppEsame In recVisita.elencoEsami
                        If Not AppEsame.obsoleto And AppEsame.tipo = "E" And conteggio < 20 Then
                            Dim soggetto As String = ""
                            soggetto = systemDB.VociLingua(3766, "Esame") ' Esame
                            ' Each line is the label, the exam name, a colon and the outcome text
                            ' from the "EsitoEsame" list, in the form "label name: outcome".
                            Motivo = soggetto & " " & AppEsame.nome & ": " & systemDB.VociLinguaElenco("EsitoEsame", AppEsame.stato)
                            conteggio += 1
                            Motiviumani(conteggio) = Motivo
                            ' carica rischi psicosociali
                            Select Case AppEsame.codEsame
                                Case 6 ' aspe
                                    rp(0) = AppEsame.campo(6)
                                    rp(1) = AppEsame.campo(7)
                                    rp(2) = AppEsame.campo(8)
                                    rp(3) = AppEsame.campo(9)
                                Case 7 ' bad
                                    rp(4) = AppEsame.campo(1)
                                    rp(5) = AppEsame.campo(2)
                                    rp(6) = AppEsame.campo(3)
                                Case 10 ' nover
                                    rp(7) = AppEsame.campo(0)
                                    rp(8) = AppEsame.campo(1)
                                    rp(9) = AppEsame.campo(2)
                                    rp(10) = AppEsame.campo(3)
                                    rp(11) = AppEsame.campo(4)
                                    rp(12) = AppEsame.campo(5)
                                    rp(13) = AppEsame.campo(6)
                                Case 13 ' pai
                                    rp(14) = AppEsame.campo(4)
                                    rp(15) = AppEsame.campo(5)
                                    rp(16) = AppEsame.campo(6)
                                Case 15 ' qln
                                    rp(17) = AppEsame.campo(0)
                                    rp(18) = AppEsame.campo(1)
                                    rp(19) = AppEsame.campo(2)
                                    rp(20) = AppEsame.campo(3)
                                Case 16 ' sts
                                    rp(21) = AppEsame.campo(0)
                            End Select
                        End If
                    Next
                    For Each AppEsame In recVisita.elencoEsami
                        ' Questionnaires, with tipo "Q", continue the numbering where the exams
                        ' stopped and share the same limit. They fill no rp slots.
                        If Not AppEsame.obsoleto And AppEsame.tipo = "Q" And conteggio < 20 Then
                            Dim soggetto As String = ""
                            soggetto = systemDB.VociLingua(3767, "Questionario") ' Questionario
                            Motivo = soggetto & " " & AppEsame.nome & ": " & systemDB.VociLinguaElenco("EsitoEsame", AppEsame.stato)
                            conteggio += 1
                            Motiviumani(conteggio) = Motivo
                        End If
                    Next
                    '----- Fine Compilazione motivi umani

                    Query = "INSERT INTO Visite VALUES ("
                    Query &= "'" & Left(TogliApici(codice), 25) & "',"  ' codice
                    ' The visit date is written without a defaultDate check.
                    Query &= fileStat.ScriviData(recVisita.data.ToString) & ","  ' data
                    If descrMans = "" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(descrMans, 255)) & "',"  ' mansione
                    End If
                    If cod = i_maxLav Then
                        Query &= "'S',"
                    Else
                        Query &= "Null" & ","
                    End If
                    If recVisita.tipo = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(recVisita.tipo, 100)) & "',"  ' tipo visita
                    End If
                    If recVisita.motivo = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(recVisita.motivo, 100)) & "',"  ' motivo visita
                    End If
                    ' The risk type is always looked up and written quoted, as in Giudizi.
                    tipoRischio = systemDB.VociLinguaElenco("TipoRischio", recVisita.tipoRischio)
                    Query &= "'" & TogliApici(Left(tipoRischio, 200)) & "',"  ' tipo rischio
                    ' The five altriRischi values are always written as quoted single characters,
                    ' with no "@@@@@" check.
                    Query &= "'" & TogliApici(Left(recVisita.altriRischi(0), 1)) & "',"  ' altri rischi 1
                    Query &= "'" & TogliApici(Left(recVisita.altriRischi(1), 1)) & "',"  ' altri rischi 2
                    Query &= "'" & TogliApici(Left(recVisita.altriRischi(2), 1)) & "',"  ' altri rischi 3
                    Query &= "'" & TogliApici(Left(recVisita.altriRischi(3), 1)) & "',"  ' altri rischi 4
                    Query &= "'" & TogliApici(Left(recVisita.altriRischi(4), 1)) & "',"  ' altri rischi 5
                    If recVisita.note = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(recVisita.note) & "',"  ' note
                    End If
                    If recVisita.commenti = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(recVisita.commenti) & "',"  ' commenti
                    End If
                    If recVisita.peso = -99 Then
                        Query &= "Null" & ","
                    Else
                        Query &= recVisita.peso.ToString & ","  ' Peso
                    End If
                    If recVisita.altezza = -99 Then
                        Query &= "Null" & ","
                    Else
                        Query &= recVisita.altezza.ToString & ","  ' Altezza
                    End If
                    ' BMI is computed only when both weight and height are present. calcolaBMI
                    ' receives their text forms. An empty result gives Null, and otherwise a comma
                    ' separator becomes a dot, so "24,7" is written as 24.7.
                    If recVisita.peso <> -99 And recVisita.altezza <> -99 Then
                        bmi = calcolaBMI(recVisita.peso.ToString, recVisita.altezza.ToString)
                        If bmi = "" Then
                            Query &= "Null" & ","
                        Else
                            Dim bmiTesto As String = bmi.Trim
                            bmiTesto = bmiTesto.Replace(",", ".")
                            Query &= bmiTesto & ","  ' BMI
                        End If
                    Else
                        Query &= "Null" & ","
                    End If
                    If recVisita.pressMin = -99 Then
                        Query &= "Null" & ","
                    Else
                        Query &= recVisita.pressMin.ToString & ","  ' Pressione minima
                    End If
                    If recVisita.pressMax = -99 Then
                        Query &= "Null" & ","
                    Else
                        Query &= recVisita.pressMax.ToString & ","  ' Pressione massima
                    End If
                    If recVisita.freqCard = -99 Then
                        Query &= "Null" & ","
                    Else
                        Query &= recVisita.freqCard.ToString & ","  ' Frequenza cardiaca
                    End If
                    If recVisita.ipertensione = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(recVisita.ipertensione, 1)) & "',"
                    End If
                    If recVisita.terapiaIpertensione = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(recVisita.terapiaIpertensione, 1)) & "',"
                    End If
                    If recVisita.alvo = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(recVisita.alvo, 100)) & "',"  ' alvo
                    End If
                    If recVisita.diuresi = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(recVisita.diuresi, 100)) & "',"  ' diuresi
                    End If

                    If recVisita.insonnia = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(recVisita.insonnia, 1)) & "',"  ' Insonnia
                    End If
                    If recVisita.ipnotici = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(recVisita.ipnotici, 1)) & "',"  ' ipnotici
                    End If
                    If recVisita.dieta = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(recVisita.dieta, 100)) & "',"  ' Dieta
                    End If
                    If recVisita.caffe = -99 Then
                        Query &= "Null" & ","
                    Else
                        Query &= recVisita.caffe.ToString & ","  ' caffe
                    End If
                    If recVisita.superalcol = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(recVisita.superalcol, 1)) & "',"  ' superalcolici
                    End If
                    If recVisita.alcolici = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(recVisita.alcolici, 100)) & "',"  ' alcolici
                    End If
                    If recVisita.fumo = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(recVisita.fumo, 1)) & "',"  ' fumo
                    End If
                    If recVisita.fumo_numSigG = -99 Then
                        Query &= "Null" & ","
                    Else
                        Query &= recVisita.fumo_numSigG.ToString & ","  ' Fumo (sig/gg)
                    End If
                    If recVisita.fumo_anni = -99 Then
                        Query &= "Null" & ","
                    Else
                        Query &= recVisita.fumo_anni.ToString & ","  ' Fumo (Anni)
                    End If
                    If recVisita.fumo_anniEx = -99 Then
                        Query &= "Null" & ","
                    Else
                        Query &= recVisita.fumo_anniEx.ToString & ","  ' Fumo (anni smesso)
                    End If

                    ' PackYear is text. Empty gives Null, and otherwise it gets the same trim and
                    ' comma-to-dot treatment as BMI, so "12,5" is written as 12.5.
                    pack = recVisita.PackYear
                    If pack = "" Then
                        Query &= "Null" & ","
                    Else
                        Dim packTesto As String = pack.Trim
                        packTesto = packTesto.Replace(",", ".")
                        Query &= packTesto & ","  ' Fumo (Py)
                    End If

                    If recVisita.altriSintomi = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(recVisita.altriSintomi) & "',"  ' altri sintomi
                    End If
                    ' Ten symptom columns follow. Each is Null for "@@@@@" and otherwise cut to
                    ' 100 characters.
                    For count3 As Integer = 0 To 9
                        If recVisita.sintomo(count3) = "@@@@@" Then
                            Query &= "Null" & ","
                        Else
                            Query &= "'" & TogliApici(Left(recVisita.sintomo(count3), 100)) & "',"  ' Sintomi
                        End If
                    Next
                    ' Only elements 1, 5 and 8 of recVisita.ri are exported, each cut to 25
                    ' characters.
                    If recVisita.ri(1) = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(recVisita.ri(1), 25)) & "',"  ' Stato Ris
                    End If
                    If recVisita.ri(5) = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(recVisita.ri(5), 25)) & "',"  ' Terapia Ris
                    End If
                    If recVisita.ri(8) = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(recVisita.ri(8), 25)) & "',"  ' Adesione Ris
                    End If
                    For count4 As Integer = 0 To 20
                        If Motiviumani(count4) = "" Then
                            Query &= "Null" & ","
                        Else
                            Query &= "'" & TogliApici(Left(Motiviumani(count4), 100)) & "',"  ' Motivi umani
                        End If
                    Next
                    ' rp slots 0 to 20 are written here and slot 21 right after, with the same
                    ' formatting, giving 22 columns. Every value ends with a comma because the
                    ' tariff and operator columns follow.
                    For count5 As Integer = 0 To 20
                        If rp(count5) = "@@@@@" Then
                            Query &= "Null" & ","
                        Else
                            Query &= "'" & TogliApici(Left(rp(count5), 100)) & "',"  ' Rischi psicosociali
                        End If
                    Next

                    If rp(21) = "@@@@@" Then
                        Query &= "Null" & ","
                    Else
                        Query &= "'" & TogliApici(Left(rp(21), 100)) & "',"  ' Rischi psicosociali
                    End If
                    Query &= fileStat.ScriviDecimale(tariffaPrest.ToString) & ","  ' tariffa
                    ' mod_user is turned into a display name through systemDB.GetUserName. The
                    ' operator column is last and closes the statement.
                    If recVisita.mod_user = "@@@@@" Then
                        Query &= "Null" & ")"
                    Else
                        nome = systemDB.GetUserName(recVisita.mod_user)
                        Query &= "'" & TogliApici(Left(nome, 100)) & "')"  ' Operatore
                    End If
                    If fileStat.EseguiComando(Query) <= 0 Then
                        If fl_power Then
                            numErrori += 1
                            errori &= vbCrLf & vbCrLf & Query
                        Else
                            EsportaDatiStat = False
                            Exit Function
                        End If
                    End If
                Next
                ' The progress bar advances once per worker, after all of that worker's sections.
                ' One more step comes before the loop and one per company after it.
                MainMenu.ProgressBar_Incrementa()
            Next

            '----------------------------------------------------------------
            ' Crea la tabella con le Ditte da exportare
            For Each codDitta As Integer In elencoDitte
                ' One Ditte row is written per distinct code in elencoDitte, so only companies
                ' linked in exported job rows appear. In only-current mode these come from current
                ' jobs alone.
                Dim recDitta As New Record_Ditte
                Dim descrDitta As String = ""
                Dim descrArea As String = ""
                Dim descrComparto As String = ""
                Dim countVis As Integer = 0
                Dim durataTot As Integer = 0
                Dim tariffaPrest As Single = 0
                recDitta = Table_Ditte_Get(codDitta, True)
                descrDitta = GetAttributo("D_nomeDittaReparto", codDitta, defaultDate, defaultDate)
                descrArea = GetAttributo("D_nomeArea", codDitta, defaultDate, defaultDate)
                descrComparto = GetAttributo("D_nomeComparto", codDitta, defaultDate, defaultDate)

                ' Inspections in the date range are summed. countVis counts them all, durataTot
                ' adds their durations but skips -99, and tariffaPrest adds each inspection's
                ' category "S" tariff for its year and its own codDitta. For durations of 60, -99
                ' and 30, countVis is 3 and durataTot is 90.
                elencoCod = GetElencoCodici("ElencoSopralluoghiDitta", codDitta, dataFine, dataInizio)
                For Each codVis In elencoCod
                    Dim recVis As New Record_Ditte_Sopralluoghi
                    recVis = Table_DitteSopralluoghi_Get(codVis, True)
                    countVis += 1
                    If recVis.durata <> -99 Then
                        durataTot += recVis.durata
                    End If
                    tariffaPrest += GetTariffaPrestazione("S", "", Year(recVis.dataVisita), recVis.codDitta)
                Next
                Query = "INSERT INTO Ditte VALUES ("
                If descrComparto = "" Then
                    Query &= "Null" & ","
                Else
                    Query &= "'" & TogliApici(Left(descrComparto, 120)) & "',"  ' comparto
                End If
                If descrArea = "" Then
                    Query &= "Null" & ","
                Else
                    Query &= "'" & TogliApici(Left(descrArea, 120)) & "',"  ' area
                End If
                If descrDitta = "" Then
                    Query &= "Null" & ","
                Else
                    Query &= "'" & TogliApici(Left(descrDitta, 255)) & "',"  ' ditta
                End If
                ' The visit count and total duration are written as bare integers, and the summed
                ' tariff goes through ScriviDecimale.
                Query &= countVis.ToString & ","  ' visite
                Query &= durataTot.ToString & ","  ' durata
                Query &= fileStat.ScriviDecimale(tariffaPrest.ToString) & ","  ' tariffa
                If recDitta.commenti = "@@@@@" Then
                    Query &= "Null" & ")"
                Else
                    Query &= "'" & TogliApici(recDitta.commenti) & "')"  ' note
                End If
                If fileStat.EseguiComando(Query) <= 0 Then
                    If fl_power Then
                        numErrori += 1
                        errori &= vbCrLf & vbCrLf & Query
                    Else
                        EsportaDatiStat = False
                        Exit Function
                    End If
                End If
                MainMenu.ProgressBar_Incrementa()
            Next

            ' In power-user mode with failures, the raw list of statements goes to the clipboard
            ' first. errori then gets a header with the count and a closing note, and the longer
            ' text is shown as a critical message. The function still returns True.
            If fl_power Then
                If numErrori > 0 Then
                    Clipboard.Clear()
                    Clipboard.SetText(errori)
                    errori = "ERRORI: " & numErrori.ToString & vbCrLf & errori & vbCrLf & vbCrLf
                    errori &= vbCrLf & "Il testo del messaggio di errore è stato copiato negli Appunti"
                    Messaggio(TipoMsg.Critical, errori)
                End If
            End If

            ' The result is True whenever the loops complete, with or without recorded failures.
            EsportaDatiStat = True
        Catch ex As Exception
            ' Any exception, including one raised inside a lookup, is reported through
            ' ExceptionMessage and makes the function return False. The rows after it are not
            ' written.
            ExceptionMessage(ex)
            EsportaDatiStat = False
        End Try
    End Function

End Class
