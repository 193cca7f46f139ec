''' <summary>
''' Declares a disposable smart-card reader contract: initialise the reader, read or write the card,
''' and expose its CSN, validity, balance, last load ID and resident ID. Login polling starts with a
''' synchronizing object and stops explicitly. It sits beside events for a login-poll result
''' carrying a resident ID and balance, card insertion and card removal. Nested enums carry modes,
''' login outcomes, load-card fields and statuses and removal reasons. Reader operations report
''' through ISmartCardErrorsInterface objects holding a code and a message.
''' </summary>
Public Interface ISmartCard
    Inherits IDisposable

    ''' <summary>
    ''' Explicit values 0 to 3 fix each mode's number, so reordering members leaves stored or
    ''' compared values unchanged.
    ''' </summary>
    Enum SmartCardModeEnum
        Assign = 0
        Release = 1
        Inquiry = 2
        FoundCard = 3

    End Enum
    Delegate Sub cardremovedEventHandler(ByVal sender As Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' Polling used to find inserted cards while at the login screen. 
    ''' </summary>
    ''' <remarks></remarks>
    ReadOnly Property LoginPollingEnabled() As Boolean

    Sub StartLoginPolling(ByVal SynchronizingObject As Object)

    Sub StopLoginPolling()

    Enum SmartCardLoginResults
        Valid
        CardMisMatch
        CardNotFound
    End Enum

    Interface ILoginPollResultEventArgs

        Property ResidentID() As String

        ''' <summary>
        ''' Integer here, while the card's Balance property is a String.
        ''' </summary>
        Property CurrentBalance() As Integer

    End Interface

    Event LoginPollResult(ByVal sender As Object, ByVal e As ILoginPollResultEventArgs)

    Event CardInserted(ByVal sender As Object, ByVal e As EventArgs)

    Event cardremoved As cardremovedEventHandler

    ''' <summary>
    ''' Initialize the CardReader (if necessary)
    ''' </summary>
    ''' <remarks></remarks>
    Function InitializeReader() As ISmartCardErrorsInterface

    Function ReadCard() As ISmartCardErrorsInterface

    Function WriteCard() As ISmartCardErrorsInterface

    ReadOnly Property CSN() As String

    ReadOnly Property IsValid() As Boolean

    Function IsCardPresent() As Boolean

    Property Balance() As String

    Property LastLoadID() As String

    ''' <summary>
    ''' Long here, but a String in the login-poll event arguments.
    ''' </summary>
    Property ResidentID() As Long

    Enum LoadCardEnum
        Token
        Destination
        Source
        Command
        ResidentID
        CardID
        Amount
        GUID
    End Enum

    Enum LoadCardStatusEnum
        Unknown
        Success
        Failure
        NoFund
        NoResidents
        CardMisMatch
        NotAllowed
        NSF
        FundInvalid
        GuidMisMatch
    End Enum

    Enum RemoveSmartCardType

        Release
        Damaged
        Lost
        Stolen

    End Enum

End Interface

Public Interface ISmartCardErrorsInterface

    Enum SmartCardErrorEnum

        Success
        'Read and write to smartCard
        NoCardReaderFound
        FailedToInitializeReader
        GenericError
        CharityPurseSetup

        'Used for conversion
        InvalidCardData
        CardSwapped

        'New for LoadID implementation
        InvalidLastLoadID

    End Enum

    Property ErrorMessage As String
    Property ErrorCode As SmartCardErrorEnum

End Interface
