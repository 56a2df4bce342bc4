Imports System.Resources

Partial Public Class L_VisitaEsame
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills TextBox22_0 from the coded list "4010". Only a result whose esito is 0 replaces the
    ''' text. Any other esito leaves the box as it was, so an abandoned lookup never erases an
    ''' earlier answer.
    ''' </summary>
    Private Sub ButtonLookup22_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup22_0.Click
        ' The Try covers both the lookup call and the assignment to Text. An exception raised
        ' while Text is being set, for instance by a TextChanged handler bound to this box, also
        ' ends up in ExceptionMessage instead of escaping the click handler.
        Try
            ' ris23 is declared inside the Try, so the Catch block cannot see it. The handler
            ' keeps nothing of a failed lookup beyond what ExceptionMessage reports.
            Dim ris23 As FunzioniLoc.resCascata
            ' Every lookup button makes this same call with TipoCascata.L, an empty string and
            ' False, and only the list code differs. All six TextBox22 buttons pass "4010", so
            ' they offer identical choices.
            ris23 = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4010", False)
            ' The test is for exactly 0. An esito of 1, -1 or any other value takes the silent
            ' path, and this handler shows no message for it.
            If ris23.esito = 0 Then
                ' The whole Text is replaced, not appended to, so anything typed in the box before
                ' the lookup is lost once a choice comes back with esito 0. Example: the box holds
                ' "abc", the lookup returns esito 0 with testo "xyz", and afterwards the box reads
                ' "xyz".
                Me.TextBox22_0.Text = ris23.testo
            End If
        Catch ex As Exception
            ' A failure inside the lookup is passed to ExceptionMessage. The box keeps its
            ' previous text and the form stays open.
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Same as the TextBox22_0 lookup, but writes into TextBox22_1.
    ''' </summary>
    Private Sub ButtonLookup22_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup22_1.Click
        ' Apart from the target box, this body matches the TextBox22_0 handler line for line. A
        ' change to how the "4010" lookup is made has to be repeated in all six TextBox22 handlers
        ' to keep them in step.
        Try
            Dim ris23 As FunzioniLoc.resCascata
            ' Each click starts a fresh call, and nothing from an earlier lookup on this or a
            ' sibling button is passed in. The choices offered therefore do not depend on what the
            ' other TextBox22 boxes hold.
            ris23 = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4010", False)
            If ris23.esito = 0 Then
                ' A testo of Nothing empties the box instead of failing, because a Windows Forms
                ' TextBox stores a Nothing Text as an empty string.
                Me.TextBox22_1.Text = ris23.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Same as the TextBox22_0 lookup, but writes into TextBox22_2.
    ''' </summary>
    Private Sub ButtonLookup22_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup22_2.Click
        ' If the button is pressed twice and both lookups return esito 0, the second testo
        ' overwrites the first. No earlier result is kept anywhere.
        Try
            Dim ris23 As FunzioniLoc.resCascata
            ris23 = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4010", False)
            If ris23.esito = 0 Then
                ' Assigning Text raises TextChanged on TextBox22_2 when the new string differs
                ' from the old one. Whatever is bound to that event runs before this handler
                ' returns.
                Me.TextBox22_2.Text = ris23.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Same as the TextBox22_0 lookup, but writes into TextBox22_3.
    ''' </summary>
    Private Sub ButtonLookup22_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup22_3.Click
        ' The catch sits around this single lookup. A failure here stops only this click, and the
        ' other TextBox22 boxes and their buttons are unaffected.
        Try
            Dim ris23 As FunzioniLoc.resCascata
            ris23 = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4010", False)
            If ris23.esito = 0 Then
                ' If the lookup returns the same text the box already shows, the assignment leaves
                ' Text unchanged and raises no TextChanged event.
                Me.TextBox22_3.Text = ris23.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Same as the TextBox22_0 lookup, but writes into TextBox22_4.
    ''' </summary>
    Private Sub ButtonLookup22_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup22_4.Click
        ' The box index in the handler name, the Handles target and the box written on the
        ' assignment line must all agree. Only the Handles clause and the assignment line decide
        ' behaviour, and the method name decides nothing.
        Try
            Dim ris23 As FunzioniLoc.resCascata
            ris23 = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4010", False)
            If ris23.esito = 0 Then
                ' Example: with TextBox22_4 empty, a lookup returning esito 0 and testo "A" makes
                ' the box read "A". A later lookup returning esito 2 leaves "A" in place.
                Me.TextBox22_4.Text = ris23.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Same as the TextBox22_0 lookup, but writes into TextBox22_5.
    ''' </summary>
    Private Sub ButtonLookup22_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup22_5.Click
        ' This is the last of the six TextBox22 lookups. It repeats the same call a sixth time
        ' with "4010", so all six boxes draw from one list.
        Try
            Dim ris23 As FunzioniLoc.resCascata
            ris23 = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4010", False)
            If ris23.esito = 0 Then
                Me.TextBox22_5.Text = ris23.testo
            End If
        Catch ex As Exception
            ' The exception object goes to ExceptionMessage unchanged. No context about which
            ' button or list code failed is added here, so the report cannot tell the six
            ' identical TextBox22 lookups apart.
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Fills TextBox23_5 from list "4220". Unlike the TextBox22 group, each TextBox23 button
    ''' queries a list code of its own. Only esito 0 changes the box.
    ''' </summary>
    Private Sub ButtonLookup23_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup23_5.Click
        ' The list code is the only thing tying this button to its box's choices. A handler copied
        ' for a new box without changing "4220" would offer that box the TextBox23_5 choices.
        Try
            Dim ris23 As FunzioniLoc.resCascata
            ' Routing in this group works like this: a click on ButtonLookup23_5 queries "4220"
            ' and can write only TextBox23_5, while a click on ButtonLookup23_6 queries "4160" and
            ' can write only TextBox23_6.
            ris23 = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4220", False)
            If ris23.esito = 0 Then
                Me.TextBox23_5.Text = ris23.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Fills TextBox23_6 from list "4160". Any esito other than 0 leaves the box as it was.
    ''' </summary>
    Private Sub ButtonLookup23_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup23_6.Click
        ' Buttons 23_5 to 23_12 are eight in all, each with a distinct code, so no two TextBox23
        ' boxes here share a list.
        Try
            Dim ris23 As FunzioniLoc.resCascata
            ris23 = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4160", False)
            If ris23.esito = 0 Then
                ' When testo differs from the current text, writing it raises TextBox23_6's
                ' TextChanged event.
                Me.TextBox23_6.Text = ris23.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Fills TextBox23_7 from list "4170". Any esito other than 0 leaves the box as it was.
    ''' </summary>
    Private Sub ButtonLookup23_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup23_7.Click
        Try
            Dim ris23 As FunzioniLoc.resCascata
            ' Apart from "4170" and the target box, the call and the esito test are the same as in
            ' the TextBox22 handlers.
            ris23 = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4170", False)
            If ris23.esito = 0 Then
                Me.TextBox23_7.Text = ris23.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Fills TextBox23_8 from list "4180". Any esito other than 0 leaves the box as it was.
    ''' </summary>
    Private Sub ButtonLookup23_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup23_8.Click
        Try
            Dim ris23 As FunzioniLoc.resCascata
            ' "4180" here is followed by "4185" for box 9 and "4190" for box 10. The spacing is
            ' uneven, so the code cannot be computed from the box number and each literal has to
            ' be kept by hand.
            ris23 = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4180", False)
            If ris23.esito = 0 Then
                Me.TextBox23_8.Text = ris23.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Fills TextBox23_9 from list "4185". Any esito other than 0 leaves the box as it was.
    ''' </summary>
    Private Sub ButtonLookup23_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup23_9.Click
        Try
            Dim ris23 As FunzioniLoc.resCascata
            ris23 = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4185", False)
            If ris23.esito = 0 Then
                ' A rejected or abandoned lookup keeps whatever TextBox23_9 already shows,
                ' including text the user typed by hand.
                Me.TextBox23_9.Text = ris23.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Fills TextBox23_10 from list "4190". Any esito other than 0 leaves the box as it was.
    ''' </summary>
    Private Sub ButtonLookup23_10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup23_10.Click
        Try
            Dim ris23 As FunzioniLoc.resCascata
            ' The code "4190" appears only in this handler, so changing it affects TextBox23_10
            ' alone.
            ris23 = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4190", False)
            If ris23.esito = 0 Then
                Me.TextBox23_10.Text = ris23.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Fills TextBox23_11 from list "4210". The codes do not rise with the box number: this box
    ''' uses "4210", while TextBox23_12 uses "4195".
    ''' </summary>
    Private Sub ButtonLookup23_11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup23_11.Click
        Try
            Dim ris23 As FunzioniLoc.resCascata
            ris23 = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4210", False)
            If ris23.esito = 0 Then
                Me.TextBox23_11.Text = ris23.testo
            End If
        Catch ex As Exception
            ' As in the other lookups, the failure is reported and the handler ends, and
            ' TextBox23_11 is not cleared.
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Fills TextBox23_12 from list "4195". Any esito other than 0 leaves the box as it was.
    ''' </summary>
    Private Sub ButtonLookup23_12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup23_12.Click
        Try
            Dim ris23 As FunzioniLoc.resCascata
            ' Box 12 goes back to a lower code ("4195") than box 11 ("4210"). Sorting the handlers
            ' by code would not put them in box order.
            ris23 = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4195", False)
            If ris23.esito = 0 Then
                Me.TextBox23_12.Text = ris23.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Prints the questionnaire for the visit held in actEsame. This handler neither calls
    ''' SalvaDati nor touches the changed flag, so printing does not count as saving.
    ''' </summary>
    Private Sub StampaQToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StampaQToolStripButton.Click
        Dim centra As Integer = 0
        ' Only actEsame.visita and the adjusted codEsame identify what is printed. No control on
        ' the form is read here, and any exception from reading actEsame's members or from
        ' stampaSingola is caught below.
        Try
            ' The exam code is passed one lower than it is stored; for example, a codEsame of 4 is
            ' passed as 3. If either side changes how exams are numbered, this offset must change
            ' with it.
            FunzioniStampa.stampaSingola(FunzioniStampa.TipoStampa.questionario, _
                                         actEsame.visita, actEsame.codEsame - 1, True, False)
        Catch ex As Exception
            ' A failed print is reported and the form stays as it was, with edits and the changed
            ' flag untouched, so the user can still save or cancel afterwards.
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Saves only when something has been marked changed. With the flag False, a click neither
    ''' saves nor closes the form.
    ''' </summary>
    Private Sub SalvaEsciToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaEsciToolStripButton.Click
        ' Anything SalvaDati or Close throws is caught here, so a failed save is reported without
        ' ending the application from this click.
        Try
            ' Example: the user opens the form, the flag has been cleared after loading, and
            ' nothing is edited. A click on this button does nothing, and the form can be left
            ' only by another route such as AnnullaEsci.
            If _modificato Then
                ' If SalvaDati throws, the two lines below are skipped. The flag stays True and
                ' the form stays open, so the user can try again or cancel.
                SalvaDati()
                ' The flag is cleared before Close, so anything that reads it while the form
                ' closes sees no pending changes.
                _modificato = False
                ' Close raises FormClosing before the form goes away. If a FormClosing handler
                ' cancels, the form stays open even though SalvaDati has run and the flag is
                ' already False.
                Me.Close()
            End If
        Catch ex As Exception
            ' An exception from Close itself also lands here, after the save has succeeded and the
            ' flag has been cleared. In that case the data is saved while the form may still be
            ' open.
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Discards the edits. The flag is cleared whatever its state, SalvaDati is not called, and the
    ''' form closes.
    ''' </summary>
    Private Sub AnnullaEsciToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnnullaEsciToolStripButton.Click
        ' Unlike the other toolbar handlers, these two lines have no Try around them. An exception
        ' raised while closing is not passed to ExceptionMessage and leaves the click handler.
        _modificato = False
        ' The controls are not reset to the loaded record before closing. If the same instance is
        ' shown again, as after ShowDialog, which hides the form instead of disposing it, the
        ' edited values are still in the controls.
        Me.Close()
    End Sub
    ''' <summary>
    ''' Each answer control below does nothing but mark the record changed through SetAlterato.
    ''' CheckedChanged and TextChanged also fire when code assigns Checked or Text. Filling the
    ''' controls from a record therefore raises the flag too, and unless the flag is cleared after
    ''' loading, unedited data counts as a change.
    ''' </summary>
    Private Sub CheckBox1_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1_0.CheckedChanged
        ' SetAlterato takes no argument, so neither the control that changed nor its new value is
        ' passed on. sender and e go unused here and in each handler below.
        SetAlterato()
    End Sub
    ''' <summary>
    ''' Example: loading a record that checks CheckBox1_1 moves Checked from False to True. The
    ''' event fires and the flag rises before the user has touched anything.
    ''' </summary>
    Private Sub CheckBox1_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1_1.CheckedChanged
        SetAlterato()
    End Sub
    ''' <summary>
    ''' Setting Checked to the value it already has raises no CheckedChanged. Reloading an unchecked
    ''' value into an unchecked box therefore leaves the flag alone.
    ''' </summary>
    Private Sub CheckBox1_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1_2.CheckedChanged
        SetAlterato()
    End Sub
    ''' <summary>
    ''' These handlers call SetAlterato on every toggle and keystroke, so whatever SetAlterato does
    ''' runs that often and should stay light.
    ''' </summary>
    Private Sub CheckBox1_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1_3.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox1_4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1_4.CheckedChanged
        SetAlterato()
    End Sub
    ''' <summary>
    ''' CheckBox1_5 is the last of six checkboxes in section 1, numbered 0 to 5, matching the six
    ''' text answers that follow.
    ''' </summary>
    Private Sub CheckBox1_5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1_5.CheckedChanged
        SetAlterato()
    End Sub
    ''' <summary>
    ''' A text change is counted per keystroke, not by comparing with the saved value. Typing a
    ''' character and deleting it again still leaves the record marked changed.
    ''' </summary>
    Private Sub TextBox1_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1_0.TextChanged
        SetAlterato()
    End Sub
    ''' <summary>
    ''' TextChanged fires for paste, cut and undo as well as typing, so any of these marks the
    ''' record.
    ''' </summary>
    Private Sub TextBox1_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1_1.TextChanged
        SetAlterato()
    End Sub
    ''' <summary>
    ''' Example: typing "12" into TextBox1_2 raises TextChanged twice and calls SetAlterato twice,
    ''' once per character.
    ''' </summary>
    Private Sub TextBox1_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1_2.TextChanged
        SetAlterato()
    End Sub
    ''' <summary>
    ''' Assigning the string a box already holds raises no TextChanged, so rewriting unchanged text
    ''' from code does not mark the record.
    ''' </summary>
    Private Sub TextBox1_3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1_3.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox1_4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1_4.TextChanged
        SetAlterato()
    End Sub
    ''' <summary>
    ''' TextBox1_5 closes section 1. Its handler is bound the same way as the five text handlers
    ''' above it.
    ''' </summary>
    Private Sub TextBox1_5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1_5.TextChanged
        SetAlterato()
    End Sub
    ''' <summary>
    ''' These handlers are bound through Handles clauses to the WithEvents controls. If a control is
    ''' removed or renamed in the designer, its handler must be removed or renamed with it, or the
    ''' class no longer compiles.
    ''' </summary>
    Private Sub CheckBox2_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2_0.CheckedChanged
        ' Section 2 has twelve checkboxes, CheckBox2_0 to CheckBox2_11, and each is bound to its
        ' own handler by its own Handles clause.
        SetAlterato()
    End Sub
    Private Sub CheckBox2_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2_1.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox2_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2_2.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox2_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2_3.CheckedChanged
        ' The handler does not read CheckBox2_3.Checked, so checking and unchecking are treated
        ' the same: both count as a change.
        SetAlterato()
    End Sub
    Private Sub CheckBox2_4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2_4.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox2_5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2_5.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox2_6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2_6.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox2_7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2_7.CheckedChanged
        ' Because the changed flag is shared, an edit here cannot be told apart from an edit in
        ' any other section when SalvaEsci decides whether to save.
        SetAlterato()
    End Sub
    Private Sub CheckBox2_8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2_8.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox2_9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2_9.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox2_10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2_10.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox2_11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2_11.CheckedChanged
        ' CheckBox2_11 is the last checkbox of section 2. Adding a twelfth index, CheckBox2_12,
        ' would need a new control and a new handler bound to it.
        SetAlterato()
    End Sub
    ''' <summary>
    ''' Free-text answers of this section follow the same rule: any change to Text sets the flag.
    ''' </summary>
    Private Sub TextBox2_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2_0.TextChanged
        ' Section 2 has seven text answers, TextBox2_0 to TextBox2_6.
        SetAlterato()
    End Sub
    Private Sub TextBox2_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2_1.TextChanged
        ' Emptying a box with Delete or Backspace changes Text, so an answer cleared on purpose
        ' counts as an edit just as typing does.
        SetAlterato()
    End Sub
    Private Sub TextBox2_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2_2.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox2_3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2_3.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox2_4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2_4.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox2_5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2_5.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox2_6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2_6.TextChanged
        ' A TextChanged event raised while the form is being filled counts as a change like any
        ' other, so the handler cannot tell loading from editing.
        SetAlterato()
    End Sub
    ''' <summary>
    ''' The checkboxes of this section mark the record changed on both checking and unchecking.
    ''' Toggling a box twice still counts as an edit.
    ''' </summary>
    Private Sub CheckBox4_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4_0.CheckedChanged
        ' Section 4 has nine checkboxes, CheckBox4_0 to CheckBox4_8.
        SetAlterato()
    End Sub
    Private Sub CheckBox4_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4_1.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox4_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4_2.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox4_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4_3.CheckedChanged
        ' Example: the user checks CheckBox4_3 and then unchecks it. That raises two
        ' CheckedChanged events and two SetAlterato calls, and SalvaEsci then saves even though
        ' the box is back where it started.
        SetAlterato()
    End Sub
    Private Sub CheckBox4_4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4_4.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox4_5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4_5.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox4_6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4_6.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox4_7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4_7.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox4_8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4_8.CheckedChanged
        ' CheckBox4_8 is the last checkbox of section 4, and its handler is identical to the eight
        ' before it.
        SetAlterato()
    End Sub
    ''' <summary>
    ''' TextBox4_0 to TextBox4_6 share the one flag with section 4's checkboxes, so the flag does
    ''' not record whether a box or a text answer changed.
    ''' </summary>
    Private Sub TextBox4_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4_0.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox4_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4_1.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox4_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4_2.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox4_3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4_3.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox4_4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4_4.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox4_5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4_5.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox4_6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4_6.TextChanged
        ' TextBox4_6 ends section 4's seven text answers.
        SetAlterato()
    End Sub
    ''' <summary>
    ''' Section 6 has only text answers, and every one of them sets the flag on any change.
    ''' </summary>
    Private Sub TextBox6_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6_0.TextChanged
        ' Section 6 runs from TextBox6_0 to TextBox6_9, ten handlers in all.
        SetAlterato()
    End Sub
    Private Sub TextBox6_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6_1.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox6_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6_2.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox6_3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6_3.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox6_4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6_4.TextChanged
        ' A change in any one of section 6's ten boxes is enough to make SalvaEsci save the whole
        ' record. No single-field save is done from here.
        SetAlterato()
    End Sub
    Private Sub TextBox6_5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6_5.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox6_6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6_6.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox6_7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6_7.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox6_8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6_8.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox6_9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6_9.TextChanged
        ' TextBox6_9 is the tenth and last text answer of section 6.
        SetAlterato()
    End Sub
    ''' <summary>
    ''' Section 7 has seven text answers, TextBox7_0 to TextBox7_6, each bound the same way.
    ''' </summary>
    Private Sub TextBox7_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7_0.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox7_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7_1.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox7_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7_2.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox7_3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7_3.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox7_4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7_4.TextChanged
        ' Typing in TextBox7_4 and then restoring the original text still leaves the flag set,
        ' since the loaded value is never compared.
        SetAlterato()
    End Sub
    Private Sub TextBox7_5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7_5.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox7_6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7_6.TextChanged
        SetAlterato()
    End Sub
    ''' <summary>
    ''' Section 8 has six text answers, TextBox8_0 to TextBox8_5.
    ''' </summary>
    Private Sub TextBox8_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8_0.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox8_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8_1.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox8_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8_2.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox8_3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8_3.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox8_4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8_4.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox8_5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8_5.TextChanged
        ' TextBox8_5 is the last of section 8, and nothing distinguishes its handler from the
        ' rest.
        SetAlterato()
    End Sub
    ''' <summary>
    ''' Section 9 combines two checkboxes with text answers, and both kinds set the same single
    ''' flag.
    ''' </summary>
    Private Sub CheckBox9_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox9_0.CheckedChanged
        ' CheckBox9_0 and CheckBox9_1 are the two checkboxes of section 9, and they set the same
        ' flag as the text answers after them.
        SetAlterato()
    End Sub
    Private Sub CheckBox9_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox9_1.CheckedChanged
        SetAlterato()
    End Sub
    ''' <summary>
    ''' Section 9's text answers run from TextBox9_0 to TextBox9_6, seven in all.
    ''' </summary>
    Private Sub TextBox9_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9_0.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox9_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9_1.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox9_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9_2.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox9_3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9_3.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox9_4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9_4.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox9_5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9_5.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox9_6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9_6.TextChanged
        ' TextBox9_6 closes section 9: two checkbox handlers and seven text handlers, nine calls
        ' to SetAlterato.
        SetAlterato()
    End Sub
    ''' <summary>
    ''' Section 10 has three checkboxes, CheckBox10_0 to CheckBox10_2, and nine text answers,
    ''' TextBox10_0 to TextBox10_8, making twelve handlers on the one flag.
    ''' </summary>
    Private Sub CheckBox10_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox10_0.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox10_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox10_1.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox10_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox10_2.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub TextBox10_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10_0.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox10_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10_1.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox10_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10_2.TextChanged
        ' Setting TextBox10_2.Text from code to a different string raises this handler exactly as
        ' user typing does.
        SetAlterato()
    End Sub
    Private Sub TextBox10_3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10_3.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox10_4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10_4.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox10_5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10_5.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox10_6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10_6.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox10_7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10_7.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox10_8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10_8.TextChanged
        ' TextBox10_8 is the last text answer of section 10.
        SetAlterato()
    End Sub
    ''' <summary>
    ''' Section 11 has one checkbox and text answers TextBox11_0 to TextBox11_33, all marking the
    ''' record changed.
    ''' </summary>
    Private Sub CheckBox11_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox11_0.CheckedChanged
        ' CheckBox11_0 is the single checkbox of section 11. Its handler matches the checkbox
        ' handlers of the other sections.
        SetAlterato()
    End Sub
    ''' <summary>
    ''' With thirty-four text handlers in section 11, filling the section from a record can call
    ''' SetAlterato once for each box whose text actually changes, up to thirty-four times in a row.
    ''' </summary>
    Private Sub TextBox11_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11_0.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox11_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11_1.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox11_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11_2.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox11_3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11_3.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox11_4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11_4.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox11_5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11_5.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox11_6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11_6.TextChanged
        ' The handler name and the Handles target are kept in step by hand. A handler named for
        ' TextBox11_6 but bound to TextBox11_7 would still compile and would mark the record for
        ' the wrong box without any visible effect.
        SetAlterato()
    End Sub
    Private Sub TextBox11_7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11_7.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox11_8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11_8.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox11_9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11_9.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox11_10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11_10.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox11_11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11_11.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox11_12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11_12.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox11_13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11_13.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox11_14_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11_14.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox11_15_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11_15.TextChanged
        ' Every text handler in section 11 is bound by its own Handles clause, so removing one box
        ' from the designer means deleting only the handler that names it.
        SetAlterato()
    End Sub
    Private Sub TextBox11_16_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11_16.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox11_17_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11_17.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox11_18_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11_18.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox11_19_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11_19.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox11_20_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11_20.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox11_21_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11_21.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox11_22_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11_22.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox11_23_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11_23.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox11_24_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11_24.TextChanged
        ' A change to any one of section 11's boxes sets the flag, and later changes cannot clear
        ' it. Only the save and cancel paths shown above set it back to False.
        SetAlterato()
    End Sub
    Private Sub TextBox11_25_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11_25.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox11_26_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11_26.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox11_27_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11_27.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox11_28_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11_28.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox11_29_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11_29.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox11_30_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11_30.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox11_31_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11_31.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox11_32_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11_32.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox11_33_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11_33.TextChanged
        ' TextBox11_33 is the thirty-fourth and last text answer of section 11.
        SetAlterato()
    End Sub
    ''' <summary>
    ''' Section 12 has checkboxes 0 to 3 and text answers 0 to 18, all setting the same flag.
    ''' </summary>
    Private Sub CheckBox12_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox12_0.CheckedChanged
        ' Section 12 has four checkboxes, CheckBox12_0 to CheckBox12_3, listed before its nineteen
        ' text answers.
        SetAlterato()
    End Sub
    Private Sub CheckBox12_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox12_1.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox12_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox12_2.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox12_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox12_3.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub TextBox12_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12_0.TextChanged
        ' Section 12's text answers run from TextBox12_0 to TextBox12_18.
        SetAlterato()
    End Sub
    Private Sub TextBox12_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12_1.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox12_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12_2.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox12_3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12_3.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox12_4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12_4.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox12_5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12_5.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox12_6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12_6.TextChanged
        ' A paste that replaces the whole contents of TextBox12_6 raises one TextChanged, not one
        ' per character pasted.
        SetAlterato()
    End Sub
    Private Sub TextBox12_7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12_7.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox12_8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12_8.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox12_9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12_9.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox12_10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12_10.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox12_11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12_11.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox12_12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12_12.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox12_13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12_13.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox12_14_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12_14.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox12_15_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12_15.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox12_16_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12_16.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox12_17_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12_17.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox12_18_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12_18.TextChanged
        ' TextBox12_18 is the nineteenth and last text answer of section 12.
        SetAlterato()
    End Sub
    ''' <summary>
    ''' Section 13 has eleven text answers, TextBox13_0 to TextBox13_10.
    ''' </summary>
    Private Sub TextBox13_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox13_0.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox13_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox13_1.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox13_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox13_2.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox13_3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox13_3.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox13_4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox13_4.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox13_5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox13_5.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox13_6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox13_6.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox13_7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox13_7.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox13_8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox13_8.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox13_9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox13_9.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox13_10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox13_10.TextChanged
        ' TextBox13_10 ends section 13.
        SetAlterato()
    End Sub
    ''' <summary>
    ''' Section 14 has five text answers, TextBox14_0 to TextBox14_4.
    ''' </summary>
    Private Sub TextBox14_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox14_0.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox14_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox14_1.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox14_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox14_2.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox14_3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox14_3.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox14_4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox14_4.TextChanged
        SetAlterato()
    End Sub
    ''' <summary>
    ''' Section 15 has one checkbox and text answers 0 to 12. The TextBox15_4 handler appears after
    ''' TextBox15_12, but binding comes only from the Handles clause, so its position has no effect.
    ''' </summary>
    Private Sub CheckBox15_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox15_0.CheckedChanged
        ' CheckBox15_0 is the single checkbox of section 15, bound before the thirteen text
        ' answers.
        SetAlterato()
    End Sub
    Private Sub TextBox15_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox15_0.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox15_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox15_1.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox15_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox15_2.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox15_3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox15_3.TextChanged
        SetAlterato()
    End Sub
    ''' <summary>
    ''' Skipping from TextBox15_3 to TextBox15_5 here does not leave TextBox15_4 unwatched: its
    ''' handler follows TextBox15_12, below.
    ''' </summary>
    Private Sub TextBox15_5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox15_5.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox15_6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox15_6.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox15_7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox15_7.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox15_8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox15_8.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox15_9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox15_9.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox15_10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox15_10.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox15_11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox15_11.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox15_12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox15_12.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox15_4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox15_4.TextChanged
        ' A keystroke in TextBox15_4 reaches SetAlterato in the same way as one in any other
        ' section 15 box.
        SetAlterato()
    End Sub
    ''' <summary>
    ''' Section 16 has six text answers, TextBox16_0 to TextBox16_5.
    ''' </summary>
    Private Sub TextBox16_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox16_0.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox16_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox16_1.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox16_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox16_2.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox16_3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox16_3.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox16_4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox16_4.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox16_5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox16_5.TextChanged
        SetAlterato()
    End Sub
    ''' <summary>
    ''' Section 17 has six text answers, TextBox17_0 to TextBox17_5, each with its own handler.
    ''' </summary>
    Private Sub TextBox17_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox17_0.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox17_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox17_1.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox17_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox17_2.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox17_3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox17_3.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox17_4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox17_4.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox17_5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox17_5.TextChanged
        ' TextBox17_5 is the last text answer in this class. The remaining handlers are all
        ' checkboxes.
        SetAlterato()
    End Sub
    ''' <summary>
    ''' Section 18 uses checkboxes only. Their handlers are not in numeric order, which is harmless
    ''' because each is bound by its own Handles clause.
    ''' </summary>
    Private Sub CheckBox18_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox18_0.CheckedChanged
        ' Section 18 has seventeen checkboxes, CheckBox18_0 to CheckBox18_16, and no text answers.
        SetAlterato()
    End Sub
    Private Sub CheckBox18_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox18_1.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox18_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox18_2.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox18_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox18_3.CheckedChanged
        SetAlterato()
    End Sub
    ''' <summary>
    ''' After 18_3 the handlers run 18_5, 18_7, 18_4, 18_6. Finding a given box's handler means
    ''' searching for its name, not counting down from the top.
    ''' </summary>
    Private Sub CheckBox18_5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox18_5.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox18_7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox18_7.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox18_4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox18_4.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox18_6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox18_6.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox18_8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox18_8.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox18_9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox18_9.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox18_10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox18_10.CheckedChanged
        ' Like every section 18 box, CheckBox18_10 sets the flag on both checking and unchecking,
        ' without reading its new state.
        SetAlterato()
    End Sub
    Private Sub CheckBox18_11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox18_11.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox18_12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox18_12.CheckedChanged
        SetAlterato()
    End Sub
    ''' <summary>
    ''' The handlers jump from 18_12 to 18_14 and 18_16 before 18_13. None of the seventeen indexes
    ''' from 0 to 16 is left without a handler.
    ''' </summary>
    Private Sub CheckBox18_14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox18_14.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox18_16_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox18_16.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox18_13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox18_13.CheckedChanged
        ' CheckBox18_13 is the last handler in the class, and it calls SetAlterato exactly as the
        ' other checkbox handlers do.
        SetAlterato()
    End Sub
End Class
