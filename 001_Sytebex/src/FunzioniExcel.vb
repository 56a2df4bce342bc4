Module FunzioniExcel

    ' Struttura che identifica un singolo comando di formattazione per le celle Excel
    Public Structure XLS_formatStatement

        ' Tipo di formattazione da eseguire
        Public tipo As XLS_formatType

        ' Valore da assegnare
        ' Es.:
        ' - Per modificare la larghezza delle colonne va specificato un numerico (intero) a doppia precisione
        ' - Per il colore della cella il nome del colore
        Public valore As String

        ' Riferimenti alle celle Excel cui applicare i comandi
        ' Es.:
        ' XY1 = colonna inizio, colonna fine
        ' XY2 = riga inizio, riga fine
        ' XY3 = cella singola
        ' XY4 = intervallo singola cella (es: A1:B1)
        Public cX, cY As String

        ' Ripristina lo stato del comando
        Public Sub Reset()
            ' No_op makes XLS_Formatta skip the statement, so a reset entry left in the list
            ' is ignored.
            tipo = XLS_formatType.No_op
            valore = ""
            cX = ""
            cY = ""
        End Sub

    End Structure

    ' Tipologia di azioni di formattazione su XLS
    Enum XLS_formatType
        ''' <summary>
        ''' Values are grouped by tens per target (2x columns, 3x cells, 4x ranges).
        ''' XLS_Formatta lists each type explicitly, so a new value must be added to its cases
        ''' or it reports 0.
        ''' </summary>
        No_op = 0

        ' Colonne
        Col_ColumnWidth = 21
        Col_HorizontalAlignment = 22
        Col_Color = 23

        ' Celle
        Cell_FontBold = 31
        Cell_Color = 32
        Cell_HorizontalAlignment = 33
        Cell_VerticalAlignment = 34

        ' Intervallo di celle
        Range_Merge = 41
        Range_MergeVerticale = 42
        Range_Color = 43
        Range_FontSize = 44
        Range_CellFormat = 45
    End Enum

    ''' <summary>
    ''' Esporta una griglia in un file Excel
    ''' </summary>
    ''' <param name="griglia">Griglia da esportare</param>
    ''' <returns>1 in caso di successo, 0 se annullato o senza righe, -1 in caso di errore</returns>
    Friend Function XLS_EsportaGriglia(ByVal griglia As DataGridView) As Integer

        Dim nFile As String = ""
        Dim nRighe As Integer
        Dim nColonne As Integer

        Dim coordinataFile As String

        Dim minColonna, maxColonna As Integer
        Dim maxRiga As Integer
        Dim coordinata As String

        Try
            ' Imposta valori specifici
            nColonne = 0
            ' nRighe counts sheet rows and starts at 1 for the header, so a value above 1
            ' means at least one selected row was written.
            nRighe = 1
            minColonna = 0
            ' Applica formattazione
            maxRiga = 1
            maxColonna = 1
            coordinata = "A1"
            coordinataFile = "A1:A1"
            ' Nome file di uscita
            nFile = File_GetNewName(systemDB.VociLingua(9999, "File Excel"), "xls")
            ' Se l'utente ha annullato la selezione del file torna a Menu
            If (nFile = "") Then
                ' False converts to 0; Excel has not been started yet.
                XLS_EsportaGriglia = False
                Exit Function
            End If
            ' Apre istanza Excel
            Dim xls, xlb, xlt As Object
            xls = CreateObject("Excel.Application")
            xlb = xls.Workbooks.Add
            xlt = xlb.Worksheets(1)
            ' Colonne e intestazioni
            nColonne = 0
            ' Only visible columns are exported, packed to the left in Columns index order, so
            ' hidden columns leave no gaps.
            For k = minColonna To griglia.Columns.Count - 1
                If griglia.Columns(k).Visible Then
                    nColonne += 1
                    With xlt.cells(1, nColonne)
                        .Font.Bold = True
                        .value = griglia.Columns(k).HeaderText
                    End With
                End If
            Next
            ' Only selected rows are exported, in grid row order rather than selection order.
            For j As Integer = 0 To griglia.Rows.Count - 1
                If (griglia.Rows(j).Selected = True) Then
                    ' Vera altezza
                    nRighe += 1
                    ' nColonne restarts for each row and advances only on visible columns,
                    ' exactly as in the header loop, so values stay under their headings.
                    nColonne = 0
                    ' Valori, ciclo sulla Y
                    For i As Integer = minColonna To griglia.Columns.Count - 1
                        ' Stampa solo se visibile
                        If griglia.Columns(i).Visible Then
                            ' O il vero ordine delle colonne
                            nColonne += 1
                            ' XLS
                            xlt.cells(nRighe, nColonne).value = griglia.Rows(j).Cells(i).Value
                        End If
                    Next i
                End If
            Next j
            ' Auto-fit colonne
            Try
                ' Autofit and the table are cosmetic: any error here is swallowed so the data
                ' is still saved.
                For i As Integer = 1 To xlt.usedrange.columns.count
                    xlt.columns.item(i).EntireColumn.AutoFit()
                Next
                ' XLS Specific
                maxRiga = xlt.usedrange.rows.count
                maxColonna = xlt.usedrange.columns.count
                ' e.g. 10 used rows and 3 columns give C10, so the table spans A1:C10.
                coordinata = getCoordinate(maxRiga, maxColonna)
                coordinataFile = "A1:" & coordinata
                ' Table style e filtri
                xlt.ListObjects.Add(1, xlt.Range(coordinataFile), , 1).Name = "Tabella1"
                xlt.ListObjects("Tabella1").TableStyle = "TableStyleMedium2"
            Catch ex As Exception

            End Try
            ' Salvataggio
            If (nRighe > 1) Then
                ' With no selected rows the workbook is closed without saving and 0 is
                ' returned.
                xlb.SaveAs(nFile)
            Else
                xlb.close()
            End If
            ' Rilascio
            xlt = Nothing
            ' References are dropped and a collection forced so the COM wrappers can be
            ' released and the Excel process can end after Quit.
            xlb = Nothing
            xls.Quit()
            xls = Nothing
            ' Ottimizza memoria
            GC.Collect()
            ' Attiva file
            If (nRighe > 1) Then
                ' The file is opened with its associated program only if SaveAs actually
                ' produced it.
                If My.Computer.FileSystem.FileExists(nFile) Then
                    Process.Start(nFile)
                End If

                ' Si considera RETURN = 1
                Return 1
            Else
                Return 0
            End If
        Catch ex As Exception
            ' In caso di errore stampo un messaggio
            ExceptionMessage(ex)
            XLS_EsportaGriglia = -1
        End Try

    End Function

    ''' <summary>
    ''' Esporta dati generici (preventivamente formattati o in formato tabella) su foglio Excel
    ''' </summary>
    ''' <param name="tabellaDati">Dati da esportare (tabella)</param>
    ''' <param name="tabellaFormattazione">Elenco di comandi di formattazione da applicare</param>
    ''' <returns>1 in caso di successo, 0 se annullato o senza dati, -1 in caso di errore</returns>
    Friend Function XLS_EsportaDati(ByVal tabellaDati As Object, ByVal tabellaFormattazione As List(Of XLS_formatStatement)) As Integer
        Dim filename As String = ""
        Dim numRighe, numColonne As Integer
        Dim xls, xlb, xls_sheet As Object
        Dim formatInstruction As XLS_formatStatement
        Dim esito As Integer

        Try
            ' Setup rapido parametri
            numRighe = 0
            numColonne = 0

            ' Valida i dati passati
            If (tabellaDati Is Nothing) Then
                Return 0
            ElseIf (IsArray(tabellaDati)) Then
                ' Upper bounds are inclusive: an array declared (2, 1) gives numColonne 2 and
                ' numRighe 1, i.e. 3 columns by 2 rows.
                numColonne = tabellaDati.GetUpperBound(0)
                numRighe = tabellaDati.GetUpperBound(1)
            Else
                ' Tipologia di dato non supportata
                Return -1
            End If

            ' Nome file di uscita
            filename = File_GetNewName(systemDB.VociLingua(9999, "File Excel"), "xls")
            ' Cancelling the file choice returns 0 before Excel is started.
            If (filename = "") Then Return 0

            ' Setup struttura base e fogli dati
            xls = CreateObject("Excel.Application")
            xlb = xls.Workbooks.Add
            ' Formatting is applied before the data, so a text cell format is already in place
            ' when values are written. A command returning -1 does not stop the export.
            xls_sheet = xlb.Worksheets(1)

            ' FORMATO
            For Each formatInstruction In tabellaFormattazione
                ' Applica lo specifico comando
                esito = XLS_Formatta(xls_sheet, formatInstruction)
            Next

            ' TABELLA DATI
            For riga As Integer = 0 To numRighe
                ' Element (colonna, riga) goes to sheet cell (riga + 1, colonna + 1), so (0,
                ' 0) lands in A1. Nothing leaves the cell empty; other values are written as
                ' their ToString text.
                For colonna As Integer = 0 To numColonne
                    ' Controlla che vi sia un dato
                    If (Not (tabellaDati(colonna, riga) Is Nothing)) Then
                        ' Dato presente
                        xls_sheet.cells(riga + 1, colonna + 1).value = tabellaDati(colonna, riga).ToString
                    End If
                Next
            Next

            ' Salvataggio
            If (numRighe > 0) Then
                ' Only numRighe > 0, at least two rows, is saved; a single-row array closes
                ' the workbook unsaved and returns 0.
                xlb.SaveAs(filename)
            Else
                xlb.close()
            End If

            ' Rilascio
            xls_sheet = Nothing
            xlb = Nothing
            xls.Quit()
            xls = Nothing

            ' Ottimizza memoria
            GC.Collect()

            ' Attiva file
            If (numRighe > 0) Then
                If My.Computer.FileSystem.FileExists(filename) Then
                    Process.Start(filename)
                End If

                ' A buon fine
                Return 1
            Else
                ' False converts to 0 for the Integer result.
                Return False
            End If

        Catch ex As Exception
            ' In caso di errore stampo un messaggio
            ExceptionMessage(ex)
            XLS_EsportaDati = -1
        End Try

    End Function

    ''' <summary>
    ''' Applica uno specifico comando di formattazione XLS
    ''' </summary>
    ''' <param name="actSheet">Pagina di excel corrente (in uso)</param>
    ''' <param name="comando">Dettagli del comando da applicare</param>
    ''' <returns>1 in caso di successo, 0 se nessun comando applicato, -1 in caso di errore</returns>
    Private Function XLS_Formatta(ByVal actSheet As Object, ByVal comando As XLS_formatStatement) As Integer
        Dim val As Integer = 0
        Dim strVal As String = ""

        Try
            ' Guardia
            If (comando.tipo = XLS_formatType.No_op) Then
                Return 0
            End If

            ' PRE-OP: Raccolgo il valore numerico standard e valido per la formattazione
            Select Case (comando.tipo)
                ' Contenuto (testo o numero)
                Case XLS_formatType.Col_ColumnWidth, XLS_formatType.Range_FontSize
                    ' Valido solo se numerico
                    If (IsNumeric(comando.valore)) Then
                        ' Converto in numerico
                        val = CInt(comando.valore)
                    Else
                        ' Errore
                        Return -1
                    End If

                    ' Alignment
                Case XLS_formatType.Col_HorizontalAlignment, XLS_formatType.Cell_HorizontalAlignment
                    ' Excel's xlLeft, xlRight and xlCenter constants.
                    Select Case (comando.valore)
                        Case "left"
                            val = -4131
                        Case "right"
                            val = -4152
                        Case "center"
                            val = -4108
                        Case Else
                            Return -1
                    End Select
                Case XLS_formatType.Cell_VerticalAlignment
                    ' Excel's xlTop, xlBottom and xlCenter constants.
                    Select Case (comando.valore)
                        Case "top"
                            val = -4160
                        Case "bottom"
                            val = -4107
                        Case "center"
                            val = -4108
                        Case Else
                            Return -1
                    End Select

                    ' Font e sfondo
                Case XLS_formatType.Col_Color, XLS_formatType.Range_Color, XLS_formatType.Cell_Color
                    ' These numbers are ColorIndex palette positions, not RGB values.
                    Select Case (comando.valore)
                        Case "azzurro"
                            val = 37
                        Case "giallo"
                            val = 6
                        Case "verde"
                            val = 43
                        Case "viola"
                            val = 54
                        Case "arancio"
                            val = 45
                        Case "nessuno"
                            val = 0
                        Case Else
                            Return -1
                    End Select

                    ' Formato cella
                Case XLS_formatType.Range_CellFormat
                    ' "@" is Excel's text number format and "0" its whole-number format.
                    Select Case (comando.valore)
                        Case "text"
                            strVal = "@"
                        Case "integer"
                            strVal = "0"
                        Case Else
                            Return -1
                    End Select
            End Select

            ' APPLICA COMANDI
            Select Case (comando.tipo)

                ' Cella singola
                Case XLS_formatType.Cell_FontBold, XLS_formatType.Cell_Color, _
                        XLS_formatType.Cell_HorizontalAlignment, XLS_formatType.Cell_VerticalAlignment

                    ' Coordinate (cX = colonna, cY = riga)
                    Dim l_c, l_r As Integer
                    ' Both coordinates must be numeric, otherwise -1 is returned and nothing
                    ' is changed.
                    If (IsNumeric(comando.cX)) Then
                        l_c = CInt(comando.cX)
                    Else
                        ' Errore
                        Return -1
                    End If
                    If (IsNumeric(comando.cY)) Then
                        l_r = CInt(comando.cY)
                    Else
                        ' Errore
                        Return -1
                    End If

                    Select Case (comando.tipo)
                        Case XLS_formatType.Cell_Color
                            actSheet.Cells(l_r, l_c).Interior.ColorIndex = val
                        Case XLS_formatType.Cell_FontBold
                            actSheet.Cells(l_r, l_c).Font.Bold = True
                        Case XLS_formatType.Cell_HorizontalAlignment
                            actSheet.Cells(l_r, l_c).HorizontalAlignment = val
                        Case XLS_formatType.Cell_VerticalAlignment
                            actSheet.Cells(l_r, l_c).VerticalAlignment = val
                    End Select

                    ' Colonna intera
                Case XLS_formatType.Col_ColumnWidth, XLS_formatType.Col_HorizontalAlignment, XLS_formatType.Col_Color
                    ' Coordinate (cY = colonna)
                    Dim l_c As Integer
                    ' Column commands read the column number from cY only; cX is ignored.
                    If (IsNumeric(comando.cY)) Then
                        l_c = CInt(comando.cY)
                    Else
                        ' Errore
                        Return -1
                    End If

                    Select Case (comando.tipo)
                        Case XLS_formatType.Col_Color
                            actSheet.Columns(l_c).Interior.ColorIndex = val
                        Case XLS_formatType.Col_ColumnWidth
                            actSheet.Columns(l_c).ColumnWidth = val
                        Case XLS_formatType.Col_HorizontalAlignment
                            actSheet.Columns(l_c).HorizontalAlignment = val
                    End Select

                    ' Range di celle
                Case XLS_formatType.Range_CellFormat, XLS_formatType.Range_Color, XLS_formatType.Range_FontSize, _
                        XLS_formatType.Range_Merge, XLS_formatType.Range_MergeVerticale
                    ' Coordinate (cX = inizio, cY = fine)
                    Dim sRiga, sColonna As String
                    Dim xRange, xRangeFine As String

                    ' Controllo validità delle coordinate
                    Dim px As Integer
                    ' Each end of a range is written "row:column"; e.g. cX "1:1" and cY "2:3"
                    ' give A1:C2. A missing colon, or one in first position, returns -1 before
                    ' the sheet is touched.
                    px = comando.cX.IndexOf(":")
                    If (px <= 0) Then
                        Return -1
                    Else
                        sRiga = comando.cX.Substring(0, px)
                        sColonna = comando.cX.Substring(px + 1)
                    End If
                    If Not (IsNumeric(sRiga) And IsNumeric(sColonna)) Then
                        Return -1
                    End If
                    xRange = getCoordinate(CInt(sRiga), CInt(sColonna))
                    If (xRange = "") Then
                        Return -1
                    End If
                    px = comando.cY.IndexOf(":")
                    If (px <= 0) Then
                        Return -1
                    Else
                        sRiga = comando.cY.Substring(0, px)
                        sColonna = comando.cY.Substring(px + 1)
                    End If
                    If Not (IsNumeric(sRiga) And IsNumeric(sColonna)) Then
                        Return -1
                    End If
                    xRangeFine = getCoordinate(CInt(sRiga), CInt(sColonna))
                    If (xRangeFine = "") Then
                        Return -1
                    End If
                    xRange = xRange + ":" + xRangeFine
                    ' Applico i comandi
                    Select Case (comando.tipo)
                        Case XLS_formatType.Range_CellFormat
                            actSheet.Range(xRange).NumberFormat = strVal
                        Case XLS_formatType.Range_Color
                            actSheet.Range(xRange).Interior.ColorIndex = val
                        Case XLS_formatType.Range_FontSize
                            actSheet.Range(xRange).Font.Size = val
                        Case XLS_formatType.Range_Merge
                            actSheet.Range(xRange).Merge()
                        Case XLS_formatType.Range_MergeVerticale
                            ' Alignment and wrap are set on every cell before merging, so the
                            ' top-left cell that survives the merge carries them.
                            actSheet.Range(xRange).HorizontalAlignment = -4108
                            actSheet.Range(xRange).VerticalAlignment = -4108
                            actSheet.Range(xRange).WrapText = True
                            actSheet.Range(xRange).Merge()
                    End Select

                    ' Comando non riconosciuto
                Case Else
                    ' Types not listed in any group report 0, not -1.
                    Return 0
            End Select

            ' Tutto correttamente completato
            Return 1

        Catch ex As Exception
            ' Eccezione
            ExceptionMessage(ex)
            ' Errors raised by Excel show a message and return -1 for this command only.
            Return -1
        End Try

    End Function

    ''' <summary>
    ''' Calcola la coordinata XLS (A1, B10...) in base ad indirizzo numerico di RIGA (prima) e COLONNA (poi)
    ''' </summary>
    ''' <param name="riga">Riga (dipende da foglio di lavoro)</param>
    ''' <param name="colonna">Colonna</param>
    ''' <returns>Stringa contenente la coordinata (in caso di errore viene restituito "")</returns>
    Private Function getCoordinate(ByVal riga As Integer, ByVal colonna As Integer) As String
        Dim XCol As Integer
        Dim YCol As Integer
        Dim coordinata = ""

        Try
            ' Coordinate
            XCol = colonna \ 26
            YCol = colonna Mod 26
            ' An exact multiple of 26 leaves remainder 0, so one is borrowed from the first
            ' letter and the last becomes Z: 52 gives XCol 1, YCol 26, that is AZ.
            If (YCol = 0) Then
                XCol = XCol - 1
                YCol = 26
            End If
            ' Tengo conto della crescita sui 2 caratteri (max 702 colonne)
            If (XCol = 0) Then
                coordinata = ""
            ElseIf (XCol <= 26) Then
                coordinata = Convert.ToChar(64 + XCol)
            Else
                ' Max estensione raggiunta
                Return -1
            End If

            coordinata += Convert.ToChar(64 + YCol)

            ' The row is appended unchanged, e.g. row 5 and column 28 give AB5.
            coordinata += riga.ToString

            ' Restituisce la coordinata
            Return coordinata

        Catch ex As Exception
            ' Eccezione
            ExceptionMessage(ex)
            Return ""
        End Try

    End Function

End Module
