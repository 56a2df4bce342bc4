''' <summary>
''' Definisce il tipo che contiene gli attributi di una riga della tabella Archivi
''' </summary>
''' <remarks></remarks>
Public Structure Record_Archivi

    ''' <summary>
    ''' Codice
    ''' </summary>
    ''' <remarks></remarks>
    Public codice As Integer

    ''' <summary>
    ''' Nome
    ''' </summary>
    ''' <remarks></remarks>
    Public nome As String

    ''' <summary>
    ''' Commenti
    ''' </summary>
    ''' <remarks></remarks>
    Public commenti As String

    ''' <summary>
    ''' Flag attivo
    ''' </summary>
    ''' <remarks></remarks>
    Public attivo As String

    ''' <summary>
    ''' Password
    ''' </summary>
    ''' <remarks></remarks>
    Public password As String

    ''' <summary>
    ''' Proprietario
    ''' </summary>
    ''' <remarks></remarks>
    Public owner As String


    ''' <summary>
    ''' Inizializza tutti i campi ai valori di default
    ''' </summary>
    ''' <param name="flagDefault">se vero inizializza i campi stringa a valori non significativi</param>
    ''' <remarks></remarks>
    Sub Reset(ByVal flagDefault As Boolean)

        ' flagDefault picks the value for unset strings: either "" or the "@@@@@" marker.
        ' Every DatiValidi in this file treats both as missing. A different marker would have
        ' to be changed in every check that compares against it.
        Dim valStringa As String = ""

        If flagDefault Then valStringa = "@@@@@"

        codice = 0
        nome = valStringa
        commenti = valStringa
        ' An archive starts active with "S", while every other record type in this file starts
        ' at "N". Either value passes the S or N check.
        attivo = "S"
        password = valStringa
        owner = valStringa

    End Sub


    ''' <summary>
    ''' Controlla la validità: True=Valido, False=Non Valido
    ''' </summary>
    ''' <param name="flagErrorMsg"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function DatiValidi(Optional ByVal flagErrorMsg As Boolean = False) As Boolean

        ' Nome obbligatorio
        If nome = "" Or nome = "@@@@@" Then
            ' The message is shown only when the caller asks for it, but the result is False
            ' either way.
            If flagErrorMsg Then
                Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Nome archivio obbligatorio"))
            End If
            Return False
        End If

        ' Attivo deve essere S o N
        If (attivo <> "S" And attivo <> "N") Then Return False

        ' Reached only with a name that is neither "" nor the marker, and attivo exactly "S"
        ' or "N". A bad attivo returns False with no message, even when flagErrorMsg is set.
        Return True

    End Function


End Structure

''' <summary>
''' Definisce il tipo che contiene gli attributi di una riga della tabella Ditte
''' </summary>
''' <remarks></remarks>
Public Structure Record_Ditte

    ''' <summary>
    ''' Codice
    ''' </summary>
    ''' <remarks></remarks>
    Public codice As Integer

    ''' <summary>
    ''' Ragione Sociale
    ''' </summary>
    ''' <remarks></remarks>
    Public ragSoc As String

    ''' <summary>
    ''' Codice interno
    ''' </summary>
    ''' <remarks></remarks>
    Public codifica As String

    ''' <summary>
    ''' Classificazione
    ''' </summary>
    ''' <remarks></remarks>
    Public codClass As String

    ''' <summary>
    ''' CF
    ''' </summary>
    ''' <remarks></remarks>
    Public cf As String

    ''' <summary>
    ''' PI
    ''' </summary>
    ''' <remarks></remarks>
    Public pi As String

    ''' <summary>
    ''' Livello
    ''' </summary>
    ''' <remarks></remarks>
    Public livello As Integer

    ''' <summary>
    ''' Codice Ditta Padre
    ''' </summary>
    ''' <remarks></remarks>
    Public codPadre As Integer

    ''' <summary>
    ''' Sede legale (Indirizzo)
    ''' </summary>
    ''' <remarks></remarks>
    Public s_indirizzo As String

    ''' <summary>
    ''' Sede legale (Comune)
    ''' </summary>
    ''' <remarks></remarks>
    Public s_comune As String

    ''' <summary>
    ''' Sede legale (Provincia)
    ''' </summary>
    ''' <remarks></remarks>
    Public s_provincia As String

    ''' <summary>
    ''' Sede legale (Cap)
    ''' </summary>
    ''' <remarks></remarks>
    Public s_cap As String

    ''' <summary>
    ''' Sede legale (Telefono)
    ''' </summary>
    ''' <remarks></remarks>
    Public s_telefono As String

    ''' <summary>
    ''' Sede legale (Fax)
    ''' </summary>
    ''' <remarks></remarks>
    Public s_fax As String

    ''' <summary>
    ''' Sede legale (Cod. Istat)
    ''' </summary>
    ''' <remarks></remarks>
    Public s_codIstat As String

    ''' <summary>
    ''' Sede legale (Email)
    ''' </summary>
    ''' <remarks></remarks>
    Public s_email As String

    ''' <summary>
    ''' Unità Produttiva (Descrizione)
    ''' </summary>
    ''' <remarks></remarks>
    Public ul_descrizione As String

    ''' <summary>
    ''' Unità Produttiva (Indirizzo)
    ''' </summary>
    ''' <remarks></remarks>
    Public ul_indirizzo As String

    ''' <summary>
    ''' Unità Produttiva (Comune)
    ''' </summary>
    ''' <remarks></remarks>
    Public ul_comune As String

    ''' <summary>
    ''' Unità Produttiva (Provincia)
    ''' </summary>
    ''' <remarks></remarks>
    Public ul_provincia As String

    ''' <summary>
    ''' Unità Produttiva (Cap)
    ''' </summary>
    ''' <remarks></remarks>
    Public ul_cap As String

    ''' <summary>
    ''' Unità Produttiva (Telefono)
    ''' </summary>
    ''' <remarks></remarks>
    Public ul_telefono As String

    ''' <summary>
    ''' Unità Produttiva (Fax)
    ''' </summary>
    ''' <remarks></remarks>
    Public ul_fax As String

    ''' <summary>
    ''' Unità Produttiva (Cod. Istat)
    ''' </summary>
    ''' <remarks></remarks>
    Public ul_codIstat As String

    ''' <summary>
    ''' Unità Produttiva (Azienda ASL)
    ''' </summary>
    ''' <remarks></remarks>
    Public ul_asl As String

    ''' <summary>
    ''' Unità Produttiva (Email)
    ''' </summary>
    ''' <remarks></remarks>
    Public ul_email As String

    ''' <summary>
    ''' Unità Produttiva (PEC)
    ''' </summary>
    ''' <remarks></remarks>
    Public ul_pec As String

    ''' <summary>
    ''' Unità Produttiva (Codice destinatario fatture)
    ''' </summary>
    ''' <remarks></remarks>
    Public ul_codice_dest As String

    ''' <summary>
    ''' Codice Istat Attività
    ''' </summary>
    ''' <remarks></remarks>
    Public codIstat As String

    ''' <summary>
    ''' Lavorazioni
    ''' </summary>
    ''' <remarks></remarks>
    Public lavorazione As String

    ''' <summary>
    ''' Voce Inail
    ''' </summary>
    ''' <remarks></remarks>
    Public voceInail As String

    ''' <summary>
    ''' Codice Ateco
    ''' </summary>
    ''' <remarks></remarks>
    Public ateco As String

    ''' <summary>
    ''' Medico Competente: Nome e Cognome
    ''' </summary>
    ''' <remarks></remarks>
    Public med_nome As String

    ''' <summary>
    ''' Medico Competente: Indirizzo
    ''' </summary>
    ''' <remarks></remarks>
    Public med_indirizzo As String

    ''' <summary>
    ''' Medico Competente: Telefono
    ''' </summary>
    ''' <remarks></remarks>
    Public med_telefono As String

    ''' <summary>
    ''' Medico Competente: Email
    ''' </summary>
    ''' <remarks></remarks>
    Public med_email As String

    ''' <summary>
    ''' Medico Competente: Codice Fiscale
    ''' </summary>
    ''' <remarks></remarks>
    Public med_cf As String

    ''' <summary>
    ''' Medico Competente: Data di nascita
    ''' </summary>
    ''' <remarks></remarks>
    Public med_dataNasc As Date

    ''' <summary>
    ''' Medico Competente: Luogo di nascita
    ''' </summary>
    ''' <remarks></remarks>
    Public med_luogoNasc As String

    ''' <summary>
    ''' Visite Mediche: Data inizio
    ''' </summary>
    ''' <remarks></remarks>
    Public visite_inizio As Date

    ''' <summary>
    ''' Visite Mediche: Durata in mesi
    ''' </summary>
    ''' <remarks></remarks>
    Public visite_periodo As Short

    ''' <summary>
    ''' Visite Mediche: Data ultima visita completata
    ''' </summary>
    ''' <remarks></remarks>
    Public visite_complete As String

    ''' <summary>
    ''' Responsbile SPP
    ''' </summary>
    ''' <remarks></remarks>
    Public RSPP As String

    ''' <summary>
    ''' Datore di Lavoro: Nome e Cognome
    ''' </summary>
    ''' <remarks></remarks>
    Public datoreLav_nome As String

    ''' <summary>
    ''' Datore di Lavoro: Indirizzo
    ''' </summary>
    ''' <remarks></remarks>
    Public datoreLav_indirizzo As String

    ''' <summary>
    ''' Datore di Lavoro: Qualifica
    ''' </summary>
    ''' <remarks></remarks>
    Public datoreLav_qualifica As String

    ''' <summary>
    ''' Datore di Lavoro: data di nascita
    ''' </summary>
    ''' <remarks></remarks>
    Public datoreLav_natoIl As Date

    ''' <summary>
    ''' Datore di Lavoro: luogo di nascita
    ''' </summary>
    ''' <remarks></remarks>
    Public datoreLav_natoA As String

    ''' <summary>
    ''' Referente: Nome e cognome
    ''' </summary>
    ''' <remarks></remarks>
    Public rif_nome As String

    ''' <summary>
    ''' Referente: Indirizzo
    ''' </summary>
    ''' <remarks></remarks>
    Public rif_indirizzo As String

    ''' <summary>
    ''' Referente: Telefono
    ''' </summary>
    ''' <remarks></remarks>
    Public rif_telefono As String

    ''' <summary>
    ''' Referente: Email
    ''' </summary>
    ''' <remarks></remarks>
    Public rif_email As String

    ''' <summary>
    ''' Ciclo Produttivo
    ''' </summary>
    ''' <remarks></remarks>
    Public cicloProd As String

    ''' <summary>
    ''' Commenti
    ''' </summary>
    ''' <remarks></remarks>
    Public commenti As String

    ''' <summary>
    ''' Flag attivo
    ''' </summary>
    ''' <remarks></remarks>
    Public attivo As String

    ''' <summary>
    ''' Data ultima modifica: data
    ''' </summary>
    ''' <remarks></remarks>
    Public mod_data As Date

    ''' <summary>
    ''' Data ultima modifica: utente
    ''' </summary>
    ''' <remarks></remarks>
    Public mod_user As String


    ''' <summary>
    ''' Inizializza tutti i campi ai valori di default
    ''' </summary>
    ''' <param name="flagDefault">se vero inizializza i campi stringa a valori non significativi</param>
    ''' <remarks></remarks>
    Sub Reset(ByVal flagDefault As Boolean)

        ' After Reset the company fails DatiValidi until ragSoc is filled, because "" and the
        ' marker both count as missing. Level and the active flag start at values that already
        ' pass.
        Dim valStringa As String = ""

        If flagDefault Then valStringa = "@@@@@"

        codice = 0
        ragSoc = valStringa
        codifica = valStringa
        codClass = valStringa
        cf = valStringa
        pi = valStringa
        ' Level starts at 3, inside the 1 to 5 range that DatiValidi requires. The plain
        ' Integer default of 0 would fail it.
        livello = 3
        codPadre = 0
        s_indirizzo = valStringa
        s_comune = valStringa
        s_provincia = valStringa
        s_cap = valStringa
        s_telefono = valStringa
        s_fax = valStringa
        s_codIstat = valStringa
        s_email = valStringa
        ul_descrizione = valStringa
        ul_indirizzo = valStringa
        ul_comune = valStringa
        ul_provincia = valStringa
        ul_cap = valStringa
        ul_telefono = valStringa
        ul_fax = valStringa
        ul_codIstat = valStringa
        ul_asl = valStringa
        ul_email = valStringa
        ul_pec = valStringa
        ul_codice_dest = valStringa
        codIstat = valStringa
        lavorazione = valStringa
        voceInail = valStringa
        ateco = valStringa
        med_nome = valStringa
        med_indirizzo = valStringa
        med_telefono = valStringa
        med_email = valStringa
        med_cf = valStringa
        ' 1/1/1900 is the no-date marker used throughout this file. The required-date checks
        ' compare against exactly this value, so a different default here would slip past
        ' them.
        med_dataNasc = #1/1/1900#
        med_luogoNasc = valStringa
        visite_inizio = #1/1/1900#
        ' Number fields take -99 as the unset value in marker mode and 0 otherwise, matching
        ' what valStringa does for strings. DatiValidi does not check visite_periodo, so both
        ' values pass.
        If flagDefault Then
            visite_periodo = -99
        Else
            visite_periodo = 0
        End If
        visite_complete = valStringa
        RSPP = valStringa
        datoreLav_nome = valStringa
        datoreLav_indirizzo = valStringa
        datoreLav_qualifica = valStringa
        datoreLav_natoIl = #1/1/1900#
        datoreLav_natoA = valStringa
        rif_nome = valStringa
        rif_indirizzo = valStringa
        rif_telefono = valStringa
        rif_email = valStringa
        cicloProd = valStringa
        commenti = valStringa
        ' A reset company is inactive ("N") until set otherwise.
        attivo = "N"
        mod_data = #1/1/1900#
        mod_user = valStringa

    End Sub


    ''' <summary>
    ''' Controlla la validità: True=Valido, False=Non Valido
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function DatiValidi(Optional ByVal flagErrorMsg As Boolean = False) As Boolean

        ' Ragione Sociale obbligatoria
        If ragSoc = "" Or ragSoc = "@@@@@" Then
            ' Checks run in order and stop at the first failure, so at most one message
            ' appears per call. This name check is the only one here that can show a message.
            If flagErrorMsg Then
                Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Ragione Sociale obbligatoria"))
            End If
            ' In Visual Basic string comparison Nothing equals "", so a name that was never
            ' assigned also fails here, along with one left empty or at the marker.
            Return False
        End If

        ' Livello compreso tra 1 e 5
        If livello < 1 Or livello > 5 Then Return False

        ' Attivo deve essere S o N
        If (attivo <> "S" And attivo <> "N") Then Return False

        ' Reached only when the name is set, level is 1 to 5 and attivo is "S" or "N". A bad
        ' level or attivo returns False silently whatever flagErrorMsg says.
        Return True

    End Function

