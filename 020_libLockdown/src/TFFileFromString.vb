''' <summary>
''' Builds delimited text in memory and also collects imported lines into the same buffer. Derived
''' exporters call AddExportField for each value and AddNewLine at the end of each row, then the
''' base export writes the buffer as it stands. Imported lines are appended with no separator
''' between them.
''' </summary>
Public Class TFFileFromString
Inherits Global.libLockdown.TFFileIOBase

  Protected _FileContents As New System.Text.StringBuilder
  Private _Delimiter As String = ";"

  Public Property Delimiter() As String
    Get
      Return _Delimiter
    End Get
    Set(ByVal Value As String)
      _Delimiter = Value
    End Set
  End Property

  Public Property FileContents() As String
    Get
      Return _FileContents.ToString()
    End Get
    Set(ByVal Value As String)
      ' Clears the buffer before appending, so setting the property replaces the held text rather
      ' than adding to it.
      _FileContents.Remove(0, _FileContents.Length)
      _FileContents.Append(Value)
    End Set
  End Property

  Protected Sub AddExportField(ByVal Data As String)
    AddExportField(Data, False)
  End Sub

  Protected Sub AddExportField(ByVal Data As String, ByVal AddQuotes As Boolean)
    If AddQuotes Then _FileContents.Append("""")
    ' The delimiter is stripped, each line break (CRLF, CR or LF) becomes a space and double quotes
    ' become single quotes, so no value can split a field or row. With ";", "a;b" becomes "ab".
    _FileContents.Append(Data.Replace(Delimiter, "").Replace(vbCrLf, " ").Replace(vbCr, " ").Replace(vbLf, " ").Replace("""", "'"))
    If AddQuotes Then _FileContents.Append("""")
    _FileContents.Append(Delimiter)
  End Sub

  Protected Sub AddNewLine()
    AddNewLine(True)
  End Sub
  Protected Sub AddNewLine(ByVal LeaveTrailingDelimiter As Boolean)
    ' Drops the final character. After AddExportField, that character is a one-character delimiter
    ' such as the default ';'.
    If Not LeaveTrailingDelimiter Then _FileContents.Remove(_FileContents.Length - 1, 1)
    _FileContents.Append(vbCrLf)
  End Sub

  Protected Overrides Function ExportContents() As String
    Return _FileContents.ToString
  End Function

  Protected Overrides Function ExportTestLine(ByVal LineNumber As Long) As String
    Return "Test line"
  End Function

  Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
    ' Returns no text, so the line adds no warning.
    _FileContents.Append(Line)
  End Function
End Class
