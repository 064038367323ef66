''' <summary>
''' Declares a class whose body here holds no fields, methods or behavior.
''' </summary>
Public Class IncludeTermPlanSaralBimaShakti

End Class
