''' <summary>
''' Extends Transaction so that each MoneyTransfer call raises BeforeMoneyTransfer and then
''' AfterMoneyTransfer to any subscribed handlers.
''' </summary>
Public Class Transfer
    Inherits Transaction

    Public Event BeforeMoneyTransfer()
    Public Event AfterMoneyTransfer()
    Function MoneyTransfer()

        RaiseEvent BeforeMoneyTransfer()
        MsgBox("Not Implemented")

        RaiseEvent AfterMoneyTransfer()

    End Function
End Class
