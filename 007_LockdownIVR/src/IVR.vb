' Runs one caller's session on a telephony channel. The session plays an intro, takes a language
' choice, gets a site code (or uses "0" when the connector runs locally), connects to the remote
' requestor, checks today's access hours, logs the resident in, and then loops a main menu for
' commissary orders, order changes, card payments, debts, phone time, transactions and password
' changes. _Prompts plays the recorded prompts, _DBRequest does every remote lookup and update,
' and GetDigits/GetPinDigits collect keypresses and log them. Nested handlers rethrow
' HangupException so that it reaches IncomingCall, which logs the call. _RemoteVersion and a few
' registry settings read through _DBRequest decide which menu features are offered.
Imports CTI32Engine
Imports CTI32NetLib
Imports CTI32NetLib.cti
Imports LockdownIVR.ResidentCardService

''' <summary>
''' Fields hold state for the current call; _Prompts and _DBRequest must get the channel's data in
''' IncomingCall before any prompt or request is made.
''' </summary>
Public Class IVR
    Private _Prompts As New Prompts
    Private _DBRequest As New PhoneSystemRequestor
    ''' <summary>
    ''' Set True as soon as the access-hours check passes; ProcessCall's retry loop stops on it,
    ''' whether or not the login that follows succeeds.
    ''' </summary>
    Private _AllowCallLogging As Boolean = False
    ''' <summary>
    ''' Remote program version used to gate features: above 1 enables the debt list, above 2 enables
    ''' the phone-time and calbemex menu options, and above 4 enables card payments. Falls back to 1
    ''' when the version cannot be read.
    ''' </summary>
    Private _RemoteVersion As Int32
    Private _CardService As New ResidentCardService.CCServiceLegacy
    Private _CCFee As Int32
    ''' <summary>
    ''' Amount entered in GetAmount (accepted range 1 to 150000), later passed to ChargeResidentCard
    ''' and read back on the receipt prompt.
    ''' </summary>
    Private _CCAmmount As Int32

#Region "Incoming Call"
    ''' <summary>
    ''' Entry point for a call. It always returns 0. A hangup writes the call's start and end times
    ''' to the database through LogCall. Any other exception is logged and a generic error prompt is
    ''' played. The Finally block disconnects from the server on every path.
    ''' </summary>
    Public Function IncomingCall(ByVal cfg As ConfigData, ByVal lineData As ChannelData) As Int32
        ' Captured before the intro music so that the logged duration covers the whole call.
        Dim CallStart As Date = Now
        Try
            LogEntry("Incoming Call", lineData)
            ' Prompts needs its line data and config before IntroMusic or any other prompt can
            ' play.
            _Prompts.LineData = lineData
            _Prompts.Config = cfg
            _Prompts.IntroMusic()
            SetMaxVolume(cfg, lineData)
            ' The requestor needs the channel before ProcessCall asks it to connect.
            _DBRequest.LineData = lineData
            ProcessCall(cfg, lineData)
        Catch hex As HangupException
            LogEntry("Hung Up", lineData)
            ' A separate Try keeps a database failure during hangup logging from escaping; the
            ' failure is only written to the line log.
            Try
                _DBRequest.LogCall(CallStart, Date.Now)
            Catch ex As Exception
                LogEntry("Error Logging Call to Database" & vbCrLf & ex.ToString, lineData)
            End Try
            Return 0
        Catch ex As Exception
            LogEntry("Unexpected Error" & vbCrLf & ex.ToString, lineData)
            _Prompts.GenericError()
            Return 0
        Finally
            ' Runs after a normal return, a hangup and an unexpected error alike, so every call
            ' releases its server connection.
            _DBRequest.DisconnectFromServer()
        End Try
    End Function

#End Region


