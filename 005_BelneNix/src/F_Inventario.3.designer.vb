Partial Class F_Inventario
    Inherits System.Windows.Forms.Form

End Class
