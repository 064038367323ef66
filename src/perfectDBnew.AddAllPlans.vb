Imports System.Data.SQLite

Partial Module perfectDBnew

    Partial Friend NotInheritable Class ad

        Public Shared Sub AddAllPlans()


        End Sub


    End Class


End Module
