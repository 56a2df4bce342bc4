' Builds the detail rows of print records by appending `Record_Stampa_Det` entries to
' `actStampa.elencoRighe`, each with a group number, a running row number and text placed in
' numbered `ore` slots. `riempiTab_DOSP` assembles the personal health document by calling
' sections A and B, then one visit block per visit code, then section C, in that order. The row
' counter `numRiga` and the group counter are passed ByRef, so each helper continues the numbering
' where the previous one stopped. Every function returns 1 on success, and -1 after
' `ExceptionMessage` when an exception occurs. The caller stops at the first result that is zero
' or less.
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports GestioneDB.DbSistema
Imports System.Data.OleDb
Partial Module FunzioniStampa

#Region "creazione tabelle stampa"
    ''' <summary>
    ''' Lists the exams recorded for the visit's worker, then adds a blank row and a wrapped closing
    ''' note. The exam record is chosen by the `L_maxLav` attribute read for the worker at the visit
    ''' date. Each exam row has text only in slot 1, is cut to 100 characters, and gets the next
    ''' `numRiga` in the same group.
    ''' </summary>
    Private Function riempiTab_Visita_Righe_T(ByRef actStampa As Record_Stampa_Tes, ByRef numRiga As Integer, ByRef numGruppo As Integer, ByVal actVisita As Record_Lav_Visite) As Integer
        Dim myRigaDet As New Record_Stampa_Det
        Dim numeroEsame As Integer
        Dim esami As New Record_Lav_AnamLav
        Dim esame As String
        Dim rigaTesto As String
        Const maxRighe As Integer = 11

        Dim ret As Integer

        Dim codLav As String = ""
        esame = ""
        rigaTesto = ""

        numeroEsame = 0
        Try
            'Trovo il codice lavoratore per il quale stampo
            codLav = archivioDB.GetAttributo("L_maxLav", actVisita.codLav, actVisita.data, #1/1/1900#, "", 0)
            ' A non-numeric attribute, such as an empty string, means no exam record is loaded.
            ' `Reset(False)` then supplies the arrays the loop reads.
            If IsNumeric(codLav) Then
                numeroEsame = CInt(codLav)
                esami = archivioDB.Table_LavAnamLav_Get(numeroEsame, False)
            Else
                esami.Reset(False)
            End If
            ' The bounds are inclusive, so slots 0 to 11 are read, which is 12 entries. If the
            ' `esami` or `periodi` arrays are shorter, the index error is caught and the function
            ' returns -1.
            For index = 0 To maxRighe
                'Verifico se l'attributo è vuoto.
                If esami.esami(index) <> "@@@@@" And esami.esami(index) <> "" Then
                    esame = esami.esami(index)
                    ' A period of -99 means no period is printed. For example, exam "X" with
                    ' period 12 becomes "X   (12)", while "X" with period -99 stays "X".
                    If esami.periodi(index) <> -99 Then
                        esame = esame & "   (" & esami.periodi(index).ToString & ")"
                    End If
                    myRigaDet.Reset(True)
                    myRigaDet.gruppo = numGruppo
                    numRiga += 1
                    myRigaDet.riga = numRiga
                    myRigaDet.ore(1) = Left(esame, 100)
                    actStampa.elencoRighe.Add(myRigaDet)
                End If
            Next

            'Inserisco una riga vuota
            myRigaDet.Reset(True)
            myRigaDet.gruppo = numGruppo
            numRiga += 1
            myRigaDet.riga = numRiga
            actStampa.elencoRighe.Add(myRigaDet)

            'inserico la nota su ulteriori esami
            esame = systemDB.get_VociLingua(5634, "La tipologia e la periodicità degli accertamenti saranno comunque adattati")
            esame = esame & " " & systemDB.get_VociLingua(5635, "dal medico competente in funzione dei rischi aziendali e delle condizioni")
            esame = esame & " " & systemDB.get_VociLingua(5636, "di salute del lavoratore") & "."
            ' The loop ends only when `esame` becomes empty, so it relies on `DividiRighe` taking
            ' the next piece, up to 145 characters, out of `esame` and putting it in `rigaTesto`
            ' on every call.
            Do While esame <> ""
                DividiRighe(esame, rigaTesto, 145)

                myRigaDet.Reset(True)
                myRigaDet.gruppo = numGruppo
                numRiga += 1
                myRigaDet.riga = numRiga
                ' Each wrapped piece becomes its own row in slot 1. `Left` keeps the row at 145
                ' characters even if a piece comes back longer.
                myRigaDet.ore(1) = Left(rigaTesto, 145)
                actStampa.elencoRighe.Add(myRigaDet)
            Loop
            ret = 1
        Catch ex As Exception
            ExceptionMessage(ex)
            ret = -1
        End Try
        Return ret
    End Function
    ''' <summary>
    ''' Adds a header row and then one row for each visit returned by the `ElencoVisiteLavoratore`
    ''' list for the worker. Each visit row shows that visit's date and type. On success it returns
    ''' 1, and -1 if any lookup throws.
    ''' </summary>
    Private Function riempiTab_Visita_Righe_U(ByRef actStampa As Record_Stampa_Tes, ByRef numRiga As Integer, ByRef numGruppo As Integer, ByVal actVisita As Record_Lav_Visite) As Integer
        Dim myRigaDet As New Record_Stampa_Det
        Dim dataF As DateTime
        Dim myLista As New List(Of Integer)
        Dim ret As Integer
        Dim esame As String
        Dim visita_0 As New Record_Lav_Visite
        esame = ""
        'Aggiungo intestazione info Visita e cerco la data della visita precedente
        Try
            ' The date argument is one day before the current visit. For example, a visit on 10/03
            ' passes 09/03, so the current visit's own date is not the one supplied to the list
            ' query.
            dataF = DateAdd(DateInterval.Day, -1, actVisita.data)

            myLista = archivioDB.GetElencoCodici("ElencoVisiteLavoratore", actVisita.codLav, dataF, #1/1/1900#, "", False)
            myRigaDet.Reset(True)
            myRigaDet.gruppo = numGruppo
            numRiga += 1
            myRigaDet.riga = numRiga

            ' The header labels go in slots 6 and 7, while the data rows below use slots 10 and
            ' 11, so the report layout must map these slots to matching columns.
            myRigaDet.ore(6) = Left(systemDB.get_VociLingua(4038, "Data"), 100)
            myRigaDet.ore(7) = Left(systemDB.get_VociLingua(4039, "Motivo Visita"), 100)
            actStampa.elencoRighe.Add(myRigaDet)

            For Each riga In myLista
                ' Each visit code is loaded separately, so a list of n visits costs n extra reads
                ' of `Table_LavVisite_Get`.
                visita_0 = archivioDB.Table_LavVisite_Get(riga, False)
                myRigaDet.Reset(True)
                myRigaDet.gruppo = numGruppo
                numRiga += 1

                myRigaDet.riga = numRiga

                myRigaDet.ore(10) = Left(visita_0.data.ToShortDateString, 100)
                myRigaDet.ore(11) = Left(visita_0.tipo, 100)
                actStampa.elencoRighe.Add(myRigaDet)
            Next

            ret = 1
        Catch ex As Exception
            ExceptionMessage(ex)
            ret = -1
        End Try
        Return ret

    End Function
    ''' <summary>
    ''' Gets the header lines for `lav_librettoSanitario` and returns 1. It adds no rows to
    ''' `actStampa` and does not use `codiceLav`. It returns -1 if getting the header throws.
    ''' </summary>
    Private Function riempiTab_LibrettoSanitario(ByRef actStampa As Record_Stampa_Tes, ByVal codiceLav As Integer) As Integer
        Dim intestazione As String()
        Dim codRigaS As Integer = 0
        Dim codRigaD As Integer = 0

        Dim ret As Integer
        Try
            'recupero l'intestazione
            intestazione = GetIntestazione(TipoStampa.lav_librettoSanitario)
            ret = 1
        Catch ex As Exception
            ExceptionMessage(ex)
            ret = -1
        End Try
        Return ret
    End Function

#End Region
#Region "creazione file XML"
    ''' <summary>
    ''' Fills the header and title of the personal health document, then appends its sections with
    ''' `codRigaD` as the group number. The group number goes up by one after each section. For
    ''' example, with two visits, A is group 0, B is group 1, the visits are groups 2 and 3, and C
    ''' is group 4. `numRiga` starts at 0 and keeps counting through all sections.
    ''' </summary>
    Private Function riempiTab_DOSP(ByRef actStampa As Record_Stampa_Tes, ByVal codiceLav As Integer) As Integer
        Dim myListaVis As New List(Of Integer)
        Dim numRiga As Integer = 0
        Dim intestazione As String()
        Dim codRigaD As Integer = 0

        Dim ret As Integer
        Dim codiceVis As Integer
        Try
            'recupero l'intestazione
            intestazione = GetIntestazione(TipoStampa.lav_DOSP)
            ' The title is cut to 50 characters, including the fixed "Soltevik 2000 NE - " prefix.
            actStampa.titolo = Left("Soltevik 2000 NE - " & systemDB.get_VociLingua(4045, "Documento Sanitario Personale"), 50)
            ' The first three entries of `intestazione` are used, so a header with fewer than
            ' three entries throws and the function returns -1.
            actStampa.testo(20) = Left(intestazione(0), 100)
            actStampa.testo(21) = Left(intestazione(1), 100)
            actStampa.testo(22) = Left(intestazione(2), 100)
            'Data stampa: escludo dalla stampa la data della stampa quando il parametro "bloccaDataStampa" è = "S".
            If (systemDB(ParamType.SysBloccaDataStampa) = "S") Then
                ' Only an exact "S" sets the flag. Any other value, including lowercase "s",
                ' leaves `testo(11)` unchanged.
                actStampa.testo(11) = "X"
            End If
            'riempio pre-definito A
            ret = riempiTab_DOSP_Righe_A(actStampa, numRiga, codRigaD, codiceLav)
            ' An early return leaves the rows already added in `actStampa`. The caller gets the
            ' failing section's result, not -1.
            If (ret <= 0) Then
                Return ret
            End If
            codRigaD = codRigaD + 1
            'riempio pre-definito B
            ret = riempiTab_DOSP_Righe_B(actStampa, numRiga, codRigaD, codiceLav)
            If (ret <= 0) Then
                Return ret
            End If
            codRigaD = codRigaD + 1
            'Riempio le righe predefinite per la visita 
            myListaVis = archivioDB.GetElencoCodici("ElencoVisiteLavoratore", codiceLav, #1/1/1900#, #1/1/1900#, "", False)
            For Each codiceVis In myListaVis
                ' Each visit block receives the shared `numRiga` and the current group. The
                ' `False` and "" arguments are passed unchanged for every visit.
                ret = riempiTab_Visita_Righe(actStampa, numRiga, codRigaD, codiceVis, False, "")
                If (ret <= 0) Then
                    Return ret
                End If
                codRigaD = codRigaD + 1
            Next
            'riempio pre-definito C
            ret = riempiTab_DOSP_Righe_C(actStampa, numRiga, codRigaD, codiceLav)
            If (ret <= 0) Then
                Return ret
            End If
            ' This last increment is not read afterwards. It only keeps the
            ' one-increment-per-section pattern.
            codRigaD = codRigaD + 1
            ret = 1
        Catch ex As Exception
            ExceptionMessage(ex)
            ret = -1
        End Try
        Return ret
    End Function
    ''' <summary>
    ''' Builds the cover page as exactly 41 rows in one group. These are 10 blank rows, the title in
    ''' slot 28, the legal reference in slot 29, 10 blank rows, the "INTESTATO A:" row, and 18 blank
    ''' rows. So `numRiga` always advances by 41 when the function succeeds.
    ''' </summary>
    Private Function riempiTab_DOSP_Righe_A(ByRef actStampa As Record_Stampa_Tes, ByRef numRiga As Integer, ByRef numGruppo As Integer, ByVal codiceLav As Integer) As Integer
        Dim myRigaDet As New Record_Stampa_Det
        Dim ret As Integer
        Dim intestatoA As String
        Dim i As Integer
        Dim strappi As String = ""
        intestatoA = ""
        Try
            ' The holder name comes from the document key set by the caller, not from the
            ' database. If that key is empty, the "INTESTATO A:" row prints with no name.
            intestatoA = actStampa.docKey(NumKeyDOSP.Intestazione)
            For i = 1 To 10
                myRigaDet.Reset(True)
                myRigaDet.gruppo = numGruppo
                numRiga += 1

                myRigaDet.riga = numRiga

                actStampa.elencoRighe.Add(myRigaDet)
            Next
            myRigaDet.Reset(True)
            myRigaDet.gruppo = numGruppo
            numRiga += 1

            myRigaDet.riga = numRiga

            myRigaDet.ore(28) = Left(systemDB.get_VociLingua(4262, "DOCUMENTO SANITARIO PERSONALE"), 100)
            actStampa.elencoRighe.Add(myRigaDet)

            myRigaDet.Reset(True)
            myRigaDet.gruppo = numGruppo
            numRiga += 1

            myRigaDet.riga = numRiga

            myRigaDet.ore(29) = Left(systemDB.get_VociLingua(5324, "(DLgs 101/2020)"), 100)
            actStampa.elencoRighe.Add(myRigaDet)

            For i = 1 To 10
                myRigaDet.Reset(True)
                myRigaDet.gruppo = numGruppo
                numRiga += 1

                myRigaDet.riga = numRiga

                actStampa.elencoRighe.Add(myRigaDet)
            Next

            myRigaDet.Reset(True)
            myRigaDet.gruppo = numGruppo
            numRiga += 1

            myRigaDet.riga = numRiga

            myRigaDet.ore(11) = Left(systemDB.get_VociLingua(4263, "INTESTATO A:"), 100)
            ' The label is in slot 11 and the holder name in slot 3 of the same row, so their
            ' positions on the page depend on how the report lays out those slots.
            myRigaDet.ore(3) = Left(intestatoA, 100)
            actStampa.elencoRighe.Add(myRigaDet)

            For i = 1 To 18
                myRigaDet.Reset(True)
                myRigaDet.gruppo = numGruppo
                numRiga += 1

                myRigaDet.riga = numRiga

                actStampa.elencoRighe.Add(myRigaDet)
            Next

            ret = 1
        Catch ex As Exception
            ExceptionMessage(ex)
            ret = -1
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Writes the worker's personal data, the employer, the company and the doctor block. Each is
    ''' one row per item in a single group, and all values are cut to 135 characters. On success it
    ''' always adds 22 rows: 12 for the worker and employer part, and 10 for the doctor part.
    ''' </summary>
    Private Function riempiTab_DOSP_Righe_B(ByRef actStampa As Record_Stampa_Tes, ByRef numRiga As Integer, ByRef numGruppo As Integer, ByVal codiceLav As Integer) As Integer
        Dim myRigaDet As New Record_Stampa_Det
        Dim anagrafica As New Record_Lav_Anagrafica
        Dim numAnagr As Integer = 0
        Dim lavoro As New Record_Lav_AnamLav
        Dim ret As Integer
        Dim str As String
        Dim codLavoratore As String = ""
        str = ""
        Dim ditta As String = ""
        Try
            ' The personal data record is chosen by the `L_maxAnagr` attribute. If the attribute
            ' is not numeric, an empty record from `Reset(False)` is used, so the rows still print
            ' with blank values.
            codLavoratore = archivioDB.GetAttributo("L_maxAnagr", codiceLav, #1/1/1900#, #1/1/1900#, "", 0)
            If IsNumeric(codLavoratore) Then
                numAnagr = CInt(codLavoratore)
                anagrafica = archivioDB.Table_LavAnagrafica_Get(numAnagr, False)
            Else
                anagrafica.Reset(False)
            End If
            ' The same variables are reused to load the work record by `L_maxLav`. The employer
            ' and company rows below depend on this record's `codDitta`.
            codLavoratore = archivioDB.GetAttributo("L_maxLav", codiceLav, #1/1/1900#, #1/1/1900#, "", 0)
            If IsNumeric(codLavoratore) Then
                numAnagr = CInt(codLavoratore)
                lavoro = archivioDB.Table_LavAnamLav_Get(numAnagr, False)
            Else
                lavoro.Reset(False)
            End If
            '-------------------------------------------------------------------------------
            '-------------------------------------------------------------------------------
            '-------------------------------------------------------------------------------
            '   INSERISCO I DATI DEL lavoratore
            '-------------------------------------------------------------------------------
            '-------------------------------------------------------------------------------
            '-------------------------------------------------------------------------------
            myRigaDet.Reset(True)
            myRigaDet.gruppo = numGruppo
            numRiga += 1
            myRigaDet.riga = numRiga

            myRigaDet.ore(28) = Left(systemDB.get_VociLingua(4262, "DOCUMENTO SANITARIO PERSONALE"), 100)
            actStampa.elencoRighe.Add(myRigaDet)

            'Inserisco una riga vuota
            myRigaDet.Reset(True)
            myRigaDet.gruppo = numGruppo
            numRiga += 1

            myRigaDet.riga = numRiga
            actStampa.elencoRighe.Add(myRigaDet)

            'lavoratore e sesso-----------------------------------------
            myRigaDet.Reset(True)
            myRigaDet.gruppo = numGruppo
            numRiga += 1

            myRigaDet.riga = numRiga
            ' In this row, slot 6 holds the label and slot 11 the name, while slot 8 holds the
            ' second label and slot 13 its value. Other rows put their values in slot 23.
            myRigaDet.ore(6) = Left(systemDB.get_VociLingua(4267, "Lavoratore"), 135)
            myRigaDet.ore(11) = Left(anagrafica.nome, 135)
            myRigaDet.ore(8) = Left(systemDB.get_VociLingua(4006, "Sesso:"), 135)
            myRigaDet.ore(13) = Left(anagrafica.sesso, 135)
            actStampa.elencoRighe.Add(myRigaDet)

            'Comune e provincia di nascita-------------------------------
            myRigaDet.Reset(True)
            myRigaDet.gruppo = numGruppo
            numRiga += 1

            myRigaDet.riga = numRiga
            myRigaDet.ore(6) = Left(systemDB.get_VociLingua(4268, "Luogo e Data di nascita"), 135)
            ' For example, comune "Roma" and province "RM" give "Roma (RM)". When both are empty,
            ' the row prints " ()".
            myRigaDet.ore(23) = Left(anagrafica.n_comune & " (" & anagrafica.n_prov & ")", 135)
            actStampa.elencoRighe.Add(myRigaDet)

            'Data di nascita-------------------------------
            myRigaDet.Reset(True)
            myRigaDet.gruppo = numGruppo
            numRiga += 1

            myRigaDet.riga = numRiga

            myRigaDet.ore(23) = Left(anagrafica.n_data.ToShortDateString, 135)
            actStampa.elencoRighe.Add(myRigaDet)

            'Indirizzo di residenza-------------------------------------
            myRigaDet.Reset(True)
            myRigaDet.gruppo = numGruppo
            numRiga += 1

            myRigaDet.riga = numRiga
            myRigaDet.ore(6) = Left(systemDB.get_VociLingua(4269, "Domicilio"), 135)
            myRigaDet.ore(23) = Left(anagrafica.res_indirizzo, 135)
            actStampa.elencoRighe.Add(myRigaDet)

            'Comune di residenza
            myRigaDet.Reset(True)
            myRigaDet.gruppo = numGruppo
            numRiga += 1

            myRigaDet.riga = numRiga
            ' The postcode, town and province are joined into one line. For example, "00100",
            ' "Roma" and "RM" give "00100 Roma (RM)".
            myRigaDet.ore(23) = Left(anagrafica.res_cap & " " & anagrafica.res_comune & " (" & anagrafica.res_provincia & ")", 135)
            actStampa.elencoRighe.Add(myRigaDet)

            'Numero di telefono
            myRigaDet.Reset(True)
            myRigaDet.gruppo = numGruppo
            numRiga += 1

            myRigaDet.riga = numRiga
            ' An empty phone number leaves slot 23 blank instead of printing the "tel." label
            ' alone.
            If anagrafica.res_telefono <> "" Then
                str = systemDB.get_VociLingua(5371, "tel.") & " " & anagrafica.res_telefono
            Else
                str = ""
            End If
            myRigaDet.ore(23) = Left(str, 135)
            actStampa.elencoRighe.Add(myRigaDet)

            'codice fiscale
            myRigaDet.Reset(True)
            myRigaDet.gruppo = numGruppo
            numRiga += 1

            myRigaDet.riga = numRiga
            myRigaDet.ore(6) = Left(systemDB.get_VociLingua(4270, "Codice Fiscale"), 135)
            myRigaDet.ore(23) = Left(anagrafica.cf, 135)
            actStampa.elencoRighe.Add(myRigaDet)
            '-----------------------------------------------------
            '-----------------------------------------------------
            '-----------------------------------------------------
            '   INSERISCO DATORE DI LAVORO
            '-----------------------------------------------------
            '-----------------------------------------------------
            '-----------------------------------------------------
            myRigaDet.Reset(True)
            myRigaDet.gruppo = numGruppo
            numRiga += 1

            myRigaDet.riga = numRiga
            myRigaDet.ore(6) = Left(systemDB.get_VociLingua(4273, "Datore di lavoro"), 135)
            ' A `codDitta` of 0 means no linked company record, so the employer is left blank.
            ' Otherwise the employer is read as the `D_datoreLavoro` attribute of that company.
            If lavoro.codDitta = 0 Then
                ditta = ""
            Else
                ditta = archivioDB.GetAttributo("D_datoreLavoro", lavoro.codDitta, #1/1/1900#, #1/1/1900#, "", 0)
            End If
            myRigaDet.ore(23) = Left(ditta, 135)
            actStampa.elencoRighe.Add(myRigaDet)

            'Nome della ditta che ha effettuato il giudizio-------------------------------------------
            myRigaDet.Reset(True)
            myRigaDet.gruppo = numGruppo
            numRiga += 1

            myRigaDet.riga = numRiga
            myRigaDet.ore(6) = Left(systemDB.get_VociLingua(5385, "Azienda"), 135)
            ' With no linked company, the company name falls back to the free text in
            ' `descrDitta`. With a link, it comes from the `D_nomeDitta` attribute.
            If lavoro.codDitta = 0 Then
                ditta = lavoro.descrDitta
            Else
                ditta = archivioDB.GetAttributo("D_nomeDitta", lavoro.codDitta, #1/1/1900#, #1/1/1900#, "", 0)
            End If
            myRigaDet.ore(23) = Left(ditta, 135)
            actStampa.elencoRighe.Add(myRigaDet)

            'Data di inizio alla sorveglianza--------------------------------------------------------
            myRigaDet.Reset(True)
            myRigaDet.gruppo = numGruppo
            numRiga += 1

            myRigaDet.riga = numRiga
            myRigaDet.ore(6) = Left(systemDB.get_VociLingua(4274, "Data di assunzione"), 135)
            ' `#1/1/1900#` is treated as no hire date. In that case slot 23 keeps whatever
            ' `Reset(True)` left there, and only the label prints.
            If anagrafica.dataAssunzione <> #1/1/1900# Then
                myRigaDet.ore(23) = Left(anagrafica.dataAssunzione.ToShortDateString, 135)
            End If
            actStampa.elencoRighe.Add(myRigaDet)
            '-----------------------------------------------------
            '-----------------------------------------------------
            '-----------------------------------------------------
            '   INSERISCO IL MEDICO
            '-----------------------------------------------------
            '-----------------------------------------------------
            '-----------------------------------------------------
            'MEDICO--------------------------------------
            For i = 1 To 3
                myRigaDet.Reset(True)
                myRigaDet.gruppo = numGruppo
                numRiga += 1

                myRigaDet.riga = numRiga
                actStampa.elencoRighe.Add(myRigaDet)
            Next

            myRigaDet.Reset(True)
            myRigaDet.gruppo = numGruppo
            numRiga += 1

            myRigaDet.riga = numRiga
            myRigaDet.ore(5) = Left(systemDB.get_VociLingua(4277, "Il medico addetto alla sorveglianza medica"), 135)
            actStampa.elencoRighe.Add(myRigaDet)

            'MEDICO-------------------------------------
            myRigaDet.Reset(True)
            myRigaDet.gruppo = numGruppo
            numRiga += 1

            myRigaDet.riga = numRiga
            actStampa.elencoRighe.Add(myRigaDet)

            myRigaDet.Reset(True)
            myRigaDet.gruppo = numGruppo
            numRiga += 1

            myRigaDet.riga = numRiga
            ' The dotted line is written without `Left`. It is a fixed 55-character line below the
            ' doctor label.
            myRigaDet.ore(5) = "......................................................."
            actStampa.elencoRighe.Add(myRigaDet)

            For j = 1 To 3
                myRigaDet.Reset(True)
                myRigaDet.gruppo = numGruppo
                numRiga += 1

                myRigaDet.riga = numRiga
                actStampa.elencoRighe.Add(myRigaDet)
            Next

            myRigaDet.Reset(True)
            myRigaDet.gruppo = numGruppo
            numRiga += 1

            myRigaDet.riga = numRiga
            myRigaDet.ore(6) = Left(systemDB.get_VociLingua(5386, "Data istituzione"), 135)
            ' The `ditta` variable is reused to hold the `L_dataPrimoGiudizioRI` attribute of the
            ' worker. Unlike the other values, it is written to slot 11 with no length limit.
            ditta = archivioDB.GetAttributo("L_dataPrimoGiudizioRI", codiceLav, #1/1/1900#, #1/1/1900#, "", 0)
            myRigaDet.ore(11) = ditta
            actStampa.elencoRighe.Add(myRigaDet)

            ret = 1
        Catch ex As Exception
            ' Any failure in the lookups or row building is reported through `ExceptionMessage`.
            ' It returns -1, which makes `riempiTab_DOSP` stop before the visit blocks.
            ExceptionMessage(ex)
            ret = -1
        End Try
        Return ret
    End Function
#End Region

End Module
