' Sends commands to a server over a local TCP connection and turns its semicolon-separated replies
' into typed values. ConnectToServer opens the socket and registers a per-instance GUID client
' code. SiteCode must also be set, because its setter builds the prefix every request starts with.
' Each public request method formats a payload and calls SendRequest, which writes it, polls for
' the matching reply, retries on silence and returns the reply split into fields. Callers pick
' fields by the result enums' ordinals, and serialized payloads go through DeserializeBase64.
#Region "Imports"

Imports System.Net
Imports System.Net.Sockets
Imports System.IO
Imports System.Text
Imports System.Collections
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Threading
#End Region

Public Class PhoneSystemRequestor : Implements IDisposable

#Region "Private Data"
    ''' <summary>
    ''' Created with the instance and closed by Dispose; it is never replaced, so a disposed
    ''' requestor cannot connect again.
    ''' </summary>
    Private _Server As New TcpClient
    ''' <summary>
    ''' Set only by ConnectToServer. SendRequest uses the stream, writer and reader without a null
    ''' check, so ConnectToServer must run before any request method.
    ''' </summary>
    Private _ServerStream As NetworkStream
    Private _ServerWriter As BinaryWriter
    Private _ServerReader As BinaryReader
    Private Disposed As Boolean = False
#End Region

    ''' <summary>
    ''' Field separator for requests and replies. A semicolon inside a resident ID, password or
    ''' other value would split it into extra fields and shift every ordinal after it.
    ''' </summary>
    Private Const SplitChar As String = ";"

    Private Const ServerAck As String = "ACK"
    ''' <summary>
    ''' Compared with field 0 of each reply; an exact match makes SendRequest throw
    ''' NotConnectedException.
    ''' </summary>
    Private Const NotConnectedResponse As String = "NOTCONNECTED"
    ''' <summary>
    ''' Compared case-insensitively with field 3 of a reply; a match makes SendRequest throw a plain
    ''' Exception.
    ''' </summary>
    Private Const ResultError As String = "ERROR"


#Region "Ordinals and Constants"

    ' These are the zero based numbers for the items
    ' in a server's response. i.e. GETTODAYSACCESS;1234;3417;GETTODAYSACCESS;1124;1344
    ' Item 0 is the token GETTODAYSACCESS, item 1 is the destination "1234"
    ' item 2 is the sender "3417", item 3 is "GETTODAYSACCESS" and so on.

    Private Enum CommandPrefix ' These must be factored into all replies
        Token
        Destination             ' Client who requested
        Source                  ' Server who responded
        Command
    End Enum

    ''' <summary>
    ''' Each result enum repeats the four prefix members, so its payload members take ordinals from
    ''' 4 up; here StartTime is 4 and EndTime 5. Reordering or removing a member shifts every index
    ''' after it.
    ''' </summary>
    Private Enum GetTodaysAccessResult
        Token
        Destination
        Source
        Command
        StartTime
        EndTime
    End Enum

    Private Enum VerifyResidentResult
        Token
        Destination
        Source
        Command
        VerifyResult
    End Enum

    Private Enum CreatePasswordResult
        Token
        Destination
        Source
        Command
        Success
        NewPassword
    End Enum

    Private Enum LoginRequestResult
        Token
        Destination
        Source
        Command
        Result
    End Enum

    Private Enum GetSpendableBalanceResult
        Token
        Destination
        Source
        Command
        Balance
    End Enum
    Private Enum GetActualBalanceResult
        Token
        Destination
        Source
        Command
        Balance
    End Enum
    Private Enum GetResidentGuidResult
        Token
        Destination
        Source
        Command
        guid
    End Enum
    Private Enum ChargeResidentCardResult
        Token
        Destination
        Source
        Command
        Result
    End Enum

    ''' <summary>
    ''' Five payload fields, ordinals 4 to 8, which OrderItem copies back in order.
    ''' </summary>
    Private Enum OrderItemResult
        Token
        Destination
        Source
        Command
        RestrictedQty
        ProductDescription
        Response
        OrderTotal
        SpendableBalance
    End Enum

    Private Enum PhoneTimeOrderResult
        Token
        Destination
        Source
        Command
        Result
    End Enum

    Private Enum DeleteItemResult
        Token
        Destination
        Source
        Command
        Success
    End Enum

    Private Enum GetOrderExistsResult
        Token
        Destination
        Source
        Command
        OrderExists
    End Enum

    Private Enum GetRegistrySettingResult
        Token
        Destination
        Source
        Command
        Value
    End Enum

    ''' <summary>
    ''' Serialized members here and below hold "length:base64" text that is passed to
    ''' DeserializeBase64.
    ''' </summary>
    Private Enum GetCurrentOrderResult
        Token
        Destination
        Source
        Command
        OrderTotal
        SerializedOrder ' trimmed dataset
    End Enum

    Private Enum GetMenuResult
        Token
        Destination
        Source
        Command
        SerializedMenu
    End Enum

    Private Enum GetTransactionsResult
        Token
        Destination
        Source
        Command
        LastTransID
        SerializedTransactions
    End Enum

    Private Enum GetDebtResult
        Token
        Destination
        Source
        Command
        SerializedDebt
    End Enum

    Private Enum GetVersionResult
        Token
        Destination
        Source
        Command
        Version
    End Enum

    Private Enum LogCallResult
        Token
        Destination
        Source
        Command
        Success
    End Enum

