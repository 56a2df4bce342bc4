' Stand-in for Microsoft Excel automation: the program starts Excel by late binding with
' CreateObject("Excel.Application") (FunzioniExcel.vb), which on Mono makes the class of the
' program whose ProgId fits. Only the members the program calls: a workbook kept in memory,
' written by SaveAs as a real .xlsx (or .xls, by the file's extension) through NPOI.

<ProgId("Excel.Application")>
Public Class Application

    ''' <summary>Cartelle aperte in questa istanza</summary>
    Public ReadOnly Property Workbooks As New Workbooks

    ''' <summary>Chiude l'istanza: nulla da rilasciare</summary>
    Public Sub Quit()
        Workbooks.Elenco.Clear()
    End Sub

End Class

Public Class Workbooks

    Friend ReadOnly Elenco As New List(Of Workbook)

    ''' <summary>Nuova cartella con un foglio vuoto</summary>
    Public Function Add(Optional Template As Object = Nothing) As Workbook
        Dim cartella As New Workbook
        Elenco.Add(cartella)
        Return cartella
    End Function

End Class

Public Class Workbook

    Public ReadOnly Property Worksheets As New Sheets

    Public Sub New()
        Worksheets.Elenco.Add(New Worksheet("Foglio1"))
    End Sub

    ''' <summary>Scrive la cartella: .xls in formato Excel 97-2003 (BIFF8), ogni altro nome in .xlsx</summary>
    Public Sub SaveAs(Filename As Object, Optional FileFormat As Object = Nothing)
        Scrittura.Salva(Me, CStr(Filename))
    End Sub

    ''' <summary>Chiude senza salvare</summary>
    Public Sub Close(Optional SaveChanges As Object = Nothing, Optional Filename As Object = Nothing)
        Worksheets.Elenco.Clear()
    End Sub

End Class

Public Class Sheets

    Friend ReadOnly Elenco As New List(Of Worksheet)

    ''' <summary>Foglio per posizione (da 1)</summary>
    Default Public ReadOnly Property Item(Index As Object) As Worksheet
        Get
            Return Elenco(CInt(Index) - 1)
        End Get
    End Property

End Class
