''' <summary>
''' Declares a public class with no members, state or behavior.
''' </summary>
Public Class CLUB_DM

End Class
