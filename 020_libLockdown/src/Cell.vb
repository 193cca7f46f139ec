' Presents one worksheet cell as a public view over an internal CellInfo record, which it fetches
' from the owning ExcelDocument by row and column. Every property reads or writes that record
' directly, so a Cell holds no cell data of its own. Setting a format, either directly or through
' MoneyValue, also adds the format string to the document's shared Formats list.
Imports System.Drawing

Public Class Cell
    Private _document As ExcelDocument
    Private cellInfo As CellInfo
    Friend Sub New(ByVal row As Integer, ByVal column As Integer, ByVal document As ExcelDocument)
        _document = document
        ' Row and column are resolved only once, here. All later reads and writes go to this same
        ' CellInfo instance.
        Me.cellInfo = document.GetCellInfo(row, column)
    End Sub

    Friend ReadOnly Property Document As ExcelDocument
        Get
            Return _document
        End Get
    End Property

    Public Property Value As Object
        Get
            Return Me.cellInfo.Value
        End Get
        Set(ByVal value As Object)
            Me.cellInfo.Value = value
        End Set
    End Property

    Public WriteOnly Property MoneyValue As Long
        Set(ByVal value As Long)
            ' The Long is read as hundredths, so 12345 is stored as the Double 123.45 and shown as
            ' $123.45 by the format set on the next line. That format goes through the Format
            ' property rather than the field, so it is also registered with the document.
            Me.cellInfo.Value = CDbl(CDec(value)) / 100
            Me.Format = "$#,##0.00"
        End Set
    End Property

    Public Property Format As String
        Get
            Return cellInfo.Format
        End Get
        Set(ByVal value As String)
            Me.cellInfo.Format = value
            ' Formats holds each distinct string once, so formats that repeat, such as the money
            ' format, are not added again.
            If Not Document.Formats.Contains(value) Then
                Document.Formats.Add(value)
            End If
        End Set
    End Property
    Public Property BackColor As ExcelColor
        Get
            Return Me.cellInfo.BackColor
        End Get
        Set(ByVal value As ExcelColor)
            Me.cellInfo.BackColor = value
        End Set
    End Property
    Public Property ForeColor As ExcelColor
        Get
            Return Me.cellInfo.ForeColor
        End Get
        Set(ByVal value As ExcelColor)
            Me.cellInfo.ForeColor = value
        End Set
    End Property
    Public Property Font As Font
        Get
            Return Me.cellInfo.Font
        End Get
        Set(ByVal value As Font)
            cellInfo.Font = value
        End Set
    End Property

    Public Property Alignment As Alignment
        Get
            Return Me.cellInfo.Alignment
        End Get
        Set(ByVal value As Alignment)
            Me.cellInfo.Alignment = value
        End Set
    End Property
    Public ReadOnly Property Row As Integer
        Get
            Return Me.cellInfo.Row
        End Get
    End Property

    Public ReadOnly Property Column As Integer
        Get
            Return Me.cellInfo.Column
        End Get
    End Property


End Class
