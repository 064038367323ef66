''' <summary>
''' Online Features / Pan Card Locator. No address for this locator is in this source, so the page only says so.
''' </summary>
Public Class PanCard

End Class
