' Stand-in for the report engine: the controls placed on report sections. Each control turns
' itself into page items (text, lines, boxes, images) when its section prints.
Imports System.ComponentModel
Imports GrapeCity.ActiveReports.Document.Section

Namespace GrapeCity.ActiveReports.SectionReportModel

    ''' <summary>What a text box sums up; a designer file writes PageCount as the number 4.</summary>
    Public Enum SummaryType
        None = 0
        PageCount = 4
    End Enum

    Public Enum ShapeType
        Rectangle
        Ellipse
        RoundRect
        RoundedRectangle
    End Enum

    Public Enum LineStyle
        Solid
        Dash
        Dot
        Transparent
    End Enum

    Public Enum SizeModes
        Clip
        Stretch
        Zoom
    End Enum

    Public Enum PictureAlignment
        TopLeft
    End Enum

    Public Enum RichTextType
        Rtf
        Text
    End Enum

    Public Enum BarCodeCaptionPosition
        None
        Above
        Below
    End Enum

    Public Enum BarCodeStyle
        None
        RM4SCC
        Code_39
    End Enum

    ''' <summary>Base of every report control; positions and sizes are in inches within the section.</summary>
    Public MustInherit Class ARControl
        Implements ISupportInitialize

        Public Property Name As String = ""
        Public Overridable Property Left As Single
        Public Overridable Property Top As Single
        Public Property Width As Single
        Public Property Height As Single
        Public Property Visible As Boolean = True
        Public Property Tag As Object
        Public Property DataField As String = ""
        Friend Property Parent As Section

        Public Property Location As PointF
            Get
                Return New PointF(Left, Top)
            End Get
            Set(value As PointF)
                Left = value.X
                Top = value.Y
            End Set
        End Property

        Public Property Size As SizeF
            Get
                Return New SizeF(Width, Height)
            End Get
            Set(value As SizeF)
                Width = value.Width
                Height = value.Height
            End Set
        End Property

        ''' <summary>Moves the control to the end of its section's list, so it is drawn last.</summary>
        Public Sub BringToFront()
            If Parent Is Nothing Then Return
            Parent.Controls.Remove(Me)
            Parent.Controls.Add(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>Takes the value of the bound field.</summary>
        Friend Overridable Sub Bind(value As Object)
        End Sub

        ''' <summary>The page items this control prints at the section's origin (x, y).</summary>
        Friend MustOverride Function Render(x As Single, y As Single) As IEnumerable(Of PageItem)

        Protected Function Bounds(x As Single, y As Single) As RectangleF
            Return New RectangleF(x + Left, y + Top, Width, Height)
        End Function
    End Class

    ''' <summary>Common part of the controls that print a line of text.</summary>
    Public MustInherit Class TextControl
        Inherits ARControl

        Private _value As Object
        Private _text As String = ""

        Public Property Style As String = ""
        Public Property HyperLink As String
        Public Property ForeColor As Color = Color.Empty
        Public Property BackColor As Color = Color.Transparent
        Private _font As Font, _styleFont As Font, _fontStyle As String
        ''' <summary>The font set; else, as the engine makes it, the font the style describes.</summary>
        Public Property Font As Font
            Get
                If _font IsNot Nothing Then Return _font
                If _styleFont Is Nothing OrElse _fontStyle <> Style Then
                    Dim s = PageItem.FromStyle(Style, Nothing)
                    _styleFont = New Font(s.FontName, s.FontSize, If(s.Bold, FontStyle.Bold, FontStyle.Regular) Or If(s.Italic, FontStyle.Italic, FontStyle.Regular))
                    _fontStyle = Style
                End If
                Return _styleFont
            End Get
            Set(value As Font)
                _font = value
            End Set
        End Property
        Public Property Alignment As TextAlignment = TextAlignment.Default
        Public Property MultiLine As Boolean = True
        Public Property ShrinkToFit As Boolean
        Public Property RightToLeft As Boolean
        Public Property Padding As PaddingEx
        Public Property CanGrow As Boolean = True
        Public Property CanShrink As Boolean
        Public Property OutputFormat As String
        Public ReadOnly Property Border As New Border()

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = If(value, "")
                _value = Nothing
            End Set
        End Property

        ''' <summary>The value shown; formatted with OutputFormat when one is set.</summary>
        Public Property Value As Object
            Get
                Return If(_value, _text)
            End Get
            Set(value As Object)
                _text = FormatValue(value)
                _value = value
            End Set
        End Property

        Private Function FormatValue(value As Object) As String
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
            If Not String.IsNullOrEmpty(OutputFormat) AndAlso TypeOf value Is IFormattable Then
                Return Microsoft.VisualBasic.Strings.Format(value, OutputFormat)
            End If
            Return Convert.ToString(value)
        End Function

        Friend Overrides Sub Bind(value As Object)
            Me.Value = value
        End Sub

        Friend Overrides Function Render(x As Single, y As Single) As IEnumerable(Of PageItem)
            Dim items As New List(Of PageItem)
            Dim r = Bounds(x, y)
            Dim item = PageItem.FromStyle(Style, _font)
            item.Kind = PageItemKind.Text
            item.ControlName = Name
            item.Bounds = r
            item.Text = _text
            item.BackColor = BackColor
            If Alignment <> TextAlignment.Default Then item.Alignment = Alignment
            If Not ForeColor.IsEmpty Then item.ForeColor = ForeColor
            items.Add(item)
            ' Any edge whose style is not None becomes one plain line in this stub, whatever its
            ' style, so Dash, Double and ThickDouble all print alike; ActiveReports draws them as
            ' dashed or double borders. CanGrow, ShrinkToFit, MultiLine and Padding are not
            ' applied when rendering either.
            If Border.TopStyle <> BorderLineStyle.None Then items.Add(PageItem.Line(r.Left, r.Top, r.Right, r.Top, Border.TopColor))
            If Border.BottomStyle <> BorderLineStyle.None Then items.Add(PageItem.Line(r.Left, r.Bottom, r.Right, r.Bottom, Border.BottomColor))
            If Border.LeftStyle <> BorderLineStyle.None Then items.Add(PageItem.Line(r.Left, r.Top, r.Left, r.Bottom, Border.LeftColor))
            If Border.RightStyle <> BorderLineStyle.None Then items.Add(PageItem.Line(r.Right, r.Top, r.Right, r.Bottom, Border.RightColor))
            Return items
        End Function
    End Class

    Public Class Label
        Inherits TextControl
    End Class

    ''' <summary>A text box; with SummaryType PageCount it prints the number of pages (of its SummaryGroup when set).</summary>
    Public Class TextBox
        Inherits TextControl
        Public Property SummaryType As SummaryType
        Public Property SummaryGroup As String = ""
        Public Property DistinctField As String = ""
        Public Property CountNullValues As Boolean
    End Class

    Public Class CheckBox
        Inherits TextControl
        Public Property Checked As Boolean

        Friend Overrides Sub Bind(value As Object)
            Checked = value IsNot Nothing AndAlso Not TypeOf value Is DBNull AndAlso Convert.ToBoolean(value)
        End Sub

        ''' <summary>
        ''' The check state prints as the text [X] or [ ] before the caption in this stub, where
        ''' ActiveReports draws a check box.
        ''' </summary>
        Friend Overrides Function Render(x As Single, y As Single) As IEnumerable(Of PageItem)
            Dim items = MyBase.Render(x, y).ToList()
            items(0).Text = If(Checked, "[X] ", "[ ] ") & Text
            Return items
        End Function
    End Class

    Public Class Line
        Inherits ARControl
        Public Property X1 As Single
        Public Property X2 As Single
        Public Property Y1 As Single
        Public Property Y2 As Single
        Public Property LineWeight As Single = 1
        Public Property LineColor As Color = Color.Black
        Public Property LineStyle As LineStyle

        ''' <summary>Moving the line moves both of its ends.</summary>
        Public Overrides Property Left As Single
            Get
                Return Math.Min(X1, X2)
            End Get
            Set(value As Single)
                Dim d = value - Left
                X1 += d : X2 += d
            End Set
        End Property

        Public Overrides Property Top As Single
            Get
                Return Math.Min(Y1, Y2)
            End Get
            Set(value As Single)
                Dim d = value - Top
                Y1 += d : Y2 += d
            End Set
        End Property

        ''' <summary>
        ''' Dash and Dot lines print solid in this stub because LineStyle is not passed on to the
        ''' page item; only Transparent has an effect. ActiveReports draws them dashed or dotted.
        ''' </summary>
        Friend Overrides Function Render(x As Single, y As Single) As IEnumerable(Of PageItem)
            If LineStyle = LineStyle.Transparent Then Return New PageItem() {}
            Dim item = PageItem.Line(x + X1, y + Y1, x + X2, y + Y2, LineColor)
            item.LineWidth = LineWeight
            item.ControlName = Name
            Return {item}
        End Function
    End Class

    Public Class Shape
        Inherits ARControl
        Public Property Style As ShapeType
        Public Property BackColor As Color = Color.Transparent
        Public Property LineColor As Color = Color.Black
        Public Property LineStyle As LineStyle
        Public Property RoundingRadius As Controls.CornersRadius
        Public ReadOnly Property Border As New Border()

        ''' <summary>
        ''' RoundRect and RoundedRectangle print as plain boxes here and RoundingRadius is ignored,
        ''' while ActiveReports rounds the corners; Dash and Dot outlines are not distinguished from
        ''' Solid either.
        ''' </summary>
        Friend Overrides Function Render(x As Single, y As Single) As IEnumerable(Of PageItem)
            Dim item As New PageItem With {.Kind = If(Style = ShapeType.Ellipse, PageItemKind.Ellipse, PageItemKind.Box),
                .ControlName = Name, .Bounds = Bounds(x, y), .BackColor = BackColor,
                .ForeColor = If(LineStyle = LineStyle.Transparent, Color.Transparent, LineColor)}
            Return {item}
        End Function
    End Class

    Public Class Picture
        Inherits ARControl
        Private _imageData As IO.Stream

        Public Property Image As Image
        Public Property SizeMode As SizeModes
        Public Property PictureAlignment As PictureAlignment
        Public Property LineColor As Color = Color.Black
        Public Property LineStyle As LineStyle = LineStyle.Transparent
        Public Property BackColor As Color = Color.Transparent
        Public Property HyperLink As String

        ''' <summary>Setting the image's bytes loads the image.</summary>
        Public Property ImageData As IO.Stream
            Get
                Return _imageData
            End Get
            Set(value As IO.Stream)
                _imageData = value
                Image = Nothing
                If value IsNot Nothing AndAlso value.Length > 0 Then
                    Try
                        value.Position = 0
                        Image = Image.FromStream(value)
                    Catch ex As ArgumentException
                        Image = Nothing
                    End Try
                End If
            End Set
        End Property

        Friend Overrides Sub Bind(value As Object)
            If TypeOf value Is Byte() Then
                ImageData = New IO.MemoryStream(DirectCast(value, Byte()))
            ElseIf TypeOf value Is Image Then
                Image = DirectCast(value, Image)
            End If
        End Sub

        ''' <summary>
        ''' Only Stretch is passed on to the page item, so Zoom and Clip give the same result in
        ''' this stub, and PictureAlignment is ignored; ActiveReports scales a Zoom picture to fit
        ''' while keeping its proportions.
        ''' </summary>
        Friend Overrides Function Render(x As Single, y As Single) As IEnumerable(Of PageItem)
            If Image Is Nothing Then Return New PageItem() {}
            Return {New PageItem With {.Kind = PageItemKind.Image, .ControlName = Name, .Bounds = Bounds(x, y), .Image = Image,
                .Stretch = SizeMode = SizeModes.Stretch}}
        End Function
    End Class

    ''' <summary>Prints another report inside this one; the engine runs the inner report each time the section prints.</summary>
    Public Class SubReport
        Inherits ARControl
        Public Property Report As SectionReport
        Public Property ReportName As String = ""
        Public Property CloseBorder As Boolean

        Friend Overrides Function Render(x As Single, y As Single) As IEnumerable(Of PageItem)
            Return New PageItem() {}
        End Function
    End Class

    Public Class Barcode
        Inherits ARControl
        Public Property Text As String = ""
        Public Property Font As Font
        Public Property Style As BarCodeStyle
        Public Property BarWidth As Single
        Public Property Alignment As StringAlignment
        Public Property AutoSize As Boolean
        Public Property CaptionPosition As BarCodeCaptionPosition
        Public Property CheckSumEnabled As Boolean
        Public Property ForeColor As Color = Color.Black

        Friend Overrides Sub Bind(value As Object)
            Text = Convert.ToString(value)
        End Sub

        ''' <summary>
        ''' The bar code prints as its text between two bars in this stub; ActiveReports draws the
        ''' bars of the chosen Style and places the caption by CaptionPosition, neither of which is
        ''' used here.
        ''' </summary>
        Friend Overrides Function Render(x As Single, y As Single) As IEnumerable(Of PageItem)
            Dim item = PageItem.FromStyle("", Font)
            item.Kind = PageItemKind.Text
            item.ControlName = Name
            item.Bounds = Bounds(x, y)
            item.Text = "|" & Text & "|"
            Return {item}
        End Function
    End Class

    ''' <summary>Rich text; the stand-in keeps the text of the RTF it is given and prints that.</summary>
    Public Class RichTextBox
        Inherits ARControl
        Private _rtf As String = ""
        Private _text As String = ""

        Public Property Font As Font
        Public Property CanShrink As Boolean

        Public Property RTF As String
            Get
                Return _rtf
            End Get
            Set(value As String)
                _rtf = If(value, "")
                _text = RtfText.ToPlain(_rtf)
            End Set
        End Property

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = If(value, "")
                _rtf = RtfText.FromPlain(_text)
            End Set
        End Property

        Public Sub Load(stream As IO.Stream, type As RichTextType)
            Dim content = New IO.StreamReader(stream).ReadToEnd()
            If type = RichTextType.Rtf Then RTF = content Else Text = content
        End Sub

        Public Sub LoadFile(path As String)
            Using fs = IO.File.OpenRead(path)
                Load(fs, If(IO.Path.GetExtension(path).ToLowerInvariant() = ".rtf", RichTextType.Rtf, RichTextType.Text))
            End Using
        End Sub

        ''' <summary>Replaces the merge field !name in the text.</summary>
        Public Sub ReplaceField(name As String, value As String)
            Dim pattern = "!" & System.Text.RegularExpressions.Regex.Escape(name) & "(?![A-Za-z0-9_])"
            _rtf = System.Text.RegularExpressions.Regex.Replace(_rtf, pattern, Function(m) If(value, ""))
            _text = System.Text.RegularExpressions.Regex.Replace(_text, pattern, Function(m) If(value, ""))
        End Sub

        Friend Overrides Sub Bind(value As Object)
            Text = Convert.ToString(value)
        End Sub

        Friend Overrides Function Render(x As Single, y As Single) As IEnumerable(Of PageItem)
            Dim item = PageItem.FromStyle("", Font)
            item.Kind = PageItemKind.Text
            item.ControlName = Name
            item.Bounds = Bounds(x, y)
            item.Text = _text
            Return {item}
        End Function
    End Class

    Public Class PageBreak
        Inherits ARControl
        Public Property Enabled As Boolean = True

        Friend Overrides Function Render(x As Single, y As Single) As IEnumerable(Of PageItem)
            Return New PageItem() {}
        End Function
    End Class

    ''' <summary>Turns RTF into its plain text and back (plain text is all the stand-in prints).</summary>
    Friend Module RtfText
        Function ToPlain(rtf As String) As String
            If Not rtf.TrimStart().StartsWith("{\rtf") Then Return rtf
            Dim sb As New System.Text.StringBuilder()
            Dim i = 0, depth = 0, skipDepth = -1
            While i < rtf.Length
                Dim c = rtf(i)
                If c = "{"c Then
                    depth += 1 : i += 1
                    If skipDepth < 0 AndAlso i + 1 < rtf.Length AndAlso rtf(i) = "\"c AndAlso rtf(i + 1) = "*"c Then skipDepth = depth
                ElseIf c = "}"c Then
                    If depth = skipDepth Then skipDepth = -1
                    depth -= 1 : i += 1
                ElseIf c = "\"c Then
                    Dim m = System.Text.RegularExpressions.Regex.Match(rtf.Substring(i), "^\\([a-z]+)(-?\d+)? ?|^\\'([0-9a-fA-F]{2})|^\\(.)")
                    Dim word = m.Groups(1).Value
                    If skipDepth < 0 Then
                        If word = "fonttbl" OrElse word = "colortbl" OrElse word = "stylesheet" OrElse word = "info" Then
                            skipDepth = depth
                        ElseIf word = "par" OrElse word = "line" Then
                            sb.AppendLine()
                        ElseIf word = "tab" Then
                            sb.Append(vbTab)
                        ElseIf m.Groups(3).Success Then
                            sb.Append(ChrW(Convert.ToInt32(m.Groups(3).Value, 16)))
                        ElseIf m.Groups(4).Success AndAlso "\{}".Contains(m.Groups(4).Value) Then
                            sb.Append(m.Groups(4).Value)
                        End If
                    End If
                    i += Math.Max(1, m.Length)
                Else
                    If skipDepth < 0 AndAlso c <> vbCr AndAlso c <> vbLf Then sb.Append(c)
                    i += 1
                End If
            End While
            Return sb.ToString().TrimEnd()
        End Function

        Function FromPlain(text As String) As String
            Dim body = text.Replace("\", "\\").Replace("{", "\{").Replace("}", "\}").Replace(vbCrLf, vbLf).Replace(vbLf, "\par" & vbCrLf)
            Return "{\rtf1\ansi " & body & "}"
        End Function
    End Module

End Namespace
