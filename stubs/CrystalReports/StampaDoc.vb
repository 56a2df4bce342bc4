' Stand-in for Crystal Reports: reads one stored print (header in TestataGen, rows in RigheGen) from the database the
' report is connected to, lays it out as plain A4 pages (letterhead, title, header texts, rows) and draws or prints them.
Imports System.Drawing.Printing
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace CrystalDecisions.CrystalReports.Engine

    Friend Class StampaDoc

        ' unità: centesimi di pollice; pagina A4
        Friend Const Larghezza As Integer = 827, Altezza As Integer = 1169
        Private Const Margine As Single = 50
        ' caratteri in unità di disegno (centesimi di pollice: 9 punti = 12,5)
        Private Shared ReadOnly fNormale As New Font("Arial", 12.5F, FontStyle.Regular, GraphicsUnit.Pixel),
            fGrassetto As New Font("Arial", 12.5F, FontStyle.Bold, GraphicsUnit.Pixel),
            fTitolo As New Font("Arial", 18F, FontStyle.Bold, GraphicsUnit.Pixel), fPiccolo As New Font("Arial", 10.5F, FontStyle.Regular, GraphicsUnit.Pixel)

        Private Class Testo
            Public Rett As RectangleF, Valore As String, Carattere As Font, Allinea As StringAlignment
        End Class

        Private ReadOnly _testata As Dictionary(Of String, String)
        Private ReadOnly _righe As List(Of Dictionary(Of String, String))
        Private ReadOnly _pagine As New List(Of List(Of Testo))

        Friend ReadOnly Property NumeroPagine() As Integer
            Get
                Return _pagine.Count
            End Get
        End Property

        ''' <summary>ID della stampa nella formula di selezione ("{TestataGen.ID}=N"); 0 se manca.</summary>
        Friend Shared Function IdDaFormula(ByVal formula As String) As Integer
            ' Only the first {TestataGen.ID}=n equality is read, case-insensitively, and any other
            ' clause of the formula is ignored, whereas Crystal Reports evaluates the whole
            ' selection formula; "{TestataGen.ID}=7 AND {X}=1" selects print 7.
            Dim m As Match = Regex.Match(If(formula, ""), "\{\s*TestataGen\.ID\s*\}\s*=\s*(\d+)", RegexOptions.IgnoreCase)
            If m.Success Then Return CInt(m.Groups(1).Value)
            Return 0
        End Function

        ''' <summary>Legge la stampa scelta dalla formula dal database della connessione del report.</summary>
        Friend Shared Function Carica(ByVal report As ReportDocument, ByVal formula As String) As StampaDoc
            Dim id As Integer = IdDaFormula(formula)
            If id <= 0 Then Throw New ArgumentException("La formula di selezione non indica la stampa ({TestataGen.ID}=n): '" & formula & "'")
            Dim fileDb As String = report.DataSourceConnections(0).DatabaseName
            If IO.Path.DirectorySeparatorChar <> "\"c Then fileDb = fileDb.Replace("\"c, IO.Path.DirectorySeparatorChar)
            Dim testata As Dictionary(Of String, String) = Nothing
            Dim righe As New List(Of Dictionary(Of String, String))
            Using conn As New SqliteConnection("Data Source=" & fileDb & ";FailIfMissing=True;Read Only=True")
                conn.Open()
                Using cmd As SqliteCommand = conn.CreateCommand()
                    cmd.CommandText = "SELECT * FROM TestataGen WHERE ID=@id"
                    cmd.Parameters.AddWithValue("@id", id)
                    Using rd As SqliteDataReader = cmd.ExecuteReader()
                        If rd.Read() Then testata = Record(rd)
                    End Using
                    cmd.CommandText = "SELECT * FROM RigheGen WHERE Testata=@id ORDER BY Gruppo, Riga"
                    Using rd As SqliteDataReader = cmd.ExecuteReader()
                        While rd.Read()
                            righe.Add(Record(rd))
                        End While
                    End Using
                End Using
            End Using
            If testata Is Nothing Then Throw New InvalidOperationException("Stampa " & id & " non trovata in " & fileDb)
            Return New StampaDoc(testata, righe)
        End Function

        Private Shared Function Record(ByVal rd As SqliteDataReader) As Dictionary(Of String, String)
            Dim r As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For i As Integer = 0 To rd.FieldCount - 1
                r(rd.GetName(i)) = If(rd.IsDBNull(i), "", Convert.ToString(rd.GetValue(i)).TrimEnd())
            Next
            Return r
        End Function

        Private Shared Function Campo(ByVal r As Dictionary(Of String, String), ByVal nome As String) As String
            Dim v As String = Nothing
            If r.TryGetValue(nome, v) Then Return v
            Return ""
        End Function

        Private Sub New(ByVal testata As Dictionary(Of String, String), ByVal righe As List(Of Dictionary(Of String, String)))
            _testata = testata
            _righe = righe
            Using bmp As New Bitmap(1, 1), g As Graphics = Graphics.FromImage(bmp)
                Impagina(g)
            End Using
        End Sub

        ' ---------------------------------------------------------------- impaginazione
        Private _pagina As List(Of Testo), _y As Single

        Private Function Misura(ByVal g As Graphics, ByVal s As String, ByVal f As Font, ByVal larg As Single) As Single
            Return Math.Max(g.MeasureString(If(s = "", " ", s), f, CInt(larg)).Height, f.GetHeight(g))
        End Function

        Private Sub Aggiungi(ByVal s As String, ByVal f As Font, ByVal x As Single, ByVal larg As Single, ByVal alt As Single, Optional ByVal allinea As StringAlignment = StringAlignment.Near)
            _pagina.Add(New Testo With {.Rett = New RectangleF(x, _y, larg, alt), .Valore = s, .Carattere = f, .Allinea = allinea})
        End Sub

        Private Sub Riga(ByVal g As Graphics, ByVal s As String, ByVal f As Font, Optional ByVal allinea As StringAlignment = StringAlignment.Near)
            Dim larg As Single = Larghezza - 2 * Margine
            Dim h As Single = Misura(g, s, f, larg)
            If _y + h > Altezza - Margine - 30 Then NuovaPagina(g)
            Aggiungi(s, f, Margine, larg, h, allinea)
            _y += h
        End Sub

        Private Sub NuovaPagina(ByVal g As Graphics)
            _pagina = New List(Of Testo)
            _pagine.Add(_pagina)
            _y = Margine
            ' carta intestata (Testo21..23) a sinistra, data di stampa a destra salvo Testo12="X"
            Dim hp As Single = fPiccolo.GetHeight(g), largInt As Single = (Larghezza - 2 * Margine) * 2 / 3
            If Campo(_testata, "Testo12") <> "X" Then Aggiungi(Campo(_testata, "DocKey_3"), fPiccolo, Margine + largInt, Larghezza - 2 * Margine - largInt, hp, StringAlignment.Far)
            For i As Integer = 21 To 23
                Dim s As String = Campo(_testata, "Testo" & i)
                If s <> "" Then
                    Dim h As Single = Misura(g, s, fPiccolo, largInt)
                    Aggiungi(s, fPiccolo, Margine, largInt, h)
                    _y += h
                End If
            Next
            _y = Math.Max(_y, Margine + hp)
            _y += 10
            ' titolo e sottotitoli (Testo1..Testo7)
            If Campo(_testata, "Testo1") <> "" Then Riga(g, Campo(_testata, "Testo1"), fTitolo, StringAlignment.Center)
            For i As Integer = 2 To 7
                Dim s As String = Campo(_testata, "Testo" & i)
                If s <> "" Then Riga(g, s, fGrassetto, StringAlignment.Center)
            Next
            _y += 12
        End Sub

        ''' <summary>
        ''' The layout is fixed in code instead of coming from a report design as in Crystal
        ''' Reports: letterhead and titles repeat on every page, the other header texts follow on
        ''' the first page only, each change of Gruppo starts a new page, and Disegna adds the
        ''' footer with title and page number.
        ''' </summary>
        Private Sub Impagina(ByVal g As Graphics)
            NuovaPagina(g)
            ' gli altri testi della testata, nella prima pagina
            Dim altri As New List(Of String)
            For Each i As Integer In New Integer() {8, 9, 10, 11, 14, 15, 16, 17, 18, 19, 20, 24, 25}
                altri.Add("Testo" & i)
            Next
            For i As Integer = 1 To 25
                altri.Add("Ore" & i)
            Next
            altri.Add("Commenti")
            For Each nome As String In altri
                Dim s As String = Campo(_testata, nome)
                If s <> "" Then Riga(g, s, fNormale)
            Next
            If _righe.Count > 0 Then _y += 10
            ' righe: un nuovo gruppo comincia una nuova pagina; Tipo="G" in grassetto
            Dim gruppo As String = Nothing, titolo As String = "", sezione As String = ""
            For Each r As Dictionary(Of String, String) In _righe
                If gruppo IsNot Nothing AndAlso Campo(r, "Gruppo") <> gruppo Then NuovaPagina(g) : titolo = "" : sezione = ""
                gruppo = Campo(r, "Gruppo")
                Dim f As Font = If(Campo(r, "Tipo").ToUpper = "G", fGrassetto, fNormale)
                If Campo(r, "Ore29") <> "" AndAlso Campo(r, "Ore29") <> titolo Then titolo = Campo(r, "Ore29") : Riga(g, titolo, fTitolo, StringAlignment.Center)
                If Campo(r, "Ore30") <> "" AndAlso Campo(r, "Ore30") <> sezione Then sezione = Campo(r, "Ore30") : Riga(g, sezione, fGrassetto)
                Dim celle As New List(Of String)
                If Campo(r, "Descrizione") <> "" Then celle.Add(Campo(r, "Descrizione"))
                For i As Integer = 1 To 28
                    If Campo(r, "Ore" & i) <> "" Then celle.Add(Campo(r, "Ore" & i))
                Next
                If celle.Count = 0 Then
                    _y += f.GetHeight(g)
                    If _y > Altezza - Margine - 30 Then NuovaPagina(g)
                Else
                    RigaCelle(g, celle, f)
                End If
            Next
        End Sub

        ' celle affiancate, larghezza in proporzione al testo
        Private Sub RigaCelle(ByVal g As Graphics, ByVal celle As List(Of String), ByVal f As Font)
            Dim larg As Single = Larghezza - 2 * Margine, pesi As New List(Of Single), tot As Single = 0
            For Each c As String In celle
                pesi.Add(Math.Min(Math.Max(c.Length, 6), 80)) : tot += pesi(pesi.Count - 1)
            Next
            Dim h As Single = 0
            For i As Integer = 0 To celle.Count - 1
                h = Math.Max(h, Misura(g, celle(i), f, larg * pesi(i) / tot - 4))
            Next
            If _y + h > Altezza - Margine - 30 Then NuovaPagina(g)
            Dim x As Single = Margine
            For i As Integer = 0 To celle.Count - 1
                Dim w As Single = larg * pesi(i) / tot
                Aggiungi(celle(i), f, x, w - 4, h)
                x += w
            Next
            _y += h + 2
        End Sub

        ' ---------------------------------------------------------------- disegno
        ''' <summary>Disegna la pagina n (da 0) in centesimi di pollice, con il piè di pagina.</summary>
        Friend Sub Disegna(ByVal g As Graphics, ByVal n As Integer)
            g.PageUnit = GraphicsUnit.Pixel
            g.ScaleTransform(g.DpiX / 100.0F, g.DpiY / 100.0F)
            g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
            For Each t As Testo In _pagine(n)
                Using sf As New StringFormat With {.Alignment = t.Allinea}
                    g.DrawString(t.Valore, t.Carattere, Brushes.Black, t.Rett, sf)
                End Using
            Next
            Dim yPie As Single = Altezza - Margine - fPiccolo.GetHeight(g)
            g.DrawString(Campo(_testata, "Titolo"), fPiccolo, Brushes.Black, Margine, yPie)
            If Campo(_testata, "Testo13") <> "X" Then
                Using sf As New StringFormat With {.Alignment = StringAlignment.Far}
                    g.DrawString("Pag. " & (n + 1) & " / " & _pagine.Count, fPiccolo, Brushes.Black, New RectangleF(Larghezza / 2, yPie, Larghezza / 2 - Margine, 20), sf)
                End Using
            End If
        End Sub

        ''' <summary>Immagine della pagina n (da 0), 100 punti per pollice.</summary>
        Friend Function Immagine(ByVal n As Integer) As Bitmap
            Dim bmp As New Bitmap(Larghezza, Altezza)
            bmp.SetResolution(100, 100)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                Disegna(g, n)
            End Using
            Return bmp
        End Function

        ''' <summary>Stampa sulla stampante predefinita; pagine da/a (da 1), 0 = tutte.</summary>
        Friend Sub Stampa(ByVal nCopies As Integer, ByVal collated As Boolean, ByVal startPageN As Integer, ByVal endPageN As Integer, Optional ByVal impostazioni As PrinterSettings = Nothing)
            If PrinterSettings.InstalledPrinters.Count = 0 Then Throw New InvalidOperationException("Nessuna stampante installata su questo computer: impossibile stampare.")
            Dim primo As Integer = If(startPageN > 0, startPageN - 1, 0)
            Dim ultimo As Integer = If(endPageN > 0, Math.Min(endPageN, _pagine.Count) - 1, _pagine.Count - 1)
            Dim corrente As Integer = primo
            Using doc As New PrintDocument()
                If impostazioni IsNot Nothing Then doc.PrinterSettings = impostazioni
                doc.PrinterSettings.Copies = CShort(Math.Max(nCopies, 1))
                doc.PrinterSettings.Collate = collated
                AddHandler doc.BeginPrint, Sub(s, e) corrente = primo
                AddHandler doc.PrintPage, Sub(s, e)
                                              Disegna(e.Graphics, corrente)
                                              corrente += 1
                                              e.HasMorePages = corrente <= ultimo
                                          End Sub
                doc.Print()
            End Using
        End Sub

    End Class

End Namespace
