' Provides a dialog for taking a smart card away from a resident, either releasing it or writing
' it off as damaged, lost or stolen. On load it fills the release-type and inventory combos, then
' closes itself if no resident was set or if the configured smart card inventory is not among the
' inventories found. Save first checks that both combos have a selection. Release (value 0) hands
' off to a modal frmResidentSmartCard in Assign mode, while the other types call the resident's
' RemoveSmartCard against the configured inventory. The form disposes itself only when that step
' succeeds.
Imports libLockdown

Public Class frmResidentSmartCardRelease

#Region "Class Variables"
    ''' <summary>
    ''' Must be set before the form loads; Load closes the form when it is Nothing.
    ''' </summary>
    Private _Resident As FinancialEntity
    ''' <summary>
    ''' Shared by Load, LoadInventoryCombo and Save, each of which applies and removes its own
    ''' filter on the configured inventory ID.
    ''' </summary>
    Private _Inventories As New FinancialEntityList
    Private _ReleaseType As New Hashtable
#End Region

#Region "Properties"

    Public Property Resident() As FinancialEntity
        Get
            Return _Resident
        End Get
        Set(ByVal Value As FinancialEntity)
            _Resident = Value
        End Set
    End Property

#End Region

#Region "Class Methods"

    Public Sub New()
        InitializeComponent()
        Icon = My.Resources.Resources.LockIcon
    End Sub

#End Region

    Private Sub frmResidentSmartCardRelease_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadReleaseTypeCombo()
        LoadInventoryCombo()

        ' This runs after both combos are filled, so a missing resident is caught only after the
        ' inventory query has run.
        If _Resident Is Nothing Then
            MsgBox("Missing Resident", MsgBoxStyle.Critical)
            Dispose()
            Return
        End If

        ' The filter is applied again because LoadInventoryCombo removed it. An empty result means
        ' the configured inventory was not among those the DBFind returned.
        _Inventories.ActivateFilter("EntityID = " & GlobalSettings.UserOptions.SmartCardPropertyInventoryID(""), "", DataViewRowState.CurrentRows)
        If _Inventories.Count = 0 Then
            MsgBox("You do not have access to the inventory required to release the smart card.  Please contact your Lockdown Administrator if you have received this in error.", MsgBoxStyle.Information)
            Dispose()
            Return
        End If
        ' Clears the filter so that the later Find in Save searches the whole list.
        _Inventories.DeactivateFilter()
    End Sub


    Private Sub LoadReleaseTypeCombo()
        cmbType.Items.Clear()
        Dim Item As Infragistics.Win.ValueListItem

        ' Walks every integer from 0 up to the Stolen value. The named members must fill that
        ' range with no gaps, or Case Else throws while the combo is being built.
        For i As Integer = 0 To ISmartCard.RemoveSmartCardType.Stolen
            Item = New Infragistics.Win.ValueListItem
            Select Case i
                Case ISmartCard.RemoveSmartCardType.Release
                    Item.DataValue = i
                    Item.DisplayText = "Release"
                Case ISmartCard.RemoveSmartCardType.Damaged
                    Item.DataValue = i
                    Item.DisplayText = "Damaged"
                Case ISmartCard.RemoveSmartCardType.Lost
                    Item.DataValue = i
                    Item.DisplayText = "Lost"
                Case ISmartCard.RemoveSmartCardType.Stolen
                    Item.DataValue = i
                    Item.DisplayText = "Stolen"
                Case Else
                    Throw New Exception("Unknown Release Type")
            End Select
            cmbType.Items.Add(Item)
            ' Preselects the first type, so IsValid normally passes for the type combo.
            If i = 0 Then cmbType.SelectedIndex = i
        Next
    End Sub

    Private Sub LoadInventoryCombo()
        _Inventories.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Inventory, 0, True)
        ' Only the configured inventory survives this filter, so the combo lists at most the rows
        ' matching that one ID.
        _Inventories.ActivateFilter("EntityID = " & GlobalSettings.UserOptions.SmartCardPropertyInventoryID(""), "", DataViewRowState.CurrentRows)
        cmbInventories.Items.Clear()
        Dim Entity As FinancialEntity
        Dim Idx As Integer = 0
        For Each Entity In _Inventories
            Dim Item As New Infragistics.Win.ValueListItem
            Item.DisplayText = Entity.Name
            Item.DataValue = Entity.EntityID
            cmbInventories.Items.Add(Item)
            If Idx = 0 Then cmbInventories.SelectedIndex = 0
            Idx += 1
        Next
        ' With fewer than two rows there is no choice to make, so the combo and its label are
        ' hidden. The first row is still selected for IsValid.
        If _Inventories.Count < 2 Then
            cmbInventories.Visible = False
            lblInventory.Visible = False
        Else
            cmbInventories.Visible = True
            lblInventory.Visible = True
        End If
        _Inventories.DeactivateFilter()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim Errors As String
        If IsValid(Errors) = True Then
            Try
                Dim ReturnCode As Boolean = False
                ' Value 0 is Release, which opens the assignment dialog instead of removing the
                ' card here.
                If CType(cmbType.SelectedItem.DataValue, Integer) = 0 Then
                    'New Smart Card
                    Dim Result As DialogResult

                    Dim SmartCardForm As New frmResidentSmartCard
                    SmartCardForm.Resident = _Resident
                    SmartCardForm.Mode = ISmartCard.SmartCardModeEnum.Assign
                    SmartCardForm.StartPosition = FormStartPosition.CenterParent
                    Result = SmartCardForm.ShowDialog(Me)
                    If Result = Windows.Forms.DialogResult.OK Then
                        ReturnCode = True
                    Else
                        ReturnCode = False
                    End If
                    SmartCardForm.Dispose()
                Else
                    'Damaged, Lost, Stolen
                    Dim ErrMsg As String = ""
                    Dim Card As ISmartCard = Nothing
                    ' The inventory passed in is looked up by the configured ID, not read from
                    ' cmbInventories. When the call returns False, ErrMsg holds the reasons shown
                    ' to the user.
                    If _Resident.RemoveSmartCard(Card, cmbType.SelectedItem.DataValue, _Inventories.Find(GlobalSettings.UserOptions.SmartCardPropertyInventoryID("")), 0, ErrMsg) Then
                        MsgBox("The Smart Card was successfully removed from the resident and from inventory.", MsgBoxStyle.OkOnly)
                        ReturnCode = True
                    Else
                        Dim AbortSave As String = ""
                        MsgBox("The Smart Card could not be removed for the following reasons:" & vbCrLf & vbCrLf & ErrMsg, MsgBoxStyle.OkOnly)
                    End If
                End If
                ' On failure or cancel the form stays open so the user can retry or close it.
                If ReturnCode Then Dispose()
            Catch ex As Exception
                MsgBox("The Smart Card could not be released:" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)

            End Try
        Else
            MsgBox(Errors)
        End If
    End Sub

    ''' <summary>
    ''' Appends one line per missing selection to Errors and returns False if any selection is
    ''' missing. For example, with both combos empty the caller shows two lines.
    ''' </summary>
    Private Function IsValid(ByRef Errors As String) As Boolean
        Dim Valid As Boolean = True
        If cmbType.SelectedItem Is Nothing OrElse cmbType.SelectedIndex < 0 Then
            Valid = False
            Errors &= "You need to select a return type." & vbCrLf
        End If
        If cmbInventories.SelectedItem Is Nothing OrElse cmbInventories.SelectedIndex < 0 Then
            Valid = False
            Errors &= "You need to select an Inventory." & vbCrLf
        End If
        Return Valid
    End Function

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Dispose()
    End Sub
End Class