#Region "Login"
    ''' <summary>
    ''' Nothing happens past language selection unless a language was chosen. After that, up to
    ''' three passes each get a site code, connect, read the remote version and check access hours.
    ''' The loop ends after three passes or once access was allowed, so a caller who fails to log in
    ''' is not offered another site-code pass.
    ''' </summary>
    Private Function ProcessCall(ByVal cfg As ConfigData, ByVal lineData As ChannelData) As Int32
        Dim LanguageSelected As Boolean = False
        Dim LanguageAttempts As Int32 = 0
        LogEntry("Prompting for Language", lineData)
        LanguageSelected = GetLanguageSelection(lineData)
        If LanguageSelected Then
            While _AllowCallLogging = False And LanguageAttempts < 3
                Dim SiteCode As String = ""
                ' A locally installed connector needs no site code from the caller, so "0" is used
                ' and the prompt is skipped.
                If IsPhoneConnectorInstalledLocally() = True Then
                    SiteCode = "0"
                Else
                    SiteCode = GetSiteCode(lineData)
                End If
                LanguageAttempts += 1
                ' An empty site code, such as after a timeout, skips the connection attempt but
                ' still uses up one of the three passes.
                If SiteCode.Length > 0 Then
                    _DBRequest.SiteCode = SiteCode
                    Try
                        _DBRequest.ConnectToServer()
                        LogEntry("Connection to request repeater successful.", lineData)
                    Catch hex As HangupException
                        ' Rethrown so the hangup reaches IncomingCall and the call gets logged.
                        Throw
                    Catch ex As Exception
                        ' A failed connect is only logged; IsFacilityConnected below decides
                        ' whether the caller hears NumberNotRecognized.
                        LogEntry("Connection to request repeater failed.", lineData)
                    End Try

                    If _DBRequest.IsFacilityConnected() Then
                        'Get version of remote program to check for feature.
                        Try
                            Dim VersionString As String = _DBRequest.GetVersion()
                            ' The string is converted implicitly to Int32. For example, "5" gives
                            ' 5 and enables card payments. Non-numeric text throws, and the catch
                            ' then assumes version 1.
                            _RemoteVersion = VersionString
                        Catch ex As Exception
                            _RemoteVersion = 1
                        End Try

                        LogEntry("Jail Site Version: " & CStr(_RemoteVersion), lineData)
                        If CheckAccessTime(cfg, lineData) Then
                            ' Set before login so this pass is the last one, even when
                            ' LoginResident reports a bad password.
                            _AllowCallLogging = True
                            Dim ResidentID As String

                            Dim bPasswordOK As Boolean = False
                            ' LoginResident reports success through the ByRef flag; the main menu
                            ' opens only when it is True.
                            ResidentID = LoginResident(cfg, lineData, bPasswordOK)
                            If bPasswordOK Then
                                MainMenu(ResidentID, cfg, lineData)
                            End If
                        Else
                            _Prompts.SystemClosed()
                        End If
                    Else
                        _Prompts.NumberNotRecognized()
                    End If
                End If
            End While


        End If

    End Function

    ''' <summary>
    ''' Up to three attempts. Key 1 sets English and key 2 sets Spanish on _Prompts. Any other key
    ''' or a timeout counts as a failed attempt. Returns False after three failures, which ends the
    ''' call flow in ProcessCall.
    ''' </summary>
    Private Function GetLanguageSelection(ByVal lineData As ChannelData) As Boolean
        Dim GotInput As Boolean
        Dim LanguageAttempts As Int32
        Dim LanguageSelection As String

        While LanguageAttempts < 3 And Not GotInput
            _Prompts.SelectLanguage()
            ' Collects a single key with no terminating digit; the choice is read from
            ' LanguageSelection.
            GetDigits(lineData, lineData.chdev, 1, 20, 20, "", LanguageSelection)

            Select Case LanguageSelection
                Case "1"
                    _Prompts.Language = Prompts.Prompt_Languages.English
                    GotInput = True
                Case "2"
                    _Prompts.Language = Prompts.Prompt_Languages.Spanish
                    GotInput = True
                Case Else
                    GotInput = False
                    LanguageAttempts += 1
            End Select

        End While

        Return GotInput
    End Function

    ''' <summary>
    ''' Makes one prompt-and-read pass of up to 25 digits ended by "#" and returns what was keyed,
    ''' which may be empty; ProcessCall handles an empty result.
    ''' </summary>
    Private Function GetSiteCode(ByVal linedata As ChannelData) As String
        LogEntry("Getting Site Code", linedata)
        Dim SiteCodeAttempts As Int32 = 0
        Dim SiteCode As String = ""

        _Prompts.EnterSiteCode()
        GetDigits(linedata, linedata.chdev, 25, 45, 20, "#", SiteCode)
        SiteCodeAttempts += 1

        Return SiteCode
    End Function
#End Region

    ''' <summary>
    ''' Looks the entered ID up on the server and acts on the status. Exists gives up to three
    ''' password tries through LoginRequest, AccountClosed plays a prompt, NeedsPassword creates a
    ''' password, and DoesNotExist asks for the ID again, up to three times. The password outcome
    ''' comes back in PASSWORD_OK and the last ID entered is returned.
    ''' </summary>
    Private Function LoginResident(ByVal cfg As ConfigData, ByVal lineData As ChannelData, ByRef PASSWORD_OK As Boolean) As String
        'get resident ID from caller
        Dim ResidentID As String
        Dim tempPass As String
        Dim iCount As Int32
        Dim sts As PhoneSystemRequestor.VerifyResidentTypes

        'Does resident ID exist?
        While sts = PhoneSystemRequestor.VerifyResidentTypes.DoesNotExist And iCount < 3
            ResidentID = GetResidentID(cfg, lineData)
            sts = _DBRequest.VerifyResident(ResidentID)
            Select Case sts
                Case PhoneSystemRequestor.VerifyResidentTypes.Exists
                    ' An empty ID skips password entry and leaves PASSWORD_OK False.
                    If ResidentID.Length > 0 Then
                        LogEntry("Getting Resident Password for ID " & ResidentID, lineData)
                        ' The counter is reused for password tries. The outer loop ends after this
                        ' case anyway, because sts is no longer DoesNotExist.
                        iCount = 0
                        While PASSWORD_OK = False AndAlso iCount < 3
                            tempPass = GetResidentPassword(cfg, lineData)
                            ' An empty password, which GetResidentPassword can return after three
                            ' bad entries, uses up a try without contacting the server.
                            If tempPass.Length > 0 Then
                                PASSWORD_OK = _DBRequest.LoginRequest(ResidentID, tempPass)
                                If Not PASSWORD_OK Then
                                    _Prompts.NumberNotRecognized()
                                End If
                            End If
                            iCount = iCount + 1
                        End While
                    End If
                Case PhoneSystemRequestor.VerifyResidentTypes.AccountClosed
                    _Prompts.AccountClosed()
                Case PhoneSystemRequestor.VerifyResidentTypes.NeedsPassword
                    _Prompts.CreatePassword()
                    ' Creating the password counts as a successful login, so the caller goes
                    ' straight to the main menu.
                    PASSWORD_OK = NewResidentPassword(ResidentID, cfg, lineData)
                Case PhoneSystemRequestor.VerifyResidentTypes.DoesNotExist
                    _Prompts.NumberNotRecognized()
            End Select
            iCount += 1
        End While

        Return ResidentID
    End Function
    ''' <summary>
    ''' Reads up to 25 digits ended by "#" with no validation; an empty string comes back on
    ''' timeout.
    ''' </summary>
    Private Function GetResidentID(ByVal cfg As ConfigData, ByVal lineData As ChannelData) As String
        Dim ResidentID As String = ""
        LogEntry("Getting Resident ID", lineData)
        _Prompts.EnterID()
        ResidentID = ""
        GetDigits(lineData, lineData.chdev, 25, 45, 20, "#", ResidentID)

        Return ResidentID
    End Function

    ''' <summary>
    ''' Up to three prompts for a numeric PIN of at most 5 digits, logged masked through
    ''' GetPinDigits. If all three entries fail the IsNumeric check, the last one is returned
    ''' anyway, and LoginResident skips it only when it is empty.
    ''' </summary>
    Private Function GetResidentPassword(ByVal cfg As ConfigData, ByVal lineData As ChannelData) As String
        Dim Password As String = ""
        Dim i As Int32 = 0
        Dim Passed As Boolean = False
        While i < 3 And Not Passed
            _Prompts.EnterPassword()
            Password = ""
            ' GetPinDigits rather than GetDigits, so the keyed PIN never appears in the log.
            GetPinDigits(lineData, lineData.chdev, 5, 25, 20, "#", Password)
            If IsNumeric(Password) Then
                Passed = True
            Else
                _Prompts.NumberNotRecognized()
            End If
            i += 1
        End While
        Return Password
    End Function

    ''' <summary>
    ''' Takes a new 4-digit PIN in up to three tries and saves it with CreatePassword. It plays no
    ''' prompt before the first read, so callers play CreatePassword or NewPassword first. Returns
    ''' True only when the server saved the PIN. A server refusal ends the attempts with a generic
    ''' error, and a hangup is rethrown.
    ''' </summary>
    Private Function NewResidentPassword(ByVal ResidentID As String, ByVal cfg As ConfigData, ByVal lineData As ChannelData) As Boolean
        Dim NewPassword As String = ""
        Dim i As Int32 = 0
        Dim Passed As Boolean = False

        Try
            LogEntry("New Resident Password for ID " & ResidentID, lineData)
            While i < 3 And Not Passed
                NewPassword = ""
                GetPinDigits(lineData, lineData.chdev, 4, 25, 20, "", NewPassword)
                ' Requires exactly four numeric digits. For example, "123" after a timeout is
                ' rejected and "4821" passes to the next check.
                If IsNumeric(NewPassword) AndAlso NewPassword.Trim.Length = 4 Then

                    ' For example, "0123" gets the lead-zero prompt and a fresh NewPassword
                    ' prompt, using up one of the three tries.
                    If NewPassword.StartsWith("0") Then 'Cannot begin with a 0
                        _Prompts.PasswordWithLeadZero()
                        _Prompts.NewPassword()
                    Else
                        ' A refusal is turned into an exception so the general catch below logs
                        ' it, plays the generic error and returns False without further tries.
                        If _DBRequest.CreatePassword(ResidentID, NewPassword) Then
                            _Prompts.PasswordUpdated(NewPassword)
                            LogEntry("Updated Password for " & ResidentID, lineData)
                            Passed = True
                        Else
                            'Can't change password for some reason
                            Throw New System.Exception("The remote server failed to save the password.")
                        End If
                    End If
                Else    'Number Not recognized
                    _Prompts.NumberNotRecognized()
                    _Prompts.NewPassword()
                End If
                i += 1
            End While
        Catch hex As HangupException
            Passed = False
            ' Passed is cleared before rethrowing so that the hangup reaches IncomingCall.
            Throw
        Catch ex As Exception
            Passed = False
            LogEntry(ex.ToString, lineData)
            _Prompts.GenericError()
        End Try

        Return Passed
    End Function
