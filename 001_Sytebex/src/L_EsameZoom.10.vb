' Keeps a group of text boxes on the L_EsameZoom form limited to numbers, using two checks that
' run one after the other. As each key is typed, a KeyPress handler replaces the character with
' whatever FunzioniGen.forzaInputNumerico returns. When the user tries to leave the box, a
' Validating handler tests the whole text with IsNumeric; if it fails, the handler clears the
' text, beeps and cancels, so focus stays in the box. The handlers share no state beyond each
' control's own Text, and each one passes unexpected exceptions to FunzioniGen.ExceptionMessage so
' they do not escape the event.
Imports GestioneDB

Partial Public Class L_EsameZoom
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validating fires when focus tries to leave the box, so only the finished text is judged
    ''' here, not single keystrokes.
    ''' </summary>
    Private Sub TextBox2_32_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox2_32.Validating
        Try
            ' An empty box is accepted, so the user can leave a field unfilled and still move on.
            If TextBox2_32.Text <> "" Then
                ' IsNumeric is the Visual Basic runtime test on the whole string, so surrounding
                ' spaces and a sign are tolerated: " -7 " passes, while "12a" fails.
                If Not IsNumeric(TextBox2_32.Text) Then
                    ' The bad text is wiped rather than kept, so the user does not have to delete
                    ' it before typing again.
                    TextBox2_32.Text = ""
                    Beep()
                    ' Cancelling keeps focus in this box. Trace "12a": the text becomes "", the
                    ' box beeps and focus stays. On the next attempt to leave, the empty text
                    ' takes the branch above and passes, so the box cannot trap the user.
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            ' Any exception is shown through the shared helper instead of escaping the event. If
            ' it is thrown before the cancel line, focus is released normally.
            Call FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' This handler runs on every character key before the character reaches the box, so it is the
    ''' first of the two checks for this field.
    ''' </summary>
    Private Sub TextBox2_33_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2_33.KeyPress
        Try
            ' KeyChar is assigned the helper's return value, so the character the box inserts is
            ' decided entirely by forzaInputNumerico, which receives the full event args and the
            ' flag True.
            e.KeyChar = FunzioniGen.forzaInputNumerico(e, True)
        Catch ex As Exception
            Call FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Pasted text is not fed through KeyPress one character at a time, so this whole-text check is
    ''' what catches non-numeric content that arrives by paste.
    ''' </summary>
    Private Sub TextBox2_33_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox2_33.Validating
        Try
            If TextBox2_33.Text <> "" Then
                If Not IsNumeric(TextBox2_33.Text) Then
                    ' Setting Text raises TextChanged, so any listener on this box sees the empty
                    ' value before the cancel takes effect.
                    TextBox2_33.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            Call FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' This handler has the same shape as the other KeyPress handlers; changing the flag passed to
    ''' the helper here would change only this box's filtering.
    ''' </summary>
    Private Sub TextBox2_34_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2_34.KeyPress
        Try
            e.KeyChar = FunzioniGen.forzaInputNumerico(e, True)
        Catch ex As Exception
            Call FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' WinForms skips Validating when focus moves to a control whose CausesValidation is False, so
    ''' in that case this check does not run.
    ''' </summary>
    Private Sub TextBox2_34_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox2_34.Validating
        Try
            If TextBox2_34.Text <> "" Then
                If Not IsNumeric(TextBox2_34.Text) Then
                    TextBox2_34.Text = ""
                    Beep()
                    ' Only the Beep signals the rejection; no message box appears, so the cleared
                    ' text is the user's only visible clue.
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            Call FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keystroke filtering for TextBox2_35 works exactly like the boxes above: the helper's
    ''' returned character replaces the typed one.
    ''' </summary>
    Private Sub TextBox2_35_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2_35.KeyPress
        Try
            e.KeyChar = FunzioniGen.forzaInputNumerico(e, True)
        Catch ex As Exception
            Call FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Empty text is accepted and no number range is checked, so any value IsNumeric accepts,
    ''' including zero or a negative number, is kept as typed.
    ''' </summary>
    Private Sub TextBox2_35_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox2_35.Validating
        Try
            If TextBox2_35.Text <> "" Then
                If Not IsNumeric(TextBox2_35.Text) Then
                    TextBox2_35.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            Call FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The keystroke filter and the leave-time check for TextBox2_36 run independently: one can be
    ''' changed without affecting the other.
    ''' </summary>
    Private Sub TextBox2_36_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2_36.KeyPress
        Try
            e.KeyChar = FunzioniGen.forzaInputNumerico(e, True)
        Catch ex As Exception
            Call FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' The numeric test happens before any other use of the text, so code reading this box after
    ''' focus has left sees either an empty string or numeric text, unless CausesValidation is False
    ''' on the control that takes focus.
    ''' </summary>
    Private Sub TextBox2_36_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox2_36.Validating
        Try
            If TextBox2_36.Text <> "" Then
                If Not IsNumeric(TextBox2_36.Text) Then
                    TextBox2_36.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            Call FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The helper decides the character for TextBox2_37. Any exception it throws is reported and
    ''' the key event otherwise goes on unchanged.
    ''' </summary>
    Private Sub TextBox2_37_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2_37.KeyPress
        Try
            e.KeyChar = FunzioniGen.forzaInputNumerico(e, True)
        Catch ex As Exception
            Call FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' The leave-time check for TextBox2_37 uses the same clear, beep and cancel sequence; the
    ''' order matters because the text is emptied before focus is held.
    ''' </summary>
    Private Sub TextBox2_37_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox2_37.Validating
        Try
            If TextBox2_37.Text <> "" Then
                If Not IsNumeric(TextBox2_37.Text) Then
                    TextBox2_37.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            Call FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' TextBox2_38 is filtered per key through the same shared helper call with the flag True.
    ''' </summary>
    Private Sub TextBox2_38_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2_38.KeyPress
        Try
            e.KeyChar = FunzioniGen.forzaInputNumerico(e, True)
        Catch ex As Exception
            Call FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' If this check fails, the box returns to empty and focus stays put; leaving a second time
    ''' then succeeds.
    ''' </summary>
    Private Sub TextBox2_38_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox2_38.Validating
        Try
            If TextBox2_38.Text <> "" Then
                If Not IsNumeric(TextBox2_38.Text) Then
                    TextBox2_38.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            Call FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keystroke handling for TextBox2_39 follows the same pattern as the other boxes.
    ''' </summary>
    Private Sub TextBox2_39_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2_39.KeyPress
        Try
            e.KeyChar = FunzioniGen.forzaInputNumerico(e, True)
        Catch ex As Exception
            Call FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Whitespace is not trimmed before the emptiness test, so a box holding only spaces takes the
    ''' IsNumeric branch rather than the empty branch.
    ''' </summary>
    Private Sub TextBox2_39_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox2_39.Validating
        Try
            If TextBox2_39.Text <> "" Then
                If Not IsNumeric(TextBox2_39.Text) Then
                    TextBox2_39.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            Call FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' TextBox2_40's typed characters are replaced by the helper's result before they enter the
    ''' box.
    ''' </summary>
    Private Sub TextBox2_40_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2_40.KeyPress
        Try
            e.KeyChar = FunzioniGen.forzaInputNumerico(e, True)
        Catch ex As Exception
            Call FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' This is the last of the TextBox2 group. Its check is the same as the others, and the cancel
    ''' applies only to this control.
    ''' </summary>
    Private Sub TextBox2_40_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox2_40.Validating
        Try
            If TextBox2_40.Text <> "" Then
                If Not IsNumeric(TextBox2_40.Text) Then
                    TextBox2_40.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            Call FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The TextBox3 boxes use the same two-step pattern: filtering per key here, then a whole-text
    ''' test when focus leaves.
    ''' </summary>
    Private Sub TextBox3_77_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3_77.KeyPress
        Try
            e.KeyChar = FunzioniGen.forzaInputNumerico(e, True)
        Catch ex As Exception
            Call FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' For TextBox3_77, a failed IsNumeric test clears the box and holds focus; empty text passes
    ''' unchecked.
    ''' </summary>
    Private Sub TextBox3_77_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox3_77.Validating
        Try
            If TextBox3_77.Text <> "" Then
                If Not IsNumeric(TextBox3_77.Text) Then
                    TextBox3_77.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            Call FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The key handler for TextBox3_78 relies entirely on the shared helper's returned character.
    ''' </summary>
    Private Sub TextBox3_78_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3_78.KeyPress
        Try
            e.KeyChar = FunzioniGen.forzaInputNumerico(e, True)
        Catch ex As Exception
            Call FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Input such as "3.2.1" can pass the per-key filter one character at a time yet still fail
    ''' here, which is why the whole-text test is repeated.
    ''' </summary>
    Private Sub TextBox3_78_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox3_78.Validating
        Try
            If TextBox3_78.Text <> "" Then
                If Not IsNumeric(TextBox3_78.Text) Then
                    TextBox3_78.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            Call FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The helper receives the event args themselves, not only the character, so it can read the
    ''' full key event.
    ''' </summary>
    Private Sub TextBox3_79_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3_79.KeyPress
        Try
            e.KeyChar = FunzioniGen.forzaInputNumerico(e, True)
        Catch ex As Exception
            Call FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Rejection here clears TextBox3_79 and beeps, with no message box.
    ''' </summary>
    Private Sub TextBox3_79_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox3_79.Validating
        Try
            If TextBox3_79.Text <> "" Then
                If Not IsNumeric(TextBox3_79.Text) Then
                    TextBox3_79.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            Call FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' TextBox3_80 uses the same keystroke filtering as every box in this class.
    ''' </summary>
    Private Sub TextBox3_80_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3_80.KeyPress
        Try
            e.KeyChar = FunzioniGen.forzaInputNumerico(e, True)
        Catch ex As Exception
            Call FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' A numeric value passes untouched: "42" stays "42", and no formatting or rounding is applied.
    ''' </summary>
    Private Sub TextBox3_80_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox3_80.Validating
        Try
            If TextBox3_80.Text <> "" Then
                If Not IsNumeric(TextBox3_80.Text) Then
                    TextBox3_80.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            Call FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The TextBox4 boxes repeat the pattern; this handler filters typed keys for TextBox4_5.
    ''' </summary>
    Private Sub TextBox4_5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4_5.KeyPress
        Try
            e.KeyChar = FunzioniGen.forzaInputNumerico(e, True)
        Catch ex As Exception
            Call FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' For TextBox4_5, empty text is allowed and non-numeric text is cleared, with focus held by
    ''' the cancel.
    ''' </summary>
    Private Sub TextBox4_5_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox4_5.Validating
        Try
            If TextBox4_5.Text <> "" Then
                If Not IsNumeric(TextBox4_5.Text) Then
                    TextBox4_5.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            Call FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' TextBox4_6's characters go through the helper with the flag True, the same as the other
    ''' boxes.
    ''' </summary>
    Private Sub TextBox4_6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4_6.KeyPress
        Try
            e.KeyChar = FunzioniGen.forzaInputNumerico(e, True)
        Catch ex As Exception
            Call FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' The leave-time check for TextBox4_6 keeps the box either empty or IsNumeric-valid once focus
    ''' has left.
    ''' </summary>
    Private Sub TextBox4_6_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox4_6.Validating
        Try
            If TextBox4_6.Text <> "" Then
                If Not IsNumeric(TextBox4_6.Text) Then
                    TextBox4_6.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            Call FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The typed character for TextBox4_15 is whatever the helper returns for this key event.
    ''' </summary>
    Private Sub TextBox4_15_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4_15.KeyPress
        Try
            e.KeyChar = FunzioniGen.forzaInputNumerico(e, True)
        Catch ex As Exception
            Call FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' A failed test here clears the text, beeps and cancels, in that order, so the user is held in
    ''' an already empty box.
    ''' </summary>
    Private Sub TextBox4_15_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox4_15.Validating
        Try
            If TextBox4_15.Text <> "" Then
                If Not IsNumeric(TextBox4_15.Text) Then
                    TextBox4_15.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            Call FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' TextBox4_17's keystroke filter is separate from its Validating handler, and both are wired
    ''' through Handles.
    ''' </summary>
    Private Sub TextBox4_17_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4_17.KeyPress
        Try
            e.KeyChar = FunzioniGen.forzaInputNumerico(e, True)
        Catch ex As Exception
            Call FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Exceptions raised during this check go to ExceptionMessage; the text is left as it was
    ''' unless the clear has already run.
    ''' </summary>
    Private Sub TextBox4_17_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox4_17.Validating
        Try
            If TextBox4_17.Text <> "" Then
                If Not IsNumeric(TextBox4_17.Text) Then
                    TextBox4_17.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            Call FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The last key handler in the class filters TextBox4_19 the same way as the others.
    ''' </summary>
    Private Sub TextBox4_19_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4_19.KeyPress
        Try
            e.KeyChar = FunzioniGen.forzaInputNumerico(e, True)
        Catch ex As Exception
            Call FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' The final leave-time check: TextBox4_19 is left empty or numeric, with focus kept on
    ''' failure.
    ''' </summary>
    Private Sub TextBox4_19_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox4_19.Validating
        Try
            If TextBox4_19.Text <> "" Then
                If Not IsNumeric(TextBox4_19.Text) Then
                    TextBox4_19.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            Call FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

End Class
