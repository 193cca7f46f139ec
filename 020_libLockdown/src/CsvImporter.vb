Public Class CsvImporter
    Private _rows() As Hashtable
    Private _Delimiter As String = ";"
    Private _FieldNames As String()
    Public ReadOnly Property Rows() As Hashtable()
        Get
            Return _rows
        End Get
    End Property
    Public Property Delimiter() As String
        Get
            Return _Delimiter
        End Get
        Set(ByVal value As String)
            _Delimiter = value
        End Set
    End Property
    Public ReadOnly Property Fields() As String()
        Get
            Return _FieldNames
        End Get
    End Property

    Public Function Import(ByVal FileName As String)
        Dim f As IO.StreamReader

        Try
            f = New IO.StreamReader(IO.File.OpenRead(FileName))
            Dim s As String = f.ReadToEnd
            ' Accepts CRLF, LF and CR line endings. Blank lines are dropped.
            Dim sa() As String = Array.FindAll(s.Replace(ControlChars.CrLf, ControlChars.Lf).Replace(ControlChars.Cr, ControlChars.Lf).Split(ControlChars.Lf), Function(l As String) l.Trim.Length > 0)
            If sa.Length > 0 Then ParseHeader(sa(0))
            If sa.Length > 1 Then ParseLines(sa)
        Finally
            If Not f Is Nothing Then f.Close()
        End Try
    End Function

    Private Sub ParseHeader(ByVal Line As String)
        Dim sa() As String = Line.Trim.Split(_Delimiter)

        ReDim _FieldNames(sa.Length - 1)

        For i = 0 To _FieldNames.Length - 1
            _FieldNames(i) = sa(i)
        Next
    End Sub
    Private Sub ParseLines(ByVal Lines() As String)
        ' One row per line after the header.
        ReDim _rows(Lines.Length - 2)
        Dim sa() As String

        For i = 0 To Lines.Length - 2
            _rows(i) = New Hashtable
            sa = Lines(i + 1).Trim.Split(_Delimiter)
            For j As Integer = 0 To Math.Min(sa.Length, _FieldNames.Length) - 1
                ' Duplicate header names make Hashtable.Add throw. A line with more fields than
                ' headers ignores the extra fields, and a line with fewer simply lacks those keys.
                _rows(i).Add(_FieldNames(j), sa(j))
            Next
        Next
    End Sub
End Class
