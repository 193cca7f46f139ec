<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucOrderList
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Invoices As libLockdown.InvoiceList
    Friend WithEvents InvoiceDetails As libLockdown.InvoiceDetailList
    Friend WithEvents gridTransactions As Infragistics.Win.UltraWinGrid.UltraGrid

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("InvoiceList", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BankAccountID")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InvoiceID")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SaleEntityID")
        Dim UltraGridColumn87 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateFinalized", -1, Nothing, 1396686219, 1, 0)
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn88 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsFinalized")
        Dim UltraGridColumn89 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SubTotalAmount")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TaxAmount")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TaxAmount2")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TaxAmount3")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TaxAmount4")
        Dim UltraGridColumn59 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TotalAmount")
        Dim UltraGridColumn90 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Reference", -1, Nothing, 1396686219, 2, 0)
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn91 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CheckID")
        Dim UltraGridColumn92 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsPaid")
        Dim UltraGridColumn93 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DatePaid")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Comment")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsCredit")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsOnsite")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsIndigent")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsHandheld")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CustomerSiteID")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CommissionPercent")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RestrictionID")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsCollect")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GuidRef")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PostingID")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PreferredBalanceSource")
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SyvoniaEnabled")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SyvoniaExportID")
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsVending")
        Dim UltraGridColumn60 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim UltraGridColumn61 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim UltraGridColumn62 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim UltraGridColumn63 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn64 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBSaveReload")
        Dim UltraGridColumn86 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FundName", 0, Nothing, 1396686219, 0, 0)
        Dim UltraGridColumn68 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Amount", 1, Nothing, 1396686219, 3, 0)
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn94 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Vend", 2, Nothing, 1396686219, 4, 0)
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridGroup1 As Infragistics.Win.UltraWinGrid.UltraGridGroup = New Infragistics.Win.UltraWinGrid.UltraGridGroup("Receipt", 1396686219)
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.gridTransactions = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.Invoices = New libLockdown.InvoiceList()
        Me.InvoiceDetails = New libLockdown.InvoiceDetailList()
        CType(Me.gridTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gridTransactions
        '
        Me.gridTransactions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridTransactions.Cursor = System.Windows.Forms.Cursors.Default
        Me.gridTransactions.DataSource = Me.Invoices
        Appearance31.BackColor = System.Drawing.Color.White
        Me.gridTransactions.DisplayLayout.Appearance = Appearance31
        Me.gridTransactions.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn2.Header.VisiblePosition = 22
        UltraGridColumn2.Hidden = True
        UltraGridColumn2.Width = 151
        UltraGridColumn3.Header.VisiblePosition = 4
        Appearance26.TextHAlignAsString = "Center"
        UltraGridColumn87.CellAppearance = Appearance26
        UltraGridColumn87.Header.Caption = "Date"
        UltraGridColumn87.MaxWidth = 100
        UltraGridColumn87.MinWidth = 100
        UltraGridColumn87.Width = 100
        UltraGridColumn88.Header.VisiblePosition = 18
        UltraGridColumn89.Header.VisiblePosition = 7
        UltraGridColumn4.Header.VisiblePosition = 11
        UltraGridColumn5.Header.VisiblePosition = 9
        UltraGridColumn6.Header.VisiblePosition = 12
        UltraGridColumn7.Header.VisiblePosition = 13
        UltraGridColumn59.Header.VisiblePosition = 20
        Appearance1.TextHAlignAsString = "Center"
        UltraGridColumn90.CellAppearance = Appearance1
        UltraGridColumn90.MaxWidth = 150
        UltraGridColumn90.MinWidth = 150
        UltraGridColumn90.Width = 150
        UltraGridColumn91.Header.VisiblePosition = 16
        UltraGridColumn92.Header.VisiblePosition = 14
        UltraGridColumn93.Header.VisiblePosition = 17
        UltraGridColumn8.Header.VisiblePosition = 3
        UltraGridColumn9.Header.VisiblePosition = 15
        UltraGridColumn10.Header.VisiblePosition = 23
        UltraGridColumn11.Header.VisiblePosition = 24
        UltraGridColumn12.Header.VisiblePosition = 26
        UltraGridColumn13.Header.VisiblePosition = 27
        UltraGridColumn14.Header.VisiblePosition = 28
        UltraGridColumn15.Header.VisiblePosition = 30
        UltraGridColumn16.Header.VisiblePosition = 33
        UltraGridColumn17.Header.VisiblePosition = 34
        UltraGridColumn18.Header.VisiblePosition = 35
        UltraGridColumn19.Header.VisiblePosition = 36
        UltraGridColumn20.Header.VisiblePosition = 29
        UltraGridColumn21.Header.VisiblePosition = 32
        UltraGridColumn22.Header.VisiblePosition = 31
        UltraGridColumn60.Header.VisiblePosition = 19
        UltraGridColumn60.Hidden = True
        UltraGridColumn61.Header.VisiblePosition = 21
        UltraGridColumn61.Hidden = True
        UltraGridColumn62.Header.VisiblePosition = 25
        UltraGridColumn62.Hidden = True
        UltraGridColumn63.Header.VisiblePosition = 10
        UltraGridColumn64.Header.VisiblePosition = 37
        UltraGridColumn86.Header.Caption = "Fund Name"
        UltraGridColumn86.Width = 131
        Appearance37.TextHAlignAsString = "Right"
        UltraGridColumn68.CellAppearance = Appearance37
        UltraGridColumn68.MaxWidth = 100
        UltraGridColumn68.MinWidth = 100
        UltraGridColumn68.SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending
        UltraGridColumn68.Width = 100
        Appearance33.TextHAlignAsString = "Center"
        UltraGridColumn94.CellAppearance = Appearance33
        UltraGridColumn94.MaxWidth = 100
        UltraGridColumn94.MinWidth = 100
        UltraGridColumn94.SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn87, UltraGridColumn88, UltraGridColumn89, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn59, UltraGridColumn90, UltraGridColumn91, UltraGridColumn92, UltraGridColumn93, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21, UltraGridColumn22, UltraGridColumn60, UltraGridColumn61, UltraGridColumn62, UltraGridColumn63, UltraGridColumn64, UltraGridColumn86, UltraGridColumn68, UltraGridColumn94})
        UltraGridGroup1.Header.Caption = "Orders"
        UltraGridGroup1.Key = "Receipt"
        UltraGridBand1.Groups.AddRange(New Infragistics.Win.UltraWinGrid.UltraGridGroup() {UltraGridGroup1})
        Me.gridTransactions.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridTransactions.DisplayLayout.LoadStyle = Infragistics.Win.UltraWinGrid.LoadStyle.LoadOnDemand
        Me.gridTransactions.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridTransactions.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridTransactions.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridTransactions.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance36.BackColor = System.Drawing.Color.Transparent
        Me.gridTransactions.DisplayLayout.Override.CardAreaAppearance = Appearance36
        Me.gridTransactions.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridTransactions.DisplayLayout.Override.CellPadding = 0
        Me.gridTransactions.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance30.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance30.FontData.BoldAsString = "True"
        Appearance30.FontData.Name = "Arial"
        Appearance30.FontData.SizeInPoints = 10.0!
        Appearance30.ForeColor = System.Drawing.Color.White
        Appearance30.TextHAlignAsString = "Center"
        Me.gridTransactions.DisplayLayout.Override.HeaderAppearance = Appearance30
        Me.gridTransactions.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance29.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.gridTransactions.DisplayLayout.Override.RowAlternateAppearance = Appearance29
        Appearance34.BorderColor = System.Drawing.Color.LightGray
        Appearance34.TextVAlignAsString = "Middle"
        Me.gridTransactions.DisplayLayout.Override.RowAppearance = Appearance34
        Me.gridTransactions.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance35.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance35.BorderColor = System.Drawing.Color.Black
        Appearance35.ForeColor = System.Drawing.Color.Black
        Me.gridTransactions.DisplayLayout.Override.SelectedRowAppearance = Appearance35
        Me.gridTransactions.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridTransactions.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridTransactions.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.gridTransactions.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance32.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(235, Byte), Integer))
        ScrollBarLook1.Appearance = Appearance32
        Me.gridTransactions.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.gridTransactions.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.gridTransactions.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridTransactions.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridTransactions.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.gridTransactions.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridTransactions.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridTransactions.Location = New System.Drawing.Point(0, 0)
        Me.gridTransactions.Name = "gridTransactions"
        Me.gridTransactions.Size = New System.Drawing.Size(600, 400)
        Me.gridTransactions.TabIndex = 227
        Me.gridTransactions.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Invoices
        '
        Me.Invoices.DBSaveReload = True
        '
        'InvoiceDetails
        '
        Me.InvoiceDetails.DBSaveReload = True
        Me.InvoiceDetails.InvoiceID = CType(0, Long)
        Me.InvoiceDetails.RestrictionCheck = Nothing
        '
        'ucOrderList
        '
        Me.Controls.Add(Me.gridTransactions)
        Me.Name = "ucOrderList"
        Me.Size = New System.Drawing.Size(600, 400)
        CType(Me.gridTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
