' Copies what the user entered on the form's Panel1 into a new Record_Lav_Esami_Zoom and, only if
' that record passes its own validation, makes it the form's current record. The form's existing
' actZoom must already hold a tipoZoom, because that value picks which of four groups of controls
' is read (controls whose names carry the prefix 1_, 2_, 3_ or 4_). Each control is written into
' the campo slot whose index matches the number after the underscore in the control's name. The
' method shares two pieces of state with the rest of the form: it replaces actZoom and raises
' salvato. Exceptions are reported through FunzioniGen.ExceptionMessage instead of being passed to
' the caller.
Partial Public Class L_EsameZoom
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the record in a separate object and assigns it to actZoom only at the end, so a
    ''' failed validation or an exception leaves the previous actZoom object in place. The method
    ''' returns nothing, so callers must check salvato to learn whether the save took effect.
    ''' </summary>
    Private Sub SalvaDati()
        ' Created before the Try so that it exists for the whole block. It is always a new
        ' instance, so the record currently in actZoom is never modified here.
        Dim act_Zoom As New Record_Lav_Esami_Zoom
        Try
            ' Both FunzioniGen helpers run on Panel1 before any control is read, so every value
            ' copied below is the text as those helpers leave it. Moving them after the Select
            ' would copy the unprocessed text.
            FunzioniGen.eliminaSpazi(Panel1)
            FunzioniGen.troncaTesti(Panel1)
            ' The record is reset before any field is filled. Every slot that the code below skips
            ' keeps the value Reset(True) gives it, including unchecked boxes, empty text boxes
            ' and indices that no control writes.
            act_Zoom.Reset(True)
            ' The type comes from the form's current record, not from a control, so the user
            ' cannot change the layout at save time. If actZoom is Nothing at this point, the
            ' exception goes to the Catch and nothing is saved.
            act_Zoom.tipoZoom = actZoom.tipoZoom
            ' Only values 1 to 4 have a branch. Any other tipoZoom fills no campo slot, and the
            ' record still goes to DatiValidi carrying only its reset values and the type.
            Select Case act_Zoom.tipoZoom
                Case 1
                    ' Check boxes write only the flag "S" and only when checked; an unchecked box
                    ' writes nothing. For example, if CheckBox1_0 is checked and TextBox1_1 holds
                    ' "abc", then campo(0) = "S" and campo(1) = "abc". If TextBox1_4 is empty,
                    ' campo(4) keeps its reset value.
                    If CheckBox1_0.Checked Then act_Zoom.campo(0) = "S"
                    ' Text boxes are copied only when not empty, so clearing a box leaves the slot
                    ' at its reset value rather than writing an empty string. In VB the comparison
                    ' with "" also treats a Nothing string as empty.
                    If TextBox1_1.Text <> "" Then act_Zoom.campo(1) = TextBox1_1.Text
                    If CheckBox1_2.Checked Then act_Zoom.campo(2) = "S"
                    If CheckBox1_3.Checked Then act_Zoom.campo(3) = "S"
                    If TextBox1_4.Text <> "" Then act_Zoom.campo(4) = TextBox1_4.Text
                    If CheckBox1_5.Checked Then act_Zoom.campo(5) = "S"
                    If TextBox1_6.Text <> "" Then act_Zoom.campo(6) = TextBox1_6.Text
                    If TextBox1_7.Text <> "" Then act_Zoom.campo(7) = TextBox1_7.Text
                    If CheckBox1_8.Checked Then act_Zoom.campo(8) = "S"
                    If TextBox1_9.Text <> "" Then act_Zoom.campo(9) = TextBox1_9.Text
                    If TextBox1_10.Text <> "" Then act_Zoom.campo(10) = TextBox1_10.Text
                    If TextBox1_11.Text <> "" Then act_Zoom.campo(11) = TextBox1_11.Text
                    If TextBox1_12.Text <> "" Then act_Zoom.campo(12) = TextBox1_12.Text
                    If TextBox1_13.Text <> "" Then act_Zoom.campo(13) = TextBox1_13.Text
                    If TextBox1_14.Text <> "" Then act_Zoom.campo(14) = TextBox1_14.Text
                    If TextBox1_15.Text <> "" Then act_Zoom.campo(15) = TextBox1_15.Text
                    If TextBox1_16.Text <> "" Then act_Zoom.campo(16) = TextBox1_16.Text
                    If TextBox1_17.Text <> "" Then act_Zoom.campo(17) = TextBox1_17.Text
                    If TextBox1_18.Text <> "" Then act_Zoom.campo(18) = TextBox1_18.Text
                    If TextBox1_19.Text <> "" Then act_Zoom.campo(19) = TextBox1_19.Text
                    If CheckBox1_20.Checked Then act_Zoom.campo(20) = "S"
                    If TextBox1_21.Text <> "" Then act_Zoom.campo(21) = TextBox1_21.Text
                    If TextBox1_22.Text <> "" Then act_Zoom.campo(22) = TextBox1_22.Text
                    If TextBox1_23.Text <> "" Then act_Zoom.campo(23) = TextBox1_23.Text
                    If TextBox1_24.Text <> "" Then act_Zoom.campo(24) = TextBox1_24.Text
                    If TextBox1_25.Text <> "" Then act_Zoom.campo(25) = TextBox1_25.Text
                    If TextBox1_26.Text <> "" Then act_Zoom.campo(26) = TextBox1_26.Text
                    If TextBox1_27.Text <> "" Then act_Zoom.campo(27) = TextBox1_27.Text
                    If TextBox1_28.Text <> "" Then act_Zoom.campo(28) = TextBox1_28.Text
                    If TextBox1_29.Text <> "" Then act_Zoom.campo(29) = TextBox1_29.Text
                    If TextBox1_30.Text <> "" Then act_Zoom.campo(30) = TextBox1_30.Text
                    If TextBox1_31.Text <> "" Then act_Zoom.campo(31) = TextBox1_31.Text
                    If TextBox1_32.Text <> "" Then act_Zoom.campo(32) = TextBox1_32.Text
                    If TextBox1_33.Text <> "" Then act_Zoom.campo(33) = TextBox1_33.Text

                    ' In this group no control writes index 34. The same holds for 46, 58, 65 and
                    ' 66 further down, so those slots always keep their reset value when tipoZoom
                    ' is 1.
                    If TextBox1_35.Text <> "" Then act_Zoom.campo(35) = TextBox1_35.Text
                    If TextBox1_36.Text <> "" Then act_Zoom.campo(36) = TextBox1_36.Text
                    If TextBox1_37.Text <> "" Then act_Zoom.campo(37) = TextBox1_37.Text
                    If TextBox1_38.Text <> "" Then act_Zoom.campo(38) = TextBox1_38.Text
                    If TextBox1_39.Text <> "" Then act_Zoom.campo(39) = TextBox1_39.Text
                    If TextBox1_40.Text <> "" Then act_Zoom.campo(40) = TextBox1_40.Text
                    If TextBox1_41.Text <> "" Then act_Zoom.campo(41) = TextBox1_41.Text
                    If TextBox1_42.Text <> "" Then act_Zoom.campo(42) = TextBox1_42.Text
                    If TextBox1_43.Text <> "" Then act_Zoom.campo(43) = TextBox1_43.Text
                    If TextBox1_44.Text <> "" Then act_Zoom.campo(44) = TextBox1_44.Text
                    If TextBox1_45.Text <> "" Then act_Zoom.campo(45) = TextBox1_45.Text

                    If TextBox1_47.Text <> "" Then act_Zoom.campo(47) = TextBox1_47.Text
                    If TextBox1_48.Text <> "" Then act_Zoom.campo(48) = TextBox1_48.Text
                    If TextBox1_49.Text <> "" Then act_Zoom.campo(49) = TextBox1_49.Text
                    If TextBox1_50.Text <> "" Then act_Zoom.campo(50) = TextBox1_50.Text
                    If TextBox1_51.Text <> "" Then act_Zoom.campo(51) = TextBox1_51.Text
                    If TextBox1_52.Text <> "" Then act_Zoom.campo(52) = TextBox1_52.Text
                    If TextBox1_53.Text <> "" Then act_Zoom.campo(53) = TextBox1_53.Text
                    If TextBox1_54.Text <> "" Then act_Zoom.campo(54) = TextBox1_54.Text
                    If TextBox1_55.Text <> "" Then act_Zoom.campo(55) = TextBox1_55.Text
                    If TextBox1_56.Text <> "" Then act_Zoom.campo(56) = TextBox1_56.Text
                    If TextBox1_57.Text <> "" Then act_Zoom.campo(57) = TextBox1_57.Text


                    If TextBox1_59.Text <> "" Then act_Zoom.campo(59) = TextBox1_59.Text
                    If TextBox1_60.Text <> "" Then act_Zoom.campo(60) = TextBox1_60.Text
                    If TextBox1_61.Text <> "" Then act_Zoom.campo(61) = TextBox1_61.Text
                    If TextBox1_62.Text <> "" Then act_Zoom.campo(62) = TextBox1_62.Text
                    If TextBox1_63.Text <> "" Then act_Zoom.campo(63) = TextBox1_63.Text
                    If TextBox1_64.Text <> "" Then act_Zoom.campo(64) = TextBox1_64.Text


                    ' Group 1 ends at index 71. Any slot above that keeps its reset value for this
                    ' type.
                    If TextBox1_67.Text <> "" Then act_Zoom.campo(67) = TextBox1_67.Text
                    If TextBox1_68.Text <> "" Then act_Zoom.campo(68) = TextBox1_68.Text
                    If TextBox1_69.Text <> "" Then act_Zoom.campo(69) = TextBox1_69.Text
                    If TextBox1_70.Text <> "" Then act_Zoom.campo(70) = TextBox1_70.Text
                    If TextBox1_71.Text <> "" Then act_Zoom.campo(71) = TextBox1_71.Text


                ' Group 2 mixes check boxes and text boxes in the first nineteen slots (0 to 18).
                ' A given index is fed by only one control, either an "S" flag or a text.
                Case 2
                    If CheckBox2_0.Checked Then act_Zoom.campo(0) = "S"
                    If CheckBox2_1.Checked Then act_Zoom.campo(1) = "S"
                    If TextBox2_2.Text <> "" Then act_Zoom.campo(2) = TextBox2_2.Text
                    If CheckBox2_3.Checked Then act_Zoom.campo(3) = "S"
                    If CheckBox2_4.Checked Then act_Zoom.campo(4) = "S"
                    If TextBox2_5.Text <> "" Then act_Zoom.campo(5) = TextBox2_5.Text
                    If CheckBox2_6.Checked Then act_Zoom.campo(6) = "S"
                    If CheckBox2_7.Checked Then act_Zoom.campo(7) = "S"
                    If CheckBox2_8.Checked Then act_Zoom.campo(8) = "S"
                    If CheckBox2_9.Checked Then act_Zoom.campo(9) = "S"
                    If TextBox2_10.Text <> "" Then act_Zoom.campo(10) = TextBox2_10.Text
                    If CheckBox2_11.Checked Then act_Zoom.campo(11) = "S"
                    If CheckBox2_12.Checked Then act_Zoom.campo(12) = "S"

                    If CheckBox2_13.Checked Then act_Zoom.campo(13) = "S"

                    If TextBox2_14.Text <> "" Then act_Zoom.campo(14) = TextBox2_14.Text
                    If TextBox2_15.Text <> "" Then act_Zoom.campo(15) = TextBox2_15.Text

                    If CheckBox2_16.Checked Then act_Zoom.campo(16) = "S"

                    If TextBox2_17.Text <> "" Then act_Zoom.campo(17) = TextBox2_17.Text
                    If TextBox2_18.Text <> "" Then act_Zoom.campo(18) = TextBox2_18.Text

                    ' Index 19 is not written in group 2, so it stays at its reset value. The run
                    ' of text fields continues up to index 40.
                    If TextBox2_20.Text <> "" Then act_Zoom.campo(20) = TextBox2_20.Text
                    If TextBox2_21.Text <> "" Then act_Zoom.campo(21) = TextBox2_21.Text
                    If TextBox2_22.Text <> "" Then act_Zoom.campo(22) = TextBox2_22.Text
                    If TextBox2_23.Text <> "" Then act_Zoom.campo(23) = TextBox2_23.Text
                    If TextBox2_24.Text <> "" Then act_Zoom.campo(24) = TextBox2_24.Text
                    If TextBox2_25.Text <> "" Then act_Zoom.campo(25) = TextBox2_25.Text
                    If TextBox2_26.Text <> "" Then act_Zoom.campo(26) = TextBox2_26.Text
                    If TextBox2_27.Text <> "" Then act_Zoom.campo(27) = TextBox2_27.Text
                    If TextBox2_28.Text <> "" Then act_Zoom.campo(28) = TextBox2_28.Text
                    If TextBox2_29.Text <> "" Then act_Zoom.campo(29) = TextBox2_29.Text
                    If TextBox2_30.Text <> "" Then act_Zoom.campo(30) = TextBox2_30.Text
                    If TextBox2_31.Text <> "" Then act_Zoom.campo(31) = TextBox2_31.Text
                    If TextBox2_32.Text <> "" Then act_Zoom.campo(32) = TextBox2_32.Text

                    If TextBox2_33.Text <> "" Then act_Zoom.campo(33) = TextBox2_33.Text
                    If TextBox2_34.Text <> "" Then act_Zoom.campo(34) = TextBox2_34.Text

                    If TextBox2_35.Text <> "" Then act_Zoom.campo(35) = TextBox2_35.Text
                    If TextBox2_36.Text <> "" Then act_Zoom.campo(36) = TextBox2_36.Text
                    If TextBox2_37.Text <> "" Then act_Zoom.campo(37) = TextBox2_37.Text
                    If TextBox2_38.Text <> "" Then act_Zoom.campo(38) = TextBox2_38.Text
                    If TextBox2_39.Text <> "" Then act_Zoom.campo(39) = TextBox2_39.Text
                    If TextBox2_40.Text <> "" Then act_Zoom.campo(40) = TextBox2_40.Text


                ' Group 3 reads only text boxes up to index 80, and its indices have many gaps
                ' (for example 1, 4, 6 and 9). The slots in those gaps are never filled for this
                ' type.
                Case 3
                    If TextBox3_0.Text <> "" Then act_Zoom.campo(0) = TextBox3_0.Text


                    If TextBox3_2.Text <> "" Then act_Zoom.campo(2) = TextBox3_2.Text
                    If TextBox3_3.Text <> "" Then act_Zoom.campo(3) = TextBox3_3.Text

                    If TextBox3_5.Text <> "" Then act_Zoom.campo(5) = TextBox3_5.Text

                    If TextBox3_7.Text <> "" Then act_Zoom.campo(7) = TextBox3_7.Text
                    If TextBox3_8.Text <> "" Then act_Zoom.campo(8) = TextBox3_8.Text

                    If TextBox3_10.Text <> "" Then act_Zoom.campo(10) = TextBox3_10.Text

                    If TextBox3_12.Text <> "" Then act_Zoom.campo(12) = TextBox3_12.Text
                    If TextBox3_13.Text <> "" Then act_Zoom.campo(13) = TextBox3_13.Text

                    If TextBox3_15.Text <> "" Then act_Zoom.campo(15) = TextBox3_15.Text

                    If TextBox3_17.Text <> "" Then act_Zoom.campo(17) = TextBox3_17.Text
                    If TextBox3_18.Text <> "" Then act_Zoom.campo(18) = TextBox3_18.Text

                    If TextBox3_20.Text <> "" Then act_Zoom.campo(20) = TextBox3_20.Text

                    If TextBox3_22.Text <> "" Then act_Zoom.campo(22) = TextBox3_22.Text
                    If TextBox3_23.Text <> "" Then act_Zoom.campo(23) = TextBox3_23.Text

                    If TextBox3_25.Text <> "" Then act_Zoom.campo(25) = TextBox3_25.Text
                    If TextBox3_26.Text <> "" Then act_Zoom.campo(26) = TextBox3_26.Text

                    If TextBox3_28.Text <> "" Then act_Zoom.campo(28) = TextBox3_28.Text
                    If TextBox3_29.Text <> "" Then act_Zoom.campo(29) = TextBox3_29.Text
                    If TextBox3_30.Text <> "" Then act_Zoom.campo(30) = TextBox3_30.Text
                    If TextBox3_31.Text <> "" Then act_Zoom.campo(31) = TextBox3_31.Text

                    If TextBox3_33.Text <> "" Then act_Zoom.campo(33) = TextBox3_33.Text
                    If TextBox3_34.Text <> "" Then act_Zoom.campo(34) = TextBox3_34.Text
                    If TextBox3_35.Text <> "" Then act_Zoom.campo(35) = TextBox3_35.Text
                    If TextBox3_36.Text <> "" Then act_Zoom.campo(36) = TextBox3_36.Text

                    If TextBox3_38.Text <> "" Then act_Zoom.campo(38) = TextBox3_38.Text
                    If TextBox3_39.Text <> "" Then act_Zoom.campo(39) = TextBox3_39.Text
                    If TextBox3_40.Text <> "" Then act_Zoom.campo(40) = TextBox3_40.Text
                    If TextBox3_41.Text <> "" Then act_Zoom.campo(41) = TextBox3_41.Text

                    If TextBox3_43.Text <> "" Then act_Zoom.campo(43) = TextBox3_43.Text
                    If TextBox3_44.Text <> "" Then act_Zoom.campo(44) = TextBox3_44.Text
                    If TextBox3_45.Text <> "" Then act_Zoom.campo(45) = TextBox3_45.Text
                    If TextBox3_46.Text <> "" Then act_Zoom.campo(46) = TextBox3_46.Text


                    If TextBox3_48.Text <> "" Then act_Zoom.campo(48) = TextBox3_48.Text
                    If TextBox3_49.Text <> "" Then act_Zoom.campo(49) = TextBox3_49.Text
                    If TextBox3_50.Text <> "" Then act_Zoom.campo(50) = TextBox3_50.Text

                    If TextBox3_52.Text <> "" Then act_Zoom.campo(52) = TextBox3_52.Text
                    If TextBox3_53.Text <> "" Then act_Zoom.campo(53) = TextBox3_53.Text
                    ' The indices jump from 53 to 55 to 57 here, so 54 and 56 keep their reset
                    ' values.
                    If TextBox3_55.Text <> "" Then act_Zoom.campo(55) = TextBox3_55.Text
                    If TextBox3_57.Text <> "" Then act_Zoom.campo(57) = TextBox3_57.Text
                    If TextBox3_58.Text <> "" Then act_Zoom.campo(58) = TextBox3_58.Text


                    If TextBox3_60.Text <> "" Then act_Zoom.campo(60) = TextBox3_60.Text

                    If TextBox3_62.Text <> "" Then act_Zoom.campo(62) = TextBox3_62.Text
                    If TextBox3_63.Text <> "" Then act_Zoom.campo(63) = TextBox3_63.Text

                    If TextBox3_65.Text <> "" Then act_Zoom.campo(65) = TextBox3_65.Text 'cod tariffa
                    If TextBox3_67.Text <> "" Then act_Zoom.campo(67) = TextBox3_67.Text

                    If TextBox3_68.Text <> "" Then act_Zoom.campo(68) = TextBox3_68.Text

                    If TextBox3_70.Text <> "" Then act_Zoom.campo(70) = TextBox3_70.Text

                    If TextBox3_72.Text <> "" Then act_Zoom.campo(72) = TextBox3_72.Text
                    If TextBox3_73.Text <> "" Then act_Zoom.campo(73) = TextBox3_73.Text
                    If TextBox3_75.Text <> "" Then act_Zoom.campo(75) = TextBox3_75.Text
                    If TextBox3_76.Text <> "" Then act_Zoom.campo(76) = TextBox3_76.Text
                    If TextBox3_77.Text <> "" Then act_Zoom.campo(77) = TextBox3_77.Text
                    If TextBox3_78.Text <> "" Then act_Zoom.campo(78) = TextBox3_78.Text
                    If TextBox3_79.Text <> "" Then act_Zoom.campo(79) = TextBox3_79.Text
                    If TextBox3_80.Text <> "" Then act_Zoom.campo(80) = TextBox3_80.Text

                    ' Group 3 ends with seven flags, indices 81 to 87, which are the highest
                    ' indices written by any group. campo must therefore accept index 87 when
                    ' tipoZoom is 3; otherwise the exception is caught below and nothing is saved.
                    If CheckBox3_81.Checked Then act_Zoom.campo(81) = "S"
                    If CheckBox3_82.Checked Then act_Zoom.campo(82) = "S"
                    If CheckBox3_83.Checked Then act_Zoom.campo(83) = "S"
                    If CheckBox3_84.Checked Then act_Zoom.campo(84) = "S"
                    If CheckBox3_85.Checked Then act_Zoom.campo(85) = "S"
                    If CheckBox3_86.Checked Then act_Zoom.campo(86) = "S"
                    If CheckBox3_87.Checked Then act_Zoom.campo(87) = "S"

                Case 4
                    ' ATTREZZATURE

                    If TextBox4_0.Text <> "" Then act_Zoom.campo(0) = TextBox4_0.Text
                    ' Group 4 writes a continuous range of text fields, indices 0 to 25, with no
                    ' check boxes and no gaps.
                    If TextBox4_1.Text <> "" Then act_Zoom.campo(1) = TextBox4_1.Text
                    If TextBox4_2.Text <> "" Then act_Zoom.campo(2) = TextBox4_2.Text
                    If TextBox4_3.Text <> "" Then act_Zoom.campo(3) = TextBox4_3.Text
                    If TextBox4_4.Text <> "" Then act_Zoom.campo(4) = TextBox4_4.Text

                    If TextBox4_5.Text <> "" Then act_Zoom.campo(5) = TextBox4_5.Text
                    If TextBox4_6.Text <> "" Then act_Zoom.campo(6) = TextBox4_6.Text
                    If TextBox4_7.Text <> "" Then act_Zoom.campo(7) = TextBox4_7.Text
                    If TextBox4_8.Text <> "" Then act_Zoom.campo(8) = TextBox4_8.Text

                    If TextBox4_9.Text <> "" Then act_Zoom.campo(9) = TextBox4_9.Text
                    If TextBox4_10.Text <> "" Then act_Zoom.campo(10) = TextBox4_10.Text
                    If TextBox4_11.Text <> "" Then act_Zoom.campo(11) = TextBox4_11.Text

                    If TextBox4_12.Text <> "" Then act_Zoom.campo(12) = TextBox4_12.Text
                    If TextBox4_13.Text <> "" Then act_Zoom.campo(13) = TextBox4_13.Text
                    If TextBox4_14.Text <> "" Then act_Zoom.campo(14) = TextBox4_14.Text
                    If TextBox4_15.Text <> "" Then act_Zoom.campo(15) = TextBox4_15.Text

                    If TextBox4_16.Text <> "" Then act_Zoom.campo(16) = TextBox4_16.Text
                    If TextBox4_17.Text <> "" Then act_Zoom.campo(17) = TextBox4_17.Text

                    If TextBox4_18.Text <> "" Then act_Zoom.campo(18) = TextBox4_18.Text
                    If TextBox4_19.Text <> "" Then act_Zoom.campo(19) = TextBox4_19.Text
                    If TextBox4_20.Text <> "" Then act_Zoom.campo(20) = TextBox4_20.Text
                    If TextBox4_21.Text <> "" Then act_Zoom.campo(21) = TextBox4_21.Text
                    If TextBox4_22.Text <> "" Then act_Zoom.campo(22) = TextBox4_22.Text
                    If TextBox4_23.Text <> "" Then act_Zoom.campo(23) = TextBox4_23.Text
                    If TextBox4_24.Text <> "" Then act_Zoom.campo(24) = TextBox4_24.Text
                    If TextBox4_25.Text <> "" Then act_Zoom.campo(25) = TextBox4_25.Text

            End Select

            ' The record is accepted only when DatiValidi(True, True) returns True. On False,
            ' actZoom keeps its previous object and salvato is left as it was rather than set to
            ' False. A caller that reuses the form must reset salvato itself if it relies on it.
            If act_Zoom.DatiValidi(True, True) Then
                ' The reference is replaced, not copied field by field, so any code holding the
                ' old actZoom object still sees the old values.
                actZoom = act_Zoom
                ' Set only after actZoom has been replaced, so a True salvato always comes with
                ' the new record in place.
                salvato = True
            End If
        Catch ex As Exception
            ' Any exception in the Try (from the Panel1 helpers, a campo index the record rejects,
            ' a missing actZoom or DatiValidi) is shown here. Because the assignments are the last
            ' steps, actZoom and salvato are not changed by a failed run.
            FunzioniGen.ExceptionMessage(ex)
        End Try

    End Sub

End Class