End Structure

''' <summary>
''' Definisce il tipo che contiene gli attributi di una riga della tabella Ditte_Allegati
''' </summary>
''' <remarks></remarks>
Public Structure Record_Ditte_Allegati

    ''' <summary>
    ''' Codice
    ''' </summary>
    ''' <remarks></remarks>
    Public codice As Integer

    ''' <summary>
    ''' Codice ditta
    ''' </summary>
    ''' <remarks></remarks>
    Public codDitta As Integer

    ''' <summary>
    ''' Descrizione
    ''' </summary>
    ''' <remarks></remarks>
    Public descrizione As String

    ''' <summary>
    ''' Nome del file allegato
    ''' </summary>
    ''' <remarks></remarks>
    Public nomeFile As String

    ''' <summary>
    ''' Commenti
    ''' </summary>
    ''' <remarks></remarks>
    Public commenti As String

    ''' <summary>
    ''' Flag attivo
    ''' </summary>
    ''' <remarks></remarks>
    Public attivo As String

    ''' <summary>
    ''' Data ultima modifica: data
    ''' </summary>
    ''' <remarks></remarks>
    Public mod_data As Date

    ''' <summary>
    ''' Data ultima modifica: utente
    ''' </summary>
    ''' <remarks></remarks>
    Public mod_user As String


    ''' <summary>
    ''' Inizializza tutti i campi ai valori di default
    ''' </summary>
    ''' <param name="flagDefault">se vero inizializza i campi stringa a valori non significativi</param>
    ''' <remarks></remarks>
    Sub Reset(ByVal flagDefault As Boolean)

        ' The company code, description and file name all start at values DatiValidi rejects.
        ' The caller must set all three before the record can pass.
        Dim valStringa As String = ""

        If flagDefault Then valStringa = "@@@@@"

        codice = 0
        codDitta = 0
        descrizione = valStringa
        nomeFile = valStringa
        commenti = valStringa
        attivo = "N"
        mod_data = #1/1/1900#
        mod_user = valStringa

    End Sub


    ''' <summary>
    ''' Controlla la validità: True=Valido, False=Non Valido
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function DatiValidi(Optional ByVal flagErrorMsg As Boolean = False) As Boolean

        ' Codice ditta obbligatorio
        If codDitta <= 0 Then
            ' A zero or negative company code fails silently whatever flagErrorMsg says.
            ' Because it is checked first, a record lacking both the company and a description
            ' reports nothing at all.
            Return False
        End If

        ' Descrizione obbligatoria
        If descrizione = "" Or descrizione = "@@@@@" Then
            ' This is checked before the file name, so when both are missing only this message
            ' appears.
            If flagErrorMsg Then
                Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Descrizione obbligatoria"))
            End If
            Return False
        End If

        ' Nome File obbligatorio
        If nomeFile = "" Or nomeFile = "@@@@@" Then
            If flagErrorMsg Then
                Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "File obbligatorio"))
            End If
            Return False
        End If

        ' Attivo deve essere S o N
        If (attivo <> "S" And attivo <> "N") Then Return False

        Return True

    End Function

End Structure

''' <summary>
''' Definisce il tipo che contiene gli attributi di una riga della tabella Ditte_Gruppi
''' </summary>
''' <remarks></remarks>
Public Structure Record_Ditte_Gruppi

    ''' <summary>
    ''' Codice
    ''' </summary>
    ''' <remarks></remarks>
    Public codice As Integer

    ''' <summary>
    ''' Codice ditta
    ''' </summary>
    ''' <remarks></remarks>
    Public codDitta As Integer

    ''' <summary>
    ''' Gruppo
    ''' </summary>
    ''' <remarks></remarks>
    Public gruppo As String

    ''' <summary>
    ''' Esami
    ''' </summary>
    ''' <remarks></remarks>
    Public esami() As String

    ''' <summary>
    ''' Periodici
    ''' </summary>
    ''' <remarks></remarks>
    Public periodo As Short

    ''' <summary>
    ''' Data inizio
    ''' </summary>
    ''' <remarks></remarks>
    Public dataInizio As Date

    ''' <summary>
    ''' Commenti
    ''' </summary>
    ''' <remarks></remarks>
    Public commenti As String

    ''' <summary>
    ''' Flag attivo
    ''' </summary>
    ''' <remarks></remarks>
    Public attivo As String

    ''' <summary>
    ''' Data ultima modifica: data
    ''' </summary>
    ''' <remarks></remarks>
    Public mod_data As Date

    ''' <summary>
    ''' Data ultima modifica: utente
    ''' </summary>
    ''' <remarks></remarks>
    Public mod_user As String


    ''' <summary>
    ''' Inizializza tutti i campi ai valori di default
    ''' </summary>
    ''' <param name="flagDefault">se vero inizializza i campi stringa a valori non significativi</param>
    ''' <remarks></remarks>
    Sub Reset(ByVal flagDefault As Boolean)

        Dim valStringa As String = ""
        Dim i As Integer

        If flagDefault Then valStringa = "@@@@@"

        codice = 0
        codDitta = 0

        gruppo = valStringa

        ' ReDim with upper bound 11 makes 12 slots, indexes 0 to 11. It always builds a new
        ' array, so a copy of this structure taken before Reset keeps its old exam list.
        ReDim esami(11)
        For i = 0 To 11
            esami(i) = valStringa
        Next
        If flagDefault Then
            ' The period uses -99 in marker mode and 0 otherwise. DatiValidi does not check
            ' it.
            periodo = -99
        Else
            periodo = 0
        End If
        ' The start date begins at the marker, which DatiValidi rejects, so a real date must
        ' be entered before the group passes.
        dataInizio = #1/1/1900#
        commenti = valStringa
        attivo = "N"
        mod_data = #1/1/1900#
        mod_user = valStringa

    End Sub


    ''' <summary>
    ''' Controlla la validità: True=Valido, False=Non Valido
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function DatiValidi(Optional ByVal flagErrorMsg As Boolean = False) As Boolean

        ' Codice ditta obbligatorio
        If codDitta <= 0 Then
            ' A missing company code fails with no message, and the name and date checks below
            ' are not reached.
            Return False
        End If

        ' Nome obbligatorio
        If gruppo = "" Or gruppo = "@@@@@" Then
            If flagErrorMsg Then
                Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Nome obbligatorio"))
            End If
            Return False
        End If

        ' Data inizio obbligatoria
        If dataInizio = #1/1/1900# Then
            ' This test relies on Reset having stored the 1/1/1900 marker. A Date field never
            ' assigned holds 1/1/0001 and is not caught here.
            If flagErrorMsg Then
                Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Data inizio obbligatoria"))
            End If
            Return False
        End If

        ' Attivo deve essere S o N
        If (attivo <> "S" And attivo <> "N") Then Return False

        ' Reached only with a company code, a name, a start date other than the marker and
        ' attivo "S" or "N".
        Return True

    End Function

