' Defines records tied to a worker through codLav, plus a risk record, each pairing Reset with
' DatiValidi. Reset sets most strings to blank, or to "@@@@@" when flagDefault is True, numeric
' measurements to -99 or -99.99, every date to 1/1/1900, and S/N flags to "N". DatiValidi treats
' those values as unset and rejects records that lack a positive key or a required field; some
' failures call Messaggio, and only when flagErrorMsg is True. Reset must run before DatiValidi on
' records with array fields, because those arrays are only allocated there and indexing a Nothing
' array throws. Record_Lav_Visite.Reset builds 23 Record_Lav_Visite_Esami entries, and its
' DatiValidi checks each one.
Imports GestioneDB
''' <summary>
''' Reset and DatiValidi agree on 1/1/1900 as the unset value for data, so a date left from Reset
''' counts as missing.
''' </summary>
Public Structure Record_Lav_Infortuni
    Dim codice As Integer
    Dim codLav As Integer 'Codice lavoratore
    Dim data As Date
    Dim tipo As String
    Dim tipoDanno1 As String
    Dim tipoDanno2 As String
    Dim domanda As String
    Dim gradoInvalidita As Integer
    Dim commenti As String
    Dim attivo As String
    Dim mod_data As Date
    Dim mod_user As String

    'X differenziazione a costanti per segnalati e malattie professionali
    Dim segnalato As String
    Dim codiceMP As String

    Sub Reset(ByVal flagDefault As Boolean)
        Dim defStringa As String = ""

        If flagDefault = True Then defStringa = "@@@@@"

        codice = 0
        codLav = 0
        data = #1/1/1900#
        tipo = defStringa
        tipoDanno1 = defStringa
        tipoDanno2 = defStringa
        domanda = defStringa
        ' gradoInvalidita gets -99 only in placeholder mode; DatiValidi never checks it, so either
        ' value passes.
        If flagDefault = True Then gradoInvalidita = -99 Else gradoInvalidita = 0
        ' segnalato and attivo are "N" in both modes, which keeps a freshly reset record within
        ' the S/N rule that DatiValidi applies to attivo.
        segnalato = "N"
        codiceMP = defStringa
        commenti = defStringa
        attivo = "N"
        mod_data = #1/1/1900#
        mod_user = defStringa
    End Sub

    ''' <summary>
    ''' Returns at the first failing check, so at most one message appears. codLav must be positive
    ''' in every mode, and that check is silent. Example: codLav 5, data 1/1/1900, empty tipo and
    ''' attivo "N" fails normally but passes with flagLegacy True.
    ''' </summary>
    Function DatiValidi(Optional ByVal flagErrorMsg As Boolean = False, Optional ByVal flagLegacy As Boolean = False) As Boolean
        If codLav <= 0 Then Return False

        'Controlli previsti solo per inserimento non legacy
        If data = #1/1/1900# And flagLegacy = False Then
            If flagErrorMsg = True Then Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Data obbligatoria"))
            Return False

        ElseIf (tipo = "" Or tipo = "@@@@@") And flagLegacy = False Then
            If flagErrorMsg = True Then Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Ambito obbligatorio"))
            Return False

        ElseIf attivo <> "S" And attivo <> "N" Then
            Return False

        Else
            Return True
        End If
    End Function
End Structure

Public Structure Record_Lav_Note
    Dim codice As Integer
    Dim codLav As Integer 'Codice lavoratore
    Dim testo As String
    Dim attivo As String
    Dim mod_data As Date
    Dim mod_user As String

    Sub Reset(ByVal flagDefault As Boolean)
        Dim defStringa As String = ""

        If flagDefault = True Then defStringa = "@@@@@"

        codice = 0
        codLav = 0
        testo = defStringa
        attivo = "N"
        mod_data = #1/1/1900#
        mod_user = defStringa
    End Sub

    ''' <summary>
    ''' codLav must be positive in every mode. testo may be blank or the placeholder only when
    ''' flagLegacy is True, while attivo must be "S" or "N" either way.
    ''' </summary>
    Function DatiValidi(Optional ByVal flagErrorMsg As Boolean = False, Optional ByVal flagLegacy As Boolean = False) As Boolean
        If codLav <= 0 Then Return False

        'Controlli previsti solo per inserimento non legacy
        If (testo = "" Or testo = "@@@@@") And flagLegacy = False Then
            If flagErrorMsg = True Then Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Testo obbligatorio"))
            Return False

        ElseIf attivo <> "S" And attivo <> "N" Then
            Return False

        Else
            Return True
        End If
    End Function
End Structure

Public Structure Record_Lav_Vaccinazioni
    Dim codice As Integer
    Dim codLav As Integer 'Codice lavoratore
    Dim tipo As String
    Dim data() As Date
    Dim prestExt() As String
    Dim risposta As String
    Dim cicloCompleto As String
    Dim proxScadenza As Date
    Dim titoli As String
    Dim commenti As String
    Dim attivo As String
    Dim mod_data As Date
    Dim mod_user As String

    Sub Reset(ByVal flagDefault As Boolean)
        Dim defStringa As String = ""
        Dim index As Integer

        If flagDefault = True Then defStringa = "@@@@@"

        codice = 0
        codLav = 0
        tipo = defStringa
        ' An upper bound of 4 gives five slots, indices 0 to 4, for data and prestExt. DatiValidi
        ' reads all five, so this bound must stay in step with its checks.
        ReDim data(4)
        ReDim prestExt(4)
        For index = 0 To 4
            data(index) = #1/1/1900#
            prestExt(index) = "N"
        Next
        risposta = defStringa
        cicloCompleto = "N"
        proxScadenza = #1/1/1900#
        titoli = defStringa
        commenti = defStringa
        attivo = "N"
        mod_data = #1/1/1900#
        mod_user = defStringa
    End Sub

    ''' <summary>
    ''' tipo is required whatever flagLegacy is. Legacy mode skips only the rule that at least one
    ''' of the five data entries differs from 1/1/1900. Example: tipo "X", all dates 1/1/1900 and
    ''' all flags "N" fails normally but passes with flagLegacy True.
    ''' </summary>
    Function DatiValidi(Optional ByVal flagErrorMsg As Boolean = False, Optional ByVal flagLegacy As Boolean = False) As Boolean
        Dim i As Integer

        If codLav <= 0 Then Return False

        'Controlli previsti solo per inserimento non legacy
        If (tipo = "" Or tipo = "@@@@@") Then
            If flagErrorMsg = True Then Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Tipo obbligatorio"))
            Return False

        ElseIf data(0) = #1/1/1900# And data(1) = #1/1/1900# _
            And data(2) = #1/1/1900# And data(3) = #1/1/1900# _
            And data(4) = #1/1/1900# And flagLegacy = False Then
            If flagErrorMsg = True Then Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Almeno 1 data dose obbligatoria"))
            Return False

        Else
            ' Each of the five prestExt flags, then cicloCompleto and attivo, must be "S" or "N";
            ' the "N" values from Reset pass.
            For i = 0 To 4
                If prestExt(i) <> "S" And prestExt(i) <> "N" Then Return False
            Next

            If cicloCompleto <> "S" And cicloCompleto <> "N" Then
                Return False

            ElseIf attivo <> "S" And attivo <> "N" Then
                Return False

            Else
                Return True
            End If
        End If
    End Function
