' Stand-in for the report engine: shared layout types (page settings, borders, fields, sections list).
Imports GrapeCity.ActiveReports.SectionReportModel

Namespace GrapeCity.ActiveReports

    Public Enum BorderLineStyle
        None = 0
        Solid = 1
        Dash = 2
        [Double] = 6
        ThickDouble = 12
    End Enum

    ''' <summary>The four edges of a control's border.</summary>
    Public Class Border
        Public Property TopStyle As BorderLineStyle
        Public Property BottomStyle As BorderLineStyle
        Public Property LeftStyle As BorderLineStyle
        Public Property RightStyle As BorderLineStyle
        Public Property TopColor As Color = Color.Black
        Public Property BottomColor As Color = Color.Black
        Public Property LeftColor As Color = Color.Black
        Public Property RightColor As Color = Color.Black
    End Class

    Public Structure PaddingEx
        Public Left As Integer, Top As Integer, Right As Integer, Bottom As Integer
        Public Sub New(left As Integer, top As Integer, right As Integer, bottom As Integer)
            Me.Left = left : Me.Top = top : Me.Right = right : Me.Bottom = bottom
        End Sub
    End Structure

    ''' <summary>Paper, margins and orientation of a report; sizes in inches.</summary>
    Public Class PageSettings
        Public Enum PrinterCollate
            [Default]
            Collate
            DontCollate
        End Enum

        Public Property PaperWidth As Single = 8.5F
        Public Property PaperHeight As Single = 11.0F
        Public Property Orientation As Document.Section.PageOrientation = Document.Section.PageOrientation.Default
        Public Property Margins As New Document.Section.Margins()
        Public Property Collate As PrinterCollate
        Public Property DefaultPaperSize As Boolean = True
        Public Property Duplex As System.Drawing.Printing.Duplex = System.Drawing.Printing.Duplex.Default
        Public Property PaperName As String = ""
        Public Property PaperSource As System.Drawing.Printing.PaperSourceKind = System.Drawing.Printing.PaperSourceKind.AutomaticFeed
        Public Property PaperSourceName As String = ""
        Public Property DefaultPaperSource As Boolean = True
        Private _paperKind As System.Drawing.Printing.PaperKind = System.Drawing.Printing.PaperKind.Letter

        ''' <summary>The paper; Letter, Legal and A4 also set the paper size.</summary>
        Public Property PaperKind As System.Drawing.Printing.PaperKind
            Get
                Return _paperKind
            End Get
            Set(value As System.Drawing.Printing.PaperKind)
                _paperKind = value
                Select Case value
                    Case System.Drawing.Printing.PaperKind.Letter : PaperWidth = 8.5F : PaperHeight = 11
                    Case System.Drawing.Printing.PaperKind.Legal : PaperWidth = 8.5F : PaperHeight = 14
                    Case System.Drawing.Printing.PaperKind.A4 : PaperWidth = 8.27F : PaperHeight = 11.69F
                End Select
            End Set
        End Property

        ''' <summary>Page size after orientation.</summary>
        Friend ReadOnly Property PageSize As SizeF
            Get
                Dim w = PaperWidth, h = PaperHeight
                If (Orientation = Document.Section.PageOrientation.Landscape) = (w < h) Then Return New SizeF(h, w)
                Return New SizeF(w, h)
            End Get
        End Property
    End Class

    ''' <summary>A named value that groups and bound controls read; filled from the data source or by FetchData.</summary>
    Public Class Field
        Public Property Name As String
        Public Property Value As Object
        Public Sub New(name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class FieldCollection
        Inherits System.Collections.ObjectModel.KeyedCollection(Of String, Field)

        Public Sub New()
            MyBase.New(StringComparer.OrdinalIgnoreCase)
        End Sub

        Public Overloads Function Add(name As String) As Field
            If Contains(name) Then Return Me(name)
            Dim f As New Field(name)
            Add(f)
            Return f
        End Function

        Protected Overrides Function GetKeyForItem(item As Field) As String
            Return item.Name
        End Function
    End Class

    Public Class SectionCollection
        Inherits System.Collections.ObjectModel.Collection(Of Section)

        Default Public Overloads ReadOnly Property Item(name As String) As Section
            Get
                Return Me.FirstOrDefault(Function(s) String.Equals(s.Name, name, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property
    End Class

End Namespace

Namespace GrapeCity.ActiveReports.Controls
    Public Class CornersRadius
        Public Property Radius As Single
        Public Sub New(radius As Single)
            Me.Radius = radius
        End Sub

        ''' <summary>A radius for all corners, with the corners that differ given apart.</summary>
        Public Sub New(radius As Single, topLeft As Single?, topRight As Single?, bottomLeft As Single?, bottomRight As Single?)
            ' The four corner values are ignored in this stub and only Radius is kept, whereas the
            ' ActiveReports class keeps a separate radius for each corner.
            Me.Radius = radius
        End Sub

        ''' <summary>A radius for all corners, with further corner values given apart.</summary>
        Public Sub New(radius As Single, ParamArray corners As Single?())
            Me.Radius = radius
        End Sub

        ''' <summary>One radius a corner: top left, top right, bottom left, bottom right.</summary>
        Public Sub New(topLeft As Single?, topRight As Single?, bottomLeft As Single?, bottomRight As Single?)
            ' Only the top-left value survives here, as Radius (0 when it is Nothing); the other
            ' three corners are dropped in this stub.
            Me.Radius = topLeft.GetValueOrDefault()
        End Sub
    End Class
End Namespace
