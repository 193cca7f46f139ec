Imports libLockdown

''' <summary>
''' The resident receipts of one picklist of a customer invoice, laid out as rptINVResidentReceipt.
''' Invoice takes the invoice transaction; once it and PickList are set, the invoice, its lines of
''' that picklist in the customer's price list, and the residents who ordered them (only the one
''' whose SSN is ResidentSSN, when given) are loaded for the base report.
''' </summary>
Public Class rptINVCustResReceipt
    Inherits rptINVResidentReceipt

    Private _InvoiceTransaction As Transaction
    Private _PickList As Integer = -1

    Public Property ResidentSSN As String = ""
    Public Property EasyPickLayout As Boolean
    Public Property StandardPickStockLocations As Boolean
    Public Property Inventory As FinancialEntity
    Public Property UseForeignReceiptData As Boolean

    Public Shadows Property Invoice As Transaction
        Get
            Return _InvoiceTransaction
        End Get
        Set(value As Transaction)
            _InvoiceTransaction = value
            LoadReceipts()
        End Set
    End Property

    ''' <summary>A negative value takes the lines of every picklist.</summary>
    Public Property PickList As Integer
        Get
            Return _PickList
        End Get
        Set(value As Integer)
            _PickList = value
            LoadReceipts()
        End Set
    End Property

    Private Sub LoadReceipts()
        If _InvoiceTransaction Is Nothing Then Exit Sub
        Dim Invoices As New InvoiceList
        Invoices.DBFind(InvoiceList.DBFindEnum.ByInvoiceID, _InvoiceTransaction.InvoiceID)
        If Invoices.Count > 0 Then MyBase.Invoice = Invoices(0) Else MyBase.Invoice = New Invoice

        Dim AllDetails As New InvoiceDetailList
        AllDetails.DBFind(True, InvoiceDetailList.DBFindEnum.ByInvoiceID, _InvoiceTransaction.InvoiceID)
        Dim Filter As String = ""
        If _PickList >= 0 Then
            Dim Customers As New FinancialEntityList
            Customers.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _InvoiceTransaction.PrimaryEntityID)
            Dim ProductIDs As New List(Of String) From {"0"}
            If Customers.Count > 0 Then
                Dim Prices As New ProductPriceList
                Prices.DBFind(True, ProductPriceList.DBFindEnum.ByPriceListID, Customers(0).GetCustomerDetail.PriceListID)
                For Each Price As ProductPrice In Prices
                    If Price.PickList = _PickList Then ProductIDs.Add(Price.ProductID.ToString)
                Next
            End If
            Filter = "ProductID IN (" & String.Join(",", ProductIDs) & ")"
        End If
        Dim Details As New InvoiceDetailList
        AllDetails.CopyInto(Details.BaseDataset, Filter, DataViewRowState.CurrentRows)
        InvoiceDetails = Details

        Dim AllResidents As New FinancialEntityList
        AllResidents.DBFind(True, FinancialEntityList.DBFindEnum.WithOrdersOnInvoice, _InvoiceTransaction.InvoiceID)
        ' Only residents with lines on this picklist get a receipt.
        Dim ResidentFilter As String = "EntityID IN " & Details.BuildInvoiceOrderEntityIDList
        If ResidentSSN IsNot Nothing AndAlso ResidentSSN.Trim.Length > 0 Then ResidentFilter &= " AND SSNString = '" & ResidentSSN.Trim.Replace("'", "''") & "'"
        Dim Ordered As New FinancialEntityList
        AllResidents.CopyInto(Ordered.BaseDataset, ResidentFilter, DataViewRowState.CurrentRows)
        Residents = Ordered
    End Sub

End Class
