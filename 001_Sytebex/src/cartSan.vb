''' <summary>
''' Report "cartSan.rpt" (strongly-typed report class, like certId).
''' </summary>
Public Class cartSan
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "cartSan.rpt"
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

    Public Overrides Property FullResourceName() As String
        Get
            Return "Sytebex.cartSan.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

End Class
