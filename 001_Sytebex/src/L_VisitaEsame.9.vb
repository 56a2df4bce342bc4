Imports GestioneDB
Imports CrystalDecisions.Shared

Partial Public Class L_VisitaEsame
    Inherits System.Windows.Forms.Form

#Region "   Lookup30_21..33"

    ''' <summary>
    ''' Opens the selection list with code "4614" and fills TextBox11_21. Every handler in this file
    ''' follows the same steps: call goCascata, write res.testo only when res.esito is 0, and pass
    ''' any exception to FunzioniGen.ExceptionMessage so it is shown to the user and does not escape
    ''' the Click event.
    ''' </summary>
    Private Sub ButtonLookup11_21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup11_21.Click
        ' The whole body sits inside Try, including the declaration, so res exists only within the
        ' Try block. The Catch branch cannot read esito or testo, and nothing from a call that
        ' threw is ever written to the form.
        Try
            ' res is a local declared again on every click and never kept on the form, so the
            ' result of one click cannot carry over to a later click or to another handler in this
            ' class.
            Dim res As FunzioniLoc.resCascata
            ' The list code is a literal string for each button and is not derived from the
            ' control index. Changing or adding a field means editing this code by hand.
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4614", True)
            ' Only an esito of 0 writes the field. Any other value leaves the current text as it
            ' was, so backing out of the list never clears what the user already entered.
            If res.esito = 0 Then
                ' Assigning Text replaces the whole content of the field; it does not append to
                ' text the user typed.
                Me.TextBox11_21.Text = res.testo
            End If
        Catch ex As Exception
            ' A failure while opening or reading the list ends up here before the field is
            ' assigned, so the text box keeps its previous value.
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The Handles clause binds this method to the button's Click event. A button renamed in the
    ''' designer must be renamed here too, or the handler stops being wired.
    ''' </summary>
    Private Sub ButtonLookup11_22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup11_22.Click
        ' sender and e are never read, so the handler acts the same whether the Click comes from
        ' the mouse, the keyboard or a PerformClick call. Which field gets filled is fixed by this
        ' method body alone.
        Try
            Dim res As FunzioniLoc.resCascata
            ' ButtonLookup11_22 and ButtonLookup11_23 both use "4615". Changing the code here does
            ' not change the other handler.
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4615", True)
            ' Worked case: if goCascata returns esito 0 with an empty testo, the test still passes
            ' and TextBox11_22 becomes empty. A successful result can therefore clear the field,
            ' while a non-zero esito keeps the old text.
            If res.esito = 0 Then
                ' Setting Text raises the box's TextChanged event when the value actually changes,
                ' and any handler attached to that event runs before this line returns. An
                ' exception thrown there is also caught below and reported the same way as a
                ' failure inside goCascata.
                Me.TextBox11_22.Text = res.testo
            End If
        Catch ex As Exception
            ' Only the exception object is passed on, with no note of the button or the list code.
            ' A failure message from this handler looks like one from any other lookup button
            ' unless the exception text itself differs.
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each button has its own method instead of one shared handler keyed on sender. The link from
    ''' button to list code and target box lives only in these method bodies, so it has to be
    ''' checked handler by handler.
    ''' </summary>
    Private Sub ButtonLookup11_23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup11_23.Click
        Try
            Dim res As FunzioniLoc.resCascata
            ' Shares "4615" with ButtonLookup11_22 but writes only TextBox11_23.
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4615", True)
            ' Example: TextBox11_22 already holds a value picked from 4615, and this button's call
            ' returns esito 1. The test fails, TextBox11_23 keeps its text, and TextBox11_22 is
            ' not touched either.
            If res.esito = 0 Then
                ' Nothing ties together the two fields that share 4615. A value picked here is not
                ' copied into TextBox11_22, so the two boxes can hold different entries from the
                ' same list.
                Me.TextBox11_23.Text = res.testo
            End If
        Catch ex As Exception
            ' Catch takes Exception, the base type, so every exception raised inside the Try stops
            ' here whatever its kind and is not rethrown to the Click event.
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup11_24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup11_24.Click
        Try
            Dim res As FunzioniLoc.resCascata
            ' ButtonLookup11_24 and ButtonLookup11_25 share "4616".
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4616", True)
            If res.esito = 0 Then
                ' Writes TextBox11_24 only. The partner field TextBox11_25 opens the same 4616
                ' list from its own button and is filled independently.
                Me.TextBox11_24.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup11_25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup11_25.Click
        Try
            Dim res As FunzioniLoc.resCascata
            ' The first two arguments, TipoCascata.L and an empty string, are the same in all 53
            ' handlers of this class. Only the list code and the final Boolean change from one
            ' handler to the next, so those two are the only settings that differ per field.
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4616", True)
            If res.esito = 0 Then
                Me.TextBox11_25.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup11_26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup11_26.Click
        Try
            Dim res As FunzioniLoc.resCascata
            ' ButtonLookup11_26 and ButtonLookup11_27 share "4617".
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4617", True)
            If res.esito = 0 Then
                ' The target is named through Me rather than taken from sender or from a table.
                ' Swapping two text box names in the designer without editing this line would send
                ' list 4617 results to the other field, and a rename alone would stop the class
                ' compiling.
                Me.TextBox11_26.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup11_27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup11_27.Click
        Try
            Dim res As FunzioniLoc.resCascata
            ' This is the same call as in ButtonLookup11_26. A change to the list code or to the
            ' final flag for this pair must be made in both handlers.
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4617", True)
            If res.esito = 0 Then
                Me.TextBox11_27.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup11_28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup11_28.Click
        Try
            Dim res As FunzioniLoc.resCascata
            ' "4618" is used by this button alone, which breaks the pairing seen in its
            ' neighbours.
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4618", True)
            If res.esito = 0 Then
                ' A successful pick from 4618 writes TextBox11_28 alone. No other handler here
                ' opens this code or writes this box.
                Me.TextBox11_28.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup11_29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup11_29.Click
        Try
            Dim res As FunzioniLoc.resCascata
            ' ButtonLookup11_29 and ButtonLookup11_30 share "4619".
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4619", True)
            If res.esito = 0 Then
                Me.TextBox11_29.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup11_30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup11_30.Click
        Try
            Dim res As FunzioniLoc.resCascata
            ' Example: after ButtonLookup11_29 fills TextBox11_29, clicking this button opens 4619
            ' again. An esito of 0 writes only TextBox11_30, and TextBox11_29 stays as it was.
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4619", True)
            If res.esito = 0 Then
                Me.TextBox11_30.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup11_31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup11_31.Click
        Try
            Dim res As FunzioniLoc.resCascata
            ' From here to the end of the region, "4620", "4621" and "4622" are each used by a
            ' single button.
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4620", True)
            If res.esito = 0 Then
                Me.TextBox11_31.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup11_32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup11_32.Click
        Try
            Dim res As FunzioniLoc.resCascata
            ' Codes 4620, 4621 and 4622 rise by one across ButtonLookup11_31 to 11_33, while
            ' earlier buttons in this region share codes in pairs. The code for a field added here
            ' therefore cannot be worked out from its neighbour's code.
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4621", True)
            If res.esito = 0 Then
                Me.TextBox11_32.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup11_33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup11_33.Click
        Try
            Dim res As FunzioniLoc.resCascata
            ' ButtonLookup11_33 is the last button of this region. The next region moves to the
            ' 12_ controls and to a lower run of codes starting at 4579.
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4622", True)
            If res.esito = 0 Then
                Me.TextBox11_33.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

#End Region

#Region "   Lookup31_0..31_18"
    ''' <summary>
    ''' The region label reads Lookup31_0..31_18, but the buttons and text boxes inside are numbered
    ''' 12_0 to 12_18. Search by control name rather than by region label to find a field's handler;
    ''' the first region likewise pairs the label 30_21..33 with the controls 11_21 to 11_33.
    ''' </summary>
    Private Sub ButtonLookup12_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup12_0.Click
        Try
            Dim res As FunzioniLoc.resCascata
            ' ButtonLookup12_0 and ButtonLookup12_1 share "4579". The next buttons continue in
            ' pairs: "4580" for 12_2 and 12_3, "4581" for 12_4 and 12_5, and "4582" for 12_6 and
            ' 12_7.
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4579", True)
            If res.esito = 0 Then
                Me.TextBox12_0.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup12_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup12_1.Click
        Try
            Dim res As FunzioniLoc.resCascata
            ' This button opens the same list as ButtonLookup12_0 but writes TextBox12_1 instead,
            ' so the two fields are filled separately.
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4579", True)
            If res.esito = 0 Then
                Me.TextBox12_1.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup12_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup12_2.Click
        Try
            Dim res As FunzioniLoc.resCascata
            ' From 12_0 to 12_8 the code equals 4579 plus the button index divided by two, rounded
            ' down. For 12_2 that gives 4579 + 1 = 4580, and for 12_8 it gives 4583. The rule
            ' fails at 12_9, which would get 4583 but opens 4584.
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4580", True)
            If res.esito = 0 Then
                Me.TextBox12_2.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup12_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup12_3.Click
        Try
            Dim res As FunzioniLoc.resCascata
            ' Writes TextBox12_3 from 4580. TextBox12_2 is the other field on that list and is not
            ' affected.
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4580", True)
            If res.esito = 0 Then
                Me.TextBox12_3.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup12_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup12_4.Click
        Try
            Dim res As FunzioniLoc.resCascata
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4581", True)
            If res.esito = 0 Then
                Me.TextBox12_4.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup12_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup12_5.Click
        Try
            Dim res As FunzioniLoc.resCascata
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4581", True)
            If res.esito = 0 Then
                Me.TextBox12_5.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup12_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup12_6.Click
        Try
            Dim res As FunzioniLoc.resCascata
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4582", True)
            If res.esito = 0 Then
                Me.TextBox12_6.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup12_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup12_7.Click
        Try
            Dim res As FunzioniLoc.resCascata
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4582", True)
            If res.esito = 0 Then
                Me.TextBox12_7.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup12_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup12_8.Click
        Try
            Dim res As FunzioniLoc.resCascata
            ' "4583" is used here and again by ButtonLookup12_13, not by the neighbouring
            ' ButtonLookup12_9.
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4583", True)
            ' Whatever goCascata returns for 4583 here has no effect on TextBox12_13, which opens
            ' the same list from its own handler. The two fields are linked only by the shared
            ' code string.
            If res.esito = 0 Then
                Me.TextBox12_8.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup12_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup12_9.Click
        Try
            Dim res As FunzioniLoc.resCascata
            ' ButtonLookup12_9 and ButtonLookup12_10 share "4584".
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4584", True)
            If res.esito = 0 Then
                Me.TextBox12_9.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup12_10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup12_10.Click
        Try
            Dim res As FunzioniLoc.resCascata
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4584", True)
            ' Writes TextBox12_10 alone, even though TextBox12_9 is filled from the same 4584 list
            ' by the previous handler.
            If res.esito = 0 Then
                Me.TextBox12_10.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup12_11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup12_11.Click
        Try
            Dim res As FunzioniLoc.resCascata
            ' ButtonLookup12_11 and ButtonLookup12_12 share "4585".
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4585", True)
            If res.esito = 0 Then
                Me.TextBox12_11.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup12_12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup12_12.Click
        Try
            Dim res As FunzioniLoc.resCascata
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4585", True)
            ' This is the second 4585 field. TextBox12_11 and TextBox12_12 can hold different
            ' picks from that list.
            If res.esito = 0 Then
                Me.TextBox12_12.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup12_13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup12_13.Click
        Try
            Dim res As FunzioniLoc.resCascata
            ' Uses the same code as ButtonLookup12_8. A change meant for both fields has to be
            ' made in both handlers.
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4583", True)
            ' The partner of this shared code sits several handlers away. Searching for "4583" is
            ' the quickest way to find every field tied to that list.
            If res.esito = 0 Then
                Me.TextBox12_13.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup12_14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup12_14.Click
        Try
            Dim res As FunzioniLoc.resCascata
            ' "4600" lies outside the 4579 to 4587 run used by the other buttons in this region,
            ' so the codes cannot be inferred from control position.
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4600", True)
            ' The code is passed as a string, not a number, so goCascata receives this exact text.
            ' "4600" with a leading space or zero added would be a different argument.
            If res.esito = 0 Then
                Me.TextBox12_14.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup12_15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup12_15.Click
        Try
            Dim res As FunzioniLoc.resCascata
            ' ButtonLookup12_15 and ButtonLookup12_16 share "4586", and ButtonLookup12_17 and
            ' ButtonLookup12_18 share "4587".
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4586", True)
            If res.esito = 0 Then
                Me.TextBox12_15.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup12_16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup12_16.Click
        Try
            Dim res As FunzioniLoc.resCascata
            ' This is the second handler on 4586, and it writes only TextBox12_16.
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4586", True)
            If res.esito = 0 Then
                Me.TextBox12_16.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup12_17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup12_17.Click
        Try
            Dim res As FunzioniLoc.resCascata
            ' Example: the position rule from the start of the region gives 4579 plus 17 divided
            ' by 2, rounded down, which is 4587 for ButtonLookup12_17 and matches.
            ' ButtonLookup12_18 would get 4579 + 9 = 4588 but opens 4587, so the rule cannot be
            ' used to predict codes here.
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4587", True)
            If res.esito = 0 Then
                Me.TextBox12_17.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup12_18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup12_18.Click
        Try
            Dim res As FunzioniLoc.resCascata
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4587", True)
            If res.esito = 0 Then
                Me.TextBox12_18.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

