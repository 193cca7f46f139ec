' Stand-in for the Infragistics WinForms controls: labels, buttons and layout managers (Infragistics.Win.Misc).

Namespace Global.Infragistics.Win
    ''' <summary>Holds a control's appearance and calls back when it is replaced or changed.</summary>
    Friend NotInheritable Class AppearanceSlot
        Private WithEvents _a As Appearance
        Private ReadOnly _apply As Action
        Friend Sub New(apply As Action)
            _apply = apply
        End Sub
        Friend Property Value As Appearance
            Get
                If _a Is Nothing Then _a = New Appearance()
                Return _a
            End Get
            Set(v As Appearance)
                _a = v
                If _apply IsNot Nothing Then _apply()
            End Set
        End Property
        Friend ReadOnly Property IsSet As Boolean
            Get
                Return _a IsNot Nothing
            End Get
        End Property
        Private Sub _a_Changed(sender As Object, e As EventArgs) Handles _a.Changed
            If _apply IsNot Nothing Then _apply()
        End Sub
    End Class

    Friend Module Borders
        ''' <summary>The nearest standard border of an element border style.</summary>
        Friend Function ToStandard(s As UIElementBorderStyle) As BorderStyle
            Select Case s
                Case UIElementBorderStyle.None, UIElementBorderStyle.Default
                    Return BorderStyle.None
                Case UIElementBorderStyle.Inset, UIElementBorderStyle.InsetSoft, UIElementBorderStyle.Raised, UIElementBorderStyle.RaisedSoft, UIElementBorderStyle.Etched, UIElementBorderStyle.Etched3D, UIElementBorderStyle.WindowsVistaIndented
                    Return BorderStyle.Fixed3D
                Case Else
                    Return BorderStyle.FixedSingle
            End Select
        End Function
    End Module
End Namespace

