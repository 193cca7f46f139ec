Public Class TFVendingMachineIO : Inherits TFFileFromString

    Private Enum TFHeader
        Version = 0
        SiteCode
        VendLocationCount
    End Enum
    Private Structure ImportVendLocLine
        Dim LocationGUID As String
        Dim LocationName As String
        Dim ProductCode As String
        Dim VendRow As String
        Dim VendCol As String
    End Structure
    Private Enum VendLocationIOFormat
        LocationGUID
        LocationName
        ProductCode
        VendRow
        VendCol
    End Enum
    Private Structure ImportVendMachineLine
        Dim MachineGUID As String
        Dim MachineName As String
        Dim LocationGUID As String
        Dim PriceListID As Integer
        Dim HasProductOverrides As Boolean
    End Structure
    Private Enum VendMachineIOFormat
        MachineGUID
        MachineName
        LocationGUID
        PriceListID
        HasProductOverrides
    End Enum

    Private _Customer As FinancialEntity
    Private _CustomerDetail As CustomerDetail
    Private _VendingMachines As New VendingMachineList
    Private _VendingLocations As New VendingLocationList
    Private _VendingLocationDetails As New VendingLocationDetailList
    Private _Products As New ProductList
    Private _Prices As New ProductPriceList
    Private _PriceLists As New PriceListList
    Private _UPCs As New ProductUPCList
    Private _ProductGroups As New ProductGroupList

    ''' <summary>
    ''' Number of location lines after the header, read from header field 2. It divides location
    ''' lines from machine lines.
    ''' </summary>
    Private _ImportVendLocationCount As Integer = 0
    ''' <summary>
    ''' IDs touched by this import. AfterImport deletes or deactivates rows of each kind whose ID is
    ''' absent from these lists.
    ''' </summary>
    Private _ProcessedVendLocations As New List(Of Integer)
    Private _ProcessedVendLocationDetails As New List(Of Integer)
    Private _ProcessedVendingMachines As New List(Of Integer)
    ''' <summary>
    ''' Buffered product lines keyed by the price list ID of the machine line they followed. Only
    ''' the first buffer stored for an ID is kept.
    ''' </summary>
    Private _ProductImportDict As New Dictionary(Of Integer, String)
    ''' <summary>
    ''' Maps a machine ID to the price list ID read from the file, only for IDs above zero.
    ''' AfterImport uses it to repoint those machines to local price lists.
    ''' </summary>
    Private _ProductOverrideDict As New Dictionary(Of Integer, Integer)
    ''' <summary>
    ''' Price list ID of the latest machine line; it owns the product lines now gathered in
    ''' _VMProductImport.
    ''' </summary>
    Private _LastMachinePricelistID As Integer = 0
    Private _VMProductImport As New System.Text.StringBuilder

    Public Property Customer As FinancialEntity
        Get
            Return _Customer
        End Get
        Set(value As FinancialEntity)
            Me._Customer = value
            ' Loads, in order: the detail, the customer's active machines, the locations those
            ' machines use plus the default location, their slots, the price lists the machines
            ' use plus the default price list, and those lists' prices. Each query is built from
            ' the one before.
            Me._CustomerDetail = Me._Customer.GetCustomerDetail
            Me._VendingMachines.DBFind(True, VendingMachineList.DBFindEnum.ActiveByCustomerID, _Customer.EntityID)
            Me._VendingLocations.DBFind(True, VendingLocationList.DBFindEnum.ByVendingLocationIDList, Me._VendingMachines.BuildList(VendingMachineList.BuildListEnum.VendingLocations, CStr(Me._CustomerDetail.VendingLocationID)))
            Me._VendingLocationDetails.DBFind(True, VendingLocationDetailList.DBFindEnum.ByVendingLocationIDList, Me._VendingLocations.BuildList(VendingLocationList.BuildListEnum.VendingLocationID))
            Me._PriceLists.DBFind(PriceListList.DBFindEnum.ByIDList, Me._VendingMachines.BuildList(VendingMachineList.BuildListEnum.PriceLists, CStr(Me._CustomerDetail.PriceListID)))
            Me._Prices.DBFind(ProductPriceList.DBFindEnum.ByPriceListIDList, Me._PriceLists.BuildList(PriceListList.BuildListEnum.PriceListID))
        End Set
    End Property
    Protected Overrides Function BeforeImport() As String
        ' Import works against all offsite locations and every machine of the customer, active or
        ' not, so a machine deactivated earlier can be matched by GUID and reactivated. Products
        ' are sorted by OrderCode for the lookups by code.
        Me._VendingLocations.DBFind(True, VendingLocationList.DBFindEnum.AllOffsite, Nothing)
        Me._VendingLocationDetails.DBFind(True, VendingLocationDetailList.DBFindEnum.ByVendingLocationIDList, Me._VendingLocations.BuildList(VendingLocationList.BuildListEnum.VendingLocationID))
        Me._VendingMachines.DBFind(True, VendingMachineList.DBFindEnum.ByCustomerID, Me._Customer.EntityID)
        Me._Products.DBFind(True, ProductList.DBFindEnum.AllProducts, 0)
        Me._Products.ActivateFilter("", "OrderCode ASC", DataViewRowState.CurrentRows)
    End Function

    Protected Overrides Function AfterImport() As String
        'Assign all the product overrides
        If _LastMachinePricelistID > 0 AndAlso Me._VMProductImport.Length > 0 Then
            If Not Me._ProductImportDict.ContainsKey(_LastMachinePricelistID) Then
                Me._ProductImportDict.Add(_LastMachinePricelistID, Me._VMProductImport.ToString)
            End If
            Me._VMProductImport = New System.Text.StringBuilder
        End If
        Dim vmPriceLists As New PriceListList
        vmPriceLists.DBFind(PriceListList.DBFindEnum.All, 0, True)
        ' Each buffered block is imported on its own as a vending price list override against the
        ' first inventory location.
        For Each pp As KeyValuePair(Of Integer, String) In Me._ProductImportDict
            Dim ti As New TFProductIO
            ti.Inventory = Globals.GlobalSettings.InventoryLocations.Item(0)
            ti.IsVendingPricelistOverride = True
            ti.ImportFromString(pp.Value)
        Next
        'Delete all the vending location assignments (if needed)
        Me._VendingLocations.DBFind(True, VendingLocationList.DBFindEnum.AllOffsite, Nothing)
        ' These reloads use AllOffsite and ActiveOffsite rather than BeforeImport's customer
        ' filter. Every loaded row not marked as processed is deleted or deactivated below; a
        ' machine only when it is this customer's.
        Me._VendingLocationDetails.DBFind(True, VendingLocationDetailList.DBFindEnum.ByVendingLocationIDList, Me._VendingLocations.BuildList(VendingLocationList.BuildListEnum.VendingLocationID))
        'Populate the updated vending machines
        Me._VendingMachines.DBFind(True, VendingMachineList.DBFindEnum.ActiveOffsite, Nothing)
        ' Load the Price Lists
        vmPriceLists.DBFind(PriceListList.DBFindEnum.All, 0, True)
        ' Slots the file did not name are deleted, and locations it did not name are deactivated.
        For Each vld As VendingLocationDetail In Me._VendingLocationDetails
            If Not Me._ProcessedVendLocationDetails.Contains(vld.VendingLocationDetailID) Then
                'Delete the assignment
                vld.Delete()
                vld.DBUpdate(Nothing)
            End If
        Next
        For Each vl As VendingLocation In Me._VendingLocations
            If Not Me._ProcessedVendLocations.Contains(vl.VendingLocationID) Then
                vl.IsActive = False
                vl.DBUpdate(Nothing)
            End If
        Next
        'Deactivate everything not processed
        For Each vm As VendingMachine In Me._VendingMachines
            ' Only this customer's unprocessed machines are deactivated; other customers' machines
            ' in ActiveOffsite are left alone.
            If vm.CustomerID = Me._Customer.EntityID AndAlso Not Me._ProcessedVendingMachines.Contains(vm.VendingMachineID) Then
                vm.IsActive = False
                vm.DBUpdate(Nothing)
            ElseIf _ProductOverrideDict.ContainsKey(vm.VendingMachineID) Then
                ' The file's price list ID is treated as a WarehousePricelistID and replaced by
                ' the matching local price list's ID. vmPriceLists was reloaded after the override
                ' imports, so the lookup sees the price lists as those imports left them.
                Dim l As PriceList = vmPriceLists.Find(PriceListList.FindEnum.WarehousePricelistID, vm.PriceListID)
                vm.PriceListID = l.PriceListID
                vm.DBUpdate(Nothing)
            End If
        Next
    End Function

    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String

        If LineNumber = 1 Then
            Me.ProcessHeaderLine(Line)
        Else
            Me.ProcessSubTypeLine(Line, LineNumber)
        End If

    End Function

    Private Sub ProcessHeaderLine(Line As String)
        Dim stringArray() As String = Line.Split(";"c)
        ' Compares the facility code with header field 1, both upper-cased and the file side
        ' trimmed. On a mismatch, Yes continues, while No or Cancel throws and stops the import.
        If Globals.GlobalSettings.CurrentFacility.LoftsCustomerCode.ToUpper <> stringArray(CInt(TFHeader.SiteCode)).Trim.ToUpper Then
            Select Case MsgBox("This vending machine list was intended for " & stringArray(CInt(TFHeader.SiteCode)) & ". Do you want to import it anyway?", MsgBoxStyle.YesNoCancel, "Site Code Mismatch")
                Case MsgBoxResult.No, MsgBoxResult.Cancel
                    Throw New Exception("User cancelled import.")
            End Select
        End If
        Me._ImportVendLocationCount = CInt(stringArray(CInt(TFHeader.VendLocationCount)))
    End Sub

    Private Sub ProcessSubTypeLine(ByVal Line As String, ByVal LineNumber As Integer)
        If LineNumber <= Me._ImportVendLocationCount + 1 Then
            'Process vending locations
            Dim ivl As ImportVendLocLine = ParseVendLocationLine(Line)
            ' Locations are matched by GUID only, and an existing location keeps its stored name.
            Dim vl As VendingLocation = Me._VendingLocations.FindByType(VendingLocationList.FindEnum.ByGUIDReference, ivl.LocationGUID)
            If IsNothing(vl) Then
                vl = New VendingLocation
                vl.GUIDReference = ivl.LocationGUID
                vl.LocationName = ivl.LocationName
                vl.DBNew(Nothing)
                'refind to avoid locking constraints
                Me._VendingLocations.DBFind(True, VendingLocationList.DBFindEnum.AllOffsite, Nothing)
            End If
            ' Slots name products by OrderCode, and an unknown code stops the import.
            Dim p As Product = Me._Products.Find(ProductList.FindEnum.ByOrderCode, ivl.ProductCode)
            If IsNothing(p) Then Throw New ArgumentNullException("Missing product with code " & ivl.ProductCode)
            'Now process the order detail
            Me._VendingLocationDetails.ActivateFilter("VendingLocationID = " & vl.VendingLocationID, "", DataViewRowState.CurrentRows)
            Dim vld As VendingLocationDetail = Nothing
            ' A slot matches only when product, row and column all agree. A product moved to
            ' another row or column therefore gets a new slot, and the old slot is deleted in
            ' AfterImport if the file no longer lists it.
            For Each l As VendingLocationDetail In Me._VendingLocationDetails
                If l.ProductID = p.ProductID AndAlso _
                    l.VendingRow = ivl.VendRow AndAlso _
                    l.VendingColumn = ivl.VendCol Then
                    vld = l
                    Exit For
                End If
            Next
            If IsNothing(vld) Then
                'Add a new one
                vld = New VendingLocationDetail
                vld.VendingLocationID = vl.VendingLocationID
                vld.ProductID = p.ProductID
                vld.VendingRow = ivl.VendRow
                vld.VendingColumn = ivl.VendCol
                vld.DBNew(Nothing)
            Else
                vld.VendingRow = ivl.VendRow
                vld.VendingColumn = ivl.VendCol
                vld.DBUpdate(Nothing)
            End If
            'Mark that we have processed this line
            If Not Me._ProcessedVendLocations.Contains(vl.VendingLocationID) Then Me._ProcessedVendLocations.Add(vl.VendingLocationID)
            If Not Me._ProcessedVendLocationDetails.Contains(vld.VendingLocationDetailID) Then Me._ProcessedVendLocationDetails.Add(vld.VendingLocationDetailID)
        Else
            'Process the vending machines
            Dim ivml As ImportVendMachineLine = Me.ParseVendMachineLine(Line)
            ' ParseVendMachineLine returns the empty GUID for product lines. Those lines are
            ' already buffered and need no machine handling.
            If ivml.MachineGUID <> Guid.Empty.ToString("D") Then
                'Skip processing lines that are vendavenditems and use as product imports for overrides
                Dim vm As VendingMachine = Me._VendingMachines.FindByType(VendingMachineList.FindEnum.ByMachineGUID, ivml.MachineGUID)
                ' A new machine line closes the previous machine's product block: the block is
                ' stored under that machine's price list ID and the buffer starts over.
                If _LastMachinePricelistID > 0 AndAlso Me._VMProductImport.Length > 0 Then
                    If Not Me._ProductImportDict.ContainsKey(_LastMachinePricelistID) Then
                        Me._ProductImportDict.Add(_LastMachinePricelistID, Me._VMProductImport.ToString)
                    End If
                    Me._VMProductImport = New System.Text.StringBuilder
                End If
                If IsNothing(vm) Then
                    'Add
                    vm = New VendingMachine
                    vm.CustomerID = CInt(Me._Customer.EntityID)
                    vm.GUIDReference = ivml.MachineGUID
                    vm.MachineName = ivml.MachineName
                    vm.IsActive = True
                    vm.PriceListID = ivml.PriceListID
                    vm.DBNew(Nothing)
                Else
                    vm.MachineName = ivml.MachineName
                    vm.IsActive = True
                    vm.PriceListID = ivml.PriceListID
                    vm.DBUpdate(Nothing)
                End If
                'Mark the last priceList for any future product assignments
                _LastMachinePricelistID = vm.PriceListID
                'Or, Find and assign the location
                Dim vl As VendingLocation = Me._VendingLocations.FindByType(VendingLocationList.FindEnum.ByGUIDReference, ivml.LocationGUID)
                ' A location added earlier in this import may be missing from the loaded list, so
                ' one reload of all offsite locations is tried before the line is rejected.
                If IsNothing(vl) Then
                    Me._VendingLocations.DBFind(True, VendingLocationList.DBFindEnum.AllOffsite, Nothing)
                    vl = Me._VendingLocations.FindByType(VendingLocationList.FindEnum.ByGUIDReference, ivml.LocationGUID)
                    If IsNothing(vl) Then Throw New ArgumentException("Missing Vending Location " & ivml.LocationGUID)
                End If
                ' The customer's default location is stored on the machine as -1. This matches
                ' the export, which writes the default location for a machine with location -1.
                If vl.VendingLocationID <> Me._CustomerDetail.VendingLocationID Then
                    vm.VendingLocationID = vl.VendingLocationID
                    vm.DBUpdate(Nothing)
                Else
                    vm.VendingLocationID = -1
                    vm.DBUpdate(Nothing)
                End If
                'Mark that we have processed this line
                If Not Me._ProcessedVendingMachines.Contains(vm.VendingMachineID) Then Me._ProcessedVendingMachines.Add(vm.VendingMachineID)
                ' Machines written with -1 have no override, so they stay out of AfterImport's
                ' price list mapping.
                If vm.PriceListID > 0 Then Me._ProductOverrideDict.Add(vm.VendingMachineID, vm.PriceListID)
            End If
        End If

    End Sub

