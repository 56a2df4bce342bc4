' Stand-in for Crystal Reports (CrystalDecisions.CrystalReports.Engine): the report document the program's report classes inherit.
' It reads the stored print named in the selection formula from the connected database and prints it as plain pages.
Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits System.ComponentModel.Component

        Private ReadOnly _connections As New CrystalDecisions.Shared.DataSourceConnections()
        Private ReadOnly _definition As New ReportDefinition()
        Private ReadOnly _data As New DataDefinition()

        Public ReadOnly Property DataSourceConnections() As CrystalDecisions.Shared.DataSourceConnections
            Get
                Return _connections
            End Get
        End Property

        Public Property RecordSelectionFormula() As String = ""

        Public ReadOnly Property ReportDefinition() As ReportDefinition
            Get
                Return _definition
            End Get
        End Property

        Public ReadOnly Property DataDefinition() As DataDefinition
            Get
                Return _data
            End Get
        End Property

        ''' <summary>Prints the selected record (RecordSelectionFormula) on the default printer; startPageN/endPageN 0 = all pages.</summary>
        Public Sub PrintToPrinter(ByVal nCopies As Integer, ByVal collated As Boolean, ByVal startPageN As Integer, ByVal endPageN As Integer)
            ' Crystal Reports prints the loaded report design; this stub instead lays out only the
            ' TestataGen record whose ID the formula names, with its RigheGen rows, in a fixed
            ' plain format, and throws ArgumentException when no ID is named.
            Dim doc As StampaDoc = StampaDoc.Carica(Me, RecordSelectionFormula)
            doc.Stampa(nCopies, collated, startPageN, endPageN)
        End Sub

        ''' <summary>Closes the report; each print reads its data and closes it again, so nothing stays open.</summary>
        Public Sub Close()
        End Sub
    End Class

    Public Class ReportClass
        Inherits ReportDocument

        Public Overridable Property ResourceName() As String = ""
        Public Overridable Property NewGenerator() As Boolean
        Public Overridable Property FullResourceName() As String = ""
    End Class

    Public Class Section
        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub
        Public ReadOnly Property Name() As String
    End Class

    Public Class Sections
        Private ReadOnly _items As New List(Of Section)
        Friend Sub New(ByVal names() As String)
            For Each n As String In names
                _items.Add(New Section(n))
            Next
        End Sub
        Default Public ReadOnly Property Item(ByVal index As Integer) As Section
            Get
                Return _items(index)
            End Get
        End Property
    End Class

    Public Class ReportDefinition
        ' The sections of a plain report in their stored order.
        Private ReadOnly _sections As New Sections({"ReportHeaderSection1", "PageHeaderSection1", "GroupHeaderSection1",
            "DetailSection1", "GroupFooterSection1", "ReportFooterSection1", "PageFooterSection1"})
        Public ReadOnly Property Sections() As Sections
            Get
                Return _sections
            End Get
        End Property
    End Class

    Public Class ParameterFieldDefinition
        Implements CrystalDecisions.Shared.IParameterField
        Public Sub New(ByVal name As String)
            _name = name
        End Sub
        Private ReadOnly _name As String
        Public ReadOnly Property Name() As String Implements CrystalDecisions.Shared.IParameterField.Name
            Get
                Return _name
            End Get
        End Property
    End Class

    Public Class ParameterFieldDefinitions
        Private ReadOnly _items As New List(Of ParameterFieldDefinition)
        Default Public ReadOnly Property Item(ByVal index As Integer) As ParameterFieldDefinition
            Get
                Return _items(index)
            End Get
        End Property
    End Class

    Public Class DataDefinition
        ''' <summary>
        ''' This collection stays empty here, so every index throws, whereas Crystal Reports lists
        ''' the parameter fields defined in the report.
        ''' </summary>
        Private ReadOnly _fields As New ParameterFieldDefinitions()
        Public ReadOnly Property ParameterFields() As ParameterFieldDefinitions
            Get
                Return _fields
            End Get
        End Property
    End Class

End Namespace
