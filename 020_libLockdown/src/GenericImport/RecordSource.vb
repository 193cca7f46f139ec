' Base for every record source: LoadRecords calls the subclass's LoadRecordsFromSource, which
' fills _Records and reports whether a new batch is ready, and Records then exposes that batch.
' When DebugPath is set and a batch loaded, the records are also written to a debug file. Archive,
' Failure and CurrentSourceName are left to each source.
Imports System.IO

Namespace GenericImport
    Public MustInherit Class RecordSource

        Protected _Records() As UnparsedRecord
        Protected _DebugPath As String = String.Empty
        Private _ContinueAfterFailure As Boolean = False

        Protected MustOverride Function LoadRecordsFromSource() As Boolean

        Public ReadOnly Property Records() As UnparsedRecord()
            Get
                Return _Records
            End Get
        End Property
        Public Property DebugPath() As String
            Get
                Return _DebugPath
            End Get
            Set(ByVal Value As String)
                _DebugPath = Value
            End Set
        End Property
        Public Property ContinueAfterFailure() As Boolean
            Get
                Return _ContinueAfterFailure
            End Get
            Set(ByVal Value As Boolean)
                _ContinueAfterFailure = Value
            End Set
        End Property

        Public Function LoadRecords() As Boolean
            Dim RecordsLoaded As Boolean = LoadRecordsFromSource()
            ' The dump runs only after a load that returned True, so a source reporting no batch
            ' produces no file.
            If _DebugPath <> String.Empty AndAlso RecordsLoaded Then PrintDebugInfo()
            Return RecordsLoaded
        End Function

        Public Sub PrintDebugInfo()
            If Not System.IO.Directory.Exists(_DebugPath) Then System.IO.Directory.CreateDirectory(_DebugPath)
            ' The timestamp is to the second, so two dumps within one second share a name and the
            ' later overwrites the earlier.
            Dim FileOut As String = _DebugPath & "\TFGenericLANDAVELImport.txt." & DateNow.ToString("yyyyMMdd_HHmmss")
            Dim DebugWriter As New StreamWriter(FileOut)
            For Each UnparsedRecord As UnparsedRecord In _Records
                Dim Count As Integer = 0
                For Each Value As String In UnparsedRecord.UnparsedValues
                    Count += 1
                    ' Values are joined with '|' and no trailing separator, e.g. A, B, C becomes
                    ' "A|B|C".
                    If Count <> UnparsedRecord.UnparsedValues.Length Then
                        DebugWriter.Write(Value & "|")
                    Else
                        DebugWriter.Write(Value)
                    End If
                Next
                DebugWriter.WriteLine()
            Next
            DebugWriter.Close()
        End Sub

        Public MustOverride Sub Archive()

        Public MustOverride Sub Failure()

        Public MustOverride Property CurrentSourceName() As String
    End Class
End Namespace
