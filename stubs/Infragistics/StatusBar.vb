' Stand-in for the Infragistics WinForms controls: status bar, progress bar and scroll bar look
' (Infragistics.Win.UltraWinStatusBar, UltraWinProgressBar, UltraWinScrollBar), built on StatusStrip and ProgressBar.
Imports System.Collections
Imports Infragistics.Win

Namespace Global.Infragistics.Win.UltraWinScrollBar
    Public Class ScrollBarLook
        Public Property Appearance As Appearance = New Appearance()
    End Class

    Public Class ScrollBarUIElement
        Inherits UIElement
        Public Sub New(control As Control, rect As Rectangle)
            MyBase.New(control, rect, Nothing)
        End Sub
    End Class
End Namespace

Namespace Global.Infragistics.Win.UltraWinProgressBar
    ''' <summary>A progress bar whose Text may show over it.</summary>
    Public Class UltraProgressBar
        Inherits ProgressBar
        Public Property Appearance As Appearance = New Appearance()
        <Browsable(True)>
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                ' The standard ProgressBar does not paint its Text, so text set here never appears
                ' on the bar, unlike the library's bar, which draws it over the fill.
                MyBase.Text = value
                Invalidate()
            End Set
        End Property
        ''' <summary>Value, kept within Minimum and Maximum.</summary>
        Public Shadows Property Value As Integer
            Get
                Return MyBase.Value
            End Get
            Set(value As Integer)
                MyBase.Value = Math.Max(Minimum, Math.Min(Maximum, value))
            End Set
        End Property
    End Class
End Namespace

