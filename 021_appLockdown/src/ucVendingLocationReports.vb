Imports libLockdown
Imports libLockdown.Globals

Public Class ucVendingLocationReports

    ''' <summary>
    ''' Load the vending locations
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadVendingLocations()
        Me.cmbVendingLocation.Items.Clear()
        ' The placeholder must stay at index 0, because RunReports treats any index below 1 as no
        ' selection.
        Me.cmbVendingLocation.Items.Add(0, "Select a location")
        Me.cmbVendingLocation.SelectedIndex = 0
        Dim oList = New VendingLocationList()

        If GlobalSettings.UserOptions.IsWarehouse("") Then

            'Get a list of the vending locations assigned to the selected warehouse 
            oList.DBFind(True, VendingLocationList.DBFindEnum.ShowWarehouseLocations, Nothing)
        Else

            'Get a list of the vending locations assigned to the driver 
            oList.DBFind(True, VendingLocationList.DBFindEnum.ShowDriverLocations, Nothing)
        End If

        For Each oItem In oList
            ' The item's DataValue holds the location ID that RunReports passes on.
            Me.cmbVendingLocation.Items.Add(oItem.VendingLocationID, oItem.LocationName)
        Next oItem
    End Sub

    ''' <summary>
    ''' load the screen
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ucVendingLocationReports_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.LoadVendingLocations()
    End Sub

    ''' <summary>
    ''' view the reports
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdView_Click(sender As Object, e As EventArgs) Handles cmdView.Click
        'View the results on screen
        Me.RunReports(ViewPrintEnum.View)
    End Sub

    ''' <summary>
    ''' print the reports
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdPrint_Click(sender As Object, e As EventArgs) Handles cmdPrint.Click
        'Print the results
        Me.RunReports(ViewPrintEnum.Print)
    End Sub

    ''' <summary>
    ''' exit
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        ' This only works when the parent form is Form1; any other parent makes the cast throw.
        CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    ''' <summary>
    ''' Run the selected reports
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub RunReports(Destination As ViewPrintEnum)
        ' Index 0 is the placeholder, and -1 means typed text matches no item because the combo
        ' allows typing. Both are rejected here.
        If Me.cmbVendingLocation.SelectedIndex < 1 Then
            MsgBox("You need to select a vending location.")
            Exit Sub
        End If

        ' If the box is unchecked, nothing runs and no message is shown.
        If Me.chkProductLocation.Checked Then
            RunVendingLocationsReport(Destination, CInt(Me.cmbVendingLocation.SelectedItem.DataValue))
        End If

    End Sub
End Class
