' Stand-in for Microsoft Excel automation (see Application.vb): Workbook.SaveAs writes the
' in-memory workbook through NPOI, HSSF for .xls and XSSF for any other name.

Imports System.Globalization
Imports NPOI.SS.UserModel
Imports NPOI.SS.Util

Friend Module Scrittura

    Friend Sub Salva(cartella As Workbook, nomeFile As String)
        Dim wb As IWorkbook
        ' Only the file extension picks the format here, and the FileFormat argument of SaveAs is
        ' ignored, whereas Excel uses FileFormat to choose the saved format.
        If Path.GetExtension(nomeFile).ToLowerInvariant = ".xls" Then
            wb = New NPOI.HSSF.UserModel.HSSFWorkbook()
        Else
            wb = New NPOI.XSSF.UserModel.XSSFWorkbook()
        End If
        Dim stili As New Dictionary(Of String, ICellStyle)

        For Each foglio In cartella.Worksheets.Elenco
            Dim sh = wb.CreateSheet(foglio.Name)
            For Each l In foglio.Larghezze
                sh.SetColumnWidth(l.Key - 1, CInt(Math.Min(255, l.Value) * 256))
            Next
            For Each fc In foglio.FormatiColonna
                sh.SetDefaultColumnStyle(fc.Key - 1, Stile(wb, stili, fc.Value, False))
            Next
            For Each k In foglio.Celle.Keys
                Dim r = CInt(k \ (Worksheet.MaxColonne + 1)), c = CInt(k Mod (Worksheet.MaxColonne + 1))
                Dim cella = foglio.Celle(k)
                Dim formato As Formato = Nothing
                foglio.FormatiColonna.TryGetValue(c, formato)
                formato = cella.Formato.Unisci(formato)
                Dim riga = If(sh.GetRow(r - 1), sh.CreateRow(r - 1))
                Dim x = riga.CreateCell(c - 1)
                Dim v = cella.Valore
                Dim numero As Double
                If v Is Nothing OrElse IsDBNull(v) Then
                    ' cella vuota, solo formato
                ElseIf TypeOf v Is Boolean Then
                    x.SetCellValue(CBool(v))
                ElseIf TypeOf v Is Date Then
                    x.SetCellValue(CDate(v))
                ElseIf TypeOf v Is String Then
                    ' Come Excel: un testo che si legge come numero diventa numero, salvo il formato testo "@"
                    If formato.NumberFormat <> "@" AndAlso Double.TryParse(CStr(v), NumberStyles.Float, CultureInfo.CurrentCulture, numero) Then
                        x.SetCellValue(numero)
                    Else
                        x.SetCellValue(CStr(v))
                    End If
                ElseIf TypeOf v Is IConvertible AndAlso IsNumeric(v) Then
                    x.SetCellValue(Convert.ToDouble(v))
                Else
                    x.SetCellValue(v.ToString)
                End If
                x.CellStyle = Stile(wb, stili, formato, TypeOf v Is Date)
            Next
            For Each u In foglio.Unioni
                If u.R1 <> u.R2 OrElse u.C1 <> u.C2 Then sh.AddMergedRegion(New CellRangeAddress(u.R1 - 1, u.R2 - 1, u.C1 - 1, u.C2 - 1))
            Next
            For Each t In foglio.ListObjects.Elenco
                ' A ListObject is written only as an autofilter over its range, with no table
                ' object and no TableStyle, unlike Excel, which saves a formatted table.
                If t.Range IsNot Nothing Then sh.SetAutoFilter(New CellRangeAddress(t.Range.R1 - 1, t.Range.R2 - 1, t.Range.C1 - 1, t.Range.C2 - 1))
            Next
        Next

        Using fs As New FileStream(nomeFile, FileMode.Create, FileAccess.Write)
            wb.Write(fs)
        End Using
    End Sub

    ''' <summary>Uno stile per ogni combinazione di formato usata</summary>
    Private Function Stile(wb As IWorkbook, stili As Dictionary(Of String, ICellStyle), f As Formato, data As Boolean) As ICellStyle
        Dim chiave = String.Join("|", f.Bold, f.Size, f.ColorIndex, f.HorizontalAlignment, f.VerticalAlignment, f.NumberFormat, f.WrapText, data)
        Dim s As ICellStyle = Nothing
        If stili.TryGetValue(chiave, s) Then Return s
        s = wb.CreateCellStyle()
        If f.Bold.HasValue OrElse f.Size.HasValue Then
            Dim carattere = wb.CreateFont()
            carattere.IsBold = f.Bold.GetValueOrDefault
            If f.Size.HasValue Then carattere.FontHeightInPoints = f.Size.Value
            s.SetFont(carattere)
        End If
        ' ColorIndex n di Excel è la posizione n + 7 della tavolozza indicizzata (6 giallo = 13)
        If f.ColorIndex.GetValueOrDefault > 0 Then
            s.FillForegroundColor = CShort(f.ColorIndex.Value + 7)
            s.FillPattern = FillPattern.SolidForeground
        End If
        Select Case f.HorizontalAlignment.GetValueOrDefault
            Case -4131 : s.Alignment = HorizontalAlignment.Left
            Case -4152 : s.Alignment = HorizontalAlignment.Right
            Case -4108 : s.Alignment = HorizontalAlignment.Center
        End Select
        Select Case f.VerticalAlignment.GetValueOrDefault
            Case -4160 : s.VerticalAlignment = VerticalAlignment.Top
            Case -4107 : s.VerticalAlignment = VerticalAlignment.Bottom
            Case -4108 : s.VerticalAlignment = VerticalAlignment.Center
        End Select
        If f.WrapText.GetValueOrDefault Then s.WrapText = True
        If f.NumberFormat IsNot Nothing Then
            s.DataFormat = wb.CreateDataFormat().GetFormat(f.NumberFormat)
        ElseIf data Then
            ' A date with no number format gets a fixed dd/mm/yyyy here, where Excel would apply
            ' the system's short date format.
            s.DataFormat = wb.CreateDataFormat().GetFormat("dd/mm/yyyy")
        End If
        stili(chiave) = s
        Return s
    End Function

End Module
