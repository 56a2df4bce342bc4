' Keeps a series of numbered text boxes on this form limited to numeric input by checking each box
' twice. As each key is pressed, the box's KeyPress handler replaces e.KeyChar with the value
' forzaInputNumerico returns for that event, so filtering happens before the character reaches the
' box. When focus tries to leave, the box's Validating handler re-checks the whole text with
' IsNumeric, which also covers text that arrived without keystrokes. A box that fails is emptied,
' a beep sounds and focus is held there, while an empty box passes. Any exception inside a handler
' goes to ExceptionMessage instead of escaping the event.
Imports System.ComponentModel

Partial Public Class L_EsameZoom
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when TextBox1_36 is about to lose focus and the control receiving focus has
    ''' CausesValidation set, or when validation is forced on the form.
    ''' </summary>
    Private Sub TextBox1_36_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_36.Validating
        Try
            ' Blank text is accepted, so the field may be left empty. Only non-blank text is
            ' tested.
            If TextBox1_36.Text <> "" Then
                ' IsNumeric follows the current culture. For example, "12.5" and "-3" pass under
                ' an English culture, while "12a" fails and leads to the reset below.
                If Not IsNumeric(TextBox1_36.Text) Then
                    ' Clearing the text before cancelling means the box held in focus is now
                    ' empty. The next validation attempt therefore passes at once unless the user
                    ' types something invalid again.
                    TextBox1_36.Text = ""
                    ' Beep gives audible feedback because no message is shown for the rejected
                    ' value.
                    Beep()
                    ' Cancelling keeps focus in this box and suppresses its Validated event, so
                    ' the user must re-enter a number or leave it blank.
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            ' Failures are reported through ExceptionMessage, so an error in this check does not
            ' propagate out of the WinForms event.
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Filters each character typed into TextBox1_37 by passing the event arguments and True to
    ''' forzaInputNumerico.
    ''' </summary>
    Private Sub TextBox1_37_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_37.KeyPress
        Try
            ' KeyChar is writable in KeyPressEventArgs, so the returned character replaces the
            ' pressed key outright.
            e.KeyChar = forzaInputNumerico(e, True)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' KeyPress has already filtered typed characters, but text pasted from the context menu or
    ''' assigned in code never raises KeyPress. This whole-text check is therefore still needed.
    ''' </summary>
    Private Sub TextBox1_37_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_37.Validating
        Try
            If TextBox1_37.Text <> "" Then
                ' Worked case: the text "4x" fails here, the box becomes "", and a second Tab then
                ' validates "" and lets focus move on.
                If Not IsNumeric(TextBox1_37.Text) Then
                    TextBox1_37.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' The Handles clause binds this handler to TextBox1_38 alone. A new or renamed box needs its
    ''' own KeyPress and Validating pair like these.
    ''' </summary>
    Private Sub TextBox1_38_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_38.KeyPress
        Try
            e.KeyChar = forzaInputNumerico(e, True)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Same check as the boxes above: blank passes, while non-numeric text is wiped and keeps focus
    ''' in TextBox1_38.
    ''' </summary>
    Private Sub TextBox1_38_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_38.Validating
        Try
            If TextBox1_38.Text <> "" Then
                If Not IsNumeric(TextBox1_38.Text) Then
                    TextBox1_38.Text = ""
                    Beep()
                    ' Setting Cancel affects only this box's focus change. Values already accepted
                    ' in other boxes are left untouched.
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Keystroke filter for TextBox1_39, sharing the forzaInputNumerico call and its True argument
    ''' with every KeyPress handler in this class.
    ''' </summary>
    Private Sub TextBox1_39_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_39.KeyPress
        Try
            e.KeyChar = forzaInputNumerico(e, True)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Whole-text check for TextBox1_39. It runs after any number of filtered keystrokes, so it
    ''' sees the final combined text.
    ''' </summary>
    Private Sub TextBox1_39_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_39.Validating
        Try
            If TextBox1_39.Text <> "" Then
                ' A lone sign or separator, such as "-" or ".", can be built from characters that
                ' each pass a per-key filter yet fails IsNumeric, which is caught here.
                If Not IsNumeric(TextBox1_39.Text) Then
                    TextBox1_39.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Character filter for TextBox1_40. Exceptions from forzaInputNumerico are caught, and the
    ''' original key then stays in e.KeyChar.
    ''' </summary>
    Private Sub TextBox1_40_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_40.KeyPress
        Try
            e.KeyChar = forzaInputNumerico(e, True)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Validation for TextBox1_40. Its pattern is empty-is-fine, otherwise numeric, otherwise clear
    ''' and hold focus.
    ''' </summary>
    Private Sub TextBox1_40_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_40.Validating
        Try
            If TextBox1_40.Text <> "" Then
                If Not IsNumeric(TextBox1_40.Text) Then
                    TextBox1_40.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Per-key filtering for TextBox1_41, run before the character is inserted at the caret.
    ''' </summary>
    Private Sub TextBox1_41_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_41.KeyPress
        Try
            e.KeyChar = forzaInputNumerico(e, True)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Validating handler for TextBox1_41. Because the invalid text is discarded rather than
    ''' corrected, the user's partial entry is lost.
    ''' </summary>
    Private Sub TextBox1_41_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_41.Validating
        Try
            If TextBox1_41.Text <> "" Then
                If Not IsNumeric(TextBox1_41.Text) Then
                    TextBox1_41.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Filters keys typed into TextBox1_42 through the same helper call.
    ''' </summary>
    Private Sub TextBox1_42_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_42.KeyPress
        Try
            e.KeyChar = forzaInputNumerico(e, True)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Checks TextBox1_42 on focus loss. The test is on the string only, with no range or integer
    ''' requirement, so "1E3" or a negative value can pass.
    ''' </summary>
    Private Sub TextBox1_42_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_42.Validating
        Try
            If TextBox1_42.Text <> "" Then
                If Not IsNumeric(TextBox1_42.Text) Then
                    TextBox1_42.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Key filter for TextBox1_43.
    ''' </summary>
    Private Sub TextBox1_43_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_43.KeyPress
        Try
            e.KeyChar = forzaInputNumerico(e, True)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' On leaving TextBox1_43, the content must be empty or numeric. Otherwise it is cleared and
    ''' focus stays.
    ''' </summary>
    Private Sub TextBox1_43_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_43.Validating
        Try
            If TextBox1_43.Text <> "" Then
                If Not IsNumeric(TextBox1_43.Text) Then
                    TextBox1_43.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Key filter for TextBox1_44, with errors routed to ExceptionMessage like the others.
    ''' </summary>
    Private Sub TextBox1_44_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_44.KeyPress
        Try
            e.KeyChar = forzaInputNumerico(e, True)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Validation for TextBox1_44. If the form closes through a path that skips validation, this
    ''' check does not run.
    ''' </summary>
    Private Sub TextBox1_44_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_44.Validating
        Try
            If TextBox1_44.Text <> "" Then
                If Not IsNumeric(TextBox1_44.Text) Then
                    TextBox1_44.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Key filter for TextBox1_45.
    ''' </summary>
    Private Sub TextBox1_45_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_45.KeyPress
        Try
            e.KeyChar = forzaInputNumerico(e, True)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Validates TextBox1_45 when focus leaves. Empty is allowed, and anything IsNumeric rejects is
    ''' erased.
    ''' </summary>
    Private Sub TextBox1_45_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_45.Validating
        Try
            If TextBox1_45.Text <> "" Then
                If Not IsNumeric(TextBox1_45.Text) Then
                    TextBox1_45.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Key filter for TextBox1_47, using the same call and argument as the rest.
    ''' </summary>
    Private Sub TextBox1_47_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_47.KeyPress
        Try
            e.KeyChar = forzaInputNumerico(e, True)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Validation for TextBox1_47. Note that the handlers pair each box's KeyPress and Validating
    ''' by matching control name.
    ''' </summary>
    Private Sub TextBox1_47_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_47.Validating
        Try
            If TextBox1_47.Text <> "" Then
                If Not IsNumeric(TextBox1_47.Text) Then
                    TextBox1_47.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Key filter for TextBox1_48.
    ''' </summary>
    Private Sub TextBox1_48_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_48.KeyPress
        Try
            e.KeyChar = forzaInputNumerico(e, True)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Validation for TextBox1_48, run on focus loss or forced validation.
    ''' </summary>
    Private Sub TextBox1_48_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_48.Validating
        Try
            If TextBox1_48.Text <> "" Then
                If Not IsNumeric(TextBox1_48.Text) Then
                    TextBox1_48.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Key filter for TextBox1_49.
    ''' </summary>
    Private Sub TextBox1_49_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_49.KeyPress
        Try
            e.KeyChar = forzaInputNumerico(e, True)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Validation for TextBox1_49. A value such as "7" passes untouched, and the text is never
    ''' reformatted here.
    ''' </summary>
    Private Sub TextBox1_49_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_49.Validating
        Try
            If TextBox1_49.Text <> "" Then
                If Not IsNumeric(TextBox1_49.Text) Then
                    TextBox1_49.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Key filter for TextBox1_50.
    ''' </summary>
    Private Sub TextBox1_50_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_50.KeyPress
        Try
            e.KeyChar = forzaInputNumerico(e, True)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Validation for TextBox1_50. Whitespace-only text is non-empty, so it goes to the IsNumeric
    ''' test instead of the blank shortcut.
    ''' </summary>
    Private Sub TextBox1_50_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_50.Validating
        Try
            If TextBox1_50.Text <> "" Then
                If Not IsNumeric(TextBox1_50.Text) Then
                    TextBox1_50.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Key filter for TextBox1_51.
    ''' </summary>
    Private Sub TextBox1_51_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_51.KeyPress
        Try
            e.KeyChar = forzaInputNumerico(e, True)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Validation for TextBox1_51, following the same clear, beep and cancel sequence on failure.
    ''' </summary>
    Private Sub TextBox1_51_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_51.Validating
        Try
            If TextBox1_51.Text <> "" Then
                If Not IsNumeric(TextBox1_51.Text) Then
                    TextBox1_51.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Key filter for TextBox1_52.
    ''' </summary>
    Private Sub TextBox1_52_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_52.KeyPress
        Try
            e.KeyChar = forzaInputNumerico(e, True)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Validation for TextBox1_52. The order of clear, beep and cancel matters only in that all
    ''' three happen before the handler returns.
    ''' </summary>
    Private Sub TextBox1_52_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_52.Validating
        Try
            If TextBox1_52.Text <> "" Then
                If Not IsNumeric(TextBox1_52.Text) Then
                    TextBox1_52.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Key filter for TextBox1_53.
    ''' </summary>
    Private Sub TextBox1_53_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_53.KeyPress
        Try
            e.KeyChar = forzaInputNumerico(e, True)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Validation for TextBox1_53.
    ''' </summary>
    Private Sub TextBox1_53_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_53.Validating
        Try
            If TextBox1_53.Text <> "" Then
                If Not IsNumeric(TextBox1_53.Text) Then
                    TextBox1_53.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Key filter for TextBox1_54.
    ''' </summary>
    Private Sub TextBox1_54_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_54.KeyPress
        Try
            e.KeyChar = forzaInputNumerico(e, True)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Validation for TextBox1_54. Numeric text is kept as typed, so any later parsing must use the
    ''' same culture that IsNumeric used.
    ''' </summary>
    Private Sub TextBox1_54_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_54.Validating
        Try
            If TextBox1_54.Text <> "" Then
                If Not IsNumeric(TextBox1_54.Text) Then
                    TextBox1_54.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Key filter for TextBox1_55.
    ''' </summary>
    Private Sub TextBox1_55_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_55.KeyPress
        Try
            e.KeyChar = forzaInputNumerico(e, True)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Validation for TextBox1_55.
    ''' </summary>
    Private Sub TextBox1_55_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_55.Validating
        Try
            If TextBox1_55.Text <> "" Then
                If Not IsNumeric(TextBox1_55.Text) Then
                    TextBox1_55.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Key filter for TextBox1_56.
    ''' </summary>
    Private Sub TextBox1_56_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_56.KeyPress
        Try
            e.KeyChar = forzaInputNumerico(e, True)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Validation for TextBox1_56. Holding focus with Cancel can block clicks on other controls
    ''' that cause validation until the box is fixed or cleared.
    ''' </summary>
    Private Sub TextBox1_56_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_56.Validating
        Try
            If TextBox1_56.Text <> "" Then
                If Not IsNumeric(TextBox1_56.Text) Then
                    TextBox1_56.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Key filter for TextBox1_57.
    ''' </summary>
    Private Sub TextBox1_57_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_57.KeyPress
        Try
            e.KeyChar = forzaInputNumerico(e, True)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Validation for TextBox1_57.
    ''' </summary>
    Private Sub TextBox1_57_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_57.Validating
        Try
            If TextBox1_57.Text <> "" Then
                If Not IsNumeric(TextBox1_57.Text) Then
                    TextBox1_57.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Key filter for TextBox1_59.
    ''' </summary>
    Private Sub TextBox1_59_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_59.KeyPress
        Try
            e.KeyChar = forzaInputNumerico(e, True)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Validation for TextBox1_59, identical in rule to the other Validating handlers.
    ''' </summary>
    Private Sub TextBox1_59_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_59.Validating
        Try
            If TextBox1_59.Text <> "" Then
                If Not IsNumeric(TextBox1_59.Text) Then
                    TextBox1_59.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Key filter for TextBox1_60.
    ''' </summary>
    Private Sub TextBox1_60_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_60.KeyPress
        Try
            e.KeyChar = forzaInputNumerico(e, True)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Validation for TextBox1_60.
    ''' </summary>
    Private Sub TextBox1_60_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1_60.Validating
        Try
            If TextBox1_60.Text <> "" Then
                If Not IsNumeric(TextBox1_60.Text) Then
                    TextBox1_60.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Key filter for TextBox1_61. Like the others, it relies on forzaInputNumerico returning the
    ''' character to insert.
    ''' </summary>
    Private Sub TextBox1_61_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1_61.KeyPress
        Try
            e.KeyChar = forzaInputNumerico(e, True)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

End Class
