' Stand-in for the maker's visitation log web service (VisitationLogService.asmx), which the program
' reaches through the proxy 020_libLockdown/src/VisitationLogService and its VisitationLogEndpoint
' option. It answers, over SOAP 1.1 on http://127.0.0.1:PORT/VisitationLogService.asmx, only the
' calls the visitor screens make on the add-visitor and log-visit path, and keeps the visitors and
' visits it is sent in memory. Each record is kept as the elements the proxy sent, with an ID given
' here; the wrapped request's namespace is answered in kind.

Public Class VisitationLogServer
    Implements IDisposable

    Private Const SoapNs As String = "http://schemas.xmlsoap.org/soap/envelope/"

    Private ReadOnly _Listener As New Net.HttpListener
    Private ReadOnly _Visitors As New List(Of XElement)
    Private ReadOnly _Visits As New List(Of XElement)
    Private _NextVisitorID As Integer = 1
    Private _NextVisitID As Integer = 1
    Public ReadOnly Url As String

    ''' <summary>Port 0 takes a free port.</summary>
    Public Sub New(ByVal Port As Integer)
        If Port = 0 Then
            Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
            l.Start()
            Port = CType(l.LocalEndpoint, Net.IPEndPoint).Port
            l.Stop()
        End If
        _Listener.Prefixes.Add("http://127.0.0.1:" & Port & "/")
        _Listener.Start()
        Url = "http://127.0.0.1:" & Port & "/VisitationLogService.asmx"
        Dim t As New Threading.Thread(AddressOf Listen)
        t.IsBackground = True
        t.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _Listener.Close()
    End Sub

    Private Sub Listen()
        While _Listener.IsListening
            Dim Context As Net.HttpListenerContext
            Try
                Context = _Listener.GetContext()
            Catch ex As Exception
                Exit Sub
            End Try
            Dim Answer As XElement
            Dim Status As Integer = 200
            Try
                Dim Request As XDocument
                Using r As New StreamReader(Context.Request.InputStream)
                    Request = XDocument.Parse(r.ReadToEnd)
                End Using
                Dim Call1 As XElement = Request.Root.Elements.First(Function(e) e.Name.LocalName = "Body").Elements.First
                SyncLock Me
                    Answer = New XElement(Call1.Name.Namespace + (Call1.Name.LocalName & "Response"), Handle(Call1))
                End SyncLock
            Catch ex As Exception
                Status = 500
                Answer = New XElement(XName.Get("Fault", SoapNs), New XElement("faultcode", "soap:Server"), New XElement("faultstring", ex.Message))
            End Try
            Dim Envelope As New XElement(XName.Get("Envelope", SoapNs), New XAttribute(XNamespace.Xmlns + "soap", SoapNs), New XElement(XName.Get("Body", SoapNs), Answer))
            Dim Bytes As Byte() = New Text.UTF8Encoding(False).GetBytes("<?xml version=""1.0"" encoding=""utf-8""?>" & Envelope.ToString(SaveOptions.DisableFormatting))
            Context.Response.StatusCode = Status
            Context.Response.ContentType = "text/xml; charset=utf-8"
            Context.Response.ContentLength64 = Bytes.Length
            Context.Response.OutputStream.Write(Bytes, 0, Bytes.Length)
            Context.Response.Close()
        End While
    End Sub

    Private Shared Function Arg(ByVal Call1 As XElement, ByVal Name As String) As XElement
        Return Call1.Elements.First(Function(e) e.Name.LocalName = Name)
    End Function

    Private Shared Function Field(ByVal Record As XElement, ByVal Name As String) As String
        Dim e As XElement = Record.Elements.FirstOrDefault(Function(x) x.Name.LocalName = Name)
        Return If(e Is Nothing, "", e.Value)
    End Function

    Private Shared Sub SetField(ByVal Record As XElement, ByVal Name As String, ByVal Value As Object)
        Dim e As XElement = Record.Elements.FirstOrDefault(Function(x) x.Name.LocalName = Name)
        If e Is Nothing Then
            Record.Add(New XElement(Record.Elements.First.Name.Namespace + Name, Value))
        Else
            e.Value = Value.ToString
        End If
    End Sub

    Private Shared Function DateOf(ByVal Value As String) As Date
        Return XmlConvert.ToDateTime(Value, XmlDateTimeSerializationMode.Local)
    End Function

    ''' <summary>The result element of the call: a save response or the records found.</summary>
    Private Function Handle(ByVal Call1 As XElement) As XElement
        Dim Name As String = Call1.Name.LocalName
        Dim Result As XName = Call1.Name.Namespace + (Name & "Result")
        Select Case Name
            Case "CreateVisitor"
                Dim v As XElement = Record(Arg(Call1, "rVisitor"), "RemoteVisitor")
                If _Visitors.Any(Function(x) Field(x, "DLNumber") = Field(v, "DLNumber") AndAlso Field(x, "DLState") = Field(v, "DLState")) Then Return Saved(Result, v, "DuplicateRecord", "")
                SetField(v, "VisitorID", _NextVisitorID)
                _NextVisitorID += 1
                _Visitors.Add(v)
                Return Saved(Result, v, "Success", "")
            Case "UpdateVisitor"
                Dim v As XElement = Record(Arg(Call1, "rVisitor"), "RemoteVisitor")
                Dim i As Integer = _Visitors.FindIndex(Function(x) Field(x, "VisitorID") = Field(v, "VisitorID"))
                If i < 0 Then Return Saved(Result, v, "UnknownError", "No such visitor.")
                _Visitors(i) = v
                Return Saved(Result, v, "Success", "")
            Case "GetVisitorsFromDLNumber"
                Dim DL As String = Arg(Call1, "DLNumber").Value
                Return List(Result, _Visitors.Where(Function(x) Field(x, "DLNumber") = DL))
            Case "GetVisitorsFromName"
                Dim LastName As String = Arg(Call1, "LastName").Value
                Return List(Result, _Visitors.Where(Function(x) String.Equals(Field(x, "LastName"), LastName, StringComparison.OrdinalIgnoreCase)))
            Case "CreateVisit"
                Dim v As XElement = Record(Arg(Call1, "rVisit"), "RemoteVisits")
                If Not _Visitors.Any(Function(x) Field(x, "VisitorID") = Field(v, "VisitorID")) Then Return Saved(Result, v, "UnknownError", "No such visitor.")
                SetField(v, "VisitID", _NextVisitID)
                _NextVisitID += 1
                _Visits.Add(v)
                Return Saved(Result, v, "Success", "")
            Case "GetVisitsFromVisitorByDate", "GetVisitsByVisitorAndUserFromFacilityByDate"
                Dim VisitorID As String = Field(Call1.Elements.First(Function(e) e.Name.LocalName = "rVisitor" OrElse e.Name.LocalName = "Visitor"), "VisitorID")
                Dim UserID As String = Field(Call1, "UserID")
                Dim StartDate As Date = DateOf(Arg(Call1, "StartDate").Value)
                Dim EndDate As Date = DateOf(Arg(Call1, "EndDate").Value)
                Return List(Result, _Visits.Where(Function(x) Field(x, "VisitorID") = VisitorID AndAlso (UserID = "" OrElse Field(x, "UserID") = UserID) _
                    AndAlso DateOf(Field(x, "DateTimeVisited")) >= StartDate AndAlso DateOf(Field(x, "DateTimeVisited")) <= EndDate))
            Case Else
                Throw New NotSupportedException(Name & " is not served by the visitation log stand-in.")
        End Select
    End Function

    ''' <summary>A copy of the record sent, named as a list item of its type.</summary>
    Private Shared Function Record(ByVal Sent As XElement, ByVal TypeName As String) As XElement
        Return New XElement(Sent.Elements.First.Name.Namespace + TypeName, Sent.Elements)
    End Function

    Private Shared Function Saved(ByVal Result As XName, ByVal Rec As XElement, ByVal Code As String, ByVal Message As String) As XElement
        Dim Ns As XNamespace = Rec.Elements.First.Name.Namespace
        Return New XElement(Result, New XElement(Ns + "ResultCode", Code), New XElement(Ns + "Message", Message))
    End Function

    Private Shared Function List(ByVal Result As XName, ByVal Found As IEnumerable(Of XElement)) As XElement
        Return New XElement(Result, Found.Select(Function(x) New XElement(Result.Namespace + x.Name.LocalName, x.Elements)))
    End Function

End Class
