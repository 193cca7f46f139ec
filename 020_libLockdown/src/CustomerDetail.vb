' Wraps one customer-details row of a typed dataset and exposes its columns as validated
' properties, then handles saving and tax-inclusive price splitting for that customer. The
' constructors either add a new row filled with defaults (in a fresh dataset or a caller's
' dataset) or wrap an existing row, and every property reads and writes that same row. Rates are
' held as integers scaled by 100000, with Percent properties converting to and from fractions.
' TableBase calls the Validate, DBSave and post-save overrides; after an insert or update, the
' customer-site cache is reloaded and the tax rates are pushed into product prices when this
' entity is the onsite customer. GetBasePrice and GetBasePriceWeb split a tax-inclusive amount
' into a base price and up to four tax amounts.
Imports clDatabase
Imports clDatabase.dsCustomerDetails

Public Class CustomerDetail
    Inherits TableBase
    ''' <summary>
    ''' The typed row behind every property; each constructor assigns it and also stores it in
    ''' _Baserow, so both fields refer to the same row object.
    ''' </summary>
    Protected _row As CustomerDetailsRow

    ''' <summary>
    ''' Creates a private dataset that only this object references, then adds a default-filled row
    ''' to it.
    ''' </summary>
    Public Sub New()
        NewPrep()
        Dim ds As New dsCustomerDetails
        NewData(ds)
        NewPost()
    End Sub
    ''' <summary>
    ''' Wraps an existing row without applying defaults, so property setters change the caller's row
    ''' directly and its current values are kept.
    ''' </summary>
    Public Sub New(ByRef row As CustomerDetailsRow)
        NewPrep()
        _row = row
        _Baserow = _row
        NewPost()
    End Sub
    ''' <summary>
    ''' Adds a new default row to the caller's dataset; each instance built this way adds its own
    ''' row, so several instances sharing one dataset produce several rows.
    ''' </summary>
    Public Sub New(ByRef ds As dsCustomerDetails)
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' Builds the row, assigns a default to every settable column and only then adds it to the
    ''' table, so the row enters the table fully populated. DetailID is not assigned here.
    ''' </summary>
    Public Sub NewData(ByRef ds As dsCustomerDetails)
        _row = ds.CustomerDetails.NewCustomerDetailsRow
        _Baserow = _row
        ' Zero passes the EntityID setter but fails Validate, which needs 1 or more, so a caller
        ' must set a real entity before saving.
        _row.EntityID = 0
        _row.ShipMethod = ""
        _row.SalesRep = ""
        _row.IsExport = True
        _row.IsLocalDatabase = False
        _row.PriceListID = 0
        _row.Code = ""
        ' New customers start with XML for both order export and import.
        _row.ExportFormat = TFOrderIO.OrderFormatEnum.XML
        _row.ImportFormat = TFOrderIO.OrderFormatEnum.XML
        _row.Type = CustomerDetailType.Unspecified
        ' Tax, web tax and commission rates start at zero, so a new customer taxes nothing until
        ' rates are set.
        _row.TaxRate = 0
        _row.TaxRate2 = 0
        _row.TaxRate3 = 0
        _row.TaxRate4 = 0

        _row.WebTaxRate = 0
        _row.WebTaxRate2 = 0
        _row.WebTaxRate3 = 0
        _row.WebTaxRate4 = 0
        _row.IsTaxRemit = False
        _row.IsBalanceOnResReceipt = True
        _row.CommissionRate = 0
        _row.PerDiemRate = 0
        _row.IsWholesaleOnInvoice = True
        _row.IsTaxColumnOnInvoice = True
        _row.UseForeignReceiptData = False
        _row.BulkPriceListID = 0
        _row.ReportBillofLading = 0
        _row.ReportGroupSales = True
        _row.ReportGroupSalesProducts = False
        _row.ReportInvoice = True
        _row.ReportOrderVerification = False
        _row.ReportPrintSepPullRcpts = True
        _row.ReportProductList = True
        _row.ReportPullSheet = False
        _row.ReportResidentDetails = False
        _row.ReportResidentHousingList = True
        _row.ReportResidentList = True
        _row.ReportResidentReceipts = True
        _row.ReportResidentTotals = False
        _row.ReportResidentPicklists = False
        _row.ReportResRcptCopies = 1
        ' The authorize statement is copied from user options when the row is created, so a later
        ' change to the option does not reach existing customers.
        _row.RcptAuthorizeStatement = GlobalSettings.UserOptions.ReceiptAuthorizeStatement("")
        _row.ImportFolder = ""
        _row.ReportBulkProductList = False
        _row.BulkProductReportUnits = False
        _row.ReportProductInvoice = False
        ' RemitContactID and VendingLocationID start at -1 rather than 0; neither property setter
        ' validates these values.
        _row.RemitContactID = -1
        _row.InvoiceComment = ""
        _row.ReceiptSort = ReceiptSortTypes.DefaultSort
        ' Read through the Boolean PrintZeroItemReceipts property, -1 gives True because VB treats
        ' any nonzero value as True.
        _row.PrintZeroItemReceipts = -1
        _row.PerdiemType = 0
        _row.SpanishNameOnReceipt = True
        _row.BlindReceiptPrinter = ""
        _row.ReportBlindReceipts = False
        _row.IsWebPackCustomer = True
        ' Guid properties cannot be Nothing, so Guid.Empty is the starting value for both
        ' credit-reason references.
        _row.DefaultNormalCreditReason = Guid.Empty
        _row.DefaultMassCreditReason = Guid.Empty
        _row.CreditReasonFormat = 0
        _row.WebPackEmailCode = String.Empty
        _row.DBDeductionIntervalType = IDeductionRule.IntervalTypeEnum.PayPeriod
        _row.VendingLocationID = -1
        _row.WebserviceFileTransfer = True
        ' The row joins the table only after all defaults are set, and from then on _row belongs
        ' to the dataset passed in.
        ds.CustomerDetails.AddCustomerDetailsRow(_row)
    End Sub

