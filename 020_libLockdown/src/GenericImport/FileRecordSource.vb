' Reads a text stream obtained from a StreamSource line by line, skips a fixed number of leading
' lines, and turns each non-empty remaining line into an UnparsedRecord through the
' RecordSplitter. The name reported by the stream source becomes CurrentSourceName once a stream
' is obtained. Archive and Failure are passed on to that same StreamSource, so the caller decides
' after processing whether the input is archived or marked failed.
Imports System.IO

Namespace GenericImport
    Public Class FileRecordSource
        Inherits RecordSource

        Protected _RecordSplitter As RecordSplitter
        Protected _SkipFirstLine As Boolean
        Protected _LineSkips As Integer
        Protected _CurrentFileName As String
        Protected _RecordStreamSource As StreamSource

        Public Overrides Property CurrentSourceName() As String
            Get
                Return _CurrentFileName
            End Get
            Set(ByVal Value As String)
                _CurrentFileName = Value
            End Set
        End Property

        Public Sub New(ByVal RecordStreamSource As StreamSource, ByVal Splitter As RecordSplitter, ByVal LineSkips As Integer)
            _RecordStreamSource = RecordStreamSource
            _RecordSplitter = Splitter
            If _RecordSplitter Is Nothing Then Throw New Exception("Record splitter must be specified")
            If _RecordStreamSource Is Nothing Then Throw New Exception("Record Stream Source must be specified")
            ' Zero or a negative count skips no lines, because the skip loop then runs zero times.
            _LineSkips = LineSkips
        End Sub

        Protected Overrides Function LoadRecordsFromSource() As Boolean
            Dim inFile As Stream = _RecordStreamSource.GetStream

            ' A Nothing stream means no input is available and the load reports False; an empty
            ' file still returns True with zero records.
            If Not inFile Is Nothing Then
                _CurrentFileName = _RecordStreamSource.CurrentSourceName
                Dim records As New ArrayList
                Dim InFileStreamReader As StreamReader = Nothing
                Dim CurrentLine As String
                Dim LineSkipCount As Integer
                Try
                    InFileStreamReader = New StreamReader(inFile)

                    'Skip all lines before that requested
                    For LineSkipCount = 0 To _LineSkips - 1
                        InFileStreamReader.ReadLine()
                    Next

                    Dim LineNumber As Integer = 1
                    'Read each file entry in
                    'split each entry into it's segments and then
                    'assign each segment as specified
                    Do While InFileStreamReader.Peek <> -1
                        CurrentLine = InFileStreamReader.ReadLine
                        If Not CurrentLine Is Nothing AndAlso CurrentLine.Length > 0 Then
                            Try
                                records.Add(New UnparsedRecord(CurrentLine, _RecordSplitter))
                            Catch ex As Exception
                                Throw New Exception("Error occurred at Line - " & LineNumber.ToString & " " & ex.ToString)
                            End Try
                            LineNumber += 1
                        End If
                    Loop
                Finally
                    If Not InFileStreamReader Is Nothing Then InFileStreamReader.Close()
                    If Not inFile Is Nothing Then inFile.Close()
                End Try
                _Records = CType(records.ToArray(GetType(UnparsedRecord)), UnparsedRecord())
                Return True
            Else
                Return False
            End If
        End Function

        Public Overrides Sub Archive()
            _RecordStreamSource.Archive()
        End Sub

        Public Overrides Sub Failure()
            _RecordStreamSource.Failure()
        End Sub

    End Class
End Namespace
