''' <summary>
''' Pairs a settable TransactionList of checks with a parameterless Export routine.
''' </summary>
Public Interface IPositivePay

    Property Checks As TransactionList

    Sub Export()

End Interface
