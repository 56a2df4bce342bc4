' Opens and closes the program's archive database and exposes the state of the open connection.
' ApriDb opens an Access file by trying each candidate password, or opens any other type through a
' stored connection string. It then reads the archive version, checks the archive record and its
' password, and upgrades older archives before recording the connection details. Each rejection
' after the connection opens calls ChiudiDB(True), which clears the fields ApriDb set and replaces
' _db with a new DataAccess.Database. The read-only properties return those fields, so they are
' meaningful only after a successful open.
Imports LR

Partial Public Class DbArchivio

#Region "Base"


    ''' <summary>
    ''' When flagCambiaParametri is True, a successful open also stores the last used folder,
    ''' connection, type, index and name in systemDB parameters so they can be reused later.
    ''' </summary>
    Public Sub ApriDb(ByVal tipoDb As DataAccess.Database.DbType, ByVal indiceConn As Integer, ByVal indiceArchivio As Integer, ByVal nome As String, Optional ByVal flagCambiaParametri As Boolean = False)
        Dim msg As String = ""
        Dim record As Record_Archivi = Nothing
        Dim flagAggiornato As Boolean = False
        Dim pwd As String = ""
        Dim nomeVisual As String = ""
        Dim nomeDescr As String = ""
        Dim parent As String = ""
        Dim stringaDB As String
        Dim sql As String
        Dim tmp As Object
        Dim val As String
        Dim fileList() As String
        Dim i As Integer
        Try

            Select Case tipoDb
                Case DataAccess.Database.DbType.MsAccess
                    ' Passwords are tried in list order and the loop stops at the first one that
                    ' opens. If none opens, _dbAperto stays False and the rest of the method is
                    ' skipped.
                    fileList = FunzioniLoc.SysFilePwd
                    For i = 0 To fileList.Count - 1
                        pwd = fileList(i)
                        stringaDB = "Provider=Microsoft.Jet.Oledb.4.0"
                        stringaDB += ";Data Source=" & nome
                        stringaDB &= ";Jet OLEDB:System database=Workgroup.mdb"
                        ' The password goes through FunzioniGen.Encrypt with "+", the same
                        ' transformation used later to check the password the user types.
                        stringaDB &= ";Jet OLEDB:Database Password=" & FunzioniGen.Encrypt(pwd, "+")
                        stringaDB &= ";Jet OLEDB:Database Locking Mode=1"
                        Me._dbAperto = _db.Apri(tipoDb, stringaDB, "")
                        If Me._dbAperto Then
                            Exit For
                        End If
                    Next
                Case Else
                    Dim stringaCol As New FunzioniLoc.Connessione
                    ' The connection is looked up by indiceConn, and a codice above zero counts as
                    ' found. Its display name later prefixes the archive name.
                    stringaCol = FunzioniLoc.systemDB.Table_Connessione_Get(indiceConn)
                    If stringaCol.codice > 0 Then
                        nomeVisual = stringaCol.nome
                        Me._dbAperto = _db.Apri(tipoDb, stringaCol.stringa, "")
                    End If
            End Select
            If Me._dbAperto Then
                _tipoArchivio = tipoDb
                ' The version is read from a_Parametri first. If that yields Nothing or DBNull, it
                ' falls back to Parametri 'VERSIONE', and if that is also empty the version
                ' becomes 0, which the check below rejects.
                sql = "SELECT Valore FROM a_Parametri WHERE Codice = 1"
                tmp = _db.QueryScalar(sql)
                If tmp Is DBNull.Value Or tmp Is Nothing Then
                    sql = "SELECT Valore FROM Parametri WHERE Codice = 'VERSIONE'"
                    tmp = _db.QueryScalar(sql)
                    If tmp Is DBNull.Value Or tmp Is Nothing Then
                        Me._versione = 0
                    Else
                        Me._versione = CShort(tmp)
                    End If
                Else
                    Me._versione = CShort(tmp)
                End If
                ' Accepted versions run from 100 to 119. For example, 25 gets the 2.x import
                ' message, 110 triggers the upgrade prompt, 119 opens directly and 120 is refused.
                If Me._versione > 119 Then
                    FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, FunzioniLoc.systemDB.VociLingua(10, "Versione dell'archivio non compatibile"))
                    Me.ChiudiDB(True)
                    Return
                End If
                If Me._versione < 100 Then
                    val = FunzioniLoc.systemDB.VociLingua(5551, "L'archivio è nel formato di Sytebex 2.x.")
                    val &= vbCrLf & FunzioniLoc.systemDB.VociLingua(5552, "Può essere importato in un nuovo archivio con l'apposita funzionalità.")
                    FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Info, val)
                    Me.ChiudiDB(True)
                    Return
                End If
                ' A record name of "@@@@@" is treated as a failure to read the archive record.
                record = Table_Archivi_Get(indiceArchivio, True)
                If record.nome = "@@@@@" Then
                    FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, FunzioniLoc.systemDB.VociLingua(5642, "Impossibile aprire l'archivio")) 'Impossibile aprire l'archivio
                    Me.ChiudiDB(True)
                    Return
                End If
                ' For Access the descriptive name is the file path passed in. For other types it
                ' is the record's name.
                If tipoDb = DataAccess.Database.DbType.MsAccess Then
                    nomeDescr = nome
                Else
                    nomeDescr = record.nome
                End If
                ' "@@@@@" or an empty value means no password. In that case _password keeps its
                ' current value, which ChiudiDB resets to empty.
                If record.password <> "@@@@@" And record.password <> "" Then Me._password = (record.password)
                If Me._password <> "" Then
                    If record.owner <> "@@@@@" And record.owner <> "" Then Me._pwdOwner = (record.owner)
                    ' The prompt is skipped when the owner matches the current user's CF.
                    If Me._pwdOwner = FunzioniLoc.actUser.CF Then
                        'nessuna richiesta di digitazione
                    Else
                        msg = FunzioniLoc.systemDB.VociLingua(9999, "Inserire la password dell'archivio")
                        ' The typed text is upper-cased before Encrypt, so it matches only a
                        ' stored value produced from upper-case text. Cancelling the box gives an
                        ' empty string, which then fails the comparison unless the stored value
                        ' equals Encrypt("").
                        msg = InputBox(msg, My.Application.Info.Title).ToUpper
                        If Me._password <> FunzioniGen.Encrypt(msg, "+") Then
                            FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, FunzioniLoc.systemDB.VociLingua(12, "Password errata"))
                            Me.ChiudiDB(True)
                            Return
                        End If
                    End If
                End If
                ' Versions 100 to 118 must be upgraded by AggiornaArchivio before use, and the
                ' user can decline. The progress bar is shown only for the duration of the
                ' upgrade.
                If Me._versione < 119 Then
                    msg = FunzioniLoc.systemDB.VociLingua(5411, "Per aprire l'archivio è necessario aggiornarlo ad una versione più recente.") 'Per aprire l'archivio è necessario aggiornarlo ad una versione più recente.
                    msg &= vbCrLf & FunzioniLoc.systemDB.VociLingua(5412, "L'operazione potrebbe richiedere alcuni minuti.")
                    msg &= vbCrLf & FunzioniLoc.systemDB.VociLingua(5413, "Vuoi proseguire comunque?") 'Vuoi proseguire comunque?
                    If FunzioniGen.Messaggio(FunzioniGen.TipoMsg.YesNo, msg) = MsgBoxResult.No Then
                        Me.ChiudiDB(True)
                        Return
                    End If
                    MainMenu.ProgressBar_Attiva(1000, 10, False, "", False)
                    flagAggiornato = AggiornaArchivio()
                    MainMenu.ProgressBar_Disattiva()
                    If Not flagAggiornato Then
                        FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, FunzioniLoc.systemDB.VociLingua(10, "Versione dell'archivio non compatibile"))
                        Me.ChiudiDB(True)
                        Return
                    End If
                End If
            End If

            ' Checked again because a failed Access or connection open reaches here with _dbAperto
            ' still False, and nothing should then be recorded.
            If Me._dbAperto Then
                Me._indiceConnessione = indiceConn
                Me._indiceArchivio = indiceArchivio
                If nomeVisual <> "" Then
                    ' In VB "\\" is two literal backslashes. For example, connection "Server1" and
                    ' record "Ditte" give "Server1\\Ditte".
                    Me._nomeArchivio = nomeVisual & "\\" & nomeDescr
                Else
                    Me._nomeArchivio = nomeDescr
                    If flagCambiaParametri Then
                        ' The last folder is saved only for file-based names. If the file no
                        ' longer exists, the stored folder is cleared.
                        If My.Computer.FileSystem.FileExists(nomeDescr) Then
                            parent = My.Computer.FileSystem.GetParentPath(nomeDescr)
                        Else
                            parent = ""
                        End If
                        FunzioniLoc.systemDB.Param(DbSistema.ParamType.LocUltimaCartella) = parent
                    End If
                End If
                If flagCambiaParametri Then
                    FunzioniLoc.systemDB.Param(DbSistema.ParamType.LocUltimoArchivioIndiceConn) = indiceConn.ToString
                    ' The connection type is stored as the integer value of the enum.
                    FunzioniLoc.systemDB.Param(DbSistema.ParamType.LocUltimoArchivioTipoConn) = CInt(tipoDb).ToString
                    FunzioniLoc.systemDB.Param(DbSistema.ParamType.LocUltimoArchivioIndice) = indiceArchivio.ToString
                    FunzioniLoc.systemDB.Param(DbSistema.ParamType.LocUltimoArchivioNome) = nomeDescr
                End If
                ' Runs only after a successful open.
                Me.ResettaDiscendentiDitta()
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
            Me.ChiudiDB(True)
            ' Forced to False even though ChiudiDB normally clears it, so a failed open never
            ' leaves the archive flagged as connected.
            Me._dbAperto = False
        End Try
    End Sub
    ''' <summary>
    ''' Does nothing when no archive is open. With flagSenzaDomanda False, ArchivioCorrenteCanClose
    ''' decides, and a False answer leaves every field unchanged.
    ''' </summary>
    Public Sub ChiudiDB(ByVal flagSenzaDomanda As Boolean)
        Dim flag As Boolean
        Try
            If Me._dbAperto Then
                If flagSenzaDomanda Then
                    flag = True
                Else
                    flag = FunzioniLoc.ArchivioCorrenteCanClose()
                End If
                If flag Then
                    Me._db.Chiudi()
                    Me._dbAperto = False
                    Me._indiceConnessione = 0
                    Me._indiceArchivio = 0
                    Me._nomeArchivio = ""
                    ' Assigning Nothing to the enum field gives its zero value.
                    Me._tipoArchivio = Nothing
                    Me._versione = 0
                    Me._password = ""
                    Me._pwdOwner = ""
                    Me._db = Nothing
                    ' A fresh DataAccess.Database is created so the next ApriDb has an object to open with.
                    Me._db = New DataAccess.Database
                End If
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
            ' On an exception only the flag is cleared, and the other fields may keep their
            ' values.
            Me._dbAperto = False
        End Try
    End Sub

    Public ReadOnly Property IsConnesso As Boolean
        Get
            Return Me._dbAperto
        End Get
    End Property
    Public ReadOnly Property NomeArchivio As String
        Get
            Return Me._nomeArchivio
        End Get
    End Property
    Public ReadOnly Property TipoArchivio As DataAccess.Database.DbType
        Get
            Return Me._tipoArchivio
        End Get
    End Property
    Public ReadOnly Property IndiceConnessione As Integer
        Get
            Return Me._indiceConnessione
        End Get
    End Property
    Public ReadOnly Property IndiceArchivio As Integer
        Get
            Return Me._indiceArchivio
        End Get
    End Property
    ''' <summary>
    ''' For Access names containing a folder, drops the folder and the last four characters, which
    ''' removes an extension such as ".mdb". For example, "C:\Dati\Ditta.mdb" has its last backslash
    ''' at 7 and a length of 17, giving Substring(8, 5) = "Ditta". A name too short for the
    ''' arithmetic raises an exception and the full name is returned.
    ''' </summary>
    Public ReadOnly Property NomeArchivioSenzaPath As String
        Get
            Dim res As String
            Dim pos As Integer
            Try
                If Me._tipoArchivio = DataAccess.Database.DbType.MsAccess Then
                    pos = Me._nomeArchivio.LastIndexOf("\")
                    ' A backslash at position 0 is treated the same as having no folder.
                    If pos > 0 Then
                        res = Me._nomeArchivio.Substring(pos + 1, Me._nomeArchivio.Length - (pos + 5))
                    Else
                        res = Me._nomeArchivio
                    End If
                Else
                    res = Me._nomeArchivio
                End If
            Catch ex As Exception
                FunzioniGen.ExceptionMessage(ex)
                res = Me._nomeArchivio
            End Try
            Return res
        End Get
    End Property

    ''' <summary>
    ''' Delegated to the current _db, so the value follows the database type that is open.
    ''' </summary>
    Public ReadOnly Property CarattereJolly As String
        Get
            Return _db.CarattereJolly
        End Get
    End Property
#End Region


End Class
