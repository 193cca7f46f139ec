' Declares the option enums that report callers pass in, and a set of report runners that share
' one pattern: load lists from the database, assign them with a title and subtitle to a report
' object, then pass it to ShowReport with the chosen destination. Most runners only fill data and
' do no calculation; the inventory totals runner gathers the most, loading stock records for each
' location and several detail lists over one date range. GetReportRowColor is the one piece of
' shared state, a Shade flag owned by the calling report and flipped on each visible detail row to
' stripe rows.
Option Explicit On
Option Strict On
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Export.Pdf

Imports libLockdown
Imports libLockdown.modMisc
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D

Partial Module modReports

    ''' <summary>
    ''' Members count up from 0; Product is given the value of ByCode, so both equal 0 and a Select
    ''' Case or comparison cannot tell them apart.
    ''' </summary>
    Public Enum InventorySortOrder
        ByCode
        ByDescription
        ByStockLocation
        ByProductGroup
        ByBinLocation
        BinLocationsOnly
        ''' <summary>The product order, which is the code order.</summary>
        Product = ByCode
    End Enum

    Public Enum InvoiceRunModeEnum
        All
        Local
        Online
    End Enum

    Public Enum WebOrderBatchReportsEnum
        WebOrderBatches
        WebOrderBatchResidents
        WebOrderDetails
    End Enum

    ''' <summary>
    ''' Values start at 1, so a default-initialized variable of this type holds 0, which matches no
    ''' member.
    ''' </summary>
    Public Enum InventoryListType
        AllProducts = 1
        ActiveProducts = 2
        InactiveProducts = 3
        AllNonKitProducts = 4
        AllActiveNonKitProducts = 5
        AllInactiveNonKitProducts = 6
        AllActiveKitProducts = 7
        AllInactiveKitProducts = 8
        AllKitProducts = 9
        ''' <summary>Products with stock on hand.</summary>
        OnHand = 10
    End Enum

    ''' <summary>
    ''' Each Void member is its base member plus 10, for example CommissaryCheck 2 and
    ''' CommissaryCheckVoid 12; value 9 is not used.
    ''' </summary>
    Public Enum BankAnalysisTypes
        WithdrawalCheck = 0
        ReceivableDisbursementCheck = 1
        CommissaryCheck = 2
        ReleaseCheck = 3
        DebitRelease = 4
        OtherWithdrawals = 5
        CashCheckMODeposit = 6
        OtherDeposits = 7
        OtherCredits = 8
        WithdrawalCheckVoid = 10
        ReceivableDisbursementCheckVoid = 11
        CommissaryCheckVoid = 12
        ReleaseCheckVoid = 13
        DebitReleaseVoid = 14
        OtherWithdrawalsVoid = 15
        CashCheckMODepositVoid = 16
        OtherDepositsVoid = 17
        OtherCreditsVoid = 18
    End Enum

    ''' <summary>
    ''' Value 2 is not assigned to any member, so AllChecks is 3 rather than 2.
    ''' </summary>
    Public Enum CheckReportType
        Posting = 0
        FundChecks = 1
        AllChecks = 3
        VoidedChecks = 4
        PostingIncludeACH = 5
    End Enum

    Public Enum CollectView
        Include
        Exclude
        Only
    End Enum

    Public Enum CreditView
        ShowAll
        ShowNonCredits
        ShowCredits
    End Enum

    Public Enum IndigentView
        Include
        Exclude
        Only
    End Enum

    ''' <summary>
    ''' Values skip 3, so casting an integer from 0 to 5 does not always land on a named member.
    ''' </summary>
    Public Enum ReportExportType
        HTML = 0
        PDF = 1
        XLS = 2
        Tiff = 4
        RTF = 5
    End Enum

    Public Enum ResidentEmailChoiceSortOrder
        SSN
        Name
        Location
    End Enum

    Public Enum ResidentListType
        PrimaryList
        primaryCurrentResidents
        PrimaryFormerResidents
        AllResidents
        CurrentResidents
        FormerResidents
    End Enum

    Public Enum SortOrder
        ByID
        ByName
        ByHousing
    End Enum

    Public Enum VendingView
        Include
        Exclude
        Only
    End Enum

    ''' <summary>
    ''' Orders rptGroupMoneyReceipt.ReportModel objects by ascending ResidentID for the non-generic
    ''' IComparer sorts; CType throws InvalidCastException if either argument is another type.
    ''' </summary>
    Private Class GroupMoneyReceiptComparer
        Implements IComparer
        Public Function Compare(x As Object, y As Object) As Integer Implements IComparer.Compare
            Dim X1 As rptGroupMoneyReceipt.ReportModel = CType(x, rptGroupMoneyReceipt.ReportModel)
            Dim Y1 As rptGroupMoneyReceipt.ReportModel = CType(y, rptGroupMoneyReceipt.ReportModel)
            ' Returns -1, 1 or 0 as x has the lower, higher or same ResidentID.
            Return If(X1.ResidentID < Y1.ResidentID, -1, If(X1.ResidentID > Y1.ResidentID, 1, 0))
        End Function
    End Class
    ''' <summary>
    ''' Loads products sorted by product group, the stock records of each chosen location, and six
    ''' detail lists for the dtStart to dtEnd range, each selected by detail type, then hands all of
    ''' them to the report, which matches them up per product.
    ''' </summary>
    Public Sub RunInventoryAnalysisTotalsReport(Destination As ViewPrintEnum,
                                                            List As InventoryListType,
                                                            InventoryLocations As FinancialEntityList,
                                                            dtStart As Date,
                                                            dtEnd As Date)
        Dim Report As New rptINVInventoryAnalysisTotals
        Dim InventoryProducts As New ProductList
        Dim Products As New InventoryProductList
        Dim InventoryProductList_ProductsReceved As New InventoryDetailList
        Dim InventoryProductList_ProductsC As New InventoryDetailList
        Dim InventoryProductList_ProductsR As New InventoryDetailList
        Dim InventoryProductList_ProductsSold As New InventoryDetailList
        Dim InventoryProductList_VendorReturns As New InventoryDetailList
        Dim InventoryProductList_AdjustedReceived As New InventoryDetailList
        Dim InventoryProductList_Lost As New InventoryDetailList
        ' These parenthesized lists are passed unchanged as the last DBFindV2 argument; the two
        ' calls below use the same type argument and differ only in the list, splitting one detail
        ' type into two report columns.
        Dim ReversalCommand = "(0,2,3,4)"
        Dim DonationCommand = "(1)"
        Dim LostdammageCommand = "(5,6)"
        InventoryProducts = GetInventoryProductList(List, InventorySortOrder.ByProductGroup, InventoryLocations)

        Report.InventoryLocations = InventoryLocations
        Report.Products = InventoryProducts
        Report.StartDate = dtStart
        Report.EndDate = dtEnd
        ' The stock records of the locations reported on: the report finds one for each product.
        For Each Location As FinancialEntity In InventoryLocations
            Products.DBFind(False, InventoryProductList.DBFindEnum.ByInventoryID, Location.InventoryID)
        Next
        ' Each DBFind here selects one InventoryDetailType between dtStart and dtEnd, so every
        ' report column comes from its own list.
        InventoryProductList_ProductsReceved.DBFind(True, InventoryDetailList.DBFindEnum.ByType, InventoryDetail.InventoryDetailType.InventoryReceipt, dtStart, dtEnd)
        InventoryProductList_ProductsR.DBFind(True, InventoryDetailList.DBFindEnum.ByType, InventoryDetail.InventoryDetailType.InventoryAdjustmentCount, dtStart, dtEnd)
        InventoryProductList_AdjustedReceived.DBFindV2(True, InventoryDetailList.DBFindEnum.ByTypeAndTransactionAddTypeNoVoids, 3, dtStart, dtEnd, LostdammageCommand) 'Only show lost & Damage
        InventoryProductList_VendorReturns.DBFind(True, InventoryDetailList.DBFindEnum.ByType, InventoryDetail.InventoryDetailType.InventoryAdjustmenVendorReturn, dtStart, dtEnd)
        InventoryProductList_ProductsC.DBFindV2(True, InventoryDetailList.DBFindEnum.ByTypeAndTransactionAddTypeNoVoids, 3, dtStart, dtEnd, ReversalCommand) ' show all that are tied to a reversal application
        InventoryProductList_ProductsSold.DBFind(True, InventoryDetailList.DBFindEnum.ByType, InventoryDetail.InventoryDetailType.InventorySale, dtStart, dtEnd)
        Report.InventoryProducts = Products
        Report.InventoryProductsReceived = InventoryProductList_ProductsReceved
        Report.InventoryProductsAdjustedC = InventoryProductList_ProductsC
        Report.InventoryProductsAdjustedR = InventoryProductList_ProductsR
        Report.InventoryProductSales = InventoryProductList_ProductsSold
        Report.InventoryProductsAdjustedReceived = InventoryProductList_AdjustedReceived
        Report.InventoryProductsVendorReturns = InventoryProductList_VendorReturns

        Report.Title = "Inventory Analysis Totals"
        ' The time of each bound is printed as well as the date, since dtStart and dtEnd may carry
        ' times that change which details fall in range.
        Report.SubTitle = DisplayInventoryListType(, List) & " Between " _
                          & dtStart.ToShortDateString & " " & dtStart.ToShortTimeString _
                          & " and " _
                          & dtEnd.ToShortDateString & " " & dtEnd.ToShortTimeString
        ShowReport(Destination, Report)
    End Sub
    ''' <summary>
    ''' Lists a resident only if the configured sensitive restriction matches them and the first
    ''' match is active today; each row holds the ID, name and sensitive ID formatted as parsed from
    ''' settings.
    ''' </summary>
    Public Sub RunSensitiveSearchIDReport(Destination As ViewPrintEnum, Residents As FinancialEntityList)
        Dim ReportData = New List(Of rptSensitiveSearchID.ReportModel)
        ' Parsed once before the loop and reused for each resident's SensitiveSearchID.
        Dim SensitiveFormat = libLockdown.modMisc.ParseSensitiveSearchFormat()
        Dim SensitiveSearchRestriction As New RestrictionCheck(Globals.GlobalSettings.UserOptions.ResidentXMLExportSensitiveRestrictionID)
        For Each TargetResident In Residents
            Dim Restrictions = SensitiveSearchRestriction.RestrictionMatches(TargetResident)
            If Restrictions.Count > 0 Then
                ' Only the first match decides; later matches in Restrictions are not examined.
                If Restrictions(0).IsActiveToday() Then
                    Dim RecordRow As New rptSensitiveSearchID.ReportModel
                    RecordRow.ResID = TargetResident.ResidentIDString
                    RecordRow.ResName = TargetResident.Name
                    RecordRow.SensitiveID = TargetResident.SensitiveSearchID(SensitiveFormat)
                    ReportData.Add(RecordRow)
                End If
            End If
        Next
        Dim Report As New rptSensitiveSearchID
        Report.Title = "Sensitive Search IDs"
        Report.SubTitle = "Current Residents on " + DateToday.ToLongDateString
        Report.ReportData = ReportData
        ShowReport(Destination, Report)
    End Sub


    ''' <summary>
    ''' Requires VendLocationID to find a location: with no match, Item(0) fails before any report
    ''' is built.
    ''' </summary>
    Public Sub RunVendingLocationsReport(Destination As ViewPrintEnum, VendLocationID As Integer)
        'exports all the products from a given vending location.
        Dim VendList As New VendingLocationList
        VendList.DBFind(True, VendingLocationList.DBFindEnum.ByVendingLocationID, VendLocationID)

        Dim ThisLocation As VendingLocation = VendList.Item(0)
        ' Details must be loaded here before DetailList is read, as the product lookup below is
        ' built from them.
        ThisLocation.LoadDetails()

        Dim VendDetails As VendingLocationDetailList = ThisLocation.DetailList
        Dim ProductList As New ProductList
        ' Products are fetched by the ID list built from the details, so the report can look up
        ' each slot's product.
        ProductList.DBFind(True, ProductList.DBFindEnum.ProductIDList, VendDetails.BuildList(VendingLocationDetailList.BuildListEnum.Products))

        Dim r As New rptVendingLocations
        r.Title = "Vending Machine Products"
        r.SubTitle = String.Format("For {0} on {1}", ThisLocation.LocationName, DateNow())
        r.VendLocations = VendDetails
        r.Products = ProductList

        ShowReport(Destination, r)

    End Sub

    ''' <summary>
    ''' An empty ExportErrors string shows nothing; otherwise the text is shown as a generic report,
    ''' always to the screen whatever the caller wants.
    ''' </summary>
    Public Sub RunSDCErrorsReport(ExportErrors As String)
        If Not ExportErrors = "" Then
            Dim Report As New rptGeneric
            Report.Title = "SDC Export Errors"
            Report.SubTitle = "As of " + Today.ToShortDateString
            Report.Text = ExportErrors
            ShowReport(ViewPrintEnum.View, Report)
        End If
    End Sub

    Public Sub RunAccountForfeituresNotDisbursedReport(Destination As ViewPrintEnum, _StartDate As Date, _EndDate As Date)
        Dim Transactions As New TransactionList
        Dim ForfeitureAcct As FinancialEntity = Globals.GlobalSettings.SiteFunds.Find(Globals.GlobalSettings.UserOptions.ForfeitureEntityID)
        ' With no forfeiture fund set, a message is shown but the method goes on with an empty
        ' transaction list and still shows the report.
        If IsNothing(ForfeitureAcct) Then
            MsgBox("Account Forfeiture Fund Not Set")
        Else
            Transactions.DBFind(True, TransactionList.DBFindEnum.ByIDReversable, Globals.GlobalSettings.UserOptions.ForfeitureEntityID)
        End If

        Dim ForfeitureResidents As New FinancialEntityList
        ' Loads the residents named as primary entity on the forfeiture transactions.
        ForfeitureResidents.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, Transactions.BuildPrimaryEntityIDList)

        'Filter residents list
        ForfeitureResidents.ActivateFilter("IsActive = 1")
        ' Built from the resident list after its IsActive filter is set, so transactions keep only
        ' those whose primary entity is in that list.
        Transactions.ActivateFilter(String.Format("PrimaryEntityID IN {0}", ForfeitureResidents.BuildEntityIDListString))


        'Active only
        Dim rp As New rptAccountForfeituresNotDisbursed
        rp.Transactions = Transactions
        rp.Title = "Active Residents w/ Forfeiture Not Disbursed"
        ' Only the subtitle uses these dates.
        rp.SubTitle = String.Format("From {0} to {1}", _StartDate.ToShortDateString, _EndDate.ToShortDateString)
        ShowReport(Destination, rp)
    End Sub
    ''' <summary>
    ''' Shade flips only for visible details, so hidden rows do not break the stripes: starting
    ''' False, the first visible row sets it True and gets White, the next sets it False and gets
    ''' Gainsboro. A hidden detail returns Nothing, which for the Color structure is Color.Empty,
    ''' and leaves Shade unchanged.
    ''' </summary>
    Public Function GetReportRowColor(Detail As GrapeCity.ActiveReports.SectionReportModel.Detail, ByRef Shade As Boolean) As Color
        'change the color of the specified detail section
        'Detail is a ActiveReports Detail section
        'Shade is a variable in your report that you AND OTHER DETAILS will pass to this function to
        'determine what the new color is going to be.
        If Detail.Visible Then
            Shade = Not Shade
            If Shade = False Then
                Return Color.Gainsboro
            Else
                Return Color.White
            End If
        Else
            Return Nothing
        End If
    End Function

End Module
