' Lets the user pick an active price list and a CSV file, then imports the file into that list
' through a TFPriceListIO importer. On load, all price lists are fetched and the active ones are
' added to the combo, each carrying its PriceList object as the item's DataValue. The import
' button reads that object back out. The import runs only when both a list and a file path are
' given. Success closes the form, while any exception is reported and leaves the form open for
' another try.
Imports Infragistics.Win
Imports libLockdown

Public Class frmImportPricelist

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Me.Icon = My.Resources.ImportIcon
    End Sub

    Private Sub cmdImport_Click(sender As Object, e As EventArgs) Handles cmdImport.Click
        ' The price list is checked before the file path, so only the first missing input is
        ' reported.
        If cmbPriceLists.SelectedItem Is Nothing Then
            MessageBox.Show("You must specify a price list to import into.", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        ElseIf txtPriceListFile.Text.Length < 1 Then
            MessageBox.Show("You must specify a file to import.", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            Try
                Dim myImporter As New TFPriceListIO()
                ' The cast relies on the load handler storing PriceList objects as DataValue.
                myImporter.PriceList = DirectCast(cmbPriceLists.SelectedItem.DataValue, PriceList)
                myImporter.FileName = txtPriceListFile.Text

                myImporter.Import()

                MessageBox.Show("Price List Imported Successfully.", "Import Success", MessageBoxButtons.OK)
                Me.Close()
            Catch ex As Exception
                ' The exception's own message follows the generic hint after a blank line.
                MessageBox.Show("There was an error in the import process.  Make sure the file is in the correct format and the path is correct." & Environment.NewLine & Environment.NewLine & ex.Message, "Import Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End If
    End Sub

    Private Sub frmImportPricelist_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim Pricelists As New PriceListList
        Pricelists.DBFind(PriceListList.DBFindEnum.All, 0)
        ' Sorts by Name ascending with an empty filter over current rows.
        Pricelists.ActivateFilter("", "Name ASC", DataViewRowState.CurrentRows)

        Dim intIndex As Long
        Dim newEntry As ValueListItem

        cmbPriceLists.Items.Clear()

        For Each objPriceList As PriceList In Pricelists
            ' Inactive price lists are left out, so they cannot be chosen as import targets.
            If objPriceList.IsActive = True Then
                newEntry = New ValueListItem
                newEntry.DisplayText = objPriceList.Name
                newEntry.DataValue = objPriceList
                cmbPriceLists.Items.Add(newEntry)
                intIndex += 1
            End If
        Next
    End Sub

    Private Sub cmdPriceListSelect_Click(sender As Object, e As EventArgs) Handles cmdPriceListSelect.Click
        ' The import button only checks that this text is non-empty.
        txtPriceListFile.Text = OpenFileDialogPath("Select a Price List Import File", "", False, "", "Comma Separated Values(*.csv)|*.csv", "*.csv")
    End Sub

    Private Sub CmdCancel_Click(sender As Object, e As EventArgs) Handles CmdCancel.Click
        Me.Close()
    End Sub
End Class