End Structure

''' <summary>
''' Definisce il tipo che contiene gli attributi di una riga della tabella Ditte_Mansioni
''' </summary>
''' <remarks></remarks>
Public Structure Record_Ditte_Mansioni

    ''' <summary>
    ''' Codice
    ''' </summary>
    ''' <remarks></remarks>
    Public codice As Integer

    ''' <summary>
    ''' Codice ditta
    ''' </summary>
    ''' <remarks></remarks>
    Public codDitta As Integer

    ''' <summary>
    ''' Mansione
    ''' </summary>
    ''' <remarks></remarks>
    Public mansione As String

    ''' <summary>
    ''' Voce Inail
    ''' </summary>
    ''' <remarks></remarks>
    Public voceInail As String

    ''' <summary>
    ''' Esami
    ''' </summary>
    ''' <remarks></remarks>
    Public esami() As String

    ''' <summary>
    ''' Periodici
    ''' </summary>
    ''' <remarks></remarks>
    Public periodi() As Short

    ''' <summary>
    ''' Commenti
    ''' </summary>
    ''' <remarks></remarks>
    Public commenti As String

    ''' <summary>
    ''' Flag attivo
    ''' </summary>
    ''' <remarks></remarks>
    Public attivo As String

    ''' <summary>
    ''' Data ultima modifica: data
    ''' </summary>
    ''' <remarks></remarks>
    Public mod_data As Date

    ''' <summary>
    ''' Data ultima modifica: utente
    ''' </summary>
    ''' <remarks></remarks>
    Public mod_user As String


    ''' <summary>
    ''' Lista dei rischi
    ''' </summary>
    ''' <remarks></remarks>
    Public elencoRischi As List(Of Record_Rischi)


    ''' <summary>
    ''' Inizializza tutti i campi ai valori di default
    ''' </summary>
    ''' <param name="flagDefault">se vero inizializza i campi stringa a valori non significativi</param>
    ''' <remarks></remarks>
    Sub Reset(ByVal flagDefault As Boolean)

        Dim valStringa As String = ""
        Dim i As Integer

        If flagDefault Then valStringa = "@@@@@"

        codice = 0
        codDitta = 0
        mansione = valStringa
        voceInail = valStringa
        ' esami and periodi are both sized here and filled in the same loop. After Reset each
        ' has 12 slots, indexes 0 to 11, and slot i of both is set together.
        ReDim esami(11)
        ReDim periodi(11)
        For i = 0 To 11
            esami(i) = valStringa
            If flagDefault Then
                ' Each period slot gets -99 in marker mode and 0 otherwise. DatiValidi does
                ' not check periods.
                periodi(i) = -99
            Else
                periodi(i) = 0
            End If
        Next
        commenti = valStringa
        attivo = "N"
        mod_data = #1/1/1900#
        mod_user = valStringa

        ' Rischi
        elencoRischi = New List(Of Record_Rischi)
        ' The list above is a new one rather than the old one cleared. Copies of this
        ' structure share the list reference, not its contents, so an earlier copy keeps its
        ' own risks. DatiValidi loops over this list, so Reset must run before it or the loop
        ' meets Nothing.
        elencoRischi.Clear()

    End Sub


    ''' <summary>
    ''' Controlla la validità: True=Valido, False=Non Valido
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function DatiValidi(Optional ByVal flagErrorMsg As Boolean = False) As Boolean

        ' A code of 0 marks a role not yet stored. This flag is passed to every risk check, so
        ' each risk is judged as part of an insert whenever the role itself is new.
        Dim flagInsert As Boolean = (codice = 0)

        ' Codice ditta obbligatorio
        If codDitta <= 0 Then
            ' A missing company code fails silently, and no risk is checked.
            Return False
        End If

        ' Mansione obbligatoria
        If mansione = "" Or mansione = "@@@@@" Then
            ' The role name is checked before the risks. With no name, only this message
            ' appears, even if the risks would also fail.
            If flagErrorMsg Then
                Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Mansione obbligatoria"))
            End If
            Return False
        End If

        ' Attivo deve essere S o N
        If (attivo <> "S" And attivo <> "N") Then Return False

        ' Controlla i Rischi
        For Each rischio As Record_Rischi In elencoRischi

            ' The first invalid risk ends the whole check, and later risks are not looked at.
            ' flagErrorMsg is passed on as well, so any message the risk check shows appears
            ' before this general one.
            If Not rischio.DatiValidi(flagErrorMsg, flagInsert) Then
                If flagErrorMsg Then Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Errore nei rischi"))
                Return False
            End If

        Next

        ' Reached only when every risk passed. An empty risk list passes too.
        Return True

    End Function

End Structure

''' <summary>
''' Definisce il tipo che contiene gli attributi di una riga della tabella Ditte_Note
''' </summary>
''' <remarks></remarks>
Public Structure Record_Ditte_Note

    ''' <summary>
    ''' Codice
    ''' </summary>
    ''' <remarks></remarks>
    Public codice As Integer

    ''' <summary>
    ''' Codice ditta
    ''' </summary>
    ''' <remarks></remarks>
    Public codDitta As Integer

    ''' <summary>
    ''' Testo
    ''' </summary>
    ''' <remarks></remarks>
    Public testo As String

    ''' <summary>
    ''' Flag attivo
    ''' </summary>
    ''' <remarks></remarks>
    Public attivo As String

    ''' <summary>
    ''' Data ultima modifica: data
    ''' </summary>
    ''' <remarks></remarks>
    Public mod_data As Date

    ''' <summary>
    ''' Data ultima modifica: utente
    ''' </summary>
    ''' <remarks></remarks>
    Public mod_user As String


    ''' <summary>
    ''' Inizializza tutti i campi ai valori di default
    ''' </summary>
    ''' <param name="flagDefault">se vero inizializza i campi stringa a valori non significativi</param>
    ''' <remarks></remarks>
    Sub Reset(ByVal flagDefault As Boolean)

        ' The text starts empty or at the marker, so a note fails DatiValidi until some text
        ' is entered.
        Dim valStringa As String = ""

        If flagDefault Then valStringa = "@@@@@"

        codice = 0
        codDitta = 0
        testo = valStringa
        attivo = "N"
        mod_data = #1/1/1900#
        mod_user = valStringa

    End Sub


    ''' <summary>
    ''' Controlla la validità: True=Valido, False=Non Valido
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function DatiValidi(Optional ByVal flagErrorMsg As Boolean = False) As Boolean

        ' Codice ditta obbligatorio
        If codDitta <= 0 Then
            ' A missing company code returns False with no message, whatever flagErrorMsg
            ' says.
            Return False
        End If

        ' Testo obbligatorio
        If testo = "" Or testo = "@@@@@" Then
            If flagErrorMsg Then
                Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Testo obbligatorio"))
            End If
            Return False
        End If

        ' Attivo deve essere S o N
        If (attivo <> "S" And attivo <> "N") Then Return False

        ' Reached only with a company code, non-empty text and attivo "S" or "N".
        Return True

    End Function

