' Lets staff mark inmates to take off an existing visit and sends that removal to the visitation
' log web service. The caller sets Visit, and usually Visitor and Residents, before the form
' loads. Residents fills InmateList, which BindResidentGrid copies into a separate list for the
' grid. Ticking a row's DeleteInmate cell records its EntityID in _DeletedInmates. On save,
' ValidateVisit checks the inputs, then the form splits InmateList into removed GUIDs and a text
' list of inmates who remain.
Imports libLockdown

Public Class frmRemoveInmateVisit

    Private _Visitor As VisitationLogService.RemoteVisitor

    Private _WS As VisitationLogService.VisitationLogService = Globals.GlobalSettings.GetVisitationLogService()

    Private _DisplayResidents As FinancialEntityList

    Private InmateGUIDs() As VisitationLogService.RemoteInmateGUID

    Private _Visit As VisitationLogService.RemoteVisits

    ''' <summary>
    ''' Keyed by EntityID and holding only rows whose DeleteInmate cell reads "True"; unticking a
    ''' row removes its key.
    ''' </summary>
    Private _DeletedInmates As New Hashtable

    ''' <summary>
    ''' Set while BindResidentGrid runs so that CellChange events raised by rebinding do not change
    ''' _DeletedInmates.
    ''' </summary>
    Private _BindInProgress As Boolean = False

