Imports System.IO

''' <summary>
''' File formats of libLockdown as the program runs them against a site database opened the way the
''' program opens it (config.ini, login sites, the site's tables), on the SQL Server stand-in: the
''' resident conversions the admin options screen imports, the card company's ACH file the service
''' imports, and the resident roster the daily maintenance exports for the phone vendor.
''' </summary>
Public Class ImportExportTests
    Implements IClassFixture(Of SiteDatabaseFixture)
    Implements IDisposable

    Private ReadOnly _ConfigFile As String
    Private ReadOnly _SavedConfig As String
    Private ReadOnly _Folder As String

    Public Sub New(ByVal Fixture As SiteDatabaseFixture)
        Globals.InitGlobalSettings()
        _ConfigFile = Globals.GlobalSettings.StationConfig.ConfigFilename
        _SavedConfig = If(File.Exists(_ConfigFile), File.ReadAllText(_ConfigFile), Nothing)
        _Folder = Path.Combine(Path.GetTempPath(), "lockdown-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(_Folder)
        Dim Port As String = Fixture.ConnectionString("").Split(","c, """"c)(2)
        File.WriteAllLines(_ConfigFile, {"12", _Folder, _Folder, "127.0.0.1," & Port, _Folder, "", "", "", "10", "sa", "", "", "", "", "", "", "True", "True"})
        Dim Initializer As New DatabaseInitializer
        Initializer.InitializeForLogin()
        Dim Sites As New SiteList
        Sites.DBFind(SiteList.DBFindEnum.All, 0)
        Dim Main As Site = Sites.Cast(Of Site).First(Function(s) Not s.IsTraining)
        Initializer.InitializeSite(Main, Update.ProcessTypes.Unspecified, "", False)

        ' A clerk of the site's facility logs in, as at the program's start.
        Dim Users As New UserList
        Users.DBFind(UserList.DBFindEnum.ByUserName, "CLERK")
        If Users.Count = 0 Then
            Dim Facilities As New FacilityList
            Dim Facility As Facility = Facilities.NewFacility
            Facility.Name = "COUNTY JAIL"
            Facility.DBNew()
            Dim Clerk As User = Users.NewUser
            Clerk.UserName = "CLERK"
            Clerk.FirstName = "PAT"
            Clerk.LastName = "CLERK"
            Clerk.Password = "SECRET"
            Clerk.IsActive = True
            Clerk.SetSecurity(User.UserAccessFlag.IsAdmin, True)
            Clerk.DefaultFacilityID = Facility.FacilityID
            Clerk.DBNew()
        End If
        Assert.True(Initializer.LoginUser(Main, "CLERK", "SECRET"))

        ' The station's cash drawer on its bank account, which login loads.
        Dim Drawers As New CashDrawerList
        Drawers.DBFind(CashDrawerList.DBFindEnum.All, "0")
        If Drawers.Count = 0 Then
            Dim Accounts As New BankAccountList
            Dim Account As BankAccount = Accounts.NewBankAccount
            Account.AccountName = "TRUST"
            Account.DBNew()
            Dim Drawer As CashDrawer = Drawers.NewCashDrawer
            Drawer.Name = "FRONT"
            Drawer.BankAccountID = Account.BankAccountID
            Drawer.IsActive = True
            Drawer.DBNew()
        End If
        Globals.GlobalSettings.LoadBankAccounts()
        Globals.GlobalSettings.LoadCashDrawer()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If _SavedConfig Is Nothing Then File.Delete(_ConfigFile) Else File.WriteAllText(_ConfigFile, _SavedConfig)
        Directory.Delete(_Folder, True)
    End Sub

    <Fact>
    Public Sub TigerConversionOpensEachResidentOfTheFileWithItsBalance()
        Dim FileName As String = Path.Combine(_Folder, "tiger.txt")
        File.WriteAllLines(FileName, {
            "ID;Inactive;Name;Cell;Balance with debt;Balance;Booked",
            "T100;;SMITH JR, JOHN PAUL;B-12;20.00;25.00;01/05/2026",
            "T200;;DOE, JANE;A-1;0;0;01/06/2026"})

        Dim Conversion As New TigerResidentImport
        Conversion.FileName = FileName
        Conversion.Import()

        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, "T100")
        Assert.Equal(1, Residents.Count)
        Dim Smith As FinancialEntity = Residents(0)
        Assert.Equal({"SMITH", "JR", "JOHN", "PAUL", "B-12"}, {Smith.LastName.Trim, Smith.SurName.Trim, Smith.FirstName.Trim, Smith.MiddleName.Trim, Smith.Location1.Trim})
        Assert.True(Smith.IsActive)
        Assert.Equal(2500L, CLng(Smith.GetPrimaryAccountBalance))

        Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, "T200")
        Assert.Equal(1, Residents.Count)
        Assert.Equal({"DOE", "JANE"}, {Residents(0).LastName.Trim, Residents(0).FirstName.Trim})
        Assert.Equal(0L, CLng(Residents(0).GetPrimaryAccountBalance))
    End Sub

    <Fact>
    Public Sub AlriVoConversionOpensAResidentWithTheCentsOfItsBalance()
        Dim FileName As String = Path.Combine(_Folder, "alrivo.txt")
        File.WriteAllLines(FileName, {
            "ID;Last;First;Middle;Suffix;Race;Sex;Born;Booked;Block;Cell;Balance",
            "AV100;STONE;AMY;;;W;F;19800101;20260105;B;12;12.50"})

        Dim Conversion As New AlriVoResidentImport
        Conversion.FileName = FileName
        Conversion.Import()

        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, "AV100")
        Assert.Equal(1, Residents.Count)
        Assert.Equal(1250L, CLng(Residents(0).GetPrimaryAccountBalance))
    End Sub

    ''' <summary>
    ''' With the balance taken as debt, the same resident's file imported again brings his debt to
    ''' the fund to the file value instead of billing the whole balance once more.
    ''' </summary>
    <Fact>
    Public Sub AlriVoDebtConversionRunAgainBringsTheDebtToTheFileBalance()
        Dim Fund As FinancialEntity = New FinancialEntityList().NewEntity
        Fund.EntityGroup = FinancialEntity.EntityGroupEnum.SiteFund
        Fund.Name = "BOOKING DEBT"
        Fund.LastName = "BOOKING DEBT"
        Fund.OpenEntity(Globals.GlobalSettings.Database, 0, Transaction.AddTypeEnum.Cash, "")
        Dim FileName As String = Path.Combine(_Folder, "alrivo-debt.txt")
        For Each Balance As String In {"12.50", "20.00", "20.00"}
            File.WriteAllLines(FileName, {
                "ID;Last;First;Middle;Suffix;Race;Sex;Born;Booked;Block;Cell;Balance",
                "AV200;STONE;ROY;;;W;M;19800101;20260105;B;12;" & Balance})
            Dim Conversion As New AlriVoResidentImport With {.FileName = FileName, .BananceIsDebt = True, .DebtFund = Fund}
            Conversion.Import()
        Next

        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, "AV200")
        Assert.Equal(2000L, Assert.Single(Residents).GetDebtAccount(Fund).Balance)
    End Sub

    <Fact>
    Public Sub CoffeeConversionOpensANewResidentWithItsBalance()
        Dim FileName As String = Path.Combine(_Folder, "coffee.txt")
        File.WriteAllLines(FileName, {"Site;Type;GP;ID;Last;First;Balance;Debt;Total", "1;R;0;CF100;BEAN;COLE;12.34;0;12.34"})
        Dim Conversion As New CoffeeResidents With {.FileName = FileName}
        Conversion.Import()

        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, "CF100")
        Dim Resident As FinancialEntity = Assert.Single(Residents)
        Assert.True(Resident.IsActive)
        Assert.Equal(1234L, CLng(Resident.GetPrimaryAccountBalance))
    End Sub

    <Fact>
    Public Sub DSIXMLImportOpensABookingWithItsSuffix()
        Dim FileName As String = Path.Combine(_Folder, "dsi.xml")
        File.WriteAllLines(FileName, {"<Bookings><Booking>", "<OFFENDER_ID>DS100</OFFENDER_ID><FIRST_NAME>DAN</FIRST_NAME><LAST_NAME>DALE</LAST_NAME>",
            "<SUFFIX_NAME>JR</SUFFIX_NAME><GENDER>M</GENDER>", "</Booking></Bookings>"})
        Dim Import As New DSIXMLResidentIO With {.FileName = FileName}
        Import.Import()

        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, "DS100")
        Assert.Equal("JR", Assert.Single(Residents).SurName.Trim)
    End Sub

    ''' <summary>
    ''' A template's IgnoreRecordActions section skips the lines its conditions match: the resident on
    ''' work release is not opened, the other one is.
    ''' </summary>
    <Fact>
    Public Sub ResidentTemplateSkipsTheRecordsItsIgnoreRecordActionsMatch()
        Dim Source As String = Path.Combine(_Folder, "template-in")
        Directory.CreateDirectory(Source)
        File.WriteAllLines(Path.Combine(Source, "roster.csv"), {"GT100,GATES,A1", "GT200,GATES,WORKREL"})
        Dim Field As Func(Of Integer, String, String) = Function(Index, Name) "<Field Index=""" & Index & """" & If(Index = 0, " IsIdentity=""true""", "") & "><Parser Type=""StringParser"" />" &
            "<Actions><Action Type=""PropertyAction"" PropertyName=""" & Name & """ DataType=""FinancialEntity"" /></Actions></Field>"
        Dim Template As String = "<ResidentImport><RecordSource Type=""FileRecordSource"" Path=""" & Source & """ FilePattern=""*.csv"" FileAge=""0"">" &
            "<RecordSplitter Type=""DelimitedRecordSplitter"" Delimiter="","" /></RecordSource>" &
            "<IgnoreRecordActions><Action Type=""IgnoreRecordAction""><Conditions>" &
            "<Condition Type=""StringMatchCondition"" PropertyName=""Location1"" DataType=""FinancialEntity"" MatchValues=""WORKREL"" /></Conditions></Action></IgnoreRecordActions>" &
            "<Fields>" & Field(0, "ResidentIDString") & Field(1, "LastName") & Field(2, "Location1") & "</Fields></ResidentImport>"
        Dim Import As GenericImport.ResidentImport = New GenericImport.ResidentTemplateImporter().Parse(New MemoryStream(Text.Encoding.UTF8.GetBytes(Template)))
        Assert.True(String.IsNullOrEmpty(Import.Import()))

        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, "GT100")
        Assert.Single(Residents)
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, "GT200")
        Assert.Empty(Residents)
    End Sub

    <Fact>
    Public Sub CaldenexACHFileClearsTheCardReleaseItNames()
        Dim Residents As New FinancialEntityList
        Dim Resident As FinancialEntity = Residents.NewEntity
        Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        Resident.ResidentIDString = "C100"
        Resident.LastName = "CARD"
        Resident.FirstName = "CARL"
        Resident.OpenEntity(Globals.GlobalSettings.Database, 8000, Transaction.AddTypeEnum.Cash, "")
        Dim Agency As FinancialEntity = Residents.NewEntity
        Agency.EntityGroup = FinancialEntity.EntityGroupEnum.SiteFund
        Agency.Name = "DEBIT CARDS"
        Agency.LastName = "DEBIT CARDS"
        Agency.OpenEntity(Globals.GlobalSettings.Database, 0, Transaction.AddTypeEnum.Cash, "")
        ' $50.00 of the resident's money billed to the card company onto his card: the release the
        ' company's ACH file settles.
        Dim TransID As Long = Resident.BillInternal(Nothing, Agency, 5000, "Debit card release")
        Dim Release As DebitRelease = New DebitReleaseList().ReleaseCard(Resident.EntityID, CInt(TransID), "4111111111111234", 5000)

        Dim FileName As String = Path.Combine(_Folder, "ACH_0105.csv")
        File.WriteAllLines(FileName, {"Date,Card,Amount,Proxy", "01/05/2026,XXXXXXXXXXXX1234,50.00,", "01/05/2026,XXXXXXXXXXXX9999,12.00,"})
        ' As the service's ACH import runs: the hash list read from the file, then the import.
        Dim HashList As New clDebitCardHashListFromFile With {.DebitCardCompany = clDebitCardHashListFromFile.DebitCardCompanyType.Caldenex, .FileName = FileName}
        HashList.Import(TFFileIOBase.FileLockParameters.Lock)
        Dim Import As New clACHImport With {.HashInList = HashList.HashInList, .ProxyInList = HashList.ProxyInList, .FileName = FileName}
        Import.Import(TFFileIOBase.FileLockParameters.Lock)

        Dim Releases As New DebitReleaseList
        Releases.DBFind(True, DebitReleaseList.DBFindEnum.ByID, Release.DebitReleaseID)
        Dim ACH As New TransactionList
        ACH.DBFind(True, TransactionList.DBFindEnum.TransactionByID, Releases(0).ACHTransactionID)
        Assert.Equal(1, ACH.Count)
        Assert.Equal(5000L, CLng(ACH(0).WriteAmount))
        Assert.Equal(105L, CLng(ACH(0).CheckNumber))
    End Sub

    <Fact>
    Public Sub CaldenexActivityFileWithFullCardNumbersImports()
        Dim Entities As New FinancialEntityList
        Dim CardFund As FinancialEntity = Entities.NewEntity
        CardFund.EntityGroup = FinancialEntity.EntityGroupEnum.SiteFund
        CardFund.LastName = "WR DEBIT CARDS"
        CardFund.OpenEntity(Globals.GlobalSettings.Database, 0, Transaction.AddTypeEnum.Cash, "")
        Globals.GlobalSettings.UserOptions.WorkReleaseDirectDepositDebitCardFundID = CInt(CardFund.EntityID)
        Globals.GlobalSettings.UserOptions.WorkReleaseDirectDepositCardPropertyGroupID = 1

        ' The card company's activity file names each card by its full 16-digit number.
        Dim FileName As String = Path.Combine(_Folder, "WRT_0105.csv")
        File.WriteAllLines(FileName, {"RecordVersion,TerminalID,Name,CardNumber,ProxyNumber,ClientKey,DateTimeUTC,TransactionType,TermDescription,Amount",
            "1,T1,WALT WEST,4111111111111234,P100,K1,2026-01-05T10:00:00Z,ACH_Fed_Add_Funds,LOAD,25.00"})
        Dim Import As New CaldenexActivityImport With {.FileName = FileName}
        Import.Import()
    End Sub

    <Fact>
    Public Sub EvtaTixConversionLeavesTheMoneyOfALineWithABlankBalance()
        Dim Funds As New FinancialEntityList
        Dim Fund As FinancialEntity = Funds.NewEntity
        Fund.EntityGroup = FinancialEntity.EntityGroupEnum.SiteFund
        Fund.Name = "OLD DEBT"
        Fund.LastName = "OLD DEBT"
        Fund.OpenEntity(Globals.GlobalSettings.Database, 0, Transaction.AddTypeEnum.Cash, "")
        If Globals.GlobalSettings.SavingsCashDrawer Is Nothing Then Globals.GlobalSettings.SavingsCashDrawer = Globals.GlobalSettings.CashDrawer
        ' The report's columns: ID at 5, name at 14, then balance, memo, voluntary and mandatory
        ' savings, 12 characters each from 55.
        Dim Head As String = "     07301    " & "EVANS, TOM".PadRight(32) & Space(9)
        Dim Savings As String = "0.00".PadLeft(12) & "0.00".PadLeft(12) & "0.00".PadLeft(12)
        Dim FileName As String = Path.Combine(_Folder, "evtatix.txt")

        File.WriteAllLines(FileName, {(Head & "20.00".PadLeft(12) & Savings).PadRight(132)})
        Dim First As New EvtaTixFilePrintResidents With {.Fund = Fund, .FileName = FileName}
        First.Import()
        ' The next report prints no balance for him.
        File.WriteAllLines(FileName, {(Head & Space(12) & Savings).PadRight(132)})
        Dim Blank As New EvtaTixFilePrintResidents With {.Fund = Fund, .FileName = FileName}
        Assert.ThrowsAny(Of Exception)(Sub() Blank.Import())

        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, "7301")
        Assert.Equal(2000L, CLng(Residents(0).GetPrimaryAccountBalance))
    End Sub

    <Fact>
    Public Sub PhoneRosterExportWritesOneLineEachResident()
        Dim db As clDatabase.Database = Globals.GlobalSettings.Database
        Globals.GlobalSettings.UserOptions.ICSEnforcerExportPath = _Folder
        db.JoinTransaction()
        Try
            Dim NewResidents As New FinancialEntityList
            Dim Resident As FinancialEntity = NewResidents.NewEntity
            Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
            Resident.ResidentIDString = "12"
            Resident.LastName = "ROE"
            Resident.FirstName = "RICHARD"
            Resident.MiddleName = "Q"
            Resident.PhonePassword = "4321"
            Resident.Birthday = New Date(1990, 3, 4)
            Resident.SocialSecurityID = "123-45-6789"
            Resident.OpenEntity(db, 0, Transaction.AddTypeEnum.Cash, "")

            Dim ResidentList As New FinancialEntityList
            ResidentList.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, "12")
            Dim Export As New RentaNexPhoneExport
            Export.Export(ResidentList)
        Finally
            db.RollbackTransaction()
        End Try

        Dim Written As String = Directory.GetFiles(_Folder, "complete*.txt").Single
        Assert.Contains("0012,ROE,RICHARD,Q,T,4321,03041990,6789", File.ReadAllLines(Written))
    End Sub

    ''' <summary>
    ''' The bonding agencies' business rules file: deleting the last rule and saving leaves no rule
    ''' to load.
    ''' </summary>
    <Fact>
    Public Sub SelvinixBusinessRulesSavedWithNoRuleLoadNone()
        Globals.GlobalSettings.UserOptions.SelvinixBusinessRulesForAgenciesLocation = _Folder
        Dim Rules As New SelvinixBondingAgencyBusinessRules
        Rules.Add(New SelvinixBondingAgencyBusinessRule With {.RuleName = "FELONY", .CaseNumberPrefix = "F", .Priority = 1, .AgencyIDToAssign = 5})
        Assert.Single(New SelvinixBondingAgencyBusinessRules().Rules)
        Rules.Rules.RemoveAt(0)
        Rules.SaveBusinessRules()
        Assert.Empty(New SelvinixBondingAgencyBusinessRules().Rules)
    End Sub

    <Fact>
    Public Sub MultipleCheckImportWritesTheLastCheckOfTheFile()
        Dim Entities As New FinancialEntityList
        Dim OldChecks As FinancialEntity = Entities.NewEntity
        OldChecks.EntityGroup = FinancialEntity.EntityGroupEnum.SiteFund
        OldChecks.LastName = "Old Checks"
        OldChecks.Name = "Old Checks"
        OldChecks.OpenEntity(Globals.GlobalSettings.Database, 0, Transaction.AddTypeEnum.Cash, "")
        Dim Resident As FinancialEntity = Entities.NewEntity
        Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        Resident.ResidentIDString = "7100"
        Resident.LastName = "WEST"
        Resident.FirstName = "WALT"
        Resident.OpenEntity(Globals.GlobalSettings.Database, 5000, Transaction.AddTypeEnum.Cash, "")

        ' One check of $30.00, the resident's share of it on the line below: the file's last check.
        Dim FileName As String = Path.Combine(_Folder, "checks.txt")
        File.WriteAllLines(FileName, {"Check;Date;Amount;PayTo;Resident;Comment",
            "5001;01/05/2026;30.00;WALT WEST;0;MULTIPLE",
            ";01/05/2026;0;;7100;30.00"})
        Dim Import As New CheckWriteImport With {.MultipleMode = True, .FileName = FileName}
        Import.Import()

        Assert.Equal(2000L, CLng(Resident.GetPrimaryAccountBalance))
        Assert.Equal(0L, CLng(OldChecks.GetPrimaryAccountBalance))
    End Sub

    <Fact>
    Public Sub HESDebtExportKeepsTheColumnsOfAResidentWithoutAnAlternateContact()
        Dim Entities As New FinancialEntityList
        Dim Fund As FinancialEntity = Entities.NewEntity
        Fund.EntityGroup = FinancialEntity.EntityGroupEnum.SiteFund
        Fund.Name = "HES DEBT"
        Fund.LastName = "HES DEBT"
        Fund.OpenEntity(Globals.GlobalSettings.Database, 0, Transaction.AddTypeEnum.Cash, "")
        Dim Resident As FinancialEntity = Entities.NewEntity
        Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        Resident.ResidentIDString = "H100"
        Resident.LastName = "HALE"
        Resident.FirstName = "HANK"
        Resident.OpenEntity(Globals.GlobalSettings.Database, 1000, Transaction.AddTypeEnum.Cash, "")
        Dim Debts As New TransactionList
        Debts.DBFind(True, TransactionList.DBFindEnum.TransactionByID, Resident.BillInternal(Nothing, Fund, 700, "Debt"))

        Dim FileName As String = Path.Combine(_Folder, "Collections.csv")
        Dim Export As New HESDebtExport With {.FileName = FileName}
        Export.Export(Debts)

        ' The amount stays in the header's 16th column (Amount), after the release date.
        Dim Fields() As String = File.ReadAllLines(FileName)(1).Split(","c)
        Assert.Equal("7.00", Fields(15))
    End Sub

    ''' <summary>
    ''' A JPay deposit for a known resident while no JPay fund is set up: it cannot be credited, so
    ''' the import fails and the service keeps the file, instead of passing as done.
    ''' </summary>
    <Fact>
    Public Sub JPayDepositThatCannotBeCreditedFailsTheImport()
        Dim Resident As FinancialEntity = New FinancialEntityList().NewEntity
        Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        Resident.ResidentIDString = "JP100"
        Resident.LastName = "PAYNE"
        Resident.FirstName = "JOE"
        Resident.OpenEntity(Globals.GlobalSettings.Database, 0, Transaction.AddTypeEnum.Cash, "")
        Globals.GlobalSettings.UserOptions.JPayFundID = 0

        Dim FileName As String = Path.Combine(_Folder, "Deposits_0105.TXT")
        File.WriteAllLines(FileName, {"J5001;MONEY;01/05/2026;JP100;2500;MARY PAYNE"})
        Dim Import As New JPayIO With {.FileName = FileName}
        Assert.ThrowsAny(Of Exception)(Sub() Import.Import(TFFileIOBase.FileLockParameters.Lock))
        Assert.Equal(0L, CLng(Resident.GetPrimaryAccountBalance))
    End Sub

    <Fact>
    Public Sub MeldarelConversionRunAgainKeepsTheBalanceAndBirthdayOfTheResident()
        Dim FileName As String = Path.Combine(_Folder, "meldarel.csv")
        Dim Head As String = "LocationID,InmateID,LastName,FirstName,MiddleName,Balance,Location,Active,SpecialHandling,LOP,Notes,DateBooked,DateModified,Birthday,ReleaseDate,SSN,Gender,Race"
        File.WriteAllLines(FileName, {Head, "1,M100,MOORE,MIA,,$12.50,A-1-2-3,True,False,False,,1/5/2026 8:00,1/5/2026 8:00,2/3/1980,,123-45-6789,F,W"})
        Dim First As New MeldarelBalanceConversion With {.FileName = FileName}
        First.Import()
        ' The same balance again, in a file that leaves the birthday out.
        File.WriteAllLines(FileName, {Head, "1,M100,MOORE,MIA,,$12.50,A-1-2-3,True,False,False,,1/5/2026 8:00,1/5/2026 8:00,,,123-45-6789,F,W"})
        Dim Again As New MeldarelBalanceConversion With {.FileName = FileName}
        Again.Import()

        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, "M100")
        Assert.Equal(1250L, CLng(Residents(0).GetPrimaryAccountBalance))
        Assert.Equal(#2/3/1980#, Residents(0).Birthday)
    End Sub

    ''' <summary>
    ''' The roster's next run gives the resident of booking B1 a new SO number: he stays open.
    ''' </summary>
    <Fact>
    Public Sub MiriVelRosterKeepsOpenAResidentWhoseSONumberChanged()
        Globals.GlobalSettings.UserOptions.SolnotraLANDAVELCloseAccountsEnabled = True
        Dim FileName As String = Path.Combine(_Folder, "roster.csv")
        Dim Line As Func(Of String, String, String) = Function(Booking, SO) Booking & "," & SO & ",ANN,,LANE,W,F,02/03/1980,01/05/2026,C1,,123456789,1 MAIN ST,TOWN,KS,66000,01/05/2026"
        File.WriteAllLines(FileName, {Line("B1", "S1"), Line("B2", "S2"), Line("B3", "S3")})
        Dim First As New MiriVelLANDAVELInterface With {.FileName = FileName}
        First.Import()
        File.WriteAllLines(FileName, {Line("B1", "S1X"), Line("B2", "S2"), Line("B3", "S3")})
        Dim Again As New MiriVelLANDAVELInterface With {.FileName = FileName}
        Again.Import()

        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, "B1")
        Assert.True(Residents(0).IsActive)
    End Sub

    <Fact>
    Public Sub ParagonRosterReleasesEveryResidentMarkedReleased()
        Dim Released As New List(Of FinancialEntity)
        For Each ID As String In {"P100", "P200"}
            Dim Resident As FinancialEntity = New FinancialEntityList().NewEntity
            Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
            Resident.ResidentIDString = ID
            Resident.LastName = "PARR"
            Resident.FirstName = ID
            Resident.OpenEntity(Globals.GlobalSettings.Database, 1500, Transaction.AddTypeEnum.Cash, "")
            Released.Add(Resident)
        Next

        Dim FileName As String = Path.Combine(_Folder, "paragon.txt")
        File.WriteAllLines(FileName, {"P100,PARR,P100,,RELEASED,A,1,,19800101,M,1", "P200,PARR,P200,,RELEASED,A,2,,19800101,M,1"})
        Dim Import As New ParagonIO With {.FileName = FileName}
        Import.Import()

        ' Each resident marked released gets a release transaction.
        For Each Resident As FinancialEntity In Released
            Dim Trans As New TransactionList
            Trans.DBFind(True, TransactionList.DBFindEnum.ByEntityID_ALL, Resident.EntityID)
            Assert.Contains(Transaction.TransactionType.ResidentRelease, Trans.Cast(Of Transaction).Select(Function(t) t.Type))
        Next
    End Sub

    <Fact>
    Public Sub ResidentImportOpensEachResidentWithTheBalanceOfItsLine()
        ' A line as the resident export writes it: resident ID, names, locations, birthday, gender, the
        ' balance in cents and the internal ID.
        Dim FileName As String = Path.Combine(_Folder, "resident.txt")
        File.WriteAllLines(FileName, {"R500;ROB;;RIVERS;;A;12;;;01/02/1980;M;4321;900500"})
        Dim Import As New ResidentIO With {.ImportType = ResidentIO.ImportTypes.UseEntityID, .FileName = FileName}
        Import.Import()

        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, "R500")
        Assert.Equal(4321L, CLng(Residents(0).GetPrimaryAccountBalance))
    End Sub

    <Fact>
    Public Sub RenumberLineWithAPaddedNewIDMergesIntoTheResidentHoldingIt()
        Dim Entities As New FinancialEntityList
        For Each ID As String In {"R600", "R601"}
            Dim Resident As FinancialEntity = Entities.NewEntity
            Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
            Resident.ResidentIDString = ID
            Resident.LastName = "RAY"
            Resident.OpenEntity(Globals.GlobalSettings.Database, If(ID = "R600", 1500, 0), Transaction.AddTypeEnum.Cash, "")
        Next

        ' Lines are "new;old".
        Dim FileName As String = Path.Combine(_Folder, "renumber.txt")
        File.WriteAllLines(FileName, {" R601;R600"})
        Dim Import As New ResidentRenumberImport With {.FileName = FileName}
        Import.Import()

        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, "R601")
        Assert.Equal(1500L, CLng(Assert.Single(Residents).GetPrimaryAccountBalance))
    End Sub

    <Fact>
    Public Sub SyvoniaInventoryImportAdjustsAProductThatTheCustomersPriceListLacks()
        Dim Soap As New Product
        Soap.ShortDescription = "SYVONIA SOAP"
        Soap.OrderCode = 7301
        Soap.IsActive = True
        Soap.DBNew()
        Globals.GlobalSettings.LoadCustomerSites()
        Globals.GlobalSettings.LoadInventoryLocations()

        ' Item code, counted quantity, cost in dollars.
        Dim FileName As String = Path.Combine(_Folder, "inventory.csv")
        File.WriteAllLines(FileName, {"7301,7,1.25"})
        Dim Import As New SyvoniaInventoryAdjustIO With {.FileName = FileName, .Inventory = Globals.GlobalSettings.InventoryLocations(0)}
        Import.Import()

        Assert.Equal(7, Soap.GetQtyOnHand(Nothing, Globals.GlobalSettings.InventoryLocations, Date.Now, True))
    End Sub

    ''' <summary>
    ''' The kiosk's account list (-ATM): the header's record count is the number of residents listed.
    ''' </summary>
    <Fact>
    Public Sub KioskAccountListCountsItsResidentsInTheHeader()
        Dim Resident As FinancialEntity = New FinancialEntityList().NewEntity
        Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        Resident.ResidentIDString = "K100"
        Resident.LastName = "KEYS"
        Resident.OpenEntity(Globals.GlobalSettings.Database, 0, Transaction.AddTypeEnum.Cash, "")

        Dim FileName As String = Path.Combine(_Folder, "Accounts.txt")
        Dim Export As New TFKioskIO With {.FileName = FileName}
        Export.ExportKioskList()

        Dim Lines() As String = File.ReadAllLines(FileName)
        Assert.Equal(Lines.Length - 1, CInt(Lines(0).Split(";"c)(3)))
    End Sub

    ''' <summary>
    ''' A user import that updates accounts reads a line without the group field, as the user
    ''' export writes it, and leaves the account's groups as they are.
    ''' </summary>
    <Fact>
    Public Sub UserImportUpdatesAnAccountFromALineWithoutGroups()
        Globals.GlobalSettings.UserOptions.UserImportUpdatesRecords = True
        Try
            Dim FileName As String = Path.Combine(_Folder, "Users.csv")
            File.WriteAllLines(FileName, {"UIMPORT;JOHN;DOE;IMPORT;True;False;0;0;CLERKS"})
            Dim First As New TFUserIO With {.IsUnitTest = True, .FileName = FileName}
            First.Import()
            File.WriteAllLines(FileName, {"UIMPORT;JONATHAN;DOE;IMPORT;True;False;0;0"})
            Dim Again As New TFUserIO With {.IsUnitTest = True, .FileName = FileName}
            Again.Import()

            Dim Users As New UserList
            Users.DBFind(UserList.DBFindEnum.ByUserName, "UIMPORT")
            Assert.Equal("JONATHAN", Users(0).FirstName)
            Assert.Equal(1, Users(0).UserGroupAssignments.Count)
        Finally
            Globals.GlobalSettings.UserOptions.UserImportUpdatesRecords = False
        End Try
    End Sub

    ''' <summary>
    ''' One customer's vending machine file leaves the machines of the site's other customers
    ''' active.
    ''' </summary>
    <Fact>
    Public Sub VendingMachineFileLeavesOtherCustomersMachinesActive()
        Dim Customers As New List(Of FinancialEntity)
        For Each Name As String In {"VEND NORTH", "VEND SOUTH"}
            Dim Customer As FinancialEntity = New FinancialEntityList().NewEntity
            Customer.EntityGroup = FinancialEntity.EntityGroupEnum.CustomerSite
            Customer.Name = Name
            Customer.LastName = Name
            Customer.OpenEntity(Globals.GlobalSettings.Database, 0, Transaction.AddTypeEnum.Cash, "")
            Dim Detail As New CustomerDetail With {.EntityID = Customer.EntityID}
            Detail.DBNew()
            Customers.Add(Customer)
        Next
        Dim Hall As New VendingLocation With {.LocationName = "HALL", .GUIDReference = Guid.NewGuid.ToString}
        Hall.DBNew()
        Dim South As New VendingMachine With {.MachineName = "SOUTH 1", .GUIDReference = Guid.NewGuid.ToString, .CustomerID = CInt(Customers(1).EntityID), .VendingLocationID = Hall.VendingLocationID}
        South.DBNew()

        ' The header (version, site code, slot count), then one machine of the north customer.
        Dim FileName As String = Path.Combine(_Folder, "VendingMachines.csv")
        File.WriteAllLines(FileName, {"1;" & CStr(Globals.GlobalSettings.CurrentFacility.LoftsCustomerCode) & ";0", Guid.NewGuid.ToString & ";NORTH 1;" & Hall.GUIDReference & ";-1;False"})
        Dim Import As New TFVendingMachineIO With {.FileName = FileName, .Customer = Customers(0)}
        Import.Import()

        Dim Machines As New VendingMachineList
        Machines.DBFind(True, VendingMachineList.DBFindEnum.ActiveByCustomerID, Customers(1).EntityID)
        Assert.Equal("SOUTH 1", Assert.Single(Machines).MachineName)
    End Sub

    ''' <summary>
    ''' A version 1 product file carries no unit quantity: its line for a product the vendor already
    ''' sells updates the product, at one piece a unit.
    ''' </summary>
    <Fact>
    Public Sub VendorProductImportOfAVersion1FileUpdatesTheProduct()
        Dim db As clDatabase.Database = Globals.GlobalSettings.Database
        Dim Entities As New FinancialEntityList
        Dim Location As FinancialEntity = Entities.NewEntity
        Location.EntityGroup = FinancialEntity.EntityGroupEnum.Inventory
        Location.LastName = "STORE ROOM"
        Location.OpenEntity(db, 0, Transaction.AddTypeEnum.Cash, "")
        Dim Prices As New PriceList With {.Name = "ONSITE", .MarkupMethod = PriceList.MarkupMethodEnum.Manual, .IsActive = True}
        Prices.DBNew()
        Dim Store As FinancialEntity = Entities.NewEntity
        Store.EntityGroup = FinancialEntity.EntityGroupEnum.CustomerSite
        Store.LastName = "ONSITE STORE"
        Store.OpenEntity(db, 0, Transaction.AddTypeEnum.Cash, "")
        Dim Detail As New CustomerDetail With {.EntityID = Store.EntityID, .PriceListID = Prices.PriceListID}
        Detail.DBNew()
        Globals.GlobalSettings.UserOptions.OnsiteCustomerID = Store.EntityID
        Globals.GlobalSettings.LoadCustomerSites()
        Dim Vendor As FinancialEntity = Entities.NewEntity
        Vendor.EntityGroup = FinancialEntity.EntityGroupEnum.Vendor
        Vendor.LastName = "SOAP SUPPLY"
        Vendor.OpenEntity(db, 0, Transaction.AddTypeEnum.Cash, "")
        Globals.GlobalSettings.UserOptions.ImportVendor = CInt(Vendor.EntityID)
        Dim Soap As New Product With {.ShortDescription = "SOAP", .OrderCode = 73110}
        Soap.DBNew()
        Dim Price As New ProductPrice With {.PriceListID = Prices.PriceListID, .ProductID = Soap.ProductID, .ResidentPrice = 150, .IsActive = True}
        Price.DBNew()
        Dim Stocked As InventoryProduct = New InventoryProductList().NewInventoryProduct
        Stocked.ProductID = Soap.ProductID
        Stocked.InventoryID = CInt(Location.EntityID)
        Stocked.DBNew()
        Dim Sold As VendorProduct = New VendorProductList().NewVendorProduct
        Sold.EntityID = CInt(Vendor.EntityID)
        Sold.ProductID = Soap.ProductID
        Sold.SKU = "731101"
        Sold.IsActive = True
        Sold.DBNew()

        ' Header: version, site code, price list ID and name, date; then SKU, group, prices, tax,
        ' description and the active flag.
        Dim FileName As String = Path.Combine(_Folder, "vendorproducts.txt")
        File.WriteAllLines(FileName, {"1;" & Globals.GlobalSettings.Site.Code & ";" & Prices.PriceListID & ";ONSITE;01/05/2026", "731101;1;12.00;1.50;0;SOAP BAR;True"})
        Dim Import As New VendorProductImport With {.Inventory = Location, .FileName = FileName}
        Import.Import()

        Dim Products As New ProductList
        Products.DBFind(True, ProductList.DBFindEnum.ByProductID, Soap.ProductID)
        Assert.Equal("SOAP BAR", Products(0).ShortDescription.Trim)
    End Sub

    ''' <summary>
    ''' The jail system's XML export names no booking date: importing a resident already on file
    ''' keeps the book-in date stored for him.
    ''' </summary>
    <Fact>
    Public Sub VisionAirXMLImportKeepsTheBookInDateOfAResidentOnFile()
        Dim Resident As FinancialEntity = New FinancialEntityList().NewEntity
        Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        Resident.ResidentIDString = "VA100"
        Resident.LastName = "AIRD"
        Resident.OpenEntity(Globals.GlobalSettings.Database, 0, Transaction.AddTypeEnum.Cash, "")
        Resident.BookInDate = #1/5/2026 8:00:00 AM#
        Resident.DBUpdate()

        Dim FileName As String = Path.Combine(_Folder, "visionair.xml")
        File.WriteAllLines(FileName, {"<Inmates><InmateConfinement>", "<JCA_Number>VA100</JCA_Number><Booking_Number>B100</Booking_Number>",
            "<Name_First>VIC</Name_First><Name_Last>AIRD</Name_Last><Cell_Block>A</Cell_Block><Cell_Number>12</Cell_Number>", "</InmateConfinement></Inmates>"})
        Dim Import As New VisionAirXML With {.FileName = FileName}
        Import.Import()

        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, "VA100")
        Assert.Equal("12", Residents(0).Location3.Trim)
        Assert.Equal(#1/5/2026 8:00:00 AM#, Residents(0).BookInDate)
    End Sub

    <Fact>
    Public Sub WingsRosterRunAgainWithoutABirthDateKeepsTheBirthday()
        Dim FileName As String = Path.Combine(_Folder, "wings.csv")
        File.WriteAllLines(FileName, {"W100,WOOD,WES,,A,1,,,19850314,M,W,BRO,BLK,P1"})
        Dim First As New WingsInterface With {.FileName = FileName}
        First.Import()
        ' The next roster leaves his birth date blank.
        File.WriteAllLines(FileName, {"W100,WOOD,WES,,A,1,,,,M,W,BRO,BLK,P1"})
        Dim Again As New WingsInterface With {.FileName = FileName}
        Again.Import()

        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, "W100")
        Assert.Equal(#3/14/1985#, Residents(0).Birthday)
    End Sub

    ''' <summary>
    ''' The invoice range export for Selridex: each resident's line ends with the date of his own
    ''' invoice.
    ''' </summary>
    <Fact>
    Public Sub SelridexRangeExportDatesEachLineByItsOwnInvoice()
        Dim Entities As New FinancialEntityList
        Dim Lines As New InvoiceDetailList
        Dim IDs As New List(Of String)
        Dim Ends As New Dictionary(Of String, String)
        For Each Day As Date In {New Date(2026, 3, 2), New Date(2026, 3, 5)}
            Dim Resident As FinancialEntity = Entities.NewEntity
            Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
            Resident.ResidentIDString = "S" & Guid.NewGuid.ToString("N").Substring(0, 6)
            Resident.LastName = "SALE"
            Resident.OpenEntity(Globals.GlobalSettings.Database, 0, Transaction.AddTypeEnum.Cash, "")
            Dim Invoice As New Invoice With {.Reference = "SX-" & Guid.NewGuid.ToString("N").Substring(0, 6)}
            Invoice.DBNew()
            Dim d As InvoiceDetail = Lines.NewInvoiceDetail
            d.InvoiceID = Invoice.InvoiceID
            d.OrderEntityID = Resident.EntityID
            d.QtyOrdered = 1
            d.QtyShipped = 1
            d.ResidentPrice = 250
            d.DateFinalized = Day
            d.CalculateTotals()
            Lines.DBUpdate()
            Dim Posting As Transaction = New TransactionList().NewTransaction
            Posting.DatePosted = Day
            Invoice.FinalizeInvoice(Posting)
            IDs.Add(CStr(Invoice.InvoiceID))
            Ends.Add(Resident.ResidentIDString, Day.ToString("yyyyMMdd"))
        Next

        Dim Range As New InvoiceList
        Range.DBFind(InvoiceList.DBFindEnum.ByMultipleInvoiceIDs, String.Join(",", IDs))
        Dim Export As New MemoryStream
        Dim IO As New SelridexIO
        IO.ExportLANDAVELFile(Range, Export)

        Dim Written() As String = System.Text.Encoding.UTF8.GetString(Export.ToArray).Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal(2, Written.Length)
        For Each Line As String In Written
            Assert.EndsWith(Ends(Line.Substring(0, 7)), Line)
        Next
    End Sub

    ''' <summary>
    ''' The Calrevel conversion brings a home address for a resident whose only contact is an
    ''' alternate one: that contact keeps its address.
    ''' </summary>
    <Fact>
    Public Sub CalrevelConversionKeepsTheAlternateContactOfAResident()
        Dim Resident As FinancialEntity = New FinancialEntityList().NewEntity
        Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        Resident.ResidentIDString = "880011"
        Resident.LastName = "CASH"
        Resident.OpenEntity(Globals.GlobalSettings.Database, 0, Transaction.AddTypeEnum.Cash, "")
        Dim Alternate As Contact = New ContactList().NewContact
        Alternate.EntityID = Resident.EntityID
        Alternate.Type = Contact.ContactType.Alternate
        Alternate.HomeStreet = "9 ELM ST"
        Alternate.DBNew()

        ' Status, ID at 13, names at 40, then house number at 127, street at 135, city, state, ZIP.
        Dim FileName As String = Path.Combine(_Folder, "calrevel.txt")
        File.WriteAllLines(FileName, {"A".PadRight(13) & "000000880011".PadRight(27) & "CASH".PadRight(19) & "CARL".PadRight(68) & "12".PadRight(8) & "OAK ST".PadRight(25) & "TOWN".PadRight(19) & "KS66000"})
        Dim Conversion As New clCalrevelResidentConversion With {.FileName = FileName}
        Conversion.Import()

        Dim Contacts As New ContactList
        Contacts.DBFind(True, ContactList.DBFindEnum.ByEntityIDAndType, Resident.EntityID, Contact.ContactType.Alternate)
        Assert.Equal("9 ELM ST", Assert.Single(Contacts).HomeStreet.Trim)
    End Sub

    ''' <summary>
    ''' The jail's resident file names a booth in location 4 but leaves the address columns off: the
    ''' resident of that line is opened all the same.
    ''' </summary>
    <Fact>
    Public Sub SmartResidentLineWithLocation4AndNoAddressOpensTheResident()
        Dim FileName As String = Path.Combine(_Folder, "smart.txt")
        File.WriteAllLines(FileName, {"5001;SR100;SAM;;SMART;;;M;01/02/1980;01/05/2026;A;1;2;BOOTH3"})
        Dim Import As New SmartResidentIO With {.FileName = FileName}
        Import.Import()

        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, "SR100")
        Assert.Equal("BOOTH3", Assert.Single(Residents).Location4.Trim)
    End Sub

    ''' <summary>
    ''' The Tiburon feed writes an unknown birth date as zeros: the resident of that line is opened
    ''' all the same.
    ''' </summary>
    <Fact>
    Public Sub TiburonLineWithAZeroBirthDateOpensTheResident()
        Dim FileName As String = Path.Combine(_Folder, "tiburon.csv")
        File.WriteAllLines(FileName, {"BK7001,TB100,TIBBS,TOM,,MAIN,A,12,20260105,0800,,,M,00000000,W,5,10,180,,,,,CPA,N"})
        Dim Import As New TiburonIO With {.FileName = FileName}
        Import.Import()

        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, "TB100")
        Assert.True(Assert.Single(Residents).IsActive)
    End Sub

    ''' <summary>
    ''' The generic export's next run gives the resident of booking 1001 a new inmate ID: the import
    ''' finds him by his booking number and updates him, opening no second account.
    ''' </summary>
    <Fact>
    Public Sub FenbedexImportMatchesAResidentWithANewInmateIDByHisBookingNumber()
        Dim FileName As String = Path.Combine(_Folder, "fenbedex.csv")
        Dim Line As Func(Of String, String) = Function(InmateID) "1001,," & InmateID & ",FRAN,,FENN,,,F,01021980,01052026,,,A,1,2,,1,,1 MAIN ST,,TOWN,WI,53000"
        File.WriteAllLines(FileName, {Line("FB100")})
        Dim First As New FenbedexGenericResidentImport With {.FileName = FileName}
        First.Import()
        File.WriteAllLines(FileName, {Line("FB101")})
        Dim Again As New FenbedexGenericResidentImport With {.FileName = FileName}
        Again.Import()

        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, "1001")
        Assert.Equal("FB101", Assert.Single(Residents).ResidentIDString.Trim)
    End Sub

    ''' <summary>
    ''' The residents file for web deposits: a resident's line ends with what he still owes on
    ''' his open bills.
    ''' </summary>
    <Fact>
    Public Sub WebDepositExportEndsTheLineOfAResidentWithWhatHeOwes()
        Dim Entities As New FinancialEntityList
        Dim Fund As FinancialEntity = Entities.NewEntity
        Fund.EntityGroup = FinancialEntity.EntityGroupEnum.SiteFund
        Fund.Name = "WEB DEBT"
        Fund.LastName = "WEB DEBT"
        Fund.OpenEntity(Globals.GlobalSettings.Database, 0, Transaction.AddTypeEnum.Cash, "")
        Dim Resident As FinancialEntity = Entities.NewEntity
        Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        Resident.ResidentIDString = "WD100"
        Resident.LastName = "WEBB"
        Resident.OpenEntity(Globals.GlobalSettings.Database, 0, Transaction.AddTypeEnum.Cash, "")
        Resident.BillInternal(Nothing, Fund, 700, "Debt")

        Dim Export As New ResidentWebDepositExportTF
        Export.Export()

        Dim Lines() As String = File.ReadAllLines(Path.Combine(Globals.GlobalSettings.StationConfig.SharedFolder, "residents.txt"))
        Assert.EndsWith(";" & MoneyFormat(700), Lines.Single(Function(l) l.StartsWith("WD100;")))
    End Sub

    <Fact>
    Public Sub ARemovedRestrictionAssignmentIsFoundByItsID()
        Dim Assignment As RestrictionAssignment = New RestrictionAssignmentList().NewRestrictionAssignment
        Assignment.RestrictionID = 1
        Assignment.EntityID = 1
        Assignment.DBNew()
        Assignment.RemoveAssignment()
        Assignment.DBUpdate()

        Dim Found As New RestrictionAssignmentList
        Found.DBFind(RestrictionAssignmentList.DBFindEnum.ByID, Assignment.RestrictionAssignmentID)
        Assert.Equal(Assignment.RestrictionAssignmentID, Assert.Single(Found).RestrictionAssignmentID)
    End Sub

    <Fact>
    Public Sub PaidWorkSignoutSearchLeavesOutTheUnpaidOnes()
        Dim Resident As FinancialEntity = New FinancialEntityList().NewEntity
        Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        Resident.ResidentIDString = "WS100"
        Resident.LastName = "WORK"
        Resident.OpenEntity(Globals.GlobalSettings.Database, 0, Transaction.AddTypeEnum.Cash, "")
        Dim Signouts As New WorkSignoutsList
        For Each Bill As Integer In {0, 77}
            Dim Signout As WorkSignouts = Signouts.NewWorkSignouts
            Signout.DateOut = New Date(2026, 2, 3, 8, 0, 0)
            Signout.DateIn = New Date(2026, 2, 3, 16, 0, 0)
            Signout.EntityID = CInt(Resident.EntityID)
            Signout.EmployerEntityID = CInt(Resident.EntityID)
            Signout.UserID = 1
            Signout.BillTransactionID = Bill
            Signout.DBNew()
        Next

        Dim Paid As New WorkSignoutsList
        Paid.DBFind(True, WorkSignoutsList.DBFindEnum.dbfindByDateRange, 0, 0, New Date(2026, 2, 3), New Date(2026, 2, 3), True)
        Assert.Equal(77, Assert.Single(Paid).BillTransactionID)
    End Sub

End Class
