<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucPurchaseOrderRcv
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("InventoryDetailList", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayVendorPrice", -1, Nothing, 19832579, 9, 0)
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResidentTaxAmount")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UnitRcvTotalAmount")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBSaveReload")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("QtyShipped")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UnitPrice")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SalePiecesPerUnit")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TaxRatePercent")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ProductOrderCode")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResidentQtyRequested")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PurchaseGroupName")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TaxRate")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResidentPrice")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResidentTotalAmount")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UnitsOrdered", -1, Nothing, 19832579, 3, 0)
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UnitsReceived", -1, Nothing, 19832579, 5, 0)
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LineMessage")
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateReceived")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("QtyOrdered")
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CustomerEntityID")
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PurchaseNameSpanish")
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayResidentPrice")
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RequestQty")
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionID")
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ProductID")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InventoryDetailID")
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CustomerSiteID")
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Type")
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PurchaseGroupCode")
        Dim UltraGridColumn32 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn33 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SKU", -1, Nothing, 19832579, 1, 0)
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn34 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PurchaseName", -1, Nothing, 19832579, 2, 0)
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn35 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("VendorPrice")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn36 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn37 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResidentSubTotalAmount")
        Dim UltraGridColumn38 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UnitOrderTotalAmount")
        Dim UltraGridColumn39 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PurchaseUnit")
        Dim UltraGridColumn40 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayPurchaseUnit", -1, Nothing, 19832579, 4, 0)
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn41 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("QtyReceived", -1, Nothing, 19832579, 8, 0)
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn42 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("VendorProductID")
        Dim UltraGridColumn43 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateOrdered")
        Dim UltraGridColumn44 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Account", 0)
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn45 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Code", 1, Nothing, 19832579, 0, 0, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn46 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UnitCost", 2, Nothing, 19832579, 6, 0)
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn47 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SubTotal", 3, Nothing, 19832579, 7, 0)
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridGroup1 As Infragistics.Win.UltraWinGrid.UltraGridGroup = New Infragistics.Win.UltraWinGrid.UltraGridGroup("Receipt", 19832579)
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucPurchaseOrderRcv))
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.nmAmount = New ucIntegerEdit()
        Me.gridPO = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdHelp = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtComment = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblVendorName = New Infragistics.Win.Misc.UltraLabel()
        Me.picClosed = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.lblClosed = New Infragistics.Win.Misc.UltraLabel()
        Me.dtDateReceived = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.lblDateReceived = New Infragistics.Win.Misc.UltraLabel()
        Me.lblChangeDate = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmPONumber = New ucIntegerEdit()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmInvoiceID = New ucIntegerEdit()
        Me.lblTotalCost = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblImport = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.nmAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridPO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDateReceived, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmPONumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmInvoiceID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'nmAmount
        '
        Me.nmAmount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance1.ForeColor = System.Drawing.Color.Black
        Appearance1.TextHAlignAsString = "Right"
        Appearance1.TextVAlignAsString = "Bottom"
        Me.nmAmount.Appearance = Appearance1
        Me.nmAmount.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.nmAmount.CurrencyDisplay = True
        Me.nmAmount.DisplayZero = False
        Me.nmAmount.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.nmAmount.ForeColor = System.Drawing.Color.Black
        Me.nmAmount.Location = New System.Drawing.Point(680, 552)
        Me.nmAmount.MaxValue = 1000000.0R
        Me.nmAmount.MinValue = 0R
        Me.nmAmount.Name = "nmAmount"
        Me.nmAmount.Size = New System.Drawing.Size(72, 17)
        Me.nmAmount.TabIndex = 295
        Me.nmAmount.Text = "$0.00"
        Me.nmAmount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmAmount.Value = 0L
        Me.nmAmount.Visible = False
        '
        'gridPO
        '
        Me.gridPO.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridPO.Cursor = System.Windows.Forms.Cursors.Default
        Appearance2.BackColor = System.Drawing.Color.White
        Me.gridPO.DisplayLayout.Appearance = Appearance2
        Me.gridPO.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand1.ColHeaderLines = 2
        UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance3.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance3.TextHAlignAsString = "Right"
        UltraGridColumn1.CellAppearance = Appearance3
        UltraGridColumn1.Header.Caption = "Piece" & vbCrLf & "Price"
        UltraGridColumn1.MaxWidth = 65
        UltraGridColumn1.MinWidth = 65
        UltraGridColumn1.TabStop = False
        UltraGridColumn2.Header.VisiblePosition = 20
        UltraGridColumn3.Header.VisiblePosition = 1
        UltraGridColumn4.Header.VisiblePosition = 5
        UltraGridColumn5.Header.VisiblePosition = 2
        UltraGridColumn6.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance4.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn6.CellAppearance = Appearance4
        UltraGridColumn6.Header.VisiblePosition = 24
        UltraGridColumn6.Hidden = True
        UltraGridColumn6.TabStop = False
        UltraGridColumn7.Header.VisiblePosition = 3
        UltraGridColumn8.Header.VisiblePosition = 9
        UltraGridColumn9.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance5.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance5.TextHAlignAsString = "Center"
        UltraGridColumn9.CellAppearance = Appearance5
        UltraGridColumn9.Header.Caption = "Pieces" & vbCrLf & "Per Unit"
        UltraGridColumn9.Header.VisiblePosition = 6
        UltraGridColumn9.MaxWidth = 55
        UltraGridColumn9.MinWidth = 55
        UltraGridColumn9.TabStop = False
        UltraGridColumn9.Width = 55
        UltraGridColumn10.Header.VisiblePosition = 13
        UltraGridColumn11.Header.VisiblePosition = 15
        UltraGridColumn12.Header.VisiblePosition = 7
        UltraGridColumn13.Header.VisiblePosition = 8
        UltraGridColumn14.Header.VisiblePosition = 22
        UltraGridColumn15.Header.VisiblePosition = 39
        UltraGridColumn16.Header.VisiblePosition = 11
        UltraGridColumn17.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance6.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance6.TextHAlignAsString = "Center"
        UltraGridColumn17.CellAppearance = Appearance6
        UltraGridColumn17.Header.Caption = "Buy" & vbCrLf & "Qty"
        UltraGridColumn17.MaxWidth = 55
        UltraGridColumn17.MinWidth = 55
        UltraGridColumn17.TabStop = False
        Appearance7.TextHAlignAsString = "Center"
        UltraGridColumn18.CellAppearance = Appearance7
        UltraGridColumn18.Header.Caption = "Units" & vbCrLf & "Received"
        UltraGridColumn18.MaxWidth = 65
        UltraGridColumn18.MinWidth = 65
        UltraGridColumn18.Width = 65
        UltraGridColumn19.Header.VisiblePosition = 42
        UltraGridColumn20.Header.VisiblePosition = 25
        UltraGridColumn21.Header.VisiblePosition = 26
        UltraGridColumn22.Header.VisiblePosition = 21
        UltraGridColumn23.Header.VisiblePosition = 18
        UltraGridColumn24.Header.VisiblePosition = 29
        UltraGridColumn25.Header.VisiblePosition = 19
        UltraGridColumn26.Header.VisiblePosition = 32
        UltraGridColumn27.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance8.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn27.CellAppearance = Appearance8
        UltraGridColumn27.Header.VisiblePosition = 28
        UltraGridColumn27.TabStop = False
        UltraGridColumn28.Header.VisiblePosition = 37
        UltraGridColumn29.Header.VisiblePosition = 38
        UltraGridColumn30.Header.VisiblePosition = 23
        UltraGridColumn31.Header.VisiblePosition = 27
        UltraGridColumn32.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance9.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn32.CellAppearance = Appearance9
        UltraGridColumn32.Header.VisiblePosition = 30
        UltraGridColumn32.Hidden = True
        UltraGridColumn32.TabStop = False
        UltraGridColumn33.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance10.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance10.TextHAlignAsString = "Center"
        UltraGridColumn33.CellAppearance = Appearance10
        UltraGridColumn33.MaxWidth = 100
        UltraGridColumn33.Width = 78
        UltraGridColumn34.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance11.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance11.TextHAlignAsString = "Left"
        UltraGridColumn34.CellAppearance = Appearance11
        UltraGridColumn34.Header.Caption = "Vendor's Description"
        UltraGridColumn34.TabStop = False
        UltraGridColumn34.Width = 161
        UltraGridColumn35.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance12.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn35.CellAppearance = Appearance12
        UltraGridColumn35.Header.VisiblePosition = 10
        UltraGridColumn35.MaxWidth = 65
        UltraGridColumn35.MinWidth = 65
        UltraGridColumn35.TabStop = False
        UltraGridColumn36.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance13.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn36.CellAppearance = Appearance13
        UltraGridColumn36.Header.VisiblePosition = 14
        UltraGridColumn36.Hidden = True
        UltraGridColumn36.TabStop = False
        UltraGridColumn37.Header.VisiblePosition = 31
        UltraGridColumn38.Header.VisiblePosition = 35
        UltraGridColumn39.Header.VisiblePosition = 12
        UltraGridColumn39.TabStop = False
        UltraGridColumn40.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance14.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance14.TextHAlignAsString = "Center"
        UltraGridColumn40.CellAppearance = Appearance14
        UltraGridColumn40.Header.Caption = "Buy" & vbCrLf & "Unit"
        UltraGridColumn40.MaxWidth = 60
        UltraGridColumn40.MinWidth = 60
        UltraGridColumn40.TabStop = False
        UltraGridColumn40.Width = 60
        UltraGridColumn41.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance15.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance15.TextHAlignAsString = "Center"
        UltraGridColumn41.CellAppearance = Appearance15
        UltraGridColumn41.Header.Caption = "Pieces" & vbCrLf & "Received"
        UltraGridColumn41.MaxWidth = 55
        UltraGridColumn41.MinWidth = 55
        UltraGridColumn41.TabStop = False
        UltraGridColumn42.Header.VisiblePosition = 4
        UltraGridColumn43.Header.VisiblePosition = 43
        UltraGridColumn44.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance16.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGridColumn44.CellAppearance = Appearance16
        UltraGridColumn44.Header.VisiblePosition = 36
        UltraGridColumn44.TabStop = False
        UltraGridColumn44.Width = 493
        UltraGridColumn45.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance17.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance17.TextHAlignAsString = "Center"
        UltraGridColumn45.CellAppearance = Appearance17
        UltraGridColumn45.MaxWidth = 60
        UltraGridColumn45.MinWidth = 60
        UltraGridColumn45.TabStop = False
        UltraGridColumn45.Width = 60
        Appearance18.TextHAlignAsString = "Right"
        UltraGridColumn46.CellAppearance = Appearance18
        UltraGridColumn46.EditorComponent = Me.nmAmount
        UltraGridColumn46.Header.Caption = "Unit" & vbCrLf & "Cost"
        UltraGridColumn46.MaxWidth = 65
        UltraGridColumn46.MinWidth = 65
        Appearance19.TextHAlignAsString = "Right"
        UltraGridColumn47.CellAppearance = Appearance19
        UltraGridColumn47.EditorComponent = Me.nmAmount
        UltraGridColumn47.MaxWidth = 65
        UltraGridColumn47.MinWidth = 65
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21, UltraGridColumn22, UltraGridColumn23, UltraGridColumn24, UltraGridColumn25, UltraGridColumn26, UltraGridColumn27, UltraGridColumn28, UltraGridColumn29, UltraGridColumn30, UltraGridColumn31, UltraGridColumn32, UltraGridColumn33, UltraGridColumn34, UltraGridColumn35, UltraGridColumn36, UltraGridColumn37, UltraGridColumn38, UltraGridColumn39, UltraGridColumn40, UltraGridColumn41, UltraGridColumn42, UltraGridColumn43, UltraGridColumn44, UltraGridColumn45, UltraGridColumn46, UltraGridColumn47})
        UltraGridBand1.GroupHeadersVisible = False
        UltraGridGroup1.Header.Caption = "Order"
        UltraGridGroup1.Key = "Receipt"
        UltraGridBand1.Groups.AddRange(New Infragistics.Win.UltraWinGrid.UltraGridGroup() {UltraGridGroup1})
        Me.gridPO.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridPO.DisplayLayout.LoadStyle = Infragistics.Win.UltraWinGrid.LoadStyle.LoadOnDemand
        Me.gridPO.DisplayLayout.MaxRowScrollRegions = 1
        Me.gridPO.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridPO.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridPO.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Appearance20.BackColor = System.Drawing.Color.Transparent
        Me.gridPO.DisplayLayout.Override.CardAreaAppearance = Appearance20
        Me.gridPO.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        Me.gridPO.DisplayLayout.Override.CellPadding = 3
        Me.gridPO.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance21.BackColor = System.Drawing.Color.FromArgb(120, 148, 231)
        Appearance21.FontData.BoldAsString = "True"
        Appearance21.FontData.Name = "Arial"
        Appearance21.FontData.SizeInPoints = 9.0!
        Appearance21.ForeColor = System.Drawing.Color.White
        Appearance21.ImageBackgroundStyle = CType(3, Infragistics.Win.ImageBackgroundStyle)
        Appearance21.TextHAlignAsString = "Center"
        Me.gridPO.DisplayLayout.Override.HeaderAppearance = Appearance21
        Me.gridPO.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance22.BorderColor = System.Drawing.Color.LightGray
        Appearance22.TextVAlignAsString = "Middle"
        Me.gridPO.DisplayLayout.Override.RowAppearance = Appearance22
        Me.gridPO.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance23.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance23.BorderColor = System.Drawing.Color.Black
        Appearance23.ForeColor = System.Drawing.Color.Black
        Me.gridPO.DisplayLayout.Override.SelectedRowAppearance = Appearance23
        Me.gridPO.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridPO.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridPO.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridPO.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance24.BackColor = System.Drawing.Color.FromArgb(228, 228, 235)
        ScrollBarLook1.Appearance = Appearance24
        Me.gridPO.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.gridPO.DisplayLayout.Scrollbars = CType(2, Infragistics.Win.UltraWinGrid.Scrollbars)
        Me.gridPO.DisplayLayout.ScrollBounds = CType(0, Infragistics.Win.UltraWinGrid.ScrollBounds)
        Me.gridPO.DisplayLayout.ScrollStyle = CType(1, Infragistics.Win.UltraWinGrid.ScrollStyle)
        Me.gridPO.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControlOnLastCell
        Me.gridPO.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridPO.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridPO.Location = New System.Drawing.Point(24, 80)
        Me.gridPO.Name = "gridPO"
        Me.gridPO.Size = New System.Drawing.Size(768, 376)
        Me.gridPO.TabIndex = 0
        Me.gridPO.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance25.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance25.BackColor2 = System.Drawing.Color.RoyalBlue
        Appearance25.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance25.BackGradientStyle = CType(4, Infragistics.Win.GradientStyle)
        Appearance25.ForeColor = System.Drawing.Color.FromArgb(50, 75, 50)
        Me.UltraLabel4.Appearance = Appearance25
        Me.UltraLabel4.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel4.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.UltraLabel4.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(16, 600)
        Me.UltraLabel4.TabIndex = 290
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance26.BackColor = System.Drawing.Color.White
        Appearance26.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance26.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance26.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Appearance26.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel1.Appearance = Appearance26
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(40, 488)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(112, 21)
        Me.UltraLabel1.TabIndex = 289
        Me.UltraLabel1.Text = "Notes:"
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance27.BackColor = System.Drawing.Color.White
        Appearance27.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance27.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance27.ForegroundAlpha = CType(2, Infragistics.Win.Alpha)
        Appearance27.Image = My.Resources.Resources.help2_24
        Appearance27.ImageAlpha = CType(1, Infragistics.Win.Alpha)
        Me.cmdHelp.Appearance = Appearance27
        Me.cmdHelp.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdHelp.Enabled = False
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdHelp.Location = New System.Drawing.Point(336, 552)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(96, 40)
        Me.cmdHelp.TabIndex = 285
        Me.cmdHelp.TabStop = False
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance28.BackColor = System.Drawing.Color.White
        Appearance28.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance28.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance28.ForegroundAlpha = CType(2, Infragistics.Win.Alpha)
        Appearance28.Image = My.Resources.Resources.delete24
        Appearance28.ImageAlpha = CType(1, Infragistics.Win.Alpha)
        Me.CmdClose.Appearance = Appearance28
        Me.CmdClose.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(464, 552)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 3
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance29.BackColor = System.Drawing.Color.White
        Appearance29.BackColor2 = System.Drawing.Color.FromArgb(236, 233, 216)
        Appearance29.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Appearance29.ForegroundAlpha = CType(2, Infragistics.Win.Alpha)
        Appearance29.Image = My.Resources.Resources.check24
        Appearance29.ImageAlpha = CType(1, Infragistics.Win.Alpha)
        Me.cmdSave.Appearance = Appearance29
        Me.cmdSave.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(208, 552)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 2
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel5
        '
        Appearance30.BackColor = System.Drawing.Color.White
        Appearance30.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance30.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance30.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Appearance30.ForeColor = System.Drawing.Color.FromArgb(113, 142, 200)
        Appearance30.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance30
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(40, 16)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(593, 24)
        Me.UltraLabel5.TabIndex = 284
        Me.UltraLabel5.Text = "Purchase Order Receipt"
        '
        'txtComment
        '
        Me.txtComment.AcceptsReturn = True
        Me.txtComment.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance31.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.txtComment.Appearance = Appearance31
        Me.txtComment.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtComment.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComment.Location = New System.Drawing.Point(152, 464)
        Me.txtComment.MaxLength = 1000
        Me.txtComment.Multiline = True
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Nullable = False
        Me.txtComment.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComment.Size = New System.Drawing.Size(432, 72)
        Me.txtComment.TabIndex = 1
        Me.txtComment.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel2
        '
        Appearance32.BackColor = System.Drawing.Color.White
        Appearance32.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance32.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance32.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Appearance32.ForeColor = System.Drawing.Color.FromArgb(50, 75, 50)
        Me.UltraLabel2.Appearance = Appearance32
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(800, 600)
        Me.UltraLabel2.TabIndex = 287
        '
        'lblVendorName
        '
        Appearance33.BackColor = System.Drawing.Color.White
        Appearance33.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance33.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance33.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Appearance33.ForeColor = System.Drawing.Color.DimGray
        Me.lblVendorName.Appearance = Appearance33
        Me.lblVendorName.BackColorInternal = System.Drawing.Color.White
        Me.lblVendorName.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVendorName.Location = New System.Drawing.Point(96, 48)
        Me.lblVendorName.Name = "lblVendorName"
        Me.lblVendorName.Size = New System.Drawing.Size(552, 24)
        Me.lblVendorName.TabIndex = 293
        Me.lblVendorName.Text = "Sample Supplier"
        '
        'picClosed
        '
        Me.picClosed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance34.BackColor = System.Drawing.Color.White
        Appearance34.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance34.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance34.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Me.picClosed.Appearance = Appearance34
        Me.picClosed.BorderShadowColor = System.Drawing.Color.Empty
        Me.picClosed.Image = CType(resources.GetObject("picClosed.Image"), Object)
        Me.picClosed.Location = New System.Drawing.Point(664, 8)
        Me.picClosed.Name = "picClosed"
        Me.picClosed.Size = New System.Drawing.Size(23, 23)
        Me.picClosed.TabIndex = 298
        Me.picClosed.Visible = False
        '
        'lblClosed
        '
        Me.lblClosed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance35.BackColor = System.Drawing.Color.White
        Appearance35.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance35.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance35.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Appearance35.ForeColor = System.Drawing.Color.FromArgb(250, 0, 0)
        Appearance35.TextHAlignAsString = "Left"
        Me.lblClosed.Appearance = Appearance35
        Me.lblClosed.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblClosed.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClosed.Location = New System.Drawing.Point(688, 8)
        Me.lblClosed.Name = "lblClosed"
        Me.lblClosed.Size = New System.Drawing.Size(104, 32)
        Me.lblClosed.TabIndex = 297
        Me.lblClosed.Text = "Closed"
        Me.lblClosed.Visible = False
        '
        'dtDateReceived
        '
        Me.dtDateReceived.AllowNull = False
        Me.dtDateReceived.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance36.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.dtDateReceived.Appearance = Appearance36
        Me.dtDateReceived.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtDateReceived.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Appearance37.BackColor = System.Drawing.Color.White
        Appearance37.BackColor2 = System.Drawing.SystemColors.Control
        Appearance37.BackGradientAlignment = CType(1, Infragistics.Win.GradientAlignment)
        Appearance37.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Me.dtDateReceived.DateButtonAppearance = Appearance37
        Me.dtDateReceived.DateButtons.Add(DateButton1)
        Appearance38.BackColor = System.Drawing.Color.White
        Me.dtDateReceived.DropDownAppearance = Appearance38
        Me.dtDateReceived.Format = "MM/dd/yyyy"
        Me.dtDateReceived.Location = New System.Drawing.Point(688, 56)
        Me.dtDateReceived.Name = "dtDateReceived"
        Me.dtDateReceived.NonAutoSizeHeight = 23
        Me.dtDateReceived.Size = New System.Drawing.Size(104, 21)
        Me.dtDateReceived.TabIndex = 299
        Me.dtDateReceived.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtDateReceived.Visible = False
        '
        'lblDateReceived
        '
        Me.lblDateReceived.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance39.BackColor = System.Drawing.Color.White
        Appearance39.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance39.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance39.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Appearance39.ForeColor = System.Drawing.Color.DimGray
        Appearance39.TextVAlignAsString = "Middle"
        Me.lblDateReceived.Appearance = Appearance39
        Me.lblDateReceived.BackColorInternal = System.Drawing.Color.White
        Me.lblDateReceived.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateReceived.Location = New System.Drawing.Point(560, 56)
        Me.lblDateReceived.Name = "lblDateReceived"
        Me.lblDateReceived.Size = New System.Drawing.Size(104, 21)
        Me.lblDateReceived.TabIndex = 300
        Me.lblDateReceived.Text = "Date Received:"
        Me.lblDateReceived.Visible = False
        '
        'lblChangeDate
        '
        Me.lblChangeDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance40.BackColor = System.Drawing.Color.White
        Appearance40.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance40.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance40.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Appearance40.ForeColor = System.Drawing.Color.FromArgb(63, 92, 150)
        Appearance40.TextHAlignAsString = "Right"
        Appearance40.TextVAlignAsString = "Middle"
        Me.lblChangeDate.Appearance = Appearance40
        Me.lblChangeDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance41.ForeColor = System.Drawing.Color.FromArgb(113, 142, 200)
        Me.lblChangeDate.HotTrackAppearance = Appearance41
        Me.lblChangeDate.Location = New System.Drawing.Point(728, 56)
        Me.lblChangeDate.Name = "lblChangeDate"
        Me.lblChangeDate.Size = New System.Drawing.Size(64, 24)
        Me.lblChangeDate.TabIndex = 301
        Me.lblChangeDate.Text = "Backdate"
        Me.lblChangeDate.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.lblChangeDate.Visible = False
        '
        'UltraLabel3
        '
        Me.UltraLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance42.BackColor = System.Drawing.Color.White
        Appearance42.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance42.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance42.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Appearance42.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel3.Appearance = Appearance42
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(560, 32)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(112, 21)
        Me.UltraLabel3.TabIndex = 303
        Me.UltraLabel3.Text = "PO Number:"
        '
        'nmPONumber
        '
        Me.nmPONumber.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance43.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance43.ForeColor = System.Drawing.Color.Black
        Appearance43.TextHAlignAsString = "Right"
        Me.nmPONumber.Appearance = Appearance43
        Me.nmPONumber.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmPONumber.CurrencyDisplay = False
        Me.nmPONumber.DisplayZero = False
        Me.nmPONumber.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmPONumber.ForeColor = System.Drawing.Color.Black
        Me.nmPONumber.Location = New System.Drawing.Point(688, 32)
        Me.nmPONumber.MaxValue = 9999999.0R
        Me.nmPONumber.MinValue = 0R
        Me.nmPONumber.Name = "nmPONumber"
        Me.nmPONumber.Size = New System.Drawing.Size(80, 22)
        Me.nmPONumber.TabIndex = 302
        Me.nmPONumber.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmPONumber.Value = 0L
        '
        'UltraLabel6
        '
        Me.UltraLabel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance44.BackColor = System.Drawing.Color.White
        Appearance44.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance44.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance44.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Appearance44.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel6.Appearance = Appearance44
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel6.Location = New System.Drawing.Point(384, 32)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(78, 21)
        Me.UltraLabel6.TabIndex = 305
        Me.UltraLabel6.Text = "Invoice ID:"
        '
        'nmInvoiceID
        '
        Me.nmInvoiceID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance45.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Appearance45.ForeColor = System.Drawing.Color.Black
        Appearance45.TextHAlignAsString = "Right"
        Me.nmInvoiceID.Appearance = Appearance45
        Me.nmInvoiceID.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmInvoiceID.CurrencyDisplay = False
        Me.nmInvoiceID.DisplayZero = False
        Me.nmInvoiceID.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmInvoiceID.ForeColor = System.Drawing.Color.Black
        Me.nmInvoiceID.Location = New System.Drawing.Point(472, 32)
        Me.nmInvoiceID.MaxValue = 9999999.0R
        Me.nmInvoiceID.MinValue = 0R
        Me.nmInvoiceID.Name = "nmInvoiceID"
        Me.nmInvoiceID.Size = New System.Drawing.Size(80, 22)
        Me.nmInvoiceID.TabIndex = 304
        Me.nmInvoiceID.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.nmInvoiceID.Value = 0L
        '
        'lblTotalCost
        '
        Me.lblTotalCost.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance46.BackColor = System.Drawing.Color.White
        Appearance46.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance46.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance46.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Appearance46.ForeColor = System.Drawing.Color.DimGray
        Appearance46.TextHAlignAsString = "Right"
        Me.lblTotalCost.Appearance = Appearance46
        Me.lblTotalCost.BackColorInternal = System.Drawing.Color.White
        Me.lblTotalCost.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalCost.Location = New System.Drawing.Point(672, 464)
        Me.lblTotalCost.Name = "lblTotalCost"
        Me.lblTotalCost.Size = New System.Drawing.Size(120, 21)
        Me.lblTotalCost.TabIndex = 319
        Me.lblTotalCost.Text = "$0.00"
        '
        'UltraLabel7
        '
        Me.UltraLabel7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance47.BackColor = System.Drawing.Color.White
        Appearance47.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance47.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance47.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Appearance47.ForeColor = System.Drawing.Color.DimGray
        Me.UltraLabel7.Appearance = Appearance47
        Me.UltraLabel7.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel7.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel7.Location = New System.Drawing.Point(608, 464)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(80, 21)
        Me.UltraLabel7.TabIndex = 318
        Me.UltraLabel7.Text = "Total:"
        '
        'lblImport
        '
        Me.lblImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance48.BackColor = System.Drawing.Color.White
        Appearance48.BackColor2 = System.Drawing.Color.FromArgb(241, 239, 226)
        Appearance48.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance48.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Appearance48.ForeColor = System.Drawing.Color.FromArgb(63, 92, 150)
        Appearance48.TextHAlignAsString = "Left"
        Appearance48.TextVAlignAsString = "Middle"
        Me.lblImport.Appearance = Appearance48
        Me.lblImport.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance49.ForeColor = System.Drawing.Color.FromArgb(113, 142, 200)
        Me.lblImport.HotTrackAppearance = Appearance49
        Me.lblImport.Location = New System.Drawing.Point(24, 456)
        Me.lblImport.Name = "lblImport"
        Me.lblImport.Size = New System.Drawing.Size(64, 24)
        Me.lblImport.TabIndex = 320
        Me.lblImport.Text = "Import"
        Me.lblImport.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.lblImport.Visible = False
        '
        'ucPurchaseOrderRcv
        '
        Me.Controls.Add(Me.lblImport)
        Me.Controls.Add(Me.lblTotalCost)
        Me.Controls.Add(Me.UltraLabel7)
        Me.Controls.Add(Me.UltraLabel6)
        Me.Controls.Add(Me.nmInvoiceID)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.nmPONumber)
        Me.Controls.Add(Me.lblChangeDate)
        Me.Controls.Add(Me.lblDateReceived)
        Me.Controls.Add(Me.dtDateReceived)
        Me.Controls.Add(Me.picClosed)
        Me.Controls.Add(Me.lblClosed)
        Me.Controls.Add(Me.nmAmount)
        Me.Controls.Add(Me.lblVendorName)
        Me.Controls.Add(Me.gridPO)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.txtComment)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Name = "ucPurchaseOrderRcv"
        Me.Size = New System.Drawing.Size(800, 600)
        CType(Me.nmAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridPO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDateReceived, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmPONumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmInvoiceID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents gridPO As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtComment As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents PODetails As libLockdown.InventoryDetailList
    Friend WithEvents lblVendorName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmAmount As ucIntegerEdit
    Friend WithEvents picClosed As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents lblClosed As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtDateReceived As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lblDateReceived As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblChangeDate As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmPONumber As ucIntegerEdit
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmInvoiceID As ucIntegerEdit
    Friend WithEvents lblTotalCost As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblImport As Infragistics.Win.Misc.UltraLabel
End Class
