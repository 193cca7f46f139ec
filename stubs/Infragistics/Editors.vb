' Stand-in for the Infragistics WinForms controls: the editors (Infragistics.Win.UltraWinEditors).
Imports Infragistics.Win

Namespace Global.Infragistics.Win.UltraWinEditors

    ''' <summary>A text box whose Value is its text.</summary>
    Public Class UltraTextEditor
        Inherits TextBox
        Implements ISupportInitialize

        Private ReadOnly _appearance As AppearanceSlot
        Private _border As UIElementBorderStyle = UIElementBorderStyle.Default

        Public Event ValueChanged As EventHandler
        Public Event AfterEnterEditMode As EventHandler

        Public Sub New()
            _appearance = New AppearanceSlot(Sub() Appearance.ApplyTo(Me))
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Property Appearance As Appearance
            Get
                Return _appearance.Value
            End Get
            Set(value As Appearance)
                _appearance.Value = value
            End Set
        End Property
        Public Overridable Property Value As Object
            Get
                If Nullable AndAlso Text.Length = 0 Then Return Nothing
                Return Text
            End Get
            Set(value As Object)
                Text = If(value Is Nothing OrElse IsDBNull(value), "", value.ToString())
            End Set
        End Property
        Public Shadows Property BorderStyle As UIElementBorderStyle
            Get
                Return _border
            End Get
            Set(value As UIElementBorderStyle)
                _border = value
                If value <> UIElementBorderStyle.Default Then MyBase.BorderStyle = ToStandard(value)
            End Set
        End Property
        Public Property Nullable As Boolean = True
        Public Property AlwaysInEditMode As Boolean
        ''' <summary>
        ''' UseOsThemes, UseFlatMode and SupportThemes are only stored, and the box is drawn the
        ''' same whatever they hold, unlike Infragistics' text editor.
        ''' </summary>
        Public Property UseOsThemes As DefaultableBoolean
        Public Property UseFlatMode As DefaultableBoolean
        Public Property SupportThemes As Boolean = True
        ''' <summary>
        ''' Edit mode is taken as having the focus, and AlwaysInEditMode is only stored. In
        ''' Infragistics' text editor, AlwaysInEditMode keeps the editor in edit mode without the
        ''' focus.
        ''' </summary>
        Public ReadOnly Property IsInEditMode As Boolean
            Get
                Return Focused
            End Get
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub
        Protected Overrides Sub OnEnter(e As EventArgs)
            MyBase.OnEnter(e)
            RaiseEvent AfterEnterEditMode(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>A combo listing value-list items; Value is the selected item's data value.</summary>
    Public Class UltraComboEditor
        Inherits ComboBox
        Implements ISupportInitialize

        Private ReadOnly _appearance As AppearanceSlot
        Private ReadOnly _buttonAppearance As AppearanceSlot
        Private WithEvents _items As New ValueListItemsCollection
        Private _style As DropDownStyle = DropDownStyle.DropDown
        Private _auto As Infragistics.Win.AutoCompleteMode
        Private _sort As ValueListSortStyle
        Private _readOnly As Boolean

        Public Event ValueChanged As EventHandler
        Public Event SelectionChanged As EventHandler
        Public Event AfterCloseUp As EventHandler

        Public Sub New()
            _appearance = New AppearanceSlot(Sub() Appearance.ApplyTo(Me))
            ' The button appearance is kept but never applied, as its slot gets no action, whereas
            ' Infragistics' combo paints its drop-down button with it.
            _buttonAppearance = New AppearanceSlot(Nothing)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Shadows ReadOnly Property Items As ValueListItemsCollection
            Get
                Return _items
            End Get
        End Property
        Private Sub _items_Changed(sender As Object, e As EventArgs) Handles _items.Changed
            Dim kept As Object = If(MyBase.SelectedIndex >= 0, MyBase.SelectedItem, Nothing)
            BeginUpdate()
            MyBase.Items.Clear()
            Dim list As ValueListItem() = _items.ToArray()
            ' Only Ascending sorts, by display text and ignoring case. Descending and the other
            ' sort styles leave the items in the order they were added, whereas Infragistics sorts
            ' by them.
            If _sort = ValueListSortStyle.Ascending Then Array.Sort(list, Function(a, b) String.Compare(a.DisplayText, b.DisplayText, StringComparison.CurrentCultureIgnoreCase))
            MyBase.Items.AddRange(list)
            EndUpdate()
            If kept IsNot Nothing AndAlso MyBase.Items.Contains(kept) Then MyBase.SelectedItem = kept
        End Sub

        Public Property Appearance As Appearance
            Get
                Return _appearance.Value
            End Get
            Set(value As Appearance)
                _appearance.Value = value
            End Set
        End Property
        Public Property ButtonAppearance As Appearance
            Get
                Return _buttonAppearance.Value
            End Get
            Set(value As Appearance)
                _buttonAppearance.Value = value
            End Set
        End Property
        Public Shadows Property DropDownStyle As DropDownStyle
            Get
                Return _style
            End Get
            Set(value As DropDownStyle)
                _style = value
                MyBase.DropDownStyle = If(value = DropDownStyle.DropDownList, ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
            End Set
        End Property
        Public Shadows Property AutoCompleteMode As Infragistics.Win.AutoCompleteMode
            Get
                Return _auto
            End Get
            Set(value As Infragistics.Win.AutoCompleteMode)
                _auto = value
                Select Case value
                    Case Infragistics.Win.AutoCompleteMode.Append : MyBase.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
                    Case Infragistics.Win.AutoCompleteMode.Suggest : MyBase.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
                    Case Infragistics.Win.AutoCompleteMode.SuggestAppend : MyBase.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
                    Case Else : MyBase.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
                End Select
                If MyBase.AutoCompleteMode <> System.Windows.Forms.AutoCompleteMode.None Then AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
            End Set
        End Property
        Public Property SortStyle As ValueListSortStyle
            Get
                Return _sort
            End Get
            Set(value As ValueListSortStyle)
                _sort = value
                _items_Changed(Me, EventArgs.Empty)
            End Set
        End Property
        ''' <summary>An index past the end of the list selects nothing: callers select index 0 of a list that may be empty (Edit Funds' sites) and then read SelectedIndex >= 0.</summary>
        Public Shadows Property SelectedIndex As Integer
            Get
                Return MyBase.SelectedIndex
            End Get
            Set(value As Integer)
                MyBase.SelectedIndex = If(value < MyBase.Items.Count, value, -1)
            End Set
        End Property
        Public Shadows Property SelectedItem As ValueListItem
            Get
                Return TryCast(MyBase.SelectedItem, ValueListItem)
            End Get
            Set(value As ValueListItem)
                If value Is Nothing Then MyBase.SelectedIndex = -1 Else MyBase.SelectedItem = value
            End Set
        End Property
        ''' <summary>The selected item's data value; the typed text when nothing is selected. Setting it selects the item holding that value.</summary>
        Public Property Value As Object
            Get
                Dim it As ValueListItem = SelectedItem
                If it IsNot Nothing Then Return it.DataValue
                If _style <> DropDownStyle.DropDownList AndAlso Text.Length > 0 Then Return Text
                Return Nothing
            End Get
            Set(value As Object)
                If value Is Nothing OrElse IsDBNull(value) Then
                    MyBase.SelectedIndex = -1
                    If _style <> DropDownStyle.DropDownList Then Text = ""
                    Return
                End If
                Dim it As ValueListItem = _items.FindByValue(value)
                If it IsNot Nothing Then
                    MyBase.SelectedItem = it
                Else
                    MyBase.SelectedIndex = -1
                    If _style <> DropDownStyle.DropDownList Then Text = value.ToString()
                End If
            End Set
        End Property
        ''' <summary>The selected part of the text; text that so names an item selects the item, as the editor matches its text to its list.</summary>
        Public Shadows Property SelectedText As String
            Get
                Return MyBase.SelectedText
            End Get
            Set(value As String)
                If MyBase.DropDownStyle <> ComboBoxStyle.DropDownList Then MyBase.SelectedText = value : value = Text
                Dim it As ValueListItem = _items.ToArray().FirstOrDefault(Function(i) String.Equals(i.DisplayText, value, StringComparison.CurrentCultureIgnoreCase))
                If it IsNot Nothing Then MyBase.SelectedItem = it
            End Set
        End Property
        Public Property Nullable As Boolean = True
        Public Property [ReadOnly] As Boolean
            Get
                Return _readOnly
            End Get
            Set(value As Boolean)
                _readOnly = value
            End Set
        End Property
        ''' <summary>
        ''' These five are only stored and change nothing shown, unlike Infragistics' combo, where
        ''' they set the border, the button's look, the themes and the sides the button and list
        ''' take.
        ''' </summary>
        Public Shadows Property BorderStyle As UIElementBorderStyle
        Public Property ButtonStyle As UIElementButtonStyle
        Public Property UseOsThemes As DefaultableBoolean
        Public Property DropDownButtonAlignment As ButtonAlignment
        Public Property DropDownListAlignment As DropDownListAlignment

        ''' <summary>Empties the list and the text.</summary>
        ''' <summary>The length of the text in the edit portion.</summary>
        Public ReadOnly Property TextLength As Integer
            Get
                Return If(Text, "").Length
            End Get
        End Property
        ''' <summary>Adds text at the end of the edit portion.</summary>
        Public Sub AppendText(text As String)
            Me.Text &= text
        End Sub
        ''' <summary>Whether the editor has the focus and takes typing.</summary>
        Public ReadOnly Property IsInEditMode As Boolean
            Get
                Return Focused
            End Get
        End Property
        Public Sub Clear()
            _items.Clear()
            MyBase.SelectedIndex = -1
            Text = ""
        End Sub
        ''' <summary>Opens the list.</summary>
        Public Shadows Sub DropDown()
            If Not _readOnly Then DroppedDown = True
        End Sub
        ''' <summary>Closes the list.</summary>
        Public Sub CloseUp()
            DroppedDown = False
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            RaiseEvent SelectionChanged(Me, EventArgs.Empty)
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            If MyBase.SelectedIndex < 0 Then RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub
        Protected Overrides Sub OnDropDown(e As EventArgs)
            If _readOnly Then BeginInvoke(New MethodInvoker(Sub() DroppedDown = False))
            MyBase.OnDropDown(e)
        End Sub
        Protected Overrides Sub OnDropDownClosed(e As EventArgs)
            MyBase.OnDropDownClosed(e)
            RaiseEvent AfterCloseUp(Me, EventArgs.Empty)
        End Sub
        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            If _readOnly Then e.Handled = True
            MyBase.OnKeyPress(e)
        End Sub
    End Class

    ''' <summary>A check box that also reports CheckedValueChanged and AfterCheckStateChanged.</summary>
    Public Class UltraCheckEditor
        Inherits CheckBox
        Implements ISupportInitialize

        Private ReadOnly _appearance As AppearanceSlot
        Public Event CheckedValueChanged As EventHandler
        Public Event AfterCheckStateChanged As EventHandler

        Public Sub New()
            _appearance = New AppearanceSlot(Sub() Appearance.ApplyTo(Me))
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        Public Shadows Property Appearance As Appearance
            Get
                Return _appearance.Value
            End Get
            Set(value As Appearance)
                _appearance.Value = value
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
        Public Property UseFlatMode As DefaultableBoolean
        Public Property UseOsThemes As DefaultableBoolean
        ''' <summary>
        ''' Set through CheckState, so that CheckStateChanged follows CheckedChanged as it does on
        ''' Windows (Mono's CheckBox raises only CheckedChanged when Checked is set).
        ''' </summary>
        Public Shadows Property Checked As Boolean
            Get
                Return MyBase.Checked
            End Get
            Set(value As Boolean)
                If value <> MyBase.Checked Then CheckState = If(value, Windows.Forms.CheckState.Checked, Windows.Forms.CheckState.Unchecked)
            End Set
        End Property
        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            MyBase.OnCheckedChanged(e)
            RaiseEvent CheckedValueChanged(Me, EventArgs.Empty)
        End Sub
        Protected Overrides Sub OnCheckStateChanged(e As EventArgs)
            MyBase.OnCheckStateChanged(e)
            RaiseEvent AfterCheckStateChanged(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>A set of option buttons, one per item; Value is the checked item's data value.</summary>
    Public Class UltraOptionSet
        Inherits FlowLayoutPanel
        Implements ISupportInitialize

        Private ReadOnly _appearance As AppearanceSlot
        Private ReadOnly _itemAppearance As AppearanceSlot
        Private WithEvents _items As New ValueListItemsCollection
        Private _checked As Integer = -1
        Private _loading As Boolean
        Public Event ValueChanged As EventHandler

        Public Sub New()
            _appearance = New AppearanceSlot(Sub() Appearance.ApplyTo(Me))
            _itemAppearance = New AppearanceSlot(Sub() RebuildButtons())
            FlowDirection = FlowDirection.TopDown
            WrapContents = True
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public ReadOnly Property Items As ValueListItemsCollection
            Get
                Return _items
            End Get
        End Property
        Public Property Appearance As Appearance
            Get
                Return _appearance.Value
            End Get
            Set(value As Appearance)
                _appearance.Value = value
            End Set
        End Property
        Public Property ItemAppearance As Appearance
            Get
                Return _itemAppearance.Value
            End Get
            Set(value As Appearance)
                _itemAppearance.Value = value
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
        Public Shadows Property BorderStyle As UIElementBorderStyle
        ''' <summary>
        ''' The spacings take effect only when the buttons are rebuilt, on a change of the items or
        ''' a new item appearance, so spacing set after the items shows at the next such change;
        ''' Infragistics' option set lays out again at once. TextIndentation is only stored.
        ''' </summary>
        Public Property ItemSpacingHorizontal As Integer
        Public Property ItemSpacingVertical As Integer
        Public Property TextIndentation As Integer

        Public Property CheckedIndex As Integer
            Get
                Return _checked
            End Get
            Set(value As Integer)
                If value < -1 OrElse value >= _items.Count Then value = -1
                If value = _checked Then Return
                _checked = value
                _loading = True
                For i As Integer = 0 To Controls.Count - 1
                    DirectCast(Controls(i), RadioButton).Checked = (i = value)
                Next
                _loading = False
                RaiseEvent ValueChanged(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property CheckedItem As ValueListItem
            Get
                Return If(_checked >= 0 AndAlso _checked < _items.Count, _items(_checked), Nothing)
            End Get
            Set(value As ValueListItem)
                CheckedIndex = If(value Is Nothing, -1, _items.IndexOf(value))
            End Set
        End Property
        Public Property Value As Object
            Get
                Return CheckedItem?.DataValue
            End Get
            Set(value As Object)
                Dim it As ValueListItem = _items.FindByValue(value)
                CheckedIndex = If(it Is Nothing, -1, _items.IndexOf(it))
            End Set
        End Property
        Public Overrides Property Text As String
            Get
                Return If(CheckedItem?.DisplayText, "")
            End Get
            Set(value As String)
                For i As Integer = 0 To _items.Count - 1
                    If _items(i).DisplayText = value Then CheckedIndex = i : Return
                Next
            End Set
        End Property

        Private Sub _items_Changed(sender As Object, e As EventArgs) Handles _items.Changed
            If _checked >= _items.Count Then _checked = -1
            RebuildButtons()
        End Sub
        Private Sub RebuildButtons()
            SuspendLayout()
            Controls.Clear()
            For i As Integer = 0 To _items.Count - 1
                Dim rb As New RadioButton With {.Text = _items(i).DisplayText, .AutoSize = True, .Checked = (i = _checked), .Tag = i,
                    .Margin = New Padding(0, 0, Math.Max(ItemSpacingHorizontal, 3), ItemSpacingVertical)}
                If _itemAppearance.IsSet Then ItemAppearance.ApplyTo(rb)
                AddHandler rb.CheckedChanged, AddressOf ButtonChanged
                Controls.Add(rb)
            Next
            ResumeLayout()
        End Sub
        Private Sub ButtonChanged(sender As Object, e As EventArgs)
            Dim rb As RadioButton = DirectCast(sender, RadioButton)
            If _loading OrElse Not rb.Checked Then Return
            _checked = CInt(rb.Tag)
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>A picture box; Appearance.Image is shown when Image is not set.</summary>
    Public Class UltraPictureBox
        Inherits PictureBox

        Private ReadOnly _appearance As AppearanceSlot
        Private _scale As ScaleImage
        Private _aspect As Boolean = True

        Public Sub New()
            _appearance = New AppearanceSlot(AddressOf ApplyAppearance)
            SizeMode = PictureBoxSizeMode.Zoom
        End Sub
        Public Property Appearance As Appearance
            Get
                Return _appearance.Value
            End Get
            Set(value As Appearance)
                _appearance.Value = value
            End Set
        End Property
        Private Sub ApplyAppearance()
            Appearance.ApplyTo(Me)
            Dim img As Image = Appearance.GetImage(Nothing)
            If img IsNot Nothing AndAlso MyBase.Image Is Nothing Then MyBase.Image = img
        End Sub
        ''' <summary>Takes an Image or the bytes of one.</summary>
        Public Shadows Property Image As Object
            Get
                Return MyBase.Image
            End Get
            Set(value As Object)
                If TypeOf value Is Byte() Then
                    Using ms As New IO.MemoryStream(DirectCast(value, Byte()))
                        MyBase.Image = New Bitmap(System.Drawing.Image.FromStream(ms))
                    End Using
                Else
                    MyBase.Image = TryCast(value, Image)
                End If
            End Set
        End Property
        Public Property ScaleImage As ScaleImage
            Get
                Return _scale
            End Get
            Set(value As ScaleImage)
                _scale = value
                UpdateSizeMode()
            End Set
        End Property
        Public Property MaintainAspectRatio As Boolean
            Get
                Return _aspect
            End Get
            Set(value As Boolean)
                _aspect = value
                UpdateSizeMode()
            End Set
        End Property
        ''' <summary>
        ''' OnlyWhenNeeded is scaled as Always here, so a picture smaller than the box is enlarged
        ''' to fill it, whereas Infragistics' picture box scales only a picture larger than the box
        ''' in that mode.
        ''' </summary>
        Private Sub UpdateSizeMode()
            If _scale = ScaleImage.Never Then
                SizeMode = PictureBoxSizeMode.CenterImage
            ElseIf _aspect Then
                SizeMode = PictureBoxSizeMode.Zoom
            Else
                SizeMode = PictureBoxSizeMode.StretchImage
            End If
        End Sub
        ''' <summary>
        ''' Border style, border shadow and transparent colour are only stored here: no shadow is
        ''' drawn and no colour of the picture is made transparent, as Infragistics' picture box
        ''' does.
        ''' </summary>
        Public Shadows Property BorderStyle As UIElementBorderStyle
        Public Property BorderShadowColor As Color
        Public Property BorderShadowDepth As Byte
        Public Property DrawBorderShadow As Boolean
        Public Property ImageTransparentColor As Color
    End Class

    ''' <summary>A date editor; Value is the date, or Nothing when empty.</summary>
    Public Class UltraDateTimeEditor
        Inherits DateTimePicker
        Implements ISupportInitialize

        Private ReadOnly _appearance As AppearanceSlot
        Public Sub New()
            _appearance = New AppearanceSlot(Sub() Appearance.ApplyTo(Me))
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        Public Property Appearance As Appearance
            Get
                Return _appearance.Value
            End Get
            Set(value As Appearance)
                _appearance.Value = value
            End Set
        End Property
        Public Shadows Property Value As Object
            Get
                Return MyBase.Value
            End Get
            Set(value As Object)
                ' Nothing or DBNull leaves the shown date as it was, and the getter, reading the
                ' picker, gives a date even then, so this editor is never empty. Infragistics'
                ' date editor empties on null and then gives Nothing.
                If value Is Nothing OrElse IsDBNull(value) Then Return
                MyBase.Value = CDate(value)
            End Set
        End Property
        Public Property DateTime As Date
            Get
                Return MyBase.Value
            End Get
            Set(value As Date)
                MyBase.Value = value
            End Set
        End Property
        Public Property FormatString As String
            Get
                Return CustomFormat
            End Get
            Set(value As String)
                CustomFormat = value
                Format = DateTimePickerFormat.Custom
            End Set
        End Property
        Public Shadows Property BorderStyle As UIElementBorderStyle
    End Class
End Namespace
