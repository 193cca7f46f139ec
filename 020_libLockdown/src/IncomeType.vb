Public Class IncomeType
    'this only exists to be a table that has just a primary key filled with the correct enum constants

    'define the key constants to these tables
    Enum IncomeTypeEnum As Integer
        ''' <summary>
        ''' These numbers are the table's primary key values and must match the stored rows.
        ''' </summary>
        CashReceipt = 1
        BalanceForward = 2
    End Enum
End Class
