''' <summary>
''' Report "regEspostiA.rpt" (strongly-typed report class, like certId).
''' </summary>
Public Class regEspostiA
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Report file name. The setter discards any assigned value, so the name stays fixed.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "regEspostiA.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' The file name with the "Sytebex." prefix; it identifies the embedded report the engine
    ''' loads.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "Sytebex.regEspostiA.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

End Class
