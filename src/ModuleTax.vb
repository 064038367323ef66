''' <summary>
''' Keeps salary and tax figures as shared fields of class ab, so the whole program reads and writes
''' a single copy of each. Every number starts at 0 and sex starts as an empty string, and nothing
''' here resets them between calculations.
''' </summary>
Module ModuleTax

    Friend NotInheritable Class ab
        ''' <summary>
        ''' Like every field here, a value set for one person stays until some code overwrites it.
        ''' </summary>
        Public Shared AnnualSalary As Double = 0.0
        Public Shared Age As Integer = 0
        Public Shared sex As String = ""
        'basic salary vars
        Public Shared txtBPyM As Double = 0.0
        Public Shared txtBPtaxableM As Double = 0.0
        'da salary vars
        Public Shared txtDAyM As Double = 0.0
        Public Shared txtDAtaxableM As Double = 0.0
        'hra salary vars
        Public Shared txtHRAyM As Double = 0.0
        Public Shared txtHRAtaxableM As Double = 0.0
        'conv salary vars
        Public Shared txtCONVyM As Double = 0.0
        'other allowance vars
        Public Shared txtOtherAllYM As Double = 0.0
        'taxable net monthly vars
        Public Shared txtBPtaxableNetM As Double = 0.0
        Public Shared txtDAtaxableNetM As Double = 0.0
        Public Shared txtHRAtaxableNetM As Double = 0.0
        Public Shared txtCONVTaxableNetM As Double = 0.0
        Public Shared txtOAtaxableNetM As Double = 0.0
        Public Shared txtOStaxableNetM As Double = 0.0
        Public Shared txttotalM As Double = 0.0

    End Class
End Module
