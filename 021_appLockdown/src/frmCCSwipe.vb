' Collects a card swipe or manually entered card details for a gift-card charge, authorizes it
' through libLockdown.CreditCard and reports the outcome to the caller through DialogResult and
' Comment. The caller sets Amount, Fee, TotalCharge, Resident, InitialComment and the depositor
' properties before showing the form. Pressing Enter in txtSwipe, the demo OK button or an outside
' call to ValidateCardSwipe then runs the one authorization path. That path picks demo,
' encrypted-track or plain authorization from GlobalSettings, and on success appends a masked
' receipt line to Comment and sets DialogResult to OK. The _CCAuthorizationInProgress flag and the
' _Attempts counter are shared across calls: the flag keeps attempts from overlapping and the
' counter turns the third failure into Retry.
Imports libLockdown

Public Class frmCCSwipe
    Dim _IdleSeconds As Integer = 0
    Dim _Amount As Integer = 0
    Dim _Fee As Integer = 0
    Dim _TotalCharge As Integer = 0
    Dim _Resident As libLockdown.FinancialEntity
    Dim _Comment As String
    Dim _ZIP As String = ""
    ''' <summary>
    ''' Counts failed authorizations for the life of this form instance; the third one sets
    ''' DialogResult to Retry.
    ''' </summary>
    Dim _Attempts As Integer = 0
    Dim _GiftCardNumber As String
    Dim _CCAuthorization As String
    ''' <summary>
    ''' Set just before an authorization call and cleared only when it fails, so after a success any
    ''' further call takes the no-amount branch rather than authorizing again.
    ''' </summary>
    Dim _CCAuthorizationInProgress As Boolean = False
    Dim _SourceType As libLockdown.CCService.SourceTypes
    Dim _InitialComment As String
    Dim _DepositorAddress As String = String.Empty
    Dim _Depositor As String = String.Empty
    Dim _AdditionalDepositorDetails As New libLockdown.DepositorDetails()
    Dim _CreditCardGUIDReference As Guid

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    Public Property CCAuthorization() As String
        Get
            Return _CCAuthorization
        End Get
        Set(ByVal value As String)
            _CCAuthorization = value
        End Set
    End Property

    Public Property SourceType() As libLockdown.CCService.SourceTypes
        Get
            Return _SourceType
        End Get
        Set(ByVal value As libLockdown.CCService.SourceTypes)
            _SourceType = value
        End Set
    End Property
    Public Property Comment() As String
        Get
            Return _Comment
        End Get
        Set(ByVal value As String)
            _Comment = value
        End Set
    End Property

    Public Property Amount() As Integer
        Get
            Return _Amount
        End Get
        Set(ByVal value As Integer)
            ' Zero or negative amounts are stored as 0, which makes txtSwipe discard every key;
            ' e.g. setting -5 leaves Amount at 0.
            If value > 0 Then
                _Amount = value
            Else
                _Amount = 0
            End If
        End Set
    End Property

    Public Property Fee() As Integer
        Get
            Return _Fee
        End Get
        Set(ByVal value As Integer)
            ' Unlike Amount, a fee of exactly 0 is kept; only negative values become 0.
            If value >= 0 Then
                _Fee = value
            Else
                _Fee = 0
            End If
        End Set
    End Property

    Public Property TotalCharge() As Integer
        Get
            Return _TotalCharge
        End Get
        Set(ByVal value As Integer)
            ' A TotalCharge of 0, including any negative value stored as 0, makes
            ' ValidateCardSwipe refuse to authorize and cancel the form.
            If value > 0 Then
                _TotalCharge = value
            Else
                _TotalCharge = 0
            End If
        End Set
    End Property

    Public Property Resident() As libLockdown.FinancialEntity
        Get
            Return _Resident
        End Get
        Set(ByVal value As libLockdown.FinancialEntity)
            _Resident = value
        End Set
    End Property

    Public Property ZIP() As String
        Get
            Return _ZIP
        End Get
        Set(ByVal value As String)
            _ZIP = value
        End Set
    End Property
    Public Property GiftCardNumber() As String
        Get
            Return _GiftCardNumber
        End Get
        Set(ByVal value As String)
            _GiftCardNumber = value
        End Set
    End Property
    Public Property CreditCardGUIDReference() As Guid
        Get
            Return _CreditCardGUIDReference
        End Get
        Set(ByVal value As Guid)
            _CreditCardGUIDReference = value
        End Set
    End Property
    Public Property AdditionalDepositorDetails() As libLockdown.DepositorDetails
        Get
            Return _AdditionalDepositorDetails
        End Get
        Set(ByVal value As libLockdown.DepositorDetails)
            _AdditionalDepositorDetails = value
        End Set
    End Property

    Public Property DepositorAddress() As String
        Get
            Return _DepositorAddress
        End Get
        Set(ByVal value As String)
            _DepositorAddress = value
        End Set
    End Property

    Public Property Depositor() As String
        Get
            Return _Depositor
        End Get
        Set(ByVal value As String)
            _Depositor = value
        End Set
    End Property

    Public Property InitialComment() As String
        Get
            Return _InitialComment
        End Get
        Set(ByVal value As String)
            _InitialComment = value
        End Set
    End Property

    Private Sub frmCCSwipe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lblManual.Visible = False

        'If in Demo mode, Show Ok Button, this will Create a card authorization for the amount currently displayed
        If libLockdown.Globals.GlobalSettings.UserOptions.CreditCardDemoMode Then
            CmdOK.Visible = True
        Else
            CmdOK.Visible = False
        End If

        ' Focus goes to txtSwipe so the reader's keystrokes land there; the Activated handler
        ' repeats this whenever the form is reactivated.
        txtSwipe.Focus()
    End Sub

    Private Sub frmCCSwipe_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        txtSwipe.Focus()
    End Sub

    Private Sub txtSwipe_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSwipe.KeyPress
        'need to disable the bell that dings when you try to type certain characters.

        'if a valid amount, then continue, else quit
        If _Amount > 0 Then
            ' Enter (13) ends a swipe and runs validation with no manual fields, and Handled keeps
            ' it out of the box. Other characters pass through, so the reader's data builds up in
            ' txtSwipe.
            If Asc(e.KeyChar) = 13 Then
                ValidateCardSwipe(False, "", "", "", "", "", "", _SourceType, AdditionalDepositorDetails)
                e.Handled = True
            End If
            ' Line feed (10) is dropped so it never becomes part of the swipe text.
            If Asc(e.KeyChar) = 10 Then
                e.Handled = True
            End If
        Else
            ' With no amount set, every key is discarded, so nothing can be swiped.
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Runs one authorization attempt. For a swipe, ManualEntry is False and the card data comes
    ''' from txtSwipe. For manual entry, the name, number and expiry parameters are copied into the
    ''' Temp variables and txtSwipe is given the placeholder text. Sets DialogResult for the caller:
    ''' OK on success, Retry after three failures or a cancelled retry prompt, and Cancel for a
    ''' duplicate or a missing amount.
    ''' </summary>
    Sub ValidateCardSwipe(ByVal ManualEntry As Boolean, ByVal LName As String, ByVal FName As String, ByVal TempCCNumber As String, ByVal TempCCExpiration As String, ByVal ExpirationMonth As String, ByVal ExpirationYear As String, ByVal SourceType As libLockdown.CCService.SourceTypes, ByVal AdditionalDepositorDetails As libLockdown.DepositorDetails)
        Dim TempLName As String = ""
        Dim TempFirstName As String = ""
        Dim TempCCName As String = ""
        Dim TempCCType As String = ""
        Dim TempMonth As String = ""
        Dim TempYear As String = ""
        Dim TempExpirationMonth As String = ""
        Dim TempExpirationYear As String = ""
        ' Placeholder written to txtSwipe for manual entry; if the card-type value later equals
        ' it, the type and expiration year are cleared.
        Dim TempSwipeText As String = "Thisistomakesurethatitactuallydoesthecreditcardvalidation"

        Dim iRtn As Integer

        Dim TransactionID As String = ""
        Dim ErrMsg As String = ""

        ' reset idle seconds
        _IdleSeconds = 0


        'if called as a manual entry, make the card valid
        If ManualEntry = True Then
            TempLName = LName
            TempFirstName = FName
            TempCCName = TempCCNumber
            TempExpirationMonth = TempCCExpiration
            TempMonth = ExpirationMonth
            TempYear = ExpirationYear
            txtSwipe.Text = TempSwipeText
        End If

        ' Rebuilt from InitialComment on every call, so text from a failed attempt does not pile
        ' up; the receipt line is appended only on success.
        _Comment = _InitialComment & vbNewLine & "Phone #: " & AdditionalDepositorDetails.PhoneNumber & " ZIP: " & AdditionalDepositorDetails.ZIP
        'Do not allow more than 1 Credit Card validation process to occur at the same time.
        If _TotalCharge > 0 And Not _CCAuthorizationInProgress Then
            ' Or does not short-circuit, so ValidCreditCard is still called, but in demo mode the
            ' branch runs whatever it returns.
            If (libLockdown.CreditCard.ValidCreditCard(txtSwipe.Text.Trim(), TempLName, TempFirstName, TempCCName, TempExpirationMonth, TempMonth, TempYear, TempCCType, TempExpirationYear, ManualEntry)) _
            Or libLockdown.Globals.GlobalSettings.UserOptions.CreditCardDemoMode Then
                ' With both names empty this is a single space, which IsNullOrWhiteSpace rejects,
                ' so the Depositor set by the caller is kept.
                Dim tempDepositor As String = TempFirstName & " " & TempLName
                If Not String.IsNullOrWhiteSpace(tempDepositor) Then
                    _Depositor = tempDepositor
                End If

                ' Both assignments after Then belong to the single-line If, so the expiration year
                ' is cleared only together with the card type.
                If TempCCType = TempSwipeText Then TempCCType = "" : TempExpirationYear = ""

                lblHeader.Text = "AUTHORIZING..."
                ' Refresh repaints the label now, because the authorization call below runs on the
                ' UI thread and blocks it until it returns.
                lblHeader.Refresh()

                ' make the call to the CC authorization process
                Dim TempFee As Integer = _Fee
                Dim TempAmount As Integer = _Amount
                Dim TempTotalCharge As Integer = _TotalCharge

                ' Set before any authorization path runs; a second call made while it is True goes
                ' to the no-amount branch.
                _CCAuthorizationInProgress = True
                'Check If Demo Mode is Enabled, if Enabled then we will fake the validation process and create a dummy record.
                If libLockdown.Globals.GlobalSettings.UserOptions.CreditCardDemoMode Then
                    ' Demo mode fakes a successful result with dummy card, gift card and
                    ' transaction values, and no service is contacted.
                    iRtn = 1 '0 = failure, 1 = success, 2 = card invalid
                    'demomode: faking Credit card number
                    TempCCName = 12345678901234
                    _GiftCardNumber = "DEMO"
                    'demomode: faking transaction id
                    TransactionID = 1
                Else
                    ' The encrypted-reader path applies only to swipes; manual entries always take
                    ' the plain card-number path.
                    If libLockdown.Globals.GlobalSettings.UserOptions.CreditCardReaderIsEncrypted And Not ManualEntry Then
                        ' need new variables for encrypted track data
                        Dim KSN(10) As Byte
                        Dim EncTD1(63) As Byte
                        Dim EncTD2(39) As Byte
                        libLockdown.CreditCard.GetEncryptedTrackData(txtSwipe.Text.Trim(), EncTD1, EncTD2, KSN)

                        ' A fresh GUID is made for each encrypted attempt, sent with the request,
                        ' and remains readable through CreditCardGUIDReference afterwards.
                        _CreditCardGUIDReference = Guid.NewGuid()

                        iRtn = libLockdown.CreditCard.CCAuthorizeWS(False, Resident, _Depositor, "GiftCard: " & _Comment, _DepositorAddress, _ZIP, TempAmount, TempFee, TempTotalCharge, _CCAuthorization, TransactionID, ErrMsg, GiftCardNumber, TempFirstName, TempLName, TempCCName, EncTD1, EncTD2, KSN, SourceType, AdditionalDepositorDetails, _CreditCardGUIDReference)
                    Else
                        ' A number starting with 0000 is treated as an invalid card (result 2)
                        ' without calling the service, and the message points to the
                        ' encrypted-swiper option.
                        If TempCCName.StartsWith("0000") Then
                            MessageBox.Show("Card number is invalid.  If you are using encrypted swipers, make sure they are enabled in the options", "Card Number Invalid")
                            iRtn = 2
                        Else
                            iRtn = libLockdown.CreditCard.CCAuthorize(False, _Resident, _Depositor, "Gift Card:" & _Comment, TempCCName, _DepositorAddress, _ZIP, TempExpirationMonth, TempAmount, TempFee, TempTotalCharge, _CCAuthorization, TransactionID, ErrMsg, GiftCardNumber, TempCCType, TempExpirationYear)
                        End If
                    End If
                End If

                ' Result codes as handled below: 1 success, 0 unknown failure, 2 invalid card, 3
                ' duplicate, 4 unable to connect.
                If iRtn = 1 Then 'authorization successful
                    Dim sResID As String
                    Dim GiftCardFund As FinancialEntity
                    Dim GiftCardFinancialEntities As New libLockdown.FinancialEntityList
                    GiftCardFinancialEntities.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, libLockdown.Globals.GlobalSettings.UserOptions.GiftCardEntityID)
                    ' If no fund matches GiftCardEntityID the problem is only logged; the charge
                    ' still counts as successful.
                    If GiftCardFinancialEntities.Count > 0 Then
                        GiftCardFund = GiftCardFinancialEntities(0)
                    Else
                        modGeneral.EventLogEntry(Me.GetType, "Missing Gift Card Fund!" & vbNewLine & "Auth: " & _CCAuthorization & "  Trans: " & TransactionID, EventLogType.Error)
                    End If
                    ' Masks all but the last four characters and keeps the length:
                    ' 1234567890123456 becomes XXXXXXXXXXXX3456. Values of four characters or
                    ' fewer stay as they are.
                    sResID = TempCCName
                    Try
                        Dim rid As Integer
                        rid = sResID.Length
                        If rid > 4 Then
                            sResID = sResID.Substring(rid - 4)
                            sResID = sResID.PadLeft(rid, "X"c)
                        End If
                    Catch ex As Exception
                    End Try

                    Dim aString As String
                    ' Receipt text with the masked card, authorization, transaction and gift card
                    ' numbers, plus the Amount + Fee = TotalCharge breakdown formatted by
                    ' MoneyFormat.
                    aString = "Card: " & sResID & "  Cardholder: " & _Depositor & "  Auth: " & CCAuthorization & "  Trans: " & TransactionID & "  GC# " & _GiftCardNumber & "  " & vbCrLf & modGeneral.MoneyFormat(_Amount) & " Deposit + " & modGeneral.MoneyFormat(_Fee) & " Fee = " & modGeneral.MoneyFormat(_TotalCharge) & " Total Charge" & vbCrLf & vbCrLf & "A AlvoZa charge for " & modGeneral.MoneyFormat(_TotalCharge) & " will appear on the statement."

                    _Comment &= vbNewLine & aString
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Else
                    'unsuccessful
                    _Attempts += 1
                    ' The third failure sets Retry, but checks further down can still override it;
                    ' e.g. a duplicate (3) then sets Cancel.
                    If _Attempts >= 3 Then
                        'tried 3 times to get ok, let's approve on retry
                        Me.DialogResult = System.Windows.Forms.DialogResult.Retry
                    End If


                    ' Cleared only on failure so the operator can swipe again.
                    _CCAuthorizationInProgress = False
                    If iRtn = 0 Then ' unknown error or unable to read response
                        MsgBox("AUTHORIZATION FAILURE.  SERVICE MAY BE DOWN TEMPORARILY (0)", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "SERVICE FAILURE")
                        modGeneral.EventLogEntry(Me.GetType, "Credit Card Failure" & vbNewLine & ErrMsg, EventLogType.Error)
                    ElseIf iRtn = 2 Then 'card invalid
                        Dim VBRet = MsgBox("AUTHORIZATION FAILURE.  Card failed validation checks.  Try again or use a different card.", MsgBoxStyle.RetryCancel)

                        ' Cancel on the retry prompt hands Retry to the caller; choosing Retry
                        ' just leaves the form open for another swipe.
                        If VBRet = MsgBoxResult.Cancel Then
                            Me.DialogResult = System.Windows.Forms.DialogResult.Retry
                        End If
                    ElseIf iRtn = 3 Then 'duplicate found
                        MsgBox(ErrMsg, MsgBoxStyle.OkOnly)
                        ' A duplicate ends the form with Cancel after the service's message is
                        ' shown.
                        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                    ElseIf iRtn = 4 Then ' unable to connect to the service
                        MsgBox("AUTHORIZATION FAILURE.  SERVICE MAY BE DOWN TEMPORARILY (4)", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "SERVICE FAILURE")
                        modGeneral.EventLogEntry(Me.GetType, "Credit Card Failure" & vbNewLine & ErrMsg, EventLogType.Error)
                    End If

                    'only hide this form if it isn't a manual entry (because we're missing the OK button)
                    If ManualEntry = False Then
                        ' restart if invalid card
                        If Me.DialogResult <> System.Windows.Forms.DialogResult.Retry Then
                            ' When the result is neither Retry nor Cancel, the form stays up: it
                            ' is hidden and shown again with its header reset to ask for another
                            ' swipe.
                            If Me.DialogResult <> System.Windows.Forms.DialogResult.Cancel Then
                                Me.Hide()
                                lblHeader.Text = "Swipe The Card"
                                lblHeader.Refresh()
                                Me.Show()
                            End If
                        End If
                    End If
                End If
            Else
                ' A card that fails the check does not count as an attempt and leaves DialogResult
                ' unchanged.
                MsgBox(("INVALID CARD.  Swipe again or use a different card."), MsgBoxStyle.Exclamation, "Invalid Card")
            End If
            ' Cleared after every attempt so the next swipe starts from an empty box.
            txtSwipe.Text = ""
        Else
            'missing data, or something
            MsgBox("No amount has been entered.", MsgBoxStyle.Exclamation)
            'return something to the parent so that it doesn't think this was successful
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            ' Also reached while an earlier authorization is still marked in progress, not only
            ' when TotalCharge is 0.
            Me.Close()
        End If ' end if

    End Sub

    Private Sub lblCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub lblCancel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblCancel.MouseDown
        ' MouseDown also cancels, so the form closes on the press, before Click would fire.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub CmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdOK.Click
        'this is a debug mode for doing CC authorizations

        If libLockdown.Globals.GlobalSettings.UserOptions.CreditCardDemoMode Then
            ' The demo check is repeated here even though the button is only made visible in demo
            ' mode; ValidateCardSwipe then fakes a successful authorization for the current
            ' amounts.
            ValidateCardSwipe(False, "", "", "", "", "", "", _SourceType, AdditionalDepositorDetails)
        End If

    End Sub
End Class
