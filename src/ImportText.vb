''' <summary>
''' Settings / Policy Data From Text File. The file layout is not in this source, so the page only says so.
''' </summary>
Public Class ImportText

End Class
