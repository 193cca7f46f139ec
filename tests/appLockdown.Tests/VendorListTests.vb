Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' A list screen of the main window: the vendor list that DisplayStack opens over the status
''' center shows in its grid the vendors its Start finds in the database.
''' </summary>
<Collection("Program")>
Public Class VendorListTests

    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    ''' <summary>
    ''' A vendor saved as the vendor edit dialog saves a new one.
    ''' </summary>
    Private Shared Sub NewVendor(ByVal Name As String)
        Dim Vendor As FinancialEntity = New FinancialEntityList().NewEntity
        Vendor.EntityGroup = FinancialEntity.EntityGroupEnum.Vendor
        Vendor.Name = Name
        Vendor.IsActive = True
        Vendor.OpenEntity(Globals.GlobalSettings.Database, 0L, Transaction.AddTypeEnum.Normal, "", False, Now, Now, "", 0L, 0L, False)
    End Sub

    <Fact>
    Public Sub VendorListGridShowsTheVendorsOfTheSite()
        NewVendor("Acme Supply")
        NewVendor("Bolt Foods")
        OpenSite.OpenEntity("Resident", FinancialEntity.EntityGroupEnum.Resident, 0)

        Dim MainForm As New Form1
        TFGlobals.MainForm = MainForm
        Try
            MainForm.Show()
            Dim Screen As ucINVVendorList = DirectCast(MainForm.DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.Vendors), ucINVVendorList)
            Application.DoEvents()

            Dim Grid As UltraGrid = MainWindowTests.Find(Of UltraGrid)(Screen, "gridVendors")
            Assert.True(Grid.Visible)
            Dim Names As List(Of String) = Grid.Rows.Cast(Of UltraGridRow).Select(Function(r) CStr(r.Cells("Name").Value)).ToList()
            Assert.Contains("Acme Supply", Names)
            Assert.Contains("Bolt Foods", Names)
            Assert.DoesNotContain(Names, Function(n) n.StartsWith("Resident"))
        Finally
            MainForm.Dispose()
        End Try
    End Sub

End Class
