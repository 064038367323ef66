''' <summary>
''' Declares a public class that defines no members in this declaration.
''' </summary>
Public Class CLUB_ZM

End Class
