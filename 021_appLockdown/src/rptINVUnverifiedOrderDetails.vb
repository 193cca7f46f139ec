' An ActiveReports section report that lists, for each customer entity, the inventory lines still
' owed, meaning ordered minus shipped is above zero. The report is fed by hand through FetchData,
' which walks the CustomerEntities enumerator. For each entity it builds a filtered and sorted
' copy of InventoryDetails and returns one line per fetch. GroupHeader1 prints the entity's
' details and hides itself when nothing is owed, and Detail hides fully shipped lines.
' CustomerEntities must be assigned before the report runs, because its setter creates the
' enumerator FetchData depends on.
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

Imports libLockdown
Imports System.Data.SqlClient

Public Class rptINVUnverifiedOrderDetails

  Private _CustomerEntities As New CustomerEntityList
  Private _OrderEnumerator As CustomerEntityList.CustomerEntitiesEnumerator
  Private _Order As libLockdown.CustomerEntity

  Private _InventoryDetails As New InventoryDetailList
  Private _InventoryDetail As InventoryDetail
  Private _DetailsEnumerator As InventoryDetailList.InventoryDetailsEnumerator

  Private _InvoiceReference As String
  Private _iPageNumber As Long = 0
  Private _sTitle As String = ""
  Private _sSubTitle As String = ""

  Public Property CustomerEntities() As CustomerEntityList
    Get
      Return _CustomerEntities
    End Get
    Set(ByVal value As CustomerEntityList)
      _CustomerEntities = value

      ' Sorting by CustomerEntityID fixes the order in which entities are reported. The enumerator
      ' made here is the only one FetchData uses, so an unassigned property leaves it Nothing.
      _CustomerEntities.ActivateFilter("", "CustomerEntityID ASC", DataViewRowState.CurrentRows)
      _OrderEnumerator = _CustomerEntities.GetEnumerator
    End Set
  End Property

  Public Property InventoryDetails() As InventoryDetailList
    Get
      Return _InventoryDetails
    End Get
    Set(ByVal value As InventoryDetailList)
      _InventoryDetails = value
    End Set
  End Property

  Public Property InvoiceReference() As String
    Get
      Return _InvoiceReference
    End Get
    Set(ByVal value As String)
      _InvoiceReference = value
    End Set
  End Property

  Public Property Title() As String
    Get
      Return _sTitle
    End Get
    Set(ByVal value As String)
      _sTitle = value
      ' The title also becomes the document name.
      Me.Document.Name = value
    End Set
  End Property

  Public Property SubTitle() As String
    Get
      Return _sSubTitle
    End Get
    Set(ByVal value As String)
      _sSubTitle = value
    End Set
  End Property

  Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format

    ' Counts pages as footers format; ReportStart resets it to zero for each run.
    _iPageNumber += 1
    modPrinting.ReportFooterSettings(Me.lblSiteName)
    Me.lblPage.Text = "Page " & _iPageNumber & " of "
    Me.lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString

  End Sub

  Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
    _iPageNumber = 0
    FormatHeader(Me.ReportHeader)
    FormatPageFooter(Me.PageFooter)
    FormatPageHeader(Me.PageHeader)
  End Sub

  Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format

    Me.lblTitlePerPage.Text = _sTitle

    ' The header formats before the first footer, so the count is still 0 on page one and the
    ' header always shows there. Later pages follow the user option.
    If _iPageNumber = 0 Then

      Me.PageHeader.Visible = True

    Else

      Me.PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter(vbNullString)

    End If

    If _iPageNumber > 0 Then lblTitlePerPage.Visible = True

  End Sub

  Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format

    lblTitle.Text = _sTitle
    lblCustomerName.Text = _InvoiceReference

    If _sSubTitle.Length > 0 Then
      lblSubTitle.Text = _sSubTitle
      lblSubTitle.Visible = True
    Else
      lblSubTitle.Visible = False
    End If

  End Sub

  Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format

    ' Hidden by default so blank fetches, where no line exists, print nothing. Example: ordered 5
    ' and shipped 3 prints quantity 2; ordered 3 and shipped 3 stays hidden.
    Me.Detail.Visible = False

    If _InventoryDetail IsNot Nothing Then

      Dim qty As Integer = _InventoryDetail.QtyOrdered - _InventoryDetail.QtyShipped
      If qty > 0 Then
        Me.Detail.Visible = True
        lblProductID.Text = _InventoryDetail.ProductOrderCode
        lblQuantity.Text = qty
        lblProductName.Text = _InventoryDetail.PurchaseName
      Else
        Me.Detail.Visible = False
      End If

    End If

  End Sub

  Private Sub rptINVUnverifiedOrderDetails_FetchData(sender As Object, eArgs As FetchEventArgs) Handles MyBase.FetchData


    eArgs.EOF = False

    ' Nothing here means this is the first fetch or the previous entity's lines are used up, so
    ' the next entity is loaded.
    If _InventoryDetail Is Nothing Then
      'get the next order to show
      If _OrderEnumerator.MoveNext Then
        _Order = _OrderEnumerator.Current

        ' The field changes once per entity, so records of one entity share a value.
        Me.Fields("CustomerEntityID").Value = _Order.CustomerEntityID

        'create a details table filtered by the order number for the next order
        Dim invDetails As New InventoryDetailList
        ' Copies only this entity's current rows into a new list, ordered by product code then
        ' name.
        _InventoryDetails.CopyInto(invDetails.BaseDataset, "CustomerEntityID = " & _Order.CustomerEntityID, DataViewRowState.CurrentRows)
        invDetails.ActivateFilter("", "ProductOrderCode ASC, PurchaseName ASC", DataViewRowState.CurrentRows)

        _DetailsEnumerator = invDetails.GetEnumerator

      Else
        'there are no more orders to process so say the report is ended, set everything to nothing and force one more loop to end
        eArgs.EOF = True
        _InventoryDetail = Nothing
        _Order = Nothing
      End If
    End If

    ' The first line of a newly loaded entity is taken in the same call. An entity with no lines
    ' yields one record with no detail, and the next fetch moves on.
    If _Order IsNot Nothing AndAlso _DetailsEnumerator.MoveNext Then
      _InventoryDetail = _DetailsEnumerator.Current
    Else
      _InventoryDetail = Nothing
    End If

  End Sub

  Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format

    Me.GroupHeader1.Visible = False

    Dim invDetails As New InventoryDetailList
    Dim invDetail As InventoryDetail

    Dim shipAll As Boolean = True

    If _Order IsNot Nothing Then

      ' Rebuilds the same filtered copy so visibility is known before any detail of this entity
      ' prints.
      _InventoryDetails.CopyInto(invDetails.BaseDataset, "CustomerEntityID = " & _Order.CustomerEntityID, DataViewRowState.CurrentRows)
      invDetails.ActivateFilter("", "ProductOrderCode ASC, PurchaseName ASC", DataViewRowState.CurrentRows)

      For Each invDetail In invDetails
        If invDetail.QtyOrdered - invDetail.QtyShipped > 0 Then
          'there are items to print
          shipAll = False
        End If
      Next

      ' shipAll stays True when every line is fully shipped or none exist, and the header then
      ' stays hidden.
      If shipAll = False Then Me.GroupHeader1.Visible = True

      'set fields

      Me.lblOrderNumberHeader.Text = "RCPT#: " & _Order.CustomerEntityID
      Me.lblResidentID.Text = _Order.SSNString
      Me.lblResidentName.Text = _Order.Name

    End If

  End Sub

  Private Sub rptINVUnverifiedOrderDetails_DataInitialize(sender As Object, e As EventArgs) Handles MyBase.DataInitialize
    ' Registers the field that FetchData fills for each record.
    Me.Fields.Add("CustomerEntityID")
  End Sub

End Class
