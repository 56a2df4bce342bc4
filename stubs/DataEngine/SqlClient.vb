' Stand-in (stubs/DataEngine) for System.Data.SqlClient (SQL Server), with only what Database.vb
' uses. "Data Source=<server>;Initial Catalog=<catalog>" is the SQLite file <folder>/<server>/<catalog>.db,
' where <folder> is the environment variable SYTEBEX_SQLSERVER_DIR, or else Sytebex/SqlServer in
' the user's application data. No server is ever contacted; user and password are ignored. A new
' catalog file starts as a copy of <catalog>.db next to the program when there is one, else empty.
Namespace SqlClient

  Public Class SqlConnection
    Inherits ConnessioneSqlite

    Protected Overrides Function FileDati() As String
      Dim server As String = Voce("Data Source")
      If server = "" Then Throw New InvalidOperationException("The server was not found or was not accessible.")
      Dim cartella As String = Environment.GetEnvironmentVariable("SYTEBEX_SQLSERVER_DIR")
      If String.IsNullOrEmpty(cartella) Then cartella = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Sytebex", "SqlServer")
      cartella = Path.Combine(cartella, NomeSicuro(server))
      Directory.CreateDirectory(cartella)
      Dim catalogo As String = NomeSicuro(Voce("Initial Catalog")) & ".db"
      Dim modello As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, catalogo)
      Dim nomeFile As String = Path.Combine(cartella, catalogo)
      If Not File.Exists(nomeFile) AndAlso File.Exists(modello) Then File.Copy(modello, nomeFile)
      Return nomeFile
    End Function

    ''' <summary>
    ''' Nome utilizzabile come nome di file (es. SERVER\ISTANZA -> SERVER_ISTANZA)
    ''' </summary>
    Private Shared Function NomeSicuro(nome As String) As String
      For Each c As Char In "\/:*?""<>|"
        nome = nome.Replace(c, "_"c)
      Next
      If nome.Trim("."c) = "" Then nome = "_" & nome
      Return nome
    End Function

    Function BeginTransaction() As SqlTransaction
      Return New SqlTransaction(_conn.BeginTransaction)
    End Function

    Function CreateCommand() As SqlCommand
      Return New SqlCommand(Me)
    End Function

  End Class

  Public Class SqlCommand
    Inherits ComandoSqlite

    Friend Sub New(conn As SqlConnection)
      MyBase.New(conn)
    End Sub

    Function ExecuteReader() As SqlDataReader
      Return New SqlDataReader(Me)
    End Function

  End Class

  Public Class SqlTransaction
    Inherits TransazioneSqlite

    Friend Sub New(trans As SqliteTransaction)
      MyBase.New(trans)
    End Sub

  End Class

  Public Class SqlDataReader
    Inherits LettoreSqlite

    Friend Sub New(cmd As SqlCommand)
      MyBase.New(cmd)
    End Sub

  End Class

  Public Class SqlDataAdapter
    Inherits AdattatoreSqlite

    Sub New(sql As String, conn As SqlConnection)
      MyBase.New(New SqlCommand(conn) With {.CommandText = sql})
    End Sub

    Sub New(selectCommand As SqlCommand)
      MyBase.New(selectCommand)
    End Sub

  End Class

End Namespace
