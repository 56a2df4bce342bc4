Partial Class L_VisitaEsame
    Inherits System.Windows.Forms.Form

    Friend WithEvents ButtonLookup9_2 As System.Windows.Forms.Button
    Friend WithEvents TextBox9_2 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonLookup9_1 As System.Windows.Forms.Button
    Friend WithEvents TextBox9_1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonLookup9_0 As System.Windows.Forms.Button
    Friend WithEvents TextBox9_0 As System.Windows.Forms.TextBox
    Friend WithEvents Label9_0 As System.Windows.Forms.Label
    Friend WithEvents CheckBox9_1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9_0 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox10_8 As System.Windows.Forms.TextBox
    Friend WithEvents Label10_3 As System.Windows.Forms.Label
    Friend WithEvents ButtonLookup10_7 As System.Windows.Forms.Button
    Friend WithEvents TextBox10_7 As System.Windows.Forms.TextBox
    Friend WithEvents Label10_2 As System.Windows.Forms.Label
    Friend WithEvents ButtonLookup10_6 As System.Windows.Forms.Button
    Friend WithEvents TextBox10_6 As System.Windows.Forms.TextBox
    Friend WithEvents Label10_1 As System.Windows.Forms.Label
    Friend WithEvents ButtonLookup10_5 As System.Windows.Forms.Button
    Friend WithEvents TextBox10_5 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonLookup10_4 As System.Windows.Forms.Button
    Friend WithEvents TextBox10_4 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonLookup10_3 As System.Windows.Forms.Button
    Friend WithEvents TextBox10_3 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonLookup10_2 As System.Windows.Forms.Button
    Friend WithEvents TextBox10_2 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonLookup10_1 As System.Windows.Forms.Button
    Friend WithEvents TextBox10_1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonLookup10_0 As System.Windows.Forms.Button
    Friend WithEvents TextBox10_0 As System.Windows.Forms.TextBox
    Friend WithEvents Label10_0 As System.Windows.Forms.Label
    Friend WithEvents CheckBox10_2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10_1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10_0 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox11_0 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonLookup11_0 As System.Windows.Forms.Button
    Friend WithEvents TextBox11_0 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox11_0 As System.Windows.Forms.CheckBox
    Friend WithEvents Label11_0 As System.Windows.Forms.Label
    Friend WithEvents Label11_4 As System.Windows.Forms.Label
    Friend WithEvents ButtonLookup11_5 As System.Windows.Forms.Button
    Friend WithEvents TextBox11_5 As System.Windows.Forms.TextBox
    Friend WithEvents Label11_3 As System.Windows.Forms.Label
    Friend WithEvents ButtonLookup11_4 As System.Windows.Forms.Button
    Friend WithEvents TextBox11_4 As System.Windows.Forms.TextBox
    Friend WithEvents Label11_2 As System.Windows.Forms.Label
    Friend WithEvents ButtonLookup11_3 As System.Windows.Forms.Button
    Friend WithEvents TextBox11_3 As System.Windows.Forms.TextBox
    Friend WithEvents Label11_1 As System.Windows.Forms.Label
    Friend WithEvents ButtonLookup11_2 As System.Windows.Forms.Button

End Class
