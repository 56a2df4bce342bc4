Partial Class L_VisitaEsame
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox2_0 As System.Windows.Forms.TextBox
    Friend WithEvents Label2_0 As System.Windows.Forms.Label
    Friend WithEvents CheckBox2_1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2_0 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox2_6 As System.Windows.Forms.TextBox
    Friend WithEvents Label2_6 As System.Windows.Forms.Label
    Friend WithEvents TextBox2_5 As System.Windows.Forms.TextBox
    Friend WithEvents Label2_5 As System.Windows.Forms.Label
    Friend WithEvents CheckBox2_11 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox2_4 As System.Windows.Forms.TextBox
    Friend WithEvents Label2_4 As System.Windows.Forms.Label
    Friend WithEvents TextBox4_0 As System.Windows.Forms.TextBox
    Friend WithEvents Label4_0 As System.Windows.Forms.Label
    Friend WithEvents CheckBox4_0 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4_6 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox4_3 As System.Windows.Forms.TextBox
    Friend WithEvents Label4_3 As System.Windows.Forms.Label
    Friend WithEvents CheckBox4_5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4_4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4_3 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox4_2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4_2 As System.Windows.Forms.Label
    Friend WithEvents CheckBox4_2 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox4_1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4_1 As System.Windows.Forms.Label
    Friend WithEvents CheckBox4_1 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox4_6 As System.Windows.Forms.TextBox
    Friend WithEvents Label4_6 As System.Windows.Forms.Label
    Friend WithEvents CheckBox4_8 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox4_5 As System.Windows.Forms.TextBox
    Friend WithEvents Label4_5 As System.Windows.Forms.Label
    Friend WithEvents CheckBox4_7 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox4_4 As System.Windows.Forms.TextBox
    Friend WithEvents Label4_4 As System.Windows.Forms.Label
    Friend WithEvents TextBox6_0 As System.Windows.Forms.TextBox
    Friend WithEvents Label6_0 As System.Windows.Forms.Label
    Friend WithEvents ButtonLookup6_0 As System.Windows.Forms.Button
    Friend WithEvents ButtonLookup6_9 As System.Windows.Forms.Button
    Friend WithEvents TextBox6_9 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonLookup6_8 As System.Windows.Forms.Button
    Friend WithEvents TextBox6_8 As System.Windows.Forms.TextBox
    Friend WithEvents Label6_5 As System.Windows.Forms.Label
    Friend WithEvents ButtonLookup6_7 As System.Windows.Forms.Button
    Friend WithEvents TextBox6_7 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonLookup6_6 As System.Windows.Forms.Button
    Friend WithEvents TextBox6_6 As System.Windows.Forms.TextBox
    Friend WithEvents Label6_4 As System.Windows.Forms.Label
    Friend WithEvents ButtonLookup6_5 As System.Windows.Forms.Button
    Friend WithEvents TextBox6_5 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonLookup6_4 As System.Windows.Forms.Button
    Friend WithEvents TextBox6_4 As System.Windows.Forms.TextBox

End Class
