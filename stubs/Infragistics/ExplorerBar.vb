' Stand-in for the Infragistics WinForms controls: the explorer bar (Infragistics.Win.UltraWinExplorerBar), a panel of groups and item links.
Imports System.Collections
Imports Infragistics.Win

Namespace Global.Infragistics.Win.UltraWinExplorerBar

    Public Class ItemEventArgs
        Inherits EventArgs
        Public Sub New(item As UltraExplorerBarItem)
            Me.Item = item
        End Sub
        Public ReadOnly Property Item As UltraExplorerBarItem
    End Class

    Public Class GroupEventArgs
        Inherits EventArgs
        Public Sub New(group As UltraExplorerBarGroup)
            Me.Group = group
        End Sub
        Public ReadOnly Property Group As UltraExplorerBarGroup
    End Class

    Public Class AppearancesSettings
        Public Property Appearance As Appearance = New Appearance()
        Public Property HeaderAppearance As Appearance = New Appearance()
        Public Property HeaderHotTrackAppearance As Appearance = New Appearance()
        Public Property HotTrackAppearance As Appearance = New Appearance()
        Public Property ActiveAppearance As Appearance = New Appearance()
    End Class

    Public Class UltraExplorerBarItemSettings
        Public ReadOnly Property AppearancesSmall As New AppearancesSettings
        Public ReadOnly Property AppearancesLarge As New AppearancesSettings
        Public Property AllowEdit As DefaultableBoolean
        Public Property AllowDragCopy As ItemDragStyle
        Public Property MaxLines As Integer
        Public Property ShowToolTips As DefaultableBoolean
        Public Property UseMnemonics As DefaultableBoolean
    End Class

    Public Class UltraExplorerBarGroupSettings
        Public ReadOnly Property AppearancesSmall As New AppearancesSettings
        Public ReadOnly Property AppearancesLarge As New AppearancesSettings
        Public Property AllowDrag As DefaultableBoolean
        Public Property AllowEdit As DefaultableBoolean
        Public Property AllowItemDrop As DefaultableBoolean
        Public Property AllowItemUncheck As DefaultableBoolean
        Public Property BorderStyleItemArea As UIElementBorderStyle
        Public Property Style As GroupStyle
        Public Property ShowToolTips As DefaultableBoolean
        Public Property MaxLines As Integer
    End Class

    ''' <summary>A link in a group; a click raises the bar's ItemClick.</summary>
    Public Class UltraExplorerBarItem
        Private _text As String, _visible As Boolean = True
        Friend Bar As UltraExplorerBar
        Friend Group As UltraExplorerBarGroup
        Public Property Key As String
        Public Property Text As String
            Get
                Return If(_text, Key)
            End Get
            Set(value As String)
                _text = value : Bar?.Rebuild()
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value : Bar?.Rebuild()
            End Set
        End Property
        Public Property ToolTipText As String
        Public ReadOnly Property Settings As New UltraExplorerBarItemSettings
    End Class

    Public Class UltraExplorerBarItemsCollection
        Implements IEnumerable
        Private ReadOnly _group As UltraExplorerBarGroup
        Private ReadOnly _items As New List(Of UltraExplorerBarItem)
        Friend Sub New(group As UltraExplorerBarGroup)
            _group = group
        End Sub
        Public Sub AddRange(items As UltraExplorerBarItem())
            For Each it In items
                it.Group = _group
                it.Bar = _group.Bar
                _items.Add(it)
            Next
            _group.Bar?.Rebuild()
        End Sub
        Default Public ReadOnly Property Item(index As Integer) As UltraExplorerBarItem
            Get
                Return _items(index)
            End Get
        End Property
        Default Public ReadOnly Property Item(key As String) As UltraExplorerBarItem
            Get
                Dim it As UltraExplorerBarItem = _items.Find(Function(x) String.Equals(x.Key, key, StringComparison.OrdinalIgnoreCase))
                If it Is Nothing Then Throw New ArgumentException("No item " & key, NameOf(key))
                Return it
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _items.GetEnumerator()
        End Function
        Friend Sub SetBar(bar As UltraExplorerBar)
            For Each it In _items
                it.Bar = bar
            Next
        End Sub
    End Class

    ''' <summary>A group: a header that expands or collapses its items.</summary>
    Public Class UltraExplorerBarGroup
        Private _text As String, _visible As Boolean = True, _expanded As Boolean = True
        Private _bar As UltraExplorerBar
        Public Sub New()
            Items = New UltraExplorerBarItemsCollection(Me)
        End Sub
        Friend Property Bar As UltraExplorerBar
            Get
                Return _bar
            End Get
            Set(value As UltraExplorerBar)
                _bar = value
                Items.SetBar(value)
            End Set
        End Property
        Public Property Key As String
        Public ReadOnly Property Items As UltraExplorerBarItemsCollection
        Public Property Text As String
            Get
                Return If(_text, Key)
            End Get
            Set(value As String)
                _text = value : _bar?.Rebuild()
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value : _bar?.Rebuild()
            End Set
        End Property
        ''' <summary>
        ''' Collapsing a group raises no event in this stub, and expanding raises only GroupExpanded
        ''' after the change. Infragistics also raises GroupCollapsed, and it raises GroupExpanding
        ''' and GroupCollapsing before the change so that a handler can cancel it.
        ''' </summary>
        Public Property Expanded As Boolean
            Get
                Return _expanded
            End Get
            Set(value As Boolean)
                If _expanded = value Then Return
                _expanded = value
                _bar?.Rebuild()
                If value Then _bar?.OnGroupExpanded(Me)
            End Set
        End Property
        Public ReadOnly Property Settings As New UltraExplorerBarGroupSettings
        Public ReadOnly Property ItemSettings As New UltraExplorerBarItemSettings
    End Class

    Public Class UltraExplorerBarGroupsCollection
        Implements IEnumerable
        Private ReadOnly _bar As UltraExplorerBar
        Private ReadOnly _groups As New List(Of UltraExplorerBarGroup)
        Friend Sub New(bar As UltraExplorerBar)
            _bar = bar
        End Sub
        Public Sub AddRange(groups As UltraExplorerBarGroup())
            For Each g In groups
                g.Bar = _bar
                _groups.Add(g)
            Next
            _bar.Rebuild()
        End Sub
        Default Public ReadOnly Property Item(index As Integer) As UltraExplorerBarGroup
            Get
                Return _groups(index)
            End Get
        End Property
        Default Public ReadOnly Property Item(key As String) As UltraExplorerBarGroup
            Get
                Dim g As UltraExplorerBarGroup = _groups.Find(Function(x) String.Equals(x.Key, key, StringComparison.OrdinalIgnoreCase))
                If g Is Nothing Then Throw New ArgumentException("No group " & key, NameOf(key))
                Return g
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return _groups.Count
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _groups.GetEnumerator()
        End Function
    End Class

    ''' <summary>A bar of groups, each a header with its item links under it.</summary>
    Public Class UltraExplorerBar
        Inherits Panel
        Implements ISupportInitialize

        Private _initializing As Boolean
        Private _dirty As Boolean
        ''' <summary>The headers' bold font and the bar font it was made from: one for every layout, not a new one per header each time.</summary>
        Private _headerFont As Font, _headerFontBase As Font
        Private ReadOnly _appearance As AppearanceSlot

        Public Event ItemClick As EventHandler(Of ItemEventArgs)
        Public Event GroupExpanded As EventHandler(Of GroupEventArgs)

        Public Sub New()
            Groups = New UltraExplorerBarGroupsCollection(Me)
            AutoScroll = True
            _appearance = New AppearanceSlot(Sub() Appearance.ApplyTo(Me))
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            Rebuild()
        End Sub

        Public ReadOnly Property Groups As UltraExplorerBarGroupsCollection
        Public ReadOnly Property GroupSettings As New UltraExplorerBarGroupSettings
        Public ReadOnly Property ItemSettings As New UltraExplorerBarItemSettings
        Public ReadOnly Property Margins As New Margins
        Public Property Appearance As Appearance
            Get
                Return _appearance.Value
            End Get
            Set(value As Appearance)
                _appearance.Value = value
            End Set
        End Property
        Public Property GroupSpacing As Integer = 8
        Public Property ImageSizeLarge As Size
        Public Property ImageSizeSmall As Size
        Public Property ScrollBarLook As UltraWinScrollBar.ScrollBarLook = New UltraWinScrollBar.ScrollBarLook()
        Public Property ShowDefaultContextMenu As Boolean
        Public Property StateButtonCheckStyle As StateButtonCheckStyle
        Public Property UseOsThemes As DefaultableBoolean
        ''' <summary>
        ''' ViewStyle, UseOsThemes, the animation settings, AcceptsFocus and BorderStyle are only
        ''' stored in this stub, because BuildNow reads none of them. The Infragistics explorer bar
        ''' draws, themes and animates its groups according to these settings.
        ''' </summary>
        Public Property ViewStyle As UltraExplorerBarViewStyle
        Public Property AcceptsFocus As DefaultableBoolean
        Public Property AnimationEnabled As Boolean
        Public Property AnimationSpeed As AnimationSpeed
        Public Shadows Property BorderStyle As UIElementBorderStyle

        Friend Sub OnGroupExpanded(g As UltraExplorerBarGroup)
            RaiseEvent GroupExpanded(Me, New GroupEventArgs(g))
        End Sub

        ''' <summary>Lays the visible groups and items out again (once, at the next idle moment).</summary>
        Friend Sub Rebuild()
            If _initializing Then Return
            ' Before the handle exists, OnHandleCreated lays the bar out once.
            If Not IsHandleCreated OrElse _dirty Then Return
            _dirty = True
            BeginInvoke(New MethodInvoker(AddressOf BuildNow))
        End Sub
        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            BuildNow()
        End Sub

        Private Sub BuildNow()
            _dirty = False
            SuspendLayout()
            For Each c As Control In Controls.Cast(Of Control)().ToList()
                c.Dispose()
            Next
            Controls.Clear()
            Dim y As Integer = GroupSpacing
            Dim x As Integer = Math.Max(4, Margins.Left)
            Dim w As Integer = Math.Max(40, ClientSize.Width - x - Math.Max(4, Margins.Right) - SystemInformation.VerticalScrollBarWidth)
            Dim headLook As Appearance = GroupSettings.AppearancesSmall.HeaderAppearance
            If _headerFontBase IsNot Font Then
                _headerFontBase = Font
                _headerFont = New Font(Font, FontStyle.Bold)
            End If
            ' Of the group and item settings, the layout reads only the small header appearance
            ' and each item's small image. Style, MaxLines, AllowEdit, the large appearances and
            ' the drag and drop settings have no effect here, while the Infragistics bar applies
            ' them to how its groups and items look and behave.
            For Each g As UltraExplorerBarGroup In Groups
                If Not g.Visible Then Continue For
                Dim header As New Label With {.Text = g.Text, .Location = New Point(x, y), .Size = New Size(w, 22), .TextAlign = System.Drawing.ContentAlignment.MiddleLeft,
                    .Font = _headerFont, .BackColor = SystemColors.ActiveCaption, .ForeColor = SystemColors.ActiveCaptionText, .Cursor = Cursors.Hand,
                    .Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right, .Tag = g}
                headLook.ApplyTo(header)
                g.Settings.AppearancesSmall.HeaderAppearance.ApplyTo(header)
                header.Text = If(g.Expanded, "▾ ", "▸ ") & g.Text
                AddHandler header.Click, Sub(s, e) DirectCast(DirectCast(s, Control).Tag, UltraExplorerBarGroup).Expanded = Not DirectCast(DirectCast(s, Control).Tag, UltraExplorerBarGroup).Expanded
                Controls.Add(header)
                y += header.Height + 2
                If g.Expanded Then
                    For Each it As UltraExplorerBarItem In g.Items
                        If Not it.Visible Then Continue For
                        Dim link As New LinkLabel With {.Text = it.Text, .Location = New Point(x + 12, y), .AutoSize = False, .Size = New Size(w - 12, 18),
                            .Tag = it, .LinkBehavior = LinkBehavior.HoverUnderline, .Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right}
                        Dim img As Image = it.Settings.AppearancesSmall.Appearance.GetImage(Nothing)
                        ' The icon stands beside the link: Mono's LinkLabel draws its text under
                        ' its image from the left edge, whatever the padding.
                        If img IsNot Nothing Then
                            ' Every item image is scaled to 16 by 16 here, whatever ImageSizeSmall
                            ' holds, whereas the Infragistics explorer bar sizes small item images
                            ' by ImageSizeSmall.
                            Controls.Add(New PictureBox With {.Image = New Bitmap(img, New Size(16, 16)), .Location = New Point(x + 12, y + 1), .Size = New Size(16, 16)})
                            link.Left += 18
                            link.Width -= 18
                        End If
                        If Not String.IsNullOrEmpty(it.ToolTipText) Then
                            Dim tip As New ToolTip()
                            tip.SetToolTip(link, it.ToolTipText)
                        End If
                        AddHandler link.LinkClicked, Sub(s, e) RaiseEvent ItemClick(Me, New ItemEventArgs(DirectCast(DirectCast(s, Control).Tag, UltraExplorerBarItem)))
                        Controls.Add(link)
                        y += link.Height + 2
                    Next
                End If
                y += GroupSpacing
            Next
            ResumeLayout()
        End Sub
    End Class
End Namespace
