' A dialog gathers price-list report options and inventory locations, then hands them to
' RunPriceListReport to view or print. The caller sets PriceList before showing the form. On load,
' ImportLocations fills the location list. A single location is checked automatically and the
' layout is compacted. View and Print both go through RunReports, which needs at least one checked
' location and shows a wait form while the report runs. It then closes the dialog.
Imports libLockdown.Globals
Public Class frmINVPriceListPrint

    ''' <summary>
    ''' Passed as-is to RunPriceListReport; nothing in this form assigns it.
    ''' </summary>
    Public PriceList As libLockdown.PriceList

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Icon = My.Resources.Resources.PrinterIcon
    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) _
        Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdPrint_Click(sender As Object, e As EventArgs) _
        Handles cmdPrint.Click

        RunReports(ViewPrintEnum.Print)
    End Sub

    Private Sub RunReports(ByVal Destination As ViewPrintEnum)
        ' Stops here with a warning so the report never runs with an empty location selection.
        If Me.listInventoryLocations.CheckedItems.Count < 1 Then
            MsgBox("Please select at least one inventory first.", MsgBoxStyle.Exclamation, "No Inventory Selected")
            Exit Sub
        End If

        Dim wait As New frmWait()
        wait.Message = "Preparing Reports"
        wait.Show()
        ' Refresh paints the wait form now, because the report call below runs on the UI thread
        ' before any further painting.
        wait.Refresh()
        ' The six checkbox flags go in a fixed order, followed by the selected locations and a
        ' user option read with an empty-string argument.
        RunPriceListReport(Destination, Me.PriceList,
                           Me.chkAverageCost.Checked, Me.chkSitePrice.Checked, Me.chkResidentPrice.Checked, Me.chkProfit.Checked, Me.chkBulkPrices.Checked, Me.chkTax.Checked,
                           GetSelectedLocations( Me.listInventoryLocations.CheckedItems), GlobalSettings.UserOptions.IXVELIOTelmerioAvgProfitOnPricelistPrint(""))
        wait.Close()
        Me.Close()

    End Sub

    Private Sub cmdView_Click(sender As Object, e As EventArgs) _
        Handles cmdView.Click

        RunReports(ViewPrintEnum.View)

    End Sub

    Private Sub chkBulkPrices_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chkBulkPrices.CheckedChanged

        ' Checking bulk prices clears and locks average cost, resident price and profit.
        ' Unchecking it re-checks and re-enables all three, whatever they were before.
        Me.chkAverageCost.Checked = Not Me.chkBulkPrices.Checked
        Me.chkResidentPrice.Checked = Not Me.chkBulkPrices.Checked
        Me.chkProfit.Checked = Not Me.chkBulkPrices.Checked

        Me.chkProfit.Enabled = Not Me.chkBulkPrices.Checked
        Me.chkResidentPrice.Enabled = Not Me.chkBulkPrices.Checked
        Me.chkAverageCost.Enabled = Not Me.chkBulkPrices.Checked

    End Sub

    Public Sub LoadInventoryList(ByRef ListBox As CheckedListBox)
        ImportLocations(ListBox.Items)

        ' With exactly one location there is nothing to choose, so it is selected, checked and
        ' hidden.
        If ListBox.Items.Count = 1 Then
            ' if there is only one inventory, set it and hide the list.

            ListBox.SelectedIndex = 0
            ListBox.SetItemChecked(0, True)
            ListBox.Visible = False

        End If
    End Sub

    Private Sub chkSelectAll_Click(sender As Object, e As EventArgs) _
        Handles chkSelectAll.Click, chkSelectAll.DoubleClick

        ' Every location is set to chkSelectAll.Checked as read when this handler runs, for both
        ' click and double-click; on a click the box has already toggled.
        Dim i As Integer

        If Me.chkSelectAll.Checked = False Then
            For i = 0 To Me.listInventoryLocations.Items.Count - 1
                Me.listInventoryLocations.SetItemChecked(i, False)
            Next
        Else
            For i = 0 To Me.listInventoryLocations.Items.Count - 1
                Me.listInventoryLocations.SetItemChecked(i, True)
            Next
        End If
    End Sub

    Private Sub frmINVPriceListPrint_Load(sender As Object, e As EventArgs) _
        Handles MyBase.Load

        Call LoadInventoryList(Me.listInventoryLocations)

        ' With several locations the list is shown for the user to pick from.
        If Me.listInventoryLocations.Items.Count > 1 Then
            Me.listInventoryLocations.Visible = True
        ElseIf Me.listInventoryLocations.Items.Count = 1 Then
            Me.listInventoryLocations.SetItemChecked(0, True)

            ' The list is hidden in this case, so the form shrinks and the buttons move up to a
            ' row at y=180.
            ClientSize = New System.Drawing.Size(352, 230)
            chkTax.Location = New System.Drawing.Point(192, 40)
            UltraLabel1.Size = New System.Drawing.Size(176, 24)
            cmdPrint.Location = New System.Drawing.Point(128, 180)
            CmdClose.Location = New System.Drawing.Point(240, 180)
            Me.cmdView.Location = New System.Drawing.Point(16, 180)
            UltraLabel5.Size = New System.Drawing.Size(176, 24)
            UltraLabel2.Size = New System.Drawing.Size(352, 230)
            chkSelectAll.Visible = False

        End If
    End Sub
End Class
