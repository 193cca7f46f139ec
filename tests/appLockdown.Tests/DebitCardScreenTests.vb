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

    ''' <summary>
    ''' Debit Disburse on the resident screen: Save asks for the recipient once, opens the swipe
    ''' dialog, the card's swipe (or scan) is entered, and the card is loaded.
    ''' </summary>
    Private Shared Sub Disburse(ByVal Window As ScreenEntries, ByVal Screen As ucInmate, ByVal Card As String, ByVal Messages As List(Of String))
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
                                  Swipe.Text = Card
                                  GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Swipe, {New KeyPressEventArgs(ControlChars.Cr)})
                                  Return True
                              End If
                              Return Noted(f, Messages)
                          End Function
        Window.Watch(Sub() ScreenEntries.ClickItem(Screen, MainWindowTests.Find(Of UltraExplorerBar)(Screen, "UltraExplorerBar1"), "Debit Disburse"))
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
            Disburse(Window, Screen, "%B4000000000000037^DOE/JOHN^2912101000000000000?;4000000000000037=29121010000000000000?", Messages)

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
    ''' Runs the work against the tokenized card service stand-in (https, with the certificate its
    ''' script makes and has Mono trust: the program's binding and checks stay as they are) on a
    ''' Caldenex site with the barcode scanner option, a debit agency fund, a work-release card group
    ''' and card billing fund, in the English (US) culture the program runs with (the loads send MoneyFormat's text
    ''' less its "$"; the dialogs' message loop takes the default culture).
    ''' </summary>
    Private Shared Sub OnCaldenexSite(ByVal Work As Action(Of DebitCardService.TokenizedDebitCardServer, PropertyGroup, ScreenEntries, List(Of String)))
        Dim Folder As String = AppDomain.CurrentDomain.BaseDirectory
        Using Trust As Process = Process.Start(New ProcessStartInfo("bash", """" & Path.Combine(Folder, "trust-certificate.sh") & """ """ & Folder & """") With {.UseShellExecute = False})
            Trust.WaitForExit()
            Assert.Equal(0, Trust.ExitCode)
        End Using
        Using Tokenized As New DebitCardService.TokenizedDebitCardServer(0, Path.Combine(Folder, "tokenized.pfx"))
            Dim Library As Integer = Globals.GlobalSettings.UserOptions.DebitCardLibrary
            Dim Scanner As Boolean = Globals.GlobalSettings.UserOptions.DebitCardBarcodeScanner
            Dim Culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
            Dim DefaultCulture As Globalization.CultureInfo = Globalization.CultureInfo.DefaultThreadCurrentCulture
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
            Globalization.CultureInfo.DefaultThreadCurrentCulture = Threading.Thread.CurrentThread.CurrentCulture
            Dim Window As New ScreenEntries
            Try
                Globals.GlobalSettings.UserOptions.DebitCardLibrary = ModGeneral.DebitLibrary.Caldenex
                Globals.GlobalSettings.UserOptions.DebitCardBarcodeScanner = True
                Globals.GlobalSettings.UserOptions.TokenizedDebitServiceEndpoint = Tokenized.Url
                Globals.GlobalSettings.UserOptions.DebitAgencyFundID = OpenSite.OpenEntity("DEBIT " & Unique(), FinancialEntity.EntityGroupEnum.SiteFund, 0).EntityID
                Globals.GlobalSettings.UserOptions.WRDebitCardBillingFund = CInt(OpenSite.OpenEntity("WR CARD " & Unique(), FinancialEntity.EntityGroupEnum.SiteFund, 0).EntityID)
                Globals.GlobalSettings.LoadSiteFunds()
                Work(Tokenized, CardGroup(), Window, New List(Of String))
            Finally
                Globals.GlobalSettings.UserOptions.DebitCardLibrary = Library
                Globals.GlobalSettings.UserOptions.DebitCardBarcodeScanner = Scanner
                Threading.Thread.CurrentThread.CurrentCulture = Culture
                Globalization.CultureInfo.DefaultThreadCurrentCulture = DefaultCulture
                Close(Window)
            End Try
        End Using
    End Sub

    ''' <summary>A resident with money, a primary contact, SSN and birthday, chosen on the resident screen.</summary>
    Private Shared Function CardHolder(ByVal Window As ScreenEntries, ByVal Cents As Long, ByRef Screen As ucInmate) As FinancialEntity
        Dim r As FinancialEntity = Resident(Cents)
        r.SocialSecurityID = "123456789"
        r.Birthday = #3/4/1985#
        r.DBUpdate()
        Screen = ResidentBillingScreenTests.OpenResidentScreen(Window)
        Invoke(Screen, "UcInmateFindDropdown1_InmateSelected", r, True)
        Return r
    End Function

    ''' <summary>
    ''' The Caldenex work-release card, Options' barcode scanner option on: the resident screen's
    ''' Enroll lists the resident's primary contact and registers the scanned per diem card to him,
    ''' Move Money loads it, Void Per Diem Card moves what is on it back. The program then goes on in
    ''' the same thread: another resident is opened and receives money.
    ''' </summary>
    <Fact>
    Public Sub CaldenexCardIsEnrolledLoadedAndVoidedAndTheProgramGoesOn()
        OnCaldenexSite(Sub(Tokenized, Group, Window, Messages)
                           Dim Proxy As String = "CX" & Unique()
                           Tokenized.Issue(Proxy)
                           Dim Screen As ucInmate = Nothing
                           Dim r As FinancialEntity = CardHolder(Window, 6000, Screen)
                           Dim Other As FinancialEntity = Resident(0)

                           ' Enroll: the contact listed, Save opens the scan, the scanned card is
                           ' registered; the direct deposit card's scan that follows is cancelled.
                           Dim Listed As Integer = -1
                           Dim Waited As Integer = 0
                           Window.OnDialog = Function(f As Form)
                                                 If TypeOf f Is frmWRDebitEnroll Then
                                                     If Listed < 0 Then
                                                         Listed = MainWindowTests.Find(Of Infragistics.Win.UltraWinEditors.UltraComboEditor)(f, "cmbResidentContacts").Items.Count
                                                         f.BeginInvoke(New Action(AddressOf MainWindowTests.Find(Of Button)(f, "cmdSave").PerformClick))
                                                     End If
                                                     Waited += 1
                                                     Return Waited < 40
                                                 ElseIf TypeOf f Is frmDebitSwipe Then
                                                     If MainWindowTests.Find(Of ucDebitCardRelease)(f, "UcDebitCardRelease1").SwipeMode <> ucDebitCardRelease.SwipeModes.PerDiemSignup Then Return False
                                                     Dim Scan As Control = MainWindowTests.Find(Of Control)(f, "txtSwipe")
                                                     Scan.Text = Proxy
                                                     GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Scan, {New KeyPressEventArgs(ControlChars.Cr)})
                                                     Return True
                                                 End If
                                                 Return Noted(f, Messages)
                                             End Function
                           Window.Watch(Sub() ScreenEntries.ClickItem(Screen, MainWindowTests.Find(Of UltraExplorerBar)(Screen, "UltraExplorerBar1"), "Enroll"))
                           Assert.Equal(1, Listed)
                           Assert.Contains("MessageBoxForm [Per Diem Card Registered]", Messages)
                           Assert.Equal(Proxy, Assert.Single(r.GetActivePropertyByGroup(CInt(Group.PropertyGroupID)).Cast(Of ResidentProperty)).ItemNumber)

                           ' To the card, and back when the card is voided.
                           Messages.Clear()
                           Assert.Equal(modMisc.MoneyFormat(0), Transfer(Window, Screen, Messages, False, 2500))
                           Assert.Equal(2500L, DebitCardsTokenized.GetCardBalanceLong(Proxy))
                           Assert.Equal(3500L, Balance(r))
                           Window.OnDialog = Function(f) Noted(f, Messages)
                           Window.Watch(Sub() ScreenEntries.ClickItem(Screen, MainWindowTests.Find(Of UltraExplorerBar)(Screen, "UltraExplorerBar1"), "VoidPerDiemCard"))
                           Assert.Contains("MessageBoxForm [The per diem card has been voided.]", Messages)
                           Assert.Equal(0L, DebitCardsTokenized.GetCardBalanceLong(Proxy))
                           Assert.Equal(6000L, Balance(r))

                           ' The program goes on. The thread keeps no transaction of the card service's
                           ' client: a database connection opened now would join it (its writes left
                           ' uncommitted, holding the database's lock; a second one refused). Another
                           ' resident opened receives $10.00.
                           Assert.Null(Transactions.Transaction.Current)
                           Invoke(Screen, "UcInmateFindDropdown1_InmateSelected", Other, True)
                           Assert.Equal(Other.EntityID, Screen.Inmate.EntityID)
                           Window.OnDialog = ResidentBillingScreenTests.SaveDialog(Of frmAdd)(Sub(f)
                                                                                                  MainWindowTests.Find(Of ucAdd)(f, "UcAdd1").Amount = 1000
                                                                                                  MainWindowTests.Find(Of ucAdd)(f, "UcAdd1").Comment = "Family deposit"
                                                                                              End Sub, Messages)
                           Window.Watch(Sub() ScreenEntries.ClickItem(Screen, MainWindowTests.Find(Of UltraExplorerBar)(Screen, "UltraExplorerBar1"), "Receive Money"))
                           Assert.Equal(1000L, Balance(Other))
                       End Sub)
    End Sub

    ''' <summary>
    ''' Debit Disburse to a scanned Caldenex card loads it with the resident's balance; the release
    ''' voided on Fix Mistakes unloads the card (its payment's void) and gives the resident the money
    ''' back.
    ''' </summary>
    <Fact>
    Public Sub CaldenexDisburseToAScannedCardIsRefundedWhenVoided()
        OnCaldenexSite(Sub(Tokenized, Group, Window, Messages)
                           Dim Proxy As String = "CX" & Unique()
                           Tokenized.Issue(Proxy)
                           Dim Screen As ucInmate = Nothing
                           Dim r As FinancialEntity = CardHolder(Window, 4500, Screen)
                           Disburse(Window, Screen, Proxy, Messages)
                           Assert.True(4500L = DebitCardsTokenized.GetCardBalanceLong(Proxy), String.Join(vbLf, Messages))
                           Assert.Equal(0L, Balance(r))

                           Dim Releases As New DebitReleaseList
                           Releases.DBFind(True, DebitReleaseList.DBFindEnum.ByDatePostedAndEntityID, r.EntityID, Today.AddDays(-1), Today.AddDays(2))
                           Dim Bill As Long = Assert.Single(Releases.Cast(Of DebitRelease)).TransactionID
                           Window.MainForm.DisplayStack.CloseScreen()
                           ScreenEntries.ClickItem(Window.MainForm, MainWindowTests.Find(Of UltraExplorerBar)(Window.MainForm, "UltraExplorerBar1"), "Fix Mistakes")
                           Dim List As ucVoidTransaction = DirectCast(Window.TopScreen(), ucVoidTransaction)
                           MainWindowTests.Find(Of Infragistics.Win.UltraWinGrid.UltraGrid)(List, "gridTransactions").Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Single(
                               Function(Row) CLng(Row.Cells("TransactionID").Value) = Bill).Selected = True
                           Window.Watch(Sub() MainWindowTests.Find(Of Button)(List, "cmdFix").PerformClick())
                           Dim Fix As ucFixTransaction = DirectCast(Window.TopScreen(), ucFixTransaction)
                           MainWindowTests.Find(Of Control)(Fix, "txtComment").Text = "Wrong card"
                           Window.OnDialog = Function(f) Noted(f, Messages)
                           Window.Watch(Sub() MainWindowTests.Find(Of Button)(Fix, "cmdVoid").PerformClick())
                           Assert.True(0L = DebitCardsTokenized.GetCardBalanceLong(Proxy), String.Join(vbLf, Messages))
                           Assert.Equal(4500L, Balance(r))
                       End Sub)
    End Sub

    ''' <summary>
    ''' Two WR Loads of one resident's Caldenex card in a day: the day's ACH batch from the service
    ''' (the card's two loads) clears each release, not the first one twice.
    ''' </summary>
    <Fact>
    Public Sub CaldenexACHBatchClearsEachWorkReleaseLoadOfOneCard()
        OnCaldenexSite(Sub(Tokenized, Group, Window, Messages)
                           Dim Proxy As String = "CX" & Unique()
                           Tokenized.Issue(Proxy)
                           Dim r As FinancialEntity = Resident(6000)
                           Dim Card As ResidentProperty = New ResidentPropertyList().NewResidentProperty
                           Card.PropertyGroupID = Group.PropertyGroupID
                           Card.ItemNumber = Proxy
                           Card.ItemDescription = "Work release card"
                           Card.IsActive = True
                           Card.DBNew()
                           Card.Assign(r.EntityID, Now, "")
                           Window.OnDialog = Function(f) Noted(f, Messages)
                           Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "WR Load"))
                           Dim Screen As ucWRDebitCardLoad = Assert.IsType(Of ucWRDebitCardLoad)(Window.TopScreen())
                           For Each Cents As Long In {2500, 1000}
                               Invoke(Screen, "afResident_AccountSelected", r, True)
                               MainWindowTests.Find(Of ucIntegerEdit)(Screen, "nmAmount").Value = Cents
                               Window.Watch(Sub() MainWindowTests.Find(Of Button)(Screen, "cmdLoad").PerformClick())
                           Next
                           Assert.True(3500L = DebitCardsTokenized.GetCardBalanceLong(Proxy), String.Join(vbLf, Messages))

                           Globals.GlobalSettings.UserOptions.LastRapidACHBatchDate = Today.AddDays(-1)
                           DebitCardsTokenized.ProcessRapidACH()
                           Dim Releases As New DebitReleaseList
                           Releases.DBFind(True, DebitReleaseList.DBFindEnum.ByDatePostedAndEntityID, r.EntityID, Today.AddDays(-1), Today.AddDays(2))
                           Assert.Equal(2, Releases.Count)
                           Assert.All(Releases.Cast(Of DebitRelease), Sub(d) Assert.NotEqual(0L, d.ACHTransactionID))
                       End Sub)
    End Sub

End Class