#End Region

#Region "Member Variables"

    ''' <summary>
    ''' A new GUID for each instance, sent in the INFO registration and as the third field of every
    ''' request.
    ''' </summary>
    Private _ClientCode As String = System.Guid.NewGuid.ToString
    Private _SiteCode As String
    ''' <summary>
    ''' Built by the SiteCode setter and empty until SiteCode is assigned.
    ''' </summary>
    Private _RequestPrefix As String

    Private _cfg As CTI32Engine.ConfigData    ' system configuration
    ''' <summary>
    ''' Passed to LogEntry when SendRequest retries a request.
    ''' </summary>
    Private _LineData As CTI32Engine.ChannelData ' Holds information for this particular line
#End Region


    Public Sub New()
        ' Here to get the client code loaded
    End Sub

#Region "Properties"
    Public Property SiteCode() As String
        Get
            Return _SiteCode
        End Get

        Set(ByVal value As String)
            _SiteCode = value
            ' Example: site code 12 gives "REQUEST;12;<client code>;", and SendRequest appends the
            ' command, a separator and the payload.
            _RequestPrefix = "REQUEST;" & _SiteCode & ";" & _ClientCode & ";"
        End Set
    End Property


    Public Property Config() As CTI32Engine.ConfigData
        Get
            Return _cfg
        End Get
        Set(ByVal Value As CTI32Engine.ConfigData)
            _cfg = Value
        End Set
    End Property

    Public Property LineData() As CTI32Engine.ChannelData
        Get
            Return _LineData
        End Get
        Set(ByVal Value As CTI32Engine.ChannelData)
            _LineData = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Connects to port 80 on the loopback address and sends "INFO;" plus the client code as the
    ''' first message, before any request is written.
    ''' </summary>
    Public Sub ConnectToServer()
        ' connect to the server (Listener service of server)
        _Server.Connect(IPAddress.Parse("127.0.0.1"), 80)

        ' obtain stream reference for the connection
        _ServerStream = _Server.GetStream
        ' Both wrap the same socket stream. BinaryWriter.Write(String) sends a length-prefixed
        ' string, and BinaryReader.ReadString reads one such string, so each message is read
        ' whole.
        _ServerWriter = New BinaryWriter(_ServerStream)
        _ServerReader = New BinaryReader(_ServerStream)

        ' Register this client with the server
        _ServerWriter.Write("INFO;" & _ClientCode)
    End Sub

    Public Sub DisconnectFromServer()
        ' Only closes the connection. A closed TcpClient cannot connect again, so a new requestor
        ' is needed to reach the server afterwards.
        Me.Dispose()
    End Sub