#End Region

#Region "   Lookup32_0..32_9"

    ''' <summary>
    ''' The region label reads Lookup32_0..32_9, but the controls are numbered 13_0 to 13_9. This
    ''' region mixes the three-digit codes 880, 895, 900 and 910 with 4501, which is shared by six
    ''' buttons.
    ''' </summary>
    Private Sub ButtonLookup13_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup13_0.Click
        Try
            Dim res As FunzioniLoc.resCascata
            ' In this region only ButtonLookup13_0 and ButtonLookup13_4 through 13_9 pass True as
            ' the last argument. Buttons 13_1 through 13_3 pass False.
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "880", True)
            ' 880 is opened only by ButtonLookup13_0. No other handler here writes TextBox13_0.
            If res.esito = 0 Then
                Me.TextBox13_0.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup13_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup13_1.Click
        Try
            Dim res As FunzioniLoc.resCascata
            ' The last argument is False here, unlike ButtonLookup13_0 and ButtonLookup13_4. Its
            ' effect is decided inside goCascata, so copying a handler means checking this flag as
            ' well as the code.
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "895", False)
            If res.esito = 0 Then
                Me.TextBox13_1.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup13_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup13_2.Click
        Try
            Dim res As FunzioniLoc.resCascata
            ' 895, 900 and 910 each go to one button, and each is passed with False. The flag goes
            ' with the code in every call, so moving a field to a different list means reviewing
            ' both arguments.
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "900", False)
            If res.esito = 0 Then
                Me.TextBox13_2.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup13_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup13_3.Click
        Try
            Dim res As FunzioniLoc.resCascata
            ' This handler has the same shape as the handlers for 13_1 and 13_2. Only the code 910
            ' and the target TextBox13_3 differ.
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "910", False)
            If res.esito = 0 Then
                Me.TextBox13_3.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup13_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup13_4.Click
        Try
            Dim res As FunzioniLoc.resCascata
            ' ButtonLookup13_4 through ButtonLookup13_9 all open "4501". The six fields share one
            ' list, and each handler writes only its own text box.
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4501", True)
            If res.esito = 0 Then
                Me.TextBox13_4.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup13_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup13_5.Click
        Try
            Dim res As FunzioniLoc.resCascata
            ' Example: a value picked through ButtonLookup13_4 lands only in TextBox13_4. This
            ' call passes the same four arguments as that one, so nothing about the earlier pick
            ' reaches goCascata through them.
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4501", True)
            If res.esito = 0 Then
                Me.TextBox13_5.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup13_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup13_6.Click
        Try
            Dim res As FunzioniLoc.resCascata
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4501", True)
            If res.esito = 0 Then
                Me.TextBox13_6.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup13_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup13_7.Click
        Try
            Dim res As FunzioniLoc.resCascata
            ' The six 4501 handlers differ only in method name, Handles clause and target text
            ' box. All three must be kept matching when a field is added or renamed.
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4501", True)
            If res.esito = 0 Then
                Me.TextBox13_7.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup13_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup13_8.Click
        Try
            Dim res As FunzioniLoc.resCascata
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4501", True)
            If res.esito = 0 Then
                Me.TextBox13_8.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup13_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup13_9.Click
        Try
            Dim res As FunzioniLoc.resCascata
            ' This is the last of the six 4501 fields. The region ends after this handler.
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4501", True)
            If res.esito = 0 Then
                Me.TextBox13_9.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub


#End Region

#Region "   Lookup33_0..33_1"

    ''' <summary>
    ''' The region label reads Lookup33_0..33_1, while the controls are 14_0 and 14_1. Both pass
    ''' True, so the two fields use one list with the same flag but are filled separately.
    ''' </summary>
    Private Sub ButtonLookup14_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup14_0.Click
        Try
            Dim res As FunzioniLoc.resCascata
            ' ButtonLookup14_0 and ButtonLookup14_1 both open "920".
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "920", True)
            If res.esito = 0 Then
                Me.TextBox14_0.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup14_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup14_1.Click
        Try
            Dim res As FunzioniLoc.resCascata
            ' Writes TextBox14_1 only, and TextBox14_0 keeps whatever ButtonLookup14_0 put there.
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "920", True)
            If res.esito = 0 Then
                Me.TextBox14_1.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub


#End Region

#Region "   Lookup34_0..34_3"

    ''' <summary>
    ''' The region label reads Lookup34_0..34_3, while the controls are 15_0 to 15_3. Each field
    ''' here has its own button and handler, like those in the earlier regions.
    ''' </summary>
    Private Sub ButtonLookup15_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup15_0.Click
        Try
            Dim res As FunzioniLoc.resCascata
            ' This is the only handler in this region that passes False as the last argument.
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4657", False)
            ' The result check is the same whatever the final flag. False changes only what
            ' goCascata does internally, not how this handler treats esito or testo.
            If res.esito = 0 Then
                Me.TextBox15_0.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try

    End Sub

    Private Sub ButtonLookup15_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup15_1.Click
        Try
            Dim res As FunzioniLoc.resCascata
            ' 4660 is opened only by this button, with True, and the result goes to TextBox15_1
            ' alone.
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4660", True)
            If res.esito = 0 Then
                Me.TextBox15_1.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup15_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup15_2.Click
        Try
            Dim res As FunzioniLoc.resCascata
            ' ButtonLookup15_2 and ButtonLookup15_3 share "4673".
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4673", True)
            If res.esito = 0 Then
                Me.TextBox15_2.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup15_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup15_3.Click
        Try
            Dim res As FunzioniLoc.resCascata
            ' This is the second field on list 4673. A pick here leaves TextBox15_2 unchanged.
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "4673", True)
            If res.esito = 0 Then
                Me.TextBox15_3.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub
#End Region

#Region "   Lookup35_0..35_4"


    ''' <summary>
    ''' The region label reads Lookup35_0..35_4, while the controls are 16_0 to 16_4. Buttons 16_1
    ''' to 16_4 rise from 1771 to 1796, but 16_0 uses the larger 1832, so the order of the codes
    ''' does not follow the order of the buttons.
    ''' </summary>
    Private Sub ButtonLookup16_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup16_0.Click
        Try
            Dim res As FunzioniLoc.resCascata
            ' In this region only ButtonLookup16_0 and ButtonLookup16_4 pass True.
            ' ButtonLookup16_1 through 16_3 pass False, and every button here opens a different
            ' code.
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "1832", True)
            If res.esito = 0 Then
                Me.TextBox16_0.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup16_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup16_1.Click
        Try
            Dim res As FunzioniLoc.resCascata
            ' This call passes 1771 with False. It is the first of three consecutive handlers in
            ' this region that pass False.
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "1771", False)
            If res.esito = 0 Then
                Me.TextBox16_1.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup16_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup16_2.Click
        Try
            Dim res As FunzioniLoc.resCascata
            ' Seven of the 53 handlers here pass False: 13_1 to 13_3, 15_0 and 16_1 to 16_3. The
            ' flag has to be checked by hand when a handler is copied.
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "1778", False)
            If res.esito = 0 Then
                Me.TextBox16_2.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup16_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup16_3.Click
        Try
            Dim res As FunzioniLoc.resCascata
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "1782", False)
            If res.esito = 0 Then
                Me.TextBox16_3.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup16_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup16_4.Click
        Try
            Dim res As FunzioniLoc.resCascata
            ' ButtonLookup16_4 is the last handler. Like every other one, it writes the single
            ' text box whose index matches its button's, here TextBox16_4.
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.L, "", "1796", True)
            If res.esito = 0 Then
                Me.TextBox16_4.Text = res.testo
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

#End Region


End Class
