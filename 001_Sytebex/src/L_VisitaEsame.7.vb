Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Partial Public Class L_VisitaEsame
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a fresh record for the exam code held in actEsame from the controls on Panel1, then
    ''' stores it in actEsame only if it passes DatiValidi. The exam code picks which controls are
    ''' read, and each control maps to a fixed campo slot.
    ''' </summary>
    Private Sub SalvaDati()
        ' A new record is built on every call, so nothing from an earlier save carries over except
        ' what Reset brings in.
        Dim schema As New Record_Lav_Visite_Esami
        ' The New on the line above runs outside this Try, so an exception thrown by the
        ' Record_Lav_Visite_Esami constructor is not caught here and goes back to whoever called
        ' SalvaDati. Everything from the first Panel1 call down to the assignment of actEsame is
        ' covered by the one Catch at the end.
        Try
            ' Both calls run on Panel1 before any control is read. Every Text copied below is
            ' therefore the value these calls leave in the control. Reading a TextBox above this
            ' point would bypass them.
            FunzioniGen.eliminaSpazi(Panel1)
            ' troncaTesti works on the text that eliminaSpazi has just left in each control of
            ' Panel1, not on the text the user typed. Swapping these two calls can therefore
            ' change what ends up in campo.
            FunzioniGen.troncaTesti(Panel1)
            ' The Select below branches on schema.codEsame as it stands after this call, which
            ' receives actEsame.codEsame. Any slot the chosen Case does not write keeps whatever
            ' Reset leaves in it.
            schema.Reset(True, actEsame.codEsame)
            ' SelectedIndex is -1 when no item is chosen, so stato can be saved as -1. Otherwise
            ' it is the zero-based position of the item in ComboBoxStatoEsame.
            schema.stato = ComboBoxStatoEsame.SelectedIndex
            ' statoComp is set on every path, to "S" when the box is ticked and "N" when it is
            ' not. It never keeps the value left by Reset.
            If CheckBoxCompatibile.Checked = False Then
                ' Checked is tested against False. A three-state CheckBox in the indeterminate
                ' state reports Checked as True in WinForms, so it takes the Else branch and
                ' stores "S", the same as a ticked box.
                schema.statoComp = "N"
            Else
                ' statoComp uses "S" for ticked, and so does every campo slot that a check box
                ' fills below. Code that reads either kind of field can therefore test for the
                ' same "S" value.
                schema.statoComp = "S"
            End If
            ' Slot rule for every Case: TextBox<code>_k goes to campo(k). The check boxes come
            ' right after the last text slot, so CheckBox<code>_k goes to campo(number of text
            ' boxes in that Case + k). The slot numbers are literals, so adding a text box to a
            ' Case does not renumber its check boxes. Codes 3 and 5, and any code with no Case,
            ' write no slot at all.
            Select Case schema.codEsame
                ' Only the block whose label equals codEsame runs. The controls of every other
                ' exam on Panel1 are never read, so anything typed into another exam's boxes is
                ' not stored, even when those boxes hold text.
                Case 1
                    ' An empty TextBox is skipped, not written. Its slot keeps the value from
                    ' Reset instead of becoming "". The same holds for every text slot below.
                    If Not TextBox1_0.Text = "" Then
                        ' In Visual Basic the = operator treats a Nothing string as equal to "",
                        ' so a Text of Nothing would also be skipped. Not applies to the whole
                        ' comparison, so the test reads as "Text is not empty". Text made only of
                        ' spaces is not equal to "" and would be stored, unless the Panel1 calls
                        ' above changed it.
                        schema.campo(0) = TextBox1_0.Text
                    End If
                    If Not TextBox1_1.Text = "" Then
                        ' Worked example: with TextBox1_1 reading "7" and TextBox1_0 empty,
                        ' campo(1) becomes "7" and campo(0) keeps whatever Reset put there. The
                        ' two slots are handled on their own, with no check that earlier slots are
                        ' filled.
                        schema.campo(1) = TextBox1_1.Text
                    End If
                    If Not TextBox1_2.Text = "" Then
                        ' The Text string is copied as it is, with no conversion to a number or
                        ' date. A value such as "1,5" keeps its comma in campo(2), and any check
                        ' of the value's form is left to DatiValidi.
                        schema.campo(2) = TextBox1_2.Text
                    End If
                    If Not TextBox1_3.Text = "" Then
                        schema.campo(3) = TextBox1_3.Text
                    End If
                    If Not TextBox1_4.Text = "" Then
                        schema.campo(4) = TextBox1_4.Text
                    End If
                    If Not TextBox1_5.Text = "" Then
                        ' campo(5) is the last text slot of exam 1, because slot 6 belongs to
                        ' CheckBox1_0. A text box added here as TextBox1_6 would write the same
                        ' slot as CheckBox1_0 unless every check box literal below is moved up by
                        ' one.
                        schema.campo(5) = TextBox1_5.Text
                    End If
                    ' A check box writes "S" only when ticked. An unticked box leaves its slot as
                    ' Reset set it, so this method never writes "N" into a check box slot. Exam 1
                    ' has six text boxes, so CheckBox1_k lands in campo(6 + k), and CheckBox1_5
                    ' ends at slot 11.
                    If CheckBox1_0.Checked = True Then
                        ' Worked example: six text slots, 0 to 5, put CheckBox1_0 at 6 + 0 = 6. An
                        ' indeterminate three-state box also reports Checked as True, so it stores
                        ' "S" here as well.
                        schema.campo(6) = "S"
                    End If
                    If CheckBox1_1.Checked = True Then
                        schema.campo(7) = "S"
                    End If
                    If CheckBox1_2.Checked = True Then
                        schema.campo(8) = "S"
                    End If
                    If CheckBox1_3.Checked = True Then
                        ' Worked example: CheckBox1_3 lands at 6 + 3 = 9, between the flags of
                        ' CheckBox1_2 at 8 and CheckBox1_4 at 10.
                        schema.campo(9) = "S"
                    End If
                    If CheckBox1_4.Checked = True Then
                        schema.campo(10) = "S"
                    End If
                    If CheckBox1_5.Checked = True Then
                        ' Slot 11 is the highest index exam 1 writes, so campo needs at least 12
                        ' entries for this exam. Any slots above 11 stay as Reset left them.
                        schema.campo(11) = "S"
                    End If
                ' Seven text boxes fill slots 0 to 6, so CheckBox2_k goes to campo(7 + k), and
                ' CheckBox2_11 ends at slot 18.
                Case 2
                    ' Slot numbers start again at 0 for each exam. campo(0) therefore holds
                    ' different inputs for exam 1 and exam 2, and only codEsame in the same record
                    ' tells them apart.
                    If Not TextBox2_0.Text = "" Then
                        schema.campo(0) = TextBox2_0.Text
                    End If
                    If Not TextBox2_1.Text = "" Then
                        schema.campo(1) = TextBox2_1.Text
                    End If
                    If Not TextBox2_2.Text = "" Then
                        schema.campo(2) = TextBox2_2.Text
                    End If
                    If Not TextBox2_3.Text = "" Then
                        schema.campo(3) = TextBox2_3.Text
                    End If
                    If Not TextBox2_4.Text = "" Then
                        schema.campo(4) = TextBox2_4.Text
                    End If
                    If Not TextBox2_5.Text = "" Then
                        schema.campo(5) = TextBox2_5.Text
                    End If
                    If Not TextBox2_6.Text = "" Then
                        ' TextBox2_6 takes slot 6, which holds a check box flag in exam 1. The
                        ' same index holds text for exam 2 and "S" or the Reset value for exam 1.
                        schema.campo(6) = TextBox2_6.Text
                    End If
                    If CheckBox2_0.Checked = True Then
                        ' Worked example: seven text slots, 0 to 6, put CheckBox2_0 at 7 + 0 = 7.
                        ' The same rule puts CheckBox2_5 at 7 + 5 = 12.
                        schema.campo(7) = "S"
                    End If
                    If CheckBox2_1.Checked = True Then
                        schema.campo(8) = "S"
                    End If
                    If CheckBox2_2.Checked = True Then
                        schema.campo(9) = "S"
                    End If
                    If CheckBox2_3.Checked = True Then
                        schema.campo(10) = "S"
                    End If
                    If CheckBox2_4.Checked = True Then
                        schema.campo(11) = "S"
                    End If
                    If CheckBox2_5.Checked = True Then
                        schema.campo(12) = "S"
                    End If
                    If CheckBox2_6.Checked = True Then
                        ' Worked example: CheckBox2_6 lands at 7 + 6 = 13. Its index matches the
                        ' suffix of the box only by the fixed offset of 7, not directly.
                        schema.campo(13) = "S"
                    End If
                    If CheckBox2_7.Checked = True Then
                        schema.campo(14) = "S"
                    End If
                    If CheckBox2_8.Checked = True Then
                        schema.campo(15) = "S"
                    End If
                    If CheckBox2_9.Checked = True Then
                        schema.campo(16) = "S"
                    End If
                    If CheckBox2_10.Checked = True Then
                        schema.campo(17) = "S"
                    End If
                    If CheckBox2_11.Checked = True Then
                        ' Slot 18 is the highest index exam 2 writes, so campo needs at least 19
                        ' entries when codEsame is 2.
                        schema.campo(18) = "S"
                    End If
                ' Exam 3 reads no control. The record carries only stato, statoComp and what Reset
                ' set.
                Case 3
                ' Seven text boxes fill slots 0 to 6, and the nine check boxes follow at campo(7 +
                ' k). CheckBox4_8 ends at slot 15.
                Case 4
                    ' In this Case, as in every other one, each slot index is written by at most
                    ' one If block. The order of the blocks therefore does not change the finished
                    ' record. Exam 4 shares exam 2's seven text slots, 0 to 6, and differs only in
                    ' having nine check boxes instead of twelve.
                    If Not TextBox4_0.Text = "" Then
                        schema.campo(0) = TextBox4_0.Text
                    End If
                    If Not TextBox4_1.Text = "" Then
                        schema.campo(1) = TextBox4_1.Text
                    End If
                    If Not TextBox4_2.Text = "" Then
                        schema.campo(2) = TextBox4_2.Text
                    End If
                    If Not TextBox4_3.Text = "" Then
                        schema.campo(3) = TextBox4_3.Text
                    End If
                    If Not TextBox4_4.Text = "" Then
                        schema.campo(4) = TextBox4_4.Text
                    End If
                    If Not TextBox4_5.Text = "" Then
                        schema.campo(5) = TextBox4_5.Text
                    End If
                    If Not TextBox4_6.Text = "" Then
                        schema.campo(6) = TextBox4_6.Text
                    End If
                    If CheckBox4_0.Checked = True Then
                        ' Worked example: CheckBox4_0 lands at 7 + 0 = 7, and CheckBox4_3 at 7 + 3
                        ' = 10.
                        schema.campo(7) = "S"
                    End If
                    If CheckBox4_1.Checked = True Then
                        schema.campo(8) = "S"
                    End If
                    If CheckBox4_2.Checked = True Then
                        schema.campo(9) = "S"
                    End If
                    If CheckBox4_3.Checked = True Then
                        schema.campo(10) = "S"
                    End If
                    If CheckBox4_4.Checked = True Then
                        schema.campo(11) = "S"
                    End If
                    If CheckBox4_5.Checked = True Then
                        schema.campo(12) = "S"
                    End If
                    If CheckBox4_6.Checked = True Then
                        schema.campo(13) = "S"
                    End If
                    If CheckBox4_7.Checked = True Then
                        schema.campo(14) = "S"
                    End If
                    If CheckBox4_8.Checked = True Then
                        ' Slot 15 is the highest index for exam 4, so campo needs at least 16
                        ' entries here. Slots 16 to 18, which exam 2 fills, are never touched when
                        ' codEsame is 4.
                        schema.campo(15) = "S"
                    End If
                ' Exam 5 reads no control, the same as exam 3.
                Case 5
                ' Exam 6 has only text boxes, in slots 0 to 9. No slot is written from a check
                ' box.
                Case 6
                    ' Exam 6 has no check box. Every slot it writes, 0 to 9, holds text, and it is
                    ' the largest of the text-only exams.
                    If Not TextBox6_0.Text = "" Then
                        schema.campo(0) = TextBox6_0.Text
                    End If
                    If Not TextBox6_1.Text = "" Then
                        schema.campo(1) = TextBox6_1.Text
                    End If
                    If Not TextBox6_2.Text = "" Then
                        schema.campo(2) = TextBox6_2.Text
                    End If
                    If Not TextBox6_3.Text = "" Then
                        schema.campo(3) = TextBox6_3.Text
                    End If
                    If Not TextBox6_4.Text = "" Then
                        schema.campo(4) = TextBox6_4.Text
                    End If
                    If Not TextBox6_5.Text = "" Then
                        ' Worked example: with TextBox6_5 reading "x" and every other exam 6 box
                        ' empty, only campo(5) differs from what Reset left, apart from stato and
                        ' statoComp.
                        schema.campo(5) = TextBox6_5.Text
                    End If
                    If Not TextBox6_6.Text = "" Then
                        schema.campo(6) = TextBox6_6.Text
                    End If
                    If Not TextBox6_7.Text = "" Then
                        schema.campo(7) = TextBox6_7.Text
                    End If
                    If Not TextBox6_8.Text = "" Then
                        schema.campo(8) = TextBox6_8.Text
                    End If
                    If Not TextBox6_9.Text = "" Then
                        ' TextBox6_9 writes the highest slot for exam 6, so campo needs at least
                        ' 10 entries for this code.
                        schema.campo(9) = TextBox6_9.Text
                    End If
                ' Exam 7 has only text boxes, in slots 0 to 6.
                Case 7
                    ' Exam 7 has the same seven text slots that start exams 2, 4 and 9, but no
                    ' flag follows slot 6.
                    If Not TextBox7_0.Text = "" Then
                        schema.campo(0) = TextBox7_0.Text
                    End If
                    If Not TextBox7_1.Text = "" Then
                        schema.campo(1) = TextBox7_1.Text
                    End If
                    If Not TextBox7_2.Text = "" Then
                        schema.campo(2) = TextBox7_2.Text
                    End If
                    If Not TextBox7_3.Text = "" Then
                        schema.campo(3) = TextBox7_3.Text
                    End If
                    If Not TextBox7_4.Text = "" Then
                        schema.campo(4) = TextBox7_4.Text
                    End If
                    If Not TextBox7_5.Text = "" Then
                        schema.campo(5) = TextBox7_5.Text
                    End If
                    If Not TextBox7_6.Text = "" Then
                        ' Slot 6 is the last one exam 7 writes. A record for exam 7 leaves slot 7
                        ' and above exactly as Reset set them.
                        schema.campo(6) = TextBox7_6.Text
                    End If
                ' Exam 8 has only text boxes, in slots 0 to 5.
                Case 8
                    ' Exam 8 fills slots 0 to 5 only. With every one of its boxes empty, the
                    ' record built here differs from a freshly Reset one only in stato and
                    ' statoComp.
                    If Not TextBox8_0.Text = "" Then
                        schema.campo(0) = TextBox8_0.Text
                    End If
                    If Not TextBox8_1.Text = "" Then
                        schema.campo(1) = TextBox8_1.Text
                    End If
                    If Not TextBox8_2.Text = "" Then
                        schema.campo(2) = TextBox8_2.Text
                    End If
                    If Not TextBox8_3.Text = "" Then
                        schema.campo(3) = TextBox8_3.Text
                    End If
                    If Not TextBox8_4.Text = "" Then
                        schema.campo(4) = TextBox8_4.Text
                    End If
                    If Not TextBox8_5.Text = "" Then
                        schema.campo(5) = TextBox8_5.Text
                    End If
                ' Seven text boxes fill slots 0 to 6. CheckBox9_0 and CheckBox9_1 then take slots
                ' 7 and 8.
                Case 9
                    ' Exam 9 starts with the same seven text slots as exams 2, 4 and 7. Only two
                    ' flags follow them.
                    If Not TextBox9_0.Text = "" Then
                        schema.campo(0) = TextBox9_0.Text
                    End If
                    If Not TextBox9_1.Text = "" Then
                        schema.campo(1) = TextBox9_1.Text
                    End If
                    If Not TextBox9_2.Text = "" Then
                        schema.campo(2) = TextBox9_2.Text
                    End If
                    If Not TextBox9_3.Text = "" Then
                        schema.campo(3) = TextBox9_3.Text
                    End If
                    If Not TextBox9_4.Text = "" Then
                        schema.campo(4) = TextBox9_4.Text
                    End If
                    If Not TextBox9_5.Text = "" Then
                        schema.campo(5) = TextBox9_5.Text
                    End If
                    If Not TextBox9_6.Text = "" Then
                        schema.campo(6) = TextBox9_6.Text
                    End If
                    If CheckBox9_0.Checked = True Then
                        ' Worked example: CheckBox9_0 lands at 7 + 0 = 7 and CheckBox9_1 at 7 + 1
                        ' = 8, so campo needs at least 9 entries for exam 9.
                        schema.campo(7) = "S"
                    End If
                    If CheckBox9_1.Checked = True Then
                        schema.campo(8) = "S"
                    End If
                ' Nine text boxes fill slots 0 to 8, so CheckBox10_k goes to campo(9 + k), up to
                ' slot 11.
                Case 10
                    ' With nine text boxes, slots 0 to 8, the first flag of exam 10 moves up to
                    ' slot 9, two places later than in exams 2, 4 and 9.
                    If Not TextBox10_0.Text = "" Then
                        schema.campo(0) = TextBox10_0.Text
                    End If
                    If Not TextBox10_1.Text = "" Then
                        schema.campo(1) = TextBox10_1.Text
                    End If
                    If Not TextBox10_2.Text = "" Then
                        schema.campo(2) = TextBox10_2.Text
                    End If
                    If Not TextBox10_3.Text = "" Then
                        schema.campo(3) = TextBox10_3.Text
                    End If
                    If Not TextBox10_4.Text = "" Then
                        schema.campo(4) = TextBox10_4.Text
                    End If
                    If Not TextBox10_5.Text = "" Then
                        schema.campo(5) = TextBox10_5.Text
                    End If
                    If Not TextBox10_6.Text = "" Then
                        schema.campo(6) = TextBox10_6.Text
                    End If
                    If Not TextBox10_7.Text = "" Then
                        schema.campo(7) = TextBox10_7.Text
                    End If
                    If Not TextBox10_8.Text = "" Then
                        schema.campo(8) = TextBox10_8.Text
                    End If
                    If CheckBox10_0.Checked = True Then
                        ' Worked example: CheckBox10_0 lands at 9 + 0 = 9, and CheckBox10_2 at 9 +
                        ' 2 = 11.
                        schema.campo(9) = "S"
                    End If
                    If CheckBox10_1.Checked = True Then
                        schema.campo(10) = "S"
                    End If
                    If CheckBox10_2.Checked = True Then
                        ' Slot 11 is the highest for exam 10, so campo needs at least 12 entries
                        ' here.
                        schema.campo(11) = "S"
                    End If
                ' Thirty-four text boxes fill slots 0 to 33. The single check box takes slot 34.
                Case 11

                    ' Exam 11 has the longest run of text boxes in this method, 34 in a row,
                    ' written in index order from 0 to 33.
                    If Not TextBox11_0.Text = "" Then
                        schema.campo(0) = TextBox11_0.Text
                    End If
                    If Not TextBox11_1.Text = "" Then
                        schema.campo(1) = TextBox11_1.Text
                    End If
                    If Not TextBox11_2.Text = "" Then
                        schema.campo(2) = TextBox11_2.Text
                    End If
                    If Not TextBox11_3.Text = "" Then
                        schema.campo(3) = TextBox11_3.Text
                    End If
                    If Not TextBox11_4.Text = "" Then
                        schema.campo(4) = TextBox11_4.Text
                    End If
                    If Not TextBox11_5.Text = "" Then
                        schema.campo(5) = TextBox11_5.Text
                    End If
                    If Not TextBox11_6.Text = "" Then
                        schema.campo(6) = TextBox11_6.Text
                    End If
                    If Not TextBox11_7.Text = "" Then
                        schema.campo(7) = TextBox11_7.Text
                    End If
                    If Not TextBox11_8.Text = "" Then
                        schema.campo(8) = TextBox11_8.Text
                    End If
                    If Not TextBox11_9.Text = "" Then
                        schema.campo(9) = TextBox11_9.Text
                    End If
                    If Not TextBox11_10.Text = "" Then
                        ' Worked example: a value in TextBox11_10 goes to campo(10). The suffix
                        ' after the underscore and the slot index match for every text box of this
                        ' exam.
                        schema.campo(10) = TextBox11_10.Text
                    End If
                    If Not TextBox11_11.Text = "" Then
                        schema.campo(11) = TextBox11_11.Text
                    End If
                    If Not TextBox11_12.Text = "" Then
                        schema.campo(12) = TextBox11_12.Text
                    End If
                    If Not TextBox11_13.Text = "" Then
                        schema.campo(13) = TextBox11_13.Text
                    End If
                    If Not TextBox11_14.Text = "" Then
                        schema.campo(14) = TextBox11_14.Text
                    End If
                    If Not TextBox11_15.Text = "" Then
                        schema.campo(15) = TextBox11_15.Text
                    End If
                    If Not TextBox11_16.Text = "" Then
                        schema.campo(16) = TextBox11_16.Text
                    End If
                    If Not TextBox11_17.Text = "" Then
                        schema.campo(17) = TextBox11_17.Text
                    End If
                    If Not TextBox11_18.Text = "" Then
                        schema.campo(18) = TextBox11_18.Text
                    End If
                    If Not TextBox11_19.Text = "" Then
                        schema.campo(19) = TextBox11_19.Text
                    End If
                    If Not TextBox11_20.Text = "" Then
                        schema.campo(20) = TextBox11_20.Text
                    End If
                    If Not TextBox11_21.Text = "" Then
                        schema.campo(21) = TextBox11_21.Text
                    End If
                    If Not TextBox11_22.Text = "" Then
                        schema.campo(22) = TextBox11_22.Text
                    End If
                    If Not TextBox11_23.Text = "" Then
                        schema.campo(23) = TextBox11_23.Text
                    End If
                    If Not TextBox11_24.Text = "" Then
                        schema.campo(24) = TextBox11_24.Text
                    End If
                    If Not TextBox11_25.Text = "" Then
                        schema.campo(25) = TextBox11_25.Text
                    End If
                    If Not TextBox11_26.Text = "" Then
                        schema.campo(26) = TextBox11_26.Text
                    End If
                    If Not TextBox11_27.Text = "" Then
                        schema.campo(27) = TextBox11_27.Text
                    End If
                    If Not TextBox11_28.Text = "" Then
                        schema.campo(28) = TextBox11_28.Text
                    End If
                    If Not TextBox11_29.Text = "" Then
                        schema.campo(29) = TextBox11_29.Text
                    End If
                    If Not TextBox11_30.Text = "" Then
                        schema.campo(30) = TextBox11_30.Text
                    End If
                    If Not TextBox11_31.Text = "" Then
                        schema.campo(31) = TextBox11_31.Text
                    End If
                    If Not TextBox11_32.Text = "" Then
                        schema.campo(32) = TextBox11_32.Text
                    End If
                    If Not TextBox11_33.Text = "" Then
                        ' TextBox11_33 fills the last text slot. Its index, 33, is one below the
                        ' check box slot that follows.
                        schema.campo(33) = TextBox11_33.Text
                    End If
                    If CheckBox11_0.Checked = True Then
                        ' Worked example: 34 text slots, 0 to 33, put CheckBox11_0 at 34 + 0 = 34.
                        ' campo needs at least 35 entries for exam 11.
                        schema.campo(34) = "S"
                    End If
                ' Nineteen text boxes fill slots 0 to 18, then CheckBox12_k goes to campo(19 + k),
                ' up to slot 22.
                Case 12
                    ' Exam 12 has 19 text slots, 0 to 18, the second-longest text run after exam
                    ' 11. Its four flags follow at 19 to 22.
                    If Not TextBox12_0.Text = "" Then
                        schema.campo(0) = TextBox12_0.Text
                    End If
                    If Not TextBox12_1.Text = "" Then
                        schema.campo(1) = TextBox12_1.Text
                    End If
                    If Not TextBox12_2.Text = "" Then
                        schema.campo(2) = TextBox12_2.Text
                    End If
                    If Not TextBox12_3.Text = "" Then
                        schema.campo(3) = TextBox12_3.Text
                    End If
                    If Not TextBox12_4.Text = "" Then
                        schema.campo(4) = TextBox12_4.Text
                    End If
                    If Not TextBox12_5.Text = "" Then
                        schema.campo(5) = TextBox12_5.Text
                    End If
                    If Not TextBox12_6.Text = "" Then
                        schema.campo(6) = TextBox12_6.Text
                    End If
                    If Not TextBox12_7.Text = "" Then
                        schema.campo(7) = TextBox12_7.Text
                    End If
                    If Not TextBox12_8.Text = "" Then
                        schema.campo(8) = TextBox12_8.Text
                    End If
                    If Not TextBox12_9.Text = "" Then
                        schema.campo(9) = TextBox12_9.Text
                    End If
                    If Not TextBox12_10.Text = "" Then
                        schema.campo(10) = TextBox12_10.Text
                    End If
                    If Not TextBox12_11.Text = "" Then
                        schema.campo(11) = TextBox12_11.Text
                    End If
                    If Not TextBox12_12.Text = "" Then
                        schema.campo(12) = TextBox12_12.Text
                    End If
                    If Not TextBox12_13.Text = "" Then
                        schema.campo(13) = TextBox12_13.Text
                    End If
                    If Not TextBox12_14.Text = "" Then
                        schema.campo(14) = TextBox12_14.Text
                    End If
                    If Not TextBox12_15.Text = "" Then
                        schema.campo(15) = TextBox12_15.Text
                    End If
                    If Not TextBox12_16.Text = "" Then
                        schema.campo(16) = TextBox12_16.Text
                    End If
                    If Not TextBox12_17.Text = "" Then
                        schema.campo(17) = TextBox12_17.Text
                    End If
                    If Not TextBox12_18.Text = "" Then
                        schema.campo(18) = TextBox12_18.Text
                    End If
                    If CheckBox12_0.Checked = True Then
                        ' Worked example: CheckBox12_0 lands at 19 + 0 = 19, and CheckBox12_3 at
                        ' 19 + 3 = 22.
                        schema.campo(19) = "S"
                    End If
                    If CheckBox12_1.Checked = True Then
                        schema.campo(20) = "S"
                    End If
                    If CheckBox12_2.Checked = True Then
                        schema.campo(21) = "S"
                    End If
                    If CheckBox12_3.Checked = True Then
                        ' Slot 22 is the highest index for exam 12, so campo needs at least 23
                        ' entries here.
                        schema.campo(22) = "S"
                    End If
                ' Exam 13 has only text boxes, in slots 0 to 10.
                Case 13
                    ' Exam 13 is text only, with eleven boxes. Slots 11 and above are never
                    ' written for this code.
                    If Not TextBox13_0.Text = "" Then
                        schema.campo(0) = TextBox13_0.Text
                    End If
                    If Not TextBox13_1.Text = "" Then
                        schema.campo(1) = TextBox13_1.Text
                    End If
                    If Not TextBox13_2.Text = "" Then
                        schema.campo(2) = TextBox13_2.Text
                    End If
                    If Not TextBox13_3.Text = "" Then
                        schema.campo(3) = TextBox13_3.Text
                    End If
                    If Not TextBox13_4.Text = "" Then
                        schema.campo(4) = TextBox13_4.Text
                    End If
                    If Not TextBox13_5.Text = "" Then
                        schema.campo(5) = TextBox13_5.Text
                    End If
                    If Not TextBox13_6.Text = "" Then
                        schema.campo(6) = TextBox13_6.Text
                    End If
                    If Not TextBox13_7.Text = "" Then
                        schema.campo(7) = TextBox13_7.Text
                    End If
                    If Not TextBox13_8.Text = "" Then
                        schema.campo(8) = TextBox13_8.Text
                    End If
                    If Not TextBox13_9.Text = "" Then
                        schema.campo(9) = TextBox13_9.Text
                    End If
                    If Not TextBox13_10.Text = "" Then
                        ' TextBox13_10 writes the highest slot for exam 13, so campo needs at
                        ' least 11 entries.
                        schema.campo(10) = TextBox13_10.Text
                    End If
                ' Exam 14 has only text boxes, in slots 0 to 4.
                Case 14
                    ' Exam 14 has five text boxes, the fewest of the text-only exams. It writes
                    ' nothing past slot 4.
                    If Not TextBox14_0.Text = "" Then
                        schema.campo(0) = TextBox14_0.Text
                    End If
                    If Not TextBox14_1.Text = "" Then
                        schema.campo(1) = TextBox14_1.Text
                    End If
                    If Not TextBox14_2.Text = "" Then
                        schema.campo(2) = TextBox14_2.Text
                    End If
                    If Not TextBox14_3.Text = "" Then
                        schema.campo(3) = TextBox14_3.Text
                    End If
                    If Not TextBox14_4.Text = "" Then
                        schema.campo(4) = TextBox14_4.Text
                    End If
                ' Thirteen text boxes fill slots 0 to 12. The single check box takes slot 13.
                Case 15
                    ' Exam 15 has thirteen text slots, 0 to 12, followed by one flag. It is the
                    ' same shape as exam 11 with a shorter text run.
                    If Not TextBox15_0.Text = "" Then
                        schema.campo(0) = TextBox15_0.Text
                    End If
                    If Not TextBox15_1.Text = "" Then
                        schema.campo(1) = TextBox15_1.Text
                    End If
                    If Not TextBox15_2.Text = "" Then
                        schema.campo(2) = TextBox15_2.Text
                    End If
                    If Not TextBox15_3.Text = "" Then
                        schema.campo(3) = TextBox15_3.Text
                    End If
                    If Not TextBox15_4.Text = "" Then
                        schema.campo(4) = TextBox15_4.Text
                    End If
                    If Not TextBox15_5.Text = "" Then
                        schema.campo(5) = TextBox15_5.Text
                    End If
                    If Not TextBox15_6.Text = "" Then
                        schema.campo(6) = TextBox15_6.Text
                    End If
                    If Not TextBox15_7.Text = "" Then
                        schema.campo(7) = TextBox15_7.Text
                    End If
                    If Not TextBox15_8.Text = "" Then
                        schema.campo(8) = TextBox15_8.Text
                    End If
                    If Not TextBox15_9.Text = "" Then
                        schema.campo(9) = TextBox15_9.Text
                    End If
                    If Not TextBox15_10.Text = "" Then
                        schema.campo(10) = TextBox15_10.Text
                    End If
                    If Not TextBox15_11.Text = "" Then
                        schema.campo(11) = TextBox15_11.Text
                    End If
                    If Not TextBox15_12.Text = "" Then
                        schema.campo(12) = TextBox15_12.Text
                    End If
                    If CheckBox15_0.Checked = True Then
                        ' Worked example: thirteen text slots put CheckBox15_0 at 13 + 0 = 13.
                        ' campo needs at least 14 entries for exam 15.
                        schema.campo(13) = "S"
                    End If
                ' Exam 16 has only text boxes, in slots 0 to 5.
                Case 16
                    ' Exams 16 and 17 have the same shape as exam 8: six text slots, 0 to 5, and
                    ' no flags.
                    If Not TextBox16_0.Text = "" Then
                        schema.campo(0) = TextBox16_0.Text
                    End If
                    If Not TextBox16_1.Text = "" Then
                        schema.campo(1) = TextBox16_1.Text
                    End If
                    If Not TextBox16_2.Text = "" Then
                        schema.campo(2) = TextBox16_2.Text
                    End If
                    If Not TextBox16_3.Text = "" Then
                        schema.campo(3) = TextBox16_3.Text
                    End If
                    If Not TextBox16_4.Text = "" Then
                        schema.campo(4) = TextBox16_4.Text
                    End If
                    If Not TextBox16_5.Text = "" Then
                        schema.campo(5) = TextBox16_5.Text
                    End If
                ' Exam 17 has only text boxes, in slots 0 to 5.
                Case 17
                    ' Exam 17 is text only, like exam 16. A blank TextBox17_k leaves campo(k) as
                    ' Reset set it.
                    If Not TextBox17_0.Text = "" Then
                        schema.campo(0) = TextBox17_0.Text
                    End If
                    If Not TextBox17_1.Text = "" Then
                        schema.campo(1) = TextBox17_1.Text
                    End If
                    If Not TextBox17_2.Text = "" Then
                        schema.campo(2) = TextBox17_2.Text
                    End If
                    If Not TextBox17_3.Text = "" Then
                        schema.campo(3) = TextBox17_3.Text
                    End If
                    If Not TextBox17_4.Text = "" Then
                        schema.campo(4) = TextBox17_4.Text
                    End If
                    If Not TextBox17_5.Text = "" Then
                        schema.campo(5) = TextBox17_5.Text
                    End If
                ' Exam 18 has 21 text boxes in slots 0 to 20, then 43 check boxes at campo(21 +
                ' k). CheckBox18_42 writes slot 63, the highest index used in this method. campo
                ' therefore needs at least 64 entries for this exam; with fewer, the write throws
                ' into the Catch and nothing is saved.
                Case 18
                    ' Exam 18 writes the widest span of slots in this method, 0 to 63. The 21 text
                    ' slots come first.
                    If Not TextBox18_0.Text = "" Then
                        schema.campo(0) = TextBox18_0.Text
                    End If
                    If Not TextBox18_1.Text = "" Then
                        schema.campo(1) = TextBox18_1.Text
                    End If
                    If Not TextBox18_2.Text = "" Then
                        schema.campo(2) = TextBox18_2.Text
                    End If
                    If Not TextBox18_3.Text = "" Then
                        schema.campo(3) = TextBox18_3.Text
                    End If
                    If Not TextBox18_4.Text = "" Then
                        schema.campo(4) = TextBox18_4.Text
                    End If
                    If Not TextBox18_5.Text = "" Then
                        schema.campo(5) = TextBox18_5.Text
                    End If
                    If Not TextBox18_6.Text = "" Then
                        schema.campo(6) = TextBox18_6.Text
                    End If
                    If Not TextBox18_7.Text = "" Then
                        schema.campo(7) = TextBox18_7.Text
                    End If
                    If Not TextBox18_8.Text = "" Then
                        schema.campo(8) = TextBox18_8.Text
                    End If
                    If Not TextBox18_9.Text = "" Then
                        schema.campo(9) = TextBox18_9.Text
                    End If
                    If Not TextBox18_10.Text = "" Then
                        schema.campo(10) = TextBox18_10.Text
                    End If
                    If Not TextBox18_11.Text = "" Then
                        schema.campo(11) = TextBox18_11.Text
                    End If
                    If Not TextBox18_12.Text = "" Then
                        schema.campo(12) = TextBox18_12.Text
                    End If
                    If Not TextBox18_13.Text = "" Then
                        schema.campo(13) = TextBox18_13.Text
                    End If
                    If Not TextBox18_14.Text = "" Then
                        schema.campo(14) = TextBox18_14.Text
                    End If
                    If Not TextBox18_15.Text = "" Then
                        schema.campo(15) = TextBox18_15.Text
                    End If
                    If Not TextBox18_16.Text = "" Then
                        schema.campo(16) = TextBox18_16.Text
                    End If
                    If Not TextBox18_17.Text = "" Then
                        schema.campo(17) = TextBox18_17.Text
                    End If
                    If Not TextBox18_18.Text = "" Then
                        schema.campo(18) = TextBox18_18.Text
                    End If
                    If Not TextBox18_19.Text = "" Then
                        schema.campo(19) = TextBox18_19.Text
                    End If
                    If Not TextBox18_20.Text = "" Then
                        ' TextBox18_20 fills slot 20, the last text slot. The flag block starts
                        ' right after it.
                        schema.campo(20) = TextBox18_20.Text
                    End If
                    If CheckBox18_0.Checked = True Then
                        ' Worked example: CheckBox18_0 lands at 21 + 0 = 21.
                        schema.campo(21) = "S"
                    End If
                    If CheckBox18_1.Checked = True Then
                        schema.campo(22) = "S"
                    End If
                    If CheckBox18_2.Checked = True Then
                        schema.campo(23) = "S"
                    End If
                    If CheckBox18_3.Checked = True Then
                        schema.campo(24) = "S"
                    End If
                    If CheckBox18_4.Checked = True Then
                        schema.campo(25) = "S"
                    End If
                    If CheckBox18_5.Checked = True Then
                        schema.campo(26) = "S"
                    End If
                    If CheckBox18_6.Checked = True Then
                        schema.campo(27) = "S"
                    End If
                    If CheckBox18_7.Checked = True Then
                        schema.campo(28) = "S"
                    End If
                    If CheckBox18_8.Checked = True Then
                        schema.campo(29) = "S"
                    End If
                    If CheckBox18_9.Checked = True Then
                        schema.campo(30) = "S"
                    End If
                    If CheckBox18_10.Checked = True Then
                        schema.campo(31) = "S"
                    End If
                    If CheckBox18_11.Checked = True Then
                        schema.campo(32) = "S"
                    End If
                    If CheckBox18_12.Checked = True Then
                        schema.campo(33) = "S"
                    End If
                    If CheckBox18_13.Checked = True Then
                        schema.campo(34) = "S"
                    End If
                    If CheckBox18_14.Checked = True Then
                        schema.campo(35) = "S"
                    End If
                    If CheckBox18_15.Checked = True Then
                        schema.campo(36) = "S"
                    End If
                    If CheckBox18_16.Checked = True Then
                        schema.campo(37) = "S"
                    End If
                    If CheckBox18_17.Checked = True Then
                        schema.campo(38) = "S"
                    End If
                    If CheckBox18_18.Checked = True Then
                        schema.campo(39) = "S"
                    End If
                    If CheckBox18_19.Checked = True Then
                        schema.campo(40) = "S"
                    End If
                    If CheckBox18_20.Checked = True Then
                        schema.campo(41) = "S"
                    End If
                    If CheckBox18_21.Checked = True Then
                        ' Worked example: CheckBox18_21 lands at 21 + 21 = 42, in the middle of
                        ' the flag block.
                        schema.campo(42) = "S"
                    End If
                    If CheckBox18_22.Checked = True Then
                        schema.campo(43) = "S"
                    End If
                    If CheckBox18_23.Checked = True Then
                        schema.campo(44) = "S"
                    End If
                    If CheckBox18_24.Checked = True Then
                        schema.campo(45) = "S"
                    End If
                    If CheckBox18_25.Checked = True Then
                        schema.campo(46) = "S"
                    End If
                    If CheckBox18_26.Checked = True Then
                        schema.campo(47) = "S"
                    End If
                    If CheckBox18_27.Checked = True Then
                        schema.campo(48) = "S"
                    End If
                    If CheckBox18_28.Checked = True Then
                        schema.campo(49) = "S"
                    End If
                    If CheckBox18_29.Checked = True Then
                        schema.campo(50) = "S"
                    End If
                    If CheckBox18_30.Checked = True Then
                        schema.campo(51) = "S"
                    End If
                    If CheckBox18_31.Checked = True Then
                        schema.campo(52) = "S"
                    End If
                    If CheckBox18_32.Checked = True Then
                        schema.campo(53) = "S"
                    End If
                    If CheckBox18_33.Checked = True Then
                        schema.campo(54) = "S"
                    End If
                    If CheckBox18_34.Checked = True Then
                        schema.campo(55) = "S"
                    End If
                    If CheckBox18_35.Checked = True Then
                        schema.campo(56) = "S"
                    End If
                    If CheckBox18_36.Checked = True Then
                        schema.campo(57) = "S"
                    End If
                    If CheckBox18_37.Checked = True Then
                        schema.campo(58) = "S"
                    End If
                    If CheckBox18_38.Checked = True Then
                        schema.campo(59) = "S"
                    End If
                    If CheckBox18_39.Checked = True Then
                        schema.campo(60) = "S"
                    End If
                    If CheckBox18_40.Checked = True Then
                        schema.campo(61) = "S"
                    End If
                    If CheckBox18_41.Checked = True Then
                        schema.campo(62) = "S"
                    End If
                    If CheckBox18_42.Checked = True Then
                        ' Worked example: CheckBox18_42 lands at 21 + 42 = 63, the last slot exam
                        ' 18 writes.
                        schema.campo(63) = "S"
                    End If

                ' One text box fills slot 0, then CheckBox19_k goes to campo(1 + k), so
                ' CheckBox19_13 ends at slot 14.
                Case 19

                    ' Exams 19 and 21 share one shape: a single text slot at 0, with every later
                    ' slot taken by flags.
                    If Not TextBox19_0.Text = "" Then
                        schema.campo(0) = TextBox19_0.Text
                    End If
                    If CheckBox19_0.Checked = True Then
                        ' Worked example: CheckBox19_0 lands at 1 + 0 = 1, and CheckBox19_6 at 1 +
                        ' 6 = 7.
                        schema.campo(1) = "S"
                    End If
                    If CheckBox19_1.Checked = True Then
                        schema.campo(2) = "S"
                    End If
                    If CheckBox19_2.Checked = True Then
                        schema.campo(3) = "S"
                    End If
                    If CheckBox19_3.Checked = True Then
                        schema.campo(4) = "S"
                    End If
                    If CheckBox19_4.Checked = True Then
                        schema.campo(5) = "S"
                    End If
                    If CheckBox19_5.Checked = True Then
                        schema.campo(6) = "S"
                    End If
                    If CheckBox19_6.Checked = True Then
                        schema.campo(7) = "S"
                    End If
                    If CheckBox19_7.Checked = True Then
                        schema.campo(8) = "S"
                    End If
                    If CheckBox19_8.Checked = True Then
                        schema.campo(9) = "S"
                    End If
                    If CheckBox19_9.Checked = True Then
                        schema.campo(10) = "S"
                    End If
                    If CheckBox19_10.Checked = True Then
                        schema.campo(11) = "S"
                    End If
                    If CheckBox19_11.Checked = True Then
                        schema.campo(12) = "S"
                    End If
                    If CheckBox19_12.Checked = True Then
                        schema.campo(13) = "S"
                    End If
                    If CheckBox19_13.Checked = True Then
                        ' Slot 14 is the highest for exam 19, so campo needs at least 15 entries
                        ' when codEsame is 19.
                        schema.campo(14) = "S"
                    End If
                ' Ten text boxes fill slots 0 to 9, then CheckBox20_k goes to campo(10 + k), so
                ' CheckBox20_28 ends at slot 38.
                Case 20
                    ' Exam 20 has ten text slots, 0 to 9, the same text count as exam 6. Unlike
                    ' exam 6, 29 flags follow them.
                    If Not TextBox20_0.Text = "" Then
                        schema.campo(0) = TextBox20_0.Text
                    End If
                    If Not TextBox20_1.Text = "" Then
                        schema.campo(1) = TextBox20_1.Text
                    End If
                    If Not TextBox20_2.Text = "" Then
                        schema.campo(2) = TextBox20_2.Text
                    End If
                    If Not TextBox20_3.Text = "" Then
                        schema.campo(3) = TextBox20_3.Text
                    End If
                    If Not TextBox20_4.Text = "" Then
                        schema.campo(4) = TextBox20_4.Text
                    End If
                    If Not TextBox20_5.Text = "" Then
                        schema.campo(5) = TextBox20_5.Text
                    End If
                    If Not TextBox20_6.Text = "" Then
                        schema.campo(6) = TextBox20_6.Text
                    End If
                    If Not TextBox20_7.Text = "" Then
                        schema.campo(7) = TextBox20_7.Text
                    End If
                    If Not TextBox20_8.Text = "" Then
                        schema.campo(8) = TextBox20_8.Text
                    End If
                    If Not TextBox20_9.Text = "" Then
                        schema.campo(9) = TextBox20_9.Text
                    End If
                    If CheckBox20_0.Checked = True Then
                        ' Worked example: CheckBox20_0 lands at 10 + 0 = 10.
                        schema.campo(10) = "S"
                    End If
                    If CheckBox20_1.Checked = True Then
                        schema.campo(11) = "S"
                    End If
                    If CheckBox20_2.Checked = True Then
                        schema.campo(12) = "S"
                    End If
                    If CheckBox20_3.Checked = True Then
                        schema.campo(13) = "S"
                    End If
                    If CheckBox20_4.Checked = True Then
                        schema.campo(14) = "S"
                    End If
                    If CheckBox20_5.Checked = True Then
                        schema.campo(15) = "S"
                    End If
                    If CheckBox20_6.Checked = True Then
                        schema.campo(16) = "S"
                    End If
                    If CheckBox20_7.Checked = True Then
                        schema.campo(17) = "S"
                    End If
                    If CheckBox20_8.Checked = True Then
                        schema.campo(18) = "S"
                    End If
                    If CheckBox20_9.Checked = True Then
                        schema.campo(19) = "S"
                    End If
                    If CheckBox20_10.Checked = True Then
                        schema.campo(20) = "S"
                    End If
                    If CheckBox20_11.Checked = True Then
                        schema.campo(21) = "S"
                    End If
                    If CheckBox20_12.Checked = True Then
                        schema.campo(22) = "S"
                    End If
                    If CheckBox20_13.Checked = True Then
                        schema.campo(23) = "S"
                    End If
                    If CheckBox20_14.Checked = True Then
                        schema.campo(24) = "S"
                    End If
                    If CheckBox20_15.Checked = True Then
                        ' Worked example: CheckBox20_15 lands at 10 + 15 = 25.
                        schema.campo(25) = "S"
                    End If
                    If CheckBox20_16.Checked = True Then
                        schema.campo(26) = "S"
                    End If
                    If CheckBox20_17.Checked = True Then
                        schema.campo(27) = "S"
                    End If
                    If CheckBox20_18.Checked = True Then
                        schema.campo(28) = "S"
                    End If
                    If CheckBox20_19.Checked = True Then
                        schema.campo(29) = "S"
                    End If
                    If CheckBox20_20.Checked = True Then
                        schema.campo(30) = "S"
                    End If
                    If CheckBox20_21.Checked = True Then
                        schema.campo(31) = "S"
                    End If
                    If CheckBox20_22.Checked = True Then
                        schema.campo(32) = "S"
                    End If
                    If CheckBox20_23.Checked = True Then
                        schema.campo(33) = "S"
                    End If
                    If CheckBox20_24.Checked = True Then
                        schema.campo(34) = "S"
                    End If
                    If CheckBox20_25.Checked = True Then
                        schema.campo(35) = "S"
                    End If
                    If CheckBox20_26.Checked = True Then
                        schema.campo(36) = "S"
                    End If
                    If CheckBox20_27.Checked = True Then
                        schema.campo(37) = "S"
                    End If
                    If CheckBox20_28.Checked = True Then
                        ' Slot 38 is the highest for exam 20, so campo needs at least 39 entries
                        ' here.
                        schema.campo(38) = "S"
                    End If
                ' One text box fills slot 0, then 48 check boxes go to campo(1 + k), so
                ' CheckBox21_47 ends at slot 48.
                Case 21
                    ' Exam 21 has 48 check boxes, more than any other exam in this method. They
                    ' all follow the single text slot at 0.
                    If Not TextBox21_0.Text = "" Then
                        schema.campo(0) = TextBox21_0.Text
                    End If
                    If CheckBox21_0.Checked = True Then
                        ' Worked example: CheckBox21_0 lands at 1 + 0 = 1.
                        schema.campo(1) = "S"
                    End If
                    If CheckBox21_1.Checked = True Then
                        schema.campo(2) = "S"
                    End If
                    If CheckBox21_2.Checked = True Then
                        schema.campo(3) = "S"
                    End If
                    If CheckBox21_3.Checked = True Then
                        schema.campo(4) = "S"
                    End If
                    If CheckBox21_4.Checked = True Then
                        schema.campo(5) = "S"
                    End If
                    If CheckBox21_5.Checked = True Then
                        schema.campo(6) = "S"
                    End If
                    If CheckBox21_6.Checked = True Then
                        schema.campo(7) = "S"
                    End If
                    If CheckBox21_7.Checked = True Then
                        schema.campo(8) = "S"
                    End If
                    If CheckBox21_8.Checked = True Then
                        schema.campo(9) = "S"
                    End If
                    If CheckBox21_9.Checked = True Then
                        schema.campo(10) = "S"
                    End If
                    If CheckBox21_10.Checked = True Then
                        schema.campo(11) = "S"
                    End If
                    If CheckBox21_11.Checked = True Then
                        schema.campo(12) = "S"
                    End If
                    If CheckBox21_12.Checked = True Then
                        schema.campo(13) = "S"
                    End If
                    If CheckBox21_13.Checked = True Then
                        schema.campo(14) = "S"
                    End If
                    If CheckBox21_14.Checked = True Then
                        schema.campo(15) = "S"
                    End If
                    If CheckBox21_15.Checked = True Then
                        schema.campo(16) = "S"
                    End If
                    If CheckBox21_16.Checked = True Then
                        schema.campo(17) = "S"
                    End If
                    If CheckBox21_17.Checked = True Then
                        schema.campo(18) = "S"
                    End If
                    If CheckBox21_18.Checked = True Then
                        schema.campo(19) = "S"
                    End If
                    If CheckBox21_19.Checked = True Then
                        schema.campo(20) = "S"
                    End If
                    If CheckBox21_20.Checked = True Then
                        schema.campo(21) = "S"
                    End If
                    If CheckBox21_21.Checked = True Then
                        schema.campo(22) = "S"
                    End If
                    If CheckBox21_22.Checked = True Then
                        schema.campo(23) = "S"
                    End If
                    If CheckBox21_23.Checked = True Then
                        schema.campo(24) = "S"
                    End If
                    If CheckBox21_24.Checked = True Then
                        ' Worked example: CheckBox21_24 lands at 1 + 24 = 25.
                        schema.campo(25) = "S"
                    End If
                    If CheckBox21_25.Checked = True Then
                        schema.campo(26) = "S"
                    End If
                    If CheckBox21_26.Checked = True Then
                        schema.campo(27) = "S"
                    End If
                    If CheckBox21_27.Checked = True Then
                        schema.campo(28) = "S"
                    End If
                    If CheckBox21_28.Checked = True Then
                        schema.campo(29) = "S"
                    End If
                    If CheckBox21_29.Checked = True Then
                        schema.campo(30) = "S"
                    End If
                    If CheckBox21_30.Checked = True Then
                        schema.campo(31) = "S"
                    End If
                    If CheckBox21_31.Checked = True Then
                        schema.campo(32) = "S"
                    End If
                    If CheckBox21_32.Checked = True Then
                        schema.campo(33) = "S"
                    End If
                    If CheckBox21_33.Checked = True Then
                        schema.campo(34) = "S"
                    End If
                    If CheckBox21_34.Checked = True Then
                        schema.campo(35) = "S"
                    End If
                    If CheckBox21_35.Checked = True Then
                        schema.campo(36) = "S"
                    End If
                    If CheckBox21_36.Checked = True Then
                        schema.campo(37) = "S"
                    End If
                    If CheckBox21_37.Checked = True Then
                        schema.campo(38) = "S"
                    End If
                    If CheckBox21_38.Checked = True Then
                        schema.campo(39) = "S"
                    End If
                    If CheckBox21_39.Checked = True Then
                        schema.campo(40) = "S"
                    End If
                    If CheckBox21_40.Checked = True Then
                        schema.campo(41) = "S"
                    End If
                    If CheckBox21_41.Checked = True Then
                        schema.campo(42) = "S"
                    End If
                    If CheckBox21_42.Checked = True Then
                        schema.campo(43) = "S"
                    End If
                    If CheckBox21_43.Checked = True Then
                        schema.campo(44) = "S"
                    End If
                    If CheckBox21_44.Checked = True Then
                        schema.campo(45) = "S"
                    End If
                    If CheckBox21_45.Checked = True Then
                        schema.campo(46) = "S"
                    End If
                    If CheckBox21_46.Checked = True Then
                        schema.campo(47) = "S"
                    End If
                    If CheckBox21_47.Checked = True Then
                        ' Slot 48 is the highest for exam 21, so campo needs at least 49 entries
                        ' here.
                        schema.campo(48) = "S"
                    End If
                ' Six text boxes fill slots 0 to 5, then CheckBox22_k goes to campo(6 + k), up to
                ' slot 17.
                Case 22
                    ' Exam 22 starts with the same six text slots, 0 to 5, as exam 1. Its flags go
                    ' on past exam 1's last slot, 11, up to 17.
                    If Not TextBox22_0.Text = "" Then
                        schema.campo(0) = TextBox22_0.Text
                    End If
                    If Not TextBox22_1.Text = "" Then
                        schema.campo(1) = TextBox22_1.Text
                    End If
                    If Not TextBox22_2.Text = "" Then
                        schema.campo(2) = TextBox22_2.Text
                    End If
                    If Not TextBox22_3.Text = "" Then
                        schema.campo(3) = TextBox22_3.Text
                    End If
                    If Not TextBox22_4.Text = "" Then
                        schema.campo(4) = TextBox22_4.Text
                    End If
                    If Not TextBox22_5.Text = "" Then
                        schema.campo(5) = TextBox22_5.Text
                    End If
                    If CheckBox22_0.Checked = True Then
                        ' Worked example: CheckBox22_0 lands at 6 + 0 = 6, and CheckBox22_6 at 6 +
                        ' 6 = 12.
                        schema.campo(6) = "S"
                    End If
                    If CheckBox22_1.Checked = True Then
                        schema.campo(7) = "S"
                    End If
                    If CheckBox22_2.Checked = True Then
                        schema.campo(8) = "S"
                    End If
                    If CheckBox22_3.Checked = True Then
                        schema.campo(9) = "S"
                    End If
                    If CheckBox22_4.Checked = True Then
                        schema.campo(10) = "S"
                    End If
                    If CheckBox22_5.Checked = True Then
                        schema.campo(11) = "S"
                    End If
                    If CheckBox22_6.Checked = True Then
                        schema.campo(12) = "S"
                    End If
                    If CheckBox22_7.Checked = True Then
                        schema.campo(13) = "S"
                    End If
                    If CheckBox22_8.Checked = True Then
                        schema.campo(14) = "S"
                    End If
                    If CheckBox22_9.Checked = True Then
                        schema.campo(15) = "S"
                    End If
                    If CheckBox22_10.Checked = True Then
                        schema.campo(16) = "S"
                    End If
                    If CheckBox22_11.Checked = True Then
                        ' Slot 17 is the highest for exam 22, so campo needs at least 18 entries
                        ' here.
                        schema.campo(17) = "S"
                    End If
                ' Exam 23 is the only one that also reads combo boxes. Its 13 text boxes fill
                ' slots 0 to 12, its 16 check boxes fill 13 to 28, and the three combos fill 29 to
                ' 31.
                Case 23

                    ' Exam 23 fills text slots 0 to 12 in index order, the same way as the other
                    ' exams, before its flags and combos.
                    If Not TextBox23_0.Text = "" Then
                        schema.campo(0) = TextBox23_0.Text
                    End If
                    If Not TextBox23_1.Text = "" Then
                        schema.campo(1) = TextBox23_1.Text
                    End If

                    If Not TextBox23_2.Text = "" Then
                        schema.campo(2) = TextBox23_2.Text
                    End If
                    If Not TextBox23_3.Text = "" Then
                        schema.campo(3) = TextBox23_3.Text
                    End If
                    If Not TextBox23_4.Text = "" Then
                        schema.campo(4) = TextBox23_4.Text
                    End If
                    If Not TextBox23_5.Text = "" Then
                        schema.campo(5) = TextBox23_5.Text
                    End If
                    ' Worked example: a value in TextBox23_6 goes to campo(6). The text rule is
                    ' the same as in the other exams, so nothing about the combos affects slots 0
                    ' to 12.
                    If Not TextBox23_6.Text = "" Then
                        schema.campo(6) = TextBox23_6.Text
                    End If
                    If Not TextBox23_7.Text = "" Then
                        schema.campo(7) = TextBox23_7.Text
                    End If
                    If Not TextBox23_8.Text = "" Then
                        schema.campo(8) = TextBox23_8.Text
                    End If
                    If Not TextBox23_9.Text = "" Then
                        schema.campo(9) = TextBox23_9.Text
                    End If
                    If Not TextBox23_10.Text = "" Then
                        schema.campo(10) = TextBox23_10.Text
                    End If
                    If Not TextBox23_11.Text = "" Then
                        schema.campo(11) = TextBox23_11.Text
                    End If
                    If Not TextBox23_12.Text = "" Then
                        schema.campo(12) = TextBox23_12.Text
                    End If
                    ' The check boxes of exam 23 start right after text slot 12, so CheckBox23_k
                    ' goes to campo(13 + k), and CheckBox23_15 ends at slot 28.
                    If CheckBox23_0.Checked = True Then
                        ' Worked example: thirteen text slots put CheckBox23_0 at 13 + 0 = 13, and
                        ' CheckBox23_7 at 13 + 7 = 20.
                        schema.campo(13) = "S"
                    End If
                    If CheckBox23_1.Checked = True Then
                        schema.campo(14) = "S"
                    End If
                    If CheckBox23_2.Checked = True Then
                        schema.campo(15) = "S"
                    End If
                    If CheckBox23_3.Checked = True Then
                        schema.campo(16) = "S"
                    End If
                    If CheckBox23_4.Checked = True Then
                        schema.campo(17) = "S"
                    End If
                    If CheckBox23_5.Checked = True Then
                        schema.campo(18) = "S"
                    End If
                    If CheckBox23_6.Checked = True Then
                        schema.campo(19) = "S"
                    End If
                    If CheckBox23_7.Checked = True Then
                        schema.campo(20) = "S"
                    End If
                    If CheckBox23_8.Checked = True Then
                        schema.campo(21) = "S"
                    End If
                    If CheckBox23_9.Checked = True Then
                        schema.campo(22) = "S"
                    End If
                    If CheckBox23_10.Checked = True Then
                        schema.campo(23) = "S"
                    End If
                    If CheckBox23_11.Checked = True Then
                        schema.campo(24) = "S"
                    End If
                    If CheckBox23_12.Checked = True Then
                        schema.campo(25) = "S"
                    End If
                    If CheckBox23_13.Checked = True Then
                        schema.campo(26) = "S"
                    End If
                    If CheckBox23_14.Checked = True Then
                        schema.campo(27) = "S"
                    End If
                    If CheckBox23_15.Checked = True Then
                        ' CheckBox23_15 fills slot 28, and the combos start at 29. The three
                        ' blocks of exam 23 sit back to back from 0 to 31, so campo needs at least
                        ' 32 entries for this exam.
                        schema.campo(28) = "S"
                    End If
                    ' Each combo is stored one-based, as text. SelectedIndex 0 becomes "1" and 2
                    ' becomes "3". The -1 that WinForms reports when nothing is selected becomes
                    ' "0". Unlike the text and check box slots, slots 29 to 31 are written on
                    ' every save, so they never keep what Reset left.
                    schema.campo(29) = CStr(CDbl(CStr(ComboBox23_0.SelectedIndex)) + 1)
                    ' Same one-based rule as slot 29. SelectedIndex is a whole number, so the trip
                    ' through CStr and CDbl yields plain digits with no decimal part.
                    schema.campo(30) = CStr(CDbl(CStr(ComboBox23_1.SelectedIndex)) + 1)
                    ' Same rule again. An empty selection here stores "0", not the value Reset
                    ' left.
                    schema.campo(31) = CStr(CDbl(CStr(ComboBox23_2.SelectedIndex)) + 1)

            End Select
            ' actEsame is replaced only when DatiValidi returns True. Otherwise every value read
            ' from the form is dropped, and actEsame keeps the record it held before this call.
            If schema.DatiValidi(True, True) Then
                ' This assignment is the last step inside the Try. An exception anywhere above,
                ' such as an index past the end of campo, therefore leaves actEsame exactly as it
                ' was.
                actEsame = schema
            End If
        Catch ex As Exception
            ' Any failure while filling schema ends here, including one raised by eliminaSpazi,
            ' troncaTesti or Reset. The exception is not rethrown, so SalvaDati returns normally
            ' whether or not the record was kept.
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

End Class
