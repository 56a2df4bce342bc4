' Stand-in for Microsoft Excel automation (see Application.vb): sheet, ranges and the formatting
' the program sets on them, kept in memory until Workbook.SaveAs writes them.

''' <summary>Formato di una cella o di una colonna (Nothing = non impostato)</summary>
Friend Class Formato
    Public Bold As Boolean?
    Public Size As Double?
    Public ColorIndex As Integer?
    Public HorizontalAlignment As Integer?
    Public VerticalAlignment As Integer?
    Public NumberFormat As String
    Public WrapText As Boolean?

    ''' <summary>Il formato di cella prevale su quello di colonna</summary>
    Public Function Unisci(sotto As Formato) As Formato
        If sotto Is Nothing Then Return Me
        Return New Formato With {.Bold = If(Bold, sotto.Bold), .Size = If(Size, sotto.Size),
            .ColorIndex = If(ColorIndex, sotto.ColorIndex), .HorizontalAlignment = If(HorizontalAlignment, sotto.HorizontalAlignment),
            .VerticalAlignment = If(VerticalAlignment, sotto.VerticalAlignment), .NumberFormat = If(NumberFormat, sotto.NumberFormat),
            .WrapText = If(WrapText, sotto.WrapText)}
    End Function
End Class

Friend Class Cella
    Public Valore As Object
    Public Formato As New Formato
End Class