Namespace Global.Infragistics.Win.Misc

    ''' <summary>A label whose appearance gives its colours, font, alignment and image.</summary>
    Public Class UltraLabel
        Inherits Label
        Implements ISupportInitialize
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Private ReadOnly _appearance As AppearanceSlot
        Private ReadOnly _hot As AppearanceSlot
        Private _outer As UIElementBorderStyle, _inner As UIElementBorderStyle
        Private _hovering As Boolean

        Public Sub New()
            _appearance = New AppearanceSlot(AddressOf ApplyAppearance)
            _hot = New AppearanceSlot(Nothing)
        End Sub

        Public Property Appearance As Appearance
            Get
                Return _appearance.Value
            End Get
            Set(value As Appearance)
                _appearance.Value = value
            End Set
        End Property
        Public Property HotTrackAppearance As Appearance
            Get
                Return _hot.Value
            End Get
            Set(value As Appearance)
                _hot.Value = value
            End Set
        End Property
        ''' <summary>
        ''' UseOsThemes, ImageTransparentColor and ImageSize are only stored. The label's image is
        ''' shown as the appearance gives it, unscaled and with no colour made transparent, unlike
        ''' the library's label.
        ''' </summary>
        Public Property UseHotTracking As DefaultableBoolean
        Public Property HotTracking As Boolean
        Public Property UseOsThemes As DefaultableBoolean
        Public Property ImageTransparentColor As Color
        Public Property ImageSize As Size
        Public Property BorderStyleOuter As UIElementBorderStyle
            Get
                Return _outer
            End Get
            Set(value As UIElementBorderStyle)
                _outer = value
                MyBase.BorderStyle = ToStandard(value)
            End Set
        End Property
        ''' <summary>
        ''' The library draws an inner and an outer border together. Here a single standard border
        ''' is shown, and the inner style counts only while the outer one is Default or None.
        ''' </summary>
        Public Property BorderStyleInner As UIElementBorderStyle
            Get
                Return _inner
            End Get
            Set(value As UIElementBorderStyle)
                _inner = value
                If _outer = UIElementBorderStyle.Default OrElse _outer = UIElementBorderStyle.None Then MyBase.BorderStyle = ToStandard(value)
            End Set
        End Property
        Public Property BackColorInternal As Color
            Get
                Return BackColor
            End Get
            Set(value As Color)
                If Appearance.BackColor.IsEmpty Then BackColor = value ' an appearance's back colour paints over the control's
            End Set
        End Property

        Private Sub ApplyAppearance()
            ApplyLook(Appearance)
        End Sub
        Private Sub ApplyLook(a As Appearance)
            a.ApplyTo(Me)
            TextAlign = a.Alignment
            Dim img As Image = a.GetImage(ImageList)
            If img IsNot Nothing Then
                Image = img
                ImageAlign = Infragistics.Win.Appearance.ContentAlignment(If(a.ImageHAlign = HAlign.Default, HAlign.Left, a.ImageHAlign), If(a.ImageVAlign = VAlign.Default, VAlign.Middle, a.ImageVAlign))
            End If
        End Sub

        Private ReadOnly Property Tracking As Boolean
            Get
                Return _hot.IsSet AndAlso (HotTracking OrElse UseHotTracking = DefaultableBoolean.True)
            End Get
        End Property
        Protected Overrides Sub OnMouseEnter(e As EventArgs)
            If Tracking Then
                _hovering = True
                Dim f As Font = Font, fc As Color = ForeColor, bc As Color = BackColor
                ApplyLook(HotTrackAppearance)
                _saved = New Object() {f, fc, bc}
            End If
            MyBase.OnMouseEnter(e)
        End Sub
        Private _saved As Object()
        ''' <summary>
        ''' Leaving restores only the font and colours saved on entry, so an image or text alignment
        ''' taken from the hot-track appearance stays, where the library's label returns to its
        ''' normal look.
        ''' </summary>
        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            If _hovering AndAlso _saved IsNot Nothing Then
                _hovering = False
                Font = CType(_saved(0), Font) : ForeColor = CType(_saved(1), Color) : BackColor = CType(_saved(2), Color)
            End If
            MyBase.OnMouseLeave(e)
        End Sub
    End Class

    ''' <summary>A push button whose appearance gives its colours, font and image.</summary>
    Public Class UltraButton
        Inherits Button
        Implements ISupportInitialize
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Private ReadOnly _appearance As AppearanceSlot
        Public Sub New()
            _appearance = New AppearanceSlot(AddressOf ApplyAppearance)
        End Sub
        Public Property Appearance As Appearance
            Get
                Return _appearance.Value
            End Get
            Set(value As Appearance)
                _appearance.Value = value
            End Set
        End Property
        ''' <summary>The width left for the button's text and image; derived buttons may narrow it.</summary>
        Protected Overridable Function CalculateWidthAvailable(ByVal width As Integer) As Integer
            Return width
        End Function
        Public Property ButtonStyle As UIElementButtonStyle
        Public Property UseOsThemes As DefaultableBoolean
        ''' <summary>
        ''' ButtonStyle, UseOsThemes, UseFlatMode, SupportThemes, ShowFocusRect and ShowOutline are
        ''' only stored and change nothing in how this Button paints, unlike the library's button,
        ''' which draws by them.
        ''' </summary>
        Public Property UseFlatMode As DefaultableBoolean
        Public Property SupportThemes As Boolean = True
        Public Property ShowFocusRect As Boolean = True
        Public Property ShowOutline As Boolean = True
        Public Property ImageSize As Size = New Size(16, 16)
        Public Property BackColorInternal As Color
            Get
                Return BackColor
            End Get
            Set(value As Color)
                If Appearance.BackColor.IsEmpty Then BackColor = value ' an appearance's back colour paints over the control's
            End Set
        End Property

        Private Sub ApplyAppearance()
            Dim a As Appearance = Appearance
            a.ApplyTo(Me)
            If a.TextHAlign <> HAlign.Default OrElse a.TextVAlign <> VAlign.Default Then TextAlign = a.Alignment
            Dim img As Image = a.GetImage(ImageList)
            If img IsNot Nothing Then
                If ImageSize.Width > 0 AndAlso ImageSize.Height > 0 AndAlso img.Size <> ImageSize Then img = New Bitmap(img, ImageSize)
                Image = img
                ImageAlign = If(String.IsNullOrEmpty(Text), System.Drawing.ContentAlignment.MiddleCenter, System.Drawing.ContentAlignment.MiddleLeft)
                TextImageRelation = TextImageRelation.ImageBeforeText
            End If
        End Sub
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            If Image IsNot Nothing Then ImageAlign = If(String.IsNullOrEmpty(Text), System.Drawing.ContentAlignment.MiddleCenter, System.Drawing.ContentAlignment.MiddleLeft)
        End Sub
    End Class

    ''' <summary>Lays the controls of its container out in one row or column, each stretched across.</summary>
    Public Class UltraGridBagLayoutManager
        Inherits Component
        Implements ISupportInitialize
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        Private _container As Control
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container?.Add(Me)
        End Sub
        Public Property ExpandToFitWidth As Boolean
        Public ReadOnly Property Margins As New Margins
        Public Property ContainerControl As Control
            Get
                Return _container
            End Get
            Set(value As Control)
                If _container IsNot Nothing Then RemoveHandler _container.Layout, AddressOf DoLayout
                _container = value
                If _container IsNot Nothing Then AddHandler _container.Layout, AddressOf DoLayout
            End Set
        End Property
        ''' <summary>
        ''' Only ExpandToFitWidth is honoured. Each visible undocked control is stretched across the
        ''' client width between the margins and keeps its own top and height, with none of the
        ''' per-control grid-bag constraints the library lays out by.
        ''' </summary>
        Private Sub DoLayout(sender As Object, e As LayoutEventArgs)
            If Not ExpandToFitWidth Then Return
            For Each c As Control In _container.Controls
                If c.Visible AndAlso c.Dock = DockStyle.None Then
                    c.Left = Margins.Left
                    c.Width = Math.Max(0, _container.ClientSize.Width - Margins.Left - Margins.Right)
                End If
            Next
        End Sub
    End Class

    ''' <summary>Flows the controls of its container one after another, wrapping when asked.</summary>
    Public Class UltraFlowLayoutManager
        Inherits Component
        Implements ISupportInitialize
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        Private _container As Control
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container?.Add(Me)
        End Sub
        Public Property Orientation As Orientation = Orientation.Horizontal
        Public Property WrapItems As Boolean = True
        ''' <summary>
        ''' The gaps are fixed at 5 pixels here, while the library's flow manager exposes them as
        ''' settable properties.
        ''' </summary>
        Private Const HorizontalGap As Integer = 5, VerticalGap As Integer = 5
        Public Property ContainerControl As Control
            Get
                Return _container
            End Get
            Set(value As Control)
                If _container IsNot Nothing Then RemoveHandler _container.Layout, AddressOf DoLayout
                _container = value
                If _container IsNot Nothing Then AddHandler _container.Layout, AddressOf DoLayout
            End Set
        End Property
        Private Sub DoLayout(sender As Object, e As LayoutEventArgs)
            Dim x As Integer = HorizontalGap, y As Integer = VerticalGap, lineSize As Integer = 0
            Dim area As Size = _container.ClientSize
            For i As Integer = _container.Controls.Count - 1 To 0 Step -1
                Dim c As Control = _container.Controls(i)
                If Not c.Visible OrElse c.Dock <> DockStyle.None Then Continue For
                If Orientation = Orientation.Horizontal Then
                    If WrapItems AndAlso x > HorizontalGap AndAlso x + c.Width > area.Width Then
                        x = HorizontalGap : y += lineSize + VerticalGap : lineSize = 0
                    End If
                    c.Location = New Point(x, y)
                    x += c.Width + HorizontalGap : lineSize = Math.Max(lineSize, c.Height)
                Else
                    If WrapItems AndAlso y > VerticalGap AndAlso y + c.Height > area.Height Then
                        y = VerticalGap : x += lineSize + HorizontalGap : lineSize = 0
                    End If
                    c.Location = New Point(x, y)
                    y += c.Height + VerticalGap : lineSize = Math.Max(lineSize, c.Width)
                End If
            Next
        End Sub
    End Class
End Namespace
