' Base for web-service sources: a subclass supplies FetchRecords, which can use the endpoint,
' proxy and credential settings kept here, and LoadRecordsFromSource decides whether to call it
' from the last import and last failure times stored in the user options. Records are taken only
' from a non-empty fetch. CurrentSourceName reads and writes the endpoint itself, so setting it
' changes EndPoint.
Namespace GenericImport
    Public MustInherit Class WSRecordSource
        Inherits RecordSource

        Private _TimerIntervalMinutes As Integer
        Private _EndPoint As String
        Private _ProxyEndPoint As String
        Private _Username As String
        Private _Password As String
        Private _Domain As String
        Private _SiteCode As String

        Public MustOverride Function FetchRecords() As ArrayList

        Public ReadOnly Property TimerIntervalMinutes() As Integer
            Get
                Return _TimerIntervalMinutes
            End Get
        End Property
        Public ReadOnly Property EndPoint() As String
            Get
                Return _EndPoint
            End Get
        End Property
        Public ReadOnly Property ProxyEndPoint() As String
            Get
                Return _ProxyEndPoint
            End Get
        End Property
        Public ReadOnly Property Username() As String
            Get
                Return _Username
            End Get
        End Property
        Public ReadOnly Property Password() As String
            Get
                Return _Password
            End Get
        End Property
        Public ReadOnly Property Domain() As String
            Get
                Return _Domain
            End Get
        End Property
        Public ReadOnly Property SiteCode() As String
            Get
                Return _SiteCode
            End Get
        End Property

        Public Overrides Sub Archive()

        End Sub

        Public Sub New(ByVal TimerIntervalMinutes As Integer, ByVal EndPoint As String, ByVal ProxyEndPoint As String, ByVal Username As String, ByVal Password As String, ByVal Domain As String, ByVal SiteCode As String)
            _TimerIntervalMinutes = TimerIntervalMinutes
            _EndPoint = EndPoint
            _ProxyEndPoint = ProxyEndPoint
            _Username = Username
            _Password = Password
            _Domain = Domain
            _SiteCode = SiteCode
        End Sub

        Public Overrides Property CurrentSourceName() As String
            Get
                Return _EndPoint
            End Get
            Set(ByVal Value As String)
                _EndPoint = Value
            End Set
        End Property

        Public Overrides Sub Failure()
        End Sub

        Protected Overrides Function LoadRecordsFromSource() As Boolean
            Dim Records As New ArrayList
            ' A fetch happens when the last import is older than TimerIntervalMinutes, or when a
            ' failure was recorded more than five minutes ago; the sentinel written after a
            ' success means no failure. Example: interval 60, import 30 minutes ago and failure 10
            ' minutes ago fetches; failure 2 minutes ago does not, and False is returned.
            Dim Imported As Boolean = False
            'Only look for new records if the WS hasn't been run in a while or the last run failed
            If GlobalSettings.UserOptions.GenericJMSWSLastImport("") < DateNow.AddMinutes(_TimerIntervalMinutes * -1) OrElse _
                (GlobalSettings.UserOptions.GenericJMSWSLastFailure("") < DateNow.AddMinutes(-5) AndAlso _
                GlobalSettings.UserOptions.GenericJMSWSLastFailure("") <> New Date(1900, 1, 1)) Then
                ' If FetchRecords throws, neither timestamp changes and the exception propagates.
                Records = FetchRecords()
                ' An empty fetch records a failure without touching the import time, so once the
                ' interval has passed every later load fetches again until one returns records.
                If Records.Count > 0 Then
                    ' Success stamps the import time and resets the failure time to the sentinel,
                    ' which turns off the retry branch.
                    _Records = CType(Records.ToArray(GetType(UnparsedRecord)), UnparsedRecord())
                    GlobalSettings.UserOptions.GenericJMSWSLastImport("") = DateNow
                    GlobalSettings.UserOptions.GenericJMSWSLastFailure("") = New Date(1900, 1, 1)
                    Imported = True
                Else
                    'No records were loaded, and this was partially expected. 
                    GlobalSettings.UserOptions.GenericJMSWSLastFailure("") = DateNow
                End If
            End If
            Return Imported
        End Function

    End Class

End Namespace
