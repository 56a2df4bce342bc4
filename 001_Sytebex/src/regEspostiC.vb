''' <summary>
''' Report "regEspostiC.rpt" (strongly-typed report class, like certId).
''' </summary>
Public Class regEspostiC
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Report file name. The setter does nothing, so assigned values are lost.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "regEspostiC.rpt"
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
    ''' The report's resource name with the "Sytebex." prefix; it identifies the embedded report
    ''' this class loads.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "Sytebex.regEspostiC.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

End Class