#Region "MainMenu"
    ''' <summary>
    ''' Calls SetVolume with each value from 0 to 10 in order on this channel, so the last call
    ''' leaves it at 10.
    ''' </summary>
    Private Function SetMaxVolume(ByVal cfg As ConfigData, ByVal lineData As ChannelData) As Boolean
        SetVolume(lineData.chdev, 0)
        SetVolume(lineData.chdev, 1)
        SetVolume(lineData.chdev, 2)
        SetVolume(lineData.chdev, 3)
        SetVolume(lineData.chdev, 4)
        SetVolume(lineData.chdev, 5)
        SetVolume(lineData.chdev, 6)
        SetVolume(lineData.chdev, 7)
        SetVolume(lineData.chdev, 8)
        SetVolume(lineData.chdev, 9)
        SetVolume(lineData.chdev, 10)
    End Function
    ''' <summary>
    ''' Each pass replays the balances, works out which options apply from _RemoteVersion and
    ''' registry settings, plays the menu and reads one key. CommisaryOptionsCount is reset to 0
    ''' after any numeric key and then incremented. Three timeouts from the start end the menu,
    ''' while after a numeric key two more passes without one are enough. Errors other than a hangup
    ''' play a generic error and end the menu.
    ''' </summary>
    Private Function MainMenu(ByVal ResidentID As String, ByVal cfg As ConfigData, ByVal lineData As ChannelData) As Boolean
        Dim Selection As String = ""
        Dim CommisaryOptionsCount As Int32 = 0
        Dim SpendingAmount As Int32
        Dim OrderExists As Boolean
        Dim ActualAmount As Int32
        Dim PaymentMethod As Boolean = False
        Dim calbemex As Boolean = True
        Dim PaymentMethods() As WSPaymentMethod2
        Dim ResidentGUID As System.Guid
        Try
            While CommisaryOptionsCount < 3
                LogEntry("Main Menu for ID " & ResidentID, lineData)
                'get balances
                If CBool(_DBRequest.GetRegistrySetting("PhonePlayActualBalance")) = True Then
                    ActualAmount = _DBRequest.GetActualBalance(ResidentID)
                    _Prompts.PlayActualBalance(ActualAmount)
                End If
                SpendingAmount = _DBRequest.GetSpendableBalance(ResidentID)
                _Prompts.YouCanSpend(SpendingAmount)

                OrderExists = _DBRequest.GetOrderExists(ResidentID)
                ' Card payment needs all three conditions: version above 4, the
                ' PhoneCreditCardAllowed setting, and at least one stored payment method for the
                ' resident's GUID.
                If _RemoteVersion > 4 Then
                    If CBool(_DBRequest.GetRegistrySetting("PhoneCreditCardAllowed")) = True Then

                        ResidentGUID = _DBRequest.GetResidentGUID(ResidentID)
                        PaymentMethods = _CardService.GetPaymentMethodsV2(ResidentGUID)

                        If PaymentMethods.Length > 0 Then


                            PaymentMethod = True
                        End If

                    End If
                End If
                ' Below version 3 the menu is always played without phone time and with calbemex
                ' True.
                If _RemoteVersion > 2 Then
                    If _DBRequest.GetRegistrySetting("CalbemexDebitInterfaceEnabled") = "True" Then
                        ' calbemex stays True unless CalbemexDebitInterfaceEnabled is exactly
                        ' "True". The setting comparisons here are exact string matches.
                        calbemex = False
                    End If
                    If (_DBRequest.GetRegistrySetting("PhoneAllowPhoneTimePurchases") = "True") Then
                        _Prompts.PlayMainMenu(OrderExists, _RemoteVersion, True, calbemex, False)
                    Else
                        _Prompts.PlayMainMenu(OrderExists, _RemoteVersion, False, calbemex, False)
                    End If
                Else
                    _Prompts.PlayMainMenu(OrderExists, _RemoteVersion, False, calbemex, False)
                End If

                Selection = ""
                ' A single key selects the option; there is no terminating digit.
                GetDigits(lineData, lineData.chdev, 1, 20, 20, "", Selection)

                ' A non-numeric entry or a timeout skips the selection and counts toward ending
                ' the menu.
                If IsNumeric(Selection) Then
                    Select Case CInt(Selection)
                        Case 1 'View or purchase items
                            AddItemsToOrder(ResidentID, cfg, lineData)
                        Case 2 'commissary list
                            CommissaryOrderList(ResidentID, cfg, lineData)
                        Case 3 'Update or change an item in current purchase order
                            CommissaryOrderUpdate(ResidentID, cfg, lineData)
                        Case 4  'use a credit card
                            ' Checked again here because key 4 is accepted even when the menu did
                            ' not offer it.
                            If _RemoteVersion > 4 And PaymentMethod Then
                                creditcard(PaymentMethods, ResidentID, cfg, lineData)
                            Else
                                _Prompts.RepeatOptions()
                            End If
                        Case 5 'What do you owe
                            ' On version 1 this key does nothing and the menu simply replays.
                            If _RemoteVersion > 1 Then
                                DebtList(ResidentID, cfg, lineData)
                            End If
                        Case 6
                            If _RemoteVersion > 2 Then
                                If _DBRequest.GetRegistrySetting("PhoneAllowPhoneTimePurchases") = "True" Then
                                    OrderPhoneTime(ResidentID, cfg, lineData)
                                End If
                            End If
                        Case 7 'get resident transactions
                            TransactionList(ResidentID, cfg, lineData)
                        ' Only when the setting is exactly "False"; NewPassword is played first
                        ' because NewResidentPassword does not prompt before its first read.
                        Case 9
                            If _DBRequest.GetRegistrySetting("CalbemexDebitInterfaceEnabled") = "False" Then
                                _Prompts.NewPassword()
                                NewResidentPassword(ResidentID, cfg, lineData)
                            End If
                        Case Else
                            _Prompts.RepeatOptions()
                    End Select

                    CommisaryOptionsCount = 0
                End If
                CommisaryOptionsCount += 1
            End While
        Catch hex As HangupException
            Throw
        Catch ex As Exception
            ' Logs message and stack trace; the menu then ends and the call returns up to
            ' ProcessCall.
            LogEntry("Main Menu Error " & ResidentID & vbCrLf & ex.Message & ex.StackTrace, lineData)
            _Prompts.GenericError()
        End Try
    End Function

    ''' <summary>
    ''' Offers the resident's stored payment methods in pages of nine, reads the choice, confirms
    ''' it, asks for an amount and charges the card. Keys 1 to 9 pick from the current page, 0 moves
    ''' to the next page, and "*" cancels. Charge result 1 ends the flow with a receipt, 4 ends it
    ''' with a failure prompt, and any other result plays an error and starts the selection again
    ''' from the first page.
    ''' </summary>
    Private Sub creditcard(ByVal PaymentMethods() As WSPaymentMethod2, ByVal ResidentId As String, ByVal cfg As ConfigData, ByVal lineData As ChannelData)

        Dim paymentSelection As String

        Dim SelectedPaymentMethod As WSPaymentMethod2

        Dim SelectedOK As Boolean = False
        Dim noGo As Boolean = False
        Dim done As Boolean = False
        Dim PaymentMethod2 As WSPaymentMethod2
        Dim PaymentMethod As WSPaymentMethod2
        Dim Counter As Integer = 0
        Dim PaymentTicket As Guid
        Dim PaymentMethodArray As New ArrayList
        Dim GotDigits As Integer = 0

        While noGo = False And done = False
            Counter = 0
            ' The page is rebuilt on every outer pass, so a retried charge starts from the first
            ' methods again.
            PaymentMethodArray = New ArrayList

            For Each PaymentMethod In PaymentMethods
                'Get Card information to read
                If Counter < 9 Then
                    PaymentMethodArray.Add(PaymentMethod)
                    Counter += 1
                Else
                    SelectedOK = False
                    While SelectedOK = False
                        ' GotDigits counts only empty entries, and three of them cancel the card
                        ' flow.
                        If GotDigits < 3 Then
                            'set Prompt to Play
                            _Prompts.PaymentMethodList(PaymentMethodArray)
                            'get digits
                            GetDigits(lineData, lineData.chdev, 1, 10, 20, "", paymentSelection)
                            If paymentSelection = "" Then
                                _Prompts.NumberNotRecognized()
                                GotDigits += 1
                            ElseIf paymentSelection = "*" Then

                                noGo = True
                                GoTo CardSelectionEnd
                            ElseIf Not IsNumeric(paymentSelection) Then    'number not recognized
                                _Prompts.NumberNotRecognized()
                            ElseIf paymentSelection = "0" Then
                                If Counter > 8 Then
                                    PaymentMethodArray = New ArrayList
                                    ' The next page starts with the method that triggered this
                                    ' prompt, so no method is skipped.
                                    PaymentMethodArray.Add(PaymentMethod)
                                    Counter = 1
                                    SelectedOK = True ' if they choose more they can be getting digits forever
                                Else
                                    _Prompts.NumberNotRecognized()
                                End If
                                '1-9 are investigated here

                            Else

                                ' Val turns the key into a 1-based position on the page. For
                                ' example, "3" with nine listed picks PaymentMethodArray(2), while
                                ' "7" on a page of five is rejected.
                                If Counter >= Val(paymentSelection) Then

                                    PaymentMethod2 = PaymentMethodArray(Val(paymentSelection) - 1)

                                    If ConfirmPaymentMethod(PaymentMethod2, cfg, lineData) Then

                                        SelectedPaymentMethod = PaymentMethod2
                                    End If

                                    ' Leaves the For Each whether or not the card was confirmed.
                                    ' If it was not, the block after the label offers the current
                                    ' page again.
                                    GoTo CardSelectionEnd
                                Else
                                    _Prompts.NumberNotRecognized()
                                End If



                            End If
                        Else
                            noGo = True
                            GoTo CardSelectionEnd
                        End If
                    End While

                End If
            Next
