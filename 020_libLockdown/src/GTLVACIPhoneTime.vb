' Wraps a remote phone-time account service, obtained through GetDRABEVOSymeriaService, so
' residents can be created, updated, credited, released with a refund and queried for info or
' balance. Each shared method starts from a New... factory structure with default values, fills
' credentials from GlobalSettings.UserOptions and the resident's external ID from GetInmateID, and
' passes the structure's fields to the service call, storing the integer result code back in it.
' GetRefund turns a successful release that returns funds into an internal bill and a
' FinancialInterface record. The instance side keeps per-call overrides for GetBalance; the Object
' overload reads _GetBalanceResidentID, so that field must be set first, and reports through
' BalanceReceived.
Imports System.ServiceModel
Imports libLockdown.ServiceWrappers
Public Class GTLVACIPhoneTime
    ''' <summary>
    ''' Resident ID used by GetBalance(state), which ignores its state argument, so this must be
    ''' assigned before that overload runs.
    ''' </summary>
    Public _GetBalanceResidentID As String
    ''' <summary>
    ''' When this is non-empty, GetBalance builds the service from it together with the access token
    ''' and site code below; Nothing or empty falls back to the default service.
    ''' </summary>
    Public _WSEndpoint As String
    Public _DepositReason As Integer = 0
    Public _SiteNumber As Integer = 0
    ''' <summary>
    ''' A non-empty value here, or in _Password, replaces the configured web service user ID or key
    ''' in GetBalance; the empty defaults mean the configured values are used.
    ''' </summary>
    Public _UserName As String = ""
    Public _Password As String = ""

    ''' <summary>
    ''' Both initializers read GlobalSettings once, when the instance is constructed, so a settings
    ''' change made later does not reach an existing instance; GetBalance uses them only when
    ''' _WSEndpoint is set.
    ''' </summary>
    Private Property _LockdownTransferAccessToken As String = GlobalSettings.UserOptions.LockdownTransferAccessToken()
    Private Property _EmailSiteCode As Integer = GlobalSettings.UserOptions.EmailSiteCode()

    Public Property Password() As String
        Get
            Return _Password
        End Get
        Set(ByVal value As String)
            _Password = value
        End Set
    End Property

    Public Property UserName() As String
        Get
            Return _UserName
        End Get
        Set(ByVal value As String)
            _UserName = value
        End Set
    End Property

    Public Property SiteNumber() As Integer
        Get
            Return _SiteNumber
        End Get
        Set(ByVal value As Integer)
            _SiteNumber = value
        End Set
    End Property

    Public Property DepositReason() As Integer
        Get
            Return _DepositReason
        End Get
        Set(ByVal value As Integer)
            _DepositReason = value
        End Set
    End Property

    Public Property WSEndpoint() As String
        Get
            Return _WSEndpoint
        End Get
        Set(ByVal value As String)
            _WSEndpoint = value
        End Set
    End Property

    Public Property GetBalanceResidentID() As String
        Get
            Return _GetBalanceResidentID
        End Get
        Set(ByVal value As String)
            _GetBalanceResidentID = value
        End Set
    End Property

    ''' <summary>
    ''' GetRefund compares results against Success (0). The factories below start every result at 1,
    ''' the same value as InvalidFormat, so a result the service never overwrites cannot read as
    ''' Success.
    ''' </summary>
    Public Enum GTLVACICompletionCodes
        Success = 0
        InvalidFormat = 1
        SystemError = 2
        Failed = 3
    End Enum

