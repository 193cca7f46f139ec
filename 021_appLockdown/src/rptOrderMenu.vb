' Builds a printable, multi-column order menu that lists products group by group with order code,
' description and price. The report supplies its own rows: FetchData walks the product groups and,
' inside each group, the active products, keeping the current group and product in fields that the
' Format handlers then read. Those handlers hide rows and group headers using restriction limits,
' price status, stock and a per-resident purchase check. Callers set Products and ProductGroups,
' and optionally PriceList, Resident and Restriction, before the report runs. ReportStart then
' sizes fonts and columns from ProductSize and ShowColumns.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports libLockdown
Imports appLockdown.modGeneral

Public Class rptOrderMenu

    Public ProductsSpanishCopy As ProductList
    Private _PriceList As PriceList
    Private _ProductPrices As New ProductPriceList

    Private _ProductEnumerator As ProductList.ProductsEnumerator
    Private _Product As Product
    Public Products As ProductList

    Private _ProductGroups As ProductGroupList
    Private _ProductGroupEnumerator As ProductGroupList.ProductGroupsEnumerator
    Private _ProductGroup As ProductGroup
    Public EndNotes As String = ""
    Public BoldEndNotes As String = ""
    Public ShowHeader As Boolean = True
    Public ShowGroupHeaders As Boolean = True

    Public Enum ProductSizeEnum
        Small
        Medium
        Large
        XLarge
        XXLarge
    End Enum

    Public Enum SortOrderEnum
        ItemCode
        ItemName
    End Enum

    Public ProductSize As ProductSizeEnum
    Public ShowColumns As Integer = 2
    ''' <summary>
    ''' Set by FetchData once the group enumerator is exhausted; GroupFooter1_Format reads it so the
    ''' end notes appear only after the last group.
    ''' </summary>
    Private _LastGroupProcessed As Boolean = False
    Public SpanishMenu As Boolean = False
    Public ShowTinyDescriptions As Boolean = False

    Private _Restriction As Restriction
    Private _RestrictionLimits As RestrictionLimitList
    Private _LimitedGroups As RestrictionLimit
    Private _UnlimitedGroups As RestrictionLimit
    Private _LimitedProducts As RestrictionLimit
    Private _UnlimitedProducts As RestrictionLimit
    Private _AllProducts As RestrictionLimit
    ''' <summary>
    ''' The setter reads Value.RestrictionID, so it needs a non-null restriction. It loads every
    ''' limit row for that restriction and caches the five total-type rows; any of these stays
    ''' Nothing when no row of that type exists, and the checks below treat Nothing as imposing no
    ''' block.
    ''' </summary>
    Public Property Restriction() As Restriction
        Get
            Restriction = _Restriction
        End Get
        Set(ByVal Value As Restriction)
            _Restriction = Value
            _RestrictionLimits = New RestrictionLimitList
            _RestrictionLimits.DBFind(RestrictionLimitList.DBFindEnum.ByRestrictionID, _Restriction.RestrictionID)

            _UnlimitedGroups = _RestrictionLimits.Find(RestrictionLimitList.FindEnum.ByType, RestrictionLimit.RestrictionLimitType.TotalUnlimitedGroups, Nothing)
            _LimitedGroups = _RestrictionLimits.Find(RestrictionLimitList.FindEnum.ByType, RestrictionLimit.RestrictionLimitType.TotalLimitedGroups, Nothing)
            _UnlimitedProducts = _RestrictionLimits.Find(RestrictionLimitList.FindEnum.ByType, RestrictionLimit.RestrictionLimitType.TotalUnlimitedProducts, Nothing)
            _LimitedProducts = _RestrictionLimits.Find(RestrictionLimitList.FindEnum.ByType, RestrictionLimit.RestrictionLimitType.TotalLimitedProducts, Nothing)
            _AllProducts = _RestrictionLimits.Find(RestrictionLimitList.FindEnum.ByType, RestrictionLimit.RestrictionLimitType.TotalAllProducts, Nothing)

        End Set
    End Property


    Public Property CustomerName() As String
        Get
            CustomerName = lblSite.Text
        End Get
        Set(ByVal Value As String)
            lblSite.Text = Value
        End Set
    End Property

    Private _SortOrder As SortOrderEnum
    Private _ResidentRestrictions As New RestrictionList
    Private _Resident As FinancialEntity


    Public Property SortOrder() As SortOrderEnum
        Get
            SortOrder = _SortOrder
        End Get
        Set(ByVal Value As SortOrderEnum)
            _SortOrder = Value
        End Set
    End Property

    ''' <summary>
    ''' CallerID selects the customer price list from the global settings, replacing the empty list
    ''' created by the field initializer.
    ''' </summary>
    Public Sub New(ByVal CallerID As Integer)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        _ProductPrices = Globals.GlobalSettings.GetCustomerPrices(CallerID)

    End Sub

    ''' <summary>
    ''' Assigning a non-null list runs a lookup by its PriceListID on the prices obtained in the
    ''' constructor; assigning Nothing leaves those prices untouched.
    ''' </summary>
    Public Property PriceList() As PriceList
        Get
            PriceList = _PriceList
        End Get
        Set(ByVal Value As PriceList)
            _PriceList = Value
            If _PriceList IsNot Nothing Then
                _ProductPrices.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, _PriceList.PriceListID)
            End If
        End Set
    End Property

    Public Property Resident() As FinancialEntity
        Get
            Resident = _Resident
        End Get
        Set(ByVal Value As FinancialEntity)
            _Resident = Value
        End Set
    End Property

    ''' <summary>
    ''' The enumerator is taken when the list is assigned, so ProductGroups must be set before the
    ''' report runs; ReportStart and FetchData both dereference it.
    ''' </summary>
    Public Property ProductGroups() As ProductGroupList
        Get
            ProductGroups = _ProductGroups
        End Get
        Set(ByVal Value As ProductGroupList)
            _ProductGroups = Value
            _ProductGroupEnumerator = _ProductGroups.GetEnumerator
        End Set
    End Property

    Private _RestrictionCheck As New RestrictionCheck
    Private _RestrictionOnMenu As Boolean

    Public Property RestrictionOnMenu() As Boolean
        Get
            RestrictionOnMenu = _RestrictionOnMenu
        End Get
        Set(ByVal Value As Boolean)
            _RestrictionOnMenu = Value
        End Set
    End Property

    ''' <summary>
    ''' Decides whether the current product is hidden under the restriction. A product-specific
    ''' limit with zero quantity or amount hides it. A positive product limit hides it only when the
    ''' TotalLimitedProducts row also has a zero. With no product row, a zero in
    ''' TotalUnlimitedProducts hides it. For example, a product limit of QtySingle 3 and
    ''' AmountSingle 10 hides the product only if TotalLimitedProducts exists with QtySingle 0 or
    ''' AmountSingle 0. Negative values on the product row match neither branch and leave it shown.
    ''' </summary>
    Private Function ProductLimited() As Boolean
        Dim Limited As Boolean = False
        Dim Limit As RestrictionLimit
        Limit = _RestrictionLimits.Find(RestrictionLimitList.FindEnum.ByProductID, _Product.ProductID, Nothing)
        If Limit IsNot Nothing Then

            If (Limit.QtySingle = 0) Or (Limit.AmountSingle = 0) Then
                Limited = True
            ElseIf (Limit.QtySingle > 0) Or (Limit.AmountSingle > 0) Then
                If _LimitedProducts IsNot Nothing Then
                    If (_LimitedProducts.QtySingle = 0) Or (_LimitedProducts.AmountSingle = 0) Then Limited = True
                End If
            End If
        Else
            If _UnlimitedProducts IsNot Nothing Then
                If (_UnlimitedProducts.QtySingle = 0) Or (_UnlimitedProducts.AmountSingle = 0) Then
                    Limited = True
                End If
            End If
        End If
        Return Limited
    End Function

    ''' <summary>
    ''' Same decision as ProductLimited, applied to the current group using the group limit rows and
    ''' the TotalLimitedGroups and TotalUnlimitedGroups totals.
    ''' </summary>
    Private Function ProductGroupLimited() As Boolean
        Dim Limited As Boolean = False
        Dim Limit As RestrictionLimit
        Limit = _RestrictionLimits.Find(RestrictionLimitList.FindEnum.ByProductGroupID, _ProductGroup.GroupID, Nothing)
        If Limit IsNot Nothing Then

            If (Limit.QtySingle = 0) Or (Limit.AmountSingle = 0) Then
                Limited = True
            ElseIf (Limit.QtySingle > 0) Or (Limit.AmountSingle > 0) Then
                If _LimitedGroups IsNot Nothing Then
                    If (_LimitedGroups.QtySingle = 0) Or (_LimitedGroups.AmountSingle = 0) Then Limited = True
                End If
            End If
        Else
            If _UnlimitedGroups IsNot Nothing Then
                If (_UnlimitedGroups.QtySingle = 0) Or (_UnlimitedGroups.AmountSingle = 0) Then Limited = True
            End If

        End If
        Return Limited
    End Function

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' Make sure all details are visible by default
        Detail.Visible = True

        Dim Limited As Boolean = False
        ' Only groups with an ID above 1 get the restriction, text and price handling below, which
        ' matches the "GroupID > 1" filter applied to the groups in ReportStart.
        If _ProductGroup IsNot Nothing AndAlso _ProductGroup.GroupID > 1 Then
            If _Product IsNot Nothing Then
                If _Restriction IsNot Nothing Then Limited = ProductLimited()
                If Limited Then
                    Detail.Visible = False
                    Exit Sub
                End If

                lblCode.Text = _Product.OrderCode
                Dim ProductDescription As String = _Product.ShortDescription
                ' The Spanish text is assigned after the tiny text, so when both options are on
                ' and both texts are non-blank, the Spanish description wins.
                If ShowTinyDescriptions AndAlso _Product.TinyDescription.Trim.Length > 0 Then ProductDescription = _Product.TinyDescription
                If SpanishMenu AndAlso _Product.ShortDescriptionSpanish.Trim.Length > 0 Then ProductDescription = _Product.ShortDescriptionSpanish
                lblProduct.Text = ProductDescription
                If _ProductPrices IsNot Nothing Then
                    Dim Price As ProductPrice = _ProductPrices.Find(ProductPriceList.FindEnum.ByProductID, _Product.ProductID)
                    ' With a resident set, the price is shown only when a one-unit resident-cost
                    ' check reports LowBalance or NotLimited; any other response hides the row,
                    ' even if the price is active.
                    If Price IsNot Nothing AndAlso Price.IsActive And Resident IsNot Nothing Then
                        Dim qr As New SetQuantityResponse
                        _RestrictionCheck.Check(_Product, Price, 1, qr, 0, 0, ProductPrice.CostTypeEnum.Resident)
                        If qr.Type = SetQuantityResponse.SetQuantityResponseType.LowBalance OrElse qr.Type = SetQuantityResponse.SetQuantityResponseType.NotLimited Then
                            lblPrice.Text = MoneyFormatShort(Price.ResidentPrice)
                            ' Out-of-stock items stay listed only when the user option allows them
                            ' on the menu.
                            If Price.OutOfStock And Not Globals.GlobalSettings.UserOptions.OutofStockonMenu("") Then Detail.Visible = False
                        Else
                            Detail.Visible = False
                        End If

                    Else
                        ' This path covers an unlisted price or no resident. Inactive products,
                        ' unlisted or inactive prices are hidden here.
                        If Not _Product.IsActive OrElse Price Is Nothing OrElse Not Price.IsActive Then
                            Detail.Visible = False
                        Else
                            lblPrice.Text = MoneyFormatShort(Price.ResidentPrice)
                            If Price.OutOfStock And Not Globals.GlobalSettings.UserOptions.OutofStockonMenu("") Then Detail.Visible = False
                        End If
                    End If
                End If
            Else
                Detail.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Supplies one product per call. It keeps advancing the current group's enumerator, and when
    ''' that runs out it moves to the next group that has active products and is not limited by the
    ''' restriction. A zero quantity or amount on the TotalAllProducts limit ends the report before
    ''' any row is produced.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        If _AllProducts IsNot Nothing Then
            If _AllProducts.AmountSingle = 0 Or _AllProducts.QtySingle = 0 Then
                eArgs.EOF = True
                Exit Sub
            End If
        End If

        If _ProductEnumerator IsNot Nothing AndAlso _ProductEnumerator.MoveNext Then
            _Product = _ProductEnumerator.Current
        Else
            If _ProductEnumerator Is Nothing OrElse Not _ProductEnumerator.MoveNext Then
                Dim strSort As String = ""
                ' Name sorting uses the Spanish short-description column for Spanish menus; the
                ' sort string applies to the product filter of each group found below.
                If _SortOrder = SortOrderEnum.ItemCode Then
                    strSort = "OrderCode ASC"
                ElseIf _SortOrder = SortOrderEnum.ItemName And Not SpanishMenu Then
                    strSort = "ShortDescription ASC"
                ElseIf _SortOrder = SortOrderEnum.ItemName And SpanishMenu Then
                    strSort = "ShortDescSpanish ASC"
                End If
                Dim GroupFound As Boolean = False
                While Not GroupFound
                    If _ProductGroupEnumerator.MoveNext Then
                        _ProductGroup = _ProductGroupEnumerator.Current
                        ' Products is temporarily narrowed to the group's active items so that
                        ' Count tells whether the group has anything to print. The filter is
                        ' removed again once the locked enumerator has been taken, so it does not
                        ' leak into other filters.
                        Products.ActivateFilter("IsActive = 1 AND GroupID = " & _ProductGroup.GroupID, strSort, System.Data.DataViewRowState.CurrentRows)
                        If Products.Count > 0 Then
                            If (_Restriction IsNot Nothing AndAlso Not ProductGroupLimited()) OrElse _Restriction Is Nothing Then

                                _ProductEnumerator = Products.GetLockedEnumerator
                                _ProductEnumerator.MoveNext()
                                _Product = _ProductEnumerator.Current()
                                Products.DeactivateFilter()
                                GroupFound = True
                                ' Writes the new group's ID into the field registered in
                                ' DataInitialize, giving each row the group value of the product
                                ' just fetched.
                                Me.Fields("GroupID").Value = _Product.GroupID
                            End If

                        End If
                    Else

                        ' Running out of groups ends the data and raises the flag that lets the
                        ' group footer print the end notes.
                        eArgs.EOF = True
                        _LastGroupProcessed = True
                        Exit Sub
                    End If
                End While

            End If
        End If

        eArgs.EOF = False
    End Sub

    Private Sub rptINVProductList_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize
        MyBase.Fields.Add("GroupID")
    End Sub

    ''' <summary>
    ''' Runs before any Format event, so everything set here holds for the whole report. Print width
    ''' is the paper dimension across the page minus 1; for example, a portrait paper width of 8.5
    ''' gives 7.5. The group list is ordered by PrintPriority, and groups with ID 1 or below are
    ''' excluded.
    ''' </summary>
    Private Sub rptINVProductGroupReceipt_ReportStart(ByVal sender As System.Object, ByVal e As EventArgs) Handles MyBase.ReportStart
        If MyBase.PageSettings.Orientation = PageOrientation.Landscape Then
            MyBase.PrintWidth = MyBase.PageSettings.PaperHeight - 1
        Else
            MyBase.PrintWidth = MyBase.PageSettings.PaperWidth - 1
        End If
        _LastGroupProcessed = False
        ProductGroups.ActivateFilter("GroupID > 1", "PrintPriority ASC", System.Data.DataViewRowState.CurrentRows)

        Detail.ColumnCount = ShowColumns

        Dim tinyFont As Drawing.Font = New Drawing.Font(lblCode.Font.FontFamily, 7, Drawing.FontStyle.Bold)
        Dim tinyFontReg As Drawing.Font = New Drawing.Font(lblProduct.Font.FontFamily, 7, Drawing.FontStyle.Regular)

        Dim tiny2Font As Drawing.Font = New Drawing.Font(lblCode.Font.FontFamily, 8, Drawing.FontStyle.Bold)
        Dim tiny2FontReg As Drawing.Font = New Drawing.Font(lblProduct.Font.FontFamily, 8, Drawing.FontStyle.Regular)

        Dim smallFont As Drawing.Font = New Drawing.Font(lblCode.Font.FontFamily, 10, Drawing.FontStyle.Bold)
        Dim smallFontReg As Drawing.Font = New Drawing.Font(lblProduct.Font.FontFamily, 10, Drawing.FontStyle.Regular)

        Dim largeFont As Drawing.Font = New Drawing.Font(lblCode.Font.FontFamily, 12, Drawing.FontStyle.Bold)
        Dim largeFontReg As Drawing.Font = New Drawing.Font(lblProduct.Font.FontFamily, 12, Drawing.FontStyle.Regular)

        Dim xlFont As Drawing.Font = New Drawing.Font(lblCode.Font.FontFamily, 14, Drawing.FontStyle.Bold)
        Dim xlFontReg As Drawing.Font = New Drawing.Font(lblProduct.Font.FontFamily, 14, Drawing.FontStyle.Regular)

        Dim ProductHeight As Single
        Dim ProductWidth As Single

        ' Each size step picks a font point size (7, 8, 10, 12 or 14) and a row height, plus a
        ' factor that scales the designed widths of the code, price and underline labels. For
        ' example, Large uses 10-point fonts, a row height of 0.175 and factor 1, which keeps the
        ' designed widths.
        Select Case ProductSize
            Case ProductSizeEnum.Small
                ProductHeight = 0.11
                ProductWidth = 0.7
                lblCode.Font = tinyFont
                lblProduct.Font = tinyFontReg
                lblPrice.Font = tinyFontReg
                lblGroupName.Font = lblCode.Font

                txtEndNotes.Font = tinyFontReg
                txtBoldEndNotes.Font = tinyFont
            Case ProductSizeEnum.Medium
                ProductHeight = 0.125
                ProductWidth = 0.8
                lblCode.Font = tiny2Font
                lblProduct.Font = tiny2FontReg
                lblPrice.Font = tiny2FontReg
                lblGroupName.Font = lblCode.Font

                txtEndNotes.Font = tiny2FontReg
                txtBoldEndNotes.Font = tiny2Font
            Case ProductSizeEnum.Large
                ProductHeight = 0.175
                ProductWidth = 1
                lblCode.Font = smallFont
                lblProduct.Font = smallFontReg
                lblPrice.Font = smallFontReg
                lblGroupName.Font = lblCode.Font

                txtEndNotes.Font = smallFontReg
                txtBoldEndNotes.Font = smallFont

            Case ProductSizeEnum.XLarge
                ProductHeight = 0.225
                ProductWidth = 1.2
                lblCode.Font = largeFont
                lblProduct.Font = largeFontReg
                lblPrice.Font = largeFontReg
                lblGroupName.Font = lblCode.Font

                txtEndNotes.Font = largeFontReg
                txtBoldEndNotes.Font = largeFont

            Case ProductSizeEnum.XXLarge
                ProductHeight = 0.25
                ProductWidth = 1.5
                lblCode.Font = xlFont
                lblProduct.Font = xlFontReg
                lblPrice.Font = xlFontReg
                lblGroupName.Font = lblCode.Font

                txtEndNotes.Font = xlFontReg
                txtBoldEndNotes.Font = xlFont

        End Select

        lblCode.Height = ProductHeight
        lblCode.Width = lblCode.Width * ProductWidth
        lblProduct.Height = ProductHeight
        lblPrice.Height = ProductHeight
        lblPrice.Width = lblPrice.Width * ProductWidth
        lblUnderline.Height = ProductHeight
        lblUnderline.Width = lblUnderline.Width * ProductWidth

        ' Labels are chained left to right as code, then underline, then product, so each Left
        ' depends on the widths scaled above.
        lblUnderline.Left = lblCode.Left + lblCode.Width
        lblProduct.Left = lblUnderline.Left + lblUnderline.Width

        Detail.Height = ProductHeight
        lblGroupName.Height = ProductHeight
        GroupHeader1.Height = ProductHeight

        ' Worked example: with PrintWidth 7.5 and two columns, ColumnWidth is 3.75. A price label
        ' 0.5 wide then starts at 3.75 - 0.5 - 0.25 = 3.0, and the product label fills the space
        ' between the underline and the price.
        Dim ColumnWidth As Single = MyBase.PrintWidth / Detail.ColumnCount
        lblGroupName.Width = ColumnWidth
        txtEndNotes.Width = ColumnWidth
        txtBoldEndNotes.Width = ColumnWidth

        lblPrice.Left = ColumnWidth - lblPrice.Width - (lblPrice.Width / 2)
        lblProduct.Width = lblPrice.Left - (lblUnderline.Left + lblUnderline.Width)


        ' The checker is configured here because every Detail_Format call runs Check on this
        ' shared instance with the resident assigned on the next line.
        _RestrictionCheck.SetRestrictionCheckOnly()

        _RestrictionCheck.Resident = Resident

    End Sub

    ''' <summary>
    ''' Removes the group filter applied in ReportStart so the caller's list is returned unfiltered.
    ''' </summary>
    Private Sub rptINVProductGroupReceipt_ReportEnd(ByVal sender As System.Object, ByVal e As EventArgs) Handles MyBase.ReportEnd
        ProductGroups.DeactivateFilter()
    End Sub

    ''' <summary>
    ''' The header is hidden when group headers are off, when the group is restricted, or when the
    ''' group has no active products. The last case is re-tested with the same filter that FetchData
    ''' uses.
    ''' </summary>
    Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format
        If ShowGroupHeaders = False Then

            GroupHeader1.Visible = False
        End If

        If _Restriction IsNot Nothing AndAlso ProductGroupLimited() Then
            GroupHeader1.Visible = False
        End If

        If GroupHeader1.Visible Then
            Products.ActivateFilter("IsActive = 1 AND GroupID = " & _ProductGroup.GroupID, "OrderCode ASC", System.Data.DataViewRowState.CurrentRows)
            If Not (Products.Count > 0) Then
                GroupHeader1.Visible = False
            End If
            Products.DeactivateFilter()
        End If

        If _ProductGroup IsNot Nothing Then
            lblGroupName.Text = _ProductGroup.Name.Trim.ToUpper

            'Adding site purchase limit for groups on the Cart
            If _ProductGroup.SitePurchaseLimit > 0 Then
                ' A positive site purchase limit is appended to the name; for example, a group
                ' named "snacks" with a limit of 25 shows "SNACKS (MAX " followed by
                ' MoneyFormat(25) and ")".
                lblGroupName.Text &= " (MAX " & MoneyFormat(_ProductGroup.SitePurchaseLimit) & ")"
            End If
        End If

    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        If ShowHeader = False Then
            PageHeader.Visible = False
        End If
        lblDate.Text = Date.Today.ToShortDateString


        ' Resident details are filled only when a resident was assigned; otherwise the labels keep
        ' their designed text.
        If _Resident IsNot Nothing Then
            lblResidentID.Text = _Resident.ResidentIDString
            lblResidentName.Text = _Resident.FirstName & " " & _Resident.LastName
            lblResidentLocation.Text = _Resident.Location1 + " " + _Resident.Location2 + " " + _Resident.Location3 + " " + _Resident.Location4
            lblResidentDate.Text = Date.Today
            lblResidentBalance.Text = modGeneral.MoneyFormat(_Resident.GetPrimaryAccountBalance)
        End If

        ' The restriction name prints only when a restriction is set and RestrictionOnMenu is on;
        ' otherwise the label is hidden.
        If _Restriction IsNot Nothing And RestrictionOnMenu Then
            lblRestriction.Text = "Restriction: " & _Restriction.Name
        Else
            lblRestriction.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' The footer shows once FetchData has set the last-group flag, which places EndNotes and
    ''' BoldEndNotes after the final group; footers before that point are hidden.
    ''' </summary>
    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format
        If _LastGroupProcessed = True Then
            GroupFooter1.Visible = True

            txtEndNotes.Text = EndNotes
            txtBoldEndNotes.Text = BoldEndNotes
        Else
            GroupFooter1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' lblSite holds the CustomerName property, so setting CustomerName to an empty string hides
    ''' the footer.
    ''' </summary>
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        'When the site name is blank, suppress the entire footer
        If lblSite.Text = "" Then PageFooter.Visible = False
    End Sub
End Class
