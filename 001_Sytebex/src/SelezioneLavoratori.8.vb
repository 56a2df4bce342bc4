Partial Public Class SelezioneLavoratori
    Inherits System.Windows.Forms.Form

    ' Voci della libreria delle cascate (LibCascata) per scolarità, ambito dell'invalidità e tipo di vaccinazione
    Private Const CODICE_SCOLARITA As String = "4232"
    Private Const CODICE_AMBITO As String = "4233"
    Private Const CODICE_VACCINAZIONE As String = "4234"

    ''' <summary>
    ''' Save and exit. If SalvaDati throws, neither flag is set and the form stays open with the
    ''' error shown.
    ''' </summary>
    Private Sub SalvaEsciToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaEsciToolStripButton.Click
        Try
            ' I criteri salvati passano al chiamante in _extElencoSelezioneCriteri
            SalvaDati()
            _nuoviCriteri = True
            _modificato = False
            Me.Close()
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Leaves _nuoviCriteri untouched, so, unlike save and exit, the caller is not told about new
    ''' criteria.
    ''' </summary>
    Private Sub AnnullaEsciToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnnullaEsciToolStripButton.Click
        _modificato = False
        Me.Close()
    End Sub

    Private Sub ResetToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetToolStripButton.Click
        ' Reset clears the criteria and CaricaGriglia redraws the grid to match.
        Reset()
        CaricaGriglia()
    End Sub

    ''' <summary>
    ''' Scelta da un elenco della libreria: il testo scelto va nella casella
    ''' </summary>
    Private Sub LookUp(ByVal casella As TextBox, ByVal tipo As TipoCascata, ByVal codicePadre As String)
        ' goCascata shows the list under codicePadre. An esito of 0 means an entry was chosen; any
        ' other result leaves the box unchanged. Errors are shown, not thrown.
        Try
            Dim res As resCascata = goCascata(tipo, "", codicePadre, False)
            If res.esito = 0 Then casella.Text = res.testo
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup_2_Rischio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup_2_Rischio_1.Click, _
            ButtonLookup_2_Rischio_2.Click, ButtonLookup_2_Rischio_3.Click, ButtonLookup_2_Rischio_4.Click
        ' One handler serves four buttons. The suffix after the last underscore of the button name
        ' picks the box: ButtonLookup_2_Rischio_3 gives "_3", so TextBox_2_Rischio_3. The search
        ' includes nested controls, and each list is read under code "5".
        Dim nome As String = CType(sender, Control).Name
        LookUp(CType(Me.Controls.Find("TextBox_2_Rischio" & nome.Substring(nome.LastIndexOf("_")), True)(0), TextBox), TipoCascata.R, "5")
    End Sub

    Private Sub ButtonLookup_3_scolarita_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup_3_scolarita.Click
        LookUp(TextBox_3_scolarita, TipoCascata.L, CODICE_SCOLARITA)
    End Sub

    Private Sub ButtonLookup_6_ambito_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup_6_ambito.Click
        LookUp(TextBox_6_ambito, TipoCascata.L, CODICE_AMBITO)
    End Sub

    Private Sub ButtonLookup_7_tipo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup_7_tipo.Click
        LookUp(TextBox_7_tipo, TipoCascata.L, CODICE_VACCINAZIONE)
    End Sub

    Private Sub ButtonLookup_8_tipo_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup_8_tipo_1.Click
        ' Both type-8 boxes read the same list, "4700", which is also the list Tariffa uses for
        ' the type of a tariff.
        LookUp(TextBox_8_tipo_1, TipoCascata.L, "4700")
    End Sub

    Private Sub ButtonLookup_8_tipo_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup_8_tipo_2.Click
        LookUp(TextBox_8_tipo_2, TipoCascata.L, "4700")
    End Sub

    Private Sub ButtonLookup_9_tipo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup_9_tipo.Click
        LookUp(TextBox_9_tipo, TipoCascata.L, "680")
    End Sub

    ''' <summary>
    ''' Il doppio click su una riga fa scorrere l'esito richiesto del suo esame: nessuno (-1), 0, 1, 2
    ''' </summary>
    Private Sub DataGrid_9_Esami_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid_9_Esami.DoubleClick
        Try
            ' Hit-tests the mouse position. Clicks on headers or on empty grid space give a
            ' negative RowIndex and are ignored.
            Dim p As Point = DataGrid_9_Esami.PointToClient(Control.MousePosition)
            Dim riga As Integer = DataGrid_9_Esami.HitTest(p.X, p.Y).RowIndex
            If riga < 0 Then Exit Sub
            ' The Codice cell holds the 1-based position in _elencoEsami, so Codice 3 selects
            ' index 2.
            Dim i As Integer = CInt(DataGrid_9_Esami.Rows(riga).Cells("Codice").Value) - 1
            ' Cycles -1 → 0 → 1 → 2 → -1; any value of 2 or more wraps to -1. The grid is then
            ' reloaded to show the new state.
            _elencoEsami(i).stato = CShort(IIf(_elencoEsami(i).stato >= 2, -1, _elencoEsami(i).stato + 1))
            CaricaGriglia()
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

End Class
