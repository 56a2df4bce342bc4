' Stand-in (stubs/DataEngine) for the database engines behind Database.vb: the common part of the
' replacement for the Jet OLE DB provider (System.Data.OleDb, see OleDb.vb) and for SQL Server
' (System.Data.SqlClient, see SqlClient.vb). Every connection is an SQLite file opened through
' Mono.Data.Sqlite; the SQL the program emits is translated to SQLite by Dialetto.

''' <summary>
''' Connessione a un file SQLite
''' </summary>
Public MustInherit Class ConnessioneSqlite

  Friend _conn As SqliteConnection

  Property ConnectionString As String = ""

  ReadOnly Property State As ConnectionState
    Get
      If _conn Is Nothing Then Return ConnectionState.Closed
      Return _conn.State
    End Get
  End Property

  ''' <summary>
  ''' File SQLite indicato dalla stringa di connessione
  ''' </summary>
  Protected MustOverride Function FileDati() As String

  Sub Open()
    If State = ConnectionState.Open Then Throw New InvalidOperationException("The connection is already open.")
    Dim nomeFile As String = FileDati()
    Dim conn As New SqliteConnection(New SqliteConnectionStringBuilder With {.DataSource = nomeFile}.ConnectionString)
    ' un file che non è un database SQLite non si apre ("file is not a database")
    conn.Open()
    _conn = conn
  End Sub

  Sub Close()
    Dim conn As SqliteConnection = _conn
    _conn = Nothing
    If conn IsNot Nothing Then conn.Dispose()
  End Sub

  ''' <summary>
  ''' Valore di una voce della stringa di connessione ("" se manca)
  ''' </summary>
  Protected Function Voce(nome As String) As String
    For Each parte As String In ConnectionString.Split(";"c)
      Dim i As Integer = parte.IndexOf("="c)
      If i > 0 AndAlso String.Equals(parte.Substring(0, i).Trim, nome, StringComparison.OrdinalIgnoreCase) Then Return parte.Substring(i + 1).Trim
    Next
    Return ""
  End Function

End Class

''' <summary>
''' Comando SQL su una connessione SQLite
''' </summary>
Public MustInherit Class ComandoSqlite

  Private _conn As ConnessioneSqlite

  Protected Sub New(conn As ConnessioneSqlite)
    _conn = conn
  End Sub

  Property CommandType As CommandType = CommandType.Text
  Property CommandText As String = ""
  ReadOnly Property Parameters As New ParametriSqlite
  Property Transaction As TransazioneSqlite

  Friend Function Prepara(sql As String) As SqliteCommand
    Dim cmd As SqliteCommand = _conn._conn.CreateCommand
    cmd.CommandText = sql
    If Transaction IsNot Nothing Then cmd.Transaction = Transaction._trans
    For Each p As KeyValuePair(Of String, Object) In Parameters._elenco
      cmd.Parameters.Add(New SqliteParameter(p.Key, p.Value))
    Next
    Return cmd
  End Function

  Function ExecuteNonQuery() As Integer
    Dim n As Integer = 0
    For Each sql As String In Dialetto.Istruzioni(Dialetto.Traduci(CommandText))
      Using cmd As SqliteCommand = Prepara(sql)
        n = cmd.ExecuteNonQuery
      End Using
    Next
    Return n
  End Function

  Function ExecuteScalar() As Object
    Using cmd As SqliteCommand = Prepara(Dialetto.Traduci(CommandText))
      Return cmd.ExecuteScalar
    End Using
  End Function

End Class

''' <summary>
''' Parametri di un comando (@p0, @p1, ...)
''' </summary>
Public Class ParametriSqlite

  Friend ReadOnly _elenco As New List(Of KeyValuePair(Of String, Object))

  Sub Clear()
    _elenco.Clear()
  End Sub

  Sub AddWithValue(name As String, value As Object)
    _elenco.Add(New KeyValuePair(Of String, Object)(name, value))
  End Sub

End Class

''' <summary>
''' Transazione su una connessione SQLite
''' </summary>
Public MustInherit Class TransazioneSqlite

  Friend _trans As SqliteTransaction

  Protected Sub New(trans As SqliteTransaction)
    _trans = trans
  End Sub

  Sub Commit()
    _trans.Commit()
  End Sub

  Sub Rollback()
    _trans.Rollback()
  End Sub

End Class

''' <summary>
''' Lettore in avanti del risultato di una query (i membri che usa cursore)
''' </summary>
Public MustInherit Class LettoreSqlite

  Private _cmd As SqliteCommand
  Private _rd As SqliteDataReader

  Protected Sub New(comando As ComandoSqlite)
    _cmd = comando.Prepara(Dialetto.Traduci(comando.CommandText))
    _rd = _cmd.ExecuteReader
  End Sub

  Function Read() As Boolean
    Return _rd.Read
  End Function

  ReadOnly Property IsClosed As Boolean
    Get
      Return _rd.IsClosed
    End Get
  End Property

  Sub Close()
    _rd.Close()
    _cmd.Dispose()
  End Sub

  ''' <summary>
  ''' Indice della colonna, senza distinzione tra maiuscole e minuscole
  ''' </summary>
  Function GetOrdinal(name As String) As Integer
    For i As Integer = 0 To _rd.FieldCount - 1
      If String.Equals(_rd.GetName(i), name, StringComparison.OrdinalIgnoreCase) Then Return i
    Next
    Throw New IndexOutOfRangeException(name)
  End Function

  Function IsDBNull(i As Integer) As Boolean
    Return _rd.IsDBNull(i)
  End Function

  Function GetValue(i As Integer) As Object
    Return _rd.GetValue(i)
  End Function