#Region "Parse Lines"

    Private Function ParseVendLocationLine(ByVal Line As String) As ImportVendLocLine
        Dim stringArray() As String = Line.Split(";"c)
        Dim ivl As New ImportVendLocLine
        ivl.LocationGUID = stringArray(CInt(VendLocationIOFormat.LocationGUID))
        ivl.LocationName = stringArray(CInt(VendLocationIOFormat.LocationName))
        ivl.ProductCode = stringArray(CInt(VendLocationIOFormat.ProductCode))
        ivl.VendRow = stringArray(CInt(VendLocationIOFormat.VendRow))
        ivl.VendCol = stringArray(CInt(VendLocationIOFormat.VendCol))
        Return ivl
    End Function

    Private Function ParseVendMachineLine(ByVal Line As String) As ImportVendMachineLine
        Dim stringArray() As String = Line.Split(";"c)
        Dim ivl As New ImportVendMachineLine
        ' A machine line has exactly five fields, the last True or False. Any line failing either
        ' test is taken as a product line, appended to the current machine's buffer and flagged
        ' with the empty GUID. Field 4 is read first, so every line needs at least five fields.
        Dim success As Boolean = Boolean.TryParse(stringArray(CInt(VendMachineIOFormat.HasProductOverrides)), ivl.HasProductOverrides)
        'Skip line items that include VendItems
        If Not success OrElse stringArray.Length > CInt(VendMachineIOFormat.HasProductOverrides) + 1 Then
            Me._VMProductImport.AppendLine(Line)
            ivl.MachineGUID = Guid.Empty.ToString("D")
            Return ivl
        End If
        ivl.MachineGUID = stringArray(CInt(VendMachineIOFormat.MachineGUID))
        ivl.MachineName = stringArray(CInt(VendMachineIOFormat.MachineName))
        ' Machines exported without an override carry -1 here, which is kept as is.
        ivl.PriceListID = CInt(stringArray(CInt(VendMachineIOFormat.PriceListID)))
        ivl.LocationGUID = stringArray(CInt(VendMachineIOFormat.LocationGUID))
        Return ivl
    End Function

