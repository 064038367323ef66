''' <summary>
''' Declares a public class that has no members and no behavior of its own.
''' </summary>
Public Class CLUB_CM

End Class
