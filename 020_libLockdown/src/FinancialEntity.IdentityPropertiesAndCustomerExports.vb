' Adds identity, location and ID handling, validation, payroll checks and customer-site export
' routines to an entity that wraps a single typed data row (_row). Property setters truncate
' values to column size and normalise them before storing, and each name setter rebuilds the
' composite Name. Validate enforces rules by entity group and checks uniqueness against lists
' queried from the database. The export methods resolve a customer site's price list, refresh the
' shared price cache in GlobalSettings and then hand off to the product IO writers. The UPC list
' in GlobalSettings is loaded only when it is empty and is released afterwards only if this call
' loaded it.
Imports System.IO

Partial Public Class FinancialEntity
    Inherits TableBase
    Implements ISecurityItem

    ''' <summary>
    ''' Creates the preorder list on first use and reuses it afterwards, then fills it with unposted
    ''' preorders for this entity's own EntityID, web commissary ones included.
    ''' </summary>
    Public Overloads Sub LoadPreorders(ByVal SaleEntityID As Integer)
        If _Preorders Is Nothing Then
            _Preorders = New PreorderList
        End If
        _Preorders.DBFind(True, PreorderList.DBFindEnum.EntityUnpostedIncludingWebCommissary, EntityID)
    End Sub

    ''' <summary>
    ''' Creates the account list lazily and fills it with every account for this entity, sorted
    ''' ascending by account ID.
    ''' </summary>
    Public Overloads Sub LoadAccounts()
        If _Accounts Is Nothing Then
            _Accounts = New AccountList
        End If
        _Accounts.DBFind(True, AccountList.DBFindEnum.AllByEntitySortASCByAccountID, _row.EntityID)
    End Sub
    ''' <summary>
    ''' Same lazy-load pattern, but uses the unsorted by-entity query and passes the caller's bank
    ''' account list through to the account lookup.
    ''' </summary>
    Public Overloads Sub LoadAccounts(ByVal BankAccounts As BankAccountList)
        If _Accounts Is Nothing Then
            _Accounts = New AccountList
        End If
        _Accounts.DBFind(True, AccountList.DBFindEnum.AllByEntity, _row.EntityID, False, BankAccounts)
    End Sub

    ''' <summary>
    ''' Returns True for a row with no original version, such as a newly added entity. It also
    ''' returns True when any of the four location fields differs from its original value, ignoring
    ''' case.
    ''' </summary>
    Private Function LocationChanged() As Boolean
        Dim rtn As Boolean = False
        If _row.HasVersion(DataRowVersion.Original) Then
            ' Only the original side is trimmed, so an original of "Block A " against a current
            ' "BLOCK A" compares as equal and counts as unchanged.
            If CType(_row.Item("Location1", DataRowVersion.Original), String).Trim.ToUpper <>
                CType(_row.Item("Location1", DataRowVersion.Current), String).ToUpper Then rtn = True
            If CType(_row.Item("Location2", DataRowVersion.Original), String).Trim.ToUpper <>
                CType(_row.Item("Location2", DataRowVersion.Current), String).ToUpper Then rtn = True
            If CType(_row.Item("Location3", DataRowVersion.Original), String).Trim.ToUpper <>
                CType(_row.Item("Location3", DataRowVersion.Current), String).ToUpper Then rtn = True
            If CType(_row.Item("Location4", DataRowVersion.Original), String).Trim.ToUpper <>
                CType(_row.Item("Location4", DataRowVersion.Current), String).ToUpper Then rtn = True
        Else
            rtn = True
        End If
        Return rtn
    End Function
    ''' <summary>
    ''' Throws on the first rule that fails. The group is checked first, then uniqueness of the
    ''' resident ID, then the checks specific to each group.
    ''' </summary>
    Protected Overrides Sub Validate()
        If _row.EntityGroup < 1 Then Throw New TFValidationException("Group must be specified.")
        ' The duplicate resident ID check runs only when the parsed numeric part of the ID is
        ' positive. An ID made only of letters skips it.
        If _row.SSN > 0 Then
            Dim colRIDs As New FinancialEntityList
            colRIDs.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, _row.SSNString)
            For Each ent In colRIDs
                ' Any other entity with the same ID string counts as a duplicate, but only while
                ' the EntityID column is marked read-only on the table.
                If ent.ResidentIDString = _row.SSNString And ent.EntityID <> _row.EntityID _
                    And DataRow.Table.Columns("EntityID").ReadOnly = True Then
                    Throw New DuplicateInmateException(ent.ResidentIDString)
                End If
            Next
        End If
        Select Case _row.EntityGroup
            Case EntityGroupEnum.Resident
                If _row.LastName.Length < 1 Then Throw New TFValidationException("Last name must be specified.")
                ' A resident whose ID has no numeric part still passes, as long as the ID string
                ' itself is not blank.
                If _row.SSN < 1 Then
                    If _row.SSNString.Trim.Length < 1 Then Throw New TFValidationException("ID must be specified.")
                End If
            ' For site funds, any other entity returned by the name lookup is a duplicate.
            ' Comparing EntityIDs keeps an entity from clashing with its own saved row.
            Case EntityGroupEnum.SiteFund
                'Check name validations
                Dim fundNames As New FinancialEntityList
                fundNames.DBFind(True, FinancialEntityList.DBFindEnum.SiteFundName, Name)
                For Each item In fundNames
                    If item.EntityID <> EntityID Then Throw New DuplicateFundException
                Next
                If _row.Name.Length < 1 Then Throw New TFValidationException("Name must be specified.")

            ' Vendors follow the same rule: the lookup returns matching vendor names, and a hit
            ' other than this entity throws.
            Case EntityGroupEnum.Vendor
                'Check name validations
                Dim vendorList As New FinancialEntityList
                vendorList.DBFind(True, FinancialEntityList.DBFindEnum.VendorName, Name)
                For Each item In vendorList
                    If item.EntityID <> EntityID Then Throw New DuplicateVendorException
                Next
                If _row.Name.Length < 1 Then Throw New TFValidationException("Name must be specified.")
            ' Customers and customer sites both look up by the customer name query and raise the
            ' same duplicate exception.
            Case EntityGroupEnum.Customer
                'Check name validations
                Dim custList As New FinancialEntityList
                custList.DBFind(True, FinancialEntityList.DBFindEnum.CustomerName, Name)
                For Each item In custList
                    If item.EntityID <> EntityID Then Throw New DuplicateVendorException
                Next
                If _row.Name.Length < 1 Then Throw New TFValidationException("Name must be specified.")
            Case EntityGroupEnum.CustomerSite
                'Check name validations
                Dim custList As New FinancialEntityList
                custList.DBFind(True, FinancialEntityList.DBFindEnum.CustomerName, Name)
                For Each item In custList
                    If item.EntityID <> EntityID Then Throw New DuplicateVendorException
                Next
                If _row.Name.Length < 1 Then Throw New TFValidationException("Name must be specified.")

        End Select
    End Sub

    ''' <summary>
    ''' Persists the given rows through the shared DBSaveHandler, using the Entities table adapter
    ''' from the global database settings.
    ''' </summary>
    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        DBSaveHandler(GlobalSettings.Database.TableAdapters.Entities.DataAdapter, rows)
    End Sub

    ''' <summary>
    ''' Returns True when the current facility has at least one job assignment for this entity with
    ''' no payment in the window from the day after the last paid period up to today.
    ''' </summary>
    Public Function HasUnpaidPayroll() As Boolean
        Dim jobList As New JobAssignmentsList
        Dim startDate, endDate As Date
        Dim rtn As Boolean = False
        ' With no payroll history, GetLatestPayrollDate returns a fixed early date, so the window
        ' then stretches back to cover every assignment.
        startDate = GetLatestPayrollDate().AddDays(1)
        ' A latest period ending after today would give a start date later than the end date.
        ' Capping it to today gives a one-day window instead.
        If startDate > DateToday() Then startDate = DateToday()
        endDate = DateToday()
        jobList.DBFind(True, JobAssignmentsList.DBFindEnum.AllByEntityIDAndFacilityIDNoPaymentsInPeriod, EntityID, GlobalSettings.CurrentFacility.FacilityID, startDate, endDate, "")
        If jobList.Count > 0 Then rtn = True
        Return rtn
    End Function

    ''' <summary>
    ''' These handlers re-raise events from inner workers as this entity's own MaximumChanged,
    ''' ProgressUpdate and QBPostFailures events.
    ''' </summary>
    Private Sub MaximumChangedHandler(ByVal Max As Long)
        RaiseEvent MaximumChanged(Max)
    End Sub
    Private Sub ProgressUpdateHandler(ByVal Value As Long)
        RaiseEvent ProgressUpdate(Value)
    End Sub
    Private Sub QBPostFailuresHandler(ByVal Failures As String)
        RaiseEvent QBPostFailures(Failures)
    End Sub

#Region " Properties "
    ''' <summary>
    ''' Builds Name as last name, optional suffix, a comma, two spaces, first name and optional
    ''' middle initial. For example, "Smith", "Jr", "John" and "Quincy" give "Smith Jr,  John Q".
    ''' </summary>
    Private Sub UpdateName()
        Dim fName As String = _row.FirstName.Trim
        Dim lName As String = _row.LastName.Trim
        Dim minit As String
        Dim suffix As String
        ' Only the first character of the trimmed middle name is kept, and an empty middle name
        ' adds nothing, not even a space.
        If _row.MiddleName.Trim.Length > 0 Then minit = " " & _row.MiddleName.Trim.Substring(0, 1) Else minit = ""
        If _row.SurName.Trim.Length > 0 Then suffix = " " & _row.SurName.Trim Else suffix = ""
        Me.Name = lName & suffix & ",  " & fName & minit
    End Sub
    Public Property FirstName() As String
        Get
            Return _row.FirstName
        End Get
        Set(ByVal Value As String)
            ' Each name setter calls UpdateName after storing its value, so Name always reflects
            ' the latest parts.
            _row.FirstName = modMisc.TruncateStringForDB(_row, "FirstName", Value)
            UpdateName()

        End Set
    End Property
    Public Property MiddleName() As String
        Get
            Return _row.MiddleName
        End Get
        Set(ByVal Value As String)
            _row.MiddleName = TruncateStringForDB(_row, "MiddleName", Value)
            UpdateName()
        End Set
    End Property
    Public Property LastName() As String
        Get
            Return _row.LastName
        End Get
        Set(ByVal Value As String)
            _row.LastName = TruncateStringForDB(_row, "LastName", Value)
            ' Stores a SoundEx code of the last name next to it, kept in step on every change so
            ' that sound-alike searches stay current.
            _row.SoundexLastName = TruncateStringForDB(_row, "SoundexLastName", SoundEx(Value), False)
            UpdateName()
        End Set
    End Property

    Public Property SurName() As String
        Get
            Return _row.SurName
        End Get
        Set(ByVal Value As String)
            _row.SurName = TruncateStringForDB(_row, "SurName", Value)
            UpdateName()
        End Set
    End Property

    Public Property Location1() As String
        Get
            Return _row.Location1
        End Get
        Set(ByVal Value As String)
            ' Asterisks are removed after truncation, so a stored location can end up shorter than
            ' the column limit. The same applies to all four location setters.
            _row.Location1 = modMisc.TruncateStringForDB(_row, "Location1", Value).Replace("*", "")
        End Set
    End Property
    Public Property Location2() As String
        Get
            Return _row.Location2
        End Get
        Set(ByVal Value As String)
            _row.Location2 = TruncateStringForDB(_row, "Location2", Value).Replace("*", "")
        End Set
    End Property
    Public Property Location3() As String
        Get
            Return _row.Location3
        End Get
        Set(ByVal Value As String)
            _row.Location3 = TruncateStringForDB(_row, "Location3", Value).Replace("*", "")
        End Set
    End Property
    Public Property Location4() As String
        Get
            Return _row.Location4
        End Get
        Set(ByVal Value As String)
            _row.Location4 = TruncateStringForDB(_row, "Location4", Value).Replace("*", "")
        End Set
    End Property

    ''' <summary>
    ''' Sets the PIN to -1 to mark it as unassigned.
    ''' </summary>
    Public Sub AssignNegativePIN()
        _row.PIN = -1
    End Sub
    Public Property NegativePIN() As Integer
        Get
            Return _row.PIN
        End Get
        Set(ByVal Value As Integer)
            ' Assigning 0 is turned into -1, so a stored PIN is never 0 through this property.
            If Value = 0 Then
                AssignNegativePIN()
            Else
                _row.PIN = Value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Clears only the numeric ID part, leaving SSNString and SSNPrefix unchanged.
    ''' </summary>
    Public Sub ZeroSSN()
        _row.SSN = 0
    End Sub
    ''' <summary>
    ''' Stores the raw ID string, then splits it into an optional text prefix and a numeric part
    ''' kept in SSN, which Validate uses.
    ''' </summary>
    Public Property ResidentIDString() As String
        Get
            Return _row.SSNString.Trim
        End Get
        Set(ByVal Value As String)
            _row.SSNString = TruncateStringForDB(_row, "SSNString", Value)
            ' Clearing SSN and SSNPrefix first means a value that cannot be parsed leaves both
            ' empty rather than holding the previous ID.
            _row.SSN = 0    'must zero out the SSN to reset before anything else.
            _row.SSNPrefix = ""
            Try
                ' A fully numeric string goes straight into SSN with no prefix.
                If IsNumeric(_row.SSNString) Then
                    _row.SSN = CLng(_row.SSNString)
                Else
                    Dim counter As Integer
                    ' Scans forward for the first position from which IsInteger accepts the rest
                    ' of the string. For "AB12345", if IsInteger accepts "12345" at position 3,
                    ' SSN becomes 12345 and the prefix becomes "AB".
                    For counter = 1 To _row.SSNString.Length
                        If IsInteger(Mid(_row.SSNString, counter)) Then
                            _row.SSN = CLng(Mid(_row.SSNString, counter))
                            If counter > 1 Then
                                ' The prefix is everything before the numeric tail. It is set only
                                ' when at least one character comes before that tail.
                                _row.SSNPrefix = TruncateStringForDB(_row, "SSNPrefix", Mid(_row.SSNString, 1, counter - 1), False)
                            End If
                            Exit For
                        End If
                    Next
                End If
            Catch ex As Exception
                ' Any conversion failure, such as a numeric string too large for a Long, leaves
                ' SSN at 0 while the raw string stays stored.
                _row.SSN = 0    'must zero out the SSN to reset before anything else.
            End Try
        End Set
    End Property
    Public Property BookingID() As String
        Get
            Return _row.BookingID
        End Get
        Set(ByVal Value As String)
            _row.BookingID = modMisc.TruncateStringForDB(_row, "BookingID", Value, False)
        End Set
    End Property
    Public Property Race() As String
        Get
            Return _row.Race
        End Get
        Set(ByVal Value As String)
            _row.Race = TruncateStringForDB(_row, "Race", Value)
        End Set
    End Property
    ''' <summary>
    ''' Gender is stored as either "F" or "M".
    ''' </summary>
    Public Property Gender() As String
        Get
            Return _row.Gender
        End Get
        Set(ByVal Value As String)
            ' The input is trimmed and upper-cased, so " f " is stored as "F". Any other value,
            ' blank included, becomes "M".
            If Value.Trim.ToUpper = "F" Then
                _row.Gender = TruncateStringForDB(_row, "Gender", "F", False)
            Else
                _row.Gender = TruncateStringForDB(_row, "Gender", "M", False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Typed view of the same EthnicCode column that EthnicCodeInt exposes as a raw integer.
    ''' </summary>
    Public Property EthnicCode() As EthnicGroupEnum
        Get
            Return CType(_row.EthnicCode, EthnicGroupEnum)
        End Get
        Set(ByVal Value As EthnicGroupEnum)
            _row.EthnicCode = Value
        End Set
    End Property
    Public Property EthnicCodeInt() As Integer
        Get
            Return _row.EthnicCode
        End Get
        Set(ByVal Value As Integer)
            _row.EthnicCode = Value
        End Set
    End Property
    Public Property Birthday() As Date
        Get
            Return _row.Birthday
        End Get
        Set(ByVal Value As Date)
            ' A date outside the accepted window, which includes its lower bound and excludes its
            ' upper bound, is silently ignored and the existing birthday is kept.
            If Value >= CDate("1/1/1800") And Value < CDate("1/1/2050") Then _row.Birthday = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Takes the pay period end date of the first row returned by the latest-for-entity payroll
    ''' query. With no rows it returns a fixed early date, which HasUnpaidPayroll relies on.
    ''' </summary>
    Public Function GetLatestPayrollDate() As Date
        Dim plist As New PayrollDetailList
        Dim lastDate As Date
        plist.DBFind(True, PayrollDetailList.DBFindEnum.LatestForEntityID, EntityID)
        If plist.Count > 0 Then
            lastDate = plist.Item(0).PayPeriodEndDate
        Else
            lastDate = #1/1/1900#
        End If
        Return lastDate

    End Function

    ''' <summary>
    ''' Returns the first customer detail found for this EntityID, or Nothing when there is none,
    ''' which GetCustomerIOPath handles.
    ''' </summary>
    Public Function GetCustomerDetail() As CustomerDetail
        Dim clist As New CustomerDetailList
        Dim rtn As CustomerDetail
        clist.DBFind(CustomerDetailList.DBFindEnum.ByEntityID, EntityID)
        If clist.Count > 0 Then
            rtn = clist.Item(0)
        Else
            rtn = Nothing
        End If
        Return rtn
    End Function

    ''' <summary>
    ''' Writes this customer site's product price list into the caller's stream. Unlike
    ''' ExportCustomerPriceList, it does not check the export option first.
    ''' </summary>
    Public Sub ExportPriceListStream(ByRef mStream As MemoryStream)
        Dim detail As CustomerDetail
        Dim plist As PriceListList
        Dim pricelist As PriceList

        ' The customer detail comes from the cached site details in GlobalSettings, not from a
        ' database query.
        detail = GlobalSettings.CustomerSiteDetails.Find(CInt(EntityID))
        plist = New PriceListList

        pricelist = Nothing
        ' When the detail's price list ID matches no price list, nothing is written to the stream.
        plist.DBFind(PriceListList.DBFindEnum.ByID, detail.PriceListID)
        If plist.Count > 0 Then pricelist = plist.Item(0)
        If Not IsNothing(pricelist) Then
            'Load Customer Product List
            Dim productList As New ProductPriceList
            productList.DBFind(True, ProductPriceList.DBFindEnum.ByPriceListID, detail.PriceListID)
            ' The shared price cache entry for this price list is replaced with the freshly loaded
            ' prices, so the export and later callers see current data.
            If IsNothing(GlobalSettings.CustomerSitePrices(detail.PriceListID)) Then
                GlobalSettings.CustomerSitePrices.Add(detail.PriceListID, productList)
            Else
                GlobalSettings.CustomerSitePrices.Item(detail.PriceListID) = productList
            End If

            Dim export As New TFProductIO
            Dim LoadedUPCList As Boolean = False
            ' A UPC list that is missing or empty is loaded here, and the flag records that this
            ' call did the loading.
            If IsNothing(GlobalSettings.AllUPCs) OrElse GlobalSettings.AllUPCs.Count <= 0 Then
                GlobalSettings.LoadUPCs()
                LoadedUPCList = True
            End If
            export.PreloadDatabaseLookups(Me, detail, GlobalSettings.AllUPCs, GlobalSettings.SiteProductGroups, pricelist,
                                              CType(GlobalSettings.CustomerSitePrices(detail.PriceListID), ProductPriceList), GlobalSettings.AllProducts)
            export.ExportProductList(Me, TFProductIO.TFProductFileType.Products, mStream, False, False, True)
            ' The UPC list is cleared only if this call loaded it. A list that was already loaded
            ' stays cached.
            If LoadedUPCList Then GlobalSettings.AllUPCs = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Resolves the site's price list and refreshes its cached prices, then delegates to the
    ''' overload below. When no price list is found, nothing is exported.
    ''' </summary>
    Public Function ExportCustomerPriceList()
        Dim detail As CustomerDetail
        Dim plist As PriceListList
        Dim pricelist As PriceList

        detail = GlobalSettings.CustomerSiteDetails.Find(CInt(EntityID))
        plist = New PriceListList

        pricelist = Nothing
        plist.DBFind(PriceListList.DBFindEnum.ByID, detail.PriceListID)
        If plist.Count > 0 Then pricelist = plist.Item(0)
        If Not IsNothing(pricelist) Then
            'Load Customer Product List
            Dim productList As New ProductPriceList
            productList.DBFind(True, ProductPriceList.DBFindEnum.ByPriceListID, detail.PriceListID)
            If IsNothing(GlobalSettings.CustomerSitePrices(detail.PriceListID)) Then
                GlobalSettings.CustomerSitePrices.Add(detail.PriceListID, productList)
            Else
                GlobalSettings.CustomerSitePrices.Item(detail.PriceListID) = productList
            End If
            Return ExportCustomerPriceList(detail, pricelist)
        Else
        End If


    End Function
    ''' <summary>
    ''' Only customer sites may export. Nothing is written unless product file export is enabled in
    ''' the user options.
    ''' </summary>
    Public Function ExportCustomerPriceList(ByVal CustDetail As CustomerDetail, ByVal PList As PriceList)
        If EntityGroup <> EntityGroupEnum.CustomerSite Then Throw New ArgumentException("Pricelist is only valid for customer sites.")

        ' Preloads every lookup the writer needs from the global caches, then writes the default
        ' product file for this entity.
        If GlobalSettings.UserOptions.EnableProductFileExport = True Then
            Dim export As New TFProductIO
            Dim LoadedUPCList As Boolean = False
            If IsNothing(GlobalSettings.AllUPCs) OrElse GlobalSettings.AllUPCs.Count <= 0 Then
                GlobalSettings.LoadUPCs()
                LoadedUPCList = True
            End If
            export.PreloadDatabaseLookups(Me, CustDetail, GlobalSettings.AllUPCs, GlobalSettings.SiteProductGroups, PList,
                                      CType(GlobalSettings.CustomerSitePrices(CustDetail.PriceListID), ProductPriceList), GlobalSettings.AllProducts)
            export.ExportProductList(Me)
            If LoadedUPCList Then GlobalSettings.AllUPCs = Nothing

        End If
    End Function
    ''' <summary>
    ''' Writes the vending machine file for a customer site, using this entity as the customer.
    ''' </summary>
    Public Function ExportCustomerVendingMachines()
        If EntityGroup <> EntityGroupEnum.CustomerSite Then Throw New ArgumentException("Pricelist is only valid for customer sites.")
        ' The onsite customer configured in the user options is skipped without exporting
        ' anything.
        If EntityID = GlobalSettings.UserOptions.OnsiteCustomerID Then Exit Function
        If GlobalSettings.UserOptions.EnableVendingMachineFileExport = True Then
            Dim vio As New TFVendingMachineIO
            vio.Customer = Me
            vio.ExportVendingMachines()
        End If
    End Function

    ''' <summary>
    ''' Same flow as ExportCustomerPriceList, but keyed by the site's bulk price list ID instead of
    ''' its regular price list ID.
    ''' </summary>
    Public Function ExportCustomerVendorProducts()
        Dim detail As CustomerDetail
        Dim plist As PriceListList
        Dim pricelist As PriceList

        detail = GlobalSettings.CustomerSiteDetails.Find(CInt(EntityID))
        plist = New PriceListList

        pricelist = Nothing
        ' Both the price list lookup and the cache entry use BulkPricelistID, so the vendor
        ' product export reads the bulk prices.
        plist.DBFind(PriceListList.DBFindEnum.ByID, detail.BulkPricelistID)
        If plist.Count > 0 Then pricelist = plist.Item(0)
        If Not IsNothing(pricelist) Then
            'Load Customer Product List
            Dim productList As New ProductPriceList
            productList.DBFind(True, ProductPriceList.DBFindEnum.ByPriceListID, detail.BulkPricelistID)
            If IsNothing(GlobalSettings.CustomerSitePrices(detail.BulkPricelistID)) Then
                GlobalSettings.CustomerSitePrices.Add(detail.BulkPricelistID, productList)
            Else
                GlobalSettings.CustomerSitePrices.Item(detail.BulkPricelistID) = productList
            End If
            Return ExportCustomerVendorProducts(detail, pricelist)
        Else
        End If
    End Function
    ''' <summary>
    ''' Loads UPCs when needed, preloads lookups using the bulk price list's cached prices and
    ''' writes the vendor products file. There is no option check here.
    ''' </summary>
    Public Function ExportCustomerVendorProducts(ByVal CustDetail As CustomerDetail, ByVal PList As PriceList)
        If EntityGroup <> EntityGroupEnum.CustomerSite Then Throw New ArgumentException("Pricelist is only valid for customer sites.")
        Dim LoadedUPCList As Boolean = False
        If IsNothing(GlobalSettings.AllUPCs) OrElse GlobalSettings.AllUPCs.Count <= 0 Then
            GlobalSettings.LoadUPCs()
            LoadedUPCList = True
        End If
        Dim io As New TFProductIO
        io.PreloadDatabaseLookups(Me, CustDetail, GlobalSettings.AllUPCs, GlobalSettings.SiteProductGroups, PList,
                                  CType(GlobalSettings.CustomerSitePrices(CustDetail.BulkPricelistID), ProductPriceList),
                                  GlobalSettings.AllProducts)
        io.ExportProductList(Me, TFProductIO.TFProductFileType.VendorProducts)
        If LoadedUPCList Then GlobalSettings.AllUPCs = Nothing
    End Function
    ''' <summary>
    ''' Credit reasons are exported only for customer sites, and only when running as a warehouse
    ''' with credit reason use enabled for order credit inventory.
    ''' </summary>
    Public Function ExportCustomerCreditReasons()
        If EntityGroup <> EntityGroupEnum.CustomerSite Then Throw New ArgumentException("CustomerReasons are only valid for customer sites.")
        If GlobalSettings.UserOptions.IsWarehouse = True And GlobalSettings.UserOptions.OrderCreditReasonInventoryUseCreditReasons = True Then
            Dim io As New TFCreditReasonIO
            io.ExportCreditReasonList(Me)
        End If
    End Function
    ''' <summary>
    ''' Finds the customer site's import folder and, if asked, creates it.
    ''' </summary>
    Public Function GetCustomerIOPath(ByVal AutoCreate As Boolean) As String
        If EntityGroup <> EntityGroupEnum.CustomerSite Then Throw New ArgumentException("GetCustomerIOPath is available only to site customers.")
        Dim detail As CustomerDetail
        Dim io As String

        detail = GetCustomerDetail()
        ' With no customer detail, the global customer import path is used.
        If detail Is Nothing Then
            io = GlobalSettings.UserOptions.CustomerImportPath
        Else
            If detail.ImportFolder.Length > 0 Then
                io = detail.ImportFolder
            Else
                ' Without a custom import folder, the site's code becomes a subfolder of the
                ' global path. For example, code 105 gives the import path combined with "105".
                io = Path.Combine(GlobalSettings.UserOptions.CustomerImportPath, detail.Code.ToString)
            End If
        End If

        ' DirectoryInfo.Create also builds any missing parent folders, and nothing happens when
        ' the folder already exists.
        If AutoCreate = True Then
            Dim di As New System.IO.DirectoryInfo(io)
            If di.Exists = False Then di.Create()
        End If

        Return io
    End Function
    ''' <summary>
    ''' Only inventory entities qualify. Returns the cached product list stored in GlobalSettings
    ''' under this EntityID.
    ''' </summary>
    Public Function GetInventoryProducts() As InventoryProductList
        If EntityGroup <> EntityGroupEnum.Inventory Then Throw New Exception("Inventory Product list can only be obtained for inventory entities. ")
        Return CType(GlobalSettings.InventoryProducts(EntityID), InventoryProductList)
    End Function

    '------------------------------------------------------------------------------------
    ' Entity Set assignments code
    '-----------------------------------------------------------------------------------
    Public Function IsMember(ByVal EntitySetID As Integer) As Boolean
        Dim aList As EntitySetAssignmentList
        Dim rtn As Boolean = False

        'Make sure to let the list handle all of the distint checking.
        'Seems clumsy to repeat.  Here it just returns the count.  
        'It should never be > 1.
        aList = New EntitySetAssignmentList
        ' Loads every assignment for the set, then narrows it to this entity with a row filter.
        ' Membership is True when any row remains.
        aList.DBFind(EntitySetAssignmentList.DBFindEnum.ByEntitySetID, EntitySetID)
        If aList.Count > 0 Then
            ' The filter expression is built from the numeric EntityID, for example "EntityID =
            ' 42", and keeps only current rows.
            aList.ActivateFilter("EntityID = " & EntityID, "", DataViewRowState.CurrentRows)
            If aList.Count > 0 Then rtn = True
        End If

        Return rtn
    End Function

    ''' <summary>
    ''' Acts on the resident passed in, not on this entity. It runs only when the
    ''' close-bonds-on-release option is on.
    ''' </summary>
    Public Sub CloseActiveBondsIfCloseBondsOnRelease(ByVal ResidentEntityID As Integer)

        'creating list of Active bonds for the resident (including internal postings)
        If GlobalSettings.UserOptions.CloseBondsOnRelease = True Then
            ' Each active bond transaction for the resident, internal postings included, is closed
            ' through its own CloseBondOnRelease.
            Dim tlist As New TransactionList
            tlist.DBFind(True, TransactionList.DBFindEnum.BondsActiveByEntityID, ResidentEntityID)
            If tlist.Count > 0 Then
                For Each item In tlist
                    item.CloseBondOnRelease()
                Next
            End If
        End If
    End Sub
End Class
