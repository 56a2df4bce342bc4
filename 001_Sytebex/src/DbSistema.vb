Namespace Global.GestioneDB

    '''<summary>
    ''' Database di sistema: il file locale Sistema.mdb nella cartella dell'applicazione (parametri
    ''' della postazione, connessioni, traduzioni, liste, tabelle di stampa) e, se è memorizzata la
    ''' connessione "RemSysDB", il DB di sistema remoto (catalogo Sytebex_Sys) per utenti, parametri
    ''' Sys e libreria dei profili di rischio. Senza DB remoto tutto sta nel file locale.
    '''</summary>
    Friend Class DbSistema

        Public Enum ParamType As Integer
            LocLingua = 101
            LocTest = 102
            LocTemaVisuale = 103
            LocUltimaCartella = 104
            LocUltimoArchivioTipo = 105
            ' Scritto da ApriDb e letto al login con l'altro nome: è lo stesso parametro.
            LocUltimoArchivioTipoConn = LocUltimoArchivioTipo
            LocUltimoArchivioIndiceConn = 106
            LocUltimoArchivioIndice = 107
            LocUltimoArchivioNome = 108
            LocCartellaAllegati = 109
            SysBloccaMenuCascata = 201
            SysBloccaTradContenuti = 202
            SysBloccaDataStampa = 203
            SysBloccaCertificatoNumPag = 204
            SysBloccaCertificatoProtocollo = 205
            SysBloccaCertificatoUltimiEsami = 206
            SysBloccaCertificatoDate = 207
            SysBloccaCertificatoProxScad = 208
            SysBloccaCertificatoFirmaLav = 209
            SysBloccaCertificatoResidenza = 210
            SysBloccaCertificatoRapportoLav = 211
            SysBloccaCartSanFirmaLav = 212
            SysContaLavLivelliInf = 213
            SysCartellaAllegati = 214
            SysEndPro = 215
            SysIdPc = 216
        End Enum

        Public Const NomeRemSysDB As String = "RemSysDB"
        Private Const primoCodiceSys As Integer = 200

        Private _dbLoc As New Database           ' Sistema.mdb locale
        Private _dbRem As Database = Nothing     ' DB di sistema remoto, se in uso
        Private _pwdLoc As String = ""
        Private _parametri As New Dictionary(Of Integer, String)
        Private _voci As New Dictionary(Of Integer, String)
        Private _vociElenco As New Dictionary(Of String, String)
        Private _maxElenco As New Dictionary(Of String, Integer)

        ' DB che contiene utenti, parametri Sys e libreria PR
        Private ReadOnly Property _dbSys As Database
            Get
                If _dbRem IsNot Nothing Then Return _dbRem
                Return _dbLoc
            End Get
        End Property

