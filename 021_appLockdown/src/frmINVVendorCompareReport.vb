' Lets the user pick up to three active vendors and run either a vendor price comparison or, when
' cmbVendor2 is not visible, a product-vendors report for one vendor and a chosen inventory
' location. On load, DisplayVendors fills all three vendor combos from the shared _Vendors list,
' with a blank entry first, and then loads the location combo. The Print and View buttons both
' call RunReports with a destination. RunReports checks the choices, moves blank slots to the end,
' shows a wait form while the report runs, and then closes this form.
Imports libLockdown
Imports clDatabase
Imports Infragistics.Win

Public Class frmINVVendorCompareReport
    ''' <summary>
    ''' Filled by DisplayVendors; its FinancialEntity objects become each combo item's DataValue,
    ''' which RunReports reads back.
    ''' </summary>
    Private _Vendors As New FinancialEntityList 'vendors table

    Public Sub New()
        MyBase.New()
        InitializeComponent()

        Me.Icon = My.Resources.LockIcon
    End Sub

    Private Sub DisplayVendors()
        Dim lngIndex As Long
        Dim objVendor As FinancialEntity

        'clear out fields
        cmbVendor1.Items.Clear()
        cmbVendor2.Items.Clear()
        cmbVendor3.Items.Clear()

        'add blank to top of each list
        cmbVendor1.Items.Add(Nothing, "")
        cmbVendor2.Items.Add(Nothing, "")
        cmbVendor3.Items.Add(Nothing, "")

        'set index variable
        lngIndex = lngIndex + 1

        'get vendors from database
        _Vendors.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Vendor)

        'only include active vendors
        _Vendors.ActivateFilter("IsActive=1", "Name ASC", DataViewRowState.CurrentRows)

        'loop through vendors
        With _Vendors
            For Each objVendor In _Vendors

                'add vendor to list
                cmbVendor1.Items.Add(objVendor, objVendor.DisplayName)
                cmbVendor2.Items.Add(objVendor, objVendor.DisplayName)
                cmbVendor3.Items.Add(objVendor, objVendor.DisplayName)

                'increment list position index
                lngIndex = lngIndex + 1
            Next
        End With

        ' Index 0 selects the first location; with fewer than two entries there is no real choice,
        ' so the combo and label are hidden, but RunReports still reads the selected item.
        LoadInventoryLocationCombo(cmbInventoryLocations)
        cmbInventoryLocations.SelectedIndex = 0

        If cmbInventoryLocations.Items.Count < 2 Then
            cmbInventoryLocations.Visible = False
            lblInventoryLocation.Visible = False
        End If

    End Sub

    Private Sub frmINVVendorCompareReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'show vendors
        DisplayVendors()
    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        'close window
        Me.Close()
    End Sub

    Private Sub cmdPrint_Click(sender As Object, e As EventArgs) Handles cmdPrint.Click
        'print the requested reports
        RunReports(modPrinting.ViewPrintEnum.Print)
    End Sub

    Private Sub RunReports(Destination As modPrinting.ViewPrintEnum)
        'print the requested reports
        Dim objVendor1 As FinancialEntity
        Dim objVendor2 As FinancialEntity
        Dim objVendor3 As FinancialEntity
        Dim objwait As frmWait

        'check to be sure that at least one vendor is selected
        If cmbVendor1.SelectedIndex < 1 And cmbVendor2.SelectedIndex < 1 And cmbVendor3.SelectedIndex < 1 Then
            MsgBox("Select at least one vendor first.", vbExclamation)
            Exit Sub
        End If

        'get the selected vendors
        If cmbVendor1.SelectedIndex < 1 Then
            objVendor1 = Nothing
        Else
            objVendor1 = cmbVendor1.SelectedItem.DataValue
        End If
        If cmbVendor2.SelectedIndex < 1 Then
            objVendor2 = Nothing
        Else
            objVendor2 = cmbVendor2.SelectedItem.DataValue
        End If
        If cmbVendor3.SelectedIndex < 1 Then
            objVendor3 = Nothing
        Else
            objVendor3 = cmbVendor3.SelectedItem.DataValue
        End If


        'get order right even if first vendor in list is blank
        If objVendor1 Is Nothing And Not (objVendor2 Is Nothing) Then
            objVendor1 = objVendor2
            objVendor2 = Nothing
        End If
        If objVendor1 Is Nothing And Not (objVendor3 Is Nothing) Then
            objVendor1 = objVendor3
            objVendor3 = Nothing
        End If
        If objVendor2 Is Nothing And Not (objVendor3 Is Nothing) Then
            objVendor2 = objVendor3
            objVendor3 = Nothing
        End If

        ' Refresh paints the message before the long report call; the Finally block closes it even
        ' if the report throws.
        objwait = New frmWait
        objwait.Message = "Preparing Reports"
        objwait.Show()
        objwait.Refresh()


        'run report
        Try
            ' The comparison receives all three vendors, where trailing ones may be Nothing. The
            ' other branch passes only the first vendor plus the selected location's DataValue,
            ' for active non-kit products sorted by code.
            If cmbVendor2.Visible = True Then
                modReports.RunVendorPriceComparison(Destination, objVendor1, objVendor2, objVendor3)
            Else

                modReports.RunProductVendorsReport(Destination,
                                                   modReports.InventoryListType.AllActiveNonKitProducts,
                                                   modReports.InventorySortOrder.ByCode,
                                                   objVendor1,
                                                   cmbInventoryLocations.SelectedItem.DataValue)
            End If
        Finally
            objwait.Close()
        End Try

        'close window
        Me.Close()
    End Sub

    Private Sub cmdView_Click(sender As Object, e As EventArgs) Handles cmdView.Click
        'view reports on screen
        RunReports(modPrinting.ViewPrintEnum.View)
    End Sub

End Class
