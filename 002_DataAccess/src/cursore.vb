''' <summary>
''' Cursore (recordset) in sola lettura, in avanti, sul risultato di una query
''' </summary>
Public Class cursore

  ' Lettore OleDb o SqlClient (tipi diversi con gli stessi membri)
  Private _rd As Object
  Private _eof As Boolean = True

  ''' <summary>
  ''' Crea il cursore posizionandolo sul primo record
  ''' </summary>
  ''' <param name="db">Database che ha eseguito la query</param>
  ''' <param name="rd">Lettore dei dati</param>
  Sub New(db As Database, rd As Object)
    _rd = rd
    _eof = Not _rd.Read()
  End Sub

  ''' <summary>
  ''' Indica se il cursore è oltre l'ultimo record
  ''' </summary>
  ReadOnly Property Eof As Boolean
    Get
      Return _eof
    End Get
  End Property

  ''' <summary>
  ''' Passa al record successivo
  ''' </summary>
  Sub MoveNext()
    If Not _eof Then _eof = Not _rd.Read()
  End Sub

  ''' <summary>
  ''' Chiude il cursore
  ''' </summary>
  Sub Chiudi()
    Try
      If _rd IsNot Nothing AndAlso Not _rd.IsClosed Then _rd.Close()
    Catch ex As Exception

    End Try
  End Sub

  ''' <summary>
  ''' Campo del record corrente (nome senza distinzione tra maiuscole e minuscole)
  ''' </summary>
  Default ReadOnly Property Campi(nome As String) As Campo
    Get
      Return New Campo(_rd, _rd.GetOrdinal(nome))
    End Get
  End Property

  ''' <summary>
  ''' Campo del record corrente
  ''' </summary>
  Class Campo
    ' Lettore OleDb o SqlClient (tipi diversi con gli stessi membri)
  Private _rd As Object
    Private _indice As Integer

    Sub New(rd As Object, indice As Integer)
      _rd = rd
      _indice = indice
    End Sub

    ''' <summary>
    ''' Indica se il valore è NULL
    ''' </summary>
    ReadOnly Property IsNull As Boolean
      Get
        Return _rd.IsDBNull(_indice)
      End Get
    End Property

    ''' <summary>
    ''' Valore del campo (DBNull per NULL)
    ''' </summary>
    ReadOnly Property Valore As Object
      Get
        Return _rd.GetValue(_indice)
      End Get
    End Property
  End Class

End Class