#Region "Apertura"

        '''<summary>
        ''' Apre Sistema.mdb (nella cartella dell'applicazione se nomeFile è vuoto), ne controlla la
        ''' versione, carica parametri e traduzioni e, se memorizzata, apre il DB di sistema remoto.
        '''</summary>
        Public Function Apri(Optional ByVal nomeFile As String = "") As Boolean
            Dim stringaConn As String
            Try
                Chiudi()
                If nomeFile = "" Then nomeFile = IO.Path.Combine(Sytebex.My.Application.Info.DirectoryPath, "Sistema.mdb")
                If Not IO.File.Exists(nomeFile) Then
                    Sytebex.FunzioniGen.Messaggio(Sytebex.FunzioniGen.TipoMsg.Critical, VociLingua(9999, "Database di sistema non trovato") & vbCrLf & nomeFile)
                    Return False
                End If
                For Each pwd As String In Sytebex.FunzioniLoc.SysLocPwd
                    _pwdLoc = Sytebex.FunzioniGen.Encrypt(pwd, "+")
                    stringaConn = "Provider=Microsoft.Jet.Oledb.4.0;Data Source=" + nomeFile
                    stringaConn += ";Jet OLEDB:System database=Workgroup.mdb"
                    stringaConn += ";Jet OLEDB:Database Password=" + _pwdLoc
                    stringaConn += ";Jet OLEDB:Database Locking Mode=1"
                    If _dbLoc.Apri(Database.DbType.MsAccess, stringaConn) Then Exit For
                Next
                If Not _dbLoc.IsConnesso Then Return False
                If LeggiVersione(_dbLoc, 1) <> Sytebex.FunzioniLoc.SysVersionLoc Then
                    Sytebex.FunzioniGen.Messaggio(Sytebex.FunzioniGen.TipoMsg.Critical, VociLingua(9999, "Versione del database di sistema non compatibile") & vbCrLf & nomeFile)
                    _dbLoc.Chiudi()
                    Return False
                End If
                ' Le stampe precedenti non servono più: le anteprime dell'ultima sessione sono chiuse
                _dbLoc.EseguiComando("DELETE FROM RigheGen")
                _dbLoc.EseguiComando("DELETE FROM TestataGen")

                ' DB di sistema remoto
                Dim conn As Sytebex.FunzioniLoc.Connessione = ConnessioneRemSysDB()
                If conn.codice > 0 Then
                    Dim errMsg As String = ""
                    Dim dbRem As New Database
                    If dbRem.Apri(conn.tipo, conn.stringa, errMsg) AndAlso LeggiVersione(dbRem, 2) = Sytebex.FunzioniLoc.SysVersionRem Then
                        _dbRem = dbRem
                    Else
                        dbRem.Chiudi()
                        Sytebex.FunzioniGen.Messaggio(Sytebex.FunzioniGen.TipoMsg.Exclamation, VociLingua(9999, "Database di sistema remoto non disponibile: si usa Sistema.mdb") & vbCrLf & errMsg)
                    End If
                End If

                CaricaParametri()
                CaricaVoci()
                Return True
            Catch ex As Exception
                Sytebex.FunzioniGen.ExceptionMessage(ex)
                Return False
            End Try
        End Function

        Public Sub Chiudi()
            If _dbRem IsNot Nothing Then _dbRem.Chiudi()
            _dbRem = Nothing
            _dbLoc.Chiudi()
        End Sub

        Private Function LeggiVersione(ByVal db As Database, ByVal codice As Integer) As Integer
            Dim v As Object = db.QueryScalar("SELECT Valore FROM Parametri WHERE Codice = @p0", codice)
            If v Is Nothing OrElse v Is DBNull.Value OrElse Not IsNumeric(v) Then Return 0
            Return CInt(v)
        End Function

        Public ReadOnly Property IsConnesso As Boolean
            Get
                Return _dbLoc.IsConnesso
            End Get
        End Property

        '''<summary>"RemSysDB" se il DB di sistema è il DBMS remoto, altrimenti il nome del file locale</summary>
        Public ReadOnly Property getRemDB_descr As String
            Get
                If _dbRem IsNot Nothing Then Return NomeRemSysDB
                Return "Sistema.mdb"
            End Get
        End Property

        '''<summary>Password con cui è stato aperto il Sistema.mdb locale</summary>
        Public ReadOnly Property getDbLocPwd As String
            Get
                Return _pwdLoc
            End Get
        End Property

        '''<summary>
        ''' Passa dal file locale al DBMS remoto o viceversa; ha effetto al riavvio.
        ''' Ritorna &gt;0 se salvato, 0 se annullato, &lt;0 in caso di errore.
        '''</summary>
        Public Function CambiaRemDB() As Integer
            Try
                Dim conn As Sytebex.FunzioniLoc.Connessione = ConnessioneRemSysDB()
                If conn.codice > 0 Then
                    ' remoto -> locale
                    If _dbLoc.EseguiComando("DELETE FROM Connessioni WHERE Nome = @p0", NomeRemSysDB) <= 0 Then Return -1
                    Return 1
                End If
                ' locale -> remoto
                Dim af As New Sytebex.ConnessioneEdit
                af.connessioneDbSistema = True
                af.ShowDialog()
                conn = af.resConnessione
                af.Dispose()
                If conn.tipo = Database.DbType.NoDb Then Return 0
                conn.nome = NomeRemSysDB
                Dim errMsg As String = ""
                Dim dbRem As New Database
                If Not dbRem.Apri(conn.tipo, conn.stringa, errMsg) Then
                    Sytebex.FunzioniGen.Messaggio(Sytebex.FunzioniGen.TipoMsg.Exclamation, errMsg)
                    Return -1
                End If
                Dim versione As Integer = LeggiVersione(dbRem, 2)
                If versione = 0 Then versione = CreaDbRemoto(dbRem)
                dbRem.Chiudi()
                If versione <> Sytebex.FunzioniLoc.SysVersionRem Then
                    Sytebex.FunzioniGen.Messaggio(Sytebex.FunzioniGen.TipoMsg.Exclamation, VociLingua(9999, "Versione del database di sistema non compatibile"))
                    Return -1
                End If
                Return Table_Connessione_Insert(conn)
            Catch ex As Exception
                Sytebex.FunzioniGen.ExceptionMessage(ex)
                Return -1
            End Try
        End Function

        ' Tabelle del DB di sistema remoto, con le colonne nell'ordine di Sistema.mdb. Il DB remoto è sempre
        ' SQL Server (l'unico tipo che ConnessioneEdit offre), quindi la DDL è quella di SQL Server di DbArchivio.
        Private Shared ReadOnly DdlRemoto As New Dictionary(Of String, String) From {
            {"Parametri", "CREATE TABLE [Parametri]( [Codice] [int] NOT NULL, [Valore] [nvarchar](255) NULL," &
                " CONSTRAINT [Parametri$PrimaryKey] PRIMARY KEY ([Codice] ASC) )"},
            {"Utenti", "CREATE TABLE [Utenti]( [UserID] [nvarchar](50) NOT NULL, [Pwd] [nvarchar](50) NULL," &
                " [Cognome] [nvarchar](50) NULL, [Nome] [nvarchar](50) NULL, [CF] [nvarchar](16) NULL," &
                " [Timbro1] [nvarchar](255) NULL, [Timbro2] [nvarchar](255) NULL, [Tipo] [int] NULL," &
                " [MustChangePwd] [int] NULL, [Attivo] [nvarchar](1) NULL," &
                " CONSTRAINT [Utenti$PrimaryKey] PRIMARY KEY ([UserID] ASC) )"},
            {"PR_Lib", "CREATE TABLE [PR_Lib]( [Codice] [int] NOT NULL, [Tipo] [nvarchar](1) NULL," &
                " [Descrizione_1] [nvarchar](255) NULL, [Descrizione_2] [nvarchar](255) NULL, [Descrizione_3] [nvarchar](255) NULL," &
                " [Descrizione_4] [nvarchar](255) NULL, [Descrizione_5] [nvarchar](255) NULL," &
                " CONSTRAINT [PR_Lib$PrimaryKey] PRIMARY KEY ([Codice] ASC) )"},
            {"PR_Link", "CREATE TABLE [PR_Link]( [Codice_1] [int] NOT NULL, [Codice_2] [int] NOT NULL, [Periodo] [int] NULL," &
                " CONSTRAINT [PR_Link$PrimaryKey] PRIMARY KEY ([Codice_1] ASC, [Codice_2] ASC) )"}}

        ' Crea in un DB remoto vuoto le tabelle di sistema e vi copia i dati di Sistema.mdb
        Private Function CreaDbRemoto(ByVal dbRem As Database) As Integer
            dbRem.TransBegin(False)
            For Each tabella As String In DdlRemoto.Keys
                ' Su SQL Server una DDL riuscita dà -1 come un errore: una tabella mancante fa fallire gli INSERT
                dbRem.EseguiComando(DdlRemoto(tabella))
                Dim dt As DataTable = _dbLoc.GetDataTable("SELECT * FROM " & tabella)
                For Each riga As DataRow In dt.Rows
                    If tabella = "Parametri" AndAlso CInt(riga(0)) < primoCodiceSys Then Continue For
                    If dbRem.EseguiComando("INSERT INTO " & tabella & " VALUES (" & Segnaposti(dt.Columns.Count) & ")", riga.ItemArray) <= 0 Then
                        dbRem.TransRollBack()
                        Return 0
                    End If
                Next
            Next
            dbRem.EseguiComando("INSERT INTO Parametri VALUES (2, @p0)", Sytebex.FunzioniLoc.SysVersionRem.ToString)
            dbRem.TransCommit()
            Return LeggiVersione(dbRem, 2)
        End Function

