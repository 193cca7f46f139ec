' Wraps one row of the typed Entities data table as a financial entity (resident, fund, inventory
' and other groups), exposing its columns as validated properties and building display, receipt
' and check-payee text from them. Each constructor runs NewPrep, then either binds an existing row
' or lets NewData create a defaulted row, then runs NewPost; every property reads or writes that
' same row, which is also held as the base class row. Account and preorder lists are loaded on
' first request and cached in fields. Spending limits come from commissary balance sources,
' reduced by the larger fund or global reserve and capped by the global maximum purchase amount.
Imports System.Data.SqlClient
Imports clDatabase.dsEntities
Imports clDatabase.dsEntitiesTableAdapters
Imports clDatabase.dsSecurityTableAdapters
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Web
Imports Xceed.Zip
Imports Xceed.Ftp
Imports Xceed.FileSystem

Partial Public Class FinancialEntity
    Inherits TableBase
    Implements ISecurityItem
    ''' <summary>
    ''' The row every property reads and writes; it is also assigned to _Baserow so the base class
    ''' works on the same object.
    ''' </summary>
    Protected _row As EntitiesRow
    ''' <summary>
    ''' Cached account list, filled on the first GetAccounts call and returned unchanged by later
    ''' calls.
    ''' </summary>
    Private _Accounts As AccountList
    ''' <summary>
    ''' Cached preorder list, filled on the first GetPreorders call; later calls return it whatever
    ''' SaleEntityID they pass.
    ''' </summary>
    Public _Preorders As PreorderList
    Public _Prices As ProductPriceList
    Private _Reopened As Boolean = False
    ''' <summary>
    ''' Flags that start False for every new instance.
    ''' </summary>
    Private _CysariaXMLExportRequired As Boolean = False
    Private _ICMVPINUpdateRequired As Boolean = False
    Private _VACIPINUpdateRequired As Boolean = False
    Private _CalbemexUpdateRequired As Boolean = False
    Private _LatticeRealtimeExportRequired = False
    Private _RenmerenRealtimeExportRequired = False
    Private _QuaviLiaExportRequired = False
    Private _ComAppDebitExportRequired = False
    Private _HomeWAVDebitExportRequired = False
    Private _ICSUpdateRequired As Boolean = False
    Private _CysaRiaUpdateRequired As Boolean = False
    Private _CSGDebitExportRequired = False
    Private _CallingRestriction As Restriction
    ''' <summary>
    ''' Starts at 1900-01-01, the same default date that NewData gives ScheduledReleaseDate.
    ''' </summary>
    Private _CallingRestrictionDateSet As Date = New Date(1900, 1, 1)
    Private _LocationChangedDeletePreorders As Boolean = False
    Private _TempEntity As FinancialEntity
    Public CardIDNumber As String = ""
    Private _SweepAmountChanged As Boolean = False

    ''' <summary>
    ''' Shared events belong to the class rather than to one instance, so a handler attached once
    ''' receives notices raised through any entity.
    ''' </summary>
    Public Shared Event MaximumChanged As MaximumChangedEventHandler
    Public Shared Event ProgressUpdate As ProgressUpdateEventHandler
    ''' <summary>
    ''' Instance event, so a handler must be attached to the specific entity that raises it.
    ''' </summary>
    Public Event QBPostFailures As QBPostFailuresEventHandler
    Public Shared Event INVMaximumChanged As INVMaximumChangedEventHandler
    Public Shared Event INVProgressUpdate As INVProgressUpdateEventHandler

    ''' <summary>
    ''' Creates a new, unsaved entity in a fresh private dataset. NewPrep must run before the row
    ''' exists and NewPost after it is bound.
    ''' </summary>
    Public Sub New()
        NewPrep()
        Dim ds As New clDatabase.dsEntities
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' Wraps an existing row, such as one loaded from the database, without changing any column.
    ''' Both fields point at the caller's row, so edits through this object show up in the caller's
    ''' table.
    ''' </summary>
    Public Sub New(ByRef row As EntitiesRow)
        NewPrep()
        _row = row
        _Baserow = _row
        NewPost()
    End Sub

    ''' <summary>
    ''' Creates a new defaulted row inside the caller's dataset, so several new entities can share
    ''' one table and be saved together.
    ''' </summary>
    Public Sub New(ByRef ds As clDatabase.dsEntities)
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' Fills every column of a new row with a default before adding it to the table, so no property
    ''' getter meets an unset non-null column. Dates use the current date, numeric IDs 0, text
    ''' empty, and collection percentages 100.
    ''' </summary>
    Private Sub NewData(ByRef ds As clDatabase.dsEntities)
        _row = ds.Entities.NewEntitiesRow
        _Baserow = _row
        _row.EntityID = 0
        _row.BankAccountID = 0
        _row.Name = ""
        _row.IsActive = True
        _row.DateOpened = DateNow()
        _row.DateClosed = DateNow()
        _row.Comment = ""
        _row.SSN = 0
        _row.BookingID = CType(0, String)
        _row.FirstName = ""
        _row.MiddleName = ""
        _row.LastName = ""
        _row.SurName = ""
        _row.Location1 = ""
        _row.Location2 = ""
        _row.Location3 = ""
        _row.Location4 = ""
        _row.Race = ""
        _row.Gender = "M"
        _row.EthnicCode = EthnicGroupEnum.NotUsed
        _row.EntityGroup = EntityGroupEnum.Resident
        _row.Birthday = CDate("1/1/1800")
        _row.SoundexLastName = "0"
        _row.CheckPayTo = ""
        _row.CollectPercent = 100
        _row.CollectPercentInit = 100
        _row.CollectPriority = 1
        _row.CashOnlySales = False
        _row.LedgerReference = 0
        _row.SSNString = "0"
        _row.SSNPrefix = ""
        _row.PhoneOrderID = ""
        _row.OPUSID = ""
        _row.AllowNegativeCashDisbursements = False
        _row.IsLANDAVELActive = False
        ' A default privilege level comes from the user options; if that lookup throws for any
        ' reason, 5 is used so the row can still be built.
        Try
            _row.PrivilegeLevel = GlobalSettings.UserOptions.DefaultPrivilegeLevel("")
        Catch ex As Exception
            _row.PrivilegeLevel = 5
        End Try

        _row.DetailID = 0
        _row.BookInDate = DateNow()
        _row.PIN = 0
        _row.SalesTaxInPrice = False
        _row.SalesTaxPercent = 0
        _row.CollectSalesTax = False
        _row.MergeEntityID = 0
        _row.IsBondFund = False
        _row.DebtWriteOffDays = 0
        _row.WriteOffReleaseDebt = False
        _row.TaxCollectionFundID = 0
        _row.Tax2CollectionFundID = 0
        _row.Tax3CollectionFundID = 0
        _row.Tax4CollectionFundID = 0
        _row.MinDiscretionaryBalance = 0
        _row.AllowedUserID = 0
        _row.SocialSecurityID = String.Empty
        _row.DOCNumber = String.Empty
        _row.DriversLicense = String.Empty
        _row.IndividualBondSweepChecks = False
        _row.EntitySubGroup = ResidentSubGroups.Housed
        _row.PhotoFile = ""
        _row.AllowNegativeBalance = False
        _row.MinimumShippingBalance = 0
        _row.CustomerID = 0
        _row.InventoryID = 0
        _row.PayrollCollectionPercent = 100
        _row.PrimarySavingsBankAccountID = 0
        _row.IgnoreCheckDisbNSF = False
        _row.HeldForAgency = ""
        _row.AvgBalancePayrollCollection = 0
        _row.InitCollectAvgDays = 1
        _row.AutoTransWriteOffDebt = False
        ' Same fallback pattern: if the option lookup fails, savings stay off.
        Try
            _row.SavingsEnabled = GlobalSettings.UserOptions.SavingsEnabledDefault("")
        Catch ex As Exception
            _row.SavingsEnabled = False
        End Try
        _row.PerDiemCustomerID = 0
        _row.FederalID = String.Empty
        _row.ScheduledReleaseDate = New Date(1900, 1, 1)
        ' A new GUID is made for every new row, so two new entities never share a GUIDRef.
        _row.GUIDRef = System.Guid.NewGuid()
        _row.ReleaseDisposition = ""
        _row.AllowMedSavingsBillCollect = False
        _row.CollectOnlyWhileClosed = False
        _row.OldDebtWriteOffEnabled = True
        _row.AssignedUserID = 0
        _row.Jurisdiction = String.Empty
        _row.District = String.Empty
        _row.EMType = String.Empty
        _row.BillingCode = String.Empty
        _row.CollectInitialPercentBill = False
        _row.CollectOnRelease = True
        _row.CollectionAmountThreshold = 0
        ' These two columns start as database null; the FundGroupID and IsOnsiteCommissaryFund
        ' getters turn null into 0 and False.
        _row.SetFundGroupIDNull()
        _row.SetIsOnsiteCommissaryFundNull()
        ds.Entities.AddEntitiesRow(_row)
    End Sub

    ''' <summary>
    ''' Writes the key column directly, because the EntityID property has no setter.
    ''' </summary>
    Public Sub SetEntityID(ByVal EntityID As Long)
        _row.EntityID = EntityID
    End Sub

    Public ReadOnly Property EntityVersion() As Byte()
        Get
            Return _row.EntityVersion
        End Get
    End Property

    Public ReadOnly Property EntityID() As Long
        Get
            Return _row.EntityID
        End Get
    End Property

    ' use if a client's state requires negative cash accounts (only for deposit variances)
    Public Property AllowNegativeCashDisbursements As Boolean
        Get
            Return _row.AllowNegativeCashDisbursements
        End Get
        Set(value As Boolean)
            _row.AllowNegativeCashDisbursements = value
        End Set
    End Property

    Public Property GUIDRef As System.Guid
        Set(value As System.Guid)
            _row.GUIDRef = value
        End Set
        Get
            Return _row.GUIDRef
        End Get
    End Property

    ''' <summary>
    ''' Zero, the default, is accepted; only negative IDs raise ArgumentException.
    ''' </summary>
    Public Property PrimaryBankAccountID() As Integer
        Get
            Return _row.BankAccountID
        End Get
        Set(ByVal Value As Integer)
            If Value < 0 Then Throw New ArgumentException("BankAccountID cannot be negative.")
            _row.BankAccountID = Value
        End Set
    End Property

    Public Property PhoneOrderID() As String
        Get
            Return _row.PhoneOrderID
        End Get
        Set(ByVal Value As String)
            ' The value is cut to fit the PhoneOrderID column by TruncateStringForDB before it is
            ' stored.
            _row.PhoneOrderID = TruncateStringForDB(_row, "PhoneOrderID", Value, False)
        End Set
    End Property

    ''' <summary>
    ''' Chooses which identifier to send by the PhoneLatticeIDType user option, then defers to the
    ''' parameterised overload.
    ''' </summary>
    Public ReadOnly Property PhoneInterfaceResidentID As String
        Get
            Return PhoneInterfaceResidentID(GlobalSettings.UserOptions.PhoneLatticeIDType(""))
        End Get
    End Property

    ''' <summary>
    ''' Maps the requested ID type to the matching identifier property and returns it with
    ''' surrounding spaces removed.
    ''' </summary>
    Public ReadOnly Property PhoneInterfaceResidentID(ByVal IDType As ResidentIDTypes) As String
        Get
            Dim ID As String
            Select Case IDType
                Case ResidentIDTypes.BookingID
                    ID = BookingID
                Case ResidentIDTypes.DOCNumber
                    ID = DOCNumber
                Case ResidentIDTypes.FederalID
                    ID = FederalID
                Case ResidentIDTypes.PhoneOrderID
                    ID = PhoneOrderID
                Case ResidentIDTypes.ResidentIDString
                    ID = ResidentIDString
                Case ResidentIDTypes.SocialSecurityID
                    ID = SocialSecurityID
            End Select
            Return ID.Trim
        End Get
    End Property

    ''' <summary>
    ''' Same mapping as PhoneInterfaceResidentID, with the type taken from the
    ''' ResidentWristbandIDType user option.
    ''' </summary>
    Public ReadOnly Property ResidentWristbandID As String
        Get
            Dim ID As String
            Select Case GlobalSettings.UserOptions.ResidentWristbandIDType("")
                Case ResidentIDTypes.BookingID
                    ID = BookingID
                Case ResidentIDTypes.DOCNumber
                    ID = DOCNumber
                Case ResidentIDTypes.FederalID
                    ID = FederalID
                Case ResidentIDTypes.PhoneOrderID
                    ID = PhoneOrderID
                Case ResidentIDTypes.ResidentIDString
                    ID = ResidentIDString
                Case ResidentIDTypes.SocialSecurityID
                    ID = SocialSecurityID
            End Select
            Return ID.Trim
        End Get
    End Property

    Public Property PrimarySavingsBankAccountID() As Integer
        Get
            Return _row.PrimarySavingsBankAccountID
        End Get
        Set(ByVal Value As Integer)
            If Value < 0 Then Throw New ArgumentException("BankAccountID cannot be negative.")
            _row.PrimarySavingsBankAccountID = Value
        End Set
    End Property

    ''' <summary>
    ''' Uses the entity's own savings account when it is positive, otherwise the global cash
    ''' drawer's bank account; a stored 0 therefore means the cash drawer's account.
    ''' </summary>
    Public ReadOnly Property ActualSavingsBankAccountID() As Integer
        Get
            If _row.PrimarySavingsBankAccountID > 0 Then
                Return _row.PrimarySavingsBankAccountID
            Else
                Return libLockdown.Globals.GlobalSettings.CashDrawer.BankAccountID
            End If
        End Get
    End Property

    Public Property PhotoFile() As String
        Get
            Return _row.PhotoFile
        End Get
        Set(ByVal Value As String)
            _row.PhotoFile = TruncateStringForDB(_row, "PhotoFile", Value)
        End Set
    End Property

    Public Property Name() As String
        Get
            Return _row.Name
        End Get
        Set(ByVal Value As String)
            _row.Name = TruncateStringForDB(_row, "Name", Value)
        End Set
    End Property

    ''' <summary>
    ''' Housed residents are prefixed with their ID, so ID "A100" and name "JOHN DOE" give "A100 :
    ''' JOHN DOE"; non-residents and NotHoused residents show the plain name.
    ''' </summary>
    Public Overridable ReadOnly Property DisplayName() As String
        Get
            If EntityGroup = EntityGroupEnum.Resident _
                AndAlso ResidentSubGroup <> ResidentSubGroups.NotHoused Then
                Return ResidentIDString & " : " & Name
            Else
                Return Name
            End If
        End Get
    End Property

    Public Property OPUSID() As String
        Get
            Return _row.OPUSID
        End Get
        Set(ByVal Value As String)
            _row.OPUSID = TruncateStringForDB(_row, "OPUSID", Value, False)
        End Set
    End Property

    ''' <summary>
    ''' First character of the trimmed middle name, or an empty string when the middle name is blank
    ''' or only spaces.
    ''' </summary>
    Public ReadOnly Property MiddleInitial() As String
        Get
            If _row.MiddleName.Trim.Length > 0 Then
                Return _row.MiddleName.Trim.Substring(0, 1)
            Else
                Return String.Empty
            End If
        End Get
    End Property

    ''' <summary>
    ''' For housed residents, builds "Last,  First M Sur : ID" from trimmed parts, with two spaces
    ''' after the comma. For example Doe, John, Quincy, Jr and ID A100 give "Doe,  John Q Jr :
    ''' A100"; a blank middle name or surname drops that part and its space.
    ''' </summary>
    Public Overridable ReadOnly Property DisplayNameID() As String
        Get
            If EntityGroup = EntityGroupEnum.Resident _
                AndAlso ResidentSubGroup <> ResidentSubGroups.NotHoused Then

                Dim MiddleName As String
                Dim SurnameText As String
                Dim FirstName As String = _row.FirstName.Trim
                Dim LastName As String = _row.LastName.Trim
                If _row.MiddleName.Trim.Length > 0 Then
                    MiddleName = " " & _row.MiddleName.Trim.Substring(0, 1)
                Else
                    MiddleName = ""
                End If
                If _row.SurName.Trim.Length > 0 Then
                    SurnameText = " " & _row.SurName.Trim
                Else
                    SurnameText = ""
                End If
                Return LastName & ",  " & FirstName & MiddleName & SurnameText & " : " & ResidentIDString
            Else
                Return Name
            End If
        End Get
    End Property

    ''' <summary>
    ''' Same layout as DisplayNameID, but ends with BookingID instead of ResidentIDString.
    ''' </summary>
    Public Overridable ReadOnly Property DisplayBookingID() As String
        Get
            If EntityGroup = EntityGroupEnum.Resident _
                AndAlso ResidentSubGroup <> ResidentSubGroups.NotHoused Then

                Dim MiddleName As String
                Dim SurnameText As String
                Dim FirstName As String = _row.FirstName.Trim
                Dim LastName As String = _row.LastName.Trim
                If _row.MiddleName.Trim.Length > 0 Then
                    MiddleName = " " & _row.MiddleName.Trim.Substring(0, 1)
                Else
                    MiddleName = ""
                End If
                If _row.SurName.Trim.Length > 0 Then
                    SurnameText = " " & _row.SurName.Trim
                Else
                    SurnameText = ""
                End If
                Return LastName & ",  " & FirstName & MiddleName & SurnameText & " : " & BookingID
            Else
                Return Name
            End If
        End Get
    End Property

    ''' <summary>
    ''' Joins the four location parts with single spaces and does not skip blank parts, so empty
    ''' parts leave extra spaces. Non-residents and NotHoused residents get an empty string.
    ''' </summary>
    Public Overridable ReadOnly Property DisplayLocation() As String
        Get
            If EntityGroup = EntityGroupEnum.Resident _
                AndAlso ResidentSubGroup <> ResidentSubGroups.NotHoused Then
                Return Location1 & " " & Location2 & " " & Location3 & " " & Location4
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' For residents, the ReceiptName user option picks the format; three options give DisplayName
    ''' and NameOnly gives Name. Non-residents always get DisplayName, which for them is their Name.
    ''' </summary>
    Public Overridable ReadOnly Property ReceiptName() As String
        Get
            If EntityGroup = EntityGroupEnum.Resident Then
                Select Case GlobalSettings.UserOptions.ReceiptName("")
                    Case UserOptions.ReceiptNameEnum.DefaultFormat
                        Return DisplayName
                    Case UserOptions.ReceiptNameEnum.FullIDAndName
                        Return DisplayName
                    Case UserOptions.ReceiptNameEnum.FullIDNameSSNAndAddr
                        Return DisplayName
                    Case UserOptions.ReceiptNameEnum.NameOnly
                        Return Name
                    Case UserOptions.ReceiptNameEnum.Last4IDAndName
                        ' Last4IDAndName keeps only the last four characters of the ID, so
                        ' "A100234" gives "0234 : Name". IDs shorter than four characters and
                        ' NotHoused residents fall back to DisplayName.
                        If ResidentIDString.Length >= 4 _
                            AndAlso ResidentSubGroup <> ResidentSubGroups.NotHoused Then
                            Return ResidentIDString.Substring(ResidentIDString.Length - 4) & " : " & Name
                        Else
                            Return DisplayName
                        End If
                End Select
            Else
                Return DisplayName
            End If
        End Get
    End Property

    Public Property DateOpened() As Date
        Get
            Return _row.DateOpened
        End Get
        Set(ByVal Value As Date)
            _row.DateOpened = Value
        End Set
    End Property

    Public Property DateClosed() As Date
        Get
            Return _row.DateClosed
        End Get
        Set(ByVal Value As Date)
            _row.DateClosed = Value
        End Set
    End Property

    Public Property Comment() As String
        Get
            Return _row.Comment
        End Get
        Set(ByVal Value As String)
            _row.Comment = TruncateStringForDB(_row, "Comment", Value)
        End Set
    End Property

    Public Property EntityGroup() As EntityGroupEnum
        Get
            Return _row.EntityGroup
        End Get
        Set(ByVal Value As EntityGroupEnum)
            _row.EntityGroup = Value
        End Set
    End Property

    Public Property ResidentSubGroup() As ResidentSubGroups
        Get
            Return _row.EntitySubGroup
        End Get
        Set(ByVal Value As ResidentSubGroups)
            _row.EntitySubGroup = Value
        End Set
    End Property

    Public Property IsActive() As Boolean
        Get
            Return _row.IsActive
        End Get
        Set(ByVal Value As Boolean)
            _row.IsActive = Value
        End Set
    End Property

    ''' <summary>
    ''' The access flag a user needs to add or change residents.
    ''' </summary>
    Public Const SecureAction As User.UserAccessFlag = User.UserAccessFlag.EditResidents

    Public Property AllowedUserID() As Integer Implements ISecurityItem.AllowedUserID
        Get
            Return _row.AllowedUserID
        End Get
        Set(ByVal Value As Integer)
            _row.AllowedUserID = Value
        End Set
    End Property

    ''' <summary>
    ''' Residents get a payee built from their name parts and ignore the stored column. With
    ''' PrintFullName on, a blank middle name leaves two spaces, as in "John  Doe". The setter
    ''' stores the value for every group, but only non-residents read it back.
    ''' </summary>
    Public Property CheckPayTo() As String
        Get
            If EntityGroup = EntityGroupEnum.Resident Then
                If GlobalSettings.UserOptions.PrintFullName("") Then
                    Return FirstName & " " & MiddleName & " " & LastName
                Else
                    Return FirstName & " " & LastName
                End If
            Else
                Return _row.CheckPayTo
            End If
        End Get
        Set(ByVal Value As String)
            _row.CheckPayTo = TruncateStringForDB(_row, "CheckPayTo", Value)
        End Set
    End Property

    ''' <summary>
    ''' Accepts 0 through 100 inclusive; anything else raises ArgumentException and leaves the
    ''' stored value unchanged.
    ''' </summary>
    Public Property CollectPercent() As Integer
        Get
            Return _row.CollectPercent
        End Get
        Set(ByVal Value As Integer)
            If Value < 0 Or Value > 100 Then Throw New ArgumentException("Collection Percentage must be 0 to 100.")
            _row.CollectPercent = Value
        End Set
    End Property

    Public Property CollectPercentInitial() As Integer
        Get
            Return _row.CollectPercentInit
        End Get
        Set(ByVal Value As Integer)
            If Value < 0 Or Value > 100 Then Throw New ArgumentException("Initial Collection Percentage must be 0 to 100.")
            _row.CollectPercentInit = Value
        End Set
    End Property

    Public Property InitialCollectionAvgDays() As Integer
        Get
            Return _row.InitCollectAvgDays
        End Get
        Set(ByVal Value As Integer)
            _row.InitCollectAvgDays = Value
        End Set
    End Property

    ''' <summary>
    ''' Any nonzero stored value reads back as True.
    ''' </summary>
    Public Property AvgBalancePayrollCollection() As Boolean
        Get
            Return _row.AvgBalancePayrollCollection <> 0
        End Get
        Set(ByVal Value As Boolean)
            _row.AvgBalancePayrollCollection = Value
        End Set
    End Property

    Public Property CollectPriority() As Integer
        Get
            Return _row.CollectPriority
        End Get
        Set(ByVal Value As Integer)
            _row.CollectPriority = Value
        End Set
    End Property

    Public Property CashOnlySales() As Boolean
        Get
            Return _row.CashOnlySales
        End Get
        Set(ByVal Value As Boolean)
            _row.CashOnlySales = Value
        End Set
    End Property

    Public Property CollectSalesTax() As Boolean
        Get
            Return _row.CollectSalesTax
        End Get
        Set(ByVal Value As Boolean)
            _row.CollectSalesTax = Value
        End Set
    End Property

    Public Property CollectInitialPercentBill() As Boolean
        Get
            Return _row.CollectInitialPercentBill
        End Get
        Set(ByVal Value As Boolean)
            _row.CollectInitialPercentBill = Value
        End Set
    End Property

    ''' <summary>
    ''' Raw scaled integer exactly as stored; SalesTaxPercent is the fractional view of the same
    ''' column.
    ''' </summary>
    Public Property SalesTaxRate() As Integer
        Get
            Return _row.SalesTaxPercent
        End Get
        Set(ByVal value As Integer)
            _row.SalesTaxPercent = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as an integer scaled by TaxRateMultiplier: 0.0825 is stored as 8250 and read back as
    ''' 8250 / 100000 = 0.0825. Input is clamped to 0 through 1 first, so the stored value stays
    ''' between 0 and 100000.
    ''' </summary>
    Public Property SalesTaxPercent() As Double
        Get
            Return _row.SalesTaxPercent / TaxRateMultiplier
        End Get
        Set(ByVal Value As Double)
            If Value > 1 Then Value = 1
            If Value < 0 Then Value = 0
            ' CInt rounds to the nearest integer, so precision finer than 0.00001 is lost.
            _row.SalesTaxPercent = CInt(Value * TaxRateMultiplier)
        End Set
    End Property

    Public Property SalesTaxInPrice() As Boolean
        Get
            Return _row.SalesTaxInPrice
        End Get
        Set(ByVal value As Boolean)
            _row.SalesTaxInPrice = value
        End Set
    End Property

    ''' <summary>
    ''' Scale between the stored integer tax rate and its fraction; changing it would reinterpret
    ''' every stored rate.
    ''' </summary>
    Public Shared ReadOnly Property TaxRateMultiplier() As Double
        Get
            Return 100000
        End Get
    End Property

    Public Property MergeEntityID() As Long
        Get
            Return _row.MergeEntityID
        End Get
        Set(ByVal Value As Long)
            If Value < 0 Then Throw New ArgumentException("MergeEntityID cannot be negative.")
            _row.MergeEntityID = Value
        End Set
    End Property

    Public Property DebtWriteOffDays() As Integer
        Get
            Return _row.DebtWriteOffDays
        End Get
        Set(ByVal Value As Integer)
            _row.DebtWriteOffDays = Value
        End Set
    End Property

    Public Property TaxCollectionFundID() As Integer
        Get
            Return _row.TaxCollectionFundID
        End Get
        Set(ByVal Value As Integer)
            _row.TaxCollectionFundID = Value
        End Set
    End Property

    Public Property Tax2CollectionFundID() As Integer
        Get
            Return _row.Tax2CollectionFundID
        End Get
        Set(ByVal Value As Integer)
            _row.Tax2CollectionFundID = Value
        End Set
    End Property

    Public Property Tax3CollectionFundID() As Integer
        Get
            Return _row.Tax3CollectionFundID
        End Get
        Set(ByVal Value As Integer)
            _row.Tax3CollectionFundID = Value
        End Set
    End Property

    Public Property Tax4CollectionFundID() As Integer
        Get
            Return _row.Tax4CollectionFundID
        End Get
        Set(ByVal Value As Integer)
            _row.Tax4CollectionFundID = Value
        End Set
    End Property

    Public Property SocialSecurityID() As String
        Get
            Return _row.SocialSecurityID
        End Get
        Set(ByVal value As String)
            _row.SocialSecurityID = TruncateStringForDB(_row, "SocialSecurityID", value, False)
        End Set
    End Property

    Public Property SSNString() As String
        Get
            Return _row.SSNString
        End Get
        Set(ByVal Value As String)
            _row.SSNString = TruncateStringForDB(_row, "SSNString", Value, False)
        End Set
    End Property

    Public Property DOCNumber() As String
        Get
            Return _row.DOCNumber
        End Get
        Set(ByVal Value As String)
            _row.DOCNumber = TruncateStringForDB(_row, "DOCNumber", Value, False)
        End Set
    End Property

    Public Property DriversLicense() As String
        Get
            Return _row.DriversLicense
        End Get
        Set(ByVal Value As String)
            _row.DriversLicense = TruncateStringForDB(_row, "DriversLicense", Value, False)
        End Set
    End Property

    Public Property IndividualBondSweepChecks() As Boolean
        Get
            Return _row.IndividualBondSweepChecks
        End Get
        Set(ByVal Value As Boolean)
            _row.IndividualBondSweepChecks = Value
        End Set
    End Property

    Public Property CustomerID() As Integer
        Get
            Return _row.CustomerID
        End Get
        Set(ByVal Value As Integer)
            _row.CustomerID = Value
        End Set
    End Property

    Public Property ReleaseDisposition() As String
        Get
            Return _row.ReleaseDisposition
        End Get
        Set(ByVal Value As String)
            _row.ReleaseDisposition = TruncateStringForDB(_row, "ReleaseDisposition", Value, False)
        End Set
    End Property

    ''' <summary>
    ''' An Inventory-group entity reports its own EntityID, whatever the column holds; for other
    ''' groups the stored InventoryID is returned. The setter always writes the column.
    ''' </summary>
    Public Property InventoryID() As Integer
        Get
            If EntityGroup = EntityGroupEnum.Inventory Then
                Return _row.EntityID
            Else
                Return _row.InventoryID
            End If
        End Get
        Set(ByVal Value As Integer)
            _row.InventoryID = Value
        End Set
    End Property

    Public Property PayrollCollectionPercent() As Integer
        Get
            Return _row.PayrollCollectionPercent
        End Get
        Set(ByVal Value As Integer)
            _row.PayrollCollectionPercent = Value
        End Set
    End Property

    Public Property FederalID() As String
        Get
            Return _row.FederalID
        End Get
        Set(ByVal Value As String)
            _row.FederalID = TruncateStringForDB(_row, "FederalID", Value, False)
        End Set
    End Property

    ''' <summary>
    ''' Dates before 1800-01-01 or on or after 2050-01-01 are ignored silently, and the previous
    ''' value stays.
    ''' </summary>
    Public Property ScheduledReleaseDate() As Date
        Get
            Return _row.ScheduledReleaseDate
        End Get
        Set(ByVal Value As Date)
            If Value >= CDate("1/1/1800") And Value < CDate("1/1/2050") Then
                _row.ScheduledReleaseDate = Value
            End If
        End Set
    End Property

    Public Property IsLANDAVELActive() As Boolean
        Get
            Return _row.IsLANDAVELActive
        End Get
        Set(ByVal Value As Boolean)
            _row.IsLANDAVELActive = Value
        End Set
    End Property

    Public Property OldDebtWriteOffEnabled() As Boolean
        Get
            Return _row.OldDebtWriteOffEnabled
        End Get
        Set(ByVal Value As Boolean)
            _row.OldDebtWriteOffEnabled = Value
        End Set
    End Property

    Public Property WriteOffReleaseDebt As Boolean
        Get
            Return _row.WriteOffReleaseDebt
        End Get
        Set(value As Boolean)
            _row.WriteOffReleaseDebt = value
        End Set
    End Property

    Public Property AssignedUserID() As Integer
        Get
            Return _row.AssignedUserID
        End Get
        Set(ByVal Value As Integer)
            _row.AssignedUserID = Value
        End Set
    End Property

    Public Property Jurisdiction() As String
        Get
            Return _row.Jurisdiction
        End Get
        Set(ByVal Value As String)
            _row.Jurisdiction = TruncateStringForDB(_row, "Jurisdiction", Value, False)
        End Set
    End Property

    Public Property EMType() As String
        Get
            Return _row.EMType
        End Get
        Set(ByVal Value As String)
            _row.EMType = TruncateStringForDB(_row, "EMType", Value, False)
        End Set
    End Property

    Public Property District() As String
        Get
            Return _row.District
        End Get
        Set(ByVal Value As String)
            _row.District = TruncateStringForDB(_row, "District", Value, False)
        End Set
    End Property

    Public Property CollectionThresholdAmount() As Integer
        Get
            Return _row.CollectionAmountThreshold
        End Get
        Set(ByVal Value As Integer)
            _row.CollectionAmountThreshold = Value
        End Set
    End Property

    ''' <summary>
    ''' A zero is stored as database null and null reads back as 0, so the two cannot be told apart.
    ''' </summary>
    Public Property FundGroupID() As Integer
        Get
            If _row.IsFundGroupIDNull Then
                Return 0
            Else
                Return _row.FundGroupID
            End If
        End Get
        Set(ByVal Value As Integer)
            If IsNothing(Value) OrElse Value = 0 Then
                _row.SetFundGroupIDNull()
            Else
                _row.FundGroupID = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' False is stored as database null and null reads back as False, so only True is ever written
    ''' as a value.
    ''' </summary>
    Public Property IsOnsiteCommissaryFund() As Boolean
        Get
            If _row.IsIsOnsiteCommissaryFundNull Then
                Return False
            Else
                Return _row.IsOnsiteCommissaryFund
            End If
        End Get
        Set(ByVal Value As Boolean)
            If IsNothing(Value) OrElse Value = False Then
                _row.SetIsOnsiteCommissaryFundNull()
            Else
                _row.IsOnsiteCommissaryFund = Value
            End If
        End Set
    End Property


    ''' <summary>
    ''' Loads accounts only when none are cached. The bank account list passed to the first call
    ''' decides the contents; later calls return the cache and do not use their argument.
    ''' </summary>
    Public Function GetAccounts(ByVal BankAccounts As BankAccountList) As AccountList
        If _Accounts Is Nothing Then LoadAccounts(BankAccounts)
        Return _Accounts
    End Function

    ''' <summary>
    ''' Shares the cache with the other overload, so whichever overload runs first fills it.
    ''' </summary>
    Public Function GetAccounts() As AccountList
        If _Accounts Is Nothing Then LoadAccounts()
        Return _Accounts
    End Function

    ''' <summary>
    ''' Lazy load keyed by the first SaleEntityID seen; the cached list is returned afterwards.
    ''' </summary>
    Public Function GetPreorders(ByVal SaleEntityID As Integer) As PreorderList
        If _Preorders Is Nothing Then LoadPreorders(SaleEntityID)
        Return _Preorders
    End Function

    ''' <summary>
    ''' Builds a new list on every call and never touches the _Preorders cache. Vending orders are
    ''' kept in, and the query asks for this entity's unposted orders for one machine.
    ''' </summary>
    Public Function GetVendingPreorders(ByVal VendingMachineID As Integer) As PreorderList
        Dim Preorders As New PreorderList
        Preorders.IgnoreVendOrders = False
        Preorders.DBFind(True, PreorderList.DBFindEnum.EntityUnpostedVendingMachine,
                         EntityID, VendingMachineID)
        Return Preorders
    End Function

    ''' <summary>
    ''' Passes 0 as the SELROLOR balance type, which only matters when Type is SELROLORProperty.
    ''' </summary>
    Public Function GetCommissaryBalanceSources(ByVal Type As CommissaryBalanceSource.Types) As CommissaryBalanceSource()
        Return GetCommissaryBalanceSources(Type, 0)
    End Function

    ''' <summary>
    ''' Allows the retrieval of the SELROLOR balance source.
    ''' </summary>
    ''' <param name="Type">CommissaryBalanceSource.Types to retrieve</param>
    ''' <param name="SELROLORBalanceType">SELROLOR Balance Type (ResidentBalanceTypeEnum as integer)</param>
    Public Function GetCommissaryBalanceSources(ByVal Type As CommissaryBalanceSource.Types,
                                                ByVal SELROLORBalanceType As Integer) As CommissaryBalanceSource()
        ' Local gives one source holding the main balance. SELROLORProperty gives one source
        ' carrying the balance type rather than a balance. Any other type gives one source per
        ' collect-allowance account.
        If Type = CommissaryBalanceSource.Types.Local Then
            ' The main resident balance is converted to Integer with CInt before it becomes the
            ' source's balance.
            Return {New CommissaryBalanceSource(CInt(GetTotalResidentBalance(ResidentBalanceType.ResidentBalanceTypeEnum.Main)), Me)}
        ElseIf Type = CommissaryBalanceSource.Types.SELROLORProperty Then
            Return {New CommissaryBalanceSource(Me, SELROLORBalanceType)}
        Else
            ' With no collect-allowance accounts the array has upper bound -1, so it is empty and
            ' the summed spending limit is 0.
            Dim Accts As AccountList = GetCollectAllowanceAccounts()
            Dim BalanceSources(Accts.Count - 1) As CommissaryBalanceSource
            ' Sorting by SubAccountKey gives the sources a stable order by sub-account.
            Accts.ActivateFilter("", "SubAccountKey ASC", DataViewRowState.CurrentRows)
            For i As Integer = 0 To Accts.Count - 1
                Dim BalanceSource As New CommissaryBalanceSource(Accts.Item(i).Balance, Me, Accts.Item(i).SubAccountKey)
                BalanceSources(i) = BalanceSource
            Next
            Return BalanceSources
        End If
    End Function

    ''' <summary>
    ''' Main balance minus the reserve from HighestSpendLimit, raised to 0 if negative, then capped
    ''' by ResidentMaxPurchaseAmount. For example balance 5000, reserve 1000 and cap 3000 give 4000,
    ''' which is capped to 3000.
    ''' </summary>
    Public Function GetSpendingLimit(ByVal SaleEntityID As Long) As Integer
        Dim val As Integer = GetTotalResidentBalance(ResidentBalanceType.ResidentBalanceTypeEnum.Main) - HighestSpendLimit(SaleEntityID)
        If val < 0 Then val = 0
        If val > GlobalSettings.UserOptions.ResidentMaxPurchaseAmount("") _
            Then Return GlobalSettings.UserOptions.ResidentMaxPurchaseAmount("")
        Return val
    End Function

    ''' <summary>
    ''' Reserve that must stay untouched: the larger of the sale fund's MinDiscretionaryBalance and
    ''' the NonCommissaryBalance option, such as 1000 when those are 1000 and 500. Throws if
    ''' SaleEntityID is not found among the site funds.
    ''' </summary>
    Public Function HighestSpendLimit(SaleEntityID As Long) As Long
        Dim val As Long = 0

        Dim commEntity As FinancialEntity = GlobalSettings.SiteFunds.Find(SaleEntityID)
        If commEntity IsNot Nothing Then
            Dim mds As Long = commEntity.MinDiscretionaryBalance
            Dim ndb As Long = GlobalSettings.UserOptions.NonCommissaryBalance("")
            val = If(mds > ndb, mds, ndb)
        Else
            Throw New Exception("Commissary Fund Not Set")
        End If

        Return val
    End Function

    ''' <summary>
    ''' Each source is limited and capped on its own by the single-source overload, then the total
    ''' is capped again. Two sources of 3000 each under a 3000 cap sum to 6000 and end at 3000.
    ''' </summary>
    Public Function GetSpendingLimit(ByVal BalanceSources() As CommissaryBalanceSource,
                                     ByVal SaleEntityID As Long) As Integer
        Dim val As Integer
        For Each BalanceSource As CommissaryBalanceSource In BalanceSources
            val += Me.GetSpendingLimit(BalanceSource, SaleEntityID)
        Next
        If val > GlobalSettings.UserOptions.ResidentMaxPurchaseAmount("") _
            Then val = GlobalSettings.UserOptions.ResidentMaxPurchaseAmount("")
        If val < 0 Then val = 0
        Return val
    End Function

    ''' <summary>
    ''' Only Local sources have the reserve subtracted. Account and SELROLOR sources count their
    ''' full balance up to the cap.
    ''' </summary>
    Public Function GetSpendingLimit(ByVal BalanceSource As CommissaryBalanceSource,
                                     ByVal SaleEntityID As Long) As Integer
        ' Only Local sources lose the reserve: a Local balance of 2500 with a 1000 reserve gives
        ' 1500, while an account source of 2500 keeps 2500, subject to the cap.
        Dim val As Integer = BalanceSource.Balance
        If BalanceSource.Type = CommissaryBalanceSource.Types.Local _
            Then val = val - Me.HighestSpendLimit(SaleEntityID)
        If val < 0 Then val = 0
        If val > GlobalSettings.UserOptions.ResidentMaxPurchaseAmount("") _
            Then Return GlobalSettings.UserOptions.ResidentMaxPurchaseAmount("")
        Return val
    End Function

    ''' <summary>
    ''' Convenience overload that passes False as the fourth argument of the full GetReleaseBalance.
    ''' AmountUnpaid is ByRef, so the full version can hand a value back to the caller through it.
    ''' </summary>
    Public Function GetReleaseBalance(ByVal BankAccountID As Integer,
                                      ByRef AmountUnpaid As Integer,
                                      ByVal IgnoreDebt As Boolean) As Long
        Return GetReleaseBalance(BankAccountID, AmountUnpaid, IgnoreDebt, False)
    End Function

End Class