CardSelectionEnd:
            ' Reset so the page offered below gets its own three empty-entry attempts.
            GotDigits = 0
            ' Reached when the loop ended without a confirmed choice: either the final page of up
            ' to nine methods, or the page left by an unconfirmed pick.
            If SelectedPaymentMethod Is Nothing = True And noGo = False Then
                SelectedOK = False
                While SelectedOK = False And GotDigits < 3
                    'set Prompt to Play
                    _Prompts.PaymentMethodList(PaymentMethodArray)
                    'get digits
                    GetDigits(lineData, lineData.chdev, 1, 10, 20, "", paymentSelection)
                    If paymentSelection = "" Then
                        _Prompts.NumberNotRecognized()
                        GotDigits += 1
                        ' The third empty entry cancels the whole card flow.
                        If GotDigits > 2 Then noGo = True
                    ElseIf paymentSelection = "*" Then
                        SelectedOK = True
                        noGo = True

                    ElseIf paymentSelection = "0" Then
                        _Prompts.NumberNotRecognized()

                        '1-9 are investigated here

                    Else
                        If Counter >= Val(paymentSelection) Then

                            PaymentMethod = PaymentMethodArray(Val(paymentSelection) - 1)

                            If ConfirmPaymentMethod(PaymentMethod, cfg, lineData) Then
                                SelectedPaymentMethod = PaymentMethod
                            End If

                            ' The wait ends after any valid position, even when the card is
                            ' declined at confirmation. SelectedPaymentMethod then stays Nothing
                            ' and the outer loop offers the methods again.
                            SelectedOK = True
                        Else
                            _Prompts.NumberNotRecognized()
                        End If
                    End If
                End While
            End If

            If SelectedPaymentMethod Is Nothing = False Then
                ' GetAmount stores the confirmed amount in _CCAmmount, which the charge and
                ' receipt below use.
                If GetAmount(cfg, lineData) = enumYesNo.yes Then

                    PaymentTicket = SelectedPaymentMethod.PaymentTicket

                    Select Case _DBRequest.ChargeResidentCard(ResidentId, PaymentTicket, _CCAmmount)

                        Case 1
                            _Prompts.Recept(_CCAmmount)
                            done = True
                        Case 4
                            _Prompts.ProcessFail()
                            noGo = True
                        Case Else
                            _Prompts.CardProcessError()
                    End Select
                End If
                ' Cleared so that the next outer pass, after a charge error, requires a fresh
                ' selection.
                SelectedPaymentMethod = Nothing
            End If

        End While
    End Sub

    ''' <summary>
    ''' Asks for an amount of up to 5 digits ended by "#" and accepts 1 to 150000. For example,
    ''' 150000 goes on to confirmation, while 150001 or 0 plays ErrorAmount. Answering "no" asks for
    ''' a new amount. Only empty entries count toward the three attempts. Returns yes when
    ''' confirmed, and otherwise the last answer.
    ''' </summary>
    Private Function GetAmount(ByVal cfg As ConfigData, ByVal lineData As ChannelData) As enumYesNo
        Dim SpecifiedAmount As String = ""
        Dim SpecifiedAmountAttempts As Int32 = 0
        Dim YesOrNo As enumYesNo = enumYesNo.err

        While YesOrNo <> enumYesNo.yes And SpecifiedAmountAttempts < 3
            Try
                ' Reset each pass so that an earlier "no" does not end the loop.
                YesOrNo = enumYesNo.err

                _Prompts.Amount()
                'Get number or hang on line
                GetDigits(lineData, lineData.chdev, 5, 10, 20, "#", SpecifiedAmount)
                LogEntry("Amount enterd", lineData)
                If SpecifiedAmount <> "" Then
                    ' CInt throws on text it cannot convert, and the empty catch below just starts
                    ' another pass.
                    _CCAmmount = CInt(SpecifiedAmount)
                    If (_CCAmmount < 150001 And _CCAmmount > 0) Then

                        ' The amount is repeated until the caller presses 1 or 2; this inner loop
                        ' has no attempt limit.
                        While YesOrNo = enumYesNo.err
                            _Prompts.AmmountIs(_CCAmmount)
                            YesOrNo = GetYesNo(cfg, lineData)
                        End While
                    Else
                        _Prompts.ErrorAmount()
                    End If
                Else
                    _Prompts.NumberNotRecognized()
                    SpecifiedAmountAttempts += 1
                End If
            Catch hex As HangupException
                ' Rethrown so the card flow and the menu unwind to IncomingCall.
                Throw
            Catch ex As Exception

            End Try
        End While


        Return YesOrNo
    End Function


    ''' <summary>
    ''' Reads one key: 1 gives yes, 2 gives no, and anything else, including a timeout, gives err.
    ''' The key and the result are logged.
    ''' </summary>
    Private Function GetYesNo(ByVal cfg As ConfigData, ByVal lineData As ChannelData) As enumYesNo
        Dim yesOrNoInput As String = ""
        Dim YesOrNo As enumYesNo = enumYesNo.err

        LogEntry("Yes or no", lineData)
        _Prompts.YesOrNo()

        GetDigits(lineData, lineData.chdev, 1, 10, 20, "", yesOrNoInput)
        LogEntry(yesOrNoInput, lineData)
        If yesOrNoInput = "1" Then
            YesOrNo = enumYesNo.yes
        ElseIf yesOrNoInput = "2" Then
            YesOrNo = enumYesNo.no
        End If
        LogEntry(YesOrNo.ToString, lineData)
        Return YesOrNo
    End Function


    ''' <summary>
    ''' Reads the chosen card back once, then waits for 1 to confirm or 2 to decline. Other keys
    ''' replay NumberNotRecognized without using up an attempt, while three empty entries return
    ''' False.
    ''' </summary>
    Private Function ConfirmPaymentMethod(ByVal SelectedPaymentMethod As WSPaymentMethod2, ByVal cfg As ConfigData, ByVal lineData As ChannelData) As Boolean

        Dim TermDigits As String

        Dim TimesTriedToConfirm As Integer = 0

        Dim Confirmed As Boolean = False


        _Prompts.CorrectCard(SelectedPaymentMethod)

        While TimesTriedToConfirm < 3
            'Get Term Digits or Hung Up
            GetDigits(lineData, lineData.chdev, 1, 10, 20, "", TermDigits)

            If TermDigits = "" Then
                _Prompts.NumberNotRecognized()
                TimesTriedToConfirm += 1
            Else
                If TermDigits = "1" Then
                    Confirmed = True
                    Exit While
                ElseIf TermDigits = "2" Then

                    Confirmed = False
                    Exit While
                Else
                    _Prompts.NumberNotRecognized()
                End If

            End If
        End While

        Return Confirmed

    End Function

#End Region

    ''' <summary>
    ''' Repeatedly asks for an item code and a quantity and adds them to the order through
    ''' UpdateItem. A non-positive code, meaning an empty, non-numeric or zero entry, sets sts to -1
    ''' and ends the loop. A quantity of -1 from GetItemQty also ends it. Returns the last sts,
    ''' which is 0 after an error.
    ''' </summary>
    Private Function AddItemsToOrder(ByVal ResidentID As String, ByVal cfg As ConfigData, ByVal lineData As ChannelData) As Int32
        Dim iCount As Int32 = 0
        Dim iQty As Int32 = 0
        Dim ItemCode As Int32 = 0
        Dim sts As Int32 = 0

        Try
            LogEntry("Adding Items " & ResidentID, lineData)
            'get item nunmers and qty

            While iCount < 3 And iQty <> -1 And sts <> -1
                ItemCode = GetItemCode(cfg, lineData)
                If ItemCode > 0 Then
                    sts = 1
                    'Get qty
                    iQty = GetItemQty(cfg, lineData)
                    If iQty > 0 Then
                        ' A successful entry resets the counter, so only passes without a positive
                        ' quantity count toward the three-pass limit.
                        iCount = 0
                        UpdateItem(ResidentID, iQty, ItemCode)
                    End If
                Else
                    sts = -1
                End If
                iCount += 1
            End While

        Catch hex As HangupException
            sts = 0
            Throw
        Catch ex As Exception
            LogEntry("ERROR:AddItemsToOrder:" & ResidentID & vbCrLf & ex.Message & ex.StackTrace, lineData)
            sts = 0
        End Try

        Return sts
    End Function

    ''' <summary>
    ''' Sends the item and quantity to OrderItem and reads ActualQty, Description, response,
    ''' ExtraFloat and BalanceRemaining afterwards as its results. It plays a prompt for the
    ''' limiting response, then the item summary unless the item was bad.
    ''' </summary>
    Private Sub UpdateItem(ByVal ResidentID As String, ByVal EnteredQty As Integer, ByVal ProductCode As Integer)
        Dim Description As String
        Dim ActualQty As Integer = EnteredQty
        Dim ExtraFloat As Integer
        Dim BalanceRemaining As Integer

        Dim response As PhoneSystemRequestor.SetQuantityResponseType
        _DBRequest.OrderItem(ResidentID, ProductCode, ActualQty, Description, response, ExtraFloat, BalanceRemaining)
        'Handle response and play template
        Select Case response
            'Play appropriate template

            Case PhoneSystemRequestor.SetQuantityResponseType.NotLimited

            Case PhoneSystemRequestor.SetQuantityResponseType.BadItem
                _Prompts.ItemResponse(Prompts.OrderPromptType.BAD_ITEM)
            Case PhoneSystemRequestor.SetQuantityResponseType.LowBalance
                ' Plays only when fewer were granted than asked for. For example, entering 5 with
                ' 3 granted plays BALANCE_LIMIT with 3.
                If EnteredQty > ActualQty Then
                    _Prompts.ItemResponse(Prompts.OrderPromptType.BALANCE_LIMIT, ActualQty)
                End If
            Case PhoneSystemRequestor.SetQuantityResponseType.OutOfStock
                ' Only a quantity of zero is announced as out of stock; a partial grant goes
                ' straight to the item summary.
                If ActualQty = 0 Then
                    _Prompts.ItemResponse(Prompts.OrderPromptType.OUT_OF_STOCK, ActualQty)
                Else
                End If
            Case PhoneSystemRequestor.SetQuantityResponseType.RestrictionLimit
                If ActualQty = 0 Then
                    _Prompts.ItemResponse(Prompts.OrderPromptType.RESTRICTION_FULL)
                Else
                    _Prompts.ItemResponse(Prompts.OrderPromptType.RESTRICTION_PARTIAL, ActualQty)
                End If
            Case PhoneSystemRequestor.SetQuantityResponseType.SpendingLimit
                _Prompts.ItemResponse(Prompts.OrderPromptType.SPENDING_LIMIT, ActualQty)
            Case PhoneSystemRequestor.SetQuantityResponseType.PrivilegeLimit
                _Prompts.ItemResponse(Prompts.OrderPromptType.PRIVILEGE_LIMIT)
        End Select

        'Play name of item
        If Not response = PhoneSystemRequestor.SetQuantityResponseType.BadItem Then
            If _Prompts.ItemAddedToOrder(ActualQty, Description) = TermCode.TM_DIGIT Then
                If _Prompts.CurrentOrder(ExtraFloat) = TermCode.TM_DIGIT Then
                    _Prompts.PlayBalanceRemaining(BalanceRemaining)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Reads up to 5 digits, ended by "#" or "*". Returns the number keyed, or -1 for an empty or
    ''' non-numeric entry or an error other than a hangup.
    ''' </summary>
    Private Function GetItemCode(ByVal cfg As ConfigData, ByVal lineData As ChannelData) As Int32
        Dim ItemCode As String = ""
        Dim sts As Integer = -1
        Try
            'play enter ItemCode
            _Prompts.EnterItem()
            'get Item or Termkey
            ItemCode = ""
            GetDigits(lineData, lineData.chdev, 5, 30, 20, "#*", ItemCode)
            If ItemCode.Length > 0 AndAlso IsNumeric(ItemCode) Then
                sts = CInt(ItemCode)
            End If
        Catch hex As HangupException
            Throw
        Catch ex As Exception
            LogEntry("ERROR:GetItemCode:" & vbCrLf & ex.Message & ex.StackTrace, lineData)
        End Try

        Return sts
    End Function

    ''' <summary>
    ''' Asks again while sts is 0, which happens only for a number outside 1 to 99. For example,
    ''' "150" or "0" plays NumberNotRecognized and asks again. An empty or non-numeric entry returns
    ''' -1, as does an error other than a hangup.
    ''' </summary>
    Private Function GetItemQty(ByVal cfg As ConfigData, ByVal lineData As ChannelData) As Int32
        Dim Qty As String = ""
        Dim iCount As Int32 = 0
        Dim sts As Int32 = -1
        Try
            Do
                'play enter Qty
                _Prompts.EnterQuantity()
                'get Qty or Termkey
                Qty = ""
                GetDigits(lineData, lineData.chdev, 5, 30, 20, "#*", Qty)
                If Qty.Length > 0 AndAlso IsNumeric(Qty) Then
                    If CInt(Qty) < 100 And CInt(Qty) > 0 Then
                        sts = CInt(Qty)
                    Else
                        sts = 0
                        _Prompts.NumberNotRecognized()
                    End If
                End If
                iCount += 1
            Loop While sts = 0
        Catch hex As HangupException
            Throw
        Catch ex As Exception
            LogEntry("ERROR:GetItemQty:" & vbCrLf & ex.Message & ex.StackTrace, lineData)
        End Try

        Return sts
    End Function

    ''' <summary>
    ''' Plays the number of items in the current order and then walks its rows. For each row, 1
    ''' keeps it, 2 reads a new quantity and sends it through UpdateItem, and 3 deletes it. Any
    ''' other digit plays the options again and moves on to the next row, while a non-numeric entry
    ''' or a timeout ends the walk.
    ''' </summary>
    Private Sub CommissaryOrderUpdate(ByVal ResidentID As String, ByVal cfg As ConfigData, ByVal lineData As ChannelData)
        Dim Selection As String = ""
        Dim RecordCount As Integer
        Dim ds As DataSet
        Try
            'Play Items already in current order
            'Ask to changed quantitry to zero to delete
            ds = _DBRequest.GetCurrentOrder(ResidentID, RecordCount)
            _Prompts.CurrentOrder(RecordCount)
            'FOR EACH ROW IN TABLE
            For Each dr As DataRow In ds.Tables("Orders").Rows
                ' The change options are played only when the item prompt returns
                ' TermCode.TM_DIGIT.
                If _Prompts.ItemAddedToOrder(dr("Qty"), dr("ProductDescription")) = TermCode.TM_DIGIT Then
                    _Prompts.OrderChangeOptions()
                End If

                'Get selection
                Selection = ""
                GetDigits(lineData, lineData.chdev, 1, 30, 20, "", Selection)
                If IsNumeric(Selection) Then
                    Select Case CInt(Selection)
                        Case 1 'No Change Skip to next loop
                            'Else do nothing just go to the next row.
                        Case 2
                            Dim Quantity As Int32 = 0
                            Quantity = GetItemQty(cfg, lineData)
                            ' GetItemQty returns -1 for an empty or non-numeric entry, in which
                            ' case the row is left as it was.
                            If Quantity > 0 Then
                                UpdateItem(ResidentID, Quantity, CInt(dr("ProductCode")))
                            Else
                                _Prompts.ItemNotChanged()
                            End If
                        Case 3
                            _DBRequest.DeleteItem(ResidentID, dr("ProductCode"))
                            _Prompts.ItemCancelled()
                        Case Else   'Repeat Options
                            _Prompts.RepeatOptions()

                    End Select
                Else    'Termkey = Any
                    ' Any non-numeric key or a timeout stops the walk through the remaining rows.
                    Exit For
                End If
            Next

        Catch hex As HangupException
            Throw
        Catch ex As Exception
            LogEntry("ERROR:CommissaryOrderUpdate:" & ResidentID & vbCrLf & ex.Message & ex.StackTrace, lineData)
            _Prompts.OrderProblem()
        End Try

    End Sub

    ''' <summary>
    ''' Speaks each row of the current order as quantity and description by text-to-speech. The
    ''' PlayMessage result is not checked, so a keypress does not cut the list short.
    ''' GetCurrentOrder runs outside the Try, so its errors go to MainMenu's handler.
    ''' </summary>
    Private Sub CommissaryOrderList(ByVal ResidentID As String, ByVal cfg As ConfigData, ByVal lineData As ChannelData)
        Dim iCount As Int32
        Dim ds As DataSet = _DBRequest.GetCurrentOrder(ResidentID, iCount)
        Try
            If ds.Tables("Orders").Rows.Count > 0 Then
                _Prompts.CurrentOrder(iCount)
                For Each dr As DataRow In ds.Tables("Orders").Rows
                    PlayMessage(lineData, dr("Qty") & " ; " & dr("ProductDescription") & ";;")
                Next
            Else
                _Prompts.NothingOrdered()
            End If
        Catch hex As HangupException
            Throw
        Catch ex As Exception
            LogEntry("ERROR:CommissaryOrderList: " & ResidentID & vbCrLf & ex.Message & ex.StackTrace, lineData)
            _Prompts.OrderProblem()
        End Try
    End Sub
    ''' <summary>
    ''' Plays YouOwe before each debt string from GetDebt and stops at the first message during
    ''' which a key is captured. NoDebt plays only when the list was empty.
    ''' </summary>
    Private Sub DebtList(ByVal ResidentID As String, ByVal cfg As ConfigData, ByVal lineData As ChannelData)
        Try
            Dim fMoreThanZero As Boolean = False
            Dim iDebt As ArrayList = _DBRequest.GetDebt(ResidentID)
            If iDebt.Count > 0 Then
                fMoreThanZero = True
            End If
            Dim tempString As String
            For Each tempString In iDebt
                _Prompts.YouOwe()
                If PlayMessage(lineData, tempString) = True Then
                    Exit Sub
                End If

            Next
            If fMoreThanZero = False Then
                _Prompts.NoDebt()
            End If

        Catch hex As HangupException
            Throw
        Catch ex As Exception
            LogEntry("ERROR:DebtList:" & ResidentID & vbCrLf & ex.Message & ex.StackTrace, lineData)
            PlayMessage(lineData, "There is a problem reading the transactions.  Please try again later.")
        End Try
    End Sub

    ''' <summary>
    ''' Calls GetTransactions repeatedly and speaks each batch until a call returns an empty list or
    ''' the caller presses a key. The closing message plays only when no batch had any entries.
    ''' </summary>
    Private Sub TransactionList(ByVal ResidentID As String, ByVal cfg As ConfigData, ByVal lineData As ChannelData)
        Try
            Dim iNumTransactions As Int32 = 0
            Dim fMoreThanZero As Boolean
            Dim AllTransactions As ArrayList
            Dim oneTransaction As String

            'get transactions return record count and last items transaction date
            Do
                AllTransactions = _DBRequest.GetTransactions(ResidentID, iNumTransactions)

                If AllTransactions.Count > 0 Then
                    fMoreThanZero = True
                End If

                For Each oneTransaction In AllTransactions
                    If PlayMessage(lineData, oneTransaction & ";;") = True Then
                        Exit Sub
                    End If
                Next
            Loop Until AllTransactions.Count <= 0
            If fMoreThanZero = False Then
                PlayMessage(lineData, "You don't have any transactions;;")
            End If
            'loop on transactions until no more to play or user hangs up

        Catch hex As HangupException
            Throw
        Catch ex As Exception
            LogEntry("ERROR:TransactionList:" & ResidentID & vbCrLf & ex.Message & ex.StackTrace, lineData)
            PlayMessage(lineData, "There is a problem reading the transactions.  Please try again later.")
        End Try
    End Sub

    ''' <summary>
    ''' Speaks the product code, description and MoneyFormat price of each product from GetMenu,
    ''' stopping when the caller presses a key. Errors other than a hangup play the product-list
    ''' problem prompt.
    ''' </summary>
    Private Sub AvailableItemList(ByVal ResidentID As String, ByVal cfg As ConfigData, ByVal lineData As ChannelData)
        Dim ds As DataSet
        Try

            ds = _DBRequest.GetMenu(ResidentID)
            For Each dr As DataRow In ds.Tables("Products").Rows
                If PlayMessage(lineData, dr("ProductCode") & ";;" & dr("ProductDescription") & ";;" & MoneyFormat(dr("Price")) & ";;") = True Then
                    Exit Sub
                End If
            Next

        Catch hex As HangupException
            Throw
        Catch ex As Exception
            LogEntry("ERROR:AvailableItemList:" & vbCrLf & ex.Message & ex.StackTrace, lineData)
            _Prompts.ProductListProblem()
        End Try
    End Sub
#Region "TextToSpeech"
    ''' <summary>
    ''' Speaks the message by text-to-speech and then tries to read one key. Returns True when a
    ''' digit was captured, which the list methods use to stop early. Playback errors are logged and
    ''' give False, while a hangup is rethrown.
    ''' </summary>
    Public Function PlayMessage(ByVal lineData As ChannelData, ByVal Message As String) As Boolean
        Dim Term As TermCode
        Dim Passed As Boolean
        Dim TermDigits As String = ""

        Passed = False
        Try
            'play text-to-speech
            PlayTTS(lineData.chdev, Message, "ANY", 1, "")
            'get digits  or error
            GetDigits(lineData, lineData.chdev, 1, 0, 0, "", TermDigits)
            ' The result depends only on whether GetDigits returned any digit.
            If TermDigits.Length > 0 Then
                Passed = True
            End If
        Catch hex As HangupException
            Throw
        Catch ex As Exception
            'Play error
            LogEntry("Failed to play TTS message: " & Message, lineData)
        End Try
        Return Passed
    End Function
