Imports System.Text.RegularExpressions

Namespace GenericImport
    ''' <summary>
    ''' Cuts each record into columns by zero-based start positions and widths that are matched by
    ''' index.
    ''' </summary>
    Public Class FixedWidthRecordSplitter
        Inherits RecordSplitter

        Private _SplitRegex As System.Text.RegularExpressions.Regex
        Private _StartingPoint As ArrayList
        Private _ColumnWidth As ArrayList

#Region " Initialization "
        'Initialization code.
        Public Sub New(ByVal StartingPoint As ArrayList, ByVal ColumnWidth As ArrayList)
            'Initialize the class variables.
            _StartingPoint = StartingPoint
            _ColumnWidth = ColumnWidth
        End Sub
#End Region

#Region " Overriden Methods "
        'Splits specified record.
        Public Overrides Function SplitRecord(ByVal RecordData As String) As String()
            ' One column per start position, so both lists must have at least this many entries.
            Dim arrRecord(_StartingPoint.Count - 1) As String
            'Build the columns, using the aligned arrays
            Try
                ' Any Substring or cast failure is rethrown as a plain Exception with the original
                ' text. Example: a length-10 record with start 8 and width 5 fails.
                For intCounter As Integer = 0 To arrRecord.Length - 1
                    arrRecord(intCounter) = RecordData.Substring(CInt(_StartingPoint.Item(intCounter)), CInt(_ColumnWidth.Item(intCounter))).Trim
                Next
            Catch ex As Exception
                'If we fail here with an exception, this is likely to result in an array bounds exception. Throw it as such,so it gets caught in the main record-by-record routine
                Throw New Exception(" during record loading. " & ex.ToString)
            End Try

            Return arrRecord
        End Function
#End Region


    End Class
End Namespace
