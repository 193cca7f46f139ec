' Holds one record's raw field strings, either produced by a RecordSplitter or supplied already
' split; a supplied array is kept by reference, not copied.
Namespace GenericImport
    Public Class UnparsedRecord
        Private _UnparsedValues() As String
        Sub New(ByVal UnsplitValue As String, ByVal Splitter As RecordSplitter)
            _UnparsedValues = Splitter.SplitRecord(UnsplitValue)
        End Sub
        Sub New(ByVal SplitValues() As String)
            _UnparsedValues = SplitValues
        End Sub
        Public ReadOnly Property UnparsedValues() As String()
            Get
                Return _UnparsedValues
            End Get
        End Property
    End Class
End Namespace
