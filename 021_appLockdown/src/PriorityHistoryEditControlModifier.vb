' Adds two sets of 16x16 clickable icons on top of selected editor controls of a parent control:
' one set opens a dialog that saves the setting's priority level to the database, the other opens
' that setting's change history. The constructor fills the allowed type list, builds both icon
' sets from the parent's direct children, then sets the mode to Control, which hides every icon.
' Later changes to DisplayMode, directly or through the two toggle methods, run UpdateDisplay, so
' at most one set is visible at a time. Both sets share the same mouse hover and press handlers,
' and each icon keeps its target control in DataValue.
Imports Infragistics.Win.UltraWinEditors
Imports clDatabase

Public Class PriorityHistoryEditControlModifier
#Region "Class Members Declarations"

    ''' <summary>
    ''' Priority icons keyed by priority level; EditPriority and AddPriorityEditControl pick one
    ''' from these by the stored or chosen priority.
    ''' </summary>
    Private PriorityGlobalImage As Bitmap = My.Resources.earth24
    Private PriorityFacilityImage As Bitmap = My.Resources.factory24
    Private PriorityStationImage As Bitmap = My.Resources.workstation2_24
    Private PriorityUserImage As Bitmap = My.Resources.businessman24
    Private PriorityNoneImage As Bitmap = My.Resources.help2_24

    Private HistoryImage As Bitmap = My.Resources.calendar24

    ''' <summary>
    ''' Size in pixels given to every priority and history icon; the placement maths in the Add
    ''' methods subtracts these.
    ''' </summary>
    Const WIDTH = 16
    Const HEIGHT = 16

    Enum DisplayModes
        Control = 1
        PriorityEdit = 2
        History = 3
    End Enum

    ''' <summary>
    ''' Exact Type objects whose instances get icons; ArrayList.Contains compares with Equals, so
    ''' subclasses of these types are not matched.
    ''' </summary>
    Private _ControlTypes As New ArrayList
    ''' <summary>
    ''' Holds control names, not controls; UpdateDisplay checks it on every mode change, so a name
    ''' added after construction hides that control's icons.
    ''' </summary>
    Private _ControlsToIgnore As New ArrayList
    Private _PriorityEditControls As New ArrayList
    Private _HistoryControls As New ArrayList

    Private _DisplayMode As DisplayModes = DisplayModes.Control

    Private _ParentControl As Control

