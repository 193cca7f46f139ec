Imports System.Reflection

''' <summary>
''' The OMR scan: order sheets read by the scanner (the OMR scanner stand-in, whose hopper is a
''' file) or replayed from a scan file become the scanned residents' orders. A sheet's record holds
''' the resident's ID at column 40 and order entries (4-digit order code, 2-digit quantity) from
''' column 49.
''' </summary>
<Collection("Program")>
Public Class OmrScanTests

    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    ''' <summary>
    ''' A resident with a numeric ID and a product of a free order code, stocked and priced on the
    ''' onsite customer's list of the commissary fund the scan sells from.
    ''' </summary>
    Private Shared Function NewResidentAndProduct(ByRef Product As Product) As FinancialEntity
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("OMR" & New Random().Next(100000, 999999).ToString, FinancialEntity.EntityGroupEnum.Resident, 2000)
        ProductOrderScreenTests.SetUpCommissary()
        Globals.GlobalSettings.LoadInventoryLocations()
        Dim Code As Integer
        Do
            Code = New Random().Next(7000, 7999)
        Loop Until Globals.GlobalSettings.SiteProducts.Find(ProductList.FindEnum.ByOrderCode, Code.ToString) Is Nothing
        Product = OrderKioskTests.Stocked("SCAN SOAP", Code, Globals.GlobalSettings.OnsiteCustomer.GetPricelist, 100)
        Globals.GlobalSettings.LoadSiteProducts()
        Globals.GlobalSettings.LoadInventoryLocations()
        Return Resident
    End Function

    ''' <summary>The sheet's record: the resident's ID at 40, then one entry of the product.</summary>
    Private Shared Function Sheet(ByVal Resident As FinancialEntity, ByVal Product As Product, ByVal Quantity As Integer) As String
        Dim Entries As String = Product.OrderCode.ToString("0000") & Quantity.ToString("00")
        Return New String(" "c, 40) & Resident.ResidentIDString.Substring(3).PadRight(9) & Entries.PadRight(46 * 6)
    End Function

    Private Shared Function Orders(ByVal Resident As FinancialEntity) As PreorderList
        Dim l As New PreorderList
        l.DBFind(True, PreorderList.DBFindEnum.EntityUnposted, Resident.EntityID)
        Return l
    End Function

    <Fact>
    Public Sub TestScanReplaysTheScanFileIntoTheResidentsOrder()
        Dim SavedFund As Long = Globals.GlobalSettings.UserOptions.DefaultSaleEntityID, SavedCustomer As Long = Globals.GlobalSettings.UserOptions.OnsiteCustomerID
        Dim DriveC As String = Path.Combine(Environment.CurrentDirectory, "C:")
        Dim MadeDriveC As Boolean = Not Directory.Exists(DriveC)
        Dim Window As ScreenEntries = Nothing
        Try
            Dim Product As Product = Nothing
            Dim Resident As FinancialEntity = NewResidentAndProduct(Product)
            Directory.CreateDirectory(DriveC)
            File.WriteAllText(Path.Combine(DriveC, "ScanTest.txt"), Sheet(Resident, Product, 3) & vbCrLf)
            Window = New ScreenEntries
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "TestScan"))
            Dim Made As PreorderList = Orders(Resident)
            Assert.Equal(1, Made.Count)
            Assert.Equal(Product.ProductID, Made(0).ProductID)
        Finally
            If Window IsNot Nothing Then Window.Close()
            Globals.GlobalSettings.UserOptions.DefaultSaleEntityID = SavedFund
            Globals.GlobalSettings.UserOptions.OnsiteCustomerID = SavedCustomer
            Globals.GlobalSettings.LoadCustomerSites()
            File.Delete(Path.Combine(DriveC, "ScanTest.txt"))
            If MadeDriveC AndAlso Not Directory.EnumerateFileSystemEntries(DriveC).Any Then Directory.Delete(DriveC)
        End Try
    End Sub

    <Fact>
    Public Sub ScanOnTheOrdersScreenMakesTheOrdersOfTheSheetsInTheScanner()
        Dim SavedFund As Long = Globals.GlobalSettings.UserOptions.DefaultSaleEntityID, SavedCustomer As Long = Globals.GlobalSettings.UserOptions.OnsiteCustomerID
        Dim SavedConfigured As Boolean = Globals.GlobalSettings.UserOptions.ScannerConfigured
        Dim SharedFolder As String = Globals.GlobalSettings.StationConfig.SharedFolder
        ' The scanning application's file, which the build ships beside Lockdown.exe and the scan
        ' copies to the shared folder when absent; from the program's folder, which under the test
        ' runner is the runner's, so the test copies it.
        Dim Application As String = Path.Combine(SharedFolder, "z" & Globals.GlobalSettings.UserOptions.ScanApplication.ToString.PadLeft(3, "0"c) & ".sds")
        Dim Shipped As String = Path.Combine(Path.GetDirectoryName(GetType(Form1).Assembly.Location), Path.GetFileName(Application))
        Dim MadeApplication As Boolean = Not File.Exists(Application)
        Dim Window As ScreenEntries = Nothing
        Try
            Dim Product As Product = Nothing
            Dim Resident As FinancialEntity = NewResidentAndProduct(Product)
            File.Copy(Shipped, Application, True)
            ' The scanner was configured from the options, and the sheet waits in its hopper.
            Globals.GlobalSettings.UserOptions.ScannerConfigured = True
            modScan.myScanMgr = Nothing
            File.WriteAllText(Path.Combine(SharedFolder, "ScannerHopper.txt"), Sheet(Resident, Product, 2) & vbCrLf)
            Window = New ScreenEntries
            Window.Watch(Sub()
                             Dim Bar As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar = MainWindowTests.Find(Of Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar)(Window.MainForm, "UltraExplorerBar1")
                             ScreenEntries.ClickItem(Window.MainForm, Bar, "Edit Orders")
                             Dim Residents As ucResidentOrders = DirectCast(Window.TopScreen(), ucResidentOrders)
                             Residents.GetType.GetMethod("cmdScan_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Residents, {Residents, EventArgs.Empty})
                             ' The scanner's events come on the window's message loop.
                             For i As Integer = 1 To 5
                                 Windows.Forms.Application.DoEvents()
                             Next
                             Assert.Equal("1", Residents.Controls.Find("lblScanSheet", True).Single().Text)
                         End Sub)
            Dim Made As PreorderList = Orders(Resident)
            Assert.Equal(1, Made.Count)
            Assert.Equal(Product.ProductID, Made(0).ProductID)
            Assert.Equal(2, Made(0).Quantity)
        Finally
            If Window IsNot Nothing Then Window.Close()
            modScan.myScanMgr = Nothing
            Globals.GlobalSettings.UserOptions.ScannerConfigured = SavedConfigured
            Globals.GlobalSettings.UserOptions.DefaultSaleEntityID = SavedFund
            Globals.GlobalSettings.UserOptions.OnsiteCustomerID = SavedCustomer
            Globals.GlobalSettings.LoadCustomerSites()
            File.Delete(Path.Combine(SharedFolder, "ScannerHopper.txt"))
            If MadeApplication Then File.Delete(Application)
        End Try
    End Sub

End Class
