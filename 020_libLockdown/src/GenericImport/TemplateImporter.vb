' Builds import configuration objects from an XML template: field parsers, record sources with
' their stream sources and record splitters, action conditions, and the actions attached to each
' field. A derived importer must set LineNodeName before it parses any record source type that
' reads it, then call ParseRecordSource and ParseDataFields. ParseDataFields passes every field
' element through ParseParser and ParseActions, and ParseActions calls ParseActionConditions for
' each action. Each Type attribute picks one concrete class through a Select Case, and a required
' attribute that is missing or invalid usually raises an Exception whose message names the
' setting. ValidateXMLSchema can check a template against an embedded XSD beforehand, collecting
' validation messages in shared state and then throwing once.
Imports System.Management
Imports System.Reflection
Imports System.Xml
Imports System.Xml.Schema

Imports libLockdown.GenericImport.FieldParser

Namespace GenericImport
''' <summary>
''' MustInherit: a derived importer supplies LineNodeName and decides the order in which the Parse
''' methods run. Most results come back as return values or through lists the caller passes ByRef.
''' </summary>
Public MustInherit Class TemplateImporter
	''' <summary>
	''' Maps each AddWithTranID action instance to a two-element Integer array: the amount field
	''' index first, then the transaction ID field index. Both come from the action's AmountField
	''' and IDField attributes.
	''' </summary>
	Protected ActionsNeedingFieldInjection As New Hashtable
    ''' <summary>
    ''' Name of the record source attribute that holds line-node or schema text for the JSON, XML
    ''' and some web and query sources. It is empty here, and those sources throw
    ''' NotImplementedException until a derived class assigns it.
    ''' </summary>
    Protected LineNodeName As String = String.Empty
    ''' <summary>
    ''' Shared by all instances: it holds the reader currently being validated, so the Shared
    ''' ValidationCallback can report line and position. Because this and the error text are Shared,
    ''' only one validation run at a time owns them.
    ''' </summary>
    Private Shared _LineInfo As IXmlLineInfo
    Private Shared _CurrentXMLLine As Integer = 0
    Private Shared _CurrentXMLPosition As Integer = 0
    ''' <summary>
    ''' Collects validation messages for the current ValidateXMLSchema run. It is reset at the start
    ''' of each run and thrown as one exception message at the end.
    ''' </summary>
    Private Shared _XMLValidationErrors As String = String.Empty

	''' <summary>
	''' Turns one Parser element into the FieldParser named by its Type attribute. An unrecognised
	''' Type falls through the Select Case, and the function returns Nothing. Optional Boolean
	''' attributes go through CBool, which accepts True/False text and numeric text such as 1 or 0,
	''' and throws InvalidCastException on anything else.
	''' </summary>
	Protected Function ParseParser(ByVal ParserNode As XmlNode) As FieldParser
        Dim NewParser As FieldParser
		Select Case ParserNode.Attributes("Type").Value
			Case "DateParser"
                Dim FormatString As String = ParserNode.Attributes("FormatString").Value
                Dim UseDefaultOnParseError As Boolean
                ' UseDefaultOnParseError is optional and stays False when absent. FormatString is
                ' read straight through .Value, so a missing FormatString throws
                ' NullReferenceException.
                Dim UseDefOnParseErrorNode As XmlAttribute = ParserNode.Attributes("UseDefaultOnParseError")
                If UseDefOnParseErrorNode IsNot Nothing Then
                    UseDefaultOnParseError = CBool(UseDefOnParseErrorNode.Value)
                End If
                NewParser = New DateParser(ParserNode.Attributes("FormatString").Value, UseDefaultOnParseError)
            Case "DateCombineParser"
                Dim UseDefaultOnParseError As Boolean
                Dim UseDefOnParseErrorNode As XmlAttribute = ParserNode.Attributes("UseDefaultOnParseError")
                If UseDefOnParseErrorNode IsNot Nothing Then
                    UseDefaultOnParseError = CBool(UseDefOnParseErrorNode.Value)
                End If
                Dim Components As String
                ' Components is optional; when it is absent the parser receives Nothing for it.
                Dim ComponentsNode As XmlAttribute = ParserNode.Attributes("Components")
                If ComponentsNode IsNot Nothing Then
                    Components = ComponentsNode.Value
                End If
                NewParser = New DateCombineParser(Components, UseDefaultOnParseError)
            Case "StringParser"
                NewParser = New StringParser()
            Case "SplitStringParser"
                ' A missing Delimiter attribute throws at .Value before the check below runs; the
                ' check itself rejects a present but empty value.
                Dim Delimiter As String = ParserNode.Attributes("Delimiter").Value
                If Delimiter Is Nothing OrElse Delimiter.Length = 0 Then Throw New Exception("Delimiter must be specified for split string parser")
                ' CType of a String to Char() splits the text into its characters. Delimiter=",;"
                ' therefore gives two separate one-character delimiters, not one two-character
                ' delimiter.
                NewParser = New SplitStringParser(CType(Delimiter, Char()))
            Case "MappingStringParser"
                ' Each Map child becomes one key/value pair. ParseMaps describes what happens with
                ' duplicate keys and missing attributes.
                Dim Maps As Hashtable = CType(ParseMaps(ParserNode.SelectNodes("Map")), Hashtable)
                Dim UnmappedOption As MappingParser.UnmappedOptions
                Dim UnmappedOptionNode As XmlNode = ParserNode.Attributes("UnmappedOption")
                ' Enum.Parse is case-sensitive here and throws ArgumentException for a name
                ' outside UnmappedOptions. With no attribute, the option keeps the enum's default
                ' (zero) value.
                If UnmappedOptionNode IsNot Nothing Then UnmappedOption = CType([Enum].Parse(GetType(MappingParser.UnmappedOptions), UnmappedOptionNode.Value), MappingParser.UnmappedOptions)
                Dim UnmappedValue As String
                UnmappedOptionNode = ParserNode.Attributes("UnmappedValue")
                ' UnmappedValue stays Nothing when the attribute is absent.
                If UnmappedOptionNode IsNot Nothing Then UnmappedValue = UnmappedOptionNode.Value
                NewParser = New MappingStringParser(Maps, UnmappedOption, UnmappedValue)
            Case "IntParser"
                NewParser = New IntParser()
            Case "MappingIntParser"
                Dim Maps As Hashtable = ParseMaps(ParserNode.SelectNodes("Map"))
                Dim UnmappedOption As MappingParser.UnmappedOptions
                Dim UnmappedOptionNode As XmlNode = ParserNode.Attributes("UnmappedOption")
                If UnmappedOptionNode IsNot Nothing Then UnmappedOption = CType([Enum].Parse(GetType(MappingParser.UnmappedOptions), UnmappedOptionNode.Value), MappingParser.UnmappedOptions)
                ' The option is handled the same way as in the string variant, but UnmappedValue
                ' must be a whole number and stays 0 when the attribute is absent.
                Dim UnmappedValue As Integer
                UnmappedOptionNode = ParserNode.Attributes("UnmappedValue")
                If UnmappedOptionNode IsNot Nothing Then
                    ' CInt would round a fraction ("2.5" gives 2), so a value that is not whole is
                    ' refused. Text that is not numeric throws InvalidCastException.
                    UnmappedValue = CInt(UnmappedOptionNode.Value)
                    ' The original text is compared with the converted value: "7" and "7.0" both
                    ' pass because 7.0 equals 7, while "7.5" fails.
                    If CDbl(UnmappedOptionNode.Value) <> UnmappedValue Then Throw New Exception("Unmapped value must be an integer")
                End If
                NewParser = New MappingIntParser(Maps, UnmappedOption, UnmappedValue)
            Case "NameStringParser"
                ' FormatString is required. The check is made on the attribute object, so a
                ' missing attribute gives this message instead of a NullReferenceException.
                Dim FormatStringAttrib As XmlAttribute = ParserNode.Attributes("FormatString")
                If FormatStringAttrib Is Nothing Then Throw New Exception("Format string must be specified for name string parser.")
                Dim FormatString As String = FormatStringAttrib.Value
                NewParser = New NameParser(ParserNode.Attributes("FormatString").Value)
            Case "CustomStringParser"
                Dim FormatString As XmlAttribute = ParserNode.Attributes("FormatString")
                ' The format must contain the literal {FIELD} placeholder, and IndexOf returning
                ' -1 means it is absent. For example, "ID-{FIELD}" is accepted and "ID-" is
                ' refused.
                If FormatString Is Nothing OrElse FormatString.Value.IndexOf("{FIELD}") = -1 Then Throw New Exception("FormatString must be specified and contain {FIELD} for Custom String Parser.")
                NewParser = New CustomStringParser(FormatString.Value)
            Case "ReplaceStringParser"
                Dim OldString As XmlAttribute = ParserNode.Attributes("OldString")
                Dim NewString As XmlAttribute = ParserNode.Attributes("NewString")
                Dim IgnoreCase As XmlAttribute = ParserNode.Attributes("IgnoreCase")
                ' OldString and NewString must both be present, though either may be empty text.
                ' IgnoreCase is optional and defaults to False.
                If OldString Is Nothing OrElse NewString Is Nothing Then Throw New Exception("OldString and NewString must be specified.")
                Dim fIgnoreCase As Boolean = False
                Dim strOldString As String = OldString.Value
                Dim strNewString As String = NewString.Value
                If IgnoreCase IsNot Nothing Then fIgnoreCase = CBool(IgnoreCase.Value)
                NewParser = New ReplaceStringParser(strOldString, strNewString, fIgnoreCase)
            Case "DecimalParser"
                ' The same required-FormatString rule applies as for the name parser.
                Dim FormatStringAttrib As XmlAttribute = ParserNode.Attributes("FormatString")
                If FormatStringAttrib Is Nothing Then Throw New Exception("Format string must be specified for decimal parser.")
                Dim FormatString As String = FormatStringAttrib.Value
                NewParser = New DecimalParser(ParserNode.Attributes("FormatString").Value)
        End Select

		' Nothing when Type matched no case.
		Return NewParser
    End Function

	''' <summary>
	''' Builds the lookup table for the mapping parsers from Map elements. Key and Value are both
	''' required; a missing one throws NullReferenceException at .Value. A repeated Key makes
	''' Hashtable.Add throw ArgumentException, so keys must be unique within one parser. An empty
	''' node list yields an empty table.
	''' </summary>
	Private Function ParseMaps(ByVal MapNodes As XmlNodeList) As Hashtable
		Dim Maps As New Hashtable

		For Each MapNode As XmlNode In MapNodes
			Maps.Add(MapNode.Attributes("Key").Value, MapNode.Attributes("Value").Value)
		Next

		Return Maps
	End Function

    ''' <summary>
    ''' Builds the RecordSource named by the Type attribute. File, XML and JSON types share one path
    ''' that first builds a StreamSource (file or web) and a RecordSplitter. Database, web-service,
    ''' array and query types read their own attributes. After the Select Case, the optional
    ''' DebugPath and ContinueAfterFailure attributes are applied to whichever source was built.
    ''' </summary>
    Protected Function ParseRecordSource(ByVal RecordSourceNode As XmlNode) As RecordSource
        Dim NewRS As RecordSource
        Dim RecordSourceNodeAttrib As XmlNode
        Select Case RecordSourceNode.Attributes("Type").Value
            ' The three file-like types share every attribute below. They differ only in the
            ' RecordSource class built at the end and in whether a schema is read.
            Case "FileRecordSource", "XMLRecordSource", "JSONRecordSource"
                Dim FilePattern As String = String.Empty
                Dim RecordSplitter As RecordSplitter
                Dim SkipFirstLine As Boolean = False
                Dim FileAge As Integer
                Dim Path As System.IO.DirectoryInfo
                Dim ArchivePath As System.IO.DirectoryInfo
                Dim FailurePath As System.IO.DirectoryInfo
                Dim WebPath As String = String.Empty
                Dim LineSkips As Integer = 0
                Dim TimerIntervalMinutes As Integer = 0
                ' Creation-date ordering is the default; only the exact OrderBy value Name
                ' switches to name ordering.
                Dim FileSortBy As String = "CreationDate"


                RecordSourceNodeAttrib = RecordSourceNode.Attributes("Path")
                If RecordSourceNodeAttrib IsNot Nothing Then
                    ' A Path that does not exist on disk is refused at parse time. ArchivePath and
                    ' FailurePath are not checked for existence here.
                    Path = New IO.DirectoryInfo(RecordSourceNodeAttrib.Value)
                    If Not Path.Exists Then Throw New Exception("Import path " & Path.FullName & " is not valid")
                End If
                RecordSourceNodeAttrib = RecordSourceNode.Attributes("WebPath")
                If RecordSourceNodeAttrib IsNot Nothing Then WebPath = RecordSourceNodeAttrib.Value
                RecordSourceNodeAttrib = RecordSourceNode.Attributes("TimerIntervalMinutes")
                If RecordSourceNodeAttrib IsNot Nothing Then
                    ' An empty value, or one IsInteger rejects, throws. An absent attribute leaves
                    ' the interval at 0.
                    If RecordSourceNodeAttrib.Value.Length > 0 AndAlso IsInteger(RecordSourceNodeAttrib.Value) Then
                        TimerIntervalMinutes = CInt(RecordSourceNodeAttrib.Value)
                    Else
                        Throw New Exception("TimerIntervalMinutes must be a valid integer")
                    End If
                End If
                RecordSourceNodeAttrib = RecordSourceNode.Attributes("FilePattern")
                If RecordSourceNodeAttrib IsNot Nothing Then FilePattern = RecordSourceNodeAttrib.Value
                ' A file pattern is required only when WebPath is empty.
                If FilePattern = String.Empty AndAlso WebPath = String.Empty Then
                    Throw New Exception("FilePattern must be specified")
                End If
                RecordSourceNodeAttrib = RecordSourceNode.Attributes("ArchivePath")
                If RecordSourceNodeAttrib IsNot Nothing AndAlso RecordSourceNodeAttrib.Value.Length > 0 Then ArchivePath = New IO.DirectoryInfo(RecordSourceNodeAttrib.Value)
                RecordSourceNodeAttrib = RecordSourceNode.Attributes("FailurePath")
                If RecordSourceNodeAttrib IsNot Nothing AndAlso RecordSourceNodeAttrib.Value.Length > 0 Then FailurePath = New IO.DirectoryInfo(RecordSourceNodeAttrib.Value)
                RecordSourceNodeAttrib = RecordSourceNode.Attributes("SkipFirstLine")
                ' SkipFirstLine is shorthand for LineSkips=1, and a LineSkips attribute read next
                ' overrides it.
                If RecordSourceNodeAttrib IsNot Nothing Then
                    SkipFirstLine = CBool(RecordSourceNodeAttrib.Value)
                    If CBool(RecordSourceNodeAttrib.Value) = True Then
                        LineSkips = 1
                    Else
                        LineSkips = 0
                    End If
                End If

                RecordSourceNodeAttrib = RecordSourceNode.Attributes("LineSkips")
                ' LineSkips is parsed with CInt, so "2.5" becomes 2 and non-numeric text throws
                ' InvalidCastException.
                If RecordSourceNodeAttrib IsNot Nothing Then LineSkips = CInt(RecordSourceNodeAttrib.Value)

                'Validate file paths
                If WebPath = String.Empty AndAlso Path Is Nothing AndAlso (ArchivePath IsNot Nothing OrElse FailurePath IsNot Nothing) Then Throw New Exception("Import path must be specified")
                ' Path cannot be Nothing here, because the preceding check throws when an archive
                ' or failure path is set with no WebPath and no import path. FullName resolves
                ' relative forms, so a relative path and its absolute form of the same folder
                ' compare equal.
                If WebPath = String.Empty AndAlso ArchivePath IsNot Nothing AndAlso Path.FullName = ArchivePath.FullName Then
                    Throw New Exception("Import path and archive path cannot be the same")
                End If
                If WebPath = String.Empty AndAlso FailurePath IsNot Nothing AndAlso Path.FullName = FailurePath.FullName Then
                    Throw New Exception("Import path and failure path cannot be the same")
                End If
                ' Example: SkipFirstLine=true with LineSkips=3 throws, while SkipFirstLine=true
                ' with LineSkips=1 or with no LineSkips passes.
                If SkipFirstLine = True AndAlso LineSkips <> 1 Then
                    Throw New Exception("SkipFirstLine can not be true if LineSkips has a value")
                End If
                ' This check does not look at WebPath, so it applies to web sources too.
                If FailurePath IsNot Nothing AndAlso ArchivePath IsNot Nothing AndAlso FailurePath.FullName = ArchivePath.FullName Then
                    Throw New Exception("Archive path and failure path cannot be the same")
                End If


                ' FileAge defaults to 1 when absent and is parsed with CInt otherwise.
                RecordSourceNodeAttrib = RecordSourceNode.Attributes("FileAge")
                If RecordSourceNodeAttrib IsNot Nothing Then
                    FileAge = CInt(RecordSourceNodeAttrib.Value)
                Else
                    FileAge = 1
                End If
                RecordSourceNodeAttrib = RecordSourceNode.Attributes("OrderBy")
                If RecordSourceNodeAttrib IsNot Nothing Then FileSortBy = RecordSourceNodeAttrib.Value
                ' These types need a RecordSplitter child element, because GetRecordSplitter reads
                ' its Type without a null check.
                RecordSplitter = GetRecordSplitter(RecordSourceNode.SelectSingleNode("RecordSplitter"))
                Dim StreamSource As StreamSource
                ' With no Path, a WebStreamSource is built from WebPath and the timer interval.
                ' Otherwise a FileStreamSource covers Path, filtered by FilePattern and FileAge,
                ' and uses the comparer chosen from OrderBy.
                If Path Is Nothing Then
                    StreamSource = New WebStreamSource(WebPath, ArchivePath, FailurePath, TimerIntervalMinutes)
                Else
                    If FileSortBy = "Name" Then
                        StreamSource = New FileStreamSource(Path, ArchivePath, FailurePath, FileAge, FilePattern, New FileInfoNameComparer)
                    Else
                        StreamSource = New FileStreamSource(Path, ArchivePath, FailurePath, FileAge, FilePattern, New FileInfoCreatedDateComparer)
                    End If
                End If
                ' JSON and XML sources read one extra attribute, named by LineNodeName, and pass
                ' its value as the schema. That attribute is optional and Schema stays Nothing
                ' without it, but LineNodeName itself must be set.
                If RecordSourceNode.Attributes("Type").Value = "JSONRecordSource" Then
                    If LineNodeName = String.Empty Then Throw New NotImplementedException("LineNodeName must be set in the derived class")
                    Dim Schema As String
                    RecordSourceNodeAttrib = RecordSourceNode.Attributes(LineNodeName)
                    If RecordSourceNodeAttrib IsNot Nothing Then Schema = RecordSourceNodeAttrib.Value
                    NewRS = New JSONRecordSource(StreamSource, RecordSplitter, LineSkips, Schema)
                ElseIf RecordSourceNode.Attributes("Type").Value = "XMLRecordSource" Then
                    If LineNodeName = String.Empty Then Throw New NotImplementedException("LineNodeName must be set in the derived class")
                    Dim Schema As String
                    RecordSourceNodeAttrib = RecordSourceNode.Attributes(LineNodeName)
                    If RecordSourceNodeAttrib IsNot Nothing Then Schema = RecordSourceNodeAttrib.Value

                    NewRS = New XMLRecordSource(StreamSource, RecordSplitter, LineSkips, Schema)
                Else
                    ' Plain file sources take no schema.
                    NewRS = New FileRecordSource(StreamSource, RecordSplitter, LineSkips)
                End If
            ' Database source: every attribute here is optional, and missing ones reach the
            ' constructor as Nothing. ConnectionType falls back to the enum's default value, and
            ' Enum.Parse throws ArgumentException on an unknown connection type name.
            Case "DBRecordSource"
                Dim SelectStatement As String
                Dim ConnectionString As String
                Dim ConnectionType As DBRecordSource.ConnectionType
                RecordSourceNodeAttrib = RecordSourceNode.Attributes("SelectStatement")
                If RecordSourceNodeAttrib IsNot Nothing Then SelectStatement = RecordSourceNodeAttrib.Value.ToString
                RecordSourceNodeAttrib = RecordSourceNode.Attributes("ConnectionString")
                If RecordSourceNodeAttrib IsNot Nothing Then ConnectionString = RecordSourceNodeAttrib.Value.ToString
                RecordSourceNodeAttrib = RecordSourceNode.Attributes("ConnectionType")
                If RecordSourceNodeAttrib IsNot Nothing Then ConnectionType = CType([Enum].Parse(GetType(DBRecordSource.ConnectionType), RecordSourceNodeAttrib.Value), DBRecordSource.ConnectionType)
                NewRS = New DBRecordSource(ConnectionString, SelectStatement, ConnectionType)

            ' Web-service sources: unlike file sources, TimerIntervalMinutes is mandatory here,
            ' and EndPoint and WSType must be non-empty. Username, Password, ProxyEndPoint, Domain
            ' and SiteCode default to empty strings, so the constructors never receive Nothing for
            ' them.
            Case "WSRecordSource"
                Dim TimerIntervalMinutes As Integer
                RecordSourceNodeAttrib = RecordSourceNode.Attributes("TimerIntervalMinutes")
                If RecordSourceNodeAttrib IsNot Nothing AndAlso RecordSourceNodeAttrib.Value.Length > 0 AndAlso IsInteger(RecordSourceNodeAttrib.Value) Then
                    TimerIntervalMinutes = CInt(RecordSourceNodeAttrib.Value)
                Else
                    Throw New Exception("TimerIntervalMinutes must be a valid integer")
                End If
                Dim EndPoint As String
                RecordSourceNodeAttrib = RecordSourceNode.Attributes("EndPoint")
                If RecordSourceNodeAttrib IsNot Nothing AndAlso RecordSourceNodeAttrib.Value.Length > 0 Then
                    EndPoint = RecordSourceNodeAttrib.Value
                Else
                    Throw New Exception("EndPoint must be specified")
                End If
                Dim WSType As String
                RecordSourceNodeAttrib = RecordSourceNode.Attributes("WSType")
                If RecordSourceNodeAttrib IsNot Nothing AndAlso RecordSourceNodeAttrib.Value.Length > 0 Then
                    WSType = RecordSourceNodeAttrib.Value
                Else
                    Throw New Exception("Web service import must have a WSType")
                End If

                Dim Username As String
                RecordSourceNodeAttrib = RecordSourceNode.Attributes("Username")
                If RecordSourceNodeAttrib IsNot Nothing Then
                    Username = RecordSourceNodeAttrib.Value
                Else
                    Username = ""
                End If

                Dim Password As String
                RecordSourceNodeAttrib = RecordSourceNode.Attributes("Password")
                If RecordSourceNodeAttrib IsNot Nothing Then
                    Password = RecordSourceNodeAttrib.Value
                Else
                    Password = ""
                End If

                Dim ProxyEndPoint As String
                RecordSourceNodeAttrib = RecordSourceNode.Attributes("ProxyEndPoint")
                If RecordSourceNodeAttrib IsNot Nothing Then
                    ProxyEndPoint = RecordSourceNodeAttrib.Value
                Else
                    ProxyEndPoint = ""
                End If
                Dim Domain As String
                RecordSourceNodeAttrib = RecordSourceNode.Attributes("Domain")
                If RecordSourceNodeAttrib IsNot Nothing Then
                    Domain = RecordSourceNodeAttrib.Value
                Else
                    Domain = ""
                End If
                Dim SiteCode As String
                RecordSourceNodeAttrib = RecordSourceNode.Attributes("SiteCode")
                If RecordSourceNodeAttrib IsNot Nothing Then
                    SiteCode = RecordSourceNodeAttrib.Value
                Else
                    SiteCode = ""
                End If

                ' WSType picks the concrete source by exact, case-sensitive match; an unmatched
                ' value leaves NewRS as Nothing. Some types require extra attributes, and each is
                ' checked for presence only, not content.
                Select Case WSType
                    Case "BRISANEXCanteen"
                        NewRS = New BRISANEXCanteenRecordSource(TimerIntervalMinutes, EndPoint, ProxyEndPoint, Username, Password, Domain, SiteCode)
                    Case "CytaTo"
                        NewRS = New CytaToRecordSource(TimerIntervalMinutes, EndPoint, ProxyEndPoint, Username, Password, Domain, SiteCode)
                    Case "CCAP"
                        NewRS = New CCAPRecordSource(TimerIntervalMinutes, EndPoint, ProxyEndPoint, Username, Password, Domain, SiteCode)
                    Case "TelteDor"
                        NewRS = New TelteDorWSRecordSource(TimerIntervalMinutes, EndPoint, ProxyEndPoint, Username, Password, Domain, SiteCode)
                    Case "ODIS"
                        ' FromFields is a comma-delimited list, as the error text states, and is
                        ' passed on unsplit.
                        Dim FromFields As String
                        RecordSourceNodeAttrib = RecordSourceNode.Attributes("FromFields")
                        If RecordSourceNodeAttrib IsNot Nothing Then
                            FromFields = RecordSourceNodeAttrib.Value
                        Else
                            Throw New Exception("ODIS RecordSource must specify fields to get values from in attribute FromFields, comma delimited.")
                        End If

                        Dim ModuleName As String
                        RecordSourceNodeAttrib = RecordSourceNode.Attributes("ModuleName")
                        If RecordSourceNodeAttrib IsNot Nothing Then
                            ModuleName = RecordSourceNodeAttrib.Value
                        Else
                            Throw New Exception("ODIS RecordSource must specify a ModuleName.")
                        End If


                        NewRS = New ODISRecordSource(TimerIntervalMinutes, EndPoint, ProxyEndPoint, Username, Password, Domain, SiteCode, FromFields, ModuleName)
                    Case "Tiger"
                        Dim FacilityID As String
                        RecordSourceNodeAttrib = RecordSourceNode.Attributes("FacilityID")
                        If RecordSourceNodeAttrib IsNot Nothing Then
                            FacilityID = RecordSourceNodeAttrib.Value
                        Else
                            Throw New Exception("Tiger RecordSource must specify a FacilityID.")
                        End If

                        NewRS = New TigerRecordSource(TimerIntervalMinutes, EndPoint, ProxyEndPoint, Username, Password, Domain, SiteCode, FacilityID)

                    Case "CSG"
                        Dim Token As String
                        RecordSourceNodeAttrib = RecordSourceNode.Attributes("Token")
                        If RecordSourceNodeAttrib IsNot Nothing Then
                            Token = RecordSourceNodeAttrib.Value
                        Else
                            Throw New Exception("CSG RecordSource must specify a Token.")
                        End If
                        Dim PlatformID As String
                        RecordSourceNodeAttrib = RecordSourceNode.Attributes("PlatformID")
                        If RecordSourceNodeAttrib IsNot Nothing Then
                            PlatformID = RecordSourceNodeAttrib.Value
                        Else
                            Throw New Exception("CSG RecordSource must specify a PlatformID.")
                        End If
                        Dim SiteID As String
                        RecordSourceNodeAttrib = RecordSourceNode.Attributes("SiteID")
                        If RecordSourceNodeAttrib IsNot Nothing Then
                            SiteID = RecordSourceNodeAttrib.Value
                        Else
                            Throw New Exception("CSG RecordSource must specify a SiteID.")
                        End If
                        Dim AppVersion As String
                        RecordSourceNodeAttrib = RecordSourceNode.Attributes("AppVersion")
                        If RecordSourceNodeAttrib IsNot Nothing Then
                            AppVersion = RecordSourceNodeAttrib.Value
                        Else
                            Throw New Exception("CSG RecordSource must specify a AppVersion.")
                        End If


                        NewRS = New CSGRecordSource(TimerIntervalMinutes, EndPoint, ProxyEndPoint, Username, Password, Domain, SiteCode, Token, PlatformID, SiteID, AppVersion)
                    Case "Zuercher"
                        ' This type also needs LineNodeName, plus its own RecordSplitter child
                        ' element parsed the same way as for file sources.
                        If LineNodeName = String.Empty Then Throw New NotImplementedException("LineNodeName must be set in the derived class")
                        Dim LineNode As String
                        RecordSourceNodeAttrib = RecordSourceNode.Attributes(LineNodeName)
                        If RecordSourceNodeAttrib IsNot Nothing Then LineNode = RecordSourceNodeAttrib.Value
                        Dim RecordSplitter As RecordSplitter = GetRecordSplitter(RecordSourceNode.SelectSingleNode("RecordSplitter"))
                        NewRS = New ZuercherRecordSource(TimerIntervalMinutes, EndPoint, ProxyEndPoint, Username, Password, Domain, SiteCode, LineNode, RecordSplitter)

                End Select

            ' Takes no attributes.
            Case "ArrayRecordSource"
                NewRS = New ArrayRecordSource
            ' EndPoint, XmlQuery and the attribute named by LineNodeName are all required. The
            ' splitter comes from the RecordSplitter child element.
            Case "SpillmanRecordSource"
                Dim EndPoint As String
                Dim QueryType As String
                Dim LineNode As String

                Dim EndPointNode As XmlAttribute = RecordSourceNode.Attributes("EndPoint")
                If EndPointNode IsNot Nothing Then
                    EndPoint = EndPointNode.Value
                Else
                    Throw New Exception("Endpoint must be specified for Spillman Record Source")
                End If
                Dim QueryNode As XmlAttribute = RecordSourceNode.Attributes("XmlQuery")
                If QueryNode IsNot Nothing Then
                    QueryType = QueryNode.Value
                Else
                    Throw New Exception("Xml Query must be specified for Spillman Record Source")
                End If

                If LineNodeName = String.Empty Then Throw New NotImplementedException("LineNodeName must be set in the derived class")
                Dim LineNodeNode As XmlAttribute = RecordSourceNode.Attributes(LineNodeName)
                If LineNodeNode IsNot Nothing Then
                    LineNode = LineNodeNode.Value
                Else
                    Throw New Exception(LineNodeName & " must be specified for Spillman Record Source")
                End If
                Dim RecordSplitter As RecordSplitter = GetRecordSplitter(RecordSourceNode.SelectSingleNode("RecordSplitter"))
                NewRS = New SpillmanRecordSource(EndPoint, QueryType, LineNode, RecordSplitter)
        End Select
        ' These run after the Select Case so every record source type gets the same optional debug
        ' path and failure behaviour. ContinueAfterFailure uses CBool, so "1" and "True" both
        ' enable it.
        Dim DebugPathNode As XmlNode = RecordSourceNode.Attributes("DebugPath")
        If DebugPathNode IsNot Nothing Then NewRS.DebugPath = DebugPathNode.Value
        Dim ContinueAfterFailureNode As XmlNode = RecordSourceNode.Attributes("ContinueAfterFailure")
        If ContinueAfterFailureNode IsNot Nothing Then NewRS.ContinueAfterFailure = CBool(ContinueAfterFailureNode.Value)
        Return NewRS
    End Function

    ''' <summary>
    ''' Public entry that parses actions for an ordinary field, so PropertyAction entries go to
    ''' PropertyActionsList. It is declared without a return type and returns Object, which is
    ''' Nothing because the overload it calls has no Return. Results arrive only through the two
    ''' lists, which the caller must create; they are added to and never replaced.
    ''' </summary>
    Public Function ParseActions(ByVal ActionsNode As XmlNode, ByVal Field As ImportField, ByRef PropertyActionsList As PropertyActionList, ByRef PostDBUpdateActionsList As ActionList)
        Return ParseActions(ActionsNode, Field, PropertyActionsList, PostDBUpdateActionsList, False)
    End Function

    ''' <summary>
    ''' Walks the element children of an Actions node. For each one it parses the Conditions child
    ''' first, then builds the action named by Type and adds it to one of the two lists.
    ''' PropertyAction and AppendPropertyAction go to PropertyActionsList; every other type goes to
    ''' PostDBUpdateActionsList. IsPostDBProperty redirects PropertyAction alone to the post-update
    ''' list. A Nothing ActionsNode does nothing, and an unknown Type is skipped without error.
    ''' </summary>
    Protected Function ParseActions(ByVal ActionsNode As XmlNode, ByVal Field As ImportField, ByRef PropertyActionsList As PropertyActionList, ByRef PostDBUpdateActionsList As ActionList, ByVal IsPostDBProperty As Boolean)
        If ActionsNode IsNot Nothing Then
            For Each ActionNode As XmlNode In ActionsNode.ChildNodes
                ' Comment and whitespace nodes are skipped; only elements count as actions.
                If ActionNode.NodeType = XmlNodeType.Element Then
                    Dim Conditions As ActionCondition() = ParseActionConditions(ActionNode.SelectSingleNode("Conditions"))

                    Select Case ActionNode.Attributes("Type").Value
                        Case "PropertyAction"
                            Dim OverValue As XmlNode = ActionNode.Attributes("ByPassValue")
                            Dim ByPassValue As Object
                            If OverValue IsNot Nothing Then ByPassValue = OverValue.Value
                            ' DataType names a type in the executing assembly, prefixed with the
                            ' root namespace and a dot. Assembly.GetType returns Nothing instead
                            ' of throwing when no such type exists. ByPassValue stays Nothing when
                            ' absent.
                            Dim PropertyAction As New PropertyAction(Field, ActionNode.Attributes("PropertyName").Value, Assembly.GetExecutingAssembly.GetType("libLockdown." & ActionNode.Attributes("DataType").Value), Conditions, ByPassValue)
                            If IsPostDBProperty Then
                                PostDBUpdateActionsList.Add(PropertyAction)
                            Else
                                PropertyActionsList.Add(PropertyAction)
                            End If
                        Case "RestrictionAssignAction"
                            Dim RestrictionName As String
                            Dim restNameNode As XmlNode = ActionNode.Attributes("RestrictionName")
                            If restNameNode IsNot Nothing Then RestrictionName = restNameNode.Value
                            Dim RemoveAfterDays As Integer
                            Dim restRemAfterNode As XmlNode = ActionNode.Attributes("RemoveAfterDays")
                            If restRemAfterNode IsNot Nothing Then
                                ' IsNumeric accepts fractional text, so "2.5" passes and CInt
                                ' rounds it to the even neighbour, giving 2. Text like "two"
                                ' throws. When the attribute is absent, RemoveAfterDays stays 0.
                                If IsNumeric(restRemAfterNode.Value) Then
                                    RemoveAfterDays = CInt(restRemAfterNode.Value)
                                Else
                                    Throw New Exception("Remove after days must be numeric")
                                End If
                            End If
                            PostDBUpdateActionsList.Add(New RestrictionAssignAction(Field, Conditions, RestrictionName, RemoveAfterDays))
                        Case "RestrictionRemoveAction"
                            Dim RestrictionName As String
                            Dim restNameNode As XmlNode = ActionNode.Attributes("RestrictionName")
                            ' RestrictionName is optional for both restriction actions and stays
                            ' Nothing when absent.
                            If restNameNode IsNot Nothing Then RestrictionName = restNameNode.Value
                            PostDBUpdateActionsList.Add(New RestrictionRemoveAction(Field, Conditions, RestrictionName))
                        Case "CloseAction"
                            PostDBUpdateActionsList.Add(New CloseAction(Field, Conditions))
                        Case "IgnoreRecordAction"
                            PostDBUpdateActionsList.Add(New IgnoreRecordAction(Field, Conditions))
                        Case "AppendPropertyAction"
                            ' Always added to PropertyActionsList, whatever IsPostDBProperty says.
                            Dim AppendPropertyAction As New AppendPropertyAction(Field, ActionNode.Attributes("PropertyName").Value, Assembly.GetExecutingAssembly.GetType("libLockdown." & ActionNode.Attributes("DataType").Value), Conditions)
                            PropertyActionsList.Add(AppendPropertyAction)
                        Case "BillingAction"
                            ' Amount is converted to hundredths: CDec("12.50")*100 is 1250.
                            ' Convert.ToInt32 rounds a half to the even neighbour, so "12.345"
                            ' becomes 1234.5 and then 1234. FundName, Amount and Comment are all
                            ' required.
                            Dim BillingAction As New BillingAction(Field, Conditions, ActionNode.Attributes("FundName").Value, Convert.ToInt32(CDec(ActionNode.Attributes("Amount").Value) * 100), ActionNode.Attributes("Comment").Value)
                            PostDBUpdateActionsList.Add(BillingAction)
                        Case "FieldBillingAction"
                            Dim BillingAction As New FieldBillingAction(Field, Conditions)
                            PostDBUpdateActionsList.Add(BillingAction)
                        Case "ReleaseAction"
                            Dim releaseProp As Boolean = False
                            Dim ReleaseNode As XmlNode = ActionNode.Attributes("ReleaseProperty")
                            ' Boolean.TryParse accepts only true or false text, in any case,
                            ' unlike the CBool used elsewhere. "1" or any other text leaves
                            ' releaseProp False instead of throwing.
                            If ReleaseNode IsNot Nothing Then Boolean.TryParse(ReleaseNode.Value, releaseProp)
                            PostDBUpdateActionsList.Add(New ReleaseAction(Field, Conditions, releaseProp))
                        Case "ImportBalanceAction"
                            Dim sDataType As String
                            Dim DataTypeNode As XmlNode = ActionNode.Attributes("DataType")
                            If DataTypeNode IsNot Nothing Then
                                sDataType = DataTypeNode.Value
                            Else
                                Throw New Exception("Must specify DataType in Import Balance Action")
                            End If

                            ' Only the exact strings Integer and Decimal are accepted, and the
                            ' value is passed on as text.
                            Select Case sDataType
                                Case "Integer", "Decimal" 'Nothing to do in this case
                                Case Else
                                    Throw New Exception("DataType is not supported in Import Balance Action")
                            End Select

                            PostDBUpdateActionsList.Add(New BalanceImportAction(Field, Conditions, sDataType))
                        Case "AddWithTranID"
                            Dim sDataType As String
                            Dim DataTypeNode As XmlNode = ActionNode.Attributes("DataType")
                            If DataTypeNode IsNot Nothing Then
                                sDataType = DataTypeNode.Value
                            Else
                                Throw New Exception("Must specify DataType in Import Balance Action")
                            End If

                            Select Case sDataType
                                Case "Integer", "Decimal" 'Nothing to do in this case
                                Case Else
                                    Throw New Exception("DataType is not supported in Add With Transaction ID Action")
                            End Select

                            ' The action is built before AmountField and IDField are checked. If
                            ' either is missing, the exception keeps the action out of both
                            ' ActionsNeedingFieldInjection and the list.
                            Dim AddWithTranId As New AddWithTranID(Field, Conditions, sDataType)

                            Dim intAmountField As Integer
                            Dim intTranIDField As Integer

                            Dim oAmountNode As XmlNode = ActionNode.Attributes("AmountField")
                            If oAmountNode IsNot Nothing Then
                                ' CInt rounds fractional text and throws InvalidCastException on
                                ' non-numeric text.
                                intAmountField = CInt(oAmountNode.Value)
                            Else
                                Throw New Exception("Must specify Amount Field in Add With Transaction ID Action")
                            End If

                            Dim oIDNode As XmlNode = ActionNode.Attributes("IDField")
                            If oIDNode IsNot Nothing Then
                                intTranIDField = CInt(oIDNode.Value)
                            Else
                                Throw New Exception("Must specify Transaction ID Field in Add With Transaction ID Action")
                            End If

                            ' Registers the two field indexes against this action instance, amount
                            ' first and transaction ID second, before the action joins the
                            ' post-update list.
                            ActionsNeedingFieldInjection.Add(AddWithTranId, New Integer() {intAmountField, intTranIDField})

                            PostDBUpdateActionsList.Add(AddWithTranId)

                        Case "ResidentEventAction"
                            Dim ActionName As String

                            Dim oActionNameNode As XmlNode = ActionNode.Attributes("ActionName")
                            ' ActionName is optional and stays Nothing when absent.
                            If oActionNameNode IsNot Nothing Then ActionName = oActionNameNode.Value
                            PostDBUpdateActionsList.Add(New ResidentEventAction(Field, Conditions, ActionName, 1))
                        Case "PerDiemFeeAction"
                            ' Uses the same conversion to hundredths as BillingAction; Duration is
                            ' passed as raw text.
                            Dim perDiemAction As New PerDiemFeeAction(Field, Conditions, ActionNode.Attributes("FundName").Value, Convert.ToInt32(CDec(ActionNode.Attributes("Amount").Value) * 100), ActionNode.Attributes("Duration").Value)
                            PostDBUpdateActionsList.Add(perDiemAction)
                    End Select
                End If
            Next
        End If

    End Function

    ''' <summary>
    ''' Builds the splitter named by the Type attribute of a RecordSplitter element. The element
    ''' must exist, because its Type is read without a null check; an unrecognised Type returns
    ''' Nothing. Params is a scratch array for the delimiter pair used by the two delimited cases.
    ''' </summary>
    Private Function GetRecordSplitter(ByVal RecordSplitterNode As XmlNode) As RecordSplitter
        Dim NewRS As RecordSplitter
        Dim Params() As Object
        Select Case RecordSplitterNode.Attributes("Type").Value
            Case "DelimitedRecordSplitter"
                ReDim Params(1)
                Dim DelimiterNode As XmlAttribute = RecordSplitterNode.Attributes("Delimiter")
                If DelimiterNode IsNot Nothing Then
                    Params(0) = RecordSplitterNode.Attributes("Delimiter").Value
                Else
                    Params(0) = String.Empty
                End If
                Dim TextDelimiterNode As XmlAttribute = RecordSplitterNode.Attributes("TextDelimiter")
                If TextDelimiterNode IsNot Nothing Then
                    ' A text delimiter longer than one character is refused, so CChar, which keeps
                    ' only the first character, drops nothing.
                    If TextDelimiterNode.Value.Length > 1 Then Throw New Exception("Text delimiter must only be 1 character")
                    Params(1) = TextDelimiterNode.Value
                Else
                    Params(1) = String.Empty
                End If

                ' The field delimiter can be several characters and is passed as a String; only
                ' the text delimiter is narrowed to a Char.
                NewRS = New DelimitedRecordSplitter(CStr(Params(0)), CChar(Params(1)))

            Case "DelimitedCombiningRecordSplitter"
                ReDim Params(2)
                Dim DelimiterNode As XmlAttribute = RecordSplitterNode.Attributes("Delimiter")
                If DelimiterNode IsNot Nothing Then
                    Params(0) = RecordSplitterNode.Attributes("Delimiter").Value
                Else
                    Params(0) = String.Empty
                End If
                Dim TextDelimiterNode As XmlAttribute = RecordSplitterNode.Attributes("TextDelimiter")
                If TextDelimiterNode IsNot Nothing Then
                    If TextDelimiterNode.Value.Length > 1 Then Throw New Exception("Text delimiter must only be 1 character")
                    Params(1) = TextDelimiterNode.Value
                Else
                    Params(1) = String.Empty
                End If
                ' This type requires a Combinations child. Each Combination element names source
                ' field indexes and one destination index.
                Dim CombinationsNode As XmlNode = RecordSplitterNode.SelectSingleNode("Combinations")
                Dim CombinationList As New ArrayList
                For Each CombinationNode As XmlNode In CombinationsNode.SelectNodes("Combination")
                    Dim SourceFieldsList As New ArrayList
                    Dim SourceIndexes As String = CombinationNode.Attributes("SourceIndexes").Value
                    ' A missing SourceIndexes attribute throws NullReferenceException at .Value;
                    ' this check rejects one that is present but empty. The same applies to
                    ' DestinationIndex below.
                    If SourceIndexes Is Nothing OrElse SourceIndexes = String.Empty Then Throw New Exception("Source Indexes must be specified for Delimited Combining Record Splitter")
                    Dim DestinationIndex As String = CombinationNode.Attributes("DestinationIndex").Value
                    If DestinationIndex Is Nothing OrElse DestinationIndex = String.Empty Then Throw New Exception("Destination Index must be specified for Delmiited Combining Record Splitter")
                    ' Indexes are separated by single spaces, so "2 5 7" gives {2, 5, 7}. Two
                    ' spaces in a row produce an empty entry, which CInt rejects with
                    ' InvalidCastException.
                    For Each SourceIndex As String In SourceIndexes.Split(" "c)
                        SourceFieldsList.Add(CInt(SourceIndex))
                    Next
                    ' Example: SourceIndexes="3 4" with DestinationIndex="3" yields
                    ' FieldCombination({3, 4}, 3). ToArray with GetType(Integer) builds a typed
                    ' array, so the CType to Integer() succeeds.
                    CombinationList.Add(New FieldCombination(CType(SourceFieldsList.ToArray(GetType(Integer)), Integer()), CInt(DestinationIndex)))
                Next

                NewRS = New DelimitedCombiningRecordSplitter(CStr(Params(0)), CChar(Params(1)), CType(CombinationList.ToArray(GetType(FieldCombination)), FieldCombination()))

            Case "FixedWidthRecordSplitter"
                Dim ColumnWidths As New ArrayList
                Dim StartingPoints As New ArrayList
                ' Each element child is one column, in document order. StartingPoints and
                ' ColumnWidths stay parallel, so entry i of each describes the same column; child
                ' element names are not checked.
                For Each ColumnNode As XmlNode In RecordSplitterNode.ChildNodes
                    If ColumnNode.NodeType = XmlNodeType.Element Then
                        ' CType to Short rounds fractional text and throws OverflowException above
                        ' 32767, so widths and offsets must fit in a Short.
                        ColumnWidths.Add(CType(ColumnNode.Attributes("ColumnWidth").Value, Short))
                        StartingPoints.Add(CType(ColumnNode.Attributes("StartingPoint").Value, Short))
                        ' The range checks run after the values are added, but a failure throws
                        ' out of the method, so no splitter is built from those values.
                        If CDbl(ColumnNode.Attributes("ColumnWidth").Value) < 1 Then Throw New Exception("Column Width cannot be less than 1")
                        If CDbl(ColumnNode.Attributes("StartingPoint").Value) < 0 Then Throw New Exception("Starting Point cannot be negative")
                    End If
                Next

                NewRS = New FixedWidthRecordSplitter(StartingPoints, ColumnWidths)
            Case "XMLRecordSplitter"
                ' The splitter's child nodes, not its attributes, carry the XML schema; an element
                ' with no children is refused.
                If Not RecordSplitterNode.HasChildNodes Then Throw New Exception("Xml schema not specified in splitter.")
                NewRS = New XMLRecordSplitter(RecordSplitterNode.ChildNodes)

        End Select


        Return NewRS
    End Function

    ''' <summary>
    ''' Turns the element children of a Conditions node into an ActionCondition array, in document
    ''' order. A missing Conditions node gives an empty array, not Nothing. The shared attributes
    ''' (DataType, ContinuationType, InvertResult, PropertyName, MultiValueFieldIndex, MatchValues)
    ''' are read for every condition before Type picks the class. An unknown Type is skipped.
    ''' </summary>
    Private Function ParseActionConditions(ByVal ConditionNodes As XmlNode) As ActionCondition()
        Dim ConditionList As New ArrayList
        If ConditionNodes IsNot Nothing Then
            For Each ConditionNode As XmlNode In ConditionNodes.ChildNodes
                If ConditionNode.NodeType = XmlNodeType.Element Then
                    Dim ConditionType As String = ConditionNode.Attributes("Type").Value
                    Dim fIgnoreCase As Boolean
                    Dim sMatchValues As String

                    Dim FieldPropertyType As Type = Nothing
                    Dim oFieldPropertyTypeNode As XmlNode = ConditionNode.Attributes("DataType")
                    If oFieldPropertyTypeNode IsNot Nothing Then
                        ' Resolved the same way as an action DataType; an unknown name leaves
                        ' FieldPropertyType as Nothing.
                        FieldPropertyType = Assembly.GetExecutingAssembly.GetType("libLockdown." & oFieldPropertyTypeNode.Value)
                    End If

                    ' Continuation defaults to And. The attribute is matched case-insensitively,
                    ' and any value other than and or or keeps the default without error.
                    Dim Continuation As ActionCondition.ContinuationTypes = ActionCondition.ContinuationTypes.And
                    Dim ContinuationNode As XmlNode = ConditionNode.Attributes("ContinuationType")
                    If ContinuationNode IsNot Nothing Then
                        If String.Compare(ContinuationNode.Value, "and", True) = 0 Then
                            Continuation = ActionCondition.ContinuationTypes.And
                        ElseIf String.Compare(ContinuationNode.Value, "or", True) = 0 Then
                            Continuation = ActionCondition.ContinuationTypes.Or
                        End If
                    End If
                    Dim Invert As Boolean = False
                    Dim InvertNode As XmlNode = ConditionNode.Attributes("InvertResult")
                    If InvertNode IsNot Nothing Then
                        Invert = CBool(InvertNode.Value)
                    End If

                    Dim sFieldPropertyName As String = String.Empty
                    Dim oFieldPropertyNameNode As XmlNode = ConditionNode.Attributes("PropertyName")
                    If oFieldPropertyNameNode IsNot Nothing Then sFieldPropertyName = oFieldPropertyNameNode.Value
                    Dim intMultiValueFieldIndex As Integer = 0
                    Dim multFieldIndexNode As XmlNode = ConditionNode.Attributes("MultiValueFieldIndex")

                    If multFieldIndexNode IsNot Nothing Then
                        ' Non-numeric text is ignored and the index stays 0. Numeric text goes
                        ' through CInt, so "1.5" rounds to 2.
                        If IsNumeric(multFieldIndexNode.Value) Then intMultiValueFieldIndex = CInt(multFieldIndexNode.Value)
                    End If

                    'Values should be : delimited
                    sMatchValues = String.Empty
                    Dim SourceValueNode As XmlNode = ConditionNode.Attributes("MatchValues")
                    If SourceValueNode IsNot Nothing Then sMatchValues = SourceValueNode.Value
                    Select Case ConditionType
                        ' The list match receives no multi-value index, unlike the single string
                        ' match below.
                        Case "StringListMatchCondition"
                            fIgnoreCase = False
                            Dim ignoreCaseNode As XmlNode = ConditionNode.Attributes("IgnoreCase")
                            If ignoreCaseNode IsNot Nothing Then fIgnoreCase = CBool(ignoreCaseNode.Value)
                            ConditionList.Add(New StringListMatchCondition(Invert, Continuation, sFieldPropertyName, FieldPropertyType, sMatchValues, fIgnoreCase))
                        Case "StringMatchCondition"
                            fIgnoreCase = False
                            Dim ignoreCaseNode As XmlNode = ConditionNode.Attributes("IgnoreCase")
                            If ignoreCaseNode IsNot Nothing Then fIgnoreCase = CBool(ignoreCaseNode.Value)
                            ConditionList.Add(New StringMatchCondition(Invert, Continuation, sFieldPropertyName, FieldPropertyType, sMatchValues, fIgnoreCase, intMultiValueFieldIndex))
                        Case "IntMatchCondition"
                            ConditionList.Add(New IntMatchCondition(Invert, Continuation, sFieldPropertyName, FieldPropertyType, sMatchValues, intMultiValueFieldIndex))
                        Case "BooleanMatchCondition"
                            ConditionList.Add(New BooleanMatchCondition(Invert, Continuation, sFieldPropertyName, FieldPropertyType, sMatchValues, intMultiValueFieldIndex))
                        Case "DateMatchCondition"
                            Dim timespan As String = String.Empty
                            Dim baseDate As String = String.Empty
                            Dim tsNode As XmlNode = ConditionNode.Attributes("TimeSpan")
                            If tsNode IsNot Nothing Then timespan = tsNode.Value
                            Dim bdNode As XmlNode = ConditionNode.Attributes("BaseDate")
                            If bdNode IsNot Nothing Then baseDate = bdNode.Value
                            ' Without MatchType, the enum keeps its default value. Enum.Parse is
                            ' case-sensitive and throws on an unknown name. TimeSpan and BaseDate
                            ' are passed as raw text, empty when absent.
                            Dim type As DateMatchCondition.DateMatchType = Nothing
                            Dim typeNode As XmlNode = ConditionNode.Attributes("MatchType")
                            If typeNode IsNot Nothing Then type = CType([Enum].Parse(GetType(DateMatchCondition.DateMatchType), typeNode.Value), DateMatchCondition.DateMatchType)
                            ConditionList.Add(New DateMatchCondition(Invert, Continuation, sFieldPropertyName, FieldPropertyType, type, timespan, baseDate))
                        Case "IntGreaterThanCondition"
                            ConditionList.Add(New IntGreaterThanCondition(Invert, Continuation, sFieldPropertyName, FieldPropertyType, sMatchValues, intMultiValueFieldIndex))
                        Case "IntLessThanCondition"
                            ConditionList.Add(New IntLessThanCondition(Invert, Continuation, sFieldPropertyName, FieldPropertyType, sMatchValues, intMultiValueFieldIndex))
                        Case "IntNoMatchCondition"
                            ConditionList.Add(New IntNoMatchCondition(Invert, Continuation, sFieldPropertyName, FieldPropertyType, sMatchValues, intMultiValueFieldIndex))
                    End Select
                End If
            Next
        End If

        ' ToArray with the element type produces a typed array, so the CType to ActionCondition()
        ' succeeds.
        Return CType(ConditionList.ToArray(GetType(ActionCondition)), ActionCondition())
    End Function

    ''' <summary>
    ''' Processes each Field element in four steps. It parses the Parser children, in document
    ''' order, into the field's parser array and builds an ImportField at the given Index. It then
    ''' appends that field to DataFields and records it as IdentityField when IsIdentity is true.
    ''' Finally it parses the field's Actions through the public ParseActions overload.
    ''' IdentityField must be Nothing on entry; otherwise the first identity field throws.
    ''' </summary>
    Protected Function ParseDataFields(ByVal FieldsNode As XmlNode, ByRef IdentityField As ImportField, ByRef DataFields As ImportFieldList, ByRef PropertyActions As PropertyActionList, ByRef PostDBUpdateFieldActions As ActionList)
        For Each FieldNode As XmlNode In FieldsNode.ChildNodes
            If FieldNode.NodeType = XmlNodeType.Element Then
                Dim parsers As New ArrayList
                For Each ParserNode As XmlNode In FieldNode.SelectNodes("Parser")
                    parsers.Add(ParseParser(ParserNode))
                Next
                Dim indexNode As XmlAttribute = FieldNode.Attributes("Index")
                If indexNode Is Nothing Then Throw New Exception("Field index must be specified")
                ' Index goes through CInt, so fractional text rounds and non-numeric text throws.
                ' A field with no Parser children gets an empty parser array.
                Dim NewField As ImportField = New ImportField(CType(parsers.ToArray(GetType(FieldParser)), FieldParser()), CInt(indexNode.Value))
                DataFields.Add(NewField)
                Dim isIdentityNode As XmlNode = FieldNode.Attributes("IsIdentity")
                ' An empty IsIdentity counts as False and never reaches CBool, which would throw
                ' InvalidCastException on empty text.
                If isIdentityNode IsNot Nothing AndAlso isIdentityNode.Value.Length > 0 AndAlso CBool(isIdentityNode.Value) Then
                    If IdentityField Is Nothing Then
                        IdentityField = NewField
                    Else
                        Throw New Exception("Multiple Identity fields specified")
                    End If
                End If

                'Parse Actions for the field
                ParseActions(FieldNode.SelectSingleNode("Actions"), NewField, PropertyActions, PostDBUpdateFieldActions)
            End If
        Next
    End Function


    ''' <summary>
    ''' Walks a compiled schema element and its sequence children recursively, reading each
    ''' attribute name into a local. An element whose type is not complex, or whose content is not a
    ''' sequence, raises an exception inside the Try. That exception ends only that branch, since
    ''' the Catch just copies the text into a local.
    ''' </summary>
    Private Sub DebugXmlSchemaElement(ByVal Element As XmlSchemaElement)
        Try
            Dim ComplexType As XmlSchemaComplexType = CType(Element.ElementType, XmlSchemaComplexType)
            If ComplexType.AttributeUses.Count > 0 Then
                Dim AttributeEnumerator As IDictionaryEnumerator = ComplexType.AttributeUses.GetEnumerator
                While AttributeEnumerator.MoveNext
                    Dim Attribute As XmlSchemaAttribute = CType(AttributeEnumerator.Value, XmlSchemaAttribute)
                    Dim sAttributeName As String = Attribute.Name
                End While
            End If
            Dim es As XmlSchemaSequence = CType(ComplexType.ContentTypeParticle, XmlSchemaSequence)
            For Each ChildElement As XmlSchemaElement In es.Items
                DebugXmlSchemaElement(ChildElement)
            Next
        Catch ex As Exception
            Dim sEx As String = ex.ToString
        End Try
    End Sub


    ''' <summary>
    ''' Handles both schema-compilation and document-validation events. Each message is appended to
    ''' the shared error text after two line breaks, with the line and position of the reader stored
    ''' in _LineInfo, and is then written to debug output with its severity. Because a handler is
    ''' attached, the reader reports errors here instead of throwing, so later errors are collected
    ''' too.
    ''' </summary>
    Public Shared Sub ValidationCallback(ByVal sender As Object, ByVal args As ValidationEventArgs)
        _XMLValidationErrors &= vbCrLf & vbCrLf & "Error at line " & _LineInfo.LineNumber & " position " & _LineInfo.LinePosition & " :" & args.Message
        Debug.WriteLine(args.Severity & " " & args.Message)
    End Sub

    ''' <summary>
    ''' Validates a template stream against an XSD embedded in this assembly as a manifest resource,
    ''' with xsdPath as the resource name rather than a file path. It rewinds the stream first, so
    ''' the stream must be seekable, and it leaves the stream read to the end. All errors are
    ''' gathered through ValidationCallback and thrown together as one Exception; with no errors it
    ''' returns normally.
    ''' </summary>
    Public Sub ValidateXMLSchema(ByVal Template As System.IO.Stream, ByVal xsdPath As String)
        ' Reset first so messages from an earlier run are not reported again.
        _XMLValidationErrors = String.Empty
        Dim thisAsm As Assembly = Reflection.Assembly.GetExecutingAssembly
        Dim xsdTextReader As New XmlTextReader(thisAsm.GetManifestResourceStream(xsdPath))
        Dim xsdCollection As New XmlSchemaCollection
        AddHandler xsdCollection.ValidationEventHandler, AddressOf ValidationCallback
        ' Schema compile errors also reach ValidationCallback, because the handler is attached
        ' before Add.
        xsdCollection.Add(Nothing, xsdTextReader)


        ' Document validation runs only if the schema collection holds at least one schema.
        If xsdCollection.Count > 0 Then
            ' Rewinds to the start; a stream already at position 0 is left as it is.
            If Template.Position > 0 Then Template.Position = 0
            Dim textReader As New XmlTextReader(Template)
            Dim XMLReaderValidate As New XmlValidatingReader(textReader)
            ' With no resolver, external DTDs or schema locations referenced by the template are
            ' not fetched.
            XMLReaderValidate.XmlResolver = Nothing
            ' Stored before reading starts, so the callback can report where in the template each
            ' error occurs.
            _LineInfo = CType(XMLReaderValidate, IXmlLineInfo)
            XMLReaderValidate.ValidationType = ValidationType.Schema
            XMLReaderValidate.Schemas.Add(xsdCollection)
            AddHandler XMLReaderValidate.ValidationEventHandler, AddressOf ValidationCallback
            ' Reading every node to the end drives validation; the loop body is empty because each
            ' Read raises any validation events.
            While XMLReaderValidate.Read

            End While
        End If

        ' All messages are thrown together as one text; it starts with the line breaks the
        ' callback puts before each message.
        If _XMLValidationErrors.Length > 0 Then Throw New Exception(_XMLValidationErrors)
    End Sub

End Class
End Namespace
