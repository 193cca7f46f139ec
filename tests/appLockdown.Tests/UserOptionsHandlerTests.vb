''' <summary>
''' The options form's check boxes that govern other options: opened from the main
''' window's Program menu, each switch enables or disables the options that depend on it.
''' </summary>
<Collection("Program")>
Public Class UserOptionsHandlerTests

    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    <Fact>
    Public Sub SwitchesEnableTheOptionsThatDependOnThem()
        Dim MainForm As Form1 = OptionsScreensTests.OpenMainWindow()
        Try
            Assert.True(OptionsScreensTests.WithDialog(Of frmUserOptions)(Sub() OptionsScreensTests.ClickTool(MainForm, "Options"),
                Sub(Dialog)
                    Dim Find As Func(Of String, Control) = Function(Name) Dialog.Controls.Find(Name, True).Single()
                    Dim Box As Func(Of String, CheckBox) = Function(Name) DirectCast(Find(Name), CheckBox)

                    ' Collecting commissary turns off automatic and scheduled posting and tax by subtotal.
                    For Each Collect As Boolean In {True, False}
                        Box("chkCollectCommissary").Checked = Collect
                        For Each Name As String In {"cmbAutoOrderPost", "chkScheduledOrderPosting", "chkResidentTaxBySubtotal"}
                            Assert.True(Find(Name).Enabled = Not Collect, Name & " with commissary collection " & Collect)
                        Next
                    Next

                    ' Kiosk menu restrictions need phone restrictions, and are cleared with them.
                    Box("chkPhoneCheckRestrictions").Checked = True
                    Assert.True(Box("chkKioskMenuRestrictions").Enabled)
                    Box("chkKioskMenuRestrictions").Checked = True
                    Box("chkPhoneCheckRestrictions").Checked = False
                    Assert.False(Box("chkKioskMenuRestrictions").Enabled)
                    Assert.False(Box("chkKioskMenuRestrictions").Checked)

                    ' Bin locations replace stock locations only while stock locations are on the PO report;
                    ' kiosk and ATM drawers close only with the daily close of cash drawers.
                    For Each Switch As Boolean In {True, False}
                        Box("chkStockLocationsOnPOReport").Checked = Switch
                        Assert.Equal(Switch, Box("chkShowBinLocInPlaceOfStockLoc").Enabled)
                        Box("chkCloseCashDrawersDaily").Checked = Switch
                        Assert.Equal(Switch, Box("chkAutoCloseBookingKioskDrawers").Enabled)
                        Assert.Equal(Switch, Box("chkAutoCloseATMCashDrawers").Enabled)
                    Next

                    ' The basic information menu governs its entries; the Lattice PIN formats apply to APIN exports only;
                    ' Trip To SDC moves the debt export to SDC, which opens the SDC settings.
                    For Each Switch As Boolean In {True, False}
                        Box("chkPhoneBasicInformationMenu").Checked = Switch
                        Assert.Equal(Switch, Box("chkPhoneListResidentDebt").Enabled)
                    Next
                    Dim Lattice As Infragistics.Win.UltraWinEditors.UltraComboEditor = DirectCast(Find("cmbLatticeExportID"), Infragistics.Win.UltraWinEditors.UltraComboEditor)
                    For Each Index As Integer In {1, 0}
                        Lattice.SelectedIndex = Index
                        Assert.Equal(Index = 0, Box("chkLatticeSSNAPIN").Enabled)
                    Next
                    Dim Link As Control = Find("lblTripToSDC")
                    Assert.Equal("UltraTabPageControl8", Link.Parent.Name)
                    Link.GetType().GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Link, {EventArgs.Empty})
                    Assert.True(Find("ucMinDebt").Enabled)

                    ' Tax by subtotal and commissary collection exclude each other; the collection report's
                    ' SSN column shows SSNs or locations; the cashless import settings serve the Cashless format.
                    ' (These two follow CheckStateChanged, which a click raises, as the user's does.)
                    Dim Tick As Action(Of String, Boolean) = Sub(Name, Value) If Box(Name).Checked <> Value Then GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Box(Name), {EventArgs.Empty})
                    For Each Switch As Boolean In {True, False}
                        Tick("chkResidentTaxBySubtotal", Switch)
                        Assert.True(Box("chkCollectCommissary").Enabled = Not Switch, "commissary collection " & Switch)
                        Tick("chkShowSSNBilling", Switch)
                        Assert.True(Box("chkShowLocationCollectionReport").Enabled = Not Switch, "location on collections " & Switch)
                    Next
                    Dim Export As Infragistics.Win.UltraWinEditors.UltraComboEditor = DirectCast(Find("cmbExportFormat"), Infragistics.Win.UltraWinEditors.UltraComboEditor)
                    For Index As Integer = 0 To Export.Items.Count - 1
                        Export.SelectedIndex = Index
                        Assert.True(Find("lblConfigureCashlessProductImport").Enabled = (Export.Items(Index).DisplayText = "Cashless"), "export format " & Export.Items(Index).DisplayText)
                    Next
                End Sub))
        Finally
            OptionsScreensTests.CloseMainWindow(MainForm)
        End Try
    End Sub

    ''' <summary>
    ''' Clicks an options button that closes the options on a screen of the main window, its
    ''' question answered Yes, and returns the screen on top.
    ''' </summary>
    Private Shared Function OpenFromOptions(ByVal Window As ScreenEntries, ByVal Button As String) As Control
        Dim Clicked As Boolean = False, Waited As Integer = 0
        Window.OnDialog = Function(f As Form)
                              If TypeOf f Is frmUserOptions Then
                                  If Not Clicked Then Clicked = True : f.BeginInvoke(New Action(Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f.Controls.Find(Button, True).Single(), {EventArgs.Empty})))
                                  ' Options still open after 3 s are closed.
                                  Waited += 1
                                  Return Waited < 20
                              End If
                              Dim Yes As Button = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes")
                              If Yes IsNot Nothing Then Yes.PerformClick()
                              Return Yes IsNot Nothing
                          End Function
        Window.Watch(Sub() OptionsScreensTests.ClickTool(Window.MainForm, "Options"))
        Return Window.TopScreen()
    End Function

    <Fact>
    Public Sub VoidReceiptOpensFixMistakesOnMoneyReceipts()
        Dim Window As New ScreenEntries
        Try
            Dim Fix As ucVoidTransaction = DirectCast(OpenFromOptions(Window, "cmdVoidReceipt"), ucVoidTransaction)
            Assert.True(Fix.DisplayMoneyReceipts AndAlso Not Fix.DisplayChecks)
        Finally
            Window.Close()
        End Try
    End Sub

    <Fact>
    Public Sub TaxRefundOpensTheOrderCreditOfTheResidentPicked()
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("TAX" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 0)
        Dim Window As New ScreenEntries
        Try
            ' The resident list of Credit Orders; the resident picked opens the order credit on them.
            Dim Residents As ucResidentOrders = Assert.IsType(Of ucResidentOrders)(OpenFromOptions(Window, "cmdTaxRefund"))
            Assert.True(Residents.IsCredit)
            Window.Watch(Sub() Residents.GetType.GetMethod("UcAccountFind1_ResidentSelected", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Residents, {Resident, True}))
            Assert.Equal(Resident.EntityID, Assert.IsType(Of ucOrderCredit)(Window.TopScreen()).Resident.EntityID)
        Finally
            Window.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ResetAllInmatePinsGivesEachResidentANewPin()
        ' On a site of its own: the reset stops at a resident whose ID is not a number, as the
        ' program numbers them and the other tests' residents are not.
        ResidentScreenTests.OnANewSite("PIN SITE",
            Sub()
                Dim Residents As FinancialEntity() = {OpenSite.OpenEntity("5001", FinancialEntity.EntityGroupEnum.Resident, 0), OpenSite.OpenEntity("5002", FinancialEntity.EntityGroupEnum.Resident, 0)}
                Dim Window As New ScreenEntries
                Dim Seen As New List(Of String)
                Dim Stage As Integer = 0, Ticks As Integer = 0
                Dim Click As Action(Of Form, String) = Sub(f, Name) f.BeginInvoke(New Action(Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f.Controls.Find(Name, True).Single(), {EventArgs.Empty})))
                ' Options › Reset All Inmate PINs, in the standard mode it opens in, with random PINs;
                ' the message that ends the reset is kept, then both dialogs close (after 6 s without it too).
                Window.OnDialog = Function(f As Form)
                                      Ticks += 1
                                      If TypeOf f Is frmUserOptions Then
                                          If Stage = 0 Then Stage = 1 : Click(f, "lnkResetAllInmatePins")
                                      ElseIf TypeOf f Is frmResetPINs Then
                                          If Stage = 1 Then Stage = 2 : DirectCast(f.Controls.Find("chkForceRandom", True).Single(), CheckBox).Checked = True : Click(f, "cmdReset")
                                      Else
                                          Stage = 3
                                          Return ReportScreenTests.Record(Seen)(f)
                                      End If
                                      Return Stage < 3 AndAlso Ticks < 80
                                  End Function
                Try
                    Window.Watch(Sub() OptionsScreensTests.ClickTool(Window.MainForm, "Options"))
                Finally
                    GetType(Form1).Assembly.GetType("appLockdown.modWait").GetMethod("CloseWait").Invoke(Nothing, Nothing)
                    Window.Close()
                End Try
                ' The message shows once the wait window is closed.
                Assert.Equal({"MessageBoxForm [All passcodes for active residents have been reset.]"}, Seen)
                For Each Resident As FinancialEntity In Residents
                    Dim Saved As New FinancialEntityList
                    Saved.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Resident.EntityID)
                    Assert.True(Saved(0).PhonePassword >= Globals.GlobalSettings.UserOptions.MinimumPasscode AndAlso Saved(0).PhonePassword > 0, Resident.ResidentIDString & ": " & Saved(0).PhonePassword)
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub PositivePayTemplateIsBrowsedForAndValidated()
        Dim Template As String = Path.Combine(Globals.GlobalSettings.StationConfig.SharedFolder, "PosPayTemplate.xml")
        File.WriteAllText(Template, "<GenericPositivePay CheckOrder=""ASC""><Data><DataNode HardCode=""CHK""/></Data></GenericPositivePay>")
        Globals.GlobalSettings.UserOptions.UseSecureFileDialog = True
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Dim Stage As Integer = 0, Ticks As Integer = 0, Caption As String = ""
        Dim Click As Action(Of Form, String) = Sub(f, Name) f.BeginInvoke(New Action(AddressOf DirectCast(f.Controls.Find(Name, True).Single(), Button).PerformClick))
        ' The Template format shows the template's row; its browse button picks the file in the
        ' program's file dialog, its Validate button checks the file and says so.
        Window.OnDialog = Function(f As Form)
                              Ticks += 1
                              If TypeOf f Is frmUserOptions AndAlso Stage = 0 Then
                                  Stage = 1
                                  Dim Format As Infragistics.Win.UltraWinEditors.UltraComboEditor = DirectCast(f.Controls.Find("cmbPositivePay", True).Single(), Infragistics.Win.UltraWinEditors.UltraComboEditor)
                                  Format.SelectedItem = Format.Items.Cast(Of Infragistics.Win.ValueListItem).First(Function(i) CInt(i.DataValue) = TFFileIOBase.PositivePayFormats.Template)
                                  Dim Tabs As Infragistics.Win.UltraWinTabControl.UltraTabControl = DirectCast(f.Controls.Find("UltraTabControl1", True).Single(), Infragistics.Win.UltraWinTabControl.UltraTabControl)
                                  Tabs.SelectedTab = Tabs.Tabs("Checks")
                                  Click(f, "cmdPosPayTempPath")
                              ElseIf TypeOf f Is frmSecureFileExplorer Then
                                  f.Controls.OfType(Of TextBox).Single().Text = "PosPayTemplate.xml"
                                  f.AcceptButton.PerformClick()
                              ElseIf TypeOf f Is frmUserOptions AndAlso Stage = 1 AndAlso f.Controls.Find("txtPositivePayTemplate", True).Single().Text = Template Then
                                  Stage = 2
                                  Caption = f.Controls.Find("btnValidatePosPay", True).Single().Text
                                  Click(f, "btnValidatePosPay")
                              ElseIf Not TypeOf f Is frmUserOptions Then
                                  Stage = 3
                                  Return ReportScreenTests.Record(Seen)(f)
                              End If
                              Return Stage < 3 AndAlso Ticks < 40
                          End Function
        Try
            Window.Watch(Sub() OptionsScreensTests.ClickTool(Window.MainForm, "Options"))
        Finally
            Globals.GlobalSettings.UserOptions.UseSecureFileDialog = False
            Window.Close()
        End Try
        Assert.Equal("Validate Pos Pay", Caption)
        Assert.Equal({"MessageBoxForm [The positive pay template is valid.]"}, Seen)
    End Sub

End Class
