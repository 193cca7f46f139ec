' Lets the operator pick a date and time range, a sort order and user, jurisdiction, district and
' monitoring type filters, then view or print any mix of electronic monitoring and supervision fee
' reports, debt letters and a resident list. The filter combos stay empty until Start runs; Start
' fills them and hides any debt letter option whose header and footer settings are both blank. The
' View and Print buttons both go through RunReports, which turns the sort option into a sort order
' and label and runs each ticked report with the selected filter values. Changing tabs unticks the
' checkboxes on the other tabs. Clicking the user picture switches whether inactive users are
' listed and reloads the user combo.
Imports libLockdown

Public Class ucElectronicMonitoringReports
    ''' <summary>
    ''' Filled once by Start; LoadUserCombo narrows it with a view filter instead of querying again.
    ''' </summary>
    Private _Users As New UserList
    ''' <summary>
    ''' False lists only active users; picUsers_Click flips it before reloading the user combo.
    ''' </summary>
    Private _ShowAllUsers As Boolean = False
    ''' <summary>
    ''' Overwritten on each RunReports from optSort; the initial Name matches the option index 1
    ''' that Start selects.
    ''' </summary>
    Private _Sort As libLockdown.modMisc.ElectronicMonitoringSortOrder = modMisc.ElectronicMonitoringSortOrder.Name

    Public Sub New()


        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' The order matters: users must be loaded before LoadUserCombo filters them, and the combos
    ''' must be filled before any report can read their selected items.
    ''' </summary>
    Public Sub Start()
        ' Initialize Variables, Vales, and other things
        dtStartDate.Value = Today().Date
        dtEndDate.Value = Today().Date
        _Users.DBFind(UserList.DBFindEnum.AllActiveUsers, 0)
        LoadUserCombo()
        LoadJurisdictionCombo()
        LoadDistrictCombo()
        LoadTypeCombo()
        UpdateDisplay()
        optSort.CheckedIndex = 1
    End Sub

    Private Sub cmdView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdView.Click
        RunReports(modPrinting.ViewPrintEnum.View)
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        RunReports(modPrinting.ViewPrintEnum.Print)
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        ' The cast assumes the control is hosted on a Form1, whose display stack closes this
        ' screen.
        CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    Private Sub RunReports(ByVal Destination As modPrinting.ViewPrintEnum)
        Dim TmpString As String
        ' Joins the picker's short date with the typed start time and parses the result in the
        ' current culture, so a time of "08:30" gives that day at 08:30; bad time text throws
        ' here, before the wait window opens.
        Dim StartDate As Date = CDate(CType(CDate(dtStartDate.Value).ToShortDateString & " " & tmFrom.Text.Trim(), Date))
        ' Only the end value goes through MaxMinuteDate; the start time is used exactly as typed.
        Dim EndDate As Date = MaxMinuteDate(CType(CDate(dtEndDate.Value).ToShortDateString & " " & tmTo.Text.Trim(), Date))
        Dim wait As New frmWait


        Try
            wait.Message = "Preparing Reports"
            wait.Show()
            ' Refresh paints the message now, because the report calls that follow keep the UI
            ' thread busy.
            wait.Refresh()

            TmpString = "Sorted By "

            ' A matching case replaces the whole label, so only the bare field name such as "Name"
            ' reaches the reports; if no option is checked, the label stays "Sorted By " and _Sort
            ' keeps its last value.
            Select Case optSort.CheckedIndex
                Case 0 ' ID
                    _Sort = ElectronicMonitoringSortOrder.ID
                    TmpString = "ID"
                Case 1 ' NAME
                    _Sort = ElectronicMonitoringSortOrder.Name
                    TmpString = "Name"
                Case 2 ' Jurisdiction
                    _Sort = ElectronicMonitoringSortOrder.Jurisdiction
                    TmpString = "Jurisdiction"
                Case 3 ' District
                    _Sort = ElectronicMonitoringSortOrder.District
                    TmpString = "District"
                Case 4 ' EM Type
                    _Sort = ElectronicMonitoringSortOrder.Type
                    TmpString = "Type"
                Case 5 ' officer id
                    _Sort = ElectronicMonitoringSortOrder.Officer
                    TmpString = "Officer"
            End Select

            ' Each ticked report runs in turn, in this order, with the same sort, filters and
            ' range. A user value of 0 or an empty string for the other combos is the "All" entry
            ' added by the load methods.
            If chkEMFeesReport.Checked = True Then
                modReports.RunElectronicMonitoringFeesReport(Destination, _Sort, _
                                                             cmbUser.SelectedItem.DataValue, _
                                                             cmbJurisdiction.SelectedItem.DataValue, _
                                                             cmbType.SelectedItem.DataValue, _
                                                             cmbDistrict.SelectedItem.DataValue, _
                                                             TmpString, StartDate, EndDate)
            End If

            If chkSupervisionFeesReport.Checked = True Then
                modReports.RunSupervisionFeesReport(Destination, _Sort, _
                                                             cmbUser.SelectedItem.DataValue, _
                                                             cmbJurisdiction.SelectedItem.DataValue, _
                                                             cmbType.SelectedItem.DataValue, _
                                                             cmbDistrict.SelectedItem.DataValue, _
                                                             TmpString, StartDate, EndDate)
            End If

            If chkElectronicMonitoringDebtLetter.Checked = True Then
                modReports.RunMassElectronicMonitoringDebtLetters(Destination, _Sort, _
                                                             cmbUser.SelectedItem.DataValue, _
                                                             cmbJurisdiction.SelectedItem.DataValue, _
                                                             cmbType.SelectedItem.DataValue, _
                                                             cmbDistrict.SelectedItem.DataValue, _
                                                             TmpString, StartDate, EndDate)
            End If

            If chkSupervisionDebtLetter.Checked = True Then
                modReports.RunMassSupervisionDebtLetters(Destination, _Sort, _
                                                             cmbUser.SelectedItem.DataValue, _
                                                             cmbJurisdiction.SelectedItem.DataValue, _
                                                             cmbType.SelectedItem.DataValue, _
                                                             cmbDistrict.SelectedItem.DataValue, _
                                                             TmpString, StartDate, EndDate)
            End If

            If chkEMSResidentList.Checked = True Then
                modReports.RunElectronicMonitoringAndSupervisionListReport(Destination, _Sort, _
                                                          cmbUser.SelectedItem.DataValue,
                                                          cmbJurisdiction.SelectedItem.DataValue,
                                                          cmbType.SelectedItem.DataValue,
                                                          cmbDistrict.SelectedItem.DataValue,
                                                          TmpString, StartDate, EndDate)
            End If
        Finally
            ' The Finally closes the wait window even when a report call throws.
            If wait IsNot Nothing Then
                wait.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Unticks every UltraCheckEditor placed directly on the other tabs' pages, so only reports on
    ''' the visible tab can run. Checkboxes inside nested containers, or of a derived type, are not
    ''' matched by this exact type test.
    ''' </summary>
    Private Sub UltraTabControl1_SelectedTabChanged(ByVal sender As Object, _
            ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles UltraTabControl1.SelectedTabChanged


        For Each tab As Infragistics.Win.UltraWinTabControl.UltraTab In UltraTabControl1.Tabs
            If tab.Key <> UltraTabControl1.SelectedTab.Key Then
                For Each Control As Object In tab.TabPage.Controls
                    If Control.GetType Is GetType(Infragistics.Win.UltraWinEditors.UltraCheckEditor) Then
                        CType(Control, Infragistics.Win.UltraWinEditors.UltraCheckEditor).Checked = False
                    End If
                Next
            End If
        Next

    End Sub


    ''' <summary>
    ''' Rebuilds the user combo with an "All Users" entry at index 0, followed by users from _Users
    ''' sorted by name, and reselects UserID when it is still listed.
    ''' </summary>
    Private Sub LoadUserCombo(Optional ByVal UserID As Integer = 0)
        Dim fltstring As String = ""
        Dim x As Integer = 0


        With New System.Text.StringBuilder

            ' Four cases: active users of the current user's facility; all active users; every
            ' user of that facility; or an empty filter when all users are shown and no facility
            ' is set (DefaultFacilityID of 0).
            If _ShowAllUsers = False Then
                If GlobalSettings.CurrentUser.DefaultFacilityID <> 0 Then
                    fltstring = "IsActive = " & "1" & " AND " & "DefaultFacilityID = " & GlobalSettings.CurrentUser.DefaultFacilityID
                Else
                    fltstring = "IsActive = " & "1"
                End If
            Else
                If GlobalSettings.CurrentUser.DefaultFacilityID <> 0 Then
                    fltstring = "DefaultFacilityID = " & GlobalSettings.CurrentUser.DefaultFacilityID
                End If
            End If

            _Users.ActivateFilter(fltstring, "UserName ASC", DataViewRowState.CurrentRows)

        End With

        cmbUser.Items.Clear()

        ' Add "All Users" option
        Dim item As New Infragistics.Win.ValueListItem
        item.DisplayText = "All Users"
        item.DataValue = 0
        cmbUser.Items.Add(item)
        cmbUser.SelectedIndex = 0

        For Each user As User In _Users
            item = New Infragistics.Win.ValueListItem

            Dim tmpstring As String

            tmpstring = user.UserName
            ' Inactive users get a suffix so they stand out once all accounts are shown.
            If user.IsActive = False Then tmpstring = tmpstring & " (inactive)"

            item.DisplayText = tmpstring
            item.DataValue = user.UserID
            cmbUser.Items.Add(item)
            ' x counts users already added, and the +1 skips the "All Users" entry: the third user
            ' (x = 2) lands at index 3.
            If UserID > 0 Then
                If user.UserID = UserID Then
                    cmbUser.SelectedIndex = x + 1
                End If
            End If

            x = x + 1
        Next

        ' Falls back to "All Users" when the requested user is missing from the list, for example
        ' after hiding inactive accounts; with UserID 0, index 0 is already selected.
        If UserID <> cmbUser.SelectedItem.DataValue Then cmbUser.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Fills the jurisdiction filter from the Jurisdiction column. An empty DataValue marks "All
    ''' Jurisdictions", and blank or whitespace-only names are skipped so they cannot clash with it.
    ''' Display text and value are both the trimmed name.
    ''' </summary>
    Private Sub LoadJurisdictionCombo()
        Dim ds As DataSet
        Dim Striped As String
        Dim objItem As Infragistics.Win.ValueListItem
        Dim i As Integer = 0

        cmbJurisdiction.Items.Clear()

        ' Add "All Jurisdictions" option
        objItem = New Infragistics.Win.ValueListItem
        objItem.DisplayText = "All Jurisdictions"
        objItem.DataValue = ""
        cmbJurisdiction.Items.Add(objItem)
        cmbJurisdiction.SelectedIndex = 0
        ds = FinancialEntityList.DBLoadDS(libLockdown.FinancialEntityList.DBLoadEnum.Jurisdiction, 0, 0, 0)

        For Each dr As DataRow In ds.Tables(0).Rows
            Striped = CStr(dr.Item("Jurisdiction")).Trim
            If Striped.Length > 0 Then
                objItem = New Infragistics.Win.ValueListItem
                objItem.DisplayText = Striped
                objItem.DataValue = Striped
                cmbJurisdiction.Items.Add(objItem)
            End If
        Next


    End Sub

    ''' <summary>
    ''' Same pattern as LoadJurisdictionCombo, using the District column and an empty value for "All
    ''' Districts".
    ''' </summary>
    Private Sub LoadDistrictCombo()
        Dim ds As DataSet
        Dim Striped As String
        Dim objItem As Infragistics.Win.ValueListItem
        Dim i As Integer = 0

        cmbDistrict.Items.Clear()

        ' Add "All Districts" option
        objItem = New Infragistics.Win.ValueListItem
        objItem.DisplayText = "All Districts"
        objItem.DataValue = ""
        cmbDistrict.Items.Add(objItem)
        cmbDistrict.SelectedIndex = 0
        ds = FinancialEntityList.DBLoadDS(libLockdown.FinancialEntityList.DBLoadEnum.District, 0, 0, 0)

        For Each dr As DataRow In ds.Tables(0).Rows
            Striped = CStr(dr.Item("District")).Trim
            If Striped.Length > 0 Then
                objItem = New Infragistics.Win.ValueListItem
                objItem.DisplayText = Striped
                objItem.DataValue = Striped
                cmbDistrict.Items.Add(objItem)
            End If
        Next


    End Sub

    ''' <summary>
    ''' Same pattern as LoadJurisdictionCombo, using the EMType column and an empty value for "All
    ''' Types".
    ''' </summary>
    Private Sub LoadTypeCombo()
        Dim ds As DataSet
        Dim Striped As String
        Dim objItem As Infragistics.Win.ValueListItem
        Dim i As Integer = 0

        cmbType.Items.Clear()

        ' Add "All Types" option
        objItem = New Infragistics.Win.ValueListItem
        objItem.DisplayText = "All Types"
        objItem.DataValue = ""
        cmbType.Items.Add(objItem)
        cmbType.SelectedIndex = 0
        ds = FinancialEntityList.DBLoadDS(libLockdown.FinancialEntityList.DBLoadEnum.EMType, 0, 0, 0)

        For Each dr As DataRow In ds.Tables(0).Rows
            Striped = CStr(dr.Item("EMType")).Trim
            If Striped.Length > 0 Then
                objItem = New Infragistics.Win.ValueListItem
                objItem.DisplayText = Striped
                objItem.DataValue = Striped
                cmbType.Items.Add(objItem)
            End If
        Next


    End Sub

