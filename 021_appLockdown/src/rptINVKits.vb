Public Class rptINVKits

''' <summary>
''' The action that happens before the page footer is formatted.
''' </summary>
''' <param name="sender"></param>
''' <param name="e"></param>
''' <remarks></remarks>
Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
    _iPageNumber += 1

    ReportFooterSettings(lblSiteName)
    ' txtPageCount follows this text with the total page count.
    lblPage.Text = "Page " & _iPageNumber & " of "
    lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
End Sub

''' <summary>
''' Initialize the report
''' </summary>
''' <param name="sender"></param>
''' <param name="e"></param>
''' <remarks></remarks>
Private Sub rptTransactions_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ReportStart
    ' Resetting here restarts page numbering if the report is run again.
    _iPageNumber = 0

    'Format the standard report header, footer and page header
    FormatHeader(ReportHeader)
    FormatPageFooter(PageFooter)
    FormatPageHeader(PageHeader)

    _KitProducts.DBFind(libLockdown.KitProductsList.DBFindEnum.All, 0)
    _AllProducts.DBFind(True, libLockdown.ProductList.DBFindEnum.All, 0)
End Sub

Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
    lblTitlePerPage.Text = _sTitle

    'Always show page number 1. Otherwise, show based upon the
    'value of the ShowReportHeaderFooter setting
    If (_iPageNumber = 0) Then
        PageHeader.Visible = True
    Else
        PageHeader.Visible = libLockdown.Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
    End If

    ' The page footer increments the counter after the page header, so this reads 0 on page 1
    ' and the repeated title appears only from page 2.
    If (_iPageNumber > 0) Then
        lblTitlePerPage.Visible = True
    Else
        lblTitlePerPage.Visible = False
    End If
End Sub

''' <summary>
''' The format event for the report header
''' </summary>
''' <param name="sender"></param>
''' <param name="e"></param>
''' <remarks></remarks>
Private Sub ReportHeader_Format(ByVal sender As System.Object, ByVal e As EventArgs) Handles ReportHeader.Format
    lblTitle.Text = _sTitle

    If (_sSubTitle.Length > 0) Then
        lblSubTitle.Text = _sSubTitle
        lblSubTitle.Visible = True
    Else
        lblSubTitle.Visible = False
    End If
End Sub

''' <summary>
''' The format event for the report detail
''' </summary>
''' <param name="sender"></param>
''' <param name="e"></param>
''' <remarks></remarks>
Private Sub Detail_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail.Format
    ' The same controls are reused for every row, so all of them are cleared first.
    lblPartCode.Text = ""
    lblPartProduct.Text = ""

    lblCode.Text = ""
    lblProduct.Text = ""
    lblQty.Text = ""

    If (_KitProduct IsNot Nothing) Then
        Detail.BackColor = System.Drawing.Color.White
        Detail.Visible = True

        ' The filter narrows _AllProducts to the part's own product record, and it is removed
        ' afterwards so the next row searches the full list.
        _AllProducts.ActivateFilter("ProductID = " & _KitProduct.PartProductID, "", System.Data.DataViewRowState.CurrentRows)
        Dim Product As libLockdown.Product = _AllProducts(0)

        If (Product IsNot Nothing) Then
            lblPartCode.Text = Product.OrderCode
            lblPartProduct.Text = Product.ShortDescription
            lblQty.Text = _KitProduct.Qty
        Else
            Me.Detail.Visible = False
        End If

        _AllProducts.DeactivateFilter()
    ElseIf (_Product IsNot Nothing) Then
        Detail.BackColor = System.Drawing.Color.FromArgb(&HF0, &HF0, &HF0)
        Detail.Visible = True

        'Put the product information into the Master Product'
        lblCode.Text = _Product.OrderCode
        lblProduct.Text = _Product.ShortDescription
    Else
        Detail.Visible = False
    End If
End Sub

''' <summary>
''' Fetch the next record
''' </summary>
''' <param name="eArgs"></param>
''' <remarks></remarks>
Private Sub rptTransactions_FetchData(ByVal sender As System.Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
    ' Products are fetched as a small state machine. While _Product is Nothing, the next
    ' product is taken and its kit parts are loaded. After that, each fetch yields one part.
    ' When the parts run out, both fields are cleared and EOF stays False, so the next fetch
    ' moves to the following product.
    If (_Product Is Nothing) Then
        ' Products must be set before the report runs, because its setter creates this
        ' enumerator.
        If (_ProductEnumerator.MoveNext) Then
            _Product = _ProductEnumerator.Current

            _KitProducts.DBFind(libLockdown.KitProductsList.DBFindEnum.ByKitID, _Product.ProductID)
            _KitProductsEnumerator = _KitProducts.GetEnumerator

            eArgs.EOF = False
        Else
            eArgs.EOF = True
        End If
    Else
        If (_KitProductsEnumerator.MoveNext) Then
            _KitProduct = _KitProductsEnumerator.Current
            eArgs.EOF = False
        Else
            _Product = Nothing
            _KitProduct = Nothing
            ' This extra row has no product and no part, so Detail_Format hides it.
            eArgs.EOF = False
        End If
    End If
End Sub

''' <summary>
''' Format the footer section
''' </summary>
''' <param name="sender"></param>
''' <param name="e"></param>
''' <remarks></remarks>
Private Sub ReportFooter_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
End Sub
End Class
