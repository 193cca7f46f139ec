''' <summary>
''' The commissary, inventory, customer, vendor and order entries of the main window, each opening
''' its screen.
''' </summary>
<Collection("Program")>
Public Class InventoryScreenTests

    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    <Fact>
    Public Sub EachInventoryCustomerVendorAndOrderEntryOpensItsScreen()
        Dim Window As New ScreenEntries
        Try
            Dim Failed As List(Of String) = Window.Failures({
                "E|INVSiteOrders|ucINVCustomerOrders", "M|CustomerOrders|ucINVCustomerOrders",
                "E|INVSitePrices|ucINVPriceLists", "M|Customer Prices|ucINVPriceLists",
                "E|INVSites|ucINVCustomers", "M|Customers|ucINVCustomers",
                "E|InventoryAdjust|ucINVAdjustments", "M|InventoryAdjust|ucINVAdjustments",
                "E|Products|ucINVProducts", "M|Products|ucINVProducts",
                "E|INVPurchase|ucPurchaseOrderEdit", "M|PurchaseOrder|ucPurchaseOrderEdit",
                "E|INVReceive|ucPurchaseOrder", "M|PurchaseOrderReceive|ucPurchaseOrder",
                "E|Credit Orders|ucResidentOrders", "E|Edit Orders|ucResidentOrders",
                "E|Menus|ucMenuPrint",
                "M|Inventories|ucINVInventories", "M|Assign Orders|ucOrderTracking",
                "M|Reorder Points|ucINVReorderPoints",
                "M|EditVendLocations|frmVendingLocationList",
                "M|VendorPriceCompare|frmINVVendorCompareReport", "M|Vendor Purchase Guide|frmINVVendorCompareReport",
                "M|Vendors|ucINVVendorList"})
            Assert.True(Failed.Count = 0, String.Join(vbLf, Failed))
        Finally
            Window.Close()
        End Try
    End Sub

End Class
