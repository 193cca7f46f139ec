' Sends one XML query to a SOAP service at the configured endpoint, authenticating with
' credentials from the user options, and turns each element named _ResidentTagName in the reply
' into an UnparsedRecord by passing its outer XML to the XML record splitter. A successful call
' sets _HasRun, so later loads on the same instance return False without contacting the service.
' Archive and Failure do nothing.
Namespace GenericImport
    Public Class SpillmanRecordSource
        Inherits RecordSource

        Private _CurrentSourceName As String = "Spillman"
        Private _XMLQuery As String
        Private _RecordSplitter As XMLRecordSplitter
        Private _ResidentTagName As String
        Private _Endpoint As String
        Private _HasRun As Boolean = False

        Public Sub New(ByVal Endpoint As String, ByVal XMLQuery As String, ByVal ResidentTagName As String, ByVal RecordSplitter As XMLRecordSplitter)
            _XMLQuery = XMLQuery
            _RecordSplitter = RecordSplitter
            _Endpoint = Endpoint
            _ResidentTagName = ResidentTagName
        End Sub

        Public Overrides Sub Archive()
        End Sub

        Public Overrides Property CurrentSourceName() As String
            Get
                Return _CurrentSourceName
            End Get
            Set(ByVal Value As String)
                _CurrentSourceName = Value
            End Set
        End Property

        Public Overrides Sub Failure()
        End Sub

        Protected Overrides Function LoadRecordsFromSource() As Boolean
            Dim records As New ArrayList
            Dim xmlDoc As New Xml.XmlDocument
            ' The service object is created and disposed on every call, including calls that
            ' return False.
            Using spillmanService As New SpillmanSOAP.ProcessXMLService

            If Not _HasRun Then
                spillmanService.Url = _Endpoint
                spillmanService.Credentials = New System.Net.NetworkCredential(GlobalSettings.UserOptions.GenericJMSDBUserName(""), GlobalSettings.UserOptions.GenericJMSDBPassword(""))
                Dim Expect100C As Boolean = System.Net.ServicePointManager.Expect100Continue
                ' Expect100Continue is a process-wide setting; it is switched off for this request
                ' and restored in Finally, so other requests made meanwhile also see it off.
                System.Net.ServicePointManager.Expect100Continue = False
                Dim response As String
                Try
                GlobalSettings.Log.WriteEntry(_XMLQuery)
                LogToLog4Net(_XMLQuery, EventLogType.Debug, New LogWrapper(Me.GetType))
                response = spillmanService.processXMLDocument(_XMLQuery)
                GlobalSettings.Log.WriteEntry(response)
                LogToLog4Net(response, EventLogType.Debug, New LogWrapper(Me.GetType))
                Finally
                System.Net.ServicePointManager.Expect100Continue = Expect100C
                End Try

                ' A response that is not well-formed XML throws here, leaving _HasRun False so the
                ' next load retries. GetElementsByTagName matches at any depth in document order;
                ' no matches still return True with zero records.
                xmlDoc.LoadXml(response)
                Dim ResidentNodes As Xml.XmlNodeList = xmlDoc.GetElementsByTagName(_ResidentTagName)

                For Each Node As Xml.XmlNode In ResidentNodes
                    records.Add(New UnparsedRecord(Node.OuterXml, _RecordSplitter))
                Next
                _Records = CType(records.ToArray(GetType(UnparsedRecord)), UnparsedRecord())
                _HasRun = True
                Return True
            Else
                Return False
            End If
            End Using

        End Function

    End Class
End Namespace
