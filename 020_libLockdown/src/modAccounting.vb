''' <summary>
''' Account types are numbered 1 to 5, so no member has value 0.
''' </summary>
Public Module modAccounting

    Public Enum AccountType
        Asset = 1
        Liability = 2
        Capital = 3
        Income = 4
        Expense = 5
    End Enum

End Module
