Imports System.Data.SQLite

Partial Module perfectDBnew

    Partial Friend NotInheritable Class PlanDB

        Public Shared Sub AddAllPlans()


        End Sub


    End Class


End Module