#Region " picUser Mouse Over "

    ''' <summary>
    ''' Hover effect: grows the picture by 2 pixels and nudges it 1 right and 2 up. MouseLeave
    ''' reverses both changes, and each MouseDown/MouseUp pair cancels out, so the picture ends
    ''' where it started. sender is used late-bound.
    ''' </summary>
    Private Sub cmdContacts_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picUsers.MouseEnter
        sender.Width += 2
        sender.Height += 2
        sender.Location = New Point(sender.Location.X + 1, sender.Location.Y - 2)
        sender.BorderStyle = Infragistics.Win.UIElementBorderStyle.RaisedSoft

    End Sub

    ''' <summary>
    ''' Undoes the hover offset while the button is held, so the picture looks pressed.
    ''' </summary>
    Private Sub cmdContacts_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picUsers.MouseDown

        sender.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        sender.Location = New Point(sender.Location.X - 1, sender.Location.Y + 2)

    End Sub

    ''' <summary>
    ''' Restores the raised hover offset that MouseDown removed.
    ''' </summary>
    Private Sub cmdContacts_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picUsers.MouseUp

        sender.BorderStyle = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        sender.Location = New Point(sender.Location.X + 1, sender.Location.Y - 2)

    End Sub

    ''' <summary>
    ''' Reverses every change MouseEnter made, returning the picture to its original size and
    ''' position.
    ''' </summary>
    Private Sub cmdContacts_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picUsers.MouseLeave
        sender.BorderStyle = Infragistics.Win.UIElementBorderStyle.Default
        sender.Width -= 2
        sender.Height -= 2
        sender.Location = New Point(sender.Location.X - 1, sender.Location.Y + 2)
    End Sub

#End Region

    ''' <summary>
    ''' Passes the current selection to LoadUserCombo so it survives the reload when that user is
    ''' still in the filtered list.
    ''' </summary>
    Private Sub picUsers_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picUsers.Click

        ' switch between showing all users or just active users
        Dim msg As String = ""

        If _ShowAllUsers = True Then
            _ShowAllUsers = False
            msg = "Only active accounts visible."
        Else
            _ShowAllUsers = True
            msg = "Active and Inactive accounts visible."
        End If
        LoadUserCombo(CInt(cmbUser.SelectedItem.DataValue))
        MsgBox(msg)
    End Sub

    ''' <summary>
    ''' Hides each debt letter checkbox unless at least one of its header or footer file settings is
    ''' non-empty. The empty Then branches mean a visible box is left as it is, and nothing here
    ''' makes a hidden one visible again.
    ''' </summary>
    Private Sub UpdateDisplay()

        If GlobalSettings.UserOptions.DebtLetterEMHeaderFile("").Length > 0 Or GlobalSettings.UserOptions.DebtLetterEMFooterFile("").Length > 0 Then
        Else
            Me.chkElectronicMonitoringDebtLetter.Visible = False
        End If
        If GlobalSettings.UserOptions.DebtLetterSupervisionHeaderFile("").Length > 0 Or GlobalSettings.UserOptions.DebtLetterSupervisionFooterFile("").Length > 0 Then
        Else
            Me.chkSupervisionDebtLetter.Visible = False
        End If
    End Sub

End Class
