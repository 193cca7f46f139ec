' Stand-in for the maker's transfer server (LockdownTransfer.svc), the WCF service 020 reaches
' through ServiceWrappers.GetLockdownTransfer at the LockdownTransferEndpoint option. The program
' binds it with WSHttpBinding, transport security and MTOM, so this answers SOAP 1.2 with
' WS-Addressing in MTOM (multipart/related) messages over https on 127.0.0.1, with a certificate
' made by stubs/DebitCardService/trust-certificate.sh. It answers the file transfer calls of
' WebServices (UpdateCustomerSite, ReceiveCustomerFileList, GetFileTransferFile,
' DeleteCustomerFile, UploadFileTranserFile, GetLastUpgradeDate) and the offsite backup's
' UploadLockdownBackup (and its failure notice), and Resident Web Export's UploadResidents and
' CloseResidentsNotInGUIDList, and keeps in memory what it is sent: each warehouse's folders for
' its customer sites (ToSite: what the warehouse sends a site; FromSite: what a site sends its
' warehouse), the backups the sites send off site, the residents each site uploads for the website
' (closed when a full export leaves them out), and the upgrade the maker publishes (the files it
' is given at its start), so each answer is computed from the calls before it. A site is known by
' its email code: the warehouse names a customer site by it (the customer's WebPack email code), a
' site sends its own files and residents under it, and a site that asks for what its warehouse
' sent it is answered for the email code that signs its call (the request names it by its LOFTS
' code). Credentials are not checked, but a file is taken only from a site
' the maker has registered for file transfer, and only a test's own call (Register) registers one:
' the program takes a completed file transfer as contact with the maker and skips its licence check
' for 30 days after it (008 sets the site's LastTransferDate, which modStartup reads), and no
' stand-in may pass that check.

Imports System.Text.RegularExpressions

