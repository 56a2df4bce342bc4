Partial Class DL_Rischio
    Inherits System.Windows.Forms.Form

End Class
