Partial Class PSAGENTMAIN
    Inherits System.Windows.Forms.Form

End Class
