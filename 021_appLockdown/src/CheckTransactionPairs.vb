''' <summary>
''' A check number with the transaction that holds it, for printing a selection of checks in
''' check-number order.
''' </summary>
Public Class CheckTransactionPairs
    Public Check As Long
    Public Transaction As Long

    Public Sub New(ByVal Check As Long, ByVal Transaction As Long)
        Me.Check = Check
        Me.Transaction = Transaction
    End Sub
End Class
