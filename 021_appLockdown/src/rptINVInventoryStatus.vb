' Prints a product list showing each product's code, description and active or inactive status,
' keeping only products that have a record in the assigned inventories. Setting Inventories fills
' the inventory-product list. At report start, every product is loaded and a locked enumerator is
' taken. FetchData then supplies one product per detail row, and Detail_Format hides the rows that
' have no matching record. If Inventories is never set, that list stays empty and every row is
' hidden. A page counter, reset at start and raised in each page footer, drives the page label and
' whether the header is shown.
Option Explicit On
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports libLockdown

Partial Public Class rptINVInventoryStatus
  Inherits GrapeCity.ActiveReports.SectionReport

  Private _Products As New ProductList
  Private _Product As Product
  Private _ProductEnumerator As ProductList.ProductsEnumerator
  Private _InventoryProducts As New InventoryProductList
  Private _InvProduct As InventoryProduct
  Private Shade As Boolean
  Private _iPageNumber As Long = 0

  Private _sTitle As String = ""
  Private _sSubTitle As String = ""

  Public WriteOnly Property Inventories As FinancialEntityList
    Set(oEntities As FinancialEntityList)
      ' Clearing first means a later assignment replaces the earlier inventories' records instead
      ' of keeping them.
      _InventoryProducts.Clear()

      For Each oEntity As FinancialEntity In oEntities
        _InventoryProducts.DBFind(False, InventoryProductList.DBFindEnum.ByInventoryID, oEntity.InventoryID)
      Next oEntity

    End Set
  End Property

  Public Property Title() As String
    Get
      Return _sTitle
    End Get
    Set(ByVal Value As String)
      _sTitle = Value
      ' The generated document takes the same name as the title.
      Me.Document.Name = Value
    End Set
  End Property

  Public Property SubTitle() As String
    Get
      Return _sSubTitle
    End Get
    Set(ByVal Value As String)
      _sSubTitle = Value
    End Set
  End Property


  Public Sub New()

    ' This call is required by the designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.

  End Sub

  Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
    ' The first footer shows page 1, while PageHeader_Format still treats a count of 0 as the
    ' first page.
    _iPageNumber += 1

    modPrinting.ReportFooterSettings(lblSiteName)
    lblPage.Text = "Page " & _iPageNumber & " of "
    lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString

  End Sub

  Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
    ' Resetting here makes a rerun of the report number its pages from 1 again.
    _iPageNumber = 0
    _Products.DBFind(True, ProductList.DBFindEnum.All, 0)
    FormatHeader(ReportHeader)
    FormatPageFooter(PageFooter)
    FormatPageHeader(PageHeader)
    ' The enumerator is taken after the load so that FetchData walks the full product list.
    _ProductEnumerator = _Products.GetLockedEnumerator
  End Sub


  Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
    lblTitlePerPage.Text = _sTitle
    ' The header always shows on the first page, and later pages follow the user option.
    If _iPageNumber = 0 Then
      PageHeader.Visible = True
    Else
      PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter
    End If

    ' Nothing here hides the per-page title again once the count has passed 0.
    If _iPageNumber > 0 Then lblTitlePerPage.Visible = True

  End Sub

  Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
    lblTitle.Text = _sTitle
    If _sSubTitle.Length > 0 Then
      lblSubTitle.Text = _sSubTitle
      lblSubTitle.Visible = True
    Else
      lblSubTitle.Visible = False
    End If
  End Sub

  Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
    If Shade Then
      Detail.BackColor = Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
    Else
      Detail.BackColor = Color.White
    End If

    Shade = Not Shade

    ' Shading toggles before these exits, also for a product that is not listed.
    If _Product Is Nothing Then Exit Sub

    ' Only products found in the inventories set through Inventories are listed, with their code,
    ' description and status.
    _InvProduct = _InventoryProducts.Find(InventoryProductList.FindEnum.ByProductID, _Product.ProductID)
    Detail.Visible = _InvProduct IsNot Nothing
    If _InvProduct Is Nothing Then Exit Sub

    lblCode.Text = _Product.OrderCode
    lblProduct.Text = _Product.ShortDescription
    If _Product.IsActive Then
      lblStatus.Text = "Active"
    Else
      lblStatus.Text = "Inactive"
    End If
  End Sub

  Private Sub rptTransactions_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
    ' Each successful MoveNext yields one detail row. When it fails, EOF ends the data and
    ' _Product is cleared so Detail_Format exits early.
    If _ProductEnumerator.MoveNext Then
      eArgs.EOF = False
      _Product = _ProductEnumerator.Current()
    Else
      eArgs.EOF = True
      _Product = Nothing
    End If
  End Sub

  Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
  End Sub

End Class
