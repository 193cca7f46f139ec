Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the Entities table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsEntities
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsEntities"
        Me.Tables.Add(New EntitiesDataTable())
    End Sub

    Public ReadOnly Property Entities() As EntitiesDataTable
        Get
            Return CType(Me.Tables("Entities"), EntitiesDataTable)
        End Get
    End Property

    Partial Public Class EntitiesDataTable
        Inherits TypedDataTable(Of EntitiesRow)

        Public Sub New()
            MyBase.New("Entities")
            Me.AddColumn("EntityID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("Name", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("SSN", GetType(Long))
            Me.AddColumn("SSNString", GetType(String), AllowNull:=False, MaxLength:=32)
            Me.AddColumn("BookingID", GetType(String), AllowNull:=False, MaxLength:=20)
            Me.AddColumn("IsActive", GetType(Boolean))
            Me.AddColumn("DateOpened", GetType(Date))
            Me.AddColumn("DateClosed", GetType(Date))
            Me.AddColumn("Comment", GetType(String), MaxLength:=8000)
            Me.AddColumn("FirstName", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("MiddleName", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("LastName", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("SurName", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("Location1", GetType(String), AllowNull:=False, MaxLength:=100)
            Me.AddColumn("Location2", GetType(String), AllowNull:=False, MaxLength:=100)
            Me.AddColumn("Location3", GetType(String), AllowNull:=False, MaxLength:=100)
            Me.AddColumn("Location4", GetType(String), AllowNull:=False, MaxLength:=100)
            Me.AddColumn("Race", GetType(String), AllowNull:=False, MaxLength:=20)
            Me.AddColumn("Birthday", GetType(Date))
            Me.AddColumn("Gender", GetType(String), AllowNull:=False, MaxLength:=1)
            Me.AddColumn("SoundexLastName", GetType(String), AllowNull:=False, MaxLength:=10)
            Me.AddColumn("EntityGroup", GetType(Integer))
            Me.AddColumn("LedgerReference", GetType(Integer))
            Me.AddColumn("CheckPayTo", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("CollectPercent", GetType(Integer))
            Me.AddColumn("CollectPriority", GetType(Integer))
            Me.AddColumn("CashOnlySales", GetType(Boolean))
            Me.AddColumn("PrivilegeLevel", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("EthnicCode", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("DetailID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("SavingsEnabled", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("PerDiemCustomerID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("BookInDate", GetType(Date), AllowNull:=False)
            Me.AddColumn("PIN", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("SSNPrefix", GetType(String), AllowNull:=False, MaxLength:=20, DefaultValue:="")
            Me.AddColumn("CollectSalesTax", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("SalesTaxPercent", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("SalesTaxInPrice", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("CollectPercentInit", GetType(Integer), AllowNull:=False, DefaultValue:=100)
            Me.AddColumn("MergeEntityID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("IsBondFund", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("DebtWriteOffDays", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("TaxCollectionFundID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("BankAccountID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("MinDiscretionaryBalance", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("AllowedUserID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("SocialSecurityID", GetType(String), AllowNull:=False, MaxLength:=20, DefaultValue:="")
            Me.AddColumn("DOCNumber", GetType(String), AllowNull:=False, MaxLength:=25, DefaultValue:="")
            Me.AddColumn("DriversLicense", GetType(String), AllowNull:=False, MaxLength:=25, DefaultValue:="")
            Me.AddColumn("IndividualBondSweepChecks", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("EntitySubGroup", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("PhotoFile", GetType(String), AllowNull:=False, MaxLength:=255, DefaultValue:="")
            Me.AddColumn("AllowNegativeBalance", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("MinimumShippingBalance", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("InventoryID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("CustomerID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("PayrollCollectionPercent", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("PrimarySavingsBankAccountID", GetType(Integer))
            Me.AddColumn("IgnoreCheckDisbNSF", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("FederalID", GetType(String), AllowNull:=False, MaxLength:=30, DefaultValue:="")
            Me.AddColumn("ScheduledReleaseDate", GetType(Date), AllowNull:=False)
            Me.AddColumn("HeldForAgency", GetType(String), AllowNull:=False, MaxLength:=500, DefaultValue:="")
            Me.AddColumn("EntityVersion", GetType(Byte()))
            Me.AddColumn("InitCollectAvgDays", GetType(Integer), AllowNull:=False, DefaultValue:=1)
            Me.AddColumn("AvgBalancePayrollCollection", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("AutoTransWriteOffDebt", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("GUIDRef", GetType(Guid), AllowNull:=False)
            Me.AddColumn("ReleaseDisposition", GetType(String), AllowNull:=False, MaxLength:=100, DefaultValue:="")
            Me.AddColumn("PhoneOrderID", GetType(String), AllowNull:=False, MaxLength:=20, DefaultValue:="")
            Me.AddColumn("AllowMedSavingsBillCollect", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("OPUSID", GetType(String), AllowNull:=False, MaxLength:=20, DefaultValue:="")
            Me.AddColumn("CollectOnlyWhileClosed", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("AllowNegativeCashDisbursements", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("OldDebtWriteOffEnabled", GetType(Boolean), AllowNull:=False, DefaultValue:=True)
            Me.AddColumn("Tax2CollectionFundID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("Tax3CollectionFundID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("Tax4CollectionFundID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("IsLANDAVELActive", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("WriteOffReleaseDebt", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("AssignedUserID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("Jurisdiction", GetType(String), AllowNull:=False, MaxLength:=100, DefaultValue:="")
            Me.AddColumn("EMType", GetType(String), AllowNull:=False, MaxLength:=100, DefaultValue:="")
            Me.AddColumn("District", GetType(String), AllowNull:=False, MaxLength:=100, DefaultValue:="")
            Me.AddColumn("BillingCode", GetType(String), AllowNull:=False, MaxLength:=30, DefaultValue:="")
            Me.AddColumn("CollectInitialPercentBill", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("CollectOnRelease", GetType(Boolean), AllowNull:=False, DefaultValue:=True)
            Me.AddColumn("CollectionAmountThreshold", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("FundGroupID", GetType(Integer))
            Me.AddColumn("IsOnsiteCommissaryFund", GetType(Boolean))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("EntityID")}
        End Sub

        Public Function NewEntitiesRow() As EntitiesRow
            Return CType(Me.NewRow, EntitiesRow)
        End Function

        Public Sub AddEntitiesRow(ByVal row As EntitiesRow)
            Me.Rows.Add(row)
        End Sub

        Public Function FindByEntityID(ByVal EntityID As Integer) As EntitiesRow
            Return CType(Me.Rows.Find(New Object() {EntityID}), EntitiesRow)
        End Function
    End Class

    Partial Public Class EntitiesRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property EntityID() As Integer
            Get
                Return CType(Me.GetValue("EntityID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("EntityID") = value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return CType(Me.GetValue("Name"), String)
            End Get
            Set(ByVal value As String)
                Me("Name") = value
            End Set
        End Property

        Public Property SSN() As Long
            Get
                Return CType(Me.GetValue("SSN"), Long)
            End Get
            Set(ByVal value As Long)
                Me("SSN") = value
            End Set
        End Property

        Public Property SSNString() As String
            Get
                Return CType(Me.GetValue("SSNString"), String)
            End Get
            Set(ByVal value As String)
                Me("SSNString") = value
            End Set
        End Property

        Public Property BookingID() As String
            Get
                Return CType(Me.GetValue("BookingID"), String)
            End Get
            Set(ByVal value As String)
                Me("BookingID") = value
            End Set
        End Property

        Public Property IsActive() As Boolean
            Get
                Return CType(Me.GetValue("IsActive"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsActive") = value
            End Set
        End Property

        Public Property DateOpened() As Date
            Get
                Return CType(Me.GetValue("DateOpened"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateOpened") = value
            End Set
        End Property

        Public Property DateClosed() As Date
            Get
                Return CType(Me.GetValue("DateClosed"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateClosed") = value
            End Set
        End Property

        Public Property Comment() As String
            Get
                Return CType(Me.GetValue("Comment"), String)
            End Get
            Set(ByVal value As String)
                Me("Comment") = value
            End Set
        End Property

        Public Property FirstName() As String
            Get
                Return CType(Me.GetValue("FirstName"), String)
            End Get
            Set(ByVal value As String)
                Me("FirstName") = value
            End Set
        End Property

        Public Property MiddleName() As String
            Get
                Return CType(Me.GetValue("MiddleName"), String)
            End Get
            Set(ByVal value As String)
                Me("MiddleName") = value
            End Set
        End Property

        Public Property LastName() As String
            Get
                Return CType(Me.GetValue("LastName"), String)
            End Get
            Set(ByVal value As String)
                Me("LastName") = value
            End Set
        End Property

        Public Property SurName() As String
            Get
                Return CType(Me.GetValue("SurName"), String)
            End Get
            Set(ByVal value As String)
                Me("SurName") = value
            End Set
        End Property

        Public Property Location1() As String
            Get
                Return CType(Me.GetValue("Location1"), String)
            End Get
            Set(ByVal value As String)
                Me("Location1") = value
            End Set
        End Property

        Public Property Location2() As String
            Get
                Return CType(Me.GetValue("Location2"), String)
            End Get
            Set(ByVal value As String)
                Me("Location2") = value
            End Set
        End Property

        Public Property Location3() As String
            Get
                Return CType(Me.GetValue("Location3"), String)
            End Get
            Set(ByVal value As String)
                Me("Location3") = value
            End Set
        End Property

        Public Property Location4() As String
            Get
                Return CType(Me.GetValue("Location4"), String)
            End Get
            Set(ByVal value As String)
                Me("Location4") = value
            End Set
        End Property

        Public Property Race() As String
            Get
                Return CType(Me.GetValue("Race"), String)
            End Get
            Set(ByVal value As String)
                Me("Race") = value
            End Set
        End Property

        Public Property Birthday() As Date
            Get
                Return CType(Me.GetValue("Birthday"), Date)
            End Get
            Set(ByVal value As Date)
                Me("Birthday") = value
            End Set
        End Property

        Public Property Gender() As String
            Get
                Return CType(Me.GetValue("Gender"), String)
            End Get
            Set(ByVal value As String)
                Me("Gender") = value
            End Set
        End Property

        Public Property SoundexLastName() As String
            Get
                Return CType(Me.GetValue("SoundexLastName"), String)
            End Get
            Set(ByVal value As String)
                Me("SoundexLastName") = value
            End Set
        End Property

        Public Property EntityGroup() As Integer
            Get
                Return CType(Me.GetValue("EntityGroup"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("EntityGroup") = value
            End Set
        End Property

        Public Property LedgerReference() As Integer
            Get
                Return CType(Me.GetValue("LedgerReference"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("LedgerReference") = value
            End Set
        End Property

        Public Property CheckPayTo() As String
            Get
                Return CType(Me.GetValue("CheckPayTo"), String)
            End Get
            Set(ByVal value As String)
                Me("CheckPayTo") = value
            End Set
        End Property

        Public Property CollectPercent() As Integer
            Get
                Return CType(Me.GetValue("CollectPercent"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CollectPercent") = value
            End Set
        End Property

        Public Property CollectPriority() As Integer
            Get
                Return CType(Me.GetValue("CollectPriority"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CollectPriority") = value
            End Set
        End Property

        Public Property CashOnlySales() As Boolean
            Get
                Return CType(Me.GetValue("CashOnlySales"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("CashOnlySales") = value
            End Set
        End Property

        Public Property PrivilegeLevel() As Integer
            Get
                Return CType(Me.GetValue("PrivilegeLevel"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PrivilegeLevel") = value
            End Set
        End Property

        Public Property EthnicCode() As Integer
            Get
                Return CType(Me.GetValue("EthnicCode"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("EthnicCode") = value
            End Set
        End Property

        Public Property DetailID() As Integer
            Get
                Return CType(Me.GetValue("DetailID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("DetailID") = value
            End Set
        End Property

        Public Property SavingsEnabled() As Boolean
            Get
                Return CType(Me.GetValue("SavingsEnabled"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("SavingsEnabled") = value
            End Set
        End Property

        Public Property PerDiemCustomerID() As Integer
            Get
                Return CType(Me.GetValue("PerDiemCustomerID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PerDiemCustomerID") = value
            End Set
        End Property

        Public Property BookInDate() As Date
            Get
                Return CType(Me.GetValue("BookInDate"), Date)
            End Get
            Set(ByVal value As Date)
                Me("BookInDate") = value
            End Set
        End Property

        Public Property PIN() As Integer
            Get
                Return CType(Me.GetValue("PIN"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PIN") = value
            End Set
        End Property

        Public Property SSNPrefix() As String
            Get
                Return CType(Me.GetValue("SSNPrefix"), String)
            End Get
            Set(ByVal value As String)
                Me("SSNPrefix") = value
            End Set
        End Property

        Public Property CollectSalesTax() As Boolean
            Get
                Return CType(Me.GetValue("CollectSalesTax"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("CollectSalesTax") = value
            End Set
        End Property

        Public Property SalesTaxPercent() As Integer
            Get
                Return CType(Me.GetValue("SalesTaxPercent"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("SalesTaxPercent") = value
            End Set
        End Property

        Public Property SalesTaxInPrice() As Boolean
            Get
                Return CType(Me.GetValue("SalesTaxInPrice"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("SalesTaxInPrice") = value
            End Set
        End Property

        Public Property CollectPercentInit() As Integer
            Get
                Return CType(Me.GetValue("CollectPercentInit"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CollectPercentInit") = value
            End Set
        End Property

        Public Property MergeEntityID() As Integer
            Get
                Return CType(Me.GetValue("MergeEntityID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("MergeEntityID") = value
            End Set
        End Property

        Public Property IsBondFund() As Boolean
            Get
                Return CType(Me.GetValue("IsBondFund"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsBondFund") = value
            End Set
        End Property

        Public Property DebtWriteOffDays() As Integer
            Get
                Return CType(Me.GetValue("DebtWriteOffDays"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("DebtWriteOffDays") = value
            End Set
        End Property

        Public Property TaxCollectionFundID() As Integer
            Get
                Return CType(Me.GetValue("TaxCollectionFundID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TaxCollectionFundID") = value
            End Set
        End Property

        Public Property BankAccountID() As Integer
            Get
                Return CType(Me.GetValue("BankAccountID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BankAccountID") = value
            End Set
        End Property

        Public Property MinDiscretionaryBalance() As Integer
            Get
                Return CType(Me.GetValue("MinDiscretionaryBalance"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("MinDiscretionaryBalance") = value
            End Set
        End Property

        Public Property AllowedUserID() As Integer
            Get
                Return CType(Me.GetValue("AllowedUserID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("AllowedUserID") = value
            End Set
        End Property

        Public Property SocialSecurityID() As String
            Get
                Return CType(Me.GetValue("SocialSecurityID"), String)
            End Get
            Set(ByVal value As String)
                Me("SocialSecurityID") = value
            End Set
        End Property

        Public Property DOCNumber() As String
            Get
                Return CType(Me.GetValue("DOCNumber"), String)
            End Get
            Set(ByVal value As String)
                Me("DOCNumber") = value
            End Set
        End Property

        Public Property DriversLicense() As String
            Get
                Return CType(Me.GetValue("DriversLicense"), String)
            End Get
            Set(ByVal value As String)
                Me("DriversLicense") = value
            End Set
        End Property

        Public Property IndividualBondSweepChecks() As Boolean
            Get
                Return CType(Me.GetValue("IndividualBondSweepChecks"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IndividualBondSweepChecks") = value
            End Set
        End Property

        Public Property EntitySubGroup() As Integer
            Get
                Return CType(Me.GetValue("EntitySubGroup"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("EntitySubGroup") = value
            End Set
        End Property

        Public Property PhotoFile() As String
            Get
                Return CType(Me.GetValue("PhotoFile"), String)
            End Get
            Set(ByVal value As String)
                Me("PhotoFile") = value
            End Set
        End Property

        Public Property AllowNegativeBalance() As Boolean
            Get
                Return CType(Me.GetValue("AllowNegativeBalance"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("AllowNegativeBalance") = value
            End Set
        End Property

        Public Property MinimumShippingBalance() As Integer
            Get
                Return CType(Me.GetValue("MinimumShippingBalance"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("MinimumShippingBalance") = value
            End Set
        End Property

        Public Property InventoryID() As Integer
            Get
                Return CType(Me.GetValue("InventoryID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("InventoryID") = value
            End Set
        End Property

        Public Property CustomerID() As Integer
            Get
                Return CType(Me.GetValue("CustomerID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CustomerID") = value
            End Set
        End Property

        Public Property PayrollCollectionPercent() As Integer
            Get
                Return CType(Me.GetValue("PayrollCollectionPercent"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PayrollCollectionPercent") = value
            End Set
        End Property

        Public Property PrimarySavingsBankAccountID() As Integer
            Get
                Return CType(Me.GetValue("PrimarySavingsBankAccountID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PrimarySavingsBankAccountID") = value
            End Set
        End Property

        Public Property IgnoreCheckDisbNSF() As Boolean
            Get
                Return CType(Me.GetValue("IgnoreCheckDisbNSF"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IgnoreCheckDisbNSF") = value
            End Set
        End Property

        Public Property FederalID() As String
            Get
                Return CType(Me.GetValue("FederalID"), String)
            End Get
            Set(ByVal value As String)
                Me("FederalID") = value
            End Set
        End Property

        Public Property ScheduledReleaseDate() As Date
            Get
                Return CType(Me.GetValue("ScheduledReleaseDate"), Date)
            End Get
            Set(ByVal value As Date)
                Me("ScheduledReleaseDate") = value
            End Set
        End Property

        Public Property HeldForAgency() As String
            Get
                Return CType(Me.GetValue("HeldForAgency"), String)
            End Get
            Set(ByVal value As String)
                Me("HeldForAgency") = value
            End Set
        End Property

        Public Property EntityVersion() As Byte()
            Get
                Return CType(Me.GetValue("EntityVersion"), Byte())
            End Get
            Set(ByVal value As Byte())
                Me("EntityVersion") = value
            End Set
        End Property

        Public Property InitCollectAvgDays() As Integer
            Get
                Return CType(Me.GetValue("InitCollectAvgDays"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("InitCollectAvgDays") = value
            End Set
        End Property

        Public Property AvgBalancePayrollCollection() As Integer
            Get
                Return CType(Me.GetValue("AvgBalancePayrollCollection"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("AvgBalancePayrollCollection") = value
            End Set
        End Property

        Public Property AutoTransWriteOffDebt() As Boolean
            Get
                Return CType(Me.GetValue("AutoTransWriteOffDebt"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("AutoTransWriteOffDebt") = value
            End Set
        End Property

        Public Property GUIDRef() As Guid
            Get
                Return CType(Me.GetValue("GUIDRef"), Guid)
            End Get
            Set(ByVal value As Guid)
                Me("GUIDRef") = value
            End Set
        End Property

        Public Property ReleaseDisposition() As String
            Get
                Return CType(Me.GetValue("ReleaseDisposition"), String)
            End Get
            Set(ByVal value As String)
                Me("ReleaseDisposition") = value
            End Set
        End Property

        Public Property PhoneOrderID() As String
            Get
                Return CType(Me.GetValue("PhoneOrderID"), String)
            End Get
            Set(ByVal value As String)
                Me("PhoneOrderID") = value
            End Set
        End Property

        Public Property AllowMedSavingsBillCollect() As Boolean
            Get
                Return CType(Me.GetValue("AllowMedSavingsBillCollect"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("AllowMedSavingsBillCollect") = value
            End Set
        End Property

        Public Property OPUSID() As String
            Get
                Return CType(Me.GetValue("OPUSID"), String)
            End Get
            Set(ByVal value As String)
                Me("OPUSID") = value
            End Set
        End Property

        Public Property CollectOnlyWhileClosed() As Boolean
            Get
                Return CType(Me.GetValue("CollectOnlyWhileClosed"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("CollectOnlyWhileClosed") = value
            End Set
        End Property

        Public Property AllowNegativeCashDisbursements() As Boolean
            Get
                Return CType(Me.GetValue("AllowNegativeCashDisbursements"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("AllowNegativeCashDisbursements") = value
            End Set
        End Property

        Public Property OldDebtWriteOffEnabled() As Boolean
            Get
                Return CType(Me.GetValue("OldDebtWriteOffEnabled"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("OldDebtWriteOffEnabled") = value
            End Set
        End Property

        Public Property Tax2CollectionFundID() As Integer
            Get
                Return CType(Me.GetValue("Tax2CollectionFundID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Tax2CollectionFundID") = value
            End Set
        End Property

        Public Property Tax3CollectionFundID() As Integer
            Get
                Return CType(Me.GetValue("Tax3CollectionFundID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Tax3CollectionFundID") = value
            End Set
        End Property

        Public Property Tax4CollectionFundID() As Integer
            Get
                Return CType(Me.GetValue("Tax4CollectionFundID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Tax4CollectionFundID") = value
            End Set
        End Property

        Public Property IsLANDAVELActive() As Boolean
            Get
                Return CType(Me.GetValue("IsLANDAVELActive"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsLANDAVELActive") = value
            End Set
        End Property

        Public Property WriteOffReleaseDebt() As Boolean
            Get
                Return CType(Me.GetValue("WriteOffReleaseDebt"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("WriteOffReleaseDebt") = value
            End Set
        End Property

        Public Property AssignedUserID() As Integer
            Get
                Return CType(Me.GetValue("AssignedUserID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("AssignedUserID") = value
            End Set
        End Property

        Public Property Jurisdiction() As String
            Get
                Return CType(Me.GetValue("Jurisdiction"), String)
            End Get
            Set(ByVal value As String)
                Me("Jurisdiction") = value
            End Set
        End Property

        Public Property EMType() As String
            Get
                Return CType(Me.GetValue("EMType"), String)
            End Get
            Set(ByVal value As String)
                Me("EMType") = value
            End Set
        End Property

        Public Property District() As String
            Get
                Return CType(Me.GetValue("District"), String)
            End Get
            Set(ByVal value As String)
                Me("District") = value
            End Set
        End Property

        Public Property BillingCode() As String
            Get
                Return CType(Me.GetValue("BillingCode"), String)
            End Get
            Set(ByVal value As String)
                Me("BillingCode") = value
            End Set
        End Property

        Public Property CollectInitialPercentBill() As Boolean
            Get
                Return CType(Me.GetValue("CollectInitialPercentBill"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("CollectInitialPercentBill") = value
            End Set
        End Property

        Public Property CollectOnRelease() As Boolean
            Get
                Return CType(Me.GetValue("CollectOnRelease"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("CollectOnRelease") = value
            End Set
        End Property

        Public Property CollectionAmountThreshold() As Integer
            Get
                Return CType(Me.GetValue("CollectionAmountThreshold"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CollectionAmountThreshold") = value
            End Set
        End Property

        Public Property FundGroupID() As Integer
            Get
                Return CType(Me.GetValue("FundGroupID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("FundGroupID") = value
            End Set
        End Property

        Public Function IsFundGroupIDNull() As Boolean
            Return Me.IsNull("FundGroupID")
        End Function

        Public Sub SetFundGroupIDNull()
            Me("FundGroupID") = Global.System.Convert.DBNull
        End Sub

        Public Property IsOnsiteCommissaryFund() As Boolean
            Get
                Return CType(Me.GetValue("IsOnsiteCommissaryFund"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsOnsiteCommissaryFund") = value
            End Set
        End Property

        Public Function IsIsOnsiteCommissaryFundNull() As Boolean
            Return Me.IsNull("IsOnsiteCommissaryFund")
        End Function

        Public Sub SetIsOnsiteCommissaryFundNull()
            Me("IsOnsiteCommissaryFund") = Global.System.Convert.DBNull
        End Sub
    End Class
End Class
