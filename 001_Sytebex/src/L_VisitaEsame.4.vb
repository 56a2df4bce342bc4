' Replaces the display text of the form's controls with strings fetched by numeric key through
' FunzioniLoc.systemDB.VociLingua. LeggiLabel is the only method here and runs in two stages. It
' first retitles the controls that always exist: one check box, three tool strip buttons and
' twenty-three tab pages. It then reads actEsame.codEsame and retitles only the check boxes,
' labels and group boxes whose names carry that code as a prefix. A single Try wraps both stages,
' so a failure at any assignment leaves every later control with its earlier text.
Imports System.Data.OleDb
Imports GestioneDB
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class L_VisitaEsame
    Inherits System.Windows.Forms.Form

#Region "Modifica interfaccia"


    ''' <summary>
    ''' Called with no arguments; everything it needs comes from form fields: the designer-created
    ''' controls and actEsame. Results for calls that pass a control's own Text as the second
    ''' argument depend on that text at call time. A repeat call therefore hands VociLingua text
    ''' that an earlier call may already have replaced, while calls passing an empty string do not
    ''' depend on the control's current state.
    ''' </summary>
    Private Sub LeggiLabel()

        ' One handler covers the whole method. If the tab-page block succeeds but actEsame is
        ' Nothing, reading codEsame throws here, and the per-code controls keep their designer
        ' text while the tab titles are already translated.
        Try
            If editabile Then

            Else

            End If

            ' Set before and outside the Select Case, so this check box is retitled whatever the
            ' current code is, including codes that have no branch below.
            CheckBoxCompatibile.Text = FunzioniLoc.systemDB.VociLingua(3781, CheckBoxCompatibile.Text)


            ' These three calls share the same key and differ only in the literal second argument.
            ' Any difference in the resulting button texts therefore depends on how VociLingua
            ' uses that second argument, not on the key.
            StampaQToolStripButton.Text = FunzioniLoc.systemDB.VociLingua(9999, "Stampa questionario")
            SalvaEsciToolStripButton.Text = FunzioniLoc.systemDB.VociLingua(9999, "Salva ed esci")
            AnnullaEsciToolStripButton.Text = FunzioniLoc.systemDB.VociLingua(9999, "Esci senza salvare")
            ' Every tab page is retitled regardless of codEsame, so tabs belonging to other codes
            ' get translated titles too. Each call passes the tab's current title as the second
            ' argument, keeping it tied to the designer value on a first call.
            TabPage1.Text = FunzioniLoc.systemDB.VociLingua(3178, TabPage1.Text)
            TabPage2.Text = FunzioniLoc.systemDB.VociLingua(3179, TabPage2.Text)
            TabPage3.Text = FunzioniLoc.systemDB.VociLingua(3180, TabPage3.Text)
            TabPage4.Text = FunzioniLoc.systemDB.VociLingua(3181, TabPage4.Text)
            TabPage5.Text = FunzioniLoc.systemDB.VociLingua(3182, TabPage5.Text)
            TabPage6.Text = FunzioniLoc.systemDB.VociLingua(3183, TabPage6.Text)
            TabPage7.Text = FunzioniLoc.systemDB.VociLingua(3184, TabPage7.Text)
            TabPage8.Text = FunzioniLoc.systemDB.VociLingua(3185, TabPage8.Text)
            TabPage9.Text = FunzioniLoc.systemDB.VociLingua(3186, TabPage9.Text)
            TabPage10.Text = FunzioniLoc.systemDB.VociLingua(3187, TabPage10.Text)
            TabPage11.Text = FunzioniLoc.systemDB.VociLingua(3188, TabPage11.Text)
            TabPage12.Text = FunzioniLoc.systemDB.VociLingua(3189, TabPage12.Text)
            TabPage13.Text = FunzioniLoc.systemDB.VociLingua(3190, TabPage13.Text)
            TabPage14.Text = FunzioniLoc.systemDB.VociLingua(3191, TabPage14.Text)
            ' The keys stop being consecutive from here: 3178 through 3191 cover TabPage1 to
            ' TabPage14, and TabPage15 onward each use an unrelated key. Renumbering tabs cannot
            ' be done by shifting an offset.
            TabPage15.Text = FunzioniLoc.systemDB.VociLingua(5148, TabPage15.Text)
            TabPage16.Text = FunzioniLoc.systemDB.VociLingua(3349, TabPage16.Text)
            TabPage17.Text = FunzioniLoc.systemDB.VociLingua(3193, TabPage17.Text)


            ' TabPage18 to TabPage20 take consecutive keys 3360 to 3362; TabPage21, TabPage22 and
            ' TabPage23 each use a separate key.
            TabPage18.Text = FunzioniLoc.systemDB.VociLingua(3360, TabPage18.Text)
            TabPage19.Text = FunzioniLoc.systemDB.VociLingua(3361, TabPage19.Text)
            TabPage20.Text = FunzioniLoc.systemDB.VociLingua(3362, TabPage20.Text)
            TabPage21.Text = FunzioniLoc.systemDB.VociLingua(3541, TabPage21.Text)

            TabPage22.Text = FunzioniLoc.systemDB.VociLingua(5162, TabPage22.Text)

            TabPage23.Text = FunzioniLoc.systemDB.VociLingua(5641, TabPage23.Text)

            ' Only the branch matching the current code runs, so controls named for other codes
            ' keep their designer text. Codes 3, 5 and 17 have empty branches. A value outside 1
            ' to 23 matches no Case, and without a Case Else the method finishes after the tab
            ' titles without raising anything.
            Select Case actEsame.codEsame
                ' Like case 23, this branch passes each control's current Text as the second
                ' argument. Cases 2 to 22 pass an empty string instead, so a control added here
                ' should follow the branch's own convention.
                Case 1
                    CheckBox1_0.Text = FunzioniLoc.systemDB.VociLingua(3211, CheckBox1_0.Text)
                    CheckBox1_1.Text = FunzioniLoc.systemDB.VociLingua(3214, CheckBox1_1.Text)
                    CheckBox1_2.Text = FunzioniLoc.systemDB.VociLingua(3215, CheckBox1_2.Text)
                    CheckBox1_3.Text = FunzioniLoc.systemDB.VociLingua(3217, CheckBox1_3.Text)
                    CheckBox1_4.Text = FunzioniLoc.systemDB.VociLingua(3218, CheckBox1_4.Text)
                    CheckBox1_5.Text = FunzioniLoc.systemDB.VociLingua(3219, CheckBox1_5.Text)
                    ' Label1_1 uses key 3221, the same key that case 23 later assigns to four of
                    ' its labels, so those controls end up with the same looked-up text.
                    Label1_0.Text = FunzioniLoc.systemDB.VociLingua(3220, Label1_0.Text)
                    Label1_1.Text = FunzioniLoc.systemDB.VociLingua(3221, Label1_1.Text)
                    Label1_2.Text = FunzioniLoc.systemDB.VociLingua(3222, Label1_2.Text)
                    Label1_3.Text = FunzioniLoc.systemDB.VociLingua(3223, Label1_3.Text)
                    Label1_4.Text = FunzioniLoc.systemDB.VociLingua(3224, Label1_4.Text)
                    Label1_5.Text = FunzioniLoc.systemDB.VociLingua(3225, Label1_5.Text)
                ' The nine labels draw on only three keys. Label2_0 to Label2_2 share 3241,
                ' Label2_3 and Label2_4 share 3242, and Label2_5 and Label2_6 share 3243, so each
                ' group shows one repeated caption.
                Case 2
                    ' Check box keys run from 3226 to 3237 but skip 3227, which this branch never
                    ' uses. The last check box jumps to 3240, and key 3227 is reused by case 10
                    ' for CheckBox10_2.
                    CheckBox2_0.Text = FunzioniLoc.systemDB.VociLingua(3226, "")
                    CheckBox2_1.Text = FunzioniLoc.systemDB.VociLingua(3228, "")
                    CheckBox2_2.Text = FunzioniLoc.systemDB.VociLingua(3229, "")
                    CheckBox2_3.Text = FunzioniLoc.systemDB.VociLingua(3230, "")
                    CheckBox2_4.Text = FunzioniLoc.systemDB.VociLingua(3231, "")
                    CheckBox2_5.Text = FunzioniLoc.systemDB.VociLingua(3232, "")
                    CheckBox2_6.Text = FunzioniLoc.systemDB.VociLingua(3233, "")
                    CheckBox2_7.Text = FunzioniLoc.systemDB.VociLingua(3234, "")
                    CheckBox2_8.Text = FunzioniLoc.systemDB.VociLingua(3235, "")
                    CheckBox2_9.Text = FunzioniLoc.systemDB.VociLingua(3236, "")
                    CheckBox2_10.Text = FunzioniLoc.systemDB.VociLingua(3237, "")
                    CheckBox2_11.Text = FunzioniLoc.systemDB.VociLingua(3240, "")
                    Label2_0.Text = FunzioniLoc.systemDB.VociLingua(3241, "")
                    Label2_1.Text = FunzioniLoc.systemDB.VociLingua(3241, "")
                    Label2_2.Text = FunzioniLoc.systemDB.VociLingua(3241, "")
                    Label2_3.Text = FunzioniLoc.systemDB.VociLingua(3242, "")
                    Label2_4.Text = FunzioniLoc.systemDB.VociLingua(3242, "")
                    Label2_5.Text = FunzioniLoc.systemDB.VociLingua(3243, "")
                    Label2_6.Text = FunzioniLoc.systemDB.VociLingua(3243, "")
                ' Codes 3, 5 and 17 have no statements, so for them only the check box, buttons
                ' and tab pages set above change text.
                Case 3
                Case 4
                    ' CheckBox4_0 to CheckBox4_8 take consecutive keys 3506 to 3514. The labels
                    ' then start at 3515, directly after the last check box key.
                    CheckBox4_0.Text = FunzioniLoc.systemDB.VociLingua(3506, "")
                    CheckBox4_1.Text = FunzioniLoc.systemDB.VociLingua(3507, "")
                    CheckBox4_2.Text = FunzioniLoc.systemDB.VociLingua(3508, "")
                    CheckBox4_3.Text = FunzioniLoc.systemDB.VociLingua(3509, "")
                    CheckBox4_4.Text = FunzioniLoc.systemDB.VociLingua(3510, "")
                    CheckBox4_5.Text = FunzioniLoc.systemDB.VociLingua(3511, "")
                    CheckBox4_6.Text = FunzioniLoc.systemDB.VociLingua(3512, "")
                    CheckBox4_7.Text = FunzioniLoc.systemDB.VociLingua(3513, "")
                    CheckBox4_8.Text = FunzioniLoc.systemDB.VociLingua(3514, "")
                    Label4_0.Text = FunzioniLoc.systemDB.VociLingua(3515, "")
                    Label4_1.Text = FunzioniLoc.systemDB.VociLingua(3516, "")
                    Label4_2.Text = FunzioniLoc.systemDB.VociLingua(3517, "")
                    ' Labels are not one key each: Label4_0, 4_4, 4_5 and 4_6 all use 3515, and
                    ' Label4_1 and 4_3 both use 3516, so these pairs display identical text.
                    Label4_3.Text = FunzioniLoc.systemDB.VociLingua(3516, "")
                    Label4_4.Text = FunzioniLoc.systemDB.VociLingua(3515, "")
                    Label4_5.Text = FunzioniLoc.systemDB.VociLingua(3515, "")
                    Label4_6.Text = FunzioniLoc.systemDB.VociLingua(3515, "")
                Case 5
                ' Codes 6, 7, 8, 13, 14 and 16 relabel only Label controls. Any check boxes or
                ' group boxes those tabs may hold keep their designer text.
                Case 6
                    Label6_0.Text = FunzioniLoc.systemDB.VociLingua(3202, "")
                    Label6_1.Text = FunzioniLoc.systemDB.VociLingua(3203, "")
                    Label6_2.Text = FunzioniLoc.systemDB.VociLingua(3204, "")
                    Label6_3.Text = FunzioniLoc.systemDB.VociLingua(3205, "")
                    Label6_4.Text = FunzioniLoc.systemDB.VociLingua(3206, "")
                    Label6_5.Text = FunzioniLoc.systemDB.VociLingua(3207, "")
                Case 7
                    Label7_0.Text = FunzioniLoc.systemDB.VociLingua(3341, "")
                    Label7_1.Text = FunzioniLoc.systemDB.VociLingua(3342, "")
                    Label7_2.Text = FunzioniLoc.systemDB.VociLingua(3343, "")
                    Label7_3.Text = FunzioniLoc.systemDB.VociLingua(3344, "")
                    Label7_4.Text = FunzioniLoc.systemDB.VociLingua(3345, "")
                    Label7_5.Text = FunzioniLoc.systemDB.VociLingua(3346, "")
                    ' Key 3216 closes the label list of cases 7, 8, 9, 10, 13, 14 and 16. Changing
                    ' what that key returns alters the last label of every one of these codes at
                    ' once.
                    Label7_6.Text = FunzioniLoc.systemDB.VociLingua(3216, "")
                Case 8
                    Label8_0.Text = FunzioniLoc.systemDB.VociLingua(3355, "")
                    Label8_1.Text = FunzioniLoc.systemDB.VociLingua(3356, "")
                    Label8_2.Text = FunzioniLoc.systemDB.VociLingua(3357, "")
                    Label8_3.Text = FunzioniLoc.systemDB.VociLingua(3358, "")
                    Label8_4.Text = FunzioniLoc.systemDB.VociLingua(3359, "")
                    Label8_5.Text = FunzioniLoc.systemDB.VociLingua(3216, "")
                ' Codes 9 and 10 share the same two check box keys, 3212 and 3213, and the same
                ' first label key, 3336. Their first captions always match each other.
                Case 9
                    CheckBox9_0.Text = FunzioniLoc.systemDB.VociLingua(3212, "")
                    CheckBox9_1.Text = FunzioniLoc.systemDB.VociLingua(3213, "")
                    Label9_0.Text = FunzioniLoc.systemDB.VociLingua(3336, "")
                    Label9_1.Text = FunzioniLoc.systemDB.VociLingua(3216, "")
                Case 10
                    CheckBox10_0.Text = FunzioniLoc.systemDB.VociLingua(3212, "")
                    CheckBox10_1.Text = FunzioniLoc.systemDB.VociLingua(3213, "")
                    ' CheckBox10_2 uses key 3227, the key skipped in the sequence of case 2.
                    CheckBox10_2.Text = FunzioniLoc.systemDB.VociLingua(3227, "")
                    Label10_0.Text = FunzioniLoc.systemDB.VociLingua(3336, "")
                    Label10_1.Text = FunzioniLoc.systemDB.VociLingua(3238, "")
                    Label10_2.Text = FunzioniLoc.systemDB.VociLingua(3239, "")
                    Label10_3.Text = FunzioniLoc.systemDB.VociLingua(3216, "")
                ' This is the first branch that also retitles group boxes. The four group boxes
                ' take keys 3422 to 3425, the single check box takes 3426, and the labels follow
                ' without a gap.
                Case 11
                    GroupBox11_0.Text = FunzioniLoc.systemDB.VociLingua(3422, "")
                    GroupBox11_1.Text = FunzioniLoc.systemDB.VociLingua(3423, "")
                    GroupBox11_2.Text = FunzioniLoc.systemDB.VociLingua(3424, "")
                    GroupBox11_3.Text = FunzioniLoc.systemDB.VociLingua(3425, "")
                    ' Label11_0 to Label11_22 use one key each, consecutive from 3427 to 3449, so
                    ' label index n maps to key 3427 plus n. For example, Label11_10 gets 3437.
                    CheckBox11_0.Text = FunzioniLoc.systemDB.VociLingua(3426, "")
                    Label11_0.Text = FunzioniLoc.systemDB.VociLingua(3427, "")
                    Label11_1.Text = FunzioniLoc.systemDB.VociLingua(3428, "")
                    Label11_2.Text = FunzioniLoc.systemDB.VociLingua(3429, "")
                    Label11_3.Text = FunzioniLoc.systemDB.VociLingua(3430, "")
                    Label11_4.Text = FunzioniLoc.systemDB.VociLingua(3431, "")
                    Label11_5.Text = FunzioniLoc.systemDB.VociLingua(3432, "")
                    Label11_6.Text = FunzioniLoc.systemDB.VociLingua(3433, "")
                    Label11_7.Text = FunzioniLoc.systemDB.VociLingua(3434, "")
                    Label11_8.Text = FunzioniLoc.systemDB.VociLingua(3435, "")
                    Label11_9.Text = FunzioniLoc.systemDB.VociLingua(3436, "")
                    Label11_10.Text = FunzioniLoc.systemDB.VociLingua(3437, "")
                    Label11_11.Text = FunzioniLoc.systemDB.VociLingua(3438, "")
                    Label11_12.Text = FunzioniLoc.systemDB.VociLingua(3439, "")
                    Label11_13.Text = FunzioniLoc.systemDB.VociLingua(3440, "")
                    Label11_14.Text = FunzioniLoc.systemDB.VociLingua(3441, "")
                    Label11_15.Text = FunzioniLoc.systemDB.VociLingua(3442, "")
                    Label11_16.Text = FunzioniLoc.systemDB.VociLingua(3443, "")
                    Label11_17.Text = FunzioniLoc.systemDB.VociLingua(3444, "")
                    Label11_18.Text = FunzioniLoc.systemDB.VociLingua(3445, "")
                    Label11_19.Text = FunzioniLoc.systemDB.VociLingua(3446, "")
                    Label11_20.Text = FunzioniLoc.systemDB.VociLingua(3447, "")
                    Label11_21.Text = FunzioniLoc.systemDB.VociLingua(3448, "")
                    Label11_22.Text = FunzioniLoc.systemDB.VociLingua(3449, "")
                ' The group box keys 3408 to 3410 come after the check box keys 3406 and 3407 used
                ' below, so keys here are not in control order.
                Case 12
                    GroupBox12_0.Text = FunzioniLoc.systemDB.VociLingua(3408, "")
                    GroupBox12_1.Text = FunzioniLoc.systemDB.VociLingua(3409, "")
                    GroupBox12_2.Text = FunzioniLoc.systemDB.VociLingua(3410, "")
                    ' CheckBox12_0 and CheckBox12_2 share key 3406 and show the same text.
                    CheckBox12_0.Text = FunzioniLoc.systemDB.VociLingua(3406, "")
                    ' This text joins two lookups with a single space. The second lookup, key
                    ' 3407, is shared with CheckBox12_3, whose own first part comes from 3421. If
                    ' the first lookup returns an empty string, the check box text begins with a
                    ' space.
                    CheckBox12_1.Text = FunzioniLoc.systemDB.VociLingua(3418, "") & " " & FunzioniLoc.systemDB.VociLingua(3407, "")
                    CheckBox12_2.Text = FunzioniLoc.systemDB.VociLingua(3406, "")
                    CheckBox12_3.Text = FunzioniLoc.systemDB.VociLingua(3421, "") & " " & FunzioniLoc.systemDB.VociLingua(3407, "")
                    Label12_0.Text = FunzioniLoc.systemDB.VociLingua(3411, "")
                    Label12_1.Text = FunzioniLoc.systemDB.VociLingua(3412, "")
                    Label12_2.Text = FunzioniLoc.systemDB.VociLingua(3413, "")
                    Label12_3.Text = FunzioniLoc.systemDB.VociLingua(3414, "")
                    Label12_4.Text = FunzioniLoc.systemDB.VociLingua(3415, "")
                    Label12_5.Text = FunzioniLoc.systemDB.VociLingua(3416, "")
                    Label12_6.Text = FunzioniLoc.systemDB.VociLingua(3417, "")
                    ' Label12_7 and Label12_8 repeat keys 3415 and 3416 from Label12_4 and
                    ' Label12_5, so each of those pairs shows identical text.
                    Label12_7.Text = FunzioniLoc.systemDB.VociLingua(3415, "")
                    Label12_8.Text = FunzioniLoc.systemDB.VociLingua(3416, "")
                    Label12_9.Text = FunzioniLoc.systemDB.VociLingua(3419, "")
                    Label12_10.Text = FunzioniLoc.systemDB.VociLingua(3420, "")
                ' Key 3336 appears here as the fifth label. Codes 9 and 10 use the same key for
                ' their first label.
                Case 13
                    Label13_0.Text = FunzioniLoc.systemDB.VociLingua(3337, "")
                    Label13_1.Text = FunzioniLoc.systemDB.VociLingua(3338, "")
                    Label13_2.Text = FunzioniLoc.systemDB.VociLingua(3339, "")
                    Label13_3.Text = FunzioniLoc.systemDB.VociLingua(3340, "")
                    Label13_4.Text = FunzioniLoc.systemDB.VociLingua(3336, "")
                    Label13_5.Text = FunzioniLoc.systemDB.VociLingua(3216, "")
                Case 14
                    Label14_0.Text = FunzioniLoc.systemDB.VociLingua(3347, "")
                    Label14_1.Text = FunzioniLoc.systemDB.VociLingua(3348, "")
                    Label14_2.Text = FunzioniLoc.systemDB.VociLingua(3216, "")
                ' Keys mix two ranges. GroupBox15_0 to 15_2 and Label15_0 to 15_2 come from the
                ' 3451 to 3456 range, while GroupBox15_3 and Label15_3 to 15_10 come from the 5149
                ' to 5157 range. Label15_11 returns to the first range with 3457.
                Case 15
                    GroupBox15_0.Text = FunzioniLoc.systemDB.VociLingua(3451, "")
                    GroupBox15_1.Text = FunzioniLoc.systemDB.VociLingua(3452, "")
                    GroupBox15_2.Text = FunzioniLoc.systemDB.VociLingua(3453, "")
                    GroupBox15_3.Text = FunzioniLoc.systemDB.VociLingua(5149, "")
                    Label15_0.Text = FunzioniLoc.systemDB.VociLingua(3454, "")
                    Label15_1.Text = FunzioniLoc.systemDB.VociLingua(3455, "")
                    Label15_2.Text = FunzioniLoc.systemDB.VociLingua(3456, "")
                    Label15_3.Text = FunzioniLoc.systemDB.VociLingua(5150, "")
                    Label15_4.Text = FunzioniLoc.systemDB.VociLingua(5151, "")
                    Label15_5.Text = FunzioniLoc.systemDB.VociLingua(5152, "")
                    Label15_6.Text = FunzioniLoc.systemDB.VociLingua(5153, "")
                    Label15_7.Text = FunzioniLoc.systemDB.VociLingua(5154, "")
                    Label15_8.Text = FunzioniLoc.systemDB.VociLingua(5155, "")
                    Label15_9.Text = FunzioniLoc.systemDB.VociLingua(5156, "")
                    Label15_10.Text = FunzioniLoc.systemDB.VociLingua(5157, "")
                    Label15_11.Text = FunzioniLoc.systemDB.VociLingua(3457, "")
                Case 16
                    Label16_0.Text = FunzioniLoc.systemDB.VociLingua(3350, "")
                    Label16_1.Text = FunzioniLoc.systemDB.VociLingua(3351, "")
                    Label16_2.Text = FunzioniLoc.systemDB.VociLingua(3352, "")
                    Label16_3.Text = FunzioniLoc.systemDB.VociLingua(3353, "")
                    Label16_4.Text = FunzioniLoc.systemDB.VociLingua(3354, "")
                    Label16_5.Text = FunzioniLoc.systemDB.VociLingua(3216, "")
                ' The empty branch for code 17 exists only so that code 17 is listed explicitly;
                ' behaviour is identical to an unlisted code.
                Case 17
                Case 18
                    ' Check boxes given the literal "_" bypass VociLingua entirely, so their text
                    ' is the same in every language and is not affected by the lookup.
                    CheckBox18_0.Text = "_"
                    CheckBox18_1.Text = "_"
                    CheckBox18_2.Text = "_"
                    ' From CheckBox18_3 to CheckBox18_8, keys 3470 and 3471 alternate. Odd-indexed
                    ' boxes in this run get 3470 and even-indexed ones get 3471. The same pattern
                    ' repeats for CheckBox18_12 to 18_17.
                    CheckBox18_3.Text = FunzioniLoc.systemDB.VociLingua(3470, "")
                    CheckBox18_4.Text = FunzioniLoc.systemDB.VociLingua(3471, "")
                    CheckBox18_5.Text = FunzioniLoc.systemDB.VociLingua(3470, "")
                    CheckBox18_6.Text = FunzioniLoc.systemDB.VociLingua(3471, "")
                    CheckBox18_7.Text = FunzioniLoc.systemDB.VociLingua(3470, "")
                    CheckBox18_8.Text = FunzioniLoc.systemDB.VociLingua(3471, "")
                    CheckBox18_9.Text = "_"
                    CheckBox18_10.Text = "_"
                    CheckBox18_11.Text = "_"
                    CheckBox18_12.Text = FunzioniLoc.systemDB.VociLingua(3470, "")
                    CheckBox18_13.Text = FunzioniLoc.systemDB.VociLingua(3471, "")
                    CheckBox18_14.Text = FunzioniLoc.systemDB.VociLingua(3470, "")
                    CheckBox18_15.Text = FunzioniLoc.systemDB.VociLingua(3471, "")
                    CheckBox18_16.Text = FunzioniLoc.systemDB.VociLingua(3470, "")
                    CheckBox18_17.Text = FunzioniLoc.systemDB.VociLingua(3471, "")
                    CheckBox18_18.Text = "_"

                    ' Only these three check boxes between the two underscore runs receive
                    ' distinct keys, 3472 to 3474.
                    CheckBox18_19.Text = FunzioniLoc.systemDB.VociLingua(3472, "")
                    CheckBox18_20.Text = FunzioniLoc.systemDB.VociLingua(3473, "")
                    CheckBox18_21.Text = FunzioniLoc.systemDB.VociLingua(3474, "")
                    CheckBox18_22.Text = "_"
                    CheckBox18_23.Text = "_"
                    CheckBox18_24.Text = "_"
                    CheckBox18_25.Text = "_"
                    CheckBox18_26.Text = "_"
                    CheckBox18_27.Text = "_"
                    CheckBox18_28.Text = "_"
                    CheckBox18_29.Text = "_"
                    CheckBox18_30.Text = "_"

                    ' CheckBox18_31 to CheckBox18_42 take consecutive keys, so index n maps to key
                    ' 3444 plus n. For example, CheckBox18_31 gets 3475 and CheckBox18_42 gets
                    ' 3486.
                    CheckBox18_31.Text = FunzioniLoc.systemDB.VociLingua(3475, "")
                    CheckBox18_32.Text = FunzioniLoc.systemDB.VociLingua(3476, "")
                    CheckBox18_33.Text = FunzioniLoc.systemDB.VociLingua(3477, "")
                    CheckBox18_34.Text = FunzioniLoc.systemDB.VociLingua(3478, "")
                    CheckBox18_35.Text = FunzioniLoc.systemDB.VociLingua(3479, "")
                    CheckBox18_36.Text = FunzioniLoc.systemDB.VociLingua(3480, "")
                    CheckBox18_37.Text = FunzioniLoc.systemDB.VociLingua(3481, "")
                    CheckBox18_38.Text = FunzioniLoc.systemDB.VociLingua(3482, "")
                    CheckBox18_39.Text = FunzioniLoc.systemDB.VociLingua(3483, "")
                    CheckBox18_40.Text = FunzioniLoc.systemDB.VociLingua(3484, "")
                    CheckBox18_41.Text = FunzioniLoc.systemDB.VociLingua(3485, "")
                    CheckBox18_42.Text = FunzioniLoc.systemDB.VociLingua(3486, "")



                    ' Label18_0 to 18_7 use consecutive keys from 3487. Label18_8 to 18_10 then
                    ' reuse 3491 to 3493 from Label18_4 to 18_6 before the sequence resumes at
                    ' 3495 for Label18_11.
                    Label18_0.Text = FunzioniLoc.systemDB.VociLingua(3487, "")
                    Label18_1.Text = FunzioniLoc.systemDB.VociLingua(3488, "")
                    Label18_2.Text = FunzioniLoc.systemDB.VociLingua(3489, "")
                    Label18_3.Text = FunzioniLoc.systemDB.VociLingua(3490, "")
                    Label18_4.Text = FunzioniLoc.systemDB.VociLingua(3491, "")
                    Label18_5.Text = FunzioniLoc.systemDB.VociLingua(3492, "")
                    Label18_6.Text = FunzioniLoc.systemDB.VociLingua(3493, "")
                    Label18_7.Text = FunzioniLoc.systemDB.VociLingua(3494, "")
                    Label18_8.Text = FunzioniLoc.systemDB.VociLingua(3491, "")
                    Label18_9.Text = FunzioniLoc.systemDB.VociLingua(3492, "")
                    Label18_10.Text = FunzioniLoc.systemDB.VociLingua(3493, "")
                    Label18_11.Text = FunzioniLoc.systemDB.VociLingua(3495, "")
                    Label18_12.Text = FunzioniLoc.systemDB.VociLingua(3496, "")
                    Label18_13.Text = FunzioniLoc.systemDB.VociLingua(3497, "")
                    Label18_14.Text = FunzioniLoc.systemDB.VociLingua(3498, "")
                    Label18_15.Text = FunzioniLoc.systemDB.VociLingua(3499, "")
                    Label18_16.Text = FunzioniLoc.systemDB.VociLingua(3500, "")
                    Label18_17.Text = FunzioniLoc.systemDB.VociLingua(3501, "")

                ' Every check box for code 19 gets the literal "_", so none of them depend on
                ' VociLingua. Only the labels below are looked up.
                Case 19
                    CheckBox19_0.Text = "_"
                    CheckBox19_1.Text = "_"
                    CheckBox19_2.Text = "_"
                    CheckBox19_3.Text = "_"
                    CheckBox19_4.Text = "_"
                    CheckBox19_5.Text = "_"
                    CheckBox19_6.Text = "_"
                    CheckBox19_7.Text = "_"
                    CheckBox19_8.Text = "_"
                    CheckBox19_9.Text = "_"
                    CheckBox19_10.Text = "_"
                    CheckBox19_11.Text = "_"
                    CheckBox19_12.Text = "_"
                    CheckBox19_13.Text = "_"

                    ' Label19_0 to Label19_10 use keys 3458 to 3468 in order, so label index n
                    ' maps to key 3458 plus n.
                    Label19_0.Text = FunzioniLoc.systemDB.VociLingua(3458, "")
                    Label19_1.Text = FunzioniLoc.systemDB.VociLingua(3459, "")
                    Label19_2.Text = FunzioniLoc.systemDB.VociLingua(3460, "")
                    Label19_3.Text = FunzioniLoc.systemDB.VociLingua(3461, "")
                    Label19_4.Text = FunzioniLoc.systemDB.VociLingua(3462, "")
                    Label19_5.Text = FunzioniLoc.systemDB.VociLingua(3463, "")
                    Label19_6.Text = FunzioniLoc.systemDB.VociLingua(3464, "")
                    Label19_7.Text = FunzioniLoc.systemDB.VociLingua(3465, "")
                    Label19_8.Text = FunzioniLoc.systemDB.VociLingua(3466, "")
                    Label19_9.Text = FunzioniLoc.systemDB.VociLingua(3467, "")
                    Label19_10.Text = FunzioniLoc.systemDB.VociLingua(3468, "")

                ' As with code 19, all twenty-nine check boxes for code 20 are set to "_" without
                ' a lookup.
                Case 20
                    CheckBox20_0.Text = "_"
                    CheckBox20_1.Text = "_"
                    CheckBox20_2.Text = "_"
                    CheckBox20_3.Text = "_"
                    CheckBox20_4.Text = "_"
                    CheckBox20_5.Text = "_"
                    CheckBox20_6.Text = "_"
                    CheckBox20_7.Text = "_"
                    CheckBox20_8.Text = "_"
                    CheckBox20_9.Text = "_"
                    CheckBox20_10.Text = "_"
                    CheckBox20_11.Text = "_"
                    CheckBox20_12.Text = "_"
                    CheckBox20_13.Text = "_"
                    CheckBox20_14.Text = "_"
                    CheckBox20_15.Text = "_"
                    CheckBox20_16.Text = "_"
                    CheckBox20_17.Text = "_"
                    CheckBox20_18.Text = "_"
                    CheckBox20_19.Text = "_"
                    CheckBox20_20.Text = "_"
                    CheckBox20_21.Text = "_"
                    CheckBox20_22.Text = "_"
                    CheckBox20_23.Text = "_"
                    CheckBox20_24.Text = "_"
                    CheckBox20_25.Text = "_"
                    CheckBox20_26.Text = "_"
                    CheckBox20_27.Text = "_"
                    CheckBox20_28.Text = "_"

                    ' Label20_0 uses 3564, but Label20_1 jumps ahead to 3570, while keys 3565 to
                    ' 3569 are used later by Label20_10 to Label20_14.
                    Label20_0.Text = FunzioniLoc.systemDB.VociLingua(3564, "")
                    Label20_1.Text = FunzioniLoc.systemDB.VociLingua(3570, "")
                    Label20_2.Text = FunzioniLoc.systemDB.VociLingua(3571, "")
                    Label20_3.Text = FunzioniLoc.systemDB.VociLingua(3572, "")
                    ' Label20_4 to Label20_9 alternate between 3573 and 3574 three times, so the
                    ' even-indexed labels in this run share one text and the odd-indexed labels
                    ' share another.
                    Label20_4.Text = FunzioniLoc.systemDB.VociLingua(3573, "")
                    Label20_5.Text = FunzioniLoc.systemDB.VociLingua(3574, "")
                    Label20_6.Text = FunzioniLoc.systemDB.VociLingua(3573, "")
                    Label20_7.Text = FunzioniLoc.systemDB.VociLingua(3574, "")
                    Label20_8.Text = FunzioniLoc.systemDB.VociLingua(3573, "")
                    Label20_9.Text = FunzioniLoc.systemDB.VociLingua(3574, "")
                    Label20_10.Text = FunzioniLoc.systemDB.VociLingua(3565, "")
                    Label20_11.Text = FunzioniLoc.systemDB.VociLingua(3566, "")
                    Label20_12.Text = FunzioniLoc.systemDB.VociLingua(3567, "")
                    Label20_13.Text = FunzioniLoc.systemDB.VociLingua(3568, "")
                    Label20_14.Text = FunzioniLoc.systemDB.VociLingua(3569, "")
                    Label20_15.Text = FunzioniLoc.systemDB.VociLingua(3575, "")
                    Label20_16.Text = FunzioniLoc.systemDB.VociLingua(3576, "")
                    Label20_17.Text = FunzioniLoc.systemDB.VociLingua(3577, "")
                    Label20_18.Text = FunzioniLoc.systemDB.VociLingua(3578, "")
                    Label20_19.Text = FunzioniLoc.systemDB.VociLingua(3579, "")
                    Label20_20.Text = FunzioniLoc.systemDB.VociLingua(3580, "")
                    Label20_21.Text = FunzioniLoc.systemDB.VociLingua(3581, "")
                    Label20_22.Text = FunzioniLoc.systemDB.VociLingua(3582, "")
                    Label20_23.Text = FunzioniLoc.systemDB.VociLingua(3583, "")
                    Label20_24.Text = FunzioniLoc.systemDB.VociLingua(3584, "")
                ' All forty-eight check boxes for code 21 are set to the literal "_", so only the
                ' labels vary with the language.
                Case 21
                    CheckBox21_0.Text = "_"
                    CheckBox21_1.Text = "_"
                    CheckBox21_2.Text = "_"
                    CheckBox21_3.Text = "_"
                    CheckBox21_4.Text = "_"
                    CheckBox21_5.Text = "_"
                    CheckBox21_6.Text = "_"
                    CheckBox21_7.Text = "_"
                    CheckBox21_8.Text = "_"
                    CheckBox21_9.Text = "_"
                    CheckBox21_10.Text = "_"
                    CheckBox21_11.Text = "_"
                    CheckBox21_12.Text = "_"
                    CheckBox21_13.Text = "_"
                    CheckBox21_14.Text = "_"
                    CheckBox21_15.Text = "_"
                    CheckBox21_16.Text = "_"
                    CheckBox21_17.Text = "_"
                    CheckBox21_18.Text = "_"
                    CheckBox21_19.Text = "_"
                    CheckBox21_20.Text = "_"
                    CheckBox21_21.Text = "_"
                    CheckBox21_22.Text = "_"
                    CheckBox21_23.Text = "_"
                    CheckBox21_24.Text = "_"
                    CheckBox21_25.Text = "_"
                    CheckBox21_26.Text = "_"
                    CheckBox21_27.Text = "_"
                    CheckBox21_28.Text = "_"
                    CheckBox21_29.Text = "_"
                    CheckBox21_30.Text = "_"
                    CheckBox21_31.Text = "_"
                    CheckBox21_32.Text = "_"
                    CheckBox21_33.Text = "_"
                    CheckBox21_34.Text = "_"
                    CheckBox21_35.Text = "_"
                    CheckBox21_36.Text = "_"
                    CheckBox21_37.Text = "_"
                    CheckBox21_38.Text = "_"
                    CheckBox21_39.Text = "_"
                    CheckBox21_40.Text = "_"
                    CheckBox21_41.Text = "_"
                    CheckBox21_42.Text = "_"
                    CheckBox21_43.Text = "_"
                    CheckBox21_44.Text = "_"
                    CheckBox21_45.Text = "_"
                    CheckBox21_46.Text = "_"
                    CheckBox21_47.Text = "_"

                    ' Label21_0 uses 3542, then Label21_1 to 21_3 jump to 3561 to 3563. Label21_4
                    ' to Label21_14 return to 3544 to 3554, and Label21_15 takes 3543, so label
                    ' order and key order differ.
                    Label21_0.Text = FunzioniLoc.systemDB.VociLingua(3542, "")
                    Label21_1.Text = FunzioniLoc.systemDB.VociLingua(3561, "")
                    Label21_2.Text = FunzioniLoc.systemDB.VociLingua(3562, "")
                    Label21_3.Text = FunzioniLoc.systemDB.VociLingua(3563, "")
                    Label21_4.Text = FunzioniLoc.systemDB.VociLingua(3544, "")
                    Label21_5.Text = FunzioniLoc.systemDB.VociLingua(3545, "")
                    Label21_6.Text = FunzioniLoc.systemDB.VociLingua(3546, "")
                    Label21_7.Text = FunzioniLoc.systemDB.VociLingua(3547, "")
                    Label21_8.Text = FunzioniLoc.systemDB.VociLingua(3548, "")
                    Label21_9.Text = FunzioniLoc.systemDB.VociLingua(3549, "")
                    Label21_10.Text = FunzioniLoc.systemDB.VociLingua(3550, "")
                    Label21_11.Text = FunzioniLoc.systemDB.VociLingua(3551, "")
                    Label21_12.Text = FunzioniLoc.systemDB.VociLingua(3552, "")
                    Label21_13.Text = FunzioniLoc.systemDB.VociLingua(3553, "")
                    Label21_14.Text = FunzioniLoc.systemDB.VociLingua(3554, "")
                    Label21_15.Text = FunzioniLoc.systemDB.VociLingua(3543, "")
                    ' Label21_16 to Label21_18 repeat keys 3561 to 3563 from Label21_1 to 21_3, so
                    ' these two groups of three show identical text.
                    Label21_16.Text = FunzioniLoc.systemDB.VociLingua(3561, "")
                    Label21_17.Text = FunzioniLoc.systemDB.VociLingua(3562, "")
                    Label21_18.Text = FunzioniLoc.systemDB.VociLingua(3563, "")
                    Label21_19.Text = FunzioniLoc.systemDB.VociLingua(3555, "")
                    Label21_20.Text = FunzioniLoc.systemDB.VociLingua(3556, "")
                    Label21_21.Text = FunzioniLoc.systemDB.VociLingua(3557, "")
                    Label21_22.Text = FunzioniLoc.systemDB.VociLingua(3558, "")
                    Label21_23.Text = FunzioniLoc.systemDB.VociLingua(3559, "")
                    Label21_24.Text = FunzioniLoc.systemDB.VociLingua(3560, "")


                ' Code 22 relabels just three labels, with consecutive keys 5163 to 5165 following
                ' the key used for TabPage22's title.
                Case 22
                    Label22_0.Text = FunzioniLoc.systemDB.VociLingua(5163, "")
                    Label22_1.Text = FunzioniLoc.systemDB.VociLingua(5164, "")
                    Label22_2.Text = FunzioniLoc.systemDB.VociLingua(5165, "")
                ' Like case 1, this branch passes each control's current Text as the second
                ' argument. For the joined texts, only the first lookup does; the second part of
                ' each join passes an empty string.
                Case 23
                    ' The caption is two lookups joined by one space. Key 5690 is called with the
                    ' current text and key 5691 with an empty string, so when the second lookup
                    ' returns nothing, the text ends with a trailing space.
                    CheckBox23_0.Text = FunzioniLoc.systemDB.VociLingua(5690, CheckBox23_0.Text) & " " & FunzioniLoc.systemDB.VociLingua(5691, "")
                    CheckBox23_1.Text = FunzioniLoc.systemDB.VociLingua(5692, CheckBox23_1.Text)
                    CheckBox23_2.Text = FunzioniLoc.systemDB.VociLingua(5693, CheckBox23_2.Text)
                    CheckBox23_3.Text = FunzioniLoc.systemDB.VociLingua(5694, CheckBox23_3.Text)
                    ' Check box keys skip ranges that the labels use. 5695 to 5699 go to Label23_4
                    ' to 23_7 and 5704 to 5707 go to Label23_8 to 23_11, so keys cannot be
                    ' predicted from control indexes.
                    CheckBox23_4.Text = FunzioniLoc.systemDB.VociLingua(5700, CheckBox23_4.Text)
                    CheckBox23_5.Text = FunzioniLoc.systemDB.VociLingua(5701, CheckBox23_5.Text)
                    CheckBox23_6.Text = FunzioniLoc.systemDB.VociLingua(5702, CheckBox23_6.Text)
                    CheckBox23_7.Text = FunzioniLoc.systemDB.VociLingua(5703, CheckBox23_7.Text)
                    CheckBox23_8.Text = FunzioniLoc.systemDB.VociLingua(5708, CheckBox23_8.Text)
                    CheckBox23_9.Text = FunzioniLoc.systemDB.VociLingua(5709, CheckBox23_9.Text)
                    CheckBox23_10.Text = FunzioniLoc.systemDB.VociLingua(5711, CheckBox23_10.Text)
                    CheckBox23_11.Text = FunzioniLoc.systemDB.VociLingua(5712, CheckBox23_11.Text)
                    CheckBox23_12.Text = FunzioniLoc.systemDB.VociLingua(5714, CheckBox23_12.Text)
                    CheckBox23_13.Text = FunzioniLoc.systemDB.VociLingua(5715, CheckBox23_13.Text)
                    CheckBox23_14.Text = FunzioniLoc.systemDB.VociLingua(5716, CheckBox23_14.Text)
                    CheckBox23_15.Text = FunzioniLoc.systemDB.VociLingua(5717, CheckBox23_15.Text)

                    ' Label23_0 to Label23_3 all use key 3221, the same key as Label1_1, so all
                    ' five labels show identical text.
                    Label23_0.Text = FunzioniLoc.systemDB.VociLingua(3221, Label23_0.Text)
                    Label23_1.Text = FunzioniLoc.systemDB.VociLingua(3221, Label23_1.Text)
                    Label23_2.Text = FunzioniLoc.systemDB.VociLingua(3221, Label23_2.Text)
                    Label23_3.Text = FunzioniLoc.systemDB.VociLingua(3221, Label23_3.Text)
                    ' Another joined caption: key 5695 with the current text, then a space, then
                    ' key 5696 with an empty string.
                    Label23_4.Text = FunzioniLoc.systemDB.VociLingua(5695, Label23_4.Text) & " " & FunzioniLoc.systemDB.VociLingua(5696, "")
                    Label23_5.Text = FunzioniLoc.systemDB.VociLingua(5697, Label23_5.Text)
                    Label23_6.Text = FunzioniLoc.systemDB.VociLingua(5698, Label23_6.Text)
                    Label23_7.Text = FunzioniLoc.systemDB.VociLingua(5699, Label23_7.Text)

                    Label23_8.Text = FunzioniLoc.systemDB.VociLingua(5704, Label23_8.Text)

                    Label23_9.Text = FunzioniLoc.systemDB.VociLingua(5705, Label23_9.Text)
                    Label23_10.Text = FunzioniLoc.systemDB.VociLingua(5706, Label23_10.Text)
                    Label23_11.Text = FunzioniLoc.systemDB.VociLingua(5707, Label23_11.Text)

                    ' Label23_12 and Label23_13 take keys 5710 and 5713, which sit between the
                    ' keys used for CheckBox23_9 to CheckBox23_12.
                    Label23_12.Text = FunzioniLoc.systemDB.VociLingua(5710, Label23_12.Text)
                    Label23_13.Text = FunzioniLoc.systemDB.VociLingua(5713, Label23_13.Text)

                    Label23_14.Text = FunzioniLoc.systemDB.VociLingua(5718, Label23_14.Text)

                    ' Label23_15 to Label23_18 use consecutive keys from 5796. The last one
                    ' appends a second lookup, 5800, after a single space.
                    Label23_15.Text = FunzioniLoc.systemDB.VociLingua(5796, Label23_15.Text)
                    Label23_16.Text = FunzioniLoc.systemDB.VociLingua(5797, Label23_16.Text)
                    Label23_17.Text = FunzioniLoc.systemDB.VociLingua(5798, Label23_17.Text)
                    Label23_18.Text = FunzioniLoc.systemDB.VociLingua(5799, Label23_18.Text) & " " & FunzioniLoc.systemDB.VociLingua(5800, "")

            End Select


        Catch ex As Exception
            ' Any exception from a lookup or property assignment ends up here and is passed to
            ' FunzioniGen.ExceptionMessage. No retry happens, and assignments after the failing
            ' one are skipped, so the form can show a mix of translated and designer texts.
            FunzioniGen.ExceptionMessage(ex)
        End Try

    End Sub

#End Region

End Class
