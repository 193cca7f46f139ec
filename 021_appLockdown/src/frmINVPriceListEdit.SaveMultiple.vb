' Applies the pending product price changes to price lists the user picks, then closes the form.
' After an optional warning, a picker dialog chooses the target lists. ProductPrices is then
' filtered to the changed product IDs while PricelistChange.UpdatePricelists applies
' PricelistChanges to each selected list. Any failure messages it returns appear in a warning
' dialog.
Imports System.ComponentModel
Imports System.Text
Imports libLockdown

Partial Public Class frmINVPriceListEdit
    Inherits Form

    Private _WarnOnSave As Boolean

    Public Property PriceList As PriceList

    ''' <summary>
    ''' Keyed by product ID, since its keys build the ProductID filter; each value lists that
    ''' product's changed properties.
    ''' </summary>
    Private PricelistChanges As Dictionary(Of Long, List(Of PricelistChange.Properties))

    Private Sub cmdSaveMultiple_Click(sender As Object, e As EventArgs) Handles cmdSaveMultiple.Click
        ' Answering No returns before anything is saved, and the form stays open.
        If Me._WarnOnSave AndAlso MessageBox.Show("Historical reports may be inaccurate if tax rates, commission rate, or pricelist were changed during the reporting period. " &
                "Are you sure you want to save the changes?", "Lockdown", MessageBoxButtons.YesNo) = DialogResult.No Then
            Exit Sub
        End If

        Dim success As Boolean = True

        Cursor.Current = Cursors.WaitCursor

        Try
            Dim PriceListSelect As New frmSelectPricelists(PriceList.PriceListID)

            If PriceListSelect.ShowDialog() = DialogResult.OK Then
                Dim SelectedPricelists As New PriceListList()
                SelectedPricelists.DBFind(PriceListList.DBFindEnum.ByIDList, PriceListSelect.SelectedPricelistIDsAsQueryString)

                ' If no lists were selected or nothing changed, no update runs, but success stays
                ' True and the form still closes.
                If SelectedPricelists.Count > 0 And PricelistChanges.Count > 0 Then
                    ' update the pricelists
                    ' Then export them

                    Dim waitScreen As New frmWait With {.Message = "Updating Pricelists"}

                    waitScreen.Show()
                    waitScreen.Refresh()

                    Dim Failures As List(Of String)

                    Try
                        ' With keys 12 and 40, the filter is "ProductID IN (12,40)".
                        ProductPrices.ActivateFilter(String.Format("ProductID IN ({0})", String.Join(",", PricelistChanges.Keys)), "", DataViewRowState.CurrentRows)
                        Dim changeUpdater As New PricelistChange()
                        Failures = changeUpdater.UpdatePricelists(ProductPrices, SelectedPricelists, Me.PricelistChanges)
                        ProductPrices.DeactivateFilter()
                    Finally
                        ' Closing in Finally removes the wait screen even when the update throws,
                        ' before the outer Catch logs the error.
                        waitScreen.Close()
                    End Try

                    If Failures IsNot Nothing AndAlso Failures.Count > 0 Then
                        Dim msg As New StringBuilder()
                        For Each s As String In Failures
                            msg.Append(s)
                            msg.Append(vbNewLine)
                        Next

                        Dim UpdateExportFailuresDialog As New frmErrorBox()
                        UpdateExportFailuresDialog.MsgType = frmErrorBox.ErrorMsgType.WarningMsg

                        UpdateExportFailuresDialog.ReasonMsg = "The following pricelist(s) failed to update or export."
                        UpdateExportFailuresDialog.ErrorTitle = "Pricelist Failure"
                        UpdateExportFailuresDialog.UserActionMsg = msg.ToString()
                        UpdateExportFailuresDialog.AlwaysShowScrollBar = True

                        UpdateExportFailuresDialog.ShowDialog()
                    End If
                End If
            Else
                ' Cancelling the picker keeps the form open so the edits are not lost.
                success = False
            End If

        Catch ex As Exception
            success = False
            EventLogEntry(Me.GetType(), "Failed to save pricelists", EventLogType.Error, ex)
        End Try

        Cursor.Current = Cursors.Default

        ' The form closes after the failure dialog too, since reported failures do not clear
        ' success.
        If success Then
            Me.Close()
        End If

    End Sub

End Class
