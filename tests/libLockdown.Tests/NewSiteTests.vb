''' <summary>
''' A new site's database holds the rows its first run makes (DatabaseUpgrade.UpgradeVersion1Data):
''' its ten product groups, so a new product can be put in group 0 ("Site Items") and saved.
''' </summary>
Public Class NewSiteTests
    Implements IClassFixture(Of SiteDatabaseFixture)

    Public Sub New(ByVal Fixture As SiteDatabaseFixture)
        OpenSite.Open(Fixture)
    End Sub

    <Fact>
    Public Sub ANewSiteHasItsFirstRunProductGroupsAndANewProductIsSavedInGroup0()
        Dim Groups As ProductGroupList = Globals.GlobalSettings.SiteProductGroups
        Assert.Equal("Site Items", Groups.Find(ProductGroupList.FindEnum.ByGroupCode, 0).Name.Trim)
        Assert.Equal("Special", Groups.Find(ProductGroupList.FindEnum.ByGroupCode, 9).Name.Trim)

        ' As the Products screen starts a new product.
        Dim p As New Product
        p.ShortDescription = "COMB"
        p.OrderCode = 4711
        p.AssignGroupCode("0")
        p.DBNew()

        Dim Found As New ProductList
        Found.DBFind(ProductList.DBFindEnum.ByProductID, p.ProductID)
        Assert.Equal("Site Items", Found.Item(0).Group.Name.Trim)
    End Sub

End Class
