''' <summary>
''' Defines records tied to a worker through codLav: personal history, work periods with their
''' risks, illnesses, diary notes, exams with their detail sheets, and fitness judgments. Each
''' record is prepared by Reset. With flagDefault set, Reset fills text with the "@@@@@" marker and
''' numbers with -99; without it, Reset uses empty strings and 0. Reset also allocates the record's
''' fixed-size arrays and child lists, and validation indexes or loops over these. DatiValidi checks
''' the filled record in order and returns False at the first failure. Only some of its checks show
''' a localized warning, and only when flagErrorMsg is set. Work-period and exam records also
''' validate their child lists, passing down whether the parent still has codice = 0, while judgment
''' records additionally build the printable judgment lines.
''' </summary>
Public Structure Record_Lav_AnamFis
    Dim codice As Integer
    Dim codLav As Integer
    Dim parto As String
    Dim sviluppo As String
    Dim scolarita As String
    Dim servMilit As String
    Dim attFis As String
    Dim attFisTipo As String
    Dim menarca As Integer
    Dim ciclo As String
    Dim dismenorrea As String
    Dim noteCiclo As String
    Dim anamOstetrica1 As Integer
    Dim anamOstetrica2 As Integer
    Dim anamOstetrica3 As Integer
    Dim anamOstetrica4 As Integer
    Dim menop_tipo As String
    Dim menop_anni As Integer
    Dim menop_disturbi As String
    Dim commenti As String
    Dim attivo As String
    Dim mod_data As Date
    Dim mod_user As String


    ''' <summary>
    ''' Yes/no fields always start as "N" and servMilit always as "", whatever flagDefault is, so a
    ''' reset record already passes those checks. Its codLav of 0 still makes DatiValidi fail until
    ''' a worker is assigned.
    ''' </summary>
    Sub Reset(ByVal flagDefault As Boolean)
        Dim cmt As String = ""
        If flagDefault Then cmt = "@@@@@"
        Me.codice = 0
        Me.codLav = 0
        Me.parto = cmt
        Me.sviluppo = cmt
        Me.scolarita = cmt
        Me.servMilit = ""
        Me.attFis = "N"
        Me.attFisTipo = cmt
        If flagDefault Then
            Me.menarca = -99
        Else
            Me.menarca = 0
        End If
        Me.ciclo = cmt
        Me.dismenorrea = "N"
        Me.noteCiclo = cmt
        If flagDefault Then
            Me.anamOstetrica1 = -99
            Me.anamOstetrica2 = -99
            Me.anamOstetrica3 = -99
            Me.anamOstetrica4 = -99
        Else
            Me.anamOstetrica1 = 0
            Me.anamOstetrica2 = 0
            Me.anamOstetrica3 = 0
            Me.anamOstetrica4 = 0
        End If
        Me.menop_tipo = cmt
        If flagDefault Then
            Me.menop_anni = -99
        Else
            Me.menop_anni = 0
        End If
        Me.menop_disturbi = cmt
        Me.commenti = cmt
        Me.attivo = "N"
        ' #1/1/1900# is the value every record here uses for an unset date; the DatiValidi methods
        ' compare against this exact value.
        Me.mod_data = #1/1/1900#
        Me.mod_user = cmt
    End Sub


    ''' <summary>
    ''' Requires a positive codLav, a servMilit that is empty or one of "A", "N", "E", and each flag
    ''' equal to "S" or "N". Only the servMilit failure can show a message; the other failures
    ''' return False silently.
    ''' </summary>
    Function DatiValidi(Optional flagErrorMsg As Boolean = False) As Boolean
        If Me.codLav <= 0 Then
            Return False
        ElseIf Me.servMilit <> "" And Me.servMilit <> "A" And Me.servMilit <> "N" And Me.servMilit <> "E" Then
            If flagErrorMsg Then FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, systemDB.VociLingua(9999, "Campo Servizio militare errato"))
            Return False
        ElseIf Me.attFis <> "S" And Me.attFis <> "N" Then
            Return False
        ElseIf Me.dismenorrea <> "S" And Me.dismenorrea <> "N" Then
            Return False
        ElseIf Me.attivo <> "S" And Me.attivo <> "N" Then
            Return False
        Else
            Return True
        End If
    End Function

End Structure


Public Structure Record_Lav_AnamLav
    Dim codice As Integer
    Dim codLav As Integer
    Dim inizio As Date
    Dim fine As Date
    Dim codDitta As Integer
    Dim descrDitta As String
    Dim mansione As String
    Dim sede As String
    Dim postazione As String
    Dim responsabile As String
    Dim email As String
    Dim codGruppo As Integer
    Dim codContratto As Short
    Dim codOrario As Short
    Dim altraExp As String
    Dim esami() As String
    Dim periodi() As Short
    Dim esposizione() As String
    Dim commenti As String
    Dim attivo As String
    Dim mod_data As Date
    Dim mod_user As String

    ''' <summary>
    ''' Child risk records of this work period. Reset creates the list, and DatiValidi loops over
    ''' it, so Reset must run before validation.
    ''' </summary>
    Dim elencoRischi As List(Of Record_Rischi)

    ''' <summary>
    ''' Allocates esami and periodi with 12 slots each (indexes 0–11) and esposizione with 30 slots
    ''' set to "N". codContratto and codOrario start at 1 rather than 0.
    ''' </summary>
    Sub Reset(ByVal flagDefault As Boolean)
        Dim cmt As String = ""
        If flagDefault Then cmt = "@@@@@"
        Me.codice = 0
        Me.codLav = 0
        Me.inizio = #1/1/1900#
        Me.fine = #1/1/1900#
        Me.codDitta = 0
        Me.descrDitta = cmt
        Me.mansione = cmt
        Me.sede = cmt
        Me.postazione = cmt
        Me.responsabile = cmt
        Me.email = cmt
        Me.codGruppo = 0
        Me.codContratto = 1
        Me.codOrario = 1
        Me.altraExp = "N"
        ReDim Me.esami(11)
        ReDim Me.periodi(11)
        For i As Integer = 0 To 11
            Me.esami(i) = cmt
            If flagDefault Then
                Me.periodi(i) = -99
            Else
                Me.periodi(i) = 0
            End If
        Next
        ReDim Me.esposizione(29)
        For i As Integer = 0 To 29
            Me.esposizione(i) = "N"
        Next
        Me.commenti = cmt
        Me.attivo = "N"
        Me.mod_data = #1/1/1900#
        Me.mod_user = cmt
        Me.elencoRischi = New List(Of Record_Rischi)
        Me.elencoRischi.Clear()
    End Sub

    ''' <summary>
    ''' flagLegacy waives only the two date checks: a missing start date, and a start later than the
    ''' end. flagNew is fixed before any check and is handed to each risk's DatiValidi as its second
    ''' argument.
    ''' </summary>
    Function DatiValidi(Optional flagErrorMsg As Boolean = False, Optional flagLegacy As Boolean = False) As Boolean
        Dim flagNew As Boolean = (Me.codice = 0)

        If Me.codLav <= 0 Then
            Return False
        ElseIf Me.inizio = #1/1/1900# And Not flagLegacy Then
            If flagErrorMsg Then FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, systemDB.VociLingua(9999, "Data inizio obbligatoria"))
            Return False
        Else
            ' An end date left at #1/1/1900# counts as unset, so the ordering check is skipped
            ' entirely in that case.
            If fine <> #1/1/1900# Then
                If inizio > fine And Not flagLegacy Then
                    If flagErrorMsg Then FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, systemDB.VociLingua(9999, "Data inizio successiva a Data fine"))
                    Return False
                End If
            End If
            ' A company is given either by a positive codDitta or by a descrDitta that is neither
            ' empty nor "@@@@@". Only when both are missing does the record fail.
            If Me.codDitta <= 0 And (Me.descrDitta = "" Or Me.descrDitta = "@@@@@") Then
                If flagErrorMsg Then FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, systemDB.VociLingua(9999, "Ditta obbligatoria"))
                Return False
            ElseIf Me.mansione = "" Or Me.mansione = "@@@@@" Then
                If flagErrorMsg Then FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, systemDB.VociLingua(9999, "Mansione obbligatoria"))
                Return False
            ElseIf Me.altraExp <> "S" And Me.altraExp <> "N" Then
                Return False
            Else
                ' The loop reads indexes 0–29, so esposizione needs the 30 slots Reset allocates;
                ' a shorter array would throw.
                For i As Integer = 0 To 29
                    If Me.esposizione(i) <> "S" And Me.esposizione(i) <> "N" Then Return False
                Next
                If Me.attivo <> "S" And Me.attivo <> "N" Then
                    Return False
                Else
                    ' The first invalid risk stops validation and, with messages on, triggers a
                    ' generic "risk error" warning.
                    For Each rischio As Record_Rischi In Me.elencoRischi
                        If Not rischio.DatiValidi(flagErrorMsg, flagNew) Then
                            If flagErrorMsg Then FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, systemDB.VociLingua(9999, "Errore nei rischi"))
                            Return False
                        End If
                    Next
                    Return True
                End If
            End If
        End If
    End Function