End Structure

''' <summary>
''' Definisce il tipo che contiene gli attributi di una riga della tabella Ditte_Sopralluoghi
''' </summary>
''' <remarks></remarks>
Public Structure Record_Ditte_Sopralluoghi

    ''' <summary>
    ''' Codice
    ''' </summary>
    ''' <remarks></remarks>
    Public codice As Integer

    ''' <summary>
    ''' Codice ditta
    ''' </summary>
    ''' <remarks></remarks>
    Public codDitta As Integer

    ''' <summary>
    ''' Data della visita
    ''' </summary>
    ''' <remarks></remarks>
    Public dataVisita As Date

    ''' <summary>
    ''' Unita Produttiva visitata
    ''' </summary>
    ''' <remarks></remarks>
    Public unitaProd As String

    ''' <summary>
    ''' Durata della visita in minuti
    ''' </summary>
    ''' <remarks></remarks>
    Public durata As Short

    ''' <summary>
    ''' Accompagnato da
    ''' </summary>
    ''' <remarks></remarks>
    Public accompagnato As String

    ''' <summary>
    ''' Reparti visitati
    ''' </summary>
    ''' <remarks></remarks>
    Public reparto() As String

    ''' <summary>
    ''' Osservazioni
    ''' </summary>
    ''' <remarks></remarks>
    Public osserva() As String

    ''' <summary>
    ''' Partecipanti
    ''' </summary>
    ''' <remarks></remarks>
    Public partecipanti As String

    ''' <summary>
    ''' Modifiche/novità
    ''' </summary>
    ''' <remarks></remarks>
    Public modifiche As String

    ''' <summary>
    ''' Igiene
    ''' </summary>
    ''' <remarks></remarks>
    Public igiene As String

    ''' <summary>
    ''' Condizioni
    ''' </summary>
    ''' <remarks></remarks>
    Public condizioni As String

    ''' <summary>
    ''' Aggiornamenti
    ''' </summary>
    ''' <remarks></remarks>
    Public aggiornamenti As String

    ''' <summary>
    ''' Commeti
    ''' </summary>
    ''' <remarks></remarks>
    Public commenti As String

    ''' <summary>
    ''' Flag attivo
    ''' </summary>
    ''' <remarks></remarks>
    Public attivo As String

    ''' <summary>
    ''' Data ultima modifica: data
    ''' </summary>
    ''' <remarks></remarks>
    Public mod_data As Date

    ''' <summary>
    ''' Data ultima modifica: utente
    ''' </summary>
    ''' <remarks></remarks>
    Public mod_user As String


    ''' <summary>
    ''' Inizializza tutti i campi ai valori di default
    ''' </summary>
    ''' <param name="flagDefault">se vero inizializza i campi stringa a valori non significativi</param>
    ''' <remarks></remarks>
    Sub Reset(ByVal flagDefault As Boolean)

        Dim valStringa As String = ""
        Dim i As Integer

        If flagDefault Then valStringa = "@@@@@"

        codice = 0
        codDitta = 0
        dataVisita = #1/1/1900#
        unitaProd = valStringa
        ' Duration uses -99 in marker mode and 0 otherwise. DatiValidi does not check it, so
        ' zero or negative minutes pass.
        If flagDefault Then
            durata = -99
        Else
            durata = 0
        End If
        accompagnato = valStringa
        ' Both arrays get 6 slots, indexes 0 to 5, and are filled in one loop. ReDim replaces
        ' the arrays, so copies taken before Reset keep the old ones.
        ReDim reparto(5)
        ReDim osserva(5)
        For i = 0 To 5
            reparto(i) = valStringa
            osserva(i) = valStringa
        Next
        partecipanti = valStringa
        modifiche = valStringa
        igiene = valStringa
        condizioni = valStringa
        aggiornamenti = valStringa
        commenti = valStringa
        attivo = "N"
        mod_data = #1/1/1900#
        mod_user = valStringa

    End Sub


    ''' <summary>
    ''' Controlla la validità: True=Valido, False=Non Valido
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function DatiValidi(Optional ByVal flagErrorMsg As Boolean = False) As Boolean

        ' Codice ditta obbligatorio
        If codDitta <= 0 Then
            ' A missing company code fails silently, before the date is looked at.
            Return False
        End If

        ' Data Visita obbligatoria
        If dataVisita = #1/1/1900# Then
            ' This relies on the 1/1/1900 marker from Reset. An unassigned Date holds 1/1/0001
            ' and passes this test.
            If flagErrorMsg Then
                Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Data obbligatoria"))
            End If
            Return False
        End If

        ' Attivo deve essere S o N
        If (attivo <> "S" And attivo <> "N") Then Return False

        ' Only the company code, visit date and attivo are checked. The unit, duration,
        ' departments and notes may all stay empty.
        Return True

    End Function

End Structure

''' <summary>
''' Definisce il tipo che contiene gli attributi di una riga della tabella Lavoratori
''' </summary>
''' <remarks></remarks>
Public Structure Record_Lav

    ''' <summary>
    ''' Codice
    ''' </summary>
    ''' <remarks></remarks>
    Public codice As Integer

    ''' <summary>
    ''' Codice Fiscale
    ''' </summary>
    ''' <remarks></remarks>
    Public cf As String

    ''' <summary>
    ''' Nome e Cognome
    ''' </summary>
    ''' <remarks></remarks>
    Public nome As String

    ''' <summary>
    ''' Sesso
    ''' </summary>
    ''' <remarks></remarks>
    Public sesso As String

    ''' <summary>
    ''' Data di Nascita
    ''' </summary>
    ''' <remarks></remarks>
    Public n_data As Date

    ''' <summary>
    ''' Ditta assegnata
    ''' </summary>
    ''' <remarks></remarks>
    Public codDitta As Integer

    ''' <summary>
    ''' Descrizione Ditta per anagrafiche vecchio modello
    ''' </summary>
    ''' <remarks></remarks>
    Public descrDitta As String

    ''' <summary>
    ''' Gruppo associato
    ''' </summary>
    ''' <remarks></remarks>
    Public codGruppo As Integer

    ''' <summary>
    ''' Numero di anagrafiche nel sistema
    ''' </summary>
    ''' <remarks></remarks>
    Public maxAnagr As Integer

    ''' <summary>
    ''' Numero di lavorazioni all'interno dell'unità aziendale
    ''' </summary>
    ''' <remarks></remarks>
    Public maxLav As Integer

    ''' <summary>
    ''' Semaforo
    ''' </summary>
    ''' <remarks></remarks>
    Public semaforo() As String

    ''' <summary>
    ''' Descrizione Semaforo
    ''' </summary>
    ''' <remarks></remarks>
    Public semaforoDescr() As String

    ''' <summary>
    ''' Flag attivo
    ''' </summary>
    ''' <remarks></remarks>
    Public attivo As String

    ''' <summary>
    ''' Data ultima modifica: data
    ''' </summary>
    ''' <remarks></remarks>
    Public mod_data As Date

    ''' <summary>
    ''' Data ultima modifica: utente
    ''' </summary>
    ''' <remarks></remarks>
    Public mod_user As String


    ''' <summary>
    ''' Inizializza tutti i campi ai valori di default
    ''' </summary>
    ''' <param name="flagDefault">se vero inizializza i campi stringa a valori non significativi</param>
    ''' <remarks></remarks>
    Sub Reset(ByVal flagDefault As Boolean)

        Dim valStringa As String = ""
        Dim i As Integer
        If flagDefault Then valStringa = "@@@@@"

        codice = 0
        cf = valStringa
        nome = valStringa
        ' Sex starts at "M" rather than the marker, so a reset worker already passes the M or
        ' F check. Only the name and birth date need input.
        sesso = "M"
        n_data = #1/1/1900#
        codDitta = 0
        descrDitta = valStringa
        codGruppo = 0
        maxAnagr = 0
        ' maxLav starts at 0, which keeps the company rule in DatiValidi switched off for a
        ' reset record.
        maxLav = 0

        ' ReDim with upper bound 99 makes 100 slots, indexes 0 to 99, which is exactly the
        ' range DatiValidi walks. Every slot starts at "0" in both modes, because the "@@@@@"
        ' marker would fail the 0 to 3 check.
        ReDim semaforo(99)
        For i = 0 To 99
            semaforo(i) = "0"
        Next

        ' semaforoDescr gets 5 slots, indexes 0 to 4, and DatiValidi never reads it.
        ReDim semaforoDescr(4)
        For i = 0 To 4
            semaforoDescr(i) = valStringa
        Next

        attivo = "N"
        mod_data = #1/1/1900#
        mod_user = valStringa

    End Sub


    ''' <summary>
    ''' Controlla la validità: True=Valido, False=Non Valido
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function DatiValidi(Optional ByVal flagErrorMsg As Boolean = False, Optional ByVal flagLegacy As Boolean = False) As Boolean

        Dim i As Integer

        ' CF (temporaneamente non obbligatorio)
        If cf = "" Or cf = "@@@@@" Then
        End If

        ' Nome obbligatorio
        If nome = "" Or nome = "@@@@@" Then
            If flagErrorMsg Then
                Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Nominativo obbligatorio"))
            End If
            Return False
        End If

        ' Sesso
        If (sesso <> "M" And sesso <> "F") Then
            ' Only "M" or "F" pass. Unlike the attivo and traffic-light checks, this failure
            ' can show a message.
            If flagErrorMsg Then
                Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Sesso obbligatorio"))
            End If
            Return False
        End If

        ' Data di nascita obbligatoria
        If n_data = #1/1/1900# Then
            ' This depends on the 1/1/1900 marker. A Date never assigned holds 1/1/0001 and
            ' passes.
            If flagErrorMsg Then
                Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Data di nascita obbligatoria"))
            End If
            Return False
        End If

        ' Per lavoratori con numero lavorazioni: devono avere anche dati ditta
        If maxLav <> 0 Then
            ' A worker with a nonzero work count must point to a company, either by code or by
            ' description. The record fails only when both are missing and flagLegacy is
            ' False. Example: maxLav = 2, codDitta = 0 and descrDitta = "@@@@@" fails. It
            ' passes if codDitta = 7, if descrDitta is filled, or if flagLegacy is True.
            If codDitta <= 0 And (descrDitta = "" Or descrDitta = "@@@@@") And Not flagLegacy Then
                If flagErrorMsg Then
                    Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Dati lavoratore irregolari"))
                End If
                Return False
            End If
        End If

        ' Semaforo
        For i = 0 To 99
            ' Each of the 100 slots must hold exactly "0", "1", "2" or "3". Any other value,
            ' including "" or the "@@@@@" marker, fails the record with no message. The loop
            ' reads indexes 0 to 99, so semaforo must have at least 100 slots, as Reset gives
            ' it. A shorter array, or one never created, throws instead of returning False.
            If (semaforo(i) <> "0" And semaforo(i) <> "1" And semaforo(i) <> "2" And semaforo(i) <> "3") Then
                Return False
            End If
        Next

        ' Attivo deve essere S o N
        If (attivo <> "S" And attivo <> "N") Then Return False

        ' The order decides which single message the user sees: name, then sex, then birth
        ' date, then company data. The traffic-light and attivo checks come last and fail
        ' without a message.
        Return True

    End Function