#Region "API Functions"
    ''' <summary>
    ''' Carries both the arguments sent to AddInmate and whatever the service hands back; LU starts
    ''' at 1 in the factory.
    ''' </summary>
    Public Structure AddInmateResponse
        Dim AddInmateResult As Integer
        Dim UserName As String
        Dim Pin As String
        Dim LName As String
        Dim FName As String
        Dim MName As String
        Dim LU As Integer
        Dim SiteNumber As Integer
        Dim sLog As String
    End Structure

    ''' <summary>
    ''' The factories return Object, so the typed assignment in each caller converts the boxed
    ''' structure back into a local copy before its fields are filled.
    ''' </summary>
    Public Shared Function NewAddInmateResponse() As Object
        Dim o As New AddInmateResponse
        o.AddInmateResult = 1
        o.UserName = ""
        o.Pin = ""
        o.LName = ""
        o.FName = ""
        o.MName = ""
        o.LU = 1
        o.SiteNumber = 0
        o.sLog = ""
        Return o
    End Function

    Public Structure ReleaseInmateResponse
        Dim ReleaseInmateResult As Integer
        Dim UserName As String
        Dim SiteNumber As Integer
        Dim sLog As String
    End Structure

    Public Shared Function NewReleaseInmateResponse() As Object
        Dim o As New ReleaseInmateResponse
        o.ReleaseInmateResult = 1
        o.UserName = ""
        o.SiteNumber = 0
        o.sLog = ""
        Return o
    End Function

    Public Structure ReleaseInmateWithFundsResponse
        Dim ReleaseInmateWithFundsResult As Integer
        Dim UserName As String
        Dim SiteNumber As Integer
        Dim sLog As String
        Dim Funds As Integer
    End Structure

    Public Shared Function NewReleaseInmateWithFundsResponse() As Object
        Dim o As New ReleaseInmateWithFundsResponse
        o.ReleaseInmateWithFundsResult = 1
        o.UserName = ""
        o.SiteNumber = 0
        o.sLog = ""
        o.Funds = 0
        Return o
    End Function

    Public Structure ChangeInmateResponse
        Dim ChangeInmateResult As Integer
        Dim UserName As String
        Dim Pin As String
        Dim LName As String
        Dim FName As String
        Dim MName As String
        Dim LU As Integer
        Dim SiteNumber As Integer
        Dim sLog As String
    End Structure

    Public Shared Function NewChangeInmateResponse() As Object
        Dim o As New ChangeInmateResponse
        o.ChangeInmateResult = 1
        o.UserName = ""
        o.Pin = ""
        o.LName = ""
        o.FName = ""
        o.MName = ""
        o.LU = 1
        o.SiteNumber = 0
        o.sLog = ""
        Return o
    End Function

    ''' <summary>
    ''' TransactionID, UID, ProcUserN and sLog are handed to InmateDeposit and read by callers
    ''' afterwards as the service's reply.
    ''' </summary>
    Public Structure InmateDepositResponse
        Dim InmateDepositResult As Integer
        Dim UserName As String
        Dim SiteNumber As Integer
        Dim TransactionID As Long
        Dim UID As Integer
        Dim ProcUserN As String
        Dim sLog As String
    End Structure

    Public Shared Function NewInmateDepositResponse() As Object
        Dim o As New InmateDepositResponse
        o.InmateDepositResult = 1
        o.UserName = ""
        o.SiteNumber = 0
        o.TransactionID = 0
        o.UID = 0
        o.ProcUserN = ""
        o.sLog = ""
        Return o
    End Function

    ''' <summary>
    ''' Balance and AvlBalance are Long here, while GetBalance returns Balance as an Integer.
    ''' </summary>
    Public Structure GetInmateInfoResponse
        Dim GetInmateInfoResult As Integer
        Dim UserName As String
        Dim Pin As String
        Dim LName As String
        Dim FName As String
        Dim MName As String
        Dim LU As Integer
        Dim SiteNumber As Integer
        Dim Status As Integer
        Dim Balance As Long
        Dim AvlBalance As Long
        Dim UID As Integer
    End Structure

    Public Shared Function NewGetInmateInfoResponse() As Object
        Dim o As New GetInmateInfoResponse
        o.GetInmateInfoResult = 1
        o.UserName = ""
        o.Pin = ""
        o.LName = ""
        o.MName = ""
        o.FName = ""
        o.LU = 0
        o.SiteNumber = 0
        o.Status = 0
        o.Balance = 0
        o.AvlBalance = 0
        o.UID = 0
        Return o
    End Function


#End Region

    ''' <summary>
    ''' Returns True on a Success result whether or not funds came back, and False after logging the
    ''' code and service log on any other result. With Funds of 250, 250 is billed to the resident
    ''' from the phone card fund before True is returned.
    ''' </summary>
    Public Shared Function GetRefund(Resident As FinancialEntity, SiteNumber As Integer) As Boolean
        Dim CysariaUserKey As String
        Dim InmateID As String
        Dim r As ReleaseInmateWithFundsResponse
        Dim Service As IGTLSymeriaService
        Dim EntityID As Integer

        r = NewReleaseInmateWithFundsResponse()
        Service = GetDRABEVOSymeriaService()
        r.UserName = GlobalSettings.UserOptions.CysariaWSUserID()
        r.SiteNumber = SiteNumber
        CysariaUserKey = GlobalSettings.UserOptions.CysariaWSUserKey()
        InmateID = GetInmateID(Resident)
        ' r.sLog and r.Funds go into the call and are read afterwards as the service's log text
        ' and the refund amount.
        r.ReleaseInmateWithFundsResult = Service.ReleaseInmateWithFunds(r.UserName, CysariaUserKey, InmateID, r.SiteNumber, r.sLog, r.Funds)

        If r.ReleaseInmateWithFundsResult = GTLVACICompletionCodes.Success Then
            ' Zero or negative funds create no bill and no interface record, but still count as
            ' success.
            If r.Funds > 0 Then
                ' BillInternal is called on the fund found by the configured phone card fund ID,
                ' and its return value is kept as the new transaction's ID.
                With GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.PhoneCardFund())
                    EntityID = .BillInternal(Nothing, Resident, r.Funds, "Phone Time Refund from DRABEVO", Transaction.BillTypeEnum.PhoneTimeRefund)

                End With

                ' Must run after BillInternal because the record points at EntityID; DBNew saves a
                ' refund-upload interface row for that transaction.
                With New FinancialInterface()
                    .TransactionID = EntityID
                    .Type = FinancialInterface.FinancialInterfaceTypes.GTLVACIRefundTFUpload
                    .DBNew()
                End With

                EventLogEntry(GetType(GTLVACIPhoneTime), "Released Inmate  " & InmateID)
                Return True
            Else
                Return True
            End If
        Else
            EventLogEntry(GetType(GTLVACIPhoneTime), "Encountered error " & CStr(r.ReleaseInmateWithFundsResult) & " while releasing inmate with phone time. " & r.sLog, EventLogType.Error)
            Return False
        End If
    End Function

    ''' <summary>
    ''' The site number sent comes from the GTLVACIDebitInterfaceSiteNumber setting and the reason
    ''' from GTLVACIDebitInterfaceDepReason. The result code is returned unchecked, with no logging,
    ''' for the caller to inspect.
    ''' </summary>
    Public Shared Function PostTransaction(Resident As FinancialEntity, Amount As Long, SiteNumber As Integer) As InmateDepositResponse
        Dim Service As IGTLSymeriaService = GetDRABEVOSymeriaService()
        Dim r As InmateDepositResponse = NewInmateDepositResponse()
        Dim CysariaUserKey As String
        Dim CysariaDepositReason As Integer
        Dim InmateID As String
        InmateID = GetInmateID(Resident)
        r.UserName = GlobalSettings.UserOptions.CysariaWSUserID()
        r.SiteNumber = GlobalSettings.UserOptions.GTLVACIDebitInterfaceSiteNumber()
        CysariaUserKey = GlobalSettings.UserOptions.CysariaWSUserKey()
        CysariaDepositReason = GlobalSettings.UserOptions.GTLVACIDebitInterfaceDepReason()
        r.InmateDepositResult = Service.InmateDeposit(r.UserName, CysariaUserKey, InmateID, Amount, CysariaDepositReason, r.SiteNumber, r.TransactionID, r.UID, r.ProcUserN, r.sLog)
        Return r
    End Function

    Public Shared Function CreateInmate(Resident As FinancialEntity, SiteNumber As Integer) As AddInmateResponse
        Dim Service As IGTLSymeriaService = GetDRABEVOSymeriaService()
        Dim r As AddInmateResponse = NewAddInmateResponse()
        Dim CysariaUserKey As String
        Dim InmateID As String

        InmateID = GetInmateID(Resident)
        r.UserName = GlobalSettings.UserOptions.CysariaWSUserID()
        r.SiteNumber = GlobalSettings.UserOptions.GTLVACIDebitInterfaceSiteNumber()
        CysariaUserKey = GlobalSettings.UserOptions.CysariaWSUserKey()
        ' The PIN is the external ID followed by the phone password left-padded with zeros to four
        ' characters; ID "12345" with password 7 gives "123450007". PadLeft never shortens, so a
        ' five-digit password stays five digits.
        r.Pin = InmateID & Resident.PhonePassword.ToString.PadLeft(4, "0")
        r.FName = Resident.FirstName
        r.LName = Resident.LastName
        r.MName = Resident.MiddleName

        ' The success message below is logged whatever AddInmateResult the service returns.
        r.AddInmateResult = Service.AddInmate(r.UserName, CysariaUserKey, InmateID, r.Pin, r.LName, r.FName, r.MName, r.LU, r.SiteNumber, r.sLog)
        EventLogEntry(GetType(GTLVACIPhoneTime), "Inmate " & InmateID & " was created successfully.")
        Return r
    End Function

    ''' <summary>
    ''' Only active residents are sent to the service; for an inactive one the service is not called
    ''' and the result is set to IPResult.IPC_OK.
    ''' </summary>
    Public Shared Function UpdateInmate(Resident As FinancialEntity, SiteNumber As Integer) As ChangeInmateResponse
        Dim Service As IGTLSymeriaService = GetDRABEVOSymeriaService()
        Dim r As ChangeInmateResponse = NewChangeInmateResponse()
        Dim CysariaUserKey As String
        Dim InmateID As String

        InmateID = GetInmateID(Resident)
        If Resident.IsActive Then
            r.UserName = GlobalSettings.UserOptions.CysariaWSUserID()
            r.SiteNumber = GlobalSettings.UserOptions.GTLVACIDebitInterfaceSiteNumber()
            CysariaUserKey = GlobalSettings.UserOptions.CysariaWSUserKey()
            r.Pin = InmateID & Resident.PhonePassword.ToString.PadLeft(4, "0")
            r.FName = Resident.FirstName
            r.LName = Resident.LastName
            r.MName = Resident.MiddleName
            r.ChangeInmateResult = Service.ChangeInmate(r.UserName, CysariaUserKey, InmateID, r.Pin, r.LName, r.FName, r.MName, r.LU, r.SiteNumber, r.sLog)
            EventLogEntry(GetType(GTLVACIPhoneTime), "Inmate " & InmateID & " was updated successfully.")
        Else
            r.ChangeInmateResult = IPResult.IPC_OK
        End If
        Return r
    End Function

    ''' <summary>
    ''' The PIN here is the external ID followed by PhonePassword as it stands, with no zero
    ''' padding. Status, Balance, AvlBalance and UID are passed in for the service to fill.
    ''' </summary>
    Public Shared Function GetInmateInfo(Resident As FinancialEntity) As GetInmateInfoResponse
        Dim r As GetInmateInfoResponse = NewGetInmateInfoResponse()
        Dim Service As IGTLSymeriaService
        Dim CysariaUserKey As String
        Dim InmateID As String

        Service = GetDRABEVOSymeriaService()
        CysariaUserKey = GlobalSettings.UserOptions.CysariaWSUserKey()
        InmateID = GetInmateID(Resident)
        r.UserName = GlobalSettings.UserOptions.CysariaWSUserID()
        r.FName = Resident.FirstName
        r.LName = Resident.LastName
        r.MName = Resident.MiddleName
        r.Pin = InmateID & Resident.PhonePassword
        r.GetInmateInfoResult = Service.GetInmInfo(r.UserName, CysariaUserKey, InmateID, r.Pin, r.LName, r.FName, r.MName, r.LU, r.SiteNumber, r.Status, r.Balance, r.AvlBalance, r.UID)
        Return r
    End Function

    ''' <summary>
    ''' Picks one resident field as the external ID according to the PhoneLatticeIDType setting. If
    ''' the setting matches none of the cases, InmateID stays Nothing. With padding on and a length
    ''' of 8, DOCNumber "4521" becomes "00004521"; an ID already longer than the length is left
    ''' unchanged.
    ''' </summary>
    Public Shared Function GetInmateID(Resident As FinancialEntity) As String
        Dim InmateID As String
        Select Case GlobalSettings.UserOptions.PhoneLatticeIDType()
            Case FinancialEntity.ResidentIDTypes.BookingID
                InmateID = Resident.BookingID
            Case FinancialEntity.ResidentIDTypes.DOCNumber
                InmateID = Resident.DOCNumber
            Case FinancialEntity.ResidentIDTypes.FederalID
                InmateID = Resident.FederalID
            Case FinancialEntity.ResidentIDTypes.PhoneOrderID
                InmateID = Resident.PhoneOrderID
            Case FinancialEntity.ResidentIDTypes.ResidentIDString
                InmateID = Resident.ResidentIDString
            Case FinancialEntity.ResidentIDTypes.SocialSecurityID
                InmateID = Resident.SocialSecurityID
        End Select
        ' Padding applies only when it is enabled and the configured length is positive.
        If GlobalSettings.UserOptions.GTLVACIResidentIDPaddingEnabled() AndAlso GlobalSettings.UserOptions.GTLVACIIDLength() > 0 Then
            InmateID = InmateID.PadLeft(GlobalSettings.UserOptions.GTLVACIIDLength(), "0"c)
        End If
        Return InmateID
    End Function

    ''' <summary>
    ''' Its single Object parameter fits thread-pool and timer callbacks. Any exception from the
    ''' lookup, including an overflow when converting the Long balance to Integer, is reported as a
    ''' balance of -1, and handlers run on the thread that called this method.
    ''' </summary>
    Public Sub GetBalance(state As Object)
        Dim ResidentID As String = _GetBalanceResidentID
        Dim AvailablePhoneTime As Integer
        Try
            AvailablePhoneTime = GetBalance(ResidentID)
        Catch ex As Exception
            AvailablePhoneTime = -1
        End Try
        RaiseEvent BalanceReceived(ResidentID, AvailablePhoneTime)
    End Sub
    Public Event BalanceReceived(ResidentID As String, Balance As Integer)

    ''' <summary>
    ''' ResidentID is sent exactly as given, without going through GetInmateID, so the caller must
    ''' supply it in the service's format. The Long balance is converted to Integer on return.
    ''' </summary>
    Public Function GetBalance(ResidentID As String) As Integer
        Dim Service As IGTLSymeriaService
        Dim CysariaPassword As String
        Dim r As GetInmateInfoResponse = NewGetInmateInfoResponse()

        r.Balance = 0
        ' Each override below is used only when it is non-empty; otherwise the shared
        ' configuration value applies.
        If _WSEndpoint IsNot Nothing AndAlso _WSEndpoint.Length > 0 Then
            Service = GetDRABEVOSymeriaService(_WSEndpoint, _LockdownTransferAccessToken, _EmailSiteCode)
        Else
            Service = GetDRABEVOSymeriaService()
        End If
        If _UserName IsNot Nothing AndAlso _UserName.Length > 0 Then
            r.UserName = _UserName
        Else
            r.UserName = GlobalSettings.UserOptions.CysariaWSUserID()
        End If
        If _Password IsNot Nothing AndAlso _Password.Length > 0 Then
            CysariaPassword = _Password
        Else
            CysariaPassword = GlobalSettings.UserOptions.CysariaWSUserKey()
        End If


        ' Literal zeros go in the LU, Status and UID positions, so any values returned there are
        ' dropped; only Balance is returned.
        r.GetInmateInfoResult = Service.GetInmInfo(r.UserName, CysariaPassword, ResidentID, r.Pin, r.LName, r.FName, r.MName, 0, r.SiteNumber, 0, r.Balance, r.AvlBalance, 0)
        Return r.Balance
    End Function

    Public Event ErrorReceived(ErrorString As String)

End Class
