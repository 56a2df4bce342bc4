Partial Public Class L_Visita
    Inherits System.Windows.Forms.Form

End Class
