' Lets the user mark one product in or out of stock on every price entry that holds it, then
' re-sends data to the customers on each affected price list. The product comes in through the
' constructor and is kept in _Product. Each stock button asks for confirmation, then walks the
' price entries. For each entry it saves the new flag, then runs three export passes. The first
' covers the price list's customers, the second their vendor products, and the third the active
' vending machines on that list. After all entries are done, the form closes.
Imports libLockdown

Public Class frmMassStock

#Region "Data Members"

    ''' <summary>
    ''' The product whose price entries are changed. It is set only by the constructor and read by
    ''' both stock handlers.
    ''' </summary>
    Private _Product As Product

#End Region

#Region "Contructors"

    ''' <summary>
    ''' InitializeComponent runs before the icon is set, so the form's controls exist before
    ''' anything else touches the form.
    ''' </summary>
    Public Sub New(ByVal Product As Product)
        MyBase.New()
        InitializeComponent()
        _Product = Product
        Me.Icon = My.Resources.BoxIcon
    End Sub

#End Region

#Region "Form Logic"

    ''' <summary>
    ''' Focus starts on Close rather than on either stock button.
    ''' </summary>
    Private Sub MassStock_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'First select the Close Button
        CmdClose.Select()
    End Sub

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Sets OutOfStock to False on every price entry for _Product. Only a Yes answer does anything;
    ''' No and Cancel leave the data unchanged and the form open.
    ''' </summary>
    Private Sub cmdInStock_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdInStock.Click
        Dim Input As MsgBoxResult

        'First warn of pending changes
        Input = MsgBox("Are you sure?", MsgBoxStyle.YesNoCancel)
        If Input = MsgBoxResult.Yes Then
            Dim PriceListList As New ProductPriceList
            Dim PriceList As New ProductPrice
            Dim EntityList As New FinancialEntityList
            Dim Entity As FinancialEntity
            Dim CustList As New CustomerDetailList
            Dim Cust As CustomerDetail
            ' Entity IDs whose vending machines were already exported for the current price list,
            ' so the machine pass can skip them. Vendor-product exports are not
            ' recorded here.
            Dim ExportedList As New List(Of Integer)

            'Change all product price InStock property for this product
            PriceListList.DBFind(ProductPriceList.DBFindEnum.ByProductID, _Product.ProductID)
            ' Each entry is saved with DBUpdate before any exports run for its price list.
            For Each PriceList In PriceListList
                PriceList.OutOfStock = False
                PriceList.DBUpdate(Nothing)
                ' Clearing the list for each price list means a customer on two price lists is
                ' exported once per list.
                ExportedList.Clear()

                'Export Defaults to all customers on this pricelist
                CustList.DBFind(CustomerDetailList.DBFindEnum.ByPriceListID, PriceList.PriceListID)
                ' A customer whose EntityID finds no FinancialEntity is skipped and not added to
                ' ExportedList.
                For Each Cust In CustList
                    EntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Cust.EntityID)
                    If EntityList.Count > 0 Then
                        Entity = EntityList(0)
                        Entity.ExportCustomerPriceList()
                        Entity.ExportCustomerVendingMachines()
                        Entity.ExportCustomerCreditReasons()
                        ExportedList.Add(Entity.EntityID)
                    End If
                Next

                'Export VendorProducts common products to all customers on this pricelist
                CustList.DBFind(CustomerDetailList.DBFindEnum.ByPriceListID, PriceList.PriceListID)
                ' The customer list is queried again in a separate loop. As a result, every
                ' customer's price list, machine and credit reason exports finish before any
                ' vendor-product export for this price list starts.
                For Each Cust In CustList
                    EntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Cust.EntityID)
                    If EntityList.Count > 0 Then
                        Entity = EntityList(0)
                        Entity.ExportCustomerVendorProducts()
                    End If
                Next

                'Export VendingMachines to all customers on this pricelist
                Dim VendMachineList As New VendingMachineList
                VendMachineList.DBFind(True, VendingMachineList.DBFindEnum.ActiveByPricelistID, PriceList.PriceListID)

                ' For example, customers 5 and 7 were exported above and the active machines
                ' belong to customers 5, 9 and 9. The machine for 5 is skipped. The first machine
                ' for 9 is exported and 9 is added, so the second machine for 9 is skipped too.
                For Each Machine In VendMachineList
                    ' Skips customers already in ExportedList, added while this price list
                    ' was handled.
                    If (From id As Integer In ExportedList
                        Where id = Machine.CustomerID).Count = 0 Then

                        EntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Machine.CustomerID)
                        If EntityList.Count > 0 Then
                            Entity = EntityList(0)
                            Entity.ExportCustomerVendingMachines()
                            ' Recording the customer means that a customer with several machines
                            ' on this price list is exported only once.
                            ExportedList.Add(Machine.CustomerID)
                        End If
                    End If
                Next
            Next

            ' The form closes only after every price entry is handled. An exception from any call
            ' leaves the form open, with the entries already saved still in place.
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Same steps as cmdInStock_Click, except that every price entry for _Product is set to
    ''' OutOfStock True.
    ''' </summary>
    Private Sub cmdOutOfStock_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOutOfStock.Click
        Dim Input As MsgBoxResult

        'First warn of pending changes
        Input = MsgBox("Are you sure?", MsgBoxStyle.YesNoCancel)
        If Input = MsgBoxResult.Yes Then
            Dim PriceListList As New ProductPriceList
            Dim PriceList As New ProductPrice
            Dim EntityList As New FinancialEntityList
            Dim Entity As FinancialEntity
            Dim CustList As New CustomerDetailList
            Dim Cust As CustomerDetail
            Dim ExportedList As New List(Of Integer)

            'Change all product price InStock property for this product
            PriceListList.DBFind(ProductPriceList.DBFindEnum.ByProductID, _Product.ProductID)
            For Each PriceList In PriceListList
                PriceList.OutOfStock = True
                PriceList.DBUpdate(Nothing)
                ' The list is reset per price list, as in cmdInStock_Click.
                ExportedList.Clear()

                'Export Defaults to all customers on this pricelist
                CustList.DBFind(CustomerDetailList.DBFindEnum.ByPriceListID, PriceList.PriceListID)
                For Each Cust In CustList
                    EntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Cust.EntityID)
                    If EntityList.Count > 0 Then
                        Entity = EntityList(0)
                        Entity.ExportCustomerPriceList()
                        Entity.ExportCustomerVendingMachines()
                        Entity.ExportCustomerCreditReasons()
                        ExportedList.Add(Entity.EntityID)
                    End If
                Next

                'Export VendorProducts common products to all customers on this pricelist
                CustList.DBFind(CustomerDetailList.DBFindEnum.ByPriceListID, PriceList.PriceListID)
                For Each Cust In CustList
                    EntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Cust.EntityID)
                    If EntityList.Count > 0 Then
                        Entity = EntityList(0)
                        Entity.ExportCustomerVendorProducts()
                    End If
                Next

                'Export VendingMachines to all customers on this pricelist
                Dim VendMachineList As New VendingMachineList
                VendMachineList.DBFind(True, VendingMachineList.DBFindEnum.ActiveByPricelistID, PriceList.PriceListID)

                For Each Machine In VendMachineList
                    ' Customers already exported for this price list, in the first pass or by an
                    ' earlier machine, are skipped.
                    If (From id As Integer In ExportedList
                        Where id = Machine.CustomerID).Count = 0 Then

                        EntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Machine.CustomerID)
                        If EntityList.Count > 0 Then
                            Entity = EntityList(0)
                            Entity.ExportCustomerVendingMachines()
                            ' Added so that further machines of the same customer are not exported
                            ' again.
                            ExportedList.Add(Machine.CustomerID)
                        End If
                    End If
                Next
            Next

            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Closes the form without any confirmation and without changing data.
    ''' </summary>
    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

#End Region

End Class
