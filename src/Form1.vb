''' <summary>
''' Holds the customer picked in CustomerMaster: m.TransferNameAndAddresstoForm1 writes its code,
''' title and name here. olddata shows it while the old masters are copied.
''' </summary>
Public Class Form1

End Class
