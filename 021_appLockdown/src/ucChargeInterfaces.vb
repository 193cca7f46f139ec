' Lets the user pick one charge interface from a checked list and shows the options panel for that
' interface. Two buttons fill the export and import folder text boxes from a folder dialog that
' opens at the saved user-option paths.
Imports libLockdown

Public Class ucChargeInterfaces
  Private Sub clbChargeInterfaces_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles clbChargeInterfaces.ItemCheck


    Dim iIndex As Integer
    ' Unchecks every other item, so the list acts as a single choice.
    For iIndex = 0 To clbChargeInterfaces.Items.Count - 1 Step 1
      If iIndex <> e.Index Then
        clbChargeInterfaces.SetItemChecked(iIndex, False)
      End If
    Next

    ' All three panels are hidden first, so at most one is ever visible; unchecking an item leaves
    ' them all hidden.
    pnlSelvinixOptions.Visible = False
    pnlStMarysParish.Visible = False
    pnlNorrofenBondChargeInterace.Visible = False

    ' ItemCheck fires before the check state changes, so the incoming state is read from
    ' e.NewValue.
    If e.NewValue = CheckState.Checked Then
      With CType(clbChargeInterfaces.Items(e.Index), ClbItem)
        ' Values outside these three cases show no panel.
        Select Case CType(.DataValue, TFFileIOBase.ChargeInterfaces)
          Case TFFileIOBase.ChargeInterfaces.Selvinix
            pnlSelvinixOptions.Visible = True
            pnlSelvinixOptions.BringToFront()
          Case TFFileIOBase.ChargeInterfaces.StMarys
            pnlStMarysParish.Visible = True
            pnlStMarysParish.BringToFront()
          Case TFFileIOBase.ChargeInterfaces.Norrofen
            pnlNorrofenBondChargeInterace.Visible = True
            pnlNorrofenBondChargeInterace.BringToFront()
        End Select

      End With

    End If
  End Sub

  Private Sub cmdChargeExportFolder_Click(sender As System.Object, e As System.EventArgs) Handles cmdChargeExportFolder.Click
    Try
      ' An empty path, as from a cancelled dialog, leaves the text box unchanged.
      Dim sPath As String = FolderBrowserDialogPath("Select Export Folder.", GlobalSettings.UserOptions.ChargeExportFolder)

      If sPath <> "" Then
        txtChargeExportFolder.Text = sPath
      End If
    Catch ex As Exception

    End Try
  End Sub

  Private Sub cmdChargeImportFolder_Click(sender As System.Object, e As System.EventArgs) Handles cmdChargeImportFolder.Click
    Try
      Dim sPath As String = FolderBrowserDialogPath("Select Import Folder.", GlobalSettings.UserOptions.ChargeImportFolder)

      If sPath <> "" Then
        txtChargeImportFolder.Text = sPath
      End If

    Catch ex As Exception

    End Try
  End Sub
End Class
