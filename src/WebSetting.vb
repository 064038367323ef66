''' <summary>
''' Settings / Web Setting. Nothing in this source tells which settings it holds, so the page only says so.
''' </summary>
Public Class WebSetting

End Class
