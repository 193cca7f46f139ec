Partial Public Class ucTransactionList
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TransactionList", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Detail")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayAddType")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CashDrawerID")
        Dim UltraGridColumn53 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionID", -1, Nothing, 183561907, 0, 0, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn54 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserID")
        Dim UltraGridColumn55 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("StationID")
        Dim UltraGridColumn56 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GUIDReference")
        Dim UltraGridColumn57 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ParentTransactionID")
        Dim UltraGridColumn58 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OrigTransactionID")
        Dim UltraGridColumn59 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ProductID")
        Dim UltraGridColumn60 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InventoryDetailID")
        Dim UltraGridColumn61 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PaymentID")
        Dim UltraGridColumn62 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Qty")
        Dim UltraGridColumn63 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReissueNumber")
        Dim UltraGridColumn64 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Type")
        Dim UltraGridColumn65 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("WriteAmount")
        Dim UltraGridColumn234 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InventoryID")
        Dim UltraGridColumn235 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("JobAssignmentID")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayWriteAmount", -1, Nothing, 183561907, 5, 0)
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayDatePostedShort")
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayAdjustAmount")
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayAdjustQty")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AdjustAmount")
        Dim UltraGridColumn73 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ClrAmount")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayClrAmount", -1, Nothing, 183561907, 6, 0)
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UnclearedAmount")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateWritten", -1, Nothing, 183561907, 1, 0)
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateCleared")
        Dim UltraGridColumn89 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsCleared")
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsBankCleared")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsPosted")
        Dim UltraGridColumn91 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsVoided")
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateVoided")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CommentOrig")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DatePosted")
        Dim UltraGridColumn32 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BankAccountID")
        Dim UltraGridColumn34 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AddNumber")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Reference")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AddType")
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BillType")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ComboType")
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BondType")
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SavingsTransferType")
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CheckType")
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ACHType")
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ACHReceiptType")
        Dim UltraGridColumn36 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SettlementType")
        Dim UltraGridColumn37 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InventoryAdjustReasonCode")
        Dim UltraGridColumn38 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrimaryEntityID")
        Dim UltraGridColumn39 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SecEntityID")
        Dim UltraGridColumn40 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ThirdEntityID")
        Dim UltraGridColumn41 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBAccountID")
        Dim UltraGridColumn43 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CRAccountID")
        Dim UltraGridColumn44 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MoneyCountID")
        Dim UltraGridColumn46 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectPriority")
        Dim UltraGridColumn47 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectPercent")
        Dim UltraGridColumn48 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InvoiceID")
        Dim UltraGridColumn50 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepositID")
        Dim UltraGridColumn51 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReconcileID")
        Dim UltraGridColumn52 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CustomerInvoiceReference")
        Dim UltraGridColumn66 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("StashID")
        Dim UltraGridColumn67 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayType")
        Dim UltraGridColumn68 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AutoTransactionID")
        Dim UltraGridColumn69 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CreditOrigTransID")
        Dim UltraGridColumn70 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectionAmountThreshold")
        Dim UltraGridColumn71 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransferID")
        Dim UltraGridColumn72 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PayableTo")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CheckNumber")
        Dim Appearance76 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance77 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayCheckNumber")
        Dim UltraGridColumn74 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsReclaimed")
        Dim UltraGridColumn75 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateReclaimed")
        Dim UltraGridColumn78 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TagUserID")
        Dim UltraGridColumn79 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TagDate")
        Dim UltraGridColumn80 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tag")
        Dim UltraGridColumn87 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayStatus")
        Dim UltraGridColumn236 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim UltraGridColumn237 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim UltraGridColumn238 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim UltraGridColumn239 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn240 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBSaveReload")
        Dim UltraGridColumn100 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Account", 0, Nothing, 183561907, 4, 0)
        Dim UltraGridColumn101 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayTypeText", 1, Nothing, 183561907, 3, 0)
        Dim UltraGridColumn102 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BookingID", 2, Nothing, 183561907, 2, 0)
        Dim UltraGridGroup1 As Infragistics.Win.UltraWinGrid.UltraGridGroup = New Infragistics.Win.UltraWinGrid.UltraGridGroup("Receipt", 183561907)
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucTransactionList))
        Dim Appearance109 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance110 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance111 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance112 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance113 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance114 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance115 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance116 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance117 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance118 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance119 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance120 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance121 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance87 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance89 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance91 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance92 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance93 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance94 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.gridTransactions = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.picViewTriangle = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.menuRegisterView = New System.Windows.Forms.ContextMenu()
        Me.mnuMyTrans = New System.Windows.Forms.MenuItem()
        Me.mnuAnyoneTrans = New System.Windows.Forms.MenuItem()
        Me.mnuFirstDivider = New System.Windows.Forms.MenuItem()
        Me.mnuCurrentBookingID = New System.Windows.Forms.MenuItem()
        Me.mnuAllBookingIDs = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.mnuDateToday = New System.Windows.Forms.MenuItem()
        Me.mnuDatesLast7Days = New System.Windows.Forms.MenuItem()
        Me.mnuDatesLast3Months = New System.Windows.Forms.MenuItem()
        Me.mnuCustomDate = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.mnuBills = New System.Windows.Forms.MenuItem()
        Me.mnuCashDisburse = New System.Windows.Forms.MenuItem()
        Me.mnuChecks = New System.Windows.Forms.MenuItem()
        Me.mnuMoneyReceipts = New System.Windows.Forms.MenuItem()
        Me.mnuReleases = New System.Windows.Forms.MenuItem()
        Me.mnuPayments = New System.Windows.Forms.MenuItem()
        Me.mnuInvoiceBills = New System.Windows.Forms.MenuItem()
        Me.lblView = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblCommentLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.lblUserName = New Infragistics.Win.Misc.UltraLabel()
        Me.lblUserLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.txtOrigNotes = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblReceiptNumber = New Infragistics.Win.Misc.UltraLabel()
        Me.lblReceiptLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.txtReceiptBack = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Fill_Panel = New System.Windows.Forms.Panel()
        Me.pbID = New System.Windows.Forms.ProgressBar()
        Me.pbFace = New System.Windows.Forms.ProgressBar()
        Me.lblVoidCommentLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.lblFullDate = New Infragistics.Win.Misc.UltraLabel()
        Me.lblFullDateLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.lblCashDrawer = New Infragistics.Win.Misc.UltraLabel()
        Me.lblCashDrawerLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.lblDepositor = New Infragistics.Win.Misc.UltraLabel()
        Me.lblDepositorLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.lblTransferred = New Infragistics.Win.Misc.UltraLabel()
        Me.lblTransferredLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.txtVoidComment = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblMoreInformation = New Infragistics.Win.Misc.UltraLabel()
        Me.IDBox = New System.Windows.Forms.PictureBox()
        Me.FaceBox = New System.Windows.Forms.PictureBox()
        Me.Transactions = New libLockdown.TransactionList()
        CType(Me.gridTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOrigNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReceiptBack, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Fill_Panel.SuspendLayout()
        CType(Me.txtVoidComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IDBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FaceBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gridTransactions
        '
        Me.gridTransactions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gridTransactions.Cursor = System.Windows.Forms.Cursors.Default
        Appearance1.BackColor = System.Drawing.Color.White
        Me.gridTransactions.DisplayLayout.Appearance = Appearance1
        Me.gridTransactions.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn1.Header.VisiblePosition = 78
        UltraGridColumn2.Header.VisiblePosition = 77
        UltraGridColumn18.Header.VisiblePosition = 50
        UltraGridColumn53.Header.Caption = "Receipt"
        UltraGridColumn53.MaxWidth = 75
        UltraGridColumn53.MinWidth = 75
        UltraGridColumn53.Width = 75
        UltraGridColumn54.Header.VisiblePosition = 42
        UltraGridColumn54.Hidden = True
        UltraGridColumn55.Header.VisiblePosition = 56
        UltraGridColumn55.Hidden = True
        UltraGridColumn56.Header.VisiblePosition = 66
        UltraGridColumn56.Hidden = True
        UltraGridColumn57.Header.VisiblePosition = 40
        UltraGridColumn57.Hidden = True
        UltraGridColumn58.Header.VisiblePosition = 43
        UltraGridColumn58.Hidden = True
        UltraGridColumn59.Header.VisiblePosition = 38
        UltraGridColumn60.Header.VisiblePosition = 54
        UltraGridColumn61.Header.VisiblePosition = 10
        UltraGridColumn62.Header.VisiblePosition = 79
        UltraGridColumn63.Header.VisiblePosition = 65
        UltraGridColumn63.Hidden = True
        UltraGridColumn64.Header.VisiblePosition = 60
        UltraGridColumn64.Hidden = True
        UltraGridColumn65.Header.VisiblePosition = 57
        UltraGridColumn65.Hidden = True
        UltraGridColumn234.Header.VisiblePosition = 5
        UltraGridColumn235.Header.VisiblePosition = 67
        Appearance31.TextHAlignAsString = "Right"
        UltraGridColumn3.CellAppearance = Appearance31
        UltraGridColumn3.Header.Caption = "Amount"
        UltraGridColumn3.MaxWidth = 100
        UltraGridColumn3.MinWidth = 100
        UltraGridColumn3.Width = 100
        UltraGridColumn25.Header.VisiblePosition = 20
        UltraGridColumn29.Header.VisiblePosition = 62
        UltraGridColumn31.Header.VisiblePosition = 75
        UltraGridColumn4.Header.VisiblePosition = 7
        UltraGridColumn73.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn73.Header.VisiblePosition = 18
        UltraGridColumn73.Hidden = True
        UltraGridColumn73.Width = 67
        UltraGridColumn5.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        Appearance40.TextHAlignAsString = "Right"
        UltraGridColumn5.CellAppearance = Appearance40
        Appearance41.TextHAlignAsString = "Center"
        UltraGridColumn5.Header.Appearance = Appearance41
        UltraGridColumn5.Header.Caption = "Clr Amount"
        UltraGridColumn5.Hidden = True
        UltraGridColumn5.Width = 87
        UltraGridColumn6.Header.VisiblePosition = 37
        UltraGridColumn7.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        Appearance60.TextHAlignAsString = "Center"
        UltraGridColumn7.Header.Appearance = Appearance60
        UltraGridColumn7.Header.Caption = "Date"
        UltraGridColumn7.MaxWidth = 100
        UltraGridColumn7.MinWidth = 100
        UltraGridColumn7.Width = 100
        UltraGridColumn9.Header.VisiblePosition = 14
        UltraGridColumn9.Hidden = True
        Appearance64.TextHAlignAsString = "Center"
        UltraGridColumn89.Header.Appearance = Appearance64
        UltraGridColumn89.Header.Caption = "Clr"
        UltraGridColumn89.Header.VisiblePosition = 30
        UltraGridColumn89.Hidden = True
        UltraGridColumn89.Width = 61
        UltraGridColumn10.Header.VisiblePosition = 44
        UltraGridColumn11.Header.VisiblePosition = 22
        UltraGridColumn91.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        Appearance66.TextHAlignAsString = "Center"
        UltraGridColumn91.CellAppearance = Appearance66
        Appearance67.TextHAlignAsString = "Center"
        UltraGridColumn91.Header.Appearance = Appearance67
        UltraGridColumn91.Header.Caption = "Void"
        UltraGridColumn91.Header.VisiblePosition = 45
        UltraGridColumn91.Hidden = True
        UltraGridColumn91.Width = 78
        UltraGridColumn13.Header.VisiblePosition = 53
        UltraGridColumn13.Hidden = True
        UltraGridColumn14.Header.VisiblePosition = 73
        UltraGridColumn14.Hidden = True
        UltraGridColumn14.Width = 483
        UltraGridColumn17.Header.VisiblePosition = 35
        UltraGridColumn17.Hidden = True
        UltraGridColumn17.Width = 101
        UltraGridColumn32.Header.VisiblePosition = 52
        UltraGridColumn32.Hidden = True
        UltraGridColumn34.Header.VisiblePosition = 70
        UltraGridColumn34.Hidden = True
        UltraGridColumn15.Header.VisiblePosition = 61
        UltraGridColumn19.Header.VisiblePosition = 64
        UltraGridColumn19.Hidden = True
        UltraGridColumn20.Header.VisiblePosition = 69
        UltraGridColumn21.Header.VisiblePosition = 24
        UltraGridColumn23.Header.VisiblePosition = 8
        UltraGridColumn24.Header.VisiblePosition = 29
        UltraGridColumn26.Header.VisiblePosition = 68
        UltraGridColumn28.Header.VisiblePosition = 41
        UltraGridColumn30.Header.VisiblePosition = 21
        UltraGridColumn36.Header.VisiblePosition = 48
        UltraGridColumn37.Header.VisiblePosition = 3
        UltraGridColumn38.Header.VisiblePosition = 59
        UltraGridColumn38.Hidden = True
        UltraGridColumn39.Header.VisiblePosition = 15
        UltraGridColumn39.Hidden = True
        UltraGridColumn40.Header.VisiblePosition = 19
        UltraGridColumn41.Header.VisiblePosition = 1
        UltraGridColumn43.Header.VisiblePosition = 74
        UltraGridColumn44.Header.VisiblePosition = 0
        UltraGridColumn44.Hidden = True
        UltraGridColumn46.Header.VisiblePosition = 72
        UltraGridColumn46.Hidden = True
        UltraGridColumn46.Width = 119
        UltraGridColumn47.Header.VisiblePosition = 34
        UltraGridColumn47.Hidden = True
        UltraGridColumn47.Width = 169
        UltraGridColumn48.Header.VisiblePosition = 49
        UltraGridColumn48.Hidden = True
        UltraGridColumn48.Width = 151
        UltraGridColumn50.Header.VisiblePosition = 39
        UltraGridColumn51.Header.VisiblePosition = 26
        UltraGridColumn52.Header.VisiblePosition = 58
        UltraGridColumn66.Header.VisiblePosition = 63
        UltraGridColumn67.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn67.Header.Caption = "Type"
        UltraGridColumn67.Header.VisiblePosition = 13
        UltraGridColumn67.MaxWidth = 100
        UltraGridColumn67.MinWidth = 100
        UltraGridColumn68.Header.VisiblePosition = 16
        UltraGridColumn69.Header.VisiblePosition = 9
        UltraGridColumn70.Header.VisiblePosition = 71
        UltraGridColumn71.Header.VisiblePosition = 4
        UltraGridColumn72.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn72.Header.Caption = "Paid To"
        UltraGridColumn72.Header.VisiblePosition = 32
        UltraGridColumn72.Hidden = True
        UltraGridColumn72.Width = 278
        UltraGridColumn8.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        Appearance76.TextHAlignAsString = "Right"
        UltraGridColumn8.CellAppearance = Appearance76
        Appearance77.TextHAlignAsString = "Center"
        UltraGridColumn8.Header.Appearance = Appearance77
        UltraGridColumn8.Header.Caption = "Number"
        UltraGridColumn8.Header.VisiblePosition = 11
        UltraGridColumn8.Hidden = True
        UltraGridColumn8.Width = 83
        UltraGridColumn16.Header.VisiblePosition = 28
        UltraGridColumn74.Header.VisiblePosition = 46
        UltraGridColumn74.Hidden = True
        UltraGridColumn75.Header.VisiblePosition = 51
        UltraGridColumn75.Hidden = True
        UltraGridColumn78.Header.VisiblePosition = 76
        UltraGridColumn79.Header.VisiblePosition = 27
        UltraGridColumn80.Header.VisiblePosition = 33
        UltraGridColumn87.Header.VisiblePosition = 47
        UltraGridColumn236.Header.VisiblePosition = 31
        UltraGridColumn236.Hidden = True
        UltraGridColumn237.Header.VisiblePosition = 36
        UltraGridColumn237.Hidden = True
        UltraGridColumn238.Header.VisiblePosition = 55
        UltraGridColumn238.Hidden = True
        UltraGridColumn239.Header.VisiblePosition = 6
        UltraGridColumn240.Header.VisiblePosition = 12
        UltraGridColumn100.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn100.Width = 106
        UltraGridColumn101.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn101.Header.Caption = "Type"
        UltraGridColumn101.MaxWidth = 100
        UltraGridColumn101.MinWidth = 100
        UltraGridColumn101.Width = 100
        UltraGridColumn102.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn102.Hidden = True
        UltraGridColumn102.MaxWidth = 100
        UltraGridColumn102.MinWidth = 100
        UltraGridColumn102.Width = 100
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn18, UltraGridColumn53, UltraGridColumn54, UltraGridColumn55, UltraGridColumn56, UltraGridColumn57, UltraGridColumn58, UltraGridColumn59, UltraGridColumn60, UltraGridColumn61, UltraGridColumn62, UltraGridColumn63, UltraGridColumn64, UltraGridColumn65, UltraGridColumn234, UltraGridColumn235, UltraGridColumn3, UltraGridColumn25, UltraGridColumn29, UltraGridColumn31, UltraGridColumn4, UltraGridColumn73, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn9, UltraGridColumn89, UltraGridColumn10, UltraGridColumn11, UltraGridColumn91, UltraGridColumn13, UltraGridColumn14, UltraGridColumn17, UltraGridColumn32, UltraGridColumn34, UltraGridColumn15, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21, UltraGridColumn23, UltraGridColumn24, UltraGridColumn26, UltraGridColumn28, UltraGridColumn30, UltraGridColumn36, UltraGridColumn37, UltraGridColumn38, UltraGridColumn39, UltraGridColumn40, UltraGridColumn41, UltraGridColumn43, UltraGridColumn44, UltraGridColumn46, UltraGridColumn47, UltraGridColumn48, UltraGridColumn50, UltraGridColumn51, UltraGridColumn52, UltraGridColumn66, UltraGridColumn67, UltraGridColumn68, UltraGridColumn69, UltraGridColumn70, UltraGridColumn71, UltraGridColumn72, UltraGridColumn8, UltraGridColumn16, UltraGridColumn74, UltraGridColumn75, UltraGridColumn78, UltraGridColumn79, UltraGridColumn80, UltraGridColumn87, UltraGridColumn236, UltraGridColumn237, UltraGridColumn238, UltraGridColumn239, UltraGridColumn240, UltraGridColumn100, UltraGridColumn101, UltraGridColumn102})
        UltraGridBand1.GroupHeadersVisible = False
        UltraGridGroup1.Header.Caption = "Transactions"
        UltraGridGroup1.Key = "Receipt"
        UltraGridBand1.Groups.AddRange(New Infragistics.Win.UltraWinGrid.UltraGridGroup() {UltraGridGroup1})
        Me.gridTransactions.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridTransactions.DisplayLayout.LoadStyle = Infragistics.Win.UltraWinGrid.LoadStyle.LoadOnDemand
        Me.gridTransactions.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridTransactions.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridTransactions.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridTransactions.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance10.BackColor = System.Drawing.Color.Transparent
        Me.gridTransactions.DisplayLayout.Override.CardAreaAppearance = Appearance10
        Me.gridTransactions.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridTransactions.DisplayLayout.Override.CellPadding = 0
        Me.gridTransactions.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance11.FontData.BoldAsString = "True"
        Appearance11.FontData.Name = "Arial"
        Appearance11.FontData.SizeInPoints = 10.0!
        Appearance11.ForeColor = System.Drawing.Color.White
        Appearance11.TextHAlignAsString = "Center"
        Me.gridTransactions.DisplayLayout.Override.HeaderAppearance = Appearance11
        Me.gridTransactions.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance46.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.gridTransactions.DisplayLayout.Override.RowAlternateAppearance = Appearance46
        Appearance48.BorderColor = System.Drawing.Color.LightGray
        Appearance48.TextVAlignAsString = "Middle"
        Me.gridTransactions.DisplayLayout.Override.RowAppearance = Appearance48
        Me.gridTransactions.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance37.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance37.BorderColor = System.Drawing.Color.Black
        Appearance37.ForeColor = System.Drawing.Color.Black
        Me.gridTransactions.DisplayLayout.Override.SelectedRowAppearance = Appearance37
        Me.gridTransactions.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridTransactions.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridTransactions.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Me.gridTransactions.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance33.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(235, Byte), Integer))
        ScrollBarLook1.Appearance = Appearance33
        Me.gridTransactions.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.gridTransactions.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.gridTransactions.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.gridTransactions.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridTransactions.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.gridTransactions.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridTransactions.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridTransactions.Location = New System.Drawing.Point(0, 40)
        Me.gridTransactions.Name = "gridTransactions"
        Me.gridTransactions.Size = New System.Drawing.Size(600, 280)
        Me.gridTransactions.TabIndex = 224
        Me.gridTransactions.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'picViewTriangle
        '
        Appearance30.BackColor = System.Drawing.Color.White
        Appearance30.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance30.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.picViewTriangle.Appearance = Appearance30
        Me.picViewTriangle.BorderShadowColor = System.Drawing.Color.Empty
        Me.picViewTriangle.ContextMenu = Me.menuRegisterView
        Me.picViewTriangle.Image = resources.GetObject("picViewTriangle.Image")
        Me.picViewTriangle.Location = New System.Drawing.Point(8, 12)
        Me.picViewTriangle.Name = "picViewTriangle"
        Me.picViewTriangle.Size = New System.Drawing.Size(23, 23)
        Me.picViewTriangle.TabIndex = 222
        '
        'menuRegisterView
        '
        Me.menuRegisterView.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuMyTrans, Me.mnuAnyoneTrans, Me.mnuFirstDivider, Me.mnuCurrentBookingID, Me.mnuAllBookingIDs, Me.MenuItem3, Me.mnuDateToday, Me.mnuDatesLast7Days, Me.mnuDatesLast3Months, Me.mnuCustomDate, Me.MenuItem8, Me.mnuBills, Me.mnuCashDisburse, Me.mnuChecks, Me.mnuMoneyReceipts, Me.mnuReleases, Me.mnuPayments, Me.mnuInvoiceBills})
        '
        'mnuMyTrans
        '
        Me.mnuMyTrans.Checked = True
        Me.mnuMyTrans.DefaultItem = True
        Me.mnuMyTrans.Index = 0
        Me.mnuMyTrans.RadioCheck = True
        Me.mnuMyTrans.Text = "My transactions"
        '
        'mnuAnyoneTrans
        '
        Me.mnuAnyoneTrans.Index = 1
        Me.mnuAnyoneTrans.RadioCheck = True
        Me.mnuAnyoneTrans.Text = "Anyone's transactions"
        '
        'mnuFirstDivider
        '
        Me.mnuFirstDivider.Index = 2
        Me.mnuFirstDivider.Text = "-"
        Me.mnuFirstDivider.Visible = False
        '
        'mnuCurrentBookingID
        '
        Me.mnuCurrentBookingID.Checked = True
        Me.mnuCurrentBookingID.Index = 3
        Me.mnuCurrentBookingID.RadioCheck = True
        Me.mnuCurrentBookingID.Text = "Current Booking ID"
        Me.mnuCurrentBookingID.Visible = False
        '
        'mnuAllBookingIDs
        '
        Me.mnuAllBookingIDs.Index = 4
        Me.mnuAllBookingIDs.RadioCheck = True
        Me.mnuAllBookingIDs.Text = "All Booking IDs"
        Me.mnuAllBookingIDs.Visible = False
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 5
        Me.MenuItem3.Text = "-"
        '
        'mnuDateToday
        '
        Me.mnuDateToday.Checked = True
        Me.mnuDateToday.Index = 6
        Me.mnuDateToday.RadioCheck = True
        Me.mnuDateToday.Text = "Today"
        '
        'mnuDatesLast7Days
        '
        Me.mnuDatesLast7Days.Index = 7
        Me.mnuDatesLast7Days.RadioCheck = True
        Me.mnuDatesLast7Days.Text = "Last 7 Days"
        '
        'mnuDatesLast3Months
        '
        Me.mnuDatesLast3Months.Index = 8
        Me.mnuDatesLast3Months.RadioCheck = True
        Me.mnuDatesLast3Months.Text = "Last 30 days"
        '
        'mnuCustomDate
        '
        Me.mnuCustomDate.Index = 9
        Me.mnuCustomDate.RadioCheck = True
        Me.mnuCustomDate.Text = "All Dates"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 10
        Me.MenuItem8.Text = "-"
        '
        'mnuBills
        '
        Me.mnuBills.Checked = True
        Me.mnuBills.Index = 11
        Me.mnuBills.Text = "Bills"
        '
        'mnuCashDisburse
        '
        Me.mnuCashDisburse.Checked = True
        Me.mnuCashDisburse.Index = 12
        Me.mnuCashDisburse.Text = "Cash Disbursements"
        '
        'mnuChecks
        '
        Me.mnuChecks.Checked = True
        Me.mnuChecks.Index = 13
        Me.mnuChecks.Text = "Checks"
        '
        'mnuMoneyReceipts
        '
        Me.mnuMoneyReceipts.Checked = True
        Me.mnuMoneyReceipts.Index = 14
        Me.mnuMoneyReceipts.Text = "Money Receipts"
        '
        'mnuReleases
        '
        Me.mnuReleases.Checked = True
        Me.mnuReleases.Index = 15
        Me.mnuReleases.Text = "Releases/Opens"
        '
        'mnuPayments
        '
        Me.mnuPayments.Checked = True
        Me.mnuPayments.Index = 16
        Me.mnuPayments.Text = "Payments"
        '
        'mnuInvoiceBills
        '
        Me.mnuInvoiceBills.Index = 17
        Me.mnuInvoiceBills.Text = "Invoice Bills"
        '
        'lblView
        '
        Me.lblView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance109.BackColor = System.Drawing.Color.White
        Appearance109.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance109.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance109.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance109.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance109.TextVAlignAsString = "Middle"
        Me.lblView.Appearance = Appearance109
        Me.lblView.ContextMenu = Me.menuRegisterView
        Me.lblView.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance110.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblView.HotTrackAppearance = Appearance110
        Me.lblView.Location = New System.Drawing.Point(32, 7)
        Me.lblView.Name = "lblView"
        Me.lblView.Size = New System.Drawing.Size(528, 33)
        Me.lblView.TabIndex = 223
        Me.lblView.Text = "View:  All check transactions"
        Me.lblView.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'UltraLabel1
        '
        Appearance111.BackColor = System.Drawing.Color.White
        Appearance111.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance111.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance111.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance111.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance111
        Me.UltraLabel1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(600, 408)
        Me.UltraLabel1.TabIndex = 225
        '
        'lblCommentLabel
        '
        Me.lblCommentLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance69.BackColor = System.Drawing.Color.RoyalBlue
        Appearance69.ForeColor = System.Drawing.Color.White
        Me.lblCommentLabel.Appearance = Appearance69
        Me.lblCommentLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommentLabel.Location = New System.Drawing.Point(8, 352)
        Me.lblCommentLabel.Name = "lblCommentLabel"
        Me.lblCommentLabel.Size = New System.Drawing.Size(80, 16)
        Me.lblCommentLabel.TabIndex = 272
        Me.lblCommentLabel.Text = "Comment:"
        '
        'lblUserName
        '
        Me.lblUserName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance59.BackColor = System.Drawing.Color.RoyalBlue
        Appearance59.ForeColor = System.Drawing.Color.White
        Me.lblUserName.Appearance = Appearance59
        Me.lblUserName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserName.Location = New System.Drawing.Point(240, 328)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(144, 16)
        Me.lblUserName.TabIndex = 267
        Me.lblUserName.Text = "John Doe"
        '
        'lblUserLabel
        '
        Me.lblUserLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance44.BackColor = System.Drawing.Color.RoyalBlue
        Appearance44.ForeColor = System.Drawing.Color.White
        Me.lblUserLabel.Appearance = Appearance44
        Me.lblUserLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserLabel.Location = New System.Drawing.Point(152, 328)
        Me.lblUserLabel.Name = "lblUserLabel"
        Me.lblUserLabel.Size = New System.Drawing.Size(80, 16)
        Me.lblUserLabel.TabIndex = 266
        Me.lblUserLabel.Text = "Entered By:"
        '
        'txtOrigNotes
        '
        Me.txtOrigNotes.AcceptsReturn = True
        Me.txtOrigNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance112.BackColor = System.Drawing.Color.RoyalBlue
        Appearance112.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance112.ForeColor = System.Drawing.Color.White
        Me.txtOrigNotes.Appearance = Appearance112
        Me.txtOrigNotes.BackColor = System.Drawing.Color.RoyalBlue
        Me.txtOrigNotes.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.txtOrigNotes.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrigNotes.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtOrigNotes.Location = New System.Drawing.Point(88, 352)
        Me.txtOrigNotes.Multiline = True
        Me.txtOrigNotes.Name = "txtOrigNotes"
        Me.txtOrigNotes.Nullable = False
        Me.txtOrigNotes.ReadOnly = True
        Me.txtOrigNotes.Size = New System.Drawing.Size(296, 48)
        Me.txtOrigNotes.TabIndex = 262
        Me.txtOrigNotes.TabStop = False
        Me.txtOrigNotes.Text = "ORIGINAL TRANSACTION COMMENTS."
        Me.txtOrigNotes.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.txtOrigNotes.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblReceiptNumber
        '
        Me.lblReceiptNumber.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance113.BackColor = System.Drawing.Color.RoyalBlue
        Appearance113.ForeColor = System.Drawing.Color.White
        Me.lblReceiptNumber.Appearance = Appearance113
        Me.lblReceiptNumber.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReceiptNumber.Location = New System.Drawing.Point(88, 328)
        Me.lblReceiptNumber.Name = "lblReceiptNumber"
        Me.lblReceiptNumber.Size = New System.Drawing.Size(64, 16)
        Me.lblReceiptNumber.TabIndex = 261
        Me.lblReceiptNumber.Text = "1000"
        '
        'lblReceiptLabel
        '
        Me.lblReceiptLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance114.BackColor = System.Drawing.Color.RoyalBlue
        Appearance114.ForeColor = System.Drawing.Color.White
        Me.lblReceiptLabel.Appearance = Appearance114
        Me.lblReceiptLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReceiptLabel.Location = New System.Drawing.Point(8, 328)
        Me.lblReceiptLabel.Name = "lblReceiptLabel"
        Me.lblReceiptLabel.Size = New System.Drawing.Size(80, 16)
        Me.lblReceiptLabel.TabIndex = 260
        Me.lblReceiptLabel.Text = "Receipt #:"
        '
        'txtReceiptBack
        '
        Me.txtReceiptBack.AcceptsReturn = True
        Me.txtReceiptBack.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance115.BackColor = System.Drawing.Color.RoyalBlue
        Appearance115.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance115.ForeColor = System.Drawing.Color.White
        Me.txtReceiptBack.Appearance = Appearance115
        Me.txtReceiptBack.BackColor = System.Drawing.Color.RoyalBlue
        Me.txtReceiptBack.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.txtReceiptBack.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReceiptBack.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtReceiptBack.Location = New System.Drawing.Point(0, 320)
        Me.txtReceiptBack.Multiline = True
        Me.txtReceiptBack.Name = "txtReceiptBack"
        Me.txtReceiptBack.Nullable = False
        Me.txtReceiptBack.ReadOnly = True
        Me.txtReceiptBack.Size = New System.Drawing.Size(768, 88)
        Me.txtReceiptBack.TabIndex = 263
        Me.txtReceiptBack.TabStop = False
        Me.txtReceiptBack.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Fill_Panel
        '
        Me.Fill_Panel.Controls.Add(Me.pbID)
        Me.Fill_Panel.Controls.Add(Me.pbFace)
        Me.Fill_Panel.Controls.Add(Me.lblVoidCommentLabel)
        Me.Fill_Panel.Controls.Add(Me.lblFullDate)
        Me.Fill_Panel.Controls.Add(Me.lblFullDateLabel)
        Me.Fill_Panel.Controls.Add(Me.lblCashDrawer)
        Me.Fill_Panel.Controls.Add(Me.lblCashDrawerLabel)
        Me.Fill_Panel.Controls.Add(Me.lblDepositor)
        Me.Fill_Panel.Controls.Add(Me.lblDepositorLabel)
        Me.Fill_Panel.Controls.Add(Me.lblTransferred)
        Me.Fill_Panel.Controls.Add(Me.lblTransferredLabel)
        Me.Fill_Panel.Controls.Add(Me.txtVoidComment)
        Me.Fill_Panel.Controls.Add(Me.lblMoreInformation)
        Me.Fill_Panel.Controls.Add(Me.IDBox)
        Me.Fill_Panel.Controls.Add(Me.FaceBox)
        Me.Fill_Panel.Controls.Add(Me.lblCommentLabel)
        Me.Fill_Panel.Controls.Add(Me.lblUserName)
        Me.Fill_Panel.Controls.Add(Me.lblUserLabel)
        Me.Fill_Panel.Controls.Add(Me.txtOrigNotes)
        Me.Fill_Panel.Controls.Add(Me.lblReceiptNumber)
        Me.Fill_Panel.Controls.Add(Me.lblReceiptLabel)
        Me.Fill_Panel.Controls.Add(Me.gridTransactions)
        Me.Fill_Panel.Controls.Add(Me.lblView)
        Me.Fill_Panel.Controls.Add(Me.picViewTriangle)
        Me.Fill_Panel.Controls.Add(Me.txtReceiptBack)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel1)
        Me.Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Fill_Panel.Name = "Fill_Panel"
        Me.Fill_Panel.Size = New System.Drawing.Size(600, 408)
        Me.Fill_Panel.TabIndex = 273
        '
        'pbID
        '
        Me.pbID.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbID.ForeColor = System.Drawing.Color.LimeGreen
        Me.pbID.Location = New System.Drawing.Point(496, 328)
        Me.pbID.Name = "pbID"
        Me.pbID.Size = New System.Drawing.Size(88, 64)
        Me.pbID.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbID.TabIndex = 287
        Me.pbID.Visible = False
        '
        'pbFace
        '
        Me.pbFace.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbFace.ForeColor = System.Drawing.Color.LimeGreen
        Me.pbFace.Location = New System.Drawing.Point(392, 328)
        Me.pbFace.Name = "pbFace"
        Me.pbFace.Size = New System.Drawing.Size(88, 64)
        Me.pbFace.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbFace.TabIndex = 286
        Me.pbFace.Visible = False
        '
        'lblVoidCommentLabel
        '
        Me.lblVoidCommentLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance87.BackColor = System.Drawing.Color.RoyalBlue
        Appearance87.ForeColor = System.Drawing.Color.White
        Me.lblVoidCommentLabel.Appearance = Appearance87
        Me.lblVoidCommentLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVoidCommentLabel.Location = New System.Drawing.Point(8, 352)
        Me.lblVoidCommentLabel.Name = "lblVoidCommentLabel"
        Me.lblVoidCommentLabel.Size = New System.Drawing.Size(80, 16)
        Me.lblVoidCommentLabel.TabIndex = 285
        Me.lblVoidCommentLabel.Text = "Void:"
        Me.lblVoidCommentLabel.Visible = False
        '
        'lblFullDate
        '
        Me.lblFullDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance121.BackColor = System.Drawing.Color.RoyalBlue
        Appearance121.ForeColor = System.Drawing.Color.White
        Me.lblFullDate.Appearance = Appearance121
        Me.lblFullDate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFullDate.Location = New System.Drawing.Point(496, 360)
        Me.lblFullDate.Name = "lblFullDate"
        Me.lblFullDate.Size = New System.Drawing.Size(98, 32)
        Me.lblFullDate.TabIndex = 284
        Me.lblFullDate.Text = "12/12/2016 05:05:05 AM"
        Me.lblFullDate.Visible = False
        '
        'lblFullDateLabel
        '
        Me.lblFullDateLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance120.BackColor = System.Drawing.Color.RoyalBlue
        Appearance120.ForeColor = System.Drawing.Color.White
        Me.lblFullDateLabel.Appearance = Appearance120
        Me.lblFullDateLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFullDateLabel.Location = New System.Drawing.Point(392, 360)
        Me.lblFullDateLabel.Name = "lblFullDateLabel"
        Me.lblFullDateLabel.Size = New System.Drawing.Size(101, 16)
        Me.lblFullDateLabel.TabIndex = 283
        Me.lblFullDateLabel.Text = "Date and Time:"
        Me.lblFullDateLabel.Visible = False
        '
        'lblCashDrawer
        '
        Me.lblCashDrawer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance119.BackColor = System.Drawing.Color.RoyalBlue
        Appearance119.ForeColor = System.Drawing.Color.White
        Me.lblCashDrawer.Appearance = Appearance119
        Me.lblCashDrawer.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCashDrawer.Location = New System.Drawing.Point(480, 344)
        Me.lblCashDrawer.Name = "lblCashDrawer"
        Me.lblCashDrawer.Size = New System.Drawing.Size(120, 16)
        Me.lblCashDrawer.TabIndex = 282
        Me.lblCashDrawer.Text = "Cash Drawer"
        Me.lblCashDrawer.Visible = False
        '
        'lblCashDrawerLabel
        '
        Me.lblCashDrawerLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance118.BackColor = System.Drawing.Color.RoyalBlue
        Appearance118.ForeColor = System.Drawing.Color.White
        Me.lblCashDrawerLabel.Appearance = Appearance118
        Me.lblCashDrawerLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCashDrawerLabel.Location = New System.Drawing.Point(392, 344)
        Me.lblCashDrawerLabel.Name = "lblCashDrawerLabel"
        Me.lblCashDrawerLabel.Size = New System.Drawing.Size(98, 16)
        Me.lblCashDrawerLabel.TabIndex = 281
        Me.lblCashDrawerLabel.Text = "Cash Drawer:"
        Me.lblCashDrawerLabel.Visible = False
        '
        'lblDepositor
        '
        Me.lblDepositor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance117.BackColor = System.Drawing.Color.RoyalBlue
        Appearance117.ForeColor = System.Drawing.Color.White
        Me.lblDepositor.Appearance = Appearance117
        Me.lblDepositor.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDepositor.Location = New System.Drawing.Point(88, 328)
        Me.lblDepositor.Name = "lblDepositor"
        Me.lblDepositor.Size = New System.Drawing.Size(264, 16)
        Me.lblDepositor.TabIndex = 280
        Me.lblDepositor.Text = "John Doe, Address"
        '
        'lblDepositorLabel
        '
        Me.lblDepositorLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance116.BackColor = System.Drawing.Color.RoyalBlue
        Appearance116.ForeColor = System.Drawing.Color.White
        Me.lblDepositorLabel.Appearance = Appearance116
        Me.lblDepositorLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDepositorLabel.Location = New System.Drawing.Point(8, 328)
        Me.lblDepositorLabel.Name = "lblDepositorLabel"
        Me.lblDepositorLabel.Size = New System.Drawing.Size(72, 16)
        Me.lblDepositorLabel.TabIndex = 279
        Me.lblDepositorLabel.Text = "Depositor:"
        '
        'lblTransferred
        '
        Me.lblTransferred.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance93.BackColor = System.Drawing.Color.RoyalBlue
        Appearance93.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance93.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance93.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance93.ForeColor = System.Drawing.Color.White
        Appearance93.TextVAlignAsString = "Middle"
        Me.lblTransferred.Appearance = Appearance93
        Me.lblTransferred.BackColorInternal = System.Drawing.SystemColors.HotTrack
        Me.lblTransferred.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance94.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblTransferred.HotTrackAppearance = Appearance94
        Me.lblTransferred.Location = New System.Drawing.Point(520, 328)
        Me.lblTransferred.Name = "lblTransferred"
        Me.lblTransferred.Size = New System.Drawing.Size(88, 16)
        Me.lblTransferred.TabIndex = 277
        Me.lblTransferred.Text = "99999999"
        Me.lblTransferred.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.lblTransferred.Visible = False
        '
        'lblTransferredLabel
        '
        Me.lblTransferredLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance92.BackColor = System.Drawing.Color.RoyalBlue
        Appearance92.ForeColor = System.Drawing.Color.White
        Me.lblTransferredLabel.Appearance = Appearance92
        Me.lblTransferredLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTransferredLabel.Location = New System.Drawing.Point(392, 328)
        Me.lblTransferredLabel.Name = "lblTransferredLabel"
        Me.lblTransferredLabel.Size = New System.Drawing.Size(140, 16)
        Me.lblTransferredLabel.TabIndex = 278
        Me.lblTransferredLabel.Text = "Transfer from Trans:"
        Me.lblTransferredLabel.Visible = False
        '
        'txtVoidComment
        '
        Me.txtVoidComment.AcceptsReturn = True
        Me.txtVoidComment.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance88.BackColor = System.Drawing.Color.RoyalBlue
        Appearance88.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance88.ForeColor = System.Drawing.Color.White
        Me.txtVoidComment.Appearance = Appearance88
        Me.txtVoidComment.BackColor = System.Drawing.Color.RoyalBlue
        Me.txtVoidComment.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.txtVoidComment.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVoidComment.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtVoidComment.Location = New System.Drawing.Point(88, 352)
        Me.txtVoidComment.Multiline = True
        Me.txtVoidComment.Name = "txtVoidComment"
        Me.txtVoidComment.Nullable = False
        Me.txtVoidComment.ReadOnly = True
        Me.txtVoidComment.Size = New System.Drawing.Size(296, 48)
        Me.txtVoidComment.TabIndex = 276
        Me.txtVoidComment.TabStop = False
        Me.txtVoidComment.Text = "ORIGINAL TRANSACTION COMMENTS."
        Me.txtVoidComment.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.txtVoidComment.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtVoidComment.Visible = False
        '
        'lblMoreInformation
        '
        Me.lblMoreInformation.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance91.BackColor = System.Drawing.Color.RoyalBlue
        Appearance91.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance91.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance91.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance91.ForeColor = System.Drawing.Color.White
        Appearance91.TextVAlignAsString = "Middle"
        Me.lblMoreInformation.Appearance = Appearance91
        Me.lblMoreInformation.BackColorInternal = System.Drawing.SystemColors.HotTrack
        Me.lblMoreInformation.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance89.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblMoreInformation.HotTrackAppearance = Appearance89
        Me.lblMoreInformation.Location = New System.Drawing.Point(8, 368)
        Me.lblMoreInformation.Name = "lblMoreInformation"
        Me.lblMoreInformation.Size = New System.Drawing.Size(72, 16)
        Me.lblMoreInformation.TabIndex = 275
        Me.lblMoreInformation.Text = "More Info"
        Me.lblMoreInformation.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'IDBox
        '
        Me.IDBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IDBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.IDBox.Enabled = False
        Me.IDBox.ImageLocation = ""
        Me.IDBox.Location = New System.Drawing.Point(496, 328)
        Me.IDBox.Name = "IDBox"
        Me.IDBox.Size = New System.Drawing.Size(88, 64)
        Me.IDBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.IDBox.TabIndex = 274
        Me.IDBox.TabStop = False
        '
        'FaceBox
        '
        Me.FaceBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FaceBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FaceBox.Enabled = False
        Me.FaceBox.ImageLocation = ""
        Me.FaceBox.Location = New System.Drawing.Point(392, 328)
        Me.FaceBox.Name = "FaceBox"
        Me.FaceBox.Size = New System.Drawing.Size(88, 64)
        Me.FaceBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.FaceBox.TabIndex = 273
        Me.FaceBox.TabStop = False
        '
        'Transactions
        '
        Me.Transactions.DBSaveReload = True
        '
        'ucTransactionList
        '
        Me.Controls.Add(Me.Fill_Panel)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ucTransactionList"
        Me.Size = New System.Drawing.Size(600, 408)
        CType(Me.gridTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOrigNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReceiptBack, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Fill_Panel.ResumeLayout(False)
        Me.Fill_Panel.PerformLayout()
        CType(Me.txtVoidComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IDBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FaceBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
