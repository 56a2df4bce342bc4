' Handles the toolbar buttons and the per-field numeric input checks of the exam zoom form. The
' chart button opens the audiometry chart for the exam in actZoom only when the zoom type is 1 and
' the form is not in "edit" state. Save-and-exit calls SalvaDati and closes only if _modificato is
' set; cancel-and-exit clears that flag and closes without saving. Each numeric text box filters
' keystrokes through ForzaInputNumerico and, for those with a Validating handler, rechecks the
' full text with IsNumeric when focus leaves, clearing it and holding focus on failure. All
' handlers except cancel-and-exit catch exceptions and show them through ExceptionMessage instead
' of letting them reach the form.
Imports System.Data.SqlClient
Imports GestioneDB.LettureDB
Imports GestioneDB.InsDB
Imports GestioneDB.UpdateDB
Imports GestioneDB.EliminaDB


Partial Public Class L_EsameZoom
    Inherits System.Windows.Forms.Form

#Region "Click Toolbar"


    ''' <summary>
    ''' Opens the audiometry chart for the current exam, but only from a read-only zoom of type 1;
    ''' otherwise the click is refused with a beep.
    ''' </summary>
    Private Sub GraficoToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GraficoToolStripButton.Click
        Try
            ' VB's Or evaluates both sides, and either one refuses the click: tipoZoom 2 beeps
            ' whatever the state, and tipoZoom 1 with _stato "edit" also beeps; only tipoZoom 1
            ' with any other state reaches the chart.
            If actZoom.tipoZoom <> 1 Or _stato = "edit" Then
                Beep()
                Exit Sub
            End If

            ' The exam code comes from actZoom, so the chart always matches the exam this form was
            ' opened for; the second argument is fixed at True from this button.
            ApriGraficoAudiometria(actZoom.codEsame, True)

        Catch ex As Exception
            ' A failure while opening the chart is reported here and the zoom form stays open in
            ' its current state.
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Saves pending changes and closes the form in one step.
    ''' </summary>
    Private Sub SalvaEsciToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SalvaEsciToolStripButton.Click
        Try
            ' With no pending changes the click has no effect and the form stays open; only a set
            ' _modificato leads to saving and closing.
            If _modificato Then
                ' If SalvaDati throws, the next lines are skipped: _modificato stays True, the
                ' form stays open and the error is shown, so the user can retry or cancel.
                SalvaDati()
                ' The flag is cleared before Close, so anything that reads it while the form
                ' closes finds no unsaved changes.
                _modificato = False

                Me.Close()
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Discards edits: the flag is cleared without calling SalvaDati, so the close goes ahead with
    ''' the changes dropped; unlike the other handlers there is no Try, so an exception from Close
    ''' is not caught here.
    ''' </summary>
    Private Sub AnnullaEsciToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AnnullaEsciToolStripButton.Click
        _modificato = False
        Me.Close()
    End Sub

#End Region

#Region "Procedure per Aprire-Inserire-Modificare-Cancellare"


#End Region


#Region "Visibilit√† sui dati del Soggetto"

