' Records a resident's work signouts: it either edits one existing record or creates one record
' per day across a date range. The caller sets Entity, WorkScheduleDay and DateEnd, and optionally
' WorkScheduleID, before the form loads. Load then fills the time boxes and employer picker,
' either from the record being edited or from the resident's last listed signout. Picking an
' employer stores it in _EmployerEntity, which saving requires. Save walks the days, skips any day
' that already holds an unbilled signout for the same employer and resident, derives hours from
' the out and in times, and writes each record.
Option Explicit On
Imports libLockdown

Public Class frmWorkScheduleEdit

    Private _dtWorkScheduleDay As Date

    Public Property WorkScheduleDay() As Date
        Get
            Return _dtWorkScheduleDay
        End Get
        Set(ByVal Value As Date)
            _dtWorkScheduleDay = Value
        End Set
    End Property

    Private _dtEnd As Date

    Public Property DateEnd() As Date
        Get
            Return _dtEnd
        End Get
        Set(ByVal Value As Date)
            _dtEnd = Value
        End Set
    End Property

    '   If we are changing w, we are dealing with the work time after its started
    Public WriteOnly Property WorkScheduleID() As Long
        Set(ByVal Value As Long)
            ' Must be set before the form loads, because Load checks _WorkSchedule to choose edit
            ' mode; an ID with no match leaves _WorkSchedule unset, so the form stays in create
            ' mode.
            Dim WorkScheduleList As New WorkSignoutsList
            WorkScheduleList.DBFind(True, WorkSignoutsList.DBFindEnum.ByWorkSignoutID, Value)
            If WorkScheduleList.Count > 0 Then
                _WorkSchedule = WorkScheduleList.Item(0)
                dtEndDate.Visible = True
                Exit Property
            End If
        End Set
    End Property

    Private _Entity As FinancialEntity
    Private _EmployerEntity As FinancialEntity
    Private _EmployerDetail As CustomerDetail
    Private _WorkRelease As WorkSignouts
    Private _WorkSchedule As WorkSignouts

    Public Property Entity() As FinancialEntity
        Get
            Return _Entity
        End Get
        Set(ByVal Value As FinancialEntity)
            _Entity = Value
        End Set
    End Property

    ''' <summary>
    ''' Load replaces this to match the 24-hour option, and the same pattern writes the times that
    ''' Save later parses back with CDate.
    ''' </summary>
    Private TimeFormat As String = "hh:mm tt"

    Private Sub frmWorkScheduleEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim WorkSignoutList As New WorkSignoutsList


        If Globals.GlobalSettings.UserOptions.WorkSignout24HourTime Then
            tmIn.InputMask = "{LOC}hh:mm"
            tmOut.InputMask = "{LOC}hh:mm"
            TimeFormat = "HH:mm"
        Else
            tmIn.InputMask = "{LOC}hh:mm tt"
            tmOut.InputMask = "{LOC}hh:mm tt"
            TimeFormat = "hh:mm tt"
        End If


        ' _Entity is dereferenced here without a check, so it must be assigned before showing the
        ' form.
        ucAccountFind1.Text = _Entity.DisplayNameID
        UcAccountFind2.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        UcAccountFind2.ShowEmployers = True

        txtHoursWorked.Enabled = False

        If Not _WorkSchedule Is Nothing Then
            ' Edit mode: _WorkRelease now points at the loaded record, which tells Save to update
            ' it rather than create new ones.
            _WorkRelease = _WorkSchedule
            tmIn.Text = _WorkRelease.DateIn.ToString(TimeFormat)
            tmOut.Text = _WorkRelease.DateOut.ToString(TimeFormat)
            dtEndDate.Text = _WorkRelease.DateIn.ToShortDateString
            Dim EmployerList As New FinancialEntityList
            EmployerList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _WorkRelease.EmployerEntityID)
            If EmployerList.Count > 0 Then
                UcAccountFind2.FindEmployer(EmployerList.Item(0).Name, True, True)
                UcAccountFind2.TabIndex = 110
            End If
            txtHoursWorked.Text = CStr(_WorkRelease.Hours)
        Else
            ' Create mode: defaults come from the last record the ByEntityID lookup returns, so
            ' that list's order decides which earlier signout supplies the employer and times.
            Dim ISTList As New WorkSignoutsList
            dtEndDate.Text = _dtEnd.ToShortDateString
            ISTList.DBFind(True, WorkSignoutsList.DBFindEnum.ByEntityID, _Entity.EntityID)
            If ISTList.Count > 0 Then
                Dim EmployerList As New FinancialEntityList
                Dim ParsedRelease As WorkSignouts = ISTList.Item(ISTList.Count - 1)
                EmployerList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, ParsedRelease.EmployerEntityID)
                If EmployerList.Count > 0 Then
                    UcAccountFind2.FindEmployer(EmployerList.Item(0).Name, True, True)
                    UcAccountFind2.TabIndex = 110
                End If
                tmIn.Text = ParsedRelease.DateIn.ToString(TimeFormat)
                tmOut.Text = ParsedRelease.DateOut.ToString(TimeFormat)
            End If
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim ISTList As New WorkSignoutsList


        Dim NewDate As Date

        NewDate = _dtWorkScheduleDay

        ' Each pass handles one day, from WorkScheduleDay up to the bound MaxDayDate gives for
        ' DateEnd; in edit mode the loop exits after a single pass.
        While NewDate <= MaxDayDate(_dtEnd)
            Dim FoundWork As Boolean = False
            Dim SaveWork As Object = True

            If _WorkRelease Is Nothing Then

                ' With no employer picked, SaveWork stays True, so the block below prompts for an
                ' employer and leaves before any record is written.
                If Not _EmployerEntity Is Nothing Then
                    '   select only available work

                    '   Add filter for identifying entry isn't overlapping with an existing release
                    Dim FilteredWorkList As New WorkSignoutsList
                    FilteredWorkList.DBFind(True, WorkSignoutsList.DBFindEnum.dbfindByDateRange, 0, 0, CDate(NewDate.ToShortDateString), MaxDayDate(NewDate))
                    ' Only unbilled rows (BillTransactionID=0) for this employer and resident on
                    ' that day count; any match makes the day be skipped instead of doubled.
                    FilteredWorkList.ActivateFilter("BillTransactionID=0 and EmployerEntityID = " & CStr(_EmployerEntity.EntityID) & " and EntityID = " & CStr(Entity.EntityID), "", System.Data.DataViewRowState.CurrentRows)

                    If FilteredWorkList.Count = 0 Then
                        _WorkRelease = ISTList.NewWorkSignouts
                    Else
                        SaveWork = False
                    End If
                End If
            Else
                ' NewDate takes the stored out date, so the edited DateOut keeps its original day.
                FoundWork = True
                NewDate = CDate(_WorkRelease.DateOut.ToShortDateString)
            End If

            If SaveWork Then

                If Not _EmployerEntity Is Nothing Then
                    _WorkRelease.EmployerEntityID = CInt(_EmployerEntity.EntityID)
                Else
                    MsgBox("Please select an employer.", MsgBoxStyle.OkCancel, "Employer")
                    Exit Sub
                End If

                _WorkRelease.EntityID = CInt(_Entity.EntityID)
                _WorkRelease.UserID = CInt(Globals.GlobalSettings.CurrentUser.UserID)

                Try

                    ' In create mode both times fall on the current day; in edit mode the in time
                    ' uses the date typed in dtEndDate.
                    If Not FoundWork Then
                        _WorkRelease.DateIn = CDate(NewDate.ToShortDateString & " " & tmIn.Text)
                    Else
                        _WorkRelease.DateIn = CDate(dtEndDate.Text & " " & tmIn.Text)
                    End If

                    _WorkRelease.DateOut = CDate(NewDate.ToShortDateString & " " & tmOut.Text)
                Catch ex As Exception
                    MsgBox("Invalid time.", , "Invalid Time")
                    Exit Sub
                End Try

                ' DateOut is leaving and DateIn is returning. For example, out 22:00 and in 06:00
                ' gives DateIn earlier than DateOut, so in create mode DateIn moves to 06:00 next
                ' day.
                If _WorkRelease.DateIn < _WorkRelease.DateOut Then
                    If FoundWork Then
                        MsgBox("Sign in time can't be earlier than sign out.", MsgBoxStyle.OkCancel, "Times")
                        Exit Sub
                    Else
                        _WorkRelease.DateIn = _WorkRelease.DateIn.AddDays(1)
                    End If
                End If

                '   always recalculate
                Dim ReleaseSpan As TimeSpan = _WorkRelease.DateIn - _WorkRelease.DateOut
                ' Hours are in minus out; in the 22:00 to 06:00 example this gives 8, and 08:00 to
                ' 17:00 gives 9.
                txtHoursWorked.Text = ReleaseSpan.TotalHours.ToString
                _WorkRelease.Hours = CDec(txtHoursWorked.Text)
                _WorkRelease.DBUpdate(Nothing)
            End If


            ' Clearing _WorkRelease makes the next pass check for overlaps again and create a
            ' fresh record.
            If Not FoundWork Then
                NewDate = NewDate.AddDays(1)
                _WorkRelease = Nothing
            Else
                Exit While
            End If

        End While
        ' OK is returned even when every day was skipped as already filled.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub


    Private Sub afResident_AccountSelected(ByVal Entity As libLockdown.FinancialEntity, ByVal Committed As Boolean) Handles UcAccountFind2.AccountSelected

        ' With the closed-resident option on, an inactive entity in the Resident group is refused,
        ' and the picker is cleared so _EmployerEntity keeps its earlier value.
        If Globals.GlobalSettings.UserOptions.DisableTransactionsOnClosedResidents AndAlso Not Entity.IsActive AndAlso Entity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
            MsgBox("The resident " & Entity.DisplayNameID & " is currently inactive.  You must reopen them to continue.")
            UcAccountFind2.Clear()
            UcAccountFind2.Focus()
            Exit Sub
        End If

        Me._EmployerEntity = Entity

    End Sub


    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub picSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSearch.Click
        ' The search menu belongs to the resident box, not the employer picker.
        Me.ucAccountFind1.ActivateSearchOptionMenu()
    End Sub

End Class
