' Sets up a form for choosing workers by filter fields spread over several tab pages. Loading the
' form colours it and then calls Aggiorna, which reads labels, binds every filter combo box in
' RiempiCombo, resets the exam list, and then loads data and the grid, all while a progress bar
' runs. The _formAttivo flag is false while the combos are bound and the exam list is rebuilt, and
' true afterwards. The _modificato flag decides whether closing the form first asks the user to
' confirm. Each method catches its own exceptions and reports them through ExceptionMessage
' instead of passing them on.
Partial Public Class SelezioneLavoratori
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebuilds the whole form in a fixed order: labels, then combo lists and exam slots with
    ''' _formAttivo cleared, then Carica and CaricaGriglia with _formAttivo set. It is called once
    ''' from Load and can be called again to refresh the form.
    ''' </summary>
    Public Sub Aggiorna()
        Try
            ' The progress bar is stepped three times between here and the end of the Try block.
            MainMenu.ProgressBar_Attiva(301, 30)
            MainMenu.ProgressBar_Incrementa()

            LeggiLabel()

            ' RiempiCombo and initElencoEsami catch their own exceptions, so a failure inside
            ' either one still reaches the line that sets the flag back to true. An exception from
            ' LeggiLabel skips both assignments.
            _formAttivo = False

            RiempiCombo()

            initElencoEsami()

            _formAttivo = True

            MainMenu.ProgressBar_Incrementa()

            ' Carica runs before CaricaGriglia and only after every combo has its data source.
            Carica()
            CaricaGriglia()

            MainMenu.ProgressBar_Incrementa()
        Catch ex As Exception
            ExceptionMessage(ex)
        Finally
            ' This runs in Finally, so the progress bar is turned off even when a step throws.
            MainMenu.ProgressBar_Disattiva()
        End Try
    End Sub

    Private Sub SelezioneLavoratori_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' The user is asked only when _modificato is true. Answering No cancels the close and
            ' keeps the form open. Any other answer, or an exception while asking, lets the form
            ' close.
            If (_modificato = True) Then
                If (Messaggio(TipoMsg.YesNo, systemDB.VociLingua(5574, "Annullare le modifiche?")) = MsgBoxResult.No) Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub SelezioneLavoratori_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Colouring runs before Aggiorna, so the form already has its colours while the
            ' progress bar runs and the data loads.
            ColoraForm(Me)

            Aggiorna()
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub SelezioneLavoratori_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The form is coloured again on each resize.
        ColoraForm(Me)
    End Sub

    ''' <summary>
    ''' Binds each filter combo, working through the tab pages in index order. Index 7 is skipped.
    ''' Lists come either from archivioDB tables or from tables built here with a placeholder row
    ''' for "no filter". If any step throws, the combos not yet reached stay unbound and the error
    ''' is reported.
    ''' </summary>
    Private Sub RiempiCombo()
        Dim dttDitte As New DataTable
        Dim dtvDitte As New DataView
        Dim dttContrattoLav As New DataTable
        Dim dtvContrattoLav As New DataView
        Dim dttMansioni As New DataTable
        Dim dttServMil As New DataTable
        Dim dttPatologie_1 As New DataTable
        Dim dttPatologie_2 As New DataTable
        Dim dttPatologie_3 As New DataTable
        Dim dttPatologie_4 As New DataTable
        Dim dttPatologie_5 As New DataTable
        Dim dttPadreAffetto As New DataTable
        Dim dttMadreAffetta As New DataTable
        Dim dttPadreCausaDecesso As New DataTable
        Dim dttMadreCausaDecesso As New DataTable
        Dim dttTipoDanno As New DataTable
        Dim dttInfortunioDomanda As New DataTable
        Dim dttVacciniRisposta As New DataTable
        Dim dttRischio1 As New DataTable
        Dim dttSintomi_1 As New DataTable
        Dim dttSintomi_2 As New DataTable
        Dim dttSintomi_3 As New DataTable
        Dim dttSintomi_4 As New DataTable
        Dim dttFumo As New DataTable
        Dim dttConclusioni As New DataTable
        Dim dttRischio3 As New DataTable
        Dim dttGiudizioMedicoComp As New DataTable
        Dim dttGiudizioMedicoRI As New DataTable
        Dim dttConsiglioMan As New DataTable
        Dim dttConsiglioRI As New DataTable
        Dim newRow As DataRow
        Dim sizeLoop As Integer

        Try
            ' Each tab page is shown before the combos on it are bound.
            TabControl1.TabPages.Item(1).Show()

            dttDitte = archivioDB.GetDataTable("ListaDitte")

            ' The combo is bound to the table's DefaultView so that it can be sorted by company
            ' name. SelectedValue still returns the Codice column.
            dtvDitte = dttDitte.DefaultView
            dtvDitte.Sort = "RagSoc"
            With ComboBox_2_ditta
                .DataSource = dtvDitte
                .ValueMember = "Codice"
                .DisplayMember = "RagSoc"
            End With

            With dttContrattoLav
                .Columns.Add("Codice", Type.GetType("System.Int32"))
                .Columns.Add("Descrizione", Type.GetType("System.String"))

                ' Code 0 is the "not defined" entry. Real contract types take codes 1 to n, where
                ' n is the value VociLinguaElenco returns for index -1. For example, if that value
                ' is 4, the table holds codes 0 to 4 in five rows.
                newRow = .NewRow
                newRow.Item("Codice") = 0
                newRow.Item("Descrizione") = systemDB.VociLingua(9999, "< n.d. >")
                .Rows.Add(newRow)

                sizeLoop = CInt(systemDB.VociLinguaElenco("Contratto", -1))
                For i As Integer = 1 To sizeLoop
                    newRow = .NewRow
                    newRow.Item("Codice") = i
                    newRow.Item("Descrizione") = systemDB.VociLinguaElenco("Contratto", i)
                    .Rows.Add(newRow)
                Next i
            End With
            dtvContrattoLav = dttContrattoLav.DefaultView
            ' The view is sorted by description, so the placeholder row takes its place among the
            ' other descriptions and need not come first.
            dtvContrattoLav.Sort = "Descrizione"
            With ComboBox_2_RapportoLav
                .DataSource = dtvContrattoLav
                .ValueMember = "Codice"
                .DisplayMember = "Descrizione"
            End With

            dttMansioni = archivioDB.GetDataTable("ListaMansioni")
            With ComboBox_2_Mansione
                .DataSource = dttMansioni
                ' Value and display are the same column, so SelectedValue gives the text of the
                ' job title, not a code.
                .ValueMember = "Mansione"
                .DisplayMember = "Mansione"
            End With


            TabControl1.TabPages.Item(2).Show()

            With dttServMil
                .Columns.Add("Descrizione", Type.GetType("System.String"))

                ' A fixed list of four text codes. The blank first row allows an empty selection,
                ' and SelectedValue is the letter itself.
                newRow = .NewRow
                newRow.Item("Descrizione") = ""
                .Rows.Add(newRow)

                newRow = .NewRow
                newRow.Item("Descrizione") = "A"
                .Rows.Add(newRow)

                newRow = .NewRow
                newRow.Item("Descrizione") = "N"
                .Rows.Add(newRow)

                newRow = .NewRow
                newRow.Item("Descrizione") = "E"
                .Rows.Add(newRow)
            End With
            With ComboBox_3_servMil
                .DataSource = dttServMil
                .ValueMember = "Descrizione"
                .DisplayMember = "Descrizione"
            End With


            TabControl1.TabPages.Item(3).Show()

            ' The same list is fetched once for each of the five combos, so each combo gets the
            ' table from its own call. Combos bound to one data source in the same BindingContext
            ' share a current position, so selecting in one would move the others.
            dttPatologie_1 = archivioDB.GetDataTable("ListaAnamPat_Patologie")
            dttPatologie_2 = archivioDB.GetDataTable("ListaAnamPat_Patologie")
            dttPatologie_3 = archivioDB.GetDataTable("ListaAnamPat_Patologie")
            dttPatologie_4 = archivioDB.GetDataTable("ListaAnamPat_Patologie")
            dttPatologie_5 = archivioDB.GetDataTable("ListaAnamPat_Patologie")
            With ComboBox_4_patologia_1
                .DataSource = dttPatologie_1
                .ValueMember = "Patologia"
                .DisplayMember = "Patologia"
            End With
            With ComboBox_4_patologia_2
                .DataSource = dttPatologie_2
                .ValueMember = "Patologia"
                .DisplayMember = "Patologia"
            End With
            With ComboBox_4_patologia_3
                .DataSource = dttPatologie_3
                .ValueMember = "Patologia"
                .DisplayMember = "Patologia"
            End With
            With ComboBox_4_patologia_4
                .DataSource = dttPatologie_4
                .ValueMember = "Patologia"
                .DisplayMember = "Patologia"
            End With
            With ComboBox_4_patologia_5
                .DataSource = dttPatologie_5
                .ValueMember = "Patologia"
                .DisplayMember = "Patologia"
            End With


            TabControl1.TabPages.Item(4).Show()

            ' Father and mother each get their own copy of the list, for the same reason as the
            ' pathology combos.
            dttPadreAffetto = archivioDB.GetDataTable("ListaAnamFam_AffettoDa")
            dttMadreAffetta = archivioDB.GetDataTable("ListaAnamFam_AffettoDa")
            With ComboBox_5_padreAffetto
                .DataSource = dttPadreAffetto
                .ValueMember = "Descrizione"
                .DisplayMember = "Descrizione"
            End With
            With ComboBox_5_madreAffetta
                .DataSource = dttMadreAffetta
                .ValueMember = "Descrizione"
                .DisplayMember = "Descrizione"
            End With

            dttPadreCausaDecesso = archivioDB.GetDataTable("ListaAnamFam_CausaDec")
            dttMadreCausaDecesso = archivioDB.GetDataTable("ListaAnamFam_CausaDec")
            With ComboBox_5_padreCausaDec
                .DataSource = dttPadreCausaDecesso
                .ValueMember = "Descrizione"
                .DisplayMember = "Descrizione"
            End With
            With ComboBox_5_madreCausaDec
                .DataSource = dttMadreCausaDecesso
                .ValueMember = "Descrizione"
                .DisplayMember = "Descrizione"
            End With


            TabControl1.TabPages.Item(5).Show()

            dttTipoDanno = archivioDB.GetDataTable("ListaInfortuni_TipoDanno")
            With ComboBox_6_tipoDanno
                .DataSource = dttTipoDanno
                .ValueMember = "Descrizione"
                .DisplayMember = "Descrizione"
            End With
            ' A fixed list of a blank row and four one-letter codes. SelectedValue is the letter,
            ' or an empty string when nothing is chosen.
            With dttInfortunioDomanda
                .Columns.Add("Descrizione", Type.GetType("System.String"))

                newRow = .NewRow
                newRow.Item("Descrizione") = ""
                .Rows.Add(newRow)

                newRow = .NewRow
                newRow.Item("Descrizione") = "X"
                .Rows.Add(newRow)

                newRow = .NewRow
                newRow.Item("Descrizione") = "C"
                .Rows.Add(newRow)

                newRow = .NewRow
                newRow.Item("Descrizione") = "R"
                .Rows.Add(newRow)

                newRow = .NewRow
                newRow.Item("Descrizione") = "A"
                .Rows.Add(newRow)
            End With
            With ComboBox_6_domanda
                .DataSource = dttInfortunioDomanda
                .ValueMember = "Descrizione"
                .DisplayMember = "Descrizione"
            End With


            TabControl1.TabPages.Item(6).Show()

            dttVacciniRisposta = archivioDB.GetDataTable("ListaVaccinazioni_Risposta")
            With ComboBox_7_risposta
                .DataSource = dttVacciniRisposta
                .ValueMember = "Risposta"
                .DisplayMember = "Risposta"
            End With

            TabControl1.TabPages.Item(8).Show()

            With dttRischio1
                .Columns.Add("Codice", Type.GetType("System.Int32"))
                .Columns.Add("Descrizione", Type.GetType("System.String"))

                ' Unlike the contract list, risk types start at code 0, so the blank row uses -1
                ' to stay apart from a real entry. For example, if VociLinguaElenco returns 3 for
                ' index -1, the loop adds codes 0 to 3, and with the blank row the table has five
                ' rows.
                newRow = .NewRow
                newRow.Item("Codice") = -1
                newRow.Item("Descrizione") = ""
                .Rows.Add(newRow)

                sizeLoop = CInt(systemDB.VociLinguaElenco("TipoRischio", -1))
                For i As Integer = 0 To sizeLoop
                    newRow = .NewRow
                    newRow.Item("Codice") = i
                    newRow.Item("Descrizione") = systemDB.VociLinguaElenco("TipoRischio", i)
                    .Rows.Add(newRow)
                Next i
            End With
            With ComboBox_9_rischi
                .DataSource = dttRischio1
                .ValueMember = "Codice"
                .DisplayMember = "Descrizione"
            End With


            ' There are four separate copies, one for each symptom combo, so their selections stay
            ' independent.
            dttSintomi_1 = archivioDB.GetDataTable("ListaVisite_Sintomi")
            dttSintomi_2 = archivioDB.GetDataTable("ListaVisite_Sintomi")
            dttSintomi_3 = archivioDB.GetDataTable("ListaVisite_Sintomi")
            dttSintomi_4 = archivioDB.GetDataTable("ListaVisite_Sintomi")
            With ComboBox_9_sintomi_1
                .DataSource = dttSintomi_1
                .ValueMember = "Descrizione"
                .DisplayMember = "Descrizione"
            End With
            With ComboBox_9_sintomi_2
                .DataSource = dttSintomi_2
                .ValueMember = "Descrizione"
                .DisplayMember = "Descrizione"
            End With
            With ComboBox_9_sintomi_3
                .DataSource = dttSintomi_3
                .ValueMember = "Descrizione"
                .DisplayMember = "Descrizione"
            End With
            With ComboBox_9_sintomi_4
                .DataSource = dttSintomi_4
                .ValueMember = "Descrizione"
                .DisplayMember = "Descrizione"
            End With

            With dttFumo
                .Columns.Add("Codice", Type.GetType("System.Int32"))
                .Columns.Add("Descrizione", Type.GetType("System.String"))

                ' Code 0 is blank. The loop always adds exactly three entries, codes 1 to 3,
                ' rather than reading a count from VociLinguaElenco.
                newRow = .NewRow
                newRow.Item("Codice") = 0
                newRow.Item("Descrizione") = ""
                .Rows.Add(newRow)

                For i As Integer = 1 To 3
                    newRow = .NewRow
                    newRow.Item("Codice") = i
                    newRow.Item("Descrizione") = systemDB.VociLinguaElenco("Fumo", i)
                    .Rows.Add(newRow)
                Next
            End With
            With ComboBox_9_fumo
                .DataSource = dttFumo
                .ValueMember = "Codice"
                .DisplayMember = "Descrizione"
            End With


            dttConclusioni = archivioDB.GetDataTable("ListaVisite_Conclusioni")
            With ComboBox_9_conclusioni
                .DataSource = dttConclusioni
                .ValueMember = "Conclusioni"
                .DisplayMember = "Conclusioni"
            End With

            TabControl1.TabPages.Item(9).Show()

            ' This builds the same list as dttRischio1, blank row -1 and codes 0 to n, as a new
            ' table so that this tab's risk combo does not share a position with the one on the
            ' previous tab.
            With dttRischio3
                .Columns.Add("Codice", Type.GetType("System.Int32"))
                .Columns.Add("Descrizione", Type.GetType("System.String"))

                newRow = .NewRow
                newRow.Item("Codice") = -1
                newRow.Item("Descrizione") = ""
                .Rows.Add(newRow)

                sizeLoop = CInt(systemDB.VociLinguaElenco("TipoRischio", -1))
                For i As Integer = 0 To sizeLoop
                    newRow = .NewRow
                    newRow.Item("Codice") = i
                    newRow.Item("Descrizione") = systemDB.VociLinguaElenco("TipoRischio", i)
                    .Rows.Add(newRow)
                Next i
            End With
            With ComboBox_10_rischi
                .DataSource = dttRischio3
                .ValueMember = "Codice"
                .DisplayMember = "Descrizione"
            End With

            With dttGiudizioMedicoComp
                .Columns.Add("Codice", Type.GetType("System.Int32"))
                .Columns.Add("Descrizione", Type.GetType("System.String"))

                ' Code 0 means no judgement. Real entries run from 1 to the value returned for
                ' index -1 of "TipoGiudizio".
                newRow = .NewRow
                newRow.Item("Codice") = 0
                newRow.Item("Descrizione") = ""
                .Rows.Add(newRow)

                sizeLoop = CInt(systemDB.VociLinguaElenco("TipoGiudizio", -1))
                For i As Integer = 1 To sizeLoop
                    newRow = .NewRow
                    newRow.Item("Codice") = i
                    newRow.Item("Descrizione") = systemDB.VociLinguaElenco("TipoGiudizio", i)
                    .Rows.Add(newRow)
                Next i
            End With
            With ComboBox_10_giudizioMans
                .DataSource = dttGiudizioMedicoComp
                .ValueMember = "Codice"
                .DisplayMember = "Descrizione"
            End With

            With dttGiudizioMedicoRI
                .Columns.Add("Codice", Type.GetType("System.Int32"))
                .Columns.Add("Descrizione", Type.GetType("System.String"))

                ' This uses the same layout as the judgement table, blank code 0 and codes 1 to n,
                ' but reads from the "TipoGiudizioRI" list.
                newRow = .NewRow
                newRow.Item("Codice") = 0
                newRow.Item("Descrizione") = ""
                .Rows.Add(newRow)

                sizeLoop = CInt(systemDB.VociLinguaElenco("TipoGiudizioRI", -1))
                For i As Integer = 1 To sizeLoop
                    newRow = .NewRow
                    newRow.Item("Codice") = i
                    newRow.Item("Descrizione") = systemDB.VociLinguaElenco("TipoGiudizioRI", i)
                    .Rows.Add(newRow)
                Next i
            End With
            With ComboBox_10_giudizioRI
                .DataSource = dttGiudizioMedicoRI
                .ValueMember = "Codice"
                .DisplayMember = "Descrizione"
            End With

            dttConsiglioMan = archivioDB.GetDataTable("ListaGiudizi_ConsigliMans")
            With ComboBox_10_consigliMans
                .DataSource = dttConsiglioMan
                .ValueMember = "Descrizione"
                .DisplayMember = "Descrizione"
            End With

            dttConsiglioRI = archivioDB.GetDataTable("ListaGiudizi_CondizioniRI")
            With ComboBox_10_consigliRI
                .DataSource = dttConsiglioRI
                .ValueMember = "Descrizione"
                .DisplayMember = "Descrizione"
            End With
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub initElencoEsami()
        Try
            ' ReDim without Preserve drops any earlier contents. An upper bound of 22 gives 23
            ' slots, indices 0 to 22.
            ReDim _elencoEsami(22)
            For i As Integer = 0 To 22
                ' Each slot is reset with True and a number one above its index, so the slots are
                ' numbered 1 to 23.
                _elencoEsami(i).Reset(True, i + 1)
            Next i
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
End Class