#End Region

#Region "Parametri"

        Private Sub CaricaParametri()
            _parametri.Clear()
            LeggiParametri(_dbLoc)
            If _dbRem IsNot Nothing Then LeggiParametri(_dbRem)
        End Sub

        Private Sub LeggiParametri(ByVal db As Database)
            Dim cur As cursore = db.Query("SELECT Codice, Valore FROM Parametri")
            If cur Is Nothing Then Return
            While Not cur.Eof
                Dim codice As Integer = CInt(cur("Codice").Valore)
                ' I parametri Sys del file locale valgono solo se non c'è il DB remoto
                If codice > 2 AndAlso (db Is _dbSys OrElse codice < primoCodiceSys) Then _parametri(codice) = Testo(cur, "Valore")
                cur.MoveNext()
            End While
            cur.Chiudi()
        End Sub

        '''<summary>Valore di un parametro: "" se non impostato ("1" per la lingua, "N" per i flag S/N)</summary>
        Default Public Property Item(ByVal tipo As ParamType) As String
            Get
                Dim valore As String = ""
                If _parametri.TryGetValue(tipo, valore) AndAlso valore <> "" Then Return valore
                Select Case tipo
                    Case ParamType.LocLingua
                        Return "1"
                    Case ParamType.LocTest, ParamType.SysBloccaMenuCascata To ParamType.SysContaLavLivelliInf
                        Return "N"
                End Select
                Return ""
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then value = ""
                Dim db As Database = If(tipo < primoCodiceSys, _dbLoc, _dbSys)
                If db.EseguiComando("UPDATE Parametri SET Valore = @p0 WHERE Codice = @p1", value, CInt(tipo)) <= 0 Then
                    db.EseguiComando("INSERT INTO Parametri (Codice, Valore) VALUES (@p0, @p1)", CInt(tipo), value)
                End If
                _parametri(tipo) = value
            End Set
        End Property

        '''<summary>Traduzione (come VociLingua), per i chiamanti che usano la proprietà predefinita</summary>
        Default Public ReadOnly Property Item(ByVal id As Integer, ByVal testo As String) As String
            Get
                Return VociLingua(id, testo)
            End Get
        End Property

        Public Property Param(ByVal tipo As ParamType) As String
            Get
                Return Item(tipo)
            End Get
            Set(ByVal value As String)
                Item(tipo) = value
            End Set
        End Property

        Public ReadOnly Property Parametro(ByVal tipo As ParamType) As String
            Get
                Return Item(tipo)
            End Get
        End Property

        '''<summary>Riscrive i parametri Sys nel DB di sistema (all'uscita dell'amministratore)</summary>
        Public Sub AdminSaveParam()
            For Each codice As Integer In _parametri.Keys.ToList
                If codice >= primoCodiceSys Then Item(CType(codice, ParamType)) = _parametri(codice)
            Next
        End Sub

        '''<summary>Cartella iniziale per gli allegati: quella della postazione, poi quella di sistema, poi Documenti</summary>
        Public ReadOnly Property DefaultCartellaAllegati As String
            Get
                For Each tipo As ParamType In {ParamType.LocCartellaAllegati, ParamType.SysCartellaAllegati}
                    If Item(tipo) <> "" AndAlso IO.Directory.Exists(Item(tipo)) Then Return Item(tipo)
                Next
                Return Sytebex.FunzioniGen.CartellaDocumenti()
            End Get
        End Property