End Structure

''' <summary>
''' Definisce il tipo che contiene gli attributi di una riga della tabella Lav_AccertRichiesti
''' </summary>
''' <remarks></remarks>
Public Structure Record_Lav_AccertRichiesti

    ''' <summary>
    ''' Codice
    ''' </summary>
    ''' <remarks></remarks>
    Public codice As Integer

    ''' <summary>
    ''' Codice Lavoratore
    ''' </summary>
    ''' <remarks></remarks>
    Public codLav As Integer

    ''' <summary>
    ''' Data di Scadenza
    ''' </summary>
    ''' <remarks></remarks>
    Public scadenza As Date

    ''' <summary>
    ''' Tipo di esame
    ''' </summary>
    ''' <remarks></remarks>
    Public tipo As String

    ''' <summary>
    ''' Commenti
    ''' </summary>
    ''' <remarks></remarks>
    Public commenti As String

    ''' <summary>
    ''' Flag attivo
    ''' </summary>
    ''' <remarks></remarks>
    Public attivo As String

    ''' <summary>
    ''' Data ultima modifica: data
    ''' </summary>
    ''' <remarks></remarks>
    Public mod_data As Date

    ''' <summary>
    ''' Data ultima modifica: utente
    ''' </summary>
    ''' <remarks></remarks>
    Public mod_user As String


    ''' <summary>
    ''' Inizializza tutti i campi ai valori di default
    ''' </summary>
    ''' <param name="flagDefault">se vero inizializza i campi stringa a valori non significativi</param>
    ''' <remarks></remarks>
    Sub Reset(ByVal flagDefault As Boolean)

        ' The expiry date and exam type both start at values DatiValidi rejects, so both must
        ' be set before saving.
        Dim valStringa As String = ""

        If flagDefault Then valStringa = "@@@@@"

        codice = 0
        codLav = 0
        scadenza = #1/1/1900#
        tipo = valStringa
        commenti = valStringa
        attivo = "N"
        mod_data = #1/1/1900#
        mod_user = valStringa

    End Sub


    ''' <summary>
    ''' Controlla la validità: True=Valido, False=Non Valido
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function DatiValidi(Optional ByVal flagErrorMsg As Boolean = False) As Boolean

        ' Codice lavoratore obbligatorio
        If codLav <= 0 Then
            ' A zero or negative worker code returns False with no message, before any other
            ' field is checked.
            Return False
        End If

        ' Data obbligatoria
        If scadenza = #1/1/1900# Then
            ' The expiry date is checked before the exam type, so when both are missing only
            ' this message appears. The test relies on the 1/1/1900 marker.
            If flagErrorMsg Then
                Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Scadenza obbligatoria"))
            End If
            Return False
        End If

        ' Tipo obbligatorio
        If tipo = "" Or tipo = "@@@@@" Then
            If flagErrorMsg Then
                Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Tipo esame obbligatorio"))
            End If
            Return False
        End If

        ' Attivo deve essere S o N
        If (attivo <> "S" And attivo <> "N") Then Return False

        ' Reached only with a worker code, an expiry date, an exam type and attivo "S" or "N".
        Return True

    End Function

End Structure

''' <summary>
''' Definisce il tipo che contiene gli attributi di una riga della tabella Lav_Allegati
''' </summary>
''' <remarks></remarks>
Public Structure Record_Lav_Allegati

    ''' <summary>
    ''' Codice
    ''' </summary>
    ''' <remarks></remarks>
    Public codice As Integer

    ''' <summary>
    ''' Codice lavoratore
    ''' </summary>
    ''' <remarks></remarks>
    Public codLav As Integer

    ''' <summary>
    ''' Descrizione
    ''' </summary>
    ''' <remarks></remarks>
    Public descrizione As String

    ''' <summary>
    ''' Nome del file allegato
    ''' </summary>
    ''' <remarks></remarks>
    Public nomeFile As String

    ''' <summary>
    ''' Commenti
    ''' </summary>
    ''' <remarks></remarks>
    Public commenti As String

    ''' <summary>
    ''' Flag attivo
    ''' </summary>
    ''' <remarks></remarks>
    Public attivo As String

    ''' <summary>
    ''' Data ultima modifica: data
    ''' </summary>
    ''' <remarks></remarks>
    Public mod_data As Date

    ''' <summary>
    ''' Data ultima modifica: utente
    ''' </summary>
    ''' <remarks></remarks>
    Public mod_user As String


    ''' <summary>
    ''' Inizializza tutti i campi ai valori di default
    ''' </summary>
    ''' <param name="flagDefault">se vero inizializza i campi stringa a valori non significativi</param>
    ''' <remarks></remarks>
    Sub Reset(ByVal flagDefault As Boolean)

        ' The worker code, description and file name start at values DatiValidi rejects, so
        ' all three must be set.
        Dim valStringa As String = ""

        If flagDefault Then valStringa = "@@@@@"

        codice = 0
        codLav = 0
        descrizione = valStringa
        nomeFile = valStringa
        commenti = valStringa
        attivo = "N"
        mod_data = #1/1/1900#
        mod_user = valStringa

    End Sub


    ''' <summary>
    ''' Controlla la validità: True=Valido, False=Non Valido
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function DatiValidi(Optional ByVal flagErrorMsg As Boolean = False) As Boolean

        ' Codice lavoratore obbligatorio
        If codLav <= 0 Then
            ' A missing worker code fails silently whatever flagErrorMsg says.
            Return False
        End If

        ' Descrizione obbligatoria
        If descrizione = "" Or descrizione = "@@@@@" Then
            ' The description is checked before the file name, so only one of the two messages
            ' appears per call.
            If flagErrorMsg Then
                Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Descrizione obbligatoria"))
            End If
            Return False
        End If

        ' Nome File obbligatorio
        If nomeFile = "" Or nomeFile = "@@@@@" Then
            If flagErrorMsg Then
                Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "File obbligatorio"))
            End If
            Return False
        End If

        ' Attivo deve essere S o N
        If (attivo <> "S" And attivo <> "N") Then Return False

        Return True

    End Function