#End Region

    Public ReadOnly Property ControlsToIgnore() As ArrayList
        Get
            Return _ControlsToIgnore
        End Get
    End Property

    Public Property DisplayMode() As DisplayModes
        Get
            Return _DisplayMode
        End Get
        Set(value As DisplayModes)
            ' Setting the mode always refreshes icon visibility, even when the value is unchanged.
            _DisplayMode = value
            UpdateDisplay()
        End Set
    End Property

    Public ReadOnly Property InPriorityMode() As Boolean
        Get
            Return _DisplayMode = DisplayModes.PriorityEdit
        End Get
    End Property

    Public ReadOnly Property InHistoryMode() As Boolean
        Get
            Return _DisplayMode = DisplayModes.History
        End Get
    End Property

    Sub New(Parent As Control)
        _ParentControl = Parent
        LoadControlTypes()
        CreatePriorityEditControlsForParent(_ParentControl)
        CreateHistoryControlsForParent(_ParentControl)
        ' Control mode matches neither icon set, so every icon starts hidden.
        Me.DisplayMode = DisplayModes.Control

    End Sub

    Private Sub LoadControlTypes()
        ' load types that are okay to add a control to
        _ControlTypes.Add(GetType(UltraCheckEditor))
        _ControlTypes.Add(GetType(UltraTextEditor))

        _ControlTypes.Add(GetType(UltraComboEditor))
        _ControlTypes.Add(GetType(ucNumericEdit))
        _ControlTypes.Add(GetType(ucIntegerEdit))
        _ControlTypes.Add(GetType(NumericUpDown))
        _ControlTypes.Add(GetType(UltraDateTimeEditor))
        _ControlTypes.Add(GetType(Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit))
        _ControlTypes.Add(GetType(CheckedListBox))
    End Sub

    ''' <summary>
    ''' An icon is shown only if its target control is visible, its name is not ignored, and the
    ''' mode matches its set; in Control mode both loops hide everything.
    ''' </summary>
    Private Sub UpdateDisplay()
        ' update display of priority edit controls and history controls
        For Each pic As ucPictureBox In _HistoryControls
            pic.Visible = pic.DataValue.Visible AndAlso Not _ControlsToIgnore.Contains(pic.DataValue.Name) AndAlso Me._DisplayMode = DisplayModes.History
        Next

        For Each pic As ucPictureBox In _PriorityEditControls
            pic.Visible = pic.DataValue.Visible AndAlso Not _ControlsToIgnore.Contains(pic.DataValue.Name) AndAlso Me._DisplayMode = DisplayModes.PriorityEdit
        Next

    End Sub

    ''' <summary>
    ''' Right-hand inset between the icon and the control's right edge: 0 for an exact
    ''' UltraCheckEditor, 2 for every other type.
    ''' </summary>
    Private Function GetPriorityEditOffset(Control As Object) As Integer
        ' to fix check box is left off. Traps a few other controls that come up weird so they show up right
        If Control.GetType Is GetType(UltraCheckEditor) Then
            Return 0
        Else
            Return 2
        End If
    End Function


    ''' <summary>
    ''' MouseDown and MouseUp shift the icon by (-1,+2) and then (+1,-2), so a full press and
    ''' release leaves it where it started; members are resolved on sender at run time through late
    ''' binding.
    ''' </summary>
    Private Sub Priority_MouseDown(sender As Object, e As MouseEventArgs)
        sender.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        sender.Location = New Point(sender.Location.X - 1, sender.Location.Y + 2)

    End Sub

    Private Sub Priority_MouseUp(sender As Object, e As MouseEventArgs)
        sender.BorderStyle = Infragistics.Win.UIElementBorderStyle.Default
        sender.Location = New Point(sender.Location.X + 1, sender.Location.Y - 2)
    End Sub

    ''' <summary>
    ''' Undoes MouseEnter: the size drops by 2 and the offset (+1,-2) is reversed, so an enter and
    ''' leave pair returns the icon to its original bounds.
    ''' </summary>
    Private Sub Priority_MouseLeave(sender As Object, e As EventArgs)
        sender.BorderStyle = Infragistics.Win.UIElementBorderStyle.Default
        sender.Width -= 2
        sender.Height -= 2
        sender.Location = New Point(sender.Location.X - 1, sender.Location.Y + 2)
    End Sub

    ''' <summary>
    ''' Hover grows the icon by 2 pixels each way and raises its border, giving it a button-like
    ''' look.
    ''' </summary>
    Private Sub Priority_MouseEnter(sender As Object, e As EventArgs)
        sender.Width += 2
        sender.Height += 2
        sender.Location = New Point(sender.Location.X + 1, sender.Location.Y - 2)
        sender.BorderStyle = Infragistics.Win.UIElementBorderStyle.RaisedSoft
    End Sub

    ''' <summary>
    ''' Click handler for priority icons: the target control turns red while the modal dialog is
    ''' open and gets its old back colour back whatever the result.
    ''' </summary>
    Private Sub EditPriority(sender As Object, e As EventArgs)
        Dim frmEditPriority As New frmEditPriority()
        frmEditPriority.Opacity = 0.75 ' for other screen to be put to 75%

        Dim PictureBox As ucPictureBox = sender
        Dim Control As Control = PictureBox.DataValue
        Dim bc As Color = Control.BackColor
        Control.BackColor = Color.Red
        If frmEditPriority.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The cmdAdmitKits control stands for eight other settings as well, and each of them
            ' is saved with the same priority before the control's own setting is saved below.
            If Control.Name = "cmdAdmitKits" Then
                ' for admit kits priority info, there is separate priority logged for all parts of an admit kit, if one part is cleared they
                ' will all be cleared this is because you can only get rid of one part at a time
                libLockdown.Globals.GlobalSettings.Registry.SaveSettingPriorityDB( _
                      libLockdown.Globals.GlobalSettings.UserOptions.ControlHash("AdmitKitEnabled"), frmEditPriority.SelectedPriority, libLockdown.Globals.GlobalSettings.Database)
                libLockdown.Globals.GlobalSettings.Registry.SaveSettingPriorityDB( _
                      libLockdown.Globals.GlobalSettings.UserOptions.ControlHash("AdmitKitSalePrice"), frmEditPriority.SelectedPriority, libLockdown.Globals.GlobalSettings.Database)
                libLockdown.Globals.GlobalSettings.Registry.SaveSettingPriorityDB( _
                      libLockdown.Globals.GlobalSettings.UserOptions.ControlHash("AdmitKitComment"), frmEditPriority.SelectedPriority, libLockdown.Globals.GlobalSettings.Database)
                libLockdown.Globals.GlobalSettings.Registry.SaveSettingPriorityDB( _
                      libLockdown.Globals.GlobalSettings.UserOptions.ControlHash("SecondAdmitKitEnabled"), frmEditPriority.SelectedPriority, libLockdown.Globals.GlobalSettings.Database)
                libLockdown.Globals.GlobalSettings.Registry.SaveSettingPriorityDB( _
                      libLockdown.Globals.GlobalSettings.UserOptions.ControlHash("SecondAdmitKitSalePrice"), frmEditPriority.SelectedPriority, libLockdown.Globals.GlobalSettings.Database)
                libLockdown.Globals.GlobalSettings.Registry.SaveSettingPriorityDB( _
                      libLockdown.Globals.GlobalSettings.UserOptions.ControlHash("SecondAdmitKitComment"), frmEditPriority.SelectedPriority, libLockdown.Globals.GlobalSettings.Database)

                libLockdown.Globals.GlobalSettings.Registry.SaveSettingPriorityDB( _
                      libLockdown.Globals.GlobalSettings.UserOptions.ControlHash("AdmitKitSaleEntityID"), frmEditPriority.SelectedPriority, libLockdown.Globals.GlobalSettings.Database)
                libLockdown.Globals.GlobalSettings.Registry.SaveSettingPriorityDB( _
                      libLockdown.Globals.GlobalSettings.UserOptions.ControlHash("SecondAdmitKitSaleEntityID"), frmEditPriority.SelectedPriority, libLockdown.Globals.GlobalSettings.Database)
            End If

            ' Every control, including cmdAdmitKits, saves its own priority under the hash of its
            ' control name.
            libLockdown.Globals.GlobalSettings.Registry.SaveSettingPriorityDB( _
                                                                 libLockdown.Globals.GlobalSettings.UserOptions.ControlHash(Control.Name), frmEditPriority.SelectedPriority, libLockdown.Globals.GlobalSettings.Database)

        End If
        Control.BackColor = bc

        ' The icon is updated from SelectedPriority even when the dialog was not confirmed;
        ' NoneAssigned or any unlisted value leaves the current image in place.
        Select Case frmEditPriority.SelectedPriority
            Case clDatabase.Registry.Priority.Station
                PictureBox.Image = PriorityStationImage
            Case clDatabase.Registry.Priority.Global
                PictureBox.Image = PriorityGlobalImage
            Case clDatabase.Registry.Priority.User
                PictureBox.Image = PriorityUserImage
            Case clDatabase.Registry.Priority.Facility
                PictureBox.Image = PriorityFacilityImage
        End Select
        ' The form is disposed here because it was shown modally and is not reused.
        frmEditPriority.Dispose()

    End Sub

    ''' <summary>
    ''' Going from History to priority edit is a direct switch, since the modes are exclusive; a
    ''' second call returns to Control mode.
    ''' </summary>
    Public Sub ToggleEditControls()
        ' toggle display of control priority edit pictureboxes

        If Me.DisplayMode = DisplayModes.PriorityEdit Then
            Me.DisplayMode = DisplayModes.Control
        Else
            Me.DisplayMode = DisplayModes.PriorityEdit
        End If
    End Sub

    Private Sub CreatePriorityEditControlsForParent(Parent As Control)

        ' An empty parent raises an exception, so construction fails when the parent has no
        ' children yet.
        If Parent.Controls.Count = 0 Then
            Throw New Exception("No controls on parent")
        End If

        ' Matches are collected first because icons are added to Parent.Controls, and changing
        ' that collection during the For Each would throw.
        Dim ControlsToCheck As New ArrayList

        ' Only direct children are scanned; editors inside nested containers get no icon.
        For Each Control In Parent.Controls
            If _ControlTypes.Contains(Control.GetType()) Then ControlsToCheck.Add(Control)
        Next

        For Each Control In ControlsToCheck
            ' add a picturebox as priority control next to each control
            AddPriorityEditControl(Control, Parent)
        Next

    End Sub


    ''' <summary>
    ''' Each icon starts with the image for the priority currently stored for the control's hashed
    ''' name.
    ''' </summary>
    Private Sub AddPriorityEditControl(Control As Control, Parent As Control)

        If Not _ControlsToIgnore.Contains(Control.Name) Then

            Dim PictureBox As New ucPictureBox
            Select Case libLockdown.Globals.GlobalSettings.Registry.GetSettingPriorityDB(libLockdown.Globals.GlobalSettings.UserOptions.ControlHash(Control.Name), libLockdown.Globals.GlobalSettings.Database)
                Case clDatabase.Registry.Priority.User
                    PictureBox.Image = PriorityUserImage
                Case clDatabase.Registry.Priority.Station
                    PictureBox.Image = PriorityStationImage
                Case clDatabase.Registry.Priority.Global
                    PictureBox.Image = PriorityGlobalImage
                Case clDatabase.Registry.Priority.NoneAssigned
                    PictureBox.Image = PriorityNoneImage
                Case clDatabase.Registry.Priority.Facility
                    PictureBox.Image = PriorityFacilityImage
            End Select
            PictureBox.Name = "pic" & Control.Name
            PictureBox.Width = WIDTH
            PictureBox.Height = HEIGHT
            ' Right-aligns the icon inside the control, for example Left 100, Width 120 on a text
            ' editor gives 100 + 120 - 16 - 2 = 202.
            PictureBox.Left = Control.Left + Control.Width - PictureBox.Width - GetPriorityEditOffset(Control)
            ' Division with / yields a Double that is rounded when assigned to Top, for example
            ' Top 30, Height 21 gives 30 + 10.5 - 8 = 32.5, which rounds to even as 32.
            PictureBox.Top = Control.Top + (Control.Height / 2) - (PictureBox.Height / 2)
            PictureBox.DataValue = Control
            AddHandler PictureBox.Click, New EventHandler(AddressOf EditPriority)
            AddHandler PictureBox.MouseDown, New MouseEventHandler(AddressOf Priority_MouseDown)
            AddHandler PictureBox.MouseLeave, New EventHandler(AddressOf Priority_MouseLeave)
            AddHandler PictureBox.MouseUp, New MouseEventHandler(AddressOf Priority_MouseUp)
            AddHandler PictureBox.MouseEnter, New EventHandler(AddressOf Priority_MouseEnter)

            ' Icons are tracked here so UpdateDisplay can show or hide them; adding them to the
            ' parent and calling BringToFront draws them over the control they sit on.
            _PriorityEditControls.Add(PictureBox)
            Parent.Controls.Add(PictureBox)
            PictureBox.BringToFront()
        End If

    End Sub

    Public Sub ToggleHistoryControls()
        ' toggle display of control history pictureboxes
        If Me.DisplayMode = DisplayModes.History Then
            Me.DisplayMode = DisplayModes.Control
        Else
            Me.DisplayMode = DisplayModes.History
        End If
    End Sub

    ''' <summary>
    ''' Uses the same placement as the priority icon, so the two icons share one spot and the
    ''' display mode decides which is visible.
    ''' </summary>
    Private Sub AddHistoryControl(Control As Control, Parent As Control)

        If Not _ControlsToIgnore.Contains(Control.Name) Then
            Dim PictureBox As New ucPictureBox
            PictureBox.Name = "picHistory" & Control.Name
            PictureBox.Width = WIDTH
            PictureBox.Height = HEIGHT
            PictureBox.Left = Control.Left + Control.Width - PictureBox.Width - GetPriorityEditOffset(Control)
            PictureBox.Top = Control.Top + (Control.Height / 2) - (PictureBox.Height / 2)
            PictureBox.DataValue = Control
            ' The history icon always uses the 16-pixel calendar image; it does not depend on
            ' stored data.
            PictureBox.Image = My.Resources.calendar16

            AddHandler PictureBox.Click, New EventHandler(AddressOf HistoryClick)
            ' Shares the priority icons' hover and press handlers, so both icon sets give the same
            ' visual feedback.
            AddHandler PictureBox.MouseDown, New MouseEventHandler(AddressOf Priority_MouseDown)
            AddHandler PictureBox.MouseLeave, New EventHandler(AddressOf Priority_MouseLeave)
            AddHandler PictureBox.MouseUp, New MouseEventHandler(AddressOf Priority_MouseUp)
            AddHandler PictureBox.MouseEnter, New EventHandler(AddressOf Priority_MouseEnter)

            _HistoryControls.Add(PictureBox)
            Parent.Controls.Add(PictureBox)
            PictureBox.BringToFront()
        End If

    End Sub

    Private Sub HistoryClick(sender As Object, e As EventArgs)
        ' The history form is given the hashed name of the control the icon points at, the same
        ' key used when priorities are saved.
        Dim frmOptionHistory As New frmOptionHistory(libLockdown.Globals.GlobalSettings.UserOptions.ControlHash(CType(sender, ucPictureBox).DataValue.Name))
        frmOptionHistory.ShowDialog()
        frmOptionHistory.Dispose()
    End Sub

    Private Sub CreateHistoryControlsForParent(Parent As Control)

        If Parent.Controls.Count = 0 Then
            Throw New Exception("No controls on parent")
        End If

        Dim ControlsToCheck As New ArrayList

        ' Runs after the priority icons have been added, but ucPictureBox is not in _ControlTypes,
        ' so those icons are not picked up here.
        For Each Control In Parent.Controls
            If _ControlTypes.Contains(Control.GetType()) Then ControlsToCheck.Add(Control)
        Next

        For Each Control In ControlsToCheck
            ' add a picturebox as priority control next to each control
            AddHistoryControl(Control, Parent)
        Next

    End Sub

End Class
