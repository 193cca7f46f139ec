' Builds a kiosk product menu for one resident into a "Products" table inside a DataSet, in either
' a full or a reduced column layout. GenerateMenuFor creates a restriction oracle for the
' resident. GenerateKioskMenu then clears the data, reads the resident's price list and adds each
' active priced product that passes the restriction test. Except and Copy return new menus of the
' same layout, built over a DataSet.
Option Explicit On

Imports clDatabase.dsProducts
Imports CharacterSubstituter

Public Class KioskProductMenu
    Inherits ProductMenu


    ''' <summary>
    ''' Set on each call to GenerateMenuFor, and must be set before GenerateKioskMenu or the product
    ''' lookup reads it.
    ''' </summary>
    Dim _restrictionOracle As ResidentRestrictionOracle
    Dim _menuUsesRestrictions As Boolean
    Const _tableName As String = "Products"

    ''' <summary>
    ''' Fixed at construction; it decides both the table's columns and which fields AddProduct
    ''' writes.
    ''' </summary>
    Dim _reduced As Boolean = False

    Sub New(dataSet As DataSet, reduced As Boolean)
        MyBase.new(dataSet)
        _reduced = reduced
    End Sub

    Protected Overrides Sub InitProductsTable()
        ' The table is created only when it is missing, so a DataSet passed in keeps whatever
        ' Products columns it already has. Columns added by name alone have the String type.
        If Not DataSet.Tables.Contains(_tableName) Then
            DataSet.Tables.Add(New System.Data.DataTable(_tableName))

            Dim columns As New List(Of String)({"ProductCode", "ProductDescription", "ProductName", "Price", "Group", "GroupOrder", "TaxRate"})
            If _reduced Then
                columns = New List(Of String)({"ProductCode", "Price", "TaxRate"})
            End If

            For Each column In columns
                DataSet.Tables(_tableName).Columns.Add(column)
            Next
        End If
    End Sub

    Public Overrides Sub AddProduct(product As Product)
        Dim row As DataRow = DataSet.Tables(_tableName).NewRow()
        row("ProductCode") = product.OrderCode
        row("Price") = product.SalePrice
        row("TaxRate") = product.TaxRate

        ' The reduced layout has only ProductCode, Price and TaxRate, so the other fields must not
        ' be written.
        If Not _reduced Then
            row("ProductDescription") = product.GetPhoneticDescription()
            row("ProductName") = product.ShortDescription
            row("Group") = product.Group.Name
            row("GroupOrder") = product.Group.PrintPriority
        End If

        DataSet.Tables(_tableName).Rows.Add(row)
    End Sub

    Public Overrides Sub GenerateMenuFor(resident As FinancialEntity, Optional checkForRestrictions As Boolean = False)
        ' The oracle is built for the resident of each call, so a menu generated again for
        ' another resident takes that resident's price list, site and restrictions.
        _restrictionOracle = New ResidentRestrictionOracle(resident)

        _menuUsesRestrictions = checkForRestrictions

        GenerateKioskMenu()
    End Sub

    Private Sub GenerateKioskMenu()
        ResetData()

        Dim resPricelist As ProductPriceList = _restrictionOracle.GetResidentsAssignedPriceList()

        For Each product In ActiveKioskProductsUsing(resPricelist)
            AddProductUsingRestrictionGuidelines(product)
        Next
    End Sub

    Private Sub AddProductUsingRestrictionGuidelines(product As Product)

        ' A product is dropped only when the kiosk option and this menu's restriction flag are
        ' both on and the oracle reports a restriction. In every other case it is added. Because
        ' And and Or do not short-circuit, the oracle is still asked about each product.
        Dim addProduct = Not (Globals.GlobalSettings.UserOptions.KioskCheckRestrictionsDuringOrder And _menuUsesRestrictions) _
                            Or
                         (Globals.GlobalSettings.UserOptions.KioskCheckRestrictionsDuringOrder And
                          Not _restrictionOracle.IsResidentRestrictedFrom(product))

        If addProduct Then
            Me.AddProduct(product)
        End If
    End Sub


    Private ReadOnly Property [ActiveKioskProductsUsing](priceList As ProductPriceList) As IEnumerable(Of Product)
        Get
            Dim products As New ProductList

            ' The user option chooses between all active products and only those that are not
            ' onsite products.
            If Globals.GlobalSettings.UserOptions.SendOnsiteProductsToKiosk Then
                products.DBFind(True, ProductList.DBFindEnum.AllActiveProducts, 0)
            Else
                products.DBFind(True, ProductList.DBFindEnum.NotOnsiteProducts, 0)
            End If

            Dim activeProducts As New List(Of Product)
            For Each product In products
                Dim productPrice As ProductPrice = product.GetPriceUsing(priceList)

                ' A product without a price on the list (none set, or taken off by the resident's
                ' restrictions) is left off the menu.
                If productPrice IsNot Nothing AndAlso productPrice.IsActive Then
                    ' The tax rate comes from the resident's customer site rather than the
                    ' product, and is looked up again for each product.
                    product.TaxRate = Globals.GlobalSettings.CustomerSites.Find(_restrictionOracle.CustomerSite.EntityID).
                                            GetCustomerDetail().TaxRatePercent
                    product.SalePrice = productPrice.ResidentPrice
                    activeProducts.Add(product)
                End If
            Next

            Return activeProducts
        End Get
    End Property

    ''' <summary>
    ''' Returns the rows of this menu whose ProductCode is not in the opposing menu. For example,
    ''' codes {1,2,3} against {2,5} give {1,3}. The stored codes are text, which is why they are
    ''' converted with CInt.
    ''' </summary>
    Public Overrides Function Except(opposingProductMenu As ProductMenu) As ProductMenu
        Dim exceptProductMenu As ProductMenu
        If opposingProductMenu.ProductCount > 0 Then
            Dim curMenuDs As DataSet = opposingProductMenu.CastToDataSet()

            Dim thisProdIds = (From row In DataSet.Tables(_tableName)
                               Select CInt(row("ProductCode"))).ToList()

            Dim opposingProdIds = (From row In curMenuDs.Tables(_tableName)
                            Select CInt(row("ProductCode"))).ToList()

            Dim exceptProdIds = thisProdIds.Except(opposingProdIds).ToList()

            Dim exceptRows = DataSet.Tables(_tableName).AsEnumerable().
                Where(Function(row) exceptProdIds.Contains(CInt(row("ProductCode"))))

            ' The opposing DataSet's Products table is emptied and refilled with the rows kept
            ' from this menu. ImportRow copies each row together with its values.
            curMenuDs.Tables(_tableName).Rows.Clear()
            For Each row In exceptRows
                curMenuDs.Tables(_tableName).ImportRow(row)
            Next

            exceptProductMenu = New KioskProductMenu(curMenuDs, _reduced)
        Else
            'there was nothing to match, the base menu is the except menu
            exceptProductMenu = New KioskProductMenu(DataSet, _reduced)
        End If

        Return exceptProductMenu
    End Function

    Public Overrides ReadOnly Property ProductCount As Integer
        Get
            Return DataSet.Tables(_tableName).Rows.Count()
        End Get
    End Property

    ''' <summary>
    ''' The copy is built on the same DataSet reference and the same layout flag.
    ''' </summary>
    Public Overrides Function Copy() As ProductMenu
        Return New KioskProductMenu(DataSet, _reduced)
    End Function

    Public Overrides Function Find(FindType As [Enum], val As Object) As DataRow
        Throw New NotSupportedException()
    End Function
End Class
