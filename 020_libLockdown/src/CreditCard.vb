' Handles card payments for residents: fee calculation, reading and checking magnetic-stripe
' swipes, storing and deleting cards with a remote card service, and authorizing charges that
' become gift card deposits. The web-service authorization paths first register a payment
' transaction with the kiosk service under a GUID. They send the same GUID with the charge and use
' it to look the outcome up if the charge call throws. Every method is shared and reads endpoints,
' site code and fee settings from Globals.GlobalSettings.UserOptions, so those settings must be
' loaded first. Outcomes are integer codes: 1 approved, 2 declined, 3 processing error, 4 held for
' review or failure, 0 anything else.
Option Explicit On

Imports System.Collections.Specialized
Imports System.Net
Imports libLockdown.CCService

Public Class CreditCard
    ''' <summary>
    ''' Shared across the whole process. When True, ValidCreditCard skips the expiry check, and the
    ''' value is sent as the test flag on every card service call and as the TestMode form field in
    ''' CCAuthorize.
    ''' </summary>
    Public Shared EnableTestMode As Boolean = False

#Region "Public Methods"
    ''' <summary>
    ''' Fee for a deposit that does not yet include it; same as the two-argument form with
    ''' FeeIncluded False.
    ''' </summary>
    Public Shared Function GetConvenienceFee(DepositAmount As Long) As Long
        Return GetConvenienceFee(DepositAmount, False)
    End Function

    Public Shared Function GetConvenienceFee(DepositAmount As Long, FeeIncluded As Boolean) As Long
        Dim Fee As Long
        ' The minimum applies in both branches below, so even a zero deposit yields the configured
        ' minimum fee.
        Dim MinimumFee As Integer = Globals.GlobalSettings.UserOptions.CreditCardMinimum("")
        If Not FeeIncluded Then
            ' Fee on top of the deposit: amount times the configured percent, rounded by
            ' modMisc.MoneyRounding. For example, 10000 at 0.05 gives 500, and a result under the
            ' minimum is raised to it.
            Fee = CLng(modMisc.MoneyRounding(CDbl(DepositAmount * Globals.GlobalSettings.UserOptions.CreditCardPercent(""))))
            If Fee < MinimumFee Then Fee = MinimumFee
        Else
            ' Fee already inside the amount: the base is recovered by dividing by 1 plus the
            ' percent. For example, 10500 at 0.05 gives 10500 - 10000 = 500. CLng rounds any
            ' fractional remainder to the nearest whole unit, halves to even.
            Fee = CLng(DepositAmount - DepositAmount / (1D + Globals.GlobalSettings.UserOptions.CreditCardPercent("")))
            If Fee < MinimumFee Then Fee = MinimumFee
        End If
        Return Fee
    End Function

    ''' <summary>
    ''' Saves an encrypted swipe as a stored card for the resident, then reads the saved record back
    ''' by the ID the service returns. A return of -1 or -2 throws with the matching message. A
    ''' malformed swipe throws earlier, from GetEncryptedTrackData.
    ''' </summary>
    Public Shared Function StoreResidentCreditCard(SwipeData As String, ResidentGUID As Guid) As WSPaymentMethod2
        Dim Track1 As Byte() = Nothing, Track2 As Byte() = Nothing, KSN As Byte() = Nothing
        Dim Service As New CCServiceLegacy()
        ' Must run before the save call: it fills the three ByRef byte arrays from the
        ' pipe-delimited swipe.
        GetEncryptedTrackData(SwipeData, Track1, Track2, KSN)
        Service.Url = Globals.GlobalSettings.UserOptions.CCServiceEndpoint("")
        ' Each service call in this class passes answer components obtained anew from
        ' WSTokenManager for the current credentials.
        Dim PaymentMethodID As Integer = Service.SaveSwipedCardEncrypted("<service-password>", ResidentGUID, PaymentMethodTypes.PropertyCreditCard, Track1, Track2, KSN, WSTokenManager.GetServiceAnswerComponents(Of AccessTokenAnswerComponents)(modMisc.GetCreds()))
        If PaymentMethodID = -1 Then Throw New Exception("Error saving payment method")
        If PaymentMethodID = -2 Then Throw New Exception("Card was not a valid credit card")
        Dim PaymentMethod As WSPaymentMethod2 = Service.GetPaymentMethodByUniqueID(ResidentGUID, PaymentMethodID, WSTokenManager.GetServiceAnswerComponents(Of AccessTokenAnswerComponents)(modMisc.GetCreds()))
        Return PaymentMethod
    End Function

    ''' <summary>
    ''' The delete call needs the card's PaymentTicket rather than its ID, so the stored method is
    ''' fetched first. Any failure, including an ID the service does not know, is rethrown as one
    ''' connection message with the original exception text appended. A False from the service is
    ''' returned as is.
    ''' </summary>
    Public Shared Function DeleteResidentCreditCard(PaymentMethodID As Integer, ResidentGUID As Guid) As Boolean
        Try
            Dim Service As New CCServiceLegacy()
            Service.Url = Globals.GlobalSettings.UserOptions.CCServiceEndpoint("")
            Dim PaymentMethod As WSPaymentMethod2 = Service.GetPaymentMethodByUniqueID(ResidentGUID, PaymentMethodID, WSTokenManager.GetServiceAnswerComponents(Of AccessTokenAnswerComponents)(modMisc.GetCreds()))
            If PaymentMethod Is Nothing Then Throw New Exception("Payment method is nothing.")
            Dim Deleted As Boolean = Service.DeletePaymentMethod("<service-password>", ResidentGUID, PaymentMethod.PaymentTicket, WSTokenManager.GetServiceAnswerComponents(Of AccessTokenAnswerComponents)(modMisc.GetCreds()))
            Return Deleted
        Catch ex As Exception
            Throw New Exception("Could not get card information from server.  Please check your internet connection and try again.  " & ex.ToString())
        End Try
    End Function

    ''' <summary>
    ''' Fills the ByRef fields from the swipe and decides whether the card may be used. A manual
    ''' entry passes the parse gate even when parsing fails, and then relies on the CardNumber and
    ''' expiry values the caller already holds. With the encrypted-reader setting on, no Luhn or
    ''' expiry check is made. Any exception, such as a non-digit in the number, ends as False.
    ''' </summary>
    Public Shared Function ValidCreditCard(SwipeData As String, ByRef LastName As String, ByRef FirstName As String, ByRef CardNumber As String, ByRef ExpirationDate As String, ByRef ExpMonth As String, ByRef ExpYear As String, ByRef Track1 As String, ByRef Track2 As String, IsManualEntry As Boolean) As Boolean
        Dim Valid As Boolean = False
        Try
            ' Or evaluates both sides, so ParseSwipe always runs. For manual entry it may still
            ' write into the ByRef fields when Track1 is not Nothing.
            If ParseSwipe(SwipeData, LastName, FirstName, CardNumber, ExpirationDate, ExpMonth, ExpYear, Track1, Track2) Or IsManualEntry Then
                If Globals.GlobalSettings.UserOptions.CreditCardReaderIsEncrypted("") Then
                    Valid = True
                Else
                    If ValidateLuhn(CardNumber) Then
                        If Not EnableTestMode Then
                            If IsNumeric(ExpYear) And IsNumeric(ExpMonth) Then
                                ' The two-digit year from the stripe is read as 20YY.
                                Dim ExpYearValue As Integer = CInt(ExpYear) + 2000
                                Dim ExpMonthValue As Integer = CInt(ExpMonth)
                                ' And binds tighter than Or, so this accepts a later year, or the
                                ' current year with a month not yet past. During the expiry month
                                ' itself the card still counts as valid.
                                If ExpYearValue > DateTime.Today.Year Or ExpYearValue = DateTime.Today.Year And ExpMonthValue >= DateTime.Today.Month Then Valid = True
                            End If
                        Else
                            Valid = True
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            Valid = False
        End Try
        Return Valid
    End Function

    ''' <summary>
    ''' Luhn checksum over every character. Doubling starts on the first digit when the length is
    ''' even, so it always lands on every second digit counting left from the check digit, and
    ''' doubled values above 9 lose 9. For example, 79927398713 (odd length) doubles 9,2,3,8,1 into
    ''' 9,4,6,7,2 = 28; the other digits sum to 42, total 70, valid. Non-digits make Integer.Parse
    ''' throw, and an empty string returns True.
    ''' </summary>
    Private Shared Function ValidateLuhn(value As String) As Boolean
        Dim Sum As Integer = 0
        Dim DoubleDigit As Boolean = value.Length Mod 2 = 0
        Dim Digit As Integer
        For Each DigitChar As Char In value
            Digit = Integer.Parse(CStr(DigitChar))
            If DoubleDigit Then
                Digit *= 2
                If Digit > 9 Then Digit -= 9
            End If
            Sum += Digit
            DoubleDigit = Not DoubleDigit
        Next
        Return Sum Mod 10 = 0
    End Function

    ''' <summary>
    ''' Pulls encrypted track 1, track 2 and the key serial number from a pipe-delimited reader
    ''' string. They are zero-based fields 2, 3 and 9, each a hex string converted to bytes. Fewer
    ''' than 10 fields throws; the other fields are ignored.
    ''' </summary>
    Public Shared Sub GetEncryptedTrackData(SwipeData As String, ByRef Track1 As Byte(), ByRef Track2 As Byte(), ByRef KSN As Byte())
        Dim Parts As String() = SwipeData.Split("|"c)
        If Parts.Length < 10 Then Throw New Exception("Not enough track data for encrypted swipe")
        Dim Track1Hex As String = Parts(2)
        Dim Track2Hex As String = Parts(3)
        Dim KSNHex As String = Parts(9)
        Track1 = modMisc.HexStringToByteArray(Track1Hex)
        Track2 = modMisc.HexStringToByteArray(Track2Hex)
        KSN = modMisc.HexStringToByteArray(KSNHex)
    End Sub

    ''' <summary>
    ''' Reads an unencrypted swipe in two layouts: track 1 format B (second character 'B'), or a
    ''' swipe containing '%E?;', where only track 2 is usable. Returns True only when the string is
    ''' longer than 10 characters and the number passes the prefix and length table below. Any
    ''' exception, including a missing delimiter, returns False.
    ''' </summary>
    Private Shared Function ParseSwipe(SwipeData As String, ByRef LastName As String, ByRef FirstName As String, ByRef CardNumber As String, ByRef ExpirationDate As String, ByRef ExpMonth As String, ByRef ExpYear As String, ByRef Track1 As String, ByRef Track2 As String) As Boolean
        Dim StartPos As Integer = 0
        Dim EndPos As Integer = 0
        Dim SwipeFormat As Integer = -1
        Try
            If SwipeData.Length > 10 Then
                ' When the caller passes Track1 as Nothing, nothing is parsed, and the card-type
                ' check below runs on whatever CardNumber the caller supplied.
                If Track1 IsNot Nothing Then
                    If SwipeData.Substring(1, 1) = "B" Then
                        SwipeFormat = 0
                    ElseIf Not SwipeData.IndexOf("%E?;", 0, SwipeData.Length) < 0 Then
                        SwipeFormat = 1
                    End If
                    Dim Tracks As String() = SwipeData.Split(";"c)
                    ' Drops the leading start sentinel and the trailing end sentinel of track 1.
                    Track1 = Tracks(0).Substring(1, Tracks(0).Length - 2)
                    Try
                        ' Track 2 is the text after the first ';' minus its end sentinel. A swipe
                        ' without ';' leaves Track2 unchanged instead of failing.
                        Track2 = Tracks(1).Substring(0, Tracks(1).Length - 1)
                    Catch ex As Exception
                    End Try
                    Select Case SwipeFormat
                        Case 0
                            ' The number runs from index 2, after '%B', to the first '^'. For
                            ' example, '%B123456789012^DOE/JOHN^YYMM...' gives number
                            ' 123456789012, last name DOE, first name JOHN, and the expiry from
                            ' the four characters after the second '^'.
                            StartPos = 2
                            EndPos = SwipeData.IndexOf("^", 0, SwipeData.Length)
                            If EndPos = -1 Then Throw New Exception("CC Number not found.")
                            CardNumber = SwipeData.Substring(StartPos, EndPos - StartPos)
                            StartPos = SwipeData.IndexOf("/", 0, SwipeData.Length) + 1
                            ' With no '/' in the name field the last name is empty, and the
                            ' first-name search starts on the first '^' itself.
                            If Not StartPos > 0 Then
                                LastName = ""
                                StartPos = EndPos
                            Else
                                LastName = SwipeData.Substring(EndPos + 1, StartPos - EndPos - 2)
                            End If
                            EndPos = SwipeData.IndexOf("^", StartPos, SwipeData.Length - StartPos)
                            ' Reached when the search started on a '^' (the no-'/' case): that
                            ' caret is skipped, so the whole name field becomes FirstName.
                            If EndPos = StartPos Then
                                EndPos = SwipeData.IndexOf("^", StartPos + 1, SwipeData.Length - (StartPos + 1))
                                StartPos += 1
                            End If
                            ' Without a closing '^', FirstName is empty and the expiry is read
                            ' starting at StartPos.
                            If Not EndPos > 0 Then
                                EndPos = StartPos - 1
                                FirstName = ""
                            Else
                                FirstName = SwipeData.Substring(StartPos, EndPos - StartPos)
                            End If
                            ' The stripe stores expiry as YYMM; month and year are split out and
                            ' rejoined in the same YYMM order.
                            ExpirationDate = SwipeData.Substring(EndPos + 1, 4)
                            ExpMonth = ExpirationDate.Substring(ExpirationDate.Length - 2, 2)
                            ExpYear = ExpirationDate.Substring(0, 2)
                            ExpirationDate = ExpYear & ExpMonth
                        Case 1
                            ' Track 2 only: the number starts at index 4, just after '%E?;', and
                            ' ends at '='. The four characters after '=' are the YYMM expiry.
                            StartPos = 4
                            EndPos = SwipeData.IndexOf("=", 0, SwipeData.Length)
                            If EndPos = -1 Then Throw New Exception("CC Number not found.")
                            CardNumber = SwipeData.Substring(StartPos, EndPos - StartPos)
                            ExpirationDate = SwipeData.Substring(EndPos + 1, 4)
                            ExpMonth = ExpirationDate.Substring(ExpirationDate.Length - 2, 2)
                            ExpYear = ExpirationDate.Substring(0, 2)
                            ExpirationDate = ExpYear & ExpMonth
                        Case Else
                            ' Neither layout was recognised; the exception makes the method return
                            ' False.
                            Throw New Exception("Unknown Format.")
                    End Select
                End If
                ' Prefix and length table: a leading 4 needs 13 or 16 digits, 5 needs 16, 6 must
                ' start 6011 with 16, and 3 must start 34 or 37 with 15. Any other first digit
                ' passes unchecked. An empty number throws and yields False.
                Select Case CardNumber.Substring(0, 1)
                    Case "4"
                        If Not CardNumber.Length = 13 And Not CardNumber.Length = 16 Then Throw New Exception("Unknown Card Type")
                    Case "5"
                        If Not CardNumber.Length = 16 Then Throw New Exception("Unknown Card Type")
                    Case "6"
                        If CardNumber.Substring(0, 4) <> "6011" Then Throw New Exception("Unknown Card Type")
                        If Not CardNumber.Length = 16 Then Throw New Exception("Unknown Card Type")
                    Case "3"
                        If CardNumber.Substring(0, 2) <> "34" And CardNumber.Substring(0, 2) <> "37" Then Throw New Exception("Unknown Card Type")
                        If Not CardNumber.Length = 15 Then Throw New Exception("Unknown Card Type")
                End Select
                Return True
            End If
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Registers the pending payment with the kiosk service under TransactionGUID before any charge
    ''' is attempted. A nonzero response code throws, and the authorization methods catch that in
    ''' their outer handler, so no card call is made.
    ''' </summary>
    Public Shared Sub CCCreatePaymentTransaction(ResidentGuid As Guid, GiftCardAmount As Long, FeeAmount As Long, TransactionGUID As Guid)
        Dim KioskService As IAlvoZaKioskService = ServiceWrappers.GetAlvoZaKioskService()
        Dim Response As AlvoZaKioskService.GenericResponse = KioskService.CreatePaymentTransaction(Globals.GlobalSettings.UserOptions.AlvoZaKioskServiceToken(""), ResidentGuid, GiftCardAmount, FeeAmount, TransactionGUID)
        If Response.ResponseCode <> 0 Then Throw New Exception("Issue creating Payment Transaction")
    End Sub

    ''' <summary>
    ''' Updates web vendor payment tracking as a credit payment If exists
    ''' </summary>
    ''' <param name="PaymentTransactionGUID">Web Vendor payment transaction GUID to update</param>
    ''' <param name="CCAuthorization">Credit Card Authorization Token</param>
    ''' <param name="GCNumber">Gift Card Account Number</param>
    Public Shared Sub CCUpdatePaymentTransaction(TransactionID As Integer, PaymentTransactionGUID As Guid, CCAuthorization As String, GCNumber As Integer)
        ' Failures never propagate. A nonzero response or any exception instead saves a
        ' FinancialInterface record of type UpdateWebPaymentTransaction for TransactionID, so a
        ' tracking error does not undo a deposit already posted.
        Dim UpdateFailed As Boolean = False
        Try
            Dim KioskService As IAlvoZaKioskService = ServiceWrappers.GetAlvoZaKioskService()
            ' The status sent is always TransactionApproved; the one caller in this class runs it
            ' only after an approved charge has been posted.
            Dim Response As AlvoZaKioskService.GenericResponse = KioskService.UpdateLockdownPaymentTransaction(Globals.GlobalSettings.UserOptions.AlvoZaKioskServiceToken(""), PaymentTransactionGUID, AlvoZaKioskService.EnumsCCResponseCodes.TransactionApproved, CCAuthorization, GCNumber)
            If Response.ResponseCode <> 0 Then UpdateFailed = True
        Catch ex As Exception
            UpdateFailed = True
        End Try
        If UpdateFailed Then
            Dim PendingUpdate As New FinancialInterface()
            PendingUpdate.TransactionID = TransactionID
            PendingUpdate.Type = FinancialInterface.FinancialInterfaceTypes.UpdateWebPaymentTransaction
            PendingUpdate.DBNew(Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Charges an encrypted swipe as a sale of GiftCardAmount plus FeeAmount for the resident. It
    ''' registers the transaction under GUIDReference, builds the request and calls
    ''' AuthorizeCreditCardEncrypted. On approval it copies the gift card number, transaction ID,
    ''' authorization, message and cardholder name to the ByRef outputs; declines and errors set
    ''' only Errors.
    ''' </summary>
    Public Shared Function CCAuthorizeWS(TestMode As Boolean, Resident As FinancialEntity, Depositor As String, OrderDescription As String, CCAVSAddress As String, CCAVSZIP As String, GiftCardAmount As Integer, FeeAmount As Integer, TotalAmount As Integer, ByRef CCAuthorization As String, ByRef CCTransactionID As String, ByRef Errors As String, ByRef GiftCardNumber As String, ByRef FirstName As String, ByRef LastName As String, ByRef Last4CC As String, Track1Data As Byte(), Track2Data As Byte(), KSN As Byte(), SourceType As SourceTypes, ExtraDepositorDetails As DepositorDetails, GUIDReference As Guid) As Integer
        ' Checked outside the Try, so a missing site code reaches the caller as an exception
        ' rather than a result code.
        If Globals.GlobalSettings.UserOptions.CreditCardSiteCode("") = "" Then Throw New Exception("Missing Credit Card Site Code.  Contact Technical Support for details.")
        Dim Result As Integer
        Try
            CCCreatePaymentTransaction(Resident.GUIDRef, GiftCardAmount, FeeAmount, GUIDReference)
            Dim Service As New CCServiceLegacy()
            Service.Url = Globals.GlobalSettings.UserOptions.CCServiceEndpoint("")
            Dim Request As New clCCAuthorizeRequest()
            Request.JailCode = Globals.GlobalSettings.UserOptions.CreditCardSiteCode("")
            Request.SourceCode = Globals.GlobalSettings.CurrentUser.DisplayName & " at " & Globals.GlobalSettings.Station.Name
            Request.TotalAmount = TotalAmount
            Request.GiftCardAmount = GiftCardAmount
            Request.FeeAmount = FeeAmount
            Request.TaxAmount = 0
            Request.ClientDatePosted = modMisc.DateNow()
            Request.DepositComment = OrderDescription
            Request.DepositorName = Depositor
            ' Splits at the first space: 'A B C' gives first name 'A' and last name 'B C'. A name
            ' without spaces becomes the first name with an empty last name.
            If Depositor.Contains(" ") Then
                Request.DepositorFirstName = Depositor.Substring(0, Depositor.IndexOf(" "))
                Request.DepositorLastName = Depositor.Substring(Depositor.IndexOf(" ") + 1, Depositor.Length - Request.DepositorFirstName.Length - 1)
            Else
                Request.DepositorFirstName = Depositor
                Request.DepositorLastName = ""
            End If
            Request.CCZIP = CCAVSZIP
            Request.CCAddress = CCAVSAddress
            ' CInt throws if EntityID is beyond Integer range, which the outer handler turns into
            ' result 4.
            Request.ResidentInternalID = CInt(Resident.EntityID)
            Request.ResidentID = Resident.ResidentIDString
            Request.ResidentFirstName = Resident.FirstName
            Request.ResidentMiddleName = Resident.MiddleName
            Request.ResidentLastName = Resident.LastName
            Request.ResidentSuffix = Resident.SurName
            Request.ResidentAge = CStr(Resident.Age)
            Request.CCTransactionID = "0"
            Request.CCAction = "sale"
            Request.SourceType = SourceType
            Request.DepositorDOB = ExtraDepositorDetails.DOB
            Request.SSN = ExtraDepositorDetails.SSN
            Request.DepositorPhone = ExtraDepositorDetails.PhoneNumber
            Request.TransactionGUID = GUIDReference
            Dim Response As New CCAuthorizeEncryptedResponse()
            ' An unspecified source type is refused locally with a ProcessingError response,
            ' giving result 3 without calling the service.
            If SourceType = SourceTypes.Unspecified Then
                Response.CCResponse = CCResponseCodes.ProcessingError
                Response.Message = "There was an error processing the credit card transactions.  No charges have been made to the card.  Please retry the transaction." & vbCrLf & "Error: SourceType = -1"
            Else
                Try
                    Response = Service.AuthorizeCreditCardEncrypted(EnableTestMode, "<service-password>", Guid.Empty, Resident.GUIDRef, Request, Track1Data, Track2Data, KSN, WSTokenManager.GetServiceAnswerComponents(Of AccessTokenAnswerComponents)(modMisc.GetCreds()))
                Catch authEx As Exception
                    ' If the charge call itself throws, the outcome may still exist on the server.
                    ' It is looked up by the same GUIDReference, and the first returned
                    ' transaction is used as the response. If the lookup also fails, the outer
                    ' handler returns 4.
                    Dim Lookup As GetCCResponseResult = Service.GetCCResponseSecure(GUIDReference, WSTokenManager.GetServiceAnswerComponents(Of AccessTokenAnswerComponents)(modMisc.GetCreds()))
                    Response.CCAuthorization = Lookup.Transactions(0).CCAuthorization
                    Response.GCNumber = Lookup.Transactions(0).GCNumber
                    Response.CCAuthorization = Lookup.Transactions(0).CCAuthorization
                    Response.Message = Lookup.Transactions(0).Message
                    Response.CCResponse = Lookup.Transactions(0).CCResponse
                    Response.CCTransactionID = Lookup.Transactions(0).CCTransactionID
                    Response.Last4CC = Lookup.Transactions(0).Last4CC
                    ' The lookup supplies only a depositor name, which goes into FirstName;
                    ' LastName is left unset.
                    Response.FirstName = Lookup.Transactions(0).Depositor
                End Try
            End If
            If Response.CCResponse = CCResponseCodes.TransactionApproved Then
                GiftCardNumber = CStr(Response.GCNumber)
                CCTransactionID = Response.CCTransactionID
                CCAuthorization = Response.CCAuthorization
                Errors = Response.Message
                FirstName = Response.FirstName
                LastName = Response.Lastname
                Last4CC = Response.Last4CC
                Result = 1
            Else
                Select Case Response.CCResponse
                    Case CCResponseCodes.TransactionDeclined
                        Result = 2
                    Case CCResponseCodes.ProcessingError
                        Result = 3
                    Case CCResponseCodes.HeldForReview
                        Result = 4
                    Case Else
                        Result = 0
                End Select
                Errors = Response.Message
            End If
        Catch ex As Exception
            ' Any exception counts as held for review (4), and its message and stack trace are
            ' appended to whatever Errors held on entry.
            Result = 4
            Errors = Errors & ex.Message & vbCrLf & ex.StackTrace
        End Try
        Debug.Write(Errors)
        Return Result
    End Function

    Public Shared Function CCAuthorizeWSPhone(TestMode As Boolean, Resident As FinancialEntity, Depositor As String, GiftCardAmount As Integer, FeeAmount As Integer, TotalAmount As Integer, ByRef CCAuthorization As String, ByRef CCTransactionID As String, ByRef Errors As String, ByRef GiftCardNumber As String, PaymentTicket As Guid, GiftCardFund As FinancialEntity, SourceType As SourceTypes) As Integer
        ' Stored-card phone charge without bond handling, address or ZIP. The transaction ID
        ' produced by posting is discarded.
        Return CCAuthorizeWSPhone(TestMode, Resident, Depositor, GiftCardAmount, FeeAmount, TotalAmount, CCAuthorization, CCTransactionID, Errors, GiftCardNumber, PaymentTicket, GiftCardFund, False, 0, "", "", SourceType)
    End Function

    ''' <summary>
    ''' The phone system's charge of a resident's stored card (the request's GUID is the payment
    ''' ticket), deposited to the resident through FundEntity. GiftCard and OldPrimaryEntityBalance
    ''' only describe the request: FSourceTypeID already tells a gift card purchase from a charge.
    ''' </summary>
    Public Shared Function CCAuthorizeWSPhone(DemoMode As Boolean, UserID As FinancialEntity, nOrderTotal As Integer, ConvenienceFee As Integer, TotalWOrderAndFee As Integer, RequestGUID As Guid, FundEntity As FinancialEntity, GiftCard As Boolean, FSourceTypeID As SourceTypes, ResidentName As String, OldPrimaryEntityBalance As Long, ResidentAddress As String, ResidentZip As String) As Integer
        ' Outputs of the full overload land in these locals and are dropped, so the caller gets
        ' only the result code. IsBondPayment is always passed as False.
        Dim CCAuthorization As String = ""
        Dim CCTransactionID As String = ""
        Dim Errors As String = ""
        Dim GiftCardNumber As String = ""
        Return CCAuthorizeWSPhone(DemoMode, UserID, ResidentName, nOrderTotal, ConvenienceFee, TotalWOrderAndFee, CCAuthorization, CCTransactionID, Errors, GiftCardNumber, RequestGUID, FundEntity, False, 0, ResidentAddress, ResidentZip, FSourceTypeID)
    End Function

    Public Shared Function CCAuthorizeWSPhone(TestMode As Boolean, Resident As FinancialEntity, Depositor As String, GiftCardAmount As Integer, FeeAmount As Integer, TotalAmount As Integer, ByRef CCAuthorization As String, ByRef CCTransactionID As String, ByRef Errors As String, ByRef GiftCardNumber As String, PaymentTicket As Guid, GiftCardFund As FinancialEntity, IsBondPayment As Boolean, ByRef iTransID As Integer, Address As String, ZIP As String, SourceType As SourceTypes) As Integer
        ' Adds an empty Comment, which makes the full overload build the standard phone deposit
        ' comment.
        Return CCAuthorizeWSPhone(TestMode, Resident, Depositor, GiftCardAmount, FeeAmount, TotalAmount, CCAuthorization, CCTransactionID, Errors, GiftCardNumber, PaymentTicket, GiftCardFund, IsBondPayment, iTransID, Address, ZIP, "", SourceType)
    End Function

    ''' <summary>
    ''' Charges the resident's stored card identified by PaymentTicket. When approved, it posts the
    ''' gift card deposit from GiftCardFund to the resident, updates the kiosk payment record and
    ''' links the gift card number to the posted transaction. A fresh TransactionGUID per call ties
    ''' the kiosk record, the charge and the posting together. Exceptions from posting are not
    ''' caught here.
    ''' </summary>
    Public Shared Function CCAuthorizeWSPhone(TestMode As Boolean, Resident As FinancialEntity, Depositor As String, GiftCardAmount As Integer, FeeAmount As Integer, TotalAmount As Integer, ByRef CCAuthorization As String, ByRef CCTransactionID As String, ByRef Errors As String, ByRef GiftCardNumber As String, PaymentTicket As Guid, GiftCardFund As FinancialEntity, IsBondPayment As Boolean, ByRef iTransID As Integer, Address As String, ZIP As String, Comment As String, SourceType As SourceTypes) As Integer
        Dim Result As Integer = 4
        Dim AuthResponse As CCAuthorizeResponse
        Dim SendAgreement As Boolean = False
        Dim TransactionGUID As Guid = Guid.NewGuid()
        ' Demo mode fakes outcomes by amount: 500 returns 2, 600 returns 4 and 700 returns 3, each
        ' with a randomly picked message appended to Errors and no service call. Other amounts
        ' continue to the real charge below.
        If Globals.GlobalSettings.UserOptions.CreditCardDemoMode("") Then
            Dim Choice As Integer = 0
            Dim Generator As New Random()
            If GiftCardAmount = 500 Then
                AuthResponse = New CCAuthorizeResponse()
                AuthResponse.ResponseReasonCode = CStr(2)
                Result = 2
                Choice = Generator.Next(1, 5)
                Select Case Choice
                    Case 1
                        Errors = Errors & vbCrLf & vbCrLf & " "
                    Case 2
                        Errors = Errors & vbCrLf & vbCrLf & "SYSTEM ERROR"
                    Case 3
                        Errors = Errors & vbCrLf & vbCrLf & "The transaction has been declined because of an AVS mismatch. The address provided does not match billing address of cardholder."
                    Case 4
                        Errors = Errors & vbCrLf & vbCrLf & "This transaction has been declined."
                    Case 5
                        Errors = Errors & vbCrLf & vbCrLf & "WRONG PIN"
                End Select
                Return Result
            End If
            If GiftCardAmount = 600 Then
                AuthResponse = New CCAuthorizeResponse()
                AuthResponse.ResponseReasonCode = CStr(4)
                Result = 4
                Choice = Generator.Next(1, 3)
                Select Case Choice
                    Case 1
                        Errors = Errors & vbCrLf & vbCrLf & "Bad or no response from EFT"
                    Case 2
                        Errors = Errors & vbCrLf & vbCrLf & "Not Authenticated"
                    Case 3
                        Errors = Errors & vbCrLf & vbCrLf & "The request channel timed out while waiting for a reply after 00:00:59.9531247. Increase the timeout value passed to the call to Request or increase the SendTimeout value on the Binding. The time allotted to this operation may have been a portion of a lon"
                End Select
                Return Result
            End If
            If GiftCardAmount = 700 Then
                AuthResponse = New CCAuthorizeResponse()
                AuthResponse.ResponseReasonCode = CStr(3)
                Result = 3
                Choice = Generator.Next(1, 4)
                Select Case Choice
                    Case 1
                        Errors = Errors & vbCrLf & vbCrLf & "Credit card number is required."
                    Case 2
                        Errors = Errors & vbCrLf & vbCrLf & "Missing or Invalid Mandatory Field(s)"
                    Case 3
                        Errors = Errors & vbCrLf & vbCrLf & "Not Supported Field(s)"
                    Case 4
                        Errors = Errors & vbCrLf & vbCrLf & "The transaction cannot be found."
                End Select
                Return Result
            End If
        End If
        ' Charge and posting happen only when resident and fund share a primary bank account;
        ' otherwise Result stays 4 and Errors is untouched.
        If Resident.PrimaryBankAccountID = GiftCardFund.PrimaryBankAccountID Then
            ' Result is passed as the ByRef code argument of the private overload, so afterwards
            ' it holds 1, 2, 3, 4 or 0 from the authorization. A Nothing response means the
            ' request failed before a response object was made, such as a failed kiosk
            ' registration.
            AuthResponse = CCAuthorizeWSPhone(TestMode, Resident, Depositor, GiftCardAmount, FeeAmount, TotalAmount, CCAuthorization, CCTransactionID, Errors, GiftCardNumber, PaymentTicket, Result, SourceType, TransactionGUID, Address, ZIP)
            If AuthResponse IsNot Nothing AndAlso AuthResponse.CCResponse = CCResponseCodes.TransactionApproved Then
                ' An empty comment gets the standard phone deposit text with the gift card number
                ' and may trigger the agreement e-mail, when the setting is on or more than 10000
                ' is deposited. A supplied comment just has the number appended and never sends
                ' one.
                If Comment = "" Then
                    Comment = "Resident Commissary Phone System Deposit GC#:" & GiftCardNumber
                    If Globals.GlobalSettings.UserOptions.PrintBondCCAgree("") Or GiftCardAmount > 10000 Then SendAgreement = True
                Else
                    Comment &= GiftCardNumber
                End If
                ' AndAlso binds tighter than OrElse. The longer BillInternal overload is used for
                ' bond payments, or when the override is enabled and the amount is at least the
                ' configured threshold.
                If IsBondPayment OrElse Globals.GlobalSettings.UserOptions.EnablePhoneCCAddDebtOverride("") AndAlso Not GiftCardAmount < Globals.GlobalSettings.UserOptions.PhoneCCAddDebtOverrideAmount("") Then
                    iTransID = CInt(GiftCardFund.BillInternal(Nothing, Resident, CLng(GiftCardAmount), Comment, Transaction.BillTypeEnum.GiftCardDeposit, Resident.PrimaryBankAccountID, 0, DateTime.Now, DateTime.Now, TransactionGUID.ToString(), 0, 0, 0, True, 0, True, True, 0, True, False, True, Nothing, "", False, Nothing, Resident.Name, Address, 0, 0))
                Else
                    iTransID = CInt(GiftCardFund.BillInternal(Nothing, Resident, CLng(GiftCardAmount), Comment, Transaction.BillTypeEnum.GiftCardDeposit, Resident.PrimaryBankAccountID, 0, DateTime.Now, DateTime.Now, TransactionGUID.ToString(), 0, 0, 0, True, 0, True, True, Nothing, 0))
                End If
                ' Converts back the gift card number that was just formatted from the response's
                ' GCNumber, so it must be numeric.
                CCUpdatePaymentTransaction(iTransID, TransactionGUID, CCAuthorization, CInt(GiftCardNumber))
                Dim Detail As InterfaceTransactionDetail
                ' The interface detail records the gift card number as the external ID of the
                ' posted transaction.
                Dim DetailList As New InterfaceTransactionDetailList()
                Detail = DetailList.NewInterfaceTransactionDetail()
                Detail.InterfaceTransactionID = GiftCardNumber
                Detail.TransactionID = iTransID
                Detail.InterfaceCode = InterfaceTransactionDetail.InterfaceCodes.GiftCardTransaction
                Detail.DBNew(Nothing)
                If SendAgreement Then EmailCreditAgreement(Resident, iTransID, AuthResponse.GCNumber)
                Result = 1
            ElseIf AuthResponse IsNot Nothing Then
                ' Declines and errors append the service message after a blank line.
                Errors = Errors & vbCrLf & vbCrLf & AuthResponse.Message
            End If
        End If
        Return Result
    End Function

    Private Shared Function CCAuthorizeWSPhone(TestMode As Boolean, Resident As FinancialEntity, Depositor As String, GiftCardAmount As Integer, FeeAmount As Integer, TotalAmount As Integer, ByRef CCAuthorization As String, ByRef CCTransactionID As String, ByRef Errors As String, ByRef GiftCardNumber As String, PaymentTicket As Guid, SourceType As SourceTypes, GUIDReference As Guid, Address As String, ZIP As String) As CCAuthorizeResponse
        ' Passes a literal for the ByRef code argument, so the mapped result code is discarded and
        ' only the response object reaches the caller.
        Return CCAuthorizeWSPhone(TestMode, Resident, Depositor, GiftCardAmount, FeeAmount, TotalAmount, CCAuthorization, CCTransactionID, Errors, GiftCardNumber, PaymentTicket, 4, SourceType, GUIDReference, Address, ZIP)
    End Function

    ''' <summary>
    ''' Builds and sends a stored-card sale that uses PaymentMethodTicket instead of track data,
    ''' otherwise mirroring CCAuthorizeWS. CCAuthResponse receives 1, 2, 3, 4 or 0 under the same
    ''' mapping. The return is the raw response, or Nothing when an exception struck before one was
    ''' created.
    ''' </summary>
    Private Shared Function CCAuthorizeWSPhone(TestMode As Boolean, Resident As FinancialEntity, Depositor As String, GiftCardAmount As Integer, FeeAmount As Integer, TotalAmount As Integer, ByRef CCAuthorization As String, ByRef CCTransactionID As String, ByRef Errors As String, ByRef GiftCardNumber As String, PaymentTicket As Guid, ByRef CCAuthResponse As Integer, SourceType As SourceTypes, GUIDReference As Guid, Address As String, ZIP As String) As CCAuthorizeResponse
        If Globals.GlobalSettings.UserOptions.CreditCardSiteCode("") = "" Then Throw New Exception("Missing Credit Card Site Code.  Contact Technical Support for details.")
        Dim Response As CCAuthorizeResponse = Nothing
        Try
            CCCreatePaymentTransaction(Resident.GUIDRef, GiftCardAmount, FeeAmount, GUIDReference)
            Dim Service As New CCServiceLegacy()
            Service.Url = Globals.GlobalSettings.UserOptions.CCServiceEndpoint("")
            Dim Request As New clCCAuthorizeRequest()
            Request.JailCode = Globals.GlobalSettings.UserOptions.CreditCardSiteCode("")
            Request.SourceCode = Globals.GlobalSettings.CurrentUser.DisplayName & " at " & Globals.GlobalSettings.Station.Name
            Request.TotalAmount = TotalAmount
            Request.GiftCardAmount = GiftCardAmount
            Request.FeeAmount = FeeAmount
            Request.TaxAmount = 0
            Request.ClientDatePosted = modMisc.DateNow()
            Request.DepositComment = "Resident Commissary phone system deposit."
            Request.DepositorName = Depositor
            If Depositor.Contains(" ") Then
                Request.DepositorFirstName = Depositor.Substring(0, Depositor.IndexOf(" "))
                Request.DepositorLastName = Depositor.Substring(Depositor.IndexOf(" ") + 1, Depositor.Length - Request.DepositorFirstName.Length - 1)
            Else
                Request.DepositorFirstName = Depositor
                Request.DepositorLastName = ""
            End If
            Request.Address = Address
            Request.ZIP = ZIP
            Request.ResidentInternalID = CInt(Resident.EntityID)
            Request.ResidentID = Resident.ResidentIDString
            Request.ResidentFirstName = Resident.FirstName
            Request.ResidentMiddleName = Resident.MiddleName
            Request.ResidentLastName = Resident.LastName
            Request.ResidentSuffix = Resident.SurName
            Request.ResidentAge = CStr(Resident.Age)
            Request.CCTransactionID = "0"
            Request.CCAction = "sale"
            Request.PaymentMethodTicket = PaymentTicket
            Request.SourceType = SourceType
            Request.TransactionGUID = GUIDReference
            modMisc.EventLogEntry(GetType(CreditCard), "resident guid: " & Resident.GUIDRef.ToString(), EventLogType.Information)
            If SourceType = SourceTypes.Unspecified Then
                Response = New CCAuthorizeResponse()
                Response.CCResponse = CCResponseCodes.ProcessingError
                Response.Message = "There was an error processing the credit card transactions.  No charges have been made to the card.  Please retry the transaction." & vbCrLf & "Error: SourceType = -1"
            Else
                Try
                    Response = Service.AuthorizeCreditCard(EnableTestMode, "<service-password>", Guid.Empty, Resident.GUIDRef, Request, WSTokenManager.GetServiceAnswerComponents(Of AccessTokenAnswerComponents)(modMisc.GetCreds()))
                Catch authEx As Exception
                    Response = New CCAuthorizeResponse()
                    Dim Lookup As GetCCResponseResult = Service.GetCCResponseSecure(GUIDReference, WSTokenManager.GetServiceAnswerComponents(Of AccessTokenAnswerComponents)(modMisc.GetCreds()))
                    Response.CCAuthorization = Lookup.Transactions(0).CCAuthorization
                    Response.GCNumber = Lookup.Transactions(0).GCNumber
                    Response.CCAuthorization = Lookup.Transactions(0).CCAuthorization
                    Response.Message = Lookup.Transactions(0).Message
                    Response.CCResponse = Lookup.Transactions(0).CCResponse
                    Response.CCTransactionID = Lookup.Transactions(0).CCTransactionID
                End Try
            End If
            If Response.CCResponse = CCResponseCodes.TransactionApproved Then
                GiftCardNumber = CStr(Response.GCNumber)
                CCTransactionID = Response.CCTransactionID
                CCAuthorization = Response.CCAuthorization
                Errors = Response.Message
                CCAuthResponse = 1
            Else
                Select Case Response.CCResponse
                    Case CCResponseCodes.TransactionDeclined
                        CCAuthResponse = 2
                    Case CCResponseCodes.ProcessingError
                        CCAuthResponse = 3
                    Case CCResponseCodes.HeldForReview
                        CCAuthResponse = 4
                    Case Else
                        CCAuthResponse = 0
                End Select
                Errors = Response.Message
            End If
        Catch ex As Exception
            CCAuthResponse = 4
            Errors = Errors & ex.Message & vbCrLf & ex.StackTrace
        End Try
        Debug.Write(Errors)
        Return Response
    End Function

    ''' <summary>
    ''' Older path: posts the raw card number, expiry, AVS data and track strings as an HTML form to
    ''' the legacy endpoint and parses a pipe-delimited ASCII reply. Field 0 is the code; on '1',
    ''' fields 1 to 4 are gift card number, transaction ID, authorization and message. No kiosk
    ''' payment transaction is registered first.
    ''' </summary>
    Public Shared Function CCAuthorize(TestMode As Boolean, Resident As FinancialEntity, Depositor As String, OrderDescription As String, CCNumber As String, CCAVSAddress As String, CCAVSZIP As String, CCExpiration As String, GiftCardAmount As Integer, FeeAmount As Integer, TotalAmount As Integer, ByRef CCAuthorization As String, ByRef CCTransactionID As String, ByRef Errors As String, ByRef GiftCardNumber As String, Track1Data As String, Track2Data As String) As Integer
        Dim Client As New WebClient()
        Dim PostValues As New NameValueCollection(30)
        If Globals.GlobalSettings.UserOptions.CreditCardSiteCode("") = "" Then Throw New Exception("Missing Credit Card Site Code.  Contact Technical Support for details.")
        Dim ResponseBytes As Byte()
        Dim ResponseParts As String()
        Dim Result As Integer
        Try
            PostValues.Add("TestMode", CStr(EnableTestMode))
            PostValues.Add("JailCode", Globals.GlobalSettings.UserOptions.CreditCardSiteCode(""))
            PostValues.Add("ATMCode", Globals.GlobalSettings.CurrentUser.DisplayName & " at " & Globals.GlobalSettings.Station.Name)
            PostValues.Add("TotalAmount", CStr(TotalAmount))
            PostValues.Add("GiftCardAmount", CStr(GiftCardAmount))
            PostValues.Add("FeeAmount", CStr(FeeAmount))
            PostValues.Add("TaxAmount", CStr(0))
            PostValues.Add("ATMDatePosted", CStr(modMisc.DateNow()))
            PostValues.Add("DepositComment", OrderDescription)
            PostValues.Add("Depositor", Depositor)
            PostValues.Add("CCNumber", CCNumber)
            PostValues.Add("CCAVSAddress", CCAVSAddress)
            PostValues.Add("CCAVSZIP", CCAVSZIP)
            PostValues.Add("CCExpiration", CCExpiration)
            PostValues.Add("InmateID", Resident.ResidentIDString)
            PostValues.Add("InmateInternalID", CStr(Resident.EntityID))
            PostValues.Add("InmateFirstName", Resident.FirstName)
            PostValues.Add("InmateMiddleName", Resident.MiddleName)
            PostValues.Add("InmateLastName", Resident.LastName)
            PostValues.Add("InmateSurName", Resident.SurName)
            PostValues.Add("InmateAge", CStr(Resident.Age))
            PostValues.Add("CCTransactionID", "0")
            PostValues.Add("CCAction", "sale")
            PostValues.Add("Track1Data", Track1Data)
            PostValues.Add("Track2Data", Track2Data)
            Client.BaseAddress = Globals.GlobalSettings.UserOptions.CCServiceLegacyEndpoint("")
            ResponseBytes = Client.UploadValues(Client.BaseAddress, "POST", PostValues)
            ResponseParts = System.Text.Encoding.ASCII.GetString(ResponseBytes).Split("|".ToCharArray())
            ' An approved reply must carry at least five fields; fewer throws IndexOutOfRange and
            ' becomes result 4.
            If ResponseParts(0).Trim(Char.Parse("|")) = "1" Then
                GiftCardNumber = ResponseParts(1).Trim(Char.Parse("|"))
                CCTransactionID = ResponseParts(2).Trim(Char.Parse("|"))
                CCAuthorization = ResponseParts(3).Trim(Char.Parse("|"))
                Errors = ResponseParts(4).Trim(Char.Parse("|"))
                Result = 1
            Else
                ' Any other reply of four or more fields returns field 0 as the code (0 if not an
                ' integer), with field 4 as the message when present. Shorter replies return 0 and
                ' leave Errors unchanged.
                If Not ResponseParts.Length < 4 Then
                    If ResponseParts.Length > 4 Then Errors = ResponseParts(4).Trim(Char.Parse("|"))
                    Try
                        Result = CInt(ResponseParts(0).Trim(Char.Parse("|")))
                    Catch parseEx As Exception
                        Result = 0
                    End Try
                Else
                    Result = 0
                End If
            End If
        Catch ex As Exception
            ' Unlike the web-service paths, Errors is replaced rather than appended on an
            ' exception.
            Result = 4
            Errors = ex.Message & vbCrLf & ex.StackTrace
        End Try
        Debug.Write(Errors)
        Return Result
    End Function

    ''' <summary>
    ''' Looks the posted transaction up by ID and exports the credit agreement for it; if no
    ''' transaction is found, nothing is sent.
    ''' </summary>
    Private Shared Sub EmailCreditAgreement(Resident As FinancialEntity, TransactionID As Integer, GCNumber As Integer)
        Dim Transactions As New TransactionList()
        Transactions.DBFind(True, TransactionList.DBFindEnum.TransactionByID, TransactionID)
        If Transactions IsNot Nothing AndAlso Transactions.Count > 0 Then
            Dim AgreementIO As New clCreditCardAgreeIO()
            AgreementIO.ExportAgreement(Resident, Transactions.Item(0), GCNumber)
        End If
    End Sub

    ''' <summary>
    ''' Returns the resident's stored cards as the service reports them, without filtering.
    ''' </summary>
    Public Shared Function GetStoredPaymentMethods(Resident As FinancialEntity) As WSPaymentMethod2()
        Dim Service As New CCServiceLegacy()
        Service.Url = Globals.GlobalSettings.UserOptions.CCServiceEndpoint("")
        Dim PaymentMethods As WSPaymentMethod2() = Service.GetPaymentMethodsV2(Resident.GUIDRef, WSTokenManager.GetServiceAnswerComponents(Of AccessTokenAnswerComponents)(modMisc.GetCreds()))
        Return PaymentMethods
    End Function
#End Region

End Class
