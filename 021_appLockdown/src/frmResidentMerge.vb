Imports libLockdown
Imports libLockdown.Globals.GlobalSettings
Imports libDebitCards

Public Class frmResidentMerge

    ''' <summary>
    ''' These are set only by the AccountSelected handlers and stay Nothing until an account is
    ''' picked.
    ''' </summary>
    Private _StartAccount As FinancialEntity
    Private _TargetAccount As FinancialEntity

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Icon = My.Resources.LockIcon
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click

        Close()

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        ' An EntityID below 1 is treated the same as no selection.
        If _StartAccount Is Nothing OrElse _StartAccount.EntityID < 1 Then

            MsgBox("Please select a starting account first.", MsgBoxStyle.Exclamation)

        ElseIf _TargetAccount Is Nothing OrElse _TargetAccount.EntityID < 1 Then

            MsgBox("Please select a target account first.", MsgBoxStyle.Exclamation)

        ElseIf _StartAccount.EntityGroup <> FinancialEntity.EntityGroupEnum.Resident Or _
            _TargetAccount.EntityGroup <> FinancialEntity.EntityGroupEnum.Resident Then

            MsgBox("One of the accounts is not a resident account.", MsgBoxStyle.Exclamation)

        Else

            'We have to ensure that the accounts are in the same facility.  If not, then the accounts cannot be merged.
            Dim f As New RestrictionList
            Dim residents As New FinancialEntityList

            f.dbfind(RestrictionList.DBFindEnum.ByID, Globals.GlobalSettings.UserOptions.PrimaryResidentRestriction)
            ' Only residents under the user's primary resident restriction are loaded, so both IDs
            ' must appear in this list for the accounts to count as being in the same facility.
            residents.DBFindByRestriction(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident, Nothing, Nothing, f, clDatabase.SearchParameterGroup.LogicalOperationEnum.AndOperation)

            'If the resident list doesn't include the accounts, then they are in different facilities.
            If residents.Find(_TargetAccount.EntityID) Is Nothing OrElse _
               residents.Find(_StartAccount.EntityID) Is Nothing Then

                MsgBox("These accounts cannot be merged because they are in different facilities.", MsgBoxStyle.Exclamation)

            Else 'they are in the same facility and can be merged

                'First make sure that the starting account doesn't have any property assigned
                Dim res As New ResidentPropertyList
                ' This check runs before the Try, so an account that holds property exits without
                ' any message beyond this one.
                res.DBFind(True, ResidentPropertyList.DBFindEnum.ByEntityID, _StartAccount.EntityID, 0, 0)
                If res.Count > 0 Then
                    MsgBox("The resident " & _StartAccount.DisplayNameID & " currently has property assigned to this account.  You must remove all of their property before continuing.")
                    Exit Sub
                End If

                Try
                    'If Display and Require BookingID are checked, then don’t complete transactions until the chosen funds have a BookingID.
                    If Globals.GlobalSettings.UserOptions.DisplayBookingID AndAlso Globals.GlobalSettings.UserOptions.RequireBookingID Then
                        ' are we using booking numbers
                        If _TargetAccount.BookingID = 0 Then
                            'then we will prevent this from continuing
                            Throw New ZeroBookingIDException(_TargetAccount.DisplayName)
                        End If
                    End If

                    'If BookingID is present, then we will merge.
                    Dim intTransID As Integer
                    ' The returned transaction ID is what the receipt is printed from.
                    intTransID = _StartAccount.MergeResidents(_TargetAccount, Now, Now, "")

                    'Show Receipt
                    PrintReceipt(ViewPrintEnum.Print, intTransID, False, False)

                    ' The form closes only after both the merge and the print succeed. An
                    ' exception from either one lands in the Catch block and leaves the form open.
                    Me.Close()

                Catch ex As Exception
                    ' GetBaseException unwraps any inner exceptions, so a ZeroBookingIDException
                    ' is still recognised when it arrives wrapped; ex.Message is passed on as the
                    ' detail text.
                    If TypeOf (ex.GetBaseException) Is ZeroBookingIDException Then
                        MsgBoxLog("Error Saving Transaction", ErrorMsgType.ErrorMsg, "The resident mentioned below has an invalid BookingID." & vbCrLf & vbCrLf & "You, or a Lockdown Administrator, need to correct the BookingID in either your LANDAVEL or on the resident's account page.", ex.Message)
                    Else
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                    End If
                End Try 'exception handling

            End If
        End If

    End Sub

    Private Sub ucStartAccount_AccountSelected(ByVal Entity As libLockdown.FinancialEntity, ByVal Committed As Boolean) Handles ucStartAccount.AccountSelected

        ' Inactive residents are refused only when this option is on. Non-resident entities pass
        ' here and are rejected later on Save.
        If Globals.GlobalSettings.UserOptions.DisableTransactionsOnClosedResidents AndAlso _
                            Not Entity.IsActive AndAlso _
                            Entity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
            MsgBox("The resident " & Entity.DisplayNameID & " is currently inactive.  You must reopen them to continue.")
            _StartAccount = Nothing
            ucStartAccount.Clear()
            ucStartAccount.Focus()
        Else
            _StartAccount = Entity
        End If

    End Sub

    Private Sub ucTargetAccount_AccountSelected(ByVal Entity As libLockdown.FinancialEntity, ByVal Committed As Boolean) Handles ucTargetAccount.AccountSelected

        If Globals.GlobalSettings.UserOptions.DisableTransactionsOnClosedResidents AndAlso _
                           Not Entity.IsActive AndAlso _
                           Entity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
            MsgBox("The resident " & Entity.DisplayNameID & " is currently inactive.  You must reopen them to continue.")
            _TargetAccount = Nothing
            ucTargetAccount.Clear()
            ucTargetAccount.Focus()
        Else
            _TargetAccount = Entity
        End If

    End Sub

    ''' <summary>
    ''' The search icon opens the option menu of the account field beside it.
    ''' </summary>
    Private Sub picSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSearch.Click
        ucStartAccount.ActivateSearchOptionMenu()
    End Sub

    Private Sub picSearch2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicSearch2.Click
        ucTargetAccount.ActivateSearchOptionMenu()
    End Sub


End Class
