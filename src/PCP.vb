''' <summary>
''' MainPageNew / Perfect CLIA Plus, one of the launcher's products, which is not in this source. A placeholder page.
''' </summary>
Public Class PCP

End Class
