Imports System.Data.OleDb
Imports Sytebex.limiti
Imports Sytebex.FunzioniGen
Imports GestioneDB.LR

Partial Public Class DbArchivio

    '***************************************
    Private Function EsportaDatiStat_CodificaCF(ByVal codiceOrig As String) As String
        '
        ' crea un codice per il file di esportazione
        ' le cifre vengono spostate di 3 (modulo 10), le lettere di 3 posizioni (X,Y,Z -> A,B,C)
        ' (meglio non usare caratteri accentati o quelli non stampabili))
        ' gli inseriamo a mano cyfratura semplice per evitare che si sappia qual'é il cf
        '
        Dim codice As String = ""
        ' Each character is upper-cased and then shifted by three. A digit d becomes the last
        ' digit of d+3, so 8 gives 11 and then "1". A letter A to W moves three places forward,
        ' and X, Y and Z wrap to A, B and C. So "a7z" becomes "D0C".
        Try
            Dim i As Integer

            Dim d As String
            Dim Dcod As Integer
            Dim cnum As String
            '
            For i = 0 To codiceOrig.Length - 1
                d = ""
                cnum = ""
                d = codiceOrig.Substring(i, 1).ToUpper
                If IsNumeric(d) Then
                    ' Adding 3 to a single digit gives 3 to 12. The Substring keeps only the last
                    ' character, which is the same as taking the result modulo 10: 7 gives "10",
                    ' which becomes "0".
                    cnum = CShort(CDbl(d) + 3).ToString
                    cnum = cnum.Substring(Len(cnum) - 1)
                Else
                    Dcod = Asc(d)
                    If Dcod >= Asc("A"c) And Dcod <= Asc("Z"c) Then
                        Select Case Dcod
                            Case Asc("X"c)
                                cnum = "A"
                            Case Asc("Y"c)
                                cnum = "B"
                            Case Asc("Z"c)
                                cnum = "C"
                            Case Else
                                ' Only A to W reach this branch, so Dcod+3 stays between D and Z.
                                cnum = Chr(Dcod + 3)
                        End Select
                    Else
                        ' carattere estraneo
                        codice = ""
                        ' Any character that is neither a digit nor an upper-case letter after
                        ' ToUpper clears the partial result and stops the loop. The whole code
                        ' then returns "", not a truncated one. For example, "AB-1" gives "".
                        Exit For
                    End If
                End If
                codice = codice & cnum

            Next i


        Catch ex As Exception
            ' On any exception the error is reported and an empty code is returned, the same
            ' result as an invalid character.
            ExceptionMessage(ex)
            Return ""
        End Try
        '
        Return codice
        '
    End Function


    ''' <summary>
    ''' Rebuilds the export database fileStat table by table. It empties and refills Dizionario,
    ''' Intestazioni, ParametriEsportazione and Programmazione, and it only empties EsamiAmbulatori
    ''' and UnitaLocali. Programmazione gets one row per entry of elencoProg, after each entry is
    ''' completed from the master data. The first command that fails ends the method with False. No
    ''' transaction is opened here, so the tables already written keep their new contents.
    ''' </summary>
    Friend Function EsportaDatiProgr(ByVal fileStat As DataAccess.Database, ByVal elencoProg As List(Of FunzioniLoc.Record_ProgrammazioneExp)) As Boolean
        ' 
        Dim sql As String = ""
        Dim Codice As Integer = 0
        Dim i, k As Integer
        Dim arDesc As Record_Lav_Anagrafica
        Dim elencoIntesta() As String
        '

        Dim leggi1, leggi2 As String
        Dim m, j As Integer

        Try
            ' azzero la tabella Dizionario
            sql = "DELETE FROM Dizionario"

            '
            If fileStat.EseguiComando(sql) < 0 Then
                ' A DELETE on a table that is already empty affects zero rows, so only a negative
                ' result counts as failure. Every INSERT below instead requires at least one
                ' affected row.
                Return False
            End If
            '
            If VersioniCustom.CustPermesso("progr_exp_acc_EXCLUSIVE") Then
                '
                ' strutture organizzative 
                sql = "INSERT INTO Dizionario  VALUES ('" & "CIS" & "','" & "Sede Nord" & "')"

                ' Under the progr_exp_acc_EXCLUSIVE permission, three fixed structure codes are
                ' written to Dizionario with their descriptions before the footer entries.
                If fileStat.EseguiComando(sql) <= 0 Then
                    Return False
                End If
                '
                sql = "INSERT INTO Dizionario  VALUES ('" & "SCH" & "','" & "Sede Centro" & "')"

                If fileStat.EseguiComando(sql) <= 0 Then
                    Return False
                End If

                ' The AOUP description comes from CustDescr(""). It is passed through TogliApici
                ' because it is embedded between single quotes in the SQL text.
                sql = "INSERT INTO Dizionario  VALUES ('" & "AOUP" & "','" & TogliApici(VersioniCustom.CustDescr("")) & "')"

                If fileStat.EseguiComando(sql) <= 0 Then
                    Return False
                End If

            End If

            ' se ci sono dei flags particolari parametrici da esportare
            For j = 1 To 6
                ' Six fixed footer entries are written whatever the permission. Each key starts
                ' with FOOT_ and is followed by an exam name. The texts are identical except entry
                ' 3, which uses the feminine form.
                Select Case j
                    Case 1
                        leggi1 = "FOOT_ECG"
                        leggi2 = "L'interessato è tenuto a ritirare l'esito degli esami presso questa U.O entro 15 giorni dall'effettuazione"
                    Case 2
                        leggi1 = "FOOT_EMOCR.+ENZ.+ES.URINE+CREAT"
                        leggi2 = "L'interessato è tenuto a ritirare l'esito degli esami presso questa U.O entro 15 giorni dall'effettuazione"
                    Case 3
                        leggi1 = "FOOT_PAP TEST"
                        leggi2 = "L'interessata è tenuta a ritirare l'esito degli esami presso questa U.O entro 15 giorni dall'effettuazione"
                    Case 4
                        leggi1 = "FOOT_PSA"
                        leggi2 = "L'interessato è tenuto a ritirare l'esito degli esami presso questa U.O entro 15 giorni dall'effettuazione"
                    Case 5
                        leggi1 = "FOOT_SANGUE OCCULTO NELLE FECI"
                        leggi2 = "L'interessato è tenuto a ritirare l'esito degli esami presso questa U.O entro 15 giorni dall'effettuazione"
                    Case 6
                        leggi1 = "FOOT_TSH"
                        leggi2 = "L'interessato è tenuto a ritirare l'esito degli esami presso questa U.O entro 15 giorni dall'effettuazione"
                End Select
                ' Only the description goes through TogliApici. The keys are the fixed literals
                ' above and contain no apostrophes.
                sql = "INSERT INTO Dizionario  VALUES ('" & leggi1 & "','" & TogliApici(leggi2) & "')"


                If fileStat.EseguiComando(sql) <= 0 Then
                    Return False
                End If

            Next

            ' azzero la tabella EsamiAmbulatori
            sql = "DELETE FROM EsamiAmbulatori"

            '
            If fileStat.EseguiComando(sql) < 0 Then
                Return False
            End If


            ' azzero la tabella Intestazioni
            sql = "DELETE FROM Intestazioni"

            '
            If fileStat.EseguiComando(sql) < 0 Then
                Return False
            End If

            ' copio i dati della stampa da registro = tipo ->programmazione)
            ReDim elencoIntesta(5)
            ' Intestazioni always receives exactly six lines. With the permission they are fixed
            ' texts. Otherwise the first three lines of the programmazione print header are used,
            ' each cut to 100 characters, and the other three are empty. This assumes
            ' GetIntestazione returns at least three elements.
            If VersioniCustom.CustPermesso("progr_exp_acc_EXCLUSIVE") Then
                elencoIntesta(0) = "STRUTTURA SANITARIA DEMO"
                elencoIntesta(1) = "U.O. Medicina Preventiva del Lavoro"
                elencoIntesta(2) = "Struttura del Medico Competente"
                elencoIntesta(3) = "Ambulatorio Infermieristico"
                elencoIntesta(4) = "Ambulatorio di Radioprotezione medica"
                elencoIntesta(5) = "(Direttore Prof. Mario Rossi)"
            Else
                Dim risultato() As String
                risultato = FunzioniStampa.GetIntestazione(FunzioniStampa.TipoStampa.programmazione)
                elencoIntesta(0) = Left(risultato(0), 100)
                elencoIntesta(1) = Left(risultato(1), 100)
                elencoIntesta(2) = Left(risultato(2), 100)
                elencoIntesta(3) = ""
                elencoIntesta(4) = ""
                elencoIntesta(5) = ""
            End If

            For j = 1 To 6

                ' j runs from 1 to 6 and is used both as the row key and, minus one, as the array
                ' index.
                leggi1 = TogliApici(elencoIntesta(j - 1))
                '
                sql = "INSERT INTO Intestazioni  VALUES (" & j.ToString & ",'" & leggi1 & "')"

                If fileStat.EseguiComando(sql) <= 0 Then
                    Return False
                End If
            Next

            ' azzero la tabella ParametriEsportazione
            sql = "DELETE FROM ParametriEsportazione"

            '
            If fileStat.EseguiComando(sql) < 0 Then
                Return False
            End If

            ' data di creazione archivio
            '
            leggi1 = FunzioniLoc.systemDB.VociLingua(3770, "Estrazione del") & " " & Now.Date.ToShortDateString
            ' ParametriEsportazione gets three rows keyed 1, 2 and 3. They hold the localized
            ' extraction text with today's short date, the archive name cut to 255 characters, and
            ' the layout flag.
            sql = "INSERT INTO ParametriEsportazione  VALUES (" & 1 & ",'" & TogliApici(leggi1) & "')"

            If fileStat.EseguiComando(sql) <= 0 Then
                Return False
            End If

            ' tipo dell'archivio
            leggi1 = Left(FunzioniLoc.systemDB.VociLingua(3771, "Archivio") & " " & NomeArchivioSenzaPath, 255)
            sql = "INSERT INTO ParametriEsportazione  VALUES (" & 2 & ",'" & TogliApici(leggi1) & "')"

            If fileStat.EseguiComando(sql) <= 0 Then
                Return False
            End If

            ' flag R = diviso per struttura, L= diviso per dipendente
            leggi1 = "R"
            ' The flag is always "R" here. The comment above gives its meaning as split by
            ' structure.
            sql = "INSERT INTO ParametriEsportazione  VALUES (" & 3 & ",'" & leggi1 & "')"

            If fileStat.EseguiComando(sql) <= 0 Then
                Return False
            End If

            ' Azzera la tabella Unita Locali
            sql = "DELETE FROM UnitaLocali"

            '
            If fileStat.EseguiComando(sql) < 0 Then
                Return False
            End If
            ' modificato custom
            If VersioniCustom.CustPermesso("progr_exp_acc_EXCLUSIVE") Then
                ' Under the permission, the CUST row of Parametri is deleted before being inserted
                ' again. This keeps a single CUST row across repeated exports.
                sql = "DELETE FROM Parametri"
                sql = sql & " WHERE Codice = " & "'" & "CUST'"
                '
                If fileStat.EseguiComando(sql) < 0 Then
                    Return False
                End If
                sql = "INSERT INTO Parametri  VALUES (" & "'CUST', '" & "AOUP')"
                If fileStat.EseguiComando(sql) <= 0 Then
                    Return False
                End If
            End If
            '

            ' azzero la tabella Programmazione
            sql = "DELETE FROM Programmazione"

            '
            If fileStat.EseguiComando(sql) < 0 Then
                Return False
            End If


            ' The progress bar advances once before the loop and once after each exported record,
            ' so a list of n records advances it n+1 times.
            MainMenu.ProgressBar_Incrementa()
            ' For each record, the birth data and latest judgement are looked up from the worker
            ' code codLav and merged into actProg before the row is built.
            For Each actProg As FunzioniLoc.Record_ProgrammazioneExp In elencoProg
                '
                ' estraggo l'anagrafica
                arDesc = New Record_Lav_Anagrafica
                Dim leggi As String = ""
                Dim actRecord As New Record_Lav_Giudizi
                Dim actCodice As Integer = 0
                ' k is reset for each record. It is then reused as the code of the anagrafica
                ' record and then of the judgement record.
                k = 0

                'riempio i dati mancanti
                actCodice = actProg.codLav
                'anagrafe
                '
                leggi = GetAttributo("L_maxAnagr", actCodice, #1/1/1900#, #1/1/1900#, "", 0)
                ' GetAttributo returns text. Only a numeric value is treated as a record code;
                ' otherwise the birth fields already in actProg stay unchanged.
                If IsNumeric(leggi) Then
                    k = CInt(leggi)
                    '
                    arDesc = Table_LavAnagrafica_Get(k, False)
                    ' "@@@@@" is the empty marker used by these records. A looked-up field
                    ' overwrites actProg only when it holds a real value.
                    If arDesc.cf <> "@@@@@" Then actProg.cf = arDesc.cf
                    If arDesc.n_comune <> "@@@@@" Then
                        actProg.cittaNascita = arDesc.n_comune
                    End If
                    If arDesc.n_prov <> "@@@@@" Then
                        actProg.provNascita = arDesc.n_prov
                    End If
                    If arDesc.n_stato <> "@@@@@" Then
                        actProg.statoNascita = arDesc.n_stato
                    End If
                End If
                'giudizi
                leggi = GetAttributo("L_codUltimoGiudizio", actCodice, #1/1/1900#, #1/1/1900#, "", 0)
                If IsNumeric(leggi) Then
                    k = CInt(leggi)
                    '
                    actRecord = Table_LavGiudizi_Get(k, False)
                    ' #1/1/1900# plays the same empty role for dates, so an undated judgement
                    ' keeps the date already in actProg.
                    If actRecord.data <> #1/1/1900# Then actProg.giudizioDataLast = actRecord.data
                    Dim GiudizioMans() As String = actRecord.GiudizioMans
                    ' Element 4 of GiudizioMans is copied without checking for the marker; a
                    ' "@@@@@" value is later written as Null. The array must have at least five
                    ' elements.
                    actProg.giudizio = GiudizioMans(4)
                    If actRecord.mansLimitazioni <> "@@@@@" Then actProg.giudizioLimitazioni = actRecord.mansLimitazioni
                    If actRecord.mansPrescrizioni <> "@@@@@" Then actProg.giudizioPrescrizioni = actRecord.mansPrescrizioni
                    If actRecord.commenti <> "@@@@@" Then actProg.giudizioNote = actRecord.commenti
                End If
                ' forzatura categoria
                If VersioniCustom.CustPermesso("progr_exp_acc_EXCLUSIVE") Then
                    ' Under the permission the first category is forced. It defaults to RBA, and a
                    ' male gets RE once his 41st birthday is today or earlier. A man turning 41
                    ' today gets RE, one turning 41 tomorrow stays RBA, and other sexes always
                    ' stay RBA.
                    actProg.categoria(0) = "RBA"
                    If actProg.sesso = "M" Then
                        If actProg.dataNascita.AddYears(41) <= Now Then actProg.categoria(0) = "RE"
                    End If
                End If
                ' Because Programmazione was emptied above, the key restarts at 1 and grows by one
                ' per record in list order.
                Codice = Codice + 1

                ' The INSERT lists no columns, so values must follow the table's column order.
                ' There are 61 values: Codice, 15 person/visit/judgement fields, 36 exam fields
                ' (12 slots × 3), two fixed Nulls, the birth data and three categories.
                sql = "INSERT INTO Programmazione VALUES ("
                sql = sql & Codice.ToString & ","
                ' i campi seguenti vanno riempiti di valori...e/o trasformati
                If actProg.unitaLocale = "@@@@@" Then
                    sql = sql & "Null,"
                Else
                    sql = sql & "'" & TogliApici(Left(actProg.unitaLocale, 255)) & "',"
                End If
                If actProg.codClass = "@@@@@" Then
                    sql = sql & "Null,"
                Else
                    sql = sql & "'" & TogliApici(Left(actProg.codClass, 3)) & "',"
                End If
                If actProg.sede = "@@@@@" Then
                    sql = sql & "Null,"
                Else
                    sql = sql & "'" & TogliApici(Left(actProg.sede, 100)) & "',"
                End If
                If actProg.nome = "@@@@@" Then
                    sql = sql & "Null,"
                Else
                    sql = sql & "'" & TogliApici(Left(actProg.nome, 50)) & "',"
                End If

                If actProg.sesso = "@@@@@" Then
                    sql = sql & "Null,"
                Else
                    sql = sql & "'" & TogliApici(Left(actProg.sesso, 1)) & "',"
                End If

                If actProg.dataNascita = #1/1/1900# Then
                    sql = sql & "Null,"
                Else
                    ' Dates are turned into SQL literals by _db.ScriviData from their ToString
                    ' form. The undated marker becomes Null.
                    sql = sql & _db.ScriviData(actProg.dataNascita.ToString) & ","
                End If

                If actProg.mansione = "@@@@@" Then
                    sql = sql & "Null,"
                Else
                    sql = sql & "'" & TogliApici(Left(actProg.mansione, 100)) & "',"
                End If

                If actProg.visitaDataLast = #1/1/1900# Then
                    sql = sql & "Null,"
                Else
                    sql = sql & _db.ScriviData(actProg.visitaDataLast.ToString) & ","
                End If


                ' The visit period is numeric, written without quotes and never replaced by Null.
                sql = sql & actProg.visitaPeriodo.ToString & ","

                If actProg.visitaDataNext = #1/1/1900# Then
                    sql = sql & "Null,"
                Else
                    sql = sql & _db.ScriviData(actProg.visitaDataNext.ToString) & ","
                End If

                If actProg.giudizioDataLast = #1/1/1900# Then
                    sql = sql & "Null,"
                Else
                    sql = sql & _db.ScriviData(actProg.giudizioDataLast.ToString) & ","
                End If

                If actProg.giudizio = "@@@@@" Then
                    sql = sql & "Null,"
                Else
                    sql = sql & "'" & TogliApici(Left(actProg.giudizio, 255)) & "',"
                End If

                If actProg.giudizioLimitazioni = "@@@@@" Then
                    sql = sql & "Null,"
                Else
                    ' Limitations, prescriptions and notes are not cut with Left, unlike the other
                    ' text columns, so their length is limited only by the target columns.
                    sql = sql & "'" & TogliApici(actProg.giudizioLimitazioni) & "',"
                End If

                If actProg.giudizioPrescrizioni = "@@@@@" Then
                    sql = sql & "Null,"
                Else
                    sql = sql & "'" & TogliApici(actProg.giudizioPrescrizioni) & "',"
                End If

                If actProg.giudizioNote = "@@@@@" Then
                    sql = sql & "Null,"
                Else
                    sql = sql & "'" & TogliApici(actProg.giudizioNote) & "',"
                End If

                ' Each of the 12 exam slots contributes three values: exam type (max 100
                ' characters), last date and next date. Each value becomes Null independently when
                ' empty.
                For j = 0 To 11
                    If actProg.esameTipo(j) = "@@@@@" Then
                        sql = sql & "Null,"
                    Else
                        sql = sql & "'" & TogliApici(Left(actProg.esameTipo(j), 100)) & "',"
                    End If

                    If actProg.esameDataLast(j) = #1/1/1900# Then
                        sql = sql & "Null,"
                    Else
                        sql = sql & _db.ScriviData(actProg.esameDataLast(j).ToString) & ","
                    End If

                    If actProg.esameDataNext(j) = #1/1/1900# Then
                        sql = sql & "Null,"
                    Else
                        sql = sql & _db.ScriviData(actProg.esameDataNext(j).ToString) & ","
                    End If

                Next
                ' These two columns are always written as Null for every row.
                sql = sql & "Null,"

                sql = sql & "Null,"

                If actProg.cf = "@@@@@" Then
                    sql = sql & "Null,"
                Else
                    ' The fiscal code is cut to 16 characters. It is exported as read, not passed
                    ' through EsportaDatiStat_CodificaCF.
                    sql = sql & "'" & TogliApici(Left(actProg.cf, 16)) & "',"
                End If

                If actProg.cittaNascita = "@@@@@" Then
                    sql = sql & "Null,"
                Else
                    sql = sql & "'" & TogliApici(Strings.Left(actProg.cittaNascita, 100)) & "',"
                End If

                If actProg.provNascita = "@@@@@" Then
                    sql = sql & "Null,"
                Else
                    sql = sql & "'" & TogliApici(Left(actProg.provNascita, 100)) & "',"
                End If

                If actProg.statoNascita = "@@@@@" Then
                    sql = sql & "Null,"
                Else
                    sql = sql & "'" & TogliApici(Left(actProg.statoNascita, 100)) & "',"
                End If
                If actProg.categoria(0) = "@@@@@" Then
                    sql = sql & "Null,"
                Else
                    sql = sql & "'" & TogliApici(Left(actProg.categoria(0), 5)) & "',"
                End If
                If actProg.categoria(1) = "@@@@@" Then
                    sql = sql & "Null,"
                Else
                    sql = sql & "'" & TogliApici(Left(actProg.categoria(1), 5)) & "',"
                End If
                ' The third category is the last value, so its branch closes the VALUES
                ' parenthesis instead of adding a comma.
                If actProg.categoria(2) = "@@@@@" Then
                    sql = sql & "Null)"
                Else
                    sql = sql & "'" & TogliApici(Left(actProg.categoria(2), 5)) & "')"
                End If


                ' A single record that is not inserted stops the export of the remaining records
                ' and returns False. Rows already inserted remain.
                If fileStat.EseguiComando(sql) <= 0 Then
                    Return False
                End If
                MainMenu.ProgressBar_Incrementa()


            Next

            ' True is reached only after every table step and every record insert succeeded.
            Return True

        Catch ex As Exception
            ' Any exception during the export is reported and turns into a False result, like a
            ' failed command.
            ExceptionMessage(ex)
            Return False
        End Try

    End Function


    '*************************************
    ''' <summary>
    ''' restituisce un nuovo codice per le tabelle
    ''' </summary>
    ''' <param name="nomeTabella">tabella a cui chiedere il nuovo codice</param>
    Private Function GetNewCodice(ByVal nomeTabella As String) As Integer
        ' A new key is the current maximum plus one. For example, if the highest Codice is 41, the
        ' result is 42. An empty table, or one with no rows for this archive, gives 1, and an
        ' exception gives -1, which callers treat as failure.
        Dim Codice As Integer = 0
        Dim NomeCampo As String = "Codice"


        Try

            ' a_StampaTes is keyed by ID, while every other table is keyed by Codice.
            If nomeTabella = "a_StampaTes" Then NomeCampo = "ID"

            Dim sql As String = "SELECT Max(" & NomeCampo & ") FROM " & nomeTabella
            ' filtro
            If nomeTabella <> "a_Archivi" Then
                ' Every table except a_Archivi holds rows for several archives, so its maximum is
                ' taken only over the rows of the current _indiceArchivio. Keys therefore restart
                ' per archive.
                sql = sql & " WHERE " & _
                     "Archivio = " & _indiceArchivio.ToString
            End If
            Dim objValue As Object = _db.QueryScalar(sql)
            ' MAX over no rows returns DBNull, which is handled here as the first key.
            If objValue Is System.DBNull.Value Or objValue Is Nothing Then
                Return 1
            Else
                Codice = CInt(objValue) + 1
                Return Codice
            End If

        Catch ex As Exception
            ExceptionMessage(ex)
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Converts a date string into the database's literal form through _db.ScriviData. A string
    ''' that IsDate rejects gives "", and an exception gives the text "-1".
    ''' </summary>
    Friend Function ScriviDataDB(ByVal data As String) As String
        Try
            If IsDate(data) Then
                Return _db.ScriviData(data)
            Else
                Return ""
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
            Return CStr(-1)
        End Try
    End Function
    '***********************************
    ''' <summary>
    ''' get del record Archivi
    ''' </summary>
    Private Function Table_Archivi_Get(ByVal codice As Integer, ByVal flagDefault As Boolean) As Record_Archivi
        ' Reset(flagDefault) fills result with its default or empty values first. Only non-null
        ' columns of the matching row overwrite them. A missing code, or an exception, therefore
        ' returns the reset record rather than Nothing.
        Dim result As New Record_Archivi
        Try
            result.Reset(flagDefault)

            Dim sql As String = "SELECT * FROM a_Archivi"
            sql = sql & " WHERE Codice = " & codice.ToString
            Dim cu As cursore = _db.Query(sql)
            If Not cu.Eof Then
                If Not cu.Campi("Codice").IsNull Then result.codice = CInt(cu.Campi("Codice").Valore)
                If Not cu.Campi("Nome").IsNull Then result.nome = cu.Campi("Nome").Valore.ToString
                If Not cu.Campi("Commenti").IsNull Then result.commenti = cu.Campi("Commenti").Valore.ToString
                If Not cu.Campi("Attivo").IsNull Then result.attivo = cu.Campi("Attivo").Valore.ToString
                If Not cu.Campi("Pwd").IsNull Then result.password = cu.Campi("Pwd").Valore.ToString
                If Not cu.Campi("PwdOwner").IsNull Then result.owner = cu.Campi("PwdOwner").Valore.ToString
            End If
            ' The cursor is closed on the normal path whether or not a row was found.
            cu.Chiudi()
            Return result
        Catch ex As Exception
            ExceptionMessage(ex)
            result.Reset(flagDefault)
            Return result
        End Try
    End Function

    ''' <summary>
    ''' inserimento riga in tabella Archivi
    ''' </summary>
    Private Function Table_Archivi_Insert(ByVal actRecord As Record_Archivi, Optional ByVal flagTransazioneLoc As Boolean = False) As Integer
        ' Builds a new a_Archivi row with a key from GetNewCodice, which takes the maximum over
        ' all archives for this table. It returns the new key, or -1 on any failure. When
        ' flagTransazioneLoc is set, the insert runs inside its own transaction. flagErr records
        ' that one is open, so it is rolled back or committed exactly once.
        Dim sql As String
        '
        Dim flagErr As Boolean = False

        Try
            ' imposto il codice
            actRecord.codice = GetNewCodice("a_Archivi")
            ' A negative key from GetNewCodice means the maximum could not be read, so nothing is
            ' inserted.
            If actRecord.codice < 0 Then
                Return -1
            End If
            ' Values follow the column order Codice, Nome, Commenti, Attivo, Pwd, PwdOwner. Nome,
            ' Commenti, Pwd and PwdOwner become Null when they hold the marker.
            sql = "INSERT INTO a_Archivi VALUES ("
            sql = sql & actRecord.codice.ToString & ","
            '
            If actRecord.nome = "@@@@@" Then
                sql = sql & "Null,"
            Else
                sql = sql & "'" & TogliApici(actRecord.nome) & "',"
            End If
            '
            If actRecord.commenti = "@@@@@" Then
                sql = sql & "Null,"
            Else
                sql = sql & "'" & TogliApici(actRecord.commenti) & "',"
            End If
            '
            sql = sql & "'" & TogliApici(actRecord.attivo) & "'" & ","
            '
            If actRecord.password = "@@@@@" Then
                sql = sql & "Null,"
            Else
                sql = sql & "'" & TogliApici(actRecord.password) & "',"
            End If
            '
            If actRecord.owner = "@@@@@" Then
                sql = sql & "Null)"
            Else
                sql = sql & "'" & TogliApici(actRecord.owner) & "')"
            End If
            ' inizio la transazione
            If flagTransazioneLoc Then
                _db.TransBegin(False)
                flagErr = True
            End If

            ' An insert that affects no rows counts as failure. When the local transaction is open
            ' it is rolled back before -1 is returned.
            If _db.EseguiComando(sql) <= 0 Then
                If flagTransazioneLoc And flagErr Then
                    _db.TransRollBack()
                    flagErr = False
                End If
                Return -1
            End If
            ' fine transazione
            If flagTransazioneLoc And flagErr Then
                _db.TransCommit()
                flagErr = False
            End If
            Return actRecord.codice
        Catch ex As Exception
            ExceptionMessage(ex)
            ' flagErr is still True only if the exception happened after TransBegin and before
            ' commit or rollback, so an open local transaction is never left pending.
            If flagTransazioneLoc And flagErr Then _db.TransRollBack()
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' update riga in tabella Archivi
    ''' </summary>
    Private Function Table_Archivi_Update(ByVal actRecord As Record_Archivi, Optional ByVal flagTransazioneLoc As Boolean = False) As Integer
        ' Rewrites every column of the a_Archivi row whose Codice matches actRecord. It returns
        ' the number of rows affected, or -1 when validation fails, when no row matches, or on an
        ' exception. The optional local transaction follows the same flagErr rule as the insert.
        Dim sql As String = ""
        Dim rowCount As Integer = -1
        Dim flagErr As Boolean = False
        '
        Try
            ' Validation through DatiValidi(False) runs before any SQL is built, so an invalid
            ' record never touches the table.
            If Not actRecord.DatiValidi(False) Then Return -1
            sql = "UPDATE a_Archivi SET"
            ' nome
            If actRecord.nome = "@@@@@" Then
                sql = sql & " Nome = Null,"
            Else
                sql = sql & " Nome = '" & TogliApici(actRecord.nome) & "',"
            End If
            ' commenti
            If actRecord.commenti = "@@@@@" Then
                sql = sql & " Commenti = Null,"
            Else
                sql = sql & " Commenti = '" & TogliApici(actRecord.commenti) & "',"
            End If
            ' attivo
            If actRecord.attivo = "@@@@@" Then
                ' Unlike the insert, an empty Attivo is stored as 'N', never as Null.
                sql = sql & " Attivo = 'N',"
            Else
                sql = sql & " Attivo = '" & TogliApici(actRecord.attivo) & "',"
            End If
            ' password
            If actRecord.password = "@@@@@" Then
                sql = sql & " Pwd = Null,"
            Else
                sql = sql & " Pwd = '" & TogliApici(actRecord.password) & "',"
            End If
            ' owner
            If actRecord.owner = "@@@@@" Then
                ' PwdOwner is the last SET clause, so neither branch adds a trailing comma before
                ' the WHERE.
                sql = sql & " PwdOwner = Null"
            Else
                sql = sql & " PwdOwner = '" & TogliApici(actRecord.owner) & "'"
            End If


            sql = sql & " WHERE Codice = " & actRecord.codice.ToString

            ' inizio la transazione
            If flagTransazioneLoc Then
                _db.TransBegin(False)
                flagErr = True
            End If
            '
            rowCount = _db.EseguiComando(sql)
            ' Zero rows means no archive has this Codice. That is reported as -1, after rolling
            ' back the local transaction if one was opened.
            If rowCount <= 0 Then
                If flagTransazioneLoc And flagErr Then
                    _db.TransRollBack()
                    flagErr = False
                End If
                Return -1
            End If
            ' fine transazione
            If flagTransazioneLoc And flagErr Then
                _db.TransCommit()
                flagErr = False
            End If
            Return rowCount
        Catch ex As Exception
            ExceptionMessage(ex)
            If flagTransazioneLoc And flagErr Then _db.TransRollBack()
            Return -1
        End Try
    End Function


End Class
