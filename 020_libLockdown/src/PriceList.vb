' Wraps one row of the price lists table as a PriceList and decides how its markup method prices
' each channel. The constructors either add a new row with defaults to a dataset or wrap a row
' that already exists. Every property reads and writes that row directly, so changes show in the
' dataset at once. The overridden save steps stamp DateLastUpdated. After the first insert they
' copy product prices from ClonePriceListID, and after an update they reload the customer sites'
' cached prices for this list.
Imports clDatabase

Public Class PriceList
    Inherits TableBase

    ''' <summary>
    ''' The row that every property reads and writes. The base class gets the same row through
    ''' _Baserow, so the two must always point at the same row.
    ''' </summary>
    Protected _row As dsPricelists.PriceListsRow

#Region "Constructors"
    ''' <summary>
    ''' Builds a standalone list whose new row lives in a dataset of its own.
    ''' </summary>
    Public Sub New()
        NewPrep()
        NewData(New dsPricelists)
        NewPost()
    End Sub

    ''' <summary>
    ''' Wraps a row that already exists without adding it anywhere, so edits change that row in
    ''' place.
    ''' </summary>
    Public Sub New(ByRef row As dsPricelists.PriceListsRow)
        NewPrep()
        _row = row
        MyBase._Baserow = _row
        NewPost()
    End Sub

    ''' <summary>
    ''' Adds a new row to the given dataset, as PriceListList.NewPriceList does for its own dataset.
    ''' </summary>
    Public Sub New(ByRef ds As dsPricelists)
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' Creates the row, gives it defaults (empty name, the current time, the current user, Manual
    ''' markup, inactive) and adds it to the table of ds at once. The row is therefore in the table
    ''' before any caller sets other fields.
    ''' </summary>
    Public Sub NewData(ByRef ds As dsPricelists)
        _row = ds.PriceLists.NewPriceListsRow
        MyBase._Baserow = _row
        _row.Name = ""
        _row.DateLastUpdated = Now
        _row.LastUpdateUserID = GlobalSettings.CurrentUser.UserID
        _row.MarkupMethod = 0
        _row.IsActive = False
        ds.PriceLists.AddPriceListsRow(_row)
    End Sub
#End Region

#Region "Properties"
    Public Property DateLastUpdated() As Date
        Get
            Return _row.DateLastUpdated
        End Get
        Set(ByVal Value As Date)
            _row.DateLastUpdated = Value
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

    Public Property LastUpdateUserID() As Integer
        Get
            Return _row.LastUpdateUserID
        End Get
        Set(ByVal Value As Integer)
            _row.LastUpdateUserID = Value
        End Set
    End Property

    Public Property MarkupMethod() As Integer
        Get
            Return _row.MarkupMethod
        End Get
        Set(ByVal Value As Integer)
            _row.MarkupMethod = Value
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

    Public Property PriceListID() As Integer
        Get
            Return _row.PriceListID
        End Get
        Set(ByVal Value As Integer)
            _row.PriceListID = Value
        End Set
    End Property

    Public Property SeparateExemptions() As Boolean
        Get
            Return _row.SeparateExemptions
        End Get
        Set(ByVal Value As Boolean)
            _row.SeparateExemptions = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored as an integer scaled by InventoryDetail.TaxRateMultiplier. TaxRatePercentDefault
    ''' reads and writes the same value as a fraction.
    ''' </summary>
    Public Property TaxRateDefault() As Integer
        Get
            Return _row.TaxRateDefault
        End Get
        Set(ByVal Value As Integer)
            _row.TaxRateDefault = Value
        End Set
    End Property
#End Region

#Region "Markup"
    ''' <summary>
    ''' Stored in MarkupMethod as its integer. IsTaxable goes by the member names, so renaming a
    ''' member can change which methods count as taxable.
    ''' </summary>
    Public Enum MarkupMethodEnum
        Manual = 0
        NoMarkup = 1
        MarkupPercentage = 2
        MarkonPercentage = 3
        MarkupPercentageAndTax = 4
        MarkonPercentageAndTax = 5
        ManualWithCommissionTax = 6
        CopySitePriceToResidentAndWebAndTax = 7
        CopySitePriceToResidentAndVendAndTax = 8
        CopySitePriceToResidentAndWebAndTaxAndVendAndTax = 9
        CopySitePriceToAllAndTax = 10
        SitePriceToResAsResidentPrice = 11
        SitePriceMarkedUpToResWebVendPrice = 12
        SitePriceToResidentWebAndVendAutoCalculatedPrice = 13
        SitePriceToResWebVendAutoCalculatedPrice = 14
        SiteMarkonPercentageAndTaxAndResMarkupAndTax = 15
    End Enum

    ''' <summary>
    ''' Set before the first save of a new list to copy the product prices of that list into it.
    ''' </summary>
    Public Property ClonePriceListID As Integer = 0

    ''' <summary>
    ''' Whether saving the list refreshes the customer sites' cached prices of it.
    ''' </summary>
    Public Property UpdateCustomerCache As Boolean = True

    ''' <summary>
    ''' Markup methods whose prices carry the list's taxes.
    ''' </summary>
    Public ReadOnly Property IsTaxable() As Boolean
        Get
            ' The enum name is tested for "Tax". Members 4 to 10 and 15 give True, and 0 to 3 and
            ' 11 to 14 give False. A number with no member, such as 99, turns into "99" and gives
            ' False.
            Return CType(MarkupMethod, MarkupMethodEnum).ToString.Contains("Tax")
        End Get
    End Property

    ''' <summary>
    ''' The default tax rate of the list as a fraction: 8250 is 0.0825.
    ''' </summary>
    Public Property TaxRatePercentDefault() As Double
        Get
            Return _row.TaxRateDefault / InventoryDetail.TaxRateMultiplier
        End Get
        Set(ByVal Value As Double)
            ' The value is clamped to 0 through 1 before scaling, so 1.5 is stored as 1.0 and -0.2
            ' as 0. CInt then rounds the scaled result to the nearest integer, with ties going to
            ' the even number.
            _row.TaxRateDefault = CInt(Math.Min(Math.Max(Value, 0.0), 1.0) * InventoryDetail.TaxRateMultiplier)
        End Set
    End Property

    Public Overloads Function IsWebEnabled() As Boolean
        ' Applies the rule of the shared overload to this list's MarkupMethod.
        Return IsWebEnabled(CType(MarkupMethod, MarkupMethodEnum))
    End Function

    ''' <summary>
    ''' Markup methods that also price the web (and, for vend, the vending) channel.
    ''' </summary>
    Public Overloads Shared Function IsWebEnabled(ByVal Method As MarkupMethodEnum) As Boolean
        Select Case Method
            ' Matches members 7, 9, 10, 12, 13 and 14. Any other value gives False, including one
            ' with no member.
            Case MarkupMethodEnum.CopySitePriceToResidentAndWebAndTax, MarkupMethodEnum.CopySitePriceToResidentAndWebAndTaxAndVendAndTax, MarkupMethodEnum.CopySitePriceToAllAndTax,
                 MarkupMethodEnum.SitePriceMarkedUpToResWebVendPrice, MarkupMethodEnum.SitePriceToResidentWebAndVendAutoCalculatedPrice, MarkupMethodEnum.SitePriceToResWebVendAutoCalculatedPrice
                Return True
        End Select
        Return False
    End Function

    Public Overloads Function IsVendEnabled() As Boolean
        Return IsVendEnabled(CType(MarkupMethod, MarkupMethodEnum))
    End Function

    Public Overloads Shared Function IsVendEnabled(ByVal Method As MarkupMethodEnum) As Boolean
        Select Case Method
            ' Matches members 8, 9, 10, 12, 13 and 14, the same set as IsWebEnabled except that 7
            ' is web only and 8 is vend only.
            Case MarkupMethodEnum.CopySitePriceToResidentAndVendAndTax, MarkupMethodEnum.CopySitePriceToResidentAndWebAndTaxAndVendAndTax, MarkupMethodEnum.CopySitePriceToAllAndTax,
                 MarkupMethodEnum.SitePriceMarkedUpToResWebVendPrice, MarkupMethodEnum.SitePriceToResidentWebAndVendAutoCalculatedPrice, MarkupMethodEnum.SitePriceToResWebVendAutoCalculatedPrice
                Return True
        End Select
        Return False
    End Function
