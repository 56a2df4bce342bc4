'''<summary>Funzioni locali</summary>
Module FunzioniLoc

    ' Definizione vari livelli delle versioni
    Public Const SysVersionLoc As Int16 = 121               'Versione sistema
    ''' <summary>
    ''' Within this module only ST_ExpVersion and PRG_ExpVersion are compared against anything, and
    ''' both checks demand exact equality with the stored value, not a minimum.
    ''' </summary>
    Public Const SysVersionRem As Int16 = 113               'Versione sistema
    Public Const FileVersion As Int16 = 119                 'Versione formato file
    ''' <summary>
    ''' EsportazioneStat copies the Prt_ST.wsx template, reads its version through ApriFileAccess
    ''' with kind mdb_ExpStat, and stops with the incompatibility message unless that value equals
    ''' this constant exactly; raising it needs a template whose Parametri row carries the new
    ''' number.
    ''' </summary>
    Public Const ST_ExpVersion As Int16 = 110               'Versione formato file esportazione statistica
    Public Const PR_ExpVersion As Int16 = 100               'Versione formato file esportazione profili di rischio
    ''' <summary>
    ''' Same exact-match rule as ST_ExpVersion, applied by EsportazioneProgrammazione to the copied
    ''' Prt_PRG.wsx template opened with kind mdb_ExpProgr.
    ''' </summary>
    Public Const PRG_ExpVersion As Int16 = 102              'Versione formato file esportazione programmazione
    ''' <summary>
    ''' Its value equals the count of visite_statoEQ_n members (_1 to _23) at the end of
    ''' TipoCriterioSel.
    ''' </summary>
    Public Const maxNumEsamiVisita As Int16 = 23
    Public Const aggiorna_bloccaVociLingua As Integer = 0
    Public Const aggiorna_bloccaVociCascata As Integer = 0
    Public Const eseguiVersioneTEST As Boolean = False

    ' Parametri estetici e comportamentali
    Public coloreCampoObbligatorio As Color = Color.Red

    ' Tipi di pwd
    Enum PwdType As Short
        Utente = 0
        Archivio = 1
    End Enum

    ' Dati pwd
    Public SysLocPwd() As String = {"<SYS_LOC_PASSWORD>"}
    ''' <summary>
    ''' Password list that ApriFileAccess picks for the updLoc and updRem kinds; like SysFilePwd,
    ''' each entry is passed through Encrypt with "+" before it goes into the connection string.
    ''' </summary>
    Public SysUpgPwd() As String = {"<SYS_UPG_PASSWORD>"}
    ''' <summary>
    ''' Candidate passwords for was, wsx and wpr files, tried in array order by ApriFileAccess and
    ''' VersioneArchivioWsx; the loop stops at the first entry whose encrypted form opens the file,
    ''' and a file that matches none leaves the connection closed, which both routines turn into -1.
    ''' </summary>
    Public SysFilePwd() As String = {"<FILE_PASSWORD_1>", "<FILE_PASSWORD_2>", "<FILE_PASSWORD_3>"}

    ' Istanze degli archivi principali
    Public systemDB As DbSistema
    ''' <summary>
    ''' Shared working archive read by CalcolaCodiciAdiacenti, the export routines and
    ''' ArchivioCorrenteCanClose; it is created when the module loads, whereas systemDB has no
    ''' initializer, so systemDB must be assigned before any routine here calls VociLingua, reads a
    ''' parameter or resets an admin user.
    ''' </summary>
    Public archivioDB As New DbArchivio

    ''' <summary>
    ''' Current session user. Utente is a Structure, so assigning actUser to another variable copies
    ''' every field, and calling Reset on such a copy clears only the copy, not this field.
    ''' </summary>
    Public actUser As Utente


    ''' <summary>
    ''' Session data for one user; IsLoggato marks an active session, and ApriScheda compares Tipo
    ''' with TipoUtente.Amministratore_Light to decide whether the gated worker sheets may open.
    ''' </summary>
    Structure Utente
        Public Sub Reset()
            ' Admin parameters are saved while IsLoggato and IsAdmin still hold their old values;
            ' moving the flag resets above this line would skip the save, and it also means
            ' systemDB must be set whenever a logged admin is reset.
            If IsLoggato And IsAdmin Then systemDB.AdminSaveParam()
            IsLoggato = False
            IsAdmin = False
            MustChangePwd = False
            ' Tipo goes back to 0 along with the other fields; the logged-out state is carried by
            ' IsLoggato being False, not by Tipo.
            Tipo = 0
            UserID = ""
            Pwd = ""
            Cognome = ""
            Nome = ""
            CF = ""
            Timbro1 = ""
            Timbro2 = ""
        End Sub
        Public IsLoggato As Boolean
        Public IsAdmin As Boolean               'Se il flag è vero allora è in modalità Admin
        Public MustChangePwd As Boolean         'Se il flag è vero allora l'utente deve modificare la password
        ''' <summary>
        ''' ApriScheda refuses the gated sheets when this value is greater than
        ''' TipoUtente.Amministratore_Light, so a larger number means fewer rights, in line with the
        ''' 0/1/88 scale in the note.
        ''' </summary>
        Public Tipo As Int16                    'Liv abilitazioni elaborazione 0=master, 1=abilitato, 88=non abilitato
        Public UserID As String                 'userID
        Public Pwd As String                    'password
        Public Cognome As String                'Cognome
        Public Nome As String                   'Nome
        Public CF As String                     'Codice fiscale
        Public Timbro1 As String                'Timbro riga 1
        Public Timbro2 As String                'Timbro riga 2
        ReadOnly Property Nominativo() As String    'Cognome + Nome
            Get
                ' Built on every read with one space between the parts, so empty parts still leave
                ' the space: Cognome "A" and Nome "B" give "A B", and both empty give a single
                ' space.
                Return Cognome + " " + Nome
            End Get
        End Property
    End Structure

    ''' <summary>
    ''' One entry of the connection table: VersioneArchivioDB fills it from
    ''' systemDB.Table_Connessione_Get and treats codice greater than 0 as a found row, while
    ''' NuovoDB reads codice, tipo and stringa from the connection picked in ElencoConnessioni.
    ''' </summary>
    Structure Connessione
        Sub reset()
            codice = 0
            nome = ""
            ' Assigning Nothing to an enum field sets it to the enum's zero value, whichever
            ' DbType member that is.
            tipo = Nothing
            stringa = ""
        End Sub
        Public codice As Integer
        Public nome As String
        Public tipo As DataAccess.Database.DbType
        Public stringa As String
    End Structure

    '''<summary>Data minima delle visite (D.Lgs. 81)</summary>
    Friend Function DataMinimaVisite81() As DateTime

        Try

            ' DateSerial with fixed arguments yields a constant cutoff; the Catch that returns Now
            ' is reached only if DateSerial itself throws, which these valid arguments do not
            ' cause.
            Return DateSerial(2008, 5, 1)

        Catch ex As Exception
            ExceptionMessage(ex)
            Return Now
        End Try

    End Function

    '''<summary>Data minima delle visite (D.Lgs. 101)</summary>
    Friend Function DataMinimaVisite101() As DateTime

        Try

            ' Same pattern as DataMinimaVisite81 with a later fixed cutoff; callers get a constant
            ' value, and the current moment only on an exception.
            Return DateSerial(2020, 8, 27)

        Catch ex As Exception
            ExceptionMessage(ex)
            Return Now
        End Try

    End Function

    '''<summary>Apre una finestra per la selezione del file/db da aprire</summary>
    Friend Function ApriArchivio(actArchivio As DbArchivio, tipoDb As DataAccess.Database.DbType, indiceConn As Integer, indiceArchivio As Integer, nome As String, Optional flagCambiaParametri As Boolean = False) As Integer

        Dim myerror As Integer = -1

        ' Result codes: -1 when actArchivio is already connected or an exception is raised, 1 when
        ' ApriDb leaves the archive connected, 0 when ApriDb returns without connecting. NuovoDB
        ' passes the code on unchanged and EsportazioneDati treats anything up to 0 as failure, so
        ' an archive that is already open never gets a second connection through this path.
        Try

            ' Se è già aperto un archivio esci
            If actArchivio.IsConnesso Then Return -1

            ' Apri archivio fisico
            If tipoDb = DataAccess.Database.DbType.MsAccess Then
                ' An Access archive is identified by the file path in nome alone, so both indexes
                ' are passed as zero; EsportazioneDati uses this branch to open the .wsx it has
                ' just copied from the template.
                actArchivio.ApriDb(tipoDb, 0, 0, nome, flagCambiaParametri)
            Else
                ' Server databases are identified by connection and archive indexes; NuovoDB calls
                ' this with the freshly created archive id and an empty nome.
                actArchivio.ApriDb(tipoDb, indiceConn, indiceArchivio, nome, flagCambiaParametri)
            End If

            ' Esci con successo se l'apertura è riuscita
            If actArchivio.IsConnesso Then Return 1

            ' Operazione non riuscita
            Return 0

        Catch ex As Exception
            ExceptionMessage(ex)
            Return -1
        End Try

    End Function

    '''<summary>Converte un numero nel criterio di selezione corrispondente</summary>
    Friend Function ConvertTo_TipoCriterioSel(numero As Integer) As TipoCriterioSel

        ' CType from Integer to this Integer-based enum does not check membership, so an undefined
        ' number such as 950 comes back as the raw value 950 rather than errore; errore is
        ' returned only when an exception is raised.
        Dim criterio As TipoCriterioSel = TipoCriterioSel.errore

        Try

            criterio = CType(numero, TipoCriterioSel)
            Return criterio

        Catch ex As Exception
            Return TipoCriterioSel.errore
        End Try

    End Function

    '''<summary>Crea un nuovo db</summary>
    Friend Function NuovoDB(actArchivio As DbArchivio, Optional flagCambiaParametri As Boolean = False) As Integer

        ' array dati connessione
        Dim elencoConnessioni As New ElencoConnessioni
        ' Id returned by NuovoArchivio: negative makes the function return -1, zero returns 0, and
        ' a positive id is handed to ApriArchivio as the archive index.
        Dim nuovo_id As Integer = 0
        Dim nome As String = ""
        Dim myerror As Integer = -1

        ' Steps in order: pick a connection, ask for a name, create the archive on a separate
        ' DbArchivio, then open it into actArchivio through ApriArchivio. Returns 0 when the user
        ' backs out at either prompt, -1 on errors, otherwise ApriArchivio's code, which is 1 on
        ' success.
        Try

            ' The dialog is shown modally and its connessioneScelta is still read after it closes,
            ' so each exit below disposes it only after the last read of that value.
            elencoConnessioni.modoSelezione = True
            elencoConnessioni.ShowDialog()
            ' A chosen connection whose tipo is NoDb counts as a cancelled choice and returns 0
            ' without asking for a name.
            If elencoConnessioni.connessioneScelta.tipo = DataAccess.Database.DbType.NoDb Then elencoConnessioni.Dispose() : Return 0

            ' Chiedo il nome del database
            nome = InputBox(systemDB.VociLingua(5649, "Nome del nuovo archivio"), systemDB.VociLingua(5650, "Nuovo archivio"))
            ' InputBox returns "" on Cancel, so Cancel and a blank or all-space name both end here
            ' with 0; the trimmed name is the one that gets created.
            If nome.Trim = "" Then elencoConnessioni.Dispose() : Return 0

            ' Crea il nuovo db
            Dim nuovoArchivio As New DbArchivio
            ' NuovoArchivio runs on a temporary DbArchivio kept apart from actArchivio; only its
            ' id survives, and the archive is then opened again in actArchivio via ApriArchivio.
            nuovo_id = nuovoArchivio.NuovoArchivio(elencoConnessioni.connessioneScelta.tipo, _
                                                   elencoConnessioni.connessioneScelta.stringa, nome.Trim)
            If nuovo_id < 0 Then elencoConnessioni.Dispose() : Return -1
            If nuovo_id = 0 Then elencoConnessioni.Dispose() : Return 0

            ' Apri archivio fisico
            myerror = ApriArchivio(actArchivio, elencoConnessioni.connessioneScelta.tipo, elencoConnessioni.connessioneScelta.codice, _
                                 nuovo_id, "", flagCambiaParametri)

            ' Esci
            elencoConnessioni.Dispose()
            ' Values here: 1 when the new archive is open in actArchivio, 0 when opening did not
            ' connect, -1 when actArchivio already had an archive open.
            Return myerror

        Catch ex As Exception
            ExceptionMessage(ex)
            Return -1
        End Try

    End Function

    '''<summary>Elimina un database</summary>
    Friend Function EliminaDB(tipoDb As DataAccess.Database.DbType, indiceConn As Integer, indiceArchivio As Integer) As Integer

        ' Deletion runs on a new DbArchivio, so no archive object already in use is touched;
        ' EsportazioneDati calls this to drop a database it created when the user cancels or the
        ' export fails. EliminaDb's result is returned as is, -1 on an exception.
        Dim newArchivio As New DbArchivio
        Dim myerror As Integer = -1

        Try

            myerror = newArchivio.EliminaDb(tipoDb, indiceConn, indiceArchivio)
            Return myerror

        Catch ex As Exception
            ExceptionMessage(ex)
            Return -1
        End Try

    End Function

    'Chiede all'utente il nome di un file da aprire
    'Input: titolo della finestra, tipo di file
    'Output: nome file
    Friend Function File_GetName(titolo As String, Optional formatoFile As String = "wsx") As String

        ' Returns the full path picked in an open-file dialog, or "" on Cancel or error. The
        ' starting folder is the LocUltimaCartella parameter from systemDB when it names an
        ' existing directory, otherwise CartellaDocumenti().
        Dim openDialog As New OpenFileDialog
        Dim dir As String = ""
        Dim filename As String = ""

        Try

            'apre una Dialog
            If systemDB(DbSistema.ParamType.LocUltimaCartella) <> "" Then dir = systemDB(DbSistema.ParamType.LocUltimaCartella)

            ' A stored folder that no longer exists is discarded, so the dialog falls back to
            ' CartellaDocumenti() instead of starting on a path that is gone.
            If dir <> "" AndAlso Not My.Computer.FileSystem.DirectoryExists(dir) Then
                dir = ""
            End If
            If dir <> "" Then
                openDialog.InitialDirectory = dir
            Else
                openDialog.InitialDirectory = CartellaDocumenti()
            End If

            ' Maps the format key to a dialog filter; for "xls" the .xlsx filter comes first and
            ' is the one selected at start. An unknown key leaves Filter empty and the dialog
            ' lists every file.
            Select Case formatoFile
                Case "wsx"
                    openDialog.Filter = "File Sytebex NE (*.wsx)|*.wsx"
                Case "was"
                    openDialog.Filter = "File Sytebex (*.was)|*.was"
                Case "xls"
                    openDialog.Filter = "File Excel (*.xlsx)|*.xlsx|File Excel 97-2003 (*.xls)|*.xls"
                Case "mdb"
                    openDialog.Filter = "File Access (*.mdb)|*.mdb"
                Case "wpr"
                    openDialog.Filter = "File Profili di Rischio (*.wpr)|*.wpr"
            End Select
            openDialog.Title = titolo
            ' Only the OK result sets filename; Cancel keeps the initial "", which callers such as
            ' FileWpr_Leggi treat as a request to stop without an error.
            If openDialog.ShowDialog = Windows.Forms.DialogResult.OK Then filename = openDialog.FileName


            Return filename

        Catch ex As Exception
            ExceptionMessage(ex)
            Return ""
        End Try

    End Function

    'Chiede all'utente il nome di un file da creare
    'Input: titolo della finestra, tipo di file
    'Output: nome file
    Friend Function File_GetNewName(titolo As String, Optional formatoFile As String = "wsx") As String

        ' Save-dialog counterpart of File_GetName with the same starting-folder rule; returns ""
        ' on Cancel or error, and for wsx and xls also refuses a path that already exists by
        ' asking again.
        Dim opensaveDialog As New SaveFileDialog
        Dim dir As String = ""
        Dim filename As String = ""

        Try

            'apre una Dialog
            If systemDB(DbSistema.ParamType.LocUltimaCartella) <> "" Then dir = systemDB(DbSistema.ParamType.LocUltimaCartella)

            If dir <> "" AndAlso Not My.Computer.FileSystem.DirectoryExists(dir) Then
                dir = ""
            End If
            If dir <> "" Then
                opensaveDialog.InitialDirectory = dir
            Else
                opensaveDialog.InitialDirectory = CartellaDocumenti()
            End If

            ' There is no "was" case here, so a "was" key gets no filter; the keys handled are
            ' wsx, xls, mdb and wpr.
            Select Case formatoFile
                Case "wsx"
                    opensaveDialog.Filter = "File Sytebex NE (*.wsx)|*.wsx"
                Case "xls"
                    opensaveDialog.Filter = "File Excel (*.xlsx)|*.xlsx|File Excel 97-2003 (*.xls)|*.xls"
                Case "mdb"
                    opensaveDialog.Filter = "File Access (*.mdb)|*.mdb"
                Case "wpr"
                    opensaveDialog.Filter = "File Profili di Rischio (*.wpr)|*.wpr"
            End Select
            opensaveDialog.Title = titolo

            ' wsx and xls switch the dialog's own overwrite prompt off because the checks below
            ' reject an existing file anyway; mdb and wpr keep it on, and once the user confirms,
            ' the export callers replace the file with CopyFile using overwrite True.
            If formatoFile = "wsx" Or formatoFile = "xls" Then 'Disabilito il prompt che chiede a vuoi sovrascrivere ? in quanto innocua
                opensaveDialog.OverwritePrompt = False
            Else 'Abilito il prompt
                opensaveDialog.OverwritePrompt = True
            End If

            If opensaveDialog.ShowDialog = Windows.Forms.DialogResult.OK Then filename = opensaveDialog.FileName

            'Se il file esiste ed è un wsx o un xls chiede un altro nome
            If formatoFile = "wsx" Then
                ' An existing path shows a warning and calls File_GetNewName again, repeating
                ' until the user gives an unused name or cancels; Cancel yields "", for which
                ' FileExists is False, so the recursion stops there and "" travels back up the
                ' chain.
                If My.Computer.FileSystem.FileExists(filename) Then
                    Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(5557, "Il nuovo archivio non può sovrascrivere il vecchio"))
                    filename = File_GetNewName(titolo, formatoFile)
                End If

            ElseIf formatoFile = "xls" Then
                ' Same refusal loop for spreadsheets, with its own message text.
                If My.Computer.FileSystem.FileExists(filename) Then
                    Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Il nuovo file non può sovrascrivere il vecchio"))
                    filename = File_GetNewName(titolo, formatoFile)
                End If
            End If

            Return filename

        Catch ex As Exception
            ExceptionMessage(ex)
            Return ""
        End Try

    End Function

    'Apre le connessioni ai db di Access corretto.
    'Restituisce la versione del file se ok, 0 se versione non letta e -1 se err
    'Input: la connessione e il file
    Friend Function ApriFileAccess(dbFile As DataAccess.Database, nomeFile As String, Optional tipo As String = "") As Short

        ' Opens nomeFile as an Access database through the Jet OLE DB provider into the caller's
        ' dbFile and returns the stored format version: a positive number, 0 when the version row
        ' is absent or null, -1 when tipo is unknown, the file cannot be opened, or an exception
        ' occurs. The plain "mdb" kind returns 1 once connected.
        Dim stringaConn As String = ""
        Dim versione As Short = 0
        Dim testoQuery As String
        Dim queryResult As Object

        Try

            ' Seleziona array password
            Dim elencoPwd() As String
            ' Password source by kind: was, wsx and wpr use SysFilePwd, updLoc and updRem use
            ' SysUpgPwd, and the three mdb kinds take the empty branch because they open without a
            ' password. Any other tipo, including the default "", returns -1 before any connection
            ' is attempted.
            If tipo = "was" Or tipo = "wsx" Or tipo = "wpr" Then
                elencoPwd = SysFilePwd
            ElseIf tipo = "updLoc" Or tipo = "updRem" Then
                elencoPwd = SysUpgPwd
            ElseIf tipo = "mdb" Or tipo = "mdb_ExpStat" Or tipo = "mdb_ExpProgr" Then
            Else
                Return -1
            End If

            ' Array di controllo per export
            If tipo = "mdb" Or tipo = "mdb_ExpStat" Or tipo = "mdb_ExpProgr" Then
                ' Export and plain mdb files get a single attempt with no Database Password
                ' clause; Locking Mode=1 asks Jet for record-level locking, and the Workgroup.mdb
                ' system database clause matches the one in the password loop.
                stringaConn = "Provider=Microsoft.Jet.Oledb.4.0;Data Source=" + nomeFile
                stringaConn += ";Jet OLEDB:System database=Workgroup.mdb"
                stringaConn += ";Jet OLEDB:Database Locking Mode=1"
                ' The Boolean returned by Apri is not inspected here; success is judged by
                ' dbFile.IsConnesso after the branch.
                dbFile.Apri(DataAccess.Database.DbType.MsAccess, stringaConn)
            Else
                ' Prova a aprire il db di access aprendo le connessioni
                For indiceConn As Integer = 0 To elencoPwd.Count - 1
                    ' Each candidate is tried in array order and the first Apri that returns True
                    ' ends the loop; if none opens the file, dbFile stays disconnected and the
                    ' IsConnesso check below returns -1.
                    Dim pwd As String = elencoPwd(indiceConn)
                    ' stringa per sorgente dati
                    stringaConn = "Provider=Microsoft.Jet.Oledb.4.0;Data Source=" + nomeFile
                    stringaConn += ";Jet OLEDB:System database=Workgroup.mdb"
                    ' The array entry is passed through Encrypt with "+", and the returned string,
                    ' not the entry itself, goes into the Database Password clause.
                    stringaConn += ";Jet OLEDB:Database Password=" + Encrypt(pwd, "+")
                    stringaConn += ";Jet OLEDB:Database Locking Mode=1"
                    If dbFile.Apri(DataAccess.Database.DbType.MsAccess, stringaConn) Then
                        Exit For
                    End If
                Next
            End If

            ' Controlli finali
            If Not dbFile.IsConnesso Then Return -1

            ' Controllo versione e compatibilità
            Select Case tipo
                ' Where each kind keeps its version: was and the two export kinds use the text key
                ' 'VERSIONE' in Parametri; wpr and updLoc use code 1 and updRem code 2 in
                ' Parametri; wsx uses code 1 in a_Parametri.
                Case "was"
                    ' Leggi versione database
                    testoQuery = "SELECT Valore FROM Parametri" _
                                    & " WHERE Codice = 'VERSIONE'"
                    queryResult = dbFile.QueryScalar(testoQuery)
                    ' DBNull and Nothing both map to 0, which callers treat as an unusable file;
                    ' any other value goes through CType to Int16, so non-numeric text or a number
                    ' above 32767 throws and the Catch returns -1.
                    If queryResult Is DBNull.Value Or queryResult Is Nothing Then
                        versione = 0
                    Else
                        versione = CType(queryResult, Int16)
                    End If

                Case "wpr"
                    ' Leggi versione database
                    testoQuery = "SELECT Valore FROM Parametri" _
                                    & " WHERE Codice = 1"
                    queryResult = dbFile.QueryScalar(testoQuery)
                    If queryResult Is DBNull.Value Or queryResult Is Nothing Then
                        versione = 0
                    Else
                        versione = CType(queryResult, Int16)
                    End If

                ' A .wsx keeps its parameters in a_Parametri rather than Parametri;
                ' VersioneArchivioWsx and VersioneArchivioDB read the same row.
                Case "wsx"
                    ' Leggi versione database
                    testoQuery = "SELECT Valore FROM a_Parametri" _
                            & " WHERE Codice = 1"
                    queryResult = dbFile.QueryScalar(testoQuery)
                    If queryResult Is DBNull.Value Or queryResult Is Nothing Then
                        versione = 0
                    Else
                        versione = CType(queryResult, Int16)
                    End If

                Case "updLoc"
                    ' Leggi versione database
                    testoQuery = "SELECT Valore FROM Parametri" _
                                    & " WHERE Codice = 1"
                    queryResult = dbFile.QueryScalar(testoQuery)
                    If queryResult Is DBNull.Value Or queryResult Is Nothing Then
                        versione = 0
                    Else
                        versione = CType(queryResult, Int16)
                    End If

                ' The remote update file stores its version under code 2, whereas updLoc uses code
                ' 1, both in Parametri.
                Case "updRem"
                    ' Leggi versione database
                    testoQuery = "SELECT Valore FROM Parametri" _
                                    & " WHERE Codice = 2"
                    queryResult = dbFile.QueryScalar(testoQuery)
                    If queryResult Is DBNull.Value Or queryResult Is Nothing Then
                        versione = 0
                    Else
                        versione = CType(queryResult, Int16)
                    End If

                ' Both export kinds read the text key, like was files; EsportazioneStat and
                ' EsportazioneProgrammazione then compare the value with ST_ExpVersion or
                ' PRG_ExpVersion.
                Case "mdb_ExpStat", "mdb_ExpProgr"
                    ' Leggi versione database
                    testoQuery = "SELECT Valore FROM Parametri" _
                                    & " WHERE Codice = 'VERSIONE'"
                    queryResult = dbFile.QueryScalar(testoQuery)
                    If queryResult Is DBNull.Value Or queryResult Is Nothing Then
                        versione = 0
                    Else
                        versione = CType(queryResult, Int16)
                    End If

                ' A plain mdb has no version row to read, so 1 only signals that the connection
                ' opened.
                Case "mdb"
                    'controlla che sia un ".mdb" valido
                    versione = 1

            End Select

            ' On a zero or positive result the connection is left open; the caller owns dbFile and
            ' must call Chiudi, as EsportazioneStat, EsportazioneProgrammazione and FileWpr_Leggi
            ' do on each of their exits.
            Return versione

        Catch ex As Exception
            ExceptionMessage(ex)
            Return -1
        End Try

    End Function

    ''' <summary>
    ''' Version probe for a .wsx path that manages its own connection: it tries the SysFilePwd
    ''' candidates as ApriFileAccess does for wsx, reads code 1 from a_Parametri, closes the file
    ''' and returns the value, 0 when the row is absent or null, or -1 when the file does not open
    ''' or an error occurs.
    ''' </summary>
    Friend Function VersioneArchivioWsx(nomeFile As String) As Short

        Dim dbFile2 As New DataAccess.Database
        Dim testoQuery As String
        Dim queryResult As Object
        Dim versione As Short = 0

        Try

            'stringa per sorgente dati
            Dim stringaConn As String = ""
            'cicla sui parametri predefiniti di accesso
            Dim pwd As String = ""
            ' The loop reuses the pwd variable declared above and stops at the first password that
            ' connects.
            For Each pwd In SysFilePwd
                stringaConn = "Provider=Microsoft.Jet.Oledb.4.0;Data Source="
                stringaConn += nomeFile
                stringaConn += ";Jet OLEDB:System database=Workgroup.mdb;Jet OLEDB:Database Password="
                stringaConn += Encrypt(pwd, "+")
                stringaConn += ";Jet OLEDB:Database Locking Mode=1"
                If dbFile2.Apri(DataAccess.Database.DbType.MsAccess, stringaConn) Then
                    Exit For
                End If
            Next pwd
            'esce se la connessione non è aperta
            If Not dbFile2.IsConnesso Then Return -1

            ' Leggi versione database
            testoQuery = "SELECT Valore FROM a_Parametri" _
                    & " WHERE Codice = 1"
            queryResult = dbFile2.QueryScalar(testoQuery)
            If queryResult Is DBNull.Value Or queryResult Is Nothing Then
                versione = 0
            Else
                versione = CType(queryResult, Int16)
            End If

            ' Closed before returning, so the probe does not keep the file open once the version
            ' is known.
            dbFile2.Chiudi()

            Return versione

        Catch ex As Exception
            ExceptionMessage(ex)
            ' Chiudi also runs on the error path, so a failed query or cast does not leave the
            ' connection open.
            dbFile2.Chiudi()
            Return -1
        End Try

    End Function

    ''' <summary>
    ''' Version probe for a server archive: looks up connection indiceConn in systemDB's connection
    ''' table, opens it with the caller's tipoDb, reads code 1 from a_Parametri and closes; -1 when
    ''' the row is not found (codice 0 or less), the connection fails, or an error occurs.
    ''' </summary>
    Friend Function VersioneArchivioDB(tipoDb As DataAccess.Database.DbType, indiceConn As Integer) As Short

        Dim dataDB As New Connessione
        Dim dbFile As New DataAccess.Database
        Dim testoQuery As String
        Dim queryResult As Object
        Dim nomeDB As String = ""
        Dim versione As Short = 0

        Try

            dataDB = systemDB.Table_Connessione_Get(indiceConn)

            'apre la connessione se esiste
            If dataDB.codice > 0 Then
                nomeDB = dataDB.nome
                ' The database type used is the tipoDb argument; the tipo stored in the connection
                ' row is not consulted.
                dbFile.Apri(tipoDb, dataDB.stringa)
            End If
            'esce se la connessione non è aperta
            If Not dbFile.IsConnesso Then Return -1

            'legge tabella parametri
            testoQuery = "SELECT Valore FROM a_Parametri" _
                        & " WHERE Codice = 1"
            ' Same read and null rule as VersioneArchivioWsx: DBNull or Nothing give 0, and a
            ' non-numeric value throws so the Catch returns -1.
            queryResult = dbFile.QueryScalar(testoQuery)
            If queryResult Is DBNull.Value Or queryResult Is Nothing Then
                versione = 0
            Else
                versione = CType(queryResult, Int16)
            End If

            dbFile.Chiudi()

            Return versione

        Catch ex As Exception
            ExceptionMessage(ex)
            dbFile.Chiudi()
            Return -1
        End Try

    End Function

    '''<summary>Processa un messaggio proveniente da un comando.Apre un lavoro, una ditta, ecc...</summary>
    Friend Sub ApriScheda(tipo As String, codice As Integer, Optional codiceOwner As Integer = 0, Optional codiceModello As Integer = 0, Optional nomeNuovoElemento As String = "")

        ' Dispatches a request to show a record window inside MainMenu. For each tipo it first
        ' looks for an open MDI child of that kind showing the same record and brings it forward;
        ' only when none matches does it create, configure and show a new one. Some worker sheets
        ' first check the user's level, and an unknown tipo just shows its values in a message
        ' box.
        Try

            'Sceglie quale procedura chiamare
            Select Case tipo

                Case "Ditta"

                    ' Children are matched by Form.Name and then cast to the class; the cast
                    ' assumes the Name string equals the class used here, and a mismatch throws
                    ' into the Catch, which reports the error and opens nothing.
                    For Each frmCorr As Form In MainMenu.MdiChildren
                        If frmCorr.Name = "Ditta" Then
                            Dim frmPassato As Ditta = frmCorr
                            If frmPassato.codiceDitta = codice Then
                                ' Setting Normal before Focus brings a minimised window back into
                                ' view; Exit Sub then skips the creation code.
                                frmPassato.WindowState = FormWindowState.Normal
                                frmPassato.Focus()
                                Exit Sub
                            End If
                        End If
                    Next
                    'Non esiste la corrispondente maschera. La creo
                    Dim newForm As New Ditta
                    ' Properties are set before Show because Show raises the form's Load event, so
                    ' the codes are already in place when the form loads its record.
                    newForm.MdiParent = MainMenu
                    newForm.codiceDitta = codice
                    newForm.Show()

                Case "D_Allegato"

                    For Each frmCorr As Form In MainMenu.MdiChildren
                        If frmCorr.Name = "D_Allegato" Then
                            Dim frmPassato As D_Allegato = frmCorr
                            ' Reuse rule for owned sheets: a non-zero codice matches the same
                            ' record, while codice 0 (a new record) matches only a child that is
                            ' also new and belongs to the same owner. Example with codice 0 and
                            ' codiceOwner 12: an open new sheet for owner 12 is reused, one for
                            ' owner 7 is not, and a fresh form is created.
                            If (codice <> 0 And frmPassato.codice = codice) _
                                            Or (codice = 0 And frmPassato.codice = 0 And frmPassato.codiceDitta = codiceOwner) Then
                                frmPassato.WindowState = FormWindowState.Normal
                                frmPassato.Focus()
                                Exit Sub
                            End If
                        End If
                    Next
                    'Non esiste la corrispondente maschera. La creo
                    Dim newForm As New D_Allegato
                    newForm.MdiParent = MainMenu
                    newForm.codice = codice
                    newForm.codiceDitta = codiceOwner
                    ' codiceModello is applied only to a newly created window; a reused window
                    ' keeps the values it was first opened with.
                    newForm.codiceModello = codiceModello
                    newForm.Show()

                Case "D_Gruppo"

                    For Each frmCorr As Form In MainMenu.MdiChildren
                        If frmCorr.Name = "D_Gruppo" Then
                            Dim frmPassato As D_Gruppo = frmCorr
                            If (codice <> 0 And frmPassato.codice = codice) _
                                                        Or (codice = 0 And frmPassato.codice = 0 And frmPassato.codiceDitta = codiceOwner) Then
                                frmPassato.WindowState = FormWindowState.Normal
                                frmPassato.Focus()
                                Exit Sub
                            End If
                        End If
                    Next
                    'Non esiste la corrispondente maschera. La creo
                    Dim newForm As New D_Gruppo
                    newForm.MdiParent = MainMenu
                    newForm.codice = codice
                    newForm.codiceDitta = codiceOwner
                    newForm.codiceModello = codiceModello
                    newForm.Show()

                Case "D_Mansione"

                    For Each frmCorr As Form In MainMenu.MdiChildren
                        If frmCorr.Name = "D_Mansione" Then
                            Dim frmPassato As D_Mansione = frmCorr
                            If (codice <> 0 And frmPassato.codice = codice) _
                                            Or (codice = 0 And frmPassato.codice = 0 And frmPassato.codiceDitta = codiceOwner) Then
                                frmPassato.WindowState = FormWindowState.Normal
                                frmPassato.Focus()
                                Exit Sub
                            End If
                        End If
                    Next
                    'Non esiste la corrispondente maschera. La creo
                    Dim newForm As New D_Mansione
                    newForm.MdiParent = MainMenu
                    newForm.codice = codice
                    newForm.codiceDitta = codiceOwner
                    newForm.codiceModello = codiceModello
                    newForm.Show()

                Case "D_Nota"

                    For Each frmCorr As Form In MainMenu.MdiChildren
                        If frmCorr.Name = "D_Nota" Then
                            Dim frmPassato As D_Nota = frmCorr
                            If (codice <> 0 And frmPassato.codice = codice) _
                                Or (codice = 0 And frmPassato.codice = 0 And frmPassato.codiceDitta = codiceOwner) Then
                                frmPassato.WindowState = FormWindowState.Normal
                                frmPassato.Focus()
                                Exit Sub
                            End If
                        End If
                    Next
                    'Non esiste la corrispondente maschera. La creo
                    Dim newForm As New D_Nota
                    newForm.MdiParent = MainMenu
                    newForm.codice = codice
                    newForm.codiceDitta = codiceOwner
                    newForm.codiceModello = codiceModello
                    newForm.Show()

                Case "D_Sopralluogo"

                    For Each frmCorr As Form In MainMenu.MdiChildren
                        If frmCorr.Name = "D_Sopralluogo" Then
                            Dim frmPassato As D_Sopralluogo = frmCorr
                            If (codice <> 0 And frmPassato.codice = codice) _
                                Or (codice = 0 And frmPassato.codice = 0 And frmPassato.codiceDitta = codiceOwner) Then
                                frmPassato.WindowState = FormWindowState.Normal
                                frmPassato.Focus()
                                Exit Sub
                            End If
                        End If
                    Next
                    'Non esiste la corrispondente maschera. La creo
                    Dim newForm As New D_Sopralluogo
                    newForm.MdiParent = MainMenu
                    newForm.codice = codice
                    newForm.codiceDitta = codiceOwner
                    newForm.codiceModello = codiceModello
                    newForm.Show()

                Case "Lavoratore"

                    ' A new worker (codice 0) is not opened in the Lavoratore window: the call
                    ' recurses as L_Anagrafica with codice, owner and model all 0 and passes
                    ' nomeNuovoElemento along as the proposed name.
                    If codice = 0 Then
                        ApriScheda("L_Anagrafica", 0, 0, 0, nomeNuovoElemento)
                    Else

                        For Each frmCorr As Form In MainMenu.MdiChildren
                            If frmCorr.Name = "Lavoratore" Then
                                Dim frmPassato As Lavoratore = frmCorr
                                ' Lavoratore windows are matched on codiceLavoratore alone, since
                                ' only non-zero codes reach this loop.
                                If frmPassato.codiceLavoratore = codice Then
                                    frmPassato.WindowState = FormWindowState.Normal
                                    frmPassato.Focus()
                                    Exit Sub
                                End If
                            End If
                        Next
                        'Non esiste la corrispondente maschera. La creo
                        Dim newForm As New Lavoratore
                        newForm.MdiParent = MainMenu
                        newForm.codiceLavoratore = codice
                        newForm.Show()

                    End If

                ' Worker-owned sheets apply the same reuse rule as the company sheets, with
                ' codiceLavoratore as the owner field instead of codiceDitta.
                Case "L_Accertamento"

                    For Each frmCorr As Form In MainMenu.MdiChildren
                        If frmCorr.Name = "L_Accertamento" Then
                            Dim frmPassato As L_Accertamento = frmCorr
                            If (codice <> 0 And frmPassato.codice = codice) _
                                Or (codice = 0 And frmPassato.codice = 0 And frmPassato.codiceLavoratore = codiceOwner) Then
                                frmPassato.WindowState = FormWindowState.Normal
                                frmPassato.Focus()
                                Exit Sub
                            End If
                        End If
                    Next
                    'Non esiste la corrispondente maschera. La creo
                    Dim newForm As New L_Accertamento
                    newForm.MdiParent = MainMenu
                    newForm.codice = codice
                    newForm.codiceLavoratore = codiceOwner
                    newForm.codiceModello = codiceModello
                    newForm.Show()

                Case "L_Allegato"

                    For Each frmCorr As Form In MainMenu.MdiChildren
                        If frmCorr.Name = "L_Allegato" Then
                            Dim frmPassato As L_Allegato = frmCorr
                            If (codice <> 0 And frmPassato.codice = codice) _
                                Or (codice = 0 And frmPassato.codice = 0 And frmPassato.codiceLavoratore = codiceOwner) Then
                                frmPassato.WindowState = FormWindowState.Normal
                                frmPassato.Focus()
                                Exit Sub
                            End If
                        End If
                    Next
                    'Non esiste la corrispondente maschera. La creo
                    Dim newForm As New L_Allegato
                    newForm.MdiParent = MainMenu
                    newForm.codice = codice
                    newForm.codiceLavoratore = codiceOwner
                    newForm.codiceModello = codiceModello
                    newForm.Show()

                Case "L_Anagrafica"

                    For Each frmCorr As Form In MainMenu.MdiChildren
                        If frmCorr.Name = "L_Anagrafica" Then
                            Dim frmPassato As L_Anagrafica = frmCorr
                            If (codice <> 0 And frmPassato.codice = codice) _
                                Or (codice = 0 And frmPassato.codice = 0 And frmPassato.codiceLavoratore = codiceOwner) Then
                                frmPassato.WindowState = FormWindowState.Normal
                                frmPassato.Focus()
                                Exit Sub
                            End If
                        End If
                    Next
                    'Non esiste la corrispondente maschera. La creo
                    Dim newForm As New L_Anagrafica
                    newForm.MdiParent = MainMenu
                    newForm.codice = codice
                    newForm.codiceLavoratore = codiceOwner
                    newForm.codiceModello = codiceModello
                    'Se l'anagrafica è nuova imposto il nuovo nome
                    If codice = 0 And nomeNuovoElemento <> "" Then newForm.nomeNuovoLavoratore = nomeNuovoElemento
                    newForm.Show()

                Case "L_AnamFam"

                    ' Level gate: when actUser.Tipo is greater than
                    ' TipoUtente.Amministratore_Light the user gets the access-denied message and
                    ' no window is opened or focused. The same gate precedes L_AnamFis,
                    ' L_AnamPatRem, L_Esame, L_Giudizio, L_Infortunio, L_Nota, L_Vaccinazione,
                    ' L_Visita and L_Diario; L_Accertamento, L_Allegato, L_Anagrafica, L_AnamLav,
                    ' Lavoratore and the company sheets have none.
                    If actUser.Tipo > TipoUtente.Amministratore_Light Then
                        Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
                        Exit Sub
                    End If

                    For Each frmCorr As Form In MainMenu.MdiChildren
                        If frmCorr.Name = "L_AnamFam" Then
                            Dim frmPassato As L_AnamFam = frmCorr
                            If (codice <> 0 And frmPassato.codice = codice) _
                                Or (codice = 0 And frmPassato.codice = 0 And frmPassato.codiceLavoratore = codiceOwner) Then
                                frmPassato.WindowState = FormWindowState.Normal
                                frmPassato.Focus()
                                Exit Sub
                            End If
                        End If
                    Next
                    'Non esiste la corrispondente maschera. La creo
                    Dim newForm As New L_AnamFam
                    newForm.MdiParent = MainMenu
                    newForm.codice = codice
                    newForm.codiceLavoratore = codiceOwner
                    newForm.codiceModello = codiceModello
                    newForm.Show()

                Case "L_AnamFis"

                    If actUser.Tipo > TipoUtente.Amministratore_Light Then
                        Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
                        Exit Sub
                    End If

                    For Each frmCorr As Form In MainMenu.MdiChildren
                        If frmCorr.Name = "L_AnamFis" Then
                            Dim frmPassato As L_AnamFis = frmCorr
                            If (codice <> 0 And frmPassato.codice = codice) _
                                Or (codice = 0 And frmPassato.codice = 0 And frmPassato.codiceLavoratore = codiceOwner) Then
                                frmPassato.WindowState = FormWindowState.Normal
                                frmPassato.Focus()
                                Exit Sub
                            End If
                        End If
                    Next
                    'Non esiste la corrispondente maschera. La creo
                    Dim newForm As New L_AnamFis
                    newForm.MdiParent = MainMenu
                    newForm.codice = codice
                    newForm.codiceLavoratore = codiceOwner
                    newForm.codiceModello = codiceModello
                    newForm.Show()

                ' No level gate here, unlike the neighbouring anamnesis sheets, so any
                ' actUser.Tipo reaches the window lookup.
                Case "L_AnamLav"

                    For Each frmCorr As Form In MainMenu.MdiChildren
                        If frmCorr.Name = "L_AnamLav" Then
                            Dim frmPassato As L_AnamLav = frmCorr
                            If (codice <> 0 And frmPassato.codice = codice) _
                                Or (codice = 0 And frmPassato.codice = 0 And frmPassato.codiceLavoratore = codiceOwner) Then
                                frmPassato.WindowState = FormWindowState.Normal
                                frmPassato.Focus()
                                Exit Sub
                            End If
                        End If
                    Next
                    'Non esiste la corrispondente maschera. La creo
                    Dim newForm As New L_AnamLav
                    newForm.MdiParent = MainMenu
                    newForm.codice = codice
                    newForm.codiceLavoratore = codiceOwner
                    newForm.codiceModello = codiceModello
                    newForm.Show()

                Case "L_AnamPatRem"

                    If actUser.Tipo > TipoUtente.Amministratore_Light Then
                        Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
                        Exit Sub
                    End If

                    For Each frmCorr As Form In MainMenu.MdiChildren
                        If frmCorr.Name = "L_AnamPatRem" Then
                            Dim frmPassato As L_AnamPatRem = frmCorr
                            If (codice <> 0 And frmPassato.codice = codice) _
                                Or (codice = 0 And frmPassato.codice = 0 And frmPassato.codiceLavoratore = codiceOwner) Then
                                frmPassato.WindowState = FormWindowState.Normal
                                frmPassato.Focus()
                                Exit Sub
                            End If
                        End If
                    Next
                    'Non esiste la corrispondente maschera. La creo
                    Dim newForm As New L_AnamPatRem
                    newForm.MdiParent = MainMenu
                    newForm.codice = codice
                    newForm.codiceLavoratore = codiceOwner
                    newForm.codiceModello = codiceModello
                    newForm.Show()

                Case "L_Esame"

                    If actUser.Tipo > TipoUtente.Amministratore_Light Then
                        Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
                        Exit Sub
                    End If

                    For Each frmCorr As Form In MainMenu.MdiChildren
                        If frmCorr.Name = "L_Esame" Then
                            Dim frmPassato As L_Esame = frmCorr
                            If (codice <> 0 And frmPassato.codice = codice) _
                                Or (codice = 0 And frmPassato.codice = 0 And frmPassato.codiceLavoratore = codiceOwner) Then
                                frmPassato.WindowState = FormWindowState.Normal
                                frmPassato.Focus()
                                Exit Sub
                            End If
                        End If
                    Next
                    'Non esiste la corrispondente maschera. La creo
                    Dim newForm As New L_Esame
                    newForm.MdiParent = MainMenu
                    newForm.codice = codice
                    newForm.codiceLavoratore = codiceOwner
                    newForm.codiceModello = codiceModello
                    newForm.Show()

                Case "L_Giudizio"

                    If actUser.Tipo > TipoUtente.Amministratore_Light Then
                        Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
                        Exit Sub
                    End If

                    For Each frmCorr As Form In MainMenu.MdiChildren
                        If frmCorr.Name = "L_Giudizio" Then
                            Dim frmPassato As L_Giudizio = frmCorr
                            If (codice <> 0 And frmPassato.codice = codice) _
                                Or (codice = 0 And frmPassato.codice = 0 And frmPassato.codiceLavoratore = codiceOwner) Then
                                frmPassato.WindowState = FormWindowState.Normal
                                frmPassato.Focus()
                                Exit Sub
                            End If
                        End If
                    Next
                    'Non esiste la corrispondente maschera. La creo
                    Dim newForm As New L_Giudizio
                    newForm.MdiParent = MainMenu
                    newForm.codice = codice
                    newForm.codiceLavoratore = codiceOwner
                    newForm.codiceModello = codiceModello
                    newForm.Show()

                Case "L_Infortunio"

                    If actUser.Tipo > TipoUtente.Amministratore_Light Then
                        Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
                        Exit Sub
                    End If

                    For Each frmCorr As Form In MainMenu.MdiChildren
                        If frmCorr.Name = "L_Infortunio" Then
                            Dim frmPassato As L_Infortunio = frmCorr
                            If (codice <> 0 And frmPassato.codice = codice) _
                                Or (codice = 0 And frmPassato.codice = 0 And frmPassato.codiceLavoratore = codiceOwner) Then
                                frmPassato.WindowState = FormWindowState.Normal
                                frmPassato.Focus()
                                Exit Sub
                            End If
                        End If
                    Next
                    'Non esiste la corrispondente maschera. La creo
                    Dim newForm As New L_Infortunio
                    newForm.MdiParent = MainMenu
                    newForm.codice = codice
                    newForm.codiceLavoratore = codiceOwner
                    newForm.codiceModello = codiceModello
                    newForm.Show()

                Case "L_Nota"

                    If actUser.Tipo > TipoUtente.Amministratore_Light Then
                        Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
                        Exit Sub
                    End If

                    For Each frmCorr As Form In MainMenu.MdiChildren
                        If frmCorr.Name = "L_Nota" Then
                            Dim frmPassato As L_Nota = frmCorr
                            If (codice <> 0 And frmPassato.codice = codice) _
                                Or (codice = 0 And frmPassato.codice = 0 And frmPassato.codiceLavoratore = codiceOwner) Then
                                frmPassato.WindowState = FormWindowState.Normal
                                frmPassato.Focus()
                                Exit Sub
                            End If
                        End If
                    Next
                    'Non esiste la corrispondente maschera. La creo
                    Dim newForm As New L_Nota
                    newForm.MdiParent = MainMenu
                    newForm.codice = codice
                    newForm.codiceLavoratore = codiceOwner
                    newForm.codiceModello = codiceModello
                    newForm.Show()

                Case "L_Vaccinazione"

                    If actUser.Tipo > TipoUtente.Amministratore_Light Then
                        Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
                        Exit Sub
                    End If

                    For Each frmCorr As Form In MainMenu.MdiChildren
                        If frmCorr.Name = "L_Vaccinazione" Then
                            Dim frmPassato As L_Vaccinazione = frmCorr
                            If (codice <> 0 And frmPassato.codice = codice) _
                                Or (codice = 0 And frmPassato.codice = 0 And frmPassato.codiceLavoratore = codiceOwner) Then
                                frmPassato.WindowState = FormWindowState.Normal
                                frmPassato.Focus()
                                Exit Sub
                            End If
                        End If
                    Next
                    'Non esiste la corrispondente maschera. La creo
                    Dim newForm As New L_Vaccinazione
                    newForm.MdiParent = MainMenu
                    newForm.codice = codice
                    newForm.codiceLavoratore = codiceOwner
                    newForm.codiceModello = codiceModello
                    newForm.Show()

                Case "L_Visita"

                    If actUser.Tipo > TipoUtente.Amministratore_Light Then
                        Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
                        Exit Sub
                    End If

                    For Each frmCorr As Form In MainMenu.MdiChildren
                        If frmCorr.Name = "L_Visita" Then
                            Dim frmPassato As L_Visita = frmCorr
                            If (codice <> 0 And frmPassato.codice = codice) _
                                Or (codice = 0 And frmPassato.codice = 0 And frmPassato.codiceLavoratore = codiceOwner) Then
                                frmPassato.WindowState = FormWindowState.Normal
                                frmPassato.Focus()
                                Exit Sub
                            End If
                        End If
                    Next
                    'Non esiste la corrispondente maschera. La creo
                    Dim newForm As New L_Visita
                    newForm.MdiParent = MainMenu
                    newForm.codice = codice
                    newForm.codiceLavoratore = codiceOwner
                    newForm.codiceModello = codiceModello
                    newForm.Show()

                Case "L_Diario"

                    If actUser.Tipo > TipoUtente.Amministratore_Light Then
                        Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
                        Exit Sub
                    End If

                    For Each frmCorr As Form In MainMenu.MdiChildren
                        If frmCorr.Name = "L_Diario" Then
                            Dim frmPassato As L_Diario = frmCorr
                            If (codice <> 0 And frmPassato.codice = codice) _
                                Or (codice = 0 And frmPassato.codice = 0 And frmPassato.codiceLavoratore = codiceOwner) Then
                                frmPassato.WindowState = FormWindowState.Normal
                                frmPassato.Focus()
                                Exit Sub
                            End If
                        End If
                    Next
                    'Non esiste la corrispondente maschera. La creo
                    Dim newForm As New L_Diario
                    newForm.MdiParent = MainMenu
                    newForm.codice = codice
                    newForm.codiceLavoratore = codiceOwner
                    newForm.codiceModello = codiceModello
                    newForm.Show()

                    'Elenchi

                Case "StampeElenchiLavoratori"

                    ' Every list view uses the ElencoGen class, so windows are told apart by
                    ' tipoElenco instead of a record code; codice and codiceOwner play no part in
                    ' these cases.
                    For Each frmCorr As Form In MainMenu.MdiChildren
                        If frmCorr.Name = "ElencoGen" Then
                            Dim frmPassato As ElencoGen = frmCorr
                            ' StampeElenchiLavoratori maps to the tipoElenco value
                            ' Stampe_ElenchiLavoratori_Man, while the Elenco_ cases below use the
                            ' text after the prefix (INT, NDN, TXT, Tariffe).
                            If frmPassato.tipoElenco = "Stampe_ElenchiLavoratori_Man" Then
                                frmPassato.WindowState = FormWindowState.Normal
                                frmPassato.Focus()
                                Exit Sub
                            End If
                        End If
                    Next
                    'Non esiste la corrispondente maschera. La creo
                    Dim newForm As New ElencoGen
                    newForm.MdiParent = MainMenu
                    newForm.tipoElenco = "Stampe_ElenchiLavoratori_Man"
                    newForm.Show()

                Case "Elenco_INT"

                    For Each frmCorr As Form In MainMenu.MdiChildren
                        If frmCorr.Name = "ElencoGen" Then
                            Dim frmPassato As ElencoGen = frmCorr
                            If frmPassato.tipoElenco = "INT" Then
                                frmPassato.WindowState = FormWindowState.Normal
                                frmPassato.Focus()
                                Exit Sub
                            End If
                        End If
                    Next
                    'Non esiste la corrispondente maschera. La creo
                    Dim newForm As New ElencoGen
                    newForm.MdiParent = MainMenu
                    newForm.tipoElenco = "INT"
                    newForm.Show()

                Case "Elenco_NDN"

                    For Each frmCorr As Form In MainMenu.MdiChildren
                        If frmCorr.Name = "ElencoGen" Then
                            Dim frmPassato As ElencoGen = frmCorr
                            If frmPassato.tipoElenco = "NDN" Then
                                frmPassato.WindowState = FormWindowState.Normal
                                frmPassato.Focus()
                                Exit Sub
                            End If
                        End If
                    Next
                    'Non esiste la corrispondente maschera. La creo
                    Dim newForm As New ElencoGen
                    newForm.MdiParent = MainMenu
                    newForm.tipoElenco = "NDN"
                    newForm.Show()

                Case "Elenco_TXT"

                    For Each frmCorr As Form In MainMenu.MdiChildren
                        If frmCorr.Name = "ElencoGen" Then
                            Dim frmPassato As ElencoGen = frmCorr
                            If frmPassato.tipoElenco = "TXT" Then
                                frmPassato.WindowState = FormWindowState.Normal
                                frmPassato.Focus()
                                Exit Sub
                            End If
                        End If
                    Next
                    'Non esiste la corrispondente maschera. La creo
                    Dim newForm As New ElencoGen
                    newForm.MdiParent = MainMenu
                    newForm.tipoElenco = "TXT"
                    newForm.Show()

                Case "Elenco_Tariffe"

                    For Each frmCorr As Form In MainMenu.MdiChildren
                        If frmCorr.Name = "ElencoGen" Then
                            Dim frmPassato As ElencoGen = frmCorr
                            If frmPassato.tipoElenco = "Tariffe" Then
                                frmPassato.WindowState = FormWindowState.Normal
                                frmPassato.Focus()
                                Exit Sub
                            End If
                        End If
                    Next
                    'Non esiste la corrispondente maschera. La creo
                    Dim newForm As New ElencoGen
                    newForm.MdiParent = MainMenu
                    newForm.tipoElenco = "Tariffe"
                    newForm.Show()

                Case "Tariffa"

                    For Each frmCorr As Form In MainMenu.MdiChildren
                        If frmCorr.Name = "Tariffa" Then
                            Dim frmPassato As Tariffa = frmCorr
                            ' Tariffa has no owner, so with codice 0 any open new-tariff window is
                            ' reused; codiceOwner is ignored.
                            If (codice <> 0 And frmPassato.codice = codice) _
                                Or (codice = 0 And frmPassato.codice = 0) Then
                                frmPassato.WindowState = FormWindowState.Normal
                                frmPassato.Focus()
                                Exit Sub
                            End If
                        End If
                    Next
                    'Non esiste la corrispondente maschera. La creo
                    Dim newForm As New Tariffa
                    newForm.MdiParent = MainMenu
                    newForm.codice = codice
                    newForm.codiceModello = codiceModello
                    newForm.Show()

                Case Else
                    ' An unknown tipo is shown rather than dropped: for tipo "X" and codice 5 the
                    ' box reads "Tipo: X" and "Codice: 5" on two lines.
                    Dim testoMessaggio As String = "Tipo: " & tipo & vbNewLine & "Codice: " & codice.ToString
                    MsgBox(testoMessaggio)

            End Select

        Catch ex As Exception
            ' Any exception, including a failed cast of a child form, is reported through
            ' ExceptionMessage and the method returns with nothing opened.
            ExceptionMessage(ex)
        End Try

    End Sub

    '''<summary>Prova a calcolare il codice della scheda precedente e successiva rispetto alla scheda corrente</summary>
    ''' <remarks>Nel caso di Lavoratore/Ditta calcola il codice in base ai filtri applicati. Nel caso di elementi di
    ''' lavoratore/Ditta il codice viene calcolato solo per la ditta/lavoratore corrente</remarks>
    Friend Sub CalcolaCodiciAdiacenti(tipo As String, codicePadre As Integer, codice As Integer, _
                                      ByRef codicePrev As Integer, ByRef codiceNext As Integer)

        ' Neighbour codes come from the ordered list that archivioDB.GetElencoCodici returns for
        ' one query name per sheet type, always called with codicePadre, the sentinel dates, the
        ' "att" string and False; the position of codice in that list decides both outputs.
        Dim listaCodici As New List(Of Integer)
        Dim elementoCorrente As Integer = -1

        Try

            'init
            codicePrev = 0
            ' Both outputs start at 0, meaning no neighbour, and stay 0 for an unknown tipo, a
            ' code absent from the list, an empty list or an exception.
            codiceNext = 0

            ' Lavoratore, Ditta and Tariffa have no case here, so for them listaCodici stays empty
            ' and both results remain 0.
            Select Case tipo

                Case "D_Allegato"
                    ' D_ types use the ditte query names and L_ types the lav ones; codicePadre is
                    ' passed straight through to each as its filter.
                    listaCodici = archivioDB.GetElencoCodici("ElencoRec_ditte_allegati", codicePadre, _
                                                             #1/1/1900#, #1/1/1900#, "att", False)

                Case "D_Gruppo"
                    listaCodici = archivioDB.GetElencoCodici("ElencoRec_ditte_gruppi", codicePadre, _
                                                             #1/1/1900#, #1/1/1900#, "att", False)

                Case "D_Mansione"
                    listaCodici = archivioDB.GetElencoCodici("ElencoRec_ditte_mansioni", codicePadre, _
                                                             #1/1/1900#, #1/1/1900#, "att", False)

                Case "D_Nota"
                    listaCodici = archivioDB.GetElencoCodici("ElencoRec_ditte_note", codicePadre, _
                                                             #1/1/1900#, #1/1/1900#, "att", False)

                Case "D_Sopralluogo"
                    listaCodici = archivioDB.GetElencoCodici("ElencoRec_ditte_sopralluoghi", codicePadre, _
                                                             #1/1/1900#, #1/1/1900#, "att", False)

                Case "L_Accertamento"
                    listaCodici = archivioDB.GetElencoCodici("ElencoRec_lav_accertRichiesti", codicePadre, _
                                                            #1/1/1900#, #1/1/1900#, "att", False)

                Case "L_Allegato"
                    listaCodici = archivioDB.GetElencoCodici("ElencoRec_lav_allegati", codicePadre, _
                                                            #1/1/1900#, #1/1/1900#, "att", False)

                Case "L_Anagrafica"
                    listaCodici = archivioDB.GetElencoCodici("ElencoRec_lav_anagrafica", codicePadre, _
                                                            #1/1/1900#, #1/1/1900#, "att", False)

                Case "L_AnamFam"
                    listaCodici = archivioDB.GetElencoCodici("ElencoRec_lav_anamFam", codicePadre, _
                                                            #1/1/1900#, #1/1/1900#, "att", False)

                Case "L_AnamFis"
                    listaCodici = archivioDB.GetElencoCodici("ElencoRec_lav_anamFis", codicePadre, _
                                                            #1/1/1900#, #1/1/1900#, "att", False)

                Case "L_AnamLav"
                    listaCodici = archivioDB.GetElencoCodici("ElencoRec_lav_anamLav", codicePadre, _
                                                            #1/1/1900#, #1/1/1900#, "att", False)

                Case "L_AnamPatRem"
                    listaCodici = archivioDB.GetElencoCodici("ElencoRec_lav_anamPatRem", codicePadre, _
                                                            #1/1/1900#, #1/1/1900#, "att", False)

                Case "L_Esame"
                    listaCodici = archivioDB.GetElencoCodici("ElencoRec_lav_esami", codicePadre, _
                                                            #1/1/1900#, #1/1/1900#, "att", False)

                Case "L_Giudizio"
                    listaCodici = archivioDB.GetElencoCodici("ElencoRec_lav_giudizi", codicePadre, _
                                                            #1/1/1900#, #1/1/1900#, "att", False)

                Case "L_Infortunio"
                    listaCodici = archivioDB.GetElencoCodici("ElencoRec_lav_infortuni", codicePadre, _
                                                            #1/1/1900#, #1/1/1900#, "att", False)

                Case "L_Nota"
                    listaCodici = archivioDB.GetElencoCodici("ElencoRec_lav_note", codicePadre, _
                                                            #1/1/1900#, #1/1/1900#, "att", False)

                Case "L_Vaccinazione"
                    listaCodici = archivioDB.GetElencoCodici("ElencoRec_lav_vaccinazioni", codicePadre, _
                                                            #1/1/1900#, #1/1/1900#, "att", False)

                Case "L_Visita"
                    listaCodici = archivioDB.GetElencoCodici("ElencoRec_lav_visite", codicePadre, _
                                                            #1/1/1900#, #1/1/1900#, "att", False)

                Case "L_Diario"
                    listaCodici = archivioDB.GetElencoCodici("ElencoRec_lav_diarioAssist", codicePadre, _
                                                            #1/1/1900#, #1/1/1900#, "att", False)

            End Select

            ' ricerca codice corrente nell'elenco
            elementoCorrente = listaCodici.IndexOf(codice)
            ' IndexOf gives the first position of codice or -1; with -1 both outputs stay 0.
            If elementoCorrente > -1 Then
                ' The element before the current one becomes codiceNext and the one after becomes
                ' codicePrev. Example: list {40, 25, 18} with codice 25 gives codiceNext 40 and
                ' codicePrev 18; codice 40 gives codiceNext 0 and codicePrev 25; codice 18 gives
                ' codiceNext 25 and codicePrev 0.
                If elementoCorrente > 0 Then codiceNext = listaCodici(elementoCorrente - 1)
                If elementoCorrente < listaCodici.Count - 1 Then codicePrev = listaCodici(elementoCorrente + 1)
            End If

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try

    End Sub

    '''<summary>Chiede se chiudere l'archivio corrente aperto con successo nella clsse Dbarchivio</summary>
    Friend Function ArchivioCorrenteCanClose() As Boolean

        ' Returns True when no archive is connected or when every MDI child closed; a child that
        ' cancels its own closing stays in MdiChildren and makes the answer False. Only the
        ' windows are closed here, never the archive itself.
        Try

            'se non è aperto un archivio esce senza operare
            If Not archivioDB.IsConnesso Then Return True

            'chiude tutte le maschere aperte
            For Each frmCorr As Form In MainMenu.MdiChildren
                ' MdiChildren returns a new array on each call, so closing forms inside the loop
                ' does not disturb the iteration, and the count below is taken from a fresh array.
                frmCorr.Close()
            Next
            'Se non sono riuscito a chiudere tutto esce con messaggio
            If MainMenu.MdiChildren.Count > 0 Then
                ' Windows closed before the refusal stay closed; the ones still open remain, and
                ' the caller keeps the archive.
                Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(5521, "Impossibile chiudere l'archivio corrente."))
                Return False
            End If

            Return True

        Catch ex As Exception
            ExceptionMessage(ex)
            Return archivioDB.IsConnesso
        End Try

    End Function

    '_________________________________________________________________________________________________________
    '
    '  GESTIONE CASCATA
    '_________________________________________________________________________________________________________
    Enum TipoCascata As Short
        ''' <summary>
        ''' Values run consecutively from 101 to 109; goCascata passes the selected member to the
        ''' Cascata form unchanged.
        ''' </summary>
        C = 101
        P = 102
        L = 103
        R = 104
        NC = 105
        XLII = 106
        DR = 107
        LM = 108
        PR = 109
    End Enum

    ''' <summary>
    ''' Esito di un esame o questionario della visita (Record_Lav_Visite_Esami.stato), come l'elenco "EsitoEsame"
    ''' </summary>
    Enum StatoEsame As Short
        NonFatto = 0
        Compatibile = 1
        Alterato = 2
    End Enum

    ''' <summary>
    ''' Questionari della visita stampati da riempiTab_Questionario, per indice (codEsame - 1)
    ''' </summary>
    Enum EsameQuestionario As Integer
        ''' <summary>
        ''' Members are zero-based indexes and are sparse: 2 and 4 to 16 have no member, so those
        ''' indexes cast to unnamed values.
        ''' </summary>
        CANCEROPOLMONE = 0
        CARDIOPATIEPARENTALI = 1
        SINTOMIROSS = 3
        VUED = 17
        STANCHEZZACRONICA = 18
        ANAMNESIFAMILIARE = 19
        ANAMNESIREMOTA = 20
        MILLERYOUNGER = 21
        SINTOMIOCULARI = 22
    End Enum

    ''' <summary>
    ''' Filtro (codFiltro) di GetAttributo per gli attributi del lavoratore: nessun filtro
    ''' </summary>
    Enum TipoTabellaAttributi As Integer
        LAVORATORE = 0
    End Enum

    ''' <summary>
    ''' Indici di Record_Stampa_Tes.docKey usati dal DOSP
    ''' </summary>
    Enum NumKeyDOSP As Integer
        Intestazione = 6
    End Enum

    ''' <summary>
    ''' Outcome of the Cascata dialog. reset() sets esito to -1 and empties the strings, and
    ''' goCascata returns that reset value when it declines to open the dialog or when an exception
    ''' is raised.
    ''' </summary>
    Structure resCascata
        Public esito As Integer
        Public codice1 As String
        Public codice2 As String
        Public testo As String
        Public Sub reset()
            esito = -1
            codice1 = ""
            codice2 = ""
            testo = ""
        End Sub
    End Structure

    '''<summary>Override funzione goCascata</summary>
    Friend Function goCascata(tipo As TipoCascata, stringaInit As String, codicePadre As String, _
                              Optional stringaIncrementale As Boolean = False) As resCascata

        ' Opens the Cascata dialog modally with the given kind, initial text, parent code and
        ' incremental flag, and returns the dialog's risposta; the result keeps esito -1 when no
        ' dialog is shown or an error occurs.
        Dim risultato As New resCascata
        Try

            'init
            risultato.reset()

            'controlla che ci sia un codice padre
            If codicePadre = "" And tipo <> FunzioniLoc.TipoCascata.C And tipo <> FunzioniLoc.TipoCascata.P _
                                And tipo <> FunzioniLoc.TipoCascata.NC And tipo <> FunzioniLoc.TipoCascata.XLII _
                                Then Return risultato

            'definisce e chiama la cascata
            Dim winCascata As New Cascata
            ' Reached when codicePadre is non-empty or tipo is C, P, NC or XLII, the four kinds
            ' accepted without a parent; tipo L with codicePadre "", for example, returns the
            ' reset result at once.
            winCascata.tipo = tipo
            winCascata.stringaInit = stringaInit
            winCascata.codicePadre = codicePadre
            winCascata.stringaIncrementale = stringaIncrementale
            ' ShowDialog blocks until the form closes; risposta is read after that and Dispose
            ' follows, because a form shown with ShowDialog is hidden, not disposed, when it
            ' closes.
            winCascata.ShowDialog()
            'risultato
            risultato = winCascata.risposta
            winCascata.Dispose()
            Return risultato

        Catch ex As Exception
            ExceptionMessage(ex)
            'esce con errore
            risultato.reset()
            Return risultato
        End Try

    End Function

    '_________________________________________________________________________________________________________
    '
    ' FINE GESTIONE CASCATA
    '_________________________________________________________________________________________________________

    Friend Function weeksToMonths(ByVal numeroSettimane As Integer) As Integer

        ' Converts a period in weeks into whole months at 4.33 weeks per month, then applies two
        ' adjustments: at least 1 month for any positive input, and a month count ending in the
        ' digit 9 is raised by one.
        Dim nMonths As Integer = 0

        ' CType to Integer rounds to the nearest whole number, ties to even, rather than
        ' truncating: 52 weeks gives 12.009 and 12, 26 weeks gives 6.005 and 6, 2 weeks gives 0.46
        ' and 0, which the minimum rule turns into 1.
        Try

            'Calcola periodicità in mesi
            nMonths = CType(numeroSettimane / 4.33, Integer)
            'Garantisce un minimo di 1 mese
            If nMonths = 0 And numeroSettimane > 0 Then nMonths = 1
            'Se l'ultima cifra è 9 aggiunge un mese
            If nMonths.ToString.EndsWith("9") Then nMonths += 1
            ' Trace of the digit-9 rule: 39 weeks gives 9.007, rounded to 9, raised to 10; 82
            ' weeks gives 18.94, rounded to 19, raised to 20. Zero weeks returns 0 because the
            ' minimum rule needs a positive input, and an exception returns 1.
            Return nMonths

        Catch ex As Exception
            ExceptionMessage(ex)
            Return 1
        End Try

    End Function

    ' Restituisce il codice della voce importata da confrontare.  Per G_mans vedi classe "lavoratore.vb
    ' Input:   le voci importate da confrontare ---> declinate per rischi e controlli sanitari.
    ' Output:  0 = errore, altrimenti id della voce identificata
    Friend Function importazioneConfrontoVoce(tipo As String, voce As String) As Integer

        ' Maps one imported text item to a numeric id for the list named by tipo: R for risks,
        ' G_mans and G_ri for fitness verdicts. Checks run in written order and the first hit
        ' returns, so when an item matches several patterns the earliest wins. No match, or a tipo
        ' other than these three, returns 0.
        Dim actVoce As String
        Dim stringa_RI As String
        Dim valid_RI As Boolean
        Dim id_RI As Integer = 0

        Try

            ' Only the input is upper-cased; every pattern below is written in upper case, so the
            ' comparison ignores letter case but not spacing, accents or punctuation.
            actVoce = voce.ToUpper

            Select Case tipo

                ' Risk ids 1 to 19 are tried in numeric order, so text carrying keywords of two
                ' risks gets the lower id; "RUMORE E AGENTI CHIMICI" returns 3 at the first risk-3
                ' test, before risk 9 is tried.
                Case "R"

                    'Confronta la voce importata con le voci dei rischi
                    For i As Integer = 1 To 19
                        Select Case i

                            Case 1
                                stringa_RI = "MOVIMENTAZIONE MANUALE DEI CARICHI"
                                ' InStr is 1-based and returns 0 when the pattern is absent, so <>
                                ' 0 means contains; a text equal to stringa_RI also contains it,
                                ' so the two tests agree on a full match.
                                valid_RI = actVoce = stringa_RI Or InStr(1, actVoce, stringa_RI) <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "MOVIMENTAZ") <> 0
                                If valid_RI Then Return i
                                ' The bare word CARICHI is enough for risk 1, so any item
                                ' containing it, whatever else it says, stops here with 1.
                                valid_RI = InStr(1, actVoce, "CARICHI") <> 0
                                If valid_RI Then Return i

                            Case 2
                                stringa_RI = "SOVRACCARICO BIOMECCANICO ARTI SUPERIORI"
                                valid_RI = actVoce = stringa_RI Or InStr(1, actVoce, stringa_RI) <> 0
                                If valid_RI Then Return i


                            Case 3
                                stringa_RI = "AGENTI CHIMICI"
                                valid_RI = actVoce = stringa_RI Or InStr(1, actVoce, stringa_RI) <> 0
                                If valid_RI Then Return i
                                ' From here risk 3 tests short stems as substrings anywhere in the
                                ' text, in the order written, before any of risks 4 to 19 is
                                ' tried; "ACIDO SOLFORICO" stops at ACID and "SOLVENTI ORGANICI"
                                ' at ORGANICI.
                                valid_RI = InStr(1, actVoce, "CHIMIC") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "ACETONE") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "ACID") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "ACRIL") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "ACRILATI") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "ACROLEINA") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "AGENTI") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "ALCOL") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "ALCOOL") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "ALDEIDE") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "ALLUMINIO") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "AMIDI") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "AMINA") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "AMMIDE") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "AMMONIACA") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "ANIDRIDE") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "ANOLO") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "ANTIMONIO") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "ARSENICO") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "BENZ") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "BROM") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "BUTANO") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "CADMIO") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "CALCIO") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "CHEMIO") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "CHETONE") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "CHIMICHE") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "CIANURI") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "CIANURI") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "CICLOESANONE") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "CLOR") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "CLORURO") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "COLORANTI") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "CROMO") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "DERIVATI") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "DIETIL") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "DIFENIL") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "ENFLUORANO") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "ESAMETIL") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "ESANO") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "ETANO") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "ETERE") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "ETILENE") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "FARMACI") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "FIBRE") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "FLUIDI") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "FLUOR") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "FOSFINA") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "FREON") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "FTALATI") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "GAS") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "IDROCARB") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "MANGANESE") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "MELAMINA") <> 0
                                If valid_RI Then Return i

                                valid_RI = InStr(1, actVoce, "MERCURIO") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "N2O") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "NAFTA") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "NICHEL") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "NITRIL") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "OLEFINE") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "OLI") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "ORGANICI") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "ORO") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "OSSID") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "OTANO") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "OZONO") <> 0
                                If valid_RI Then Return i

                                valid_RI = InStr(1, actVoce, "PENTANO") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "PIOMBO") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "POLVERI") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "SALI") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "SOLFURO") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "SOLFURO") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "STAGNO") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "STIRENE") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "STIRENE") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "TOLUEN") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "TORAZINA") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "TREMENTINA") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "TRIELINA") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "URETANI") <> 0
                                If valid_RI Then Return i

                                valid_RI = InStr(1, actVoce, "VANADIO") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "XILENE") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "ZINCO") <> 0
                                If valid_RI Then Return i

                            ' Reached only when the text matched none of the patterns of risks 1
                            ' to 3.
                            Case 4
                                stringa_RI = "AGENTI CANCEROGENI E MUTAGENI"
                                valid_RI = actVoce = stringa_RI Or InStr(1, actVoce, stringa_RI) <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "CANCEROGENI") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "MUTAGENI") <> 0
                                If valid_RI Then Return i

                            Case 5
                                stringa_RI = "AGENTI BIOLOGICI"
                                valid_RI = actVoce = stringa_RI Or InStr(1, actVoce, stringa_RI) <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "BIOLOGIC") <> 0
                                If valid_RI Then Return i

                            Case 6
                                stringa_RI = "VIDEOTERMINALI (VDT)"
                                valid_RI = actVoce = stringa_RI Or InStr(1, actVoce, stringa_RI) <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "VDT") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "VIDEOTERMINAL") <> 0
                                If valid_RI Then Return i

                            Case 7
                                stringa_RI = "VIBRAZIONI CORPO INTERO"
                                valid_RI = actVoce = stringa_RI Or InStr(1, actVoce, stringa_RI) <> 0
                                If valid_RI Then Return i
                                ' The shorter phrase also accepts wordings such as "VIBRAZIONI
                                ' CORPO-INTERO".
                                valid_RI = InStr(1, actVoce, "VIBRAZIONI CORPO") <> 0
                                If valid_RI Then Return i

                            Case 8
                                stringa_RI = "VIBRAZIONI MANO BRACCIO"
                                valid_RI = actVoce = stringa_RI Or InStr(1, actVoce, stringa_RI) <> 0
                                If valid_RI Then Return i
                                ' The hyphenated form and the short "VIBRAZIONI BRACCIO" are
                                ' accepted as well.
                                valid_RI = InStr(1, actVoce, "VIBRAZIONI MANO-BRACCIO") <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "VIBRAZIONI BRACCIO") <> 0
                                If valid_RI Then Return i

                            Case 9
                                stringa_RI = "RUMORE"
                                valid_RI = actVoce = stringa_RI Or InStr(1, actVoce, stringa_RI) <> 0
                                If valid_RI Then Return i
                                valid_RI = InStr(1, actVoce, "RUMORI") <> 0
                                If valid_RI Then Return i

                            Case 10
                                stringa_RI = "CAMPI ELETTROMAGNETICI"
                                valid_RI = actVoce = stringa_RI Or InStr(1, actVoce, stringa_RI) <> 0
                                If valid_RI Then Return i

                            Case 11
                                stringa_RI = "RADIAZIONI OTTICHE ARTIFICIALI"
                                valid_RI = actVoce = stringa_RI Or InStr(1, actVoce, stringa_RI) <> 0
                                If valid_RI Then Return i

                            Case 12
                                stringa_RI = "RADIAZIONI IONIZZANTI"
                                valid_RI = actVoce = stringa_RI Or InStr(1, actVoce, stringa_RI) <> 0
                                If valid_RI Then Return i
                                ' The prefix "RADIAZIONI I" accepts abbreviations of the second
                                ' word, such as "RADIAZIONI ION."; an item matching risk 11's full
                                ' phrase has already returned 11 before this test.
                                valid_RI = InStr(1, actVoce, "RADIAZIONI I") <> 0
                                If valid_RI Then Return i

                            Case 13
                                stringa_RI = "MICROCLIMA SEVERO"
                                valid_RI = actVoce = stringa_RI Or InStr(1, actVoce, stringa_RI) <> 0
                                If valid_RI Then Return i

                            Case 14
                                stringa_RI = "INFRASUONI"
                                valid_RI = actVoce = stringa_RI Or InStr(1, actVoce, stringa_RI) <> 0
                                If valid_RI Then Return i

                            Case 15
                                stringa_RI = "ULTRASUONI"
                                valid_RI = actVoce = stringa_RI Or InStr(1, actVoce, stringa_RI) <> 0
                                If valid_RI Then Return i

                            Case 16
                                stringa_RI = "ATMOSFERE IPERBARICHE"
                                valid_RI = actVoce = stringa_RI Or InStr(1, actVoce, stringa_RI) <> 0
                                If valid_RI Then Return i

                            Case 17
                                stringa_RI = "STRESS LAVORO-CORRELATO"
                                valid_RI = actVoce = stringa_RI Or InStr(1, actVoce, stringa_RI) <> 0
                                If valid_RI Then Return i

                            Case 18
                                stringa_RI = "LAVORO NOTTURNO"
                                valid_RI = actVoce = stringa_RI Or InStr(1, actVoce, stringa_RI) <> 0
                                If valid_RI Then Return i

                            Case 19
                                stringa_RI = "ALTRI FATTORI EMERSI IN SEGUITO ALLA VALUTAZIONE DEI RISCHI"
                                valid_RI = actVoce = stringa_RI Or InStr(1, actVoce, stringa_RI) <> 0
                                If valid_RI Then Return i

                        End Select
                    Next


                ' Fitness verdicts for the specific job map to 1, 3, 4 or 5, and the loop never
                ' returns 2. Ids 1 and 5 use exact equality, so "NON IDONEO" cannot be taken as 1,
                ' while 3 and 4 use substring tests.
                Case "G_mans"

                    'Dichiarazione di idoneità alla mansione specifica
                    For i As Integer = 1 To 5
                        Select Case i
                            Case 1
                                If actVoce = "IDONEO" Then Return i
                                If actVoce = "IDONEO ALLA MANSIONE SPECIFICA" Then Return i
                            Case 2
                                'Caso eccezionale visto che tutti gli elementi misti vanno gestiti da una sola routine
                            Case 3
                                If actVoce = "IDONEO CON LE SEGUENTI CONDIZIONI" Then Return i
                                ' The stems stop before the last letter so singular and plural
                                ' both match, e.g. PRESCRIZIONE and PRESCRIZIONI.
                                If InStr(1, actVoce, "IDONEO ALLA MANSIONE SPECIFICA CON PRESCRIZION") <> 0 Then Return i
                                If InStr(1, actVoce, "IDONEO CON PRESCRIZION") <> 0 Then Return i
                                If InStr(1, actVoce, "IDONEO ALLA MANSIONE SPECIFICA CON LIMITAZION") <> 0 Then Return i
                                If InStr(1, actVoce, "IDONEO CON LIMITAZION") <> 0 Then Return i
                            Case 4
                                stringa_RI = "TEMPORANEAMENTE NON IDONEO"
                                valid_RI = actVoce = stringa_RI Or InStr(1, actVoce, stringa_RI) <> 0
                                If valid_RI Then Return i
                            Case 5
                                If actVoce = "NON IDONEO" Then Return i
                                If actVoce = "NON IDONEO ALLA MANSIONE SPECIFICA" Then Return i
                        End Select
                    Next

                ' Here each step returns its own id instead of the loop counter: plain fitness
                ' gives 1, the conditional wordings 3, the temporary wording 4, "NON IDONEO" 2,
                ' and the exact phrase of step 5 gives 5.
                Case "G_ri"

                    'Dichiarazione di idoneità per le radiazioni ionizzanti
                    For i As Integer = 1 To 5
                        Select Case i
                            Case 1
                                If actVoce = "IDONEO" Then Return 1
                            Case 2
                                If actVoce = "IDONEO CON LE SEGUENTI CONDIZIONI" Then Return 3
                                If InStr(1, actVoce, "IDONEO CON PRESCRIZION") <> 0 Then Return 3
                                If InStr(1, actVoce, "IDONEO CON LIMITAZION") <> 0 Then Return 3
                                If InStr(1, actVoce, "LIMITARE LA DOSE EFFICACE") <> 0 Then Return 3
                            Case 3
                                ' This step must come before the next one, because
                                ' "TEMPORANEAMENTE NON IDONEO" also contains "NON IDONEO";
                                ' "TEMPORANEAMENTE NON IDONEO PER 3 MESI" therefore returns 4, and
                                ' "NON IDONEO" alone returns 2.
                                stringa_RI = "TEMPORANEAMENTE NON IDONEO"
                                valid_RI = actVoce = stringa_RI Or InStr(1, actVoce, stringa_RI) <> 0
                                If valid_RI Then Return 4
                            Case 4
                                stringa_RI = "NON IDONEO"
                                valid_RI = actVoce = stringa_RI Or InStr(1, actVoce, stringa_RI) <> 0
                                If valid_RI Then Return 2
                            Case 5
                                If actVoce = "SORV. MED. DOPO LA CESSAZIONE DELL'ESPOSIZIONE" Then Return 5
                        End Select
                    Next

            End Select

            ' id_RI still holds its initial 0 here, so falling out of the loops means no pattern
            ' matched.
            Return id_RI

        Catch ex As Exception
            ExceptionMessage(ex)
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Opens a new Programmazione window for a set of workers: with tipoCodici "L" the codes are
    ''' used as worker codes, with "D" they are company codes expanded to their workers by
    ''' GetElencoCodici; any other letter opens the window with an empty list.
    ''' </summary>
    Friend Sub ApriProgrammazione(tipoCodici As String, elencoCodici As List(Of Integer))

        Dim codiciLavoratori As New List(Of Integer)
        Dim nuovaProgr As New Programmazione

        Try

            If tipoCodici = "L" Then
                codiciLavoratori = elencoCodici
            ElseIf tipoCodici = "D" Then
                ' The whole list of company codes goes to the ElencoLavoratoriDitta query with the
                ' sentinel dates and an empty filter string.
                codiciLavoratori = archivioDB.GetElencoCodici("ElencoLavoratoriDitta", elencoCodici, _
                                                              #1/1/1900#, #1/1/1900#, "", False)
            End If

            nuovaProgr.MdiParent = MainMenu
            nuovaProgr.elencoLavoratori = codiciLavoratori
            nuovaProgr.Show()

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Opens an attachment list in ElencoGen for companies ("D", tipoElenco Allegati_Ditta) or
    ''' workers ("L", Allegati_Lav) over the given codes; any other letter returns without showing
    ''' anything.
    ''' </summary>
    Friend Sub ApriGestioneAllegati(tipoCodici As String, elencoCodici As List(Of Integer))

        Dim elenco As New ElencoGen

        Try

            If tipoCodici = "D" Then
                elenco.tipoElenco = "Allegati_Ditta"
            ElseIf tipoCodici = "L" Then
                elenco.tipoElenco = "Allegati_Lav"
            Else
                Exit Sub
            End If

            elenco.MdiParent = MainMenu
            elenco.elencoCodici = elencoCodici
            elenco.Show()

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the services list (ElencoGen with tipoElenco Prestazioni and subTipo set to
    ''' tipoElenco). Subtypes P and PF skip the date prompt and pass the sentinel dates; every other
    ''' subtype first asks for an interval and stops if it is cancelled.
    ''' </summary>
    Friend Sub ApriPrestazioniEffettuate(tipoElenco As String, elencoCodici As List(Of Integer), tipoCodici As String)

        Dim dataInizio As DateTime = #1/1/1900#
        Dim dataFine As DateTime = #1/1/1900#
        Dim elencoPrestazioni As New ElencoGen

        Try

            ' P and PF take the empty branch; every other subtype asks for dates.
            If tipoElenco = "P" Or tipoElenco = "PF" Then
            Else
                'chiede le date (post -1 anno)
                InputIntervallo(dataInizio, dataFine, -365)
                'esce se non è impostata almeno una delle date
                If dataInizio = #1/1/1900# Or dataFine = #1/1/1900# Then Exit Sub
            End If

            ' Reached with both dates at the sentinel for P and PF, or with both set for other
            ' subtypes; the -365 passed to InputIntervallo above is forwarded as the dialog's
            ' diffData.
            elencoPrestazioni.tipoElenco = "Prestazioni"
            elencoPrestazioni.subTipo = tipoElenco
            elencoPrestazioni.MdiParent = MainMenu
            elencoPrestazioni.elencoCodici = elencoCodici
            elencoPrestazioni.tipoCodici = tipoCodici
            elencoPrestazioni.dataInizio = dataInizio
            elencoPrestazioni.dataFine = dataFine
            ' Show raises the form's Load event before returning, so flagOperazioneAnnullata is
            ' already set when read on the next line; when it is True the window is closed at
            ' once.
            elencoPrestazioni.Show()
            'esce senza caricare se è stata posta una domanda
            If elencoPrestazioni.flagOperazioneAnnullata Then elencoPrestazioni.Close()

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Asks for one start date through InputDataInizio with -1 as diffData and opens the change-log
    ''' list from that date; a cancelled prompt returns the sentinel and nothing is shown.
    ''' </summary>
    Friend Sub ApriLogModifiche()

        Dim dataInizio As DateTime = #1/1/1900#
        Dim elencoLog As New ElencoGen

        Try

            'chiede la data (post -1 anno)
            dataInizio = InputDataInizio(-1)
            'esce se non è impostata
            If dataInizio = #1/1/1900# Then Exit Sub

            elencoLog.tipoElenco = "LogModifiche"
            elencoLog.MdiParent = MainMenu
            elencoLog.dataInizio = dataInizio
            elencoLog.Show()

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Shows the audiometry zoom chart for one exam, either modally over MainMenu and disposed
    ''' right after, or as a non-modal MDI child, which WinForms disposes when it is closed.
    ''' </summary>
    Friend Sub ApriGraficoAudiometria(codiceEsame As Integer, Optional flagModale As Boolean = False)

        Try

            Dim frm = New Grafico
            frm.tipoGrafico = "zoomAudiometria"
            frm.codiceAudiometria = codiceEsame

            If flagModale Then
                frm.ShowDialog(MainMenu)
                frm.Dispose()
            Else
                frm.MdiParent = MainMenu
                frm.Show()
            End If

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try

    End Sub


    '''<summary>Esegue l'export di record di direzione territoriale del lavoro</summary>
    Friend Sub Allegato3B(elencoDitte As List(Of Integer))

        ' For a year picked by the user, fetches per company a record and its spreadsheet rows
        ' from archivioDB.GetAllegato3B_2016 and writes them with FunzioniExcel.XLS_EsportaDati
        ' when a record came back. Year 0, from a cancelled prompt, ends without work.
        Dim anno As Integer = 0
        Dim ripetizione As Boolean = False
        Dim totDitte As Integer = 0

        Try

            'chiede l'anno
            anno = InputAnno(False)
            'esce senza fare nulla
            If anno = 0 Then Exit Sub

            'carica la progressbar
            totDitte = elencoDitte.Count + 1
            ' The bar maximum is the company count plus one; with 3 companies it is 4 and the loop
            ' makes three increments.
            MainMenu.ProgressBar_Attiva(totDitte, 1, False, "", False)

            'cicla su tutte le ditte
            For Each codDitta As Integer In elencoDitte

                'reset
                Dim dirTerr As Object = Nothing
                ' A fresh row list and record for each company, so nothing from the previous
                ' company carries over.
                Dim righeXLS As New List(Of FunzioniExcel.XLS_formatStatement)
                Dim oldProgressBar As FunzioniLoc.StatoProgressBar = Nothing

                'legge il record
                oldProgressBar = MainMenu.ProgressBar_Get()
                archivioDB.GetAllegato3B_2016(codDitta, anno, dirTerr, righeXLS)
                MainMenu.ProgressBar_Set(oldProgressBar)
                MainMenu.ProgressBar_Incrementa()

                'esporta i dati della direzione territoriale
                If dirTerr IsNot Nothing Then
                    ' dirTerr stays Nothing when the fetch yields no record, and that company gets
                    ' no export.
                    Dim esito As Integer = FunzioniExcel.XLS_EsportaDati(dirTerr, righeXLS)
                End If

            Next codDitta

        Catch ex As Exception
            ExceptionMessage(ex)
        Finally
            ' Finally runs on every exit, including the cancelled year prompt, so
            ' ProgressBar_Disattiva is called even when the bar was never activated.
            MainMenu.ProgressBar_Disattiva()
        End Try

    End Sub

    '''<summary>Esegue l'export di dati in formato WSX con elementi selezionati dall'utente</summary>
    Friend Function EsportazioneDati(elencoDitte As List(Of Integer), elencoLavoratori As List(Of Integer)) As Boolean

        ' Copies selected companies and workers into a new archive, either a .wsx made from the
        ' Prt.wsx template or a new database, then optionally deactivates or deletes those records
        ' in the current archive. Returns True only after ImportaDati succeeds; cancellation,
        ' failure and exceptions return False.
        Dim esportaDB As New DbArchivio
        Dim totRecord As Integer
        Dim esci As Boolean = True
        Dim interruzione As Boolean = False
        Dim nomeArchivioNew As String = ""
        ' Default 2 leaves the source records as they are, since only 0 (deactivate) and 1
        ' (delete) trigger an action after the export.
        Dim tipoModificaDati As Integer = 2
        Dim errImport As Integer = 0
        Dim errStr As String = ""
        Dim errElenchi As String = ""
        Dim inputDati As New InputDati

        Try

            'Chiede se esportare
            errStr = systemDB.VociLingua(5652, "Vuoi come nuovo archivio un file .wsx [SI] o un database [NO] ?")
            ' Yes picks a .wsx file, No (Case Else) a new database through NuovoDB, Cancel opens
            ' nothing.
            Select Case Messaggio(TipoMsg.YesNoCancel, errStr)
                Case MsgBoxResult.Cancel
                    ' esci False only stops the steps inside this Select; what follows depends on
                    ' esportaDB.IsConnesso, which stays False on every path where nothing was
                    ' opened.
                    esci = False
                Case MsgBoxResult.Yes
                    'Richiede il nome del file
                    nomeArchivioNew = File_GetNewName(systemDB.VociLingua(1002, "Nuovo Archivio"), "wsx")
                    If nomeArchivioNew = "" Then esci = False

                    If esci Then
                        'Crea un archivio vuoto come templato
                        Dim nomeTemplato As String = My.Application.Info.DirectoryPath & "\Prt.wsx"
                        ' The template must sit in the program folder
                        ' (My.Application.Info.DirectoryPath); it is copied with overwrite True,
                        ' and File_GetNewName already refused existing .wsx names, so the copy
                        ' creates a new file.
                        My.Computer.FileSystem.CopyFile(nomeTemplato, nomeArchivioNew, True)
                        'Apre l'archivio
                        If ApriArchivio(esportaDB, DataAccess.Database.DbType.MsAccess, 0, 0, nomeArchivioNew, False) <= 0 Then esci = False
                    End If


                Case Else
                    'Apri nuovo database
                    If NuovoDB(esportaDB, False) <= 0 Then esci = False
            End Select

            'Procede solo se è aperto un db
            If esportaDB.IsConnesso Then

                'Chiede le opzioni per la modifica dei dati successivamente alla selezione dell'utente
                inputDati.tipoInput = "export"
                ' The options dialog decides what happens to the source records; cancelling it
                ' undoes the creation by closing the new archive and deleting its file or
                ' database.
                inputDati.ShowDialog()
                If Not inputDati.inputAnnullato Then
                    tipoModificaDati = inputDati.tipoModificaDati
                    inputDati.Dispose()
                Else
                    inputDati.Dispose()
                    'Distrugge l'archivio
                    esportaDB.ChiudiDB(True)
                    ' nomeArchivioNew is non-empty only on the file path, so it tells whether to
                    ' delete a file or drop a database.
                    If nomeArchivioNew <> "" Then
                        My.Computer.FileSystem.DeleteFile(nomeArchivioNew)
                    Else
                        ' The type and indexes are read back from esportaDB after ChiudiDB and
                        ' handed to EliminaDB, which works on a separate DbArchivio.
                        Dim returnApp As Integer = EliminaDB(esportaDB.TipoArchivio, esportaDB.IndiceConnessione, esportaDB.IndiceArchivio)
                    End If
                    Exit Function
                End If

                'Esporta i dati
                totRecord = (elencoDitte.Count + elencoLavoratori.Count) * 10
                ' The maximum is ten times the number of selected companies and workers: 3
                ' companies and 5 workers give 80.
                MainMenu.ProgressBar_Attiva(totRecord, 1, False, "", False)

                ' Azioni post export
                If esportaDB.ImportaDati(archivioDB, _
                                         elencoDitte, _
                                         elencoLavoratori, _
                                         errImport) Then
                    ' On success the new archive is closed first; then option 0 deactivates the
                    ' exported records with Ri_Dis_Attiva_Elenchi("N", ...) and option 1 deletes
                    ' them with Elimina_Elenchi. A negative count only adds a warning, and the
                    ' export still counts as done.
                    esportaDB.ChiudiDB(True)
                    'imposta l'attivazione record dell'archivio corrente
                    If tipoModificaDati = 0 Then
                        'opzione disattivazione record
                        Dim recCount As Integer = archivioDB.Ri_Dis_Attiva_Elenchi("N", elencoDitte, elencoLavoratori)
                        If recCount < 0 Then errElenchi = "Disattivazione record non riuscita"
                    ElseIf tipoModificaDati = 1 Then
                        'opzione eliminazione record
                        Dim recCount As Integer = archivioDB.Elimina_Elenchi(elencoDitte, elencoLavoratori)
                        If recCount < 0 Then errElenchi = "Eliminazione record non riuscita"
                    End If
                    'Report esito operazione
                    Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2071, "Operazione terminata con successo"))
                    ' errImport is the count of rows ImportaDati skipped; it is reported after the
                    ' success message, not treated as failure.
                    If errImport <> 0 Then
                        errStr = systemDB.VociLingua(5177, "ATTENZIONE") & vbNewLine
                        errStr &= errImport.ToString & " " & systemDB.VociLingua(5583, "record non sono stati importati perchè irregolari")
                        Messaggio(TipoMsg.Exclamation, errStr)
                    End If
                    If errElenchi <> "" Then
                        errStr = systemDB.VociLingua(5177, "ATTENZIONE") & vbNewLine
                        errStr &= errElenchi
                        Messaggio(TipoMsg.Exclamation, errStr)
                    End If
                    interruzione = True
                Else
                    ' Failure path: the new archive is closed and removed the same way as after a
                    ' cancelled options dialog, and the function returns False.
                    esportaDB.ChiudiDB(True)
                    Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2074, "Errore. Impossibile portare a termine l'operazione."))
                    If nomeArchivioNew <> "" Then
                        My.Computer.FileSystem.DeleteFile(nomeArchivioNew)
                    Else
                        Dim returnApp As Integer = EliminaDB(esportaDB.TipoArchivio, esportaDB.IndiceConnessione, esportaDB.IndiceArchivio)
                    End If
                End If
            End If

            Return interruzione

        Catch ex As Exception
            ExceptionMessage(ex)
            Return interruzione
        Finally
            ' Turns the bar off on every exit, including the early Exit Function after a cancelled
            ' options dialog.
            MainMenu.ProgressBar_Disattiva()
        End Try

    End Function

    '''<summary>Esegue l'export di dati statistici in formato mdb con elementi selezionati dall'utente</summary>
    Friend Function EsportazioneStat(elencoLavoratori As List(Of Integer)) As Boolean

        ' Exports statistics for the given workers into a new .mdb copied from the Prt_ST.wsx
        ' template; the copy must open as kind mdb_ExpStat and carry exactly ST_ExpVersion.
        ' Returns True only when EsportaDatiStat succeeds; the copy is deleted after a cancelled
        ' options dialog or a failed export.
        Dim nuovaConn As New DataAccess.Database
        Dim ok As Boolean = False
        Dim totRecord As Integer
        Dim tipoProt As Boolean = True
        Dim tipoEsam As Boolean = False
        Dim tipoVisi As Boolean = False
        Dim dataInizio As DateTime = #1/1/1900#
        Dim dataFine As DateTime = #1/1/1900#
        Dim nuovoStat As Boolean = True

        Dim nomeArchivioNew As String = ""
        Dim nomeArchivioVuoto As String
        Dim inputStats As New InputDati

        Dim versione As Short = 0

        Try

            'Crea un archivio mdb vuoto come templato
            nomeArchivioNew = File_GetNewName(systemDB.VociLingua(1002, "Nuovo Archivio"), "mdb")
            If nomeArchivioNew = "" Then nuovoStat = False

            If nuovoStat Then
                nomeArchivioVuoto = My.Application.Info.DirectoryPath & "\Prt_ST.wsx"
                My.Computer.FileSystem.CopyFile(nomeArchivioVuoto, nomeArchivioNew, True)
                ' ApriFileAccess leaves the connection open, so each later exit calls
                ' nuovaConn.Chiudi before leaving.
                versione = ApriFileAccess(nuovaConn, nomeArchivioNew, "mdb_ExpStat")
                If versione <= 0 Then
                    'Apertura non riuscita
                    nuovaConn.Chiudi()
                    Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(19, "File non compatibile. Impossibile aprire"))
                    Exit Function
                End If
                'Controlla versione del database
                If versione <> ST_ExpVersion Then
                    nuovaConn.Chiudi()
                    Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(19, "File non compatibile. Impossibile aprire"))
                    Exit Function
                End If

                'Chiede le opzioni per la scelta dei record successivamente alla selezione dell'utente
                inputStats.tipoInput = "exportStat"
                inputStats.ShowDialog()
                If Not inputStats.inputAnnullato Then
                    ' gruppoFlag positions 0, 1 and 2 go to tipoProt, tipoEsam and tipoVisi in
                    ' that order, and the date interval comes from the same dialog.
                    tipoProt = inputStats.gruppoFlag(0)
                    tipoEsam = inputStats.gruppoFlag(1)
                    tipoVisi = inputStats.gruppoFlag(2)
                    dataInizio = inputStats.dataInizio
                    dataFine = inputStats.dataFine
                Else
                    inputStats.Dispose()
                    nuovaConn.Chiudi()
                    'Distrugge l'archivio
                    If nomeArchivioNew <> "" Then My.Computer.FileSystem.DeleteFile(nomeArchivioNew)
                    Exit Function
                End If
                inputStats.Dispose()

                'Esporta i dati
                totRecord = elencoLavoratori.Count * 10
                ' Progress maximum is ten per worker: 12 workers give 120.
                MainMenu.ProgressBar_Attiva(totRecord, 1, False, "", False)
                ok = archivioDB.EsportaDatiStat(nuovaConn, _
                                                elencoLavoratori, _
                                                tipoProt, _
                                                tipoEsam, _
                                                tipoVisi, _
                                                dataInizio, _
                                                dataFine)
                ' Closed before the result message, so the file is released before DeleteFile may
                ' run on failure.
                nuovaConn.Chiudi()

                'Report esito operazione
                If ok Then
                    Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2071, "Operazione terminata con successo"))
                Else
                    Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2074, "Errore. Impossibile portare a termine l'operazione."))
                    'Distrugge l'archivio vuoto creato solo se il processo ha dato errore
                    My.Computer.FileSystem.DeleteFile(nomeArchivioNew)
                End If

            End If

            ' A cancelled file prompt returns False with no message, because nuovoStat stays
            ' False.
            Return ok

        Catch ex As Exception
            ExceptionMessage(ex)
            nuovaConn.Chiudi()
            Return ok
        Finally
            MainMenu.ProgressBar_Disattiva()
        End Try

    End Function

    '''<summary>Esegue l'export di dati programmazione in formato mdb con elementi selezionati dall'utente</summary>
    Friend Function EsportazioneProgrammazione(elencoProg As List(Of Record_ProgrammazioneExp)) As Boolean

        ' Same flow as EsportazioneStat with the Prt_PRG.wsx template, kind mdb_ExpProgr and
        ' PRG_ExpVersion, but without an options dialog: every record in elencoProg is written by
        ' archivioDB.EsportaDatiProgr.
        Dim nuovaConn As New DataAccess.Database
        Dim ok As Boolean = False
        Dim totRecord As Integer
        Dim nuovoStat As Boolean = True
        Dim nomeArchivioNew As String = ""
        Dim nomeArchivioVuoto As String
        Dim versione As Short = 0

        Try

            'Crea un archivio mdb vuoto come templato
            nomeArchivioNew = File_GetNewName(systemDB.VociLingua(1002, "Nuovo Archivio"), "mdb")
            If nomeArchivioNew = "" Then nuovoStat = False

            If nuovoStat Then
                nomeArchivioVuoto = My.Application.Info.DirectoryPath & "\Prt_PRG.wsx"
                My.Computer.FileSystem.CopyFile(nomeArchivioVuoto, nomeArchivioNew, True)
                versione = ApriFileAccess(nuovaConn, nomeArchivioNew, "mdb_ExpProgr")
                If versione <= 0 Then
                    'Apertura non riuscita
                    nuovaConn.Chiudi()
                    Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(19, "File non compatibile. Impossibile aprire"))
                    Exit Function
                End If
                'Controlla versione del database
                If versione <> PRG_ExpVersion Then
                    nuovaConn.Chiudi()
                    Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(19, "File non compatibile. Impossibile aprire"))
                    Exit Function
                End If

                'Esporta i dati
                totRecord = elencoProg.Count * 10
                MainMenu.ProgressBar_Attiva(totRecord, 1, False, "", False)
                ' Progress maximum is ten per record; the copied file is deleted only when this
                ' call reports failure.
                ok = archivioDB.EsportaDatiProgr(nuovaConn, elencoProg)
                nuovaConn.Chiudi()


                'Report esito operazione
                If ok Then
                    Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2071, "Operazione terminata con successo"))
                Else
                    Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2074, "Errore. Impossibile portare a termine l'operazione."))
                    'Distrugge l'archivio vuoto creato solo se il processo ha dato errore
                    My.Computer.FileSystem.DeleteFile(nomeArchivioNew)
                End If

            End If

            Return ok

        Catch ex As Exception
            ExceptionMessage(ex)
            nuovaConn.Chiudi()
            Return ok
        Finally
            MainMenu.ProgressBar_Disattiva()
        End Try

    End Function


    'Funzioni per input dati =======================================================================================

    ''' <summary>Apre una dialog per la selezione di un anno</summary>
    Friend Function InputAnno(Optional flagFuturo As Boolean = False) As Integer

        ' Returns the year chosen in InputDati, or 0 on cancel or error; flagFuturo switches the
        ' dialog mode from "anno" to "annonext".
        Dim anno As Integer = 0
        Dim inputDati As New InputDati

        Try

            If flagFuturo Then
                inputDati.tipoInput = "annonext"
            Else
                inputDati.tipoInput = "anno"
            End If
            inputDati.ShowDialog()
            If Not inputDati.inputAnnullato Then anno = inputDati.anno
            inputDati.Dispose()
            Return anno

        Catch ex As Exception
            ExceptionMessage(ex)
            Return 0
        End Try

    End Function

    ''' <summary>Apre una dialog per la selezione di un anno e mese</summary>
    Friend Sub InputAnnoMese(ByRef anno As Integer, ByRef mese As Integer, Optional flagFuturo As Boolean = False)

        ' Results are staged in locals and written to both ByRef outputs together at the end, so a
        ' cancelled dialog sets anno and mese to 0 instead of keeping the caller's values.
        Dim annoLoc As Integer = 0
        Dim meseLoc As Integer = 0
        Dim inputDati As New InputDati

        Try

            If flagFuturo Then
                inputDati.tipoInput = "annomesenext"
            Else
                inputDati.tipoInput = "annomese"
            End If
            inputDati.ShowDialog()
            If Not inputDati.inputAnnullato Then
                annoLoc = inputDati.anno
                meseLoc = inputDati.mese
            End If
            inputDati.Dispose()
            anno = annoLoc
            mese = meseLoc

        Catch ex As Exception
            ExceptionMessage(ex)
            anno = 0
            mese = 0
        End Try

    End Sub

    ''' <summary>Apre una dialog per la selezione di una data di inizio e restituisce il valore</summary>
    Friend Function InputDataInizio(Optional diffData As Integer = 0) As DateTime

        ' Returns the chosen start date, or the sentinel date on cancel or error, which
        ' ApriLogModifiche tests; diffData is passed to the dialog unchanged.
        Dim dataInizio As DateTime = #1/1/1900#
        Dim inputDati As New InputDati

        Try

            inputDati.tipoInput = "dataInizio"
            inputDati.diffData = diffData
            inputDati.ShowDialog()
            If Not inputDati.inputAnnullato Then
                dataInizio = inputDati.dataInizio
            End If
            inputDati.Dispose()
            Return dataInizio

        Catch ex As Exception
            ExceptionMessage(ex)
            Return #1/1/1900#
        End Try

    End Function

    ''' <summary>Apre una dialog per la selezione di un intervallo di date e restituisce i valori</summary>
    Friend Sub InputIntervallo(ByRef data1 As DateTime, ByRef data2 As DateTime, Optional diffData As Integer = 0)

        ' Sets both ByRef dates directly; cancel and error both set them to the sentinel, which
        ' ApriPrestazioniEffettuate checks before opening its list.
        Dim inputDati As New InputDati

        Try

            inputDati.tipoInput = "intervallo"
            inputDati.diffData = diffData
            inputDati.ShowDialog()
            If Not inputDati.inputAnnullato Then
                data1 = inputDati.dataInizio
                data2 = inputDati.dataFine
            Else
                data1 = #1/1/1900#
                data2 = #1/1/1900#
            End If
            inputDati.Dispose()

        Catch ex As Exception
            ExceptionMessage(ex)
            data1 = #1/1/1900#
            data2 = #1/1/1900#
        End Try

    End Sub

    ''' <summary>Apre una dialog per la selezione dei periodi e delle categorie per documento Relazione e restituisce i valori</summary>
    Friend Sub InputRelazione(ByRef data1 As DateTime, ByRef data2 As DateTime, ByRef elencoCap() As Boolean)

        ' Fills the interval and the chapter flags for a report; on cancel or error elencoCap
        ' becomes Nothing, so callers must test it before indexing.
        Dim inputDati As New InputDati

        Try

            inputDati.tipoInput = "relazione"
            inputDati.ShowDialog()
            If Not inputDati.inputAnnullato Then
                data1 = inputDati.dataInizio
                data2 = inputDati.dataFine
                elencoCap = inputDati.gruppoFlag
            Else
                data1 = #1/1/1900#
                data2 = #1/1/1900#
                elencoCap = Nothing
            End If
            inputDati.Dispose()

        Catch ex As Exception
            ExceptionMessage(ex)
            data1 = #1/1/1900#
            data2 = #1/1/1900#
            elencoCap = Nothing
        End Try

    End Sub

    ''' <summary>Apre una dialog per la selezione dei rischi da selezionare per la stampa </summary>
    Friend Function InputElencoEsposti() As String

        ' Returns the risk selected in the dialog, or "" when cancelled or on error.
        Dim inputDati As New InputDati

        Try

            inputDati.tipoInput = "elencoEsposti"
            inputDati.ShowDialog()
            Dim rischio As String = ""
            If Not inputDati.inputAnnullato Then rischio = inputDati.rischio
            inputDati.Dispose()
            Return rischio

        Catch ex As Exception
            ExceptionMessage(ex)
            Return ""
        End Try

    End Function

    ''' <summary>Apre una dialog per la modifica della descrizione del semaforo riferito ad un lavoratore. Descrizione di al max 50 caratteri.</summary>
    Friend Sub InputEditSemaforo(ByVal codiceLav As Integer, ByVal numSemaforo As Integer)

        ' Returns nothing: any edit of the text for worker codiceLav and indicator number
        ' numSemaforo happens inside the InputDati dialog.
        Dim inputDati As New InputDati

        Try

            inputDati.tipoInput = "editSemaforo"
            inputDati.codice = codiceLav
            inputDati.subCodice = numSemaforo
            inputDati.ShowDialog()
            inputDati.Dispose()

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try

    End Sub

    '___________________________________________________________________________

    'Calcolo il BMI in base al peso (50kg) e l'altezza (1.71 o 171 cm)
    Friend Function calcolaBMI(ByVal peso As String, ByVal altezza As String) As String

        ' Returns the body mass index as text with two decimals, or "" when either input is not
        ' numeric or falls outside the accepted ranges: weight above 0 and at most 500, height
        ' after unit detection above 0 and below 3 metres.
        Dim resultStr As String = ""
        Dim peso_Num As Single = 0
        Dim altezza_Num As Single = 0
        Dim bmi As Single = 0

        Try

            'Controllo che peso e altezza siano accettabili. Se no esco
            'Peso
            If IsNumeric(peso) Then
                ' IsNumeric and CType both follow the current culture, so the accepted decimal
                ' separator is that of the running system's locale.
                peso_Num = CType(peso, Single)
            Else
                Return ""
            End If
            'Altezza
            If IsNumeric(altezza) Then
                altezza_Num = CType(altezza, Single)
            Else
                Return ""
            End If
            'Criterio validità
            If peso_Num <= 0 Or peso_Num > 500 Then Return ""
            'Se altezza > 10 allora sicuramente sono cm
            If altezza_Num > 10 Then altezza_Num = altezza_Num / 100
            ' Heights above 10 were taken as centimetres and divided by 100 (171 gives 1.71);
            ' values up to 10 count as metres, so 5 is kept as 5 and rejected here, while 2.5
            ' passes.
            If altezza_Num <= 0 Or altezza_Num >= 3 Then Return ""

            'Calcolo
            bmi = peso_Num / (altezza_Num * altezza_Num)
            ' Example: peso "70", altezza "175" gives 1.75 m and 70 / 3.0625 = 22.857...,
            ' formatted with two decimals in the current culture, such as "22.86" or "22,86".
            resultStr = FormatNumber(bmi, 2).ToString
            Return resultStr

        Catch ex As Exception
            ExceptionMessage(ex)
            Return ""
        End Try

    End Function

    '__________________________________________________________________________________________________________

    'Gestione FileWpr
    '_________________________________________________________________________________________________________

    Friend Function FileWpr_Leggi(ByRef elencoLib As List(Of Record_PR_Lib), ByRef elencoLink As List(Of Record_PR_Link)) As Integer

        ' Asks for a .wpr file and loads its library and link rows into the two ByRef lists.
        ' Returns 1 on success, 0 on cancel or an incompatible file, -1 on error with both lists
        ' emptied. The version must be exactly 100; below 100 an information message about the
        ' older format is shown instead of the generic incompatibility warning.
        Dim dbTemp As New DataAccess.Database
        Dim rst As DataAccess.cursore
        Dim dbOpen As Boolean = False
        Dim sqlStr As String
        Dim nomeArchivio As String = ""
        Dim testoMessaggio As String = ""
        Dim versione As Short = 0

        Try

            'Prepara l'array
            elencoLib.Clear()
            elencoLink.Clear()

            'Chiede all'utente il nome del file da importare
            nomeArchivio = File_GetName(systemDB.VociLingua(9999, "File da importare"), "wpr")
            If nomeArchivio = "" Then Return 0

            'Apre db
            versione = ApriFileAccess(dbTemp, nomeArchivio, "wpr")
            ' dbOpen is still False here, so the Finally would not close the connection; each
            ' version-check exit closes dbTemp itself.
            If versione <= 0 Then
                'Apertura non riuscita
                dbTemp.Chiudi()
                Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(19, "File non compatibile. Impossibile aprire"))
                Return 0
            ElseIf versione < 100 Then
                dbTemp.Chiudi()
                testoMessaggio = systemDB.VociLingua(9999, "Il file è nel formato di Sytebex 2.x.")
                Messaggio(TipoMsg.Info, testoMessaggio)
                Return 0
            ElseIf versione <> 100 Then
                'Controlla versione del database
                dbTemp.Chiudi()
                Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(19, "File non compatibile. Impossibile aprire"))
                Return 0
            End If
            ' Set only after all checks pass, which makes the Finally close the file on both
            ' success and error.
            dbOpen = True

            'Libreria
            sqlStr = "SELECT * FROM ExportPR_Lib"
            sqlStr &= " ORDER BY Codice"
            ' Library rows are read in Codice order, so elencoLib ends up sorted by code.
            rst = dbTemp.Query(sqlStr)
            Do While Not rst.Eof
                Dim libRecord As New Record_PR_Lib
                ' A row is kept only if Tipo and Codice are present and at least one of the five
                ' Descrizione columns is non-null; null description slots keep the value set by
                ' Reset(True).
                Dim actok As Boolean = True
                'azzera il record
                libRecord.Reset(True)
                'tipo
                If Not rst.Campi("Tipo").IsNull Then
                    libRecord.tipo = rst.Campi("Tipo").Valore.ToString
                Else
                    actok = False
                End If
                'codice
                If Not rst.Campi("Codice").IsNull Then
                    libRecord.codice = CType(rst.Campi("Codice").Valore, Integer)
                Else
                    actok = False
                End If
                'descrizione
                If actok Then
                    actok = False
                    ' Column Descrizione_n fills descrizione(n - 1): Descrizione_1 goes to index 0
                    ' and Descrizione_5 to index 4.
                    For colLingua As Integer = 1 To 5
                        If Not rst.Campi("Descrizione_" + colLingua.ToString).IsNull Then
                            libRecord.descrizione(colLingua - 1) = rst.Campi("Descrizione_" + colLingua.ToString).Valore.ToString
                            actok = True
                        End If
                    Next colLingua

                End If
                'accoda
                If actok Then elencoLib.Add(libRecord)
                'avanza
                MainMenu.ProgressBar_Incrementa()
                rst.MoveNext()
            Loop
            rst.Chiudi()

            'Legami
            sqlStr = "SELECT * FROM ExportPR_Link"
            sqlStr &= " ORDER BY Codice_1, Codice_2"
            rst = dbTemp.Query(sqlStr)
            ' Link rows come ordered by parent code and then child code; a row needs both codes,
            ' while Periodo is optional.
            Do While Not rst.Eof
                Dim linkRecord As New Record_PR_Link
                Dim actok As Boolean = True
                'azzera il record
                linkRecord.Reset(True)
                'codPadre
                If Not rst.Campi("Codice_1").IsNull Then
                    linkRecord.codicePadre = CType(rst.Campi("Codice_1").Valore, Integer)
                Else
                    actok = False
                End If
                'codFiglio
                If Not rst.Campi("Codice_2").IsNull Then
                    linkRecord.codiceFiglio = CType(rst.Campi("Codice_2").Valore, Integer)
                Else
                    actok = False
                End If
                'Periodo
                If Not rst.Campi("Periodo").IsNull Then
                    ' A null Periodo keeps the value set by Reset(True) and does not drop the row.
                    linkRecord.periodo = CType(rst.Campi("Periodo").Valore, Short)
                End If
                'accoda
                If actok Then elencoLink.Add(linkRecord)
                'avanza
                MainMenu.ProgressBar_Incrementa()
                rst.MoveNext()
            Loop
            rst.Chiudi()

            Return 1

        Catch ex As Exception
            ExceptionMessage(ex)
            elencoLib.Clear()
            elencoLink.Clear()
            Return -1
        Finally
            ' Closes only when dbOpen is True, that is after the version checks, covering both the
            ' normal return and the Catch.
            If dbOpen Then dbTemp.Chiudi()
        End Try

    End Function

    ''' <summary>
    ''' Writes the two lists into a new .wpr made by copying Prt_PR.wsx from the program folder, one
    ''' INSERT per record. Returns 1 on success, 0 when the file prompt is cancelled or the copy
    ''' will not open, -1 on the first failed insert or an exception; a -1 after the file was opened
    ''' makes the Finally close and delete it.
    ''' </summary>
    Friend Function FileWpr_Scrivi(elencoLib As List(Of Record_PR_Lib), elencoLink As List(Of Record_PR_Link)) As Integer

        Dim dbTemp As New DataAccess.Database
        Dim dbOpen As Boolean = False
        Dim sqlStr As String
        Dim nomeArchivioNew As String = ""
        Dim nomeArchivioVuoto As String
        Dim errExceed As Boolean = False


        Try

            'Crea un archivio wpr vuoto
            nomeArchivioNew = File_GetNewName(systemDB.VociLingua(1002, "Nuovo Archivio"), "wpr")
            ' An empty name means the prompt was cancelled, and nothing has been copied yet.
            If nomeArchivioNew = "" Then Return 0
            nomeArchivioVuoto = My.Application.Info.DirectoryPath & "\Prt_PR.wsx"
            My.Computer.FileSystem.CopyFile(nomeArchivioVuoto, nomeArchivioNew, True)

            'Apre db
            If ApriFileAccess(dbTemp, nomeArchivioNew, "wpr") < 0 Then
                'Apertura non riuscita
                Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(19, "File non compatibile. Impossibile aprire"))
                errExceed = True
                Return 0
            End If
            ' From here on the Finally owns closing the file, and deleting it when errExceed is
            ' set.
            dbOpen = True

            'Trasferisce librerie
            For Each libRecord As Record_PR_Lib In elencoLib
                'Crea la stringa SQL
                sqlStr = "INSERT INTO ExportPR_Lib VALUES ("
                'tipo
                If libRecord.tipo = "" Then
                    ' An empty tipo is written as SQL Null; otherwise the text is quoted after
                    ' TogliApici.
                    sqlStr &= "Null,"
                Else
                    sqlStr &= "'" & TogliApici(libRecord.tipo) & "',"
                End If
                'codice
                sqlStr &= libRecord.codice.ToString & ","
                'descrizione
                For colLingua As Integer = 0 To 3
                    ' The string "@@@@@", which the Reset(True) methods in this module use as the
                    ' unset value, is written as Null; any other description is quoted.
                    If libRecord.descrizione(colLingua) = "@@@@@" Then
                        sqlStr &= "Null,"
                    Else
                        ' The INSERT has no column list, so ExportPR_Lib must have exactly seven
                        ' columns in this order: tipo, codice, then the five descriptions, the
                        ' last of which closes the VALUES list.
                        sqlStr &= "'" & TogliApici(libRecord.descrizione(colLingua)) & "',"
                    End If
                Next colLingua
                If libRecord.descrizione(4) = "@@@@@" Then
                    sqlStr &= "Null)"
                Else
                    sqlStr &= "'" & TogliApici(libRecord.descrizione(4)) & "')"
                End If
                'esegue e controlla
                If dbTemp.EseguiComando(sqlStr) <= 0 Then
                    ' A result of 0 affected rows also counts as failure, so writing stops at the
                    ' first record that does not insert.
                    errExceed = True
                    Return -1
                End If
            Next libRecord

            'Trasferisce link
            For Each linkRecord As Record_PR_Link In elencoLink
                'Crea la stringa SQL
                sqlStr = "INSERT INTO ExportPR_Link VALUES ("
                'codPadre
                sqlStr &= linkRecord.codicePadre.ToString & ","
                'codFiglio
                sqlStr &= linkRecord.codiceFiglio.ToString & ","
                'Periodo
                sqlStr &= linkRecord.periodo.ToString & ")"
                'esegue e controlla
                If dbTemp.EseguiComando(sqlStr) <= 0 Then
                    ' Link rows insert three values by position: parent code, child code, period.
                    errExceed = True
                    Return -1
                End If
            Next linkRecord

            Return 1

        Catch ex As Exception
            ExceptionMessage(ex)
            errExceed = True
            Return -1
        Finally
            If dbOpen Then
                dbTemp.Chiudi()
                ' The partly written file is deleted only when a failure was flagged after the
                ' connection opened.
                If errExceed Then
                    My.Computer.FileSystem.DeleteFile(nomeArchivioNew)
                End If
            End If
        End Try

    End Function


    '''<summary>Contiene la testata di un elenco da stampare</summary>
    Public Structure Record_ElencoStampa_Tes

        ''' <summary>
        ''' Reset assigns new lists; since the struct's List fields are references, two copies of
        ''' one struct share the same lists until one of them is reset.
        ''' </summary>
        Sub Reset(Optional flagDefault As Boolean = False)
            Dim defStr As String = ""
            If flagDefault Then defStr = "@@@@@"
            tipo = ""
            ' numColonne defaults to 2 and tipo to "" whatever flagDefault is; only titolo takes
            ' "@@@@@" when flagDefault is True.
            numColonne = 2
            titolo = defStr
            righeTestata = New List(Of String)
            righeTestata.Clear()
            criteriSel = New List(Of String)
            criteriSel.Clear()
            pagineRighe = New List(Of FunzioniLoc.Record_ElencoStampa_Det)
            pagineRighe.Clear()
        End Sub

        Public tipo As String
        Public numColonne As Integer
        Public titolo As String
        Public righeTestata As List(Of String)
        Public criteriSel As List(Of String)
        Public pagineRighe As List(Of Record_ElencoStampa_Det)

    End Structure

    ''' <summary>
    ''' One page of a printed list: a heading plus rows, each row a string array of cells.
    ''' </summary>
    Public Structure Record_ElencoStampa_Det
        Public Sub Reset(Optional flagDefault As Boolean = False)
            Dim defStr As String = ""
            If flagDefault Then defStr = "@@@@@"
            intestazioneElenco = ""
            righeElenco = New List(Of String())
            righeElenco.Clear()
        End Sub

        Public intestazioneElenco As String
        Public righeElenco As List(Of String())
    End Structure

    '''<summary>Contiene la testata di una programmazione</summary>
    Public Structure Record_Programmazione_Tes

        ''' <summary>
        ''' Unlike Record_ElencoStampa_Tes, this and the following Reset methods default flagDefault
        ''' to True, so a bare Reset() fills text fields with "@@@@@".
        ''' </summary>
        Sub Reset(Optional flagDefault As Boolean = True)
            Dim defStr As String = ""
            If flagDefault Then defStr = "@@@@@"
            titolo = defStr
            elencoRighe = New List(Of Record_Programmazione_Det)
            elencoRighe.Clear()
        End Sub

        Public titolo As String
        Public elencoRighe As List(Of Record_Programmazione_Det)


    End Structure

    Public Structure Record_Programmazione_Det

        Sub Reset(Optional flagDefault As Boolean = True)
            Dim defStr As String = ""
            If flagDefault Then defStr = "@@@@@"
            numRiga = 0
            codDitta = 0
            dittaReparto = defStr
            asl = defStr
            note = defStr
            comuneProv = defStr
            codLav = 0
            sede = defStr
            nome = defStr
            sesso = defStr
            ' Date fields get the sentinel date and numbers 0 whatever flagDefault is; only the
            ' text fields depend on it.
            dataNasc = #1/1/1900#
            mansione = defStr
            accertamento = defStr
            dataLast = #1/1/1900#
            dataNext = #1/1/1900#
            periodo = 0
        End Sub

        Public numRiga As Integer
        Public codDitta As Integer
        Public dittaReparto As String
        Public asl As String
        Public note As String
        Public comuneProv As String
        Public codLav As Integer
        Public sede As String
        Public nome As String
        Public sesso As String
        Public dataNasc As DateTime
        Public mansione As String
        Public accertamento As String
        Public dataLast As DateTime
        Public dataNext As DateTime
        Public periodo As Integer

    End Structure

    Public Structure Record_Prestazione

        Sub Reset(Optional flagDefault As Boolean = True)
            Dim defStr As String = ""
            If flagDefault Then defStr = "@@@@@"
            classePrestazione = defStr
            codicePrestazione = 0
            subCodicePrestazione = 0
            codDitta = 0
            comparto = defStr
            area = defStr
            dittaReparto = defStr
            codLav = 0
            nome = defStr
            ' sesso and the three yes/no fields start at the fixed values "M" and "N" regardless
            ' of flagDefault.
            sesso = "M"
            n_data = #1/1/1900#
            mansione = defStr
            data = #1/1/1900#
            dataFine = #1/1/1900#
            tipo = defStr
            numAllegato = defStr
            prestExt = "N"
            nellaNorma = "N"
            compatibile = "N"
            mansTipoGiudizio = 0
            mansGiudizio = defStr
            mansLimitazioni = defStr
            mansPrescrizioni = defStr
            ' 100 category slots per array (indexes 0 to 99), each initialised to "N".
            mansLimitazioniCategorie = New String(99) {}
            mansPrescrizioniCategorie = New String(99) {}
            For i As Integer = 0 To 99
                mansLimitazioniCategorie(i) = "N"
                mansPrescrizioniCategorie(i) = "N"
            Next
            tariffa = 0
        End Sub

        Public classePrestazione As String
        Public codicePrestazione As Integer
        Public subCodicePrestazione As Integer
        Public codDitta As Integer
        Public comparto As String
        Public area As String
        Public dittaReparto As String
        Public codLav As Integer
        Public nome As String
        Public sesso As String
        Public n_data As DateTime
        Public mansione As String
        Public data As DateTime
        Public dataFine As DateTime
        Public tipo As String
        Public numAllegato As String
        Public prestExt As String
        Public nellaNorma As String
        Public compatibile As String
        Public mansTipoGiudizio As Short
        Public mansGiudizio As String
        Public mansLimitazioni As String
        Public mansPrescrizioni As String
        Public mansLimitazioniCategorie() As String
        Public mansPrescrizioniCategorie() As String
        'Dati di tariffa
        Public tariffa As Double

    End Structure

    '''<summary>Contiene un record dell'archivio di export della programmazione</summary>
    Public Structure Record_ProgrammazioneExp

        Sub Reset(Optional flagDefault As Boolean = True)
            Dim defStr As String = ""
            If flagDefault Then defStr = "@@@@@"
            numRiga = 0
            codLav = 0
            unitaLocale = defStr
            codClass = defStr
            sede = defStr
            nome = defStr
            cf = defStr
            sesso = defStr
            dataNascita = #1/1/1900#
            cittaNascita = defStr
            provNascita = defStr
            statoNascita = defStr
            mansione = defStr
            visitaDataLast = #1/1/1900#
            visitaPeriodo = 0
            visitaDataNext = #1/1/1900#
            giudizioDataLast = #1/1/1900#
            giudizio = defStr
            giudizioLimitazioni = defStr
            giudizioPrescrizioni = defStr
            giudizioNote = defStr
            ' Twelve exam slots (0 to 11) in three parallel arrays: esameTipo(i), esameDataLast(i)
            ' and esameDataNext(i) describe the same exam.
            esameTipo = New String(11) {}
            esameDataLast = New DateTime(11) {}
            esameDataNext = New DateTime(11) {}
            For i As Integer = 0 To 11
                esameTipo(i) = defStr
                esameDataLast(i) = #1/1/1900#
                esameDataNext(i) = #1/1/1900#
            Next
            ' categoria has three slots, indexes 0 to 2.
            categoria = New String(2) {}
            For i As Integer = 0 To 2
                categoria(i) = defStr
            Next
        End Sub

        Public numRiga As Integer
        Public codLav As Integer
        Public unitaLocale As String
        Public codClass As String
        Public sede As String
        Public nome As String
        Public cf As String
        Public sesso As String
        Public dataNascita As DateTime
        Public cittaNascita As String
        Public provNascita As String
        Public statoNascita As String
        Public mansione As String
        Public visitaDataLast As DateTime
        Public visitaPeriodo As Integer
        Public visitaDataNext As DateTime
        Public giudizioDataLast As DateTime
        Public giudizio As String
        Public giudizioLimitazioni As String
        Public giudizioPrescrizioni As String
        Public giudizioNote As String
        Public esameTipo() As String
        Public esameDataLast() As DateTime
        Public esameDataNext() As DateTime
        Public categoria() As String

    End Structure

    '''<summary>Contiene un record del log delle modifiche</summary>
    Public Structure Record_Log

        ''' <summary>
        ''' Text fields take "@@@@@" by default, codes start at 0 and dataMod at the sentinel date.
        ''' </summary>
        Sub Reset(Optional flagDefault As Boolean = True)
            Dim defStr As String = ""
            If flagDefault Then defStr = "@@@@@"
            tipoRecord = defStr
            codiceRecord = 0
            codDitta = 0
            dittaReparto = defStr
            codLav = 0
            nome = defStr
            tipo = defStr
            descrizione = defStr
            dataMod = #1/1/1900#
            userMod = defStr
        End Sub

        Public tipoRecord As String
        Public codiceRecord As Integer
        Public codDitta As Integer
        Public dittaReparto As String
        Public codLav As Integer
        Public nome As String
        Public tipo As String
        Public descrizione As String
        Public dataMod As DateTime
        Public userMod As String


    End Structure

    '''<summary>Contiene la testata di un documento da stampare</summary>
    Public Structure Record_Stampa_Tes

        Sub Reset(Optional flagDefault As Boolean = True)
            Dim defStr As String = ""
            If flagDefault Then defStr = "@@@@@"
            ID = 0
            titolo = defStr
            ' 25 text and 25 hour slots (indexes 0 to 24) and 10 docKey slots (0 to 9);
            ' NumKeyDOSP.Intestazione, value 6, is one of those docKey indexes.
            testo = New String(24) {}
            For i As Integer = 0 To 24 : testo(i) = defStr : Next
            commenti = defStr
            ore = New String(24) {}
            For i As Integer = 0 To 24 : ore(i) = defStr : Next
            docKey = New String(9) {}
            For i As Integer = 0 To 9 : docKey(i) = defStr : Next
            elencoRighe = New List(Of Record_Stampa_Det)
            elencoRighe.Clear()
        End Sub

        Public ID As Integer
        Public titolo As String
        Public testo() As String
        Public commenti As String
        Public ore() As String
        Public docKey() As String
        Public elencoRighe As List(Of Record_Stampa_Det)

    End Structure

    Public Structure Record_Stampa_Det

        Sub Reset(Optional flagDefault As Boolean = True)
            Dim defStr As String = ""
            If flagDefault Then defStr = "@@@@@"
            testataID = 0
            riga = 0
            gruppo = 0
            tipo = defStr
            tipo2 = defStr
            tipo3 = defStr
            descrizione = defStr
            ' Thirty hour slots per row (indexes 0 to 29), five more than the header's ore array.
            ore = New String(29) {}
            For i As Integer = 0 To 29 : ore(i) = defStr : Next
        End Sub

        Public testataID As Integer
        Public riga As Integer
        Public gruppo As Integer
        Public tipo As String
        Public tipo2 As String
        Public tipo3 As String
        Public descrizione As String
        Public ore() As String

    End Structure

    '''<summary>Contiene lo stato della barra di avanzamento</summary>
    Public Structure StatoProgressBar

        ''' <summary>
        ''' Reset describes an inactive bar: maximum 1000, step 1, value 0, no counter label and no
        ''' cancel button. Allegato3B takes one of these from ProgressBar_Get and hands it back to
        ''' ProgressBar_Set.
        ''' </summary>
        Public Sub Reset()
            progressBar_Attiva = False
            progressBar_MaxValue = 1000
            progressBar_StepValue = 1
            progressBar_ActValue = 0
            progressLabel_MostraContatore = False
            progressLabel_PrefissoContatore = ""
            progressButtonAnnulla_Visible = False
            progressButtonAnnulla_Clicked = False
        End Sub

        Public progressBar_Attiva As Boolean
        Public progressBar_MaxValue As Integer
        Public progressBar_StepValue As Integer
        Public progressBar_ActValue As Integer
        Public progressLabel_MostraContatore As Boolean
        Public progressLabel_PrefissoContatore As String
        Public progressButtonAnnulla_Visible As Boolean
        Public progressButtonAnnulla_Clicked As Boolean

    End Structure

    '''<summary>Contiene il protocollo sanitario di una mansione</summary>
    Public Structure ProtocolloMansione

        ''' <summary>
        ''' flagDefault has no default here, so callers must choose: True sets the 12 exams to
        ''' "@@@@@" and the periods to -99, False sets empty strings and 0. esami(i) and periodi(i)
        ''' are parallel.
        ''' </summary>
        Public Sub Reset(flagDefault As Boolean)
            Dim defStr As String = ""
            If flagDefault Then defStr = "@@@@@"
            codice = 0
            mansione = defStr
            esami = New String(11) {}
            periodi = New Short(11) {}
            For i As Integer = 0 To 11
                esami(i) = defStr
                If flagDefault Then
                    periodi(i) = -99
                Else
                    periodi(i) = 0
                End If
            Next
            elencoRischi = New List(Of String)
            elencoRischi.Clear()
        End Sub

        Public codice As Integer
        Public mansione As String
        Public esami() As String
        Public periodi() As Short
        Public elencoRischi As List(Of String)

    End Structure

    ' Criteri di selezione
    Enum TipoCriterioSel As Integer
        ''' <summary>
        ''' Values are grouped by hundreds, one block per name prefix: anagraf_ 101 to 103, anamLav_
        ''' 201 to 212, anamFis_ 301 to 308, anamPat_ 401 to 420, anamFam_ 501 to 505, invalid_ 601
        ''' to 606, vaccin_ 701 to 704, esami_ 801 to 808, visite_ 901 to 948, giudizi_ 1001 to
        ''' 1008. errore 0 is what ConvertTo_TipoCriterioSel returns on an exception.
        ''' </summary>
        errore = 0
        anagraf_sesso = 101
        anagraf_natoDa = 102
        anagraf_natoA = 103
        anamLav_soloLavAttSN = 201
        anamLav_ditta = 202
        anamLav_mansione = 203
        anamLav_dataInizioDa = 204
        anamLav_dataInizioA = 205
        anamLav_rischio_1 = 206
        anamLav_rischio_2 = 207
        anamLav_rischio_3 = 208
        anamLav_rischio_4 = 209
        anamLav_espostoCancerogeno = 210
        anamLav_espostoChimico = 211
        anamLav_rapportoLav = 212
        anamFis_scolarita = 301
        anamFis_servMil = 302
        anamFis_etaMenarcaDa = 303
        anamFis_etaMenarcaA = 304
        anamFis_cicloMestruale = 305
        anamFis_dismenorrea = 306
        anamFis_etaMenopausaDa = 307
        anamFis_etaMenopausaA = 308
        ''' <summary>
        ''' anamPat_ entries come in groups of four per slot, and slot n starts at 397 + 4n: slot 3
        ''' covers 409 to 412.
        ''' </summary>
        anamPat_patologia_1 = 401
        anamPat_etaInsorgenzaDa_1 = 402
        anamPat_etaInsorgenzaA_1 = 403
        anamPat_inAttoSN_1 = 404
        anamPat_patologia_2 = 405
        anamPat_etaInsorgenzaDa_2 = 406
        anamPat_etaInsorgenzaA_2 = 407
        anamPat_inAttoSN_2 = 408
        anamPat_patologia_3 = 409
        anamPat_etaInsorgenzaDa_3 = 410
        anamPat_etaInsorgenzaA_3 = 411
        anamPat_inAttoSN_3 = 412
        anamPat_patologia_4 = 413
        anamPat_etaInsorgenzaDa_4 = 414
        anamPat_etaInsorgenzaA_4 = 415
        anamPat_inAttoSN_4 = 416
        anamPat_patologia_5 = 417
        anamPat_etaInsorgenzaDa_5 = 418
        anamPat_etaInsorgenzaA_5 = 419
        anamPat_inAttoSN_5 = 420
        anamFam_patFamSN = 501
        anamFam_padreAffetto = 502
        anamFam_padreCausaDec = 503
        anamFam_madreAffetta = 504
        anamFam_madreCausaDec = 505
        invalid_ambito = 601
        invalid_tipoDanno = 602
        invalid_dataDa = 603
        invalid_dataA = 604
        invalid_domandaINAIL = 605
        invalid_gradoPerc = 606
        vaccin_tipoVaccinazione = 701
        vaccin_dose1Da = 702
        vaccin_dose1A = 703
        vaccin_risposta = 704
        esami_tipoEsame_1 = 801
        esami_nellaNorma_1 = 802
        esami_dataDa_1 = 803
        esami_dataA_1 = 804
        esami_tipoEsame_2 = 805
        esami_nellaNorma_2 = 806
        esami_dataDa_2 = 807
        esami_dataA_2 = 808
        ''' <summary>
        ''' The visite_ block skips 910, 911, 920 and 921, so those numbers convert to unnamed
        ''' values.
        ''' </summary>
        visite_soloUltimaSN = 901
        visite_tipo = 902
        visite_dataDa = 903
        visite_dataA = 904
        visite_tipoRischio = 905
        visite_sintomo_1 = 906
        visite_sintomo_2 = 907
        visite_sintomo_3 = 908
        visite_sintomo_4 = 909
        visite_pesoDa = 912
        visite_pesoA = 913
        visite_pressMinDa = 914
        visite_pressMinA = 915
        visite_pressMaxDa = 916
        visite_pressMaxA = 917
        visite_insonniaSN = 918
        visite_fumo = 919
        visite_conclusioni = 922
        visite_doseAccEspTot = 923
        visite_doseAccMani = 924
        visite_doseEffImp = 925
        ''' <summary>
        ''' visite_statoEQ_n equals 925 + n: _10 is 935 and _23 is 948.
        ''' </summary>
        visite_statoEQ_1 = 926
        visite_statoEQ_2 = 927
        visite_statoEQ_3 = 928
        visite_statoEQ_4 = 929
        visite_statoEQ_5 = 930
        visite_statoEQ_6 = 931
        visite_statoEQ_7 = 932
        visite_statoEQ_8 = 933
        visite_statoEQ_9 = 934
        visite_statoEQ_10 = 935
        visite_statoEQ_11 = 936
        visite_statoEQ_12 = 937
        visite_statoEQ_13 = 938
        visite_statoEQ_14 = 939
        visite_statoEQ_15 = 940
        visite_statoEQ_16 = 941
        visite_statoEQ_17 = 942
        visite_statoEQ_18 = 943
        visite_statoEQ_19 = 944
        visite_statoEQ_20 = 945
        visite_statoEQ_21 = 946
        visite_statoEQ_22 = 947
        visite_statoEQ_23 = 948
        giudizi_soloUltimoSN = 1001
        giudizi_dataDa = 1002
        giudizi_dataA = 1003
        giudizi_tipoRischio = 1004
        giudizi_giudizioMans = 1005
        giudizi_giudizioRI = 1006
        giudizi_consigliMans = 1007
        giudizi_consigliRI = 1008
    End Enum

End Module
