' Defines the User record, which wraps one dsUsers row through TableBase, and UserGroupAssignment,
' which links a user to a group; it also adds private enumerations to the partial UnitTest class.
' User properties read and write row columns, trimming on read and trimming, upper-casing or
' truncating on write. Permissions are kept as 128 flag bits packed into SecurityToken1 and
' SecurityToken2. A user's effective rights are its own bits ORed with the tokens of each active
' group it is assigned to. Saving, inserting or updating a user reloads its group assignments and
' clears the cached effective bits, so later permission checks rebuild them from current data.
Imports clDatabase
Imports System.Security.Cryptography
Imports System.Text
Imports System.ServiceModel

Partial Public Class UnitTest
    Implements IDisposable

    ''' <summary>
    ''' Members of these enumerations take values from 0 in declaration order with Command first, so
    ''' here TotalAmount is 2 and RemoteEntityID is 5.
    ''' </summary>
    Private Enum VerifySettleHoldsRequest
        Command
        ResidentID
        TotalAmount
        OnsiteAmount
        OffsiteAmount
        RemoteEntityID
    End Enum

    ''' <summary>
    ''' Has only three members, so RemoteEntityID is 2 here but 5 in VerifySettleHoldsRequest; the
    ''' two enumerations cannot be used in place of each other.
    ''' </summary>
    Private Enum VerifySettleHoldsRequestEmpty
        Command
        ResidentID
        RemoteEntityID
    End Enum

    Private Enum VerifySensitiveIDEnum
        Command
        GUIDRef
        SensitiveID
    End Enum

    Public Enum VerifyPropertyFormat
        Command
        Name
        EntityString
    End Enum

    ''' <summary>
    ''' Has the same members and values as VerifyPropertyFormat: Command 0, Name 1, EntityString 2.
    ''' </summary>
    Public Enum VerifyPropertyReleasedFormat
        Command
        Name
        EntityString
    End Enum

    Private Enum VerifySELROLORPostCodeEnum
        Command
        TransactionGUID
        ExpectedPostCode
    End Enum

    Private Enum VerifySELROLORResidentBalanceEnum
        Command
        ResidentID
        Balance
        BalanceType
    End Enum

    Private Enum VerifySettlementEntitiesFormat
        Command
        BankAccountNumber
        EntityIDStart
    End Enum

    Private Enum VerifyTRIPDebtMerged
        Command
        GUIDRef
        DebtNumber
        PrimaryEntity
        WriteAmount
    End Enum

    Private Enum VerifyUserEnum
        Command
        Username
        FirstName
        LastName
        IsActive
        IsGroupTemplate
        Groups
    End Enum

    Private Enum VerifyVendLocationEnum
        Command
        LocationGUID
        ProductCode
        VendRow
        VendCol
    End Enum

    Private Enum VoidBillPayEnum
        Command
        BillTransactionID
        BillPayToVoidIndex
    End Enum

    ''' <summary>
    ''' Matches the first five members of VoidFormatEnum (0 to 4); only VoidFormatEnum has
    ''' Reference, as value 5.
    ''' </summary>
    Private Enum VoidCollectionsFormatEnum
        Command
        OrigReference
        Comment
        DateWritten
        DatePosted
    End Enum

    Private Enum VoidFormatEnum
        Command
        OrigReference
        Comment
        DateWritten
        DatePosted
        Reference
    End Enum

    Private Enum VoidTransactionInStashFormatEnum
        Command
        HoldReference
        Comment
    End Enum
    Private Enum VoidPreBookingFormatEnum
        Command
        ID
    End Enum

    Private Enum VoidFixTransactionEnum
        Command
        Comment
        ReferenceGuid
        FindByComment
        AllowDifferentCashDrawer
    End Enum

    ''' <summary>
    ''' Eleven members numbered 0 to 10; for example OverridePercent is 7 and IntervalWorked is 10.
    ''' </summary>
    Private Enum WorkReleasePaymentFormat
        Command
        ResidentID
        ReceiptType
        CheckNumber
        ChargeFee
        Amount
        GrossAmount
        OverridePercent
        Reference
        EmployerName
        IntervalWorked
    End Enum

    Private Enum WorkSignoutFormat
        Command
        ResidentID
        Employer
        DateIn
        DateOut
        Reference
    End Enum

    Private Enum WorkerPayFormat
        Command
        StartDate
        EndDate
        Reference
    End Enum

End Class

Public Class User
    Inherits TableBase

    ''' <summary>
    ''' Values are explicit because the AccountType column stores the number; NewData writes 0, so
    ''' new users start as Facility.
    ''' </summary>
    Public Enum AccountTypeEnum
        Facility = 0
        TFAdmin = 1
    End Enum