#End Region

#Region "Lingue"

        '''<summary>Lingua corrente, 1..5 (Italiano, Inglese, Francese, Tedesco, Spagnolo)</summary>
        Public Property LinguaCorrenteIndice As Short
            Get
                Dim v As String = Item(ParamType.LocLingua)
                If IsNumeric(v) AndAlso CInt(v) >= 1 AndAlso CInt(v) <= 5 Then Return CShort(v)
                Return 1
            End Get
            Set(ByVal value As Short)
                If value < 1 Or value > 5 Then value = 1
                Item(ParamType.LocLingua) = value.ToString
                CaricaVoci()
            End Set
        End Property

        ' Lingua dei contenuti (liste e testi lunghi): la prima se la traduzione è bloccata
        Private ReadOnly Property LinguaContenuti As Short
            Get
                If Item(ParamType.SysBloccaTradContenuti) = "S" Then Return 1
                Return LinguaCorrenteIndice
            End Get
        End Property

        Private Sub CaricaVoci()
            _voci = LeggiVoci(LinguaCorrenteIndice)
            _vociElenco.Clear()
            _maxElenco.Clear()
            Dim cur As cursore = _dbLoc.Query("SELECT Elenco, Indice, Lingua_1, Lingua_" & LinguaContenuti.ToString & " AS Testo FROM VociLinguaElenco")
            If cur Is Nothing Then Return
            While Not cur.Eof
                Dim elenco As String = Testo(cur, "Elenco").ToUpper
                Dim indice As Integer = CInt(cur("Indice").Valore)
                ' Senza testo nella lingua scelta vale quello della prima lingua
                _vociElenco(elenco & "|" & indice.ToString) = If(Testo(cur, "Testo") = "", Testo(cur, "Lingua_1"), Testo(cur, "Testo"))
                If Not _maxElenco.ContainsKey(elenco) OrElse _maxElenco(elenco) < indice Then _maxElenco(elenco) = indice
                cur.MoveNext()
            End While
            cur.Chiudi()
        End Sub

        Private Function LeggiVoci(ByVal lingua As Short) As Dictionary(Of Integer, String)
            Dim voci As New Dictionary(Of Integer, String)
            Dim cur As cursore = _dbLoc.Query("SELECT Codice, Lingua_" & lingua.ToString & " AS Testo FROM VociLingua")
            If cur Is Nothing Then Return voci
            While Not cur.Eof
                voci(CInt(cur("Codice").Valore)) = Testo(cur, "Testo")
                cur.MoveNext()
            End While
            cur.Chiudi()
            Return voci
        End Function

        '''<summary>Testo id nella lingua corrente; testo se id è 9999 o la traduzione manca</summary>
        Public Function VociLingua(ByVal id As Integer, ByVal testo As String) As String
            Dim valore As String = ""
            If id <> 9999 AndAlso _voci.TryGetValue(id, valore) AndAlso valore <> "" Then Return valore
            Return testo
        End Function

        Public Function VociLingua(ByVal lingua As Short, ByVal id As Integer, ByVal testo As String) As String
            If lingua = LinguaCorrenteIndice Or lingua < 1 Or lingua > 5 Then Return VociLingua(id, testo)
            Dim valore As String = ""
            If id <> 9999 AndAlso LeggiVoci(lingua).TryGetValue(id, valore) AndAlso valore <> "" Then Return valore
            Return testo
        End Function

        Public Function get_VociLingua(ByVal id As Integer, ByVal testo As String) As String
            Return VociLingua(id, testo)
        End Function

        '''<summary>Voce indice della lista elenco; con indice -1 l'indice più alto della lista ("0" se vuota)</summary>
        Public Function VociLinguaElenco(ByVal elenco As String, ByVal indice As Integer) As String
            Dim valore As String = ""
            If indice = -1 Then
                If _maxElenco.ContainsKey(elenco.ToUpper) Then Return _maxElenco(elenco.ToUpper).ToString
                Return "0"
            End If
            If _vociElenco.TryGetValue(elenco.ToUpper & "|" & indice.ToString, valore) Then Return valore
            Return ""
        End Function

        Public Function VociLinguaElenco(ByVal lingua As Short, ByVal elenco As String, ByVal indice As Integer) As String
            If lingua = LinguaContenuti Or indice = -1 Or lingua < 1 Or lingua > 5 Then Return VociLinguaElenco(elenco, indice)
            Dim valore As String = ValoreTesto(_dbLoc, "SELECT Lingua_" & lingua.ToString & " FROM VociLinguaElenco WHERE Elenco = @p0 AND Indice = @p1", elenco, indice)
            If valore <> "" Then Return valore
            Return ValoreTesto(_dbLoc, "SELECT Lingua_1 FROM VociLinguaElenco WHERE Elenco = @p0 AND Indice = @p1", elenco, indice)
        End Function

        Public Function get_VociLinguaElenco(ByVal elenco As String, ByVal indice As Integer) As String
            Return VociLinguaElenco(elenco, indice)
        End Function

        '''<summary>Testo lungo nella lingua corrente, "" se manca</summary>
        Public Function VociTestoLungo(ByVal codice As String) As String
            Return ValoreTesto(_dbLoc, "SELECT Lingua_" & LinguaContenuti.ToString & " FROM VociTestoLungo WHERE Codice = @p0", codice)
        End Function

