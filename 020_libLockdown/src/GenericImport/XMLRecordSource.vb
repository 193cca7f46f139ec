' Loads an XML stream and makes each element with the configured tag name into an unparsed record
' that holds its markup and the shared splitter. On a load error it closes the stream, calls
' Failure, logs the message and calls itself again.
Imports System.IO
Imports System.Xml

Namespace GenericImport
    Public Class XMLRecordSource
        Inherits FileRecordSource
        'This class modified for load of a well formed XML file
        'Stream is loaded into XMLDocument, returns all Nodes matching node name specified via ResidentNode 
        Private _ResidentTagName As String

#Region " Initialization "
        Public Sub New(ByVal RecordStreamSource As StreamSource, ByVal Splitter As RecordSplitter, ByVal LineSkips As Integer, ByVal ResidentNode As String)
            MyBase.New(RecordStreamSource, Splitter, LineSkips)
            ' Whitespace-only names are rejected, but the untrimmed name is stored.
            If (ResidentNode Is Nothing OrElse ResidentNode.Trim.Length = 0) Then Throw New Exception("ResidentNode must be specified")
            _ResidentTagName = ResidentNode
        End Sub
#End Region

#Region " Load "
        Protected Overrides Function LoadRecordsFromSource() As Boolean
            Dim objStream As System.IO.Stream = _RecordStreamSource.GetStream
            If Not (objStream Is Nothing) Then
                'Set the file name
                _CurrentFileName = _RecordStreamSource.CurrentSourceName
                Try
                    Dim arrRecordLines As New ArrayList
                    Dim objNode As System.Xml.XmlNode
                    Dim xmlDoc As New XmlDocument
                    ' With no resolver, external DTDs and entities are not fetched.
                    xmlDoc.XmlResolver = Nothing

                    xmlDoc.Load(objStream)
                    ' Matches at any depth in document order, so nested matches become separate
                    ' records.
                    Dim objList As XmlNodeList = xmlDoc.GetElementsByTagName(_ResidentTagName)
                    'Get the enumerator for the nodelist
                    For Each objNode In objList
                        arrRecordLines.Add(New UnparsedRecord(objNode.OuterXml, _RecordSplitter))
                    Next
                    _Records = arrRecordLines.ToArray(GetType(UnparsedRecord))
                Catch ex As Exception
                    objStream.Close()
                    Failure()
                    EventLogEntry(Me.GetType, ex.Message, EventLogType.Error)
                    ' The result of a fresh attempt is returned, not False.
                    Return LoadRecordsFromSource()
                Finally
                    ' Also runs after the Catch, so a failed stream is closed twice.
                    objStream.Close()
                End Try
                Return True
            End If
            Return False
        End Function
#End Region

    End Class
End Namespace
