Partial Class seltavex189
    Inherits System.Windows.Forms.Form

End Class
