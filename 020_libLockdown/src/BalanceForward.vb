' Extends Transaction with a bd method that raises BeforeBalanceForward, shows a message box, then
' raises AfterBalanceForward.
Option Explicit On

Public Class BalanceForward
    Inherits Transaction

    Public Event BeforeBalanceForward()
    Public Event AfterBalanceForward()

    Public Function bd() As Object
        RaiseEvent BeforeBalanceForward()
        MsgBox("Not Implemented")
        RaiseEvent AfterBalanceForward()
    End Function

End Class
