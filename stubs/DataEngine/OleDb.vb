' Stand-in (stubs/DataEngine) for System.Data.OleDb with the Jet OLE DB provider, with only what
' Database.vb uses. The Access file named by "Data Source=" in the Jet connection string is an
' SQLite file (password, workgroup and locking mode are ignored); it must exist, as for Jet.
Namespace OleDb

  Public Class OleDbConnection
    Inherits ConnessioneSqlite

    Protected Overrides Function FileDati() As String
      Dim nomeFile As String = Voce("Data Source").Replace("\"c, Path.DirectorySeparatorChar)
      If nomeFile = "" OrElse Not File.Exists(nomeFile) Then Throw New FileNotFoundException("Could not find file '" & nomeFile & "'.", nomeFile)
      Return nomeFile
    End Function

    Function BeginTransaction() As OleDbTransaction
      Return New OleDbTransaction(_conn.BeginTransaction)
    End Function

    Function CreateCommand() As OleDbCommand
      Return New OleDbCommand(Me)
    End Function

  End Class

  Public Class OleDbCommand
    Inherits ComandoSqlite

    Friend Sub New(conn As OleDbConnection)
      MyBase.New(conn)
    End Sub

    Function ExecuteReader() As OleDbDataReader
      Return New OleDbDataReader(Me)
    End Function

  End Class

  Public Class OleDbTransaction
    Inherits TransazioneSqlite

    Friend Sub New(trans As SqliteTransaction)
      MyBase.New(trans)
    End Sub

  End Class

  Public Class OleDbDataReader
    Inherits LettoreSqlite

    Friend Sub New(cmd As OleDbCommand)
      MyBase.New(cmd)
    End Sub

  End Class

  Public Class OleDbDataAdapter
    Inherits AdattatoreSqlite

    Sub New(sql As String, conn As OleDbConnection)
      MyBase.New(New OleDbCommand(conn) With {.CommandText = sql})
    End Sub

    Sub New(selectCommand As OleDbCommand)
      MyBase.New(selectCommand)
    End Sub

  End Class

End Namespace
