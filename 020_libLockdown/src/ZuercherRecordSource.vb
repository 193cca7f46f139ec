' Web service record source that downloads one XML document from the endpoint, passing the
' credentials as query parameters. Each child of a top-level node named as the resident tag
' becomes an UnparsedRecord handled by the given splitter.
Imports System.Xml
Imports libLockdown.GenericImport

Public Class ZuercherRecordSource
    Inherits GenericImport.WSRecordSource

    Private _RecordSplitter As RecordSplitter
    Private _ResidentTagName As String

    Public Sub New(ByVal TimerIntervalMinutes As Integer, ByVal EndPoint As String, ByVal ProxyEndPoint As String, ByVal Username As String, ByVal Password As String, ByVal Domain As String, ByVal SiteCode As String, ByVal ResidentNode As String, ByVal Splitter As RecordSplitter)
        MyBase.New(TimerIntervalMinutes, EndPoint, ProxyEndPoint, Username, Password, Domain, SiteCode)
        ' The tag and the splitter are required, and a missing one fails at construction.
        If ResidentNode Is Nothing OrElse ResidentNode.Trim.Length = 0 Then
            Throw New Exception("ResidentNode must be specified")
        End If

        _ResidentTagName = ResidentNode

        If Splitter Is Nothing Then
            Throw New Exception("RecordSplitter must be specified")
        End If

        _RecordSplitter = Splitter
    End Sub

    Public Overrides Function FetchRecords() As System.Collections.ArrayList
        ' Credentials are URL-escaped, and a Nothing value becomes empty.
        Dim psURLToCall = EndPoint & "?username=" & System.Uri.EscapeDataString(If(Username, String.Empty)) & "&password=" & System.Uri.EscapeDataString(If(Password, String.Empty))

        Dim tempList = New ArrayList

        Dim DataString As XmlDocument = New XmlDocument

        If psURLToCall IsNot Nothing Then
            Try
                ' Clearing the resolver stops external DTDs and entities from being fetched.
                DataString.XmlResolver = Nothing
                DataString.Load(psURLToCall)

                For Each OffenderNode As XmlNode In DataString.ChildNodes
                    ' The node name is lower-cased and trimmed but the tag is not, so ResidentNode
                    ' must be given in lower case.
                    If OffenderNode.Name.ToLower.Trim = _ResidentTagName Then
                        For Each InmateList As XmlNode In OffenderNode.ChildNodes
                            tempList.Add(New UnparsedRecord(InmateList.OuterXml, _RecordSplitter))
                        Next
                    End If
                Next

                _Records = DirectCast(tempList.ToArray(GetType(UnparsedRecord)), UnparsedRecord())
            Catch ex As Exception
                ' On error, Failure is called and the error is logged; the records gathered so far
                ' are returned and _Records is not reassigned.
                Failure()
                EventLogEntry(Me.GetType, ex.Message, EventLogType.Error)
            End Try

        End If

        Return tempList
    End Function

End Class
