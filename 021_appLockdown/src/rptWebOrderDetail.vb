' Renders a report of web order receipt items. Assigning BatchDetails creates an enumerator, and
' FetchData advances it one item per detail row. Detail_Format fills each row and adds its amounts
' to running totals, which ReportFooter_Format prints along with shipping and order total from the
' last item.
Option Strict Off
Option Explicit On

Imports libLockdown.LockdownTransactionsWeb
Imports GrapeCity.ActiveReports

Partial Public Class rptWebOrderDetail

    Private _BatchDetails() As wsOrderReceiptItem
    Private _BatchDetail As wsOrderReceiptItem
    Private _BatchDetailsEnum As IEnumerator

    ''' <summary>
    ''' Must be set before the report runs, because FetchData reads the enumerator this setter
    ''' creates; each assignment restarts from the first item.
    ''' </summary>
    Public Property BatchDetails() As wsOrderReceiptItem()
        Get
            Return _BatchDetails
        End Get
        Set(ByVal value As wsOrderReceiptItem())
            _BatchDetails = value
            _BatchDetailsEnum = _BatchDetails.GetEnumerator()
        End Set
    End Property

    Private Sub rptWebOrderDetail_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        eArgs.EOF = False

        ' Each call exposes the next item through _BatchDetail. Once MoveNext fails, EOF ends the
        ' data, and _BatchDetail keeps the last item for the footer.
        If _BatchDetailsEnum.MoveNext() Then
            _BatchDetail = _BatchDetailsEnum.Current
        Else
            eArgs.EOF = True
        End If

    End Sub

    ''' <summary>
    ''' Sums over every rendered row, shown in the footer.
    ''' </summary>
    Dim _ResidentSubTotal As Long = 0
    Dim _ResidentTotalTax As Long = 0
    Dim _ResidentGrandTotal As Long = 0

    Private _Shade As Boolean = False
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format

        If _BatchDetail Is Nothing Then Exit Sub


        ' Alternates row colours starting with white: rows 1 and 3 are white, row 2 is light gray.
        If _Shade Then
            Detail.BackColor = Color.FromArgb(220, 220, 220)
            _Shade = False
        Else
            Detail.BackColor = Color.White
            _Shade = True
        End If

        lblPrice.Text = MoneyFormat(_BatchDetail.ProductPrice)
        lblProductName.Text = _BatchDetail.ProductName
        lblQty.Text = _BatchDetail.Qty
        lblTax.Text = MoneyFormat(_BatchDetail.TotalTax)
        lblSubtotal.Text = MoneyFormat(_BatchDetail.ProductSubTotal)
        lblTotal.Text = MoneyFormat(_BatchDetail.Total)

        _ResidentGrandTotal += _BatchDetail.Total
        _ResidentSubTotal += _BatchDetail.ProductSubTotal
        _ResidentTotalTax += _BatchDetail.TotalTax

    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportFooter.Format

        lblTotalTax.Text = MoneyFormat(_ResidentTotalTax)
        lblGrandSubtotal.Text = MoneyFormat(_ResidentSubTotal)
        lblGrandTotal.Text = MoneyFormat(_ResidentGrandTotal)
        ' These order-level amounts are multiplied by 100 before formatting, unlike the per-line
        ' amounts.
        lblShipping.Text = MoneyFormat(_BatchDetail.ShippingOnOrder * 100)
        lblOrderTotal.Text = MoneyFormat(_BatchDetail.OrderTotal * 100)

    End Sub

End Class