#Region "Enumerations"
    ''' <summary>
    ''' Each value is a bit index into the 128-bit token pair: flags 0 to 63 fall in SecurityToken1
    ''' and flags 64 to 124 in SecurityToken2. On a little-endian machine CreateProducts (65) is bit
    ''' 1 of SecurityToken2. IsAdmin is handled specially by SetSecurity.
    ''' </summary>
    Public Enum UserAccessFlag
        IsAdmin                                 '0
        IsManager                               '1
        UserUpdate                              '2
        EditResidents                           '3
        ImportExport                            '4
        ReceiveMoney                            '5
        CashDisburse                            '6
        Checks                                  '7
        Release                                 '8
        MoneyCount                              '9
        Deposit                                 '10
        CashDrawerEdit                          '11
        SiteFundEdit                            '12
        FundSweep                               '13
        CheckReconcile                          '14
        OrderEntry                              '15 On NEW Side of System
        OrderPost                               '16 On NEW Side of System
        CreditEntry                             '17 On NEW Side of System
        CreditPost                              '18 On NEW Side of System
        Billing                                 '19
        ResidentReports                         '20
        TransactionReports                      '21
        FinancialReports                        '22
        OrderReports                            '23
        FixMyTrans                              '24  ACCESS CAN FIX YOUR OWN TRANSACTIONS ONLY
        FixAnyoneTrans                          '25 CAN FIX ANY ANY GENERATED
        Inventory                               '26
        CreditCards                             '27
        FundBilling                             '28
        FundCashDisburse                        '29
        FundChecks                              '30
        FundReceiveMoney                        '31
        ViewResidents                           '32
        PerDiemManagement                       '33
        ATMManagement                           '34
        VerifyOrders                            '35
        ProductEditing                          '36
        PurchaseOrders                          '37
        InventoryAdjustments                    '38
        InventoryReports                        '39
        InvTransactionReports                   '40
        InvSalesReports                         '41
        CustomerSiteEditing                     '42
        CustomerOrders                          '43
        CustomerPrices                          '44
        CustomerInvoiceReports                  '45
        InventoryVendors                        '46
        PriceListImport                         '47
        InventoryReorderPoints                  '48
        ReleaseChecks                           '49
        ChangeOwnPassword                       '50
        DebtWriteOffs                           '51
        BondAgencyEdit                          '52
        BondEdit                                '53
        BondView                                '54
        BondPayments                            '55
        ScheduledPayments                       '56
        ATMMoneyCount                           '57
        SavingsTransfers                        '58
        ResidentProperty                        '59
        BondoutRemoval                          '60
        WorkRelease                             '61
        PayrollEdit                             '62
        PayrollPay                              '63
        Settlements                             '64
        CreateProducts                          '65
        PickerTracking                          '66
        ChangeCheckNumber                       '67
        PayrollJobEdit                          '68
        CheckbookViewing                        '69
        ACHMoneyReceipt                         '70
        TagEditing                              '71
        TagTransactions                         '72
        DebitCards                              '73
        InmateToInmateBilling                   '74
        ResetPhonePins                          '75
        BondRefunds                             '76
        ResidentIDEditing                       '77
        EditBookingIDs                          '78
        OnsiteOrderEntry                        '79
        OnsiteOrderPost                         '80
        OffsiteOrderEntry                       '81
        OffsiteOrderPost                        '82
        OnsiteCreditEntry                       '83
        OnsiteCreditPost                        '84
        OffsiteCreditEntry                      '85
        OffsiteCreditPost                       '86
        ViewVisitors                            '87
        EditVisitors                            '88
        ViewVisits                              '89
        CreateVisits                            '90
        ViewVisitorReports                      '91
        ViewVisitReports                        '92
        VoidVisits                              '93
        VoidVisitsReports                       '94
        PhonePinReports                         '95
        OverrideVisitSignInTime                 '96
        EnterVisitSignOutTime                   '97
        ModifyInmatesOnVisit                    '98
        ViewElectronicMonitoring                '99
        EditElectronicMonitoring                '100
        EditInmateUserAssignments               '101
        AutoTransactionWaivers                  '102
        ManagePropertyKits                      '103
        PropertyOverrides                       '104
        EnableHelpMenu                          '105
        OffsiteWebCreditPosting                 '106
        StashTransactions                       '107
        UnstashTransactions                     '108
        Restrictions                            '109
        GiftCardVoid                            '110
        AbandonedAccountForfeitures             '111
        CollectionAgencyDebtTransfer            '112
        MassCommissaryCredit                    '113
        EditWRDeductionRules                    '114
        CreateHolds                             '115
        RemoveHolds                             '116
        PreBooking                              '117
        PreBookingDisburse                      '118
        PreBookingVoid                          '119
        EditVendingLocations                    '120
        EditVendingMachines                     '121
        ViewUserAccessReports                   '122
        ViewClosedAccounts                      '123
        WRDebitCards                            '124
    End Enum
#End Region

    ''' <summary>
    ''' Typed row that every column-backed property reads and writes; it is also handed to TableBase
    ''' as _Baserow.
    ''' </summary>
    Protected _row As dsUsers.UsersRow
    ''' <summary>
    ''' Token and Token2 hold the row tokens as last read by UnpackSecurity, after group tokens have
    ''' been ORed into them.
    ''' </summary>
    Private Token As Int64 = 0
    Private Token2 As Int64 = 0
    ''' <summary>
    ''' Effective permission bits, meaning personal plus group bits, built by UnpackSecurity; set to
    ''' Nothing to force a rebuild.
    ''' </summary>
    Private _Tokenbits As Collections.BitArray
    ''' <summary>
    ''' Personal tokens and bits are copies of the row's own tokens only, used by IsPersonalAllowed
    ''' and SetSecurity.
    ''' </summary>
    Private PersonalToken As Int64 = 0
    Private PersonalToken2 As Int64 = 0
    Private _PersonalTokenBits As Collections.BitArray
    ''' <summary>
    ''' Loaded lazily by UserGroupAssignments and reloaded by RefreshGroupAssignments.
    ''' </summary>
    Private _GroupAssignments As UserGroupAssignmentList
    ''' <summary>
    ''' When False, Validate skips the last-administrator check and RefreshGroupAssignments does
    ''' nothing.
    ''' </summary>
    Private _RunExtraDBChecks As Boolean = True
    ''' <summary>
    ''' PasswordResetWarning, PasswordDaysRemaining and IsServiceUser live only in memory and are
    ''' never written to the row.
    ''' </summary>
    Private _PasswordResetWarning As Boolean = False
    Private _PasswordDaysRemaining As Integer = 0
    Private _IsServiceUser As Boolean = False

    ''' <summary>
    ''' Creates a fresh dataset holding one new row with defaults; TableBase's NewPrep and NewPost
    ''' run around the row setup in every constructor.
    ''' </summary>
    Public Sub New()
        NewPrep()
        Dim ds As New dsUsers
        NewData(ds)
        NewPost()
    End Sub
    ''' <summary>
    ''' Wraps an existing row as is; NewData does not run, so no defaults are applied.
    ''' </summary>
    Public Sub New(ByRef row As dsUsers.UsersRow)
        NewPrep()
        _row = row
        _Baserow = _row
        NewPost()
    End Sub
    Public Sub New(ByRef ds As dsUsers)
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' Builds a new row, fills every listed column with a non-null default, and adds it to
    ''' ds.Users, so the row is already part of the table when this returns.
    ''' </summary>
    Public Sub NewData(ByRef ds As dsUsers)
        _row = ds.Users.NewUsersRow
        _Baserow = _row

        _row.UserName = ""
        ' Password starts as a 25-byte array (upper bound 24) until the Password setter replaces
        ' it.
        Dim byt(24) As Byte
        _row.Password = byt
        _row.FirstName = ""
        _row.LastName = ""
        _row.IsActive = True
        _row.UserName = ""
        _row.IsAdmin = False
        _row.SecurityToken1 = 0
        _row.SecurityToken2 = 0
        _row.HandheldPassword = ""
        _row.HandheldUserName = ""
        _row.HandheldIsAdmin = False
        _row.IsGroupTemplate = False
        ' -1 is written as the starting cash drawer for a new user.
        _row.CashDrawerID = -1
        _row.IsInternal = False
        _row.DefaultFacilityID = 0
        _row.UserIDString = ""
        _row.Lockout = False
        _row.ForcePasswordReset = False
        _row.Web2FA = False
        _row.AccountType = 0
        _row.IsImported = False
        ds.Users.AddUsersRow(_row)
    End Sub

    Public ReadOnly Property UserID() As Long
        Get
            Return _row.UserID
        End Get
    End Property
    Public Property CashDrawerID() As Integer
        Get
            Return _row.CashDrawerID
        End Get
        Set(ByVal Value As Integer)
            _row.CashDrawerID = Value
        End Set
    End Property

    Public Property FirstName() As String
        Get
            ' The getters trim stored text, so padding held in the column never reaches callers.
            FirstName = _row.FirstName.Trim
        End Get
        Set(ByVal Value As String)
            _row.FirstName = TruncateStringForDB(_row, "FirstName", Value)
        End Set
    End Property

    Public Property LastName() As String
        Get
            LastName = _row.LastName.Trim
        End Get
        Set(ByVal Value As String)
            _row.LastName = TruncateStringForDB(_row, "LastName", Value)
        End Set
    End Property

    ''' <summary>
    ''' Built from the trimmed names: "Ann" and "Lee" give "Ann Lee"; when both are empty it is a
    ''' single space.
    ''' </summary>
    Public ReadOnly Property DisplayName() As String
        Get
            DisplayName = FirstName + " " + LastName
        End Get
    End Property
    Public Property UserName() As String
        Get
            UserName = _row.UserName.Trim
        End Get
        Set(ByVal Value As String)
            ' Stored trimmed and upper-cased, so " jdoe " is saved as "JDOE"; Validate's
            ' duplicate-name search runs on this stored form.
            _row.UserName = TruncateStringForDB(_row, "UserName", Value.Trim.ToUpper)
        End Set
    End Property

    Public Property IsActive() As Boolean
        Get
            IsActive = _row.IsActive
        End Get
        Set(ByVal Value As Boolean)
            _row.IsActive = Value
        End Set
    End Property

    Public Property Password() As String
        Get
            ' The stored value is never returned; callers use PasswordBytes or IsPasswordMatch.
            Return "*****"
        End Get
        Set(ByVal Value As String)

            ' The length is checked after trimming, so " ab " counts as 2 and throws. Group
            ' templates are exempt, but only if IsGroupTemplate is set before Password.
            If Value.Trim.Length < 4 AndAlso Not _row.IsGroupTemplate Then
                Throw New Exception("Password must be at least 4 characters.")
            End If
            Dim eh As New EncryptHash()
            ' The value is trimmed and upper-cased before CreateDBPassword, so "abcd" and "ABCD "
            ' produce the same stored bytes. IsPasswordMatch hands its test string to
            ' ComparePasswords unchanged.
            _row.Password = eh.CreateDBPassword(Value.Trim.ToUpper)
        End Set
    End Property
    Public ReadOnly Property PasswordBytes() As Byte()
        Get
            Return _row.Password
        End Get
    End Property
    Public Function IsPasswordMatch(ByVal TestPassword As String) As Boolean
        Dim eh As New EncryptHash()
        Return eh.ComparePasswords(_row.Password, TestPassword)
    End Function

    Public Property ForcePasswordReset() As Boolean
        Get
            Return _row.ForcePasswordReset
        End Get
        Set(ByVal value As Boolean)
            _row.ForcePasswordReset = value
        End Set
    End Property

    ''' <summary>
    ''' In-memory flag with no row column; callers set it and the user object does not use it
    ''' itself.
    ''' </summary>
    Public Property PasswordResetWarning() As Boolean
        Get
            Return _PasswordResetWarning
        End Get
        Set(ByVal value As Boolean)
            _PasswordResetWarning = value
        End Set
    End Property

    Public Property PasswordDaysRemaining() As Integer
        Get
            Return _PasswordDaysRemaining
        End Get
        Set(ByVal value As Integer)
            _PasswordDaysRemaining = value
        End Set
    End Property

    Public Property UserIDString() As String
        Get
            UserIDString = _row.UserIDString
        End Get
        Set(ByVal Value As String)
            _row.UserIDString = TruncateStringForDB(_row, "UserIDString", Value, False)
        End Set
    End Property

    Public Property IsGroupTemplate() As Boolean
        Get
            Return _row.IsGroupTemplate
        End Get
        Set(ByVal Value As Boolean)
            _row.IsGroupTemplate = Value
        End Set
    End Property

    ''' <summary>
    ''' Read-only here; the tokens change only through SetSecurity or the two Import methods.
    ''' </summary>
    Public ReadOnly Property SecurityToken1() As Int64
        Get
            SecurityToken1 = _row.SecurityToken1
        End Get
    End Property
    Public ReadOnly Property SecurityToken2() As Int64
        Get
            SecurityToken2 = _row.SecurityToken2
        End Get
    End Property

    ''' <summary>
    ''' Handheld user name and password are both stored trimmed and upper-cased, like UserName.
    ''' </summary>
    Public Property HandheldUserName() As String
        Get
            HandheldUserName = _row.HandheldUserName.Trim
        End Get
        Set(ByVal Value As String)
            _row.HandheldUserName = TruncateStringForDB(_row, "HandheldUserName", Value.Trim.ToUpper)
        End Set
    End Property
    Public Property HandheldPassword() As String
        Get
            HandheldPassword = _row.HandheldPassword.Trim
        End Get
        Set(ByVal Value As String)
            _row.HandheldPassword = TruncateStringForDB(_row, "HandheldPassword", Value.Trim.ToUpper)
        End Set
    End Property
    Public Property HandheldIsAdmin() As Boolean
        Get
            HandheldIsAdmin = _row.HandheldIsAdmin
        End Get
        Set(ByVal Value As Boolean)
            _row.HandheldIsAdmin = Value
        End Set
    End Property

    ''' <summary>
    ''' Loads this user's assignments from the database on first access only; later reads return the
    ''' cached list until RefreshGroupAssignments reloads it.
    ''' </summary>
    Public ReadOnly Property UserGroupAssignments() As UserGroupAssignmentList
        Get
            If _GroupAssignments Is Nothing Then
                _GroupAssignments = New UserGroupAssignmentList
                _GroupAssignments.DBFind(UserGroupAssignmentList.DBFindEnum.ByUserID, UserID)
            End If
            Return _GroupAssignments
        End Get
    End Property

    Public Property IsInternal() As Boolean
        Get
            Return _row.IsInternal
        End Get
        Set(ByVal Value As Boolean)
            _row.IsInternal = Value
        End Set
    End Property

    Public Property DefaultFacilityID() As Integer
        Get
            Return _row.DefaultFacilityID
        End Get
        Set(ByVal Value As Integer)
            _row.DefaultFacilityID = Value
        End Set
    End Property

    Public Property Lockout() As Boolean
        Get
            Lockout = _row.Lockout
        End Get
        Set(ByVal Value As Boolean)
            _row.Lockout = Value
        End Set
    End Property


    Public Property IsServiceUser() As Boolean
        Get
            Return _IsServiceUser
        End Get
        Set(ByVal value As Boolean)
            _IsServiceUser = value
        End Set
    End Property

    Public Property AccountType() As AccountTypeEnum
        Get
            ' The column value is cast to AccountTypeEnum; Validate compares it with TFAdmin.
            Return _row.AccountType
        End Get
        Set(ByVal value As AccountTypeEnum)
            _row.AccountType = value
        End Set
    End Property

    Public Property Web2FA() As Boolean
        Get
            Return _row.Web2FA
        End Get
        Set(ByVal value As Boolean)
            _row.Web2FA = value
        End Set
    End Property

    Public Property IsImported() As Boolean
        Get
            Return _row.IsImported
        End Get
        Set(ByVal value As Boolean)
            _row.IsImported = value
        End Set
    End Property

    ''' <summary>
    ''' Switching this to True reloads group assignments at once and clears cached bits; switching
    ''' it to False leaves whatever is cached.
    ''' </summary>
    Public Property RunExtraDBChecks() As Boolean
        Get
            Return _RunExtraDBChecks
        End Get
        Set(ByVal value As Boolean)
            _RunExtraDBChecks = value
            If _RunExtraDBChecks Then

                RefreshGroupAssignments()

            End If
        End Set
    End Property

    ''' <summary>
    ''' The checks run in order and stop at the first failure: username, names, duplicate username,
    ''' duplicate UserIDString, the TFAdmin rule, then the last-administrator rule.
    ''' </summary>
    Protected Overrides Sub Validate()
        Dim ul As UserList
        Dim u As User

        If _row.UserName.Length < 1 Then
            Throw New ArgumentException("Username must be specified.")
        End If

        ' Group templates may have empty first and last names; ordinary users need both.
        If _row.LastName.Length < 1 And Not _row.IsGroupTemplate Then
            Throw New ArgumentException("Last name must be specified.")
        End If
        If _row.FirstName.Length < 1 And Not _row.IsGroupTemplate Then
            Throw New ArgumentException("First name must be specified.")
        End If

        ' Any other user with the same stored username fails the check; the row's own UserID is
        ' skipped so re-saving an existing user passes.
        ul = New UserList
        ul.DBFind(UserList.DBFindEnum.ByUserName, _row.UserName)
        For Each u In ul
            If u.UserID <> _row.UserID Then
                Throw New ArgumentException("Duplicate username.")
            End If
        Next

        ' Empty codes are not checked, so many users may leave UserIDString blank; the same list
        ' object is reused for this search.
        If _row.UserIDString.Length > 0 Then
            ul.DBFind(UserList.DBFindEnum.ByBarcode, _row.UserIDString)
            For Each u In ul
                If u.UserID <> _row.UserID Then
                    Throw New ArgumentException("Duplicate User ID Codes")
                End If
            Next
        End If

        ' A TFAdmin account without Web2FA is rejected only when the LockdownTransferAccessToken
        ' setting returns a non-empty string; otherwise the combination is allowed.
        If _row.AccountType = AccountTypeEnum.TFAdmin AndAlso Not _row.Web2FA Then
            If Not String.IsNullOrEmpty(GlobalSettings.UserOptions.LockdownTransferAccessToken("")) Then
                Throw New ArgumentException("TF Admin accounts require Web2FA.")
            End If
        End If
        If _RunExtraDBChecks Then
            ' IsAllowed includes group rights, so a user who is an administrator only through a
            ' group passes here without the search below.
            If Not IsAllowed(UserAccessFlag.IsAdmin) Then
                Dim FoundUser As Boolean
                ' For a user who is not an administrator, at least one other active user must be
                ' one. Removing admin rights from the only administrator therefore throws, while
                ' other users still save normally.
                ul.DBFind(UserList.DBFindEnum.AllActiveUsers, 0)
                For Each u In ul
                    If (u.IsAllowed(UserAccessFlag.IsAdmin)) And (u.UserID <> UserID) Then
                        FoundUser = True
                        Exit For
                    End If
                Next

                If Not FoundUser Then
                    Throw New ArgumentException("There must be at least one administrator user for the system.")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' After the base insert, assignments are reloaded by the user's UserID and the cached
    ''' effective bits are cleared. The method always returns Nothing.
    ''' </summary>
    Public Overrides Function DBNew(Optional ByVal UseDatabase As Database = Nothing) As Object
        MyBase.DBNew(UseDatabase)
        Me.RefreshGroupAssignments()
        Return Nothing
    End Function
    Public Overrides Function DBUpdate(Optional ByVal UseDatabase As Database = Nothing) As Object
        MyBase.DBUpdate(UseDatabase)
        RefreshGroupAssignments()
        Return Nothing
    End Function
    ''' <summary>
    ''' The row is written through the Users table adapter, and then assignments are refreshed for
    ''' the same reason as in DBNew and DBUpdate.
    ''' </summary>
    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        Me.DBSaveHandler(GlobalSettings.Database.TableAdapters.Users.DataAdapter, rows)
        Me.RefreshGroupAssignments()
    End Sub

    ''' <summary>
    ''' Reads only the user's own bits, so rights gained from groups do not count here.
    ''' </summary>
    Public Function IsPersonalAllowed(ByVal Access As UserAccessFlag) As Boolean
        UnpackPersonalSecurity()
        Return _PersonalTokenBits.Get(Access)
    End Function

    ''' <summary>
    ''' True only when the item names this exact user; AllowedUserID 0 gives False here, unlike
    ''' IsAllowed.
    ''' </summary>
    Public Function IsPersonalAllowed(ByVal Item As ISecurityItem)
        Return (UserID = Item.AllowedUserID)
    End Function

    ''' <summary>
    ''' Checks the effective bits, so a flag granted by any active assigned group counts as allowed.
    ''' </summary>
    Public Function IsAllowed(ByVal Access As UserAccessFlag) As Boolean
        UnpackSecurity()
        Return _Tokenbits.Get(Access)
    End Function
    Public Function IsAllowed(ByVal Item As ISecurityItem) As Boolean
        ' AllowedUserID 0 allows every user; otherwise it must equal this UserID or, below, one of
        ' this user's group IDs.
        If Item.AllowedUserID = 0 OrElse Item.AllowedUserID = UserID Then
            Return True
        End If
        ' AllowedUserID is looked up as a GroupID in the assignment list, so an item can be
        ' limited to members of a group.
        If UserGroupAssignments.Find(UserGroupAssignmentList.FindEnum.ByGroupID, Item.AllowedUserID) Is Nothing Then
            Return False
        End If
        Return True
    End Function

    Private Sub UnpackPersonalSecurity()
        ' The bits are rebuilt only on first use or when the row tokens differ from the copies
        ' last unpacked. b(16) is 17 bytes, giving 136 bits; bits 128 to 135 start false.
        If (PersonalToken <> _row.SecurityToken1 OrElse PersonalToken2 <> _row.SecurityToken2) Or _PersonalTokenBits Is Nothing Then
            Dim b(16) As Byte
            PersonalToken = _row.SecurityToken1
            PersonalToken2 = _row.SecurityToken2
            BitConverter.GetBytes(PersonalToken).CopyTo(b, 0)
            BitConverter.GetBytes(PersonalToken2).CopyTo(b, 8)
            _PersonalTokenBits = New System.Collections.BitArray(b)
        End If
    End Sub

    Private Sub UnpackSecurity()

        ' After a rebuild Token holds group bits as well, so it is compared with the row's
        ' personal tokens. RefreshGroupAssignments also forces a rebuild by setting _Tokenbits to
        ' Nothing.
        If (Token <> _row.SecurityToken1 OrElse Token2 <> _row.SecurityToken2) Or _Tokenbits Is Nothing Then
            Token = _row.SecurityToken1
            Token2 = _row.SecurityToken2


            Dim UnampedList As New UserList
            Dim ua As UserGroupAssignment
            Dim un As User
            For Each ua In Me.UserGroupAssignments
                ' Groups are looked up as User objects in GlobalSettings.UserGroups, and only
                ' active ones contribute. For example, personal SecurityToken1 of 4 (UserUpdate)
                ' ORed with a group's 1 (IsAdmin) gives 5, so both flags are allowed.
                un = GlobalSettings.UserGroups.Find(ua.GroupID)
                If Not un Is Nothing AndAlso un.IsActive Then
                    Token = Token Or un.SecurityToken1 'additive permissions
                    Token2 = Token2 Or un.SecurityToken2
                End If
            Next

            ' Token fills bytes 0 to 7 and Token2 bytes 8 to 15, which maps flag n to bit n as
            ' described on UserAccessFlag.
            Dim b(16) As Byte
            BitConverter.GetBytes(Token).CopyTo(b, 0)
            BitConverter.GetBytes(Token2).CopyTo(b, 8)
            _Tokenbits = New System.Collections.BitArray(b)

        End If
    End Sub

    ''' <summary>
    ''' Writes the first 16 bytes of the personal bits back into the row tokens. It also updates
    ''' PersonalToken and PersonalToken2 so the next UnpackPersonalSecurity sees no change and keeps
    ''' these bits.
    ''' </summary>
    Private Sub PackSecurity()
        Dim b(16) As Byte
        _PersonalTokenBits.CopyTo(b, 0)
        PersonalToken = BitConverter.ToInt64(b, 0)
        PersonalToken2 = BitConverter.ToInt64(b, 8)

        _row.SecurityToken1 = PersonalToken
        _row.SecurityToken2 = PersonalToken2
    End Sub
    ''' <summary>
    ''' Changes only the user's own bits and writes them into the row at once; nothing is saved
    ''' until DBUpdate or DBNew. The function has no return type and returns Nothing.
    ''' </summary>
    Public Function SetSecurity(ByVal Access As UserAccessFlag, ByVal IsAllowed As Boolean)
        UnpackPersonalSecurity()
        ' Setting IsAdmin sets every bit: granting it makes both tokens -1, so all flags are
        ' allowed, and revoking it clears all flags. Set IsAdmin before other flags, because it
        ' overwrites them.
        If Access = User.UserAccessFlag.IsAdmin Then
            _PersonalTokenBits.SetAll(IsAllowed)
        Else
            _PersonalTokenBits.Set(Access, IsAllowed)
        End If
        PackSecurity()
    End Function

    Public Overrides Function ToString() As String
        ToString = Me.UserName
    End Function

    ''' <summary>
    ''' Loads all assignments for the group, filters them to this user, then deletes and saves the
    ''' first match. With no match the database is left unchanged, and the local list is refreshed
    ''' either way.
    ''' </summary>
    Public Sub RemoveGroupAssignment(ByVal GroupID As Integer)
        Dim uga As UserGroupAssignment
        Dim ugal As New UserGroupAssignmentList
        ugal.DBFind(UserGroupAssignmentList.DBFindEnum.ByGroupID, GroupID)
        ugal.ActivateFilter("UserID = " & UserID, "", DataViewRowState.CurrentRows)
        If ugal.Count > 0 Then
            uga = ugal.Item(0)
            uga.Delete()
            uga.DBUpdate()
        End If
        RefreshGroupAssignments()
    End Sub

    ''' <summary>
    ''' Inserts a row only when this user has no assignment to the group yet, so calling it twice
    ''' makes no duplicate.
    ''' </summary>
    Public Sub AddGroupAssignment(ByVal GroupID As Integer)
        Dim uga As UserGroupAssignment
        Dim ugal As New UserGroupAssignmentList
        ugal.DBFind(UserGroupAssignmentList.DBFindEnum.ByGroupID, GroupID)
        ugal.ActivateFilter("UserID = " & UserID, "", DataViewRowState.CurrentRows)
        If ugal.Count = 0 Then
            uga = New UserGroupAssignment
            uga.UserID = UserID
            uga.GroupID = GroupID
            uga.DBNew()
        End If
        RefreshGroupAssignments()
    End Sub

    ''' <summary>
    ''' Answers from the cached assignment list; after changes made elsewhere, call
    ''' RefreshGroupAssignments first.
    ''' </summary>
    Public Function BelongsToGroup(ByVal GroupID As Integer) As Boolean
        Dim uga As UserGroupAssignment
        uga = UserGroupAssignments.Find(UserGroupAssignmentList.FindEnum.ByGroupID, GroupID)
        If uga Is Nothing Then
            Return False
        Else
            Return True
        End If
    End Function


    ''' <summary>
    ''' Does nothing when _RunExtraDBChecks is False. Otherwise it reloads the list and clears
    ''' _Tokenbits so the next IsAllowed recomputes group rights. Returns Nothing.
    ''' </summary>
    Public Function RefreshGroupAssignments()
        If _RunExtraDBChecks Then
            If _GroupAssignments Is Nothing Then _GroupAssignments = New UserGroupAssignmentList
            _GroupAssignments.DBFind(UserGroupAssignmentList.DBFindEnum.ByUserID, UserID)
            _Tokenbits = Nothing
        End If
    End Function

    ''' <summary>
    ''' Writes the row token directly without touching cached bits; the next Unpack call sees the
    ''' changed value and rebuilds.
    ''' </summary>
    Public Sub ImportSecurityToken(ByVal SecurityToken1 As Int64)
        _row.SecurityToken1 = SecurityToken1
    End Sub

    Public Sub ImportSecurityToken2(ByVal SecurityToken2 As Int64)
        _row.SecurityToken2 = SecurityToken2
    End Sub

#Region "Login Methods"

    ''' <summary>
    ''' A match is a Registry row with the given name (trimmed, with quotes doubled) whose StationID
    ''' is 0 or the given station and whose UserID is 0 or this user. The default is returned when
    ''' none match, and any exception returns "BAD REGISTRY VALUE".
    ''' </summary>
    Private Function GetSettingDB(ByVal sName As String, ByVal Database As Database, ByVal iStationID As Integer, Optional ByVal sDefaultValue As String = "False") As String
        Try

            Dim iCnt As Long
            iCnt = Database.SQLScalar("SELECT Count(Value) FROM Registry WHERE (StationID = 0 OR StationID = " & iStationID.ToString & ") AND (UserID = 0 OR UserID = " & UserID.ToString & ") AND Name = '" & Replace(Trim(sName), "'", "''") & "' ")
            If iCnt > 0 Then
                GetSettingDB = Database.SQLScalar("SELECT Value FROM Registry WHERE (StationID = 0 OR StationID = " & iStationID.ToString & ") AND (UserID = 0 OR UserID = " & UserID.ToString & ") AND Name = '" & Replace(Trim(sName), "'", "''") & "' ")
            Else
                GetSettingDB = sDefaultValue
            End If
        Catch
            GetSettingDB = "BAD REGISTRY VALUE"
        End Try
    End Function

    ''' <summary>
    ''' Inserts a row for this station and user when no match is found, counting global rows as in
    ''' GetSettingDB, and updates the exact station and user row otherwise. Exceptions are rethrown,
    ''' and no value is assigned to return.
    ''' </summary>
    Private Function SaveSettingDB(ByVal sName As String, ByVal sValue As String, ByVal iStationID As Long, ByVal Database As Database) As String
        Try
            Dim iCnt As Integer
            Dim lStationID As Long = iStationID
            Dim sSQL As String
            iCnt = Database.SQLScalar("SELECT COUNT(Name) FROM Registry WHERE (StationID = 0 OR StationID = " & lStationID.ToString & ") AND (UserID = 0 OR UserID = " & UserID.ToString & ") AND Name = '" & Replace(Trim(sName), "'", "''") & "' ")
            If iCnt < 1 Then
                Database.SQLNonQuery("INSERT INTO Registry (SiteID, StationID, UserID, Name, Value) VALUES (0," & lStationID.ToString & "," & UserID.ToString & ", '" & Replace(Trim(sName), "'", "''") & "', '" & Replace(Trim(sValue), "'", "''") & "')")
            Else
                sSQL = "UPDATE Registry SET SiteID = 0, StationID = " & lStationID.ToString & ", UserID = " & UserID.ToString & ", Name = '" & Replace(Trim(sName), "'", "''") & "', Value = '" & Replace(Trim(sValue), "'", "''") & "' " & " WHERE StationID = " & lStationID.ToString & " AND UserID = " & UserID.ToString & " AND Name = '" & Replace(sName, "'", "''") & "'"
                Database.SQLNonQuery(sSQL)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region

End Class

''' <summary>
''' Links one user to one group; User reads these rows through UserGroupAssignmentList and creates
''' or deletes them in AddGroupAssignment and RemoveGroupAssignment.
''' </summary>
Public Class UserGroupAssignment
    Inherits TableBase
    Protected _row As dsUserGroupAssignments.UserGroupAssignmentsRow


    Public Sub New()
        NewPrep()
        Dim ds As New dsUserGroupAssignments
        NewData(ds)
        NewPost()
    End Sub

    Public Sub New(ByRef row As dsUserGroupAssignments.UserGroupAssignmentsRow)
        NewPrep()
        _row = row
        _Baserow = _row
        NewPost()
    End Sub


    Public Sub New(ByRef ds As dsUserGroupAssignments)
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub


    ''' <summary>
    ''' New rows default UserID to the logged-in user from GlobalSettings.CurrentUser and GroupID to
    ''' 0. The caller must set GroupID before saving or Validate rejects the row.
    ''' </summary>
    Public Sub NewData(ByRef ds As dsUserGroupAssignments)
        _row = ds.UserGroupAssignments.NewUserGroupAssignmentsRow
        _Baserow = _row

        _row.GroupID = 0
        _row.UserID = GlobalSettings.CurrentUser.UserID
        ds.UserGroupAssignments.AddUserGroupAssignmentsRow(_row)
    End Sub

    Public ReadOnly Property GroupAssignmentID() As Integer
        Get
            Return _row.GroupAssignmentID
        End Get
    End Property
    Public Property GroupID() As Integer
        Get
            Return _row.GroupID
        End Get
        Set(ByVal Value As Integer)

            _row.GroupID = Value
        End Set
    End Property

    Public Property UserID() As Integer
        Get
            Return _row.UserID
        End Get
        Set(ByVal Value As Integer)
            _row.UserID = Value
        End Set
    End Property
    ''' <summary>
    ''' Both IDs must be 1 or greater; the GroupID of 0 from NewData fails until it is replaced.
    ''' </summary>
    Protected Overrides Sub Validate()
        If _row.GroupID < 1 Then
            Throw New ArgumentException("groupid must be specified.")
        End If
        If _row.UserID < 1 Then
            Throw New ArgumentException("UserID must be specified.")
        End If
    End Sub


    ''' <summary>
    ''' Rows are written through the UserGroupAssignments table adapter; unlike User.DBSave, nothing
    ''' is refreshed afterward.
    ''' </summary>
    Protected Overrides Sub DBSave(ByRef rows() As System.Data.DataRow)
        Me.DBSaveHandler(GlobalSettings.Database.TableAdapters.UserGroupAssignments.DataAdapter, rows)
    End Sub

End Class
