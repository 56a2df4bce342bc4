Partial Class L_VisitaEsame
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox18_20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18_19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18_18 As System.Windows.Forms.TextBox
    Friend WithEvents Label18_15 As System.Windows.Forms.Label
    Friend WithEvents Label18_14 As System.Windows.Forms.Label
    Friend WithEvents CheckBox18_24 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18_23 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18_22 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox18_17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18_16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18_15 As System.Windows.Forms.TextBox
    Friend WithEvents Label18_13 As System.Windows.Forms.Label
    Friend WithEvents TextBox18_14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18_13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18_12 As System.Windows.Forms.TextBox
    Friend WithEvents Label18_12 As System.Windows.Forms.Label
    Friend WithEvents CheckBox18_21 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18_20 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18_19 As System.Windows.Forms.CheckBox
    Friend WithEvents Label18_11 As System.Windows.Forms.Label
    Friend WithEvents CheckBox18_18 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18_36 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18_35 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18_34 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18_33 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18_32 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18_31 As System.Windows.Forms.CheckBox
    Friend WithEvents Label18_17 As System.Windows.Forms.Label
    Friend WithEvents CheckBox18_30 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18_29 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18_28 As System.Windows.Forms.CheckBox
    Friend WithEvents Label18_16 As System.Windows.Forms.Label
    Friend WithEvents CheckBox18_27 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18_26 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18_25 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18_42 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18_41 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18_40 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18_39 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18_38 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18_37 As System.Windows.Forms.CheckBox

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents StampaQToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalvaEsciToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents AnnullaEsciToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label23_16 As System.Windows.Forms.Label
    Friend WithEvents Label23_15 As System.Windows.Forms.Label
End Class
