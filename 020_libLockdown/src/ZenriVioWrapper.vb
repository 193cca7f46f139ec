' Brings the libLockdown.ZenriVio namespace into scope so its type names can be used here without
' qualification.
Imports libLockdown.ZenriVio


''' <summary>
''' Each operation comes in two forms. The original form sends no stored credentials. The "2"
''' form adds ExternalSiteID and appends the Creds answer components.
''' </summary>
Public Class ZenriVioWrapper
    Inherits WSTokenManager
    Implements IZenriVio

    ''' <summary>
    ''' The single proxy that every operation in this class forwards to. Only the constructor
    ''' assigns it, and each member uses it without a Nothing check, so a Nothing client fails on
    ''' the first call rather than at construction.
    ''' </summary>
    Private _WS As ZenriVioProxy

    ''' <summary>
    ''' Reads and writes the proxy's own Timeout. A change therefore affects every later call on
    ''' this client, including calls made through other holders of it.
    ''' </summary>
    Public Property Timeout As Integer Implements IZenriVio.Timeout
        Get
            Return _WS.Timeout
        End Get
        Set(value As Integer)
            ' The value is passed straight to the proxy, with no range check or unit conversion in
            ' this class.
            _WS.Timeout = value
        End Set
    End Property

    ''' <summary>
    ''' Timeout is not set here, so the client keeps whatever Timeout it had when it was handed in.
    ''' </summary>
    Public Sub New(Client As ZenriVioProxy, LockdownTransferAccessToken As String, EmailSiteCode As Integer)
        ' VB requires the base constructor call to come first. The access token and site code go
        ' only to the base class, and the Creds that the "2" forms read is not declared in this
        ' class.
        MyBase.New(LockdownTransferAccessToken, EmailSiteCode)
        ' The caller keeps its own reference to Client, so changes made through either reference
        ' are seen by both.
        _WS = Client
    End Sub

    ''' <summary>
    ''' Original form. Only the caller's token, username and password authenticate it.
    ''' </summary>
    Public Function CreateInmate(Token As String, Endpoint As String, Username As String, Password As String, InmateID As String, FirstName As String, MiddleName As String, LastName As String, Pin As String, Location As String) As dralaDexGenericResponse Implements libLockdown.IZenriVio.CreateInmate
        Return _WS.CreateInmate(Token, Endpoint, Username, Password, InmateID, FirstName, MiddleName, LastName, Pin, Location)
    End Function

    ''' <summary>
    ''' ExternalSiteID is passed before the Creds components.
    ''' </summary>
    Public Function CreateInmate2(Token As String, Endpoint As String, Username As String, Password As String, InmateID As String, FirstName As String, MiddleName As String, LastName As String, Pin As String, Location As String, ExternalSiteID As String) As dralaDexGenericResponse Implements libLockdown.IZenriVio.CreateInmate2
        ' GetServiceAnswerComponents is called again on every request and is not cached here. The
        ' answer components are always the last argument, so the proxy signature must keep them
        ' after ExternalSiteID.
        Return _WS.CreateInmate2(Token, Endpoint, Username, Password, InmateID, FirstName, MiddleName, LastName, Pin, Location, ExternalSiteID, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function

    Public Function UpdateInmate(Token As String, Endpoint As String, Username As String, Password As String, InmateID As String, IsActive As Boolean, FirstName As String, MiddleName As String, LastName As String, Pin As String, Location As String) As dralaDexGenericResponse Implements libLockdown.IZenriVio.UpdateInmate
        ' IsActive sits between InmateID and FirstName. The arguments are positional, and several
        ' of them are strings, so swapping two names would still compile but would send the wrong
        ' fields.
        Return _WS.UpdateInmate(Token, Endpoint, Username, Password, InmateID, IsActive, FirstName, MiddleName, LastName, Pin, Location)
    End Function

    Public Function UpdateInmate2(Token As String, Endpoint As String, Username As String, Password As String, InmateID As String, IsActive As Boolean, FirstName As String, MiddleName As String, LastName As String, Pin As String, Location As String, ExternalSiteID As String) As dralaDexGenericResponse Implements libLockdown.IZenriVio.UpdateInmate2
        ' This follows the same order as UpdateInmate, then adds ExternalSiteID and the Creds
        ' components at the end.
        Return _WS.UpdateInmate2(Token, Endpoint, Username, Password, InmateID, IsActive, FirstName, MiddleName, LastName, Pin, Location, ExternalSiteID, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function

    Public Function GetInmateInfo(Token As String, Endpoint As String, Username As String, Password As String, InmateID As String) As dralaDexInmateInfoResponse Implements libLockdown.IZenriVio.GetInmateInfo
        ' The proxy's typed response is returned as is. Any error reported inside it reaches the
        ' caller unchanged, because this class does no inspection or retry.
        Return _WS.GetInmateInfo(Token, Endpoint, Username, Password, InmateID)
    End Function

    Public Function GetInmateInfo2(Token As String, Endpoint As String, Username As String, Password As String, InmateID As String, ExternalSiteID As String) As dralaDexInmateInfoResponse Implements libLockdown.IZenriVio.GetInmateInfo2
        ' Only ExternalSiteID and the Creds components differ from GetInmateInfo. The inmate
        ' lookup key is still InmateID.
        Return _WS.GetInmateInfo2(Token, Endpoint, Username, Password, InmateID, ExternalSiteID, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function

    Public Function GetInmateStatus(Token As String, Endpoint As String, Username As String, Password As String, InmateID As String) As dralaDexInmateStatusResponse Implements libLockdown.IZenriVio.GetInmateStatus
        ' This is a read-only counterpart to SetInmateStatus and returns a status-specific
        ' response type, not the generic one.
        Return _WS.GetInmateStatus(Token, Endpoint, Username, Password, InmateID)
    End Function

    Public Function GetInmateStatus2(Token As String, Endpoint As String, Username As String, Password As String, InmateID As String, ExternalSiteID As String) As dralaDexInmateStatusResponse Implements libLockdown.IZenriVio.GetInmateStatus2
        ' The layout is the same as GetInmateInfo2: the caller's arguments, then ExternalSiteID,
        ' then the stored Creds components.
        Return _WS.GetInmateStatus2(Token, Endpoint, Username, Password, InmateID, ExternalSiteID, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function

    ''' <summary>
    ''' StatusType is sent as the proxy's StatusTypeEnum value, with no mapping in between.
    ''' </summary>
    Public Function SetInmateStatus(Token As String, Endpoint As String, Username As String, Password As String, InmateID As String, StatusType As StatusTypeEnum) As dralaDexGenericResponse Implements libLockdown.IZenriVio.SetInmateStatus
        Return _WS.SetInmateStatus(Token, Endpoint, Username, Password, InmateID, StatusType)
    End Function

    Public Function SetInmateStatus2(Token As String, Endpoint As String, Username As String, Password As String, InmateID As String, StatusType As StatusTypeEnum, ExternalSiteID As String) As dralaDexGenericResponse Implements libLockdown.IZenriVio.SetInmateStatus2
        ' StatusType keeps its position before ExternalSiteID, matching SetInmateStatus, so both
        ' forms share one argument order up to the added parameters.
        Return _WS.SetInmateStatus2(Token, Endpoint, Username, Password, InmateID, StatusType, ExternalSiteID, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function

    Public Function GetInmateBalance(Token As String, Endpoint As String, Username As String, Password As String, InmateID As String) As dralaDexInmateBalanceResponse Implements libLockdown.IZenriVio.GetInmateBalance
        ' The balance comes back in the proxy's own response type. This class does not parse or
        ' convert it.
        Return _WS.GetInmateBalance(Token, Endpoint, Username, Password, InmateID)
    End Function

    Public Function GetInmateBalance2(Token As String, Endpoint As String, Username As String, Password As String, InmateID As String, ExternalSiteID As String) As dralaDexInmateBalanceResponse Implements libLockdown.IZenriVio.GetInmateBalance2
        ' Each balance lookup in this form builds the answer components from Creds at call time.
        Return _WS.GetInmateBalance2(Token, Endpoint, Username, Password, InmateID, ExternalSiteID, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function

    ''' <summary>
    ''' Amount is a string and is not formatted here. The caller must send it in the form the
    ''' service accepts.
    ''' </summary>
    Public Function AddDebitTime(Token As String, Endpoint As String, Username As String, Password As String, InmateID As String, Amount As String, TransactionID As Integer) As dralaDexDebitDepositResponse Implements libLockdown.IZenriVio.AddDebitTime
        ' TransactionID is an Integer passed through unchanged. Any uniqueness or duplicate
        ' handling happens outside this class.
        Return _WS.AddDebitTime(Token, Endpoint, Username, Password, InmateID, Amount, TransactionID)
    End Function

    ''' <summary>
    ''' Same as AddDebitTime, plus ExternalSiteID and the stored Creds.
    ''' </summary>
    Public Function AddDebitTime2(Token As String, Endpoint As String, Username As String, Password As String, InmateID As String, Amount As String, TransactionID As Integer, ExternalSiteID As String) As dralaDexDebitDepositResponse Implements libLockdown.IZenriVio.AddDebitTime2
        ' Amount and TransactionID keep the same positions as in AddDebitTime, with ExternalSiteID
        ' and the components appended after them.
        Return _WS.AddDebitTime2(Token, Endpoint, Username, Password, InmateID, Amount, TransactionID, ExternalSiteID, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function

    ''' <summary>
    ''' The refund carries only the transaction ID, with no amount.
    ''' </summary>
    Public Function RefundInmate(Token As String, Endpoint As String, Username As String, Password As String, InmateID As String, TransactionID As Integer) As dralaDexCashoutResponse Implements libLockdown.IZenriVio.RefundInmate
        ' The response is a cashout type, unlike the debit-deposit type returned by AddDebitTime.
        Return _WS.RefundInmate(Token, Endpoint, Username, Password, InmateID, TransactionID)
    End Function

    ''' <summary>
    ''' Same as RefundInmate, plus ExternalSiteID and the stored Creds.
    ''' </summary>
    Public Function RefundInmate2(Token As String, Endpoint As String, Username As String, Password As String, InmateID As String, TransactionID As Integer, ExternalSiteID As String) As dralaDexCashoutResponse Implements libLockdown.IZenriVio.RefundInmate2
        ' This is the last operation pair in the class. Like every "2" form here, it appends the
        ' Creds components after ExternalSiteID.
        Return _WS.RefundInmate2(Token, Endpoint, Username, Password, InmateID, TransactionID, ExternalSiteID, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function

End Class