End Structure

Public Structure Record_Lav_Visite
    Dim codice As Integer
    Dim codLav As Integer 'Codice lavoratore
    Dim data As Date
    Dim tipo As String
    Dim motivo As String
    ''' <summary>
    ''' Reset sets tipoRischio to 4, and DatiValidi accepts only values from 0 to 5.
    ''' </summary>
    Dim tipoRischio As Int16
    Dim altriRischi() As String
    Dim peso As Integer
    Dim altezza As Integer
    Dim pressMin As Integer
    Dim pressMax As Integer
    Dim freqCard As Integer
    Dim ipertensione As String
    Dim terapiaIpertensione As String
    Dim alvo As String
    Dim diuresi As String
    Dim insonnia As String
    Dim ipnotici As String
    Dim dieta As String
    Dim caffe As Integer
    Dim superalcol As String
    Dim alcolici As String
    Dim fumo As String
    Dim fumo_numSigG As Integer
    Dim fumo_anni As Integer
    Dim fumo_anniEx As Integer
    ''' <summary>
    ''' sintomo, sintomo_mesi and sintomo_comp are parallel arrays that share indices 0 to 9 after
    ''' Reset.
    ''' </summary>
    Dim sintomo() As String
    Dim sintomo_mesi() As Integer
    Dim sintomo_comp() As String
    Dim altriSintomi As String
    ''' <summary>
    ''' Reset gives ri 20 slots: slot 0 starts as "0", while slots 1 to 19 take the blank or
    ''' placeholder string.
    ''' </summary>
    Dim ri() As String
    Dim ri_data1 As Date
    Dim ri_data2 As Date
    Dim consigli As String
    Dim conclusioni As String
    Dim note As String
    Dim commenti As String
    Dim attivo As String
    Dim mod_data As Date
    Dim mod_user As String

    'Ark esami
    Dim elencoEsami() As Record_Lav_Visite_Esami

    Sub Reset(ByVal flagDefault As Boolean)
        Dim defStringa As String = ""
        Dim indice_A As Integer
        Dim indice_B As Integer
        Dim indice_C As Integer
        Dim indice_D As Integer

        If flagDefault = True Then defStringa = "@@@@@"

        codice = 0
        codLav = 0
        data = #1/1/1900#
        tipo = defStringa
        motivo = defStringa
        tipoRischio = 4
        ReDim altriRischi(4)
        For indice_A = 0 To 4
            altriRischi(indice_A) = "N"
        Next
        ' In placeholder mode each numeric measurement becomes -99, the value PackYear treats as
        ' unset for fumo_numSigG and fumo_anni; DatiValidi checks none of these numbers.
        If flagDefault = True Then peso = -99 Else peso = 0
        If flagDefault = True Then altezza = -99 Else altezza = 0
        If flagDefault = True Then pressMin = -99 Else pressMin = 0
        If flagDefault = True Then pressMax = -99 Else pressMax = 0
        If flagDefault = True Then freqCard = -99 Else freqCard = 0
        ipertensione = "N"
        terapiaIpertensione = "N"
        alvo = defStringa
        diuresi = defStringa
        insonnia = "N"
        ipnotici = "N"
        dieta = defStringa
        If flagDefault = True Then caffe = -99 Else caffe = 0
        superalcol = "N"
        alcolici = defStringa
        fumo = "N"
        If flagDefault = True Then fumo_numSigG = -99 Else fumo_numSigG = 0
        If flagDefault = True Then fumo_anni = -99 Else fumo_anni = 0
        If flagDefault = True Then fumo_anniEx = -99 Else fumo_anniEx = 0
        ReDim sintomo(9)
        ReDim sintomo_mesi(9)
        ReDim sintomo_comp(9)
        For indice_B = 0 To 9
            sintomo(indice_B) = defStringa
            If flagDefault = True Then sintomo_mesi(indice_B) = -99 Else sintomo_mesi(indice_B) = 0
            sintomo_comp(indice_B) = "N"
        Next
        altriSintomi = defStringa
        ReDim ri(19)
        'Compatibilita retroattiva
        ri(0) = "0"
        For indice_C = 1 To 19
            ri(indice_C) = defStringa
        Next
        ri_data1 = #1/1/1900#
        ri_data2 = #1/1/1900#
        consigli = defStringa
        conclusioni = defStringa
        note = defStringa
        commenti = defStringa
        attivo = "N"
        mod_data = #1/1/1900#
        mod_user = defStringa

        'Gestione esami
        ReDim Me.elencoEsami(22)
        For indice_D = 0 To 22
            Me.elencoEsami(indice_D).Reset(True, indice_D + 1)
        Next
    End Sub

    ''' <summary>
    ''' Checks the visit fields in order and stops at the first failure; only data, tipo and
    ''' tipoRischio produce messages. A codice of 0 sets flagLegacy, which is passed to every exam
    ''' as flagCodiceZero. With codice 0, exams whose visita is 0 pass; with codice 12, an exam
    ''' still at visita 0 fails the whole visit.
    ''' </summary>
    Function DatiValidi(Optional ByVal flagErrorMsg As Boolean = False) As Boolean
        Dim indice As Integer
        Dim flagLegacy As Boolean
        Dim att_elenco As Record_Lav_Visite_Esami()
        Dim att_elemento As Record_Lav_Visite_Esami

        If codice = 0 Then flagLegacy = True

        If codLav <= 0 Then Return False

        If data = #1/1/1900# Then
            If flagErrorMsg = True Then Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Data obbligatoria"))
            Return False

        ElseIf tipo = "" Or tipo = "@@@@@" Then
            If flagErrorMsg = True Then Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Tipo obbligatorio"))
            Return False

        ElseIf tipoRischio < 0 Or tipoRischio > 5 Then
            If flagErrorMsg = True Then Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Tipo di esposizione obbligatorio"))
            Return False

        Else
            ' Each of the five altriRischi flags must be "S" or "N".
            For indice = 0 To 4
                If Me.altriRischi(indice) <> "S" And Me.altriRischi(indice) <> "N" Then Return False
            Next

            If Me.insonnia <> "S" And Me.insonnia <> "N" Then
                Return False

            ElseIf Me.ipnotici <> "S" And Me.ipnotici <> "N" Then
                Return False

            ElseIf Me.superalcol <> "M" And Me.superalcol <> "F" And Me.superalcol <> "N" And Me.superalcol <> "S" Then
                Return False

            ElseIf Me.fumo <> "S" And Me.fumo <> "N" And Me.fumo <> "E" And Me.fumo <> "X" Then
                Return False

            Else
                ' Each of the ten sintomo_comp flags must be "S" or "N"; sintomo and sintomo_mesi
                ' are not checked.
                For indice = 0 To 9
                    If Me.sintomo_comp(indice) <> "S" And Me.sintomo_comp(indice) <> "N" Then Return False
                Next

                If Me.attivo <> "S" And Me.attivo <> "N" Then Return False

                'Controlli su elementi secondari
                att_elenco = Me.elencoEsami
                For Each att_elemento In att_elenco
                    If att_elemento.DatiValidi(flagErrorMsg, flagLegacy) = False Then Return False
                Next

                Return True
            End If
        End If
    End Function

    ''' <summary>
    ''' Multiplies fumo_numSigG by fumo_anni and divides by 20, taking -99 in either field as 0.
    ''' Example: 10 and 30 give 300 / 20 = 15, returned with two decimals. A zero result, including
    ''' when either field is unset, returns an empty string.
    ''' </summary>
    Function PackYear() As String
        Dim x As String
        Dim numSigG As Integer
        Dim anni As Integer
        Dim pY As Double

        'Inizializza
        Try
            x = ""
            numSigG = 0
            anni = 0
            pY = 0

            'Leggi valori
            If Me.fumo_numSigG <> -99 Then numSigG = Me.fumo_numSigG
            If Me.fumo_anni <> -99 Then anni = Me.fumo_anni

            'Calcola
            pY = (numSigG * anni) / 20
            If pY <> 0 Then
                x = FormatNumber(pY, 2).ToString
            Else
                x = ""
            End If

            Return x

        Catch ex As Exception
            ExceptionMessage(ex)
            Return ""
        End Try
    End Function
