' Fetches pending commissary totals from the Telmate pod service, turns each completed one into
' unposted preorders for the matching inmate, and confirms the processed totals back. GetOrders
' wraps the whole run in the shared database transaction. For each completed total it calls
' CreateLockdownOrder, which fetches the order details, applies each item's quantity to an
' existing unposted preorder or a new one, and writes a fixed-width summary file to the copy
' folder. The service comes from ServiceWrappers or through the second constructor, and
' unit-testing mode stops before any file is written.
Imports libLockdown.TelmateCommissaryPodService

Public Class TelmatePodOrderIntegration
    Inherits TFFileFromString
    ''' <summary>
    ''' Commissary service used by both methods; a substitute can be supplied through the second
    ''' constructor.
    ''' </summary>
    Private _TelmateOrderService As ITelmateCommissaryPodService

    Public Sub New()
        _TelmateOrderService = ServiceWrappers.GetTelmateCommissaryPodService()
    End Sub

    Public Sub New(ByVal WS As ITelmateCommissaryPodService)
        _TelmateOrderService = WS
    End Sub

    Public Sub GetOrders()
        Try
            Globals.GlobalSettings.Database.JoinTransaction()

            'Create Lockdown Order
            Dim Orders() As CommissaryTotal
            Dim TelmateOrders As New ArrayList

            Orders = _TelmateOrderService.GetPendingCommissaryTotals()
            For Each CurrentOrder In Orders
                ' Only totals whose status starts with COMPLETE, in any case, are ordered and
                ' confirmed; the others are skipped and stay pending with the service.
                If CurrentOrder.status.ToUpper.StartsWith("COMPLETE") Then
                    ' A failure while creating the order escapes to the outer handler, which rolls
                    ' back every order created so far and confirms none.
                    CreateLockdownOrder(CurrentOrder.telmate_order_id)
                    ' Month, day, year, 24-hour hour and minute, then the resident key zero-padded
                    ' to 12, e.g. key 4821 gives 000000004821. HH keeps morning and afternoon
                    ' apart.
                    CurrentOrder.reference_id = modMisc.DateNow.ToString("MMddyyyyHHmm") & CurrentOrder.resident_key.PadLeft(12, "0")
                    TelmateOrders.Add(CurrentOrder)
                End If
            Next

            Try
                If TelmateOrders.Count > 0 Then
                    Dim OrderArray(TelmateOrders.Count - 1) As CommissaryTotal
                    TelmateOrders.CopyTo(OrderArray)
                    ' If confirmation fails, the orders are still committed below while the totals
                    ' stay pending with the service. The email in this handler is sent on every
                    ' failure, with no throttling.
                    _TelmateOrderService.ConfirmPendingCommissaryTotals(OrderArray)
                End If
            Catch ex As Exception
                EMail.SendMailTF(Globals.GlobalSettings.UserOptions.TFSupportEmail, "Failed to confirm orders at " & Globals.GlobalSettings.Site.Code & ".", "Failed to confirm the Telmate orders at " & Globals.GlobalSettings.Site.Code & " because " & ex.Message & ".")
            End Try

            Globals.GlobalSettings.Database.CommitTransaction()

        Catch ex As Exception
            Globals.GlobalSettings.Database.RollbackTransaction()
            modMisc.EventLogEntry(Me.GetType, "Telmate Commissary Order has encountered a problem: " & ex.Message & "  Orders have not been saved or updated on the Telmate side.", EventLogType.Error)
            EMail.SendMailTF(Globals.GlobalSettings.UserOptions.TFSupportEmail, "Failed to retrieve orders at " & Globals.GlobalSettings.Site.Code & ".", "Failed to retrieve the Telmate orders at " & Globals.GlobalSettings.Site.Code & " because " & ex.Message & ".")
        End Try
    End Sub

    Public Sub CreateLockdownOrder(ByVal TelmateOrderRef As String)

        Dim CWSOrder As libLockdown.TelmateCommissaryPodService.CwsOrder
        Dim CurPreorders As New PreorderList
        Dim ThisPreorder As Preorder
        Dim Inmates As New FinancialEntityList
        Dim Inmate As FinancialEntity
        Dim SaleFund As FinancialEntity
        SaleFund = Globals.GlobalSettings.SiteFunds.Find(Globals.GlobalSettings.UserOptions.DefaultSaleEntityID)
        Dim IP As New InventoryProductList
        ' The inventory products come from the first configured inventory location and supply the
        ' stock record passed to SetQuantity.
        IP.DBFind(True, InventoryProductList.DBFindEnum.ByInventoryID, Globals.GlobalSettings.InventoryLocations.Item(0).EntityID)
        CWSOrder = _TelmateOrderService.GetCommissaryOrder(TelmateOrderRef)

        ' The first entity whose resident ID matches the order's resident key is used. With no
        ' match the method throws, which aborts the run in GetOrders.
        Inmates.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, CWSOrder.resident_key)
        If Inmates.Count > 0 Then
            Inmate = Inmates.Item(0)
        Else
            Throw New Exception("Cannot find entity with Resident_Key of " & CWSOrder.resident_key)
        End If

        Dim POSummary As New Text.StringBuilder
        POSummary.Append("Order ID: " & CWSOrder.telmate_order_id & vbCrLf)
        POSummary.Append("Resident ID: " & CWSOrder.resident_key & vbCrLf & vbCrLf)

        ' Loading the inmate's unposted preorders lets an item that is already on order be updated
        ' instead of added a second time.
        CurPreorders.DBFind(True, PreorderList.DBFindEnum.EntityUnposted, Inmate.EntityID)

        For Each CurCWSOrderItem In CWSOrder.order_items
            ThisPreorder = CurPreorders.Find(Inmate.EntityID, CurCWSOrderItem.item_key)
            Dim ThisProduct As libLockdown.Product
            ' Products are matched where the order code equals the Telmate item key. An unknown
            ' key leaves ThisProduct as Nothing, and its later use throws, aborting the whole run.
            ThisProduct = Globals.GlobalSettings.AllProducts.Find(libLockdown.ProductList.FindEnum.ByOrderCode, CurCWSOrderItem.item_key)

            If ThisPreorder Is Nothing Then
                ThisPreorder = CurPreorders.NewPreorder
                ThisPreorder.OrderEntityID = Inmate.EntityID
                ThisPreorder.SaleEntityID = SaleFund.EntityID
                ThisPreorder.ProductID = ThisProduct.ProductID
                ThisPreorder.CustomerSiteID = Globals.GlobalSettings.OnsiteCustomer.EntityID
            End If
            ThisPreorder.CheckRestrictions = False
            ThisPreorder.SetQuantity(Inmate, CurCWSOrderItem.quantity, Nothing, IP.Find(InventoryProductList.FindEnum.ByProductID, ThisProduct.ProductID), SaleFund.EntityID)

            ' Each summary row pads the item key to 10, the description to 30 and right-aligns the
            ' quantity in 5; longer values are not cut, so they shift the columns.
            POSummary.Append(CurCWSOrderItem.item_key.PadRight(10) & ThisProduct.ShortDescription.PadRight(30) & CurCWSOrderItem.quantity.ToString.PadLeft(5) & vbCrLf)

            If ThisPreorder.IsNew Then
                ThisPreorder.DBNew()
            Else
                ThisPreorder.DBUpdate()
            End If
        Next

        ' In unit-testing mode the preorders are saved but no file is written.
        If ServiceWrappers.UnitTesting Then Exit Sub

        If Not IO.Directory.Exists(Globals.GlobalSettings.UserOptions.TelmateOrderCopyFolder) Then
            IO.Directory.CreateDirectory(Globals.GlobalSettings.UserOptions.TelmateOrderCopyFolder)
        End If
        ' The file name uses the same minute timestamp and 12-digit resident key as the reference
        ' id in GetOrders, so two orders for one resident in the same minute get the same name.
        MyBase._FileName = IO.Path.Combine(Globals.GlobalSettings.UserOptions.TelmateOrderCopyFolder, modMisc.DateNow.ToString("MMddyyyyHHmm") & CWSOrder.resident_key.PadLeft(12, "0") & ".csv")
        MyBase._FileContents = POSummary
        MyBase.ExportFile(Nothing)
    End Sub

End Class