Namespace Global.Infragistics.Win.UltraWinStatusBar

    Public Class MarqueeInfo
        Public Property MarqueeStyle As MarqueeStyle
    End Class

    ''' <summary>The progress shown by a Progress panel.</summary>
    Public Class ProgressBarInfo
        Friend Bar As ToolStripProgressBar
        Private _min As Integer, _max As Integer = 100, _value As Integer
        Public Property Minimum As Integer
            Get
                Return _min
            End Get
            Set(value As Integer)
                _min = value : Push()
            End Set
        End Property
        Public Property Maximum As Integer
            Get
                Return _max
            End Get
            Set(value As Integer)
                _max = value : Push()
            End Set
        End Property
        Public Property Value As Integer
            Get
                Return _value
            End Get
            Set(value As Integer)
                _value = value : Push()
            End Set
        End Property
        ''' <summary>
        ''' ShowLabel, Style, Appearance and FillAppearance are only stored. The strip progress bar
        ''' shows no label or custom fill, as the library's progress panel can.
        ''' </summary>
        Public Property ShowLabel As Boolean
        Public Property Style As UltraWinProgressBar.ProgressBarStyle
        Public Property Appearance As Appearance = New Appearance()
        Public Property FillAppearance As Appearance = New Appearance()
        Friend Sub Push()
            If Bar Is Nothing Then Return
            Bar.Minimum = Math.Min(_min, _max)
            Bar.Maximum = Math.Max(_min, _max)
            Bar.Value = Math.Max(Bar.Minimum, Math.Min(Bar.Maximum, _value))
        End Sub
    End Class

    ''' <summary>A panel of the status bar: text, a button, or a progress bar.</summary>
    Public Class UltraStatusPanel
        Private _text As String, _visible As Boolean = True, _width As Integer = 100
        Private _style As PanelStyle
        Friend Item As ToolStripItem
        Friend Bar As UltraStatusBar

        Public Sub New()
            _appearance = New AppearanceSlot(AddressOf Push)
        End Sub
        Private ReadOnly _appearance As AppearanceSlot
        Public Property Key As String
        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value : Push()
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value : Push()
            End Set
        End Property
        Public Property Width As Integer
            Get
                Return _width
            End Get
            Set(value As Integer)
                _width = value : Push()
            End Set
        End Property
        Public Property Style As PanelStyle
            Get
                Return _style
            End Get
            Set(value As PanelStyle)
                _style = value
                Bar?.RebuildPanels()
            End Set
        End Property
        Public Property Appearance As Appearance
            Get
                Return _appearance.Value
            End Get
            Set(value As Appearance)
                _appearance.Value = value
            End Set
        End Property
        Public ReadOnly Property ProgressBarInfo As New ProgressBarInfo
        Public ReadOnly Property MarqueeInfo As New MarqueeInfo
        Public Property SizingMode As PanelSizingMode
        Public Property BorderStyle As UIElementBorderStyle
        Public Property ToolTipText As String

        ''' <summary>Makes the strip item this panel shows as.</summary>
        Friend Function MakeItem() As ToolStripItem
            If _style = PanelStyle.Progress Then
                Dim pb As New ToolStripProgressBar() With {.AutoSize = False}
                ProgressBarInfo.Bar = pb
                ProgressBarInfo.Push()
                Item = pb
            ElseIf _style = PanelStyle.Button Then
                Item = New ToolStripButton() With {.DisplayStyle = ToolStripItemDisplayStyle.Image}
            Else
                ' Every style other than Progress and Button, marquee included, becomes a sunken
                ' text label. MarqueeInfo is never read, so no marquee runs as it does in the
                ' library.
                Item = New ToolStripStatusLabel() With {.TextAlign = System.Drawing.ContentAlignment.MiddleLeft, .BorderSides = ToolStripStatusLabelBorderSides.All, .BorderStyle = Border3DStyle.SunkenOuter}
            End If
            Push()
            Return Item
        End Function
        Friend Sub Push()
            If Item Is Nothing Then Return
            If _style = PanelStyle.Time Then
                Item.Text = Date.Now.ToShortTimeString()
            ElseIf Not TypeOf Item Is ToolStripProgressBar Then
                Item.Text = _text
            End If
            Item.Visible = _visible
            Item.ToolTipText = If(ToolTipText, If(_style = PanelStyle.Button, _text, Nothing))
            Dim img As Image = If(_appearance.IsSet, Appearance.GetImage(Nothing), Nothing)
            If img IsNot Nothing Then Item.Image = img
            If _appearance.IsSet AndAlso Not Appearance.ForeColor.IsEmpty Then Item.ForeColor = Appearance.ForeColor
            If _appearance.IsSet AndAlso Not Appearance.BackColor.IsEmpty Then Item.BackColor = Appearance.BackColor
            If TypeOf Item Is ToolStripStatusLabel Then
                Dim lbl As ToolStripStatusLabel = DirectCast(Item, ToolStripStatusLabel)
                lbl.Spring = (SizingMode = PanelSizingMode.Spring)
                lbl.AutoSize = (SizingMode = PanelSizingMode.Automatic)
                If Not lbl.AutoSize Then lbl.Width = _width
            Else
                Item.AutoSize = (SizingMode = PanelSizingMode.Automatic)
                If Not Item.AutoSize Then Item.Width = _width
            End If
        End Sub
    End Class

    Public Class UltraStatusPanelsCollection
        Implements IEnumerable
        Private ReadOnly _bar As UltraStatusBar
        Private ReadOnly _panels As New List(Of UltraStatusPanel)
        Friend Sub New(bar As UltraStatusBar)
            _bar = bar
        End Sub
        Public Sub AddRange(panels As UltraStatusPanel())
            For Each p In panels
                p.Bar = _bar
                _panels.Add(p)
            Next
            _bar.RebuildPanels()
        End Sub
        Default Public ReadOnly Property Item(index As Integer) As UltraStatusPanel
            Get
                Return _panels(index)
            End Get
        End Property
        Default Public ReadOnly Property Item(key As String) As UltraStatusPanel
            Get
                Dim p As UltraStatusPanel = _panels.Find(Function(x) String.Equals(x.Key, key, StringComparison.OrdinalIgnoreCase))
                If p Is Nothing Then Throw New ArgumentException("No panel " & key, NameOf(key))
                Return p
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return _panels.Count
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _panels.GetEnumerator()
        End Function
    End Class

    ''' <summary>The panel a click landed on.</summary>
    Public Class PanelClickEventArgs
        Inherits EventArgs
        Public Sub New(panel As UltraStatusPanel)
            Me.Panel = panel
        End Sub
        Public ReadOnly Property Panel As UltraStatusPanel
    End Class

    ''' <summary>Where callers switch the bar's events off.</summary>
    Public Class StatusBarEventManager
        Friend Sub New(bar As UltraStatusBar)
            StatusBar = bar
        End Sub
        Public ReadOnly Property StatusBar As UltraStatusBar
        ''' <summary>
        ''' Only PanelClick reads this flag, so the bar's other events still fire while it is off,
        ''' where the library's AllEventsEnabled switches off all of its events.
        ''' </summary>
        Public Property AllEventsEnabled As Boolean = True
    End Class

    ''' <summary>A status strip whose panels are keyed.</summary>
    Public Class UltraStatusBar
        Inherits StatusStrip
        Implements ISupportInitialize

        Private ReadOnly _appearance As AppearanceSlot

        Private WithEvents _clock As New Timer With {.Interval = 15000}

        Public Sub New()
            Panels = New UltraStatusPanelsCollection(Me)
            EventManager = New StatusBarEventManager(Me)
            _appearance = New AppearanceSlot(Sub() Appearance.ApplyTo(Me))
            SizingGrip = False
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        Public ReadOnly Property Panels As UltraStatusPanelsCollection
        Public Property Appearance As Appearance
            Get
                Return _appearance.Value
            End Get
            Set(value As Appearance)
                _appearance.Value = value
            End Set
        End Property
        Public Shadows Property BorderStyle As UIElementBorderStyle
        ''' <summary>
        ''' BorderStyle, BorderStylePanel, UseOsThemes and ViewStyle are only stored. Label panels
        ''' always get a sunken border on all sides in MakeItem, whatever these or a panel's
        ''' BorderStyle say.
        ''' </summary>
        Public Property BorderStylePanel As UIElementBorderStyle
        Public ReadOnly Property EventManager As StatusBarEventManager
        ''' <summary>Raised when a panel is clicked, unless the bar's events are switched off.</summary>
        Public Event PanelClick As EventHandler(Of PanelClickEventArgs)
        Protected Overrides Sub OnItemClicked(e As ToolStripItemClickedEventArgs)
            MyBase.OnItemClicked(e)
            If Not EventManager.AllEventsEnabled Then Return
            For Each p As UltraStatusPanel In Panels
                If p.Item Is e.ClickedItem Then
                    RaiseEvent PanelClick(Me, New PanelClickEventArgs(p))
                    Exit For
                End If
            Next
        End Sub
        Public Property UseOsThemes As DefaultableBoolean
        Public Property ViewStyle As ViewStyle
        ''' <summary>Text shown when the bar has no panels.</summary>
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                MyBase.Text = value
                If Panels.Count = 0 Then
                    Items.Clear()
                    Items.Add(New ToolStripStatusLabel(value) With {.Spring = True, .TextAlign = System.Drawing.ContentAlignment.MiddleLeft})
                End If
            End Set
        End Property
        Friend Sub RebuildPanels()
            SuspendLayout()
            Items.Clear()
            For Each p As UltraStatusPanel In Panels
                Items.Add(p.MakeItem())
            Next
            ResumeLayout()
            _clock.Enabled = Panels.Cast(Of UltraStatusPanel)().Any(Function(p) p.Style = PanelStyle.Time)
        End Sub
        ''' <summary>Keeps time panels current.</summary>
        Private Sub _clock_Tick(sender As Object, e As EventArgs) Handles _clock.Tick
            For Each p As UltraStatusPanel In Panels
                If p.Style = PanelStyle.Time Then p.Push()
            Next
        End Sub
        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _clock.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class
End Namespace