End Class

''' <summary>
''' Riempie un DataSet con il risultato di una query
''' </summary>
Public MustInherit Class AdattatoreSqlite

  Private _comando As ComandoSqlite

  Protected Sub New(comando As ComandoSqlite)
    _comando = comando
  End Sub

  ReadOnly Property SelectCommand As ComandoSqlite
    Get
      Return _comando
    End Get
  End Property

  Function Fill(ds As DataSet) As Integer
    Dim n As Integer
    Using da As New SqliteDataAdapter(_comando.Prepara(Dialetto.Traduci(_comando.CommandText)))
      n = da.Fill(ds)
    End Using
    ' Gli interi di SQLite (Int64) diventano Int32, i codici Integer del programma: così le liste
    ' legate ai codici trovano il valore che i form impostano (SelectedValue = codice)
    Dim tabelle As New List(Of DataTable)
    For Each t As DataTable In ds.Tables
      Dim t32 As DataTable = t.Clone
      For Each c As DataColumn In t32.Columns
        If c.DataType Is GetType(Long) Then c.DataType = GetType(Integer)
      Next
      For Each r As DataRow In t.Rows
        t32.LoadDataRow(r.ItemArray, True)
      Next
      tabelle.Add(t32)
    Next
    ds.Tables.Clear()
    For Each t As DataTable In tabelle
      ds.Tables.Add(t)
    Next
    Return n
  End Function

End Class

''' <summary>
''' Traduzione in SQLite del dialetto Jet / SQL Server che il programma produce
''' </summary>
Friend Module Dialetto

  ' Stringhe '...' e nomi [...] restano come sono; fuori da essi: #MM/DD/YYYY# (Jet) e
  ' CONVERT(DATETIME, '...', 102) (SQL Server) diventano la data ISO come testo, Now e GETDATE()
  ' la data e ora locale.
  Private ReadOnly _elementi As New Regex(
    "'(?:[^']|'')*'|\[[^\]]*\]" &
    "|#(?<m>\d{1,2})/(?<g>\d{1,2})/(?<a>\d{4})#" &
    "|\bCONVERT\s*\(\s*DATETIME\s*,\s*(?<s>'[^']*')\s*,\s*102\s*\)" &
    "|\bGETDATE\s*\(\s*\)|\bNow\b", RegexOptions.IgnoreCase)

  Function Traduci(sql As String) As String
    Return _elementi.Replace(sql,
      Function(m As Match) As String
        If m.Groups("a").Success Then Return "'" & m.Groups("a").Value & "-" & m.Groups("m").Value.PadLeft(2, "0"c) & "-" & m.Groups("g").Value.PadLeft(2, "0"c) & "'"
        If m.Groups("s").Success Then Return m.Groups("s").Value
        If m.Value.StartsWith("'") OrElse m.Value.StartsWith("[") Then Return m.Value
        Return "datetime('now','localtime')"
      End Function)
  End Function

  Private ReadOnly _alterColumn As New Regex("^\s*ALTER\s+TABLE\s+\S+\s+ALTER\s+COLUMN\b", RegexOptions.IgnoreCase)
  Private ReadOnly _add As New Regex("^\s*ALTER\s+TABLE\s+(?<t>\S+)\s+ADD\s+(?:COLUMN\s+)?(?<c>.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)

  ''' <summary>
  ''' Istruzioni SQLite per un comando: ALTER COLUMN non c'è (SQLite non fissa il tipo, nessuna
  ''' istruzione), ADD di più colonne diventa un ADD COLUMN per colonna
  ''' </summary>
  Function Istruzioni(sql As String) As List(Of String)
    Dim elenco As New List(Of String)
    If _alterColumn.IsMatch(sql) Then Return elenco
    Dim m As Match = _add.Match(sql)
    If Not m.Success Then
      elenco.Add(sql)
      Return elenco
    End If
    Dim livello As Integer = 0, inizio As Integer = 0, colonne As String = m.Groups("c").Value
    For i As Integer = 0 To colonne.Length
      If i = colonne.Length OrElse (colonne(i) = ","c AndAlso livello = 0) Then
        elenco.Add("ALTER TABLE " & m.Groups("t").Value & " ADD COLUMN " & colonne.Substring(inizio, i - inizio).Trim)
        inizio = i + 1
      ElseIf colonne(i) = "("c Then
        livello += 1
      ElseIf colonne(i) = ")"c Then
        livello -= 1
      End If
    Next
    Return elenco
  End Function

End Module
