' Wraps a native smart-card reader library: it initializes the reader, reads a card as one string
' of 38 fields split on a separator character, exposes those fields through guarded properties,
' and writes them back. A one-second timer checks card presence, raises CardInserted and
' CardRemoved on each change and, when login polling is on, reads the inserted card and raises
' LoginPollResult. The timer is started by the constructor that takes a synchronizing object or by
' StartLoginPolling. Reads and writes share _CardStringSplit and the _IsCardValid flag: ReadCard
' fills them, the properties need the flag set, and WriteCard clears it. So ReadCard must run
' again after each completed write before fields are used. Results come back as SmartCardError
' objects, not exceptions.
Imports System.Text

Public Class SmartCard
    Implements IDisposable
    ''' <summary>
    ''' Success code from the native calls. Every native result in this class is compared against
    ''' it, and any other value counts as failure, or as no card for CardPresent.
    ''' </summary>
    Const ERR_OK As Integer = &H20000000

    ''' <summary>
    ''' Position of each field in the split card string, in the order the library returns them and
    ''' WriteCard rebuilds them. Values run from 0 to 37, so a card string that splits into fewer
    ''' than 38 parts makes some accessors fail with an index error. Reordering or inserting members
    ''' shifts every property index, and WriteCard also uses the raw indices 2, 12, 26, 30, 31 and
    ''' 32.
    ''' </summary>
    Private Enum SmartCardStructure
        InstallationID = 0
        CardType
        CSN
        CIB
        CardStatus
        LockStatus
        Language
        GroupCode
        ExpirationYear
        ExpirationMonth
        ExpirationDay
        Purse1Type
        ''' <summary>
        ''' Index 12. WriteCard reads this position of a freshly read card by number and writes the
        ''' new balance here only in its second pass.
        ''' </summary>
        Balance
        PIN
        MDBCountryCode
        MDBScaleFactor
        MDBNumDecimals
        ISOCountryCode
        ISOCurrencyExp
        ''' <summary>
        ''' CBRCounter, CBRDay and CBRTry, together with PIN, also carry the twelve digits of
        ''' ResidentID. The ResidentID property reads and writes them as a group.
        ''' </summary>
        CBRCounter
        CBRDay
        CBRTry
        Purse1Status
        Purse2Type
        Purse2Balance
        Purse2Status
        P2PIN
        P2ExpirationYear
        P2ExpirationMonth
        P2ExpirationDay
        ''' <summary>
        ''' P2CBRCounter, P2CBRDay, P2CBRTry and P2PIN (indices 30, 31, 32 and 26) carry the twelve
        ''' digits of LastLoadID.
        ''' </summary>
        P2CBRCounter
        P2CBRDay
        P2CBRTry
        P2MDBCountryCode
        P2MDBScaleFactor
        P2MDBNumDecimals
        P2ISOCountryCode
        P2ISOCurrencyExp
    End Enum

    ''' <summary>
    ''' Result object returned by the reader methods. It holds a code from SmartCardErrorEnum and a
    ''' message that is either set explicitly or derived from the code. A new instance reports
    ''' GenericError with the text "Unknown Error" until a code is assigned.
    ''' </summary>
    Public Class SmartCardError
        Public Enum SmartCardErrorEnum
            Success = 0
            NoCardReaderFound
            FailedToInitializeReader
            GenericError
            HighValuePurseSetup
            InvalidCardData
            CardSwapped
            InvalidLastLoadID
        End Enum
        ''' <summary>
        ''' Explicit message text. An empty or whitespace-only value makes ErrorMessage fall back to
        ''' the text for ErrorCode.
        ''' </summary>
        Private _ErrorMessage As String = "Unknown Error"
        ''' <summary>
        ''' Assigning a code wipes _ErrorMessage, so code that wants custom text must assign
        ''' ErrorMessage after ErrorCode. Reversing those two lines in a Catch block would lose
        ''' ex.Message.
        ''' </summary>
        Public Property ErrorCode() As SmartCardErrorEnum
            Get
                Return _ErrorCode
            End Get
            Set(ByVal value As SmartCardErrorEnum)
                'When the error code is updated, clear the error message so the default one will be used
                _ErrorMessage = ""
                _ErrorCode = value
            End Set
        End Property
        Public Property ErrorMessage() As String
            Get
                Dim _ReturnMessage As String = ""
                ' Trim makes a message of only spaces count as unset. Example: after ErrorCode =
                ' CardSwapped, _ErrorMessage is "", so the getter returns "Card Swapped
                ' Mid-Transaction".
                If _ErrorMessage.Trim.Length > 0 Then
                    _ReturnMessage = _ErrorMessage
                Else
                    ' Each current enum value has text here. An enum member added without a case
                    ' would come back as an empty string.
                    Select Case ErrorCode
                        Case SmartCardErrorEnum.Success
                            _ReturnMessage = "Success"
                        Case SmartCardErrorEnum.NoCardReaderFound
                            _ReturnMessage = "No Card Reader Found"
                        Case SmartCardErrorEnum.FailedToInitializeReader
                            _ReturnMessage = "Failed to Initialize Reader"
                        Case SmartCardErrorEnum.GenericError
                            _ReturnMessage = "Generic Error"
                        Case SmartCardErrorEnum.HighValuePurseSetup
                            _ReturnMessage = "Failed to Set Up High Value Purse"
                        Case SmartCardErrorEnum.InvalidCardData
                            _ReturnMessage = "Invalid Card Data"
                        Case SmartCardErrorEnum.CardSwapped
                            _ReturnMessage = "Card Swapped Mid-Transaction"
                        Case SmartCardErrorEnum.InvalidLastLoadID
                            _ReturnMessage = "Invalid LastLoadID"
                    End Select
                End If
                Return _ReturnMessage
            End Get
            Set(ByVal value As String)
                _ErrorMessage = value
            End Set
        End Property

        ''' <summary>
        ''' The default is GenericError rather than Success, so a result object returned before any
        ''' code is set reads as a failure.
        ''' </summary>
        Private _ErrorCode As SmartCardErrorEnum = SmartCardErrorEnum.GenericError
    End Class

#Region "Enums and Events"
    ''' <summary>
    ''' Payload of LoginPollResult. SmartCardResult is always filled. ResidentID, CurrentBalance and
    ''' CSN are filled only when the result is Success; otherwise they keep their defaults.
    ''' </summary>
    Public Class LoginPollResultEventArgs
        Public Property ResidentID() As String
            Get
                Return _ResidentID
            End Get
            Set(ByVal value As String)
                _ResidentID = value
            End Set
        End Property
        ''' <summary>
        ''' Assigned from the string Balance property through VB's implicit conversion. A
        ''' non-numeric balance field would therefore throw inside the poll handler, where it is
        ''' logged.
        ''' </summary>
        Public Property CurrentBalance() As Integer
            Get
                Return _CurrentBalance
            End Get
            Set(ByVal value As Integer)
                _CurrentBalance = value
            End Set
        End Property
        Public Property CSN() As String
            Get
                Return _CSN
            End Get
            Set(ByVal value As String)
                _CSN = value
            End Set
        End Property
        Public Property SmartCardResult() As SmartCardError.SmartCardErrorEnum
            Get
                Return _SmartCardResult
            End Get
            Set(ByVal value As SmartCardError.SmartCardErrorEnum)
                _SmartCardResult = value
            End Set
        End Property
        Private _ResidentID As String
        Private _CurrentBalance As Integer
        Private _CSN
        Private _SmartCardResult As SmartCardError.SmartCardErrorEnum
    End Class
    ''' <summary>
    ''' Raised from the poll timer's Elapsed handler, which runs on the synchronizing object's
    ''' thread when one was given. CardInserted and CardRemoved fire only when presence changes, not
    ''' on every tick.
    ''' </summary>
    Public Event CardInserted(ByVal sender As Object, ByVal e As EventArgs)
    Public Event CardRemoved(ByVal sender As Object, ByVal e As EventArgs)
    ''' <summary>
    ''' Raised at most once per detected insertion, and only while LoginPollingEnabled is True.
    ''' </summary>
    Public Event LoginPollResult(ByVal sender As Object, ByVal e As LoginPollResultEventArgs)
