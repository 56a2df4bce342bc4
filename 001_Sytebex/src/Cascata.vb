''' <summary>
''' Popup list for one lookup type. The caller sets tipo, stringaInit, codicePadre and
''' stringaIncrementale before showing it. The form closes itself (shown modally, it is not disposed), and the result stays in
''' risposta, where esito is set to 0 only when an entry is chosen.
''' </summary>
Friend Class Cascata

    ' ************************************************
    '
    '    Lista di valori attivata con tasti speciali
    '
    ' ************************************************

    Public _attivo As Boolean
    ''' <summary>
    ''' Chooses both the query that carica runs and the columns that KeyDown copies into risposta.
    ''' For a value outside the handled cases, no query runs.
    ''' </summary>
    Public tipo As FunzioniLoc.TipoCascata
    ''' <summary>
    ''' Read only for types C, P and NC. carica may overwrite it (cleared, defaulted to the prefix
    ''' or upper-cased), so after loading it holds the filter actually queried.
    ''' </summary>
    Public stringaInit As String
    ''' <summary>
    ''' Parent key for types L, R, DR, PR and LM. A nested lookup gets the chosen row's C2 here.
    ''' </summary>
    Public codicePadre As String
    ''' <summary>
    ''' When True, drilling into a child list puts the parent row's C1 and a space in front of the
    ''' nested result's text.
    ''' </summary>
    Public stringaIncrementale As Boolean
    ''' <summary>
    ''' The L branch of KeyDown never writes codice2, so for type L it keeps whatever reset left.
    ''' </summary>
    Public risposta As FunzioniLoc.resCascata

    Private Sub Cascata_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Try
            ' Stays False while carica runs and becomes True once it returns. carica catches its
            ' own errors, so this also happens after a failed load.
            _attivo = False
            ' Resetting first means that closing without a choice cannot return a stale result
            ' from an earlier showing of this same instance.
            risposta.reset()
            carica()
            _attivo = True

            ' A query that failed inside carica also ends here as an empty list. It only beeps,
            ' and the next key press closes the form.
            If ListBox1.Items.Count = 0 Then
                Beep()

            Else
                ' For these types KeyDown ignores Right/Enter on row 0, so the first selection
                ' goes to row 1 when it exists. With a single row it falls back to row 0.
                If (tipo = FunzioniLoc.TipoCascata.L Or tipo = FunzioniLoc.TipoCascata.R Or _
                   tipo = FunzioniLoc.TipoCascata.DR Or tipo = FunzioniLoc.TipoCascata.PR Or _
                   tipo = FunzioniLoc.TipoCascata.LM) _
                  And ListBox1.Items.Count > 1 Then
                    ListBox1.SelectedIndex = 1
                Else
                    ListBox1.SelectedIndex = 0
                End If

            End If

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Fills ListBox1 from systemDB according to tipo. C, P and NC filter on stringaInit, and the
    ''' hierarchical types filter on codicePadre.
    ''' </summary>
    Private Sub carica()

        ' Stays an empty table when tipo matches none of the cases.
        Dim grid As New DataTable
        Dim prefisso As String = ""

        Try
            ' Whatever happens in between, the Finally block always turns this progress bar off,
            ' even when the query throws.
            MainMenu.ProgressBar_Attiva(100, 25, False, "", False)
            MainMenu.ProgressBar_Incrementa()

            ' Example for C with the setting not "S": stringaInit "" is queried as "A" and "rom"
            ' as "ROM". With "S" the caller's filter is dropped and prefisso stays "", so C, P and
            ' NC query with "".
            If systemDB(DbSistema.ParamType.SysBloccaMenuCascata) = "S" Then
                stringaInit = ""
            Else
                prefisso = "A"
            End If

            Select Case tipo
                Case TipoCascata.C
                    If stringaInit = "" Then
                        stringaInit = prefisso
                    Else
                        stringaInit = stringaInit.ToUpper
                    End If

                    MainMenu.ProgressBar_Incrementa()
                    grid = systemDB.GetDataTable("Comuni", stringaInit)

                Case TipoCascata.P
                    If stringaInit = "" Then
                        stringaInit = prefisso
                    Else
                        stringaInit = stringaInit.ToUpper
                    End If

                    MainMenu.ProgressBar_Incrementa()
                    grid = systemDB.GetDataTable("Profess", stringaInit)

                Case TipoCascata.NC
                    If stringaInit = "" Then
                        stringaInit = prefisso
                    Else
                        stringaInit = stringaInit.ToUpper
                    End If

                    MainMenu.ProgressBar_Incrementa()
                    grid = systemDB.GetDataTable("NCas", stringaInit)

                ' XLII ignores both stringaInit and codicePadre.
                Case TipoCascata.XLII
                    MainMenu.ProgressBar_Incrementa()
                    grid = systemDB.GetDataTable("XLII", "")

                Case TipoCascata.L
                    MainMenu.ProgressBar_Incrementa()
                    grid = systemDB.GetDataTable("LibCascata", codicePadre)

                Case TipoCascata.R
                    MainMenu.ProgressBar_Incrementa()
                    grid = systemDB.GetDataTable("PR_R", codicePadre)

                Case TipoCascata.DR
                    MainMenu.ProgressBar_Incrementa()
                    grid = systemDB.GetDataTable("PR_DR", codicePadre)

                Case TipoCascata.PR
                    MainMenu.ProgressBar_Incrementa()
                    grid = systemDB.GetDataTable("PR_PR", codicePadre)

                Case TipoCascata.LM
                    MainMenu.ProgressBar_Incrementa()
                    grid = systemDB.GetDataTable("PR_LM", codicePadre)

            End Select

            MainMenu.ProgressBar_Incrementa()

            ' C0 is the visible text and C2 the value. KeyDown also reads C1 and C3, or C4 and C5,
            ' from the bound DataRowView depending on tipo, so each query must return the columns
            ' its type uses.
            With ListBox1
                .DataSource = grid
                .ValueMember = "C2"
                .DisplayMember = "C0"
            End With

            MainMenu.ProgressBar_Incrementa()

        Catch ex As Exception
            ExceptionMessage(ex)

        Finally
            MainMenu.ProgressBar_Disattiva()

        End Try

    End Sub

    ''' <summary>
    ''' A double-click is treated as Right, so it drills into a child list where Enter would take
    ''' the row as it is.
    ''' </summary>
    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        ListBox1_KeyDown(sender, New KeyEventArgs(Keys.Right))
    End Sub

    Private Sub ListBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListBox1.KeyDown

        Dim prefisso As String = ""
        Dim res2 As FunzioniLoc.resCascata

        Try
            ' With no rows, any key closes the form and leaves risposta as Load reset it.
            If ListBox1.Items.Count = 0 Then
                Me.Close()

            Else
                Select Case e.KeyCode
                    ' Closing here leaves esito as reset, which the caller reads as no choice.
                    Case Keys.Left, Keys.Escape
                        Me.Close()

                    Case Keys.Right, Keys.Enter
                        Select Case tipo
                            Case TipoCascata.C, _
                                 TipoCascata.P, _
                                 TipoCascata.NC, _
                                 TipoCascata.XLII
                                ' Flat types return C1 as the text and C2/C3 as the two codes,
                                ' without looking at C4.
                                risposta.testo = CType(ListBox1.SelectedItem, DataRowView)("C1").ToString
                                risposta.codice1 = CType(ListBox1.SelectedItem, DataRowView)("C2").ToString
                                risposta.codice2 = CType(ListBox1.SelectedItem, DataRowView)("C3").ToString
                                risposta.esito = 0
                                Me.Close()


                            Case TipoCascata.L
                                ' Row 0 never produces a result for this type. The key is consumed
                                ' and the form stays open.
                                If ListBox1.SelectedIndex = 0 Then
                                    Exit Sub
                                End If
                                ' Only Right drills down, and only when C4 is "S". Enter, or a row
                                ' whose C4 is anything else, returns the row itself.
                                If e.KeyCode = Keys.Right And CType(ListBox1.SelectedItem, DataRowView)("C4").ToString = "S" Then
                                    If stringaIncrementale Then
                                        prefisso = CType(ListBox1.SelectedItem, DataRowView)("C1").ToString & " "
                                    End If
                                    ' The nested lookup is always type L, starts with an empty
                                    ' filter and uses this row's C2 as parent. Example: with
                                    ' stringaIncrementale True, row C1 "Roma" and nested text
                                    ' "Centro" give testo "Roma Centro". With False the text is
                                    ' just "Centro".
                                    res2 = FunzioniLoc.goCascata(TipoCascata.L, "", CType(ListBox1.SelectedItem, DataRowView)("C2").ToString, stringaIncrementale)
                                    ' If the nested lookup ends without a choice, this form stays
                                    ' open so another row can be picked.
                                    If res2.esito = 0 Then
                                        risposta.testo = prefisso & res2.testo
                                        risposta.codice1 = res2.codice1
                                        risposta.esito = 0
                                        Me.Close()
                                    End If
                                Else
                                    risposta.testo = CType(ListBox1.SelectedItem, DataRowView)("C1").ToString
                                    risposta.codice1 = CType(ListBox1.SelectedItem, DataRowView)("C2").ToString
                                    risposta.esito = 0
                                    Me.Close()
                                End If

                            ' Same flow as for L, but the nested lookup keeps the current tipo and
                            ' also carries codice2 back.
                            Case TipoCascata.R, TipoCascata.DR, TipoCascata.PR, TipoCascata.LM
                                If ListBox1.SelectedIndex = 0 Then
                                    Exit Sub
                                End If
                                If e.KeyCode = Keys.Right And CType(ListBox1.SelectedItem, DataRowView)("C4").ToString = "S" Then
                                    If stringaIncrementale Then
                                        prefisso = CType(ListBox1.SelectedItem, DataRowView)("C1").ToString & " "
                                    End If
                                    res2 = FunzioniLoc.goCascata(tipo, "", CType(ListBox1.SelectedItem, DataRowView)("C2").ToString, stringaIncrementale)
                                    If res2.esito = 0 Then
                                        risposta.testo = prefisso & res2.testo
                                        risposta.codice1 = res2.codice1
                                        risposta.codice2 = res2.codice2
                                        risposta.esito = 0
                                        Me.Close()
                                    End If
                                Else
                                    risposta.testo = CType(ListBox1.SelectedItem, DataRowView)("C1").ToString
                                    risposta.codice1 = CType(ListBox1.SelectedItem, DataRowView)("C2").ToString
                                    ' Here the second code comes from C5, not from C3 as in the
                                    ' flat types.
                                    risposta.codice2 = CType(ListBox1.SelectedItem, DataRowView)("C5").ToString
                                    risposta.esito = 0
                                    Me.Close()
                                End If
                        End Select

                    ' Shows the lookup type and the selected row's C2 without closing the form or
                    ' touching risposta.
                    Case Keys.F9
                        prefisso = "Origine: " & tipo.ToString & vbCrLf
                        prefisso = prefisso & "Codice voce: " & CType(ListBox1.SelectedItem, DataRowView)("C2").ToString
                        MsgBox(prefisso)

                End Select
            End If

        Catch ex As Exception
            ' On any error the partial result is dropped and the form closes, so the caller sees
            ' the reset state and not a half-filled risposta.
            ExceptionMessage(ex)
            risposta.reset()
            Me.Close()

        End Try

    End Sub

End Class