#Region "Properties"
    ''' <summary>
    ''' Read-only and never assigned by this class.
    ''' </summary>
    Public ReadOnly Property DetailID As Long
        Get
            Return _row.DetailID
        End Get
    End Property

    ''' <summary>
    ''' The setter rejects only negative values, while Validate also rejects 0; for example, 0 is
    ''' accepted here but fails when the row is saved.
    ''' </summary>
    Public Property EntityID As Long
        Get
            Return _row.EntityID
        End Get
        Set(value As Long)
            If value < 0 Then
                Throw New ArgumentException("EntityID cannot be negative.")
            Else
                _row.EntityID = value
            End If
        End Set
    End Property

    Public Property ShipMethod As String
        Get
            Return _row.ShipMethod
        End Get
        Set(value As String)
            ' String setters run through TruncateStringForDB with the column name; ShipMethod,
            ' SalesRep, Code and InvoiceComment use the three-argument form, while others pass
            ' False as a fourth argument.
            _row.ShipMethod = TruncateStringForDB(_row, "ShipMethod", value)
        End Set
    End Property

    Public Property SalesRep As String
        Get
            Return _row.SalesRep
        End Get
        Set(value As String)
            _row.SalesRep = TruncateStringForDB(_row, "SalesRep", value)
        End Set
    End Property

    Public Property IsExport As Boolean
        Get
            Return _row.IsExport
        End Get
        Set(value As Boolean)
            _row.IsExport = value
        End Set
    End Property

    Public Property IsLocalDatabase As Boolean
        Get
            Return _row.IsLocalDatabase
        End Get
        Set(value As Boolean)
            _row.IsLocalDatabase = value
        End Set
    End Property

    Public Property IsTaxRemit As Boolean
        Get
            Return _row.IsTaxRemit
        End Get
        Set(value As Boolean)
            _row.IsTaxRemit = value
        End Set
    End Property

    Public Property IsBalanceOnResReceipt As Boolean
        Get
            Return _row.IsBalanceOnResReceipt
        End Get
        Set(value As Boolean)
            _row.IsBalanceOnResReceipt = value
        End Set
    End Property

    ''' <summary>
    ''' GetPriceList looks up its price list with this ID, and UpdateOnsiteTaxRate depends on that
    ''' lookup.
    ''' </summary>
    Public Property PriceListID As Integer
        Get
            Return _row.PriceListID
        End Get
        Set(value As Integer)
            _row.PriceListID = value
        End Set
    End Property

    ''' <summary>
    ''' The import and export formats are stored separately, so a customer may import in one format
    ''' and export in another.
    ''' </summary>
    Public Property ImportFormat As TFOrderIO.OrderFormatEnum
        Get
            Return _row.ImportFormat
        End Get
        Set(value As TFOrderIO.OrderFormatEnum)
            _row.ImportFormat = value
        End Set
    End Property

    Public Property ExportFormat As TFOrderIO.OrderFormatEnum
        Get
            Return _row.ExportFormat
        End Get
        Set(value As TFOrderIO.OrderFormatEnum)
            _row.ExportFormat = value
        End Set
    End Property

    Public Property Code As String
        Get
            ' The getter trims but the setter does not, so a stored " AB " reads back as "AB"
            ' while the column still holds the spaces.
            Return _row.Code.Trim
        End Get
        Set(value As String)
            _row.Code = TruncateStringForDB(_row, "Code", value)
        End Set
    End Property

    ''' <summary>
    ''' CustomerDetailType only has Unspecified, which is the default for new rows.
    ''' </summary>
    Public Property Type As CustomerDetailType
        Get
            Return _row.Type
        End Get
        Set(value As CustomerDetailType)
            _row.Type = value
        End Set
    End Property

    ''' <summary>
    ''' The raw rate is an integer scaled by TaxRateMultiplier, so 8.875% is stored as 8875.
    ''' Negative values throw, but unlike the Percent setter there is no upper limit.
    ''' </summary>
    Public Property TaxRate As Integer
        Get
            Return _row.TaxRate
        End Get
        Set(value As Integer)
            If value < 0 Then
                Throw New ArgumentException("Negative Tax Rate not allowed.")
            Else
                _row.TaxRate = value
            End If
        End Set
    End Property

    Public Property TaxRate2 As Integer
        Get
            Return _row.TaxRate2
        End Get
        Set(value As Integer)
            If value < 0 Then
                Throw New ArgumentException("Negative Tax Rate not allowed.")
            Else
                _row.TaxRate2 = value
            End If
        End Set
    End Property

    Public Property TaxRate3 As Integer
        Get
            Return _row.TaxRate3
        End Get
        Set(value As Integer)
            If value < 0 Then
                Throw New ArgumentException("Negative Tax Rate not allowed.")
            Else
                _row.TaxRate3 = value
            End If
        End Set
    End Property

    Public Property TaxRate4 As Integer
        Get
            Return _row.TaxRate4
        End Get
        Set(value As Integer)
            If value < 0 Then
                Throw New ArgumentException("Negative Tax Rate not allowed.")
            Else
                _row.TaxRate4 = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Works in fractions, not percent: a stored 8875 reads as 0.08875. The setter clamps to 0..1
    ''' before scaling, so 1.5 stores 100000 and -0.2 stores 0, with no exception.
    ''' </summary>
    Public Property TaxRatePercent As Double
        Get
            Return _row.TaxRate / TaxRateMultiplier
        End Get
        Set(value As Double)
            If value > 1 Then value = 1
            If value < 0 Then value = 0

            _row.TaxRate = value * TaxRateMultiplier
        End Set
    End Property
    Public Property TaxRate2Percent As Double
        Get
            Return _row.TaxRate2 / TaxRateMultiplier
        End Get
        Set(value As Double)
            If value > 1 Then value = 1
            If value < 0 Then value = 0

            _row.TaxRate2 = value * TaxRateMultiplier
        End Set
    End Property
    Public Property TaxRate3Percent As Double
        Get
            Return _row.TaxRate3 / TaxRateMultiplier
        End Get
        Set(value As Double)
            If value > 1 Then value = 1
            If value < 0 Then value = 0

            _row.TaxRate3 = value * TaxRateMultiplier
        End Set
    End Property
    Public Property TaxRate4Percent As Double
        Get
            Return _row.TaxRate4 / TaxRateMultiplier
        End Get
        Set(value As Double)
            If value > 1 Then value = 1
            If value < 0 Then value = 0

            _row.TaxRate4 = value * TaxRateMultiplier
        End Set
    End Property
    ''' <summary>
    ''' This one scale factor is used by all four tax rates and all four web tax rates, and through
    ''' their Percent properties by GetBasePriceShared; changing it reinterprets every stored rate.
    ''' </summary>
    Public Shared ReadOnly Property TaxRateMultiplier As Double
        Get
            Return 100000
        End Get
    End Property

    ''' <summary>
    ''' Scaled by CommissionRateMultiplier in the same way as the tax rates; negative values throw.
    ''' </summary>
    Public Property CommissionRate As Integer
        Get
            Return _row.CommissionRate
        End Get
        Set(value As Integer)
            If value < 0 Then
                Throw New ArgumentException("Negative Commission Rate not allowed.")
            Else
                _row.CommissionRate = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Clamps to 0..1 like the tax Percent properties; for example, 0.05 stores 5000.
    ''' </summary>
    Public Property CommissionRatePercent As Double
        Get
            Return _row.CommissionRate / CommissionRateMultiplier
        End Get
        Set(value As Double)
            If value > 1 Then value = 1
            If value < 0 Then value = 0

            _row.CommissionRate = value * CommissionRateMultiplier
        End Set
    End Property
    ''' <summary>
    ''' Has the same value as TaxRateMultiplier but is a separate property, so commission scaling
    ''' can change without affecting tax.
    ''' </summary>
    Public Shared ReadOnly Property CommissionRateMultiplier As Double
        Get
            Return 100000
        End Get
    End Property

    ''' <summary>
    ''' Stored exactly as given, with no Percent counterpart or multiplier; only negative values are
    ''' rejected.
    ''' </summary>
    Public Property PerDiemRate As Integer
        Get
            Return _row.PerDiemRate
        End Get
        Set(value As Integer)
            If value < 0 Then
                Throw New ArgumentException("Negative Per Diem Rate not allowed.")
            Else
                _row.PerDiemRate = value
            End If
        End Set
    End Property

    Public Property IsWholesaleOnInvoice As Boolean
        Get
            Return _row.IsWholesaleOnInvoice
        End Get
        Set(value As Boolean)
            _row.IsWholesaleOnInvoice = value
        End Set
    End Property

    Public Property IsTaxColumnOnInvoice As Boolean
        Get
            Return _row.IsTaxColumnOnInvoice
        End Get
        Set(value As Boolean)
            _row.IsTaxColumnOnInvoice = value
        End Set
    End Property

    Public Property UseForeignReceiptData As Boolean
        Get
            Return _row.UseForeignReceiptData
        End Get
        Set(value As Boolean)
            _row.UseForeignReceiptData = value
        End Set
    End Property

    Public Property BulkPricelistID As Integer
        Get
            Return _row.BulkPriceListID
        End Get
        Set(value As Integer)
            _row.BulkPriceListID = value
        End Set
    End Property
    Public Property ReportInvoice As Boolean
        Get
            Return _row.ReportInvoice
        End Get
        Set(value As Boolean)
            _row.ReportInvoice = value
        End Set
    End Property

    Public Property ReportResidentList As Boolean
        Get
            Return _row.ReportResidentList
        End Get
        Set(value As Boolean)
            _row.ReportResidentList = value
        End Set
    End Property

    Public Property ReportResidentHousingList As Boolean
        Get
            Return _row.ReportResidentHousingList
        End Get
        Set(value As Boolean)
            _row.ReportResidentHousingList = value
        End Set
    End Property

    Public Property ReportProductList As Boolean
        Get
            Return _row.ReportProductList
        End Get
        Set(value As Boolean)
            _row.ReportProductList = value
        End Set
    End Property

    Public Property ReportGroupSales As Boolean
        Get
            Return _row.ReportGroupSales
        End Get
        Set(value As Boolean)
            _row.ReportGroupSales = value
        End Set
    End Property

    Public Property ReportResidentReceipts As Boolean
        Get
            Return _row.ReportResidentReceipts
        End Get
        Set(value As Boolean)
            _row.ReportResidentReceipts = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the rate setters, a negative copy count is ignored instead of throwing, so the
    ''' previous value stays; new rows start at 1.
    ''' </summary>
    Public Property ReportResReceiptCopies As Integer
        Get
            Return _row.ReportResRcptCopies
        End Get
        Set(value As Integer)
            If value >= 0 Then
                _row.ReportResRcptCopies = value
            End If
        End Set
    End Property

    Public Property ReportResidentDetails As Boolean
        Get
            Return _row.ReportResidentDetails
        End Get
        Set(value As Boolean)
            _row.ReportResidentDetails = value
        End Set
    End Property

    Public Property ReportBillofLading As Boolean
        Get
            Return _row.ReportBillofLading
        End Get
        Set(value As Boolean)
            _row.ReportBillofLading = value
        End Set
    End Property

    Public Property ReportGroupSalesProducts As Boolean
        Get
            Return _row.ReportGroupSalesProducts
        End Get
        Set(value As Boolean)
            _row.ReportGroupSalesProducts = value
        End Set
    End Property

    Public Property ReportPullSheet As Boolean
        Get
            Return _row.ReportPullSheet
        End Get
        Set(value As Boolean)
            _row.ReportPullSheet = value
        End Set
    End Property

    Public Property ReportOrderVerification As Boolean
        Get
            Return _row.ReportOrderVerification
        End Get
        Set(value As Boolean)
            _row.ReportOrderVerification = value
        End Set
    End Property

    Public Property ReportPrintSepPullReceipts As Boolean
        Get
            Return _row.ReportPrintSepPullRcpts
        End Get
        Set(value As Boolean)
            _row.ReportPrintSepPullRcpts = value
        End Set
    End Property

    Public Property ReceiptAuthorizeStatement As String
        Get
            Return _row.RcptAuthorizeStatement
        End Get
        Set(value As String)
            ' This setter and the BlindReceiptPrinter, ImportFolder and WebPackEmailCode setters
            ' pass False to TruncateStringForDB, unlike the other string setters.
            _row.RcptAuthorizeStatement = TruncateStringForDB(_row, "RcptAuthorizeStatement", value, False)
        End Set
    End Property

    Public Property ReportResidentTotals As Boolean
        Get
            Return _row.ReportResidentTotals
        End Get
        Set(value As Boolean)
            _row.ReportResidentTotals = value
        End Set
    End Property

    Public Property ReportBulkProductList As Boolean
        Get
            Return _row.ReportBulkProductList
        End Get
        Set(value As Boolean)
            _row.ReportBulkProductList = value
        End Set
    End Property

    Public Property BulkProductReportUnits As Boolean
        Get
            Return _row.BulkProductReportUnits
        End Get
        Set(value As Boolean)
            _row.BulkProductReportUnits = value
        End Set
    End Property

    Public Property ReportResidentPickLists As Boolean
        Get
            Return _row.ReportResidentPicklists
        End Get
        Set(value As Boolean)
            _row.ReportResidentPicklists = value
        End Set
    End Property

    Public Property ReportProductInvoice As Boolean
        Get
            Return _row.ReportProductInvoice
        End Get
        Set(value As Boolean)
            _row.ReportProductInvoice = value
        End Set
    End Property

    Public Property ReportBlindReceipts As Boolean
        Get
            Return _row.ReportBlindReceipts
        End Get
        Set(value As Boolean)
            _row.ReportBlindReceipts = value
        End Set
    End Property

    Public Property BlindReceiptPrinter As String
        Get
            Return _row.BlindReceiptPrinter
        End Get
        Set(value As String)
            _row.BlindReceiptPrinter = TruncateStringForDB(_row, "BlindReceiptPrinter", value, False)
        End Set
    End Property

    Public Property ImportFolder As String
        Get
            Return _row.ImportFolder
        End Get
        Set(value As String)
            _row.ImportFolder = TruncateStringForDB(_row, "ImportFolder", value, False)
        End Set
    End Property

    Public Property RemitContactID As Integer
        Get
            Return _row.RemitContactID
        End Get
        Set(value As Integer)
            _row.RemitContactID = value
        End Set
    End Property

    Public Property InvoiceComment As String
        Get
            Return _row.InvoiceComment
        End Get
        Set(value As String)
            _row.InvoiceComment = TruncateStringForDB(_row, "InvoiceComment", value)
        End Set
    End Property

    ''' <summary>
    ''' Stored as the integer value of ReceiptSortTypes; new rows use DefaultSort (0).
    ''' </summary>
    Public Property ReceiptSort As ReceiptSortTypes
        Get
            Return _row.ReceiptSort
        End Get
        Set(value As ReceiptSortTypes)
            _row.ReceiptSort = value
        End Set
    End Property

    Public Property PrintZeroItemReceipts As Boolean
        Get
            Return _row.PrintZeroItemReceipts
        End Get
        Set(value As Boolean)
            _row.PrintZeroItemReceipts = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as a plain integer with no validation; new rows start at 0.
    ''' </summary>
    Public Property PerdiemType As Integer
        Get
            Return _row.PerdiemType
        End Get
        Set(value As Integer)
            _row.PerdiemType = value
        End Set
    End Property

    Public Property SpanishNameOnReceipt As Boolean
        Get
            Return _row.SpanishNameOnReceipt
        End Get
        Set(value As Boolean)
            _row.SpanishNameOnReceipt = value
        End Set
    End Property

    Public Property IsWebPackCustomer As Boolean
        Get
            Return _row.IsWebPackCustomer
        End Get
        Set(value As Boolean)
            _row.IsWebPackCustomer = value
        End Set
    End Property
    Public Property DefaultNormalCreditReason As Guid
        Get
            Return _row.DefaultNormalCreditReason
        End Get
        Set(value As Guid)
            _row.DefaultNormalCreditReason = value
        End Set
    End Property
    Public Property DefaultMassCreditReason As Guid
        Get
            Return _row.DefaultMassCreditReason
        End Get
        Set(value As Guid)
            _row.DefaultMassCreditReason = value
        End Set
    End Property
    ''' <summary>
    ''' New rows store 0 in this column, which reads back as the enum member with value 0.
    ''' </summary>
    Public Property CreditReasonFormat As TFCreditReasonIO.CreditReasonFormatEnum
        Get
            Return _row.CreditReasonFormat
        End Get
        Set(value As TFCreditReasonIO.CreditReasonFormatEnum)
            _row.CreditReasonFormat = value
        End Set
    End Property
    Public Property WebPackEmailCode As String
        Get
            Return _row.WebPackEmailCode
        End Get
        Set(value As String)
            _row.WebPackEmailCode = TruncateStringForDB(_row, "WebPackEmailCode", value, False)
        End Set
    End Property
    ''' <summary>
    ''' Maps to the DBDeductionIntervalType column; new rows use PayPeriod.
    ''' </summary>
    Public Property DeductionRuleIntervalType As IDeductionRule.IntervalTypeEnum
        Get
            Return _row.DBDeductionIntervalType
        End Get
        Set(value As IDeductionRule.IntervalTypeEnum)
            _row.DBDeductionIntervalType = value
        End Set
    End Property
    Public Property VendingLocationID As Integer
        Get
            Return _row.VendingLocationID
        End Get
        Set(value As Integer)
            _row.VendingLocationID = value
        End Set
    End Property

    Public Property WebserviceFileTransfer As Boolean
        Get
            Return _row.WebserviceFileTransfer
        End Get
        Set(value As Boolean)
            _row.WebserviceFileTransfer = value
        End Set
    End Property


    ''' <summary>
    ''' Unspecified is the only member, so each row's Type holds 0 unless some other integer is cast
    ''' in.
    ''' </summary>
    Public Enum CustomerDetailType
        Unspecified = 0
    End Enum

    ''' <summary>
    ''' These numeric values are what the ReceiptSort column stores, so renumbering them would
    ''' change the meaning of saved rows.
    ''' </summary>
    Public Enum ReceiptSortTypes
        DefaultSort = 0
        Location = 1
        Name = 2
        ID = 3
    End Enum

    ''' <summary>
    ''' The web rate set is kept separately from the onsite rates; GetBasePriceWeb and the
    ''' web-taxable flags in UpdateOnsiteTaxRate use it.
    ''' </summary>
    Public Property WebTaxRate As Integer
        Get
            Return _row.WebTaxRate
        End Get
        Set(value As Integer)
            If value < 0 Then
                Throw New ArgumentException("Negative Tax Rate not allowed.")
            Else
                _row.WebTaxRate = value
            End If
        End Set
    End Property

    Public Property WebTaxRate2 As Integer
        Get
            Return _row.WebTaxRate2
        End Get
        Set(value As Integer)
            If value < 0 Then
                Throw New ArgumentException("Negative Tax Rate not allowed.")
            Else
                _row.WebTaxRate2 = value
            End If
        End Set
    End Property

    Public Property WebTaxRate3 As Integer
        Get
            Return _row.WebTaxRate3
        End Get
        Set(value As Integer)
            If value < 0 Then
                Throw New ArgumentException("Negative Tax Rate not allowed.")
            Else
                _row.WebTaxRate3 = value
            End If
        End Set
    End Property

    Public Property WebTaxRate4 As Integer
        Get
            Return _row.WebTaxRate4
        End Get
        Set(value As Integer)
            If value < 0 Then
                Throw New ArgumentException("Negative Tax Rate not allowed.")
            Else
                _row.WebTaxRate4 = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same conversion and clamping as TaxRatePercent, applied to the web rate; for example, 0.07
    ''' stores 7000.
    ''' </summary>
    Public Property WebTaxRatePercent As Double
        Get
            Return _row.WebTaxRate / TaxRateMultiplier
        End Get
        Set(value As Double)
            If value > 1 Then value = 1
            If value < 0 Then value = 0

            _row.WebTaxRate = value * TaxRateMultiplier
        End Set
    End Property
    Public Property WebTaxRate2Percent As Double
        Get
            Return _row.WebTaxRate2 / TaxRateMultiplier
        End Get
        Set(value As Double)
            If value > 1 Then value = 1
            If value < 0 Then value = 0

            _row.WebTaxRate2 = value * TaxRateMultiplier
        End Set
    End Property
    Public Property WebTaxRate3Percent As Double
        Get
            Return _row.WebTaxRate3 / TaxRateMultiplier
        End Get
        Set(value As Double)
            If value > 1 Then value = 1
            If value < 0 Then value = 0

            _row.WebTaxRate3 = value * TaxRateMultiplier
        End Set
    End Property
    Public Property WebTaxRate4Percent As Double
        Get
            Return _row.WebTaxRate4 / TaxRateMultiplier
        End Get
        Set(value As Double)
            If value > 1 Then value = 1
            If value < 0 Then value = 0

            _row.WebTaxRate4 = value * TaxRateMultiplier
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Requires a positive EntityID. New rows start at 0 and the EntityID setter accepts 0, so this
    ''' is the check that catches an unset entity.
    ''' </summary>
    Protected Overrides Sub Validate()
        If _row.EntityID < 1 Then
            Throw New ArgumentException("EntityID must be specified.")
        End If
    End Sub

    ''' <summary>
    ''' The table adapter's Update writes each row's pending change according to its RowState, so
    ''' added, modified and deleted rows in the array are all sent.
    ''' </summary>
    Protected Overrides Sub DBSave(ByRef rows() As System.Data.DataRow)
        GlobalSettings.Database.TableAdapters.CustomerDetails.Update(rows)
    End Sub

    ''' <summary>
    ''' The customer-site cache is reloaded before the price tax rates are pushed. The function has
    ''' no Return, so it yields Nothing.
    ''' </summary>
    Protected Overrides Function DBUpdatePost() As Object
        GlobalSettings.LoadCustomerSites()
        UpdateOnsiteTaxRate()
    End Function

    ''' <summary>
    ''' Runs only when the OnsiteCustomerID user setting matches this EntityID; otherwise nothing
    ''' changes.
    ''' </summary>
    Public Sub UpdateOnsiteTaxRate()
        'Update onsite customer tax rate if needed
        If GlobalSettings.UserOptions.SettingHasValue("OnsiteCustomerID", EntityID, 0, 0) Then
            'Update prices' tax rates
            Dim cPPL As New ProductPriceList()
            ' Every call queries the price list again through GetPriceList; if none is found, no
            ' prices are touched and site products are not reloaded.
            Dim cPL As PriceList = Me.GetPriceList()
            If cPL IsNot Nothing Then
                'Calculate tax rate
                cPPL.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, cPL.PriceListID)
                ' Each price gets the customer's scaled integer rate for a slot whose taxable flag
                ' is set and 0 otherwise, so clearing a rate here also clears it on every taxable
                ' price.
                For Each cPP As ProductPrice In cPPL
                    cPP.TaxRate = If(cPP.IsTaxable, TaxRate, 0)
                    cPP.TaxRate2 = If(cPP.IsTaxable2, TaxRate2, 0)
                    cPP.TaxRate3 = If(cPP.IsTaxable3, TaxRate3, 0)
                    cPP.TaxRate4 = If(cPP.IsTaxable4, TaxRate4, 0)
                    cPP.WebTaxRate = If(cPP.WebTaxable, WebTaxRate, 0)
                    cPP.WebTaxRate2 = If(cPP.WebTaxable2, WebTaxRate2, 0)
                    cPP.WebTaxRate3 = If(cPP.WebTaxable3, WebTaxRate3, 0)
                    cPP.WebTaxRate4 = If(cPP.WebTaxable4, WebTaxRate4, 0)
                    ' Each price is saved on its own, so a failure partway through leaves earlier
                    ' prices already updated.
                    cPP.DBUpdate()
                Next
                ' Site products are reloaded only after every price has been saved, so the cache
                ' reflects the new rates.
                GlobalSettings.LoadSiteProducts()
            End If
        End If
    End Sub