#End Region

#Region "Utenti"

        Private Function LeggiUtente(ByVal cur As cursore) As Sytebex.FunzioniLoc.Utente
            Dim u As New Sytebex.FunzioniLoc.Utente
            u.Reset()
            u.UserID = Testo(cur, "UserID")
            u.Cognome = Testo(cur, "Cognome")
            u.Nome = Testo(cur, "Nome")
            u.CF = Testo(cur, "CF")
            u.Timbro1 = Testo(cur, "Timbro1")
            u.Timbro2 = Testo(cur, "Timbro2")
            u.Tipo = CShort(If(cur("Tipo").IsNull, 0, cur("Tipo").Valore))
            u.MustChangePwd = Not cur("MustChangePwd").IsNull AndAlso CInt(cur("MustChangePwd").Valore) <> 0
            Return u
        End Function

        '''<summary>Dati dell'utente con login userID; record vuoto se non esiste</summary>
        Public Function Table_Utenti_Get(ByVal userID As String) As Sytebex.FunzioniLoc.Utente
            Dim u As New Sytebex.FunzioniLoc.Utente
            u.Reset()
            Try
                Dim cur As cursore = _dbSys.Query("SELECT * FROM Utenti WHERE UserID = @p0", userID)
                If cur Is Nothing Then Return u
                If Not cur.Eof Then u = LeggiUtente(cur)
                cur.Chiudi()
            Catch ex As Exception
                Sytebex.FunzioniGen.ExceptionMessage(ex)
            End Try
            Return u
        End Function

        '''<summary>
        ''' Controlla login e password. Ritorna 1 e i dati in utente (IsLoggato; IsAdmin per il tipo 0,
        ''' l'amministratore) se corretti, 0 se utente o password sono errati, -1 se l'utente è disattivato.
        '''</summary>
        Public Function UserLogin(ByVal userID As String, ByVal pwd As String, ByRef utente As Sytebex.FunzioniLoc.Utente) As Integer
            Dim cur As cursore = _dbSys.Query("SELECT * FROM Utenti WHERE UserID = @p0", userID.Trim)
            If cur Is Nothing Then Return 0
            Try
                If cur.Eof Then Return 0
                If Testo(cur, "Pwd").Trim <> Sytebex.FunzioniGen.Encrypt(pwd, "+").Trim Then Return 0
                If Testo(cur, "Attivo") <> "S" Then Return -1
                utente = LeggiUtente(cur)
                utente.IsLoggato = True
                utente.IsAdmin = utente.Tipo = 0
                Return 1
            Finally
                cur.Chiudi()
            End Try
        End Function

        '''<summary>Imposta la password dell'utente e lo attiva; mustChange obbliga a cambiarla al prossimo accesso</summary>
        Public Function UserSetPwd(ByVal userID As String, ByVal pwd As String, ByVal mustChange As Boolean) As Integer
            Return _dbSys.EseguiComando("UPDATE Utenti SET Pwd = @p0, MustChangePwd = @p1, Attivo = 'S' WHERE UserID = @p2", Sytebex.FunzioniGen.Encrypt(pwd, "+"), If(mustChange, 1, 0), userID)
        End Function

        '''<summary>Nuovo utente, disattivato finché non gli si assegna una password. Ritorna &gt;0 se inserito</summary>
        Public Function UserInsert(ByVal utente As Sytebex.FunzioniLoc.Utente) As Integer
            Try
                Dim n As Object = _dbSys.QueryScalar("SELECT COUNT(*) FROM Utenti WHERE UserID = @p0 OR CF = @p1", utente.UserID, utente.CF)
                If n Is Nothing Then Return -1
                If CInt(n) > 0 Then
                    Sytebex.FunzioniGen.Messaggio(Sytebex.FunzioniGen.TipoMsg.Exclamation, VociLingua(9999, "Login o codice fiscale già presenti"))
                    Return 0
                End If
                Return _dbSys.EseguiComando("INSERT INTO Utenti (UserID, Pwd, Cognome, Nome, CF, Timbro1, Timbro2, Tipo, MustChangePwd, Attivo) VALUES (@p0, '', @p1, @p2, @p3, @p4, @p5, @p6, 1, 'N')",
                                                utente.UserID, utente.Cognome, utente.Nome, utente.CF, utente.Timbro1, utente.Timbro2, utente.Tipo)
            Catch ex As Exception
                Sytebex.FunzioniGen.ExceptionMessage(ex)
                Return -1
            End Try
        End Function

        '''<summary>Aggiorna i dati anagrafici (non la password); l'amministratore resta di tipo 0</summary>
        Public Function UserUpdate(ByVal utente As Sytebex.FunzioniLoc.Utente) As Integer
            Return _dbSys.EseguiComando("UPDATE Utenti SET Cognome = @p0, Nome = @p1, CF = @p2, Timbro1 = @p3, Timbro2 = @p4, Tipo = CASE WHEN Tipo = 0 THEN 0 ELSE @p5 END WHERE UserID = @p6",
                                            utente.Cognome, utente.Nome, utente.CF, utente.Timbro1, utente.Timbro2, utente.Tipo, utente.UserID)
        End Function

        '''<summary>"Cognome Nome" dell'utente con codice fiscale cf, "" se non esiste</summary>
        Public Function GetUserName(ByVal cf As String) As String
            Dim cur As cursore = _dbSys.Query("SELECT Cognome, Nome FROM Utenti WHERE CF = @p0 AND CF <> ''", If(cf, ""))
            If cur Is Nothing Then Return ""
            Dim nome As String = ""
            If Not cur.Eof Then nome = (Testo(cur, "Cognome") & " " & Testo(cur, "Nome")).Trim
            cur.Chiudi()
            Return nome
        End Function

        '''<summary>Le due righe del timbro del medico con codice fiscale cf ({"", ""} se non esiste)</summary>
        Public Function GetTimbroMedico(ByVal cf As String) As String()
            Dim timbro() As String = {"", ""}
            Dim cur As cursore = _dbSys.Query("SELECT Timbro1, Timbro2 FROM Utenti WHERE CF = @p0 AND CF <> ''", If(cf, ""))
            If cur Is Nothing Then Return timbro
            If Not cur.Eof Then
                timbro(0) = Testo(cur, "Timbro1")
                timbro(1) = Testo(cur, "Timbro2")
            End If
            cur.Chiudi()
            For i As Integer = 0 To 1
                If timbro(i) = "@@@@@" Then timbro(i) = ""
            Next
            Return timbro
        End Function

