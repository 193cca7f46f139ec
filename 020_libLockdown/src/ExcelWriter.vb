Imports System.IO
Imports System.Text

''' <summary>
''' Writes a worksheet in the Excel 2.1 (BIFF2) binary format, which Excel and other spreadsheet
''' programs open as an .xls file: BeginWrite, a WriteCell for each value, EndWrite. ExcelDocument
''' writes through it too, adding fonts, formats, column widths and cell attributes.
''' </summary>
Public Class ExcelWriter

    Private _Stream As Stream
    Private _Writer As BinaryWriter
    Private _Encoding As Encoding = Encoding.Default

    Public Sub New(ByVal Stream As Stream)
        _Stream = Stream
        _Writer = New BinaryWriter(Stream)
    End Sub

    ''' <summary>
    ''' The code page text is written in; the file's CODEPAGE record names it.
    ''' </summary>
    Friend Property CodePage As Integer
        Get
            Return _Encoding.CodePage
        End Get
        Set(ByVal value As Integer)
            _Encoding = Encoding.GetEncoding(value)
        End Set
    End Property

    Public Sub BeginWrite()
        ' BOF: BIFF2 version, worksheet.
        WriteRecord(&H9, New Byte() {&H2, &H0, &H10, &H0})
    End Sub

    Public Sub EndWrite()
        WriteRecord(&HA, New Byte() {})
        _Writer.Flush()
    End Sub

    ''' <summary>
    ''' Numbers (and dates, as their serial number) are written as numbers, anything else as text.
    ''' </summary>
    Public Sub WriteCell(ByVal Row As Integer, ByVal Column As Integer, ByVal Value As Object)
        WriteCell(Row, Column, Value, New Byte() {0, 0, 0})
    End Sub

    Friend Sub WriteCell(ByVal Row As Integer, ByVal Column As Integer, ByVal Value As Object, ByVal Attributes() As Byte)
        If Value Is Nothing OrElse IsDBNull(Value) Then
            ' BLANK keeps the cell's format.
            WriteRecord(&H1, CellHeader(Row, Column, Attributes))
        ElseIf TypeOf Value Is Date Then
            WriteNumber(Row, Column, CDate(Value).ToOADate, Attributes)
        ElseIf TypeOf Value Is Byte OrElse TypeOf Value Is Short OrElse TypeOf Value Is Integer OrElse TypeOf Value Is Long OrElse
            TypeOf Value Is Single OrElse TypeOf Value Is Double OrElse TypeOf Value Is Decimal Then
            WriteNumber(Row, Column, CDbl(Value), Attributes)
        Else
            Dim Text() As Byte = _Encoding.GetBytes(Value.ToString)
            If Text.Length > 255 Then ReDim Preserve Text(254)
            Dim Data As New MemoryStream
            Data.Write(CellHeader(Row, Column, Attributes), 0, 7)
            Data.WriteByte(CByte(Text.Length))
            Data.Write(Text, 0, Text.Length)
            WriteRecord(&H4, Data.ToArray)
        End If
    End Sub

    Private Sub WriteNumber(ByVal Row As Integer, ByVal Column As Integer, ByVal Value As Double, ByVal Attributes() As Byte)
        Dim Data As New MemoryStream
        Data.Write(CellHeader(Row, Column, Attributes), 0, 7)
        Data.Write(BitConverter.GetBytes(Value), 0, 8)
        WriteRecord(&H3, Data.ToArray)
    End Sub

    Private Shared Function CellHeader(ByVal Row As Integer, ByVal Column As Integer, ByVal Attributes() As Byte) As Byte()
        Return New Byte() {CByte(Row And &HFF), CByte((Row >> 8) And &HFF), CByte(Column And &HFF), CByte((Column >> 8) And &HFF), Attributes(0), Attributes(1), Attributes(2)}
    End Function

    Friend Sub WriteText(ByVal RecordType As Integer, ByVal Prefix() As Byte, ByVal Text As String)
        Dim Bytes() As Byte = _Encoding.GetBytes(Text)
        If Bytes.Length > 255 Then ReDim Preserve Bytes(254)
        Dim Data As New MemoryStream
        Data.Write(Prefix, 0, Prefix.Length)
        Data.WriteByte(CByte(Bytes.Length))
        Data.Write(Bytes, 0, Bytes.Length)
        WriteRecord(RecordType, Data.ToArray)
    End Sub

    Friend Sub WriteRecord(ByVal RecordType As Integer, ByVal Data() As Byte)
        _Writer.Write(CUShort(RecordType))
        _Writer.Write(CUShort(Data.Length))
        _Writer.Write(Data)
    End Sub

End Class
