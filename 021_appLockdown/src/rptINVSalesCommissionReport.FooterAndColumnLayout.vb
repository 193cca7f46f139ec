' Builds the totals footer of the sales commission report and decides which of its four tax
' columns to show. StoreTotals adds each row into running Long and Double totals, and the report
' footer turns the unrounded Double sums into the tax, gross, commissionable and commission
' figures it displays. CheckForNeededColumns sets one flag per tax column from summed tax amounts
' in the database and from the loaded customer detail rates. MoveColumnsAsNeeded then hides each
' column whose flag is False, slides the columns to its left over and gives the freed width to the
' name column. The page header and footer handlers share a page counter that drives the page label
' and header visibility.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports System.ComponentModel

Imports libLockdown
Imports libDebitCards
Imports clDatabase

Partial Public Class rptINVSalesCommissionReport
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Holds one report row, keeping each tax, taxable and commission amount both as a rounded Long
    ''' and as an unrounded Double, so totals can be built either way.
    ''' </summary>
    Private Class DetailData
        Public ProductCode As String
        Public ProductName As String
        Public ProductQty As Long
        Public CustomerName As String

        Public TotalSales As Long
        Public TaxableSales As Long

        Public Tax1CollectedUnrounded As Double
        Public Tax2CollectedUnrounded As Double
        Public Tax3CollectedUnrounded As Double
        Public Tax4CollectedUnrounded As Double

        Public Tax1Collected As Long
        Public Tax2Collected As Long
        Public Tax3Collected As Long
        Public Tax4Collected As Long

        Public WebTax1CollectedUnrounded As Double
        Public WebTax2CollectedUnrounded As Double
        Public WebTax3CollectedUnrounded As Double
        Public WebTax4CollectedUnrounded As Double

        Public WebTax1Collected As Long
        Public WebTax2Collected As Long
        Public WebTax3Collected As Long
        Public WebTax4Collected As Long

        Public TaxExempt As Long
        Public CommissionExempt As Long
        Public CommissionCollected As Long
        Public Commissionable As Long

        Public TaxableSalesUnrounded As Double
        Public CommissionableUnrounded As Double
        Public CommissionCollectedUnrounded As Double

    End Class

    ''' <summary>
    ''' Adds one row into the running report totals. Long row values go into Long totals.
    ''' </summary>
    Private Sub StoreTotals(data As DetailData)
        Try
            ' Each row value goes into the matching running total. If an exception is thrown part
            ' way through, it is swallowed: fields already added for that row stay added and the
            ' later ones are skipped.
            Me._TotalSales += data.TotalSales
            Me._TotalTaxableSales += data.TaxableSales

            Me._TotalTax1 += data.Tax1Collected
            Me._TotalTax2 += data.Tax2Collected
            Me._TotalTax3 += data.Tax3Collected
            Me._TotalTax4 += data.Tax4Collected

            ' The Double fields are summed unrounded beside their rounded Long totals, because the
            ' report footer builds its displayed figures from these sums.
            Me._TotalTax1Unrounded += data.Tax1CollectedUnrounded
            Me._TotalTax2Unrounded += data.Tax2CollectedUnrounded
            Me._TotalTax3Unrounded += data.Tax3CollectedUnrounded
            Me._TotalTax4Unrounded += data.Tax4CollectedUnrounded

            Me._TotalWebTax1 += data.WebTax1Collected
            Me._TotalWebTax2 += data.WebTax2Collected
            Me._TotalWebTax3 += data.WebTax3Collected
            Me._TotalWebTax4 += data.WebTax4Collected

            Me._TotalWebTax1Unrounded += data.WebTax1CollectedUnrounded
            Me._TotalWebTax2Unrounded += data.WebTax2CollectedUnrounded
            Me._TotalWebTax3Unrounded += data.WebTax3CollectedUnrounded
            Me._TotalWebTax4Unrounded += data.WebTax4CollectedUnrounded

            Me._TotalTaxExempt += data.TaxExempt
            Me._TotalCommissionExempt += data.CommissionExempt

            Me._TotalCommissionable += data.Commissionable
            Me._TotalCommissionCollected += data.CommissionCollected
            Me._TotalTaxableSalesUnrounded += data.TaxableSalesUnrounded
            Me._TotalCommissionableUnrounded += data.CommissionableUnrounded
            Me._TotalCommissionCollectedUnrounded += data.CommissionCollectedUnrounded

        Catch ex As Exception
            ' do nothing.
        End Try
    End Sub

    Private _Shade As Boolean = False

    ''' <summary>
    ''' Iterated by CheckForNeededColumns, where any customer detail with a positive tax or web tax
    ''' rate keeps that tax column visible.
    ''' </summary>
    Private _CustomerDetails As New libLockdown.CustomerDetailList
    Private _CustomerInventoryDetailsNoCollect As New libLockdown.InventoryDetailList
    Private _CustomerInventoryDetailsCollect As New libLockdown.InventoryDetailList

    ''' <summary>
    ''' All four flags start True, so a column is hidden only when CheckForNeededColumns shows it is
    ''' not needed. MoveColumnsAsNeeded reads them, so the check must run first or every column
    ''' stays.
    ''' </summary>
    Private _Tax1Needed As Boolean = True
    Private _Tax2Needed As Boolean = True
    Private _Tax3Needed As Boolean = True
    Private _Tax4Needed As Boolean = True

    Private Sub ReportFooter1_Format(sender As Object, e As EventArgs) Handles ReportFooter1.Format

        Dim TotalTax1 As Long
        Dim TotalTax2 As Long
        Dim TotalTax3 As Long
        Dim TotalTax4 As Long
        Dim TotalTaxableSales As Long

        Dim TotalCommissionable As Long

        ' Products reports work out commission once, on the unrounded commissionable total, and
        ' round it with MoneyRounding. For example, a total of 1000 at a rate of 0.25 gives 250.
        If Me.IsProductsReport Then
            Me._TotalCommissionCollected = MoneyRounding(Me._TotalCommissionableUnrounded * Me._CustomerDetail.CommissionRatePercent)
        Else
            ' Other reports use the summed per-row commissions, rounded here by the Double to
            ' Long conversion.
            Me._TotalCommissionCollected = Me._TotalCommissionCollectedUnrounded
        End If

        ' Footer figures come from the unrounded Double sums, converted to Long once here (half
        ' to even, so 2.5 gives 2 and 3.5 gives 4), not from the rounded per-row totals. Three
        ' rows of 0.4 each round to 0 each, but their unrounded total 1.2 gives 1.
        TotalTax1 = Me._TotalTax1Unrounded
        TotalTax2 = Me._TotalTax2Unrounded
        TotalTax3 = Me._TotalTax3Unrounded
        TotalTax4 = Me._TotalTax4Unrounded

        TotalTaxableSales = Me._TotalTaxableSalesUnrounded
        TotalCommissionable = Me._TotalCommissionableUnrounded

        Me.sumTotalSales.Text = MoneyFormatShort(Me._TotalSales)
        Me.sumTaxableSales.Text = MoneyFormatShort(TotalTaxableSales)

        Me.sumTax1.Text = MoneyFormatShort(TotalTax1)
        Me.sumTax2.Text = MoneyFormatShort(TotalTax2)
        Me.sumTax3.Text = MoneyFormatShort(TotalTax3)
        Me.sumTax4.Text = MoneyFormatShort(TotalTax4)

        Me.sumWebTax1.Text = MoneyFormatShort(Me._TotalWebTax1Unrounded)
        Me.sumWebTax2.Text = MoneyFormatShort(Me._TotalWebTax2Unrounded)
        Me.sumWebTax3.Text = MoneyFormatShort(Me._TotalWebTax3Unrounded)
        Me.sumWebTax4.Text = MoneyFormatShort(Me._TotalWebTax4Unrounded)

        Me.sumTaxExempt.Text = MoneyFormatShort(Me._TotalTaxExempt)
        Me.sumCommissionExempt.Text = MoneyFormatShort(Me._TotalCommissionExempt)

        Dim TaxCollectedBeforeWebTaxes As Long

        ' Adds all eight unrounded tax sums, facility and web, before converting to Long once.
        ' Gross sales are total sales minus this, so 10000 in sales with 700 in tax gives a gross
        ' of 9300.
        TaxCollectedBeforeWebTaxes = Me._TotalTax1Unrounded + Me._TotalTax2Unrounded + Me._TotalTax3Unrounded + Me._TotalTax4Unrounded + Me._TotalWebTax1Unrounded + Me._TotalWebTax2Unrounded + Me._TotalWebTax3Unrounded + Me._TotalWebTax4Unrounded

        Me._TotalGrossSales = Me._TotalSales - (TaxCollectedBeforeWebTaxes)

        Me.sumLeftTotalSales.Text = MoneyFormat(Me._TotalSales)
        Me.sumLeftTaxCollected.Text = MoneyFormat(TaxCollectedBeforeWebTaxes)
        Me.sumLeftGross.Text = MoneyFormat(Me._TotalGrossSales)

        Dim TotalWebTax As Long
        ' Web and facility tax are each summed and rounded separately, so the two shown figures
        ' need not add up exactly to the combined tax collected above.
        TotalWebTax = Me._TotalWebTax1Unrounded + Me._TotalWebTax2Unrounded + Me._TotalWebTax3Unrounded + Me._TotalWebTax4Unrounded

        Me.sumWebTaxCollected.Text = MoneyFormat(TotalWebTax)

        Dim TotalFacilityTax As Long
        TotalFacilityTax = Me._TotalTax1Unrounded + Me._TotalTax2Unrounded + Me._TotalTax3Unrounded + Me._TotalTax4Unrounded

        Me.sumFacilityTaxCollected.Text = MoneyFormat(TotalFacilityTax)

        Me.sumRightGross.Text = MoneyFormat(Me._TotalGrossSales)
        Me.sumRightCommissionExempt.Text = MoneyFormat(-1 * Me._TotalCommissionExempt)
        ' Commissionable is gross minus commission exempt. A gross of 9300 with 300 exempt shows
        ' 9000, and the exempt line shows the 300 as negative.
        Me.sumRightCommissionable.Text = MoneyFormat(Me._TotalGrossSales - Me._TotalCommissionExempt)
        Me.sumRightCommission.Text = MoneyFormat(Me._TotalCommissionCollected)

        ' The rate is multiplied by 100 for display, so a rate of 0.25 gives the label "25 %
        ' Commission:".
        If Me.IsProductsReport Then Me.lblSumRightCommission.Text = Me._CustomerDetail.CommissionRatePercent * 100.0# & " %  Commission:"

    End Sub

    Public Sub CheckForNeededColumns()
        Dim oRS As SqlClient.SqlDataReader

        Dim SQL As String

        Try
            ' We're simply going to add up the columns we need to show and see if they add up to more than 0.

            SQL = "SELECT Sum(TaxAmount) as Tax1, Sum(TaxAmount2) as Tax2, Sum(TaxAmount3) as Tax3, Sum(TaxAmount4) as Tax4 FROM InventoryDetails" _
                & " WHERE Type in (5, 4) and TransactionID in (SELECT TransactionID FROM Transactions WHERE TransactionType = 25000" _
                & " and PrimaryEntityID in " & Me._Customers.BuildEntityIDListString _
                & " and IsPosted = 1 and IsVoided = 0)"

            ' The query sums the four tax amounts over the given item types on posted, unvoided
            ' transactions of the report's entities. It returns at most one row.
            oRS = GlobalSettings.Database.GetReader(SQL)

            If IsNothing(oRS) OrElse oRS Is DBNull.Value Then
            Else
                If oRS.HasRows Then
                    While oRS.Read
                        ' A NULL sum, as when no rows match, leaves that flag as it was (True).
                        ' Only a non-null sum of zero or less turns a column off.
                        If Not IsDBNull(oRS.GetValue(0)) Then
                            Me._Tax1Needed = (oRS.GetInt32(0) > 0)
                        End If
                        If Not IsDBNull(oRS.GetValue(1)) Then
                            Me._Tax2Needed = (oRS.GetInt32(1) > 0)
                        End If
                        If Not IsDBNull(oRS.GetValue(2)) Then
                            Me._Tax3Needed = (oRS.GetInt32(2) > 0)
                        End If
                        If Not IsDBNull(oRS.GetValue(3)) Then
                            Me._Tax4Needed = (oRS.GetInt32(3) > 0)
                        End If
                    End While
                End If
            End If
        Catch ex As Exception
            ' Go ahead and show all of the columns
        Finally
            If oRS IsNot Nothing Then oRS.Close()
            oRS = Nothing
        End Try

        ' Customer detail rates can only turn flags back on, so the loop is skipped when every
        ' column is already needed.
        If Me._Tax1Needed AndAlso Me._Tax2Needed AndAlso Me._Tax3Needed AndAlso Me._Tax4Needed Then Exit Sub
        For Each CustomerDetail As CustomerDetail In Me._CustomerDetails
            ' A column is kept if its summed tax was positive or if any customer detail has a
            ' positive facility or web rate for that tax number.
            Me._Tax1Needed = Me._Tax1Needed OrElse CustomerDetail.TaxRate > 0 OrElse CustomerDetail.WebTaxRate > 0
            Me._Tax2Needed = Me._Tax2Needed OrElse CustomerDetail.TaxRate2 > 0 OrElse CustomerDetail.WebTaxRate2 > 0
            Me._Tax3Needed = Me._Tax3Needed OrElse CustomerDetail.TaxRate3 > 0 OrElse CustomerDetail.WebTaxRate3 > 0
            Me._Tax4Needed = Me._Tax4Needed OrElse CustomerDetail.TaxRate4 > 0 OrElse CustomerDetail.WebTaxRate4 > 0
        Next
    End Sub

    ''' <summary>
    ''' Takes the header labels in left-to-right order, and the label to hide must be the last
    ''' visible one in the list. Each visible label before it then moves into the slot of its
    ''' right-hand neighbour, so all columns shift one place right.
    ''' </summary>
    Private Sub MoveToTheRight(ByRef CurrentLabels As List(Of GrapeCity.ActiveReports.SectionReportModel.Label), LabelToRemove As GrapeCity.ActiveReports.SectionReportModel.Label)
        ' Hides a column and moves the columns before it to the right

        Dim RecordedLocations As New List(Of System.Drawing.PointF)

        For Each TempLabel As GrapeCity.ActiveReports.SectionReportModel.Label In CurrentLabels
            ' Labels already hidden were parked at (0,0) and fail this test, so they are left out.
            ' The recorded slots then line up with the visible labels by index.
            If TempLabel.Location.X > 0 AndAlso TempLabel.Location.Y > 0 Then RecordedLocations.Add(TempLabel.Location)
        Next

        Dim i As Integer = 0

        ' We start from the end to do moving...
        For i = CurrentLabels.Count - 1 To 0 Step -1
            ' Hidden labels from earlier calls stay at the end of the list and are skipped, so
            ' index i still matches RecordedLocations.
            If Not CurrentLabels(i).Visible Then Continue For

            If CurrentLabels(i).Name = LabelToRemove.Name Then
                ' Move the removed label off screen.

                CurrentLabels(i).Location = New System.Drawing.PointF(0, 0)
                CurrentLabels(i).Visible = False

                If Me.IsProductsReport Then
                    ' The hidden column's width goes to the product or customer name header, so
                    ' the row keeps its overall width.
                    Me.lblProduct.Width = Me.lblProduct.Width + CurrentLabels(i).Width
                Else
                    Me.lblCustomerName.Width = Me.lblCustomerName.Width + CurrentLabels(i).Width
                End If

            Else
                ' With seven labels and lblTax4 hidden, label 5 (lblTax3) takes slot 6, the old
                ' lblTax4 position, and so on down to lblQty taking lblTotalSales' slot.
                CurrentLabels(i).Location = RecordedLocations(i + 1)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Tax columns are handled from Tax4 down to Tax1. A needed column is removed from the list, so
    ''' the label passed to MoveToTheRight is always the last visible entry, as that method needs.
    ''' </summary>
    Private Sub MoveColumnsAsNeeded()

        ' Assign our column labels to a collection
        Dim lblColumnHeaders As New List(Of GrapeCity.ActiveReports.SectionReportModel.Label) From {
                Me.lblQty,
                Me.lblTotalSales,
                Me.lblTaxableSales,
                Me.lblTax1,
                Me.lblTax2,
                Me.lblTax3,
                Me.lblTax4}

        ' Show columns for taxable items only if needed (this applies to both no collect and collect reports)

        If Not Me._Tax4Needed Then
            ' tax 4 is not needed as we have no configured site nor facility that has a tax4 and no products/services with a tax4 rate
            ' must move the column headers and data to the right manually

            MoveToTheRight(lblColumnHeaders, Me.lblTax4)
            ' The detail and footer boxes of the hidden column are hidden too. The later steps
            ' line up the remaining boxes with their moved headers.
            Me.txtTax4.Visible = False
            Me.txtWebTax4.Visible = False
            Me.sumTax4.Visible = False
            Me.sumWebTax4.Visible = False
        Else
            lblColumnHeaders.Remove(lblTax4)
        End If

        If Not Me._Tax3Needed Then
            MoveToTheRight(lblColumnHeaders, Me.lblTax3)
            Me.txtTax3.Visible = False
            Me.txtWebTax3.Visible = False
            Me.sumTax3.Visible = False
            Me.sumWebTax3.Visible = False
        Else
            lblColumnHeaders.Remove(lblTax3)
        End If

        If Not Me._Tax2Needed Then
            ' tax 2 is not needed as we have no configured site nor facility that has a tax2 and no products/services with a tax2 rate
            ' must move the column headers and data to the right manually

            MoveToTheRight(lblColumnHeaders, Me.lblTax2)
            Me.txtTax2.Visible = False
            Me.txtWebTax2.Visible = False
            Me.sumTax2.Visible = False
            Me.sumWebTax2.Visible = False
        Else
            lblColumnHeaders.Remove(lblTax2)

        End If

        If Not Me._Tax1Needed Then
            ' tax 1 is not needed as we have no configured site nor facility that has a tax1 and no products/services with a tax1 rate
            ' must move the column headers and data to the right manually

            MoveToTheRight(lblColumnHeaders, Me.lblTax1)
            Me.txtTax1.Visible = False
            Me.txtWebTax1.Visible = False
            Me.sumTax1.Visible = False
            Me.sumWebTax1.Visible = False
        Else
            lblColumnHeaders.Remove(lblTax1)

        End If

        ' In products reports, the quantity header is placed directly left of the possibly moved
        ' Total Sales header.
        If Me.IsProductsReport Then Me.lblQty.Location = New PointF(Me.lblTotalSales.Location.X - Me.lblQty.Width, Me.lblQty.Location.Y)
        If Me.IsProductsReport Then
            ' The name text box takes the width its header gained from any hidden columns.
            Me.txtProduct.Width = Me.lblProduct.Width
        Else
            Me.txtCustomerName.Width = Me.lblCustomerName.Width
        End If

        ' Each detail box follows its header's new X position and keeps its own Y.
        Me.txtQty.Location = New PointF(Me.lblQty.Location.X, Me.txtQty.Location.Y)
        Me.txtTotal.Location = New PointF(Me.lblTotalSales.Location.X, Me.txtTotal.Location.Y)
        Me.txtTaxable.Location = New PointF(Me.lblTaxableSales.Location.X, Me.txtTaxable.Location.Y)
        Me.txtTax1.Location = New PointF(Me.lblTax1.Location.X, Me.txtTax1.Location.Y)
        Me.txtTax2.Location = New PointF(Me.lblTax2.Location.X, Me.txtTax2.Location.Y)
        Me.txtTax3.Location = New PointF(Me.lblTax3.Location.X, Me.txtTax3.Location.Y)
        Me.txtTax4.Location = New PointF(Me.lblTax4.Location.X, Me.txtTax4.Location.Y)

        ' Web tax boxes sit 0.062 to the right of their tax header, in the same column as the
        ' facility tax box.
        Me.txtWebTax1.Location = New PointF(Me.lblTax1.Location.X + 0.062, Me.txtWebTax1.Location.Y)
        Me.txtWebTax2.Location = New PointF(Me.lblTax2.Location.X + 0.062, Me.txtWebTax2.Location.Y)
        Me.txtWebTax3.Location = New PointF(Me.lblTax3.Location.X + 0.062, Me.txtWebTax3.Location.Y)
        Me.txtWebTax4.Location = New PointF(Me.lblTax4.Location.X + 0.062, Me.txtWebTax4.Location.Y)

        ' Footer sums are aligned to the header X positions the same way as the detail boxes.
        Me.sumTotalSales.Location = New PointF(Me.lblTotalSales.Location.X, Me.sumTotalSales.Location.Y)
        Me.sumTaxableSales.Location = New PointF(Me.lblTaxableSales.Location.X, Me.sumTaxableSales.Location.Y)

        Me.sumTax1.Location = New PointF(Me.lblTax1.Location.X, Me.sumTax1.Location.Y)
        Me.sumTax2.Location = New PointF(Me.lblTax2.Location.X, Me.sumTax2.Location.Y)
        Me.sumTax3.Location = New PointF(Me.lblTax3.Location.X, Me.sumTax3.Location.Y)
        Me.sumTax4.Location = New PointF(Me.lblTax4.Location.X, Me.sumTax4.Location.Y)

        Me.sumWebTax1.Location = New PointF(Me.lblTax1.Location.X + 0.062, Me.sumWebTax1.Location.Y)
        Me.sumWebTax2.Location = New PointF(Me.lblTax2.Location.X + 0.062, Me.sumWebTax2.Location.Y)
        Me.sumWebTax3.Location = New PointF(Me.lblTax3.Location.X + 0.062, Me.sumWebTax3.Location.Y)
        Me.sumWebTax4.Location = New PointF(Me.lblTax4.Location.X + 0.062, Me.sumWebTax4.Location.Y)

    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private _iPageNumber As Int64 = 0

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        ' Counts pages as each footer is formatted, so the label shows the number of the page
        ' being finished.
        Me._iPageNumber += 1

        ReportFooterSettings(Me.lblSiteName)

        lblPage.Text = "Page " & Me._iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString()

    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        Me.lblTitlePerPage.Text = Me.Title

        ' The counter is still 0 until the first page footer has been formatted, so the first page
        ' always shows its header. Later pages follow the user's header and footer option.
        If Me._iPageNumber = 0 Then
            Me.PageHeader.Visible = True
        Else
            Me.PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If

        ' The per-page title is switched on from the second page onward. On the first page it
        ' keeps whatever visibility it was designed with.
        If Me._iPageNumber > 0 Then
            Me.lblTitlePerPage.Visible = True
        End If

    End Sub

End Class
