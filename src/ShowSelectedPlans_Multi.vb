''' <summary>
''' Declares the class; this declaration adds no members.
''' </summary>
Public Class ShowSelectedPlans_Multi

End Class
