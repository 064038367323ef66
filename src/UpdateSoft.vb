''' <summary>
''' MainPageNew / Update and Main / Software Update. The update server is not in this source, so the page only says so.
''' </summary>
Public Class UpdateSoft

End Class
