''' <summary>
''' Settings / Agent Policy Data Upload (to the Android app). The upload server is not in this source, so the page only says so.
''' </summary>
Public Class ForAndroid

End Class
