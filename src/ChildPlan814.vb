''' <summary>
''' Perfect Designer Plans / Child Education 814. Only the presentation of this plan
''' (GeneratePresentationCF814, which copies DataGridView2 and DVPlan from here) is in this source,
''' not its calculator, so the page only says so and its grids stay empty.
''' </summary>
Public Class ChildPlan814

End Class
