' Splits a delimited record with the base splitter, then fills extra or replacement fields by
' joining chosen source fields. Each FieldCombination lists source indexes and one destination
' index. SplitRecord reads sources from the untouched split result and writes into a copy that
' grows as needed.
Namespace GenericImport
    Public Class DelimitedCombiningRecordSplitter
        Inherits DelimitedRecordSplitter

        ''' <summary>
        ''' Applied in array order, so a later combination with the same destination overwrites an
        ''' earlier one.
        ''' </summary>
        Private _FieldCombinations() As FieldCombination = Nothing

#Region " Initialization "
        'Initialization code.
        Public Sub New(ByVal Delimiter As String, ByVal TextDelimiter As Char, ByVal FieldsToCombine() As FieldCombination)
            MyBase.New(Delimiter, TextDelimiter)
            _FieldCombinations = FieldsToCombine
        End Sub
#End Region

#Region " Overriden Methods "
        'Splits specified record.
        Public Overrides Function SplitRecord(ByVal RecordData As String) As String()
            'Call the base class to do the default work
            Dim arrFields() As String = MyBase.SplitRecord(RecordData)
            'prepare for the combination, alter destination array lengh as required
            Dim arrDestination(arrFields.Length - 1) As String
            ' Sources are always read from arrFields, so a combination that writes into an
            ' existing field never changes what later combinations read.
            Array.Copy(arrFields, arrDestination, arrFields.Length)

            Dim sFieldValue As String
            'Combine the specified fields.
            For Each objCombination As FieldCombination In _FieldCombinations
                For Each intindex As Integer In objCombination.SourceFieldIndexes
                    ' Joins with no separator, in listed order; fields A,B,C with sources {2,0}
                    ' give CA.
                    sFieldValue &= arrFields(intindex)
                Next
                'Does the array need to get bigger to accomodate the new field?
                If arrDestination.Length - 1 < objCombination.DestinationFieldIndex Then
                    ' Three fields and destination 5 give six slots; slots 3 and 4 stay Nothing.
                    ReDim Preserve arrDestination(objCombination.DestinationFieldIndex)
                End If
                arrDestination(objCombination.DestinationFieldIndex) = sFieldValue
                ' Reset so the next combination starts empty.
                sFieldValue = String.Empty
            Next

            Return arrDestination
        End Function
#End Region
    End Class

    Public Class FieldCombination
        Private _SourceFieldIndexes() As Integer
        Private _DestinationFieldIndex As Integer

        Public ReadOnly Property SourceFieldIndexes() As Integer()
            Get
                Return _SourceFieldIndexes
            End Get
        End Property

        Public ReadOnly Property DestinationFieldIndex() As Integer
            Get
                Return _DestinationFieldIndex
            End Get
        End Property

        Public Sub New(ByVal FieldsToCombine() As Integer, ByVal DestinationIndex As Integer)
            ' Copies the indexes, so later changes to the caller's array leave this combination
            ' unchanged.
            ReDim _SourceFieldIndexes(FieldsToCombine.Length - 1)
            For intFieldIndex As Integer = 0 To FieldsToCombine.Length - 1
                _SourceFieldIndexes(intFieldIndex) = FieldsToCombine(intFieldIndex)
            Next
            _DestinationFieldIndex = DestinationIndex
        End Sub
    End Class
End Namespace
