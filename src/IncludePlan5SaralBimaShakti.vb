''' <summary>
''' Declares a class whose body here defines no members and adds nothing.
''' </summary>
Public Class IncludePlan5SaralBimaShakti

End Class
