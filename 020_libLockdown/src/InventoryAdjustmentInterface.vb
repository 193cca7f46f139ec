Imports libLockdown.modMisc
Imports libLockdown.FinancialInterface

Public Class InventoryAdjustmentInterface
    Inherits TFFileFromString

    Private _Inventory As FinancialEntity
    Private _AdjustmentReferenceNumber As Integer
    Private _Notes As String
    Private _Adjustments As New ArrayList
    Private _ProductCodeList As New ArrayList

    Public Event ImportComplete()

    ''' <summary>
    ''' Holds one validated detail line until AfterImport posts the batch.
    ''' </summary>
    Private Structure InventoryAdjustLine
        Dim OrderCode As Long
        Dim AdjustQuanity As Integer
    End Structure

    Public Enum HeaderFormat
        InventoryID = 0
        AdjustmentReferenceNumber = 1
        Notes = 2
    End Enum

    Public Enum InventoryAdjustFormat
        OrderCode = 0
        AdjustmentAmont = 1
    End Enum

    ''' <summary>
    ''' Resetting here keeps a previous file's inventory, reference number or product codes from
    ''' leaking into the next import.
    ''' </summary>
    Protected Overrides Function BeforeImport() As String
        _Inventory = Nothing
        _AdjustmentReferenceNumber = -1
        _Notes = String.Empty
        _Adjustments = New ArrayList
        _ProductCodeList = New ArrayList
    End Function

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        ' The header is recognised only by its position, so it must be the first line.
        If LineNumber = 1 Then
            ProcessHeaderLine(Line)
        Else
            ProcessInventoryAdjustLine(Line, LineNumber)
        End If
    End Function

    Private Sub ProcessHeaderLine(ByVal Line As String)
        Dim strLine() As String = Line.Split(GlobalSettings.UserOptions.InventoryAdjustmentInterfaceDelimiter) 'line is customer delimed
        ' Confirm all fields are in header
        If strLine.Length < [Enum].GetNames(GetType(HeaderFormat)).Length Then
            Throw New Exception("Error in header: All fields not found in header.")
        End If

        Dim InventoryID As Integer

        Try
            ' An unparsable ID becomes -1 and is rejected just below. Another negative number,
            ' such as -5, takes the explicit-ID branch, matches nothing and fails at the not-found
            ' check.
            InventoryID = Integer.Parse(strLine(HeaderFormat.InventoryID))
        Catch ex As Exception
            InventoryID = -1
        End Try

        Dim Inventories As New FinancialEntityList
        Inventories.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Inventory, True)
        _Inventory = Nothing
        If InventoryID = -1 Then
            Throw New Exception("Error in header: Invalid Inventory " & strLine(HeaderFormat.InventoryID))
        ElseIf InventoryID = 0 Then
            ' ID 0 selects the default inventory. A lone inventory is used even if it is inactive.
            ' Otherwise exactly one active inventory must exist: two or more throw here, and none
            ' leaves _Inventory as Nothing, which throws below.
            If Inventories.Count = 1 Then
                _Inventory = Inventories(0)
            Else
                Dim count As Integer = 0
                For Each Inventory As FinancialEntity In Inventories
                    If Inventory.IsActive Then
                        _Inventory = Inventory
                        count += 1
                    End If
                Next
                If count > 1 Then
                    Throw New Exception("Error in header: Error obtaining Inventory. Default inventory indicated (0), but there are multiple active inventories.")
                End If
            End If
        Else
            ' An explicit ID must match an active inventory; an inactive match is treated as not
            ' found.
            For Each Inventory As FinancialEntity In Inventories
                If Inventory.IsActive AndAlso Inventory.EntityID = InventoryID Then
                    _Inventory = Inventory
                End If
            Next
        End If

        If _Inventory Is Nothing Then
            Throw New Exception("Error in header: Error obtaining Inventory. Inventory " & CStr(InventoryID) & " was not found in the list of active inventories")
        End If

        Dim ReferenceNumber As String = strLine(HeaderFormat.AdjustmentReferenceNumber).Trim
        ' A blank reference becomes 0, which makes AfterImport use the next stored adjustment
        ' number.
        If ReferenceNumber.Length = 0 Then
            _AdjustmentReferenceNumber = 0
        Else
            Try
                _AdjustmentReferenceNumber = Integer.Parse(ReferenceNumber)
            Catch
                Throw New Exception("Error in header:Reference Number is not a valid number.")
            End Try
        End If

        If _AdjustmentReferenceNumber < 0 Then
            Throw New Exception("Error in header: Negitive Adjustment Reference Number " & ReferenceNumber)
        End If

        _Notes = strLine(HeaderFormat.Notes).Trim
        ' Notes longer than 1500 characters are silently cut to their first 1500.
        If _Notes.Length > 1500 Then _Notes = _Notes.Substring(0, 1500)
    End Sub

    Private Sub ProcessInventoryAdjustLine(ByVal Line As String, ByVal LineNumber As Integer)
        Dim strLine() As String = Line.Split(GlobalSettings.UserOptions.InventoryAdjustmentInterfaceDelimiter) 'line is customer delimed

        ' Confirm all fields are in header
        If strLine.Length < [Enum].GetNames(GetType(InventoryAdjustFormat)).Length Then
            Throw New Exception("All fields not found.")
        End If
        If strLine.Length > [Enum].GetNames(GetType(InventoryAdjustFormat)).Length Then
            Throw New Exception("Too many fields found.")
        End If

        Dim Line2Add As New InventoryAdjustLine

        Try
            ' Long.Parse accepts leading and trailing spaces, so " 1234 " parses as 1234.
            Line2Add.OrderCode = Long.Parse(strLine(InventoryAdjustFormat.OrderCode))
        Catch ex As Exception
            Throw New Exception("Product Code is not a valid value.")
        End Try

        ' A code is recorded before its quantity is parsed and even when its quantity is zero. A
        ' second line for the same code is therefore always rejected.
        If _ProductCodeList.Contains(Line2Add.OrderCode) Then
            Throw New Exception("Product Code is duplicated.")
        Else
            _ProductCodeList.Add(Line2Add.OrderCode)
        End If

        Try
            Line2Add.AdjustQuanity = Integer.Parse(strLine(InventoryAdjustFormat.AdjustmentAmont))
        Catch ex As Exception
            Throw New Exception("Quanity to adjust is not a valid value.")
        End Try

        ' Zero quantities are dropped, so a file of only zeros posts nothing.
        If Line2Add.AdjustQuanity <> 0 Then
            _Adjustments.Add(Line2Add)
        End If
    End Sub

    Protected Overrides Function AfterImport() As String
        Dim Database As clDatabase.Database = GlobalSettings.Database
        Dim Product As Product
        Dim AllProducts As ProductList = GlobalSettings.AllProducts

        Dim SubItem As KitProducts
        Dim AllKitProducts As New KitProductsList 'list of all the kit, part products
        Dim SubItemProduct As Product
        Dim IDetail As InventoryDetail
        Dim IDetailList As New InventoryDetailList
        Dim TransQty As Double
        Dim AdjustType As Transaction.InventoryAdjustType

        Try
            ' With nothing to adjust, no transaction is opened, yet ImportComplete is still
            ' raised.
            If _Adjustments.Count > 0 Then
                Database.JoinTransaction()
                ' Process all inventory adjustments
                AdjustType = Transaction.InventoryAdjustType.InventoryCount
                ' All kit-to-part links are loaded once, not once per line.
                AllKitProducts.DBFind(KitProductsList.DBFindEnum.All, Nothing)
                For Each Adjustment As InventoryAdjustLine In _Adjustments
                    SubItem = Nothing
                    SubItemProduct = Nothing
                    ' All products are searched here, not just site products.
                    Product = GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByOrderCode, Adjustment.OrderCode)
                    If Product Is Nothing Then
                        Throw New Exception("Product not found for Order Code : " & CStr(Adjustment.OrderCode))
                    End If

                    TransQty = Adjustment.AdjustQuanity

                    'set transaction qty to use for bulk/kit products
                    If Product.IsKit Then
                        'then build the kit, each sub item is adjusted individually
                        SubItem = AllKitProducts.Find(KitProductsList.FindEnum.ByKitProductID, Product.ProductID)
                        If SubItem IsNot Nothing Then
                            SubItemProduct = AllProducts.Find(ProductList.FindEnum.ByProductID, SubItem.PartProductID)
                            If SubItemProduct IsNot Nothing Then 'bulk item, simple product, post trasaction for each item
                                TransQty = TransQty * SubItem.Qty   'number of pieces in the kit
                            Else
                                Throw New Exception("Error loading subitem for bulk item " & Product.OrderCode & " " & Product.ShortDescription)
                            End If
                        Else
                            Throw New Exception("Error loading Kit Product for bulk item " & Product.OrderCode & " " & Product.ShortDescription)
                        End If
                    End If

                    'do they have an adjustment
                    If TransQty <> 0 Then
                        IDetail = IDetailList.NewInventoryDetail
                        IDetail.DateReceived = Now
                        IDetail.DateOrdered = Now
                        If Product.IsKit Then
                            IDetail.ProductID = SubItemProduct.ProductID
                            IDetail.ProductOrderCode = SubItemProduct.OrderCode
                        Else
                            IDetail.ProductID = Product.ProductID
                            IDetail.ProductOrderCode = Product.OrderCode
                        End If
                        IDetail.SalePiecesPerUnit = 1
                        IDetail.UnitsReceived = TransQty
                    End If
                Next

                Dim RefNum As Integer
                ' A positive header reference wins. Otherwise the last stored number plus one is
                ' used, so 41 gives 42.
                If _AdjustmentReferenceNumber > 0 Then RefNum = _AdjustmentReferenceNumber Else RefNum = GlobalSettings.UserOptions.InvAdjustNumberLast + 1
                Dim Description As String = "Automatic Inventory Adjustment"
                ' For example, notes "cycle count" give "Automatic Inventory Adjustment: cycle
                ' count".
                If _Notes.Length > 0 Then Description &= ": " & _Notes

                'do one database call for all inventory detail records
                Dim ReceiptTransID As Integer
                ' Every collected row is posted in one call as an InventoryCount adjustment
                ' carrying the ReturnedToVendor reason code.
                If IDetailList.Count > 0 Then ReceiptTransID = IDetailList.InventoryAdjustment(AdjustType, Database, Nothing, _Inventory, RefNum, Description, Now, Now, "", 0, 0, Transaction.InventoryAdjustReasonCodeEnum.ReturnedToVendor)
                Database.CommitTransaction()
            End If
        Catch ex As Exception
            ' Rollback runs only inside the branch that joined a transaction, and the rethrow
            ' means ImportComplete is not raised on failure.
            Database.RollbackTransaction()
            Throw
        End Try


        RaiseEvent ImportComplete()
    End Function
End Class
