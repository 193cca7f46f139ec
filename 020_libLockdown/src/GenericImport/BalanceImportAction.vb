' Brings the FinancialEntity's primary account balance to the imported amount by posting the
' difference as an import cash receipt. When the BlockPostingUntilBalanceImport option is on, it
' also stamps the time of the last balance import.
Imports libLockdown.GenericImport.ActionCondition
Imports libLockdown.GenericImport.ImportField

Namespace GenericImport
Public Class BalanceImportAction
    Inherits Action

    Dim _DataType As String

    Public Sub New(ByVal ImportField As ImportField, ByVal Conditions() As ActionCondition, ByVal DataType As String)
        MyBase.New(ImportField, Conditions)

        _DataType = DataType
    End Sub

    Protected Overrides Sub ExecuteData(ByVal Data As Object)
        Dim Amount As Decimal
        ' The parsed value converts implicitly to Decimal. A negative import clamps to 0, and a
        ' "Decimal" type scales by 100.
        Amount = _ImportField.ParsedValue

        Data = CType(Data, ActionData).GetValue(GetType(FinancialEntity))
        Dim FinEntity As FinancialEntity = CType(Data, FinancialEntity)

        If Amount < 0 Then
            Amount = 0
        End If
        If _DataType = "Decimal" Then
            Amount = Amount * 100
        End If
        ' Example: import 150.00 as "Decimal" gives 15000. With a balance of 12000 the receipt is
        ' 3000; with a balance of 16000 it is -1000. The Decimal-to-Long conversion rounds any
        ' fraction, and a zero difference posts nothing.
        Dim importDiffAmount As Long = Amount - FinEntity.GetPrimaryAccountBalance
        If importDiffAmount <> 0 Then
            FinEntity.CashReceipt(libLockdown.Globals.GlobalSettings.Database, _
                Nothing, _
                importDiffAmount, _
                FinEntity.Comment, _
                Transaction.AddTypeEnum.Import, _
                DateNow, _
                DateNow, _
                "")
        End If

        If Globals.GlobalSettings.UserOptions.BlockPostingUntilBalanceImport("") Then
            Globals.GlobalSettings.UserOptions.IXVELIOLastBalanceImport("") = Date.Now
        End If
    End Sub

End Class
End Namespace
