''' <summary>
''' Medical, for a life under 18. The underwriting rules for minors are not in this source, so the page only says so.
''' </summary>
Public Class MinorLifeUnderwriting

End Class
