''' <summary>
''' Sends every active resident to the Infinity debit phone time service through its UpdateAccount
''' call, so the service holds an account for each. A resident the service refuses is logged and
''' the others are still sent.
''' </summary>
Public Class InfinityDebitTimeResidentExport

    Public Sub Export()
        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        Dim Service As IInfinityPhoneService = ServiceWrappers.GetInfinityDebitService
        For Each Resident As FinancialEntity In Residents
            Dim Account As InfinityDebitTime.DebitAccount = Service.UpdateAccount(InfinityDebit.Auth, InfinityDebit.Info(Resident))
            If Account Is Nothing OrElse Not String.IsNullOrEmpty(Account.ErrorMessage) Then
                EventLogEntry(GetType(InfinityDebitTimeResidentExport), "Infinity account update failed for " & Resident.DisplayNameID & ": " & If(Account Is Nothing, "no response", Account.ErrorMessage), EventLogType.Warning)
            End If
        Next
    End Sub
End Class
