''' <summary>
''' MainPageNew / Perfect DO Plus, one of the launcher's products, which is not in this source. A placeholder page.
''' </summary>
Public Class PDP

End Class