#End Region

    Public Sub ExportVendingMachines()
        ' Nothing is written unless the Customer setter found at least one active machine and one
        ' location.
        If Me._VendingMachines.Count > 0 AndAlso Me._VendingLocations.Count > 0 Then
            Me.FileName = IO.Path.Combine(Me.Customer.GetCustomerIOPath(True), Globals.GlobalSettings.UserOptions.CustomerVendingMachineExportFileName(""))
            'Load products and prices
            Me._UPCs.DBFind(ProductUPCList.DBFindEnum.All, 0)
            Me._ProductGroups.DBFind(ProductGroupList.DBFindEnum.All, 0)
            Me._Products.DBFind(True, ProductList.DBFindEnum.AllProducts, 0)
            Me._Products.ActivateFilter("", "OrderCode ASC", DataViewRowState.CurrentRows)
            'Add the header
            Me.AddHeader()
            'Add locations
            Me.AddVendingLocations()
            'Add machines
            Me.AddVendingMachines()

            'Write the file.
            Dim fileStream As IO.Stream = Nothing
            Me.ExportFile(fileStream)
            'Transfer the file
            If Globals.GlobalSettings.UserOptions.FileTransferEnabled("") Then
                ' The webservice route is used only when the global option and the customer's flag
                ' are both set.
                FileTransfer.SendFile(Me.FileName, Me._CustomerDetail.Code, Globals.GlobalSettings.UserOptions.WebserviceFileTransferEnabled("") AndAlso Me._CustomerDetail.WebserviceFileTransfer, Me._CustomerDetail.WebPackEmailCode)
            End If
        End If
    End Sub

    Private Sub AddHeader()

        ' File format version, written as header field 0.
        Dim el As Integer = 1
        'Create the export content string.
        Dim sbAppendContents As New System.Text.StringBuilder
        'Export the version number of the file
        sbAppendContents.Append(StripSemiColon(CStr(el)) & ";")
        'Export the site code
        sbAppendContents.Append(StripSemiColon(Me._CustomerDetail.Code) & ";")
        'Export the location details count
        sbAppendContents.Append(StripSemiColon(CStr(Me._VendingLocationDetails.Count)))
        sbAppendContents.Append(vbCrLf)

        'Insert the export at the top of the file.
        Me._FileContents.Insert(0, sbAppendContents.ToString)

    End Sub

    Private Sub AddVendingLocations()
        For Each vl As VendingLocation In Me._VendingLocations
            ' Writes one line per slot, grouped by location, in the field order
            ' ParseVendLocationLine reads back.
            Me._VendingLocationDetails.ActivateFilter("VendingLocationID = " & vl.VendingLocationID, "", DataViewRowState.CurrentRows)
            For Each ld As VendingLocationDetail In Me._VendingLocationDetails
                Dim p As Product = Me._Products.Find(ProductList.FindEnum.ByProductID, ld.ProductID)
                Me._FileContents.AppendLine(String.Format("{0};{1};{2};{3};{4}", StripSemiColon(vl.GUIDReference), StripSemiColon(vl.LocationName), StripSemiColon(CStr(p.OrderCode)), StripSemiColon(ld.VendingRow), StripSemiColon(ld.VendingColumn)))
            Next
            Me._VendingLocationDetails.DeactivateFilter()
        Next
    End Sub

    Private Sub AddVendingMachines()
        For Each vm As VendingMachine In Me._VendingMachines
            Dim vl As VendingLocation
            ' A location of -1 stands for the customer's default location, the same mapping the
            ' import applies.
            If vm.VendingLocationID = -1 Then
                vl = Me._VendingLocations.FindByType(VendingLocationList.FindEnum.ByVendingLocationID, Me._CustomerDetail.VendingLocationID)
            Else
                vl = Me._VendingLocations.FindByType(VendingLocationList.FindEnum.ByVendingLocationID, vm.VendingLocationID)
            End If
            ' A machine on -1 or on the customer's default price list is written with -1 and False
            ' and no product lines.
            If vm.PriceListID = -1 OrElse vm.PriceListID = Me._CustomerDetail.PriceListID Then
                Me._FileContents.AppendLine(String.Format("{0};{1};{2};{3};{4}", StripSemiColon(vm.GUIDReference), StripSemiColon(vm.MachineName), StripSemiColon(vl.GUIDReference), -1, "False"))
            Else
                'Found an override, so we export the machine's pricing.
                Me._FileContents.AppendLine(String.Format("{0};{1};{2};{3};{4}", StripSemiColon(vm.GUIDReference), StripSemiColon(vm.MachineName), StripSemiColon(vl.GUIDReference), vm.PriceListID, "True"))
                ' Narrows products to those stocked at the machine's location and prices to its
                ' price list, then preloads TFProductIO with these lists so its product lines
                ' cover only this machine. The lines follow the machine line, which is how the
                ' import ties them to its price list.
                Me._VendingLocationDetails.ActivateFilter("VendingLocationID = " & vl.VendingLocationID, "", DataViewRowState.CurrentRows)
                Me._Products.ActivateFilter("ProductID IN " & Me._VendingLocationDetails.BuildList(VendingLocationDetailList.BuildListEnum.Products), "", DataViewRowState.CurrentRows)
                Dim pl As PriceList = Me._PriceLists.Find(PriceListList.FindEnum.ByID, vm.PriceListID)
                Me._Prices.ActivateFilter("PriceListID = " & pl.PriceListID, "", DataViewRowState.CurrentRows)
                'Create a new Import class
                Dim ii As New TFProductIO
                'Hack to preload cache: insert the pertinent information into it.
                ii.PreloadDatabaseLookups(Me._Customer, Me._CustomerDetail, Me._UPCs, Me._ProductGroups, pl, Me._Prices, Me._Products)
                'Export to a string
                ii.ExportProductList(Me._Customer, TFProductIO.TFProductFileType.VendingMachineItem, Nothing, False, False)
                'Now load the string into the current string buffer.
                Me._FileContents.AppendLine(ii.FileContents)
                ' Products and prices are unfiltered again for the next machine. The slot filter
                ' stays applied, and the next override branch sets its own before use.
                Me._Products.DeactivateFilter()
                Me._Prices.DeactivateFilter()
            End If
        Next
    End Sub

End Class