Public Class Worksheet

    Friend Const MaxRighe As Integer = 1048576
    Friend Const MaxColonne As Integer = 16384

    ''' <summary>
    ''' Name is read-only and visible only inside the assembly here, while Excel's Worksheet.Name
    ''' can be read and set by any caller.
    ''' </summary>
    Friend ReadOnly Name As String
    Public ReadOnly Property ListObjects As New ListObjects

    ' Celle per (riga, colonna), da 1
    Friend ReadOnly Celle As New Dictionary(Of Long, Cella)
    Friend ReadOnly FormatiColonna As New Dictionary(Of Integer, Formato)
    Friend ReadOnly Larghezze As New Dictionary(Of Integer, Double)
    Friend ReadOnly Unioni As New List(Of Range)

    Friend Sub New(nome As String)
        Name = nome
    End Sub

    Friend Shared Function Chiave(riga As Integer, colonna As Integer) As Long
        Return CLng(riga) * (MaxColonne + 1) + colonna
    End Function

    Friend Function GetCella(riga As Integer, colonna As Integer) As Cella
        Dim c As Cella = Nothing
        If Not Celle.TryGetValue(Chiave(riga, colonna), c) Then
            c = New Cella
            Celle(Chiave(riga, colonna)) = c
        End If
        Return c
    End Function

    Public Function Cells(RowIndex As Object, ColumnIndex As Object) As Range
        Return New Range(Me, CInt(RowIndex), CInt(ColumnIndex), CInt(RowIndex), CInt(ColumnIndex))
    End Function

    ''' <summary>Intervallo per indirizzo A1 o A1:C10</summary>
    Public Function Range(Cell1 As Object) As Range
        Dim parti = CStr(Cell1).Replace("$", "").Split(":"c)
        Dim r1, c1, r2, c2 As Integer
        LeggiIndirizzo(parti(0), r1, c1)
        LeggiIndirizzo(parti(parti.Length - 1), r2, c2)
        Return New Range(Me, Math.Min(r1, r2), Math.Min(c1, c2), Math.Max(r1, r2), Math.Max(c1, c2))
    End Function

    Private Shared Sub LeggiIndirizzo(testo As String, ByRef riga As Integer, ByRef colonna As Integer)
        Dim i As Integer = 0
        colonna = 0
        testo = testo.Trim.ToUpper
        While i < testo.Length AndAlso Char.IsLetter(testo(i))
            colonna = colonna * 26 + (AscW(testo(i)) - 64)
            i += 1
        End While
        ' Whole-column addresses such as "A:A" are not accepted here: after the letters the text
        ' is empty, so Integer.Parse throws, unlike Excel, which returns the whole column.
        riga = Integer.Parse(testo.Substring(i))
    End Sub

    ''' <summary>Tutte le colonne, o la colonna indicata (da 1)</summary>
    Public Function Columns(Optional Index As Object = Nothing) As Range
        Dim tutte As New Range(Me, 1, 1, MaxRighe, MaxColonne, Global.Excel.Range.Modo.Colonne)
        If Index Is Nothing Then Return tutte
        ' Only a numeric index works here because Item calls CInt, so Columns("A") throws, while
        ' Excel also accepts a column letter.
        Return tutte.Item(Index)
    End Function

    ''' <summary>Dalla prima all'ultima cella scritta o formattata</summary>
    Public ReadOnly Property UsedRange As Range
        Get
            If Celle.Count = 0 Then Return New Range(Me, 1, 1, 1, 1)
            Dim r1 = Integer.MaxValue, c1 = Integer.MaxValue, r2 = 0, c2 = 0
            For Each k In Celle.Keys
                Dim r = CInt(k \ (MaxColonne + 1)), c = CInt(k Mod (MaxColonne + 1))
                r1 = Math.Min(r1, r) : c1 = Math.Min(c1, c) : r2 = Math.Max(r2, r) : c2 = Math.Max(c2, c)
            Next
            Return New Range(Me, r1, c1, r2, c2)
        End Get
    End Property

End Class

Public Class Range

    Friend Enum Modo
        Celle
        Righe
        Colonne
    End Enum

    Friend ReadOnly Foglio As Worksheet
    Friend ReadOnly R1, C1, R2, C2 As Integer
    Private ReadOnly _modo As Modo

    Friend Sub New(foglio As Worksheet, r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer, Optional modo As Modo = Modo.Celle)
        Me.Foglio = foglio : Me.R1 = r1 : Me.C1 = c1 : Me.R2 = r2 : Me.C2 = c2 : _modo = modo
    End Sub

    Private ReadOnly Property ColonneIntere As Boolean
        Get
            Return R1 = 1 AndAlso R2 = Worksheet.MaxRighe
        End Get
    End Property

    ''' <summary>Applica un formato alle celle, o alle colonne intere (e alle loro celle già presenti)</summary>
    Friend Sub Imposta(azione As Action(Of Formato))
        If ColonneIntere Then
            For c = C1 To Math.Min(C2, Worksheet.MaxColonne)
                Dim f As Formato = Nothing
                If Not Foglio.FormatiColonna.TryGetValue(c, f) Then
                    f = New Formato
                    Foglio.FormatiColonna(c) = f
                End If
                azione(f)
            Next
            For Each k In Foglio.Celle.Keys
                Dim c = CInt(k Mod (Worksheet.MaxColonne + 1))
                If c >= C1 AndAlso c <= C2 Then azione(Foglio.Celle(k).Formato)
            Next
        Else
            For r = R1 To R2
                For c = C1 To C2
                    azione(Foglio.GetCella(r, c).Formato)
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Value can only be set in this stub, while Excel's Range.Value can also be read.
    ''' </summary>
    Public WriteOnly Property Value As Object
        Set(v As Object)
            For r = R1 To R2
                For c = C1 To C2
                    Foglio.GetCella(r, c).Valore = v
                Next
            Next
        End Set
    End Property

    Public ReadOnly Property Font As Font
        Get
            Return New Font(Me)
        End Get
    End Property

    Public ReadOnly Property Interior As Interior
        Get
            Return New Interior(Me)
        End Get
    End Property

    Public WriteOnly Property HorizontalAlignment As Object
        Set(v As Object)
            Imposta(Sub(f) f.HorizontalAlignment = CInt(v))
        End Set
    End Property

    Public WriteOnly Property VerticalAlignment As Object
        Set(v As Object)
            Imposta(Sub(f) f.VerticalAlignment = CInt(v))
        End Set
    End Property

    Public WriteOnly Property NumberFormat As Object
        Set(v As Object)
            Imposta(Sub(f) f.NumberFormat = CStr(v))
        End Set
    End Property

    Public WriteOnly Property WrapText As Object
        Set(v As Object)
            Imposta(Sub(f) f.WrapText = CBool(v))
        End Set
    End Property

    ''' <summary>Larghezza delle colonne dell'intervallo, in caratteri</summary>
    Public WriteOnly Property ColumnWidth As Object
        Set(v As Object)
            For c = C1 To Math.Min(C2, Worksheet.MaxColonne)
                Foglio.Larghezze(c) = CDbl(v)
            Next
        End Set
    End Property

    ''' <summary>
    ''' Across is ignored, so the whole range becomes one merged region, whereas Excel with Across
    ''' True merges each row of the range on its own.
    ''' </summary>
    Public Sub Merge(Optional Across As Object = Nothing)
        Foglio.Unioni.Add(Me)
    End Sub

    ''' <summary>Larghezza delle colonne secondo il testo più lungo scritto in esse</summary>
    Public Sub AutoFit()
        For c = C1 To C2
            Dim massimo As Integer = 0
            For Each k In Foglio.Celle.Keys
                Dim cella = Foglio.Celle(k)
                If CInt(k Mod (Worksheet.MaxColonne + 1)) = c AndAlso cella.Valore IsNot Nothing AndAlso Not IsDBNull(cella.Valore) Then
                    massimo = Math.Max(massimo, cella.Valore.ToString.Length)
                End If
            Next
            ' Width is the character count of the longest value plus 2, capped at 255; for
            ' example, "Bianco Laura" gives 12 + 2 = 14. Excel's AutoFit measures the text as
            ' drawn in its font.
            If massimo > 0 Then Foglio.Larghezze(c) = Math.Min(255, massimo + 2)
        Next
    End Sub

    Public ReadOnly Property EntireColumn As Range
        Get
            Return New Range(Foglio, 1, C1, Worksheet.MaxRighe, C2, Modo.Colonne)
        End Get
    End Property

    Public Function Columns() As Range
        Return New Range(Foglio, R1, C1, R2, C2, Modo.Colonne)
    End Function

    Public Function Rows() As Range
        Return New Range(Foglio, R1, C1, R2, C2, Modo.Righe)
    End Function

    ''' <summary>Numero di celle, righe o colonne secondo come l'intervallo è stato preso</summary>
    Public ReadOnly Property Count As Integer
        Get
            Select Case _modo
                Case Modo.Righe : Return R2 - R1 + 1
                Case Modo.Colonne : Return C2 - C1 + 1
                Case Else : Return (R2 - R1 + 1) * (C2 - C1 + 1)
            End Select
        End Get
    End Property

    ''' <summary>La i-esima cella, riga o colonna (da 1)</summary>
    Default Public ReadOnly Property Item(Index As Object) As Range
        Get
            Dim i = CInt(Index) - 1
            Select Case _modo
                Case Modo.Righe : Return New Range(Foglio, R1 + i, C1, R1 + i, C2, Modo.Righe)
                Case Modo.Colonne : Return New Range(Foglio, R1, C1 + i, R2, C1 + i, Modo.Colonne)
                Case Else
                    Dim larghezza = C2 - C1 + 1
                    Return New Range(Foglio, R1 + i \ larghezza, C1 + i Mod larghezza, R1 + i \ larghezza, C1 + i Mod larghezza)
            End Select
        End Get
    End Property

End Class

Public Class Font
    Private ReadOnly _range As Range
    Friend Sub New(r As Range)
        _range = r
    End Sub
    Public WriteOnly Property Bold As Object
        Set(v As Object)
            _range.Imposta(Sub(f) f.Bold = CBool(v))
        End Set
    End Property
    Public WriteOnly Property Size As Object
        Set(v As Object)
            _range.Imposta(Sub(f) f.Size = CDbl(v))
        End Set
    End Property
End Class

Public Class Interior
    Private ReadOnly _range As Range
    Friend Sub New(r As Range)
        _range = r
    End Sub
    ''' <summary>Posizione nella tavolozza di Excel (1-56); 0 o negativo = nessun colore</summary>
    Public WriteOnly Property ColorIndex As Object
        Set(v As Object)
            _range.Imposta(Sub(f) f.ColorIndex = CInt(v))
        End Set
    End Property
End Class

''' <summary>Tabelle del foglio: tenute in memoria, al salvataggio danno il filtro automatico</summary>
Public Class ListObjects
    Friend ReadOnly Elenco As New List(Of ListObject)

    Public Function Add(Optional SourceType As Object = Nothing, Optional Source As Object = Nothing,
                        Optional LinkSource As Object = Nothing, Optional XlListObjectHasHeaders As Object = Nothing) As ListObject
        Dim tabella As New ListObject With {.Range = TryCast(Source, Range), .Name = "Tabella" & (Elenco.Count + 1).ToString}
        Elenco.Add(tabella)
        Return tabella
    End Function

    Default Public ReadOnly Property Item(Index As Object) As ListObject
        Get
            If TypeOf Index Is String Then
                Return Elenco.Find(Function(t) String.Equals(t.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
            End If
            Return Elenco(CInt(Index) - 1)
        End Get
    End Property
End Class

Public Class ListObject
    Public Property Name As String
    Public Property TableStyle As Object
    Public Property Range As Range
End Class
