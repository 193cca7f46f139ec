' Stand-in for the Infragistics WinForms controls: the tab control (Infragistics.Win.UltraWinTabControl), built on TabControl.
Imports System.Collections
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabs

Namespace Global.Infragistics.Win.UltraWinTabControl

    Public Class SelectedTabChangedEventArgs
        Inherits EventArgs
        Public Sub New(tab As UltraTab)
            Me.Tab = tab
        End Sub
        Public ReadOnly Property Tab As UltraTab
    End Class

    Public Class ActiveTabChangingEventArgs
        Inherits CancelEventArgs
        Public Sub New(tab As UltraTab)
            Me.Tab = tab
        End Sub
        Public ReadOnly Property Tab As UltraTab
    End Class

    ''' <summary>A tab: its key, caption and the page it shows.</summary>
    Public Class UltraTab
        Private _text As String, _visible As Boolean = True
        Private _page As UltraTabPageControl
        Friend Owner As UltraTabControl

        Public Sub New()
        End Sub
        Public Sub New(key As String)
            Me.Key = key
        End Sub
        Public Property Key As String
        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value
                If _page IsNot Nothing Then _page.Text = value
            End Set
        End Property
        Public Property TabPage As UltraTabPageControl
            Get
                Return _page
            End Get
            Set(value As UltraTabPageControl)
                _page = value
                If value IsNot Nothing Then
                    value.Tab = Me
                    value.Text = _text
                End If
                Owner?.SyncPages()
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                Owner?.SyncPages()
            End Set
        End Property
        ''' <summary>
        ''' These appearances are only stored and never applied to the page or its tab header,
        ''' unlike Infragistics, which paints each tab in its normal, active, hot-tracked and
        ''' selected states with them.
        ''' </summary>
        Public Property Appearance As Appearance = New Appearance()
        Public Property ActiveAppearance As Appearance = New Appearance()
        Public Property ClientAreaAppearance As Appearance = New Appearance()
        Public Property HotTrackAppearance As Appearance = New Appearance()
        Public Property SelectedAppearance As Appearance = New Appearance()
    End Class

    Public Class UltraTabsCollection
        Implements IEnumerable
        Private ReadOnly _owner As UltraTabControl
        Private ReadOnly _tabs As New List(Of UltraTab)
        Friend Sub New(owner As UltraTabControl)
            _owner = owner
        End Sub
        Public Sub AddRange(tabs As UltraTab())
            For Each t In tabs
                t.Owner = _owner
                _tabs.Add(t)
            Next
            _owner.SyncPages()
        End Sub
        Default Public ReadOnly Property Item(index As Integer) As UltraTab
            Get
                Return _tabs(index)
            End Get
        End Property
        Default Public ReadOnly Property Item(key As String) As UltraTab
            Get
                Dim t As UltraTab = _tabs.Find(Function(x) String.Equals(x.Key, key, StringComparison.OrdinalIgnoreCase))
                If t Is Nothing Then Throw New ArgumentException("No tab " & key, NameOf(key))
                Return t
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return _tabs.Count
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _tabs.GetEnumerator()
        End Function
    End Class

    ''' <summary>The page a tab shows.</summary>
    Public Class UltraTabPageControl
        Inherits TabPage
        Public Property Tab As UltraTab
    End Class

    ''' <summary>Controls shown on every tab: they move to the page selected.</summary>
    Public Class UltraTabSharedControlsPage
        Inherits TabPage
    End Class

    ''' <summary>A tab control whose tabs are keyed; hidden tabs drop out of the strip.</summary>
    Public Class UltraTabControl
        Inherits TabControl
        Implements ISupportInitialize

        Private _shared As UltraTabSharedControlsPage
        Private _syncing As Boolean
        Private _previous As UltraTab
        Private ReadOnly _appearance As AppearanceSlot
        Private _orientation As TabOrientation
        Private _layout As TabLayoutStyle

        Public Event SelectedTabChanged As EventHandler(Of SelectedTabChangedEventArgs)
        Public Event ActiveTabChanging As EventHandler(Of ActiveTabChangingEventArgs)

        Public Sub New()
            Tabs = New UltraTabsCollection(Me)
            _appearance = New AppearanceSlot(Sub() Appearance.ApplyTo(Me))
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            SyncPages()
        End Sub

        Public ReadOnly Property Tabs As UltraTabsCollection
        Public Property SharedControlsPage As UltraTabSharedControlsPage
            Get
                Return _shared
            End Get
            Set(value As UltraTabSharedControlsPage)
                _shared = value
                SyncPages()
            End Set
        End Property
        Public ReadOnly Property SharedControls As Control.ControlCollection
            Get
                If _shared Is Nothing Then _shared = New UltraTabSharedControlsPage()
                Return _shared.Controls
            End Get
        End Property
        Public Shadows Property Appearance As Appearance
            Get
                Return _appearance.Value
            End Get
            Set(value As Appearance)
                _appearance.Value = value
            End Set
        End Property
        ''' <summary>
        ''' Only stored here: nothing in this stub reads TabHeaderAreaAppearance, Style,
        ''' UseOsThemes, TextOrientation, ShowTabListButton, TabPadding, TabsPerRow or TabSize, so
        ''' the strip keeps the plain TabControl look and sizing. In Infragistics these settings
        ''' change how the tab strip is laid out and painted.
        ''' </summary>
        Public Property TabHeaderAreaAppearance As Appearance = New Appearance()
        Public Property Style As UltraTabControlStyle
        Public Property UseOsThemes As DefaultableBoolean
        Public Property TextOrientation As TextOrientation
        Public Property ShowTabListButton As DefaultableBoolean
        Public Property TabPadding As Size
        Public Property TabsPerRow As Integer
        Public Property TabSize As Size
        Public Property BackColorInternal As Color
        Public Property TabOrientation As TabOrientation
            Get
                Return _orientation
            End Get
            Set(value As TabOrientation)
                _orientation = value
                Select Case value
                    Case TabOrientation.BottomLeft : Alignment = TabAlignment.Bottom
                    Case TabOrientation.LeftTop, TabOrientation.VerticalLeft : Alignment = TabAlignment.Left
                    Case TabOrientation.RightTop : Alignment = TabAlignment.Right
                    Case Else : Alignment = TabAlignment.Top
                End Select
            End Set
        End Property
        Public Property TabLayoutStyle As TabLayoutStyle
            Get
                Return _layout
            End Get
            Set(value As TabLayoutStyle)
                _layout = value
                ' Only the layout style's name counts here. A MultiRow style turns on Multiline
                ' and every other style gives a single row. The ways Infragistics sizes and fits
                ' tabs within a row have no effect.
                Multiline = value.ToString().StartsWith("MultiRow")
            End Set
        End Property

        ''' <summary>The tab whose page is shown; setting it switches the page.</summary>
        Public Shadows Property SelectedTab As UltraTab
            Get
                Dim p As UltraTabPageControl = TryCast(MyBase.SelectedTab, UltraTabPageControl)
                Return p?.Tab
            End Get
            Set(value As UltraTab)
                If value IsNot Nothing AndAlso value.TabPage IsNot Nothing AndAlso TabPages.Contains(value.TabPage) Then MyBase.SelectedTab = value.TabPage
            End Set
        End Property

        ''' <summary>Puts the pages of the visible tabs in the strip, in tab order.</summary>
        Friend Sub SyncPages()
            If _syncing Then Return
            _syncing = True
            Try
                Dim keep As TabPage = MyBase.SelectedTab
                Dim wanted As New List(Of TabPage)
                For Each t As UltraTab In Tabs
                    If t.Visible AndAlso t.TabPage IsNot Nothing Then wanted.Add(t.TabPage)
                Next
                Dim same As Boolean = wanted.Count = TabPages.Count
                If same Then
                    For i As Integer = 0 To wanted.Count - 1
                        If TabPages(i) IsNot wanted(i) Then same = False : Exit For
                    Next
                End If
                If Not same Then
                    ' Pages not yet tied to a tab stay until the designer ties them.
                    Dim loose As List(Of TabPage) = TabPages.Cast(Of TabPage)().Where(Function(p) TypeOf p Is UltraTabPageControl AndAlso DirectCast(p, UltraTabPageControl).Tab Is Nothing).ToList()
                    TabPages.Clear()
                    For Each p In wanted
                        TabPages.Add(p)
                    Next
                    For Each p In loose
                        TabPages.Add(p)
                    Next
                    If keep IsNot Nothing AndAlso TabPages.Contains(keep) Then MyBase.SelectedTab = keep
                End If
                MoveShared()
            Finally
                _syncing = False
            End Try
        End Sub
        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If TypeOf e.Control Is UltraTabSharedControlsPage Then
                _shared = DirectCast(e.Control, UltraTabSharedControlsPage)
                BeginInvokeIfReady(Sub() SyncPages())
                If Not _syncing Then TabPages.Remove(_shared)
            End If
        End Sub
        Private Sub BeginInvokeIfReady(a As Action)
            If IsHandleCreated Then BeginInvoke(a)
        End Sub
        Private Sub MoveShared()
            If _shared Is Nothing OrElse MyBase.SelectedTab Is Nothing Then Return
            _sharedControls.AddRange(_shared.Controls.Cast(Of Control)())
            For Each c As Control In _sharedControls
                c.Parent = MyBase.SelectedTab
                c.BringToFront()
            Next
        End Sub
        Private ReadOnly _sharedControls As New List(Of Control)
        Protected Overrides Sub OnSelecting(e As TabControlCancelEventArgs)
            MyBase.OnSelecting(e)
            If _syncing Then Return
            Dim p As UltraTabPageControl = TryCast(e.TabPage, UltraTabPageControl)
            If p Is Nothing Then Return
            Dim a As New ActiveTabChangingEventArgs(p.Tab)
            RaiseEvent ActiveTabChanging(Me, a)
            e.Cancel = a.Cancel
        End Sub
        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If MyBase.SelectedTab IsNot Nothing Then
                ' Shared controls follow the selection.
                For Each c As Control In _sharedControls
                    c.Parent = MyBase.SelectedTab
                    c.BringToFront()
                Next
            End If
            _previous = SelectedTab
            If Not _syncing Then RaiseEvent SelectedTabChanged(Me, New SelectedTabChangedEventArgs(SelectedTab))
        End Sub
    End Class
End Namespace
