''' <summary>
''' The product menu of a vending machine: the products its price list sells at the vending price,
''' with the products a resident's restrictions allow none of left out when asked to.
''' </summary>
Public Class VendProductMenu
    Inherits ProductMenu

    ''' <summary>
    ''' Except and Find look up this same table name, including in the other menu passed to Except.
    ''' </summary>
    Const _tableName As String = "Products"

    Public Enum FindEnum
        dbProductID = 1
        dbProductCode = 2
    End Enum

    Private _VendMachine As VendingMachine

    Public Sub New(ByVal dataSet As DataSet, ByVal VendMachine As TableBase)
        MyBase.New(dataSet)
        ' CType throws InvalidCastException unless the TableBase passed in is a VendingMachine.
        _VendMachine = CType(VendMachine, VendingMachine)
    End Sub

    Public ReadOnly Property VendMachine As VendingMachine
        Get
            Return _VendMachine
        End Get
    End Property

    Protected Overrides Sub InitProductsTable()
        ' An existing Products table is left as it is, along with its rows. Only a missing table
        ' is built here.
        If Not DataSet.Tables.Contains(_tableName) Then
            Dim t As New DataTable(_tableName)
            For Each column In {"ProductCode", "ProductID", "EnglishName", "SpanishName", "LongDescription", "RemovalReason"}
                t.Columns.Add(column)
            Next
            ' Columns added by name alone hold strings. Price, IsEnabled and IsIndigent are given
            ' their own types.
            t.Columns.Add("Price", GetType(Integer))
            t.Columns.Add("IsEnabled", GetType(Boolean))
            t.Columns.Add("IsIndigent", GetType(Boolean))
            DataSet.Tables.Add(t)
        End If
    End Sub

    Public Overrides Sub GenerateMenuFor(ByVal userViewingMenu As FinancialEntity, Optional ByVal checkForRestrictions As Boolean = False)
        ResetData()
        Dim prices As New ProductPriceList
        prices.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, _VendMachine.PriceListID)
        Dim check As RestrictionCheck = Nothing
        ' Restrictions are checked only when the flag is set and a user is given. The indigent
        ' setting is also changed only in that case.
        If checkForRestrictions AndAlso userViewingMenu IsNot Nothing Then
            check = New RestrictionCheck With {.Resident = userViewingMenu}
            check.SetRestrictionCheckOnly()
            SetIndigentSetting(userViewingMenu.IsIndigent)
        End If
        For Each price As ProductPrice In prices
            ' A product is skipped if its price is not active for vending, or if it is missing or
            ' inactive in the site product list.
            If Not price.IsActiveVend Then Continue For
            Dim product As Product = Globals.GlobalSettings.SiteProducts.Find(ProductList.FindEnum.ByProductID, price.ProductID)
            If product Is Nothing OrElse Not product.IsActive Then Continue For
            If check IsNot Nothing Then
                ' The check asks for one unit at vending cost, and the response is not used. A
                ' result of 0 or less drops the product, while 1 keeps it.
                Dim qty As Integer = 1
                Dim response As New SetQuantityResponse
                If check.Check(product, price, qty, response, 0, 0, ProductPrice.CostTypeEnum.Vending) <= 0 Then Continue For
            End If
            AddProduct(product, price)
        Next
    End Sub

    ''' <summary>
    ''' Without a price row, the menu row shows the product's SalePrice and IsIndigent is False.
    ''' </summary>
    Public Overloads Overrides Sub AddProduct(ByVal product As Product)
        AddProduct(product, Nothing)
    End Sub

    Private Overloads Sub AddProduct(ByVal product As Product, ByVal price As ProductPrice)
        Dim row As DataRow = DataSet.Tables(_tableName).NewRow()
        row("ProductCode") = product.OrderCode
        row("ProductID") = product.ProductID
        row("EnglishName") = product.ShortDescription
        row("SpanishName") = product.ShortDescriptionSpanish
        row("LongDescription") = product.LongDescription
        ' With a price row, the menu shows VendPrice. For example, a SalePrice of 150 and a
        ' VendPrice of 125 show 125.
        row("Price") = If(price Is Nothing, product.SalePrice, price.VendPrice)
        row("IsEnabled") = True
        row("IsIndigent") = price IsNot Nothing AndAlso price.IsIndigent
        ' New rows start enabled, with an empty removal reason.
        row("RemovalReason") = ""
        DataSet.Tables(_tableName).Rows.Add(row)
    End Sub

    ''' <summary>
    ''' A menu of this menu's products that the other menu lacks.
    ''' </summary>
    Public Overrides Function Except(ByVal opposingProductMenu As ProductMenu) As ProductMenu
        ' The result is built on this menu's DataSet. It starts from the rows that DataSet's
        ' Products table already holds.
        Dim result As New VendProductMenu(DataSet, _VendMachine)
        ' An empty opposing menu leaves the result unchanged.
        If opposingProductMenu.ProductCount > 0 Then
            ' Products are matched by ProductID compared as strings. The opposing menu needs a
            ' Products table of its own.
            Dim opposing As New HashSet(Of String)(From row In opposingProductMenu.CastToDataSet.Tables(_tableName).AsEnumerable() Select CStr(row("ProductID")))
            Dim t As DataTable = result.DataSet.Tables(_tableName)
            ' Select() returns an array of the rows, so removing rows inside the loop does not
            ' disturb the iteration.
            For Each row In t.Select()
                If opposing.Contains(CStr(row("ProductID"))) Then t.Rows.Remove(row)
            Next
        End If
        Return result
    End Function

    Public Overrides ReadOnly Property ProductCount As Integer
        Get
            Return DataSet.Tables(_tableName).Rows.Count
        End Get
    End Property

    Public Overrides Function Copy() As ProductMenu
        Dim c As New VendProductMenu(DataSet, _VendMachine)
        ' The copy keeps this menu's indigent setting and shares its DataSet.
        c.SetIndigentSetting(GetIndigentSetting)
        Return c
    End Function

    ''' <summary>
    ''' The menu row of the product, or Nothing.
    ''' </summary>
    Public Overrides Function Find(ByVal FindType As System.Enum, ByVal val As Object) As DataRow
        ' A FindType that matches neither case falls back to ProductID.
        Dim column As String = "ProductID"
        Select Case CType(FindType, FindEnum)
            Case FindEnum.dbProductCode : column = "ProductCode"
            Case FindEnum.dbProductID : column = "ProductID"
        End Select
        For Each row As DataRow In DataSet.Tables(_tableName).Rows
            ' Both sides are compared as strings, so a value of 42 matches the stored "42". The
            ' first matching row in table order is returned.
            If CStr(row(column)) = CStr(val) Then Return row
        Next
        Return Nothing
    End Function

End Class
