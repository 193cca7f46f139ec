''' <summary>
''' The visitor, bond, interface (imports/exports) and testing entries of the main window, and a
''' resident roster imported from its menu.
''' </summary>
<Collection("Program")>
Public Class InterfaceScreenTests

    ''' <summary>
    ''' The ProgramFixture parameter is not used. Taking it ties the class to the shared Program
    ''' collection.
    ''' </summary>
    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    <Fact>
    Public Sub EachVisitorBondInterfaceAndTestingEntryOpens()
        Dim Window As New ScreenEntries
        Try
            ' Each entry gives a menu, a caption and the name of the form type expected. The list
            ' that Failures returns is extended below with the testing forms.
            Dim Failed As List(Of String) = Window.Failures({
                "M|EditVisitors|ucVisitor", "M|VisitationReports|ucVisitorReports", "M|InmateVisitReports|ucInmateVisitLog",
                "M|Bond Funds|frmBondFundEdit", "M|Bondsmen|frmBondsmanEdit", "M|Bond Listing|ucBondListing",
                "M|Bond Sweep|ucBondSweep", "M|Bond Reports|ucBondPrinting", "M|Nonresident Bond|frmNonResidentBondPayment",
                "M|Check Export|frmCheckExport", "M|Batch Order Export|frmBatchOrderExport", "M|Export Credits|frmGetInfo",
                "M|Import Price List|frmImportPricelist",
                "M|Online Help|ucHelpCenter", "M|GenerateRandomPreorders|frmGetInfo",
                "M|Payment Method Test|frmGetInfo"})

            ' The testing forms that open beside the main window rather than over it.
            For Each Entry As String In {"Unit Test Center|frmTest", "Test Block Orders|frmTestBlocking", "CreateVendRequest|frmCreateVendRequest"}
                ' p(0) is the menu caption and p(1) is the name of the form type to look for.
                Dim p As String() = Entry.Split("|"c)
                ' Each click is caught on its own, so one failing entry is recorded and the rest
                ' still run.
                Try
                    Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, p(0)))
                Catch ex As Exception
                    Failed.Add(Entry & ": " & ex.GetType.Name & " " & ex.Message)
                End Try
                ' These forms open beside the main window, so they are found among all open forms
                ' by type name. ToArray takes a copy so that closing a form does not change the
                ' collection being looped over.
                Dim Opened As Form() = Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType.Name = p(1)).ToArray
                ' A click that throws and also opens nothing is recorded twice.
                If Opened.Length = 0 Then Failed.Add(Entry & ": nothing showed")
                For Each f As Form In Opened
                    f.Close()
                Next
            Next
            ' Every failure is shown together in the assertion message.
            Assert.True(Failed.Count = 0, String.Join(vbLf, Failed))
        Finally
            Window.Close()
        End Try
    End Sub

    <Fact>
    Public Sub RosterImportedFromItsMenuCreatesTheResidents()
        ' The folder is unique to this run. Its Archive subfolder exists before the import runs.
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "roster-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Path.Combine(Folder, "Archive"))
        Dim Tag As String = Guid.NewGuid.ToString("N").Substring(0, 5).ToUpper
        ' The booking system's roster of the day: a header line, then ID|last|first|middle|pod|cell|bed|balance.
        File.WriteAllLines(Path.Combine(Folder, "Roster" & Date.Now.ToString("dd-MMM-yyyy") & ".txt"), {
            "ID|LAST|FIRST|MIDDLE|POD|CELL|BED|BALANCE",
            "R1" & Tag & "|ROSTER|ANNA|M|A|12|1|25.50",
            "R2" & Tag & "|ROSTER|BERT||B|3|2|0"})
        ' ImportFolder is pointed at the roster folder. The saved value is restored in Finally.
        Dim SavedFolder As String = Globals.GlobalSettings.UserOptions.ImportFolder
        Globals.GlobalSettings.UserOptions.ImportFolder = Folder
        Dim Window As New ScreenEntries
        Try
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "LCP LANDAVEL Import"))

            Dim Found As New FinancialEntityList
            Found.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, "R1" & Tag)
            Assert.Equal(1, Found.Count)
            Dim Anna As FinancialEntity = Found.Item(0)
            Assert.Equal("ANNA", Anna.FirstName)
            Assert.Equal("A", Anna.Location1)
            ' The roster balance 25.50 is stored as 2550 cents.
            Assert.Equal(2550, Anna.GetPrimaryAccountBalance)
            Found = New FinancialEntityList
            Found.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, "R2" & Tag)
            Assert.Equal("BERT", Found.Item(0).FirstName)
            ' After the import, the day's roster file is no longer in the import folder.
            Assert.False(File.Exists(Path.Combine(Folder, "Roster" & Date.Now.ToString("dd-MMM-yyyy") & ".txt")))
        Finally
            Window.Close()
            Globals.GlobalSettings.UserOptions.ImportFolder = SavedFolder
            ' The recursive delete also removes whatever the import left in Archive.
            Directory.Delete(Folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub PreordersImportedFromTheProgramMenuAreTheResidentsPreorders()
        ' A new site with a resident and a product: the file names the resident's ID, the
        ' product's order code and the quantity in fixed columns.
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("PRE" & Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper, FinancialEntity.EntityGroupEnum.Resident, 1500)
        Dim Soap As New Product
        Soap.ShortDescription = "PREORDER SOAP"
        Soap.OrderCode = CommissaryCycleTests.FreeCode(1)
        Soap.IsActive = True
        Soap.DBNew()
        ' The customer sites are read after the login (DBLoadAfterUser).
        Globals.GlobalSettings.LoadCustomerSites()
        Dim FileName As String = Globals.GlobalSettings.StationConfig.SharedFolder & "\preorders.txt"
        ' The line holds the resident ID padded to 10, the order code, a space and the quantity 2
        ' that is asserted below.
        File.WriteAllText(FileName, Resident.ResidentIDString.PadRight(10) & Soap.OrderCode.ToString & " 2" & vbCrLf)
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Try
            Window.OnDialog = ReportScreenTests.Record(Seen)
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Import Preorders"))
        Finally
            Window.Close()
            ' The preorder file is deleted even if the import throws.
            File.Delete(FileName)
        End Try
        ' An empty list means the import showed no dialog at all.
        Assert.Empty(Seen)
        Dim Preorders As New PreorderList
        ' All unposted preorders are loaded, and the resident and product pick out the one the
        ' file made.
        Preorders.DBFind(True, PreorderList.DBFindEnum.AllUnposted, 0)
        Assert.Equal(2, Preorders.Find(Resident.EntityID, Soap.ProductID).QtyOrdered)
    End Sub

End Class
