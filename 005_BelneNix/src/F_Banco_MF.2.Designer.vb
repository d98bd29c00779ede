Partial Class F_Banco_MF
    Inherits System.Windows.Forms.Form

End Class