End Structure


Public Structure Record_Lav_AnamPatRem
    Dim codice As Integer
    Dim codLav As Integer
    Dim patologia As String
    Dim inAtto As String
    Dim compatibile As String
    Dim dataDiagnosi As Date
    Dim dataComunicazione As Date
    Dim dataInizio As Date
    Dim dataFine As Date
    Dim etaInizio As Integer
    Dim terapia1 As String
    Dim terapia2 As String
    Dim dose As Integer
    Dim durataAnni As Integer
    Dim commenti As String
    Dim attivo As String
    Dim mod_data As Date
    Dim mod_user As String


    ''' <summary>
    ''' All four dates start unset. etaInizio, dose and durataAnni follow the usual -99 or 0 rule.
    ''' </summary>
    Sub Reset(ByVal flagDefault As Boolean)
        Dim cmt As String = ""
        If flagDefault Then cmt = "@@@@@"
        Me.codice = 0
        Me.codLav = 0
        Me.patologia = cmt
        Me.inAtto = "N"
        Me.compatibile = "N"
        Me.dataDiagnosi = #1/1/1900#
        Me.dataComunicazione = #1/1/1900#
        Me.dataInizio = #1/1/1900#
        Me.dataFine = #1/1/1900#
        If flagDefault Then
            Me.etaInizio = -99
        Else
            Me.etaInizio = 0
        End If
        Me.terapia1 = cmt
        Me.terapia2 = cmt
        If flagDefault Then
            Me.dose = -99
        Else
            Me.dose = 0
        End If
        If flagDefault Then
            Me.durataAnni = -99
        Else
            Me.durataAnni = 0
        End If
        Me.commenti = cmt
        Me.attivo = "N"
        Me.mod_data = #1/1/1900#
        Me.mod_user = cmt
    End Sub

    ''' <summary>
    ''' Only patologia is required text. Dates and numeric fields are not checked, so a reset record
    ''' with a worker and a pathology passes.
    ''' </summary>
    Function DatiValidi(Optional flagErrorMsg As Boolean = False) As Boolean
        If Me.codLav <= 0 Then
            Return False
        ElseIf Me.patologia = "" Or Me.patologia = "@@@@@" Then
            If flagErrorMsg Then FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, systemDB.VociLingua(9999, "Patologia obbligatoria"))
            Return False
        ElseIf Me.inAtto <> "S" And Me.inAtto <> "N" Then
            Return False
        ElseIf Me.compatibile <> "S" And Me.compatibile <> "N" Then
            Return False
        ElseIf Me.attivo <> "S" And Me.attivo <> "N" Then
            Return False
        Else
            Return True
        End If
    End Function

End Structure


Public Structure Record_Lav_DiarioAssist
    Dim codice As Integer
    Dim codLav As Integer
    Dim data As Date
    Dim autore As String
    Dim testo As String
    Dim attivo As String
    Dim mod_data As Date
    Dim mod_user As String

    Sub Reset(ByVal flagDefault As Boolean)
        Dim cmt As String = ""
        If flagDefault Then cmt = "@@@@@"
        Me.codice = 0
        Me.codLav = 0
        Me.data = #1/1/1900#
        Me.autore = cmt
        Me.testo = cmt
        Me.attivo = "N"
        Me.mod_data = #1/1/1900#
        Me.mod_user = cmt
    End Sub

    ''' <summary>
    ''' Requires a positive codLav and a testo that is neither empty nor "@@@@@". autore and data
    ''' are not checked, so an unset date passes.
    ''' </summary>
    Function DatiValidi(Optional flagErrorMsg As Boolean = False) As Boolean
        If Me.codLav <= 0 Then
            Return False
        ElseIf Me.testo = "" Or Me.testo = "@@@@@" Then
            If flagErrorMsg Then FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, systemDB.VociLingua(9999, "Testo obbligatorio"))
            Return False
        ElseIf Me.attivo <> "S" And Me.attivo <> "N" Then
            Return False
        Else
            Return True
        End If
    End Function

End Structure


Public Structure Record_Lav_Esami
    Dim codice As Integer
    Dim codLav As Integer
    Dim data As Date
    Dim tipo As String
    Dim numAllegato As String
    Dim prestExt As String
    Dim risultato() As Double
    Dim um As String
    Dim compatibile As String
    Dim nellaNorma As String
    Dim conclusioni() As String
    Dim commenti As String
    Dim attivo As String
    Dim mod_data As Date
    Dim mod_user As String

    ''' <summary>
    ''' Detail sheets belonging to this exam. They are allocated by Reset and validated together
    ''' with the exam.
    ''' </summary>
    Dim elencoZoom As List(Of Record_Lav_Esami_Zoom)

    ''' <summary>
    ''' risultato gets five values (indexes 0–4), each -99.99 under flagDefault and 0 otherwise.
    ''' conclusioni gets three strings.
    ''' </summary>
    Sub Reset(ByVal flagDefault As Boolean)
        Dim cmt As String = ""
        If flagDefault Then cmt = "@@@@@"
        Me.codice = 0
        Me.codLav = 0
        Me.data = #1/1/1900#
        Me.tipo = cmt
        Me.numAllegato = cmt
        Me.prestExt = "N"
        ReDim Me.risultato(4)
        For i As Integer = 0 To 4
            If flagDefault Then
                Me.risultato(i) = -99.99
            Else
                Me.risultato(i) = 0
            End If
        Next
        Me.um = cmt
        Me.compatibile = "N"
        Me.nellaNorma = "N"
        ReDim Me.conclusioni(2)
        For i As Integer = 0 To 2
            Me.conclusioni(i) = cmt
        Next
        Me.commenti = cmt
        Me.attivo = "N"
        Me.mod_data = #1/1/1900#
        Me.mod_user = cmt
        Me.elencoZoom = New List(Of Record_Lav_Esami_Zoom)
        Me.elencoZoom.Clear()
    End Sub

    ''' <summary>
    ''' flagLegacy waives only the missing-date check. flagNew is passed to each zoom as
    ''' flagCodiceZero, so zooms of an exam with codice 0 may carry codEsame 0. For an exam with,
    ''' say, codice 57, a zoom whose codEsame is 0 fails.
    ''' </summary>
    Function DatiValidi(Optional flagErrorMsg As Boolean = False, Optional flagLegacy As Boolean = False) As Boolean
        Dim flagNew As Boolean = (Me.codice = 0)

        If Me.codLav <= 0 Then
            Return False
        ElseIf Me.data = #1/1/1900# And Not flagLegacy Then
            If flagErrorMsg Then FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, systemDB.VociLingua(9999, "Data obbligatoria"))
            Return False
        ElseIf Me.tipo = "" Or Me.tipo = "@@@@@" Then
            If flagErrorMsg Then FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, systemDB.VociLingua(9999, "Tipo esame obbligatorio"))
            Return False
        ElseIf Me.prestExt <> "S" And Me.prestExt <> "N" Then
            Return False
        ElseIf Me.compatibile <> "S" And Me.compatibile <> "N" Then
            Return False
        ElseIf Me.nellaNorma <> "S" And Me.nellaNorma <> "N" Then
            Return False
        ElseIf Me.attivo <> "S" And Me.attivo <> "N" Then
            Return False
        Else
            For Each zoom As Record_Lav_Esami_Zoom In Me.elencoZoom
                ' A failing zoom returns False with no message of its own, even when flagErrorMsg
                ' is set.
                If Not zoom.DatiValidi(flagErrorMsg, flagNew) Then Return False
            Next
            Return True
        End If
    End Function