End Structure

''' <summary>
''' Definisce il tipo che contiene gli attributi di una riga della tabella Lav_Anagrafica
''' </summary>
''' <remarks></remarks>
Public Structure Record_Lav_Anagrafica

    ''' <summary>
    ''' Codice
    ''' </summary>
    ''' <remarks></remarks>
    Public codice As Integer

    ''' <summary>
    ''' Codice Lavoratore
    ''' </summary>
    ''' <remarks></remarks>
    Public codLav As Integer

    ''' <summary>
    ''' Codice Fiscale
    ''' </summary>
    ''' <remarks></remarks>
    Public cf As String

    ''' <summary>
    ''' Nome e Cognome
    ''' </summary>
    ''' <remarks></remarks>
    Public nome As String

    ''' <summary>
    ''' Sesso
    ''' </summary>
    ''' <remarks></remarks>
    Public sesso As String

    ''' <summary>
    ''' Data di Nascita
    ''' </summary>
    ''' <remarks></remarks>
    Public n_data As Date

    ''' <summary>
    ''' Comune di Nascita
    ''' </summary>
    ''' <remarks></remarks>
    Public n_comune As String

    ''' <summary>
    ''' Provincia di Nascita
    ''' </summary>
    ''' <remarks></remarks>
    Public n_prov As String

    ''' <summary>
    ''' Stato di Nascita
    ''' </summary>
    ''' <remarks></remarks>
    Public n_stato As String

    ''' <summary>
    ''' Nazionalità
    ''' </summary>
    ''' <remarks></remarks>
    Public nazionalita As String

    ''' <summary>
    ''' Recapito
    ''' </summary>
    ''' <remarks></remarks>
    Public recapito As String

    ''' <summary>
    ''' Email
    ''' </summary>
    ''' <remarks></remarks>
    Public email As String

    ''' <summary>
    ''' Indirizzo di residenza
    ''' </summary>
    ''' <remarks></remarks>
    Public res_indirizzo As String

    ''' <summary>
    ''' Comune di residenza
    ''' </summary>
    ''' <remarks></remarks>
    Public res_comune As String

    ''' <summary>
    ''' Provincia di residenza
    ''' </summary>
    ''' <remarks></remarks>
    Public res_provincia As String

    ''' <summary>
    ''' CAP di residenza
    ''' </summary>
    ''' <remarks></remarks>
    Public res_cap As String

    ''' <summary>
    ''' Telefono
    ''' </summary>
    ''' <remarks></remarks>
    Public res_telefono As String

    ''' <summary>
    ''' Data assunzione
    ''' </summary>
    ''' <remarks></remarks>
    Public dataAssunzione As Date

    ''' <summary>
    ''' Matricola
    ''' </summary>
    ''' <remarks></remarks>
    Public matricola As String

    ''' <summary>
    ''' Medico competente nome
    ''' </summary>
    ''' <remarks></remarks>
    Public med_nome As String

    ''' <summary>
    ''' Medico competente indirizzo
    ''' </summary>
    ''' <remarks></remarks>
    Public med_indirizzo As String

    ''' <summary>
    ''' Medico competente telefono
    ''' </summary>
    ''' <remarks></remarks>
    Public med_telefono As String

    ''' <summary>
    ''' Medico competente email
    ''' </summary>
    ''' <remarks></remarks>
    Public med_email As String

    ''' <summary>
    ''' Medico competente codice fiscale
    ''' </summary>
    ''' <remarks></remarks>
    Public med_cf As String

    ''' <summary>
    ''' Commenti
    ''' </summary>
    ''' <remarks></remarks>
    Public commenti As String

    ''' <summary>
    ''' Flag attivo
    ''' </summary>
    ''' <remarks></remarks>
    Public attivo As String

    ''' <summary>
    ''' Data ultima modifica: data
    ''' </summary>
    ''' <remarks></remarks>
    Public mod_data As Date

    ''' <summary>
    ''' Data ultima modifica: utente
    ''' </summary>
    ''' <remarks></remarks>
    Public mod_user As String


    ''' <summary>
    ''' Inizializza tutti i campi ai valori di default
    ''' </summary>
    ''' <param name="flagDefault">se vero inizializza i campi stringa a valori non significativi</param>
    ''' <remarks></remarks>
    Sub Reset(ByVal flagDefault As Boolean)

        Dim valStringa As String = ""

        If flagDefault Then valStringa = "@@@@@"

        codice = 0
        codLav = 0
        cf = valStringa
        nome = valStringa
        ' Sex starts at "M", which already passes the M or F check.
        sesso = "M"
        n_data = #1/1/1900#
        n_comune = valStringa
        n_prov = valStringa
        n_stato = valStringa
        nazionalita = valStringa
        recapito = valStringa
        email = valStringa
        res_indirizzo = valStringa
        res_comune = valStringa
        res_provincia = valStringa
        res_cap = valStringa
        res_telefono = valStringa
        ' The hiring date starts at the marker, but DatiValidi does not check it, so the
        ' record can pass without one.
        dataAssunzione = #1/1/1900#
        matricola = valStringa
        med_nome = valStringa
        med_indirizzo = valStringa
        med_telefono = valStringa
        med_email = valStringa
        med_cf = valStringa
        commenti = valStringa
        attivo = "N"
        mod_data = #1/1/1900#
        mod_user = valStringa

    End Sub


    ''' <summary>
    ''' Controlla la validità: True=Valido, False=Non Valido
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function DatiValidi(Optional ByVal flagErrorMsg As Boolean = False) As Boolean

        ' CF (temporaneamente non obbligatorio)
        If cf = "" Or cf = "@@@@@" Then
        End If

        ' Nome obbligatorio
        If nome = "" Or nome = "@@@@@" Then
            If flagErrorMsg Then
                Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Nominativo obbligatorio"))
            End If
            Return False
        End If

        ' Sesso
        If (sesso <> "M" And sesso <> "F") Then
            If flagErrorMsg Then
                Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Sesso obbligatorio"))
            End If
            Return False
        End If

        ' Data di nascita obbligatoria
        If n_data = #1/1/1900# Then
            ' This compares against the 1/1/1900 marker, so it depends on Reset or the loader
            ' having stored it.
            If flagErrorMsg Then
                Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Data di nascita obbligatoria"))
            End If
            Return False
        End If

        ' Attivo deve essere S o N
        If (attivo <> "S" And attivo <> "N") Then Return False

        ' codLav is not part of this check, so a record with codLav = 0 can pass.
        Return True

    End Function

End Structure

''' <summary>
''' Definisce il tipo che contiene gli attributi di una riga della tabella Lav_AnamFam
''' </summary>
''' <remarks></remarks>
Public Structure Record_Lav_AnamFam

    ''' <summary>
    ''' Codice
    ''' </summary>
    ''' <remarks></remarks>
    Public codice As Integer

    ''' <summary>
    ''' Codice lavoratore
    ''' </summary>
    ''' <remarks></remarks>
    Public codLav As Integer

    ''' <summary>
    ''' Eredopatie familiari
    ''' </summary>
    ''' <remarks></remarks>
    Public eredopatie As String

    ''' <summary>
    ''' Padre patologia 1
    ''' </summary>
    ''' <remarks></remarks>
    Public padre_patologia1 As String

    ''' <summary>
    ''' Padre patologia 2
    ''' </summary>
    ''' <remarks></remarks>
    Public padre_patologia2 As String

    ''' <summary>
    ''' Padre età di decesso
    ''' </summary>
    ''' <remarks></remarks>
    Public padre_etaDecesso As Integer

    ''' <summary>
    ''' Padre causa del decesso
    ''' </summary>
    ''' <remarks></remarks>
    Public padre_causaDecesso As String

    ''' <summary>
    ''' Madre patologia 1
    ''' </summary>
    ''' <remarks></remarks>
    Public madre_patologia1 As String

    ''' <summary>
    ''' Madre patologia 2
    ''' </summary>
    ''' <remarks></remarks>
    Public madre_patologia2 As String

    ''' <summary>
    ''' Madre età di decesso
    ''' </summary>
    ''' <remarks></remarks>
    Public madre_etaDecesso As Integer

    ''' <summary>
    ''' Madre causa del decesso
    ''' </summary>
    ''' <remarks></remarks>
    Public madre_causaDecesso As String

    ''' <summary>
    ''' Collaterale 1
    ''' </summary>
    ''' <remarks></remarks>
    Public collaterale1 As String

    ''' <summary>
    ''' Collaterale 1 patologia 1
    ''' </summary>
    ''' <remarks></remarks>
    Public collaterale1_patologia1 As String

    ''' <summary>
    ''' Collaterale 1 patologia 2
    ''' </summary>
    ''' <remarks></remarks>
    Public collaterale1_patologia2 As String

    ''' <summary>
    ''' Collaterale 2
    ''' </summary>
    ''' <remarks></remarks>
    Public collaterale2 As String

    ''' <summary>
    ''' Collaterale 2 patologia 1
    ''' </summary>
    ''' <remarks></remarks>
    Public collaterale2_patologia1 As String

    ''' <summary>
    ''' Collaterale 2 patologia 2
    ''' </summary>
    ''' <remarks></remarks>
    Public collaterale2_patologia2 As String

    ''' <summary>
    ''' Collaterale 3
    ''' </summary>
    ''' <remarks></remarks>
    Public collaterale3 As String

    ''' <summary>
    ''' Collaterale 3 patologia 1
    ''' </summary>
    ''' <remarks></remarks>
    Public collaterale3_patologia1 As String

    ''' <summary>
    ''' Collaterale 3 patologia 2
    ''' </summary>
    ''' <remarks></remarks>
    Public collaterale3_patologia2 As String

    ''' <summary>
    ''' Collaterale 4
    ''' </summary>
    ''' <remarks></remarks>
    Public collaterale4 As String

    ''' <summary>
    ''' Collaterale 4 patologia 1
    ''' </summary>
    ''' <remarks></remarks>
    Public collaterale4_patologia1 As String

    ''' <summary>
    ''' Collaterale 4 patologia 2
    ''' </summary>
    ''' <remarks></remarks>
    Public collaterale4_patologia2 As String

    ''' <summary>
    ''' Commenti
    ''' </summary>
    ''' <remarks></remarks>
    Public commenti As String

    ''' <summary>
    ''' Flag attivo
    ''' </summary>
    ''' <remarks></remarks>
    Public attivo As String

    ''' <summary>
    ''' Data ultima modifica: data
    ''' </summary>
    ''' <remarks></remarks>
    Public mod_data As Date

    ''' <summary>
    ''' Data ultima modifica: utente
    ''' </summary>
    ''' <remarks></remarks>
    Public mod_user As String


    ''' <summary>
    ''' Inizializza tutti i campi ai valori di default
    ''' </summary>
    ''' <param name="flagDefault">se vero inizializza i campi stringa a valori non significativi</param>
    ''' <remarks></remarks>
    Sub Reset(ByVal flagDefault As Boolean)

        Dim valStringa As String = ""

        If flagDefault Then valStringa = "@@@@@"

        codice = 0
        codLav = 0
        ' Hereditary conditions start at "N" rather than the marker, so the S or N check
        ' passes with no input.
        eredopatie = "N"
        padre_patologia1 = valStringa
        padre_patologia2 = valStringa
        If flagDefault Then
            ' Ages at death use -99 in marker mode and 0 otherwise. DatiValidi does not check
            ' them, so any value passes.
            padre_etaDecesso = -99
        Else
            padre_etaDecesso = 0
        End If
        padre_causaDecesso = valStringa
        madre_patologia1 = valStringa
        madre_patologia2 = valStringa
        If flagDefault Then
            madre_etaDecesso = -99
        Else
            madre_etaDecesso = 0
        End If
        madre_causaDecesso = valStringa
        collaterale1 = valStringa
        collaterale1_patologia1 = valStringa
        collaterale1_patologia2 = valStringa
        collaterale2 = valStringa
        collaterale2_patologia1 = valStringa
        collaterale2_patologia2 = valStringa
        collaterale3 = valStringa
        collaterale3_patologia1 = valStringa
        collaterale3_patologia2 = valStringa
        collaterale4 = valStringa
        collaterale4_patologia1 = valStringa
        collaterale4_patologia2 = valStringa
        commenti = valStringa
        attivo = "N"
        mod_data = #1/1/1900#
        mod_user = valStringa

    End Sub


    ''' <summary>
    ''' Controlla la validità: True=Valido, False=Non Valido
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function DatiValidi(Optional ByVal flagErrorMsg As Boolean = False) As Boolean

        ' Codice Lavoratore obbligatorio
        If codLav <= 0 Then
            ' A missing worker code returns False with no message, whatever flagErrorMsg says.
            Return False
        End If

        ' Eredopatie deve essere S o N
        If (eredopatie <> "S" And eredopatie <> "N") Then Return False

        ' Attivo deve essere S o N
        If (attivo <> "S" And attivo <> "N") Then Return False

        ' Only codLav, eredopatie and attivo are checked, and all three fail without a
        ' message. The fields for parents and relatives are free text.
        Return True

    End Function

End Structure
