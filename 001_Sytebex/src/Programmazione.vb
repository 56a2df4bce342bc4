''' <summary>
''' Health-surveillance schedule of the workers in elencoLavoratori: one row per due check (last
''' done, next due, period). Rows already past their due date are coloured.
''' </summary>
Public Class Programmazione

  ''' <summary>
  ''' This list must be filled before the form is shown, because Load calls Aggiorna, which reads
  ''' exactly these worker codes.
  ''' </summary>
  Public elencoLavoratori As New List(Of Integer)
  ''' <summary>
  ''' The table bound to the grid, replaced on each Aggiorna.
  ''' </summary>
  Private _elenco As DataTable = Nothing

  Private Sub Programmazione_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Try
      ColoraForm(Me)
      Me.Text = systemDB.VociLingua(1075, "Programmazione accertamenti")
      ToolStripButtonAggiorna.Text = systemDB.get_VociLingua(5563, ToolStripButtonAggiorna.Text)
      ToolStripButtonApri.Text = systemDB.get_VociLingua(9999, ToolStripButtonApri.Text)
      ToolStripButtonStampa.Text = systemDB.get_VociLingua(9999, ToolStripButtonStampa.Text)
      ToolStripButtonExcel.Text = systemDB.get_VociLingua(9999, ToolStripButtonExcel.Text)
      ' The Excel export button is visible only when CustPermesso grants "modulo_1".
      ToolStripButtonExcel.Visible = CustPermesso("modulo_1")
      Aggiorna()
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub Programmazione_Resize(sender As Object, e As EventArgs) Handles Me.Resize
    ColoraForm(Me)
  End Sub

  Public Sub Aggiorna()
    Try
      ' Each refresh builds a new table and rebinds it, so the column setup and colouring below
      ' must be repeated after every binding.
      _elenco = archivioDB.GetDataTable("Programmazione", elencoLavoratori, "", #1/1/1900#, #1/1/1900#, False)
      DataGridElenco.DataSource = _elenco
      ' These columns stay in the bound table though hidden. The print and open commands read
      ' codes and details from them, and TipoScadenza drives the colouring.
      For Each nome As String In New String() {"NumRiga", "CodiceDitta", "CodiceLavoratore", "Asl", "Note", "ComuneProv", "Sede", "Sesso", "TipoAccertamento", "TipoScadenza"}
        DataGridElenco.Columns(nome).Visible = False
      Next
      DataGridElenco.Columns("DittaReparto").HeaderText = systemDB.get_VociLingua(9999, "Azienda / Reparto")
      DataGridElenco.Columns("Nome").HeaderText = systemDB.get_VociLingua(9999, "Nome")
      DataGridElenco.Columns("DataNasc").HeaderText = systemDB.get_VociLingua(9999, "Data di nascita")
      DataGridElenco.Columns("Mansione").HeaderText = systemDB.get_VociLingua(9999, "Mansione")
      DataGridElenco.Columns("Accertamento").HeaderText = systemDB.get_VociLingua(9999, "Tipo Prestazione")
      DataGridElenco.Columns("DataLast").HeaderText = systemDB.get_VociLingua(9999, "Data ultima eseguita")
      DataGridElenco.Columns("DataNext").HeaderText = systemDB.get_VociLingua(9999, "Data scadenza")
      DataGridElenco.Columns("Periodo").HeaderText = systemDB.get_VociLingua(9999, "Periodo")
      ' Overdue rows get a LightSalmon background for the whole row; any other TipoScadenza value
      ' keeps the default style.
      For Each riga As DataGridViewRow In DataGridElenco.Rows
        If riga.Cells("TipoScadenza").Value.ToString = "past" Then riga.DefaultCellStyle.BackColor = Color.LightSalmon
      Next
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub ToolStripButtonAggiorna_Click(sender As Object, e As EventArgs) Handles ToolStripButtonAggiorna.Click
    Aggiorna()
  End Sub

  Private Sub ToolStripButtonApri_Click(sender As Object, e As EventArgs) Handles ToolStripButtonApri.Click
    Try
      ' Only the first selected row is opened, using its hidden CodiceLavoratore. With no
      ' selection nothing happens.
      If DataGridElenco.SelectedRows.Count > 0 Then ApriScheda("Lavoratore", CInt(DataGridElenco.SelectedRows(0).Cells("CodiceLavoratore").Value), 0, 0, "")
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub DataGridElenco_DoubleClick(sender As Object, e As EventArgs) Handles DataGridElenco.DoubleClick
    ToolStripButtonApri_Click(sender, e)
  End Sub

  ''' <summary>
  ''' Prints the rows shown, in the order of the grid.
  ''' </summary>
  Private Sub ToolStripButtonStampa_Click(sender As Object, e As EventArgs) Handles ToolStripButtonStampa.Click
    Dim prog As New FunzioniLoc.Record_Programmazione_Tes
    Dim det As FunzioniLoc.Record_Programmazione_Det
    Try
      prog.Reset(False)
      prog.titolo = Me.Text
      For Each riga As DataGridViewRow In DataGridElenco.Rows
        ' Values are read from the underlying DataRow, so hidden columns are available. A null
        ' date or period is skipped and keeps whatever det.Reset set.
        Dim r As DataRow = CType(riga.DataBoundItem, DataRowView).Row
        det = New FunzioniLoc.Record_Programmazione_Det
        det.Reset(False)
        det.numRiga = CInt(r("NumRiga"))
        det.codDitta = CInt(r("CodiceDitta"))
        det.dittaReparto = r("DittaReparto").ToString
        det.asl = r("Asl").ToString
        det.note = r("Note").ToString
        det.comuneProv = r("ComuneProv").ToString
        det.codLav = CInt(r("CodiceLavoratore"))
        det.sede = r("Sede").ToString
        det.nome = r("Nome").ToString
        det.sesso = r("Sesso").ToString
        If Not IsDBNull(r("DataNasc")) Then det.dataNasc = CDate(r("DataNasc"))
        det.mansione = r("Mansione").ToString
        det.accertamento = r("Accertamento").ToString
        If Not IsDBNull(r("DataLast")) Then det.dataLast = CDate(r("DataLast"))
        If Not IsDBNull(r("DataNext")) Then det.dataNext = CDate(r("DataNext"))
        If Not IsDBNull(r("Periodo")) Then det.periodo = CInt(r("Periodo"))
        prog.elencoRighe.Add(det)
      Next
      stampaProgrammazione(prog, False)
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub ToolStripButtonExcel_Click(sender As Object, e As EventArgs) Handles ToolStripButtonExcel.Click
    Try
      ' The export is refused when no row is selected; once at least one row is selected, the
      ' whole grid is passed to XLS_EsportaGriglia.
      If DataGridElenco.SelectedRows.Count = 0 Then
        Messaggio(TipoMsg.Exclamation, systemDB.get_VociLingua(9999, "Nessun elemento selezionato"))
        Exit Sub
      End If
      XLS_EsportaGriglia(Me.DataGridElenco)
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

End Class
