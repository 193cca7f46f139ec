' Calls the kiosk debit-card web service, obtained through ServiceWrappers, to read a resident's
' balance, refund the remaining debit funds into the site's phone card fund, and post amounts to
' the account. GetRefund and PostBalance are shared and use the configured export site code, while
' GetBalance uses the instance's WSEndpoint and ExportSiteCode when they are set. The service
' works in decimal currency and local amounts are scaled by 100, so each call converts at that
' boundary.
Imports libDebitCards
Imports System.Web.Services.Protocols
Imports System.ServiceModel

Public Class CysariaDebitTime

    Private Shared SecurityToken As String = "YOUR_SECURITY_TOKEN"
    Public Event BalanceReceived(ResidentID As String, Balance As Integer)

    Property ExportSiteCode As String
    Property WSEndpoint As String

    Property GetBalanceResidentID As String

    Private Property _LockdownTransferAccessToken As String = Globals.GlobalSettings.UserOptions.LockdownTransferAccessToken
    Private Property _EmailSiteCode As Integer = Globals.GlobalSettings.UserOptions.EmailSiteCode

    ''' <summary>
    ''' Returns False when the refund is refused or any step throws. A throw rolls back the joined
    ''' database transaction; otherwise it is committed, even after a refused refund.
    ''' </summary>
    Public Shared Function GetRefund(Resident As FinancialEntity) As Boolean

        Dim DebitRefundAmount As Long = 0

        Dim RefundResponse As String = ""
        Dim ReturnSuccess As Boolean = True

        Dim SuccessString As String = ""
        Dim IsOnHold As String = ""
        Dim Resp As AlvoZaKioskService.DebitCustFinancials

        Dim PTService As IAlvoZaKioskService = ServiceWrappers.GetAlvoZaKioskService

        Try

            Globals.GlobalSettings.Database.JoinTransaction()

            Resp = PTService.CysariaGetCustomerBalance(SecurityToken, Resident.ResidentIDString, "", Globals.GlobalSettings.UserOptions.ExportSiteCode)
            ' Scales the decimal balance by 100, so 12.34 available gives 1234; CLng rounds any
            ' remaining fraction to the nearest even whole number.
            DebitRefundAmount = CLng(Resp.AvailableFunds * 100)
            ' The comparison yields a Boolean, which is stored in the String as "True" or "False"
            ' for the test on the next line.
            IsOnHold = PTService.CysariaGetDebitAcctHold(SecurityToken, Resident.ResidentIDString, Globals.GlobalSettings.UserOptions.ExportSiteCode, "") = "1"

            If IsOnHold = "True" Then SuccessString = PTService.CysariaSetDebitAcctHold(SecurityToken, Resident.ResidentIDString, Globals.GlobalSettings.UserOptions.ExportSiteCode, "", 0)

            If DebitRefundAmount > 0 Then

                RefundResponse = PTService.CysariaRefundAccount(SecurityToken, Resident.ResidentIDString, "", Globals.GlobalSettings.UserOptions.ExportSiteCode)

                ' Only a reply starting with SUCCESS, in any letter case, is recorded locally: a
                ' phone card fund bill for the refunded amount, then a FinancialInterface row that
                ' links that bill.
                If RefundResponse.ToUpper.StartsWith("SUCCESS") Then
                    Try
                        Dim UsedF As FinancialEntity = Globals.GlobalSettings.SiteFunds.Find(Globals.GlobalSettings.UserOptions.PhoneCardFund)
                        Dim BillTransactionID As Long = UsedF.BillInternal(Nothing, Resident, DebitRefundAmount, "Phone Time Refund", Transaction.BillTypeEnum.PhoneTimeRefund, 0, 0, DateNow(), DateNow(), "", 0, 0, 0, True, 0, True, True, Nothing, 0)

                        Dim InterfaceTran As New FinancialInterface
                        InterfaceTran.TransactionID = BillTransactionID
                        InterfaceTran.Type = FinancialInterface.FinancialInterfaceTypes.CysariaDebitRefund
                        InterfaceTran.DBNew(Nothing)

                    Catch expE As Exception

                        modMisc.EventLogEntry(GetType(CysariaDebitTime), "Refund of phone time failed for: " & Resident.DisplayNameID & " because: " & expE.Message & ".  Account left open for manual user review.", EventLogType.Error)

                        ' Rethrowing reaches the outer handler, which rolls back the transaction
                        ' so the local bill is not kept.
                        Throw
                    End Try
                Else
                    ReturnSuccess = False
                    modMisc.EventLogEntry(GetType(CysariaDebitTime), "Refund of phone time failed for: " & Resident.DisplayNameID & " because: " & RefundResponse & ".  Account left open for manual user review.", EventLogType.Information)

                End If
            End If

            Globals.GlobalSettings.Database.CommitTransaction()

        Catch ex As Exception
            Globals.GlobalSettings.Database.RollbackTransaction()
            ReturnSuccess = False
        End Try

        Return ReturnSuccess

    End Function

    ''' <summary>
    ''' The state argument is ignored and the ID comes from GetBalanceResidentID, so set that
    ''' property first; the result goes out through BalanceReceived, with -1 for any failure.
    ''' </summary>
    Public Sub GetBalance(state As Object)
        Dim WorkResidentID As String = GetBalanceResidentID
        Dim Balance As Integer
        Try
            Balance = GetBalance(WorkResidentID)
        Catch ex As Exception
            Balance = -1
        End Try
        RaiseEvent BalanceReceived(WorkResidentID, Balance)
    End Sub

    ''' <summary>
    ''' Service exceptions propagate to the caller. The result is the available funds times 100, so
    ''' 5.5 gives 550.
    ''' </summary>
    Public Function GetBalance(ResidentID As String) As Integer

        Dim PTService As IAlvoZaKioskService
        ' A non-empty WSEndpoint overrides the configured kiosk endpoint; both paths pass the same
        ' access token and email site code.
        If WSEndpoint IsNot Nothing AndAlso WSEndpoint.Length > 0 Then
            PTService = ServiceWrappers.GetAlvoZaKioskService(WSEndpoint, _LockdownTransferAccessToken, _EmailSiteCode)
        Else
            PTService = ServiceWrappers.GetAlvoZaKioskService(Globals.GlobalSettings.UserOptions.AlvoZaKioskServiceEndpoint, _LockdownTransferAccessToken, _EmailSiteCode)
        End If


        ' The fallback is written back to the property, so later calls on this instance keep using
        ' it.
        If ExportSiteCode Is Nothing OrElse ExportSiteCode.Length = 0 Then ExportSiteCode = Globals.GlobalSettings.UserOptions.ExportSiteCode

        Dim Resp As AlvoZaKioskService.DebitCustFinancials = PTService.CysariaGetCustomerBalance(SecurityToken, ResidentID, "", ExportSiteCode)
        Dim Balance As Integer = CInt(Resp.AvailableFunds * 100)

        Return Balance

    End Function

    ''' <summary>
    ''' Sends Amount divided by 100, so 1250 becomes 12.5, and classifies the reply. WSReturn is
    ''' ByRef, so the caller also receives the raw reply text.
    ''' </summary>
    Public Shared Function PostBalance(Resident As FinancialEntity, Amount As Long, TransID As String, ByRef WSReturn As String, IsKioskDeposit As Boolean) As CustomerUpdateResponses

        Dim Response As CustomerUpdateResponses = CustomerUpdateResponses.Failure

        Dim PTService As IAlvoZaKioskService = ServiceWrappers.GetAlvoZaKioskService()

        Try
            WSReturn = PTService.CysariaCustomerUpdateTransV2(SecurityToken, Resident.ResidentIDString, "", Resident.FirstName, Resident.MiddleName, Resident.LastName, Globals.GlobalSettings.UserOptions.ExportSiteCode, Amount / 100, TransID, IsKioskDeposit)

        Catch ex As Exception
            Response = CustomerUpdateResponses.Failure
        End Try

        Dim SplitResponse() As String = WSReturn.Split(";"c)
        If WSReturn.ToUpper.StartsWith("SUCCESS") Then Response = CustomerUpdateResponses.Success
        ' If the second semicolon-separated part contains the existing-payment phrase, the result
        ' is Duplicate, and this overrides a SUCCESS prefix.
        If SplitResponse.Length > 1 Then
            If SplitResponse(1).IndexOf("An existing payment for Inmate") > -1 Then Response = CustomerUpdateResponses.Duplicate
        End If
        Return Response

    End Function

    Enum CustomerUpdateResponses
        Success
        Failure
        Duplicate
    End Enum

End Class
