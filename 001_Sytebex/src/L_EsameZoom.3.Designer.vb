Partial Class L_EsameZoom
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "

    Friend WithEvents TextBox3_35 As System.Windows.Forms.TextBox
    Friend WithEvents Label3_13 As System.Windows.Forms.Label
    Friend WithEvents TextBox3_34 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3_33 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3_31 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3_30 As System.Windows.Forms.TextBox
    Friend WithEvents Label4_2 As System.Windows.Forms.Label
    Friend WithEvents Label4_1 As System.Windows.Forms.Label
    Friend WithEvents Label4_0 As System.Windows.Forms.Label
    Friend WithEvents TextBox4_3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4_2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4_3 As System.Windows.Forms.Label
    Friend WithEvents TextBox4_1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4_0 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4_4 As System.Windows.Forms.TextBox
    Friend WithEvents Label4_4 As System.Windows.Forms.Label
    Friend WithEvents TextBox4_25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4_24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4_23 As System.Windows.Forms.TextBox
    Friend WithEvents Label4_13 As System.Windows.Forms.Label
    Friend WithEvents TextBox4_22 As System.Windows.Forms.TextBox
    Friend WithEvents Label4_19 As System.Windows.Forms.Label
    Friend WithEvents TextBox4_21 As System.Windows.Forms.TextBox
    Friend WithEvents Label4_18 As System.Windows.Forms.Label
    Friend WithEvents TextBox4_20 As System.Windows.Forms.TextBox
    Friend WithEvents Label4_17 As System.Windows.Forms.Label
    Friend WithEvents TextBox4_19 As System.Windows.Forms.TextBox
    Friend WithEvents Label4_12 As System.Windows.Forms.Label
    Friend WithEvents TextBox4_18 As System.Windows.Forms.TextBox
    Friend WithEvents Label4_16 As System.Windows.Forms.Label
    Friend WithEvents TextBox4_17 As System.Windows.Forms.TextBox
    Friend WithEvents Label4_11 As System.Windows.Forms.Label
    Friend WithEvents TextBox4_16 As System.Windows.Forms.TextBox
    Friend WithEvents Label4_15 As System.Windows.Forms.Label
    Friend WithEvents TextBox4_15 As System.Windows.Forms.TextBox
    Friend WithEvents Label4_10 As System.Windows.Forms.Label
    Friend WithEvents TextBox4_14 As System.Windows.Forms.TextBox
    Friend WithEvents Label4_14 As System.Windows.Forms.Label
    Friend WithEvents TextBox4_13 As System.Windows.Forms.TextBox
    Friend WithEvents Label4_9 As System.Windows.Forms.Label
    Friend WithEvents TextBox4_12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4_11 As System.Windows.Forms.TextBox
    Friend WithEvents Label4_8 As System.Windows.Forms.Label
    Friend WithEvents TextBox4_10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4_9 As System.Windows.Forms.TextBox
    Friend WithEvents Label4_7 As System.Windows.Forms.Label
    Friend WithEvents TextBox4_8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4_7 As System.Windows.Forms.TextBox
    Friend WithEvents Label4_6 As System.Windows.Forms.Label
    Friend WithEvents TextBox4_6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4_5 As System.Windows.Forms.TextBox
    Friend WithEvents Label4_5 As System.Windows.Forms.Label
    Friend WithEvents CheckBox2_0 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2_1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2_8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2_7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2_6 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox2_5 As System.Windows.Forms.TextBox
    Friend WithEvents Label2_5 As System.Windows.Forms.Label
    Friend WithEvents CheckBox2_4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2_3 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox2_2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2_2 As System.Windows.Forms.Label
    Friend WithEvents CheckBox2_13 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2_12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2_11 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox2_10 As System.Windows.Forms.TextBox
    Friend WithEvents Label2_10 As System.Windows.Forms.Label
    Friend WithEvents CheckBox2_9 As System.Windows.Forms.CheckBox
#End Region
End Class