#Region "Request/Response Methods"
    ''' <summary>
    ''' Returns False only for NotConnectedException, raised when the server answers NOTCONNECTED or
    ''' is silent through every retry. An ERROR reply raises a plain Exception, which propagates.
    ''' </summary>
    Public Function IsFacilityConnected() As Boolean
        Dim temp As String()
        Dim result As String
        Try
            temp = SendRequest("GETTODAYSACCESS", "")
            Return True
        Catch ex As NotConnectedException
            Return False
        End Try
    End Function


    ' Grabs start and end times for current access.
    ' Calling this precludes knowing what time it is.
    ' Client must do it's own checks to see if the line 
    ' is still connected for incoming or elapsed time.
    Public Sub GetTodaysAccess(ByRef StartTime As DateTime, ByRef EndTime As DateTime)
        Dim Temp As String()
        Temp = SendRequest("GETTODAYSACCESS", "")

        ' Fields 4 and 5 become DateTime by Visual Basic's implicit string conversion, so their
        ' text must parse in the current culture or an InvalidCastException is thrown.
        StartTime = Temp(GetTodaysAccessResult.StartTime)
        EndTime = Temp(GetTodaysAccessResult.EndTime)
    End Sub

    Public Enum SetQuantityResponseType
        NotLimited = 0
        LowBalance
        SpendingLimit
        PrivilegeLimit
        RestrictionLimit
        BadItem
        OutOfStock
        AccountClosed
    End Enum

    Public Enum VerifyResidentTypes
        DoesNotExist = 0
        Exists
        NeedsPassword
        AccountClosed
    End Enum


    Public Function VerifyResident(ByVal ResidentID As String) As VerifyResidentTypes
        Dim Temp As String()
        Temp = SendRequest("VERIFYRESIDENT", ResidentID)

        ' The numeric text in field 4 is converted implicitly to the enum; for example, "2" gives
        ' NeedsPassword.
        Return Temp(VerifyResidentResult.VerifyResult)

    End Function

    ' This sends a request to the server to create (reset) a password.
    ' This causes a message to be sent to the IM service for the site,
    ' which causes a new password to be generated, stored in the database
    ' and forwarded to the resident via email or written KOP message.
    ' The return value (Created) is TRUE if the password was successfully
    ' created. This is not the same as successfully delivered to the user.
    ' The return value is the newly created password to display in the
    ' event that the information cannot be forwarded to the user.
    Public Function CreatePassword(ByVal ResidentID As String, ByRef Password As String) As Boolean
        Dim Temp As String()
        ' Payload is ResidentID;Password.
        Temp = SendRequest("CREATEPASSWORD", ResidentID & ";" & Password)

        ' Password is overwritten with field 5 even when field 4 reports failure.
        Password = CType(Temp(CreatePasswordResult.NewPassword), String)
        ' CType from String to Boolean accepts "True" or "False" in any case, and numeric text
        ' where nonzero means True.
        Return CType(Temp(CreatePasswordResult.Success), Boolean)

    End Function

    ' This sends a request to the server to start
    ' a session. When the session expires due to
    ' disconnect, logout, timeout, or higher authority
    ' preemption in the events of deposits/pickups,
    ' then anything accrued during the session may 
    ' need to be frozen in case it needs to be flushed
    ' back to the LMS in the CTI layer.
    Public Function LoginRequest(ByVal ResidentID As String, ByVal Password As String) As Boolean
        Dim Temp As String()
        Temp = SendRequest("LOGINREQUEST", ResidentID & ";" & Password)

        Return CType(Temp(LoginRequestResult.Result), Boolean)

    End Function


    Public Function GetSpendableBalance(ByVal ResidentID As String) As Integer
        Dim Temp As String()
        Temp = SendRequest("GETSPENDABLEBALANCE", ResidentID)

        ' Field 4 is converted implicitly to Integer; non-numeric text throws
        ' InvalidCastException.
        Return Temp(GetSpendableBalanceResult.Balance)

    End Function

    Public Function GetActualBalance(ByVal ResidentID As String) As Integer
        Dim temp As String()
        temp = SendRequest("GETACTUALBALANCE", ResidentID)
        Return CType(temp(GetActualBalanceResult.Balance), Integer)
    End Function


    Public Function GetResidentGUID(ByVal ResidentID As String) As Guid
        Dim temp As String()
        Dim guid As Guid

        temp = SendRequest("GETRESIDENTGUID", ResidentID)
        ' The Guid constructor throws FormatException if field 4 is not GUID text.
        guid = New Guid(CType(temp(GetResidentGuidResult.guid), String))

        Return guid
    End Function

    ' Note that whatever you debit from the residents spendable balance
    ' is returned in the form of the actual balance change.
    Public Function ChargeResidentCard(ByVal ResidentID As String, ByVal PaymentTicket As Guid, ByVal ammount As Integer) As Integer
        Dim Temp As String()
        Temp = SendRequest("CHARGERESIDENTCARD", ResidentID)

        Return Temp(ChargeResidentCardResult.Result)

    End Function

    Public Sub OrderItem(ByVal ResidentID As String, ByVal ProductCode As String, ByRef Qty As Integer, ByRef ProductDescription As String, ByRef Response As SetQuantityResponseType, ByRef OrderTotal As Integer, ByRef SpendableBalance As Integer)
        Dim Temp() As String
        Dim Data As New StringBuilder

        ' Payload is ResidentID;ProductCode;Qty, for example "1234;A17;3".
        Data.Append(ResidentID)
        Data.Append(SplitChar)

        Data.Append(ProductCode)
        Data.Append(SplitChar)

        Data.Append(Qty)

        Temp = SendRequest("ORDERITEM", Data.ToString)

        ' Qty is replaced by the quantity the server allowed, which may be lower than requested.
        ' Response carries the reason as a SetQuantityResponseType number.
        Qty = Temp(OrderItemResult.RestrictedQty)
        ProductDescription = Temp(OrderItemResult.ProductDescription)
        Response = Temp(OrderItemResult.Response)
        OrderTotal = Temp(OrderItemResult.OrderTotal)
        SpendableBalance = Temp(OrderItemResult.SpendableBalance)
    End Sub

    Public Sub OrderPhoneTime(ByVal ResidentID As String, ByRef Ammount As Integer, ByRef success As String, ByVal LineData As CTI32Engine.ChannelData)
        ' Starts as "False" and changes only to "True" or "NSF". Any other Result text, or any
        ' exception, leaves it "False".
        success = "False"
        Dim Data As New StringBuilder
        Data.Append(ResidentID)
        Data.Append(SplitChar)
        Data.Append(Ammount)
        Try
            Dim Temp() As String
            Temp = SendRequest("ORDERPHONETIME", Data.ToString)

            If Temp(PhoneTimeOrderResult.Result) = "True" Then
                success = "True"
            ElseIf Temp(PhoneTimeOrderResult.Result) = "NSF" Then
                success = "NSF"
            End If
        Catch ex As Exception
            ' Every exception, including NotConnectedException, is logged against the LineData
            ' argument and swallowed, so callers see only the success string.
            LogEntry(ex.ToString, LineData)
        End Try
    End Sub

    Public Function DeleteItem(ByVal ResidentID As String, ByVal ProductCode As String) As Boolean
        Dim Temp As String()
        Temp = SendRequest("DELETEITEM", ResidentID & SplitChar & ProductCode)

        Return CType(Temp(DeleteItemResult.Success), Boolean)

    End Function

    Public Function GetOrderExists(ByVal ResidentID As String) As Boolean
        Dim Temp As String()
        Temp = SendRequest("GETORDEREXISTS", ResidentID)

        Return CType(Temp(GetOrderExistsResult.OrderExists), Boolean)
    End Function

    Public Function GetRegistrySetting(ByVal Key As String) As String
        Dim Temp As String()
        Temp = SendRequest("GETREGISTRYSETTING", Key)

        Return Temp(GetRegistrySettingResult.Value)

    End Function

    Public Function GetCurrentOrder(ByVal ResidentID As String, ByRef OrderTotal As Integer) As DataSet
        Dim Temp As String()
        Temp = SendRequest("GETCURRENTORDER", ResidentID)

        ' OrderTotal is assigned before deserialization, so the caller already has it even if
        ' DeserializeBase64 throws.
        OrderTotal = Temp(GetCurrentOrderResult.OrderTotal)
        Return CType(DeserializeBase64(Temp(GetCurrentOrderResult.SerializedOrder)), DataSet)

    End Function

    Public Function GetMenu(ByVal ResidentID As String) As DataSet
        Dim Temp As String()
        Temp = SendRequest("GETMENU", ResidentID)
        Return CType(DeserializeBase64(Temp(GetMenuResult.SerializedMenu)), DataSet)
    End Function

    Public Function GetTransactions(ByVal ResidentID As String, ByRef LastTransaction As Integer) As ArrayList
        Dim response() As String
        ' Sends the caller's LastTransaction and replaces it with field 4 of the reply, so the
        ' updated value can be passed on the next call.
        response = SendRequest("GETTRANSACTIONS", ResidentID & SplitChar & LastTransaction)
        LastTransaction = response(GetTransactionsResult.LastTransID)
        Return CType(DeserializeBase64(response(GetTransactionsResult.SerializedTransactions)), ArrayList)
    End Function

    Public Function GetDebt(ByVal ResidentID As String) As ArrayList
        Dim Temp As String()
        Temp = SendRequest("GETDEBT", ResidentID)
        Return CType(DeserializeBase64(Temp(GetDebtResult.SerializedDebt)), ArrayList)
    End Function

    Public Function GetVersion() As String
        Dim response() As String
        ' "0" fills the payload slot. The version comes back serialized and is cast to String.
        response = SendRequest("GETVERSION", "0")
        Return CType(DeserializeBase64(response(GetVersionResult.Version)), String)
    End Function

    Public Sub LogCall(ByVal CallStart As DateTime, ByVal CallEnd As DateTime)
        ' CStr formats each DateTime in the current culture. SendRequest still waits for the
        ' LOGCALL reply, but its fields are not read.
        SendRequest("LOGCALL", CStr(CallStart) & SplitChar & CStr(CallEnd))
    End Sub
