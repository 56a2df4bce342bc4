Partial Class L_EsameZoom
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the controls of one tab from actZoom.campo. The tab is picked by actZoom.tipoZoom. The
    ''' number after the underscore in each control name is the campo index it reads, so TextBox1_4
    ''' always takes campo(4). Keep that pairing when adding or moving controls. Text fields whose
    ''' entry is "@@@@@" keep the text they already hold.
    ''' </summary>
    Private Sub Carica()
        ' Every step runs inside this Try, so a Nothing actZoom or a campo shorter than the
        ' highest index read is caught and reported rather than thrown. Controls set before the
        ' failing line keep their new values. Nothing is rolled back, so a failure leaves the tab
        ' partly filled.
        Try

            Dim i As Short
            ' Only values 1 to 4 are handled. Any other tipoZoom matches no Case, so no control
            ' changes and no error is raised.
            Select Case actZoom.tipoZoom
                ' Tab 1 reads up to campo(71), so campo must hold at least 72 entries. Check boxes
                ' and text fields are mixed at irregular indices, and some indices are never read
                ' here.
                Case 1
                    '*** TAB1
                    CheckBox1_0.Checked = actZoom.campo(0) = "S"
                    ' The marker test is the only guard on text fields. A Nothing entry compares
                    ' as an empty string in Visual Basic, so it does not match the marker and the
                    ' field is overwritten.
                    If actZoom.campo(1) <> "@@@@@" Then
                        TextBox1_1.Text = actZoom.campo(1)
                    End If
                    ' The first equals sign assigns and the second compares, so the right side is
                    ' a Boolean worked out before Checked is set. Check boxes get no marker test,
                    ' so every call sets them, whatever the entry holds.
                    CheckBox1_2.Checked = actZoom.campo(2) = "S"
                    ' Because check boxes skip the marker test, "@@@@@" at campo(3) clears
                    ' CheckBox1_3 rather than keeping its tick. A Nothing entry also compares as
                    ' empty here, so it unticks the box without raising an error.
                    CheckBox1_3.Checked = actZoom.campo(3) = "S"
                    ' Index 4 is a text field between check boxes at 3 and 5, so the kind of
                    ' control depends only on the index. An "S" placed at campo(4) shows as the
                    ' letter S in TextBox1_4 and ticks nothing.
                    If actZoom.campo(4) <> "@@@@@" Then
                        TextBox1_4.Text = actZoom.campo(4)
                    End If
                    ' Setting Checked raises CheckedChanged only when the value actually changes,
                    ' and setting Text raises TextChanged in the same way. Any handler attached to
                    ' these controls runs in the middle of this load, while later controls still
                    ' hold their previous values. An exception thrown inside such a handler also
                    ' ends up in the Catch below.
                    CheckBox1_5.Checked = actZoom.campo(5) = "S"
                    If actZoom.campo(6) <> "@@@@@" Then
                        TextBox1_6.Text = actZoom.campo(6)
                    End If
                    ' Each text entry is read twice, once for the marker test and once for the
                    ' copy. A campo index that is out of range fails at the test, so that field
                    ' keeps its prior text.
                    If actZoom.campo(7) <> "@@@@@" Then
                        TextBox1_7.Text = actZoom.campo(7)
                    End If
                    ' After CheckBox1_8 only text fields follow until index 20. Entries 9 to 19
                    ' are all copied as text, and an "S" among them ticks no box.
                    CheckBox1_8.Checked = actZoom.campo(8) = "S"
                    If actZoom.campo(9) <> "@@@@@" Then
                        TextBox1_9.Text = actZoom.campo(9)
                    End If
                    If actZoom.campo(10) <> "@@@@@" Then
                        TextBox1_10.Text = actZoom.campo(10)
                    End If
                    If actZoom.campo(11) <> "@@@@@" Then
                        TextBox1_11.Text = actZoom.campo(11)
                    End If
                    If actZoom.campo(12) <> "@@@@@" Then
                        TextBox1_12.Text = actZoom.campo(12)
                    End If
                    If actZoom.campo(13) <> "@@@@@" Then
                        ' The entry is copied without trimming or conversion, so leading or
                        ' trailing spaces in campo appear in the field exactly as stored. A value
                        ' with a stray space, such as "@@@@@ ", is not the marker, so it is shown
                        ' as typed.
                        TextBox1_13.Text = actZoom.campo(13)
                    End If
                    If actZoom.campo(14) <> "@@@@@" Then
                        TextBox1_14.Text = actZoom.campo(14)
                    End If
                    If actZoom.campo(15) <> "@@@@@" Then
                        TextBox1_15.Text = actZoom.campo(15)
                    End If
                    If actZoom.campo(16) <> "@@@@@" Then
                        TextBox1_16.Text = actZoom.campo(16)
                    End If
                    If actZoom.campo(17) <> "@@@@@" Then
                        TextBox1_17.Text = actZoom.campo(17)
                    End If
                    If actZoom.campo(18) <> "@@@@@" Then
                        TextBox1_18.Text = actZoom.campo(18)
                    End If
                    If actZoom.campo(19) <> "@@@@@" Then
                        TextBox1_19.Text = actZoom.campo(19)
                    End If
                    ' CheckBox1_20 is the last check box in tab 1, which has six of them, at
                    ' indices 0, 2, 3, 5, 8 and 20. Every index read after this one belongs to a
                    ' text field.
                    CheckBox1_20.Checked = actZoom.campo(20) = "S"
                    If actZoom.campo(21) <> "@@@@@" Then
                        TextBox1_21.Text = actZoom.campo(21)
                    End If
                    If actZoom.campo(22) <> "@@@@@" Then
                        TextBox1_22.Text = actZoom.campo(22)
                    End If
                    If actZoom.campo(23) <> "@@@@@" Then
                        TextBox1_23.Text = actZoom.campo(23)
                    End If
                    If actZoom.campo(24) <> "@@@@@" Then
                        TextBox1_24.Text = actZoom.campo(24)
                    End If
                    If actZoom.campo(25) <> "@@@@@" Then
                        TextBox1_25.Text = actZoom.campo(25)
                    End If
                    If actZoom.campo(26) <> "@@@@@" Then
                        TextBox1_26.Text = actZoom.campo(26)
                    End If
                    If actZoom.campo(27) <> "@@@@@" Then
                        TextBox1_27.Text = actZoom.campo(27)
                    End If
                    If actZoom.campo(28) <> "@@@@@" Then
                        TextBox1_28.Text = actZoom.campo(28)
                    End If
                    If actZoom.campo(29) <> "@@@@@" Then
                        TextBox1_29.Text = actZoom.campo(29)
                    End If
                    If actZoom.campo(30) <> "@@@@@" Then
                        TextBox1_30.Text = actZoom.campo(30)
                    End If
                    If actZoom.campo(31) <> "@@@@@" Then
                        TextBox1_31.Text = actZoom.campo(31)
                    End If
                    If actZoom.campo(32) <> "@@@@@" Then
                        TextBox1_32.Text = actZoom.campo(32)
                    End If
                    If actZoom.campo(33) <> "@@@@@" Then
                        TextBox1_33.Text = actZoom.campo(33)
                    End If
                    ' Index 34 is not read in this tab, so the sequence jumps from 33 to 35.
                    If actZoom.campo(35) <> "@@@@@" Then
                        ' Worked case: if campo holds exactly 36 entries, every field through
                        ' TextBox1_35 is set, then the test on campo(36) throws. TextBox1_36 to
                        ' TextBox1_71 keep what they held before.
                        TextBox1_35.Text = actZoom.campo(35)
                    End If
                    If actZoom.campo(36) <> "@@@@@" Then
                        TextBox1_36.Text = actZoom.campo(36)
                    End If
                    If actZoom.campo(37) <> "@@@@@" Then
                        TextBox1_37.Text = actZoom.campo(37)
                    End If
                    If actZoom.campo(38) <> "@@@@@" Then
                        TextBox1_38.Text = actZoom.campo(38)
                    End If
                    If actZoom.campo(39) <> "@@@@@" Then
                        TextBox1_39.Text = actZoom.campo(39)
                    End If
                    If actZoom.campo(40) <> "@@@@@" Then
                        TextBox1_40.Text = actZoom.campo(40)
                    End If
                    If actZoom.campo(41) <> "@@@@@" Then
                        TextBox1_41.Text = actZoom.campo(41)
                    End If
                    If actZoom.campo(42) <> "@@@@@" Then
                        TextBox1_42.Text = actZoom.campo(42)
                    End If
                    If actZoom.campo(43) <> "@@@@@" Then
                        TextBox1_43.Text = actZoom.campo(43)
                    End If
                    If actZoom.campo(44) <> "@@@@@" Then
                        TextBox1_44.Text = actZoom.campo(44)
                    End If
                    If actZoom.campo(45) <> "@@@@@" Then
                        TextBox1_45.Text = actZoom.campo(45)
                    End If
                    ' Index 46 is not read in this tab.
                    If actZoom.campo(47) <> "@@@@@" Then
                        ' With 47 entries the test on campo(47) throws after TextBox1_45 is set,
                        ' because index 46 is skipped. A short campo fails at the first read index
                        ' that is missing, never at a skipped one.
                        TextBox1_47.Text = actZoom.campo(47)
                    End If
                    If actZoom.campo(48) <> "@@@@@" Then
                        TextBox1_48.Text = actZoom.campo(48)
                    End If
                    If actZoom.campo(49) <> "@@@@@" Then
                        TextBox1_49.Text = actZoom.campo(49)
                    End If
                    If actZoom.campo(50) <> "@@@@@" Then
                        TextBox1_50.Text = actZoom.campo(50)
                    End If
                    If actZoom.campo(51) <> "@@@@@" Then
                        TextBox1_51.Text = actZoom.campo(51)
                    End If
                    If actZoom.campo(52) <> "@@@@@" Then
                        TextBox1_52.Text = actZoom.campo(52)
                    End If
                    If actZoom.campo(53) <> "@@@@@" Then
                        TextBox1_53.Text = actZoom.campo(53)
                    End If
                    ' There is no early exit between reads. On success tab 1 visits 67 entries in
                    ' one pass, 6 for check boxes and 61 for text fields.
                    If actZoom.campo(54) <> "@@@@@" Then
                        TextBox1_54.Text = actZoom.campo(54)
                    End If
                    If actZoom.campo(55) <> "@@@@@" Then
                        TextBox1_55.Text = actZoom.campo(55)
                    End If
                    If actZoom.campo(56) <> "@@@@@" Then
                        TextBox1_56.Text = actZoom.campo(56)
                    End If
                    If actZoom.campo(57) <> "@@@@@" Then
                        TextBox1_57.Text = actZoom.campo(57)
                    End If
                    ' Index 58 is not read in this tab.
                    If actZoom.campo(59) <> "@@@@@" Then
                        ' Entries at the skipped indices 34, 46, 58, 65 and 66 can hold anything,
                        ' even Nothing, because this tab never reads them. Changing them has no
                        ' effect on what tab 1 shows.
                        TextBox1_59.Text = actZoom.campo(59)
                    End If
                    If actZoom.campo(60) <> "@@@@@" Then
                        TextBox1_60.Text = actZoom.campo(60)
                    End If
                    If actZoom.campo(61) <> "@@@@@" Then
                        TextBox1_61.Text = actZoom.campo(61)
                    End If
                    If actZoom.campo(62) <> "@@@@@" Then
                        TextBox1_62.Text = actZoom.campo(62)
                    End If
                    If actZoom.campo(63) <> "@@@@@" Then
                        TextBox1_63.Text = actZoom.campo(63)
                    End If
                    If actZoom.campo(64) <> "@@@@@" Then
                        TextBox1_64.Text = actZoom.campo(64)
                    End If
                    ' Indices 65 and 66 are not read in this tab. Index 71 below is the highest
                    ' read, which sets the 72-entry minimum.
                    If actZoom.campo(67) <> "@@@@@" Then
                        ' If a caller fills all 72 entries with "@@@@@", every text field of tab 1
                        ' keeps its text, while all six check boxes are unticked.
                        TextBox1_67.Text = actZoom.campo(67)
                    End If
                    If actZoom.campo(68) <> "@@@@@" Then
                        TextBox1_68.Text = actZoom.campo(68)
                    End If
                    If actZoom.campo(69) <> "@@@@@" Then
                        TextBox1_69.Text = actZoom.campo(69)
                    End If
                    If actZoom.campo(70) <> "@@@@@" Then
                        TextBox1_70.Text = actZoom.campo(70)
                    End If
                    If actZoom.campo(71) <> "@@@@@" Then
                        ' After this line control leaves the Select Case, so a tipoZoom of 1 never
                        ' touches the controls of tabs 2, 3 and 4. They keep whatever an earlier
                        ' call put in them.
                        TextBox1_71.Text = actZoom.campo(71)
                    End If
                ' Tab 2 reads up to campo(40), so campo needs at least 41 entries. A ticked box
                ' only needs "S", and every other value clears it, as in tab 1.
                Case 2
                    '*** TAB2
                    CheckBox2_0.Checked = actZoom.campo(0) = "S"
                    ' Tab 2 starts with two check boxes, so campo(0) and campo(1) are judged only
                    ' by equality with "S". An entry such as "SI" does not equal "S" and leaves
                    ' the box unticked.
                    CheckBox2_1.Checked = actZoom.campo(1) = "S"
                    If actZoom.campo(2) <> "@@@@@" Then
                        TextBox2_2.Text = actZoom.campo(2)
                    End If
                    CheckBox2_3.Checked = actZoom.campo(3) = "S"
                    CheckBox2_4.Checked = actZoom.campo(4) = "S"
                    If actZoom.campo(5) <> "@@@@@" Then
                        TextBox2_5.Text = actZoom.campo(5)
                    End If
                    ' Indices 6 to 9 are four check boxes in a row. A campo with only 8 entries
                    ' sets CheckBox2_6 and CheckBox2_7, then fails on campo(8), leaving
                    ' CheckBox2_8 and every later control unchanged.
                    CheckBox2_6.Checked = actZoom.campo(6) = "S"
                    CheckBox2_7.Checked = actZoom.campo(7) = "S"
                    CheckBox2_8.Checked = actZoom.campo(8) = "S"
                    CheckBox2_9.Checked = actZoom.campo(9) = "S"
                    If actZoom.campo(10) <> "@@@@@" Then
                        TextBox2_10.Text = actZoom.campo(10)
                    End If
                    ' Three more check boxes, at 11, 12 and 13, sit between text fields at 10 and
                    ' 14. A value placed in the wrong slot is not detected: a text entry at
                    ' campo(12) simply leaves CheckBox2_12 unticked.
                    CheckBox2_11.Checked = actZoom.campo(11) = "S"
                    CheckBox2_12.Checked = actZoom.campo(12) = "S"
                    CheckBox2_13.Checked = actZoom.campo(13) = "S"
                    If actZoom.campo(14) <> "@@@@@" Then
                        TextBox2_14.Text = actZoom.campo(14)
                    End If
                    If actZoom.campo(15) <> "@@@@@" Then
                        TextBox2_15.Text = actZoom.campo(15)
                    End If
                    ' CheckBox2_16 is the last check box in tab 2, which has twelve of them, at 0,
                    ' 1, 3, 4, 6 to 9, 11 to 13 and 16. From campo(17) on, every entry read goes
                    ' to a text field.
                    CheckBox2_16.Checked = actZoom.campo(16) = "S"
                    If actZoom.campo(17) <> "@@@@@" Then
                        TextBox2_17.Text = actZoom.campo(17)
                    End If
                    If actZoom.campo(18) <> "@@@@@" Then
                        TextBox2_18.Text = actZoom.campo(18)
                    End If
                    ' Index 19 is not read in this tab, so the sequence jumps from 18 to 20.
                    If actZoom.campo(20) <> "@@@@@" Then
                        ' Worked case: a campo of 30 entries fills tab 2 through TextBox2_29, then
                        ' the test on campo(30) throws, so TextBox2_30 to TextBox2_40 keep their
                        ' old text. Because index 19 is skipped, a campo of 20 entries fails on
                        ' campo(20), not on campo(19).
                        TextBox2_20.Text = actZoom.campo(20)
                    End If
                    If actZoom.campo(21) <> "@@@@@" Then
                        TextBox2_21.Text = actZoom.campo(21)
                    End If
                    If actZoom.campo(22) <> "@@@@@" Then
                        TextBox2_22.Text = actZoom.campo(22)
                    End If
                    If actZoom.campo(23) <> "@@@@@" Then
                        TextBox2_23.Text = actZoom.campo(23)
                    End If
                    If actZoom.campo(24) <> "@@@@@" Then
                        TextBox2_24.Text = actZoom.campo(24)
                    End If
                    If actZoom.campo(25) <> "@@@@@" Then
                        TextBox2_25.Text = actZoom.campo(25)
                    End If
                    If actZoom.campo(26) <> "@@@@@" Then
                        TextBox2_26.Text = actZoom.campo(26)
                    End If
                    If actZoom.campo(27) <> "@@@@@" Then
                        TextBox2_27.Text = actZoom.campo(27)
                    End If
                    If actZoom.campo(28) <> "@@@@@" Then
                        TextBox2_28.Text = actZoom.campo(28)
                    End If
                    If actZoom.campo(29) <> "@@@@@" Then
                        TextBox2_29.Text = actZoom.campo(29)
                    End If
                    If actZoom.campo(30) <> "@@@@@" Then
                        TextBox2_30.Text = actZoom.campo(30)
                    End If
                    If actZoom.campo(31) <> "@@@@@" Then
                        TextBox2_31.Text = actZoom.campo(31)
                    End If
                    If actZoom.campo(32) <> "@@@@@" Then
                        TextBox2_32.Text = actZoom.campo(32)
                    End If
                    If actZoom.campo(33) <> "@@@@@" Then
                        TextBox2_33.Text = actZoom.campo(33)
                    End If
                    If actZoom.campo(34) <> "@@@@@" Then
                        TextBox2_34.Text = actZoom.campo(34)
                    End If
                    If actZoom.campo(35) <> "@@@@@" Then
                        TextBox2_35.Text = actZoom.campo(35)
                    End If
                    If actZoom.campo(36) <> "@@@@@" Then
                        TextBox2_36.Text = actZoom.campo(36)
                    End If
                    If actZoom.campo(37) <> "@@@@@" Then
                        TextBox2_37.Text = actZoom.campo(37)
                    End If
                    If actZoom.campo(38) <> "@@@@@" Then
                        TextBox2_38.Text = actZoom.campo(38)
                    End If
                    If actZoom.campo(39) <> "@@@@@" Then
                        TextBox2_39.Text = actZoom.campo(39)
                    End If
                    If actZoom.campo(40) <> "@@@@@" Then
                        ' TextBox2_40 is the last control of tab 2, which reads 40 entries in all:
                        ' 12 for check boxes and 28 for text fields, with 20 to 40 as one unbroken
                        ' run.
                        TextBox2_40.Text = actZoom.campo(40)
                    End If
                ' Tab 3 fills text fields first and only at irregular indices. Entries such as 1,
                ' 4, 6, 9 and 11 are never read. Check boxes follow at 81 to 87, so campo needs at
                ' least 88 entries.
                Case 3
                    '*** TAB3
                    If actZoom.campo(0) <> "@@@@@" Then
                        ' Unlike tabs 1 and 2, index 0 here feeds a text field, so an "S" meant
                        ' for a check box shows as text. The same campo index means different
                        ' controls in different tabs, so tipoZoom must match the layout the caller
                        ' used to fill campo.
                        TextBox3_0.Text = actZoom.campo(0)
                    End If
                    If actZoom.campo(2) <> "@@@@@" Then
                        TextBox3_2.Text = actZoom.campo(2)
                    End If
                    If actZoom.campo(3) <> "@@@@@" Then
                        TextBox3_3.Text = actZoom.campo(3)
                    End If
                    ' Besides the indices named above, tab 3 also never reads 14, 16, 19, 21, 24,
                    ' 27, 32, 37, 42, 47, 51, 54, 56, 59, 61, 64, 66, 69, 71 or 74, which makes
                    ' twenty-five skipped indices below 81.
                    If actZoom.campo(5) <> "@@@@@" Then
                        TextBox3_5.Text = actZoom.campo(5)
                    End If
                    If actZoom.campo(7) <> "@@@@@" Then
                        TextBox3_7.Text = actZoom.campo(7)
                    End If
                    If actZoom.campo(8) <> "@@@@@" Then
                        TextBox3_8.Text = actZoom.campo(8)
                    End If
                    If actZoom.campo(10) <> "@@@@@" Then
                        TextBox3_10.Text = actZoom.campo(10)
                    End If
                    If actZoom.campo(12) <> "@@@@@" Then
                        TextBox3_12.Text = actZoom.campo(12)
                    End If
                    If actZoom.campo(13) <> "@@@@@" Then
                        TextBox3_13.Text = actZoom.campo(13)
                    End If
                    If actZoom.campo(15) <> "@@@@@" Then
                        TextBox3_15.Text = actZoom.campo(15)
                    End If
                    If actZoom.campo(17) <> "@@@@@" Then
                        TextBox3_17.Text = actZoom.campo(17)
                    End If
                    If actZoom.campo(18) <> "@@@@@" Then
                        TextBox3_18.Text = actZoom.campo(18)
                    End If
                    ' A short campo fails only at a read index. With 20 entries, TextBox3_18 is
                    ' the last field set and the test on campo(20) throws, because 19 is never
                    ' read.
                    If actZoom.campo(20) <> "@@@@@" Then
                        TextBox3_20.Text = actZoom.campo(20)
                    End If
                    If actZoom.campo(22) <> "@@@@@" Then
                        TextBox3_22.Text = actZoom.campo(22)
                    End If
                    If actZoom.campo(23) <> "@@@@@" Then
                        TextBox3_23.Text = actZoom.campo(23)
                    End If
                    If actZoom.campo(25) <> "@@@@@" Then
                        TextBox3_25.Text = actZoom.campo(25)
                    End If
                    If actZoom.campo(26) <> "@@@@@" Then
                        TextBox3_26.Text = actZoom.campo(26)
                    End If
                    If actZoom.campo(28) <> "@@@@@" Then
                        TextBox3_28.Text = actZoom.campo(28)
                    End If
                    If actZoom.campo(29) <> "@@@@@" Then
                        TextBox3_29.Text = actZoom.campo(29)
                    End If
                    If actZoom.campo(30) <> "@@@@@" Then
                        TextBox3_30.Text = actZoom.campo(30)
                    End If
                    If actZoom.campo(31) <> "@@@@@" Then
                        TextBox3_31.Text = actZoom.campo(31)
                    End If
                    If actZoom.campo(33) <> "@@@@@" Then
                        TextBox3_33.Text = actZoom.campo(33)
                    End If
                    If actZoom.campo(34) <> "@@@@@" Then
                        TextBox3_34.Text = actZoom.campo(34)
                    End If
                    If actZoom.campo(35) <> "@@@@@" Then
                        ' Indices 33 to 36 form one of the few unbroken runs in this tab, along
                        ' with 28 to 31, 38 to 41, 43 to 46, 48 to 50 and 75 to 80.
                        TextBox3_35.Text = actZoom.campo(35)
                    End If
                    If actZoom.campo(36) <> "@@@@@" Then
                        TextBox3_36.Text = actZoom.campo(36)
                    End If
                    If actZoom.campo(38) <> "@@@@@" Then
                        TextBox3_38.Text = actZoom.campo(38)
                    End If
                    If actZoom.campo(39) <> "@@@@@" Then
                        TextBox3_39.Text = actZoom.campo(39)
                    End If
                    If actZoom.campo(40) <> "@@@@@" Then
                        TextBox3_40.Text = actZoom.campo(40)
                    End If
                    If actZoom.campo(41) <> "@@@@@" Then
                        TextBox3_41.Text = actZoom.campo(41)
                    End If
                    If actZoom.campo(43) <> "@@@@@" Then
                        TextBox3_43.Text = actZoom.campo(43)
                    End If
                    If actZoom.campo(44) <> "@@@@@" Then
                        TextBox3_44.Text = actZoom.campo(44)
                    End If
                    If actZoom.campo(45) <> "@@@@@" Then
                        TextBox3_45.Text = actZoom.campo(45)
                    End If
                    If actZoom.campo(46) <> "@@@@@" Then
                        TextBox3_46.Text = actZoom.campo(46)
                    End If
                    If actZoom.campo(48) <> "@@@@@" Then
                        TextBox3_48.Text = actZoom.campo(48)
                    End If
                    If actZoom.campo(49) <> "@@@@@" Then
                        TextBox3_49.Text = actZoom.campo(49)
                    End If
                    If actZoom.campo(50) <> "@@@@@" Then
                        TextBox3_50.Text = actZoom.campo(50)
                    End If
                    If actZoom.campo(52) <> "@@@@@" Then
                        TextBox3_52.Text = actZoom.campo(52)
                    End If
                    If actZoom.campo(53) <> "@@@@@" Then
                        TextBox3_53.Text = actZoom.campo(53)
                    End If
                    If actZoom.campo(55) <> "@@@@@" Then
                        TextBox3_55.Text = actZoom.campo(55)
                    End If
                    If actZoom.campo(57) <> "@@@@@" Then
                        TextBox3_57.Text = actZoom.campo(57)
                    End If
                    If actZoom.campo(58) <> "@@@@@" Then
                        TextBox3_58.Text = actZoom.campo(58)
                    End If
                    If actZoom.campo(60) <> "@@@@@" Then
                        TextBox3_60.Text = actZoom.campo(60)
                    End If
                    If actZoom.campo(62) <> "@@@@@" Then
                        TextBox3_62.Text = actZoom.campo(62)
                    End If
                    If actZoom.campo(63) <> "@@@@@" Then
                        TextBox3_63.Text = actZoom.campo(63)
                    End If
                    If actZoom.campo(65) <> "@@@@@" Then
                        TextBox3_65.Text = actZoom.campo(65)
                    End If
                    If actZoom.campo(67) <> "@@@@@" Then
                        TextBox3_67.Text = actZoom.campo(67)
                    End If
                    If actZoom.campo(68) <> "@@@@@" Then
                        TextBox3_68.Text = actZoom.campo(68)
                    End If
                    If actZoom.campo(70) <> "@@@@@" Then
                        TextBox3_70.Text = actZoom.campo(70)
                    End If
                    ' Index 71 is skipped here, though tab 1 reads it as its highest entry. A
                    ' campo sized for tab 1, with 72 entries, runs out at this point: the test on
                    ' campo(72) throws and the fields from TextBox3_72 onward keep their text.
                    If actZoom.campo(72) <> "@@@@@" Then
                        TextBox3_72.Text = actZoom.campo(72)
                    End If
                    If actZoom.campo(73) <> "@@@@@" Then
                        TextBox3_73.Text = actZoom.campo(73)
                    End If
                    If actZoom.campo(75) <> "@@@@@" Then
                        TextBox3_75.Text = actZoom.campo(75)
                    End If
                    If actZoom.campo(76) <> "@@@@@" Then
                        TextBox3_76.Text = actZoom.campo(76)
                    End If
                    If actZoom.campo(77) <> "@@@@@" Then
                        TextBox3_77.Text = actZoom.campo(77)
                    End If
                    If actZoom.campo(78) <> "@@@@@" Then
                        TextBox3_78.Text = actZoom.campo(78)
                    End If
                    If actZoom.campo(79) <> "@@@@@" Then
                        TextBox3_79.Text = actZoom.campo(79)
                    End If
                    If actZoom.campo(80) <> "@@@@@" Then
                        ' TextBox3_80 is the last of the 56 text fields in tab 3, so the text
                        ' fields need only 81 entries. The seven extra entries are read only by
                        ' the check boxes that follow.
                        TextBox3_80.Text = actZoom.campo(80)
                    End If
                    ' These check boxes are set after every text field in this tab. If campo holds
                    ' 82 entries, all text fields and CheckBox3_81 are set, then campo(82) throws.
                    ' CheckBox3_82 through CheckBox3_87 then keep their earlier state and the
                    ' error is reported.
                    CheckBox3_81.Checked = actZoom.campo(81) = "S"
                    ' Each check box is set in its own statement in index order, so any
                    ' CheckedChanged handler for CheckBox3_81 runs before CheckBox3_82 is
                    ' assigned.
                    CheckBox3_82.Checked = actZoom.campo(82) = "S"
                    CheckBox3_83.Checked = actZoom.campo(83) = "S"
                    CheckBox3_84.Checked = actZoom.campo(84) = "S"
                    ' With a campo of exactly 88 entries all seven boxes are set. An "@@@@@" at
                    ' any index from 81 to 87 unticks that box, because only "S" ticks.
                    CheckBox3_85.Checked = actZoom.campo(85) = "S"
                    CheckBox3_86.Checked = actZoom.campo(86) = "S"
                    ' campo(87) is the highest index read by any of the four tabs, since tab 1
                    ' stops at 71, tab 2 at 40 and tab 4 at 25. A campo of 88 entries is therefore
                    ' long enough for every tab.
                    CheckBox3_87.Checked = actZoom.campo(87) = "S"
                ' Tab 4 reads campo(0) through campo(25) with no gaps, so campo needs at least 26
                ' entries. This tab has only text fields, so no entry here can clear a tick.
                Case 4
                    '*TAB4
                    If actZoom.campo(0) <> "@@@@@" Then
                        ' Worked case: campo(0) = "" empties TextBox4_0, "@@@@@" keeps its current
                        ' text, and "12" replaces it with 12. Every entry of tab 4 follows this
                        ' same rule.
                        TextBox4_0.Text = actZoom.campo(0)
                    End If
                    If actZoom.campo(1) <> "@@@@@" Then
                        TextBox4_1.Text = actZoom.campo(1)
                    End If
                    If actZoom.campo(2) <> "@@@@@" Then
                        TextBox4_2.Text = actZoom.campo(2)
                    End If
                    If actZoom.campo(3) <> "@@@@@" Then
                        TextBox4_3.Text = actZoom.campo(3)
                    End If
                    If actZoom.campo(4) <> "@@@@@" Then
                        ' Worked case: a campo of 5 entries fills TextBox4_0 to TextBox4_4 and
                        ' then throws on campo(5), leaving TextBox4_5 to TextBox4_25 as they were.
                        TextBox4_4.Text = actZoom.campo(4)
                    End If
                    If actZoom.campo(5) <> "@@@@@" Then
                        TextBox4_5.Text = actZoom.campo(5)
                    End If
                    If actZoom.campo(6) <> "@@@@@" Then
                        TextBox4_6.Text = actZoom.campo(6)
                    End If
                    If actZoom.campo(7) <> "@@@@@" Then
                        TextBox4_7.Text = actZoom.campo(7)
                    End If
                    If actZoom.campo(8) <> "@@@@@" Then
                        TextBox4_8.Text = actZoom.campo(8)
                    End If
                    If actZoom.campo(9) <> "@@@@@" Then
                        TextBox4_9.Text = actZoom.campo(9)
                    End If
                    If actZoom.campo(10) <> "@@@@@" Then
                        TextBox4_10.Text = actZoom.campo(10)
                    End If
                    If actZoom.campo(11) <> "@@@@@" Then
                        TextBox4_11.Text = actZoom.campo(11)
                    End If
                    If actZoom.campo(12) <> "@@@@@" Then
                        TextBox4_12.Text = actZoom.campo(12)
                    End If
                    If actZoom.campo(13) <> "@@@@@" Then
                        TextBox4_13.Text = actZoom.campo(13)
                    End If
                    If actZoom.campo(14) <> "@@@@@" Then
                        TextBox4_14.Text = actZoom.campo(14)
                    End If
                    If actZoom.campo(15) <> "@@@@@" Then
                        ' Tab 4 reads every index in order. When a short campo is what fails, the
                        ' number of fields filled equals the length of campo, so 10 entries fill
                        ' exactly TextBox4_0 to TextBox4_9.
                        TextBox4_15.Text = actZoom.campo(15)
                    End If
                    If actZoom.campo(16) <> "@@@@@" Then
                        TextBox4_16.Text = actZoom.campo(16)
                    End If
                    If actZoom.campo(17) <> "@@@@@" Then
                        TextBox4_17.Text = actZoom.campo(17)
                    End If
                    If actZoom.campo(18) <> "@@@@@" Then
                        TextBox4_18.Text = actZoom.campo(18)
                    End If
                    If actZoom.campo(19) <> "@@@@@" Then
                        TextBox4_19.Text = actZoom.campo(19)
                    End If
                    If actZoom.campo(20) <> "@@@@@" Then
                        TextBox4_20.Text = actZoom.campo(20)
                    End If
                    If actZoom.campo(21) <> "@@@@@" Then
                        TextBox4_21.Text = actZoom.campo(21)
                    End If
                    If actZoom.campo(22) <> "@@@@@" Then
                        TextBox4_22.Text = actZoom.campo(22)
                    End If
                    If actZoom.campo(23) <> "@@@@@" Then
                        TextBox4_23.Text = actZoom.campo(23)
                    End If
                    If actZoom.campo(24) <> "@@@@@" Then
                        TextBox4_24.Text = actZoom.campo(24)
                    End If
                    If actZoom.campo(25) <> "@@@@@" Then
                        ' This is the last statement in the Select Case. After it control leaves
                        ' the Try normally, so the Catch runs only when an earlier read,
                        ' comparison or assignment threw.
                        TextBox4_25.Text = actZoom.campo(25)
                    End If
            End Select
        Catch ex As Exception
            ' The exception is reported and not rethrown. The caller carries on as if loading had
            ' finished, even when the tab was only partly filled.
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

End Class
