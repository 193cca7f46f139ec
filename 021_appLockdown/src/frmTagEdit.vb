''' <summary>
''' Lets the user pick an active tag from a combo box, or start a new one, and edit its name, active
''' flag, check payee and check memo. On load the combo is filled with active tags, the first is
''' selected, and each selection change stores the chosen tag and refreshes the controls. Saving
''' validates the three text fields, copies the control values into the tag, writes it to the
''' database, reloads the global tag list, and then rebuilds the combo. One field holds the current
''' tag for every handler. When that field is Nothing, an overlay label hides the editor and Save is
''' disabled.
''' </summary>
Public Class frmTagEdit
    Private _Tag As libLockdown.Tag
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = My.Resources.NotePinnedIcon
    End Sub

    Private Sub UltraLabel1_Click(sender As Object, e As EventArgs) Handles UltraLabel1.Click

    End Sub

    Private Sub UltraLabel2_Click(sender As Object, e As EventArgs) Handles UltraLabel2.Click

    End Sub


    Private Sub frmTagEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadTags()
        UpdateDisplay()
    End Sub

    ''' <summary>
    ''' With no tag, lblHide covers the editor and the fields reset to blank with Active checked;
    ''' otherwise lblNewTag shows only for unsaved tags.
    ''' </summary>
    Private Sub UpdateDisplay()
        If _Tag Is Nothing Then
            lblHide.Visible = True
            lblHide.BringToFront()
            'Clear the form
            txtName.Text = ""
            lblCheckPaidTo.Text = ""
            lblCheckMemo.Text = ""
            chkIsActive.Checked = True
            cmdSave.Enabled = False
        Else
            If _Tag.IsNew Then
                lblNewTag.Visible = True
            Else
                lblNewTag.Visible = False
            End If
            cmdSave.Enabled = True
            lblHide.Visible = False
            txtName.Text = _Tag.Name
            chkIsActive.Checked = _Tag.IsActive
            lblCheckPaidTo.Text = _Tag.CheckPaidTo
            lblCheckMemo.Text = _Tag.CheckMemo
            txtName.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Each item keeps the Tag object itself as DataValue, so the selection handler can get it back
    ''' without a lookup.
    ''' </summary>
    Private Sub LoadTags()
        'Load the Tags
        Dim item As Infragistics.Win.ValueListItem
        Dim p As New libLockdown.TagList
        Me.cmbTags.Items.Clear()
        p.DBFind(libLockdown.TagList.DBFindEnum.AllActive, 0)

        For Each tagItem As libLockdown.Tag In p
            item = New Infragistics.Win.ValueListItem
            item.DisplayText = tagItem.Name
            item.DataValue = tagItem
            cmbTags.Items.Add(item)
        Next
        If cmbTags.Items.Count > 0 Then
            cmbTags.SelectedIndex = 0
        End If

    End Sub


    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Dim Errors As String = ""

        ' Values are copied into the tag only after all checks pass, so a failed save leaves the
        ' tag untouched.
        If ValidateInfo(Errors) Then
            _Tag.Name = txtName.Text
            _Tag.IsActive = chkIsActive.Checked
            _Tag.CheckPaidTo = lblCheckPaidTo.Text
            _Tag.CheckMemo = lblCheckMemo.Text
            _Tag.DBUpdate()
            libLockdown.Globals.GlobalSettings.LoadTags()

            ' Rebuilding the list reselects the first item, so the tag just saved may no longer be
            ' the one shown.
            LoadTags()
            UpdateDisplay()
        Else
            MsgBox(Errors, MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Collects every failure instead of stopping at the first; a blank name and a blank memo give
    ''' two lines and False. Whitespace-only text counts as missing.
    ''' </summary>
    Private Function ValidateInfo(ByRef Errors As String) As Boolean
        ValidateInfo = True

        If txtName.Text.Trim.Length < 1 Then
            Errors &= "Missing Tag Name" & ControlChars.CrLf
            ValidateInfo = False
        End If

        If lblCheckPaidTo.Text.Trim.Length < 1 Then
            Errors &= "Missing Check Paid To" & ControlChars.CrLf
            ValidateInfo = False
        End If

        If lblCheckMemo.Text.Trim.Length < 1 Then
            Errors &= "Missing Check Memo" & ControlChars.CrLf
            ValidateInfo = False
        End If

    End Function

    Private Sub cmdCreateNewTag_Click(sender As Object, e As EventArgs) Handles cmdCreateNewTag.Click
        ' The new tag is not in the combo until it is saved and the list is reloaded.
        _Tag = New libLockdown.Tag

        UpdateDisplay()

    End Sub

    Private Sub cmbTags_SelectionChanged(sender As Object, e As EventArgs) Handles cmbTags.SelectionChanged
        If cmbTags.SelectedItem Is Nothing Then
            _Tag = Nothing
        Else
            _Tag = cmbTags.SelectedItem.DataValue
        End If

        UpdateDisplay()

    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Me.Close()

    End Sub
End Class
