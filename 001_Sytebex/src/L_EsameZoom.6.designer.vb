Partial Class L_EsameZoom
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox1_56 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1_44 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1_32 As System.Windows.Forms.TextBox
    Friend WithEvents Label1_31 As System.Windows.Forms.Label
    Friend WithEvents TextBox1_69 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1_55 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1_43 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1_31 As System.Windows.Forms.TextBox
    Friend WithEvents Label1_30 As System.Windows.Forms.Label
    Friend WithEvents TextBox1_68 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1_54 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1_42 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1_30 As System.Windows.Forms.TextBox
    Friend WithEvents Label1_29 As System.Windows.Forms.Label
    Friend WithEvents TextBox1_67 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1_53 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1_41 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1_29 As System.Windows.Forms.TextBox
    Friend WithEvents Label1_28 As System.Windows.Forms.Label
    Friend WithEvents TextBox1_64 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1_52 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1_40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1_28 As System.Windows.Forms.TextBox
    Friend WithEvents Label1_27 As System.Windows.Forms.Label
    Friend WithEvents TextBox1_63 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1_51 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1_39 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1_27 As System.Windows.Forms.TextBox
    Friend WithEvents Label1_26 As System.Windows.Forms.Label
    Friend WithEvents TextBox1_62 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1_50 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1_38 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1_26 As System.Windows.Forms.TextBox
    Friend WithEvents Label1_25 As System.Windows.Forms.Label
    Friend WithEvents TextBox1_61 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1_49 As System.Windows.Forms.TextBox
End Class