#End Region

    ''' <summary>
    ''' Expects "length:base64", for example "120:" followed by base64 text. The number before the
    ''' first colon is a byte count, the rest is decoded, and only the first 120 decoded bytes are
    ''' handed to BinaryFormatter. With no colon, IndexOf gives -1 and Substring throws. A count
    ''' larger than the decoded bytes makes the MemoryStream constructor throw.
    ''' </summary>
    Private Shared Function DeserializeBase64(ByVal sSerialized As String) As Object
        Dim baSerialized() As Byte

        Dim pos As Integer = sSerialized.IndexOf(":")
        Dim LengthSerialized As Integer = Convert.ToInt32(sSerialized.Substring(0, pos))

        baSerialized = Convert.FromBase64String(sSerialized.Substring(pos + 1))

        ' create a memory stream for the byte array
        Dim sReader As New MemoryStream(baSerialized, 0, LengthSerialized)
        Dim myFormatter As New BinaryFormatter
        Return myFormatter.Deserialize(sReader)
    End Function

    ''' <summary>
    ''' Writes the request once, then polls every 100 ms. A reply whose field 3 names a different
    ''' command is skipped, and polling continues. A reply naming this command, or one with three
    ''' fields or fewer, ends the loop and is returned. After 50 empty polls, about five seconds,
    ''' the request is sent again; the loop allows five sends in all, about 25 seconds, before
    ''' NotConnectedException is thrown.
    ''' </summary>
    Private Function SendRequest(ByVal Command As String, ByVal Request As String) As String()
        Dim TimeOutCounter As Integer
        Dim Response As String()

        Const retries As Integer = 5
        Const TimeoutLimit As Integer = 50
        Dim needsToSend As Boolean = True
        Dim NotConnected As Boolean = False
        Dim SendTry As Integer

        Do
            If needsToSend Then
                _ServerWriter.Write(_RequestPrefix & Command & SplitChar & Request)
                needsToSend = False
            End If

            Thread.Sleep(100)

            If _ServerStream.DataAvailable Then
                NotConnected = False
                Dim ReadThis As String = _ServerReader.ReadString
                Response = ReadThis.Split(CChar(SplitChar))

                ' A NOTCONNECTED token ends the request at once, with no retry.
                If Response(CommandPrefix.Token) = NotConnectedResponse Then
                    Throw New NotConnectedException("Server reported Lockdown was not connected with site code " & _SiteCode)
                ElseIf Response.Length > CommandPrefix.Command AndAlso String.Compare(Response(CommandPrefix.Command), ResultError, True) = 0 Then
                    Dim Temp As String

                    Temp = "The remote service encountered an error."
                    ' When a fifth field is present and is the last, it is appended with no
                    ' separator, for example "The remote service encountered an error.Bad ID".
                    If Response.Length = CommandPrefix.Command + 2 Then
                        Temp &= Response(CommandPrefix.Command + 1)
                    End If
                    Throw New System.Exception(Temp)
                End If
            Else
                TimeOutCounter += 1
                NotConnected = True
            End If


            ' TimeOutCounter counts only empty polls and is reset here. Response is cleared so
            ' that, once SendTry reaches 5, the loop condition fails and the check below throws.
            If TimeOutCounter = TimeoutLimit Then
                needsToSend = True
                SendTry += 1
                TimeOutCounter = 0
                Response = Nothing

                LogEntry("Did not receive a response to the request from Site " & _SiteCode & " Retrying...", _LineData)
            End If
        Loop While (NotConnected And SendTry < retries) _
        OrElse (Not Response Is Nothing _
        AndAlso Not Response.Length <= CommandPrefix.Command AndAlso Not String.Compare(Response(CommandPrefix.Command), Command, True) = 0)

        ' So, since things can hang up, we have to bail with an exception if it gets here
        If Response Is Nothing OrElse Response.Length = 0 Then
            Throw New NotConnectedException("The server did not respond to the request: " & _SiteCode)
        End If
        Return Response
    End Function

    ''' <summary>
    ''' Thrown by SendRequest when the server reports NOTCONNECTED or never answers, and turned into
    ''' False by IsFacilityConnected. The protected constructor lets the exception be rebuilt from
    ''' serialized data.
    ''' </summary>
    <Serializable()> _
    Public Class NotConnectedException : Inherits Exception
        Public Sub New()
        End Sub

        Public Sub New(ByVal Message As String)
            MyBase.New(Message)
        End Sub

        Public Sub New(ByVal Message As String, ByVal InnerException As Exception)
            MyBase.New(Message, InnerException)
        End Sub

        Protected Sub New(ByVal Info As SerializationInfo, ByVal Context As StreamingContext)
            MyBase.New(Info, Context)
        End Sub
    End Class

#Region "IDisposable"
    ''' <summary>
    ''' Closes the writer, reader, stream and client in that order, each only if it exists. With
    ''' disposing False, nothing is closed.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        If Disposed = False Then
            If disposing Then
                If _ServerWriter IsNot Nothing Then
                    _ServerWriter.Close()
                End If
                If _ServerReader IsNot Nothing Then
                    _ServerReader.Close()
                End If
                If _ServerStream IsNot Nothing Then
                    _ServerStream.Close()
                End If
                If _Server IsNot Nothing Then
                    _Server.Close()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Called by DisconnectFromServer. SuppressFinalize tells the runtime not to run a finalizer
    ''' for this object.
    ''' </summary>
    Overloads Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