#End Region


    Protected Overrides Sub DBNewPrep()
        DateLastUpdated = Now
    End Sub

    ''' <summary>
    ''' A new list made as a clone takes a copy of every product price of the cloned list.
    ''' </summary>
    Protected Overrides Sub DBNewPost()
        ' The insert-select copies every ProductPricing row of @CloneID under @NewID, which is
        ' this list's PriceListID. With ClonePriceListID at 0 or below, nothing is copied.
        If ClonePriceListID > 0 Then
            Globals.GlobalSettings.Database.SQLNonQuery("INSERT INTO ProductPricing (PriceListID, ProductID, ResidentPrice, SitePrice, TaxRate, MarkupPercent, IsActive, IsTaxable, PickList, CommissionableAmount, ExemptAmount, IsAutoPrice, IsIndigent, OutOfStock, UserID, DateChanged, TaxRate2, TaxRate3, TaxRate4, IsTaxable2, IsTaxable3, IsTaxable4, Mass, Volume, IsActiveWeb, WebPrice, IsActiveVend, VendPrice, WebMarkupPercent, VendMarkupPercent, WebTaxable, WebTaxable2, WebTaxable3, WebTaxable4, WebTaxRate, WebTaxRate2, WebTaxRate3, WebTaxRate4, TaxExemptAmount) " &
                "SELECT @NewID, ProductID, ResidentPrice, SitePrice, TaxRate, MarkupPercent, IsActive, IsTaxable, PickList, CommissionableAmount, ExemptAmount, IsAutoPrice, IsIndigent, OutOfStock, UserID, DateChanged, TaxRate2, TaxRate3, TaxRate4, IsTaxable2, IsTaxable3, IsTaxable4, Mass, Volume, IsActiveWeb, WebPrice, IsActiveVend, VendPrice, WebMarkupPercent, VendMarkupPercent, WebTaxable, WebTaxable2, WebTaxable3, WebTaxable4, WebTaxRate, WebTaxRate2, WebTaxRate3, WebTaxRate4, TaxExemptAmount FROM ProductPricing WHERE PriceListID = @CloneID",
                True, New ArrayList From {New SqlClient.SqlParameter("@NewID", PriceListID), New SqlClient.SqlParameter("@CloneID", ClonePriceListID)})
            ' Cleared after the copy so that a later save of the same object does not copy the
            ' prices a second time.
            ClonePriceListID = 0
        End If
    End Sub

    ''' <summary>
    ''' The customer sites' cached prices of this list are read again after a change to it.
    ''' </summary>
    Protected Overrides Function DBUpdatePost() As Object
        ' Only a list already in CustomerSitePrices is refreshed, so a list not in the cache stays
        ' out of it. UpdateCustomerCache set to False skips the reload entirely.
        If UpdateCustomerCache AndAlso GlobalSettings.CustomerSitePrices IsNot Nothing AndAlso GlobalSettings.CustomerSitePrices.ContainsKey(PriceListID) Then
            ' The cache entry is replaced by a new ProductPriceList loaded by this list's ID; the
            ' old entry is not edited in place.
            Dim prices As New ProductPriceList
            prices.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, PriceListID)
            GlobalSettings.CustomerSitePrices(PriceListID) = prices
        End If
        Return Nothing
    End Function

    Protected Overrides Function DBUpdatePrep() As Object
        ' Every update restamps the time, overwriting any DateLastUpdated a caller set.
        DateLastUpdated = Now
        Return Nothing
    End Function

    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.PriceLists.DataAdapter, rows)
    End Sub

End Class
