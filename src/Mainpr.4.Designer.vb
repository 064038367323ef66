Partial Class Mainpr
    Inherits System.Windows.Forms.Form

End Class
