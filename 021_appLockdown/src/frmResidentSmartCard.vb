' Polls a smart card reader once a second until a card is present, then either offers a Save
' action to assign, release or process a found card, or, in inquiry mode, shows who the card
' belongs to and its balance. A timer drives InitializeCard, which creates the reader object on
' first use, reads the card and sets the shared _CardFound, _CheckingForCard and _Message state.
' The timer restarts only while no card has been found. cmdSave_Click then acts on the card
' according to Mode, and the cardremoved event resumes polling in inquiry mode. Closing the form
' stops the timer and disposes the reader.
Imports libLockdown

Public Class frmResidentSmartCard
    ''' <summary>
    ''' Declared WithEvents so the cardremoved handler is attached once InitializeCard assigns it;
    ''' it stays Nothing until a reader is created.
    ''' </summary>
    Private WithEvents _SmartCard As ISmartCard
    Public Property Resident As FinancialEntity
    ''' <summary>
    ''' Chosen by the caller before the form is shown; it decides both the status text and what Save
    ''' does.
    ''' </summary>
    Public Property Mode As ISmartCard.SmartCardModeEnum
    Private _Message As String = ""
    ''' <summary>
    ''' Keeps a tick from starting a second check while one is running; the Finally block always
    ''' clears it.
    ''' </summary>
    Private _CheckingForCard As Boolean = False
    ''' <summary>
    ''' While this is False the timer keeps restarting; errors and card removal reset it.
    ''' </summary>
    Private _CardFound As Boolean = False
    Private WithEvents _FormTimer As Timer

    Private Sub frmResidentSmartCard_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' The first check runs one second after Load, so the searching message is what the user
        ' sees first.
        _FormTimer = New Timer
        _FormTimer.Interval = 1000
        _FormTimer.Start()

        _Message = "Searching for Smart Card, please wait."
        lblMessage.Text = _Message
    End Sub

    Private Sub InitializeCard()
        _CheckingForCard = True

        Try
            Dim scerror As libLockdown.ISmartCardErrorsInterface = libLockdown.ServiceWrappers.GetSmartCardError()
            ' The reader is created only once; later ticks reuse the same object.
            If _SmartCard Is Nothing Then _SmartCard = InitializeSmartCardReader(scerror, Me)

            ' If no reader could be created, scerror stays the one from GetSmartCardError, but the
            ' Nothing branch below is checked first, so its code is never tested.
            If _SmartCard IsNot Nothing Then scerror = _SmartCard.ReadCard

            If _SmartCard Is Nothing Then
                _CardFound = False
                _Message = "Smart Card is not found, please check your reader and try again."
            ElseIf scerror.ErrorCode <> ISmartCardErrorsInterface.SmartCardErrorEnum.Success Then
                _CardFound = False
                _Message = scerror.ErrorMessage
            Else

                If _SmartCard IsNot Nothing Then

                    If _SmartCard.IsCardPresent() Then
                        _CardFound = True
                        Dim cm As String = ""
                        ' Inquiry has no case here, so cm stays empty, which is fine because that
                        ' mode never uses it. A mode matching no case still shows Save, and
                        ' cmdSave_Click then reports an unknown mode.
                        Select Case Mode
                            Case ISmartCard.SmartCardModeEnum.Assign
                                cm = " assign the Smart Card to the resident."
                            Case ISmartCard.SmartCardModeEnum.Release
                                cm = " release the Smart Card from the resident."
                            Case ISmartCard.SmartCardModeEnum.FoundCard
                                cm = " refund any balance and return the Smart Card to inventory."
                        End Select

                        If Mode <> ISmartCard.SmartCardModeEnum.Inquiry Then
                            _Message = "Click 'Save' to" & cm
                            cmdSave.Visible = True
                        Else
                            cmdSave.Visible = False
                            ' Inquiry resolves the owner in three steps: a previous assignee, else
                            ' an unassigned inventory record, else the raw resident ID stored on
                            ' the card.
                            Dim previousAssignee As FinancialEntity = libLockdown.modSmartCards.GetPreviousSmartCardAssignee(_SmartCard)

                            If previousAssignee IsNot Nothing Then
                                _Message = "Resident: " & previousAssignee.DisplayNameID & vbCrLf & _
                                          "Balance: " & MoneyFormat(CLng(_SmartCard.Balance))
                            Else
                                Dim tmpProperty As New ResidentPropertyList()
                                ' Loads the unassigned items of the configured smart card property
                                ' group and inventory.
                                tmpProperty.DBFind(True, ResidentPropertyList.DBFindEnum.ByGroupIDUnassigned, GlobalSettings.UserOptions.SmartCardPropertyGroupID(""), 0, GlobalSettings.UserOptions.SmartCardPropertyInventoryID(""))
                                ' Narrows those rows to the one whose ItemNumber equals the card's
                                ' CSN; a match means the card sits unassigned in inventory.
                                tmpProperty.ActivateFilter("ItemNumber = '" & _SmartCard.CSN & "'", "", DataViewRowState.CurrentRows)
                                If tmpProperty.Count > 0 Then
                                    _Message = "Resident: Unassigned" & vbCrLf & _
                                              "Balance: " & MoneyFormat(CLng(_SmartCard.Balance))
                                Else
                                    ' Neither an assignee nor an inventory record was found, so
                                    ' only the ResidentID read from the card can be shown.
                                    _Message = "Resident: UNKNOWN RESIDENT ID " & CStr(_SmartCard.ResidentID) & vbCrLf & _
                                              "Balance: " & MoneyFormat(CLng(_SmartCard.Balance))
                                End If
                            End If

                        End If
                    Else
                        _CardFound = False
                        _Message = "Smart Card is not found, please check your reader and try again."
                    End If
                End If
            End If

        Catch ex As Exception
            _CardFound = False

            ' A web exception while the smart card service option is on closes the form. Any other
            ' exception shows its full text, and polling goes on because _CardFound stays False.
            If TypeOf ex.GetBaseException Is System.Net.WebException AndAlso GlobalSettings.UserOptions.UseSmartCardService("") Then
                MsgBox("Could not access the smart card reader.  Please make sure that it is plugged in and the appropriate service is running.  If the problem persists, contact technical support.")
                Me.Close()
            Else
                MsgBox(ex.ToString)
            End If

            _Message = "There was an exception while trying to access the Smart Card."
        Finally
            _CheckingForCard = False
        End Try

        ' Runs on every path, including after an exception, so the label always shows the latest
        ' result.
        lblMessage.Text = _Message
    End Sub

    Private Sub _FormTimer_Tick(ByVal sender As Object, e As System.EventArgs) Handles _FormTimer.Tick
        ' Stopping first keeps ticks from piling up while InitializeCard or a message box is open;
        ' the timer restarts below only if no card was found.
        _FormTimer.Stop()

        If _CardFound = False AndAlso _CheckingForCard = False Then
            ' Hides Save before each recheck so it cannot act on a card that is no longer
            ' confirmed.
            cmdSave.Visible = False
            InitializeCard()
        End If

        If _CardFound = False Then
            _FormTimer.Start()
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Save does nothing unless the last check found a card and the reader exists.
        If _CardFound = True AndAlso _SmartCard IsNot Nothing Then
            Dim scm As String = ""

            Select Case Mode
                Case ISmartCard.SmartCardModeEnum.Assign
                    If Resident.AssignSmartCard(_SmartCard, scm) = True Then
                        MsgBox("The Smart Card was successfully assigned to the resident.")
                        Me.Close()
                    Else
                        MsgBox(scm, MsgBoxStyle.Critical)
                    End If
                Case ISmartCard.SmartCardModeEnum.Release
                    Dim InvList As New FinancialEntityList
                    InvList.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Inventory, 0, False)
                    Dim InvEntity As FinancialEntity = InvList.Find(CLng(GlobalSettings.UserOptions.SmartCardPropertyInventoryID("")))
                    Dim BalanceReturned As Integer

                    If Resident.RemoveSmartCard(_SmartCard, ISmartCard.RemoveSmartCardType.Release, InvEntity, BalanceReturned, scm) = True Then
                        MsgBox("The Smart Card was successfully removed from the resident. " & MoneyFormat(BalanceReturned) & " returned.")
                        ' Release sets DialogResult rather than calling Close; on a form shown
                        ' modally, setting it closes the form.
                        DialogResult = System.Windows.Forms.DialogResult.OK
                    Else
                        MsgBox(scm, MsgBoxStyle.Critical)
                        DialogResult = System.Windows.Forms.DialogResult.Cancel
                    End If
                Case ISmartCard.SmartCardModeEnum.FoundCard

                    ' Found-card mode replaces the Resident set by the caller with the card's
                    ' previous assignee, and the refund goes to that person.
                    _Resident = GetPreviousSmartCardAssignee(_SmartCard)
                    If _Resident Is Nothing Then
                        MessageBox.Show("Could not find the original resident: " & _SmartCard.ResidentID)
                        DialogResult = Windows.Forms.DialogResult.Cancel
                        Me.Close()
                        Exit Sub
                    End If

                    If _Resident.FoundSmartCard(_SmartCard, scm) Then
                        MessageBox.Show("The card has been successfully returned to inventory.  Any balance has been refunded to " & _Resident.DisplayNameID)
                        DialogResult = Windows.Forms.DialogResult.OK
                        Me.Close()
                        Exit Sub
                    Else
                        MessageBox.Show("Could not process found card: " & scm)
                        DialogResult = Windows.Forms.DialogResult.Cancel
                        Me.Close()
                        Exit Sub
                    End If
                Case Else
                    MsgBox("Unknown form mode.", MsgBoxStyle.Critical)
                    Exit Sub
            End Select
        End If
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub _SmartCard_cardremoved(sender As Object, e As System.EventArgs) Handles _SmartCard.cardremoved
        ' Only in inquiry mode, and only when polling has stopped after a card was found, does
        ' removal reset the flags and restart the timer so the next card can be read.
        If Mode = ISmartCard.SmartCardModeEnum.Inquiry And _FormTimer.Enabled = False Then
            _CardFound = False
            _CheckingForCard = False
            _FormTimer.Start()
        End If
    End Sub

    Private Sub frmResidentSmartCard_Closed(sender As Object, e As System.EventArgs) Handles Me.Closed
        ' Stops the timer so no tick runs against the reader after it has been disposed.
        _FormTimer.Stop()
        If _SmartCard IsNot Nothing Then
            DisposeSmartCard()
        End If
    End Sub
End Class