#Region "Price Functions"
    ''' <summary>
    ''' Amount is the tax-inclusive price in whole units. The return value is the base price, and
    ''' the ByRef arguments receive the rounded and unrounded per-slot tax amounts, calculated with
    ''' the onsite rates and IsTaxable flags.
    ''' </summary>
    Function GetBasePrice(ByVal Price As ProductPrice, ByVal Amount As Integer, Optional ByRef TaxAmount1 As Integer = 0, Optional ByRef TaxAmount2 As Integer = 0, Optional ByRef TaxAmount3 As Integer = 0, Optional ByRef TaxAmount4 As Integer = 0,
                          Optional ByRef BasePriceUnrounded As Double = 0, Optional ByRef TaxAmount1Unrounded As Double = 0, Optional ByRef TaxAmount2Unrounded As Double = 0, Optional ByRef TaxAmount3Unrounded As Double = 0, Optional ByRef TaxAmount4Unrounded As Double = 0) As Integer
        Return GetBasePriceShared(Price, Amount, False, TaxAmount1, TaxAmount2, TaxAmount3, TaxAmount4, BasePriceUnrounded, TaxAmount1Unrounded, TaxAmount2Unrounded, TaxAmount3Unrounded, TaxAmount4Unrounded)
    End Function
    ''' <summary>
    ''' Same as GetBasePrice but uses the web rates and WebTaxable flags.
    ''' </summary>
    Function GetBasePriceWeb(ByVal Price As ProductPrice, ByVal Amount As Integer, Optional ByRef TaxAmount1 As Integer = 0, Optional ByRef TaxAmount2 As Integer = 0, Optional ByRef TaxAmount3 As Integer = 0, Optional ByRef TaxAmount4 As Integer = 0,
                          Optional ByRef BasePriceUnrounded As Double = 0, Optional ByRef TaxAmount1Unrounded As Double = 0, Optional ByRef TaxAmount2Unrounded As Double = 0, Optional ByRef TaxAmount3Unrounded As Double = 0, Optional ByRef TaxAmount4Unrounded As Double = 0) As Integer
        Return GetBasePriceShared(Price, Amount, True, TaxAmount1, TaxAmount2, TaxAmount3, TaxAmount4, BasePriceUnrounded, TaxAmount1Unrounded, TaxAmount2Unrounded, TaxAmount3Unrounded, TaxAmount4Unrounded)
    End Function

    ''' <summary>
    ''' Splits Amount into base and tax. Example: Amount 1089 with only slot 1 taxable at 0.08875
    ''' gives an unrounded base of 1000.2296, which scales to 1000230 thousandths, giving TaxAmount1
    ''' = 89 and a returned base of 1000.
    ''' </summary>
    Private Function GetBasePriceShared(ByVal Price As ProductPrice, ByVal Amount As Integer, ByVal IsWeb As Boolean, Optional ByRef TaxAmount1 As Integer = 0, Optional ByRef TaxAmount2 As Integer = 0, Optional ByRef TaxAmount3 As Integer = 0, Optional ByRef TaxAmount4 As Integer = 0,
                          Optional ByRef BasePriceUnrounded As Double = 0, Optional ByRef TaxAmount1Unrounded As Double = 0, Optional ByRef TaxAmount2Unrounded As Double = 0, Optional ByRef TaxAmount3Unrounded As Double = 0, Optional ByRef TaxAmount4Unrounded As Double = 0) As Integer
        Dim cTaxRate1, cTaxRate2, cTaxRate3, cTaxRate4 As Double
        ' A slot whose taxable flag is false keeps rate 0, so its tax amounts come out as 0.
        cTaxRate1 = 0 : cTaxRate2 = 0 : cTaxRate3 = 0 : cTaxRate4 = 0
        If IsWeb Then
            If Price.WebTaxable Then cTaxRate1 = WebTaxRatePercent
            If Price.WebTaxable2 Then cTaxRate2 = WebTaxRate2Percent
            If Price.WebTaxable3 Then cTaxRate3 = WebTaxRate3Percent
            If Price.WebTaxable4 Then cTaxRate4 = WebTaxRate4Percent
        Else
            If Price.IsTaxable Then cTaxRate1 = TaxRatePercent
            If Price.IsTaxable2 Then cTaxRate2 = TaxRate2Percent
            If Price.IsTaxable3 Then cTaxRate3 = TaxRate3Percent
            If Price.IsTaxable4 Then cTaxRate4 = TaxRate4Percent
        End If

        Dim cTotalTaxRate As Double
        ' The total is the sum of fractional rates, for example 0.08875 + 0.01 = 0.09875.
        cTotalTaxRate = cTaxRate1 + cTaxRate2 + cTaxRate3 + cTaxRate4

        ' Price After Tax = Amount 
        ' Price Before Tax = Price After Tax / (1 + TaxRate) 

        BasePriceUnrounded = Amount - Amount / (1 + (1 / cTotalTaxRate))

        'This formula is used to stay consistent with the partner system's calculation;
        'a different formula caused rounding differences.
        Dim cBasePrice As Long = CLng(BasePriceUnrounded * 1000)

        ' Each tax comes from the base held in thousandths, then CInt rounds to the nearest whole
        ' unit with ties going to even; each slot rounds on its own, and nothing forces base plus
        ' taxes to equal Amount.
        TaxAmount1 = CInt((cBasePrice * cTaxRate1) / 1000)
        TaxAmount2 = CInt((cBasePrice * cTaxRate2) / 1000)
        TaxAmount3 = CInt((cBasePrice * cTaxRate3) / 1000)
        TaxAmount4 = CInt((cBasePrice * cTaxRate4) / 1000)

        'These new calculations allow us to rerun the same tax percent multiple times and get the same answer each time. 
        'For example, if cTaxrate1 is .08875, you can rerun the .08875 multiple times and each time you will get the same answer. 
        'In the above formula if you run the same numbers through like .08875, you don't get the same answer because of
        'the rounding difference.
        TaxAmount1Unrounded = BasePriceUnrounded * cTaxRate1
        ' The unrounded taxes use the unrounded base, so summed over many items they are not
        ' affected by per-item rounding.
        TaxAmount2Unrounded = BasePriceUnrounded * cTaxRate2
        TaxAmount3Unrounded = BasePriceUnrounded * cTaxRate3
        TaxAmount4Unrounded = BasePriceUnrounded * cTaxRate4

        ' The division gives a Double, and assigning it back to the Long rounds to whole units;
        ' for example, 1000230 becomes 1000.
        cBasePrice = cBasePrice / 1000

        Return cBasePrice
    End Function

    ''' <summary>
    ''' Inserts run the same cache reload and onsite tax push as updates, so a newly added onsite
    ''' customer also updates its prices.
    ''' </summary>
    Protected Overrides Sub DBNewPost()
        GlobalSettings.LoadCustomerSites()

        UpdateOnsiteTaxRate()
    End Sub

    ''' <summary>
    ''' Returns the first price list found for PriceListID, or Nothing if none matches; each call
    ''' runs a new lookup and builds new objects.
    ''' </summary>
    Public Function GetPriceList() As PriceList
        Dim cPriceListList As New PriceListList
        cPriceListList.DBFind(PriceListList.DBFindEnum.ByID, PriceListID)
        If cPriceListList.Count > 0 Then
            Return cPriceListList(0)
        Else
            Return Nothing
        End If
    End Function

#End Region
End Class
