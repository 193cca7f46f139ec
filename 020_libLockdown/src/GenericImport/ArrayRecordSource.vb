' Serves records that the caller hands in as an array; each array set through RecordArray is
' consumed by exactly one load.
Namespace GenericImport
    Public Class ArrayRecordSource
        Inherits RecordSource

        Private _RecordArray() As UnparsedRecord

        Public WriteOnly Property RecordArray() As UnparsedRecord()
            Set(ByVal Value As UnparsedRecord())
                _RecordArray = Value
            End Set
        End Property

        Public Overrides Sub Archive()
        End Sub

        Public Overrides Property CurrentSourceName() As String
            Get
                Return "RecordArray"
            End Get
            Set(ByVal Value As String)

            End Set
        End Property

        Public Overrides Sub Failure()
        End Sub

        ''' <summary>
        ''' Copies the supplied array into _Records, then clears the caller's array as well, because
        ''' the setter stored the same reference. With no new array, a previous batch is cleared and
        ''' False is returned; a zero-length array also yields False.
        ''' </summary>
        Protected Overrides Function LoadRecordsFromSource() As Boolean
            If Not _RecordArray Is Nothing Then
                ReDim _Records(_RecordArray.Length - 1)
                Array.Copy(_RecordArray, _Records, _RecordArray.Length)
                Array.Clear(_RecordArray, 0, _RecordArray.Length)
                _RecordArray = Nothing
            ElseIf Not _Records Is Nothing Then
                Array.Clear(_Records, 0, _Records.Length)
                _Records = Nothing
            End If
            If Not _Records Is Nothing AndAlso _Records.Length > 0 Then Return True Else Return False
        End Function
    End Class
End Namespace
