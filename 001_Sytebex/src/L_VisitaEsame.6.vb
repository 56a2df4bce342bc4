#Region " Imports "

Imports Microsoft.VisualBasic
Imports System
Imports System.Drawing
Imports System.Windows.Forms

#End Region

Partial Public Class L_VisitaEsame
    Inherits System.Windows.Forms.Form

#Region "  Metodi  "

    ''' <summary>
    ''' Fills the form from actEsame, which must be set before this runs; with no record, the first
    ''' member read throws and ends in the Catch with nothing loaded. Fields are written in place
    ''' and never cleared first, so text boxes skipped by the placeholder test keep whatever they
    ''' showed before.
    ''' </summary>
    Private Sub Carica()
        ' Every step from the label lookup to the status list sits in this one Try, so the first
        ' exception anywhere abandons all later lines at once. There is no recovery per field: a
        ' bad slot near the start of a layout leaves every box after it, and the status list,
        ' untouched.
        Try
            ' Any tipo other than "E", including an empty one, gets the questionnaire label.
            If actEsame.tipo = "E" Then
                ' The label is written before the exam code is looked at, so it already reflects
                ' the new record even when a later slot read throws and leaves the fields half
                ' filled.
                LabelEQ.Text = FunzioniLoc.systemDB.VociLingua(9999, "Esame")
            Else
                ' Both branches write LabelEQ, so the label never keeps text from a record loaded
                ' earlier. This differs from the text boxes, which keep their old text when they
                ' are skipped by the placeholder test.
                LabelEQ.Text = FunzioniLoc.systemDB.VociLingua(4567, "Questionario")
            End If
            ' Any statoComp other than "S" leaves the box unchecked.
            CheckBoxCompatibile.Checked = (actEsame.statoComp = "S")
            ' A code with no matching Case fills no exam field and raises no error. Only the
            ' label, the compatibility box and the status list are then set.
            Select Case actEsame.codEsame
                ' Each exam code has a fixed slot layout in campo: its text fields come first from
                ' slot 0 and its check boxes follow straight after. CheckBoxN_k therefore reads
                ' slot (number of text fields + k). Here 6 text fields take slots 0 to 5 and
                ' CheckBox1_0 reads slot 6. The record must hold at least 12 slots, or the read
                ' throws and the rest of the form, status list included, is skipped.
                Case 1
                    ' A text box is assigned only when its slot holds something other than the
                    ' "@@@@@" placeholder. A placeholder leaves the box with its current text
                    ' rather than clearing it, so loading a second record into the same form can
                    ' leave earlier text in such boxes.
                    If actEsame.campo(0) <> "@@@@@" Then TextBox1_0.Text = actEsame.campo(0)
                    ' Each slot is read twice, once for the test and once for the assignment. In
                    ' Visual Basic a Nothing string compares equal to an empty string, so a
                    ' Nothing slot passes the test and the box ends up empty. Only the exact text
                    ' "@@@@@" keeps the old text.
                    If actEsame.campo(1) <> "@@@@@" Then TextBox1_1.Text = actEsame.campo(1)
                    If actEsame.campo(2) <> "@@@@@" Then TextBox1_2.Text = actEsame.campo(2)
                    If actEsame.campo(3) <> "@@@@@" Then TextBox1_3.Text = actEsame.campo(3)
                    If actEsame.campo(4) <> "@@@@@" Then TextBox1_4.Text = actEsame.campo(4)
                    ' TextBox1_5 reads slot 5, the last text slot for code 1. Because check boxes
                    ' start straight after the text slots, adding a text field to this layout
                    ' would shift every check box slot after it by one, and records stored in the
                    ' old layout would no longer line up.
                    If actEsame.campo(5) <> "@@@@@" Then TextBox1_5.Text = actEsame.campo(5)
                    ' Check boxes have no placeholder test. Every value other than "S", the
                    ' placeholder included, unchecks the box.
                    CheckBox1_0.Checked = (actEsame.campo(6) = "S")
                    ' CheckBox1_1 reads slot 7, which is 6 + 1. A record of exactly 7 slots sets
                    ' CheckBox1_0 and then throws here, leaving CheckBox1_1 to CheckBox1_5 and the
                    ' status list as they were.
                    CheckBox1_1.Checked = (actEsame.campo(7) = "S")
                    CheckBox1_2.Checked = (actEsame.campo(8) = "S")
                    CheckBox1_3.Checked = (actEsame.campo(9) = "S")
                    CheckBox1_4.Checked = (actEsame.campo(10) = "S")
                    CheckBox1_5.Checked = (actEsame.campo(11) = "S")
                ' Code 2 has 7 text fields in slots 0 to 6 and 12 check boxes in slots 7 to 18, so
                ' 19 slots are needed.
                Case 2
                    ' Slot numbers are counted within each record, not shared across exam codes.
                    ' Slot 0 of a code 2 record goes to TextBox2_0 and never to TextBox1_0.
                    If actEsame.campo(0) <> "@@@@@" Then TextBox2_0.Text = actEsame.campo(0)
                    If actEsame.campo(1) <> "@@@@@" Then TextBox2_1.Text = actEsame.campo(1)
                    If actEsame.campo(2) <> "@@@@@" Then TextBox2_2.Text = actEsame.campo(2)
                    If actEsame.campo(3) <> "@@@@@" Then TextBox2_3.Text = actEsame.campo(3)
                    If actEsame.campo(4) <> "@@@@@" Then TextBox2_4.Text = actEsame.campo(4)
                    If actEsame.campo(5) <> "@@@@@" Then TextBox2_5.Text = actEsame.campo(5)
                    ' TextBox2_6 takes slot 6, which in a code 1 layout holds a check box value.
                    ' The meaning of a slot depends entirely on codEsame, and nothing here checks
                    ' that the record really has the shape of the code it carries.
                    If actEsame.campo(6) <> "@@@@@" Then TextBox2_6.Text = actEsame.campo(6)
                    ' CheckBox2_k reads slot 7 + k; CheckBox2_11 reads slot 18.
                    CheckBox2_0.Checked = (actEsame.campo(7) = "S")
                    ' CheckBox2_1 reads slot 8, that is 7 + 1, with the seven text fields counted
                    ' first.
                    CheckBox2_1.Checked = (actEsame.campo(8) = "S")
                    CheckBox2_2.Checked = (actEsame.campo(9) = "S")
                    CheckBox2_3.Checked = (actEsame.campo(10) = "S")
                    CheckBox2_4.Checked = (actEsame.campo(11) = "S")
                    CheckBox2_5.Checked = (actEsame.campo(12) = "S")
                    ' Halfway through the code 2 check boxes, CheckBox2_6 reads slot 13, which is
                    ' 7 + 6.
                    CheckBox2_6.Checked = (actEsame.campo(13) = "S")
                    CheckBox2_7.Checked = (actEsame.campo(14) = "S")
                    CheckBox2_8.Checked = (actEsame.campo(15) = "S")
                    CheckBox2_9.Checked = (actEsame.campo(16) = "S")
                    CheckBox2_10.Checked = (actEsame.campo(17) = "S")
                    CheckBox2_11.Checked = (actEsame.campo(18) = "S")
                ' An empty Case does nothing and does not fall through. Code 3 fills no field and
                ' never runs the code 4 lines; the same holds for code 5.
                Case 3
                Case 4
                    ' Code 4 has 7 text fields in slots 0 to 6 and 9 check boxes in slots 7 to 15,
                    ' so 16 slots are needed.
                    If actEsame.campo(0) <> "@@@@@" Then TextBox4_0.Text = actEsame.campo(0)
                    ' Code 4 starts like code 2, with seven text fields in slots 0 to 6. Because
                    ' it has only nine check boxes, its last slot is 15 rather than 18.
                    If actEsame.campo(1) <> "@@@@@" Then TextBox4_1.Text = actEsame.campo(1)
                    If actEsame.campo(2) <> "@@@@@" Then TextBox4_2.Text = actEsame.campo(2)
                    If actEsame.campo(3) <> "@@@@@" Then TextBox4_3.Text = actEsame.campo(3)
                    If actEsame.campo(4) <> "@@@@@" Then TextBox4_4.Text = actEsame.campo(4)
                    If actEsame.campo(5) <> "@@@@@" Then TextBox4_5.Text = actEsame.campo(5)
                    If actEsame.campo(6) <> "@@@@@" Then TextBox4_6.Text = actEsame.campo(6)
                    ' CheckBox4_k reads slot 7 + k, from CheckBox4_0 at slot 7 up to CheckBox4_8
                    ' at slot 15. A 15-slot record therefore sets every box except CheckBox4_8 and
                    ' then throws.
                    CheckBox4_0.Checked = (actEsame.campo(7) = "S")
                    CheckBox4_1.Checked = (actEsame.campo(8) = "S")
                    CheckBox4_2.Checked = (actEsame.campo(9) = "S")
                    CheckBox4_3.Checked = (actEsame.campo(10) = "S")
                    CheckBox4_4.Checked = (actEsame.campo(11) = "S")
                    CheckBox4_5.Checked = (actEsame.campo(12) = "S")
                    CheckBox4_6.Checked = (actEsame.campo(13) = "S")
                    CheckBox4_7.Checked = (actEsame.campo(14) = "S")
                    CheckBox4_8.Checked = (actEsame.campo(15) = "S")
                Case 5
                Case 6
                    ' Codes 6, 7, 8, 13, 14, 16 and 17 have text fields only. Code 6 reads slots 0
                    ' to 9 and needs 10 slots.
                    If actEsame.campo(0) <> "@@@@@" Then TextBox6_0.Text = actEsame.campo(0)
                    ' Code 6 has no check boxes, so every slot it reads goes through the
                    ' placeholder test. A code 6 record whose ten slots all hold "@@@@@" changes
                    ' none of its boxes.
                    If actEsame.campo(1) <> "@@@@@" Then TextBox6_1.Text = actEsame.campo(1)
                    If actEsame.campo(2) <> "@@@@@" Then TextBox6_2.Text = actEsame.campo(2)
                    If actEsame.campo(3) <> "@@@@@" Then TextBox6_3.Text = actEsame.campo(3)
                    If actEsame.campo(4) <> "@@@@@" Then TextBox6_4.Text = actEsame.campo(4)
                    If actEsame.campo(5) <> "@@@@@" Then TextBox6_5.Text = actEsame.campo(5)
                    If actEsame.campo(6) <> "@@@@@" Then TextBox6_6.Text = actEsame.campo(6)
                    If actEsame.campo(7) <> "@@@@@" Then TextBox6_7.Text = actEsame.campo(7)
                    If actEsame.campo(8) <> "@@@@@" Then TextBox6_8.Text = actEsame.campo(8)
                    ' Slot 9 is the last one read. A 9-slot record fills TextBox6_0 to TextBox6_8
                    ' and then throws here.
                    If actEsame.campo(9) <> "@@@@@" Then TextBox6_9.Text = actEsame.campo(9)
                ' Code 7 reads seven text slots, 0 to 6. No slot after 6 is looked at, so any
                ' extra slots in the record are ignored rather than treated as an error.
                Case 7
                    If actEsame.campo(0) <> "@@@@@" Then TextBox7_0.Text = actEsame.campo(0)
                    If actEsame.campo(1) <> "@@@@@" Then TextBox7_1.Text = actEsame.campo(1)
                    If actEsame.campo(2) <> "@@@@@" Then TextBox7_2.Text = actEsame.campo(2)
                    If actEsame.campo(3) <> "@@@@@" Then TextBox7_3.Text = actEsame.campo(3)
                    If actEsame.campo(4) <> "@@@@@" Then TextBox7_4.Text = actEsame.campo(4)
                    If actEsame.campo(5) <> "@@@@@" Then TextBox7_5.Text = actEsame.campo(5)
                    If actEsame.campo(6) <> "@@@@@" Then TextBox7_6.Text = actEsame.campo(6)
                ' Code 8 reads only slots 0 to 5, six slots in all, each through the placeholder
                ' test.
                Case 8
                    If actEsame.campo(0) <> "@@@@@" Then TextBox8_0.Text = actEsame.campo(0)
                    If actEsame.campo(1) <> "@@@@@" Then TextBox8_1.Text = actEsame.campo(1)
                    If actEsame.campo(2) <> "@@@@@" Then TextBox8_2.Text = actEsame.campo(2)
                    If actEsame.campo(3) <> "@@@@@" Then TextBox8_3.Text = actEsame.campo(3)
                    If actEsame.campo(4) <> "@@@@@" Then TextBox8_4.Text = actEsame.campo(4)
                    If actEsame.campo(5) <> "@@@@@" Then TextBox8_5.Text = actEsame.campo(5)
                Case 9
                    ' Code 9 has 7 text fields in slots 0 to 6, then CheckBox9_0 and CheckBox9_1
                    ' in slots 7 and 8, so 9 slots are needed.
                    If actEsame.campo(0) <> "@@@@@" Then TextBox9_0.Text = actEsame.campo(0)
                    If actEsame.campo(1) <> "@@@@@" Then TextBox9_1.Text = actEsame.campo(1)
                    If actEsame.campo(2) <> "@@@@@" Then TextBox9_2.Text = actEsame.campo(2)
                    If actEsame.campo(3) <> "@@@@@" Then TextBox9_3.Text = actEsame.campo(3)
                    If actEsame.campo(4) <> "@@@@@" Then TextBox9_4.Text = actEsame.campo(4)
                    If actEsame.campo(5) <> "@@@@@" Then TextBox9_5.Text = actEsame.campo(5)
                    If actEsame.campo(6) <> "@@@@@" Then TextBox9_6.Text = actEsame.campo(6)
                    CheckBox9_0.Checked = (actEsame.campo(7) = "S")
                    CheckBox9_1.Checked = (actEsame.campo(8) = "S")
                Case 10
                    ' Code 10 has 9 text fields in slots 0 to 8 and 3 check boxes in slots 9 to
                    ' 11, so 12 slots are needed.
                    If actEsame.campo(0) <> "@@@@@" Then TextBox10_0.Text = actEsame.campo(0)
                    If actEsame.campo(1) <> "@@@@@" Then TextBox10_1.Text = actEsame.campo(1)
                    If actEsame.campo(2) <> "@@@@@" Then TextBox10_2.Text = actEsame.campo(2)
                    If actEsame.campo(3) <> "@@@@@" Then TextBox10_3.Text = actEsame.campo(3)
                    If actEsame.campo(4) <> "@@@@@" Then TextBox10_4.Text = actEsame.campo(4)
                    If actEsame.campo(5) <> "@@@@@" Then TextBox10_5.Text = actEsame.campo(5)
                    If actEsame.campo(6) <> "@@@@@" Then TextBox10_6.Text = actEsame.campo(6)
                    If actEsame.campo(7) <> "@@@@@" Then TextBox10_7.Text = actEsame.campo(7)
                    If actEsame.campo(8) <> "@@@@@" Then TextBox10_8.Text = actEsame.campo(8)
                    CheckBox10_0.Checked = (actEsame.campo(9) = "S")
                    CheckBox10_1.Checked = (actEsame.campo(10) = "S")
                    CheckBox10_2.Checked = (actEsame.campo(11) = "S")
                Case 11
                    ' Code 11 has 34 text fields in slots 0 to 33 and a single check box in slot
                    ' 34, so 35 slots are needed.
                    If actEsame.campo(0) <> "@@@@@" Then TextBox11_0.Text = actEsame.campo(0)
                    ' TextBox11_k reads slot k throughout, including past the two-digit suffixes,
                    ' so TextBox11_33 reads slot 33.
                    If actEsame.campo(1) <> "@@@@@" Then TextBox11_1.Text = actEsame.campo(1)
                    If actEsame.campo(2) <> "@@@@@" Then TextBox11_2.Text = actEsame.campo(2)
                    If actEsame.campo(3) <> "@@@@@" Then TextBox11_3.Text = actEsame.campo(3)
                    If actEsame.campo(4) <> "@@@@@" Then TextBox11_4.Text = actEsame.campo(4)
                    If actEsame.campo(5) <> "@@@@@" Then TextBox11_5.Text = actEsame.campo(5)
                    If actEsame.campo(6) <> "@@@@@" Then TextBox11_6.Text = actEsame.campo(6)
                    If actEsame.campo(7) <> "@@@@@" Then TextBox11_7.Text = actEsame.campo(7)
                    If actEsame.campo(8) <> "@@@@@" Then TextBox11_8.Text = actEsame.campo(8)
                    If actEsame.campo(9) <> "@@@@@" Then TextBox11_9.Text = actEsame.campo(9)
                    If actEsame.campo(10) <> "@@@@@" Then TextBox11_10.Text = actEsame.campo(10)
                    If actEsame.campo(11) <> "@@@@@" Then TextBox11_11.Text = actEsame.campo(11)
                    If actEsame.campo(12) <> "@@@@@" Then TextBox11_12.Text = actEsame.campo(12)
                    If actEsame.campo(13) <> "@@@@@" Then TextBox11_13.Text = actEsame.campo(13)
                    If actEsame.campo(14) <> "@@@@@" Then TextBox11_14.Text = actEsame.campo(14)
                    If actEsame.campo(15) <> "@@@@@" Then TextBox11_15.Text = actEsame.campo(15)
                    If actEsame.campo(16) <> "@@@@@" Then TextBox11_16.Text = actEsame.campo(16)
                    If actEsame.campo(17) <> "@@@@@" Then TextBox11_17.Text = actEsame.campo(17)
                    If actEsame.campo(18) <> "@@@@@" Then TextBox11_18.Text = actEsame.campo(18)
                    If actEsame.campo(19) <> "@@@@@" Then TextBox11_19.Text = actEsame.campo(19)
                    If actEsame.campo(20) <> "@@@@@" Then TextBox11_20.Text = actEsame.campo(20)
                    If actEsame.campo(21) <> "@@@@@" Then TextBox11_21.Text = actEsame.campo(21)
                    If actEsame.campo(22) <> "@@@@@" Then TextBox11_22.Text = actEsame.campo(22)
                    If actEsame.campo(23) <> "@@@@@" Then TextBox11_23.Text = actEsame.campo(23)
                    If actEsame.campo(24) <> "@@@@@" Then TextBox11_24.Text = actEsame.campo(24)
                    If actEsame.campo(25) <> "@@@@@" Then TextBox11_25.Text = actEsame.campo(25)
                    If actEsame.campo(26) <> "@@@@@" Then TextBox11_26.Text = actEsame.campo(26)
                    If actEsame.campo(27) <> "@@@@@" Then TextBox11_27.Text = actEsame.campo(27)
                    If actEsame.campo(28) <> "@@@@@" Then TextBox11_28.Text = actEsame.campo(28)
                    If actEsame.campo(29) <> "@@@@@" Then TextBox11_29.Text = actEsame.campo(29)
                    If actEsame.campo(30) <> "@@@@@" Then TextBox11_30.Text = actEsame.campo(30)
                    If actEsame.campo(31) <> "@@@@@" Then TextBox11_31.Text = actEsame.campo(31)
                    If actEsame.campo(32) <> "@@@@@" Then TextBox11_32.Text = actEsame.campo(32)
                    If actEsame.campo(33) <> "@@@@@" Then TextBox11_33.Text = actEsame.campo(33)
                    ' CheckBox11_0 reads slot 34, the only check slot in code 11. Because it
                    ' follows all 34 text fields, a 34-slot record fills every text box and then
                    ' throws here, which also skips the status list.
                    CheckBox11_0.Checked = (actEsame.campo(34) = "S")
                Case 12
                    ' Code 12 has 19 text fields in slots 0 to 18 and 4 check boxes in slots 19 to
                    ' 22, so 23 slots are needed.
                    If actEsame.campo(0) <> "@@@@@" Then TextBox12_0.Text = actEsame.campo(0)
                    ' For code 12, TextBox12_k reads slot k for k up to 18. The next slot, 19,
                    ' already holds a check box value.
                    If actEsame.campo(1) <> "@@@@@" Then TextBox12_1.Text = actEsame.campo(1)
                    If actEsame.campo(2) <> "@@@@@" Then TextBox12_2.Text = actEsame.campo(2)
                    If actEsame.campo(3) <> "@@@@@" Then TextBox12_3.Text = actEsame.campo(3)
                    If actEsame.campo(4) <> "@@@@@" Then TextBox12_4.Text = actEsame.campo(4)
                    If actEsame.campo(5) <> "@@@@@" Then TextBox12_5.Text = actEsame.campo(5)
                    If actEsame.campo(6) <> "@@@@@" Then TextBox12_6.Text = actEsame.campo(6)
                    If actEsame.campo(7) <> "@@@@@" Then TextBox12_7.Text = actEsame.campo(7)
                    If actEsame.campo(8) <> "@@@@@" Then TextBox12_8.Text = actEsame.campo(8)
                    If actEsame.campo(9) <> "@@@@@" Then TextBox12_9.Text = actEsame.campo(9)
                    If actEsame.campo(10) <> "@@@@@" Then TextBox12_10.Text = actEsame.campo(10)
                    If actEsame.campo(11) <> "@@@@@" Then TextBox12_11.Text = actEsame.campo(11)
                    If actEsame.campo(12) <> "@@@@@" Then TextBox12_12.Text = actEsame.campo(12)
                    If actEsame.campo(13) <> "@@@@@" Then TextBox12_13.Text = actEsame.campo(13)
                    If actEsame.campo(14) <> "@@@@@" Then TextBox12_14.Text = actEsame.campo(14)
                    If actEsame.campo(15) <> "@@@@@" Then TextBox12_15.Text = actEsame.campo(15)
                    If actEsame.campo(16) <> "@@@@@" Then TextBox12_16.Text = actEsame.campo(16)
                    If actEsame.campo(17) <> "@@@@@" Then TextBox12_17.Text = actEsame.campo(17)
                    If actEsame.campo(18) <> "@@@@@" Then TextBox12_18.Text = actEsame.campo(18)
                    ' CheckBox12_k reads slot 19 + k, so CheckBox12_3 reads slot 22, the last slot
                    ' read for code 12.
                    CheckBox12_0.Checked = (actEsame.campo(19) = "S")
                    CheckBox12_1.Checked = (actEsame.campo(20) = "S")
                    CheckBox12_2.Checked = (actEsame.campo(21) = "S")
                    CheckBox12_3.Checked = (actEsame.campo(22) = "S")
                Case 13
                    ' Code 13 reads 11 text fields, slots 0 to 10.
                    If actEsame.campo(0) <> "@@@@@" Then TextBox13_0.Text = actEsame.campo(0)
                    ' Code 13 reads no slot after 10. A placeholder in any of slots 0 to 10 leaves
                    ' the matching TextBox13 box as it was, and no box in this layout is ever
                    ' unchecked or cleared by the placeholder.
                    If actEsame.campo(1) <> "@@@@@" Then TextBox13_1.Text = actEsame.campo(1)
                    If actEsame.campo(2) <> "@@@@@" Then TextBox13_2.Text = actEsame.campo(2)
                    If actEsame.campo(3) <> "@@@@@" Then TextBox13_3.Text = actEsame.campo(3)
                    If actEsame.campo(4) <> "@@@@@" Then TextBox13_4.Text = actEsame.campo(4)
                    If actEsame.campo(5) <> "@@@@@" Then TextBox13_5.Text = actEsame.campo(5)
                    If actEsame.campo(6) <> "@@@@@" Then TextBox13_6.Text = actEsame.campo(6)
                    If actEsame.campo(7) <> "@@@@@" Then TextBox13_7.Text = actEsame.campo(7)
                    If actEsame.campo(8) <> "@@@@@" Then TextBox13_8.Text = actEsame.campo(8)
                    If actEsame.campo(9) <> "@@@@@" Then TextBox13_9.Text = actEsame.campo(9)
                    If actEsame.campo(10) <> "@@@@@" Then TextBox13_10.Text = actEsame.campo(10)
                Case 14
                    ' Five slots, 0 to 4, make code 14 the shortest layout that fills any field. A
                    ' record holding only slot 0 sets TextBox14_0 and then throws.
                    If actEsame.campo(0) <> "@@@@@" Then TextBox14_0.Text = actEsame.campo(0)
                    If actEsame.campo(1) <> "@@@@@" Then TextBox14_1.Text = actEsame.campo(1)
                    If actEsame.campo(2) <> "@@@@@" Then TextBox14_2.Text = actEsame.campo(2)
                    If actEsame.campo(3) <> "@@@@@" Then TextBox14_3.Text = actEsame.campo(3)
                    If actEsame.campo(4) <> "@@@@@" Then TextBox14_4.Text = actEsame.campo(4)
                Case 15
                    ' Code 15 has 13 text fields in slots 0 to 12 and one check box in slot 13, so
                    ' 14 slots are needed.
                    If actEsame.campo(0) <> "@@@@@" Then TextBox15_0.Text = actEsame.campo(0)
                    If actEsame.campo(1) <> "@@@@@" Then TextBox15_1.Text = actEsame.campo(1)
                    If actEsame.campo(2) <> "@@@@@" Then TextBox15_2.Text = actEsame.campo(2)
                    If actEsame.campo(3) <> "@@@@@" Then TextBox15_3.Text = actEsame.campo(3)
                    If actEsame.campo(4) <> "@@@@@" Then TextBox15_4.Text = actEsame.campo(4)
                    If actEsame.campo(5) <> "@@@@@" Then TextBox15_5.Text = actEsame.campo(5)
                    If actEsame.campo(6) <> "@@@@@" Then TextBox15_6.Text = actEsame.campo(6)
                    If actEsame.campo(7) <> "@@@@@" Then TextBox15_7.Text = actEsame.campo(7)
                    If actEsame.campo(8) <> "@@@@@" Then TextBox15_8.Text = actEsame.campo(8)
                    If actEsame.campo(9) <> "@@@@@" Then TextBox15_9.Text = actEsame.campo(9)
                    If actEsame.campo(10) <> "@@@@@" Then TextBox15_10.Text = actEsame.campo(10)
                    If actEsame.campo(11) <> "@@@@@" Then TextBox15_11.Text = actEsame.campo(11)
                    If actEsame.campo(12) <> "@@@@@" Then TextBox15_12.Text = actEsame.campo(12)
                    CheckBox15_0.Checked = (actEsame.campo(13) = "S")
                ' Codes 16 and 17 both read slots 0 to 5 into six text boxes, the same shape as
                ' code 8. Each writes to its own set of boxes.
                Case 16
                    If actEsame.campo(0) <> "@@@@@" Then TextBox16_0.Text = actEsame.campo(0)
                    If actEsame.campo(1) <> "@@@@@" Then TextBox16_1.Text = actEsame.campo(1)
                    If actEsame.campo(2) <> "@@@@@" Then TextBox16_2.Text = actEsame.campo(2)
                    If actEsame.campo(3) <> "@@@@@" Then TextBox16_3.Text = actEsame.campo(3)
                    If actEsame.campo(4) <> "@@@@@" Then TextBox16_4.Text = actEsame.campo(4)
                    If actEsame.campo(5) <> "@@@@@" Then TextBox16_5.Text = actEsame.campo(5)
                Case 17
                    ' Code 17 reads the same six slots as code 16, so a six-slot record loads
                    ' under either code without error. Nothing here checks which of the two it
                    ' belongs to.
                    If actEsame.campo(0) <> "@@@@@" Then TextBox17_0.Text = actEsame.campo(0)
                    If actEsame.campo(1) <> "@@@@@" Then TextBox17_1.Text = actEsame.campo(1)
                    If actEsame.campo(2) <> "@@@@@" Then TextBox17_2.Text = actEsame.campo(2)
                    If actEsame.campo(3) <> "@@@@@" Then TextBox17_3.Text = actEsame.campo(3)
                    If actEsame.campo(4) <> "@@@@@" Then TextBox17_4.Text = actEsame.campo(4)
                    If actEsame.campo(5) <> "@@@@@" Then TextBox17_5.Text = actEsame.campo(5)
                Case 18
                    ' Code 18 is the longest layout: 21 text fields in slots 0 to 20 and 43 check
                    ' boxes in slots 21 to 63, so the record needs 64 slots.
                    If actEsame.campo(0) <> "@@@@@" Then TextBox18_0.Text = actEsame.campo(0)
                    If actEsame.campo(1) <> "@@@@@" Then TextBox18_1.Text = actEsame.campo(1)
                    If actEsame.campo(2) <> "@@@@@" Then TextBox18_2.Text = actEsame.campo(2)
                    If actEsame.campo(3) <> "@@@@@" Then TextBox18_3.Text = actEsame.campo(3)
                    If actEsame.campo(4) <> "@@@@@" Then TextBox18_4.Text = actEsame.campo(4)
                    If actEsame.campo(5) <> "@@@@@" Then TextBox18_5.Text = actEsame.campo(5)
                    If actEsame.campo(6) <> "@@@@@" Then TextBox18_6.Text = actEsame.campo(6)
                    If actEsame.campo(7) <> "@@@@@" Then TextBox18_7.Text = actEsame.campo(7)
                    If actEsame.campo(8) <> "@@@@@" Then TextBox18_8.Text = actEsame.campo(8)
                    If actEsame.campo(9) <> "@@@@@" Then TextBox18_9.Text = actEsame.campo(9)
                    If actEsame.campo(10) <> "@@@@@" Then TextBox18_10.Text = actEsame.campo(10)
                    If actEsame.campo(11) <> "@@@@@" Then TextBox18_11.Text = actEsame.campo(11)
                    If actEsame.campo(12) <> "@@@@@" Then TextBox18_12.Text = actEsame.campo(12)
                    If actEsame.campo(13) <> "@@@@@" Then TextBox18_13.Text = actEsame.campo(13)
                    If actEsame.campo(14) <> "@@@@@" Then TextBox18_14.Text = actEsame.campo(14)
                    If actEsame.campo(15) <> "@@@@@" Then TextBox18_15.Text = actEsame.campo(15)
                    If actEsame.campo(16) <> "@@@@@" Then TextBox18_16.Text = actEsame.campo(16)
                    If actEsame.campo(17) <> "@@@@@" Then TextBox18_17.Text = actEsame.campo(17)
                    If actEsame.campo(18) <> "@@@@@" Then TextBox18_18.Text = actEsame.campo(18)
                    If actEsame.campo(19) <> "@@@@@" Then TextBox18_19.Text = actEsame.campo(19)
                    If actEsame.campo(20) <> "@@@@@" Then TextBox18_20.Text = actEsame.campo(20)
                    ' CheckBox18_k reads slot 21 + k; for example, CheckBox18_42 reads slot 63.
                    CheckBox18_0.Checked = (actEsame.campo(21) = "S")
                    ' CheckBox18_1 reads slot 22, which is 21 + 1, with the 21 text fields counted
                    ' first.
                    CheckBox18_1.Checked = (actEsame.campo(22) = "S")
                    CheckBox18_2.Checked = (actEsame.campo(23) = "S")
                    CheckBox18_3.Checked = (actEsame.campo(24) = "S")
                    CheckBox18_4.Checked = (actEsame.campo(25) = "S")
                    CheckBox18_5.Checked = (actEsame.campo(26) = "S")
                    CheckBox18_6.Checked = (actEsame.campo(27) = "S")
                    CheckBox18_7.Checked = (actEsame.campo(28) = "S")
                    CheckBox18_8.Checked = (actEsame.campo(29) = "S")
                    CheckBox18_9.Checked = (actEsame.campo(30) = "S")
                    CheckBox18_10.Checked = (actEsame.campo(31) = "S")
                    CheckBox18_11.Checked = (actEsame.campo(32) = "S")
                    CheckBox18_12.Checked = (actEsame.campo(33) = "S")
                    CheckBox18_13.Checked = (actEsame.campo(34) = "S")
                    CheckBox18_14.Checked = (actEsame.campo(35) = "S")
                    CheckBox18_15.Checked = (actEsame.campo(36) = "S")
                    CheckBox18_16.Checked = (actEsame.campo(37) = "S")
                    CheckBox18_17.Checked = (actEsame.campo(38) = "S")
                    CheckBox18_18.Checked = (actEsame.campo(39) = "S")
                    CheckBox18_19.Checked = (actEsame.campo(40) = "S")
                    CheckBox18_20.Checked = (actEsame.campo(41) = "S")
                    ' Midway through code 18, CheckBox18_21 reads slot 42, that is 21 + 21.
                    CheckBox18_21.Checked = (actEsame.campo(42) = "S")
                    CheckBox18_22.Checked = (actEsame.campo(43) = "S")
                    CheckBox18_23.Checked = (actEsame.campo(44) = "S")
                    CheckBox18_24.Checked = (actEsame.campo(45) = "S")
                    CheckBox18_25.Checked = (actEsame.campo(46) = "S")
                    CheckBox18_26.Checked = (actEsame.campo(47) = "S")
                    CheckBox18_27.Checked = (actEsame.campo(48) = "S")
                    CheckBox18_28.Checked = (actEsame.campo(49) = "S")
                    CheckBox18_29.Checked = (actEsame.campo(50) = "S")
                    CheckBox18_30.Checked = (actEsame.campo(51) = "S")
                    CheckBox18_31.Checked = (actEsame.campo(52) = "S")
                    CheckBox18_32.Checked = (actEsame.campo(53) = "S")
                    CheckBox18_33.Checked = (actEsame.campo(54) = "S")
                    CheckBox18_34.Checked = (actEsame.campo(55) = "S")
                    CheckBox18_35.Checked = (actEsame.campo(56) = "S")
                    CheckBox18_36.Checked = (actEsame.campo(57) = "S")
                    CheckBox18_37.Checked = (actEsame.campo(58) = "S")
                    CheckBox18_38.Checked = (actEsame.campo(59) = "S")
                    CheckBox18_39.Checked = (actEsame.campo(60) = "S")
                    CheckBox18_40.Checked = (actEsame.campo(61) = "S")
                    CheckBox18_41.Checked = (actEsame.campo(62) = "S")
                    CheckBox18_42.Checked = (actEsame.campo(63) = "S")
                Case 19
                    ' Code 19 has one text field in slot 0, then 14 check boxes in slots 1 to 14.
                    ' CheckBox19_k reads slot k + 1, so 15 slots are needed.
                    If actEsame.campo(0) <> "@@@@@" Then TextBox19_0.Text = actEsame.campo(0)
                    CheckBox19_0.Checked = (actEsame.campo(1) = "S")
                    CheckBox19_1.Checked = (actEsame.campo(2) = "S")
                    CheckBox19_2.Checked = (actEsame.campo(3) = "S")
                    CheckBox19_3.Checked = (actEsame.campo(4) = "S")
                    CheckBox19_4.Checked = (actEsame.campo(5) = "S")
                    CheckBox19_5.Checked = (actEsame.campo(6) = "S")
                    CheckBox19_6.Checked = (actEsame.campo(7) = "S")
                    CheckBox19_7.Checked = (actEsame.campo(8) = "S")
                    CheckBox19_8.Checked = (actEsame.campo(9) = "S")
                    CheckBox19_9.Checked = (actEsame.campo(10) = "S")
                    CheckBox19_10.Checked = (actEsame.campo(11) = "S")
                    CheckBox19_11.Checked = (actEsame.campo(12) = "S")
                    CheckBox19_12.Checked = (actEsame.campo(13) = "S")
                    ' CheckBox19_13 reads slot 14, the last slot for code 19. A 14-slot record
                    ' sets every other box and then throws here.
                    CheckBox19_13.Checked = (actEsame.campo(14) = "S")
                Case 20
                    ' Code 20 has 10 text fields in slots 0 to 9 and 29 check boxes in slots 10 to
                    ' 38, so 39 slots are needed.
                    If actEsame.campo(0) <> "@@@@@" Then TextBox20_0.Text = actEsame.campo(0)
                    If actEsame.campo(1) <> "@@@@@" Then TextBox20_1.Text = actEsame.campo(1)
                    If actEsame.campo(2) <> "@@@@@" Then TextBox20_2.Text = actEsame.campo(2)
                    If actEsame.campo(3) <> "@@@@@" Then TextBox20_3.Text = actEsame.campo(3)
                    If actEsame.campo(4) <> "@@@@@" Then TextBox20_4.Text = actEsame.campo(4)
                    If actEsame.campo(5) <> "@@@@@" Then TextBox20_5.Text = actEsame.campo(5)
                    If actEsame.campo(6) <> "@@@@@" Then TextBox20_6.Text = actEsame.campo(6)
                    If actEsame.campo(7) <> "@@@@@" Then TextBox20_7.Text = actEsame.campo(7)
                    If actEsame.campo(8) <> "@@@@@" Then TextBox20_8.Text = actEsame.campo(8)
                    If actEsame.campo(9) <> "@@@@@" Then TextBox20_9.Text = actEsame.campo(9)
                    ' CheckBox20_k reads slot 10 + k; CheckBox20_28 reads slot 38.
                    CheckBox20_0.Checked = (actEsame.campo(10) = "S")
                    CheckBox20_1.Checked = (actEsame.campo(11) = "S")
                    CheckBox20_2.Checked = (actEsame.campo(12) = "S")
                    CheckBox20_3.Checked = (actEsame.campo(13) = "S")
                    CheckBox20_4.Checked = (actEsame.campo(14) = "S")
                    CheckBox20_5.Checked = (actEsame.campo(15) = "S")
                    CheckBox20_6.Checked = (actEsame.campo(16) = "S")
                    CheckBox20_7.Checked = (actEsame.campo(17) = "S")
                    CheckBox20_8.Checked = (actEsame.campo(18) = "S")
                    CheckBox20_9.Checked = (actEsame.campo(19) = "S")
                    CheckBox20_10.Checked = (actEsame.campo(20) = "S")
                    CheckBox20_11.Checked = (actEsame.campo(21) = "S")
                    CheckBox20_12.Checked = (actEsame.campo(22) = "S")
                    CheckBox20_13.Checked = (actEsame.campo(23) = "S")
                    ' CheckBox20_14 reads slot 24, which is 10 text fields + 14.
                    CheckBox20_14.Checked = (actEsame.campo(24) = "S")
                    CheckBox20_15.Checked = (actEsame.campo(25) = "S")
                    CheckBox20_16.Checked = (actEsame.campo(26) = "S")
                    CheckBox20_17.Checked = (actEsame.campo(27) = "S")
                    CheckBox20_18.Checked = (actEsame.campo(28) = "S")
                    CheckBox20_19.Checked = (actEsame.campo(29) = "S")
                    CheckBox20_20.Checked = (actEsame.campo(30) = "S")
                    CheckBox20_21.Checked = (actEsame.campo(31) = "S")
                    CheckBox20_22.Checked = (actEsame.campo(32) = "S")
                    CheckBox20_23.Checked = (actEsame.campo(33) = "S")
                    CheckBox20_24.Checked = (actEsame.campo(34) = "S")
                    CheckBox20_25.Checked = (actEsame.campo(35) = "S")
                    CheckBox20_26.Checked = (actEsame.campo(36) = "S")
                    CheckBox20_27.Checked = (actEsame.campo(37) = "S")
                    CheckBox20_28.Checked = (actEsame.campo(38) = "S")
                Case 21
                    ' Code 21 has one text field in slot 0 and 48 check boxes in slots 1 to 48, so
                    ' 49 slots are needed.
                    If actEsame.campo(0) <> "@@@@@" Then TextBox21_0.Text = actEsame.campo(0)
                    ' Code 21 starts like code 19, with one text field in slot 0, so CheckBox21_k
                    ' reads slot k + 1. CheckBox21_0 therefore reads slot 1.
                    CheckBox21_0.Checked = (actEsame.campo(1) = "S")
                    CheckBox21_1.Checked = (actEsame.campo(2) = "S")
                    CheckBox21_2.Checked = (actEsame.campo(3) = "S")
                    CheckBox21_3.Checked = (actEsame.campo(4) = "S")
                    CheckBox21_4.Checked = (actEsame.campo(5) = "S")
                    CheckBox21_5.Checked = (actEsame.campo(6) = "S")
                    CheckBox21_6.Checked = (actEsame.campo(7) = "S")
                    CheckBox21_7.Checked = (actEsame.campo(8) = "S")
                    CheckBox21_8.Checked = (actEsame.campo(9) = "S")
                    CheckBox21_9.Checked = (actEsame.campo(10) = "S")
                    CheckBox21_10.Checked = (actEsame.campo(11) = "S")
                    CheckBox21_11.Checked = (actEsame.campo(12) = "S")
                    CheckBox21_12.Checked = (actEsame.campo(13) = "S")
                    CheckBox21_13.Checked = (actEsame.campo(14) = "S")
                    CheckBox21_14.Checked = (actEsame.campo(15) = "S")
                    CheckBox21_15.Checked = (actEsame.campo(16) = "S")
                    CheckBox21_16.Checked = (actEsame.campo(17) = "S")
                    CheckBox21_17.Checked = (actEsame.campo(18) = "S")
                    CheckBox21_18.Checked = (actEsame.campo(19) = "S")
                    CheckBox21_19.Checked = (actEsame.campo(20) = "S")
                    CheckBox21_20.Checked = (actEsame.campo(21) = "S")
                    CheckBox21_21.Checked = (actEsame.campo(22) = "S")
                    CheckBox21_22.Checked = (actEsame.campo(23) = "S")
                    CheckBox21_23.Checked = (actEsame.campo(24) = "S")
                    CheckBox21_24.Checked = (actEsame.campo(25) = "S")
                    CheckBox21_25.Checked = (actEsame.campo(26) = "S")
                    CheckBox21_26.Checked = (actEsame.campo(27) = "S")
                    CheckBox21_27.Checked = (actEsame.campo(28) = "S")
                    CheckBox21_28.Checked = (actEsame.campo(29) = "S")
                    CheckBox21_29.Checked = (actEsame.campo(30) = "S")
                    CheckBox21_30.Checked = (actEsame.campo(31) = "S")
                    CheckBox21_31.Checked = (actEsame.campo(32) = "S")
                    CheckBox21_32.Checked = (actEsame.campo(33) = "S")
                    CheckBox21_33.Checked = (actEsame.campo(34) = "S")
                    CheckBox21_34.Checked = (actEsame.campo(35) = "S")
                    CheckBox21_35.Checked = (actEsame.campo(36) = "S")
                    CheckBox21_36.Checked = (actEsame.campo(37) = "S")
                    CheckBox21_37.Checked = (actEsame.campo(38) = "S")
                    CheckBox21_38.Checked = (actEsame.campo(39) = "S")
                    CheckBox21_39.Checked = (actEsame.campo(40) = "S")
                    CheckBox21_40.Checked = (actEsame.campo(41) = "S")
                    CheckBox21_41.Checked = (actEsame.campo(42) = "S")
                    CheckBox21_42.Checked = (actEsame.campo(43) = "S")
                    CheckBox21_43.Checked = (actEsame.campo(44) = "S")
                    CheckBox21_44.Checked = (actEsame.campo(45) = "S")
                    CheckBox21_45.Checked = (actEsame.campo(46) = "S")
                    CheckBox21_46.Checked = (actEsame.campo(47) = "S")
                    ' CheckBox21_47 reads slot 48, the 49th and last slot read for code 21.
                    CheckBox21_47.Checked = (actEsame.campo(48) = "S")
                Case 22
                    ' Code 22 has 6 text fields in slots 0 to 5 and 12 check boxes in slots 6 to
                    ' 17, so 18 slots are needed.
                    If actEsame.campo(0) <> "@@@@@" Then TextBox22_0.Text = actEsame.campo(0)
                    If actEsame.campo(1) <> "@@@@@" Then TextBox22_1.Text = actEsame.campo(1)
                    If actEsame.campo(2) <> "@@@@@" Then TextBox22_2.Text = actEsame.campo(2)
                    If actEsame.campo(3) <> "@@@@@" Then TextBox22_3.Text = actEsame.campo(3)
                    If actEsame.campo(4) <> "@@@@@" Then TextBox22_4.Text = actEsame.campo(4)
                    If actEsame.campo(5) <> "@@@@@" Then TextBox22_5.Text = actEsame.campo(5)
                    ' Code 22 begins like code 1, with six text fields and then check boxes from
                    ' slot 6. CheckBox22_0 reads slot 6 just as CheckBox1_0 does, but code 22 goes
                    ' on to slot 17.
                    CheckBox22_0.Checked = (actEsame.campo(6) = "S")
                    CheckBox22_1.Checked = (actEsame.campo(7) = "S")
                    CheckBox22_2.Checked = (actEsame.campo(8) = "S")
                    CheckBox22_3.Checked = (actEsame.campo(9) = "S")
                    CheckBox22_4.Checked = (actEsame.campo(10) = "S")
                    CheckBox22_5.Checked = (actEsame.campo(11) = "S")
                    CheckBox22_6.Checked = (actEsame.campo(12) = "S")
                    CheckBox22_7.Checked = (actEsame.campo(13) = "S")
                    CheckBox22_8.Checked = (actEsame.campo(14) = "S")
                    CheckBox22_9.Checked = (actEsame.campo(15) = "S")
                    CheckBox22_10.Checked = (actEsame.campo(16) = "S")
                    CheckBox22_11.Checked = (actEsame.campo(17) = "S")
                Case 23
                    ' Code 23 is the only layout with lists: 13 text fields in slots 0 to 12, 16
                    ' check boxes in slots 13 to 28, and three list positions in slots 29 to 31,
                    ' so 32 slots are needed.
                    If actEsame.campo(0) <> "@@@@@" Then TextBox23_0.Text = actEsame.campo(0)
                    If actEsame.campo(1) <> "@@@@@" Then TextBox23_1.Text = actEsame.campo(1)
                    If actEsame.campo(2) <> "@@@@@" Then TextBox23_2.Text = actEsame.campo(2)
                    If actEsame.campo(3) <> "@@@@@" Then TextBox23_3.Text = actEsame.campo(3)
                    If actEsame.campo(4) <> "@@@@@" Then TextBox23_4.Text = actEsame.campo(4)
                    If actEsame.campo(5) <> "@@@@@" Then TextBox23_5.Text = actEsame.campo(5)
                    If actEsame.campo(6) <> "@@@@@" Then TextBox23_6.Text = actEsame.campo(6)
                    If actEsame.campo(7) <> "@@@@@" Then TextBox23_7.Text = actEsame.campo(7)
                    If actEsame.campo(8) <> "@@@@@" Then TextBox23_8.Text = actEsame.campo(8)
                    If actEsame.campo(9) <> "@@@@@" Then TextBox23_9.Text = actEsame.campo(9)
                    If actEsame.campo(10) <> "@@@@@" Then TextBox23_10.Text = actEsame.campo(10)
                    If actEsame.campo(11) <> "@@@@@" Then TextBox23_11.Text = actEsame.campo(11)
                    If actEsame.campo(12) <> "@@@@@" Then TextBox23_12.Text = actEsame.campo(12)
                    ' CheckBox23_k reads slot 13 + k; CheckBox23_15 reads slot 28.
                    CheckBox23_0.Checked = (actEsame.campo(13) = "S")
                    ' CheckBox23_1 reads slot 14, which is 13 + 1, after the thirteen text slots.
                    CheckBox23_1.Checked = (actEsame.campo(14) = "S")
                    CheckBox23_2.Checked = (actEsame.campo(15) = "S")
                    CheckBox23_3.Checked = (actEsame.campo(16) = "S")
                    CheckBox23_4.Checked = (actEsame.campo(17) = "S")
                    CheckBox23_5.Checked = (actEsame.campo(18) = "S")
                    CheckBox23_6.Checked = (actEsame.campo(19) = "S")
                    CheckBox23_7.Checked = (actEsame.campo(20) = "S")
                    CheckBox23_8.Checked = (actEsame.campo(21) = "S")
                    CheckBox23_9.Checked = (actEsame.campo(22) = "S")
                    CheckBox23_10.Checked = (actEsame.campo(23) = "S")
                    CheckBox23_11.Checked = (actEsame.campo(24) = "S")
                    CheckBox23_12.Checked = (actEsame.campo(25) = "S")
                    CheckBox23_13.Checked = (actEsame.campo(26) = "S")
                    CheckBox23_14.Checked = (actEsame.campo(27) = "S")
                    CheckBox23_15.Checked = (actEsame.campo(28) = "S")
                    ' A placeholder here is overwritten with "1" inside actEsame itself, not only
                    ' on screen. After loading, the record holds "1" in slots 29 to 31, and
                    ' anything that later reads or saves it sees that value instead of the
                    ' placeholder.
                    If actEsame.campo(29) = "@@@@@" Then actEsame.campo(29) = "1"
                    ' Stored values are 1-based while SelectedIndex is 0-based, so "1" selects the
                    ' first item and "3" the third (index 2). "0" gives -1, which leaves the list
                    ' with no selection. A non-numeric value makes CInt throw, and a value past
                    ' the item count makes SelectedIndex throw; both end in the Catch below.
                    ComboBox23_0.SelectedIndex = CInt(actEsame.campo(29)) - 1
                    ' Slot 30 follows the same rule as slot 29: a placeholder becomes "1" in the
                    ' record and selects the first item of ComboBox23_1, while "2" would select
                    ' index 1, the second item.
                    If actEsame.campo(30) = "@@@@@" Then actEsame.campo(30) = "1"
                    ' CInt rounds a fractional string, so "2.6" becomes 3 and selects index 2. A
                    ' stored "-1" gives -2, which SelectedIndex rejects. On any such failure
                    ' ComboBox23_0 keeps the value just set from slot 29, but ComboBox23_2 and the
                    ' status list are not set.
                    ComboBox23_1.SelectedIndex = CInt(actEsame.campo(30)) - 1
                    ' A record of exactly 31 slots gets past slots 29 and 30 and then throws here.
                    ' By then slots 29 and 30 may already have been rewritten from the placeholder
                    ' to "1", so the record is changed even though loading failed.
                    If actEsame.campo(31) = "@@@@@" Then actEsame.campo(31) = "1"
                    ' ComboBox23_2 is set only if slots 29 and 30 both converted and were
                    ' accepted. A "0" in slot 31 clears its selection without any error.
                    ComboBox23_2.SelectedIndex = CInt(actEsame.campo(31)) - 1
            End Select
            ' Unlike the exam 23 lists, stato is used as the 0-based index unchanged. This line
            ' runs only if every line above succeeded. Any earlier exception skips it and leaves
            ' the status list as it was.
            ComboBoxStatoEsame.SelectedIndex = actEsame.stato
        Catch ex As Exception
            ' The error is shown and swallowed. Carica returns normally, the form keeps whatever
            ' was filled before the failing line, and the caller gets no sign that loading stopped
            ' partway.
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

#End Region

End Class
