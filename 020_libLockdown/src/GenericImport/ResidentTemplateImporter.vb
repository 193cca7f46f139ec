' Builds a ResidentImport from an XML template read from a stream. Parse loads the document,
' requires exactly one RecordSource under the ResidentImport root, reads the optional Options node
' and several optional action groups, then the required Fields node, and hands every collected
' piece to the ResidentImport constructor along with the global database setting.
' ParseRecordSource chooses a file, database, web-service, array or query-based source from the
' Type attribute and usually attaches a splitter built by GetRecordSplitter. ParseDataFields
' builds one ImportField per field element, with its parser chain and its own actions.
' ParseActions fills lists passed by reference and records AddWithTranID actions in
' ActionsNeedingFieldInjection, so that Parse can link them to data fields once all fields exist.
' Parse sets LineNodeName and _IsValidating before any record source is parsed, because
' ParseRecordSource reads both.
Imports System.Xml

Namespace GenericImport
''' <summary>
''' Template importer for resident imports; Parse is the entry point that drives every private parse
''' method below, and the four-argument ParseActions is the only other public member declared here.
''' </summary>
Public Class ResidentTemplateImporter
    Inherits TemplateImporter

    ''' <summary>
    ''' Returns a fully built ResidentImport or throws on the first template rule that fails.
    ''' IsValidating is kept for the whole call and only changes whether a non-https endpoint of one
    ''' web-service source type prompts the user. A template without a ResidentImport root fails
    ''' with a null reference, because SelectSingleNode returns Nothing and each later lookup is
    ''' chained on that result.
    ''' </summary>
    Public Function Parse(ByVal Template As System.IO.Stream, Optional ByVal IsValidating As Boolean = False) As ResidentImport
        Dim TemplateDoc As New System.Xml.XmlDocument
        Dim RecordSource As RecordSource
        Dim ImportOptions As ResidentImportOptions
        ' Starts as Nothing and is set by reference inside ParseDataFields only when a field
        ' carries a true IsIdentity attribute; otherwise Nothing is passed on to ResidentImport.
        Dim IdentityField As ImportField
        Dim DataFields As New ImportFieldList
        Dim PropertyActions As New PropertyActionList
        ' Receives the field-level actions from ParseDataFields that are not PropertyAction or
        ' AppendPropertyAction entries, for example restriction, billing, close and balance
        ' actions.
        Dim PostDBUpdateFieldActions As New ActionList
        Dim OpenActions As New ActionList
        Dim CloseActions As New ActionList
        ' Collects IgnoreRecordActions entries first and RecordActions entries after them, because
        ' both are added to this same list in that order.
        Dim ResultingRecordActions As New ActionList
        Dim ActiveNotInFileActions As New ActionList
        Dim IgnoreRecordActions As New ActionList
        ' This resets the stream to the beginning
        Template.Position = 0
        ' The reader wraps the rewound stream, so the document is parsed from its first byte even
        ' if the caller had already read from the stream.
        Dim TempXmlTextReader As New XmlTextReader(Template)
        ' With no resolver, the reader does not fetch external resources such as DTDs or external
        ' entities named in the template.
        TempXmlTextReader.XmlResolver = Nothing
        ' ParseRecordSource uses this as an attribute name for the JSON, XML and one web-service
        ' source type, and that web-service case throws when it is empty, so this must be set
        ' before ParseRecordSource runs.
        LineNodeName = "ResidentNode"

        ' Stored in a field rather than passed down, because ParseRecordSource reads it when
        ' deciding whether to prompt about a non-https endpoint.
        _IsValidating = IsValidating

        TemplateDoc.Load(TempXmlTextReader)

        ' Only direct RecordSource children of the root are counted; zero or several both throw,
        ' so a template names exactly one source.
        Dim NodeList As System.Xml.XmlNodeList = TemplateDoc.SelectSingleNode("ResidentImport").SelectNodes("RecordSource")

        If NodeList.Count <> 1 Then
            Throw New Exception("Invalid number of RecordSource Nodes")
        Else
            RecordSource = ParseRecordSource(NodeList(0))
        End If

        ' Options is optional; when it is absent the import uses a default ResidentImportOptions
        ' with no close or active-not-in-file settings parsed.
        Dim xn As System.Xml.XmlNode = TemplateDoc.SelectSingleNode("ResidentImport").SelectSingleNode("Options")

        If xn Is Nothing Then
            ImportOptions = New ResidentImportOptions
        Else
            ImportOptions = ParseImportOptions(xn)
        End If

        Dim node As System.Xml.XmlNode
        node = TemplateDoc.SelectSingleNode("ResidentImport").SelectSingleNode("OpenActions")
        If node IsNot Nothing Then
            ' Group-level sections use ImportField.Empty as their field and pass True for
            ' IsPostDBProperty, so PropertyAction entries land in OpenActions rather than in the
            ' new PropertyActionList. AppendPropertyAction entries go to that new list, which is
            ' not kept.
            ParseActions(node, ImportField.Empty, New PropertyActionList, OpenActions, True)
        End If

        node = TemplateDoc.SelectSingleNode("ResidentImport").SelectSingleNode("CloseActions")
        If node IsNot Nothing Then
            ParseActions(node, ImportField.Empty, New PropertyActionList, CloseActions, True)
        End If

        node = TemplateDoc.SelectSingleNode("ResidentImport").SelectSingleNode("IgnoreRecordActions")
        If node IsNot Nothing Then
            ' Parsed into its own list first and then copied into ResultingRecordActions, so the
            ' ignore entries sit ahead of any RecordActions entries added next.
            ParseActions(node, ImportField.Empty, New PropertyActionList, IgnoreRecordActions, True)
            ' ResidentImport looks for IgnoreRecordAction entries among its record actions.
            ResultingRecordActions.AddRange(IgnoreRecordActions)
        End If

        node = TemplateDoc.SelectSingleNode("ResidentImport").SelectSingleNode("RecordActions")
        If node IsNot Nothing Then
            ' Appends to ResultingRecordActions, which may already hold the ignore actions added
            ' above, rather than replacing it.
            ParseActions(node, ImportField.Empty, New PropertyActionList, ResultingRecordActions, True)
        End If

        node = TemplateDoc.SelectSingleNode("ResidentImport").SelectSingleNode("ActiveNotInFileActions")
        If node IsNot Nothing Then
            ' ActiveNotInFileActions is kept as a separate list and given to ResidentImport as its
            ' last constructor argument, apart from the per-record actions.
            ParseActions(node, ImportField.Empty, New PropertyActionList, ActiveNotInFileActions, True)
        End If

        node = TemplateDoc.SelectSingleNode("ResidentImport").SelectSingleNode("Fields")
        ' Unlike the action groups, Fields is mandatory; a template without it cannot define any
        ' data or identity field.
        If node Is Nothing Then Throw New Exception("Could not find fields node")
        ' Fills four values by reference: the single identity field, every data field in document
        ' order, the field-level property actions and the other field-level actions.
        ParseDataFields(node, IdentityField, DataFields, PropertyActions, PostDBUpdateFieldActions)

        ' AddWithTranID actions need two data fields that do not exist while actions are parsed,
        ' so their positions are stored as an integer pair and resolved here after
        ' ParseDataFields. For example AmountField="3" and IDField="5" are stored as {3, 5} and
        ' become GetByFieldPosition(3) and GetByFieldPosition(5).
        For Each act As Action In ActionsNeedingFieldInjection.Keys
            ' Matches on the full type name string, so only objects whose runtime type is exactly
            ' AddWithTranID get fields injected.
            Select Case act.GetType.ToString
                Case GetType(AddWithTranID).ToString
                    CType(act, AddWithTranID).AmountField = DataFields.GetByFieldPosition(CInt(ActionsNeedingFieldInjection(act)(0)))
                    CType(act, AddWithTranID).IDField = DataFields.GetByFieldPosition(CInt(ActionsNeedingFieldInjection(act)(1)))
            End Select
        Next
        ' The database comes from the global settings rather than the template, so the same
        ' template imports into whichever database is configured.
        Return New ResidentImport(RecordSource, Globals.GlobalSettings.Database, IdentityField, DataFields, PropertyActions, PostDBUpdateFieldActions, ResultingRecordActions,
                                  OpenActions, CloseActions, ImportOptions, ActiveNotInFileActions)
    End Function

    ''' <summary>
    ''' Reads the Type attribute and builds the matching record source; a missing Type attribute
    ''' fails with a null reference. An unrecognised Type leaves r as Nothing, which is then
    ''' returned as Nothing unless a DebugPath attribute is also present.
    ''' </summary>
    Private Function ParseRecordSource(ByVal RecordSourceNode As XmlNode) As libLockdown.GenericImport.RecordSource

        Dim r As libLockdown.GenericImport.RecordSource
        Dim RecordType As String = RecordSourceNode.Attributes("Type").Value

        Select Case RecordType
            ' The three file-style types share all path, pattern, skip and ordering options; they
            ' differ only in the concrete source built at the end and in whether a node name
            ' attribute is read.
            Case "FileRecordSource", "XMLRecordSource", "JSONRecordSource"
                Dim FileSearchPattern As String = String.Empty
                Dim Splitter As libLockdown.GenericImport.RecordSplitter
                Dim SkipFirstLine As Boolean = False
                Dim WebPath As String = String.Empty
                Dim TimerIntervalMinutes As Integer = 0
                ' The default ordering is by creation date; only the exact value "Name" switches
                ' to name ordering, and any other value keeps the creation-date comparer.
                Dim OrderBy = "CreationDate"
                Dim FileNode As XmlNode = RecordSourceNode.Attributes("Path")
                Dim ImportPath As IO.DirectoryInfo
                ' Path is optional, but when given the directory must already exist at template
                ' load time or parsing fails.
                If FileNode IsNot Nothing Then
                    ImportPath = New IO.DirectoryInfo(FileNode.Value)
                    If Not ImportPath.Exists Then Throw New Exception("Import path " & ImportPath.FullName & " is not valid")
                End If
                FileNode = RecordSourceNode.Attributes("WebPath")
                If FileNode IsNot Nothing Then
                    WebPath = FileNode.Value
                End If
                FileNode = RecordSourceNode.Attributes("TimerIntervalMinutes")
                ' An absent TimerIntervalMinutes leaves 0, but a present one must be non-empty and
                ' pass IsInteger, so an empty attribute is an error rather than a default.
                If FileNode IsNot Nothing Then
                    If FileNode.Value.Length > 0 AndAlso IsInteger(FileNode.Value) Then
                        TimerIntervalMinutes = CInt(FileNode.Value)
                    Else
                        Throw New Exception("TimerIntervalMinutes must be a valid integer")
                    End If
                End If
                FileNode = RecordSourceNode.Attributes("FilePattern")
                If FileNode IsNot Nothing Then FileSearchPattern = FileNode.Value

                ' A file-style source needs a file pattern unless it reads from a web path
                ' instead.
                If FileSearchPattern = String.Empty AndAlso WebPath = String.Empty Then
                    Throw New Exception("FilePattern must be specified")
                End If

                FileNode = RecordSourceNode.Attributes("ArchivePath")
                Dim ArchivePath As IO.DirectoryInfo = Nothing
                ' An empty ArchivePath or FailurePath attribute is treated the same as an absent
                ' one and leaves the path as Nothing.
                If FileNode IsNot Nothing AndAlso FileNode.Value.Length > 0 Then
                    ArchivePath = New IO.DirectoryInfo(FileNode.Value)
                End If
                FileNode = RecordSourceNode.Attributes("FailurePath")
                Dim FailurePath As IO.DirectoryInfo = Nothing
                If FileNode IsNot Nothing AndAlso FileNode.Value.Length > 0 Then
                    FailurePath = New IO.DirectoryInfo(FileNode.Value)
                End If
                Dim LineSkips As Integer = 0
                FileNode = RecordSourceNode.Attributes("SkipFirstLine")
                ' SkipFirstLine is the older form of LineSkips: true maps to 1 and false to 0. A
                ' later LineSkips attribute overrides that value.
                If FileNode IsNot Nothing Then
                    SkipFirstLine = CBool(FileNode.Value)
                    If CBool(FileNode.Value) Then LineSkips = 1 Else LineSkips = 0
                End If

                FileNode = RecordSourceNode.Attributes("LineSkips")
                ' Example: SkipFirstLine="false" with LineSkips="3" skips three lines, while
                ' LineSkips alone with no SkipFirstLine also works.
                If FileNode IsNot Nothing Then LineSkips = CInt(FileNode.Value)

                ' This check runs before the two path comparisons below so that, without a web
                ' path, ImportPath is known to exist whenever ArchivePath or FailurePath is set
                ' and its FullName can be read.
                If WebPath = String.Empty AndAlso ImportPath Is Nothing AndAlso (Not ArchivePath Is Nothing OrElse Not FailurePath Is Nothing) Then _
                    Throw New Exception("Import path must be specified")

                ' Comparing full names rejects an archive folder equal to the import folder, even
                ' if the two attributes spell the path differently.
                If WebPath = String.Empty AndAlso Not ArchivePath Is Nothing AndAlso ImportPath.FullName = ArchivePath.FullName Then _
                    Throw New Exception("Import path and archive path cannot be the same")

                If WebPath = String.Empty AndAlso Not FailurePath Is Nothing AndAlso ImportPath.FullName = FailurePath.FullName Then _
                    Throw New Exception("Import path and failure path cannot be the same")

                ' Catches the two settings conflicting: SkipFirstLine="true" with LineSkips="2"
                ' throws, while SkipFirstLine="true" with LineSkips="1" or with no LineSkips
                ' passes.
                If SkipFirstLine AndAlso LineSkips <> 1 Then _
                   Throw New Exception("SkipFirstLine can not be true if LineSkips has a value")

                ' Archive and failure folders must differ whenever both are set, whatever the
                ' import path is.
                If Not FailurePath Is Nothing AndAlso Not ArchivePath Is Nothing AndAlso FailurePath.FullName = ArchivePath.FullName Then _
                   Throw New Exception("Archive path and failure path cannot be the same")

                Dim FileAge As Integer
                FileNode = RecordSourceNode.Attributes("FileAge")
                ' FileAge must convert with CInt when present; absent, it defaults to 1 and is
                ' passed to FileStreamSource unchanged.
                If FileNode IsNot Nothing Then
                    FileAge = CInt(FileNode.Value)
                Else
                    FileAge = 1
                End If

                FileNode = RecordSourceNode.Attributes("OrderBy")
                If FileNode IsNot Nothing Then
                    OrderBy = FileNode.Value
                End If

                ' The RecordSplitter child is passed unchecked; GetRecordSplitter reads its Type
                ' attribute directly, so a file-style source without a splitter node fails there.
                Splitter = GetRecordSplitter(RecordSourceNode.SelectSingleNode("RecordSplitter"))

                Dim StreamSource As StreamSource

                ' No Path attribute selects a web stream source built from WebPath and the timer
                ' interval; with a Path, a file stream source is built with the folder, FileAge,
                ' the pattern and the chosen ordering comparer.
                If ImportPath Is Nothing Then
                    StreamSource = New WebStreamSource(WebPath, ArchivePath, FailurePath, TimerIntervalMinutes)
                Else
                    If OrderBy = "Name" Then
                        StreamSource = New FileStreamSource(ImportPath, ArchivePath, FailurePath, FileAge, FileSearchPattern, New FileInfoNameComparer)
                    Else
                        StreamSource = New FileStreamSource(ImportPath, ArchivePath, FailurePath, FileAge, FileSearchPattern, New FileInfoCreatedDateComparer)
                    End If
                End If

                ' JSON and XML sources also receive the value of the attribute named by
                ' LineNodeName, which is Nothing when that attribute is absent.
                If RecordType = "JSONRecordSource" Then
                    Dim Node As String
                    FileNode = RecordSourceNode.Attributes(LineNodeName)
                    If FileNode IsNot Nothing Then
                        Node = FileNode.Value
                    End If
                    r = New JSONRecordSource(StreamSource, Splitter, LineSkips, Node)
                ElseIf RecordType = "XMLRecordSource" Then
                    Dim Node As String
                    FileNode = RecordSourceNode.Attributes(LineNodeName)
                    If FileNode IsNot Nothing Then
                        Node = FileNode.Value
                    End If
                    r = New XMLRecordSource(StreamSource, Splitter, LineSkips, Node)
                Else
                    ' Plain FileRecordSource needs only the stream source, the splitter and the
                    ' number of lines to skip.
                    r = New FileRecordSource(StreamSource, Splitter, LineSkips)
                End If

            ' Every database attribute is optional here: a missing SelectStatement or
            ' ConnectionString passes Nothing, and a missing ConnectionType passes the enum's zero
            ' value. A ConnectionType that names no enum member makes Enum.Parse throw.
            Case "DBRecordSource"
                Dim SelectStatement As String
                Dim ConnectionString As String
                Dim ConnectionType As DBRecordSource.ConnectionType
                Dim FieldNode As XmlNode = RecordSourceNode.Attributes("SelectStatement")
                If Not FieldNode Is Nothing Then SelectStatement = FieldNode.Value.ToString
                FieldNode = RecordSourceNode.Attributes("ConnectionString")
                If Not FieldNode Is Nothing Then ConnectionString = FieldNode.Value.ToString
                FieldNode = RecordSourceNode.Attributes("ConnectionType")
                If Not FieldNode Is Nothing Then ConnectionType = CType([Enum].Parse(GetType(DBRecordSource.ConnectionType), FieldNode.Value), DBRecordSource.ConnectionType)
                r = New DBRecordSource(ConnectionString, SelectStatement, ConnectionType)
            ' Web-service sources require TimerIntervalMinutes, EndPoint and WSType with non-empty
            ' values. Username, Password, ProxyEndPoint, Domain and SiteCode default to empty
            ' strings, and every source type below receives all of them.
            Case "WSRecordSource"
                Dim TimerIntervalMinutes As Integer
                Dim FieldNode As XmlNode = RecordSourceNode.Attributes("TimerIntervalMinutes")
                If Not FieldNode Is Nothing AndAlso FieldNode.Value.Length > 0 AndAlso IsInteger(FieldNode.Value) Then
                    TimerIntervalMinutes = CInt(FieldNode.Value)
                Else
                    Throw New Exception("TimerIntervalMinutes must be a valid integer")
                End If
                Dim EndPoint As String
                FieldNode = RecordSourceNode.Attributes("EndPoint")
                If Not FieldNode Is Nothing AndAlso FieldNode.Value.Length > 0 Then
                    EndPoint = FieldNode.Value
                Else
                    Throw New Exception("EndPoint must be specified")
                End If
                Dim WSType As String
                FieldNode = RecordSourceNode.Attributes("WSType")
                If Not FieldNode Is Nothing AndAlso FieldNode.Value.Length > 0 Then
                    WSType = FieldNode.Value
                Else
                    Throw New Exception("Web service import must have a WSType")
                End If
                Dim Username As String
                FieldNode = RecordSourceNode.Attributes("Username")
                If Not FieldNode Is Nothing Then Username = FieldNode.Value Else Username = String.Empty
                Dim Password As String
                FieldNode = RecordSourceNode.Attributes("Password")
                If Not FieldNode Is Nothing Then Password = FieldNode.Value Else Password = String.Empty
                Dim ProxyEndPoint As String
                FieldNode = RecordSourceNode.Attributes("ProxyEndPoint")
                If Not FieldNode Is Nothing Then ProxyEndPoint = FieldNode.Value Else ProxyEndPoint = String.Empty

                Dim Domain As String
                FieldNode = RecordSourceNode.Attributes("Domain")
                If Not FieldNode Is Nothing Then Domain = FieldNode.Value Else Domain = String.Empty

                Dim siteCode As String
                FieldNode = RecordSourceNode.Attributes("SiteCode")
                If Not FieldNode Is Nothing Then siteCode = FieldNode.Value Else siteCode = String.Empty
                ' WSType picks the concrete source class. Some types read extra required
                ' attributes first, and a WSType with no matching case leaves r as Nothing.
                Select Case WSType
                    Case "BRISANEXCanteen"
                        r = New BRISANEXCanteenRecordSource(TimerIntervalMinutes, EndPoint, ProxyEndPoint, Username, Password, Domain, siteCode)
                    Case "CytaTo"
                        r = New CytaToRecordSource(TimerIntervalMinutes, EndPoint, ProxyEndPoint, Username, Password, Domain, siteCode)
                    Case "CCAP"
                        r = New CCAPRecordSource(TimerIntervalMinutes, EndPoint, ProxyEndPoint, Username, Password, Domain, siteCode)
                    Case "TelteDor"
                        r = New TelteDorWSRecordSource(TimerIntervalMinutes, EndPoint, ProxyEndPoint, Username, Password, Domain, siteCode)
                    Case "ODIS"
                        ' FromFields must be present, though it may be empty; the exception text
                        ' gives its expected form as a comma-delimited list of field names.
                        Dim fromFields As String
                        FieldNode = RecordSourceNode.Attributes("FromFields")
                        If Not FieldNode Is Nothing Then
                            fromFields = FieldNode.Value
                        Else
                            Throw New Exception("ODIS RecordSource must specify fields to get values from in attribute FromFields, comma delimited.")
                        End If

                        Dim ModuleName As String
                        FieldNode = RecordSourceNode.Attributes("ModuleName")
                        If Not FieldNode Is Nothing Then
                            ModuleName = FieldNode.Value
                        Else
                            Throw New Exception("ODIS RecordSource must specify a ModuleName.")
                        End If

                        ' Only while validating, and only for an endpoint whose lower-cased form
                        ' does not start with "https", the user is asked once to acknowledge
                        ' unencrypted transport. The answer is saved in the user options, and the
                        ' record source is built whichever answer is given.
                        If _IsValidating AndAlso Not EndPoint.ToLower.StartsWith("https") Then
                            'Show the warning message for non-https connections
                            If Not Globals.GlobalSettings.UserOptions.ODISHttpApproved("") Then
                                Dim result As MsgBoxResult = MsgBox("I confirm that HTTP security has been discussed between Northwind Services and the facility. This LANDAVEL is set up for internal network use only and will not be going to any external server. The facility understands that resident data is being protected in transit by their internal network security access controls and that this data is not being sent with transport level encryption.", MsgBoxStyle.YesNo, "Acknowledge Me")
                                If (result = MsgBoxResult.No) Then
                                    Globals.GlobalSettings.UserOptions.ODISHttpApproved("") = False
                                Else
                                    Globals.GlobalSettings.UserOptions.ODISHttpApproved("") = True
                                End If
                            End If
                        End If

                        r = New ODISRecordSource(TimerIntervalMinutes, EndPoint, ProxyEndPoint, Username, Password, Domain, siteCode, fromFields, ModuleName)
                    Case "Tiger"
                        ' This source type adds a required FacilityID attribute to the shared
                        ' web-service settings.
                        Dim FacilityID As String
                        FieldNode = RecordSourceNode.Attributes("FacilityID")
                        If Not FieldNode Is Nothing Then
                            FacilityID = FieldNode.Value
                        Else
                            Throw New Exception("Tiger RecordSource must specify a FacilityID.")
                        End If

                        r = New TigerRecordSource(TimerIntervalMinutes, EndPoint, ProxyEndPoint, Username, Password, Domain, siteCode, FacilityID)
                    Case "CSG"
                        ' This source type requires four extra attributes, Token, Platform, SiteID
                        ' and AppVersion; each one missing throws its own message.
                        Dim Token As String
                        FieldNode = RecordSourceNode.Attributes("Token")
                        If Not FieldNode Is Nothing Then
                            Token = FieldNode.Value
                        Else
                            Throw New Exception("CSG RecordSource must specify a Token.")
                        End If
                        Dim Platform As String
                        FieldNode = RecordSourceNode.Attributes("Platform")
                        If Not FieldNode Is Nothing Then
                            Platform = FieldNode.Value
                        Else
                            Throw New Exception("CSG RecordSource must specify a Platform.")
                        End If
                        Dim SiteID As String
                        FieldNode = RecordSourceNode.Attributes("SiteID")
                        If Not FieldNode Is Nothing Then
                            SiteID = FieldNode.Value
                        Else
                            Throw New Exception("CSG RecordSource must specify a SiteID.")
                        End If
                        Dim AppVersion As String
                        FieldNode = RecordSourceNode.Attributes("AppVersion")
                        If Not FieldNode Is Nothing Then
                            AppVersion = FieldNode.Value
                        Else
                            Throw New Exception("CSG RecordSource must specify a AppVersion.")
                        End If

                        r = New CSGRecordSource(TimerIntervalMinutes, EndPoint, ProxyEndPoint, Username, Password, Domain, siteCode, Token, Platform, SiteID, AppVersion)
                    Case "Zuercher"
                        Dim ResidentNodeValue As String
                        ' Guards the attribute lookup below; since Parse sets LineNodeName to
                        ' "ResidentNode", this only throws if that assignment is removed or made
                        ' empty.
                        If LineNodeName = String.Empty Then Throw New NotImplementedException("LineNodeName must be set in the derived class")
                        FieldNode = RecordSourceNode.Attributes(LineNodeName)
                        If Not FieldNode Is Nothing Then
                            ResidentNodeValue = FieldNode.Value
                        End If
                        ' This web-service source is the only one that also takes a record
                        ' splitter and the node name value read just above.
                        Dim Splitter As libLockdown.GenericImport.RecordSplitter = GetRecordSplitter(RecordSourceNode.SelectSingleNode("RecordSplitter"))
                        r = New ZuercherRecordSource(TimerIntervalMinutes, EndPoint, ProxyEndPoint, Username, Password, Domain, siteCode, ResidentNodeValue, Splitter)
                End Select
            Case "ArrayRecordSource"
                ' An array source takes no attributes at all; only the shared DebugPath below can
                ' apply to it.
                r = New ArrayRecordSource()
            Case "SpillmanRecordSource"
                ' This query-based source requires EndPoint, XmlQuery and ResidentNode attributes
                ' and throws a separate message for each one missing.
                Dim EndPoint, XmlQuery, ResidentNode As String
                Dim XMLAttribute As XmlAttribute

                XMLAttribute = RecordSourceNode.Attributes("EndPoint")
                If XMLAttribute IsNot Nothing Then
                    EndPoint = XMLAttribute.Value
                Else
                    Throw New Exception("Endpoint must be specified for Spillman Record Source")
                End If

                XMLAttribute = RecordSourceNode.Attributes("XmlQuery")
                If XMLAttribute IsNot Nothing Then
                    XmlQuery = XMLAttribute.Value
                Else
                    Throw New Exception("Xml Query must be specified for Spillman Record Source")
                End If

                XMLAttribute = RecordSourceNode.Attributes("ResidentNode")
                If XMLAttribute IsNot Nothing Then
                    ResidentNode = XMLAttribute.Value
                Else
                    Throw New Exception("Resident Node must be specified for Spillman Record Source")
                End If

                Dim Splitter As libLockdown.GenericImport.RecordSplitter = GetRecordSplitter(RecordSourceNode.SelectSingleNode("RecordSplitter"))

                ' The splitter is cast to XMLRecordSplitter, so any other splitter Type in the
                ' template throws an invalid cast here.
                r = New SpillmanRecordSource(EndPoint, XmlQuery, ResidentNode, CType(Splitter, XMLRecordSplitter))

        End Select

        ' DebugPath is read after the Select so it applies to every record source type that was
        ' built.
        Dim FieldNode2 As XmlNode = RecordSourceNode.Attributes("DebugPath")
        If Not FieldNode2 Is Nothing Then r.DebugPath = FieldNode2.Value
        Return r

    End Function

    ''' <summary>
    ''' Builds a splitter from the node's Type attribute; a Type with no matching case returns
    ''' Nothing.
    ''' </summary>
    Private Function GetRecordSplitter(ByVal RecordSplitterNode As XmlNode) As libLockdown.GenericImport.RecordSplitter
        Dim s As libLockdown.GenericImport.RecordSplitter
        Select Case RecordSplitterNode.Attributes("Type").Value
            Case "DelimitedRecordSplitter"
                ' Two slots: the field delimiter string in slot 0 and the text delimiter in slot
                ' 1, each defaulting to an empty string when its attribute is absent.
                Dim arrParameters(1) As Object
                Dim AttributeValue As XmlAttribute
                AttributeValue = RecordSplitterNode.Attributes("Delimiter")
                If AttributeValue IsNot Nothing Then
                    arrParameters(0) = RecordSplitterNode.Attributes("Delimiter").Value
                Else
                    arrParameters(0) = String.Empty
                End If
                AttributeValue = RecordSplitterNode.Attributes("TextDelimiter")
                If AttributeValue IsNot Nothing Then
                    ' The text delimiter becomes a single Char through CChar below, so values
                    ' longer than one character are refused here instead of being cut down
                    ' silently.
                    If AttributeValue.Value.Length > 1 Then
                        Throw New Exception("Text delimiter must only be 1 character")
                    Else
                        arrParameters(1) = AttributeValue.Value
                    End If
                Else
                    arrParameters(1) = String.Empty
                End If
                s = New DelimitedRecordSplitter(CStr(arrParameters(0)), CChar(arrParameters(1)))
            Case "DelimitedCombiningRecordSplitter"
                Dim arrParameters(2) As Object
                Dim AttributeValue As XmlAttribute
                AttributeValue = RecordSplitterNode.Attributes("Delimiter")
                If AttributeValue IsNot Nothing Then
                    arrParameters(0) = RecordSplitterNode.Attributes("Delimiter").Value
                Else
                    arrParameters(0) = String.Empty
                End If
                AttributeValue = RecordSplitterNode.Attributes("TextDelimiter")
                If AttributeValue IsNot Nothing Then
                    If AttributeValue.Value.Length > 1 Then
                        Throw New Exception("Text delimiter must only be 1 character")
                    Else
                        arrParameters(1) = AttributeValue.Value
                    End If
                Else
                    arrParameters(1) = String.Empty
                End If
                ' Needs a Combinations child holding Combination elements. Each one lists
                ' space-separated source indexes and one destination index; SourceIndexes="2 3 4"
                ' with DestinationIndex="1" becomes FieldCombination({2, 3, 4}, 1).
                Dim CombinationsNode As XmlNode = RecordSplitterNode.SelectSingleNode("Combinations")
                Dim Combinations As New ArrayList
                For Each Combination As XmlNode In CombinationsNode.SelectNodes("Combination")
                    Dim SourceIndexes As New ArrayList
                    Dim FromFields As String = Combination.Attributes("SourceIndexes").Value
                    If FromFields Is Nothing OrElse FromFields = String.Empty Then
                        Throw New Exception("Source Indexes must be specified for Delimited Combining Record Splitter")
                    End If
                    Dim DestinationIndex As String = Combination.Attributes("DestinationIndex").Value
                    If DestinationIndex Is Nothing OrElse DestinationIndex = String.Empty Then
                        Throw New Exception("Destination Index must be specified for Delmiited Combining Record Splitter")
                    End If
                    Dim SourceIndexArray() As String
                    ' Splitting on a single space means two spaces in a row yield an empty token,
                    ' which CInt then rejects, so indexes must be separated by exactly one space.
                    SourceIndexArray = FromFields.Split(" "c)
                    For Each SourceIndex As String In SourceIndexArray
                        SourceIndexes.Add(CInt(SourceIndex))
                    Next
                    Combinations.Add(New FieldCombination(CType(SourceIndexes.ToArray(GetType(Integer)), Integer()), CInt(DestinationIndex)))
                Next
                s = New DelimitedCombiningRecordSplitter(CStr(arrParameters(0)), CChar(arrParameters(1)), CType(Combinations.ToArray(GetType(FieldCombination)), FieldCombination()))
            ' Each element child gives one column, and the width and start lists stay
            ' index-aligned in document order. A child with ColumnWidth="10" and StartingPoint="0"
            ' adds 10 and 0 at the same position.
            Case "FixedWidthRecordSplitter"
                Dim arrlWidth As New ArrayList
                Dim arrlStart As New ArrayList
                For Each n As XmlNode In RecordSplitterNode.ChildNodes
                    If n.NodeType = XmlNodeType.Element Then
                        ' CShort runs before the range checks below, so a value outside the Short
                        ' range throws a conversion error first.
                        arrlWidth.Add(CShort(n.Attributes("ColumnWidth").Value))
                        arrlStart.Add(CShort(n.Attributes("StartingPoint").Value))
                        If CDbl(n.Attributes("ColumnWidth").Value) < 1 Then
                            Throw New Exception("Column Width cannot be less than 1")
                        ElseIf CDbl(n.Attributes("StartingPoint").Value) < 0 Then
                            Throw New Exception("Starting Point cannot be negative")
                        End If
                    End If
                Next
                s = New FixedWidthRecordSplitter(arrlStart, arrlWidth)
            Case "XMLRecordSplitter"
                ' An XML splitter takes its schema from the splitter node's own children, so an
                ' empty splitter node is rejected.
                If Not RecordSplitterNode.HasChildNodes Then
                    Throw New Exception("Xml schema not specified in splitter.")
                End If
                s = New XMLRecordSplitter(RecordSplitterNode.ChildNodes)
        End Select
        Return s
    End Function

    ''' <summary>
    ''' Starts from default options and overwrites only the settings whose attributes are present;
    ''' CloseOptions and ActiveNotInFileOptions are both optional child nodes.
    ''' </summary>
    Private Function ParseImportOptions(ByVal OptionsNode As XmlNode) As ResidentImportOptions
        Dim ImportOptions As New ResidentImportOptions
        Dim xn As XmlNode = OptionsNode.SelectSingleNode("CloseOptions")
        If Not xn Is Nothing Then
            Dim FieldNode As XmlAttribute
            FieldNode = xn.Attributes("BalanceThreshold")
            ' A non-empty BalanceThreshold turns the threshold on and stores it multiplied by 100
            ' as an integer: "12.50" becomes 1250. CInt rounds halves to even, so "0.125" gives
            ' 12.5, which rounds to 12.
            If FieldNode IsNot Nothing AndAlso FieldNode.Value.Length > 0 Then
                ImportOptions.CloseOptions.UseBalanceThreshold = True
                ImportOptions.CloseOptions.BalanceThreshold = CInt(CDec(FieldNode.Value) * 100)
            Else
                ImportOptions.CloseOptions.UseBalanceThreshold = False
            End If
            FieldNode = xn.Attributes("Type")
            If FieldNode IsNot Nothing AndAlso FieldNode.Value.Length > 0 Then
                ' Type must name a member of AccountCloseOptions.Types, or Enum.Parse throws; an
                ' absent or empty value keeps the default.
                ImportOptions.CloseOptions.Type = CType([Enum].Parse(GetType(ResidentImportOptions.AccountCloseOptions.Types), FieldNode.Value), ResidentImportOptions.AccountCloseOptions.Types)
            End If
            FieldNode = xn.Attributes("RequiredRecordsToClose")
            If FieldNode IsNot Nothing Then
                ImportOptions.CloseOptions.RequiredRecordsToClose = CInt(FieldNode.Value)
            End If
            FieldNode = xn.Attributes("RecordSourceNameRegEx")
            If FieldNode IsNot Nothing Then
                ImportOptions.CloseOptions.RecordSourceNameRegEx = FieldNode.Value
                ' Constructing the Regex throws on a malformed pattern, so a bad
                ' RecordSourceNameRegEx fails when the template loads rather than during an
                ' import.
                Dim r As New System.Text.RegularExpressions.Regex(ImportOptions.CloseOptions.RecordSourceNameRegEx)
                r.IsMatch(String.Empty)
            End If
            FieldNode = xn.Attributes("IgnoreOpenOnImmediateClose")
            If Not FieldNode Is Nothing Then
                ' CBool throws on text it cannot convert, so an invalid IgnoreOpenOnImmediateClose
                ' or IgnoreCloseErrors value stops the whole parse.
                ImportOptions.CloseOptions.IgnoreOpensOnImmediateCloses = CBool(FieldNode.Value)
            End If
            FieldNode = xn.Attributes("IgnoreCloseErrors")
            If Not FieldNode Is Nothing Then
                ImportOptions.CloseOptions.IgnoreCloseErrors = CBool(FieldNode.Value)
            End If
            FieldNode = xn.Attributes("ReleaseProperty")
            Dim t As Boolean = False
            If FieldNode IsNot Nothing Then
                ' Unlike the CBool settings above, ReleaseProperty uses TryParse, so unreadable
                ' text quietly leaves False. The property is then assigned whenever CloseOptions
                ' is present.
                Boolean.TryParse(FieldNode.Value, t)
            End If
            ImportOptions.CloseOptions.ReleaseProperty = t
        End If

        xn = OptionsNode.SelectSingleNode("ActiveNotInFileOptions")
        If Not xn Is Nothing Then
            Dim FieldNode As XmlAttribute
            FieldNode = xn.Attributes("RequiredRecordsToApplyActions")
            If Not FieldNode Is Nothing Then
                ' Stored in RequiredRecordsToApply; an absent attribute keeps the default from
                ' ResidentImportOptions.
                ImportOptions.ActiveNotInFileOptions.RequiredRecordsToApply = CInt(FieldNode.Value)
            End If
        End If

        Return ImportOptions
    End Function

    ''' <summary>
    ''' Always returns Nothing; its results reach Parse only through the four ByRef arguments, which
    ''' it appends to rather than replacing.
    ''' </summary>
    Private Function ParseDataFields(ByVal FieldsNode As XmlNode, ByRef IdentityField As ImportField, ByRef DataFields As ImportFieldList, ByRef PropertyActions As PropertyActionList, ByRef PostDBUpdateFieldActions As ActionList) As Object
        For Each fieldNode As XmlNode In FieldsNode.ChildNodes
            If fieldNode.NodeType = XmlNodeType.Element Then
                Dim arrlParsers As New ArrayList
                ' Parsers are kept in document order for each field, so their order in the
                ' template is the order in the array handed to ImportField.
                For Each ParserNode As XmlNode In fieldNode.SelectNodes("Parser")
                    arrlParsers.Add(ParseParser(ParserNode))
                Next
                Dim indexNode As XmlAttribute = fieldNode.Attributes("Index")
                ' Index is the only required field attribute; a field without parsers still gets
                ' an ImportField with an empty parser array.
                If indexNode Is Nothing Then
                    Throw New Exception("Field index must be specified")
                End If
                Dim imField As New ImportField(CType(arrlParsers.ToArray(GetType(FieldParser)), FieldParser()), CInt(indexNode.Value))
                DataFields.Add(imField)
                Dim IsIdentity As XmlNode = fieldNode.Attributes("IsIdentity")
                ' An empty IsIdentity counts as false. A second field marked true throws, so at
                ' most one identity field exists.
                If Not IsIdentity Is Nothing AndAlso IsIdentity.Value.Length > 0 AndAlso CBool(IsIdentity.Value) Then
                    If IdentityField Is Nothing Then
                        IdentityField = imField
                    Else
                        Throw New Exception("Multiple Identity fields specified")
                    End If
                End If
                ' Goes through the public overload, which passes False for IsPostDBProperty, so
                ' PropertyAction entries go to PropertyActions and most other action types to
                ' PostDBUpdateFieldActions. A missing Actions node is allowed, because
                ' ParseActions skips Nothing.
                ParseActions(fieldNode.SelectSingleNode("Actions"), imField, PropertyActions, PostDBUpdateFieldActions)
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Builds one parser from the Type attribute; a Type with no matching case returns Nothing,
    ''' which is still stored in the field's parser array.
    ''' </summary>
    Private Function ParseParser(ByVal ParserNode As XmlNode) As FieldParser
        Dim f As FieldParser
        Dim t As String = ParserNode.Attributes("Type").Value
        Select Case t
            Case "DateParser"
                ' FormatString is required for a date parser; if it is missing, reading its Value
                ' fails with a null reference. UseDefaultOnParseError defaults to False.
                Dim FormatString As String = ParserNode.Attributes("FormatString").Value
                Dim UseDefaultOnParser As Boolean
                Dim AttributeValue As XmlAttribute
                AttributeValue = ParserNode.Attributes("UseDefaultOnParseError")
                If AttributeValue IsNot Nothing Then
                    UseDefaultOnParser = CBool(AttributeValue.Value)
                End If
                f = New DateParser(ParserNode.Attributes("FormatString").Value, UseDefaultOnParser)
            Case "DateCombineParser"
                Dim UseDefaultOnParser As Boolean
                Dim AttributeValue As XmlAttribute
                AttributeValue = ParserNode.Attributes("UseDefaultOnParseError")
                If AttributeValue IsNot Nothing Then
                    UseDefaultOnParser = CBool(AttributeValue.Value)
                End If
                ' Components is optional and passes Nothing when absent; only
                ' UseDefaultOnParseError has an explicit default.
                Dim Components As String
                AttributeValue = ParserNode.Attributes("Components")
                If AttributeValue IsNot Nothing Then
                    Components = AttributeValue.Value
                End If
                f = New DateCombineParser(Components, UseDefaultOnParser)
            Case "StringParser"
                f = New StringParser
            Case "SplitStringParser"
                Dim Delimiter As String = ParserNode.Attributes("Delimiter").Value
                If Delimiter Is Nothing OrElse Delimiter.Length = 0 Then
                    Throw New Exception("Delimiter must be specified for split string parser")
                Else
                    ' The delimiter string is passed as a character array with one element per
                    ' character, so ",;" becomes {","c, ";"c}.
                    f = New SplitStringParser(Delimiter.ToCharArray)
                End If
            Case "MappingStringParser"
                Dim htMaps As Object
                ' Both mapping parsers share ParseMaps, so map keys and values are read as strings
                ' even for the integer variant.
                htMaps = ParseMaps(ParserNode.SelectNodes("Map"))
                ' Without an UnmappedOption attribute, the enum's zero value is used and
                ' UnmappedValue stays Nothing.
                Dim unmappedOption As MappingParser.UnmappedOptions
                Dim UnmappedValue As String
                Dim AttributeValue As XmlNode
                AttributeValue = ParserNode.Attributes("UnmappedOption")
                If AttributeValue IsNot Nothing Then
                    unmappedOption = CType([Enum].Parse(GetType(MappingParser.UnmappedOptions), AttributeValue.Value), MappingParser.UnmappedOptions)
                End If
                AttributeValue = ParserNode.Attributes("UnmappedValue")
                If AttributeValue IsNot Nothing Then
                    UnmappedValue = AttributeValue.Value
                End If
                f = New MappingStringParser(CType(htMaps, Hashtable), unmappedOption, UnmappedValue)
            Case "IntParser"
                f = New IntParser
            Case "MappingIntParser"
                Dim htMaps As Object
                htMaps = ParseMaps(ParserNode.SelectNodes("Map"))
                Dim unmappedOption As MappingParser.UnmappedOptions
                ' UnmappedValue stays 0 when its attribute is absent. When present, "4" is
                ' accepted, while "3.7" converts to 4 through CInt, differs from 3.7 as a Double,
                ' and throws.
                Dim UnmappedValue As Integer
                Dim AttributeValue As XmlNode
                AttributeValue = ParserNode.Attributes("UnmappedOption")
                If AttributeValue IsNot Nothing Then
                    unmappedOption = CType([Enum].Parse(GetType(MappingParser.UnmappedOptions), AttributeValue.Value), MappingParser.UnmappedOptions)
                End If
                AttributeValue = ParserNode.Attributes("UnmappedValue")
                If AttributeValue IsNot Nothing Then
                    ' CInt throws on a non-numeric UnmappedValue; a fraction, which CInt would
                    ' round, is refused.
                    UnmappedValue = CInt(AttributeValue.Value)
                    If CDbl(AttributeValue.Value) <> UnmappedValue Then
                        Throw New Exception("Unmapped value must be an integer")
                    End If
                End If
                f = New MappingIntParser(CType(htMaps, Hashtable), unmappedOption, UnmappedValue)
            Case "NameStringParser"
                Dim AttributeValue As XmlAttribute
                AttributeValue = ParserNode.Attributes("FormatString")
                ' Presence is the only check; an empty FormatString is accepted and passed to
                ' NameParser.
                If AttributeValue Is Nothing Then Throw New Exception("Format string must be specified for name string parser.")
                f = New NameParser(ParserNode.Attributes("FormatString").Value)
            Case "CustomStringParser"
                Dim AttributeValue As XmlAttribute
                AttributeValue = ParserNode.Attributes("FormatString")
                ' The format must contain the marker text {FIELD}, which the exception text
                ' describes as required for this parser.
                If AttributeValue Is Nothing OrElse AttributeValue.Value.IndexOf("{FIELD}") = -1 Then Throw New Exception("FormatString must be specified and contain {FIELD} for Custom String Parser.")
                f = New CustomStringParser(AttributeValue.Value)
            Case "ReplaceStringParser"
                Dim OldStringAttribute As XmlAttribute
                Dim NewStringAttribute As XmlAttribute
                Dim IgnoreCaseAttribute As XmlAttribute
                OldStringAttribute = ParserNode.Attributes("OldString")
                NewStringAttribute = ParserNode.Attributes("NewString")
                IgnoreCaseAttribute = ParserNode.Attributes("IgnoreCase")
                ' Both attributes must be present, though either may be empty. IgnoreCase is
                ' optional and defaults to False, but CBool throws on unreadable text.
                If OldStringAttribute Is Nothing OrElse NewStringAttribute Is Nothing Then Throw New Exception("OldString and NewString must be specified.")
                Dim IgnoreCase As Boolean = False
                Dim OldString As String = OldStringAttribute.Value
                Dim NewString As String = NewStringAttribute.Value
                If IgnoreCaseAttribute IsNot Nothing Then IgnoreCase = CBool(IgnoreCaseAttribute.Value)
                f = New ReplaceStringParser(OldString, NewString, IgnoreCase)
            Case "DecimalParser"
                Dim AttributeValue As XmlAttribute
                AttributeValue = ParserNode.Attributes("FormatString")
                ' Presence is the only check here too; the format text goes to DecimalParser
                ' unchanged.
                If AttributeValue Is Nothing Then Throw New Exception("Format string must be specified for decimal parser.")
                f = New DecimalParser(ParserNode.Attributes("FormatString").Value)
        End Select

        Return f
    End Function

    ''' <summary>
    ''' Builds a key-to-value table from Map elements; both Key and Value attributes are required.
    ''' Hashtable.Add throws on a repeated key, so duplicate keys stop the parse.
    ''' </summary>
    Private Function ParseMaps(ByVal MapNodes As XmlNodeList) As Hashtable
        Dim htMaps As New Hashtable
        For Each n As XmlNode In MapNodes
            htMaps.Add(n.Attributes("Key").Value, n.Attributes("Value").Value)
        Next
        Return htMaps
    End Function
    ''' <summary>
    ''' Set at the start of each Parse call and read during ParseRecordSource in that same call.
    ''' </summary>
    Private _IsValidating As Boolean
    ''' <summary>
    ''' Field-level form of ParseActions: passing False sends PropertyAction entries to the property
    ''' list, not to the post-update list.
    ''' </summary>
    Public Function ParseActions(ByVal ActionsNode As XmlNode, ByVal Field As ImportField, ByRef PropertyActionsList As PropertyActionList, ByRef PostDBUpdateActionsList As ActionList) As Object
        Return ParseActions(ActionsNode, Field, PropertyActionsList, PostDBUpdateActionsList, False)
    End Function
    ''' <summary>
    ''' Each element child becomes an action chosen by its Type attribute, with its conditions
    ''' parsed first. IsPostDBProperty only affects where PropertyAction goes; every other type
    ''' always goes to a fixed list. Unknown Type values are skipped, and a Nothing node adds
    ''' nothing.
    ''' </summary>
    Private Function ParseActions(ByVal ActionsNode As XmlNode, ByVal Field As ImportField, ByRef PropertyActionsList As PropertyActionList, ByRef PostDBUpdateActionsList As ActionList, ByVal IsPostDBProperty As Boolean) As Object
        If Not ActionsNode Is Nothing Then
            For Each node As XmlNode In ActionsNode.ChildNodes
                If node.NodeType = XmlNodeType.Element Then
                    Dim Conditions As ActionCondition() = ParseActionConditions(node.SelectSingleNode("Conditions"))
                    Select Case node.Attributes("Type").Value
                        Case "PropertyAction"
                            Dim ByPassValue As Object
                            Dim ValueNode As XmlNode = node.Attributes("ByPassValue")
                            If ValueNode IsNot Nothing Then ByPassValue = ValueNode.Value
                            ' The data type is looked up by name in the executing assembly under
                            ' the libLockdown namespace, so DataType="Foo" resolves
                            ' "libLockdown.Foo"; a name that matches no type gives Nothing.
                            ' ByPassValue is Nothing when its attribute is absent.
                            Dim PropertyAction As New PropertyAction(Field, node.Attributes("PropertyName").Value, System.Reflection.Assembly.GetExecutingAssembly.GetType("libLockdown." & node.Attributes("DataType").Value), Conditions, ByPassValue)
                            If IsPostDBProperty Then
                                PostDBUpdateActionsList.Add(PropertyAction)
                            Else
                                PropertyActionsList.Add(PropertyAction)
                            End If
                        Case "RestrictionAssignAction"
                            Dim RestrictionName As String
                            Dim RemoveAfterDays As Integer
                            Dim RestrictionNameNode As XmlNode = node.Attributes("RestrictionName")
                            ' RestrictionName is Nothing and RemoveAfterDays is 0 when their
                            ' attributes are absent. A present RemoveAfterDays must be numeric,
                            ' and CInt rounds halves to even, so "2.5" becomes 2.
                            If RestrictionNameNode IsNot Nothing Then RestrictionName = RestrictionNameNode.Value
                            RestrictionNameNode = node.Attributes("RemoveAfterDays")
                            If RestrictionNameNode IsNot Nothing Then
                                If IsNumeric(RestrictionNameNode.Value) Then
                                    RemoveAfterDays = CInt(RestrictionNameNode.Value)
                                Else
                                    Throw New Exception("Remove after days must be numeric")
                                End If
                            End If
                            PostDBUpdateActionsList.Add(New RestrictionAssignAction(Field, Conditions, RestrictionName, RemoveAfterDays))
                        Case "RestrictionRemoveAction"
                            Dim RestrictionName As String
                            Dim RestrictionNameNode As XmlNode = node.Attributes("RestrictionName")
                            If RestrictionNameNode IsNot Nothing Then RestrictionName = RestrictionNameNode.Value
                            PostDBUpdateActionsList.Add(New RestrictionRemoveAction(Field, Conditions, RestrictionName))
                        Case "CloseAction"
                            ' Close and ignore actions carry only the field and its conditions and
                            ' always go to the post-update list.
                            PostDBUpdateActionsList.Add(New CloseAction(Field, Conditions))
                        Case "IgnoreRecordAction"
                            PostDBUpdateActionsList.Add(New IgnoreRecordAction(Field, Conditions))
                        Case "AppendPropertyAction"
                            ' AppendPropertyAction always goes to the property list, even when
                            ' IsPostDBProperty is True.
                            Dim AppendProperty As New AppendPropertyAction(Field, node.Attributes("PropertyName").Value, System.Reflection.Assembly.GetExecutingAssembly.GetType("libLockdown." & node.Attributes("DataType").Value), Conditions)
                            PropertyActionsList.Add(AppendProperty)
                        Case "BillingAction"
                            ' FundName, Amount and Comment are required. Amount is given in whole
                            ' units and stored times 100, so "5.25" becomes 525.
                            Dim ba As New BillingAction(Field, Conditions, node.Attributes("FundName").Value, CInt(CDec(node.Attributes("Amount").Value) * 100), node.Attributes("Comment").Value)
                            PostDBUpdateActionsList.Add(ba)
                        Case "ReleaseAction"
                            Dim ReleaseProperty As Boolean = False
                            Dim RP As XmlNode = node.Attributes("ReleaseProperty")
                            ' TryParse leaves False for text it cannot read, so an invalid
                            ' ReleaseProperty is ignored rather than rejected.
                            If RP IsNot Nothing Then Boolean.TryParse(RP.Value, ReleaseProperty)
                            PostDBUpdateActionsList.Add(New ReleaseAction(Field, Conditions, ReleaseProperty))
                        Case "ImportBalanceAction"
                            Dim DataType As String
                            Dim DataTypeNode As XmlNode = node.Attributes("DataType")
                            If DataTypeNode IsNot Nothing Then DataType = DataTypeNode.Value Else Throw New Exception("Must specify DataType in Import Balance Action")
                            ' Only the literal values "Integer" and "Decimal" are accepted as the
                            ' balance data type; anything else throws.
                            If DataType <> "Integer" AndAlso DataType <> "Decimal" Then Throw New Exception("DataType is not supported in Import Balance Action")
                            PostDBUpdateActionsList.Add(New BalanceImportAction(Field, Conditions, DataType))
                        Case "AddWithTranID"
                            Dim DataType As String
                            Dim DataTypeNode As XmlNode = node.Attributes("DataType")
                            If DataTypeNode IsNot Nothing Then DataType = DataTypeNode.Value Else Throw New Exception("Must specify DataType in Import Balance Action")
                            If DataType <> "Integer" AndAlso DataType <> "Decimal" Then Throw New Exception("DataType is not supported in Add With Transaction ID Action")
                            ' The action is built before its amount and ID positions are read, so
                            ' its fields stay unset until Parse injects them after all data fields
                            ' are parsed.
                            Dim act As New AddWithTranID(Field, Conditions, DataType)
                            DataTypeNode = node.Attributes("AmountField")
                            Dim AmountField As Integer
                            If DataTypeNode IsNot Nothing Then AmountField = CInt(DataTypeNode.Value) Else Throw New Exception("Must specify Amount Field in Add With Transaction ID Action")
                            DataTypeNode = node.Attributes("IDField")
                            Dim TransactionIDField As Integer
                            If DataTypeNode IsNot Nothing Then TransactionIDField = CInt(DataTypeNode.Value) Else Throw New Exception("Must specify Transaction ID Field in Add With Transaction ID Action")
                            ' Stores positions in the order {AmountField, IDField}, matching the
                            ' indexes 0 and 1 that Parse reads when it resolves them.
                            ActionsNeedingFieldInjection.Add(act, New Integer() {AmountField, TransactionIDField})
                            PostDBUpdateActionsList.Add(act)
                        Case "ResidentEventAction"
                            Dim ActionName As String
                            Dim ARNode As XmlNode = node.Attributes("ActionName")
                            If ARNode IsNot Nothing Then ActionName = ARNode.Value
                            ' ActionName is Nothing when absent; the constant 1 is passed as
                            ' given.
                            PostDBUpdateActionsList.Add(New ResidentEventAction(Field, Conditions, ActionName, 1))
                        Case "PerDiemFeeAction"
                            ' Amount is scaled by 100 in the same way as BillingAction; Duration
                            ' is passed through as raw text. FundName, Amount and Duration are all
                            ' required.
                            Dim pd As New PerDiemFeeAction(Field, Conditions, node.Attributes("FundName").Value, CInt(CDec(node.Attributes("Amount").Value) * 100), node.Attributes("Duration").Value)
                            PostDBUpdateActionsList.Add(pd)
                    End Select
                End If
            Next
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns a possibly empty array, never Nothing: a missing Conditions node or one with no
    ''' element children gives a zero-length array. Condition elements with an unknown Type are
    ''' skipped.
    ''' </summary>
    Private Function ParseActionConditions(ByVal ConditionNodes As XmlNode) As ActionCondition()
        Dim ActionConditions As New ArrayList

        If Not ConditionNodes Is Nothing Then
            For Each node As XmlNode In ConditionNodes.ChildNodes
                If node.NodeType = XmlNodeType.Element Then
                    Dim ConditionType As String = node.Attributes("Type").Value
                    ' Each condition joins the next with And unless ContinuationType says "or" in
                    ' any letter case; any other text keeps And.
                    Dim ContinuationType As ActionCondition.ContinuationTypes = ActionCondition.ContinuationTypes.And
                    Dim InvertResult As Boolean = False
                    Dim MatchValues As String = String.Empty
                    Dim PropertyName As String = String.Empty
                    ' Holds the MultiValueFieldIndex attribute. It stays 0 when that attribute is
                    ' absent or not numeric, and it is passed to most condition types.
                    Dim RegEx As Integer = 0
                    Dim ValueNode As XmlNode
                    Dim DataType As System.Type = Nothing

                    ValueNode = node.Attributes("MatchValues")
                    If ValueNode IsNot Nothing Then MatchValues = ValueNode.Value
                    ValueNode = node.Attributes("MultiValueFieldIndex")
                    If ValueNode IsNot Nothing AndAlso IsNumeric(ValueNode.Value) Then RegEx = CInt(ValueNode.Value)
                    ValueNode = node.Attributes("ContinuationType")
                    If ValueNode IsNot Nothing Then
                        If String.Compare(ValueNode.Value, "and", True) = 0 Then
                            ContinuationType = ActionCondition.ContinuationTypes.And
                        ElseIf String.Compare(ValueNode.Value, "or", True) = 0 Then
                            ContinuationType = ActionCondition.ContinuationTypes.Or
                        End If
                    End If
                    ValueNode = node.Attributes("InvertResult")
                    If ValueNode IsNot Nothing Then InvertResult = CBool(ValueNode.Value)
                    ValueNode = node.Attributes("PropertyName")
                    If ValueNode IsNot Nothing Then PropertyName = ValueNode.Value
                    ValueNode = node.Attributes("DataType")
                    ' Resolved the same way as action data types; an unknown name leaves DataType
                    ' as Nothing.
                    If ValueNode IsNot Nothing Then DataType = System.Reflection.Assembly.GetExecutingAssembly.GetType("libLockdown." & ValueNode.Value)

                    Select Case ConditionType
                        Case "StringListMatchCondition"
                            Dim IgnoreCase As Boolean
                            ValueNode = node.Attributes("IgnoreCase")
                            ' IgnoreCase defaults to False for both string conditions; only
                            ' StringMatchCondition also receives the multi-value index.
                            If ValueNode IsNot Nothing Then IgnoreCase = CBool(ValueNode.Value)
                            ActionConditions.Add(New StringListMatchCondition(InvertResult, ContinuationType, PropertyName, DataType, MatchValues, IgnoreCase))
                        Case "StringMatchCondition"
                            Dim IgnoreCase As Boolean
                            ValueNode = node.Attributes("IgnoreCase")
                            If ValueNode IsNot Nothing Then IgnoreCase = CBool(ValueNode.Value)
                            ActionConditions.Add(New StringMatchCondition(InvertResult, ContinuationType, PropertyName, DataType, MatchValues, IgnoreCase, RegEx))
                        Case "IntMatchCondition"
                            ActionConditions.Add(New IntMatchCondition(InvertResult, ContinuationType, PropertyName, DataType, MatchValues, RegEx))
                        Case "BooleanMatchCondition"
                            ActionConditions.Add(New BooleanMatchCondition(InvertResult, ContinuationType, PropertyName, DataType, MatchValues, RegEx))
                        Case "DateMatchCondition"
                            Dim TimeSpan As String
                            Dim BaseDate As String
                            Dim MatchType As DateMatchCondition.DateMatchType
                            ValueNode = node.Attributes("TimeSpan")
                            If ValueNode IsNot Nothing Then TimeSpan = ValueNode.Value
                            ValueNode = node.Attributes("BaseDate")
                            If ValueNode IsNot Nothing Then BaseDate = ValueNode.Value
                            ValueNode = node.Attributes("MatchType")
                            ' MatchType must name a DateMatchType member or Enum.Parse throws;
                            ' TimeSpan and BaseDate are passed as raw strings, or as Nothing when
                            ' absent.
                            If ValueNode IsNot Nothing Then MatchType = CType([Enum].Parse(GetType(DateMatchCondition.DateMatchType), ValueNode.Value), DateMatchCondition.DateMatchType)
                            ActionConditions.Add(New DateMatchCondition(InvertResult, ContinuationType, PropertyName, DataType, MatchType, TimeSpan, BaseDate))
                        Case "IntGreaterThanCondition"
                            ' The integer comparison conditions share one argument list and differ
                            ' only in the class built.
                            ActionConditions.Add(New IntGreaterThanCondition(InvertResult, ContinuationType, PropertyName, DataType, MatchValues, RegEx))
                        Case "IntLessThanCondition"
                            ActionConditions.Add(New IntLessThanCondition(InvertResult, ContinuationType, PropertyName, DataType, MatchValues, RegEx))
                        Case "IntNoMatchCondition"
                            ActionConditions.Add(New IntNoMatchCondition(InvertResult, ContinuationType, PropertyName, DataType, MatchValues, RegEx))
                    End Select
                End If
            Next
        End If
        Return CType(ActionConditions.ToArray(GetType(ActionCondition)), ActionCondition())
    End Function

    ''' <summary>
    ''' Recursively walks a schema element: it reads the names of its complex type's attributes,
    ''' then descends into each element of its content sequence. Any exception, such as a cast
    ''' failure when the type is not complex or not a sequence, is caught here. The method returns
    ''' nothing and changes no state outside itself.
    ''' </summary>
    Private Sub DebugXmlSchemaElement(ByVal Element As Xml.Schema.XmlSchemaElement)
        Try
            Dim xComplexType As System.Xml.Schema.XmlSchemaComplexType
            xComplexType = CType(Element.ElementType, System.Xml.Schema.XmlSchemaComplexType)
            If xComplexType.AttributeUses.Count > 0 Then
                Dim DictEnum As IDictionaryEnumerator
                DictEnum = xComplexType.AttributeUses.GetEnumerator
                Dim xAttribute As System.Xml.Schema.XmlSchemaAttribute
                Dim Name As String
                Do While DictEnum.MoveNext
                    xAttribute = CType(DictEnum.Value, System.Xml.Schema.XmlSchemaAttribute)
                    Name = xAttribute.Name
                Loop
            End If
            Dim xSequence As System.Xml.Schema.XmlSchemaSequence
            xSequence = CType(xComplexType.ContentTypeParticle, System.Xml.Schema.XmlSchemaSequence)
            Dim Enumerator As Xml.Schema.XmlSchemaObjectEnumerator = xSequence.Items.GetEnumerator
            Dim e As Xml.Schema.XmlSchemaElement
            Do While Enumerator.MoveNext
                e = CType(Enumerator.Current, Xml.Schema.XmlSchemaElement)
                ' Recursion goes one level per nested sequence element, ending at elements whose
                ' walk throws and is caught.
                DebugXmlSchemaElement(e)
            Loop
        Catch ex As Exception
            Dim s As String = ex.ToString
        End Try
    End Sub
End Class
End Namespace
