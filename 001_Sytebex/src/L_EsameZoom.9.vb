Imports System
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports GestioneDB
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing
Imports System.Drawing.Color
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing                                      'PrintDocument.
Imports System.Drawing.Text
Imports System.Windows.Forms
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class L_EsameZoom
    Inherits System.Windows.Forms.Form

#Region " Codice generato da Progettazione Windows Form "

#End Region

    ''' <summary>
    ''' Rejects non-numeric text when focus leaves the box; an empty box always passes.
    ''' </summary>
    Private Sub TextBox1_61_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_61.Validating
        ' The Try covers the test, the clearing and the beep, so a failure at any of these steps
        ' ends in the same report and does not block the focus change by itself.
        Try
            ' An empty box counts as no value and is never tested, so clearing a field is always a
            ' valid way out of it.
            If TextBox1_61.Text <> "" Then
                ' KeyPress sees only typed characters, so text that is pasted or set from code
                ' reaches the box unfiltered; this check catches it on leaving. IsNumeric follows
                ' the current culture, so the decimal and thousands separators it accepts depend
                ' on regional settings.
                If Not IsNumeric(TextBox1_61.Text) Then
                    ' The box is emptied rather than trimmed to its numeric part, so the whole
                    ' entry is lost and must be typed again.
                    TextBox1_61.Text = ""
                    ' In this handler the beep and the emptied box are the only signs of
                    ' rejection; no message names the entry that was refused.
                    Beep()
                    ' Cancel keeps focus in this box, but the text is already cleared. The next
                    ' attempt to leave sees an empty string and passes, so the user is held only
                    ' once per bad entry.
                    e.Cancel = True
                End If
            End If

        Catch ex As Exception
            ' Any exception is reported and swallowed, so Validating still completes. If it is
            ' thrown before e.Cancel is set, focus leaves the box with its text as it was.
            FunzioniGen.ExceptionMessage(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Filters each typed key through forzaInputNumerico before it reaches the box; the flag True
    ''' is shared by all TextBox1 fields here.
    ''' </summary>
    Private Sub TextBox1_62_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox1_62.KeyPress
        ' The Try covers only this one call and its assignment, so each key press that makes the
        ' filter fail raises a report of its own.
        Try
            ' The returned character replaces the typed one, so forzaInputNumerico decides what
            ' reaches the box. If the call throws, the assignment never happens and the key goes
            ' through as typed.
            e.KeyChar = FunzioniGen.forzaInputNumerico(e, True)
        Catch ex As Exception
            ' Filter errors go through the same FunzioniGen.ExceptionMessage helper as the
            ' Validating handlers, so key failures and leave failures are reported in the same
            ' way.
            FunzioniGen.ExceptionMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Same rule as TextBox1_61: non-numeric text is cleared with a beep, and focus is held once.
    ''' </summary>
    Private Sub TextBox1_62_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_62.Validating
        ' This body matches TextBox1_61 line for line, so a change to the rule there has to be
        ' copied into each Validating handler below to keep the fields alike.
        Try
            ' Validating is raised only when focus moves to a control whose CausesValidation is
            ' True, so leaving for a control without it skips this check entirely.
            If TextBox1_62.Text <> "" Then
                ' Worked case: "42" passes and stays as typed, while "4x2" fails and is wiped in
                ' full rather than cut back to "42".
                If Not IsNumeric(TextBox1_62.Text) Then
                    ' Setting Text from code does not raise KeyPress, so the key filter never
                    ' interferes with this clearing.
                    TextBox1_62.Text = ""
                    Beep()
                    ' Because Cancel is set, the Validated event of this box is not raised on this
                    ' attempt.
                    e.Cancel = True
                End If

            End If
        Catch ex As Exception
            ' Nothing is rethrown, and e.Cancel keeps whatever value it had when the exception was
            ' raised.
            FunzioniGen.ExceptionMessage(ex)

        End Try

    End Sub

    ''' <summary>
    ''' This is the same True-flag key filter as TextBox1_62, tied to TextBox1_63 by its Handles
    ''' clause.
    ''' </summary>
    Private Sub TextBox1_63_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox1_63.KeyPress
        Try
            ' Only the returned character is inserted, but the whole e is passed in, so the filter
            ' works from the key together with its event state.
            e.KeyChar = FunzioniGen.forzaInputNumerico(e, True)
        Catch ex As Exception
            ' A failed filter call leaves e.KeyChar untouched, so the raw key is typed in, and
            ' only the Validating handler below catches bad text later.
            FunzioniGen.ExceptionMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Leave check for TextBox1_63, using the same clear, beep and hold rule as TextBox1_61.
    ''' </summary>
    Private Sub TextBox1_63_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_63.Validating
        Try
            ' The raw Text is compared with "" and nothing trims it first, so only a truly empty
            ' box skips the numeric test.
            If TextBox1_63.Text <> "" Then
                ' Worked case: "7" passes, while "seven" fails, so the box is emptied and focus
                ' stays in it.
                If Not IsNumeric(TextBox1_63.Text) Then
                    TextBox1_63.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If

        Catch ex As Exception
            ' The error is reported and swallowed, as in every other Validating handler in this
            ' file.
            FunzioniGen.ExceptionMessage(ex)

        End Try


    End Sub

    ''' <summary>
    ''' Key filter for TextBox1_64. Like the other TextBox1 fields it passes True, so all of them
    ''' get the same rule from the filter.
    ''' </summary>
    Private Sub TextBox1_64_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox1_64.KeyPress
        Try
            e.KeyChar = FunzioniGen.forzaInputNumerico(e, True)
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Leave check for TextBox1_64. An entry such as "100 mg" fails as a whole and is erased,
    ''' number and unit together.
    ''' </summary>
    Private Sub TextBox1_64_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_64.Validating
        Try
            If TextBox1_64.Text <> "" Then
                If Not IsNumeric(TextBox1_64.Text) Then
                    TextBox1_64.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)

        End Try

    End Sub

    Private Sub TextBox1_67_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox1_67.KeyPress
        Try
            e.KeyChar = FunzioniGen.forzaInputNumerico(e, True)
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub
    Private Sub TextBox1_67_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_67.Validating
        Try
            ' An entry of only spaces is not equal to "", so it still goes to IsNumeric instead of
            ' passing as empty.
            If TextBox1_67.Text <> "" Then
                If Not IsNumeric(TextBox1_67.Text) Then
                    TextBox1_67.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Key filter for TextBox1_68. A key that the filter rewrites reaches the box as the returned
    ''' character, not as the one pressed.
    ''' </summary>
    Private Sub TextBox1_68_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox1_68.KeyPress
        Try
            e.KeyChar = FunzioniGen.forzaInputNumerico(e, True)
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub
    Private Sub TextBox1_68_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_68.Validating
        Try
            ' Worked case: "2.5kg" is not numeric, so the box is emptied and the whole reading
            ' must be typed again.
            If TextBox1_68.Text <> "" Then
                If Not IsNumeric(TextBox1_68.Text) Then
                    TextBox1_68.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Key filter for TextBox1_69, using the True flag like the rest of the TextBox1 group.
    ''' </summary>
    Private Sub TextBox1_69_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox1_69.KeyPress
        Try
            e.KeyChar = FunzioniGen.forzaInputNumerico(e, True)
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub
    Private Sub TextBox1_69_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_69.Validating
        Try
            If TextBox1_69.Text <> "" Then
                ' IsNumeric only reports whether the text converts to a number. The value is never
                ' stored or range-checked here, so "-1" or a very large number is kept as typed.
                If Not IsNumeric(TextBox1_69.Text) Then
                    TextBox1_69.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Key filter for TextBox1_70, with the same call and flag as the TextBox1 fields before it.
    ''' </summary>
    Private Sub TextBox1_70_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox1_70.KeyPress
        Try
            e.KeyChar = FunzioniGen.forzaInputNumerico(e, True)
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub
    Private Sub TextBox1_70_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_70.Validating
        Try
            ' An empty TextBox1_70 passes untouched, so this handler never forces a value to be
            ' entered.
            If TextBox1_70.Text <> "" Then
                If Not IsNumeric(TextBox1_70.Text) Then
                    TextBox1_70.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Key filter for TextBox1_71, the last TextBox1 field in this file; its flag is still True.
    ''' </summary>
    Private Sub TextBox1_71_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox1_71.KeyPress
        Try
            e.KeyChar = FunzioniGen.forzaInputNumerico(e, True)
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try

    End Sub
    Private Sub TextBox1_71_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_71.Validating
        Try
            If TextBox1_71.Text <> "" Then
                ' Worked case: "1O", typed with a letter O instead of a zero, fails here and is
                ' wiped, while "10" passes.
                If Not IsNumeric(TextBox1_71.Text) Then
                    TextBox1_71.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If

        Catch ex As Exception
            ' After the report the form keeps running, and the box holds whatever text it had when
            ' the failure occurred.
            FunzioniGen.ExceptionMessage(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Key filter for one of the three fields that pass False to forzaInputNumerico.
    ''' </summary>
    Private Sub TextBox2_2_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox2_2.KeyPress
        Try
            ' False here, as for TextBox2_5 and TextBox2_10, sets these three fields apart from
            ' the others, which pass True. Changing the flag changes which keys forzaInputNumerico
            ' lets through for this box.
            e.KeyChar = FunzioniGen.forzaInputNumerico(e, False)

        Catch ex As Exception
            ' The report is made the same way as for the True-flag filters, because the flag does
            ' not change error handling.
            FunzioniGen.ExceptionMessage(ex)
        End Try


    End Sub
    ''' <summary>
    ''' The check here does not look at the flag given to forzaInputNumerico. Any text IsNumeric
    ''' accepts passes, whatever keys the filter allows while typing.
    ''' </summary>
    Private Sub TextBox2_2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox2_2.Validating
        Try
            ' Worked case: "15" passes and stays, while "15b" pasted past the key filter is
            ' cleared with a beep.
            If TextBox2_2.Text <> "" Then
                If Not IsNumeric(TextBox2_2.Text) Then
                    TextBox2_2.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)

        End Try

    End Sub

    ''' <summary>
    ''' This is the second of the three False-flag filters, so keys for TextBox2_5 go through the
    ''' same rule as TextBox2_2.
    ''' </summary>
    Private Sub TextBox2_5_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox2_5.KeyPress
        Try
            ' Changing False to True here would give TextBox2_5 the key rule of the TextBox1
            ' fields, while its leave check would stay the same.
            e.KeyChar = FunzioniGen.forzaInputNumerico(e, False)

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try


    End Sub
    ''' <summary>
    ''' Leave check for TextBox2_5. Text that the False-flag filter lets through while typing is
    ''' still rejected here if IsNumeric fails.
    ''' </summary>
    Private Sub TextBox2_5_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox2_5.Validating
        Try
            If TextBox2_5.Text <> "" Then
                If Not IsNumeric(TextBox2_5.Text) Then
                    TextBox2_5.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)

        End Try

    End Sub

    ''' <summary>
    ''' This is the third and last False-flag filter, for TextBox2_10.
    ''' </summary>
    Private Sub TextBox2_10_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox2_10.KeyPress
        Try
            ' This is the same call as for TextBox2_2 and TextBox2_5, and these three are the only
            ' handlers in this file that pass False.
            e.KeyChar = FunzioniGen.forzaInputNumerico(e, False)

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try

    End Sub
    Private Sub TextBox2_10_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox2_10.Validating
        Try
            ' Worked case: an empty box passes, and "0" passes too, because the test asks only
            ' whether the text is numeric, not whether it is nonzero.
            If TextBox2_10.Text <> "" Then
                If Not IsNumeric(TextBox2_10.Text) Then
                    TextBox2_10.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)

        End Try


    End Sub

    ''' <summary>
    ''' From here through TextBox2_32 the flag is True again, unlike TextBox2_2, TextBox2_5 and
    ''' TextBox2_10 above.
    ''' </summary>
    Private Sub TextBox2_21_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox2_21.KeyPress
        Try
            ' With the flag back to True, TextBox2_21 gets the same key rule as the TextBox1
            ' group.
            e.KeyChar = FunzioniGen.forzaInputNumerico(e, True)

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try


    End Sub
    Private Sub TextBox2_21_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox2_21.Validating
        Try
            If TextBox2_21.Text <> "" Then
                ' Worked case: "12a" fails, so the box is emptied and a beep sounds, while "12"
                ' passes unchanged.
                If Not IsNumeric(TextBox2_21.Text) Then
                    TextBox2_21.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Key filter for TextBox2_22, using the True flag.
    ''' </summary>
    Private Sub TextBox2_22_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox2_22.KeyPress
        Try
            e.KeyChar = FunzioniGen.forzaInputNumerico(e, True)

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try

    End Sub
    Private Sub TextBox2_22_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox2_22.Validating
        Try
            If TextBox2_22.Text <> "" Then
                If Not IsNumeric(TextBox2_22.Text) Then
                    TextBox2_22.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Each field has its own pair of handlers, so a new numeric box needs both a KeyPress and a
    ''' Validating handler, with the flag chosen to match its group.
    ''' </summary>
    Private Sub TextBox2_23_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox2_23.KeyPress
        Try
            e.KeyChar = FunzioniGen.forzaInputNumerico(e, True)

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Handles ties this method to TextBox2_23 alone, so renaming the control means updating this
    ''' clause too.
    ''' </summary>
    Private Sub TextBox2_23_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox2_23.Validating
        Try
            If TextBox2_23.Text <> "" Then
                If Not IsNumeric(TextBox2_23.Text) Then
                    TextBox2_23.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)

        End Try

    End Sub

    Private Sub TextBox2_24_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox2_24.KeyPress
        Try
            e.KeyChar = FunzioniGen.forzaInputNumerico(e, True)

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' The method reads TextBox2_24.Text directly and never uses sender, so pointing another
    ''' control at this handler would still check TextBox2_24.
    ''' </summary>
    Private Sub TextBox2_24_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox2_24.Validating
        Try
            If TextBox2_24.Text <> "" Then
                If Not IsNumeric(TextBox2_24.Text) Then
                    TextBox2_24.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Key filter for TextBox2_25. The returned character replaces e.KeyChar even when it equals
    ''' the pressed key, which leaves the input as typed.
    ''' </summary>
    Private Sub TextBox2_25_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox2_25.KeyPress
        Try
            e.KeyChar = FunzioniGen.forzaInputNumerico(e, True)

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try

    End Sub
    Private Sub TextBox2_25_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox2_25.Validating
        Try
            ' A value that becomes non-numeric through a paste is caught only when focus leaves,
            ' not while it is being edited.
            If TextBox2_25.Text <> "" Then
                If Not IsNumeric(TextBox2_25.Text) Then
                    TextBox2_25.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Key filter for TextBox2_26, using the True flag.
    ''' </summary>
    Private Sub TextBox2_26_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox2_26.KeyPress
        Try
            e.KeyChar = FunzioniGen.forzaInputNumerico(e, True)

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try

    End Sub
    Private Sub TextBox2_26_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox2_26.Validating
        Try
            ' Worked case: leaving TextBox2_26 with "8" keeps it, while leaving with "8?" empties
            ' it, beeps and holds focus for one more attempt.
            If TextBox2_26.Text <> "" Then
                If Not IsNumeric(TextBox2_26.Text) Then
                    TextBox2_26.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Key filter for TextBox2_27. Its result depends only on forzaInputNumerico and the True flag,
    ''' not on the text already in the box.
    ''' </summary>
    Private Sub TextBox2_27_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox2_27.KeyPress
        Try
            e.KeyChar = FunzioniGen.forzaInputNumerico(e, True)

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try

    End Sub
    Private Sub TextBox2_27_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox2_27.Validating
        Try
            ' The check runs on the whole text at once, so a box filled with a valid number and
            ' then extended by paste is judged as the combined string.
            If TextBox2_27.Text <> "" Then
                If Not IsNumeric(TextBox2_27.Text) Then
                    TextBox2_27.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Key filter for TextBox2_28, using the True flag.
    ''' </summary>
    Private Sub TextBox2_28_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox2_28.KeyPress
        Try
            e.KeyChar = FunzioniGen.forzaInputNumerico(e, True)

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try

    End Sub
    Private Sub TextBox2_28_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox2_28.Validating
        Try
            ' Worked case: "30" passes, while "30%" fails and is cleared, because the percent sign
            ' makes the text non-numeric.
            If TextBox2_28.Text <> "" Then
                If Not IsNumeric(TextBox2_28.Text) Then
                    TextBox2_28.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Key filter for TextBox2_29, with the same call as TextBox2_28.
    ''' </summary>
    Private Sub TextBox2_29_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox2_29.KeyPress
        Try
            e.KeyChar = FunzioniGen.forzaInputNumerico(e, True)

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try

    End Sub
    Private Sub TextBox2_29_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox2_29.Validating
        Try
            ' An empty TextBox2_29 passes, so a blank field has to be handled by whatever later
            ' reads this box.
            If TextBox2_29.Text <> "" Then
                If Not IsNumeric(TextBox2_29.Text) Then
                    TextBox2_29.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Key filter for TextBox2_30, using the True flag.
    ''' </summary>
    Private Sub TextBox2_30_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox2_30.KeyPress
        Try
            e.KeyChar = FunzioniGen.forzaInputNumerico(e, True)

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try

    End Sub
    Private Sub TextBox2_30_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox2_30.Validating
        Try
            ' Worked case: "9" passes, while "nine" fails, so the text is cleared and focus stays
            ' for one more attempt.
            If TextBox2_30.Text <> "" Then
                If Not IsNumeric(TextBox2_30.Text) Then
                    TextBox2_30.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Key filter for TextBox2_31, using the True flag.
    ''' </summary>
    Private Sub TextBox2_31_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox2_31.KeyPress
        Try
            e.KeyChar = FunzioniGen.forzaInputNumerico(e, True)

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' This is the last Validating handler in this file, and TextBox2_31 keeps the same rule as
    ''' TextBox1_61.
    ''' </summary>
    Private Sub TextBox2_31_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox2_31.Validating
        Try
            If TextBox2_31.Text <> "" Then
                If Not IsNumeric(TextBox2_31.Text) Then
                    TextBox2_31.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If

        Catch ex As Exception
            ' The error is reported and swallowed, so focus handling goes on with e.Cancel as it
            ' stood.
            FunzioniGen.ExceptionMessage(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Filters keys with the True flag like TextBox2_21 to TextBox2_31.
    ''' </summary>
    Private Sub TextBox2_32_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox2_32.KeyPress
        Try
            ' The returned character is what TextBox2_32 receives, and a failure in the call lets
            ' the key through unfiltered, as in the other key handlers.
            e.KeyChar = FunzioniGen.forzaInputNumerico(e, True)

        Catch ex As Exception
            ' After the report the key press goes on with e.KeyChar as it was before the call.
            FunzioniGen.ExceptionMessage(ex)
        End Try

    End Sub

End Class ' L_EsameZoom