#End Region

#Region "Connessioni"

        Private Function LeggiConnessione(ByVal qry As String, ParamArray ByVal valori() As Object) As Sytebex.FunzioniLoc.Connessione
            Dim conn As New Sytebex.FunzioniLoc.Connessione
            conn.reset()
            Dim cur As cursore = _dbLoc.Query(qry, valori)
            If cur Is Nothing Then Return conn
            If Not cur.Eof Then
                conn.codice = CInt(cur("Codice").Valore)
                conn.nome = Testo(cur, "Nome")
                conn.tipo = CType(CInt(If(cur("Tipo").IsNull, 0, cur("Tipo").Valore)), Database.DbType)
                conn.stringa = Testo(cur, "Stringa")
            End If
            cur.Chiudi()
            Return conn
        End Function

        Private Function ConnessioneRemSysDB() As Sytebex.FunzioniLoc.Connessione
            Return LeggiConnessione("SELECT * FROM Connessioni WHERE Nome = @p0", NomeRemSysDB)
        End Function

        '''<summary>Connessione memorizzata; codice 0 se non esiste</summary>
        Public Function Table_Connessione_Get(ByVal codice As Integer) As Sytebex.FunzioniLoc.Connessione
            Return LeggiConnessione("SELECT * FROM Connessioni WHERE Codice = @p0", codice)
        End Function

        '''<summary>Memorizza una connessione e ritorna il suo nuovo codice (&lt;=0 in caso di errore)</summary>
        Public Function Table_Connessione_Insert(ByVal conn As Sytebex.FunzioniLoc.Connessione) As Integer
            If _dbLoc.EseguiComando("INSERT INTO Connessioni (Nome, Tipo, Stringa) VALUES (@p0, @p1, @p2)", conn.nome, CInt(conn.tipo), conn.stringa) <= 0 Then Return -1
            Dim codice As Object = _dbLoc.QueryScalar("SELECT MAX(Codice) FROM Connessioni")
            If codice Is Nothing OrElse codice Is DBNull.Value Then Return -1
            Return CInt(codice)
        End Function

        Public Function Table_Connessione_Delete(ByVal codice As Integer) As Integer
            Return _dbLoc.EseguiComando("DELETE FROM Connessioni WHERE Codice = @p0", codice)
        End Function

#End Region

#Region "Strumenti"

        ' Testo di un campo, "" se Null
        Private Shared Function Testo(ByVal cur As cursore, ByVal campo As String) As String
            If cur(campo).IsNull Then Return ""
            Return cur(campo).Valore.ToString
        End Function

        ' Primo campo della prima riga come testo, "" se manca o è Null
        Private Shared Function ValoreTesto(ByVal db As Database, ByVal qry As String, ParamArray ByVal valori() As Object) As String
            Dim v As Object = db.QueryScalar(qry, valori)
            If v Is Nothing OrElse v Is DBNull.Value Then Return ""
            Return v.ToString
        End Function

        ' "@@@@@" (valore non impostato) diventa Null
        Private Shared Function NullSeDefault(ByVal s As String) As Object
            If s Is Nothing OrElse s = "@@@@@" Then Return Nothing
            Return s
        End Function

#End Region

    End Class

End Namespace
