''' <summary>
''' Carries the inputs for creating a bill as public fields with defaults: integer taxable and
''' non-taxable amounts, a SalesFees bill type, both dates set when the object is constructed,
''' collection attempted, and a TaxPercent of -1.
''' </summary>
Public Class BillInternalParameters
    Public PayToEntity As FinancialEntity
    Public NonTaxableAmount As Integer = 0
    Public TaxableAmount As Integer = 0
    Public Comment As String = ""
    Public Type As Transaction.BillTypeEnum = Transaction.BillTypeEnum.SalesFees
    Public BankAccountID As Integer = 0
    Public InvoiceID As Integer = 0
    Public DateWritten As DateTime = Now
    Public DatePosted As DateTime = Now
    Public GUIDReference As String = ""
    Public ReissueNumber As Integer = 0
    Public OrigTransactionID As Integer = 0
    Public CreditOrigTransID As Integer = 0
    Public AttemptCollection As Boolean = True
    Public AutoTransactionID As Integer = 0
    Public FullPayment As Boolean = False
    Public IgnoreNSF As Boolean = False
    Public SalesTaxInPrice As Boolean = False
    Public TaxPercent As Double = -1
    Public IsMergeBill As Boolean = False
    Public IgnoreMinCommBal As Boolean = False
    Public RestrictionCheck As RestrictionCheck
End Class
