Imports System.Drawing
Imports System.IO

''' <summary>
''' Horizontal alignment of a cell, in the values the file format stores.
''' </summary>
Public Enum Alignment
    General = 0
    Left = 1
    Center = 2
    Right = 3
End Enum

''' <summary>
''' Colours of the Excel 2.1 palette; Automatic leaves the program's default.
''' </summary>
Public Enum ExcelColor
    Black = 0
    White = 1
    Red = 2
    Green = 3
    Blue = 4
    Yellow = 5
    Magenta = 6
    Cyan = 7
    Automatic = &H7FFF
End Enum

''' <summary>
''' A worksheet built cell by cell (values, fonts, number formats, alignment, colours, column widths)
''' and saved as an Excel 2.1 .xls file through ExcelWriter. The format keeps four fonts; cells with a
''' fifth and later font are written in the default font. A back colour other than Automatic shades
''' the cell.
''' </summary>
Public Class ExcelDocument

    Private _Cells As New SortedDictionary(Of Long, CellInfo)
    Private _ColumnWidths As New SortedDictionary(Of Integer, Integer)

    ''' <summary>
    ''' The number formats a cell may use, by index. The first ones are the format's built-in list;
    ''' entry 15 is the one dates take.
    ''' </summary>
    Public Property Formats As New List(Of String)(New String() {
        "General", "0", "0.00", "#,##0", "#,##0.00",
        """$""#,##0_);(""$""#,##0)", """$""#,##0_);[Red](""$""#,##0)", """$""#,##0.00_);(""$""#,##0.00)", """$""#,##0.00_);[Red](""$""#,##0.00)",
        "0%", "0.00%", "0.00E+00", "m/d/yy", "d-mmm-yy", "d-mmm", "m/d/yyyy",
        "h:mm AM/PM", "h:mm:ss AM/PM", "h:mm", "h:mm:ss", "m/d/yy h:mm"})

    Public Property DefaultFont As Font = New Font("Arial", 10)

    Public Property CodePage As Integer = System.Text.Encoding.Default.CodePage

    ''' <summary>
    ''' Written into the file as the user who saved it.
    ''' </summary>
    Public Property UserName As String = ""

    Public Function Cell(ByVal Row As Integer, ByVal Column As Integer) As Cell
        Return New Cell(Row, Column, Me)
    End Function

    Friend Function GetCellInfo(ByVal Row As Integer, ByVal Column As Integer) As CellInfo
        Dim Key As Long = CLng(Row) << 16 Or Column
        Dim Info As CellInfo = Nothing
        If Not _Cells.TryGetValue(Key, Info) Then
            Info = New CellInfo(Me)
            Info.Row = Row
            Info.Column = Column
            _Cells.Add(Key, Info)
        End If
        Return Info
    End Function

    ''' <summary>
    ''' Sets a column's width in pixels.
    ''' </summary>
    Public Sub ColumnWidth(ByVal Column As Integer, ByVal Pixels As Integer)
        _ColumnWidths(Column) = Pixels
    End Sub

    Public Sub Save(ByVal Stream As Stream)
        Dim Writer As New ExcelWriter(Stream)
        Writer.CodePage = CodePage
        Writer.BeginWrite()
        Writer.WriteRecord(&H42, BitConverter.GetBytes(CUShort(CodePage)))
        If UserName.Length > 0 Then Writer.WriteText(&H5C, New Byte() {}, UserName)

        ' Fonts: the default first, then each other font and colour a cell uses, up to four.
        Dim Fonts As New List(Of String)
        Dim FontObjects As New List(Of Font)
        Dim FontColors As New List(Of ExcelColor)
        AddFont(DefaultFont, ExcelColor.Automatic, Fonts, FontObjects, FontColors)
        For Each Info As CellInfo In _Cells.Values
            If Info.Font IsNot Nothing Then AddFont(Info.Font, Info.ForeColor, Fonts, FontObjects, FontColors)
        Next
        For i As Integer = 0 To FontObjects.Count - 1
            Dim f As Font = FontObjects(i)
            Dim Options As Integer = If(f.Bold, 1, 0) Or If(f.Italic, 2, 0) Or If(f.Underline, 4, 0) Or If(f.Strikeout, 8, 0)
            Dim Height As Integer = CInt(f.SizeInPoints * 20)
            Writer.WriteText(&H31, New Byte() {CByte(Height And &HFF), CByte(Height >> 8), CByte(Options), 0}, f.Name)
            Writer.WriteRecord(&H45, BitConverter.GetBytes(CUShort(FontColors(i))))
        Next

        For Each Format As String In Formats
            Writer.WriteText(&H1E, New Byte() {}, Format)
        Next

        For Each Width As KeyValuePair(Of Integer, Integer) In _ColumnWidths
            Dim Units As Integer = Math.Min(65535, Width.Value * 256 \ 7)
            Writer.WriteRecord(&H24, New Byte() {CByte(Width.Key), CByte(Width.Key), CByte(Units And &HFF), CByte(Units >> 8)})
        Next

        For Each Info As CellInfo In _Cells.Values
            Dim FontIndex As Integer = 0
            If Info.Font IsNot Nothing Then
                FontIndex = Fonts.IndexOf(FontKey(Info.Font, Info.ForeColor))
                If FontIndex < 0 Then FontIndex = 0
            End If
            Dim FormatIndex As Integer = 0
            If Info.Format IsNot Nothing Then FormatIndex = Math.Max(0, Math.Min(63, Formats.IndexOf(Info.Format)))
            Info.FXIndex = CByte(FormatIndex Or (FontIndex << 6))
            Dim Shade As Integer = If(Info.BackColor <> ExcelColor.Automatic, &H80, 0)
            Writer.WriteCell(Info.Row, Info.Column, Info.Value, New Byte() {0, Info.FXIndex, CByte(CInt(Info.Alignment) Or Shade)})
        Next

        Writer.EndWrite()
    End Sub

    Private Shared Function FontKey(ByVal f As Font, ByVal Color As ExcelColor) As String
        Return f.Name & "|" & f.SizeInPoints & "|" & f.Style & "|" & CInt(Color)
    End Function

    Private Shared Sub AddFont(ByVal f As Font, ByVal Color As ExcelColor, ByVal Keys As List(Of String), ByVal Fonts As List(Of Font), ByVal Colors As List(Of ExcelColor))
        Dim Key As String = FontKey(f, Color)
        If Keys.Contains(Key) OrElse Keys.Count >= 4 Then Exit Sub
        Keys.Add(Key)
        Fonts.Add(f)
        Colors.Add(Color)
    End Sub

End Class
