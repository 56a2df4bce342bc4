' Wires the change events of the numbered check boxes, text boxes and combo boxes in the 18 to 23
' groups to one shared method, SetAlterato, so that edits from any of these groups reach the same
' place. The handlers keep no state of their own, take nothing from sender or e, and do nothing
' besides that single call. Call order is not set by this code. WinForms raises these events in
' whatever order the user or other code changes the controls, and it may raise them many times for
' one edit. One click handler on Label23_15 works differently: it builds a two-line localized
' legend of score bands, passes it to FunzioniGen.Legenda, and sends any failure to
' FunzioniGen.ExceptionMessage.
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Partial Public Class L_VisitaEsame
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every CheckedChanged handler from here through CheckBox18_42 forwards to SetAlterato and
    ''' ignores sender and e. WinForms raises CheckedChanged both when a box is checked and when it
    ''' is unchecked, and also when code assigns Checked, so SetAlterato runs during programmatic
    ''' fills as well as on user clicks. The Handles clause binds each method to its control
    ''' wherever the method sits in the file. It requires CheckBox18_15 to be a WithEvents field of
    ''' this class, so renaming the control without updating the clause stops compilation.
    ''' </summary>
    Private Sub CheckBox18_15_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox18_15.CheckedChanged
        ' SetAlterato takes no arguments, so it cannot tell which control changed or what the new
        ' value is; any behaviour specific to one control would have to live in this handler,
        ' around this call.
        SetAlterato()
    End Sub
    Private Sub CheckBox18_17_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox18_17.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox18_18_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox18_18.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox18_19_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox18_19.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox18_20_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox18_20.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox18_21_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox18_21.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox18_22_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox18_22.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox18_23_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox18_23.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox18_24_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox18_24.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox18_25_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox18_25.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox18_26_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox18_26.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox18_27_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox18_27.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox18_28_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox18_28.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox18_29_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox18_29.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox18_30_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox18_30.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox18_31_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox18_31.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox18_32_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox18_32.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox18_33_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox18_33.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox18_34_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox18_34.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox18_35_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox18_35.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox18_36_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox18_36.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox18_37_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox18_37.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox18_38_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox18_38.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox18_39_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox18_39.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox18_40_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox18_40.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox18_41_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox18_41.CheckedChanged
        SetAlterato()
    End Sub
    ''' <summary>
    ''' Last check box of group 18 handled here. A check box added to this group only reaches
    ''' SetAlterato if it gets a handler like these, with its own Handles clause naming the new
    ''' control.
    ''' </summary>
    Private Sub CheckBox18_42_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox18_42.CheckedChanged
        SetAlterato()
    End Sub
    ''' <summary>
    ''' TextChanged handlers for TextBox18_0 through TextBox18_20 follow. TextChanged fires on every
    ''' character typed or deleted and on any code assignment to Text, so typing "abc" into one of
    ''' these boxes gives three separate SetAlterato calls.
    ''' </summary>
    Private Sub TextBox18_0_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox18_0.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox18_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox18_1.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox18_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox18_2.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox18_3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox18_3.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox18_4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox18_4.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox18_5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox18_5.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox18_6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox18_6.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox18_7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox18_7.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox18_8_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox18_8.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox18_9_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox18_9.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox18_10_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox18_10.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox18_11_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox18_11.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox18_12_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox18_12.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox18_13_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox18_13.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox18_14_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox18_14.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox18_15_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox18_15.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox18_16_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox18_16.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox18_17_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox18_17.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox18_18_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox18_18.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox18_19_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox18_19.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox18_20_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox18_20.TextChanged
        SetAlterato()
    End Sub
    ''' <summary>
    ''' CheckBox19_0 to CheckBox19_13 are wired like group 18: any toggle, by the user or by code,
    ''' goes straight to SetAlterato and nothing else runs in the handler.
    ''' </summary>
    Private Sub CheckBox19_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox19_0.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox19_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox19_1.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox19_2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox19_2.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox19_3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox19_3.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox19_4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox19_4.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox19_5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox19_5.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox19_6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox19_6.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox19_7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox19_7.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox19_8_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox19_8.CheckedChanged
        SetAlterato()

    End Sub
    Private Sub CheckBox19_9_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox19_9.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox19_10_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox19_10.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox19_11_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox19_11.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox19_12_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox19_12.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox19_13_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox19_13.CheckedChanged
        SetAlterato()
    End Sub
    ''' <summary>
    ''' TextBox19_0 is the only text box of group 19 with a handler in this file; like the others,
    ''' it reports every text change through SetAlterato, one call per keystroke while typing.
    ''' </summary>
    Private Sub TextBox19_0_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox19_0.TextChanged
        SetAlterato()
    End Sub
    ''' <summary>
    ''' CheckBox20_0 to CheckBox20_28, 29 controls, share the same one-line body. Each control has
    ''' its own method instead of one method listing many controls in a single Handles clause, so
    ''' changing the reaction for the whole group means editing all 29 methods.
    ''' </summary>
    Private Sub CheckBox20_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox20_0.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox20_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox20_1.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox20_2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox20_2.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox20_3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox20_3.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox20_4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox20_4.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox20_5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox20_5.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox20_6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox20_6.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox20_7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox20_7.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox20_8_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox20_8.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox20_9_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox20_9.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox20_10_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox20_10.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox20_11_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox20_11.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox20_12_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox20_12.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox20_13_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox20_13.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox20_14_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox20_14.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox20_15_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox20_15.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox20_16_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox20_16.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox20_17_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox20_17.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox20_18_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox20_18.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox20_19_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox20_19.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox20_20_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox20_20.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox20_21_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox20_21.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox20_22_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox20_22.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox20_23_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox20_23.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox20_24_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox20_24.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox20_25_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox20_25.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox20_26_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox20_26.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox20_27_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox20_27.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox20_28_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox20_28.CheckedChanged
        SetAlterato()
    End Sub
    ''' <summary>
    ''' TextBox20_1 to TextBox20_9 forward their text edits to SetAlterato; TextBox20_0 gets its
    ''' handler further down, after TextBox20_9.
    ''' </summary>
    Private Sub TextBox20_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox20_1.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox20_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox20_2.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox20_3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox20_3.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox20_4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox20_4.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox20_5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox20_5.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox20_6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox20_6.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox20_7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox20_7.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox20_8_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox20_8.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox20_9_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox20_9.TextChanged
        SetAlterato()
    End Sub
    ''' <summary>
    ''' Placed after TextBox20_9, this handler is bound by its Handles clause exactly like the
    ''' others, so its position in the file has no effect on when it fires or in what order it runs
    ''' relative to the rest.
    ''' </summary>
    Private Sub TextBox20_0_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox20_0.TextChanged
        SetAlterato()
    End Sub
    ''' <summary>
    ''' Group 21 has the largest set of check boxes here, CheckBox21_0 to CheckBox21_47, 48
    ''' controls. When code loads values into them, only assignments that actually flip Checked
    ''' raise the event. A load that changes 5 of the 48 boxes therefore calls SetAlterato 5 times,
    ''' and a box already in the requested state raises nothing.
    ''' </summary>
    Private Sub CheckBox21_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_0.CheckedChanged
        SetAlterato()

    End Sub
    Private Sub CheckBox21_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_1.CheckedChanged
        SetAlterato()

    End Sub
    Private Sub CheckBox21_2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_2.CheckedChanged
        SetAlterato()

    End Sub
    Private Sub CheckBox21_3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_3.CheckedChanged
        SetAlterato()

    End Sub
    Private Sub CheckBox21_4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_4.CheckedChanged
        SetAlterato()

    End Sub
    Private Sub CheckBox21_5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_5.CheckedChanged
        SetAlterato()

    End Sub
    Private Sub CheckBox21_6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_6.CheckedChanged
        SetAlterato()


    End Sub
    Private Sub CheckBox21_7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_7.CheckedChanged
        SetAlterato()

    End Sub
    Private Sub CheckBox21_8_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_8.CheckedChanged
        SetAlterato()

    End Sub
    Private Sub CheckBox21_9_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_9.CheckedChanged
        SetAlterato()

    End Sub
    Private Sub CheckBox21_10_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_10.CheckedChanged
        SetAlterato()

    End Sub
    Private Sub CheckBox21_11_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_11.CheckedChanged
        SetAlterato()

    End Sub
    Private Sub CheckBox21_12_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_12.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox21_13_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_13.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox21_14_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_14.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox21_15_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_15.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox21_16_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_16.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox21_17_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_17.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox21_18_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_18.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox21_19_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_19.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox21_20_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_20.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox21_21_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_21.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox21_22_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_22.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox21_23_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_23.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox21_24_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_24.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox21_25_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_25.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox21_26_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_26.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox21_27_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_27.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox21_28_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_28.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox21_29_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_29.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox21_30_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_30.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox21_31_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_31.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox21_32_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_32.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox21_33_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_33.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox21_34_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_34.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox21_35_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_35.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox21_36_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_36.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox21_37_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_37.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox21_38_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_38.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox21_39_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_39.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox21_40_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_40.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox21_41_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_41.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox21_42_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_42.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox21_43_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_43.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox21_44_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_44.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox21_45_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_45.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox21_46_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_46.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox21_47_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox21_47.CheckedChanged
        SetAlterato()
    End Sub
    ''' <summary>
    ''' TextBox21_0 is the only text box of group 21 wired here; its edits flow into SetAlterato in
    ''' the same way as the 48 check boxes above.
    ''' </summary>
    Private Sub TextBox21_0_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox21_0.TextChanged
        SetAlterato()
    End Sub
    ''' <summary>
    ''' CheckBox22_0 to CheckBox22_11 follow the same pattern. Because sender and e are never read,
    ''' the same body would serve any control event with the standard EventHandler signature.
    ''' </summary>
    Private Sub CheckBox22_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox22_0.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox22_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox22_1.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox22_2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox22_2.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox22_3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox22_3.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox22_4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox22_4.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox22_5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox22_5.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox22_6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox22_6.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox22_7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox22_7.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox22_8_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox22_8.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox22_9_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox22_9.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox22_10_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox22_10.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox22_11_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox22_11.CheckedChanged
        SetAlterato()
    End Sub
    ''' <summary>
    ''' TextBox22_0 to TextBox22_5 report each text change. A paste, or a code assignment of a whole
    ''' string, is one change and gives one SetAlterato call, unlike typing, which gives one call
    ''' per character.
    ''' </summary>
    Private Sub TextBox22_0_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox22_0.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox22_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox22_1.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox22_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox22_2.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox22_3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox22_3.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox22_4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox22_4.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox22_5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox22_5.TextChanged
        SetAlterato()
    End Sub
    ''' <summary>
    ''' Group 23 mixes all three control kinds: CheckBox23_0 to CheckBox23_15 here, and TextBox23_0
    ''' to TextBox23_12 and ComboBox23_0 to ComboBox23_2 below, each routed to SetAlterato with no
    ''' other work.
    ''' </summary>
    Private Sub CheckBox23_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox23_0.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox23_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox23_1.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox23_2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox23_2.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox23_3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox23_3.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox23_4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox23_4.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox23_5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox23_5.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox23_6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox23_6.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox23_7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox23_7.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox23_8_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox23_8.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox23_9_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox23_9.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox23_10_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox23_10.CheckedChanged
        SetAlterato()
    End Sub
    ''' <summary>
    ''' The blank lines inside this handler do not change it; like every neighbour, its only effect
    ''' is the SetAlterato call.
    ''' </summary>
    Private Sub CheckBox23_11_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox23_11.CheckedChanged
        SetAlterato()


    End Sub
    Private Sub CheckBox23_12_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox23_12.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox23_13_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox23_13.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox23_14_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox23_14.CheckedChanged
        SetAlterato()
    End Sub
    Private Sub CheckBox23_15_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox23_15.CheckedChanged
        SetAlterato()
    End Sub
    ''' <summary>
    ''' Text edits in group 23, from TextBox23_0 to TextBox23_12, each reach SetAlterato whenever
    ''' the Text property changes, whether by keyboard, paste or assignment from code.
    ''' </summary>
    Private Sub TextBox23_0_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox23_0.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox23_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox23_1.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox23_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox23_2.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox23_3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox23_3.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox23_4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox23_4.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox23_5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox23_5.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox23_6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox23_6.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox23_7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox23_7.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox23_8_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox23_8.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox23_9_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox23_9.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox23_10_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox23_10.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox23_11_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox23_11.TextChanged
        SetAlterato()
    End Sub
    Private Sub TextBox23_12_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox23_12.TextChanged
        SetAlterato()
    End Sub
    ''' <summary>
    ''' SelectedIndexChanged fires when the selected index changes, either through the user's choice
    ''' or when code sets SelectedIndex or SelectedItem, so restoring a selection from code also
    ''' reaches SetAlterato.
    ''' </summary>
    Private Sub ComboBox23_0_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox23_0.SelectedIndexChanged
        SetAlterato()
    End Sub
    Private Sub ComboBox23_1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox23_1.SelectedIndexChanged
        SetAlterato()
    End Sub
    Private Sub ComboBox23_2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox23_2.SelectedIndexChanged
        SetAlterato()
    End Sub

    ''' <summary>
    ''' Shows an explanatory legend when Label23_15 is clicked. It reads no form controls, changes
    ''' no form data and does not call SetAlterato, so opening the legend is not treated as an edit.
    ''' </summary>
    Private Sub Label23_15_Click(sender As Object, e As EventArgs) Handles Label23_15.Click
        ' Declared outside the Try so it exists for the whole method. It starts empty and grows by
        ' appending, each step building on the previous result.
        Dim descrizioneAUDIT As String = ""
        Try
            ' get_VociLingua is called with a numeric key and an Italian default text. The four
            ' calls produce, in order, a threshold line, its category, a second threshold line and
            ' its category. The defaults state that a score under 5 for men or under 4 for women
            ' means low-risk consumption, so by the legend's own wording a score of 4 counts as
            ' low-risk for a man but higher-risk for a woman.
            descrizioneAUDIT = FunzioniLoc.systemDB.get_VociLingua(5816, "Punteggio minore di 5 per gli uomini e minore di 4 per le donne") & " = "
            descrizioneAUDIT = descrizioneAUDIT & FunzioniLoc.systemDB.get_VociLingua(5817, "consumo a basso rischio")
            ' vbCrLf splits the legend into two lines, each shaped as "threshold = category". The
            ' result is A = B, CRLF, C = D, where A to D are the four returned texts in key order.
            ' As worded in the defaults, the two thresholds are complementary (under 5 against 5
            ' or more for men, under 4 against 4 or more for women), so together they cover every
            ' score for both sexes.
            descrizioneAUDIT = descrizioneAUDIT & vbCrLf & FunzioniLoc.systemDB.get_VociLingua(5818, "Punteggio maggiore o uguale a 5 per gli uomini e maggiore o uguale a 4 per le donne") & " = "
            descrizioneAUDIT = descrizioneAUDIT & FunzioniLoc.systemDB.get_VociLingua(5819, "consumo a maggior rischio")
            ' The legend is shown only after all four texts are built, so an exception in any
            ' lookup skips the display and jumps straight to the Catch. The second argument is
            ' passed as an empty string.
            FunzioniGen.Legenda(descrizioneAUDIT, "")
        Catch ex As Exception
            ' Any exception from the lookups or from Legenda is handed to
            ' FunzioniGen.ExceptionMessage and handled here, so a click on the label does not pass
            ' the error up to the WinForms event loop.
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub
End Class
