''' <summary>
''' Turns semicolon lines of item code, quantity and total cost into inventory-receipt detail rows.
''' BeforeImport empties the list and ProcessImportLine adds one row per line with a nonzero
''' quantity. AfterImport then posts every collected row as one inventory adjustment against
''' Inventory, unless DoAdjustment is False, and raises ImportComplete. RcptDetails exposes the
''' collected rows, which is how a caller reaches them when posting is turned off. Inventory must be
''' set before the import when posting is on.
''' </summary>
Public Class InventoryAdjustIO
    Inherits TFFileFromString

    Private _RcptDetails As InventoryDetailList = New InventoryDetailList

    Private _Detail As InventoryDetail
    Private _Inventory As FinancialEntity   'Inventory to adjust
    Private _DoAdjustment As Boolean = True 'set to false if you just want to import the import tables

    Private _Line As ImportLine

    Public Event ImportComplete()

    Public ReadOnly Property RcptDetails() As InventoryDetailList
        Get
            Return _RcptDetails
        End Get
    End Property
    Public Property Inventory() As FinancialEntity
        Get
            Return _Inventory
        End Get
        Set(ByVal value As FinancialEntity)
            _Inventory = value
        End Set
    End Property
    Public Property DoAdjustment() As Boolean
        Get
            Return _DoAdjustment
        End Get
        Set(ByVal value As Boolean)
            _DoAdjustment = value
        End Set
    End Property

#Region "Do Import Methods"
    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
        Dim ReturnValue As String = ""

        ' A line with fewer than three fields comes back as an all-Nothing structure. It then
        ' fails the item-code check below.
        Dim ImportLine As ImportLine = ParseInventoryAdjustLine(Line, LineNumber)

        If Not IsNumeric(ImportLine.ItemCode) Then Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric item code.")
        If Not IsNumeric(ImportLine.AdjustQty) Then Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric adjust qty.")
        If Not IsNumeric(ImportLine.TotalCost) Then Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric total cost.")

        ' Lines with a zero quantity are validated but add no row.
        If CDbl(ImportLine.AdjustQty) <> 0 Then
            ' Only site products are searched, by order code, and an unknown code stops the import
            ' with an exception.
            Dim Product As Product = GlobalSettings.SiteProducts.Find(ProductList.FindEnum.ByOrderCode, ImportLine.ItemCode)
            If Product Is Nothing Then Throw New Exception("Missing Product " & ImportLine.ItemCode)

            _Detail = _RcptDetails.NewInventoryDetail
            _Detail.Type = InventoryDetail.InventoryDetailType.InventoryReceipt
            _Detail.DateReceived = Now
            _Detail.DateOrdered = Now
            _Detail.ProductID = Product.ProductID
            _Detail.ProductOrderCode = Product.OrderCode
            _Detail.SalePiecesPerUnit = 1
            _Detail.UnitsReceived = CDbl(ImportLine.AdjustQty)
            ' The cost is converted to whole cents. For example, "3.50" becomes 350, and "12.345"
            ' becomes 1234.5, which CInt rounds to the even value 1234.
            _Detail.UnitRcvTotalAmount = CInt(CDbl(ImportLine.TotalCost) * 100)
        End If
    End Function
    Private Function ParseInventoryAdjustLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim strLine() As String = Line.Split(";")

        If strLine.GetUpperBound(0) < 2 Then
            Return Nothing
        End If

        Dim il As New ImportLine
        il.ItemCode = strLine(0).Trim
        il.AdjustQty = strLine(1).Trim
        il.TotalCost = strLine(2).Trim

        Return il
    End Function
#End Region

    Protected Overrides Function BeforeImport() As String
        _RcptDetails.Clear()
    End Function
    Protected Overrides Function AfterImport() As String
        If _DoAdjustment Then
            ' The reference number is the last stored adjustment number plus one. This class does
            ' not advance that stored number itself.
            _RcptDetails.InventoryAdjustment(Transaction.InventoryAdjustType.InventoryReceipt, GlobalSettings.Database, Nothing, _Inventory, GlobalSettings.UserOptions.InvAdjustNumberLast + 1, "Automatic Inventory Adjustment", Now, Now, "", 0, 0)
        End If

        RaiseEvent ImportComplete()
    End Function

    Private Structure ImportLine
        Dim ItemCode As String
        Dim AdjustQty As String
        Dim TotalCost As String
    End Structure

    Public Enum TFInventoryAdjustIOFormat
        ItemCode = 0
        AdjustQty = 1
        TotalCost = 2
    End Enum
End Class
