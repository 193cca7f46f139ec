' Maintenance actions on the user-options form: bulk edits of resident records, deletions from the
' phone log, UPC and vendor-product tables, a Windows logon test, file and folder pickers that
' fill option text boxes, and launchers for edit dialogs and import/export helpers. Most record
' handlers follow one path: a list class loads rows with DBFind, each item is changed in memory,
' and DBUpdate saves it. Table wipes instead send SQL straight through GlobalSettings.Database.
' Destructive actions ask for confirmation first, and the phone log and UPC wipes ask twice. The
' bulk UPC transfer runs inside a database transaction so that all of its changes are kept or
' rolled back together.
Imports libLockdown
Imports libLockdown.Globals
Imports appLockdown.modGeneral

Partial Public Class frmUserOptions
    Inherits System.Windows.Forms.Form

    ' Check Settings

#Region "Other Actions - Account"


    Private Sub cmdQBDataFile_Click(sender As Object, e As EventArgs)
        ' The picker opens at the station's site folder, and an empty result is treated as no
        ' selection.
        Dim strAnswer As String = FolderBrowserDialogPath("Select QuickBooks Data Folder", GlobalSettings.StationConfig.SiteFolder)

        If strAnswer <> "" Then

        End If
    End Sub

#End Region

#Region "Other Actions - System"

    Private Sub cmdIDtoNumeric_Click(sender As Object, e As EventArgs)
        Dim SL As FinancialEntityList
        Dim S As FinancialEntity
        ' Only Yes goes ahead; No and Cancel both leave the IDs untouched.
        If MessageBox.Show("This will strip leading zeros off of all ID's.  Are you sure?", "Confirm", MessageBoxButtons.YesNoCancel) = Windows.Forms.DialogResult.Yes Then

            SL = New FinancialEntityList
            ' Only active resident records are loaded, so inactive residents keep their padded
            ' IDs.
            SL.DBFind(True, FinancialEntityList.DBFindEnum.AllActive, FinancialEntity.EntityGroupEnum.Resident, True)
            For Each S In SL
                ' Parsing to Integer and back drops the zeros, for example "00042" becomes 42 and
                ' then "42". An ID that is not numeric or is outside Integer range makes CInt
                ' throw, which stops the loop; records saved before it keep their new IDs.
                S.ResidentIDString = CInt(S.ResidentIDString).ToString
                ' Each record is saved on its own as it is changed, with no transaction around the
                ' loop.
                S.DBUpdate(Nothing)
            Next S

            MessageBox.Show("Complete", "Lockdown")
        End If
    End Sub

    ''' <summary>
    ''' Close out all resident records below nnn ID
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdMassClose_Click(sender As Object, e As EventArgs) Handles cmdMassClose.Click
        Dim SL As New FinancialEntityList
        Dim S As FinancialEntity
        Dim lMin As Long
        Dim sIn As String

        ' Cancel or an empty answer returns an empty string, which fails IsNumeric and shows the
        ' invalid-ID message.
        sIn = InputBox("Enter the minimum open ID.  (All IDs below this number will be closed.)")
        If IsNumeric(sIn) Then

            SL.DBFind(True, FinancialEntityList.DBFindEnum.AllActive, FinancialEntity.EntityGroupEnum.Resident, True)
            For Each S In SL
                ' Residents whose ID is not numeric are skipped instead of making CLng throw.
                If IsNumeric(S.ResidentIDString) Then

                    ' The comparison is strict and numeric. With input "100", ID "0099" parses to
                    ' 99 and is closed, while "100" and "101" stay open.
                    If CLng(S.ResidentIDString) < CLng(sIn) Then

                        ' Close her!
                        S.IsActive = False
                        ' Closing only clears IsActive and saves the record; nothing is deleted.
                        S.DBUpdate(Nothing)

                    End If

                End If
            Next S

            MsgBox("Complete")
        Else
            MsgBox("That is not a valid ID")
        End If

    End Sub

    Private Sub lblPhoneLogErase_Click(sender As Object, e As EventArgs) Handles lblPhoneLogErase.Click
        Dim Result As MsgBoxResult
        ' Both prompts must be answered Yes before anything is deleted.
        Result = MsgBox("This will erase the phone ordering call log.  Is this what you want to do?", vbYesNoCancel, "Confirm Action")
        If Result = vbYes Then
            Result = MsgBox("This will delete ALL phone log entries.  The phone usage reports will be not be available for past phone calls.  Are you sure?", vbYesNoCancel)
            If Result = vbYes Then
                ' Every row of IVRCALLS is removed with a single SQL statement.
                GlobalSettings.Database.SQLNonQuery("DELETE FROM IVRCALLS")
                MsgBox("Action Complete")
            End If
        End If
    End Sub

    Private Sub lblCleanUpVendorProducts_Click(sender As Object, e As EventArgs)
        If MessageBox.Show("This will delete any vendor product references to non-existing products.  Are you sure?", "Confirm Clean Up", MessageBoxButtons.YesNoCancel) = Windows.Forms.DialogResult.Yes Then
            Dim productList As New ProductList
            Dim vendorProductList As New VendorProductList
            Dim vendorProductEnum As VendorProductList.VendorProductEnumerator
            Dim vendorProduct As VendorProduct

            ' All products are loaded up front so that each vendor product can be checked in
            ' memory.
            productList.DBFind(True, ProductList.DBFindEnum.All, 0)
            vendorProductList.DBFind(VendorProductList.DBFindEnum.All, 0)

            vendorProductEnum = vendorProductList.GetLockedEnumerator

            While vendorProductEnum.MoveNext
                vendorProduct = vendorProductEnum.Current
                ' A vendor product whose ProductID is not in the loaded product list counts as
                ' orphaned.
                If productList.Find(ProductList.FindEnum.ByProductID, vendorProduct.ProductID) Is Nothing Then
                    vendorProduct.Delete()
                    ' DBUpdate follows Delete so that each removal is written as soon as it is
                    ' found.
                    vendorProduct.DBUpdate(Nothing)
                End If
            End While

            MessageBox.Show("Clean up complete.", "Lockdown")
        End If
    End Sub

    Private Sub lblWindowsLogonTest_Click(sender As Object, e As EventArgs) Handles lblWindowsLogonTest.Click
        ' The explanation is shown before the attempt because the result can only be judged by
        ' whether a notepad window appears.
        MsgBox("This will try to activate a notepad window under the specified user credentials.  " _
               & "If you see a notepad window, the test has been successful.  If not, the logon was unsuccessful." & vbCrLf & vbCrLf _
               & "You can use task manager to verify the user running the notepad process.", MsgBoxStyle.Information)
        Try
            ' A blank or whitespace-only user name skips the attempt, but the closing message is
            ' still shown.
            If (Me.txtWindowsUser.Text.Trim.Length > 0) Then
                Dim runProcess As New RunProcessAsUser
                ' The user name and password come straight from the form's text boxes, so the test
                ' uses what is typed now, saved or not.
                runProcess.start2("c:\windows\notepad.exe", txtWindowsUser.Text, txtWindowsPassword.Text, "")
            Else
                MsgBox("No logon user was specified.", MsgBoxStyle.Exclamation)
            End If
        Catch ex As System.Exception
            ' Any exception from starting the process is reported here instead of ending the
            ' handler.
            MsgBox("Logon failure." & vbNewLine & ex.Message, MsgBoxStyle.Exclamation)
        End Try
        ' This message appears on every path, including after a failure or when no user was given.
        MsgBox("Test Complete." & vbNewLine & "If you did not see a notepad window, the logon failed.", MsgBoxStyle.Information)
    End Sub

    Private Sub lblDeleteAllUPCs_Click(sender As Object, e As EventArgs)
        Dim Result As MsgBoxResult
        ' Two Yes answers are needed, because the delete removes every ProductUPCs row for all
        ' products.
        Result = MsgBox("This will delete ALL UPC information for all products.  It is unrecoverable.  Are you really sure?", vbYesNoCancel)
        If Result = vbYes Then
            Result = MsgBox("Click YES to permanently delete all UPC information.", vbYesNoCancel)
            If Result = vbYes Then
                GlobalSettings.Database.SQLNonQuery("DELETE FROM ProductUPCs")
                MsgBox("Complete")
            End If
        End If
    End Sub

    Private Sub lblEditBankAccounts_Click(sender As Object, e As EventArgs) Handles lblEditBankAccounts.Click

        Dim BAEdit As New frmBankAccountEdit
        BAEdit.ShowDialog()

    End Sub

    Private Sub lnkEditLocations_Click(sender As Object, e As EventArgs) Handles lnkEditLocations.Click
        Dim LEdit As New frmLocationEdit
        LEdit.ShowDialog()
    End Sub

    Private Sub chkAlternateAddressEntry_CheckedValueChanged(sender As Object, e As EventArgs) Handles chkAlternateAddressEntry.CheckedValueChanged

    End Sub

    ''' <summary>
    ''' Cancelling the picker leaves the current export folder text unchanged.
    ''' </summary>
    Private Sub UltraButton1_Click(sender As Object, e As EventArgs) Handles cmdDebtExportPath.Click
        Dim strAnswer As String = FolderBrowserDialogPath("Select Export Folder", GlobalSettings.StationConfig.SiteFolder)
        If strAnswer <> "" Then
            txtDebtExportFolder.Text = strAnswer
        End If
    End Sub

    Private Sub lblTransferBulkUPCs_Click(sender As Object, e As EventArgs)
        Const Msg As String = "This will transfer UPCs from Bulk Items to the base items.  You should only use this if instructed by Customer Support.  Are you sure?"
        ' Button2 (No) is the default, so pressing Enter declines the transfer.
        If MessageBox.Show(Msg, "Confirm Transfer", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then

            Dim ProductUPCList As New ProductUPCList
            Dim ProductUPC As ProductUPC
            Dim BulkProducts As New ProductList
            Dim BulkProduct As Product
            Dim ActualProducts As New ProductList
            Dim ActualProduct As Product
            Dim KitList As New KitProductsList
            Dim UPCArray As New ArrayList
            Dim UPC As String

            Try
                ' Every bulk product's changes share this transaction, so an error on any product
                ' undoes the whole transfer.
                GlobalSettings.Database.JoinTransaction()
                BulkProducts.DBFind(True, ProductList.DBFindEnum.eProductIsBulk, 0) ' Get bulk products

                For Each BulkProduct In BulkProducts
                    ' Get each bulk item's UPCs
                    ProductUPCList.DBFind(ProductUPCList.DBFindEnum.ByProductID, BulkProduct.ProductID)

                    ' If the item has UPCs:
                    If (ProductUPCList.Count > 0) Then

                        ' Find the main product recorded on the Kitted Products table
                        KitList.DBFind(KitProductsList.DBFindEnum.ByKitID, BulkProduct.ProductID)

                        ' Error if not found
                        If KitList.Count <> 1 Then
                            ' A bulk item must have exactly one kit part as its base item. Zero or
                            ' several parts abort the transfer.
                            Throw New Exception("Product " & BulkProduct.OrderCode & " " & BulkProduct.ShortDescription & " has " & KitList.Count & " subitems.")
                        End If

                        ' Load that product
                        ActualProducts.DBFind(True, ProductList.DBFindEnum.ByProductID, KitList(0).PartProductID)

                        ' Error if not found
                        If ActualProducts.Count <> 1 Then
                            ' A part ID that does not match exactly one product also aborts and
                            ' rolls back.
                            Throw New Exception("Could not find base product for Product " & BulkProduct.OrderCode & " " & BulkProduct.ShortDescription)
                        Else
                            ActualProduct = ActualProducts(0)
                        End If

                        '  Get each UPC of the Bulk product
                        For Each ProductUPC In ProductUPCList
                            ' Add the UPC string to an array
                            UPCArray.Add(ProductUPC.UPC)
                        Next ProductUPC

                        ' Delete the current UPC records
                        ProductUPCList.DBDeleteUPCList(BulkProduct.ProductID)
                        ' The list is emptied after the bulk item's rows are deleted, so it holds
                        ' only the new records when it is saved.
                        ProductUPCList.Clear()

                        ' Create the new UPC records for the main product
                        For Each UPC In UPCArray
                            ' Each UPC string is recreated under the base product. For example, a
                            ' bulk item with UPCs A and B whose kit part is product 17 ends with A
                            ' and B on product 17 and none on the bulk item.
                            ProductUPC = ProductUPCList.NewProductUPC
                            ProductUPC.UPC = UPC
                            ProductUPC.ProductID = ActualProduct.ProductID
                        Next UPC

                        ' Save each updated UPCs and clear the array
                        ProductUPCList.DBUpdate()
                        ' Clearing the array stops one bulk item's UPCs from being copied to the
                        ' next item's base product.
                        UPCArray.Clear()
                    End If
                Next BulkProduct

                GlobalSettings.Database.CommitTransaction()

            Catch ex As Exception
                ' After a rollback only the error text is shown; a successful run shows no
                ' message.
                GlobalSettings.Database.RollbackTransaction()
                MessageBox.Show(ex.Message)
            End Try

        End If


    End Sub
#End Region

#Region "Point Of Sale"
    ''' <summary>
    ''' Fills the PO contact dropdown with a blank first entry (key 0), followed by the contacts in
    ''' sorted order, and selects the saved contact.
    ''' </summary>
    Private Sub POContactDropdown_Load()
        Dim contactList As New ContactList
        Dim contact As Contact
        ' The index starts at 1 because position 0 holds the blank entry.
        Dim index As Integer = 1

        contactList.DBFind(ContactList.DBFindEnum.ByEntityID, 0)
        ' Contacts are ordered by last name, then first name, then ContactID, so the index counter
        ' matches each entry's position in the combo.
        contactList.ActivateFilter("", "LastName ASC, FirstName ASC, ContactID ASC", DataViewRowState.CurrentRows)
        contactList.FilterUpdateEnable()

        Me.cmbPOContact.Items.Add(0, " ")
        Me.cmbPOContact.SelectedIndex = 0

        For Each contact In contactList
            Me.cmbPOContact.Items.Add(contact.ContactID, contact.DisplayName)
            If contact.ContactID = GlobalSettings.UserOptions.POContactID Then
                ' If the saved contact is third in sorted order, it sits at index 3. If no contact
                ' matches, the blank entry stays selected.
                Me.cmbPOContact.SelectedIndex = index
            End If
            index += 1
        Next contact

        _tempLoadObject = GlobalSettings.UserOptions.POContactID(cmbPOContact.Name)
    End Sub

#End Region

#Region "System Options"

    Private Sub cmdCheckSignatureBrowse_Click(sender As Object, e As EventArgs) Handles cmdCheckSignatureBrowse.Click
        Const strFilter As String = "Image Files (*.bmp, *.png, *.jpg)|*.bmp;*.png;*.jpg"
        ' The dialog lists only .bmp, .png and .jpg files; an empty result leaves the current path
        ' unchanged.
        Dim sPath As String = OpenFileDialogPath("Select the Signature Image File", "", True, "", strFilter, "*.bmp;*.png;*.jpg")
        If sPath <> "" Then
            txtCheckSignaturePath.Text = sPath
        End If
    End Sub

    Private Sub cmdCheckLogoBrowse_Click(sender As Object, e As EventArgs) Handles cmdCheckLogoImagePath.Click
        Const strFilter As String = "Image Files (*.bmp, *.png, *.jpg)|*.bmp;*.png;*.jpg"
        ' This picker uses the same filter and the same empty-result rule as the signature browse,
        ' but fills the logo path instead.
        Dim sPath As String = OpenFileDialogPath("Select the Logo Image File", "", True, "", strFilter, "*.bmp;*.png;*.jpg")
        If sPath <> "" Then
            txtCheckLogoImagePath.Text = sPath
        End If
    End Sub

#End Region

#Region "Import/Export"
    ''' <summary>
    ''' Import financial entities from back up
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub lblFinancialImport_click(sender As Object, e As EventArgs)
        Dim DOIO As New clFinancialBackupIO
        ' All reading and writing of the backup is left to clFinancialBackupIO.
        DOIO.ImportEntities()
    End Sub

    ''' <summary>
    ''' Export financial entities to back up
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub lblFinancialExport_click(sender As Object, e As EventArgs)
        Dim DOIO As New clFinancialBackupIO
        DOIO.ExportEntities()
    End Sub
    Private Sub lblAvgCostExport_Click(sender As Object, e As EventArgs)
        Dim AVIO As New clAvgCostExport
        ' The export is left entirely to clAvgCostExport.
        AVIO.ExportAvgCost()
    End Sub

    Private Sub lblAvgCostImport_Click(sender As Object, e As EventArgs)
        Dim AVIO As New clAvgCostExport

        ' The dialog starts in the site folder and suggests AverageCostBackup.txt there. The
        ' chosen path must be set on FileName before Import is called.
        AVIO.FileName = ClientImportDialog(GlobalSettings.StationConfig.SiteFolder, GlobalSettings.StationConfig.SiteFolder & "\AverageCostBackup.txt")
        AVIO.Import()
    End Sub
#End Region

End Class
