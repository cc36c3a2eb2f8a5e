Partial Class MenuPage
    Inherits System.Windows.Forms.Form

End Class
