''' <summary>
''' Customer Services / E-Documents. Nothing in this source tells which documents it lists, so the page only says so.
''' </summary>
Public Class E_Doc

End Class
