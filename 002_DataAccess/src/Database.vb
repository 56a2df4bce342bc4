''' <summary>
''' Classe di gestione database
''' </summary>
Public Class Database

  ''' <summary>
  ''' Tipo di database
  ''' </summary>
  Enum DbType
    NoDb
    MsAccess
    SqlServer
    MySql
    Oracle
  End Enum

  Private _tipoDB As DbType = DbType.NoDb
  ''' <summary>
  ''' Tipo di database
  ''' </summary>
  ReadOnly Property TipoDB As DbType
    Get
      Return _tipoDB
    End Get
  End Property

  ''' <summary>
  ''' Carattere jolly per clausole LIKE
  ''' </summary>
  ReadOnly Property CarattereJolly As String
    Get
      Select Case _tipoDB
        Case DbType.MsAccess
          Return "%"
        Case DbType.SqlServer, DbType.Oracle
          Return "%"
        Case Else
          Return "*"
      End Select
    End Get
  End Property

  ''' <summary>
  ''' Funzione per ottenere la data corrente
  ''' </summary>
  ReadOnly Property FunzioneGetData As String
    Get
      Select Case _tipoDB
        Case DbType.MsAccess
          Return "Now"
        Case DbType.SqlServer, DbType.Oracle
          Return "GETDATE()"
        Case Else
          Return "Now"
      End Select
    End Get
  End Property

  Private _stringaConnessione As String = ""
  ''' <summary>
  ''' Stringa di connessione al database
  ''' </summary>
  Property StringaConnessione As String
    Get
      Return _stringaConnessione
    End Get
    Set(value As String)
      _stringaConnessione = value
    End Set
  End Property

  ''' <summary>
  ''' Indica se il database è connesso
  ''' </summary>
  ReadOnly Property IsConnesso As Boolean
    Get
      ' Only Access and SQL Server can ever be connected. For MySql, Oracle and NoDb every command
      ' and query returns -1 or Nothing.
      Select Case _tipoDB
        Case DbType.MsAccess
          Return _oleDbConn.State = ConnectionState.Open
        Case DbType.SqlServer
          Return _sqlDbConn.State = ConnectionState.Open
        Case Else
          Return False
      End Select
    End Get
  End Property

  ''' <summary>
  ''' Apre la connessione al database
  ''' </summary>
  ''' <param name="tipoDB">Tipo di database</param>
  ''' <param name="stringaConnessione">Stringa di connessione</param>
  ''' <param name="errMsg">Messaggio di errore</param>
  Function Apri(tipoDB As DbType, stringaConnessione As String, Optional ByRef errMsg As String = "") As Boolean
    Try
      ' Apri never reopens or switches an already open connection: it returns False and keeps the
      ' current type, string and state.
      If IsConnesso Then
        Return False
      End If
      Select Case tipoDB
        Case DbType.MsAccess
          ' Type and string are stored before Open, so after a failed Open the parameterless Apri
          ' can retry with the same values.
          _tipoDB = tipoDB
          _stringaConnessione = stringaConnessione
          ' The connection object is reused across Apri and Chiudi. Its ConnectionString can only
          ' be changed while it is closed, which the IsConnesso check above guarantees.
          _oleDbConn.ConnectionString = _stringaConnessione
          _oleDbConn.Open()
          Return IsConnesso
        Case DbType.SqlServer
          _tipoDB = tipoDB
          _stringaConnessione = stringaConnessione
          _sqlDbConn.ConnectionString = _stringaConnessione
          _sqlDbConn.Open()
          Return IsConnesso
        Case Else
          Return False
      End Select
    Catch ex As Exception
      errMsg = ex.Message
      ' On failure errMsg receives the exception text, and the return value reflects whatever
      ' state the connection is left in.
      Return IsConnesso
    End Try
  End Function

  ''' <summary>
  ''' Apre la connessione al database
  ''' </summary>
  Function Apri() As Boolean
    ' This overload works only after an earlier Apri has set a type and a string, and it reports
    ' no error message.
    If _tipoDB = DbType.NoDb Or _stringaConnessione = "" Then Return False
    Return Apri(_tipoDB, _stringaConnessione)
  End Function

  ''' <summary>
  ''' Chiude la connessione al database
  ''' </summary>
  Sub Chiudi()
    If IsConnesso Then
      Try
        Select Case _tipoDB
          Case DbType.MsAccess
            _oleDbConn.Close()
          Case DbType.SqlServer
            _sqlDbConn.Close()
        End Select
      Catch ex As Exception

      End Try
      _transazioneAperta = False
      _oleDbTrans = Nothing
      _sqlDbTrans = Nothing
    End If
  End Sub

  Dim _oleDbConn As New OleDb.OleDbConnection
  Dim _oleDbTrans As OleDb.OleDbTransaction
  Dim _sqlDbConn As New SqlClient.SqlConnection
  Dim _sqlDbTrans As SqlClient.SqlTransaction

  Dim _transazioneAperta As Boolean = False

  ''' <summary>
  ''' Inizia la transazione
  ''' </summary>
  Sub TransBegin(Optional flagOmetti As Boolean = False)
    If IsConnesso Then
      Try
        Select Case _tipoDB
          Case DbType.MsAccess
            ' flagOmetti skips the transaction only on Access. On SQL Server a transaction always
            ' starts.
            If Not flagOmetti Then
              _oleDbTrans = _oleDbConn.BeginTransaction
              ' While this flag is False, commands run without a transaction and TransCommit and
              ' TransRollBack do nothing.
              _transazioneAperta = True
            End If
          Case DbType.SqlServer
            _sqlDbTrans = _sqlDbConn.BeginTransaction
            _transazioneAperta = True
        End Select
      Catch ex As Exception

      End Try
    End If
  End Sub

  ''' <summary>
  ''' Termina la transazione confermando
  ''' </summary>
  Sub TransCommit()
    ' If Commit throws, the error goes to the caller with the flag still True and the transaction
    ' object kept, so that the caller's TransRollBack ends it.
    If IsConnesso And _transazioneAperta Then
      Try
        Select Case _tipoDB
          Case DbType.MsAccess
            _oleDbTrans.Commit()
            _transazioneAperta = False
            _oleDbTrans = Nothing
          Case DbType.SqlServer
            _sqlDbTrans.Commit()
            _transazioneAperta = False
            _sqlDbTrans = Nothing
        End Select
      Catch ex As Exception
        Throw
      End Try
    End If
  End Sub

  ''' <summary>
  ''' Termina la transazione annullando
  ''' </summary>
  Sub TransRollBack()
    If IsConnesso And _transazioneAperta Then
      Try
        Select Case _tipoDB
          Case DbType.MsAccess
            _oleDbTrans.Rollback()
            _transazioneAperta = False
            _oleDbTrans = Nothing
          Case DbType.SqlServer
            _sqlDbTrans.Rollback()
            _transazioneAperta = False
            _sqlDbTrans = Nothing
        End Select
      Catch ex As Exception
        ' A transaction that cannot be rolled back is already over (e.g. after a failed commit): it
        ' is dropped, so that later commands do not run in it.
        _transazioneAperta = False
        _oleDbTrans = Nothing
        _sqlDbTrans = Nothing
      End Try
    End If
  End Sub

  ''' <summary>
  ''' Esegue un comando (Insert, Update, Delete)
  ''' </summary>
  ''' <param name="qry">Comando da eseguire</param>
  ''' <returns>Numero di righe elaborate (&lt;0 in caso di errore)</returns>
  Function EseguiComando(qry As String) As Integer
    ' -1 means either not connected or an exception. Zero affected rows returns 0.
    Dim righeElaborate As Integer = 0
    If Not IsConnesso Then Return -1
    Try
      Select Case _tipoDB
        Case DbType.MsAccess
          Dim cmd As OleDb.OleDbCommand = _oleDbConn.CreateCommand
          cmd.CommandType = CommandType.Text
          cmd.CommandText = qry
          cmd.Parameters.Clear()
          ' While a local transaction is pending on the connection, ADO.NET rejects commands that
          ' do not carry it.
          If _transazioneAperta Then cmd.Transaction = _oleDbTrans
          righeElaborate = cmd.ExecuteNonQuery
          Return righeElaborate
        Case DbType.SqlServer
          Dim cmd As SqlClient.SqlCommand = _sqlDbConn.CreateCommand
          cmd.CommandType = CommandType.Text
          cmd.CommandText = qry
          cmd.Parameters.Clear()
          If _transazioneAperta Then cmd.Transaction = _sqlDbTrans
          righeElaborate = cmd.ExecuteNonQuery
          Return righeElaborate
      End Select
    Catch ex As Exception
      Return -1
    End Try
    Return -1
  End Function

  ''' <summary>
  ''' Richiede un valore scalare
  ''' </summary>
  ''' <param name="qry">Query da eseguire</param>
  ''' <returns>Valore scalare</returns>
  Function QueryScalar(qry As String) As Object
    ' Nothing means not connected, an error, or a query with no rows. A NULL column value comes
    ' back as DBNull.
    If Not IsConnesso Then Return Nothing
    Try
      Select Case _tipoDB
        Case DbType.MsAccess
          Dim cmd As OleDb.OleDbCommand = _oleDbConn.CreateCommand
          cmd.CommandType = CommandType.Text
          cmd.CommandText = qry
          cmd.Parameters.Clear()
          If _transazioneAperta Then cmd.Transaction = _oleDbTrans
          Dim s As Object = cmd.ExecuteScalar
          Return s
        Case DbType.SqlServer
          Dim cmd As SqlClient.SqlCommand = _sqlDbConn.CreateCommand
          cmd.CommandType = CommandType.Text
          cmd.CommandText = qry
          cmd.Parameters.Clear()
          If _transazioneAperta Then cmd.Transaction = _sqlDbTrans
          Dim s As Object = cmd.ExecuteScalar
          Return s
      End Select
    Catch ex As Exception
      Return Nothing
    End Try
    Return Nothing
  End Function

  ''' <summary>
  ''' Richiede un cursore (recordset)
  ''' </summary>
  ''' <param name="qry">Query di interrogazione</param>
  ''' <returns>Cursore</returns>
  Function Query(qry As String) As cursore
    If Not IsConnesso Then Return Nothing
    Try
      Select Case _tipoDB
        Case DbType.MsAccess
          Dim cmd As OleDb.OleDbCommand = _oleDbConn.CreateCommand
          cmd.CommandType = CommandType.Text
          cmd.CommandText = qry
          cmd.Parameters.Clear()
          If _transazioneAperta Then cmd.Transaction = _oleDbTrans
          Dim rd As OleDb.OleDbDataReader = cmd.ExecuteReader
          Dim cur As New cursore(Me, rd)
          Return cur
        Case DbType.SqlServer
          Dim cmd As SqlClient.SqlCommand = _sqlDbConn.CreateCommand
          cmd.CommandType = CommandType.Text
          cmd.CommandText = qry
          cmd.Parameters.Clear()
          If _transazioneAperta Then cmd.Transaction = _sqlDbTrans
          Dim rd As SqlClient.SqlDataReader = cmd.ExecuteReader
          Dim cur As New cursore(Me, rd)
          Return cur
      End Select
    Catch ex As Exception
      Return Nothing
    End Try
    Return Nothing
  End Function

  ''' <summary>
  ''' Richiede un oggetto DataTable
  ''' </summary>
  ''' <param name="qry">Query da eseguire</param>
  ''' <returns>DataTable</returns>
  Function GetDataTable(qry As String) As DataTable
    Dim ms As New DataSet
    If Not IsConnesso Then Return Nothing
    Try
      Select Case _tipoDB
        Case DbType.MsAccess
          Dim da As New OleDb.OleDbDataAdapter(qry, _oleDbConn)
          If _transazioneAperta Then da.SelectCommand.Transaction = _oleDbTrans
          da.Fill(ms)
        Case DbType.SqlServer
          Dim da As New SqlClient.SqlDataAdapter(qry, _sqlDbConn)
          If _transazioneAperta Then da.SelectCommand.Transaction = _sqlDbTrans
          da.Fill(ms)
        Case Else
          Return Nothing
      End Select
      ' Only the first result set is returned. A statement that returns no result set leaves the
      ' DataSet without tables, so Tables(0) throws and the method returns Nothing.
      Return ms.Tables(0)
    Catch ex As Exception
      Return Nothing
    End Try
  End Function

  ''' <summary>
  ''' Comando con i valori passati come parametri: @p0, @p1, ... nel testo, nell'ordine dei valori
  ''' </summary>
  Private Function Comando(qry As String, valori() As Object) As Object
    Dim cmd As Object
    If _tipoDB = DbType.MsAccess Then
      cmd = _oleDbConn.CreateCommand
      If _transazioneAperta Then cmd.Transaction = _oleDbTrans
    Else
      cmd = _sqlDbConn.CreateCommand
      If _transazioneAperta Then cmd.Transaction = _sqlDbTrans
    End If
    cmd.CommandType = CommandType.Text
    cmd.CommandText = qry
    For i As Integer = 0 To valori.Length - 1
      cmd.Parameters.AddWithValue("@p" & i.ToString, If(valori(i), DBNull.Value))
    Next
    Return cmd
  End Function

  ''' <summary>
  ''' Esegue un comando (Insert, Update, Delete) con i valori come parametri
  ''' </summary>
  ''' <returns>Numero di righe elaborate (&lt;0 in caso di errore)</returns>
  Function EseguiComando(qry As String, ParamArray valori() As Object) As Integer
    If Not IsConnesso Then Return -1
    Try
      Return Comando(qry, valori).ExecuteNonQuery
    Catch ex As Exception
      Return -1
    End Try
  End Function

  ''' <summary>
  ''' Richiede un valore scalare, con i valori come parametri
  ''' </summary>
  Function QueryScalar(qry As String, ParamArray valori() As Object) As Object
    If Not IsConnesso Then Return Nothing
    Try
      Return Comando(qry, valori).ExecuteScalar
    Catch ex As Exception
      Return Nothing
    End Try
  End Function

  ''' <summary>
  ''' Richiede un cursore, con i valori come parametri
  ''' </summary>
  Function Query(qry As String, ParamArray valori() As Object) As cursore
    If Not IsConnesso Then Return Nothing
    Try
      Return New cursore(Me, Comando(qry, valori).ExecuteReader)
    Catch ex As Exception
      Return Nothing
    End Try
  End Function

  ''' <summary>
  ''' Richiede un oggetto DataTable, con i valori come parametri
  ''' </summary>
  Function GetDataTable(qry As String, ParamArray valori() As Object) As DataTable
    Dim ms As New DataSet
    If Not IsConnesso Then Return Nothing
    Try
      If _tipoDB = DbType.MsAccess Then
        Dim da As New OleDb.OleDbDataAdapter(CType(Comando(qry, valori), OleDb.OleDbCommand))
        da.Fill(ms)
      Else
        Dim da As New SqlClient.SqlDataAdapter(CType(Comando(qry, valori), SqlClient.SqlCommand))
        da.Fill(ms)
      End If
      Return ms.Tables(0)
    Catch ex As Exception
      Return Nothing
    End Try
  End Function

  ''' <summary>
  ''' Formatta la data per inserirla nella query
  ''' </summary>
  ''' <param name="locData">Data come stringa</param>
  ''' <returns>Data formattata secondo il tipo di database</returns>
  Function ScriviData(locData As String) As String
    Dim risultato As String = ""
    Dim t As String
    Try
      ' CDate parses with the current culture, so the same text can give a different day and month
      ' under another culture. Any time part is dropped.
      Dim dt As Date = CDate(locData)
      ' Each part is zero-padded by prefixing and keeping the last characters: day 5 gives "05",
      ' and year 987 gives "0987".
      t = "00" & dt.Day.ToString : Dim giorno As String = t.Substring(t.Length - 2)
      t = "00" & dt.Month.ToString : Dim mese As String = t.Substring(t.Length - 2)
      t = "0000" & dt.Year.ToString : Dim anno As String = t.Substring(t.Length - 4)
      ' Access gets #MM/DD/YYYY#, Oracle gets TO_DATE with DD/MM/YYYY, and SQL Server gets CONVERT
      ' with style 102 (yyyy.mm.dd, which also accepts dashes). Other types, and text that is not
      ' a date, give "".
      Select Case _tipoDB
        Case DbType.MsAccess
          t = mese & "/" & giorno & "/" & anno
          risultato = "#" & t & "#"
        Case DbType.Oracle
          t = giorno & "/" & mese & "/" & anno
          risultato = "TO_DATE('" & t & "', 'DD/MM/YYYY')"
        Case DbType.SqlServer
          t = anno & "-" & mese & "-" & giorno
          risultato = "CONVERT(DATETIME, '" & t & "', 102)"
      End Select
      Return risultato
    Catch ex As Exception
      Return ""
    End Try
  End Function

  ''' <summary>
  ''' Converte il separatore dei decimali da locale a internazionale
  ''' </summary>
  ''' <param name="numero">Numero da convertire</param>
  ''' <returns>Numero convertito</returns>
  Function ScriviDecimale(numero As String) As String
    Try
      Dim locNumero As String = numero.Trim
      ' Only the comma is replaced: "12,5" gives "12.5", but "1.234,5" gives "1.234.5". A Nothing
      ' input throws on Trim and returns "0".
      locNumero = locNumero.Replace(",", ".")
      Return locNumero
    Catch ex As Exception
      Return "0"
    End Try
  End Function

End Class
