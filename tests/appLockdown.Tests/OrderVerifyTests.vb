Imports System.Reflection
Imports Infragistics.Win.UltraWinToolbars

''' <summary>
''' Verify Orders reads the site's first inventory location: an administrator makes one on the
''' Inventories screen, and the entry then opens its screen.
''' </summary>
<Collection("Program")>
Public Class OrderVerifyTests

    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    Private Shared Sub Handle(ByVal Owner As Object, ByVal Handler As String)
        Try
            Owner.GetType.GetMethod(Handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Owner, {Owner, EventArgs.Empty})
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Sub

    <Fact>
    Public Sub VerifyOrdersOpensOnceTheSiteHasAnInventoryLocation()
        Dim Window As New ScreenEntries
        Try
            If Globals.GlobalSettings.InventoryLocations.Count = 0 Then
                ' Inventories › New, the location named and saved on its dialog.
                Window.OnDialog = Function(f As Form)
                                      If Not TypeOf f Is frmINVInventoryEdit Then Return False
                                      f.Controls.Find("txtName", True).Single().Text = "Main Warehouse"
                                      Handle(f, "cmdSave_Click")
                                      Return True
                                  End Function
                Window.Watch(Sub()
                                 ReportScreenTests.ClickMenu(Window.MainForm, "Inventories")
                                 Dim Screen As ucINVInventories = DirectCast(Window.TopScreen(), ucINVInventories)
                                 Handle(Screen, "cmdNew_Click")
                             End Sub)
                Window.OnDialog = Nothing
                While Window.MainForm.DisplayStack.IsDisplayActive
                    Window.MainForm.DisplayStack.CloseScreen()
                End While
                ' The locations are read when the site opens.
                Globals.GlobalSettings.LoadInventoryLocations()
                Assert.Equal("Main Warehouse", Globals.GlobalSettings.InventoryLocations(0).Name)
            End If

            Dim Failed As List(Of String) = Window.Failures({"M|Verify Orders|ucOrderVerify", "M|Verify Orders-Officer|ucOrderVerify"})
            Assert.True(Failed.Count = 0, String.Join(vbLf, Failed))
        Finally
            Window.Close()
        End Try
    End Sub

End Class
