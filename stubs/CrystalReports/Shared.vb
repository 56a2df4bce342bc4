' Stand-in for Crystal Reports (CrystalDecisions.Shared): connection info, parameter-field and option types used by the program.
Namespace CrystalDecisions.Shared

    ''' <summary>Connection of a report: the program sets it, the stand-in reads the database file from it.</summary>
    Public Interface IConnectionInfo
        Sub SetConnection(ByVal server As String, ByVal database As String, ByVal user As String, ByVal password As String)
        ReadOnly Property DatabaseName() As String
    End Interface

    Friend Class ConnectionInfo
        Implements IConnectionInfo
        Private _database As String = ""

        ' server, user and password are not needed to read an SQLite file
        Public Sub SetConnection(ByVal server As String, ByVal database As String, ByVal user As String, ByVal password As String) Implements IConnectionInfo.SetConnection
            _database = database
        End Sub
        Public ReadOnly Property DatabaseName() As String Implements IConnectionInfo.DatabaseName
            Get
                Return _database
            End Get
        End Property
    End Class

    ''' <summary>The report's data source connections (a report here has one).</summary>
    Public Class DataSourceConnections
        Private ReadOnly _items As New List(Of IConnectionInfo)({New ConnectionInfo()})
        Default Public ReadOnly Property Item(ByVal index As Integer) As IConnectionInfo
            Get
                Return _items(index)
            End Get
        End Property
    End Class

    Public Interface IParameterField
        ReadOnly Property Name() As String
    End Interface

    Public Class ExportOptions
    End Class

    Public Class RequestContext
    End Class

End Namespace
