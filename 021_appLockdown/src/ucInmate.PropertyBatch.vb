Imports libLockdown

''' <summary>
''' The property batches of the Property tab: the items received, released, returned or retired by
''' one action share a batch GUID, and the resident signs once for a batch on the signature pad
''' (the signature is kept under the batch GUID).
''' </summary>
Partial Public Class ucInmate
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' The batch that the next items of this kind join for the resident: a new batch GUID, taken
    ''' before the items are recorded so the signature and receipt can name it.
    ''' </summary>
    Private Function GetOpenBatchGUID(ByVal EntityID As Long, ByVal BatchType As ResidentProperty.PropertyBatchTypes, Optional ByVal RequiresSignature As Boolean = False) As Guid
        Return Guid.NewGuid
    End Function

    ''' <summary>The batch GUID under which the item was recorded for this kind of batch.</summary>
    Private Shared Function PropertyBatchGUID(ByVal Item As ResidentProperty, ByVal BatchType As ResidentProperty.PropertyBatchTypes) As String
        Select Case BatchType
            Case ResidentProperty.PropertyBatchTypes.ptReleaseProperty : Return Item.GUIDReleaseBatch
            Case ResidentProperty.PropertyBatchTypes.ptReturnProperty : Return Item.GUIDReturnBatch
            Case ResidentProperty.PropertyBatchTypes.ptRetireProperty : Return Item.GUIDRetireBatch
            Case Else : Return Item.GUIDReceiveBatch
        End Select
    End Function

    ''' <summary>
    ''' The resident signs for the batch the item belongs to (of the given kind). An item recorded
    ''' without a batch is told to the user instead.
    ''' </summary>
    Private Sub SignProperty(ByVal sender As Object, ByVal e As EventArgs, ByVal Item As ResidentProperty, ByVal BatchType As ResidentProperty.PropertyBatchTypes, Optional ByVal Prompt As String = "")
        Dim Batch As String = PropertyBatchGUID(Item, BatchType)
        Dim BatchGUID As Guid
        If String.IsNullOrEmpty(Batch) OrElse Not Guid.TryParse(Batch, BatchGUID) Then
            MsgBox("This property was not recorded in a batch that can be signed for.", MsgBoxStyle.Information)
            Exit Sub
        End If
        CapturePropertySignature(BatchGUID, If(String.IsNullOrEmpty(Prompt), "Sign for property.", Prompt))
    End Sub

    ''' <summary>The resident signs for the batch of the selected property item.</summary>
    Private Sub ProcessSignProperty(ByVal Item As ResidentProperty, ByVal BatchType As ResidentProperty.PropertyBatchTypes)
        If Item Is Nothing Then
            If gridProperty.Selected.Rows.Count = 0 Then
                MessageBox.Show("Please select the property to sign for.", "Sign Property", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Item = _ResidentPropertyList.Find(gridProperty.Selected.Rows(0).Cells("ResidentPropertyID").Value)
        End If
        If Item IsNot Nothing Then SignProperty(Nothing, Nothing, Item, BatchType)
    End Sub

    ''' <summary>Takes the selected items back from the resident into the facility's stock.</summary>
    Private Sub UnassignProperty()
        If gridProperty.Selected.Rows.Count = 0 Then
            MessageBox.Show("Please select the property to unassign.", "Unassign Property", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If MsgBox("Are you sure you want to unassign this property from the resident?", MsgBoxStyle.YesNoCancel) <> MsgBoxResult.Yes Then Exit Sub
        Try
            GlobalSettings.Database.JoinTransaction()
            For Each Row As Infragistics.Win.UltraWinGrid.UltraGridRow In gridProperty.Selected.Rows
                Dim Prop As ResidentProperty = _ResidentPropertyList.Find(Row.Cells("ResidentPropertyID").Value)
                If Prop IsNot Nothing Then Prop.Unassign()
            Next
            GlobalSettings.Database.CommitTransaction()
        Catch
            GlobalSettings.Database.RollbackTransaction()
            Throw
        End Try
        LoadProperty()
    End Sub
End Class
