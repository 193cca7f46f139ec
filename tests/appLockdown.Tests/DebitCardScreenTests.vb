Imports System.Reflection
Imports Infragistics.Win.UltraWinExplorerBar
Imports libDebitCards

''' <summary>
''' The debit card jobs against the debit card service stand-in (stubs/DebitCardService), hosted
''' here and reached through the program's DebitCardEndpoint option on a Rapid site: Banking › WR
''' Load, and the resident screen's Debit Disburse and Move Money (Balance Transfer).
''' </summary>
<Collection("Program")>
Public Class DebitCardScreenTests

    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    Private Shared Function Unique() As String
        Return Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper
    End Function

    ''' <summary>
    ''' The stand-in, one for the test run: the site's endpoint keeps naming it after these tests, so
    ''' the screens that list the releases made here (the debit card reports) still reach it.
    ''' </summary>
    Private Shared ReadOnly Server As New DebitCardService.DebitCardServer(0)

    ''' <summary>
    ''' The cards issued to the site, and the debit card options: the Rapid library, a new debit
    ''' agency fund and the stand-in's endpoint, handed to the library as the start does.
    ''' </summary>
    Private Shared Sub Service(ByVal ParamArray Cards() As String)
        Server.Issue(Cards)
        Globals.GlobalSettings.UserOptions.DebitCardEndpoint = Server.Url
        Globals.GlobalSettings.UserOptions.DebitCardLibrary = ModGeneral.DebitLibrary.Rapid
        Globals.GlobalSettings.UserOptions.DebitAgencyFundID = OpenSite.OpenEntity("DEBIT " & Unique(), FinancialEntity.EntityGroupEnum.SiteFund, 0).EntityID
        ModGeneral.DebitCardURL = Globals.GlobalSettings.UserOptions.DebitCardEndpoint
    End Sub

    ''' <summary>Closes the screens' window and the notices left open (receipts that failed to print).</summary>
    Private Shared Sub Close(ByVal Window As ScreenEntries)
        Window.Close()
        For Each Popup As frmMsgPopup In Application.OpenForms.OfType(Of frmMsgPopup).ToArray
            Popup.Close()
        Next
    End Sub

    ''' <summary>A resident with money and a primary contact.</summary>
    Private Shared Function Resident(ByVal Cents As Long) As FinancialEntity
        Dim r As FinancialEntity = OpenSite.OpenEntity("DBC" & Unique(), FinancialEntity.EntityGroupEnum.Resident, Cents)
        Dim c As Contact = New ContactList().NewContact
        c.EntityID = r.EntityID
        c.Type = Contact.ContactType.Primary
        c.LastName = r.LastName
        c.HomeStreet = "1 Main St"
        c.HomeCity = "Dallas"
        c.HomeState = "TX"
        c.HomeZIP = "75201"
        c.DBNew()
        Return r
    End Function

    ''' <summary>A new property group, the site's work-release card group.</summary>
    Private Shared Function CardGroup() As PropertyGroup
        Dim Group As PropertyGroup = New PropertyGroupList().NewPropertyGroup
        Group.GroupName = "WR CARDS " & Unique()
        Group.IsActive = True
        Group.DBNew()
        Globals.GlobalSettings.UserOptions.WorkReleaseDebitCardPropertyGroupID = Group.PropertyGroupID
        Return Group
    End Function

    ''' <summary>Move Money on the resident screen: Toggle switches the direction (a Rapid site's dialog opens moving from the card), then the amount and OK; gives the card balance the dialog showed.</summary>
    Private Shared Function Transfer(ByVal Window As ScreenEntries, ByVal Screen As ucInmate, ByVal Messages As List(Of String), ByVal Toggle As Boolean, ByVal Cents As Long) As String
        Dim Shown As String = Nothing
        Dim Clicked As Boolean = False
        Window.OnDialog = Function(f As Form)
                              If Not TypeOf f Is frmBalanceTransfer Then Return Noted(f, Messages)
                              ' Still open after OK: the transfer failed (its message is noted); it is closed.
                              If Clicked Then Return False
                              If Shown Is Nothing Then
                                  Shown = MainWindowTests.Find(Of Control)(f, "lblCardBalance").Text
                                  If Toggle Then Invoke(f, "cmdTransferType_Click", f, EventArgs.Empty)
                                  MainWindowTests.Find(Of ucIntegerEdit)(f, "nmAmount").Value = Cents
                                  f.BeginInvoke(New Action(Sub()
                                                               MainWindowTests.Find(Of Button)(f, "cmdOK").PerformClick()
                                                               Clicked = True
                                                           End Sub))
                              End If
                              Return True
                          End Function
        Window.Watch(Sub() ScreenEntries.ClickItem(Screen, MainWindowTests.Find(Of UltraExplorerBar)(Screen, "UltraExplorerBar1"), "MoveMoney"))
        Return Shown
    End Function

    ''' <summary>The holder and balance (cents) the service gives for a swiped card.</summary>
    Private Shared Function CardBalance(ByVal Number As String, Optional ByRef Holder As String = "") As Long
        Dim Balance As String = "-1"
        ModGeneral.AccountInquiry(ModGeneral.DebitLibrary.Rapid, Number, Holder, Balance, False, Nothing, Nothing, Nothing, "", "", "", "", "", Nothing)
        Return CLng(Balance)
    End Function

    Private Shared Function Balance(ByVal r As FinancialEntity) As Long
        Return r.GetPrimaryAccountBalance(OpenSite.Bank.BankAccountID)
    End Function

    Private Shared Sub Invoke(ByVal Owner As Object, ByVal Name As String, ByVal ParamArray Args() As Object)
        Try
            Owner.GetType.GetMethod(Name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(Owner, Args)
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Sub

    ''' <summary>Notes each message box and error box, and answers the message box Yes (else closes it).</summary>
    Private Shared Function Noted(ByVal f As Form, ByVal Messages As List(Of String)) As Boolean
        If TypeOf f Is frmErrorBox Then Messages.Add(DirectCast(f, frmErrorBox).ReasonMsg)
        If ResidentBillingScreenTests.AnswerYes(f, Messages) Then Return True
        Return ReportScreenTests.Record(Messages)(f)
    End Function

    <Fact>
    Public Sub WorkReleaseLoadPutsTheAmountOnEachResidentsCard()
        Dim Cards As String() = {"4000000000000011", "4000000000000029"}
        Service(Cards)
        Dim Group As PropertyGroup = CardGroup()
        Dim Residents As FinancialEntity() = {Resident(5000), Resident(4000)}
        For i As Integer = 0 To 1
            Dim Card As ResidentProperty = New ResidentPropertyList().NewResidentProperty
            Card.PropertyGroupID = Group.PropertyGroupID
            Card.ItemNumber = Cards(i)
            Card.ItemDescription = "Work release card"
            Card.IsActive = True
            Card.DBNew()
            Card.Assign(Residents(i).EntityID, Now, "")
        Next
        Dim Window As New ScreenEntries
        Dim Messages As New List(Of String)
        Try
            Window.OnDialog = Function(f) ReportScreenTests.Record(Messages)(f)
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "WR Load"))
            Dim Screen As ucWRDebitCardLoad = Assert.IsType(Of ucWRDebitCardLoad)(Window.TopScreen())
            Dim Load As Action(Of FinancialEntity, Long) = Sub(r, Cents)
                                                               Invoke(Screen, "afResident_AccountSelected", r, True)
                                                               MainWindowTests.Find(Of ucIntegerEdit)(Screen, "nmAmount").Value = Cents
                                                               MainWindowTests.Find(Of Control)(Screen, "txtComment").Text = "Week's pay"
                                                               Window.Watch(Sub() MainWindowTests.Find(Of Button)(Screen, "cmdLoad").PerformClick())
                                                           End Sub
            Load(Residents(0), 3000)
            Load(Residents(1), 3000)
            Assert.Equal({"The card was loaded with " & modMisc.MoneyFormat(3000) & ".", "The card was loaded with " & modMisc.MoneyFormat(3000) & "."}, Messages.Select(Function(m) m.Split("["c, "]"c)(1)))
            For i As Integer = 0 To 1
                Dim Holder As String = ""
                Assert.Equal(3000, CardBalance(Cards(i), Holder))
                Assert.Equal(Residents(i).LastName, Holder)
                Assert.Equal(If(i = 0, 2000, 1000), Balance(Residents(i)))
                Dim Releases As New DebitReleaseList
                Releases.DBFind(True, DebitReleaseList.DBFindEnum.ByDatePostedAndEntityID, Residents(i).EntityID, Today.AddDays(-1), Today.AddDays(2))
                Dim Release As DebitRelease = Assert.Single(Releases.Cast(Of DebitRelease))
                Assert.True(Release.IsLoaded AndAlso Release.CardGUID.Length = 36)
                Dim Bill As New TransactionList
                Bill.DBFind(True, TransactionList.DBFindEnum.TransactionByID, Release.TransactionID)
                Assert.Equal(3000L, CLng(Bill.Item(0).WriteAmount))
            Next

            ' A load above the resident's balance is refused; nothing moves.
            Messages.Clear()
            Load(Residents(1), 1500)
            Assert.Equal(Residents(1).DisplayName & " does not have enough money for this load.", Assert.Single(Messages).Split("["c, "]"c)(1))
            Assert.Equal(3000, CardBalance(Cards(1)))
            Assert.Equal(1000, Balance(Residents(1)))
        Finally
            Close(Window)
        End Try
    End Sub

    <Fact>
    Public Sub DebitDisburseReleasesTheBalanceToASwipedCard()
        Service("4000000000000037")
        Dim r As FinancialEntity = Resident(4500)
        r.SocialSecurityID = "123456789"
        r.DBUpdate()
        Dim Window As New ScreenEntries
        Dim Messages As New List(Of String)
        Try
            Dim Screen As ucInmate = ResidentBillingScreenTests.OpenResidentScreen(Window)
            Invoke(Screen, "UcInmateFindDropdown1_InmateSelected", r, True)
            ' Save asks for the recipient once, opens the swipe dialog, and after the swipe loads the card.
            Dim Clicks As Integer = 0
            Window.OnDialog = Function(f As Form)
                                  If TypeOf f Is frmDebitDisburse Then
                                      Dim Swiped As Boolean = MainWindowTests.Find(Of Button)(f, "cmdSave").Text = "Save"
                                      If Clicks = 0 OrElse (Clicks = 1 AndAlso Swiped) Then
                                          If Clicks = 0 Then
                                              MainWindowTests.Find(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(f, "cmbContactSelect").SelectedIndex = 0
                                              MainWindowTests.Find(Of Control)(f, "txtComment").Text = "Released"
                                          End If
                                          Clicks += 1
                                          f.BeginInvoke(New Action(AddressOf MainWindowTests.Find(Of Button)(f, "cmdSave").PerformClick))
                                      End If
                                      Return True
                                  ElseIf TypeOf f Is frmDebitSwipe Then
                                      Dim Swipe As Control = MainWindowTests.Find(Of Control)(f, "txtSwipe")
                                      Swipe.Text = "%B4000000000000037^DOE/JOHN^2912101000000000000?;4000000000000037=29121010000000000000?"
                                      GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Swipe, {New KeyPressEventArgs(ControlChars.Cr)})
                                      Return True
                                  End If
                                  Return Noted(f, Messages)
                              End Function
            Window.Watch(Sub() ScreenEntries.ClickItem(Screen, MainWindowTests.Find(Of UltraExplorerBar)(Screen, "UltraExplorerBar1"), "Debit Disburse"))

            Assert.True(Messages.Any(Function(m) m.Contains("4000000000000037 loaded with " & modMisc.MoneyFormat(4500))), String.Join(vbLf, Messages))
            Assert.Equal(4500, CardBalance("4000000000000037"))
            Assert.Equal(0, Balance(r))
        Finally
            Close(Window)
        End Try
    End Sub

    <Fact>
    Public Sub BalanceTransferMovesMoneyToTheVirtualCardAndBack()
        Service()
        Dim r As FinancialEntity = Resident(6000)
        Dim Window As New ScreenEntries
        Dim Messages As New List(Of String)
        Try
            Dim Screen As ucInmate = ResidentBillingScreenTests.OpenResidentScreen(Window)
            Invoke(Screen, "UcInmateFindDropdown1_InmateSelected", r, True)
            Transfer(Window, Screen, Messages, True, 2500)
            Assert.Equal(2500, r.GetVirtualCardBalance())
            Assert.Equal(3500, Balance(r))
            Transfer(Window, Screen, Messages, False, 1000)
            Assert.Equal(1500, r.GetVirtualCardBalance())
            Assert.Equal(4500, Balance(r))
            Assert.Empty(Messages.Where(Function(m) m.Contains("problem")))
        Finally
            Close(Window)
        End Try
    End Sub

    ''' <summary>
    ''' The Caldenex Balance Transfer (to the card only) against the tokenized card service stand-in,
    ''' on https with the certificate its script makes and has Mono trust: the program's binding and
    ''' checks stay as they are.
    ''' </summary>
    <Fact>
    Public Sub CaldenexBalanceTransferLoadsTheWorkReleaseCard()
        Dim Folder As String = AppDomain.CurrentDomain.BaseDirectory
        Using Trust As Process = Process.Start(New ProcessStartInfo("bash", """" & Path.Combine(Folder, "trust-certificate.sh") & """ """ & Folder & """") With {.UseShellExecute = False})
            Trust.WaitForExit()
            Assert.Equal(0, Trust.ExitCode)
        End Using
        Using Tokenized As New DebitCardService.TokenizedDebitCardServer(0, Path.Combine(Folder, "tokenized.pfx"))
            Dim Library As Integer = Globals.GlobalSettings.UserOptions.DebitCardLibrary
            ' The loads send MoneyFormat's text less its "$": the program runs with an English (US)
            ' culture, which the dialogs' message loop takes from the default.
            Dim Culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
            Dim DefaultCulture As Globalization.CultureInfo = Globalization.CultureInfo.DefaultThreadCurrentCulture
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
            Globalization.CultureInfo.DefaultThreadCurrentCulture = Threading.Thread.CurrentThread.CurrentCulture
            Dim Window As New ScreenEntries
            Dim Messages As New List(Of String)
            Try
                Dim Proxy As String = "CX" & Unique()
                Tokenized.Issue(Proxy)
                Globals.GlobalSettings.UserOptions.DebitCardLibrary = ModGeneral.DebitLibrary.Caldenex
                Globals.GlobalSettings.UserOptions.TokenizedDebitServiceEndpoint = Tokenized.Url
                Globals.GlobalSettings.UserOptions.WRDebitCardBillingFund = CInt(OpenSite.OpenEntity("WR CARD " & Unique(), FinancialEntity.EntityGroupEnum.SiteFund, 0).EntityID)
                Globals.GlobalSettings.LoadSiteFunds()
                CardGroup()
                Dim r As FinancialEntity = Resident(6000)
                r.SocialSecurityID = "123456789"
                r.Birthday = #3/4/1985#
                r.DBUpdate()
                ' Enrolment registers the card with the vendor and gives it to the resident.
                DebitCardsTokenized.RegisterPerDiemCard(Proxy, r, Nothing)
                Dim Screen As ucInmate = ResidentBillingScreenTests.OpenResidentScreen(Window)
                Invoke(Screen, "UcInmateFindDropdown1_InmateSelected", r, True)

                Assert.Equal(modMisc.MoneyFormat(0), Transfer(Window, Screen, Messages, False, 2500))
                Assert.Empty(Messages)
                Assert.Equal(2500L, DebitCardsTokenized.GetCardBalanceLong(Proxy))
                Assert.Equal(3500L, Balance(r))
                Assert.Equal(modMisc.MoneyFormat(2500), Transfer(Window, Screen, Messages, False, 1000))
                Assert.Equal(3500L, DebitCardsTokenized.GetCardBalanceLong(Proxy))
                Assert.Equal(2500L, Balance(r))
                Assert.Empty(Messages)
            Finally
                ' Mono's WCF opens a TransactionScope when a WSHttpBinding client's factory opens and
                ' never ends it, so a database connection opened later on this thread would ask to
                ' join a distributed transaction, which the SQL Server stand-in refuses.
                Transactions.Transaction.Current = Nothing
                Globals.GlobalSettings.UserOptions.DebitCardLibrary = Library
                Threading.Thread.CurrentThread.CurrentCulture = Culture
                Globalization.CultureInfo.DefaultThreadCurrentCulture = DefaultCulture
                Close(Window)
            End Try
        End Using
    End Sub

End Class