#Region "Properties"

    Public Property Visitor() As VisitationLogService.RemoteVisitor
        Get
            Return _Visitor
        End Get
        Set(ByVal Value As VisitationLogService.RemoteVisitor)
            _Visitor = Value
        End Set
    End Property

    Public Property Visit() As VisitationLogService.RemoteVisits
        Get
            Return _Visit
        End Get
        Set(ByVal Value As VisitationLogService.RemoteVisits)
            _Visit = Value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns InmateList, not the local copy, so both the grid binding and the save
    ''' loop read the rows this setter supplies.
    ''' </summary>
    Public Property Residents() As FinancialEntityList
        Get
            Return InmateList
        End Get
        Set(ByVal Value As FinancialEntityList)
            Dim _DisplayResidents As New FinancialEntityList
            _DisplayResidents = Value
            _DisplayResidents.CopyInto(InmateList.BaseDataset, "", DataViewRowState.CurrentRows)
        End Set
    End Property

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Checks every rule instead of stopping at the first failure, so Warnings collects all the
    ''' problems and the caller shows them in one message.
    ''' </summary>
    Private Function ValidateVisit(ByRef Warnings As String) As Boolean
        ValidateVisit = True
        If _Visitor Is Nothing Then
            ValidateVisit = False
            Warnings &= "You must select a Visitor. " & vbCrLf
        End If

        If txtBadgeNumber.Text.Trim.Length < 1 Then
            ValidateVisit = False
            Warnings &= "You must specify the badge number. " & vbCrLf
        End If

        If InmateList.Count < 1 Then
            ValidateVisit = False
            Warnings &= "You must select an inmate to visit. " & vbCrLf
        End If

        If _DeletedInmates.Count < 1 Then
            ValidateVisit = False
            Warnings &= "You must select an inmate to remove. " & vbCrLf
        End If

        If lblDeleteReason.Text.Trim.Length < 1 Then
            ValidateVisit = False
            Warnings &= "You must enter a reason for removing the selected inmate(s)." & vbCrLf
        End If

        If _Visit Is Nothing Then
            ValidateVisit = False
            Warnings &= "You must select a visit to continue." & vbCrLf
        End If

        ' If every listed inmate is marked, none would remain on the visit, so the save is
        ' refused.
        If InmateList.Count = _DeletedInmates.Count Then
            ValidateVisit = False
            Warnings &= "There must be an inmate present on this visit, you can not remove all of the inmates."
        End If

    End Function

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim Warnings As String
        If Not ValidateVisit(Warnings) Then
            MessageBox.Show(Warnings, "Incomplete Visit Details", MessageBoxButtons.OK)
            Exit Sub
        End If
        Try
            ' Sized to the number of marked inmates; J below fills it slot by slot in grid order.
            ReDim InmateGUIDs(_DeletedInmates.Count - 1)
            Dim result As VisitationLogService.wsSaveRemoteTransactionResponse
            Dim InmateList As String = "Inmates Visted: "
            Dim I As Integer
            Dim J As Integer = 0
            For I = 0 To Me.InmateList.Count - 1
                ' A missing key yields Nothing, which compares equal to False, so unmarked rows
                ' are kept in the name list. The stored text "True" converts to True, so marked
                ' rows fall through to the GUID step.
                If _DeletedInmates(Me.InmateList(I).EntityID) = False Then
                    ' I - J counts the names already written. For example, if row 0 is marked and
                    ' rows 1 and 2 are kept, row 1 gives 1 - 1 = 0 and no comma, while row 2 gives
                    ' 2 - 1 = 1 and adds a comma.
                    If I - J > 0 Then InmateList &= ", "
                    InmateList &= Me.InmateList(I).DisplayName
                    Continue For
                End If
                Dim InmateGUID As New VisitationLogService.RemoteInmateGUID
                InmateGUID.InmateGUID = New Guid(Me.InmateList(I).GUIDRef.ToString)
                InmateGUIDs(J) = InmateGUID
                J += 1

            Next

            ' Sends the visit ID, the current time, the removed GUIDs, the reason and the text of
            ' the remaining inmates, with the user's token, site code, user ID and answer
            ' components built from GetCreds.
            result = _WS.RemoveInmateFromVisit(Globals.GlobalSettings.UserOptions.VisitationLogToken(""), Globals.GlobalSettings.UserOptions.CreditCardSiteCode(""), _Visit.VisitID, DateTime.Now, InmateGUIDs, lblDeleteReason.Text, InmateList, Globals.GlobalSettings.CurrentUser.UserID, WSTokenManager.GetServiceAnswerComponents(Of VisitationLogService.AnswerComponents)(GetCreds()))
            Select Case result.ResultCode
                Case VisitationLogService.ResultCodes.wsSuccess
                    MsgBox("The selected inmates were successfully removed.")
                    ' The form closes only on success; the other result codes leave it open so the
                    ' user can try again.
                    Me.Close()
                Case VisitationLogService.ResultCodes.wsNSF
                    MsgBox(result.Message & " If you have reached this message in error please contact technical support.")
                Case VisitationLogService.ResultCodes.wsFail
                    MsgBox("There was an error removing the selected inmates." & vbCrLf & result.Message & vbCrLf & "If the problem persists please contact technical support with the contents of this message.")
                Case Else
                    MsgBox("Unrecognized response from the webserver, check your internet connection and try the save again.  If the problem persists please contact technical support.")
            End Select

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub BindResidentGrid()
        _BindInProgress = True
        ' Rebinding discards any earlier marks, because the DeleteInmate cells of the new copy
        ' start fresh.
        _DeletedInmates.Clear()
        _DisplayResidents = New FinancialEntityList
        gridResidents.BeginUpdate()
        InmateList.CopyInto(_DisplayResidents.BaseDataset, "", DataViewRowState.CurrentRows)
        If _DisplayResidents.Count > 0 Then
            If gridResidents.Selected IsNot Nothing Then
                If gridResidents.Selected.Rows.Count > 0 Then
                    gridResidents.Selected.Rows.Clear()
                End If
            End If
            gridResidents.Visible = True
            gridResidents.DataSource = _DisplayResidents
            gridResidents.DataBind()
            gridResidents.EndUpdate()
            gridResidents.Refresh()
        Else
            ' With no residents, the grid is hidden and not bound.
            gridResidents.Visible = False
        End If
        _BindInProgress = False
    End Sub

    Private Sub frmRemoveInmateVisit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' _Visit is read here without a check, so Visit must be assigned before the form is shown.
        txtBadgeNumber.Text = _Visit.BadgeNumber
        BindResidentGrid()
    End Sub


    Private Sub gridResidents_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles gridResidents.CellChange
        If _BindInProgress Then    'protects against repeated calls when we clear and reset selected grid rows
            Exit Sub
        End If
        ' Compares the cell's display text, so only the exact string "True" counts as marked.
        If e.Cell.Row.Cells("DeleteInmate").Text = "True" Then
            _DeletedInmates(e.Cell.Row.Cells("EntityID").Value) = e.Cell.Row.Cells("DeleteInmate").Text
        Else
            If _DeletedInmates.Contains(e.Cell.Row.Cells("EntityID").Value) Then
                _DeletedInmates.Remove(e.Cell.Row.Cells("EntityID").Value)
            End If
        End If
    End Sub

#End Region

End Class