End Structure

Public Structure Record_Lav_Visite_Esami
    Dim visita As Integer 'Codice visita
    Dim codEsame As Integer
    Dim stato As Int16
    Dim sel As String
    ''' <summary>
    ''' Reset gives campo 100 slots, more than the largest numDomande, which is 64 for entry 18.
    ''' </summary>
    Dim campo() As String
    Dim statoComp As String
    Dim commenti As String

    'Gestione esami - Dipendente da 4.1
    Dim tipo As String
    Dim nome As String
    Dim numDomande As Integer
    Dim obsoleto As Boolean

    ''' <summary>
    ''' indice becomes codEsame and selects nome, tipo ("Q" or "E") and numDomande; entries 3 and 5
    ''' are also marked obsoleto. An indice outside 1 to 23 matches no Case, so those three fields
    ''' keep whatever they held before.
    ''' </summary>
    Sub Reset(ByVal flagDefault As Boolean, ByVal indice As Integer)
        Dim defStringa As String = ""
        Dim index As Integer

        If flagDefault = True Then defStringa = "@@@@@"

        Me.visita = 0
        Me.codEsame = indice
        Me.stato = 0
        Me.sel = defStringa
        ReDim Me.campo(99)
        For index = 0 To 99
            Me.campo(index) = defStringa
        Next
        Me.statoComp = defStringa
        Me.commenti = defStringa
        Me.obsoleto = False

        'Gestione esami
        Select Case indice
            Case 1
                Me.nome = systemDB.VociLingua(3178, "Apparato oto-vestibolare")
                Me.tipo = "Q"
                Me.numDomande = 12
            Case 2
                Me.nome = systemDB.VociLingua(3179, "Apparato respiratorio")
                Me.tipo = "Q"
                Me.numDomande = 19
            Case 3
                Me.nome = systemDB.VociLingua(3180, "Esposizione a strumenti vibranti")
                Me.tipo = "Q"
                Me.numDomande = 10
                Me.obsoleto = True
            Case 4
                Me.nome = systemDB.VociLingua(3181, "Allergie")
                Me.tipo = "Q"
                Me.numDomande = 16
            Case 5
                Me.nome = systemDB.VociLingua(3182, "MMC")
                Me.tipo = "Q"
                Me.numDomande = 10
                Me.obsoleto = True
            Case 6
                Me.nome = systemDB.VociLingua(3183, "Torace")
                Me.tipo = "E"
                Me.numDomande = 10
            Case 7
                Me.nome = systemDB.VociLingua(3184, "Apparato cardiovascolare")
                Me.tipo = "E"
                Me.numDomande = 7
            Case 8
                Me.nome = systemDB.VociLingua(3185, "Addome")
                Me.tipo = "E"
                Me.numDomande = 6
            Case 9
                Me.nome = systemDB.VociLingua(3186, "Apparato locomotore: rachide cervicale")
                Me.tipo = "E"
                Me.numDomande = 9
            Case 10
                Me.nome = systemDB.VociLingua(3187, "Apparato locomotore: rachide dorso-lombare")
                Me.tipo = "E"
                Me.numDomande = 12
            Case 11
                Me.nome = systemDB.VociLingua(3188, "Apparato locomotore: arti superiori")
                Me.tipo = "E"
                Me.numDomande = 35
            Case 12
                Me.nome = systemDB.VociLingua(3189, "Apparato locomotore: arti inferiori")
                Me.tipo = "E"
                Me.numDomande = 23
            Case 13
                Me.nome = systemDB.VociLingua(3190, "Cute, mucose e annessi cutanei")
                Me.tipo = "E"
                Me.numDomande = 11
            Case 14
                Me.nome = systemDB.VociLingua(3191, "Apparato linfoghiandolare")
                Me.tipo = "E"
                Me.numDomande = 5
            Case 15
                Me.nome = systemDB.VociLingua(5148, "Testa, occhi, collo")
                Me.tipo = "E"
                Me.numDomande = 14
            Case 16
                Me.nome = systemDB.VociLingua(3349, "Apparato nervoso")
                Me.tipo = "E"
                Me.numDomande = 6
            Case 17
                Me.nome = systemDB.VociLingua(3193, "Altro")
                Me.tipo = "E"
                Me.numDomande = 6
            Case 18
                Me.nome = systemDB.VociLingua(3360, "Disturbi muscolo-scheletrici del rachide")
                Me.tipo = "Q"
                Me.numDomande = 64
            Case 19
                Me.nome = systemDB.VociLingua(3361, "Disturbi dermatologici")
                Me.tipo = "Q"
                Me.numDomande = 15
            Case 20
                Me.nome = systemDB.VociLingua(3362, "Disturbi degli arti superiori")
                Me.tipo = "Q"
                Me.numDomande = 39
            Case 21
                Me.nome = systemDB.VociLingua(3541, "Valutazione della astenopia")
                Me.tipo = "Q"
                Me.numDomande = 49
            Case 22
                Me.nome = systemDB.VociLingua(5162, "Dispositivi di protezione individuale")
                Me.tipo = "Q"
                Me.numDomande = 18
            Case 23
                Me.nome = systemDB.VociLingua(5641, "Valutazione assunzione farmaci, droghe, alcol")
                Me.tipo = "Q"
                Me.numDomande = 32
        End Select
    End Sub

    ''' <summary>
    ''' visita must be positive unless flagCodiceZero is True, and codEsame must fall between 1 and
    ''' 23; neither failure produces a message.
    ''' </summary>
    Function DatiValidi(Optional ByVal flagErrorMsg As Boolean = False, Optional ByVal flagCodiceZero As Boolean = False) As Boolean
        If Me.visita <= 0 And flagCodiceZero = False Then Return False
        If Me.codEsame <= 0 Or Me.codEsame > 23 Then Return False

        Return True
    End Function
