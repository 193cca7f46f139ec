' Base for splitters that turn one raw record string into field values.
Namespace GenericImport
    Public MustInherit Class RecordSplitter


#Region " Public Methods "
        'Splits specified record.
        Public MustOverride Function SplitRecord(ByVal RecordData As String) As String()

#End Region

    End Class
End Namespace
