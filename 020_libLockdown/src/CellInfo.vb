''' <summary>
''' Holds a cell's value, format, colors, font, alignment and position. A new record starts with the
''' document's default font and automatic colors. Assigning a Date value also sets the format to the
''' document format stored at index 15.
''' </summary>
Friend Class CellInfo
    Sub New(ByVal document As ExcelDocument)
        Me.Font = document.DefaultFont
        Me.Document = document
    End Sub

    Public Property Document As ExcelDocument

    Private _value As Object
    Public Property Value As Object
        Get
            Return _value
        End Get
        Set(ByVal value As Object)
            _value = value
            If TypeOf _value Is Date Then
                Me.Format = Document.Formats(15)
            End If
        End Set
    End Property

    Friend Property FXIndex As Byte
    Public Property Format As String
    Public Property BackColor As ExcelColor = ExcelColor.Automatic
    Public Property ForeColor As ExcelColor = ExcelColor.Automatic
    Public Property Row As Integer
    Public Property Column As Integer
    Public Property Font As System.Drawing.Font
    Public Property Alignment As Alignment
End Class
