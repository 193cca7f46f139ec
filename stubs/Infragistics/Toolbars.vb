' Stand-in for the Infragistics WinForms controls: the toolbars manager (Infragistics.Win.UltraWinToolbars), shown as a MenuStrip.
Imports System.Collections
Imports Infragistics.Win

Namespace Global.Infragistics.Win.UltraWinToolbars

    Public Class ToolClickEventArgs
        Inherits EventArgs
        Public Sub New(tool As ToolBase)
            Me.Tool = tool
        End Sub
        Public ReadOnly Property Tool As ToolBase
    End Class

    Public Class AppearancesSmall
        Public Property Appearance As Appearance = New Appearance()
    End Class

    ''' <summary>What all instances of a tool key share: caption, visibility, image.</summary>
    Public Class SharedProps
        Friend Owner As ToolBase
        Private _caption As String, _visible As Boolean = True
        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value : Owner?.Changed()
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value : Owner?.Changed()
            End Set
        End Property
        ''' <summary>
        ''' Category and CustomizerCaption are never read here, since this stub has no runtime
        ''' customizer. Infragistics groups and names tools by them in its customize dialog.
        ''' </summary>
        Public Property Category As String
        Public Property CustomizerCaption As String
        Public ReadOnly Property AppearancesSmall As New AppearancesSmall
    End Class

    Public Class InstanceProps
        Public Property IsFirstInGroup As Boolean
    End Class

    ''' <summary>A tool: a key and the props its instances share with the manager's root tool of that key.</summary>
    Public MustInherit Class ToolBase
        Private ReadOnly _shared As New SharedProps
        Friend Manager As UltraToolbarsManager
        Protected Sub New(key As String)
            Me.Key = key
            _shared.Owner = Me
        End Sub
        Public ReadOnly Property Key As String
        ''' <summary>The root tool of this key in the manager (itself when it is the root).</summary>
        Friend ReadOnly Property Root As ToolBase
            Get
                If Manager IsNot Nothing AndAlso Manager.Tools.Exists(Key) Then Return Manager.Tools(Key)
                Return Me
            End Get
        End Property
        ''' <summary>The designer writes the root tool's props here; instances show their root's.</summary>
        Public ReadOnly Property SharedPropsInternal As SharedProps
            Get
                Return _shared
            End Get
        End Property
        ''' <summary>The props all instances of this key share: the root tool's.</summary>
        Public ReadOnly Property SharedProps As SharedProps
            Get
                Return Root.SharedPropsInternal
            End Get
        End Property
        Public ReadOnly Property InstanceProps As New InstanceProps
        Friend Sub Changed()
            Manager?.Rebuild()
        End Sub
    End Class

    Public Class ButtonTool
        Inherits ToolBase
        Public Sub New(key As String)
            MyBase.New(key)
        End Sub
    End Class

    Public Class PopupMenuTool
        Inherits ToolBase
        Public Sub New(key As String)
            MyBase.New(key)
            Tools = New ToolsCollection(Nothing)
        End Sub
        Public ReadOnly Property Tools As ToolsCollection
    End Class

    Public Class ToolsCollection
        Implements IEnumerable
        Private _manager As UltraToolbarsManager
        Private ReadOnly _tools As New List(Of ToolBase)
        Friend Sub New(manager As UltraToolbarsManager)
            _manager = manager
        End Sub
        Friend Sub SetManager(m As UltraToolbarsManager)
            _manager = m
            For Each t In _tools
                t.Manager = m
                If TypeOf t Is PopupMenuTool Then DirectCast(t, PopupMenuTool).Tools.SetManager(m)
            Next
        End Sub
        Public Sub AddRange(tools As ToolBase())
            For Each t In tools
                _tools.Add(t)
            Next
            If _manager IsNot Nothing Then SetManager(_manager)
            _manager?.Rebuild()
        End Sub
        Default Public ReadOnly Property Item(index As Integer) As ToolBase
            Get
                Return _tools(index)
            End Get
        End Property
        Default Public ReadOnly Property Item(key As String) As ToolBase
            Get
                Dim t As ToolBase = _tools.Find(Function(x) String.Equals(x.Key, key, StringComparison.Ordinal))
                If t Is Nothing Then Throw New ArgumentException("No tool " & key, NameOf(key))
                Return t
            End Get
        End Property
        Public Function Exists(key As String) As Boolean
            Return _tools.Exists(Function(x) String.Equals(x.Key, key, StringComparison.Ordinal))
        End Function
        Public ReadOnly Property Count As Integer
            Get
                Return _tools.Count
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _tools.GetEnumerator()
        End Function
    End Class

    ''' <summary>A toolbar; the main menu bar lists its tools across the top.</summary>
    Public Class UltraToolbar
        Public Sub New(key As String)
            Me.Key = key
            NonInheritedTools = New ToolsCollection(Nothing)
        End Sub
        Public ReadOnly Property Key As String
        Public ReadOnly Property NonInheritedTools As ToolsCollection
        ''' <summary>
        ''' Never read in this stub: the tools of every toolbar go into the one menu strip of the
        ''' top dock area. Infragistics places each toolbar by its docked row and column and shows
        ''' toolbars other than the main menu bar as button bars.
        ''' </summary>
        Public Property DockedColumn As Integer
        Public Property DockedRow As Integer
        Public Property IsMainMenuBar As Boolean
        Public Property Text As String
    End Class

    Public Class ToolbarsCollection
        Implements IEnumerable
        Private ReadOnly _manager As UltraToolbarsManager
        Private ReadOnly _bars As New List(Of UltraToolbar)
        Friend Sub New(manager As UltraToolbarsManager)
            _manager = manager
        End Sub
        Public Sub AddRange(bars As UltraToolbar())
            For Each b In bars
                _bars.Add(b)
                b.NonInheritedTools.SetManager(_manager)
            Next
            _manager.Rebuild()
        End Sub
        Default Public ReadOnly Property Item(index As Integer) As UltraToolbar
            Get
                Return _bars(index)
            End Get
        End Property
        Default Public ReadOnly Property Item(key As String) As UltraToolbar
            Get
                Return _bars.Find(Function(x) x.Key = key)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return _bars.Count
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _bars.GetEnumerator()
        End Function
    End Class

    Public Class MenuSettings
        ''' <summary>
        ''' The menu and side-strip appearances are kept but never applied to the drop-downs built
        ''' from the tools, unlike Infragistics, which paints its menus with them.
        ''' </summary>
        Public Property Appearance As Appearance = New Appearance()
        Public Property SideStripAppearance As Appearance = New Appearance()
        Public Property IsSideStripVisible As DefaultableBoolean
    End Class

    ''' <summary>Holds the tools and toolbars of a form and shows them in the form's dock areas; raises ToolClick with the clicked tool.</summary>
    Public Class UltraToolbarsManager
        Inherits Component
        Implements ISupportInitialize

        Private _initializing As Boolean
        Friend ReadOnly DockAreas As New List(Of UltraToolbarsDockArea)

        Public Event ToolClick As EventHandler(Of ToolClickEventArgs)

        Public Sub New()
            Tools = New ToolsCollection(Me)
            Toolbars = New ToolbarsCollection(Me)
        End Sub
        Public Sub New(container As IContainer)
            Me.New()
            container?.Add(Me)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            Rebuild()
        End Sub

        Public ReadOnly Property Tools As ToolsCollection
        Public ReadOnly Property Toolbars As ToolbarsCollection
        Public ReadOnly Property MenuSettings As New MenuSettings
        Public Property DockWithinContainer As Control
        Public Property DockWithinContainerBaseType As Type
        ''' <summary>
        ''' Appearance, AlwaysShowMenusExpanded, LockToolbars, RuntimeCustomizationOptions,
        ''' ShowFullMenusDelay and Style are only stored and never read here, so menus always open
        ''' in full with the MenuStrip defaults. In Infragistics they change the look of the
        ''' toolbars and how users may move and customize them.
        ''' </summary>
        Public Property Appearance As Appearance = New Appearance()
        Public Property AlwaysShowMenusExpanded As DefaultableBoolean
        Public Property DesignerFlags As Integer
        Public Property LockToolbars As Boolean
        Public Property RuntimeCustomizationOptions As RuntimeCustomizationOptions
        Public Property ShowFullMenusDelay As Integer
        Public Property Style As ToolbarStyle

        Friend Sub Rebuild()
            If _initializing Then Return
            For Each area In DockAreas
                area.RequestBuild()
            Next
        End Sub

        ''' <summary>
        ''' The menu items of one toolbar, each carrying its tool, in the strip's font. An item without a
        ''' font of its own that stands on no shown strip (those of a closed drop-down) makes, under
        ''' Mono, a new font each time its Font is read, left for the finalizer to delete.
        ''' </summary>
        Friend Function MenuItems(bar As UltraToolbar, font As Font) As List(Of ToolStripItem)
            Return Items(bar.NonInheritedTools, font)
        End Function
        Private Function Items(tools As ToolsCollection, font As Font) As List(Of ToolStripItem)
            Dim result As New List(Of ToolStripItem)
            For Each t As ToolBase In tools
                Dim root As ToolBase = t.Root
                Dim sp As SharedProps = root.SharedPropsInternal
                If Not sp.Visible Then Continue For
                If t.InstanceProps.IsFirstInGroup AndAlso result.Count > 0 Then result.Add(New ToolStripSeparator() With {.Font = font})
                Dim item As New ToolStripMenuItem() With {.Font = font, .Text = If(sp.Caption, t.Key), .Tag = t}
                Dim img As Image = sp.AppearancesSmall.Appearance.GetImage(Nothing)
                If img IsNot Nothing Then item.Image = img
                If TypeOf root Is PopupMenuTool Then
                    item.DropDownItems.AddRange(Items(DirectCast(root, PopupMenuTool).Tools, font).ToArray())
                Else
                    AddHandler item.Click, Sub(s, e) RaiseEvent ToolClick(Me, New ToolClickEventArgs(DirectCast(DirectCast(s, ToolStripItem).Tag, ToolBase)))
                End If
                result.Add(item)
            Next
            Return result
        End Function
    End Class

    ''' <summary>An edge of the form where the manager's toolbars dock; the top one shows the menu bar.</summary>
    Public Class UltraToolbarsDockArea
        Inherits Panel

        Private _manager As UltraToolbarsManager
        Private _position As DockedPosition
        Private _strip As MenuStrip

        Public Property ToolbarsManager As UltraToolbarsManager
            Get
                Return _manager
            End Get
            Set(value As UltraToolbarsManager)
                _manager?.DockAreas.Remove(Me)
                _manager = value
                If value IsNot Nothing Then
                    value.DockAreas.Add(Me)
                    Build()
                End If
            End Set
        End Property
        Public Property DockedPosition As DockedPosition
            Get
                Return _position
            End Get
            Set(value As DockedPosition)
                _position = value
                Select Case value
                    Case DockedPosition.Top : Dock = DockStyle.Top
                    Case DockedPosition.Bottom : Dock = DockStyle.Bottom
                    Case DockedPosition.Left : Dock = DockStyle.Left
                    Case DockedPosition.Right : Dock = DockStyle.Right
                End Select
            End Set
        End Property

        Private _pending As Boolean
        ''' <summary>Builds the strips now, or once at the next idle moment when already shown.</summary>
        Friend Sub RequestBuild()
            If Not IsHandleCreated Then
                Build()
            ElseIf Not _pending Then
                _pending = True
                BeginInvoke(New MethodInvoker(Sub()
                                                  _pending = False
                                                  Build()
                                              End Sub))
            End If
        End Sub

        ''' <summary>Shows the toolbars docked here as menu strips.</summary>
        Friend Sub Build()
            If _manager Is Nothing Then Return
            If _strip IsNot Nothing Then
                Controls.Remove(_strip)
                _strip.Dispose()
                _strip = Nothing
            End If
            Dim any As Boolean = False
            Dim strip As New MenuStrip With {.Dock = DockStyle.Fill, .GripStyle = ToolStripGripStyle.Hidden}
            For Each bar As UltraToolbar In _manager.Toolbars
                ' Only a top dock area gets items. Bottom, left and right areas get no strip at
                ' all and take whatever height or width they already have. Infragistics docks
                ' toolbars on any edge.
                If _position = DockedPosition.Top Then
                    strip.Items.AddRange(_manager.MenuItems(bar, strip.Font).ToArray())
                    any = True
                End If
            Next
            If Not any Then
                strip.Dispose()
                Return
            End If
            _strip = strip
            Controls.Add(strip)
            If _position = DockedPosition.Top OrElse _position = DockedPosition.Bottom Then Height = strip.PreferredSize.Height
            Dim f As Form = TryCast(_manager.DockWithinContainer, Form)
            If f IsNot Nothing AndAlso f.MainMenuStrip Is Nothing Then f.MainMenuStrip = strip
        End Sub
    End Class
End Namespace
