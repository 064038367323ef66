''' <summary>
''' MainPageNew / Perfect Agent Plus, one of the launcher's products, which is not in this source. A placeholder page.
''' </summary>
Public Class PAP

End Class
