' Prints a pick-list report of residents: for each pick list, one line for each resident who has
' invoice items on that list's products, grouped under a pick-list header. Callers set
' PriceListID, then PickLists, which turns each pick list into a product filter clause keyed by
' its PickList value. They also set Invoices, which loads the linked customer entities and invoice
' details and keeps one resident per SSN, sorted by housing and name. The report runs unbound:
' FetchData pairs the current pick list with each resident in turn and moves to the next pick list
' when the residents run out. Detail_Format then combines that resident's entity IDs with the pick
' list's clause to filter and total the details, and hides residents with no matching items.
' ReportStart rewinds both enumerators so the same instance can run again.
Option Explicit On
Imports Microsoft.VisualBasic
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel

Imports libLockdown
Public Class rptINVCustomerResPickLists
    Inherits GrapeCity.ActiveReports.SectionReport

#Region " Local Properties "
    ''' <summary>
    ''' Holds one entity row per SSN, sorted by housing and name in the Invoices setter; FetchData
    ''' walks it once for every pick list.
    ''' </summary>
    Private _Residents As New CustomerEntityList
    ''' <summary>
    ''' The resident FetchData last moved to; Detail_Format reads it, and it is Nothing once the
    ''' data has ended.
    ''' </summary>
    Private _Resident As CustomerEntity
    Private _ResidentEnumerator As CustomerEntityList.CustomerEntitiesEnumerator
    ''' <summary>
    ''' Every detail row found for all invoices, accumulated in the Invoices setter and narrowed per
    ''' resident and pick list in Detail_Format.
    ''' </summary>
    Private _InvoiceDetails As New InventoryDetailList
    ''' <summary>
    ''' Table 0 must have a PickList column; each of its rows becomes one group.
    ''' </summary>
    Private _PickLists As DataSet
    Private _PickListEnumerator As System.Collections.IEnumerator
    ''' <summary>
    ''' Maps each PickList value to a StringBuilder holding its product clause; the PickLists setter
    ''' builds it and Detail_Format reads it.
    ''' </summary>
    Private _FilterHash As New Collections.Hashtable
    Private _Invoices As TransactionList
    ''' <summary>
    ''' Sum of mdTotal over every printed line.
    ''' </summary>
    Private _TotalAmount As Long
    ''' <summary>
    ''' Count of printed resident lines, reset at ReportStart.
    ''' </summary>
    Private _NumOrders As Long

    Private _PriceListID As Integer
    ''' <summary>
    ''' Selects the price list whose products are split into pick lists; it is read only when
    ''' PickLists is set, so a later change has no effect until PickLists is assigned again.
    ''' </summary>
    Public Property PriceListID() As Integer
        Get
            Return _PriceListID
        End Get
        Set(value As Integer)
            _PriceListID = value
        End Set
    End Property
    ''' <summary>
    ''' Current pick list value, shared by FetchData, the group header label and Detail_Format's
    ''' clause lookup.
    ''' </summary>
    Private _PickList As Integer

    ''' <summary>
    ''' Every customer entity row linked to the loaded invoices, which can hold several rows for one
    ''' SSN; Detail_Format filters it by SSN.
    ''' </summary>
    Public _CustomerEntities As New CustomerEntityList
#End Region

    Public Property PickLists() As DataSet
        Get
            Return _PickLists
        End Get
        Set(ByVal Value As DataSet)
            ' Needs PriceListID set first, because the product filters below are built from that
            ' price list.
            _PickLists = Value
            Dim _Builder As New System.Text.StringBuilder
            Dim pricelist As New ProductPriceList()
            Dim ppe As ProductPriceList.ProductPriceEnumerator
            Dim pp As ProductPrice
            Dim dr As DataRow
            _FilterHash.Clear()
            ' Loads the price list's entries once; the loop below only refilters them for each
            ' pick list.
            pricelist.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, _PriceListID)
            ' Sorting descending makes groups print from the highest PickList value down, e.g.
            ' rows 1, 3, 2 print as 3, 2, 1.
            Dim sortedRows() As DataRow = _PickLists.Tables(0).Select("", "PickList DESC")
            For Each dr In sortedRows
                ' Each pick list gets a filter clause, e.g. products 12 and 40 give " and
                ' (ProductID in (12, 40))", which Detail_Format appends to the resident clause.
                _Builder.Append(" and (ProductID in (")
                ' Narrows the loaded entries to this pick list, sorted so the IDs in the clause
                ' ascend.
                pricelist.ActivateFilter("Picklist=" & dr("PickList"), "ProductID ASC", DataViewRowState.CurrentRows)
                ppe = pricelist.GetEnumerator
                Do While ppe.MoveNext()
                    pp = ppe.Current()
                    _Builder.Append(pp.ProductID)
                    _Builder.Append(", ")
                Loop
                ' Drops the trailing ", " after the last product ID; a pick list with no products
                ' gets a clause that matches no row.
                If _Builder.ToString.EndsWith(", ") Then
                    _Builder = _Builder.Remove(_Builder.Length - 2, 2)
                    _Builder.Append("))")
                Else
                    _Builder = New Text.StringBuilder(" and (ProductID <> ProductID)")
                End If
                ' Hashtable.Add throws on a key already present, so each PickList value may appear
                ' only once in the table.
                _FilterHash.Add(dr.Item("PickList"), _Builder)
                ' A new builder for each pick list is needed because the hash keeps a reference to
                ' the previous one, and appending to it would change the stored clause.
                _Builder = New Text.StringBuilder
            Next
            ' Primes the first pick list here, so FetchData fills the first group without
            ' advancing; later pick lists are advanced in FetchData.
            _PickListEnumerator = sortedRows.GetEnumerator
            ' An array enumerator supports Reset, which ReportStart uses to rewind the pick lists.
            If _PickListEnumerator.MoveNext Then _PickList = CType(CType(_PickListEnumerator.Current, DataRow)("PickList"), Integer)

        End Set
    End Property

    Private _CustomerName As String
    Public Property CustomerName() As String
        Get
            Return _CustomerName
        End Get
        Set(ByVal Value As String)
            _CustomerName = Value
        End Set
    End Property
    Public Property Invoices() As libLockdown.TransactionList
        Get
            Return _Invoices
        End Get
        Set(ByVal Value As libLockdown.TransactionList)
            _Invoices = Value
            Dim trx As Transaction
            Dim resident As CustomerEntity
            ' Row count after the previous invoice, used to tell whether the bill-to lookup for
            ' this invoice added any details.
            Dim prevdetailcount As Integer = 0
            ' Clearing all three lists lets the property be assigned again without rows left from
            ' an earlier batch.
            _Residents.Clear()
            _InvoiceDetails.Clear()
            _CustomerEntities.Clear()
            For Each trx In _Invoices
                'Get linked resident
                _CustomerEntities.DBFind(False, CustomerEntityList.DBFindEnum.ByTransactionID, trx.TransactionID)
                'Get details
                _InvoiceDetails.DBFind(False, InventoryDetailList.DBFindEnum.ResidentSaleDetailsByTransactionID, trx.TransactionID)
                ' No rows were added by the bill-to lookup, so this invoice's details are looked
                ' up by the ship-to column.
                If _InvoiceDetails.Count = prevdetailcount Then
                    'Customer ID is stored on ship to Customer column
                    _InvoiceDetails.DBFind(False, libLockdown.InventoryDetailList.DBFindEnum.ByTransactionID, trx.TransactionID)
                End If
                ' Taken after both lookups, so the next invoice compares against the rows
                ' accumulated so far, e.g. 7 rows before and 7 after its bill-to lookup means that
                ' lookup found nothing.
                prevdetailcount = _InvoiceDetails.Count
            Next
            For Each resident In _CustomerEntities
                ' A person can have several customer entity rows across invoices; only the first
                ' row per SSN goes into _Residents, so each resident prints once per pick list.
                If _Residents.Find(CustomerEntityList.FindEnum.BySSNString, resident.SSNString) Is Nothing Then
                    ' Copies the row with this CustomerEntityID from the full entity list into
                    ' _Residents' dataset.
                    _CustomerEntities.CopyInto(_Residents.BaseDataset, "CustomerEntityID = " & resident.CustomerEntityID, DataViewRowState.CurrentRows)
                End If
            Next
            ' Rows print in housing order, then by name within the same location.
            _Residents.ActivateFilter("", "Location1 ASC, Location2 ASC, Location3 ASC, Location4 ASC, LastName ASC, FirstName ASC", DataViewRowState.CurrentRows)
            ' Created once per Invoices assignment; ReportStart and FetchData rewind it with Reset
            ' instead of creating a new one.
            _ResidentEnumerator = _Residents.GetEnumerator
        End Set
    End Property

    ''' <summary>
    ''' Counts formatted page footers; ReportStart resets it.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""

    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value
            ' Also names the generated document.
            Me.Document.Name = Value
        End Set
    End Property

    Private _sSubTitle As String = ""

    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal Value As String)
            _sSubTitle = Value
        End Set
    End Property

    Public Sub New()
        Me.InitializeComponent()
    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' Counts footers, so while page 1's header is formatted the counter is still 0.
        _iPageNumber += 1
        ReportFooterSettings(Me.lblSiteName)
        ' The total follows in txtPageCount, which has a PageCount summary.
        Me.lblPage.Text = "Page " & _iPageNumber & " of "
        Me.lblPrintDate.Text = "Printed " & Today.ToShortDateString
    End Sub
    Private Sub Groupheader_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format
        ' FetchData has already set _PickList for the group's first record when this header
        ' formats, so the label shows the new group's value.
        Me.lblPickListHDR.Text = "PickList " & _PickList
    End Sub

    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Reset so a second run of the same report instance numbers pages from 1 again.
        _NumOrders = 0
        _iPageNumber = 0
        ' Rewinds so the first FetchData call's MoveNext lands on the first resident.
        If _ResidentEnumerator IsNot Nothing Then _ResidentEnumerator.Reset()
        If _PickListEnumerator IsNot Nothing Then
            _PickListEnumerator.Reset()
            ' Repeats the priming done in the PickLists setter, so each run starts with the
            ' highest pick list in place.
            If _PickListEnumerator.MoveNext Then _PickList = CType(CType(_PickListEnumerator.Current, DataRow)("PickList"), Integer)
        End If
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        Me.lblTitlePerPage.Text = _sTitle
        ' The first page always shows the header; later pages follow the user option.
        If _iPageNumber = 0 Then
            Me.PageHeader.Visible = True
        Else
            Me.PageHeader.Visible = libLockdown.Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If
        ' After the first page the report header is gone, so the title is shown here instead.
        If _iPageNumber > 0 Then Me.lblTitlePerPage.Visible = True
    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        Me.lblTitle.Text = _sTitle
        Me.lblCustomerName.Text = _CustomerName
        ' Hides the label when no subtitle was given.
        If _sSubTitle.Length > 0 Then
            Me.lblSubTitle.Text = _sSubTitle
            Me.lblSubTitle.Visible = True
        Else
            Me.lblSubTitle.Visible = False
        End If
    End Sub
    Private Sub rptInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize
        ' Registers the unbound field used by GroupHeader1.DataField, which FetchData fills.
        Me.Fields.Add("PickList")
    End Sub
    ''' <summary>
    ''' Builds the detail filter for _Resident on the current pick list, totals the matching
    ''' details, and decides whether the line prints.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        Dim mdSubTotal As Long
        Dim mdTaxes As Long
        Dim mdTotal As Long
        Dim mlNumItems As Long
        Dim cestr As String
        Dim resident As CustomerEntity
        Dim ests As String

        ' Hidden unless the resident has items on the current pick list, so residents with nothing
        ' to pick leave no line.
        Me.Detail.Visible = False
        If _Resident Is Nothing = False Then
            Me.lblID.Text = _Resident.SSNString
            Me.lblName.Text = _Resident.Name
            ' Collects every entity row with this SSN, because invoice details are keyed by entity
            ' ID, not by SSN.
            _CustomerEntities.ActivateFilter("SSNString = '" & _Resident.SSNString & "'", "", DataViewRowState.CurrentRows)
            cestr = ""
            For Each resident In _CustomerEntities
                If cestr.Trim.Length < 1 Then
                    cestr = "(CustomerEntityID = " & resident.CustomerEntityID
                Else
                    cestr = cestr & " OR CustomerEntityID = " & resident.CustomerEntityID
                End If
            Next
            ' The resident's own row is among the matches, since _Residents is filled only from
            ' _CustomerEntities rows, so the parenthesised group is present before the pick list
            ' clause is appended.
            If cestr.Length > 0 Then cestr = cestr & ")"
            ' Example result: "(CustomerEntityID = 5 OR CustomerEntityID = 9) and (ProductID in
            ' (12, 40))".
            cestr = cestr & CType(_FilterHash.Item(_PickList), System.Text.StringBuilder).ToString
            Dim details As New InventoryDetailList
            ' The filter stays on the shared list until DeactivateFilter below; CopyInto moves the
            ' matched rows into a separate list so the totals see only this resident and pick
            ' list.
            _InvoiceDetails.ActivateFilter(cestr, "LineMessage ASC", DataViewRowState.CurrentRows)
            _InvoiceDetails.CopyInto(details.BaseDataset, cestr, DataViewRowState.CurrentRows)
            ' The empty filter totals every copied row; mlNumItems then decides whether the line
            ' prints.
            details.GetResidentTotals("", mdSubTotal, mdTaxes, mdTotal, mlNumItems, True)
            ests = ""
            Dim sPrevMessageLine As String = ""
            Dim invDetail As InventoryDetail
            For Each invDetail In _InvoiceDetails
                If invDetail.LineMessage.Trim.Length > 0 Then
                    If invDetail.LineMessage.Trim <> sPrevMessageLine Then
                        If ests.Length > 0 Then ests = ests & vbCrLf
                        ests = ests & invDetail.LineMessage.Trim
                    End If
                    sPrevMessageLine = invDetail.LineMessage.Trim
                End If
            Next
            Me.lblLocation.Text = _Resident.DisplayLocation
            ' The filter is only needed for this resident; it is cleared so the next resident
            ' starts from all loaded details.
            _InvoiceDetails.DeactivateFilter()
            ' A nonzero item count counts as True.
            If mlNumItems Then
                Me.Detail.Visible = True
                ' _TotalAmount and _NumOrders grow only for lines that print.
                _TotalAmount += mdTotal
                _NumOrders += 1
            End If
        End If
    End Sub
    ''' <summary>
    ''' Feeds one record for each pairing of pick list and resident, e.g. 2 pick lists and 3
    ''' residents give 6 records, and Detail_Format hides those without items.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData


        ' With no residents the report ends at once, whatever pick lists were given.
        If _Residents.Count <= 0 Then
            eArgs.EOF = True
        Else
            ' The inner loop walks every resident for the current pick list; when it runs out, the
            ' next pick list starts and the resident list is read again from the top.
            If _ResidentEnumerator.MoveNext Then
                eArgs.EOF = False
                ' Same pick list, next resident; the group field is unchanged, so no new header
                ' starts.
                _Resident = _ResidentEnumerator.Current
            Else
                If _PickListEnumerator.MoveNext Then
                    _PickList = CType(CType(_PickListEnumerator.Current, DataRow)("PickList"), Integer)
                    ' Goes back to the top of the sorted residents for the new pick list.
                    _ResidentEnumerator.Reset()
                    If _ResidentEnumerator.MoveNext Then
                        _Resident = _ResidentEnumerator.Current
                    End If
                    ' Count is above zero here, so the reset enumerator always yields a first
                    ' resident.
                    eArgs.EOF = False
                    ' GroupHeader1 is bound to this field; changing it starts a new pick list
                    ' group.
                    Me.Fields("PickList").Value = _PickList
                Else
                    eArgs.EOF = True
                    ' Cleared so no stale resident or pick list remains after the data ends.
                    _PickList = 0
                    _Resident = Nothing
                End If
            End If

        End If
    End Sub
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape4 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape5 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape8 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape11 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape12 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape13 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblCustomerName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblLocationHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPickListHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblID As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblLocation As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblNumResidents As GrapeCity.ActiveReports.SectionReportModel.Label
    'This method is required for the Visual Studio Form Designer
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptINVCustomerResPickLists))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.lblSubTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape4 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape5 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape8 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape11 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape12 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape13 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblCustomerName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblLocationHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPickListHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblLocation = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNumResidents = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCustomerName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLocationHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPickListHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNumResidents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblName, Me.lblID, Me.lblAmount, Me.lblLocation})
        Me.Detail.Height = 0.2076389!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1, Me.lblCustomerName})
        Me.ReportHeader.Height = 1.09375!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalAmount, Me.lblNumResidents})
        Me.ReportFooter.Height = 0.3020833!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.lblTitlePerPage, Me.Label6, Me.Label8, Me.Label9, Me.lblLocationHDR, Me.Line3, Me.Line2})
        Me.PageHeader.Height = 0.5819445!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label10, Me.Label13, Me.Label12, Me.Label11, Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate, Me.Line5, Me.Line6, Me.Line7})
        Me.PageFooter.Height = 0.875!
        Me.PageFooter.Name = "PageFooter"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblPickListHDR, Me.Line4})
        Me.GroupHeader1.DataField = "PickList"
        Me.GroupHeader1.Height = 0.1979167!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.1451389!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 0.5!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.875!
        Me.lblSubTitle.Visible = False
        Me.lblSubTitle.Width = 5.5!
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 0.5!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
        Me.lblTitle.Text = "Title"
        Me.lblTitle.Top = 0.0625!
        Me.lblTitle.Width = 5.5!
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Height = 0.075!
        Me.Shape2.Left = 0.125!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.125!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 0.125!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape3.Top = 0.25!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 0.25!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.25!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 0.125!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.375!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 6.25!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.375!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 6.25!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape11.Top = 0.25!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 6.125!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.25!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 6.25!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0.0625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'lblCustomerName
        '
        Me.lblCustomerName.Height = 0.25!
        Me.lblCustomerName.HyperLink = Nothing
        Me.lblCustomerName.Left = 0.5!
        Me.lblCustomerName.Name = "lblCustomerName"
        Me.lblCustomerName.Style = "font-size: 14.25pt; text-align: center"
        Me.lblCustomerName.Text = "CustomerName"
        Me.lblCustomerName.Top = 0.625!
        Me.lblCustomerName.Width = 5.5!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.1875!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape14.Top = 0.375!
        Me.Shape14.Width = 6.3125!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 0.5!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0.0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 4.8125!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "text-align: center"
        Me.Label6.Text = "ID"
        Me.Label6.Top = 0.375!
        Me.Label6.Width = 0.7395833!
        '
        'Label8
        '
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 2.1875!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = ""
        Me.Label8.Text = "Name"
        Me.Label8.Top = 0.375!
        Me.Label8.Width = 2.625!
        '
        'Label9
        '
        Me.Label9.Height = 0.2!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 5.614583!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "text-align: right"
        Me.Label9.Text = ""
        Me.Label9.Top = 0.375!
        Me.Label9.Width = 0.75!
        '
        'lblLocationHDR
        '
        Me.lblLocationHDR.Height = 0.2!
        Me.lblLocationHDR.HyperLink = Nothing
        Me.lblLocationHDR.Left = 0.125!
        Me.lblLocationHDR.Name = "lblLocationHDR"
        Me.lblLocationHDR.Style = "text-align: left"
        Me.lblLocationHDR.Text = "Housing"
        Me.lblLocationHDR.Top = 0.375!
        Me.lblLocationHDR.Width = 2.0!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.375!
        Me.Line3.Width = 6.3125!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 6.375!
        Me.Line3.Y1 = 0.375!
        Me.Line3.Y2 = 0.375!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.5625!
        Me.Line2.Width = 6.3125!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 6.375!
        Me.Line2.Y1 = 0.5625!
        Me.Line2.Y2 = 0.5625!
        '
        'lblPickListHDR
        '
        Me.lblPickListHDR.Height = 0.1875!
        Me.lblPickListHDR.HyperLink = Nothing
        Me.lblPickListHDR.Left = 0.125!
        Me.lblPickListHDR.Name = "lblPickListHDR"
        Me.lblPickListHDR.Style = ""
        Me.lblPickListHDR.Text = "Picklist "
        Me.lblPickListHDR.Top = 0.0!
        Me.lblPickListHDR.Width = 1.0!
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 0.0!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.1875!
        Me.Line4.Width = 1.8125!
        Me.Line4.X1 = 0.0!
        Me.Line4.X2 = 1.8125!
        Me.Line4.Y1 = 0.1875!
        Me.Line4.Y2 = 0.1875!
        '
        'lblName
        '
        Me.lblName.Height = 0.2!
        Me.lblName.HyperLink = Nothing
        Me.lblName.Left = 2.1875!
        Me.lblName.Name = "lblName"
        Me.lblName.Style = "vertical-align: middle; white-space: nowrap"
        Me.lblName.Text = "Name"
        Me.lblName.Top = 0.0!
        Me.lblName.Width = 2.625!
        '
        'lblID
        '
        Me.lblID.Height = 0.2!
        Me.lblID.HyperLink = Nothing
        Me.lblID.Left = 4.8125!
        Me.lblID.Name = "lblID"
        Me.lblID.Style = "text-align: right; vertical-align: middle; white-space: nowrap"
        Me.lblID.Text = "ID"
        Me.lblID.Top = 0.0!
        Me.lblID.Width = 0.75!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 5.614583!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "text-align: right; vertical-align: middle; white-space: nowrap"
        Me.lblAmount.Text = ""
        Me.lblAmount.Top = 0.0!
        Me.lblAmount.Width = 0.75!
        '
        'lblLocation
        '
        Me.lblLocation.Height = 0.2!
        Me.lblLocation.HyperLink = Nothing
        Me.lblLocation.Left = 0.125!
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Style = "vertical-align: middle; white-space: nowrap"
        Me.lblLocation.Text = "Location"
        Me.lblLocation.Top = 0.0!
        Me.lblLocation.Width = 2.0!
        '
        'Label10
        '
        Me.Label10.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Dash
        Me.Label10.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Dash
        Me.Label10.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Dash
        Me.Label10.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Dash
        Me.Label10.Height = 0.5!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 0.0625!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "background-color: WhiteSmoke"
        Me.Label10.Text = ""
        Me.Label10.Top = 0.0625!
        Me.Label10.Width = 6.3125!
        '
        'Label13
        '
        Me.Label13.Height = 0.1875!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 4.4375!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = ""
        Me.Label13.Text = "Signature"
        Me.Label13.Top = 0.3125!
        Me.Label13.Width = 1.875!
        '
        'Label12
        '
        Me.Label12.Height = 0.1875!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 2.25!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = ""
        Me.Label12.Text = "Signature"
        Me.Label12.Top = 0.3125!
        Me.Label12.Width = 1.9375!
        '
        'Label11
        '
        Me.Label11.Height = 0.1875!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 0.125!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = ""
        Me.Label11.Text = "Signature"
        Me.Label11.Top = 0.3125!
        Me.Label11.Width = 1.9375!
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 1.25!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center"
        Me.lblSiteName.Text = "Site Name"
        Me.lblSiteName.Top = 0.625!
        Me.lblSiteName.Width = 4.0!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.0625!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.625!
        Me.Line1.Width = 6.3125!
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 6.375!
        Me.Line1.Y1 = 0.625!
        Me.Line1.Y2 = 0.625!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 5.375!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.625!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 6.0625!
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.Style = "font-size: 8.25pt"
        Me.txtPageCount.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtPageCount.Top = 0.625!
        Me.txtPageCount.Width = 0.3125!
        '
        'lblPrintDate
        '
        Me.lblPrintDate.Height = 0.2!
        Me.lblPrintDate.HyperLink = Nothing
        Me.lblPrintDate.Left = 0.0625!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintDate.Text = "Printed 12/31/2018"
        Me.lblPrintDate.Top = 0.625!
        Me.lblPrintDate.Width = 1.125!
        '
        'Line5
        '
        Me.Line5.Height = 0.0!
        Me.Line5.Left = 0.125!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 0.3125!
        Me.Line5.Width = 1.9375!
        Me.Line5.X1 = 0.125!
        Me.Line5.X2 = 2.0625!
        Me.Line5.Y1 = 0.3125!
        Me.Line5.Y2 = 0.3125!
        '
        'Line6
        '
        Me.Line6.Height = 0.0!
        Me.Line6.Left = 2.25!
        Me.Line6.LineWeight = 1.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 0.3125!
        Me.Line6.Width = 2.0!
        Me.Line6.X1 = 2.25!
        Me.Line6.X2 = 4.25!
        Me.Line6.Y1 = 0.3125!
        Me.Line6.Y2 = 0.3125!
        '
        'Line7
        '
        Me.Line7.Height = 0.0!
        Me.Line7.Left = 4.4375!
        Me.Line7.LineWeight = 1.0!
        Me.Line7.Name = "Line7"
        Me.Line7.Top = 0.3125!
        Me.Line7.Width = 1.875!
        Me.Line7.X1 = 4.4375!
        Me.Line7.X2 = 6.3125!
        Me.Line7.Y1 = 0.3125!
        Me.Line7.Y2 = 0.3125!
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblTotalAmount.Height = 0.2!
        Me.lblTotalAmount.HyperLink = Nothing
        Me.lblTotalAmount.Left = 4.8125!
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Style = "text-align: right"
        Me.lblTotalAmount.Text = ""
        Me.lblTotalAmount.Top = 0.0625!
        Me.lblTotalAmount.Width = 1.5625!
        '
        'lblNumResidents
        '
        Me.lblNumResidents.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblNumResidents.Height = 0.2!
        Me.lblNumResidents.HyperLink = Nothing
        Me.lblNumResidents.Left = 0.0625!
        Me.lblNumResidents.Name = "lblNumResidents"
        Me.lblNumResidents.Style = "text-align: center"
        Me.lblNumResidents.Text = ""
        Me.lblNumResidents.Top = 0.0625!
        Me.lblNumResidents.Width = 4.75!
        '
        'rptINVCustomerResPickLists
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.479167!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
                        "nt-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold;" &
                        " font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
                        "nt-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCustomerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLocationHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPickListHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNumResidents, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