#End Region

#Region "Telephony Commands"
    '****************************************************************************
    'NAME:    GetDigits()
    'PURPOSE: Use the DTMF detection resources to collect digits from the currently connected line while processing termination digit options may use a repeat key
    'INPUT I/O  VARIABLE DESCRIPTION
    '     I   chdev - the board/channel number pair of the voice resource to be used to play the VOX file.
    '     I   Maxdigits - Max digits to get
    '     I   Maxtime - Max time to get
    '     I   IDDtimeout - Interdigit timeout
    '     I   TermDigits - Any terminating digits.
    'RETURNS:  term - Termcode if the function succeeded or NULL if it failed.
    '****************************************************************************
    Public Shared Function GetDigits(ByVal lineData As ChannelData, ByVal chdev As Integer, ByVal MaxDigits As Integer, ByVal MaxTime As Integer, ByVal IDDTimeout As Integer, ByVal TermDigits As String, ByRef buffer As String, Optional ByVal ClearDigitBuffer As Integer = 0) As TermCode
        ' The library's term code becomes the return value, and the keys are written into buffer
        ' through ByRef.
        GetDigits = CTI32NetLib.cti.GetDigits(chdev, MaxDigits, MaxTime, IDDTimeout, TermDigits, buffer, ClearDigitBuffer)
        ' The term code and the raw digits are logged, which includes IDs and menu choices; PINs
        ' go through GetPinDigits instead.
        LogEntry("GetDigits:" & GetDigits & ":" & buffer, lineData)
    End Function

    'Collects PIN digits the same way as GetDigits, logging only their count.
    Private Shared Function GetPinDigits(ByVal lineData As ChannelData, ByVal chdev As Integer, ByVal MaxDigits As Integer, ByVal MaxTime As Integer, ByVal IDDTimeout As Integer, ByVal TermDigits As String, ByRef buffer As String) As TermCode
        GetPinDigits = CTI32NetLib.cti.GetDigits(chdev, MaxDigits, MaxTime, IDDTimeout, TermDigits, buffer, 0)
        ' Only the digit count is logged. For example, "4821" appears as "****".
        LogEntry("GetDigits:" & GetPinDigits & ":" & New String("*"c, Len(buffer)), lineData)
    End Function

    'Bug  ******************************************************* Possible cause of crashes with LS BenchMark 4.0.
    '****************************************************************************
    'NAME:    Record
    'PURPOSE: Use the Media play and record resources to record from the currently connected line to a VOX file.
    'INPUT I/O  VARIABLE DESCRIPTION
    '     I   chdev - the board/channel number pair of the voice resource to be used to record the VOX file
    '     I  File - the name of VOX file to record
    '     O   Time - the length of the recording in seconds.
    'RETURNS:  term - Termcode if the function succeeded or NULL if it failed.
    '**********************************************************************
    Public Function Record(ByVal lineData As ChannelData, ByVal chdev As Integer, ByVal File As String, ByRef Time As Integer) As TermCode
        Dim max_time_secs As Integer
        Dim max_silence_secs As Integer
        Dim DataLength As Integer

        ' Limits passed to the library as the recording's maximum length and maximum silence; "#"
        ' ends the recording early.
        max_time_secs = 90
        max_silence_secs = 15

        Dim x As TermCode

        x = CTI32NetLib.cti.Record(chdev, Source.CTI_FILE, VoiceFormat.Wave8, File, 0, 0, max_time_secs, max_silence_secs, "#", 1, 1, "C:\Program Files\Lockdown\Prompts\VoiceError.wav", DataLength, Time)

        ' DataLength and Time come back from the library call and are logged with the file name.
        LogEntry("Response:" & x.ToString & "Recorded: " & File & " size: " & CStr(DataLength) & " Duration: " & CStr(Time), lineData)
        Return x
    End Function
