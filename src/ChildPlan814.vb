''' <summary>
''' Perfect Designer Plans / Child Education 814: ChildPlan815's job for plan 814 (priced as 914,
''' terms from 12), whose Show Presentation opens GeneratePresentationCF814.
''' </summary>
Public Class ChildPlan814

    Public Sub New()
        InitializeComponent()
        PlanNo = 814
        FirstTerm = 12
    End Sub
End Class
