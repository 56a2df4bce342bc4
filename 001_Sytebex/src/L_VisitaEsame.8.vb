Imports GestioneDB.AccessoDB
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.OleDb

Partial Public Class L_VisitaEsame
    Inherits System.Windows.Forms.Form

#Region "Modifica Dati Aggiunto Comandi per permetterle di verificare se editabilita? 01/2009"
    ''' <summary>
    ''' Puts the exam status combo on the altered state, but only while the form is editable, so an
    ''' exam opened read-only keeps the status it was loaded with.
    ''' </summary>
    Private Sub SetAlterato()
        ' The SelectedIndex setter throws ArgumentOutOfRangeException for an index that is not
        ' below the item count, for example when the combo holds fewer than three items. The empty
        ' Catch discards that exception with no message, so the status simply stays where it was.
        ' The lookup handlers below report their errors through ExceptionMessage instead.
        Try
            ' editabile is read at the moment of the call, so changing it afterwards neither
            ' undoes nor replays a selection already made here. When it is False the combo is not
            ' touched at all.
            If editabile Then
                ' Index 2 is positional and depends on the order of the combo's items, so
                ' inserting or reordering items changes which status gets selected. Setting
                ' SelectedIndex also raises SelectedIndexChanged, so any handler on this combo
                ' runs from here.
                ComboBoxStatoEsame.SelectedIndex = 2
            End If
        Catch ex As Exception

        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Every lookup handler follows the same steps: open list L with a fixed code, and only on
    ''' esito = 0 copy the chosen text into the paired text box. Only the code and the final flag
    ''' differ between handlers, so when copying one, keep the button, the text box and the code in
    ''' step.
    ''' </summary>
    Private Sub ButtonLookup6_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup6_0.Click
        ' Unlike SetAlterato, no handler in this group tests editabile before writing, so a lookup
        ' fills its field whatever that flag holds. None of them calls SetAlterato either, so
        ' filling a field through a lookup never moves the exam status combo.
        Try
            ' The code string picks the list that opens. The empty second argument and False are
            ' passed as they are. Several buttons below reuse a code, so changing one handler's
            ' code leaves its siblings on the old list.
            Dim res As resCascata = goCascata(TipoCascata.L, "", "1610", False)
            ' Any esito other than 0 leaves the text box exactly as it was, so backing out of the
            ' list never clears a field.
            If res.esito = 0 Then
                ' The chosen text replaces the whole box content rather than being appended to it.
                TextBox6_0.Text = res.testo
            End If
        Catch ex As Exception
            ' The assignment is the last step inside the Try, so when the lookup throws, the field
            ' keeps its previous value and the user only sees the message.
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 6_1 is the only button on "1620", so editing this code changes the list for this one field
    ''' and no other. Like 6_0, it passes False.
    ''' </summary>
    Private Sub ButtonLookup6_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup6_1.Click
        Try
            Dim res As resCascata = goCascata(TipoCascata.L, "", "1620", False)
            If res.esito = 0 Then
                ' Assigning Text raises the box's TextChanged event when the value changes, so any
                ' handler attached to TextBox6_1 runs before this click handler returns.
                TextBox6_1.Text = res.testo
            End If
        Catch ex As Exception
            ' A failing lookup and a failing assignment both end here. The Catch does not rethrow,
            ' so the click handler returns normally after the message.
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 6_2 is the first row 6 handler to pass True. Its code "1630" is shared with 6_3, so changing
    ''' the code here alone puts the two fields on different lists.
    ''' </summary>
    Private Sub ButtonLookup6_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup6_2.Click
        Try
            ' 6_2 and 6_3 both open "1630" and pass True, while 6_0 and 6_1 each have their own
            ' code and pass False.
            Dim res As resCascata = goCascata(TipoCascata.L, "", "1630", True)
            If res.esito = 0 Then
                ' Worked case: choosing a value after clicking 6_2 fills TextBox6_2 only.
                ' TextBox6_3 keeps its text even though its button opens the same "1630" list.
                TextBox6_2.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 6_3 is the second half of the "1630" pair. It must keep the same code and flag as 6_2 for
    ''' both fields to offer one list.
    ''' </summary>
    Private Sub ButtonLookup6_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup6_3.Click
        Try
            Dim res As resCascata = goCascata(TipoCascata.L, "", "1630", True)
            If res.esito = 0 Then
                TextBox6_3.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Row 6 codes do not grow by a fixed step. Across 6_0 to 6_9 the codes are 1610, 1620, 1630,
    ''' 1635, 1640 and 1670, so 6_4 opens "1635" rather than any value computed from its index.
    ''' </summary>
    Private Sub ButtonLookup6_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup6_4.Click
        Try
            ' 6_4 and 6_5 share "1635" with the flag True.
            Dim res As resCascata = goCascata(TipoCascata.L, "", "1635", True)
            If res.esito = 0 Then
                TextBox6_4.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 6_5 repeats the call of 6_4 exactly, and only the target box TextBox6_5 differs.
    ''' </summary>
    Private Sub ButtonLookup6_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup6_5.Click
        Try
            Dim res As resCascata = goCascata(TipoCascata.L, "", "1635", True)
            If res.esito = 0 Then
                TextBox6_5.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 6_6 begins the "1640" pair. The gap from the previous pair's "1635" is 5, while the gap to
    ''' the next pair's "1670" is 30, so neighbouring codes cannot be inferred from one another.
    ''' </summary>
    Private Sub ButtonLookup6_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup6_6.Click
        Try
            ' 6_6 and 6_7 share "1640" with the flag True.
            Dim res As resCascata = goCascata(TipoCascata.L, "", "1640", True)
            If res.esito = 0 Then
                TextBox6_6.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup6_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup6_7.Click
        Try
            Dim res As resCascata = goCascata(TipoCascata.L, "", "1640", True)
            If res.esito = 0 Then
                ' The assignment target is the only thing that tells this handler apart from 6_6.
                TextBox6_7.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 6_8 and 6_9 close row 6. All eight handlers from 6_2 to 6_9 pass True, against False for 6_0
    ''' and 6_1.
    ''' </summary>
    Private Sub ButtonLookup6_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup6_8.Click
        Try
            ' 6_8 and 6_9 share "1670" with the flag True.
            Dim res As resCascata = goCascata(TipoCascata.L, "", "1670", True)
            If res.esito = 0 Then
                TextBox6_8.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup6_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup6_9.Click
        Try
            Dim res As resCascata = goCascata(TipoCascata.L, "", "1670", True)
            If res.esito = 0 Then
                TextBox6_9.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 7_0 opens "1710" with False. Each row 7 button has a code of its own, with none of the pairs
    ''' seen in row 6.
    ''' </summary>
    Private Sub ButtonLookup7_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup7_0.Click
        Try
            ' Row 7 codes do not follow button order: 7_1 uses "1740", 7_2 "1750" and 7_3 "1730".
            ' A code cannot be derived from the button index.
            Dim res As resCascata = goCascata(TipoCascata.L, "", "1710", False)
            If res.esito = 0 Then
                TextBox7_0.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup7_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup7_1.Click
        Try
            Dim res As resCascata = goCascata(TipoCascata.L, "", "1740", False)
            ' The check reads only esito and never inspects res.testo. With esito 0 and an empty
            ' testo, the box is therefore emptied.
            If res.esito = 0 Then
                TextBox7_1.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 7_2 sits between handlers that pass False. A new row 7 button copied from 7_1 or 7_3
    ''' therefore does not inherit the True that 7_2 passes.
    ''' </summary>
    Private Sub ButtonLookup7_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup7_2.Click
        Try
            ' 7_2 is the only row 7 lookup that passes True.
            Dim res As resCascata = goCascata(TipoCascata.L, "", "1750", True)
            If res.esito = 0 Then
                TextBox7_2.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 7_3 opens "1730", numerically between the codes of 7_0 and 7_1, and passes False.
    ''' </summary>
    Private Sub ButtonLookup7_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup7_3.Click
        Try
            Dim res As resCascata = goCascata(TipoCascata.L, "", "1730", False)
            If res.esito = 0 Then
                TextBox7_3.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup7_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup7_4.Click

    End Sub

    Private Sub ButtonLookup7_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup7_5.Click

    End Sub

    ''' <summary>
    ''' Row 8 codes are "1810", "1820" and "1850" for 8_0, 8_1 and 8_3. At steps of 10 from 1810,
    ''' 8_3 would give 1840, so again the code cannot be read off the button index.
    ''' </summary>
    Private Sub ButtonLookup8_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup8_0.Click
        Try
            ' Row 8 lookups all pass False, like 6_0, 6_1 and most of row 7.
            Dim res As resCascata = goCascata(TipoCascata.L, "", "1810", False)
            If res.esito = 0 Then
                TextBox8_0.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 8_1 is the only button on "1820".
    ''' </summary>
    Private Sub ButtonLookup8_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup8_1.Click
        Try
            Dim res As resCascata = goCascata(TipoCascata.L, "", "1820", False)
            If res.esito = 0 Then
                TextBox8_1.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 8_3 is the only button on "1850" and the last handler before the "4542" block.
    ''' </summary>
    Private Sub ButtonLookup8_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup8_3.Click
        Try
            Dim res As resCascata = goCascata(TipoCascata.L, "", "1850", False)
            If res.esito = 0 Then
                TextBox8_3.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 9_0 starts a block of identical calls. Only the button in the Handles clause and the text
    ''' box written differ, so a wrong box name here is not revealed by any other difference in the
    ''' code.
    ''' </summary>
    Private Sub ButtonLookup9_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup9_0.Click
        Try
            ' Twelve buttons, 9_0 through 10_5, open the same list "4542" with True. Each handler
            ' writes only its own text box, so a choice made for one field does not fill the
            ' others.
            Dim res As resCascata = goCascata(TipoCascata.L, "", "4542", True)
            If res.esito = 0 Then
                ' Worked case: picking a value through 9_0 and then another through 9_3 gives two
                ' independent fields, each holding its own choice, though both came from "4542".
                TextBox9_0.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup9_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup9_1.Click
        Try
            Dim res As resCascata = goCascata(TipoCascata.L, "", "4542", True)
            If res.esito = 0 Then
                TextBox9_1.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup9_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup9_2.Click
        Try
            Dim res As resCascata = goCascata(TipoCascata.L, "", "4542", True)
            If res.esito = 0 Then
                TextBox9_2.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 9_3 shares its code with eleven other buttons. Changing "4542" here alone moves only this
    ''' field off the list its neighbours show.
    ''' </summary>
    Private Sub ButtonLookup9_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup9_3.Click
        Try
            Dim res As resCascata = goCascata(TipoCascata.L, "", "4542", True)
            If res.esito = 0 Then
                TextBox9_3.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup9_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup9_4.Click
        Try
            Dim res As resCascata = goCascata(TipoCascata.L, "", "4542", True)
            If res.esito = 0 Then
                TextBox9_4.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 9_5 is the last row 9 handler. The shared list carries on into row 10 with no change of code
    ''' or flag.
    ''' </summary>
    Private Sub ButtonLookup9_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup9_5.Click
        Try
            Dim res As resCascata = goCascata(TipoCascata.L, "", "4542", True)
            If res.esito = 0 Then
                TextBox9_5.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup10_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup10_0.Click
        Try
            ' Row 10 continues the "4542" list from row 9 up to 10_5. Only 10_6 and 10_7 differ.
            Dim res As resCascata = goCascata(TipoCascata.L, "", "4542", True)
            If res.esito = 0 Then
                TextBox10_0.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup10_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup10_1.Click
        Try
            Dim res As resCascata = goCascata(TipoCascata.L, "", "4542", True)
            If res.esito = 0 Then
                TextBox10_1.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup10_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup10_2.Click
        Try
            Dim res As resCascata = goCascata(TipoCascata.L, "", "4542", True)
            If res.esito = 0 Then
                TextBox10_2.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup10_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup10_3.Click
        Try
            Dim res As resCascata = goCascata(TipoCascata.L, "", "4542", True)
            If res.esito = 0 Then
                TextBox10_3.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup10_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup10_4.Click
        Try
            Dim res As resCascata = goCascata(TipoCascata.L, "", "4542", True)
            If res.esito = 0 Then
                TextBox10_4.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 10_5 is the last button on "4542". Counting 9_0 to 9_5 and 10_0 to 10_5 gives 6 + 6 = 12.
    ''' </summary>
    Private Sub ButtonLookup10_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup10_5.Click
        Try
            Dim res As resCascata = goCascata(TipoCascata.L, "", "4542", True)
            If res.esito = 0 Then
                TextBox10_5.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 10_6 opens "1782", a code in the 17xx range like row 7, although the button sits in row 10.
    ''' Its neighbour 10_7 opens "4564".
    ''' </summary>
    Private Sub ButtonLookup10_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup10_6.Click
        Try
            ' 10_6 and 10_7 leave the shared "4542" list for codes of their own and pass False.
            Dim res As resCascata = goCascata(TipoCascata.L, "", "1782", False)
            If res.esito = 0 Then
                TextBox10_6.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 10_7 passes False like 10_6, so row 10 splits into six True buttons followed by two False
    ''' ones.
    ''' </summary>
    Private Sub ButtonLookup10_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup10_7.Click
        Try
            Dim res As resCascata = goCascata(TipoCascata.L, "", "4564", False)
            If res.esito = 0 Then
                TextBox10_7.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Every row 11 handler passes True, from 11_0 through 11_20, twenty-one buttons in all.
    ''' </summary>
    Private Sub ButtonLookup11_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup11_0.Click
        Try
            ' 11_0 and 11_1 share "4601". 11_2 to 11_6 each have their own code, "4602" to "4606".
            Dim res As resCascata = goCascata(TipoCascata.L, "", "4601", True)
            If res.esito = 0 Then
                TextBox11_0.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup11_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup11_1.Click
        Try
            Dim res As resCascata = goCascata(TipoCascata.L, "", "4601", True)
            If res.esito = 0 Then
                TextBox11_1.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' From 11_2 to 11_6 the code equals 4600 plus the index, so 11_2 gives 4602 and 11_6 gives
    ''' 4606. From 11_7 on, buttons pair up on shared codes and this sum no longer holds.
    ''' </summary>
    Private Sub ButtonLookup11_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup11_2.Click
        Try
            Dim res As resCascata = goCascata(TipoCascata.L, "", "4602", True)
            If res.esito = 0 Then
                TextBox11_2.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup11_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup11_3.Click
        Try
            Dim res As resCascata = goCascata(TipoCascata.L, "", "4603", True)
            If res.esito = 0 Then
                TextBox11_3.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup11_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup11_4.Click
        Try
            Dim res As resCascata = goCascata(TipoCascata.L, "", "4604", True)
            If res.esito = 0 Then
                TextBox11_4.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup11_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup11_5.Click
        Try
            Dim res As resCascata = goCascata(TipoCascata.L, "", "4605", True)
            If res.esito = 0 Then
                TextBox11_5.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 11_6 is the last button whose code equals 4600 plus its index. 11_8 would give 4608 by that
    ''' sum but opens "4607".
    ''' </summary>
    Private Sub ButtonLookup11_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup11_6.Click
        Try
            Dim res As resCascata = goCascata(TipoCascata.L, "", "4606", True)
            If res.esito = 0 Then
                TextBox11_6.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup11_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup11_7.Click
        Try
            ' From 11_7 on, buttons mostly come in pairs: "4607" for 11_7 and 11_8, "4608" for
            ' 11_9 and 11_10, through "4613" for 11_18 and 11_19. 11_17 ("4612") and 11_20
            ' ("4614") stand alone. For example, 11_13 maps to "4610" and not to 4601 + 13.
            Dim res As resCascata = goCascata(TipoCascata.L, "", "4607", True)
            If res.esito = 0 Then
                TextBox11_7.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 11_8 reuses "4607" rather than taking "4608". The next code begins at 11_9.
    ''' </summary>
    Private Sub ButtonLookup11_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup11_8.Click
        Try
            Dim res As resCascata = goCascata(TipoCascata.L, "", "4607", True)
            If res.esito = 0 Then
                TextBox11_8.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' For 11_7 to 11_17 the code equals 4603 + (n + 1) \ 2 with integer division, so 11_10 gives
    ''' 4603 + 5 = 4608. From 11_18 the sum fails, since it would give 4612 while 11_18 opens
    ''' "4613".
    ''' </summary>
    Private Sub ButtonLookup11_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup11_9.Click
        Try
            Dim res As resCascata = goCascata(TipoCascata.L, "", "4608", True)
            If res.esito = 0 Then
                TextBox11_9.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 11_10 shares "4608" with 11_9, and TextBox11_10 is the only field it writes.
    ''' </summary>
    Private Sub ButtonLookup11_10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup11_10.Click
        Try
            Dim res As resCascata = goCascata(TipoCascata.L, "", "4608", True)
            If res.esito = 0 Then
                TextBox11_10.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 11_11 and 11_12 form the "4609" pair.
    ''' </summary>
    Private Sub ButtonLookup11_11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup11_11.Click
        Try
            Dim res As resCascata = goCascata(TipoCascata.L, "", "4609", True)
            If res.esito = 0 Then
                TextBox11_11.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup11_12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup11_12.Click
        Try
            Dim res As resCascata = goCascata(TipoCascata.L, "", "4609", True)
            If res.esito = 0 Then
                TextBox11_12.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 11_13 and 11_14 form the "4610" pair. A choice made through either one does not reach the
    ''' other box.
    ''' </summary>
    Private Sub ButtonLookup11_13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup11_13.Click
        Try
            Dim res As resCascata = goCascata(TipoCascata.L, "", "4610", True)
            If res.esito = 0 Then
                TextBox11_13.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup11_14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup11_14.Click
        Try
            Dim res As resCascata = goCascata(TipoCascata.L, "", "4610", True)
            If res.esito = 0 Then
                TextBox11_14.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 11_15 and 11_16 share "4611", the last pair before the single "4612" button.
    ''' </summary>
    Private Sub ButtonLookup11_15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup11_15.Click
        Try
            Dim res As resCascata = goCascata(TipoCascata.L, "", "4611", True)
            If res.esito = 0 Then
                TextBox11_15.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup11_16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup11_16.Click
        Try
            Dim res As resCascata = goCascata(TipoCascata.L, "", "4611", True)
            If res.esito = 0 Then
                TextBox11_16.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup11_17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup11_17.Click
        Try
            ' 11_17 breaks the pairing and is the only button on "4612". The next pair, 11_18 and
            ' 11_19, therefore starts one button later.
            Dim res As resCascata = goCascata(TipoCascata.L, "", "4612", True)
            If res.esito = 0 Then
                TextBox11_17.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 11_18 and 11_19 are the last shared pair. After them only 11_20 remains, alone on "4614".
    ''' </summary>
    Private Sub ButtonLookup11_18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup11_18.Click
        Try
            Dim res As resCascata = goCascata(TipoCascata.L, "", "4613", True)
            If res.esito = 0 Then
                TextBox11_18.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookup11_19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup11_19.Click
        Try
            Dim res As resCascata = goCascata(TipoCascata.L, "", "4613", True)
            If res.esito = 0 Then
                TextBox11_19.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' No other handler uses "4614", so this code can change without affecting any other field.
    ''' </summary>
    Private Sub ButtonLookup11_20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookup11_20.Click
        Try
            Dim res As resCascata = goCascata(TipoCascata.L, "", "4614", True)
            If res.esito = 0 Then
                TextBox11_20.Text = res.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
End Class
