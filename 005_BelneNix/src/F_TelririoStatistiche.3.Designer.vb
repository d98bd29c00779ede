Partial Class F_TelririoStatistiche
    Inherits System.Windows.Forms.Form

End Class