Public Class LockdownTransferServer
    Inherits HttpsServer

    Private Shared ReadOnly Soap As XNamespace = "http://www.w3.org/2003/05/soap-envelope"
    Private Shared ReadOnly Wsa As XNamespace = "http://www.w3.org/2005/08/addressing"
    Private Shared ReadOnly Xop As XNamespace = "http://www.w3.org/2004/08/xop/include"
    Private Shared ReadOnly Xsi As XNamespace = "http://www.w3.org/2001/XMLSchema-instance"
    Private Shared ReadOnly Service As XNamespace = "http://tempuri.org/"
    Private Shared ReadOnly Types As XNamespace = "http://schemas.datacontract.org/2004/07/Services"
    Private Shared ReadOnly FileTypes As XNamespace = "http://schemas.datacontract.org/2004/07/Services.FileTransfer"
    Private Shared ReadOnly StreamTypes As XNamespace = "http://schemas.datacontract.org/2004/07/System.IO"
    Private Const ChunkSize As Integer = 63000

    ''' <summary>A file held in a folder, or a backup a site sends off site (Committed bytes so far).</summary>
    Public Class HeldFile
        Public Name As String
        Public Content As Byte() = {}
        Public Received As Date
        Public Type As String = ""
        Public Committed As Long
        Public Complete As Boolean
    End Class

    ''' <summary>A resident a site uploaded (the members of its ResidentData by name), closed when a full export leaves him out.</summary>
    Public Class HeldResident
        Public Data As New Dictionary(Of String, String)
        Public Closed As Boolean
    End Class

    ''' <summary>Folders by "WAREHOUSE|SITE|FOLDER" (upper case); the upgrade is the one folder "UPGRADE".</summary>
    Private ReadOnly _Folders As New Dictionary(Of String, List(Of HeldFile))
    ''' <summary>Uploads in progress, by their transfer GUID.</summary>
    Private ReadOnly _Uploads As New Dictionary(Of String, MemoryStream)
    ''' <summary>Backups by site email code: the files a site sends off site.</summary>
    Private ReadOnly _Backups As New Dictionary(Of String, List(Of HeldFile))
    ''' <summary>The residents a site uploads for the website: by its email code, then by the resident's GUID.</summary>
    Private ReadOnly _Residents As New Dictionary(Of String, Dictionary(Of String, HeldResident))
    ''' <summary>The email codes of the sites registered for file transfer.</summary>
    Private ReadOnly _Registered As New HashSet(Of String)
    Public ReadOnly Notifications As New List(Of String)

    ''' <summary>Port 0 takes a free port; CertificateFile is the server's PKCS#12 file (no password).</summary>
    Public Sub New(ByVal Port As Integer, ByVal CertificateFile As String)
        MyBase.New(Port, CertificateFile, "/LockdownTransfer.svc")
    End Sub

    ''' <summary>The upgrade the maker publishes to every site: these files, dated by the newest.</summary>
    Public Sub Publish(ByVal ParamArray Files() As String)
        SyncLock Me
            Dim Upgrade As List(Of HeldFile) = Folder("", "", "Upgrade")
            For Each f As String In Files
                Upgrade.RemoveAll(Function(h) h.Name = Path.GetFileName(f))
                Upgrade.Add(New HeldFile With {.Name = Path.GetFileName(f), .Content = File.ReadAllBytes(f), .Received = File.GetLastWriteTime(f)})
            Next
        End SyncLock
    End Sub

    ''' <summary>The files of the published upgrade.</summary>
    Public Function Upgrade() As HeldFile()
        SyncLock Me
            Return Folder("", "", "Upgrade").ToArray
        End SyncLock
    End Function

    ''' <summary>Registers sites (by their email codes) for file transfer: a test's own call only.</summary>
    Public Sub Register(ByVal ParamArray EmailCodes() As String)
        SyncLock Me
            _Registered.UnionWith(EmailCodes)
        End SyncLock
    End Sub

    ''' <summary>The backups a site (by its email code) has sent off site, complete or not.</summary>
    Public Function Backups(ByVal EmailCode As String) As HeldFile()
        SyncLock Me
            Return If(_Backups.ContainsKey(EmailCode), _Backups(EmailCode).ToArray, {})
        End SyncLock
    End Function

    ''' <summary>The residents a site (by its email code) has uploaded.</summary>
    Public Function Residents(ByVal EmailCode As String) As HeldResident()
        SyncLock Me
            Return SiteResidents(EmailCode).Values.ToArray
        End SyncLock
    End Function

    Private Function SiteResidents(ByVal EmailCode As String) As Dictionary(Of String, HeldResident)
        If Not _Residents.ContainsKey(EmailCode) Then _Residents(EmailCode) = New Dictionary(Of String, HeldResident)
        Return _Residents(EmailCode)
    End Function

    ''' <summary>The files held in a warehouse's folder (FromSite or ToSite) for a customer site.</summary>
    Public Function Files(ByVal WarehouseCode As String, ByVal SiteCode As String, ByVal DestFolder As String) As HeldFile()
        SyncLock Me
            Return Folder(WarehouseCode, SiteCode, DestFolder).ToArray
        End SyncLock
    End Function

    Private Function Folder(ByVal WarehouseCode As String, ByVal SiteCode As String, ByVal DestFolder As String) As List(Of HeldFile)
        Dim Key As String = If(DestFolder = "Upgrade", "UPGRADE", (WarehouseCode.Trim & "|" & SiteCode.Trim & "|" & DestFolder).ToUpperInvariant)
        If Not _Folders.ContainsKey(Key) Then _Folders(Key) = New List(Of HeldFile)
        Return _Folders(Key)
    End Function

    Protected Overrides Function Respond(ByVal Headers As String, ByVal Body As Byte(), ByRef ContentType As String, ByRef Status As String) As Byte()
        Return Mtom(Answer(Envelope(Headers, Body), Status), ContentType)
    End Function

    ''' <summary>
    ''' The request's envelope: the root part of its MTOM package, each xop:Include in it replaced by
    ''' the base64 text of the part it names (the binary parts a large stream travels in).
    ''' </summary>
    Private Shared Function Envelope(ByVal Headers As String, ByVal Body As Byte()) As XElement
        Dim Latin1 As Text.Encoding = Text.Encoding.GetEncoding(28591)
        Dim BodyText As String = Latin1.GetString(Body)
        ' Mono's client names the boundary in MIME headers at the body's start, not in the HTTP header.
        Dim Boundary As String = Regex.Match(Headers & BodyText.Substring(0, Math.Min(BodyText.Length, 1000)), "boundary=""?([^"";\r\n]+)", RegexOptions.IgnoreCase).Groups(1).Value
        If Boundary = "" Then Return XElement.Parse(Text.Encoding.UTF8.GetString(Body))
        Dim Parts As New Dictionary(Of String, Byte())
        Dim Root As Byte() = Nothing
        For Each Part As String In BodyText.Split({"--" & Boundary}, StringSplitOptions.None).Skip(1)
            Dim HeadEnd As Integer = Part.IndexOf(vbCrLf & vbCrLf)
            If HeadEnd < 0 Then Continue For
            Dim Content As String = Part.Substring(HeadEnd + 4)
            If Content.EndsWith(vbCrLf) Then Content = Content.Substring(0, Content.Length - 2)
            Dim ID As String = Regex.Match(Part.Substring(0, HeadEnd), "^Content-ID:\s*<?([^>\r\n]+)>?", RegexOptions.Multiline Or RegexOptions.IgnoreCase).Groups(1).Value
            If Root Is Nothing Then Root = Latin1.GetBytes(Content) Else Parts(ID) = Latin1.GetBytes(Content)
        Next
        Dim Result As XElement = XElement.Parse(Text.Encoding.UTF8.GetString(Root))
        For Each Include As XElement In Result.Descendants(Xop + "Include").ToList
            Dim ID As String = Uri.UnescapeDataString(CStr(Include.Attribute("href")).Substring(4))
            Include.ReplaceWith(New XText(Convert.ToBase64String(Parts(ID))))
        Next
        Return Result
    End Function

    ''' <summary>The answer envelope to a request; a fault sets Status.</summary>
    Private Function Answer(ByVal Request As XElement, ByRef Status As String) As XElement
        Dim MessageID As String = ""
        Dim Action As String
        Dim Body As Object
        Try
            Dim Header As XElement = Request.Element(Soap + "Header")
            If Header IsNot Nothing AndAlso Header.Element(Wsa + "MessageID") IsNot Nothing Then MessageID = Header.Element(Wsa + "MessageID").Value
            Dim Call1 As XElement = Request.Element(Soap + "Body").Elements.First
            Dim Name As String = Call1.Name.LocalName
            Dim Result As XElement
            SyncLock Me
                Result = New XElement(Service + (Name & "Result"), New XAttribute(XNamespace.Xmlns + "b", Types.NamespaceName),
                                      New XAttribute(XNamespace.Xmlns + "f", FileTypes.NamespaceName), New XAttribute(XNamespace.Xmlns + "i", Xsi.NamespaceName), Handle(Name, Call1))
            End SyncLock
            Action = "http://tempuri.org/ILockdownTransfer/" & Name & "Response"
            Body = New XElement(Service + (Name & "Response"), Result)
        Catch ex As Exception
            Status = "500 Internal Server Error"
            Action = "http://www.w3.org/2005/08/addressing/soap/fault"
            Body = New XElement(Soap + "Fault", New XElement(Soap + "Code", New XElement(Soap + "Value", "s:Receiver")),
                                New XElement(Soap + "Reason", New XElement(Soap + "Text", New XAttribute(XNamespace.Xml + "lang", "en"), ex.Message)))
        End Try
        Return New XElement(Soap + "Envelope", New XAttribute(XNamespace.Xmlns + "s", Soap.NamespaceName), New XAttribute(XNamespace.Xmlns + "a", Wsa.NamespaceName),
                            New XElement(Soap + "Header", New XElement(Wsa + "Action", New XAttribute(Soap + "mustUnderstand", "1"), Action),
                                         If(MessageID = "", Nothing, New XElement(Wsa + "RelatesTo", MessageID))),
                            New XElement(Soap + "Body", Body))
    End Function

    ''' <summary>A member of a request's data contract (or of the call itself), "" when absent.</summary>
    Private Shared Function Field(ByVal Parent As XElement, ByVal Name As String) As String
        Dim e As XElement = If(Parent Is Nothing, Nothing, Parent.Elements.FirstOrDefault(Function(x) x.Name.LocalName = Name))
        Return If(e Is Nothing, "", e.Value)
    End Function

    ''' <summary>The bytes of a serialized MemoryStream (its buffer from its origin to its length); none for nil.</summary>
    Private Shared Function StreamBytes(ByVal Stream As XElement) As Byte()
        If Stream Is Nothing OrElse Stream.Element(StreamTypes + "_buffer") Is Nothing Then Return {}
        Dim Buffer As Byte() = Convert.FromBase64String(Field(Stream, "_buffer"))
        Dim Origin As Integer = CInt(Field(Stream, "_origin"))
        Return Buffer.Skip(Origin).Take(CInt(Field(Stream, "_length")) - Origin).ToArray
    End Function

    ''' <summary>A MemoryStream as the client's data contract serializer reads it back.</summary>
    Private Shared Function StreamElement(ByVal Name As XName, ByVal Bytes As Byte()) As XElement
        Return New XElement(Name, New XAttribute(XNamespace.Xmlns + "c", StreamTypes.NamespaceName),
                            New XElement(StreamTypes + "_buffer", Convert.ToBase64String(Bytes)), New XElement(StreamTypes + "_capacity", Bytes.Length),
                            New XElement(StreamTypes + "_expandable", False), New XElement(StreamTypes + "_exposable", False), New XElement(StreamTypes + "_isOpen", True),
                            New XElement(StreamTypes + "_length", Bytes.Length), New XElement(StreamTypes + "_origin", 0), New XElement(StreamTypes + "_position", 0),
                            New XElement(StreamTypes + "_writable", False))
    End Function

    ''' <summary>The members of a file transfer answer (Acknowledge, Message, then the answer's own).</summary>
    Private Shared Function Acknowledge(ByVal Message As String, ByVal ParamArray More() As XElement) As XElement()
        Return {New XElement(FileTypes + "Acknowledge", If(Message = "", "Success", "Failure")), New XElement(FileTypes + "Message", Message)}.Concat(More).ToArray
    End Function

    ''' <summary>The members of the operation's result.</summary>
    Private Function Handle(ByVal Name As String, ByVal Call1 As XElement) As XElement()
        Dim EmailCode As String = Field(Call1, "emailCode")
        Dim Request As XElement = Call1.Elements.FirstOrDefault(Function(x) x.Name.LocalName.EndsWith("Request"))
        Dim Warehouse As String = Field(Request, "WarehouseCode")
        Dim Site As String = Field(Request, "SiteCode")
        Dim DestFolder As String = Field(Request, "DestFolder")
        ' What a warehouse sent a site is asked for by the site itself, which signs its call.
        If DestFolder = "ToSite" AndAlso Name <> "UploadFileTranserFile" Then Site = EmailCode
        ' The download request names it FileName, the upload and delete requests Filename.
        Dim FileName As String = Field(Request, "FileName") & Field(Request, "Filename")
        Select Case Name
            Case "UpdateCustomerSite"
                Return Acknowledge(If(Warehouse.Trim = "" OrElse Site.Trim = "", "A warehouse code and a site code are required.", ""))
            Case "ReceiveCustomerFileList"
                Return Acknowledge("", New XElement(FileTypes + "CustomerFileList", Folder(Warehouse, Site, DestFolder).Select(
                                                        Function(f) New XElement(FileTypes + "CustFileTransferObject", New XElement(FileTypes + "FileName", f.Name)))))
            Case "GetLastUpgradeDate"
                Dim Upgrade As List(Of HeldFile) = Folder("", "", "Upgrade")
                Return Acknowledge("", New XElement(FileTypes + "LastUpgradeDateTime", XmlConvert.ToString(If(Upgrade.Count = 0, Date.MinValue, Upgrade.Max(Function(f) f.Received)), XmlDateTimeSerializationMode.Unspecified)))
            Case "DeleteCustomerFile"
                Return Acknowledge(If(Folder(Warehouse, Site, DestFolder).RemoveAll(Function(f) f.Name.Equals(FileName, StringComparison.OrdinalIgnoreCase)) = 0, "File not found: " & FileName, ""))
            Case "GetFileTransferFile"
                Dim f As HeldFile = Folder(Warehouse, Site, DestFolder).FirstOrDefault(Function(h) h.Name.Equals(FileName, StringComparison.OrdinalIgnoreCase))
                Dim Offset As Integer = CInt(Field(Call1, "offset"))
                Return {StreamElement(Types + "Content", If(f Is Nothing, {}, f.Content.Skip(Offset).Take(ChunkSize).ToArray)), New XElement(Types + "FileName", FileName),
                        New XElement(Types + "Message", If(f Is Nothing, "File not found: " & FileName, "")), New XElement(Types + "Success", f IsNot Nothing)}
            Case "UploadFileTranserFile"
                If Not _Registered.Contains(EmailCode) Then Return Authenticated("The site " & EmailCode & " is not registered for file transfer.")
                Return Authenticated(Upload(Field(Call1, "transferGuid"), CInt(Field(Call1, "offset")), StreamBytes(Call1.Element(Service + "mStream")), Folder(Warehouse, Site, DestFolder), FileName))
            Case "UploadLockdownBackup"
                Return Backup(EmailCode, Call1)
            Case "UploadResidents"
                ' Each resident is held (in place of an earlier upload of his GUID) and open.
                For Each Resident As XElement In Call1.Element(Service + "residents").Elements
                    Dim Held As New HeldResident With {.Data = Resident.Elements.ToDictionary(Function(x) x.Name.LocalName, Function(x) x.Value)}
                    SiteResidents(EmailCode)(Field(Resident, "GUID").ToLowerInvariant) = Held
                Next
                Return Authenticated("")
            Case "CloseResidentsNotInGUIDList"
                Dim Active As New HashSet(Of String)(Call1.Element(Service + "activeResidentGUIDs").Elements.Select(Function(g) g.Value.ToLowerInvariant))
                For Each Held As KeyValuePair(Of String, HeldResident) In SiteResidents(EmailCode)
                    If Not Active.Contains(Held.Key) Then Held.Value.Closed = True
                Next
                Return Authenticated("")
            Case "CreateAdminNotificationFromLockdown"
                Notifications.Add(EmailCode & ": " & Field(Call1, "notification"))
                Return Authenticated("")
            Case Else
                Throw New NotSupportedException(Name & " is not served by the transfer server stand-in.")
        End Select
    End Function

    Private Shared Function Authenticated(ByVal Message As String) As XElement()
        Return {New XElement(Types + "Message", Message), New XElement(Types + "Success", Message = "")}
    End Function

    ''' <summary>
    ''' One chunk of an upload at its offset; the empty chunk that ends it files the whole in the
    ''' folder (in place of a file of that name). The error message, or "".
    ''' </summary>
    Private Function Upload(ByVal TransferGuid As String, ByVal Offset As Integer, ByVal Chunk As Byte(), ByVal Target As List(Of HeldFile), ByVal FileName As String) As String
        If FileName.Trim = "" Then Return "A file name is required."
        If Not _Uploads.ContainsKey(TransferGuid) Then _Uploads(TransferGuid) = New MemoryStream
        Dim Received As MemoryStream = _Uploads(TransferGuid)
        ' The client steps its offset by whole chunks, so the empty chunk's may lie past the end.
        If Chunk.Length > 0 AndAlso Offset <> Received.Length Then Return "Chunk at " & Offset & " does not follow the " & Received.Length & " bytes received."
        Received.Write(Chunk, 0, Chunk.Length)
        If Chunk.Length = 0 Then
            Target.RemoveAll(Function(f) f.Name.Equals(FileName, StringComparison.OrdinalIgnoreCase))
            Target.Add(New HeldFile With {.Name = FileName, .Content = Received.ToArray, .Received = Now})
            _Uploads.Remove(TransferGuid)
        End If
        Return ""
    End Function

    ''' <summary>
    ''' A step of a backup a site sends off site in chunks: the check for what is held already, the
    ''' chunks (each checked against its MD5, placed after what is committed), the commit of each
    ''' window of chunks and the end of the file.
    ''' </summary>
    Private Function Backup(ByVal EmailCode As String, ByVal Call1 As XElement) As XElement()
        If Not _Backups.ContainsKey(EmailCode) Then _Backups(EmailCode) = New List(Of HeldFile)
        Dim Name As String = Field(Call1, "filename")
        Dim b As HeldFile = _Backups(EmailCode).FirstOrDefault(Function(h) h.Name = Name)
        Dim Chunk As Byte() = StreamBytes(Call1.Element(Service + "mStream"))
        Dim Offset As Long = CLng(Field(Call1, "offset"))
        Dim Message As String = ""
        Select Case Field(Call1, "backupStep")
            Case "CheckExistingUpload"
                ' An upload taken up again goes on from what was committed.
                If b IsNot Nothing Then b.Content = b.Content.Take(CInt(b.Committed)).ToArray
            Case "StartUpload", "Uploading"
                If b Is Nothing OrElse Field(Call1, "backupStep") = "StartUpload" Then
                    _Backups(EmailCode).Remove(b)
                    b = New HeldFile With {.Name = Name, .Type = Field(Call1, "type"), .Received = Now}
                    _Backups(EmailCode).Add(b)
                End If
                Dim Hash As String = String.Concat(System.Security.Cryptography.MD5.Create().ComputeHash(Chunk).Select(Function(x) x.ToString("x2")))
                If Hash <> Field(Call1, "streamHash") Then
                    Message = "MD5 Check Failed"
                ElseIf b.Committed + Offset <> b.Content.Length Then
                    Message = "Chunk at " & Offset & " does not follow the " & b.Content.Length - b.Committed & " bytes received since the last commit."
                Else
                    b.Content = b.Content.Concat(Chunk).ToArray
                End If
            Case "CommitPartial", "EndOfFile"
                If b Is Nothing OrElse Offset <> b.Content.Length Then
                    Message = "The backup holds " & If(b Is Nothing, 0, b.Content.Length) & " bytes, not " & Offset & "."
                Else
                    b.Committed = Offset
                    b.Complete = Field(Call1, "backupStep") = "EndOfFile"
                End If
            Case Else
                Message = "Unknown backup step."
        End Select
        Return {New XElement(Types + "ErrorMessage", Message), New XElement(Types + "Offset", If(b Is Nothing, 0, b.Committed)), New XElement(Types + "Success", Message = "")}
    End Function

End Class
