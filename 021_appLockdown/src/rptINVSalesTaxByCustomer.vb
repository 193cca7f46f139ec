' Holds the fields of a GrapeCity section report: a price list, a customer entity with an
' enumerator over a customer list, and labels declared WithEvents so that their events can be
' handled.
Imports System.Collections.Generic
Imports libLockdown
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Export.Pdf
Imports libLockdown.Reports


Partial Public Class rptINVSalesTaxByCustomer
    Inherits GrapeCity.ActiveReports.SectionReport

    Private _PriceList As PriceList

    Private _Customer As FinancialEntity
    ''' <summary>
    ''' This enumerator type is nested in FinancialEntityList, so it steps through the entries of
    ''' such a list.
    ''' </summary>
    Private _CustomerEnumerator As FinancialEntityList.EntityEnumerator

    ''' <summary>
    ''' WithEvents lets Handles clauses in this partial class bind to these labels.
    ''' </summary>
    Private WithEvents lblWebTax1Sales As Label
    Private WithEvents lblWebTax2Sales As Label
    Private WithEvents lblWebTax3Sales As Label
    Private WithEvents lblWebTax4Sales As Label
    Private WithEvents lblTTLWebTax1 As Label
    Private WithEvents lblTTLWebTax2 As Label
    Private WithEvents lblTTLWebTax3 As Label
    Private WithEvents lblTTLWebTax4 As Label
    Private WithEvents lblWebSalesRoundingAdj1 As Label
    Private WithEvents lblWebSalesRoundingAdj2 As Label
    Private WithEvents lblWebSalesRoundingAdj3 As Label
    Private WithEvents lblWebSalesRoundingAdj4 As Label
    Private WithEvents lblTotalWebTaxableAdj1 As Label
    Private WithEvents lblTotalWebTaxableAdj2 As Label
    Private WithEvents lblTotalWebTaxableAdj3 As Label

End Class
