' Edits one vending location's name and its product slots. The load handler passes the location to
' the details user control, which loads the current slots. The entry boxes then send a product
' code and a two-character row/column value to that control, or remove the selected slot. On OK,
' the form reads the control's list back. It inserts the Add items, updates the Edit items,
' deletes stored rows whose IDs are no longer listed and saves the name, all between
' JoinConnection and CommitTransaction, with a rollback on any exception.
Imports libLockdown

Public Class frmVendingLocationEdit

    Public Event VendLocationChanged(VendLocation As VendingLocation)

    Public Property VendingLoc As VendingLocation = Nothing
    ''' <summary>
    ''' Slot being edited: 0 means a new entry. LocationSelected sets it and ResetEntryUI clears it.
    ''' It is passed to AddLocation and, only when positive, to RemoveLocation.
    ''' </summary>
    Dim _CurrLocationRefID As Integer = 0
    ''' <summary>
    ''' Only lnkEditName sets this. Once set, OK writes the textbox text to LocationName even if the
    ''' text was not changed.
    ''' </summary>
    Dim _HasNameChanges As Boolean = False

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click

        ' The name is checked only when the box is enabled, which happens only after the edit-name
        ' link.
        If txtLocationName.Enabled AndAlso Not (txtLocationName.Text.Length > 0) Then
            MessageBox.Show(Me, "Your vending location must have a name.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtLocationName.Focus()
            Exit Sub
        End If

        Try
            'Let's get current details
            Dim CurrentDetails As VendingLocationDetailList = New VendingLocationDetailList
            ' Stored rows are loaded before any inserts, so Edit items can be found by ID and rows
            ' no longer listed can be deleted. Rows added below never appear in this list.
            CurrentDetails.DBFind(True, VendingLocationDetailList.DBFindEnum.ByVendingLocationID, VendingLoc.VendingLocationID)

            'Now, let's get our changes
            Dim NewDetails As List(Of ucVendingLocationDetails.VendLocStruct) = UcVendingLocationDetails1.GetVendingLocationDetails
            Dim AddedLocations As List(Of ucVendingLocationDetails.VendLocStruct) = NewDetails.Where(Function(L) L.EventType = ucVendingLocationDetails.EventTypeEnum.Add).ToList
            Dim EditedLocations As List(Of ucVendingLocationDetails.VendLocStruct) = NewDetails.Where(Function(L) L.EventType = ucVendingLocationDetails.EventTypeEnum.Edit).ToList
            ' Only positive IDs count as existing rows to keep.
            Dim RefIDs As List(Of Integer) = NewDetails.Where(Function(L) L.LocDetailID > 0).Select(Function(L) L.LocDetailID).ToList

            Dim LocsToKeep As System.Text.StringBuilder = New System.Text.StringBuilder
            Dim VendingLocationID As Integer
            ' The -1 seed keeps the IN list valid when nothing is kept. No IDs gives "(-1)", so
            ' every stored row is deleted. IDs 4 and 7 give "(-1,4,7)", so all other rows are
            ' deleted.
            LocsToKeep.Append("(-1")
            For Each VendingLocationID In RefIDs
                LocsToKeep.Append(String.Format(",{0}", VendingLocationID))
            Next
            LocsToKeep.Append(")")

            Dim HadDetailChanges As Boolean = False
            Globals.GlobalSettings.Database.JoinConnection()
            For Each addloc As ucVendingLocationDetails.VendLocStruct In AddedLocations
                If Not HadDetailChanges Then
                    HadDetailChanges = True
                End If
                Dim deet As New VendingLocationDetail
                deet.VendingLocationID = VendingLoc.VendingLocationID
                deet.ProductID = addloc.ProductID
                deet.VendingRow = addloc.VendRow
                deet.VendingColumn = addloc.VendCol
                deet.DBNew(Nothing)
            Next
            For Each editloc As ucVendingLocationDetails.VendLocStruct In EditedLocations
                If Not HadDetailChanges Then
                    HadDetailChanges = True
                End If
                ' The result is used without a check, so each Edit item's LocDetailID must match a
                ' row loaded above.
                Dim deet As VendingLocationDetail = CurrentDetails.FindByType(VendingLocationDetailList.FindEnum.ByVendingLocationDetailID, editloc.LocDetailID)
                deet.VendingRow = editloc.VendRow
                deet.VendingColumn = editloc.VendCol
                deet.DBUpdate(Nothing)
            Next
            ' After filtering, iterating CurrentDetails visits only the rows whose IDs were not
            ' kept, and each one is deleted in the database.
            CurrentDetails.ActivateFilter(String.Format("VendingLocationDetailID NOT IN {0}", LocsToKeep.ToString), "", System.Data.DataViewRowState.CurrentRows)
            For Each remloc As VendingLocationDetail In CurrentDetails
                remloc.Delete()
                remloc.DBUpdate(Nothing)
                If Not HadDetailChanges Then
                    HadDetailChanges = True
                End If
            Next
            If _HasNameChanges Then
                VendingLoc.LocationName = txtLocationName.Text
            End If
            If HadDetailChanges OrElse _HasNameChanges Then
                VendingLoc.DBUpdate(Nothing)
                ' The event is raised inside the transaction, before CommitTransaction.
                RaiseEvent VendLocationChanged(VendingLoc)
            End If
            Globals.GlobalSettings.Database.CommitTransaction()
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            ' The rollback undoes the whole save, then the rethrow passes the error to the caller
            ' and leaves the form open.
            Globals.GlobalSettings.Database.RollbackTransaction()
            Throw
        End Try
    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        ' The user is asked to confirm every time, whether or not anything was changed.
        If MsgBox("Any changes that you may have made will be lost. Do you wish to continue?", vbYesNo, Nothing) = MsgBoxResult.Yes Then
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        End If
    End Sub

    Private Sub frmVendingLocationEdit_Load(sender As Object, e As EventArgs) Handles Me.Load
        lblRemove.Visible = False
        UcVendingLocationDetails1.VendingLoc = Me.VendingLoc
        UcVendingLocationDetails1.LoadCurrentLocations()
        ' If no location was passed in, the form uses whatever the control holds after
        ' LoadCurrentLocations. If there is still none, the form closes.
        If IsNothing(VendingLoc) Then
            VendingLoc = UcVendingLocationDetails1.VendingLoc
        End If
        If IsNothing(VendingLoc) Then
            Me.Close()
        Else
            txtLocationName.Text = VendingLoc.LocationName
            ' The name stays read-only until lnkEditName enables it.
            txtLocationName.Enabled = False
        End If

    End Sub

    Private Sub nmCode_KeyPress(sender As Object, e As KeyPressEventArgs) Handles nmCode.KeyPress
        ' Enter moves on to the value box only when the code is numeric; otherwise focus stays on
        ' the code.
        If e.KeyChar = vbCr And IsNumeric(nmCode.Text) Then
            txtVendNumValue.Focus()
        ElseIf e.KeyChar = vbCr Then
            nmCode.Focus()
        End If
    End Sub

    Private Sub txtRowValue_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtVendNumValue.KeyPress
        ' The value must be exactly two characters. For example, "b3" becomes row "B" and column
        ' "3" after ToUpper.
        If e.KeyChar = vbCr And IsNumeric(nmCode.Text) And Not String.IsNullOrEmpty(txtVendNumValue.Text) AndAlso txtVendNumValue.Text.Length = 2 Then
            txtVendNumValue.Focus()
            'Do our check to add a new control here!
            Dim FirstChar As String = txtVendNumValue.Text.Substring(0, 1)
            Dim SecondChar As String = txtVendNumValue.Text.Substring(1, 1)

            UcVendingLocationDetails1.AddLocation(_CurrLocationRefID, nmCode.Text, FirstChar.ToUpper, SecondChar.ToUpper)
            ' Marking the key handled stops the Enter key from being processed further after the
            ' slot is added.
            e.Handled = True
            ResetEntryUI()
        ElseIf e.KeyChar = vbCr Then
            txtVendNumValue.Focus()
        End If
    End Sub

    Private Sub UcVendingLocationDetails1_LocationSelected(RefID As Integer, ProductCode As String, RowVal As String, ColVal As String) Handles UcVendingLocationDetails1.LocationSelected
        'Fill our entry fields with data ready to edit
        _CurrLocationRefID = RefID
        nmCode.Text = ProductCode
        ' Row and column are rejoined into the two-character form that the Enter handler splits
        ' again.
        txtVendNumValue.Text = String.Format("{0}{1}", RowVal, ColVal)
        lblRemove.Visible = True
        ' The product code is locked while an existing slot is being edited. Only its row and
        ' column can change.
        nmCode.Enabled = False
        'Move focus to our value box for editing
        txtVendNumValue.Focus()
    End Sub

    Private Sub ResetEntryUI()
        _CurrLocationRefID = 0
        nmCode.Value = 0L
        txtVendNumValue.Text = String.Empty
        lblRemove.Visible = False
        nmCode.Enabled = True
        nmCode.Focus()
    End Sub

    Private Sub UcVendingLocationDetails1_InvalidProduct(ProductCode As String) Handles UcVendingLocationDetails1.InvalidProduct
        MsgBoxLog("Invalid Product", ErrorMsgType.PopupError, "", "The product code you entered is invalid or inactive.")
        nmCode.Focus()
    End Sub

    Private Sub UcVendingLocationDetails1_CloseForm() Handles UcVendingLocationDetails1.CloseForm
        Me.Close()
    End Sub

    Private Sub lblRemove_Click(sender As Object, e As EventArgs) Handles lblRemove.Click
        ' Removal works only when an existing slot was selected, never for a new entry.
        If _CurrLocationRefID > 0 Then
            UcVendingLocationDetails1.RemoveLocation(_CurrLocationRefID)
            ResetEntryUI()
        End If
    End Sub

    Private Sub lnkEditName_Click(sender As Object, e As EventArgs) Handles lnkEditName.Click
        txtLocationName.Enabled = True
        _HasNameChanges = True
        txtLocationName.Focus()
    End Sub
End Class