End Structure

Public Structure Record_Rischi
    Dim tipo As String
    Dim codice As Integer
    Dim progressivo As Integer
    Dim rischio As String
    Dim misura As Double
    Dim um As String
    Dim stima As String
    Dim data As Date

    'X Seveso
    Dim tipoAgente As String
    Dim nCas() As String
    Dim qtaAnno() As Double
    Dim umN() As String
    Dim metodo() As String
    Dim tempo() As String
    Dim inizio() As Date
    Dim fine() As Date
    Dim commenti As String
    Dim isCancerogeno As String
    Dim isChimico As String
    Dim isPosturale As String
    Dim isMutageno As String
    Dim isBiologico As String

    Sub Reset(ByVal flagDefault As Boolean)
        Dim defStringa As String = ""
        Dim intIndex As Integer

        If flagDefault = True Then defStringa = "@@@@@"

        ' tipo is "" in both modes, so a reset record fails DatiValidi until tipo is set to "D" or
        ' "L".
        Me.tipo = ""
        Me.codice = 0
        Me.progressivo = 0
        Me.rischio = defStringa
        ' In placeholder mode, misura and each qtaAnno slot take -99.99 instead of 0.
        If flagDefault = True Then Me.misura = -99.99 Else Me.misura = 0.0
        Me.um = defStringa
        Me.stima = defStringa
        Me.data = #1/1/1900#
        Me.tipoAgente = "S"
        ' nCas, qtaAnno, umN, metodo, tempo, inizio and fine are parallel arrays sharing indices 0
        ' to 11 after Reset.
        ReDim Me.nCas(11)
        ReDim Me.qtaAnno(11)
        ReDim Me.umN(11)
        ReDim Me.metodo(11)
        ReDim Me.tempo(11)
        ReDim Me.inizio(11)
        ReDim Me.fine(11)
        For intIndex = 0 To 11
            Me.nCas(intIndex) = defStringa
            If flagDefault = True Then Me.qtaAnno(intIndex) = -99.99 Else Me.qtaAnno(intIndex) = 0.0
            Me.umN(intIndex) = defStringa
            Me.metodo(intIndex) = defStringa
            Me.tempo(intIndex) = defStringa
            Me.inizio(intIndex) = #1/1/1900#
            Me.fine(intIndex) = #1/1/1900#
        Next
        Me.commenti = defStringa
        Me.isCancerogeno = "N"
        Me.isChimico = "N"
        Me.isPosturale = "N"
        Me.isMutageno = "N"
        Me.isBiologico = "N"
    End Sub

    ''' <summary>
    ''' tipo must be "D" or "L", and codice must be positive unless flagCodiceZero is True; both
    ''' checks are silent. Then rischio is required with a message, isCancerogeno and isChimico must
    ''' be "S" or "N", and tipoAgente must be "", "S", "P" or "A". isPosturale, isMutageno and
    ''' isBiologico are not checked.
    ''' </summary>
    Function DatiValidi(Optional ByVal flagErrorMsg As Boolean = False, Optional ByVal flagCodiceZero As Boolean = False) As Boolean
        If Me.tipo <> "D" And Me.tipo <> "L" Then Return False
        If Me.codice <= 0 And flagCodiceZero = False Then Return False

        'Controlli previsti per tutti gli inserimenti
        If Me.rischio = "" Or Me.rischio = "@@@@@" Then
            If flagErrorMsg = True Then Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Descrizione rischio obbligatoria"))
            Return False

        ElseIf Me.isCancerogeno <> "S" And Me.isCancerogeno <> "N" Then
            Return False

        ElseIf Me.isChimico <> "S" And Me.isChimico <> "N" Then
            Return False

        ElseIf Me.tipoAgente <> "" And Me.tipoAgente <> "S" And Me.tipoAgente <> "P" And Me.tipoAgente <> "A" Then
            Return False

        Else
            Return True
        End If
    End Function
End Structure
