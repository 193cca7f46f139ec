' Stand-in for the Infragistics WinForms controls: shared appearance, value lists and UI elements.
Imports System.Collections

Namespace Global.Infragistics.Win

    ''' <summary>Font settings of an appearance; Bold etc. are applied to the owning control's font.</summary>
    Public Class FontData
        Public Event Changed As EventHandler
        Private _bold As DefaultableBoolean, _italic As DefaultableBoolean
        Private _size As Single, _name As String
        ''' <summary>The last font made, and the font it was made from.</summary>
        Private _made As Font, _madeFrom As Font

        Public Property Bold As DefaultableBoolean
            Get
                Return _bold
            End Get
            Set(value As DefaultableBoolean)
                _bold = value : _made = Nothing : RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property Italic As DefaultableBoolean
            Get
                Return _italic
            End Get
            Set(value As DefaultableBoolean)
                _italic = value : _made = Nothing : RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property SizeInPoints As Single
            Get
                Return _size
            End Get
            Set(value As Single)
                _size = value : _made = Nothing : RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property Name As String
            Get
                Return _name
            End Get
            Set(value As String)
                _name = value : _made = Nothing : RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property BoldAsString As String
            Get
                Return _bold.ToString()
            End Get
            Set(value As String)
                Bold = CType([Enum].Parse(GetType(DefaultableBoolean), value, True), DefaultableBoolean)
            End Set
        End Property
        Public Property ItalicAsString As String
            Get
                Return _italic.ToString()
            End Get
            Set(value As String)
                Italic = CType([Enum].Parse(GetType(DefaultableBoolean), value, True), DefaultableBoolean)
            End Set
        End Property

        ''' <summary>
        ''' The font these settings make from a base font. Asked again with the same base, or with the
        ''' font made (the control's font once applied), it gives the same font, made once: each new
        ''' one is left for the finalizer to delete.
        ''' </summary>
        Public Function Apply(baseFont As Font) As Font
            If baseFont Is Nothing Then baseFont = Control.DefaultFont
            If _bold = DefaultableBoolean.Default AndAlso _italic = DefaultableBoolean.Default AndAlso _size <= 0 AndAlso String.IsNullOrEmpty(_name) Then Return baseFont
            If _made IsNot Nothing AndAlso (baseFont Is _madeFrom OrElse baseFont Is _made) Then Return _made
            Dim style As FontStyle = baseFont.Style
            style = Flag(style, FontStyle.Bold, _bold)
            style = Flag(style, FontStyle.Italic, _italic)
            _madeFrom = baseFont
            _made = New Font(If(String.IsNullOrEmpty(_name), baseFont.FontFamily.Name, _name), If(_size > 0, _size, baseFont.SizeInPoints), style, GraphicsUnit.Point)
            Return _made
        End Function

        Private Shared Function Flag(style As FontStyle, f As FontStyle, v As DefaultableBoolean) As FontStyle
            If v = DefaultableBoolean.True Then Return style Or f
            If v = DefaultableBoolean.False Then Return style And Not f
            Return style
        End Function
    End Class

    ''' <summary>Colours, image and alignment of an element. Controls that hold one apply it when it changes.</summary>
    Public Class Appearance
        Public Event Changed As EventHandler
        Private _backColor As Color = Color.Empty, _foreColor As Color = Color.Empty, _image As Object
        Private _hAlign As HAlign, _vAlign As VAlign
        Private WithEvents _fontData As New FontData

        Public Sub New()
        End Sub
        ''' <summary>
        ''' The key argument is ignored in this stub, so the appearance has no Key, unlike
        ''' Infragistics, where this constructor sets the appearance's Key property.
        ''' </summary>
        Public Sub New(key As String)
        End Sub

        Public Property BackColor As Color
            Get
                Return _backColor
            End Get
            Set(value As Color)
                _backColor = value : OnChanged()
            End Set
        End Property
        Public Property ForeColor As Color
            Get
                Return _foreColor
            End Get
            Set(value As Color)
                _foreColor = value : OnChanged()
            End Set
        End Property
        ''' <summary>An Image, or an index/key into the owner's image list.</summary>
        Public Property Image As Object
            Get
                Return _image
            End Get
            Set(value As Object)
                _image = value : OnChanged()
            End Set
        End Property
        Public Property TextHAlign As HAlign
            Get
                Return _hAlign
            End Get
            Set(value As HAlign)
                _hAlign = value : OnChanged()
            End Set
        End Property
        Public Property TextVAlign As VAlign
            Get
                Return _vAlign
            End Get
            Set(value As VAlign)
                _vAlign = value : OnChanged()
            End Set
        End Property
        Public Property TextHAlignAsString As String
            Get
                Return _hAlign.ToString()
            End Get
            Set(value As String)
                TextHAlign = CType([Enum].Parse(GetType(HAlign), value, True), HAlign)
            End Set
        End Property
        Public Property TextVAlignAsString As String
            Get
                Return _vAlign.ToString()
            End Get
            Set(value As String)
                TextVAlign = CType([Enum].Parse(GetType(VAlign), value, True), VAlign)
            End Set
        End Property
        Public ReadOnly Property FontData As FontData
            Get
                Return _fontData
            End Get
        End Property
        Public Property BackColor2 As Color
        Public Property BackGradientStyle As GradientStyle
        Public Property BackGradientAlignment As GradientAlignment
        Public Property BorderColor As Color
        Public Property BorderColor2 As Color
        Public Property BorderColor3DBase As Color
        Public Property ImageAlpha As Alpha
        Public Property ForegroundAlpha As Alpha
        Public Property ThemedElementAlpha As Alpha
        Public Property BackColorAlpha As Alpha
        Public Property BorderAlpha As Alpha
        Public Property AlphaLevel As Short
        Public Property ImageBackgroundStyle As ImageBackgroundStyle
        Public Property ImageHAlign As HAlign
        Public Property ImageVAlign As VAlign

        Private Sub _fontData_Changed(sender As Object, e As EventArgs) Handles _fontData.Changed
            OnChanged()
        End Sub
        Private Sub OnChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Writes this appearance onto a standard control.</summary>
        Friend Sub ApplyTo(c As Control)
            If c Is Nothing Then Return
            If Not _backColor.IsEmpty Then
                Try
                    c.BackColor = _backColor
                Catch ex As ArgumentException
                    c.BackColor = Color.FromArgb(255, _backColor) ' a control that takes no transparent back colour
                End Try
            End If
            If Not _foreColor.IsEmpty Then c.ForeColor = _foreColor
            Dim f As Font = _fontData.Apply(c.Font)
            If f IsNot c.Font Then c.Font = f
        End Sub

        ''' <summary>The image this appearance shows, looked up in an image list when it is an index or key.</summary>
        Friend Function GetImage(images As ImageList) As Image
            If TypeOf _image Is Image Then Return DirectCast(_image, Image)
            If images Is Nothing OrElse _image Is Nothing Then Return Nothing
            If TypeOf _image Is Integer Then
                Dim i As Integer = CInt(_image)
                If i >= 0 AndAlso i < images.Images.Count Then Return images.Images(i)
            ElseIf TypeOf _image Is String AndAlso images.Images.ContainsKey(CStr(_image)) Then
                Return images.Images(CStr(_image))
            End If
            Return Nothing
        End Function

        Friend Shared Function ContentAlignment(h As HAlign, v As VAlign) As System.Drawing.ContentAlignment
            Dim col As Integer = If(h = HAlign.Center, 1, If(h = HAlign.Right, 2, 0))
            Dim row As Integer = If(v = VAlign.Middle, 1, If(v = VAlign.Bottom, 2, 0))
            Return CType(1 << (row * 4 + col), System.Drawing.ContentAlignment)
        End Function
        Friend ReadOnly Property Alignment As System.Drawing.ContentAlignment
            Get
                Return ContentAlignment(_hAlign, If(_vAlign = VAlign.Default, VAlign.Middle, _vAlign))
            End Get
        End Property
    End Class

    ''' <summary>A value with its display text, as listed by combos, option sets and grid value lists.</summary>
    Public Class ValueListItem
        Private _text As String

        Public Sub New()
        End Sub
        Public Sub New(dataValue As Object, displayText As String)
            Me.DataValue = dataValue
            _text = displayText
        End Sub

        Public Property DataValue As Object
        Public Property DisplayText As String
            Get
                If _text Is Nothing AndAlso DataValue IsNot Nothing Then Return DataValue.ToString()
                Return _text
            End Get
            Set(value As String)
                _text = value
            End Set
        End Property
        Public Property Tag As Object
        Public Property Appearance As Appearance = New Appearance()
        Public Overrides Function ToString() As String
            Return If(DisplayText, "")
        End Function
    End Class

    ''' <summary>The items of a value list; tells its owner when it changes.</summary>
    Public Class ValueListItemsCollection
        Implements IEnumerable

        Private ReadOnly _items As New List(Of ValueListItem)
        Friend Event Changed As EventHandler

        ''' <summary>Adds an item and returns its index.</summary>
        Public Function Add(item As ValueListItem) As Integer
            _items.Add(item)
            RaiseEvent Changed(Me, EventArgs.Empty)
            Return _items.Count - 1
        End Function
        Public Function Add(dataValue As Object) As ValueListItem
            Return Add(dataValue, Nothing)
        End Function
        Public Function Add(dataValue As Object, displayText As String) As ValueListItem
            Dim item As New ValueListItem(dataValue, displayText)
            Add(item)
            Return item
        End Function
        Public Sub AddRange(items As ValueListItem())
            _items.AddRange(items)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
        Public Sub Clear()
            _items.Clear()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
        Public Sub Remove(item As ValueListItem)
            _items.Remove(item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
        Public Sub Remove(index As Integer)
            RemoveAt(index)
        End Sub
        Public Sub RemoveAt(index As Integer)
            _items.RemoveAt(index)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(index As Integer) As ValueListItem
            Get
                Return _items(index)
            End Get
        End Property
        Public Function IndexOf(item As ValueListItem) As Integer
            Return _items.IndexOf(item)
        End Function
        ''' <summary>The first item whose data value equals the value, or Nothing.</summary>
        Friend Function FindByValue(value As Object) As ValueListItem
            For Each it In _items
                If SameValue(it.DataValue, value) Then Return it
            Next
            Return Nothing
        End Function
        Friend Shared Function SameValue(a As Object, b As Object) As Boolean
            If a Is Nothing OrElse IsDBNull(a) Then Return b Is Nothing OrElse IsDBNull(b)
            If b Is Nothing OrElse IsDBNull(b) Then Return False
            If a.Equals(b) Then Return True
            Try
                If IsNumeric(a) AndAlso IsNumeric(b) Then Return CDec(a) = CDec(b)
            Catch ex As Exception
            End Try
            Return String.Equals(a.ToString(), b.ToString())
        End Function
        Public Function GetEnumerator() As ValueListItemEnumerator
            Return New ValueListItemEnumerator(_items)
        End Function
        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
        Friend Function ToArray() As ValueListItem()
            Return _items.ToArray()
        End Function
    End Class

    Public Class ValueListItemEnumerator
        Implements IEnumerator
        Private ReadOnly _items As List(Of ValueListItem)
        Private _i As Integer = -1
        Friend Sub New(items As List(Of ValueListItem))
            _items = items
        End Sub
        Public ReadOnly Property Current As ValueListItem
            Get
                Return _items(_i)
            End Get
        End Property
        Private ReadOnly Property Current1 As Object Implements IEnumerator.Current
            Get
                Return Current
            End Get
        End Property
        Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
            _i += 1
            Return _i < _items.Count
        End Function
        Public Sub Reset() Implements IEnumerator.Reset
            _i = -1
        End Sub
    End Class

    ''' <summary>A list of values with display texts, used by grid columns for drop-downs.</summary>
    Public Class ValueList
        Public ReadOnly Property ValueListItems As New ValueListItemsCollection
        Public Property SelectedItemIndex As Integer = -1
    End Class

    ''' <summary>The part of a control under the mouse.</summary>
    Public Class UIElement
        Public Sub New(control As Control, rect As Rectangle, context As Object)
            Me.RectInsideBorders = rect
            _context = context
        End Sub
        Private ReadOnly _context As Object
        Public ReadOnly Property RectInsideBorders As Rectangle
        ''' <summary>The object of the given type this element stands for (row, cell, column), or Nothing.</summary>
        Public Function GetContext(type As Type) As Object
            If _context Is Nothing Then Return Nothing
            If type.IsInstanceOfType(_context) Then Return _context
            ' A cell also stands in its row and column.
            Dim cell As UltraWinGrid.UltraGridCell = TryCast(_context, UltraWinGrid.UltraGridCell)
            If cell IsNot Nothing Then
                If type.IsInstanceOfType(cell.Row) Then Return cell.Row
                If type.IsInstanceOfType(cell.Column) Then Return cell.Column
            End If
            Return Nothing
        End Function
        ''' <summary>
        ''' searchParentElements is ignored in this stub: only this element's own context, or the
        ''' row and column of a cell, is looked at. In Infragistics, passing True also searches the
        ''' element's parent elements for a context of the given type.
        ''' </summary>
        Public Function GetContext(type As Type, searchParentElements As Boolean) As Object
            Return GetContext(type)
        End Function
        Public Function GetContext() As Object
            Return _context
        End Function
    End Class

    ''' <summary>What the controls share; callers use its sounds.</summary>
    Public MustInherit Class UltraControlBase
        Inherits Control
        ''' <summary>Plays the system sound of the event.</summary>
        Public Shared Sub PlaySound(sound As SoundEvents)
            If sound = SoundEvents.Error Then
                Media.SystemSounds.Hand.Play()
            Else
                Media.SystemSounds.Exclamation.Play()
            End If
        End Sub
    End Class

    ''' <summary>Space kept free at each edge.</summary>
    Public Class Margins
        Public Property Left As Integer
        Public Property Right As Integer
        Public Property Bottom As Integer
    End Class

    Public Class UIElementEventArgs
        Inherits EventArgs
        Public Sub New(element As UIElement)
            Me.Element = element
        End Sub
        Public ReadOnly Property Element As UIElement
    End Class

    Public Delegate Sub UIElementEventHandler(sender As Object, e As UIElementEventArgs)
End Namespace
