' Declares shared jagged string and Boolean arrays; both stay Nothing until assigned.
Partial Module perfectDBnew

    Partial NotInheritable Class PlanDB

        Public Shared PlanDetails()() As String
        Public Shared P() As Boolean

    End Class

End Module