#End Region
#Region "DLL References"
    'Attach sub-routine using name "ReadCardString" as alias in the library "cardprime.dll"
    Private Declare Function ReadCardString Lib "cardprime.dll" (ByVal CardString As StringBuilder) As Integer

    'Attach sub-routine using name "CreateInstallation" as alias in the library "cardprime.dll"
    Private Declare Function CreateInstallation Lib "cardprime.dll" (ByVal InstallationID As UShort, ByVal InstallationName As StringBuilder) As Integer

    'Attach sub-routine using name "CardPresent" as alias in the library "cardprime.dll"
    Private Declare Function CardPresent Lib "cardprime.dll" () As Integer

    'Attach sub-routine using name "GetReaderPort" as alias in the library "cardprime.dll"
    Private Declare Function GetReaderPort Lib "cardprime.dll" (ByVal ReaderPort As StringBuilder) As Integer

    'Attach sub-routine using name "Initialize" as alias in the library "cardprime.dll"
    Private Declare Function Initialize Lib "cardprime.dll" (ByVal ComPort As StringBuilder) As Integer

    'Attach sub-routine using name "WriteCardString" as alias in the library "cardprime.dll"
    Private Declare Function WriteCardString Lib "cardprime.dll" (ByVal CardString As StringBuilder) As Integer

    'Attach sub-routine using name "Finalize" as alias in the library "cardprime.dll"
    Private Declare Function FinalizeCard Lib "cardprime.dll" Alias "Finalize" () As Integer

    'Attach sub-routine using name "SetAllowInsertCardDialog" as alias in the library "cardprime.dll"
    Private Declare Function SetAllowInsertCardDialog Lib "cardprime.dll" (ByVal Flag As Integer) As Integer

    'Attach sub-routine using name "SetAllowRemoveCardDialog" as alias in the library "cardprime.dll"
    Private Declare Function SetAllowRemoveCardDialog Lib "cardprime.dll" (ByVal Flag As Integer) As Integer

    'Attach sub-routine using name "SetAllowReadCardProgressBar" as alias in the library "cardprime.dll"
    Private Declare Function SetAllowReadCardProgressBar Lib "cardprime.dll" (ByVal Flag As Integer) As Integer

    'Attach sub-routine using name "SetAllowWriteCardProgressBar" as alias in the library "cardprime.dll"
    Private Declare Function SetAllowWriteCardProgressBar Lib "cardprime.dll" (ByVal Flag As Integer) As Integer

    'Attach sub-routine using name "SetAllowSystemKeyConfirmation" as alias in the library "cardprime.dll"
    Private Declare Function SetAllowSystemKeyConfirmation Lib "cardprime.dll" (ByVal Flag As Integer) As Integer

    'Attach sub-routine using name "SetEnableBalanceDisplay" as alias in the library "cardprime.dll"
    Private Declare Function SetEnableBalanceDisplay Lib "cardprime.dll" (ByVal Flag As Integer) As Integer

    'Attach sub-routine using name "SetEnableReturnButton" as alias in the library "cardprime.dll"
    Private Declare Function SetEnableReturnButton Lib "cardprime.dll" (ByVal Flag As Integer) As Integer

    'Attach sub-routine using name "GetError" as alias in the library "cardprime.dll"
    Private Declare Function GetError Lib "cardprime.dll" (ByVal ErrorNumber As Integer, ByVal CardString As StringBuilder, ByVal MaxLen As UShort) As Integer
#End Region
#Region "Private Variables"
    ''' <summary>
    ''' Buffer the library fills on ReadCardString, with 300 characters of capacity reserved.
    ''' ReadCard empties it before each read, and WriteCard empties it after a write attempt.
    ''' </summary>
    Private _CardString As New StringBuilder(300)
    ''' <summary>
    ''' Current card fields, indexed by SmartCardStructure. Property setters change only this array;
    ''' nothing reaches the card until WriteCard rebuilds the string from it.
    ''' </summary>
    Private _CardStringSplit() As String
    ''' <summary>
    ''' Gate for every field property. It is True only after a successful ReadCard, and is cleared
    ''' at the start of ReadCard, on ReadCard failures, and after each write attempt in WriteCard.
    ''' </summary>
    Private _IsCardValid As Boolean = False
    ''' <summary>
    ''' Character code 28. It separates the fields both in the string that is read and in the string
    ''' that is written.
    ''' </summary>
    Private Const Field_Separator As Char = ChrW(28)
    Private Disposed As Boolean = False
    ''' <summary>
    ''' When True, the timer reads the card after an insertion and raises LoginPollResult.
    ''' </summary>
    Private _LoginPollingEnabled As Boolean
    ''' <summary>
    ''' Created by the first StartPollTimer call and reused afterwards. Without a
    ''' SynchronizingObject, System.Timers raises Elapsed on a thread-pool thread.
    ''' </summary>
    Private _PollTimer As Timers.Timer
    ''' <summary>
    ''' Counts ticks and is reset to 0 on every fifth tick; nothing else reads it.
    ''' </summary>
    Private _TimerCount As Integer = 0
    ''' <summary>
    ''' Presence seen on the last tick. It starts False, so a card already in the reader when
    ''' polling begins is reported as an insertion on the first tick.
    ''' </summary>
    Private _CardPresent As Boolean = False
