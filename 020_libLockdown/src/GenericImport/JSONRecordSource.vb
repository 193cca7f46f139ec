' Reads a JSON document from the record stream source, converts it to XML and turns every element
' with the configured resident tag name into an UnparsedRecord for the shared record splitter.
' Each load fills _Records from one stream and reports False when the source supplies no stream.
Imports Newtonsoft.Json
Imports libLockdown.modMisc
Imports System.IO
Imports System.Xml

Namespace GenericImport


    Public Class JSONRecordSource
        Inherits FileRecordSource


        Private _ResidentTagName As String
#Region "Construction"
        ''' <summary>
        ''' A blank or missing ResidentNode is rejected because it names the elements that become
        ''' records.
        ''' </summary>
        Public Sub New(ByVal RecordStreamSource As StreamSource, ByVal Splitter As RecordSplitter, ByVal LineSkips As Integer, ByVal ResidentNode As String)
            MyBase.New(RecordStreamSource, Splitter, LineSkips)
            If ResidentNode Is Nothing OrElse ResidentNode.Trim.Length = 0 Then
                Throw New Exception("ResidentNode must be specified")
            End If
            _ResidentTagName = ResidentNode
        End Sub
#End Region

#Region "Operation"

        Protected Overrides Function LoadRecordsFromSource() As Boolean


            Dim json As Stream = _RecordStreamSource.GetStream
            Dim proceed = json IsNot Nothing
            If proceed Then
                _CurrentFileName = _RecordStreamSource.CurrentSourceName
                Try
                    Dim jsonText As New StreamReader(json)
                    Dim recList As New collections.ArrayList
                    Dim jsonStr As String = jsonText.ReadToEnd
                    ' Newtonsoft wraps the JSON in an element named Root, and an array under a key
                    ' becomes repeated elements of that name, so {"r":[{},{}]} with ResidentNode r
                    ' gives two records.
                    Dim xml As Object = JsonConvert.DeserializeXmlNode(jsonStr, "Root")
                    Dim recs As XmlNodeList = xml.GetElementsByTagName(_ResidentTagName)
                    For Each r As XmlNode In recs
                        recList.Add(New GenericImport.UnparsedRecord(r.OuterXml, _RecordSplitter))
                    Next
                    _Records = recList.ToArray(GetType(UnparsedRecord))
                Catch ex As Exception
                    json.Close()
                    Failure()
                    EventLogEntry(Me.GetType, ex.Message, EventLogType.Error)
                    Return LoadRecordsFromSource()
                Finally
                    json.Close()
                End Try
                Return True

            Else
                Return False
            End If
        End Function


#End Region


    End Class


End Namespace
