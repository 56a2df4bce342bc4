''' <summary>
''' Report "regEspostiB.rpt" (strongly-typed report class, like certId).
''' </summary>
Public Class regEspostiB
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Report file name. Assignments are ignored, so it cannot be changed at run time.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "regEspostiB.rpt"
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
    ''' The embedded resource name, "Sytebex." followed by the file name, from which the report is
    ''' loaded.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "Sytebex.regEspostiB.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

End Class
