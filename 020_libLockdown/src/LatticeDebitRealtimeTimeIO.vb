Imports libLockdown.Globals

''' <summary>
''' Lattice debit phone time in real time through ILatticeDebitTimeService
''' (ServiceWrappers.GetLatticeDebitTimeService, proxy endpoint LatticeDebitTimeProxyEndPoint) in
''' place of the file exchange of LatticeDebitTimeIO, whose resident ID rules it shares. Callers set
''' LatticeServiceEndPoint (LatticePhoneTimeEndPoint) and SiteID. Amounts are cents.
''' </summary>
Public Class LatticeDebitRealtimeTimeIO
    Inherits LatticeDebitTimeIO

    Public Shadows Event BalanceReceived(ByVal ResidentID As String, ByVal Balance As Integer)
    Public Property GetBalanceResidentID As String

    Private Shared Function Token() As String
        Return GlobalSettings.UserOptions.LockdownTransferAccessToken("")
    End Function

    Private Function Endpoint() As String
        Return If(String.IsNullOrEmpty(LatticeServiceEndPoint), GlobalSettings.UserOptions.LatticePhoneTimeEndPoint(""), LatticeServiceEndPoint)
    End Function

    Private Function Site() As String
        Return If(String.IsNullOrEmpty(SiteID), GlobalSettings.UserOptions.ExportSiteCode(""), SiteID)
    End Function

    Private Shared Function KeyField() As String
        Return If(GlobalSettings.UserOptions.PhoneLatticeExportIDType("") = IdFields.APIN, "PINID", "DOCID")
    End Function

    ''' <summary>
    ''' Adds Amount to the resident's Lattice balance (a negative amount takes it off). The
    ''' transaction ID is the interface entry's or the transaction's, as LatticeUseFinancialInterfaceID says.
    ''' </summary>
    Public Function ExecuteTransaction(ByVal Resident As FinancialEntity, ByVal Amount As Integer, ByVal Trans As Transaction, ByVal FinancialInterfaceID As Integer) As LatticeRealtimeDebitResponse
        Dim ApinID As String = Nothing, DocID As String = Nothing
        SetLatticeIDs(ApinID, DocID, Resident)
        Dim TransID As String = If(Trans Is Nothing OrElse GlobalSettings.UserOptions.LatticeUseFinancialInterfaceID(""), CStr(FinancialInterfaceID), CStr(Trans.TransactionID))
        Dim Posted As Date = If(Trans Is Nothing, DateNow(), Trans.DatePosted)
        Dim r As LatticeDebitTimeProxy.PinDebitInfoResult = ServiceWrappers.GetLatticeDebitTimeService.LatticeUpdatePinDebitBalance(Token, Endpoint, Site, ApinID, DocID, TransID, GlobalSettings.UserOptions.PhoneLatticeSenderID(""), Posted.ToString("yyyyMMdd"), Posted.ToString("HHmmss"), "Cash", CStr(Amount), "TFCommIVR", "")
        Return LatticeRealtimeDebitResponse.FromResult(r.Status, r.Message)
    End Function

    ''' <summary>
    ''' Returns the resident's balance in cents, or -1 when the PIN is not found, and raises
    ''' BalanceReceived.
    ''' </summary>
    Public Function DebitInquiry(ByVal Resident As FinancialEntity) As Integer
        Dim ApinID As String = Nothing, DocID As String = Nothing
        SetLatticeIDs(ApinID, DocID, Resident)
        Dim r As LatticeDebitTimeProxy.PinDebitInfoResult = ServiceWrappers.GetLatticeDebitTimeService.LatticeGetPinDebitBalance(Token, Endpoint, Site, ApinID, DocID)
        Dim Balance As Integer = If(r IsNot Nothing AndAlso r.PinFound, CInt(Val(r.Balance)), -1)
        RaiseEvent BalanceReceived(Resident.ResidentIDString, Balance)
        Return Balance
    End Function

    ''' <summary>
    ''' Adds the resident's PIN, or updates it when Lattice has it; throws when Lattice refuses.
    ''' </summary>
    Public Sub UpdateAccount(ByVal Resident As FinancialEntity, ByVal Reopened As Boolean)
        Dim ApinID As String = Nothing, DocID As String = Nothing
        SetLatticeIDs(ApinID, DocID, Resident)
        Dim Service As ILatticeDebitTimeService = ServiceWrappers.GetLatticeDebitTimeService
        Dim Name As String = Resident.LastName & ", " & Resident.FirstName
        Dim Active As String = If(Reopened OrElse Resident.IsActive, "1", "0")
        Dim Pin2 As String = If(GlobalSettings.UserOptions.LatticeNeverSendPIN(""), "", CStr(Resident.PhonePassword))
        Dim Birthday As String = Resident.Birthday.ToString("MMddyyyy")
        Dim Found As LatticeDebitTimeProxy.PinInfoResultII = Service.LatticeGetPinInfo2(Token, Endpoint, Site, ApinID, DocID)
        Dim r As LatticeDebitTimeProxy.PinInfoResultII
        If Found IsNot Nothing AndAlso Found.PinFound Then
            r = Service.LatticeUpdatePin2(Token, Endpoint, Site, KeyField, ApinID, DocID, Pin2, Name, DateNow().ToString("yyyyMMdd"), "", "", Active, "", "", "", "", "", "", Birthday)
        Else
            r = Service.LatticeAddPin2(Token, Endpoint, Site, KeyField, ApinID, DocID, Pin2, Name, "0", DateNow().ToString("yyyyMMdd"), "", "", Active, "", "", "", "", "", Birthday)
        End If
        If r Is Nothing OrElse Not r.Status Then Throw New Exception("Lattice account update failed for " & Resident.DisplayNameID & If(r Is Nothing, "", ": " & r.Message))
    End Sub

    ''' <summary>
    ''' Sends every active resident; a failure is logged and the rest still go.
    ''' </summary>
    Public Sub SyncronizeAccounts()
        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        For Each Resident As FinancialEntity In Residents
            Try
                UpdateAccount(Resident, False)
            Catch ex As Exception
                EventLogEntry(Me.GetType, ex.Message, EventLogType.Error)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Takes the resident's whole Lattice balance off, bills it from the phone card fund to the
    ''' resident and queues a LatticeDebitRefund record. True when nothing was owed or the refund posted.
    ''' </summary>
    Public Shared Function GetRefund(ByVal Resident As FinancialEntity) As Boolean
        Dim IO As New LatticeDebitRealtimeTimeIO
        Dim Balance As Integer = IO.DebitInquiry(Resident)
        If Balance < 0 Then Return False
        If Balance = 0 Then Return True
        Try
            GlobalSettings.Database.JoinTransaction()
            Dim PhoneFund As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.PhoneCardFund)
            Dim TransactionID As Long = PhoneFund.BillInternal(Nothing, Resident, Balance, "Phone Time Refund", Transaction.BillTypeEnum.PhoneTimeRefund, 0, 0, DateNow(), DateNow(), "", 0, 0, 0, True, 0, True, True, Nothing, 0)
            Dim InterfaceTran As New FinancialInterface
            InterfaceTran.TransactionID = TransactionID
            InterfaceTran.Type = FinancialInterface.FinancialInterfaceTypes.LatticeDebitRefund
            InterfaceTran.DBNew(Nothing)
            Dim r As LatticeRealtimeDebitResponse = IO.ExecuteTransaction(Resident, -Balance, Nothing, InterfaceTran.FinancialInterfacesID)
            If r.Status <> LatticeRealtimeDebitResponse.Types.SUCCESS Then Throw New Exception(r.StatusReason)
            GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            EventLogEntry(GetType(LatticeDebitRealtimeTimeIO), "Refund of phone time failed for: " & Resident.DisplayNameID & " because: " & ex.Message, EventLogType.Error)
            Return False
        End Try
        Return True
    End Function
End Class

''' <summary>
''' Outcome of a real-time Lattice balance change.
''' </summary>
Public Class LatticeRealtimeDebitResponse
    Public Enum Types
        SUCCESS
        DUPLICATE
        FAILURE
    End Enum
    Public Status As Types
    Public StatusReason As String

    ''' <summary>
    ''' A refused call whose message names a duplicate is DUPLICATE.
    ''' </summary>
    Friend Shared Function FromResult(ByVal Success As Boolean, ByVal Message As String) As LatticeRealtimeDebitResponse
        Dim r As New LatticeRealtimeDebitResponse
        r.StatusReason = Message
        If Success Then
            r.Status = Types.SUCCESS
        ElseIf Message IsNot Nothing AndAlso Message.ToLower.Contains("duplicate") Then
            r.Status = Types.DUPLICATE
        Else
            r.Status = Types.FAILURE
        End If
        Return r
    End Function
End Class
