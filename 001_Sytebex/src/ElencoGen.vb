''' <summary>
''' Generic list window, told apart by tipoElenco: print headers ("INT"), default NDN texts ("NDN"),
''' standard texts ("TXT"), tariffs ("Tariffe"), change log ("LogModifiche"), attachments
''' ("Allegati_Ditta"/"Allegati_Lav"), services performed ("Prestazioni", kind in subTipo) and
''' archived worker lists ("Stampe_ElenchiLavoratori" modal chooser, "Stampe_ElenchiLavoratori_Man").
''' </summary>
Public Class ElencoGen

  ''' <summary>
  ''' Chooses the title, the visible buttons, the query in CaricaDati and what Apri and Elimina do.
  ''' It must be set before the form loads, since Load reads it.
  ''' </summary>
  Public tipoElenco As String = ""
  ''' <summary>
  ''' Only the Prestazioni query uses it, passed through unchanged.
  ''' </summary>
  Public subTipo As String = ""
  Public codice As Integer = 0
  ''' <summary>
  ''' Input for the attachment and services queries. It is also the output of the
  ''' Stampe_ElenchiLavoratori chooser, where Conferma replaces it with the selected codes.
  ''' </summary>
  Public elencoCodici As New List(Of Integer)
  ''' <summary>
  ''' Any value other than "D" makes CaricaDati use the workers' services query.
  ''' </summary>
  Public tipoCodici As String = ""            '"D" ditte, "L" lavoratori
  ''' <summary>
  ''' #1/1/1900# marks an unset date: LeggiLabel adds a date to the title only when it differs.
  ''' LogModifiche uses only dataInizio, Prestazioni uses both.
  ''' </summary>
  Public dataInizio As DateTime = #1/1/1900#
  Public dataFine As DateTime = #1/1/1900#
  ''' <summary>
  ''' Passed only to the Prestazioni query.
  ''' </summary>
  Public flagOperazioneAnnullata As Boolean = False
  ''' <summary>
  ''' Set at the end of Load. Activated also fires on the first show, and this flag stops it from
  ''' loading the list a second time right after Load.
  ''' </summary>
  Private _caricato As Boolean = False

  Private Sub ElencoGen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Try
      ColoraForm(Me)
      LeggiLabel()
      Aggiorna()
      _caricato = True
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  ''' <summary>
  ''' Lists edited in other windows (tariffs, attachments, archived prints) reload when the window
  ''' gets the focus back.
  ''' </summary>
  Private Sub ElencoGen_Activated(sender As Object, e As EventArgs) Handles Me.Activated
    ' The other kinds keep their rows until Aggiorna is pressed.
    If _caricato And (tipoElenco = "Tariffe" Or tipoElenco.StartsWith("Allegati") Or tipoElenco = "Stampe_ElenchiLavoratori_Man") Then Aggiorna()
  End Sub

  Private Sub ElencoGen_Resize(sender As Object, e As EventArgs) Handles Me.Resize
    ColoraForm(Me)
  End Sub

  Private Sub LeggiLabel()
    Dim titolo As String = ""
    ' Case Else covers both Stampe_ElenchiLavoratori kinds and any unknown kind.
    Select Case tipoElenco
      Case "INT" : titolo = systemDB.VociLingua(9999, "Intestazione delle stampe")
      Case "NDN" : titolo = systemDB.VociLingua(9999, "Default NDN apparati")
      Case "TXT" : titolo = systemDB.VociLingua(9999, "Gestione testi")
      Case "Tariffe" : titolo = systemDB.VociLingua(9999, "Tariffe")
      Case "LogModifiche" : titolo = systemDB.VociLingua(9999, "Ultime modifiche")
      Case "Allegati_Ditta", "Allegati_Lav" : titolo = systemDB.VociLingua(9999, "Gestione allegati")
      Case "Prestazioni" : titolo = systemDB.VociLingua(9999, "Prestazioni effettuate")
      Case Else : titolo = systemDB.VociLingua(9999, "Stampe archiviate - Elenchi lavoratori")
    End Select
    ' Each set date adds a " - date" part, so with both dates set the title is followed by the
    ' start and then the end date.
    If dataInizio <> #1/1/1900# Then titolo &= " - " & dataInizio.ToShortDateString
    If dataFine <> #1/1/1900# Then titolo &= " - " & dataFine.ToShortDateString
    Me.Text = titolo

    ' Each kind shows only the buttons it uses.
    ToolStripButtonSeleziona.Visible = tipoElenco.StartsWith("Allegati") Or tipoElenco.StartsWith("Stampe_") Or tipoElenco = "Prestazioni"
    ToolStripButtonAdd.Visible = tipoElenco = "Tariffe"
    ' Apri is hidden for the chooser, which confirms instead, and for NDN and TXT, which edit
    ' their text in PanelValore.
    ToolStripButtonApri.Visible = tipoElenco <> "Stampe_ElenchiLavoratori" And tipoElenco <> "NDN" And tipoElenco <> "TXT"
    ' Delete is shown only for tariffs and the editable archived lists, which is why
    ' ToolStripButtonElimina_Click has just two branches.
    ToolStripButtonElimina.Visible = tipoElenco = "Tariffe" Or tipoElenco = "Stampe_ElenchiLavoratori_Man"
    ToolStripButtonStampa.Visible = tipoElenco = "Stampe_ElenchiLavoratori_Man"
    ToolStripButtonCartella.Visible = tipoElenco.StartsWith("Allegati")
    ToolStripButtonConferma.Visible = tipoElenco = "Stampe_ElenchiLavoratori"
    ' The Excel export depends on a permission, not on the list kind.
    ToolStripButtonExcel.Visible = CustPermesso("modulo_1")
    PanelValore.Visible = tipoElenco = "NDN" Or tipoElenco = "TXT"

    ToolStripButtonAggiorna.Text = systemDB.get_VociLingua(5563, ToolStripButtonAggiorna.Text)
    ToolStripButtonSeleziona.Text = systemDB.get_VociLingua(9999, ToolStripButtonSeleziona.Text)
    ToolStripButtonAdd.Text = systemDB.get_VociLingua(3054, ToolStripButtonAdd.Text)
    ToolStripButtonApri.Text = systemDB.get_VociLingua(9999, ToolStripButtonApri.Text)
    ToolStripButtonElimina.Text = systemDB.get_VociLingua(9999, ToolStripButtonElimina.Text)
    ToolStripButtonStampa.Text = systemDB.get_VociLingua(9999, ToolStripButtonStampa.Text)
    ToolStripButtonCartella.Text = systemDB.get_VociLingua(9999, ToolStripButtonCartella.Text)
    ToolStripButtonExcel.Text = systemDB.get_VociLingua(9999, ToolStripButtonExcel.Text)
    ToolStripButtonConferma.Text = systemDB.get_VociLingua(9999, ToolStripButtonConferma.Text)
    LabelValore.Text = systemDB.get_VociLingua(9999, LabelValore.Text)
    ButtonSalvaValore.Text = systemDB.get_VociLingua(3014, ButtonSalvaValore.Text)
  End Sub

  ''' <summary>
  ''' Reads the rows of the list kind. Returns Nothing for an unknown kind.
  ''' </summary>
  Friend Function CaricaDati() As DataTable
    Dim dt As DataTable = Nothing
    ' An unknown kind matches no case and the method returns Nothing.
    Select Case tipoElenco
      Case "INT"
        dt = archivioDB.GetDataTable("ElencoINT")
      Case "NDN"
        dt = archivioDB.GetDataTable("ElencoNDN")
        ' NDN and TXT rows get a computed Valore column, filled row by row from the stored text
        ' records through LeggiValore. The "@@@@@" marker is stripped, so it never shows in the
        ' grid or in TextBoxValore.
        dt.Columns.Add("Valore", Type.GetType("System.String"))
        For Each r As DataRow In dt.Rows
          r("Valore") = LeggiValore("", "NDN", r("Rif1").ToString, r("Rif2").ToString).valore.Replace("@@@@@", "")
        Next
      Case "TXT"
        dt = archivioDB.GetDataTable("ElencoTXT")
        dt.Columns.Add("Valore", Type.GetType("System.String"))
        For Each r As DataRow In dt.Rows
          ' TXT texts are keyed by Codice alone. Both references are passed as "@@@@@", so a
          ' missing record is built without them.
          r("Valore") = LeggiValore(r("Codice").ToString, "TXT", "@@@@@", "@@@@@").valore.Replace("@@@@@", "")
        Next
      Case "Tariffe"
        dt = archivioDB.GetDataTable("ElencoTariffe")
      Case "LogModifiche"
        dt = archivioDB.GetDataTable("LogModifiche", "", 0, dataInizio)
      Case "Allegati_Ditta"
        dt = archivioDB.GetDataTable("AllegatiDitta", elencoCodici)
      Case "Allegati_Lav"
        dt = archivioDB.GetDataTable("AllegatiLav", elencoCodici)
      Case "Prestazioni"
        ' tipoCodici "D" picks the company query and anything else the worker one. The codes, the
        ' kind in subTipo, both dates and the flag are passed through.
        dt = archivioDB.GetDataTable(If(tipoCodici = "D", "PrestazioniDitta", "PrestazioniLav"), elencoCodici, subTipo, dataInizio, dataFine, flagOperazioneAnnullata)
      Case "Stampe_ElenchiLavoratori", "Stampe_ElenchiLavoratori_Man"
        ' Both archived-list kinds read the same rows; they differ only in their buttons and in
        ' what a double click does.
        dt = archivioDB.GetDataTable("ElencoStampe_ElenchiLav")
    End Select
    Return dt
  End Function

  Public Sub Aggiorna()
    Try
      ' A Nothing from CaricaDati leaves the grid with no columns, so the loop below hides
      ' nothing.
      DataGridElenco.DataSource = CaricaDati()
      ' The key columns differ by kind, so each one is hidden only when the current table has it.
      For Each nome As String In New String() {"Codice", "CodicePrestazione", "CodiceDitta", "CodiceLav", "CodiceRecord", "Ditta", "Lavoratore", "Rif1", "Rif2"}
        If DataGridElenco.Columns.Contains(nome) Then DataGridElenco.Columns(nome).Visible = False
      Next
      ' Print header codes are shown: they tell the print apart.
      If tipoElenco = "INT" Or tipoElenco = "TXT" Then DataGridElenco.Columns("Codice").Visible = True
      ' Clears any text left from the previous rows, since the edit box belongs to one selected
      ' row.
      TextBoxValore.Text = ""
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Function LeggiValore(ByVal cod As String, ByVal tipo As String, ByVal rif1 As String, ByVal rif2 As String) As Record_File
    ' Looks up the stored records for the code, kind and both references, and returns the first
    ' match as it is.
    Dim lista As List(Of Record_File) = archivioDB.Table_File_Get(cod, tipo, -99, rif1, rif2)
    Dim rec As New Record_File
    If lista.Count > 0 Then Return lista(0)
    ' With no match, a new record is built for saving. The code falls back to the kind when empty,
    ' the row is 0, and a reference is copied only when it is not "@@@@@". For example, NDN with
    ' references "A" and "B" gives codice "NDN", tipo "NDN", riga 0, rif1 "A", rif2 "B".
    rec.Reset(False)
    rec.codice = If(cod = "", tipo, cod)
    rec.tipo = tipo
    rec.riga = 0
    If rif1 <> "@@@@@" Then rec.rif1 = rif1
    If rif2 <> "@@@@@" Then rec.rif2 = rif2
    Return rec
  End Function

  ''' <summary>
  ''' colonna lets Apri read CodiceLav or CodiceDitta instead of Codice.
  ''' </summary>
  Private Function CodiceSelezionato(Optional ByVal colonna As String = "Codice") As Integer
    ' Reads the first selected row. No selection, or a non-numeric cell such as an empty key,
    ' returns 0, which Apri, Elimina and Stampa treat as nothing to do.
    If DataGridElenco.SelectedRows.Count = 0 Then Return 0
    If IsNumeric(DataGridElenco.SelectedRows(0).Cells(colonna).Value) Then Return CInt(DataGridElenco.SelectedRows(0).Cells(colonna).Value)
    Return 0
  End Function

  Private Function CodiciSelezionati() As List(Of Integer)
    Dim lista As New List(Of Integer)
    For Each riga As DataGridViewRow In DataGridElenco.SelectedRows
      ' Expects a numeric Codice in every selected row; CInt raises for any other value.
      lista.Add(CInt(riga.Cells("Codice").Value))
    Next
    Return lista
  End Function

  Private Sub ToolStripButtonAggiorna_Click(sender As Object, e As EventArgs) Handles ToolStripButtonAggiorna.Click
    Aggiorna()
  End Sub

  Private Sub ToolStripButtonSeleziona_Click(sender As Object, e As EventArgs) Handles ToolStripButtonSeleziona.Click
    For Each riga As DataGridViewRow In DataGridElenco.Rows
      ' Inverts the selection row by row: with 2 of 5 rows selected, the other 3 end up selected.
      riga.Selected = Not riga.Selected
    Next
  End Sub

  Private Sub ToolStripButtonAdd_Click(sender As Object, e As EventArgs) Handles ToolStripButtonAdd.Click
    ' The selected tariff, if any, is the model of the new one.
    ApriScheda("Tariffa", 0, 0, CodiceSelezionato(), "")
  End Sub

  Private Sub ToolStripButtonApri_Click(sender As Object, e As EventArgs) Handles ToolStripButtonApri.Click
    Dim cod As Integer
    Try
      If DataGridElenco.SelectedRows.Count = 0 Then Exit Sub
      Select Case tipoElenco
        Case "INT"
          ' Print headers are edited in Text3_Edit, keyed by the Codice text. The dialog is modal
          ' and is disposed as soon as it closes.
          Dim dlg As New Text3_Edit
          dlg.tipo = "INT"
          dlg.codice = DataGridElenco.SelectedRows(0).Cells("Codice").Value.ToString
          dlg.ShowDialog(Me)
          dlg.Dispose()
        Case "Tariffe"
          cod = CodiceSelezionato()
          ' A code of 0, or a non-numeric cell, opens nothing.
          If cod > 0 Then ApriScheda("Tariffa", cod, 0, 0, "")
        Case "Allegati_Ditta"
          cod = CodiceSelezionato()
          If cod > 0 Then ApriScheda("D_Allegato", cod, 0, 0, "")
        Case "Allegati_Lav"
          cod = CodiceSelezionato()
          If cod > 0 Then ApriScheda("L_Allegato", cod, 0, 0, "")
        Case "Stampe_ElenchiLavoratori_Man"
          ' For the editable archived lists, opening means printing the selected list.
          ToolStripButtonStampa_Click(sender, e)
        Case Else
          ' Change log and services: open the worker, or else the company, of the row.
          cod = CodiceSelezionato("CodiceLav")
          If cod > 0 Then
            ' A row that has both a worker and a company opens the worker.
            ApriScheda("Lavoratore", cod, 0, 0, "")
          Else
            cod = CodiceSelezionato("CodiceDitta")
            If cod > 0 Then ApriScheda("Ditta", cod, 0, 0, "")
          End If
      End Select
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub ToolStripButtonElimina_Click(sender As Object, e As EventArgs) Handles ToolStripButtonElimina.Click
    Dim cod As Integer = CodiceSelezionato()
    Dim esito As Integer
    Try
      ' Nothing is asked when no row, or a row without a numeric code, is selected.
      If cod <= 0 Then Exit Sub
      If Messaggio(TipoMsg.YesNo, systemDB.VociLingua(9999, "Eliminare l'elemento selezionato?")) <> MsgBoxResult.Yes Then Exit Sub
      ' The button shows only for Tariffe and Stampe_ElenchiLavoratori_Man, so the Else branch
      ' deletes an archived print.
      If tipoElenco = "Tariffe" Then
        esito = archivioDB.Table_Tariffe_Delete(cod, True)
      Else
        esito = archivioDB.Table_Stampa_Delete(cod, True)
      End If
      ' A negative result means the delete failed. The list is reloaded in both cases.
      If esito < 0 Then Messaggio(TipoMsg.Exclamation, systemDB.get_VociLingua(2084, "Errore. Documento non eliminato"))
      Aggiorna()
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub ToolStripButtonStampa_Click(sender As Object, e As EventArgs) Handles ToolStripButtonStampa.Click
    Dim cod As Integer = CodiceSelezionato()
    ' Prints the selected archived list; a missing or non-numeric code prints nothing.
    If cod > 0 Then stampaSingola(FunzioniStampa.TipoStampa.stampaArchiviata, cod, 0, True, False)
  End Sub

  ''' <summary>
  ''' Moves the selected attachments to another folder, keeping the file names.
  ''' </summary>
  Private Sub ToolStripButtonCartella_Click(sender As Object, e As EventArgs) Handles ToolStripButtonCartella.Click
    Dim dlg As New FolderBrowserDialog
    Try
      If DataGridElenco.SelectedRows.Count = 0 Then
        Messaggio(TipoMsg.Exclamation, systemDB.get_VociLingua(9999, "Nessun elemento selezionato"))
        Exit Sub
      End If
      If dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
        ' Company attachments pass "D" and any other attachment kind passes "L", together with the
        ' codes of all selected rows. A negative result is reported, and the list is reloaded
        ' after either outcome so the new paths show.
        If archivioDB.CambiaPathAllegati(If(tipoElenco = "Allegati_Ditta", "D", "L"), CodiciSelezionati(), dlg.SelectedPath) < 0 Then
          Messaggio(TipoMsg.Exclamation, systemDB.get_VociLingua(2084, "Errore. Documento non salvato"))
        End If
        Aggiorna()
      End If
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub ToolStripButtonExcel_Click(sender As Object, e As EventArgs) Handles ToolStripButtonExcel.Click
    Try
      ' Refuses when no row is selected; otherwise it hands the grid to XLS_EsportaGriglia.
      If DataGridElenco.SelectedRows.Count = 0 Then
        Messaggio(TipoMsg.Exclamation, systemDB.get_VociLingua(9999, "Nessun elemento selezionato"))
        Exit Sub
      End If
      XLS_EsportaGriglia(Me.DataGridElenco)
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  ''' <summary>
  ''' Modal chooser: hands the selected archived lists back in elencoCodici.
  ''' </summary>
  Private Sub ToolStripButtonConferma_Click(sender As Object, e As EventArgs) Handles ToolStripButtonConferma.Click
    ' No DialogResult is set. The caller reads elencoCodici after ShowDialog, and closing the
    ' window any other way leaves the list it passed in unchanged.
    elencoCodici = CodiciSelezionati()
    Me.Close()
  End Sub

  Private Sub DataGridElenco_DoubleClick(sender As Object, e As EventArgs) Handles DataGridElenco.DoubleClick
    ' In the chooser a double click confirms the selection; in every other kind it runs Apri.
    If tipoElenco = "Stampe_ElenchiLavoratori" Then ToolStripButtonConferma_Click(sender, e) Else ToolStripButtonApri_Click(sender, e)
  End Sub

  Private Sub DataGridElenco_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridElenco.SelectionChanged
    ' Only NDN and TXT show the panel. It shows the Valore of the first selected row, already
    ' stripped of "@@@@@" by CaricaDati.
    If PanelValore.Visible And DataGridElenco.SelectedRows.Count > 0 Then
      TextBoxValore.Text = DataGridElenco.SelectedRows(0).Cells("Valore").Value.ToString
    End If
  End Sub

  ''' <summary>
  ''' NDN and TXT: writes the text of the selected row (a_File, kind NDN keyed by Rif1/Rif2, kind
  ''' TXT keyed by Codice).
  ''' </summary>
  Private Sub ButtonSalvaValore_Click(sender As Object, e As EventArgs) Handles ButtonSalvaValore.Click
    Dim rec As Record_File
    Dim lista As New List(Of Record_File)
    Try
      If DataGridElenco.SelectedRows.Count = 0 Then Exit Sub
      With DataGridElenco.SelectedRows(0)
        If tipoElenco = "NDN" Then
          ' The record is looked up again rather than taken from the grid. An existing one keeps
          ' its key, and a missing one is built new as in LeggiValore.
          rec = LeggiValore("", "NDN", .Cells("Rif1").Value.ToString, .Cells("Rif2").Value.ToString)
        Else
          rec = LeggiValore(.Cells("Codice").Value.ToString, "TXT", "@@@@@", "@@@@@")
        End If
      End With
      ' Only the trimmed text is stored: "  ab " is saved as "ab", and an empty box saves an empty
      ' value.
      rec.valore = TextBoxValore.Text.Trim
      lista.Add(rec)
      If archivioDB.Table_File_Save(lista, True) < 0 Then
        Messaggio(TipoMsg.Exclamation, systemDB.get_VociLingua(2084, "Errore. Documento non salvato"))
      End If
      ' Reloading rebuilds the Valore column from the stored records and clears the edit box.
      Aggiorna()
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

End Class
