' Adds up sales and tax amounts for one customer from a list of item tax records, for the
' sales-tax-by-customer report. GetTotals zeroes nine ByRef totals, then adds each ItemTax field
' whose CustomerID matches EntityID.
Imports System.Data.SqlClient

Partial Public Class rptINVSalesTaxByCustomer
	Inherits GrapeCity.ActiveReports.SectionReport

	''' <summary>
	''' A customer's sales, held as a Long, with one flag for each of four taxes.
	''' </summary>
	Private Class TaxInfo
		Public CustomerID As Integer
		Public Sales As Long
		Public tax1, tax2, tax3, tax4 As Boolean
	End Class

	''' <summary>
	''' Integer taxable sales and separately collected tax for each of four taxes, tagged with price
	''' list and customer.
	''' </summary>
	Private Class ItemTax
		Public Tax1Sales As Integer
		Public Tax2Sales As Integer
		Public Tax3Sales As Integer
		Public Tax4Sales As Integer
		Public SalesTax1 As Integer
		Public SalesTax2 As Integer
		Public SalesTax3 As Integer
		Public SalesTax4 As Integer
		Public PriceListID As Integer
		Public CustomerID As Integer
		Public TaxableSales As Integer
	End Class

	Private Sub GetTotals(ByVal EntityID As Integer, ByRef TotalTaxableSales As Integer, _
	 ByRef TotalTax1Sales As Integer, _
	 ByRef TotalTax2Sales As Integer, _
	 ByRef TotalTax3Sales As Integer, _
	 ByRef TotalTax4Sales As Integer, _
	 ByRef TotalTaxCollectedSeparately As Integer, _
	 ByRef TotalTax2CollectedSeparately As Integer, _
	 ByRef TotalTax3CollectedSeparately As Integer, _
	 ByRef TotalTax4CollectedSeparately As Integer, _
	 ByRef ListOfItemTax As ArrayList)
		' Zeroing first keeps totals from carrying over between calls; a customer with no items
		' gets all zeros.
		TotalTaxableSales = 0
		TotalTax1Sales = 0
		TotalTax2Sales = 0
		TotalTax3Sales = 0
		TotalTax4Sales = 0
		TotalTaxCollectedSeparately = 0
		TotalTax2CollectedSeparately = 0
		TotalTax3CollectedSeparately = 0
		TotalTax4CollectedSeparately = 0
		' Each element must be an ItemTax, or the For Each cast throws. Example: customer 5 items
		' with TaxableSales 100 and 250 give 350.
		For Each It As ItemTax In ListOfItemTax
			If It.CustomerID = EntityID Then
				TotalTaxableSales = TotalTaxableSales + It.TaxableSales
				TotalTax1Sales = TotalTax1Sales + It.Tax1Sales
				TotalTax2Sales = TotalTax2Sales + It.Tax2Sales
				TotalTax3Sales = TotalTax3Sales + It.Tax3Sales
				TotalTax4Sales = TotalTax4Sales + It.Tax4Sales
				' SalesTax1 goes into the total whose name has no number.
				TotalTaxCollectedSeparately = TotalTaxCollectedSeparately + It.SalesTax1
				TotalTax2CollectedSeparately = TotalTax2CollectedSeparately + It.SalesTax2
				TotalTax3CollectedSeparately = TotalTax3CollectedSeparately + It.SalesTax3
				TotalTax4CollectedSeparately = TotalTax4CollectedSeparately + It.SalesTax4
			End If
		Next
	End Sub


End Class
