Imports System.Reflection
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars

''' <summary>
''' Residents › Property, opened from the main window's menu on a site with an inventory location:
''' the screen loads the location's property into its grid without an error message.
''' </summary>
<Collection("Program")>
Public Class ResidentPropertyScreenTests

    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    <Fact>
    Public Sub ThePropertyScreenOpensOnASiteWithALocation()
        Dim Locations As New FinancialEntityList
        Locations.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Inventory)
        If Locations.Count = 0 Then OpenSite.OpenEntity("Property Room", FinancialEntity.EntityGroupEnum.Inventory, 0)

        Dim Window As New ScreenEntries
        Dim Messages As New List(Of String)
        Try
            Window.OnDialog = Function(f As Form)
                                  Dim t As FieldInfo = f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                  Messages.Add(If(t Is Nothing, f.Text, CStr(t.GetValue(f))))
                                  Return False
                              End Function
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Property"))
            Assert.Empty(Messages)
            ' The grid's hidden columns are the property's fields the screen names.
            Dim Grid As UltraGrid = MainWindowTests.Find(Of UltraGrid)(DirectCast(Window.TopScreen(), ucResidentProperty), "gridProperty")
            Assert.True(Grid.DisplayLayout.Bands(0).Columns("UserIDFacilityReceived").Hidden)
        Finally
            Window.Close()
        End Try
    End Sub

End Class
