Imports System.Reflection
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl

''' <summary>
''' The resident screen's stored credit cards against the maker's credit card service stand-in
''' (stubs/CreditCardService, reached through the CCServiceEndpoint option): Store Credit Card, the
''' cards Bond CC Pay offers, the release of a stored card and Bond CC Pay's charge, whose payment
''' the deposit service stand-in (stubs/DepositService, its SOAP form) tracks; the OFAC checks go to
''' the deposit service's WCF form.
''' </summary>
<Collection("Program")>
Public Class StoredCreditCardTests

    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    ''' <summary>
    ''' An encrypted reader's swipe: the masked tracks, then track 1, track 2 and the KSN in hex as
    ''' fields 2, 3 and 9 (the stand-in reads the tracks as plain track data).
    ''' </summary>
    Private Shared Function Swipe(ByVal Number As String, ByVal Holder As String) As String
        Dim Hex As Func(Of String, String) = Function(s) String.Concat(Text.Encoding.ASCII.GetBytes(s).Select(Function(b) b.ToString("X2")))
        Return "%B" & Number.Substring(0, 4) & "^" & Holder & "^?|0600|" & Hex("%B" & Number & "^" & Holder & "^3012101?") & "|" & Hex(";" & Number & "=3012101?") & "||||||FFFF9876543210E00001"
    End Function

    Private Shared Function BondedResident(ByVal Prefix As String, ByVal Agency As FinancialEntity, ByRef BondID As Long) As FinancialEntity
        Dim r As FinancialEntity = OpenSite.OpenEntity(Prefix & Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper, FinancialEntity.EntityGroupEnum.Resident, 0)
        BondID = r.CreateBond(Nothing, Agency, 50000, Transaction.BondTypes.Cash, "", "C-" & r.ResidentIDString, "", "", "", "",
                              False, False, False, "", #1/1/1900#, "", 0, Now, Now, "", 0, 0, False, #1/1/1900#)
        Return r
    End Function

    ''' <summary>
    ''' Runs the work on the resident screen with the card service, the deposit service in both forms
    ''' and a credit card storage property group, the options pointing the program at them.
    ''' </summary>
    Private Shared Sub OnResidentScreen(ByVal Work As Action(Of ScreenEntries, ucInmate, CreditCardService.CreditCardServer, DepositService.DepositServer))
        Dim Folder As String = AppDomain.CurrentDomain.BaseDirectory
        Using Trust As Process = Process.Start(New ProcessStartInfo("bash", """" & Path.Combine(Folder, "trust-certificate.sh") & """ """ & Folder & """") With {.UseShellExecute = False})
            Trust.WaitForExit()
            Assert.Equal(0, Trust.ExitCode)
        End Using
        Dim Group As PropertyGroup = New PropertyGroupList().NewPropertyGroup
        Group.GroupName = "CARDS " & Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper
        Group.IsActive = True
        Group.DBNew()
        Dim Culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Dim Saved As Boolean = Globals.GlobalSettings.UserOptions.BondOptionsEnabled
        Using Svc As New DepositService.DepositSvcServer(0, Path.Combine(Folder, "tokenized.pfx")), Deposits As New DepositService.DepositServer(0), Cards As New CreditCardService.CreditCardServer(0)
            Globals.GlobalSettings.UserOptions.AlvoZaKioskSVCEndpoint = Svc.Url
            Globals.GlobalSettings.UserOptions.AlvoZaKioskServiceEndpoint = Deposits.Url
            Globals.GlobalSettings.UserOptions.CCServiceEndpoint = Cards.Url
            Globals.GlobalSettings.UserOptions.CreditCardStoragePropertyGroupID = Group.PropertyGroupID
            Globals.GlobalSettings.UserOptions.BondOptionsEnabled = True
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
            Dim Window As New ScreenEntries
            Try
                Work(Window, ResidentBillingScreenTests.OpenResidentScreen(Window), Cards, Deposits)
            Finally
                Window.Close()
                Threading.Thread.CurrentThread.CurrentCulture = Culture
                Globals.GlobalSettings.UserOptions.BondOptionsEnabled = Saved
                Globals.GlobalSettings.UserOptions.CreditCardStoragePropertyGroupID = 0
            End Try
        End Using
    End Sub

    ''' <summary>The resident shown on the screen, on the tab of the key.</summary>
    Private Shared Sub Show(ByVal Screen As ucInmate, ByVal Resident As FinancialEntity, ByVal Tab As String)
        GetType(ucInmate).GetMethod("UcInmateFindDropdown1_InmateSelected", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Screen, {Resident, True})
        Dim Tabs As UltraTabControl = MainWindowTests.Find(Of UltraTabControl)(Screen, "UltraTabControl1")
        Tabs.SelectedTab = Tabs.Tabs(Tab)
    End Sub

    ''' <summary>
    ''' Bond CC Pay on the resident's bond, the payoff dialog handed to Pay (Nothing: only closed);
    ''' returns the cards the dialog offered, and adds the messages shown to Seen.
    ''' </summary>
    Private Shared Function BondCCPay(ByVal Window As ScreenEntries, ByVal Screen As ucInmate, ByVal Resident As FinancialEntity, ByVal BondID As Long, ByVal Seen As List(Of String),
                                      Optional ByVal Pay As Action(Of frmStoredCardPayoff) = Nothing) As List(Of String)
        Show(Screen, Resident, "Bonds")
        Dim Offered As List(Of String) = Nothing
        Dim Paid, Busy As Boolean
        Window.OnDialog = Function(f As Form)
                              If TypeOf f Is frmCCSignform Then
                                  f.AcceptButton.PerformClick()
                                  Return True
                              End If
                              If TypeOf f Is frmStoredCardPayoff Then
                                  If Busy Then Return True
                                  If Offered Is Nothing Then Offered = MainWindowTests.Find(Of UltraComboEditor)(f, "cmbStoredCC").Items.Cast(Of Infragistics.Win.ValueListItem).Select(Function(i) i.DisplayText).ToList
                                  If Pay Is Nothing OrElse Paid Then Return False
                                  Paid = True
                                  Busy = True
                                  ' The work runs in the dialog watch's callback, which under Mono has the culture of
                                  ' the timer's thread; the resident screen's bond total, whose timer may tick in the
                                  ' charge's dialogs, reads its money text in the en-US culture.
                                  Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
                                  Pay(DirectCast(f, frmStoredCardPayoff))
                                  Busy = False
                                  Return True
                              End If
                              Return ReportScreenTests.Record(Seen)(f)
                          End Function
        Dim Grid As UltraGrid = MainWindowTests.Find(Of UltraGrid)(Screen, "gridBonds")
        Grid.Rows.Cast(Of UltraGridRow).Single(Function(r) CLng(r.Cells("TransactionID").Value) = BondID).Selected = True
        Window.Watch(Sub() ScreenEntries.ClickItem(Screen, MainWindowTests.Find(Of UltraExplorerBar)(Screen, "UltraExplorerBar1"), "BondCCPay"))
        Return If(Offered, New List(Of String))
    End Function

    ''' <summary>
    ''' Store Credit Card keeps a swiped card for each of two residents with the card service and as
    ''' the resident's property (card type and masked account); Bond CC Pay offers each resident his
    ''' own card. Releasing the card's property deletes it from the card service, so Bond CC Pay no
    ''' longer offers it, while the other resident's card stays.
    ''' </summary>
    <Fact>
    Public Sub StoredCardsAreOfferedOnBondCCPayUntilReleased()
        Dim Agency As FinancialEntity = OpenSite.OpenEntity("AGENCY " & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.SiteFund, 0)
        Dim FirstBond, SecondBond As Long
        Dim First As FinancialEntity = BondedResident("CCA", Agency, FirstBond), Second As FinancialEntity = BondedResident("CCB", Agency, SecondBond)
        OnResidentScreen(Sub(Window, Screen, Cards, Deposits)
                             Dim Seen As New List(Of String)
                             For Each Entry As Tuple(Of FinancialEntity, String) In {Tuple.Create(First, Swipe("4111111111111111", "DOE/JANE")), Tuple.Create(Second, Swipe("5555555555554444", "ROE/JOHN"))}
                                 Show(Screen, Entry.Item1, "Property")
                                 Dim Swiped As Boolean = False
                                 Window.OnDialog = Function(f As Form)
                                                       If TypeOf f Is frmStoreCC AndAlso Not Swiped Then
                                                           Swiped = True
                                                           Dim Box As Control = MainWindowTests.Find(Of Control)(f, "txtSwipe")
                                                           Box.Text = Entry.Item2
                                                           GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Box, {New KeyPressEventArgs(ControlChars.Cr)})
                                                           Return True
                                                       End If
                                                       Return ReportScreenTests.Record(Seen)(f)
                                                   End Function
                                 Window.Watch(Sub() ScreenEntries.ClickItem(Screen, MainWindowTests.Find(Of UltraExplorerBar)(Screen, "UltraExplorerBar1"), "Store Credit Card"))
                             Next
                             Assert.Equal(2, Seen.Where(Function(s) s.Contains("[Card Saved]")).Count)
                             Dim Held As ResidentProperty = Assert.Single(First.GetActivePropertyByGroup(Globals.GlobalSettings.UserOptions.CreditCardStoragePropertyGroupID).Cast(Of ResidentProperty))
                             Assert.Equal("Visa XXXXXXXXXXXX1111", Held.ItemDescription)
                             Assert.Equal("MasterCard XXXXXXXXXXXX4444", Second.GetActivePropertyByGroup(Globals.GlobalSettings.UserOptions.CreditCardStoragePropertyGroupID).Cast(Of ResidentProperty).Single.ItemDescription)
                             Assert.Equal({"Visa XXXXXXXXXXXX1111"}, BondCCPay(Window, Screen, First, FirstBond, Seen))
                             Assert.Equal({"MasterCard XXXXXXXXXXXX4444"}, BondCCPay(Window, Screen, Second, SecondBond, Seen))

                             ' Release Property on the card, confirmed.
                             Show(Screen, First, "Property")
                             Dim Grid As UltraGrid = MainWindowTests.Find(Of UltraGrid)(Screen, "gridProperty")
                             Grid.Rows.Cast(Of UltraGridRow).Single(Function(r) CInt(r.Cells("ResidentPropertyID").Value) = Held.ResidentPropertyID).Selected = True
                             Window.OnDialog = Function(f) FixMistakesTests.AnswerYes(f) OrElse ReportScreenTests.Record(Seen)(f)
                             Window.Watch(Sub() ScreenEntries.ClickItem(Screen, MainWindowTests.Find(Of UltraExplorerBar)(Screen, "UltraExplorerBar1"), "ReleaseProperty"))
                             Assert.Empty(First.GetActivePropertyByGroup(Globals.GlobalSettings.UserOptions.CreditCardStoragePropertyGroupID))
                             Assert.Empty(BondCCPay(Window, Screen, First, FirstBond, Seen))
                             Assert.Equal({"MasterCard XXXXXXXXXXXX4444"}, BondCCPay(Window, Screen, Second, SecondBond, Seen))
                         End Sub)
    End Sub

    ''' <summary>The site's gift card fund (on the residents' bank account) that card charges deposit to.</summary>
    Private Shared Function GiftCardFund(ByVal Tag As String) As FinancialEntity
        Dim GiftCards As New FinancialEntity With {.Name = "GIFT CARDS " & Tag, .EntityGroup = FinancialEntity.EntityGroupEnum.SiteFund, .IsActive = True, .PrimaryBankAccountID = OpenSite.Bank.BankAccountID}
        GiftCards.OpenEntity(Globals.GlobalSettings.Database, 0, Nothing, "", False, Now, Now, "", 0, 0, False)
        Globals.GlobalSettings.LoadSiteFunds()
        ' As the login loads them (a bond payment names the facility the agency's restrictions give).
        Globals.GlobalSettings.LoadPrimaryResidentRestrictions()
        Globals.GlobalSettings.UserOptions.GiftCardEntityID = GiftCards.EntityID
        Globals.GlobalSettings.UserOptions.CreditCardSiteCode = "CC" & Tag
        Return GiftCards
    End Function

    ''' <summary>
    ''' Bond CC Pay opens with what the bond owes in its amount box; a user who goes into the box,
    ''' leaves it as it is and picks the card pays the bond off (this test's card service approving).
    ''' </summary>
    <Fact>
    Public Sub BondCCPayPaysTheOwedAmountItsBoxOpensWith()
        Dim Tag As String = Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper
        Dim Agency As FinancialEntity = OpenSite.OpenEntity("AGENCY " & Tag, FinancialEntity.EntityGroupEnum.SiteFund, 0)
        GiftCardFund(Tag)
        Dim BondID As Long
        Dim Payer As FinancialEntity = BondedResident("CCO", Agency, BondID)
        OnResidentScreen(Sub(Window, Screen, Cards, Deposits)
                             CreditCard.StoreResidentCreditCard(Swipe("4111111111111111", "DOE/JANE"), Payer.GUIDRef)
                             Cards.Approves = True
                             Dim Shown As String = Nothing
                             Dim Seen As New List(Of String)
                             BondCCPay(Window, Screen, Payer, BondID, Seen, Sub(f)
                                                                                 Dim Box As ucIntegerEdit = MainWindowTests.Find(Of ucIntegerEdit)(f, "nmBondPaymentAmount")
                                                                                 Box.Focus()
                                                                                 Shown = Box.Text
                                                                                 Dim Card As UltraComboEditor = MainWindowTests.Find(Of UltraComboEditor)(f, "cmbStoredCC")
                                                                                 Card.Focus()
                                                                                 Card.SelectedIndex = 0
                                                                                 MainWindowTests.Find(Of Button)(f, "cmdOK").PerformClick()
                                                                             End Sub)
                             Assert.Equal("500.00", Shown)
                             Assert.True(Seen.Any(Function(s) s.Contains("The payment has been applied toward the bond.")), String.Join(vbLf, Seen))
                             Dim Bonds As New TransactionList
                             Bonds.DBFind(True, TransactionList.DBFindEnum.TransactionByID, BondID)
                             Assert.Equal(0L, CLng(Bonds(0).GetBondOwedAmount))
                         End Sub)
    End Sub

    ''' <summary>
    ''' Bond CC Pay charges part of the bond to the stored card: while the card service declines, the
    ''' decline shows and nothing is written (the bond still owes it all, no deposit, the payment
    ''' never updated at the deposit service); once this test sets the card service to approve, the
    ''' bond owes that much less, the gift card deposit and its interface detail (the gift card
    ''' number) are written and the deposit service's payment is updated as approved.
    ''' </summary>
    <Fact>
    Public Sub BondCCPayPaysTheBondPartOnlyWhenTheCardServiceApproves()
        Dim Tag As String = Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper
        Dim Agency As FinancialEntity = OpenSite.OpenEntity("AGENCY " & Tag, FinancialEntity.EntityGroupEnum.SiteFund, 0)
        Dim GiftCards As FinancialEntity = GiftCardFund(Tag)
        Dim BondID As Long
        Dim Payer As FinancialEntity = BondedResident("CCP", Agency, BondID)
        OnResidentScreen(Sub(Window, Screen, Cards, Deposits)
                             CreditCard.StoreResidentCreditCard(Swipe("4111111111111111", "DOE/JANE"), Payer.GUIDRef)
                             Dim Pay As Action(Of frmStoredCardPayoff) = Sub(f)
                                                                             MainWindowTests.Find(Of UltraComboEditor)(f, "cmbStoredCC").SelectedIndex = 0
                                                                             MainWindowTests.Find(Of ucIntegerEdit)(f, "nmBondPaymentAmount").Value = 20000
                                                                             GetType(frmStoredCardPayoff).GetMethod("nmBondPaymentAmount_Leave", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f, EventArgs.Empty})
                                                                             MainWindowTests.Find(Of Button)(f, "cmdOK").PerformClick()
                                                                         End Sub
                             Dim Bond As Func(Of Transaction) = Function()
                                                                    Dim Bonds As New TransactionList
                                                                    Bonds.DBFind(True, TransactionList.DBFindEnum.TransactionByID, BondID)
                                                                    Return Bonds(0)
                                                                End Function
                             Dim GiftCardDeposits As Func(Of List(Of Transaction)) = Function()
                                                                                 Dim Found As New TransactionList
                                                                                 Found.DBFind(True, TransactionList.DBFindEnum.ByEntityID_Primary, GiftCards.EntityID)
                                                                                 Return Found.Cast(Of Transaction).Where(Function(t) t.Type = Transaction.TransactionType.Bill AndAlso t.BillType = Transaction.BillTypeEnum.GiftCardDeposit).ToList
                                                                             End Function
                             Dim Seen As New List(Of String)
                             BondCCPay(Window, Screen, Payer, BondID, Seen, Pay)
                             Assert.True(Seen.Any(Function(s) s.Contains("The transaction has been declined.")), String.Join(vbLf, Seen))
                             Assert.Equal(50000L, CLng(Bond().GetBondOwedAmount))
                             Assert.Empty(GiftCardDeposits())
                             Assert.Equal("", Assert.Single(Deposits.Payments).CCResponse)

                             Cards.Approves = True
                             Seen.Clear()
                             BondCCPay(Window, Screen, Payer, BondID, Seen, Pay)
                             Assert.True(Seen.Any(Function(s) s.Contains("The payment has been applied toward the bond.")), String.Join(vbLf, Seen))
                             Assert.Equal(30000L, CLng(Bond().GetBondOwedAmount))
                             Dim Deposit As Transaction = Assert.Single(GiftCardDeposits())
                             Assert.Equal(20000L, CLng(Deposit.WriteAmount))
                             Dim Details As New InterfaceTransactionDetailList
                             Details.DBFind(True, InterfaceTransactionDetailList.DBFindEnum.ByTransactionID, Deposit.TransactionID)
                             Dim Detail As InterfaceTransactionDetail = Assert.Single(Details.Cast(Of InterfaceTransactionDetail))
                             Dim Payment As DepositService.DepositServer.Payment = Deposits.Payments.Last
                             Assert.Equal("TransactionApproved", Payment.CCResponse)
                             Assert.Equal(CStr(Payment.GCNumber), Detail.InterfaceTransactionID)
                             Assert.Equal(InterfaceTransactionDetail.InterfaceCodes.GiftCardTransaction, Detail.InterfaceCode)
                         End Sub)
    End Sub

End Class