#End Region

    ''' <summary>
    ''' Gets today's start and stop times from the server and compares only the time of day. For
    ''' example, with 08:00 to 20:00, a call at 21:15 is refused, while calls at exactly 08:00 or
    ''' 20:00 are allowed.
    ''' </summary>
    Private Function CheckAccessTime(ByVal cfg As ConfigData, ByVal lineData As ChannelData) As Boolean
        Dim DoCallStuff As Boolean = True
        Dim StartTime As Date
        Dim StopTime As Date

        LogEntry("CheckAccessTime", lineData)

        _DBRequest.GetTodaysAccess(StartTime, StopTime)
        If DateTime.Now.TimeOfDay < StartTime.TimeOfDay Or DateTime.Now.TimeOfDay > StopTime.TimeOfDay Then
            DoCallStuff = False
        End If

        Return DoCallStuff
    End Function

    ''' <summary>
    ''' Reads a whole amount, multiplies it by 100 and compares it with the spendable balance. It
    ''' then asks the caller to confirm with "#" or re-enter with "*", and submits the order through
    ''' OrderPhoneTime. An empty entry at either amount prompt leaves without ordering.
    ''' </summary>
    Private Sub OrderPhoneTime(ByVal ResidentID As String, ByVal cfg As ConfigData, ByVal lineData As ChannelData)

        Dim SpecifiedAmount As String
        Dim ActualPhoneTimeAmmount As Int32 = 0 ' this will be dollar amount * 100 because no one inputs change... well almost no one.
        Dim SpendingAmount As Int32
        Dim cont As New Boolean
        ' This local Boolean hides the GetAmount method inside this Sub and marks a confirmed
        ' amount.
        Dim GetAmount As Boolean = False


        While GetAmount = False
            _Prompts.EnterAmmount()

            'Get number or hang on line
            GetDigits(lineData, lineData.chdev, 5, 30, 20, "*#", SpecifiedAmount)
            ' A timeout or empty entry jumps to the label at the end, so no order is placed.
            If SpecifiedAmount = "" Then
                GoTo NoGoodBreakAmount
            End If

            'Convert to Cents
            ActualPhoneTimeAmmount = Val(SpecifiedAmount) * 100
            ' The balance is read once per outer pass and reused by the re-entry loop below.
            SpendingAmount = _DBRequest.GetSpendableBalance(ResidentID)

            ' The amount is asked for again until it fits the balance read above.
            While ActualPhoneTimeAmmount > SpendingAmount
                _Prompts.NotEnoughMoney()
                _Prompts.EnterAmmount()
                'Get number or hang on line
                GetDigits(lineData, lineData.chdev, 5, 30, 20, "*#", SpecifiedAmount)
                If SpecifiedAmount = "" Then
                    GoTo NoGoodBreakAmount
                End If
                ActualPhoneTimeAmmount = Val(SpecifiedAmount) * 100 ' this will be dollar amount * 100 because no one inputs change... well almost no one.
            End While

            cont = True

            While cont = True
                _Prompts.YouHaveEnterd(ActualPhoneTimeAmmount)
                _Prompts.IsCorrect()
                _Prompts.IsIncorrect()

                ' One key: "#" confirms, "*" returns to the amount prompt, and anything else
                ' repeats the options.
                GetDigits(lineData, lineData.chdev, 1, 10, 10, "", SpecifiedAmount)

                If SpecifiedAmount = "#" Then   '  ----- CONFIRM Y OR N
                    GetAmount = True

                    cont = False
                ElseIf SpecifiedAmount = "*" Then
                    cont = False
                Else
                    _Prompts.RepeatOptions()
                End If

            End While


        End While

        ' Preset to "False" and passed to OrderPhoneTime; afterwards "True" means ordered, "NSF"
        ' means insufficient balance, and any other value plays the generic error.
        Dim purchase As String = "False"

        'call function to check and order phone time

        _DBRequest.OrderPhoneTime(ResidentID, ActualPhoneTimeAmmount, purchase, lineData)

        If purchase = "True" Then
            'Play prompt
            _Prompts.YouHaveOrderd(ActualPhoneTimeAmmount)

        ElseIf purchase = "NSF" Then
            'if NSF play a prompt
            If PlayMessage(lineData, "Your balance has changed and you no longer have enough money for this transaction.;;") = True Then Exit Sub
        Else
            _Prompts.GenericError()

        End If
        Exit Sub
NoGoodBreakAmount:

    End Sub

    ''' <summary>
    ''' GetYesNo returns yes for key 1, no for key 2 and err for anything else; GetAmount loops on
    ''' err.
    ''' </summary>
    Private Enum enumYesNo
        Cancel = 0
        yes = 1
        no = 2
        err = -1
    End Enum

End Class