#End Region
#Region "Public Methods and Properties"
    Public ReadOnly Property LoginPollingEnabled() As Boolean
        Get
            Return _LoginPollingEnabled
        End Get
    End Property
    ''' <summary>
    ''' Does not touch the reader or start a timer. The caller brings the reader up through
    ''' InitializeReader or StartLoginPolling.
    ''' </summary>
    Public Sub New()
        'This sub intentionally left blank
    End Sub
    ''' <summary>
    ''' Starts presence polling and reader initialization at once but leaves login polling off.
    ''' Until StartLoginPolling is called, only CardInserted and CardRemoved fire. Passing Nothing
    ''' starts nothing.
    ''' </summary>
    Public Sub New(ByVal PollSyncObject As Object)
        StartPollTimer(PollSyncObject)
    End Sub
    ''' <summary>
    ''' Turns on card reading at insertion. If a timer already exists it is reused as is, so the
    ''' SynchronizingObject passed here is not applied. If no timer exists and SynchronizingObject
    ''' is Nothing, no timer starts but the flag is still set.
    ''' </summary>
    Public Sub StartLoginPolling(ByVal SynchronizingObject As Object)
        Debug.WriteLine("StartLoginPolling Called")
        If _PollTimer Is Nothing Then
            'There is no existing poll timer, so start the timer and re-read the reader
            StartPollTimer(SynchronizingObject)
        End If
        _LoginPollingEnabled = True
    End Sub
    ''' <summary>
    ''' Creates the timer and wires its handler only once, with a 1000 ms interval. On every call it
    ''' sets the synchronizing object, initializes the reader and starts the timer.
    ''' </summary>
    Private Sub StartPollTimer(ByVal PollSyncObject As Object)
        If PollSyncObject Is Nothing Then
            'No object given, abort
            Exit Sub
        End If
        If _PollTimer Is Nothing Then
            _PollTimer = New Timers.Timer(1000)
            AddHandler _PollTimer.Elapsed, AddressOf _PollTimer_Elapsed
        End If
        _PollTimer.SynchronizingObject = PollSyncObject
        ' The reader is initialized before the first tick because every tick calls CardPresent.
        ' The result is only logged, so polling runs even when initialization failed.
        Dim _InitializationResult As SmartCardError = InitializeReader()
        Debug.WriteLine("Initializing reader: " & _InitializationResult.ErrorMessage)
        _PollTimer.Start()
    End Sub
    ''' <summary>
    ''' Only clears the flag. The timer keeps running, and insert and remove events keep firing.
    ''' </summary>
    Public Sub StopLoginPolling()
        _LoginPollingEnabled = False
    End Sub
    ''' <summary>
    ''' Tick handler. It stops the timer while it works so a slow read cannot overlap the next tick,
    ''' and restarts the timer in Finally whatever happens.
    ''' </summary>
    Private Sub _PollTimer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs)
        Debug.WriteLine("Poll Timer Elapsed")
        ' A tick delivered after the timer was stopped, for example by Dispose, leaves without
        ' restarting it.
        If _PollTimer.Enabled = False Then
            Exit Sub
        End If
        Try
            _PollTimer.Stop()
            _TimerCount += 1
            Dim _CardPresentNow As Object = IsCardPresent()
            'See if card insert/removed event needs to be raised
            If _CardPresentNow <> _CardPresent Then
                ' The new state is recorded before any event is raised. If a handler throws, the
                ' next tick compares against the updated value and does not raise the same event
                ' again.
                _CardPresent = _CardPresentNow
                If _CardPresentNow = False Then
                    'Raise card removed event
                    Debug.WriteLine("Raising card removed event.")
                    RaiseEvent CardRemoved(Me, EventArgs.Empty)
                End If
                If _CardPresentNow = True Then
                    'Raise card inserted event
                    Debug.WriteLine("Raising card inserted event.")
                    RaiseEvent CardInserted(Me, EventArgs.Empty)
                    'If card inserted and login polling enabled, start read card
                    If _LoginPollingEnabled = True Then
                        ' The read runs at most twice. The second read happens only when the first
                        ' failure message is exactly "DLL Not Initialized", and follows one
                        ' InitializeReader call. Every other outcome sets _LoginSuccess, which
                        ' here only means the loop is finished, not that the read succeeded.
                        Dim _LoginSuccess As Boolean = False
                        Dim _AttemptedInit As Boolean = False 'Set this to true if we try to reinitialize once, if 
                        'first read fails with "DLL Not Initialized"
                        Do Until _LoginSuccess = True
                            ' ReadCard may also write to the card when its second purse is not yet
                            ' set up.
                            Dim _ReadResult As SmartCardError = ReadCard()
                            Debug.WriteLine(_ReadResult.ErrorMessage)
                            Dim _LoginEventArgs As New LoginPollResultEventArgs()
                            _LoginEventArgs.SmartCardResult = _ReadResult.ErrorCode
                            If _ReadResult.ErrorCode = SmartCardError.SmartCardErrorEnum.Success Then
                                ' These getters require _IsCardValid, which ReadCard leaves set
                                ' only on Success, so they are read only in this branch.
                                _LoginEventArgs.ResidentID = ResidentID
                                _LoginEventArgs.CurrentBalance = Balance
                                _LoginEventArgs.CSN = CSN
                                Debug.WriteLine("Raising Login Poll Event.  ResidentID: " & _LoginEventArgs.ResidentID & _
                                                " Balance: " & _LoginEventArgs.CurrentBalance & " CSN: " & _LoginEventArgs.CSN)
                                _LoginSuccess = True
                                RaiseEvent LoginPollResult(Me, _LoginEventArgs)
                            Else
                                Debug.WriteLine("Smart Card Read Error " & _ReadResult.ErrorCode & ": " & _ReadResult.ErrorMessage)
                                ' The text compared here is the library's GetError message that
                                ' ReadCard stored, so different wording would skip the retry.
                                ' Example: the first read fails with that text, _ReadResult is
                                ' replaced by the initialization result and the loop reads again.
                                ' If that read also fails, _AttemptedInit is True and the failure
                                ' event is raised.
                                If _ReadResult.ErrorMessage = "DLL Not Initialized" And _AttemptedInit = False Then
                                    _ReadResult = InitializeReader()
                                    _AttemptedInit = True
                                    Debug.WriteLine("Trying initialization: " & _ReadResult.ErrorMessage)
                                Else
                                    _LoginSuccess = True
                                    ' A failure event carries only SmartCardResult; its other
                                    ' properties stay empty or zero.
                                    RaiseEvent LoginPollResult(Me, _LoginEventArgs)
                                End If
                            End If
                        Loop
                    End If
                End If
            End If
            ' Keeps _TimerCount between 0 and 4.
            If _TimerCount Mod 5 = 0 Then
                'Do something every 5 cycles
                _TimerCount = 0
            End If
        Catch ex As Exception
            ' Exceptions from native calls or from event handlers are logged and swallowed, so one
            ' bad tick does not end polling.
            Debug.WriteLine("Poll timer error: " & ex.ToString)
        Finally
            _PollTimer.Start()
        End Try
    End Sub
    ''' <summary>
    ''' Brings the reader into a known state. It ends any earlier session, asks the library for the
    ''' reader port, initializes on that port, then turns off the library's dialogs, progress bars,
    ''' key confirmation, balance display and return button. A failing step stops the sequence with
    ''' its own code. The return values of the flag setters are not checked.
    ''' </summary>
    Public Function InitializeReader() As SmartCardError
        Dim _ReturnError As New SmartCardError
        Dim _ERR As Integer
        ' 260-character buffer the library writes the port name into.
        Dim _ReaderPort As New StringBuilder(260)
        ' The result of the first FinalizeCard is overwritten without a check, so a reader that
        ' was not initialized does not stop this sequence.
        Try
            'First, make sure reader is not initialized (in case of dll crash)
            _ERR = FinalizeCard()

            'Get the reader port
            _ERR = GetReaderPort(_ReaderPort)
            ' A non-OK result means no port was reported, which is mapped to NoCardReaderFound.
            If _ERR <> ERR_OK Then
                _ReturnError.ErrorCode = SmartCardError.SmartCardErrorEnum.NoCardReaderFound
                Exit Try
            End If

            'Init the Prime Dll
            _ERR = Initialize(_ReaderPort)
            If _ERR <> ERR_OK Then
                _ReturnError.ErrorCode = SmartCardError.SmartCardErrorEnum.FailedToInitializeReader
                Exit Try
            End If

            'Disable Messages
            SetAllowInsertCardDialog(0)
            SetAllowReadCardProgressBar(0)
            SetAllowRemoveCardDialog(0)
            SetAllowWriteCardProgressBar(0)
            SetAllowSystemKeyConfirmation(0)
            SetEnableBalanceDisplay(0)
            SetEnableReturnButton(0)
            ' Success is assigned only after every step has run. An exception from any native call
            ' becomes GenericError carrying the exception message.
            _ReturnError.ErrorCode = SmartCardError.SmartCardErrorEnum.Success
        Catch ex As Exception
            _ReturnError.ErrorCode = SmartCardError.SmartCardErrorEnum.GenericError
            _ReturnError.ErrorMessage = ex.Message
        End Try
        Return _ReturnError
    End Function
    ''' <summary>
    ''' Reads the card into _CardStringSplit, marks it valid, then requires a positive
    ''' InstallationID. If Purse2Type is not "2", it sets up the second purse with fixed values,
    ''' writes them through WriteCard, reads again and checks that Purse2Type is now "2". Returns
    ''' Success, HighValuePurseSetup, InvalidCardData or GenericError.
    ''' </summary>
    Public Function ReadCard() As SmartCardError
        Dim _ReturnError As New SmartCardError
        Try
            ' Cleared first so that a failed read leaves no stale fields reachable through the
            ' properties.
            _IsCardValid = False
            _CardString.Length = 0
            Dim _ERR As Integer = ReadCardString(_CardString)
            If _ERR = ERR_OK Then
                'set the read card datas into the right fields
                _CardStringSplit = SplitCard(_CardString.ToString)
                ' Set before the checks that follow because InstallationID and Purse2Type throw
                ' while the flag is False.
                _IsCardValid = True
                'Check to see if high value purse needs to be set up
                If InstallationID > 0 Then
                    'Check for valid HV installation
                    If Purse2Type <> "2" Then
                        'High value purse not set up... set it up
                        Purse2Type = "2"
                        ' These values make LastLoadID read as 0: its four fields become "0", "0",
                        ' "0" and "0", which join to "0000". Each setter needs _IsCardValid True,
                        ' which holds at this point.
                        P2CBRCounter = 0
                        P2CBRDay = "0"
                        P2CBRTry = 0
                        P2ExpirationYear = "2000"
                        P2ExpirationMonth = "0"
                        P2ExpirationDay = "0"
                        P2ISOCountryCode = "  0"
                        P2ISOCurrencyExp = "00"
                        P2MDBCountryCode = "0000"
                        P2MDBNumDecimals = "0"
                        P2MDBScaleFactor = "0"
                        P2PIN = 0
                        CBRDay = "0"
                        Purse2Status = 0
                        ' When WriteCard reaches a write, it clears _IsCardValid and _CardString,
                        ' so the card is read again below. WriteCard's own code is then replaced
                        ' by the outcome of the Purse2Type check.
                        _ReturnError = WriteCard()
                        'card read after write
                        _ERR = ReadCardString(_CardString)
                        ' The return code of this second read is not checked; only the Purse2Type
                        ' comparison below decides the result.
                        _CardStringSplit = SplitCard(_CardString.ToString)
                        _IsCardValid = True
                        'Make sure purse was set up correctly
                        If Purse2Type <> "2" Then
                            _ERR = 0
                            _IsCardValid = False
                            ' HighValuePurseSetup leaves _IsCardValid False, so the properties
                            ' throw until another successful ReadCard.
                            _ReturnError.ErrorCode = SmartCardError.SmartCardErrorEnum.HighValuePurseSetup
                        Else
                            _IsCardValid = True
                            _ReturnError.ErrorCode = SmartCardError.SmartCardErrorEnum.Success
                        End If
                    Else
                        'High value purse already set up
                        _IsCardValid = True
                        ' A card that already has Purse2Type "2" is returned without any write.
                        _ReturnError.ErrorCode = SmartCardError.SmartCardErrorEnum.Success
                    End If
                Else
                    'Invalid installation ID
                    _IsCardValid = False
                    ' An InstallationID of 0 or less gives InvalidCardData and leaves the fields
                    ' unreadable.
                    _ReturnError.ErrorCode = SmartCardError.SmartCardErrorEnum.InvalidCardData
                End If
            Else
                'Card error
                _ReturnError.ErrorCode = SmartCardError.SmartCardErrorEnum.GenericError
                ' For any non-OK read, the library's text for that code, up to 300 characters,
                ' becomes the message. The poll handler matches this text to decide whether to
                ' re-initialize.
                Dim _ErrorText As New System.Text.StringBuilder(300)
                GetError(_ERR, _ErrorText, Convert.ToUInt16(300))
                _ReturnError.ErrorMessage = _ErrorText.ToString
            End If
        Catch ex As Exception
            ' This also catches the conversion exception raised when a non-numeric InstallationID
            ' is compared with 0. The result is GenericError and an invalid card.
            _IsCardValid = False
            _ReturnError.ErrorCode = SmartCardError.SmartCardErrorEnum.GenericError
            _ReturnError.ErrorMessage = ex.Message
        End Try
        Return _ReturnError
    End Function

    ''' <summary>
    ''' Writes the in-memory fields back in two passes. It first re-reads the card and refuses to
    ''' write if CSN changed, or if the card's load ID equals LastLoadID while the card balance
    ''' differs from Balance. Pass one writes every field except the balance, which keeps the card's
    ''' current value. Only if pass one succeeds does pass two write the new Balance, so the new
    ''' load ID reaches the card before the balance changes.
    ''' </summary>
    Public Function WriteCard() As SmartCardError
        Dim _ReturnError As New SmartCardError
        Try
            ' Requires a prior successful ReadCard and refuses a positive balance on a card whose
            ' ResidentID is below 1. OrElse matters: with an invalid card, evaluating ResidentID
            ' would throw. Example: ResidentID 0 with Balance "500" gives InvalidCardData;
            ' ResidentID 0 with Balance "0" passes.
            If _IsCardValid = False OrElse (ResidentID < 1 And Balance > 0) Then
                'Invalid card data
                _ReturnError.ErrorCode = SmartCardError.SmartCardErrorEnum.InvalidCardData
                Exit Try
            Else
                ' Every write puts "2" in the Purse2Type field.
                Purse2Type = "2"
                'Read the same card data and compare the resident ID
                Dim _ERR As Integer
                Dim _newcard As New Text.StringBuilder(300)
                ' The fresh read goes into a separate buffer so that _CardStringSplit, which holds
                ' the pending changes, is not overwritten.
                _ERR = ReadCardString(_newcard)
                ' This array is indexed by number. Index 2 is CSN and 12 is Balance. Indices 31,
                ' 32, 30 and 26 are P2CBRDay, P2CBRTry, P2CBRCounter and P2PIN, the order in which
                ' LastLoadID joins them.
                Dim _newcardsplit() As String = SplitCard(_newcard.ToString)
                'Make sure correct card is read.
                If _newcardsplit(2).Trim <> CSN.Trim Then
                    'CSN may have been swapped mid-transaction
                    _ReturnError.ErrorCode = SmartCardError.SmartCardErrorEnum.CardSwapped
                    Exit Try
                End If
                Debug.WriteLine("LastLoadID Before Write: " & LastLoadID)
                Debug.WriteLine("CardStringSplit LoadID" & _CardStringSplit(31) & _CardStringSplit(32) & _CardStringSplit(30) & _CardStringSplit(26))
                ' The card's current load ID as digit text. Example: fields "00", "01", "2345" and
                ' "6789" give "000123456789".
                Dim OldLoadID As String = CStr(_newcardsplit(31)) & CStr(_newcardsplit(32)) & CStr(_newcardsplit(30)) & CStr(_newcardsplit(26))
                ' An all-empty join is replaced by "0" so that the comparison below has numeric
                ' text.
                If OldLoadID = "" Then
                    OldLoadID = "0"
                End If
                'If card has changed while loading
                If OldLoadID = Me.LastLoadID And _newcardsplit(12) <> Me.Balance Then
                    ' VB compares the text with the Long numerically, so "000123456789" equals
                    ' 123456789. Example: the card holds load ID 123456789 and balance "500",
                    ' while memory holds the same LastLoadID and Balance "700". This is refused;
                    ' assigning a new LastLoadID first lets the write through.
                    _ReturnError.ErrorCode = SmartCardError.SmartCardErrorEnum.InvalidLastLoadID
                    Exit Try
                End If

                Debug.WriteLine("Writing Load ID Before Balance: " & LastLoadID)
                Dim _buffer As New StringBuilder()
                ' First pass: all 38 fields in SmartCardStructure order, joined by the separator.
                ' Position 12 takes the balance just read from the card, so every change except
                ' the balance reaches the card.
                _buffer.Append(InstallationID & Field_Separator & CardType & Field_Separator & CSN & Field_Separator & CIB & Field_Separator & CardStatus & Field_Separator & LockStatus & Field_Separator & Language & Field_Separator & GroupCode & Field_Separator & ExpirationYear & Field_Separator & ExpirationMonth & Field_Separator & ExpirationDay & Field_Separator & PurseType1 & Field_Separator & _newcardsplit(12) & Field_Separator & PIN & Field_Separator & MDBCountryCode & Field_Separator & MDBScaleFactor & Field_Separator & MDBNumDecimals & Field_Separator & ISOCountryCode & Field_Separator & ISOCurrencyExp & Field_Separator & CBRCounter & Field_Separator & CBRDay & Field_Separator & CBRTry & Field_Separator & Purse1Status & Field_Separator & Purse2Type & Field_Separator & Purse2Balance & Field_Separator & Purse2Status & Field_Separator & P2PIN & Field_Separator & P2ExpirationYear & Field_Separator & P2ExpirationMonth & Field_Separator & P2ExpirationDay & Field_Separator & P2CBRCounter & Field_Separator & P2CBRDay & Field_Separator & P2CBRTry & Field_Separator & P2MDBCountryCode & Field_Separator & P2MDBScaleFactor & Field_Separator & P2MDBNumDecimals & Field_Separator & P2ISOCountryCode & Field_Separator & P2ISOCurrencyExp)
                _ERR = WriteCardString(_buffer)
                ' The new Balance is written only if the first pass succeeded. Otherwise no
                ' balance write is attempted, and the first pass's code is reported below.
                If _ERR = ERR_OK Then
                    Debug.WriteLine("Load ID Written.  Now Writing Balance: " & Balance)
                    _buffer = New StringBuilder()
                    ' Second pass: the same string, except that position 12 now carries the
                    ' in-memory Balance.
                    _buffer.Append(InstallationID & Field_Separator & CardType & Field_Separator & CSN & Field_Separator & CIB & Field_Separator & CardStatus & Field_Separator & LockStatus & Field_Separator & Language & Field_Separator & GroupCode & Field_Separator & ExpirationYear & Field_Separator & ExpirationMonth & Field_Separator & ExpirationDay & Field_Separator & PurseType1 & Field_Separator & Balance & Field_Separator & PIN & Field_Separator & MDBCountryCode & Field_Separator & MDBScaleFactor & Field_Separator & MDBNumDecimals & Field_Separator & ISOCountryCode & Field_Separator & ISOCurrencyExp & Field_Separator & CBRCounter & Field_Separator & CBRDay & Field_Separator & CBRTry & Field_Separator & Purse1Status & Field_Separator & Purse2Type & Field_Separator & Purse2Balance & Field_Separator & Purse2Status & Field_Separator & P2PIN & Field_Separator & P2ExpirationYear & Field_Separator & P2ExpirationMonth & Field_Separator & P2ExpirationDay & Field_Separator & P2CBRCounter & Field_Separator & P2CBRDay & Field_Separator & P2CBRTry & Field_Separator & P2MDBCountryCode & Field_Separator & P2MDBScaleFactor & Field_Separator & P2MDBNumDecimals & Field_Separator & P2ISOCountryCode & Field_Separator & P2ISOCurrencyExp)
                    _ERR = WriteCardString(_buffer)
                End If
                ' After any write attempt the cached fields and raw buffer are invalidated, so the
                ' properties throw until ReadCard runs again. This is why ReadCard re-reads after
                ' its own purse-setup write.
                _IsCardValid = False
                _CardString.Length = 0
                If _ERR = ERR_OK Then
                    _ReturnError.ErrorCode = SmartCardError.SmartCardErrorEnum.Success
                Else
                    _ReturnError.ErrorCode = SmartCardError.SmartCardErrorEnum.GenericError
                    Dim _ErrorText As New System.Text.StringBuilder(300)
                    ' _ERR holds the code of the last native call, so the text describes whichever
                    ' pass failed.
                    GetError(_ERR, _ErrorText, Convert.ToUInt16(300))
                    _ReturnError.ErrorMessage = _ErrorText.ToString
                End If
            End If
        Catch ex As Exception
            ' An exception leaves _IsCardValid as it was when the exception was thrown.
            _ReturnError.ErrorCode = SmartCardError.SmartCardErrorEnum.GenericError
            _ReturnError.ErrorMessage = ex.Message
        End Try
        Return _ReturnError
    End Function

    ''' <summary>
    ''' True only from a successful ReadCard until the next write attempt or failed read.
    ''' </summary>
    Public ReadOnly Property IsValid() As Boolean
        Get
            Return _IsCardValid
        End Get
    End Property

    ''' <summary>
    ''' Any non-OK code, and any exception from the native call such as a missing library, counts as
    ''' no card. The poll loop therefore treats unavailable hardware as an empty reader.
    ''' </summary>
    Public Function IsCardPresent() As Boolean
        Try
            Dim _Result = CardPresent()
            If _Result = ERR_OK Then
                'Card is present
                Return True
            Else
                'Card not present
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
#End Region

#Region "Private Methods and Properties"
    ''' <summary>
    ''' Splits on the field separator. Concatenating "" turns a Nothing argument into an empty
    ''' string before the split.
    ''' </summary>
    Private Function SplitCard(ByVal CardString As String) As String()
        Dim _StringToSplit As String
        _StringToSplit = CardString + ""
        Dim _ReturnString() As String
        _ReturnString = Split(_StringToSplit, Field_Separator)
        Return _ReturnString
    End Function
    ''' <summary>
    ''' Like the field properties that follow, it throws "Invalid Card Data" unless a successful
    ''' ReadCard has run and no write attempt has happened since. It then returns the raw text at
    ''' its SmartCardStructure position. Text is returned even for values that callers compare as
    ''' numbers.
    ''' </summary>
    Private ReadOnly Property InstallationID() As String
        Get
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            Return _CardStringSplit(SmartCardStructure.InstallationID)
        End Get
    End Property

    Private ReadOnly Property CardType() As String
        Get
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            Return _CardStringSplit(SmartCardStructure.CardType)
        End Get
    End Property

    ''' <summary>
    ''' Public so that callers and LoginPollResult can identify the card. WriteCard compares its
    ''' trimmed value with a fresh read to detect a card change.
    ''' </summary>
    Public ReadOnly Property CSN() As String
        Get
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            Return _CardStringSplit(SmartCardStructure.CSN)
        End Get
    End Property

    Private ReadOnly Property CIB() As String
        Get
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            Return _CardStringSplit(SmartCardStructure.CIB)
        End Get
    End Property

    Private ReadOnly Property CardStatus() As String
        Get
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            Return _CardStringSplit(SmartCardStructure.CardStatus)
        End Get
    End Property

    Private ReadOnly Property LockStatus() As String
        Get
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            Return _CardStringSplit(SmartCardStructure.LockStatus)
        End Get
    End Property

    Private ReadOnly Property Language() As String
        Get
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            Return _CardStringSplit(SmartCardStructure.Language)
        End Get
    End Property

    Private ReadOnly Property GroupCode() As String
        Get
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            Return _CardStringSplit(SmartCardStructure.GroupCode)
        End Get
    End Property

    Private ReadOnly Property ExpirationYear() As String
        Get
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            Return _CardStringSplit(SmartCardStructure.ExpirationYear)
        End Get
    End Property

    Private ReadOnly Property ExpirationMonth() As String
        Get
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            Return _CardStringSplit(SmartCardStructure.ExpirationMonth)
        End Get
    End Property

    Private ReadOnly Property ExpirationDay() As String
        Get
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            Return _CardStringSplit(SmartCardStructure.ExpirationDay)
        End Get
    End Property

    ''' <summary>
    ''' Reads the Purse1Type position; WriteCard writes it back unchanged.
    ''' </summary>
    Private ReadOnly Property PurseType1() As String
        Get
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            Return _CardStringSplit(SmartCardStructure.Purse1Type)
        End Get
    End Property

    ''' <summary>
    ''' Balance of the first purse, as text. Setting it changes only memory until WriteCard's second
    ''' pass.
    ''' </summary>
    Public Property Balance() As String
        Get
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            Return _CardStringSplit(SmartCardStructure.Balance)
        End Get
        Set(ByVal Value As String)
            ' Value is text but VB compares it numerically with 0, so "-5" is refused. A
            ' non-numeric value raises a conversion exception instead of this one.
            If _IsCardValid = False OrElse Value < 0 Then
                Throw New Exception("Invalid Card Data")
            End If
            _CardStringSplit(SmartCardStructure.Balance) = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds the last four digits of ResidentID. The ResidentID setter fills it and the getter pads
    ''' it to four digits.
    ''' </summary>
    Private Property PIN() As String
        Get
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            Return _CardStringSplit(SmartCardStructure.PIN)
        End Get
        Set(ByVal Value As String)
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            _CardStringSplit(SmartCardStructure.PIN) = Value
        End Set
    End Property

    Private ReadOnly Property MDBCountryCode() As String
        Get
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            Return _CardStringSplit(SmartCardStructure.MDBCountryCode)
        End Get
    End Property

    Private ReadOnly Property MDBScaleFactor() As String
        Get
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            Return _CardStringSplit(SmartCardStructure.MDBScaleFactor)
        End Get
    End Property

    Private ReadOnly Property MDBNumDecimals() As String
        Get
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            Return _CardStringSplit(SmartCardStructure.MDBNumDecimals)
        End Get
    End Property

    Private ReadOnly Property ISOCountryCode() As String
        Get
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            Return _CardStringSplit(SmartCardStructure.ISOCountryCode)
        End Get
    End Property

    Private ReadOnly Property ISOCurrencyExp() As String
        Get
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            Return _CardStringSplit(SmartCardStructure.ISOCurrencyExp)
        End Get
    End Property

    ''' <summary>
    ''' Holds digits 5 to 8 of ResidentID.
    ''' </summary>
    Private Property CBRCounter() As String
        Get
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            Return _CardStringSplit(SmartCardStructure.CBRCounter)
        End Get
        Set(ByVal Value As String)
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            _CardStringSplit(SmartCardStructure.CBRCounter) = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds digits 1 and 2 of ResidentID; the purse setup in ReadCard also assigns it "0".
    ''' </summary>
    Private Property CBRDay() As String
        Get
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            Return _CardStringSplit(SmartCardStructure.CBRDay)
        End Get
        Set(ByVal Value As String)
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            _CardStringSplit(SmartCardStructure.CBRDay) = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds digits 3 and 4 of ResidentID.
    ''' </summary>
    Private Property CBRTry() As String
        Get
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            Return _CardStringSplit(SmartCardStructure.CBRTry)
        End Get
        Set(ByVal Value As String)
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            _CardStringSplit(SmartCardStructure.CBRTry) = Value
        End Set
    End Property

    Private ReadOnly Property Purse1Status() As String
        Get
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            Return _CardStringSplit(SmartCardStructure.Purse1Status)
        End Get
    End Property

    ''' <summary>
    ''' The purse setup in ReadCard assigns it "2000"; otherwise the value read from the card is
    ''' passed through.
    ''' </summary>
    Private Property P2ExpirationYear() As String
        Get
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            Return _CardStringSplit(SmartCardStructure.P2ExpirationYear)
        End Get
        Set(ByVal Value As String)
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            _CardStringSplit(SmartCardStructure.P2ExpirationYear) = Value
        End Set
    End Property

    Private Property P2ExpirationMonth() As String
        Get
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            Return _CardStringSplit(SmartCardStructure.P2ExpirationMonth)
        End Get
        Set(ByVal Value As String)
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            _CardStringSplit(SmartCardStructure.P2ExpirationMonth) = Value
        End Set
    End Property

    Private Property P2ExpirationDay() As String
        Get
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            Return _CardStringSplit(SmartCardStructure.P2ExpirationDay)
        End Get
        Set(ByVal Value As String)
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            _CardStringSplit(SmartCardStructure.P2ExpirationDay) = Value
        End Set
    End Property

    Private Property P2MDBCountryCode() As String
        Get
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            Return _CardStringSplit(SmartCardStructure.P2MDBCountryCode)
        End Get
        Set(ByVal Value As String)
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            _CardStringSplit(SmartCardStructure.P2MDBCountryCode) = Value
        End Set
    End Property

    Private Property P2MDBScaleFactor() As String
        Get
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            Return _CardStringSplit(SmartCardStructure.P2MDBScaleFactor)
        End Get
        Set(ByVal Value As String)
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            _CardStringSplit(SmartCardStructure.P2MDBScaleFactor) = Value
        End Set
    End Property

    Private Property P2MDBNumDecimals() As String
        Get
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            Return _CardStringSplit(SmartCardStructure.P2MDBNumDecimals)
        End Get
        Set(ByVal Value As String)
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            _CardStringSplit(SmartCardStructure.P2MDBNumDecimals) = Value
        End Set
    End Property

    Private Property P2ISOCountryCode() As String
        Get
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            Return _CardStringSplit(SmartCardStructure.P2ISOCountryCode)
        End Get
        Set(ByVal Value As String)
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            _CardStringSplit(SmartCardStructure.P2ISOCountryCode) = Value
        End Set
    End Property

    Private Property P2ISOCurrencyExp() As String
        Get
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            Return _CardStringSplit(SmartCardStructure.P2ISOCurrencyExp)
        End Get
        Set(ByVal Value As String)
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            _CardStringSplit(SmartCardStructure.P2ISOCurrencyExp) = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds digits 9 to 12 of LastLoadID.
    ''' </summary>
    Private Property P2PIN() As String
        Get
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            Return _CardStringSplit(SmartCardStructure.P2PIN)
        End Get
        Set(ByVal Value As String)
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            _CardStringSplit(SmartCardStructure.P2PIN) = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds digits 5 to 8 of LastLoadID.
    ''' </summary>
    Private Property P2CBRCounter() As String
        Get
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            Return _CardStringSplit(SmartCardStructure.P2CBRCounter)
        End Get
        Set(ByVal Value As String)
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            _CardStringSplit(SmartCardStructure.P2CBRCounter) = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds digits 1 and 2 of LastLoadID.
    ''' </summary>
    Private Property P2CBRDay() As String
        Get
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            Return _CardStringSplit(SmartCardStructure.P2CBRDay)
        End Get
        Set(ByVal Value As String)
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            _CardStringSplit(SmartCardStructure.P2CBRDay) = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds digits 3 and 4 of LastLoadID.
    ''' </summary>
    Private Property P2CBRTry() As String
        Get
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            Return _CardStringSplit(SmartCardStructure.P2CBRTry)
        End Get
        Set(ByVal Value As String)
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            _CardStringSplit(SmartCardStructure.P2CBRTry) = Value
        End Set
    End Property

    ''' <summary>
    ''' ReadCard treats any value other than "2" as a purse that still needs setup, and WriteCard
    ''' assigns "2" before building each write.
    ''' </summary>
    Private Property Purse2Type() As String 'should always be set to 2 on High Value cards
        Get
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            Return _CardStringSplit(SmartCardStructure.Purse2Type)
        End Get
        Set(ByVal Value As String)
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            _CardStringSplit(SmartCardStructure.Purse2Type) = Value
        End Set
    End Property

    ''' <summary>
    ''' Ignores the card's own field and returns 0, converted to the text "0". Every WriteCard pass
    ''' therefore writes 0 into that position.
    ''' </summary>
    Private ReadOnly Property Purse2Balance() As String
        Get
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' A number stored as twelve decimal digits across four second-purse fields. Example: setting
    ''' 123456789 pads it to "000123456789", storing "00" in P2CBRDay, "01" in P2CBRTry, "2345" in
    ''' P2CBRCounter and "6789" in P2PIN. The getter joins them in the same order, and CLng returns
    ''' 123456789.
    ''' </summary>
    Public Property LastLoadID() As Long
        Get
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            Dim _LastLoadID As String = _CardStringSplit(SmartCardStructure.P2CBRDay) & _
                                        _CardStringSplit(SmartCardStructure.P2CBRTry) & _
                                        _CardStringSplit(SmartCardStructure.P2CBRCounter) & _
                                        _CardStringSplit(SmartCardStructure.P2PIN)
            ' CLng throws on an empty or non-numeric join. WriteCard calls this getter and would
            ' report such an exception as GenericError.
            Return CLng(_LastLoadID)
        End Get
        Set(ByVal value As Long)
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            If IsNumeric(value) = False Then
                Throw New Exception("Invalid LastLoadID")
            End If
            ' The 12-digit limit matches the four substrings below, which together need exactly 12
            ' characters.
            If value > 999999999999 Then
                Throw New Exception("LastLoadID Too Long")
            End If
            Dim _LastLoadIDString As String = value.ToString
            _LastLoadIDString = _LastLoadIDString.PadLeft(12, "0")
            _CardStringSplit(SmartCardStructure.P2CBRDay) = _LastLoadIDString.Substring(0, 2)
            _CardStringSplit(SmartCardStructure.P2CBRTry) = _LastLoadIDString.Substring(2, 2)
            _CardStringSplit(SmartCardStructure.P2CBRCounter) = _LastLoadIDString.Substring(4, 4)
            _CardStringSplit(SmartCardStructure.P2PIN) = _LastLoadIDString.Substring(8, 4)
        End Set
    End Property

    ''' <summary>
    ''' Uses the same 12-digit packing as LastLoadID, spread over CBRDay, CBRTry, CBRCounter and
    ''' PIN. Example: 4521 pads to "000000004521" and stores "00", "00", "0000" and "4521". The
    ''' getter pads PIN to four digits before joining, so a PIN field of "21" with zeros elsewhere
    ''' reads as 21.
    ''' </summary>
    Public Property ResidentID() As Long
        Get
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            Dim _ResidentIDString As String = _CardStringSplit(SmartCardStructure.CBRDay) & _
                                        _CardStringSplit(SmartCardStructure.CBRTry) & _
                                        _CardStringSplit(SmartCardStructure.CBRCounter) & _
                                        _CardStringSplit(SmartCardStructure.PIN).PadLeft(4, "0")
            Return CLng(_ResidentIDString)
        End Get
        Set(ByVal value As Long)
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            If value > 999999999999 Then
                Throw New Exception("ResidentID Too Long")
            End If
            'make sure recard balance is not being changed
            If Me.Balance > 0 Then
                ' With a positive balance, the ID can only be set to its current value. Example:
                ' with Balance "500" and current ID 4521, setting 4521 passes and setting 4522
                ' throws.
                If Not value = Me.ResidentID Then
                    Throw New Exception("Cannot Change ResidentID--Non-zero Card Balance")
                End If
            End If
            Dim _ResidentID As String = value.ToString
            _ResidentID = _ResidentID.PadLeft(12, "0")
            _CardStringSplit(SmartCardStructure.CBRDay) = _ResidentID.Substring(0, 2)
            _CardStringSplit(SmartCardStructure.CBRTry) = _ResidentID.Substring(2, 2)
            _CardStringSplit(SmartCardStructure.CBRCounter) = _ResidentID.Substring(4, 4)
            _CardStringSplit(SmartCardStructure.PIN) = _ResidentID.Substring(8, 4)
        End Set
    End Property

    ''' <summary>
    ''' The purse setup in ReadCard assigns it 0; WriteCard writes back whatever value is held here.
    ''' </summary>
    Private Property Purse2Status() As String
        Get
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            Return _CardStringSplit(SmartCardStructure.Purse2Status)
        End Get
        Set(ByVal Value As String)
            If _IsCardValid = False Then
                Throw New Exception("Invalid Card Data")
            End If
            _CardStringSplit(SmartCardStructure.Purse2Status) = Value
        End Set
    End Property


#End Region

#Region " IDisposable Support "

    ' Do not change or add Overridable to these methods.
    ' Put cleanup code in Dispose(ByVal disposing As Boolean).
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Runs the cleanup below, which stops polling and ends the reader session, then removes
        ' the object from finalization.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' When disposing is True, the timer is stopped so no later tick reads the card. FinalizeCard
    ''' ends the native session whatever the value of disposing.
    ''' </summary>
    Private Sub Dispose(ByVal disposing As Boolean)
        If Not Me.Disposed Then
            If disposing Then
                'Stop the poll timer (if it exists)
                If _PollTimer IsNot Nothing Then
                    _PollTimer.Stop()
                End If
            End If

            FinalizeCard()
        End If
    End Sub

#End Region
End Class
