Partial Public Class Lavoratore
    Inherits System.Windows.Forms.Form

    ' -----------------------------------------------------------------------------------------------
    ' TAB 13 (stampe archiviate) E 14 (diario)
    ' -----------------------------------------------------------------------------------------------
    Private Sub ButtonCerca_13_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCerca_13.Click
        ' Tabs 13 and 14 share CaricaGriglia, which gets the tab number and reloads that tab's
        ' grid. The search button, the Enter key and, for tab 13, the filter radio buttons all end
        ' up here.
        CaricaGriglia(13)
    End Sub

    Private Sub ButtonCerca_14_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCerca_14.Click
        CaricaGriglia(14)
    End Sub

    Private Sub TextBoxCerca_13_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxCerca_13.KeyDown
        ' Pressing Enter in the search box runs the same handler as the search button, so both
        ' paths load the grid in the same way.
        If e.KeyCode = Keys.Enter Then
            Call ButtonCerca_13_Click(sender, e)
        End If
    End Sub

    Private Sub TextBoxCerca_14_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxCerca_14.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call ButtonCerca_14_Click(sender, e)
        End If
    End Sub

    Private Sub RadioButton_13_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonAttivi_13.CheckedChanged, _
            RadioButtonRimossi_13.CheckedChanged, RadioButtonTutti_13.CheckedChanged
        ' CheckedChanged fires for the button being cleared as well as for the one being set.
        ' Reloading only for the checked sender loads the grid once per filter change instead of
        ' twice.
        If CType(sender, RadioButton).Checked Then CaricaGriglia(13)
    End Sub

    ' -----------------------------------------------------------------------------------------------
    ' PROGRAMMAZIONE E PROTOCOLLO
    ' -----------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Same rule as the programming light: a past due date is red for a visit, orange otherwise.
    ''' </summary>
    Private Sub DataGridViewProgrammazione_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridViewProgrammazione.CellFormatting
        Try
            If e.RowIndex >= 0 AndAlso Me.DataGridViewProgrammazione.Columns.Contains("TipoScadenza") Then ' not while the grid is re-bound
                Dim Riga As DataGridViewRow = Me.DataGridViewProgrammazione.Rows(e.RowIndex)
                ' The hidden TipoScadenza value "past" marks an overdue row. A TipoAccertamento of
                ' "VI" picks red and any other type picks orange. Only the style of the cell being
                ' formatted changes, and CellFormatting runs for each cell the grid paints.
                If Riga.Cells("TipoScadenza").Value.ToString = "past" Then
                    If Riga.Cells("TipoAccertamento").Value.ToString = "VI" Then
                        e.CellStyle.BackColor = Color.Red
                    Else
                        e.CellStyle.BackColor = Color.Orange
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any error is shown through ExceptionMessage and does not propagate out of the grid's
            ' painting.
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub LabelPeriodo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelPeriodo.Click
        ' The legend is built line by line: a heading, the unit in brackets and the meaning of a
        ' period of 0. Each line is looked up through VociLingua with code 9999, and Legenda then
        ' shows the text.
        Dim stringa As String = ""
        Try
            ' Periodicità  possibili
            stringa = systemDB.VociLingua(9999, "Periodicità") + ":"
            stringa = stringa & vbCrLf & "[" + systemDB.VociLingua(9999, "mesi") + "]"
            stringa = stringa & vbCrLf & "[0] = " + systemDB.VociLingua(9999, "accertamento effettuato a discrezione del Medico Competente")
            Legenda(stringa, "")
        Catch EX As Exception
            ExceptionMessage(EX)
        End Try
    End Sub

    ' -----------------------------------------------------------------------------------------------
    ' SEMAFORI
    ' -----------------------------------------------------------------------------------------------
    ''' <summary>
    ''' A double click moves the light to the next colour (neutro, verde, arancione, rosso) and stores it.
    ''' SD_01..04 are semaforo(0..3), SN_01..11 semaforo(5..15), SN_13..16 semaforo(17..20).
    ''' A double click on a grey description (Label_SD_01..04) edits it through InputEditSemaforo.
    ''' </summary>
    Private Sub PictureBoxSemaforo_DoubleClick(sender As Object, e As EventArgs) Handles PictureBox_SD_01.DoubleClick, _
            PictureBox_SD_02.DoubleClick, PictureBox_SD_03.DoubleClick, PictureBox_SD_04.DoubleClick, PictureBox_SN_01.DoubleClick, _
            PictureBox_SN_02.DoubleClick, PictureBox_SN_03.DoubleClick, PictureBox_SN_04.DoubleClick, PictureBox_SN_05.DoubleClick, _
            PictureBox_SN_06.DoubleClick, PictureBox_SN_07.DoubleClick, PictureBox_SN_08.DoubleClick, PictureBox_SN_09.DoubleClick, _
            PictureBox_SN_10.DoubleClick, PictureBox_SN_11.DoubleClick, PictureBox_SN_13.DoubleClick, PictureBox_SN_14.DoubleClick, _
            PictureBox_SN_15.DoubleClick, PictureBox_SN_16.DoubleClick, Label_SD_01.DoubleClick, Label_SD_02.DoubleClick, _
            Label_SD_03.DoubleClick, Label_SD_04.DoubleClick
        Try
            ' A user whose Tipo is greater than Amministratore_Light is refused, and nothing is
            ' parsed or changed.
            If actUser.Tipo > TipoUtente.Amministratore_Light Then
                Messaggio(TipoMsg.Exclamation, systemDB.get_VociLingua(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
                Exit Sub
            End If
            Dim nome As String = CType(sender, Control).Name
            ' The light number is the last two characters of the control name: PictureBox_SN_07
            ' gives 7 and Label_SD_03 gives 3. Every control this handler handles has a name
            ' ending in two digits.
            Dim n As Integer = CInt(nome.Substring(nome.Length - 2))
            Dim i As Integer
            If nome.StartsWith("Label_SD_") Then
                ' A label does not cycle a colour. It edits the description of light n for this
                ' worker, and the form is then refreshed.
                InputEditSemaforo(codiceLavoratore, n)
                Aggiorna(False)
                Exit Sub
            End If
            ' The index follows the code below: PictureBox_SD_02 gives 1, PictureBox_SN_05 gives 9
            ' (n + 4) and PictureBox_SN_16 gives 19 (n + 3).
            If nome.StartsWith("PictureBox_SD_") Then
                i = n - 1
            ElseIf n <= 11 Then
                i = n + 4
            Else
                i = n + 3
            End If
            ' The worker record is read from archivioDB just before the change and written back
            ' whole. The stored value, not what the form shows, decides the next colour.
            Dim rk As Record_Lav = archivioDB.Table_Lav_Get(codiceLavoratore, True)
            ' The cycle is 0, 1, 2, 3, then back to 0, and any other stored value restarts at 0.
            Select Case rk.semaforo(i)
                Case "0" : rk.semaforo(i) = "1"
                Case "1" : rk.semaforo(i) = "2"
                Case "2" : rk.semaforo(i) = "3"
                Case Else : rk.semaforo(i) = "0"
            End Select
            ' The form refreshes only when the update reports at least one row written; otherwise
            ' the screen keeps the old colour.
            If archivioDB.Table_Lav_Update(rk, True) > 0 Then Aggiorna(False)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

End Class
