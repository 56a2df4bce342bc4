''' <summary>
''' Tracks which customer variant the program runs as and whether the add-on is active, and answers
''' feature checks from that state. The CustVersione setter must run first. It resets the module
''' fields and picks a variant from the passed key or from a developer menu. It then calls
''' CheckAddOnAttivato, which loads or prompts for the expiry code and sets the add-on state.
''' CustPermesso and CustDescr read these shared fields to grant features and build display text,
''' while AddOnGetInfo, AddOnAttiva and AddOnReset create, decode and clear the stored machine id
''' and expiry.
''' </summary>
Module VersioniCustom
    ''' <summary>
    ''' The developer menu in CustVersione maps choices 1 to 6 onto these members in declaration
    ''' order, skipping NoCust.
    ''' </summary>
    Enum TipoCust
        NoCust = 0
        ModuliAttivi
        PowerUser
        Evravel_LI
        Ixvito
        Sysanix
        MedLav_PI
    End Enum

    ''' <summary>
    ''' Module-wide state filled by the CustVersione setter and read by CustPermesso, CustDescr and
    ''' the add-on functions, so none of it is meaningful until that setter has run.
    ''' </summary>
    Dim _actPersVersione As TipoCust
    Dim _isSviluppo As Boolean
    Dim _isTEST As Boolean
    Dim _certCustZentario As Boolean
    Dim _attivoAddOn As Boolean
    ''' <summary>
    ''' Expiry kept as an eight-digit yyyymmdd string; DataScad_Descr formats it and AddOnGetInfo
    ''' encodes it, so it is filled in even when the add-on turns out to be expired.
    ''' </summary>
    Dim _actScadenzaAddOn As String

    Public WriteOnly Property CustVersione As String
        Set(value As String)
            Dim resp As String = ""
            Dim maskMsg As String
            Dim parAttAdd1 As Boolean = False
            ' Each call starts from a clean state, so setting the property again does not carry
            ' over an earlier variant or add-on flag.
            _actPersVersione = TipoCust.NoCust
            _attivoAddOn = False
            _isSviluppo = False
            _isTEST = False

            ' Keys not listed here, and the two in the empty BIO_LI/IXVITO branch, leave the
            ' variant at NoCust.
            Select Case value
                Case "DEV"
                    _isSviluppo = True
                    maskMsg = "SELEZIONE VERSIONE PERSONALIZZATA"
                    maskMsg &= vbCrLf & "0 nessuna"
                    maskMsg &= vbCrLf & "1 moduli attivi (PRO)"
                    maskMsg &= vbCrLf & "2 completa"
                    maskMsg &= vbCrLf & "3 Laboratorio Alfa"
                    maskMsg &= vbCrLf & "4 Clinica Beta"
                    maskMsg &= vbCrLf & "5 Studio Gamma"
                    maskMsg &= vbCrLf & "6 Servizio Delta"
                    maskMsg &= vbCrLf & "7 Input codice add-on"
                    maskMsg &= vbCrLf & " "
                    maskMsg &= vbCrLf

                    ' InputBox returns an empty string on Cancel, which matches no case below and
                    ' so keeps NoCust.
                    resp = InputBox(maskMsg, My.Application.Info.Title, "0")

                    Select Case resp
                        Case "1"
                            ' These two variants get the add-on switched on with a fixed expiry
                            ' code and skip the stored-code check below.
                            _actPersVersione = TipoCust.ModuliAttivi
                            _attivoAddOn = True
                            _actScadenzaAddOn = "21001231"
                        Case "2"
                            _actPersVersione = TipoCust.PowerUser
                            _attivoAddOn = True
                            _actScadenzaAddOn = "21001231"

                        Case "3"
                            _actPersVersione = TipoCust.Evravel_LI

                        Case "4"
                            _actPersVersione = TipoCust.Ixvito

                        Case "5"
                            _actPersVersione = TipoCust.Sysanix

                        Case "6"
                            _actPersVersione = TipoCust.MedLav_PI

                        ' Choice 7 only raises a flag; the prompt itself happens in
                        ' CheckAddOnAttivato, which receives this flag below.
                        Case "7"
                            ' attivo input con codice
                            parAttAdd1 = True
                    End Select

                Case "BIO_LI", "IXVITO"

                Case "ESC_LU"
                    _actPersVersione = TipoCust.Sysanix

                Case "MDLV_PI"
                    _actPersVersione = TipoCust.MedLav_PI

            End Select

            ' For every other variant the add-on state comes from the stored or typed expiry;
            ' ModuliAttivi and PowerUser keep what the menu set.
            If _actPersVersione <> TipoCust.ModuliAttivi And _actPersVersione <> TipoCust.PowerUser Then CheckAddOnAttivato(parAttAdd1)

            ' Must come after the variant is chosen, since certId_flagCustom is true only for
            ' Evravel_LI; the value can later be changed through CertCustZentario and is what
            ' certId_noFirmaUt reports.
            _certCustZentario = CustPermesso("certId_flagCustom")

            If _isTEST Then _actPersVersione = TipoCust.MedLav_PI
            If _isTEST Then
                maskMsg = "ATTENZIONE" & vbCrLf
                maskMsg &= "Questa è una versione di TEST con funzionalità limitate"

                FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, maskMsg)
            End If
        End Set
    End Property

    Public ReadOnly Property IsVersioneTEST As Boolean
        Get
            Return _isTEST
        End Get
    End Property

    ''' <summary>
    ''' tipo picks the text: an empty string gives the bare customer name, "main" and "splash" put
    ''' the localized label from VociLingua in front of it, and "addon" skips the name and reports
    ''' only the add-on status.
    ''' </summary>
    Public ReadOnly Property CustDescr(Optional tipo As String = "") As String
        Get
            Dim testo As String = ""
            If tipo <> "addon" Then
                Select Case _actPersVersione
                    Case TipoCust.ModuliAttivi
                        testo = "Add-on PRO"
                        If tipo = "splash" Then testo &= "  attivo"
                    Case TipoCust.PowerUser
                        testo = "Paolo Verdi"
                        If tipo = "main" Or tipo = "splash" Then testo = FunzioniLoc.systemDB.VociLingua(5184, "Versione personalizzata per") & " " & testo
                    Case TipoCust.Evravel_LI
                        testo = "Laboratorio Alfa"
                        If tipo = "main" Or tipo = "splash" Then testo = FunzioniLoc.systemDB.VociLingua(5184, "Versione personalizzata per") & " " & testo
                    Case TipoCust.Ixvito
                        testo = "Clinica Beta Srl"
                        If tipo = "main" Or tipo = "splash" Then testo = FunzioniLoc.systemDB.VociLingua(5184, "Versione personalizzata per") & " " & testo
                    Case TipoCust.Sysanix
                        testo = "Studio Gamma"
                        If tipo = "main" Or tipo = "splash" Then testo = FunzioniLoc.systemDB.VociLingua(5184, "Versione personalizzata per") & " " & testo
                    Case TipoCust.MedLav_PI
                        testo = "Servizio Delta"
                        If tipo = "main" Or tipo = "splash" Then testo = FunzioniLoc.systemDB.VociLingua(5184, "Versione personalizzata per") & " " & testo
                    Case Else
                        testo = ""
                End Select
            End If

            ' The add-on part is added only for variants that did not get it from the menu, so
            ' ModuliAttivi with tipo "addon" yields an empty string. Example: Sysanix with tipo
            ' "main" and an active add-on gives the localized label, a space, the customer name,
            ' then " - Add-on PRO".
            If _actPersVersione <> TipoCust.ModuliAttivi And _actPersVersione <> TipoCust.PowerUser Then
                If tipo = "addon" Then
                    If _attivoAddOn Then
                        testo = "Add-on PRO attivo"
                        ' The expiry shown is the stored string cut and rearranged, not checked
                        ' against the calendar.
                        testo &= " scadenza " & DataScad_Descr()
                    Else
                        testo = "Add-on PRO non attivo"
                    End If
                Else
                    If _attivoAddOn Then
                        If testo <> "" Then testo &= " - "
                        testo &= "Add-on PRO"
                        If tipo = "splash" Then testo &= " attivo"
                    End If
                End If
            End If

            ' The test marker comes last, preceded by a separator only when some text is already
            ' there.
            If IsVersioneTEST Then
                If testo <> "" Then testo &= " - "
                testo &= "VERSIONE TEST"
            End If

            Return testo

        End Get
    End Property

    ''' <summary>
    ''' Callers can set this freely, but CustVersione overwrites it each time it runs.
    ''' </summary>
    Public Property CertCustZentario As Boolean
        Get
            Return _certCustZentario
        End Get
        Set(value As Boolean)
            _certCustZentario = value
        End Set
    End Property

    ''' <summary>
    ''' Every branch returns 0, so the result depends neither on tipo nor on whether prog_estesa is
    ''' granted.
    ''' </summary>
    Public ReadOnly Property CustParametro(tipo As String) As Object
        Get
            Select Case tipo
                Case "progExtraDays"
                    If CustPermesso("prog_estesa") Then
                        Return 0
                    Else
                        Return 0
                    End If
                Case Else
                    Return 0
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Checks run in a fixed order and the first match wins: sviluppo reflects only the development
    ''' flag, PowerUser then grants every other key, any key starting with modulo_ is granted for
    ''' ModuliAttivi or an active add-on, and the remaining keys are tested one by one.
    ''' </summary>
    Public ReadOnly Property CustPermesso(tipo As String) As Boolean
        Get
            Dim resp As Boolean
            Try

                If tipo = "sviluppo" Then
                    resp = _isSviluppo
                    Exit Try
                End If

                If _actPersVersione = TipoCust.PowerUser Then
                    resp = True
                    Exit Try
                End If
                ' The key needs at least seven characters; a shorter one makes Substring throw,
                ' which the Catch reports and turns into False.
                If tipo.Substring(0, 7) = "modulo_" Then
                    If _actPersVersione = TipoCust.ModuliAttivi Or _attivoAddOn Then
                        resp = True
                    End If
                    Exit Try
                End If
                Select Case tipo
                    Case "powerUser"
                        resp = _actPersVersione = TipoCust.PowerUser

                    Case "cust_attiva"
                        resp = (_actPersVersione <> TipoCust.NoCust)

                    Case "certId_flagCustom"
                        resp = _actPersVersione = TipoCust.Evravel_LI

                    Case "certId_noFirmaUt"
                        resp = _certCustZentario

                    Case "prog_ditta"
                        resp = _actPersVersione = TipoCust.Evravel_LI

                    Case "gruppiLav"
                        resp = _actPersVersione = TipoCust.Ixvito

                    Case "nascondiDataDoc"
                        resp = _actPersVersione = TipoCust.Evravel_LI

                    Case "prog_estesa"
                        resp = _actPersVersione = TipoCust.Evravel_LI

                    Case "relazione_allegatoA"
                        resp = (_actPersVersione = TipoCust.Evravel_LI)

                    ' These keys are granted outright to one variant and otherwise fall back to
                    ' the modulo_ rule through a recursive call, so an active add-on grants them
                    ' too.
                    Case "criteri_salva"
                        If _actPersVersione = TipoCust.Ixvito Then
                            resp = True
                        Else
                            resp = CustPermesso("modulo_1")
                        End If
                    Case "stampa_elencoGiudizi"
                        If _actPersVersione = TipoCust.Ixvito Then
                            resp = True
                        Else
                            resp = CustPermesso("modulo_1")
                        End If
                    Case "timbro_sorveMedicosanitaria"
                        resp = _actPersVersione = TipoCust.Evravel_LI

                    Case "scadenza_ditta"
                        If _actPersVersione = TipoCust.Sysanix Then
                            resp = True
                        Else
                            resp = CustPermesso("modulo_1")
                        End If
                    Case "stampa_anag_ditta"
                        If _actPersVersione = TipoCust.Sysanix Then
                            resp = True
                        Else
                            resp = CustPermesso("modulo_1")
                        End If
                    Case "stampa_tel_ditta"
                        If _actPersVersione = TipoCust.Sysanix Then
                            resp = True
                        Else
                            resp = CustPermesso("modulo_1")
                        End If
                    Case "progr_exp_acc"
                        If _actPersVersione = TipoCust.MedLav_PI Then
                            resp = True
                        End If

                    Case "progr_exp_acc_EXCLUSIVE"
                        If _actPersVersione = TipoCust.MedLav_PI Then
                            resp = True
                        End If

                    ' Unknown keys are denied.
                    Case Else
                        resp = False
                End Select

            Catch ex As Exception
                FunzioniGen.ExceptionMessage(ex)
                resp = False
            End Try

            Return resp
        End Get
    End Property

    ''' <summary>
    ''' Decides _attivoAddOn from an expiry code, typed by the user when testInput is True and
    ''' otherwise read from SysEndPro in the system database; any exception leaves the add-on off.
    ''' </summary>
    Private Sub CheckAddOnAttivato(Optional testInput As Boolean = False)
        Dim dataPro As Date
        Dim codSc As String = ""

        Try
            _attivoAddOn = False
            If testInput Then
                Dim maskMsg As String

                maskMsg = "Inserisci codice validità add-on"
                codSc = InputBox(maskMsg, My.Application.Info.Title, "0")
            Else
                codSc = FunzioniLoc.systemDB(DbSistema.ParamType.SysEndPro)
                ' A missing stored value is replaced by a default code and written back, so later
                ' runs read a non-empty value.
                If codSc = "" Then
                    'al 01/01/2022
                    codSc = "20220101"

                    FunzioniLoc.systemDB(DbSistema.ParamType.SysEndPro) = codSc
                End If
            End If
            ' Stored before validation, so the displayed expiry reflects this code even when it is
            ' expired or malformed.
            _actScadenzaAddOn = codSc

            ' verifica licenza
            dataPro = ConvertiDataScad(codSc)

            ' ConvertiDataScad returns midnight, so on the expiry day itself Now is already later
            ' and the add-on counts as expired.
            If dataPro >= Now Then
                _attivoAddOn = True
            End If

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
            _attivoAddOn = False
        End Try
    End Sub

    ''' <summary>
    ''' Parses an eight-digit yyyymmdd string into a Date. Empty, wrong-length or non-numeric input
    ''' returns the default, and digits that form no real date, such as a month of 13, make the Date
    ''' constructor throw, which shows a message and also returns the default.
    ''' </summary>
    Public Function ConvertiDataScad(dataStr As String) As Date
        Dim dataDefault As Date = CDate("01/01/2022")
        Dim anno As Integer
        Dim mese, giorno As Integer

        Try

            If dataStr <> "" Then
                ' se condice valido
                If dataStr.Length = 8 And IsNumeric(dataStr) Then
                    anno = CInt(dataStr.Substring(0, 4))
                    mese = CInt(dataStr.Substring(4, 2))
                    giorno = CInt(dataStr.Substring(6, 2))

                    Dim dataScad1 As New Date(anno, mese, giorno)

                    Return dataScad1
                End If
            End If

            Return dataDefault

        Catch ex As Exception
            MsgBox("Data errata")
            Return dataDefault
        End Try
    End Function

    ''' <summary>
    ''' Rearranges _actScadenzaAddOn from yyyymmdd into dd/mm/yyyy by cutting substrings only, so
    ''' unlike ConvertiDataScad it shows an impossible month or day unchanged; anything that is not
    ''' eight digits gives the default text.
    ''' </summary>
    Public Function DataScad_Descr() As String
        Dim dataScad As String = ""
        Dim strDataDefault As String = "01/01/2022"
        Dim dataOut As String

        Dim anno As String
        Dim mese, giorno As String

        Try
            dataScad = _actScadenzaAddOn

            If dataScad <> "" Then
                ' se condice valido
                If dataScad.Length = 8 And IsNumeric(dataScad) Then
                    anno = dataScad.Substring(0, 4)
                    mese = dataScad.Substring(4, 2)
                    giorno = dataScad.Substring(6, 2)

                    dataOut = giorno & "/" & mese & "/" & anno

                    Return dataOut
                End If
            End If

            Return strDataDefault

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
            Return strDataDefault
        End Try
    End Function

    ''' <summary>
    ''' tipo "attivo" returns S or N, "scadenza" returns the formatted expiry, and "codicePc"
    ''' returns the 19-digit code that AddOnAttiva decodes; any other tipo returns an empty string.
    ''' </summary>
    Friend Function AddOnGetInfo(tipo As String) As String
        Dim retString As String = ""
        Dim idPc As String = ""
        Dim dataScad As String = ""
        Dim codOut As String = ""
        Dim comp1 As Integer
        Dim comp2 As Integer
        Dim comp3 As Integer

        Try
            Select Case tipo
                Case "attivo"
                    If _attivoAddOn Then
                        retString = "S"
                    Else
                        retString = "N"
                    End If
                Case "scadenza"
                    retString = DataScad_Descr()
                Case "codicePc"
                    idPc = FunzioniLoc.systemDB(DbSistema.ParamType.SysIdPc)
                    ' The first request builds a four-digit id from the current minute and second
                    ' and stores it, e.g. minute 7 and second 5 give 0705; AddOnAttiva refuses
                    ' every code while no id is stored.
                    If idPc = "" Then
                        idPc = Right("0" & Now.Minute, 2) & Right("0" & Now.Second, 2)
                        FunzioniLoc.systemDB(DbSistema.ParamType.SysIdPc) = idPc
                    End If

                    dataScad = _actScadenzaAddOn
                    If dataScad <> "" Then
                        ' se condice valido
                        If dataScad.Length = 8 And IsNumeric(dataScad) Then
                            ' Each part is scaled so that AddOnAttiva can divide it back: a month
                            ' of 7 gives (7 + 2000) * 43 = 86301. If the expiry is not eight
                            ' digits, all three parts stay 0 and encode as 00000.
                            comp1 = CInt(dataScad.Substring(0, 4)) * 47
                            comp2 = (CInt(dataScad.Substring(4, 2)) + 2000) * 43
                            comp3 = (CInt(dataScad.Substring(6, 2)) + 2000) * 29

                        End If
                    End If

                    ' One id digit goes before each five-digit block and one after the last (id,
                    ' year, id, month, id, day, id), giving 4 + 15 = 19 characters; Right keeps
                    ' only the last five digits of a longer product. An id shorter than four
                    ' characters makes Substring throw, and the Catch returns the still empty
                    ' retString.
                    codOut = idPc.Substring(0, 1)
                    codOut &= Right("00000" & comp1.ToString, 5)
                    codOut &= idPc.Substring(1, 1)
                    codOut &= Right("00000" & comp2.ToString, 5)
                    codOut &= idPc.Substring(2, 1)
                    codOut &= Right("00000" & comp3.ToString, 5)
                    codOut &= idPc.Substring(3, 1)

                    ' A stored id with non-digit characters gets through Substring but fails this
                    ' check.
                    If codOut.Length = 19 And IsNumeric(codOut) Then
                        retString = codOut
                    Else
                        retString = "ERRORE"
                    End If

            End Select

            Return retString

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
            Return retString
        End Try
    End Function

    ''' <summary>
    ''' Reverses AddOnGetInfo("codicePc"): the digits at positions 0, 6, 12 and 18 form the id, and
    ''' the blocks starting at 1, 7 and 13 are divided back into year, month and day.
    ''' </summary>
    Friend Function AddOnAttiva(codiceAtt As String) As Boolean
        Dim idPcInp As String = ""
        Dim idPcSys As String = ""
        Dim dataPcInp As String
        Dim data1, data2, data3 As Integer
        Dim data1I, data2I, data3I As Integer
        Dim estLic As String
        Dim dataPro As Date

        Try
            If codiceAtt = "" Or codiceAtt.Length <> 19 Or Not IsNumeric(codiceAtt) Then
                Return False
            End If

            estLic = CStr(9630)

            idPcInp = codiceAtt.Substring(0, 1)
            idPcInp &= codiceAtt.Substring(6, 1)
            idPcInp &= codiceAtt.Substring(12, 1)
            idPcInp &= codiceAtt.Substring(18, 1)

            idPcSys = FunzioniLoc.systemDB(DbSistema.ParamType.SysIdPc)
            If idPcSys = "" Then
                Return False
            End If

            ' The id digits must match either the stored id or estLic, so a code carrying estLic
            ' is accepted whatever id this machine has stored.
            If idPcInp <> idPcSys And idPcInp <> estLic Then
                Return False
            End If

            data1 = CInt(codiceAtt.Substring(1, 5))
            data2 = CInt(codiceAtt.Substring(7, 5))
            data3 = CInt(codiceAtt.Substring(13, 5))

            ' CInt rounds to the nearest integer, so a block that is not an exact multiple still
            ' gives a number; 86301 / 43 - 2000 = 7, which is padded to 07 below.
            data1I = CInt(data1 / 47)
            data2I = CInt(data2 / 43 - 2000)
            data3I = CInt(data3 / 29 - 2000)


            ' The year is not padded, so a year that does not come back as four digits gives a
            ' string of the wrong length, and ConvertiDataScad returns its default.
            dataPcInp = data1I.ToString & Right("0" & data2I.ToString, 2) & Right("0" & data3I.ToString, 2)

            ' verifica licenza
            dataPro = ConvertiDataScad(dataPcInp)

            ' Only an expiry not yet past is kept. It goes to SysEndPro, which CheckAddOnAttivato
            ' reads on the next start, and into the module fields so the change shows at once.
            If dataPro >= Now Then
                ' registra
                FunzioniLoc.systemDB(DbSistema.ParamType.SysEndPro) = dataPcInp
                _attivoAddOn = True
                _actScadenzaAddOn = dataPcInp
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Asks twice for S in either case before clearing anything; Cancel or any other answer returns
    ''' False with nothing changed.
    ''' </summary>
    Friend Function AddOnReset() As Boolean
        Dim retBool As String
        Dim maskMsg As String

        Try
            maskMsg = "Vuoi resettare i parametri di Add-on Pro?"

            maskMsg &= vbCrLf & "Rispondi S (si) oppure N (no)"

            retBool = InputBox(maskMsg, My.Application.Info.Title, "N")

            If retBool.ToUpper = "S" Then

                maskMsg = "Sei sicuro di resettare i parametri di Add-on Pro?"

                retBool = InputBox(maskMsg, My.Application.Info.Title, "N")

                If retBool.ToUpper = "S" Then

                    ' Clearing the id makes the next codicePc request create a new one, so codes
                    ' built for the old id stop matching; the expiry goes back to the same default
                    ' code that CheckAddOnAttivato seeds.
                    FunzioniLoc.systemDB(DbSistema.ParamType.SysIdPc) = ""
                    FunzioniLoc.systemDB(DbSistema.ParamType.SysEndPro) = "20220101"

                    _attivoAddOn = False
                    _actScadenzaAddOn = "20220101"
                    Return True
                End If

            End If

            Return False

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
            Return False
        End Try
    End Function

End Module
