''' <summary>
''' Declares an empty class with no members, state or behaviour.
''' </summary>
Public Class RC_HEM

End Class
