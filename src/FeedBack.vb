''' <summary>
''' MainPageNew / Feed Back. The feedback address is not in this source, so the page only says so.
''' </summary>
Public Class FeedBack

End Class
