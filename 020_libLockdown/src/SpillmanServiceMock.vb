' Test double for the records service that answers each XML request with the text of a file on
' disk. processXMLDocument parses the request and looks for known table elements in a fixed
' priority order. For the first table present whose file has non-empty content, it returns that
' file's text. Reply files are named from the public FileName field plus the table name, so tests
' choose a scenario by setting FileName before calling. URL, Credentials and PreAuthenticate only
' store what callers set.
Imports System.IO
Imports System.Xml
Public Class SpillmanServiceMock
    Implements ISpillmanService

    Private _URL As String
    Private _Credentials As System.Net.ICredentials
    Private _PreAuthenticate As Boolean
    ''' <summary>
    ''' Set by tests to choose the scenario; a trailing ".xml" is tolerated because
    ''' processXMLDocument strips it before building file names.
    ''' </summary>
    Public FileName As String = ""


    'Full name of the table
    Private _MainNamesTable As String = "MainNamesTable"
    Private _JailInmateTable As String = "JailInmateTable"
    Private _JailLocationTable As String = "JailLocationTable"
    Private _JailBedDetail As String = "JailBedDetail"
    Private _MainBookingTable As String = "MainBookingTable"

    Public Property URL As String Implements ISpillmanService.URL
        Get
            Return _URL
        End Get
        Set(value As String)
            _URL = value
        End Set
    End Property

    Public Property Credentials As Net.ICredentials Implements ISpillmanService.Credentials
        Get
            Return _Credentials
        End Get
        Set(value As Net.ICredentials)
            _Credentials = value
        End Set
    End Property

    Public Property PreAuthenticate As Boolean Implements ISpillmanService.PreAuthenticate
        Get
            Return _PreAuthenticate
        End Get
        Set(value As Boolean)
            _PreAuthenticate = value
        End Set
    End Property

    ''' <summary>
    ''' LoadXml throws on malformed input, so a bad request fails before any file is read.
    ''' </summary>
    Public Function processXMLDocument(xml As String) As <System.Xml.Serialization.SoapElement("processXMLDocumentReturn")> String Implements ISpillmanService.processXMLDocument
        Dim Result As String = ""
        Dim Dom As New XmlDocument()
        Dom.LoadXml(xml)

        'Check main names table
        FileName = FileName.Replace(".xml", "")
        ' JailInmateTable is tried first, so a request containing both it and MainNamesTable gets
        ' the JailInmateTable file; a later table is tried only when earlier ones are absent or
        ' their files are empty.
        Result = GetResultForTagName(Dom, _JailInmateTable)
        If Result = "" Then
            Result = GetResultForTagName(Dom, _MainNamesTable)
        End If
        If Result = "" Then
            Result = GetResultForTagName(Dom, _JailLocationTable)
        End If
        If Result = "" Then
            Result = GetResultForTagName(Dom, _JailBedDetail)
        End If
        If Result = "" Then
            Result = GetResultForTagName(Dom, _MainBookingTable)
        End If

        ' Returns an empty string when the request contains none of the five table elements.
        Return Result
    End Function

    Private Function GetResultForTagName(RequestXml As XmlDocument, TagName As String) As String
        ' Matches elements anywhere in the document by exact, case-sensitive name. Example:
        ' FileName "Case1" and a request containing a JailBedDetail element read
        ' "Case1_JailBedDetail.xml".
        Dim ListOfNodes As XmlNodeList = RequestXml.GetElementsByTagName(TagName)
        If ListOfNodes.Count > 0 Then
            Return GetFileAsString($"{FileName}_{TagName}.xml")
        End If
        Return ""
    End Function

    Private Function GetFileAsString(name As String) As String
        Dim XMLResult As String = ""
        ' The path is resolved against the current working directory unless FileName holds a full
        ' path; a missing file throws instead of falling through to the next table.
        If File.Exists(name) Then
            XMLResult = File.ReadAllText(name)
        Else
            Throw New Exception($"The file {name} does not exist.")
        End If
        Return XMLResult
    End Function

    ''' <summary>
    ''' Builds a single-record MainNamesTable fragment from fixed values; the inner fields come from
    ''' one multi-line literal, so its line breaks and indentation are part of the returned text.
    ''' </summary>
    Private Function GetInmates() As String
        Dim TestXML As String = "<MainNamesTable>"
        TestXML += "<InmateNameNumber>1</InmateNameNumber>
        <LocationDesignation>A,B,C,D</LocationDesignation>
        <NameNumber>1</NameNumber>
        <Number>1</Number>
        <FirstName>Robert</FirstName>
        <MiddleName>Alpha</MiddleName>
        <LastName>Beans</LastName>
        <BirthDate>1-1-1990</BirthDate>
        <CurrentLocation></CurrentLocation>
        <LocationNumber>1</LocationNumber>
        <Sex>M</Sex>
        <RaceCategory>W</RaceCategory>
        <SocSecNumber>123-12-1234</SocSecNumber>
        <DriverLicenseState>AR</DriverLicenseState>
        <DriverLicenseNumber>123456</DriverLicenseNumber>
        <StreetAddress>1234 Street</StreetAddress>
        <CityOfResidence>Jonesboro</CityOfResidence>
        <StateAbbreviation>AR</StateAbbreviation>
        <ZIPCode>72401</ZIPCode>
        <BedIdName>1</BedIdName>
        <AssignedTo>1</AssignedTo>"
        TestXML += "</MainNamesTable>"
        Return TestXML
    End Function

End Class
