''' <summary>
''' Holds the texts the online policy update reads: RBMain is the page loaded into NOPU.TempWeb, with
''' AAAAAAAAAA replaced by the script parts RB6 to RB10; statusNew is the policy status message that
''' X.PolicyStatusMessage fills ({Name}, {PolicyNo}, ...), and revival the part added when a late fee is due.
''' </summary>
Public Class NG

End Class