#Region "Anamnesi"

    ''' <summary>
    ''' Filters each keystroke of this field; the helper receives the whole event args and its
    ''' return value decides which character actually reaches the box.
    ''' </summary>
    Private Sub TextBox1_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_1.KeyPress
        Try
            ' Assigning KeyChar replaces the typed character with the one ForzaInputNumerico
            ' returns. This field passes False, as do 1_6, 1_7, 1_10, 1_12 to 1_15 and 1_21, while
            ' 1_16, 1_23 to 1_33, 1_35 and 1_36 pass True.
            e.KeyChar = ForzaInputNumerico(e, False)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Backstop for text that never went through KeyPress, such as text pasted from the context
    ''' menu or set in code; it checks the whole string when focus tries to leave the box.
    ''' </summary>
    Private Sub TextBox1_1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_1.Validating
        Try
            ' Parsed as (Text = "") = False, that is, the check runs only on a non-empty field; an
            ' empty field is always accepted and leaves the value blank.
            If TextBox1_1.Text = "" = False Then
                ' IsNumeric judges the whole string under the current culture: "12" passes, "1a"
                ' fails.
                If Not IsNumeric(TextBox1_1.Text) Then
                    ' Clearing comes before cancelling, so the bad text is gone while focus stays
                    ' in the box; the next attempt to leave sees "" and passes. Example: paste
                    ' "abc", press Tab, hear a beep with the box emptied, press Tab again and move
                    ' on.
                    TextBox1_1.Text = ""
                    Beep()
                    ' Cancel blocks the focus change under the default AutoValidate setting, so
                    ' the user cannot leave with a non-numeric value.
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same keystroke filter as TextBox1_1, with the False flag.
    ''' </summary>
    Private Sub TextBox1_6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_6.KeyPress
        Try
            e.KeyChar = ForzaInputNumerico(e, False)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Same rule as TextBox1_1: empty passes, non-numeric text is cleared and focus is kept.
    ''' </summary>
    Private Sub TextBox1_6_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_6.Validating
        Try
            ' The double comparison reads as "text is not empty"; a blank field skips IsNumeric.
            If TextBox1_6.Text = "" = False Then
                If Not IsNumeric(TextBox1_6.Text) Then
                    TextBox1_6.Text = ""
                    Beep()
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keystroke filter for TextBox1_7, False flag.
    ''' </summary>
    Private Sub TextBox1_7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_7.KeyPress
        Try
            e.KeyChar = ForzaInputNumerico(e, False)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Whole-text check on leave for TextBox1_7; text like "7x" is cleared with a beep, while "" or
    ''' "70" lets focus move.
    ''' </summary>
    Private Sub TextBox1_7_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_7.Validating
        Try
            If TextBox1_7.Text = "" = False Then
                If Not IsNumeric(TextBox1_7.Text) Then
                    TextBox1_7.Text = ""
                    Beep()
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keystroke filter for TextBox1_10, False flag.
    ''' </summary>
    Private Sub TextBox1_10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_10.KeyPress
        Try
            e.KeyChar = ForzaInputNumerico(e, False)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Leave-time check for TextBox1_10, the same as the other fields: only a non-empty,
    ''' non-numeric value is rejected.
    ''' </summary>
    Private Sub TextBox1_10_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_10.Validating
        Try
            If TextBox1_10.Text = "" = False Then
                If Not IsNumeric(TextBox1_10.Text) Then
                    TextBox1_10.Text = ""
                    Beep()
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keystroke filter for TextBox1_12, False flag.
    ''' </summary>
    Private Sub TextBox1_12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_12.KeyPress
        Try
            e.KeyChar = ForzaInputNumerico(e, False)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Leave-time check for TextBox1_12; after a reject the box is empty, so a second Tab always
    ''' succeeds.
    ''' </summary>
    Private Sub TextBox1_12_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_12.Validating
        Try
            If TextBox1_12.Text = "" = False Then
                If Not IsNumeric(TextBox1_12.Text) Then
                    TextBox1_12.Text = ""
                    Beep()
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keystroke filter for TextBox1_13, False flag.
    ''' </summary>
    Private Sub TextBox1_13_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_13.KeyPress
        Try
            e.KeyChar = ForzaInputNumerico(e, False)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Leave-time check for TextBox1_13, identical in effect to TextBox1_1's.
    ''' </summary>
    Private Sub TextBox1_13_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_13.Validating
        Try
            If TextBox1_13.Text = "" = False Then
                If Not IsNumeric(TextBox1_13.Text) Then
                    TextBox1_13.Text = ""
                    Beep()
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keystroke filter for TextBox1_14, False flag.
    ''' </summary>
    Private Sub TextBox1_14_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_14.KeyPress
        Try
            e.KeyChar = ForzaInputNumerico(e, False)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Leave-time check for TextBox1_14; the rejected text is discarded, not restored.
    ''' </summary>
    Private Sub TextBox1_14_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_14.Validating
        Try
            If TextBox1_14.Text = "" = False Then
                If Not IsNumeric(TextBox1_14.Text) Then
                    TextBox1_14.Text = ""
                    Beep()
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keystroke filter for TextBox1_15, the last of the consecutive False-flag fields.
    ''' </summary>
    Private Sub TextBox1_15_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_15.KeyPress
        Try
            e.KeyChar = ForzaInputNumerico(e, False)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Leave-time check for TextBox1_15, same empty-passes rule.
    ''' </summary>
    Private Sub TextBox1_15_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_15.Validating
        Try
            If TextBox1_15.Text = "" = False Then
                If Not IsNumeric(TextBox1_15.Text) Then
                    TextBox1_15.Text = ""
                    Beep()
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' First field in this region whose filter passes True; the keystroke rule therefore may differ
    ''' from the False fields, but the leave-time check below is the same.
    ''' </summary>
    Private Sub TextBox1_16_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_16.KeyPress
        Try
            ' The True flag is the only difference from the False-flag handlers; the returned
            ' character still replaces the typed one.
            e.KeyChar = ForzaInputNumerico(e, True)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' The leave-time IsNumeric check for TextBox1_16 is the same as for the False-flag fields, so
    ''' text that passes the keystroke filter can still be cleared here if the whole string is not
    ''' numeric.
    ''' </summary>
    Private Sub TextBox1_16_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_16.Validating
        Try
            If TextBox1_16.Text = "" = False Then
                If Not IsNumeric(TextBox1_16.Text) Then
                    TextBox1_16.Text = ""
                    Beep()
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keystroke filter for TextBox1_21, which goes back to the False flag.
    ''' </summary>
    Private Sub TextBox1_21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_21.KeyPress
        Try
            e.KeyChar = ForzaInputNumerico(e, False)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Leave-time check for TextBox1_21, same rule as TextBox1_1.
    ''' </summary>
    Private Sub TextBox1_21_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_21.Validating
        Try
            If TextBox1_21.Text = "" = False Then
                If Not IsNumeric(TextBox1_21.Text) Then
                    TextBox1_21.Text = ""
                    Beep()
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keystroke filter for TextBox1_23; from here to TextBox1_36 every filter passes True.
    ''' </summary>
    Private Sub TextBox1_23_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_23.KeyPress
        Try
            ' Returned character replaces the typed one, with the True flag.
            e.KeyChar = ForzaInputNumerico(e, True)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Leave-time check for TextBox1_23: blank passes, non-numeric text is cleared and focus is
    ''' held.
    ''' </summary>
    Private Sub TextBox1_23_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_23.Validating
        Try
            If TextBox1_23.Text = "" = False Then
                If Not IsNumeric(TextBox1_23.Text) Then
                    TextBox1_23.Text = ""
                    Beep()
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keystroke filter for TextBox1_24, True flag.
    ''' </summary>
    Private Sub TextBox1_24_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_24.KeyPress
        Try
            e.KeyChar = ForzaInputNumerico(e, True)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Leave-time check for TextBox1_24, same as TextBox1_23.
    ''' </summary>
    Private Sub TextBox1_24_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_24.Validating
        Try
            If TextBox1_24.Text = "" = False Then
                If Not IsNumeric(TextBox1_24.Text) Then
                    TextBox1_24.Text = ""
                    Beep()
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keystroke filter for TextBox1_25, True flag.
    ''' </summary>
    Private Sub TextBox1_25_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_25.KeyPress
        Try
            e.KeyChar = ForzaInputNumerico(e, True)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Leave-time check for TextBox1_25; a reject empties the box and beeps.
    ''' </summary>
    Private Sub TextBox1_25_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_25.Validating
        Try
            If TextBox1_25.Text = "" = False Then
                If Not IsNumeric(TextBox1_25.Text) Then
                    TextBox1_25.Text = ""
                    Beep()
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keystroke filter for TextBox1_26, True flag.
    ''' </summary>
    Private Sub TextBox1_26_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_26.KeyPress
        Try
            e.KeyChar = ForzaInputNumerico(e, True)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Leave-time check for TextBox1_26, same empty-passes rule.
    ''' </summary>
    Private Sub TextBox1_26_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_26.Validating
        Try
            If TextBox1_26.Text = "" = False Then
                If Not IsNumeric(TextBox1_26.Text) Then
                    TextBox1_26.Text = ""
                    Beep()
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keystroke filter for TextBox1_27, True flag.
    ''' </summary>
    Private Sub TextBox1_27_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_27.KeyPress
        Try
            e.KeyChar = ForzaInputNumerico(e, True)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Leave-time check for TextBox1_27, same rule as the other True-flag fields.
    ''' </summary>
    Private Sub TextBox1_27_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_27.Validating
        Try
            If TextBox1_27.Text = "" = False Then
                If Not IsNumeric(TextBox1_27.Text) Then
                    TextBox1_27.Text = ""
                    Beep()
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keystroke filter for TextBox1_28, True flag.
    ''' </summary>
    Private Sub TextBox1_28_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_28.KeyPress
        Try
            e.KeyChar = ForzaInputNumerico(e, True)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Leave-time check for TextBox1_28; focus is held only while the text is non-empty and
    ''' non-numeric.
    ''' </summary>
    Private Sub TextBox1_28_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_28.Validating
        Try
            If TextBox1_28.Text = "" = False Then
                If Not IsNumeric(TextBox1_28.Text) Then
                    TextBox1_28.Text = ""
                    Beep()
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keystroke filter for TextBox1_29, True flag.
    ''' </summary>
    Private Sub TextBox1_29_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_29.KeyPress
        Try
            e.KeyChar = ForzaInputNumerico(e, True)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Leave-time check for TextBox1_29, same as TextBox1_28.
    ''' </summary>
    Private Sub TextBox1_29_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_29.Validating
        Try
            If TextBox1_29.Text = "" = False Then
                If Not IsNumeric(TextBox1_29.Text) Then
                    TextBox1_29.Text = ""
                    Beep()
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keystroke filter for TextBox1_30, True flag.
    ''' </summary>
    Private Sub TextBox1_30_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_30.KeyPress
        Try
            e.KeyChar = ForzaInputNumerico(e, True)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Leave-time check for TextBox1_30, same rule.
    ''' </summary>
    Private Sub TextBox1_30_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_30.Validating
        Try
            If TextBox1_30.Text = "" = False Then
                If Not IsNumeric(TextBox1_30.Text) Then
                    TextBox1_30.Text = ""
                    Beep()
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keystroke filter for TextBox1_31, True flag.
    ''' </summary>
    Private Sub TextBox1_31_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_31.KeyPress
        Try
            e.KeyChar = ForzaInputNumerico(e, True)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Leave-time check for TextBox1_31; pasted non-numeric text is cleared here.
    ''' </summary>
    Private Sub TextBox1_31_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_31.Validating
        Try
            If TextBox1_31.Text = "" = False Then
                If Not IsNumeric(TextBox1_31.Text) Then
                    TextBox1_31.Text = ""
                    Beep()
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keystroke filter for TextBox1_32, True flag.
    ''' </summary>
    Private Sub TextBox1_32_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_32.KeyPress
        Try
            e.KeyChar = ForzaInputNumerico(e, True)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Leave-time check for TextBox1_32, same rule.
    ''' </summary>
    Private Sub TextBox1_32_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_32.Validating
        Try
            If TextBox1_32.Text = "" = False Then
                If Not IsNumeric(TextBox1_32.Text) Then
                    TextBox1_32.Text = ""
                    Beep()
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keystroke filter for TextBox1_33, True flag.
    ''' </summary>
    Private Sub TextBox1_33_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_33.KeyPress
        Try
            e.KeyChar = ForzaInputNumerico(e, True)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Leave-time check for TextBox1_33, same rule.
    ''' </summary>
    Private Sub TextBox1_33_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_33.Validating
        Try
            If TextBox1_33.Text = "" = False Then
                If Not IsNumeric(TextBox1_33.Text) Then
                    TextBox1_33.Text = ""
                    Beep()
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keystroke filter for TextBox1_35, True flag.
    ''' </summary>
    Private Sub TextBox1_35_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_35.KeyPress
        Try
            e.KeyChar = ForzaInputNumerico(e, True)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Leave-time check for TextBox1_35: blank passes, non-numeric text is cleared with a beep and
    ''' focus is held.
    ''' </summary>
    Private Sub TextBox1_35_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_35.Validating
        Try
            If TextBox1_35.Text = "" = False Then
                If Not IsNumeric(TextBox1_35.Text) Then
                    TextBox1_35.Text = ""
                    Beep()
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keystroke filter for TextBox1_36, True flag; in this class part it is the one field with a
    ''' KeyPress handler and no Validating handler, so text that bypasses KeyPress is not rechecked
    ''' here.
    ''' </summary>
    Private Sub TextBox1_36_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_36.KeyPress
        Try
            ' Same replacement of the typed character as in the other True-flag fields.
            e.KeyChar = ForzaInputNumerico(e, True)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

#End Region

#End Region


End Class