End Structure


''' <summary>
''' A detail sheet of 100 free-text cells (campo 0–99), identified by codEsame and tipoZoom.
''' </summary>
Public Structure Record_Lav_Esami_Zoom
    Dim codEsame As Integer
    Dim tipoZoom As Short
    Dim campo() As String
    Dim commenti As String

    ''' <summary>
    ''' After Reset, tipoZoom is 0 or -99, so DatiValidi rejects the sheet until a positive type is
    ''' set.
    ''' </summary>
    Sub Reset(ByVal flagDefault As Boolean)
        Dim cmt As String = ""
        If flagDefault Then cmt = "@@@@@"
        Me.codEsame = 0
        If flagDefault Then
            Me.tipoZoom = -99
        Else
            Me.tipoZoom = 0
        End If
        ReDim Me.campo(99)
        For i As Integer = 0 To 99
            Me.campo(i) = cmt
        Next
        Me.commenti = cmt
    End Sub

    ''' <summary>
    ''' Passes when tipoZoom is positive and either codEsame is positive or flagCodiceZero is set.
    ''' flagErrorMsg is accepted but no message is ever shown here.
    ''' </summary>
    Function DatiValidi(Optional flagErrorMsg As Boolean = False, Optional flagCodiceZero As Boolean = False) As Boolean
        If Me.codEsame <= 0 And Not flagCodiceZero Then
            Return False
        ElseIf Me.tipoZoom <= 0 Then
            Return False
        Else
            Return True
        End If
    End Function

End Structure


Public Structure Record_Lav_Giudizi
    Dim codice As Integer
    Dim codLav As Integer
    Dim data As Date
    Dim tipoRischio As Short
    Dim altriRischi() As String
    Dim mansGiudizio As String
    Dim mansLimitazioni As String
    Dim mansPrescrizioni As String
    Dim mansTipoGiudizio As Short
    Dim mansLimitazioniCategorie() As String
    Dim mansPrescrizioniCategorie() As String
    Dim riGiudizio As String
    Dim riCondizioni As String
    Dim riPrescrizioni As String
    Dim riTipoGiudizio As Short
    Dim commenti As String
    Dim attivo As String
    Dim mod_data As Date
    Dim mod_user As String


    ''' <summary>
    ''' tipoRischio starts at 4, altriRischi gets five "N" flags, and each category array gets 100
    ''' "N" flags. Both judgment codes start at 0, meaning no coded judgment is chosen.
    ''' </summary>
    Sub Reset(ByVal flagDefault As Boolean)
        Dim cmt As String = ""
        If flagDefault Then cmt = "@@@@@"
        Me.codice = 0
        Me.codLav = 0
        Me.data = #1/1/1900#
        Me.tipoRischio = 4
        ReDim Me.altriRischi(4)
        For i As Integer = 0 To 4
            Me.altriRischi(i) = "N"
        Next
        Me.mansGiudizio = cmt
        Me.mansLimitazioni = cmt
        Me.mansPrescrizioni = cmt
        Me.mansTipoGiudizio = 0
        ReDim Me.mansLimitazioniCategorie(99)
        ReDim Me.mansPrescrizioniCategorie(99)
        For i As Integer = 0 To 99
            Me.mansLimitazioniCategorie(i) = "N"
            Me.mansPrescrizioniCategorie(i) = "N"
        Next
        Me.riGiudizio = cmt
        Me.riCondizioni = cmt
        Me.riPrescrizioni = cmt
        Me.riTipoGiudizio = 0
        Me.commenti = cmt
        Me.attivo = "N"
        Me.mod_data = #1/1/1900#
        Me.mod_user = cmt
    End Sub

    ''' <summary>
    ''' tipoRischio must lie in 0–5, and its value decides which judgments are required. Values 2
    ''' and 3 need both judgments, 0 and 1 need only the RI one, 4 needs only the job one, and 5
    ''' needs neither. Unlike the other records, flagLegacy here does not waive the date. With the
    ''' Reset default of 4, a record needs a job judgment before it passes.
    ''' </summary>
    Function DatiValidi(Optional flagErrorMsg As Boolean = False, Optional flagLegacy As Boolean = False) As Boolean
        If Me.codLav <= 0 Then
            Return False
        ElseIf Me.data = #1/1/1900# Then
            If flagErrorMsg Then FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, systemDB.VociLingua(9999, "Data obbligatoria"))
            Return False
        ElseIf Me.tipoRischio < 0 Or Me.tipoRischio > 5 Then
            If flagErrorMsg Then FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, systemDB.VociLingua(9999, "Tipo esposizione obbligatorio"))
            Return False
        Else
            For i As Integer = 0 To 4
                If Me.altriRischi(i) <> "S" And Me.altriRischi(i) <> "N" Then Return False
            Next
            ' A coded mansTipoGiudizio greater than 0 always satisfies the requirement. Without a
            ' code, legacy mode accepts free text in mansGiudizio instead, while non-legacy mode
            ' fails outright.
            If Me.tipoRischio > 1 And Me.tipoRischio < 5 And Me.mansTipoGiudizio = 0 Then
                If flagLegacy Then
                    If Me.mansGiudizio = "" Or Me.mansGiudizio = "@@@@@" Then
                        If flagErrorMsg Then FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, systemDB.VociLingua(9999, "Giudizio di idoneità alla mansione specifica obbligatorio"))
                        Return False
                    End If
                Else
                    If flagErrorMsg Then FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, systemDB.VociLingua(9999, "Giudizio di idoneità alla mansione specifica obbligatorio"))
                    Return False
                End If
            End If
            ' The same rule applies to the RI judgment, using riTipoGiudizio and riGiudizio, for
            ' any tipoRischio from 0 to 3.
            If Me.tipoRischio < 4 And Me.riTipoGiudizio = 0 Then
                If flagLegacy Then
                    If Me.riGiudizio = "" Or Me.riGiudizio = "@@@@@" Then
                        If flagErrorMsg Then FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, systemDB.VociLingua(9999, "Giudizio di idoneità alle RI obbligatorio"))
                        Return False
                    End If
                Else
                    If flagErrorMsg Then FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, systemDB.VociLingua(9999, "Giudizio di idoneità alle RI obbligatorio"))
                    Return False
                End If
            End If
            ' Both category arrays are read at indexes 0–99, relying on the 100 slots allocated by
            ' Reset.
            For i As Integer = 0 To 99
                If Me.mansLimitazioniCategorie(i) <> "S" And Me.mansLimitazioniCategorie(i) <> "N" Then Return False
                If Me.mansPrescrizioniCategorie(i) <> "S" And Me.mansPrescrizioniCategorie(i) <> "N" Then Return False
            Next
            If Me.attivo <> "S" And Me.attivo <> "N" Then
                Return False
            Else
                Return True
            End If
        End If
    End Function

    ''' <summary>
    ''' Returns five strings. Index 0 is the dated sentence with the judgment, 1 the limitations
    ''' line, 2 the prescriptions line, 3 the legal reference and 4 the judgment alone. Labels are
    ''' fetched from systemDB.VociLingua by numeric key.
    ''' </summary>
    Public ReadOnly Property GiudizioMans() As String()
        Get
            Dim righe As String = ""
            Dim items As String() = Nothing
            Dim giud As String = ""
            Try
                ReDim items(4)
                righe = systemDB.VociLingua(4588, "in data") & " " & Me.data.ToShortDateString
                righe &= " " & systemDB.VociLingua(5394, "si emette il seguente giudizio") & ": "

                ' A coded judgment takes precedence and is resolved through the TipoGiudizio list.
                ' Free text is used only when no code is set, and "?" marks a record with neither.
                If Me.mansTipoGiudizio > 0 Then
                    giud = systemDB.VociLinguaElenco("TipoGiudizio", Me.mansTipoGiudizio)
                ElseIf Me.mansGiudizio <> "" Then
                    giud = Me.mansGiudizio
                Else
                    giud = "?"
                End If
                items(0) = righe & giud
                items(4) = giud

                ' Empty limitations or prescriptions produce an empty line instead of a bare
                ' label, so callers can test for "" to skip the line.
                If Me.mansLimitazioni <> "" Then
                    righe = systemDB.VociLingua(5631, "limitazioni") & ": " & Me.mansLimitazioni
                Else
                    righe = ""
                End If
                items(1) = righe

                If Me.mansPrescrizioni <> "" Then
                    righe = systemDB.VociLingua(3316, "prescrizioni") & ": " & Me.mansPrescrizioni
                Else
                    righe = ""
                End If
                items(2) = righe

                ' Visits on or after DataMinimaVisite81 get the newer reference plus one label for
                ' each "S" in altriRischi. Flags 0–3 use keys 5390–5393; for example,
                ' altriRischi(2) = "S" appends key 5392. Flag 4 appends a fixed text. Older visits
                ' get a single older reference and ignore the flags.
                If Me.data >= FunzioniLoc.DataMinimaVisite81() Then
                    righe = systemDB.VociLingua(5323, "ai sensi dell'art. 41 D.Lgs 81/2008 e succ. mod.")
                    For i As Integer = 0 To 3
                        If Me.altriRischi(i) = "S" Then righe &= ", " & systemDB.VociLingua(5390 + i, "")
                    Next
                    If Me.altriRischi(4) = "S" Then
                        righe &= ", " & systemDB.VociLingua(9999, "ai sensi del D.Lgs 271/1999")
                    End If
                Else
                    righe = systemDB.VociLingua(5719, "ai sensi del D.Lgs 626/94")
                End If
                items(3) = righe

                Return items
            Catch ex As Exception
                ' Any exception is shown to the user and the caller still receives five empty
                ' strings, so index access does not fail.
                FunzioniGen.ExceptionMessage(ex)
                ReDim items(4)
                For i As Integer = 0 To 4
                    items(i) = ""
                Next
                Return items
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Returns the RI judgment lines. Index 0 is the dated sentence, 1 is riCondizioni (or "" when
    ''' empty) and 2 is the legal reference.
    ''' </summary>
    Public ReadOnly Property GiudizioRI() As String()
        Get
            Dim righe As String = ""
            Dim items As String() = Nothing
            Try
                ReDim items(2)
                righe = systemDB.VociLingua(4588, "in data") & " " & Me.data.ToShortDateString
                righe &= " " & systemDB.VociLingua(5394, "si emette il seguente giudizio") & ": "

                ' A coded riTipoGiudizio wins over free text and is resolved through the
                ' TipoGiudizioRI list; "?" is used when neither is set.
                If Me.riTipoGiudizio > 0 Then
                    righe &= systemDB.VociLinguaElenco("TipoGiudizioRI", Me.riTipoGiudizio)
                ElseIf Me.riGiudizio <> "" Then
                    righe &= Me.riGiudizio
                Else
                    righe &= "?"
                End If

                items(0) = righe

                If Me.riCondizioni <> "" Then
                    righe = Me.riCondizioni
                Else
                    righe = ""
                End If

                items(1) = righe

                ' The comparison is strict here, so a visit dated exactly DataMinimaVisite101
                ' still gets the older reference, unlike the >= used in GiudizioMans.
                If Me.data > FunzioniLoc.DataMinimaVisite101() Then
                    items(2) = systemDB.VociLingua(5824, "ai sensi del DLgs 101/2020")
                Else
                    items(2) = systemDB.VociLingua(5630, "ai sensi degli artt. 83-92 del D.Lgs 230/95 e succ. mod.")
                End If

                Return items
            Catch ex As Exception
                ' On error the exception is shown and an array of empty strings is returned in
                ' place of the lines.
                FunzioniGen.ExceptionMessage(ex)
                ReDim items(3)
                For i As Integer = 0 To 3
                    items(i) = ""
                Next
                Return items
            End Try
        End Get
    End Property

End Structure
