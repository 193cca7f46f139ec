Partial Class ucVoidTransaction
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TransactionList", -1)
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrimaryEntity")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SecondaryEntity")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Detail")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayAddType")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CashDrawerID")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionID", -1, Nothing, 1647001782, 0, 0)
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserID")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("StationID")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GUIDReference")
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ParentTransactionID")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OrigTransactionID")
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ProductID")
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InventoryDetailID")
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PaymentID")
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Qty")
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReissueNumber")
        Dim UltraGridColumn32 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Type")
        Dim UltraGridColumn33 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("WriteAmount")
        Dim UltraGridColumn34 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InventoryID")
        Dim UltraGridColumn35 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("JobAssignmentID")
        Dim UltraGridColumn36 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayWriteAmount", -1, Nothing, 1647001782, 4, 0)
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn37 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayDatePostedShort")
        Dim UltraGridColumn38 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayAdjustAmount")
        Dim UltraGridColumn39 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayAdjustQty")
        Dim UltraGridColumn43 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AdjustAmount")
        Dim UltraGridColumn44 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ClrAmount")
        Dim UltraGridColumn45 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayClrAmount", -1, Nothing, 1647001782, 5, 0)
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn47 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UnclearedAmount")
        Dim UltraGridColumn48 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateWritten", -1, Nothing, 1647001782, 1, 0)
        Dim AppearanceA11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn52 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateCleared")
        Dim UltraGridColumn53 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsCleared")
        Dim AppearanceA12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn56 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsBankCleared")
        Dim UltraGridColumn57 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsPosted")
        Dim UltraGridColumn58 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsVoided")
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn59 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateVoided")
        Dim UltraGridColumn64 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CommentOrig")
        Dim UltraGridColumn65 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DatePosted")
        Dim UltraGridColumn66 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BankAccountID")
        Dim UltraGridColumn67 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AddNumber")
        Dim UltraGridColumn68 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Reference")
        Dim UltraGridColumn71 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AddType")
        Dim UltraGridColumn72 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BillType")
        Dim UltraGridColumn73 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ComboType")
        Dim UltraGridColumn74 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BondType")
        Dim UltraGridColumn76 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SavingsTransferType")
        Dim UltraGridColumn78 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CheckType")
        Dim UltraGridColumn79 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ACHType")
        Dim UltraGridColumn80 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ACHReceiptType")
        Dim UltraGridColumn81 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SettlementType")
        Dim UltraGridColumn82 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InventoryAdjustReasonCode")
        Dim UltraGridColumn83 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransHoldType")
        Dim UltraGridColumn85 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrimaryEntityID")
        Dim UltraGridColumn86 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SecEntityID")
        Dim UltraGridColumn87 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ThirdEntityID")
        Dim UltraGridColumn89 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBAccountID")
        Dim UltraGridColumn90 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CRAccountID")
        Dim UltraGridColumn93 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MoneyCountID")
        Dim UltraGridColumn94 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectPriority")
        Dim UltraGridColumn96 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectPercent")
        Dim UltraGridColumn97 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InvoiceID")
        Dim UltraGridColumn98 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepositID")
        Dim UltraGridColumn99 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReconcileID")
        Dim UltraGridColumn100 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CustomerInvoiceReference")
        Dim UltraGridColumn101 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("StashID")
        Dim UltraGridColumn103 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayType")
        Dim UltraGridColumn104 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AutoTransactionID")
        Dim UltraGridColumn106 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CreditOrigTransID")
        Dim UltraGridColumn111 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectionAmountThreshold")
        Dim UltraGridColumn112 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransferID")
        Dim UltraGridColumn113 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDebitTimeTransaction")
        Dim UltraGridColumn114 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SweepAmountChanged")
        Dim UltraGridColumn115 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GetReconcileClearedTransHash")
        Dim UltraGridColumn117 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PayableTo")
        Dim UltraGridColumn118 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CheckNumber")
        Dim AppearanceA13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim AppearanceA14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn119 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayCheckNumber")
        Dim UltraGridColumn120 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsReclaimed")
        Dim UltraGridColumn121 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateReclaimed")
        Dim UltraGridColumn124 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TagUserID")
        Dim UltraGridColumn125 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TagDate")
        Dim UltraGridColumn126 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tag")
        Dim UltraGridColumn128 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayStatus")
        Dim UltraGridColumn129 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim UltraGridColumn130 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim UltraGridColumn131 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim UltraGridColumn132 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn133 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBSaveReload")
        Dim UltraGridColumn140 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Account", 0, Nothing, 1647001782, 3, 0)
        Dim UltraGridColumn141 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayTypeText", 1, Nothing, 1647001782, 2, 0)
        Dim UltraGridGroup1 As Infragistics.Win.UltraWinGrid.UltraGridGroup = New Infragistics.Win.UltraWinGrid.UltraGridGroup("Receipt", 1647001782)
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucVoidTransaction))
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.menuRegisterView = New System.Windows.Forms.ContextMenu()
        Me.mnuMyTrans = New System.Windows.Forms.MenuItem()
        Me.mnuAnyoneTrans = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.mnuDateToday = New System.Windows.Forms.MenuItem()
        Me.mnuDatesLast7Days = New System.Windows.Forms.MenuItem()
        Me.mnuDatesLast3Months = New System.Windows.Forms.MenuItem()
        Me.mnuCustomDate = New System.Windows.Forms.MenuItem()
        Me.mnuSpecifyDates = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.mnuBills = New System.Windows.Forms.MenuItem()
        Me.mnuCashDisburse = New System.Windows.Forms.MenuItem()
        Me.mnuChecks = New System.Windows.Forms.MenuItem()
        Me.mnuMoneyReceipts = New System.Windows.Forms.MenuItem()
        Me.mnuReleases = New System.Windows.Forms.MenuItem()
        Me.mnuInvoiceBills = New System.Windows.Forms.MenuItem()
        Me.mnuOpens = New System.Windows.Forms.MenuItem()
        Me.mnuACHs = New System.Windows.Forms.MenuItem()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.gridTransactions = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.Transactions = New libLockdown.TransactionList()
        Me.picViewTriangle = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.lblView = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdHelp = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdFix = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdView = New Infragistics.Win.Misc.UltraButton()
        Me.txtOrigNotes = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblReceiptNumber = New Infragistics.Win.Misc.UltraLabel()
        Me.lblReceiptLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.txtReceiptBack = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblCheckNumber = New Infragistics.Win.Misc.UltraLabel()
        Me.lblCheckLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.lblUserName = New Infragistics.Win.Misc.UltraLabel()
        Me.lblUserLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPaidBy = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPaidByLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPaidTo = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPaidToLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.lblCommentLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.Fill_Panel = New System.Windows.Forms.Panel()
        Me.lblFullDate = New Infragistics.Win.Misc.UltraLabel()
        Me.lblFullDateLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.lblCashDrawer = New Infragistics.Win.Misc.UltraLabel()
        Me.lblCashDrawerLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.lblDepositor = New Infragistics.Win.Misc.UltraLabel()
        Me.lblDepositorLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.lblVoidCommentLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.txtVoidComment = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblMoreInformation = New Infragistics.Win.Misc.UltraLabel()
        Me.lblTransferred = New Infragistics.Win.Misc.UltraLabel()
        Me.lblTransferredLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdRefresh = New Infragistics.Win.Misc.UltraButton()
        Me.dtEndDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.lblTo = New Infragistics.Win.Misc.UltraLabel()
        Me.dtStartDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.picPrintList = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.picFilter = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        CType(Me.gridTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOrigNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReceiptBack, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Fill_Panel.SuspendLayout()
        CType(Me.txtVoidComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel1
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance1
        Me.UltraLabel1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Raised
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(800, 600)
        Me.UltraLabel1.TabIndex = 183
        '
        'menuRegisterView
        '
        Me.menuRegisterView.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuMyTrans, Me.mnuAnyoneTrans, Me.MenuItem3, Me.mnuDateToday, Me.mnuDatesLast7Days, Me.mnuDatesLast3Months, Me.mnuCustomDate, Me.mnuSpecifyDates, Me.MenuItem8, Me.mnuBills, Me.mnuCashDisburse, Me.mnuChecks, Me.mnuMoneyReceipts, Me.mnuReleases, Me.mnuInvoiceBills, Me.mnuOpens, Me.mnuACHs})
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
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.Text = "-"
        '
        'mnuDateToday
        '
        Me.mnuDateToday.Checked = True
        Me.mnuDateToday.Index = 3
        Me.mnuDateToday.RadioCheck = True
        Me.mnuDateToday.Text = "Today"
        '
        'mnuDatesLast7Days
        '
        Me.mnuDatesLast7Days.Index = 4
        Me.mnuDatesLast7Days.RadioCheck = True
        Me.mnuDatesLast7Days.Text = "Last 7 Days"
        '
        'mnuDatesLast3Months
        '
        Me.mnuDatesLast3Months.Index = 5
        Me.mnuDatesLast3Months.RadioCheck = True
        Me.mnuDatesLast3Months.Text = "Last 30 days"
        '
        'mnuCustomDate
        '
        Me.mnuCustomDate.Index = 6
        Me.mnuCustomDate.RadioCheck = True
        Me.mnuCustomDate.Text = "All Dates"
        '
        'mnuSpecifyDates
        '
        Me.mnuSpecifyDates.Index = 7
        Me.mnuSpecifyDates.RadioCheck = True
        Me.mnuSpecifyDates.Text = "Specify Dates"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 8
        Me.MenuItem8.Text = "-"
        '
        'mnuBills
        '
        Me.mnuBills.Checked = True
        Me.mnuBills.Index = 9
        Me.mnuBills.Text = "Bills"
        '
        'mnuCashDisburse
        '
        Me.mnuCashDisburse.Checked = True
        Me.mnuCashDisburse.Index = 10
        Me.mnuCashDisburse.Text = "Cash Disbursements"
        '
        'mnuChecks
        '
        Me.mnuChecks.Checked = True
        Me.mnuChecks.Index = 11
        Me.mnuChecks.Text = "Checks"
        '
        'mnuMoneyReceipts
        '
        Me.mnuMoneyReceipts.Checked = True
        Me.mnuMoneyReceipts.Index = 12
        Me.mnuMoneyReceipts.Text = "Money Receipts"
        '
        'mnuReleases
        '
        Me.mnuReleases.Checked = True
        Me.mnuReleases.Index = 13
        Me.mnuReleases.Text = "Releases"
        '
        'mnuInvoiceBills
        '
        Me.mnuInvoiceBills.Index = 14
        Me.mnuInvoiceBills.Text = "Invoice Bills"
        Me.mnuInvoiceBills.Visible = False
        '
        'mnuOpens
        '
        Me.mnuOpens.Checked = True
        Me.mnuOpens.Index = 15
        Me.mnuOpens.Text = "Opens"
        '
        'mnuACHs
        '
        Me.mnuACHs.Checked = True
        Me.mnuACHs.Index = 16
        Me.mnuACHs.Text = "ACHs"
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance2.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance2
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(32, 16)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(224, 32)
        Me.UltraLabel5.TabIndex = 217
        Me.UltraLabel5.Text = "Transactions"
        '
        'gridTransactions
        '
        Me.gridTransactions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridTransactions.Cursor = System.Windows.Forms.Cursors.Default
        Me.gridTransactions.DataSource = Me.Transactions
        Appearance3.BackColor = System.Drawing.Color.White
        Me.gridTransactions.DisplayLayout.Appearance = Appearance3
        Me.gridTransactions.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand1.ColHeadersVisible = False
        UltraGridColumn2.Header.VisiblePosition = 0
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn5.Header.VisiblePosition = 28
        UltraGridColumn6.Header.VisiblePosition = 84
        UltraGridColumn9.Header.VisiblePosition = 56
        UltraGridColumn11.Header.Caption = "Receipt"
        UltraGridColumn11.MaxWidth = 75
        UltraGridColumn11.MinWidth = 75
        UltraGridColumn11.Width = 75
        UltraGridColumn16.Header.VisiblePosition = 46
        UltraGridColumn16.Hidden = True
        UltraGridColumn17.Header.VisiblePosition = 63
        UltraGridColumn17.Hidden = True
        UltraGridColumn18.Header.VisiblePosition = 72
        UltraGridColumn18.Hidden = True
        UltraGridColumn20.Header.VisiblePosition = 45
        UltraGridColumn20.Hidden = True
        UltraGridColumn21.Header.VisiblePosition = 48
        UltraGridColumn21.Hidden = True
        UltraGridColumn23.Header.VisiblePosition = 51
        UltraGridColumn25.Header.VisiblePosition = 55
        UltraGridColumn28.Header.VisiblePosition = 15
        UltraGridColumn30.Header.VisiblePosition = 83
        UltraGridColumn31.Header.VisiblePosition = 69
        UltraGridColumn31.Hidden = True
        UltraGridColumn32.Header.VisiblePosition = 66
        UltraGridColumn32.Hidden = True
        UltraGridColumn33.Header.VisiblePosition = 64
        UltraGridColumn33.Hidden = True
        UltraGridColumn34.Header.VisiblePosition = 86
        UltraGridColumn35.Header.VisiblePosition = 80
        Appearance11.TextHAlignAsString = "Right"
        UltraGridColumn36.CellAppearance = Appearance11
        UltraGridColumn36.Header.Caption = "Amount"
        UltraGridColumn36.MaxWidth = 100
        UltraGridColumn36.MinWidth = 100
        UltraGridColumn36.Width = 100
        UltraGridColumn37.Header.VisiblePosition = 26
        UltraGridColumn38.Header.VisiblePosition = 67
        UltraGridColumn39.Header.VisiblePosition = 76
        UltraGridColumn43.Header.VisiblePosition = 13
        UltraGridColumn44.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn44.Header.VisiblePosition = 25
        UltraGridColumn44.Hidden = True
        UltraGridColumn44.Width = 67
        UltraGridColumn45.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance12.TextHAlignAsString = "Right"
        UltraGridColumn45.CellAppearance = Appearance12
        Appearance13.TextHAlignAsString = "Center"
        UltraGridColumn45.Header.Appearance = Appearance13
        UltraGridColumn45.Header.Caption = "Clr Amount"
        UltraGridColumn45.Hidden = True
        UltraGridColumn45.Width = 87
        UltraGridColumn47.Header.VisiblePosition = 47
        UltraGridColumn48.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        AppearanceA11.TextHAlignAsString = "Center"
        UltraGridColumn48.Header.Appearance = AppearanceA11
        UltraGridColumn48.Header.Caption = "Date"
        UltraGridColumn48.MaxWidth = 100
        UltraGridColumn48.MinWidth = 100
        UltraGridColumn48.Width = 100
        UltraGridColumn52.Header.VisiblePosition = 21
        UltraGridColumn52.Hidden = True
        AppearanceA12.TextHAlignAsString = "Center"
        UltraGridColumn53.Header.Appearance = AppearanceA12
        UltraGridColumn53.Header.Caption = "Clr"
        UltraGridColumn53.Header.VisiblePosition = 35
        UltraGridColumn53.Hidden = True
        UltraGridColumn53.Width = 61
        UltraGridColumn56.Header.VisiblePosition = 40
        UltraGridColumn57.Header.VisiblePosition = 30
        UltraGridColumn58.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance18.TextHAlignAsString = "Center"
        UltraGridColumn58.CellAppearance = Appearance18
        Appearance19.TextHAlignAsString = "Center"
        UltraGridColumn58.Header.Appearance = Appearance19
        UltraGridColumn58.Header.Caption = "Void"
        UltraGridColumn58.Header.VisiblePosition = 50
        UltraGridColumn58.Hidden = True
        UltraGridColumn58.Width = 78
        UltraGridColumn59.Header.VisiblePosition = 61
        UltraGridColumn59.Hidden = True
        UltraGridColumn64.Header.VisiblePosition = 20
        UltraGridColumn64.Width = 749
        UltraGridColumn65.Header.VisiblePosition = 39
        UltraGridColumn65.Hidden = True
        UltraGridColumn65.Width = 101
        UltraGridColumn66.Header.VisiblePosition = 59
        UltraGridColumn66.Hidden = True
        UltraGridColumn67.Header.VisiblePosition = 78
        UltraGridColumn67.Hidden = True
        UltraGridColumn68.Header.VisiblePosition = 81
        UltraGridColumn71.Header.VisiblePosition = 68
        UltraGridColumn71.Hidden = True
        UltraGridColumn72.Header.VisiblePosition = 70
        UltraGridColumn73.Header.VisiblePosition = 29
        UltraGridColumn74.Header.VisiblePosition = 44
        UltraGridColumn76.Header.VisiblePosition = 74
        UltraGridColumn78.Header.VisiblePosition = 9
        UltraGridColumn79.Header.VisiblePosition = 43
        UltraGridColumn80.Header.VisiblePosition = 31
        UltraGridColumn81.Header.VisiblePosition = 58
        UltraGridColumn82.Header.VisiblePosition = 11
        UltraGridColumn83.Header.VisiblePosition = 52
        UltraGridColumn85.Header.VisiblePosition = 65
        UltraGridColumn85.Hidden = True
        UltraGridColumn86.Header.VisiblePosition = 23
        UltraGridColumn86.Hidden = True
        UltraGridColumn87.Header.VisiblePosition = 32
        UltraGridColumn89.Header.VisiblePosition = 12
        UltraGridColumn90.Header.VisiblePosition = 82
        UltraGridColumn93.Header.VisiblePosition = 4
        UltraGridColumn93.Hidden = True
        UltraGridColumn94.Header.VisiblePosition = 79
        UltraGridColumn94.Hidden = True
        UltraGridColumn94.Width = 119
        UltraGridColumn96.Header.VisiblePosition = 38
        UltraGridColumn96.Hidden = True
        UltraGridColumn96.Width = 169
        UltraGridColumn97.Header.VisiblePosition = 54
        UltraGridColumn97.Hidden = True
        UltraGridColumn97.Width = 151
        UltraGridColumn98.Header.VisiblePosition = 42
        UltraGridColumn99.Header.VisiblePosition = 33
        UltraGridColumn100.Header.VisiblePosition = 60
        UltraGridColumn101.Header.VisiblePosition = 71
        UltraGridColumn103.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn103.Header.Caption = "Type"
        UltraGridColumn103.Header.VisiblePosition = 27
        UltraGridColumn103.MaxWidth = 100
        UltraGridColumn103.MinWidth = 100
        UltraGridColumn104.Header.VisiblePosition = 24
        UltraGridColumn106.Header.VisiblePosition = 17
        UltraGridColumn111.Header.VisiblePosition = 85
        UltraGridColumn112.Header.VisiblePosition = 10
        UltraGridColumn113.Header.VisiblePosition = 73
        UltraGridColumn114.Header.VisiblePosition = 75
        UltraGridColumn115.Header.VisiblePosition = 77
        UltraGridColumn117.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn117.Header.Caption = "Paid To"
        UltraGridColumn117.Header.VisiblePosition = 37
        UltraGridColumn117.Hidden = True
        UltraGridColumn117.Width = 278
        UltraGridColumn118.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        AppearanceA13.TextHAlignAsString = "Right"
        UltraGridColumn118.CellAppearance = AppearanceA13
        AppearanceA14.TextHAlignAsString = "Center"
        UltraGridColumn118.Header.Appearance = AppearanceA14
        UltraGridColumn118.Header.Caption = "Number"
        UltraGridColumn118.Header.VisiblePosition = 19
        UltraGridColumn118.Hidden = True
        UltraGridColumn118.Width = 83
        UltraGridColumn119.Header.VisiblePosition = 34
        UltraGridColumn120.Header.VisiblePosition = 53
        UltraGridColumn120.Hidden = True
        UltraGridColumn121.Header.VisiblePosition = 57
        UltraGridColumn121.Hidden = True
        UltraGridColumn124.Header.VisiblePosition = 87
        UltraGridColumn125.Header.VisiblePosition = 22
        UltraGridColumn126.Header.VisiblePosition = 18
        UltraGridColumn128.Header.VisiblePosition = 49
        UltraGridColumn129.Header.VisiblePosition = 36
        UltraGridColumn129.Hidden = True
        UltraGridColumn130.Header.VisiblePosition = 41
        UltraGridColumn130.Hidden = True
        UltraGridColumn131.Header.VisiblePosition = 62
        UltraGridColumn131.Hidden = True
        UltraGridColumn132.Header.VisiblePosition = 14
        UltraGridColumn133.Header.VisiblePosition = 16
        UltraGridColumn140.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn140.MinWidth = 350
        UltraGridColumn140.ProportionalResize = True
        UltraGridColumn140.Width = 374
        UltraGridColumn141.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn141.Header.Caption = "Type"
        UltraGridColumn141.MaxWidth = 100
        UltraGridColumn141.MinWidth = 100
        UltraGridColumn141.Width = 100
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn2, UltraGridColumn3, UltraGridColumn5, UltraGridColumn6, UltraGridColumn9, UltraGridColumn11, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn20, UltraGridColumn21, UltraGridColumn23, UltraGridColumn25, UltraGridColumn28, UltraGridColumn30, UltraGridColumn31, UltraGridColumn32, UltraGridColumn33, UltraGridColumn34, UltraGridColumn35, UltraGridColumn36, UltraGridColumn37, UltraGridColumn38, UltraGridColumn39, UltraGridColumn43, UltraGridColumn44, UltraGridColumn45, UltraGridColumn47, UltraGridColumn48, UltraGridColumn52, UltraGridColumn53, UltraGridColumn56, UltraGridColumn57, UltraGridColumn58, UltraGridColumn59, UltraGridColumn64, UltraGridColumn65, UltraGridColumn66, UltraGridColumn67, UltraGridColumn68, UltraGridColumn71, UltraGridColumn72, UltraGridColumn73, UltraGridColumn74, UltraGridColumn76, UltraGridColumn78, UltraGridColumn79, UltraGridColumn80, UltraGridColumn81, UltraGridColumn82, UltraGridColumn83, UltraGridColumn85, UltraGridColumn86, UltraGridColumn87, UltraGridColumn89, UltraGridColumn90, UltraGridColumn93, UltraGridColumn94, UltraGridColumn96, UltraGridColumn97, UltraGridColumn98, UltraGridColumn99, UltraGridColumn100, UltraGridColumn101, UltraGridColumn103, UltraGridColumn104, UltraGridColumn106, UltraGridColumn111, UltraGridColumn112, UltraGridColumn113, UltraGridColumn114, UltraGridColumn115, UltraGridColumn117, UltraGridColumn118, UltraGridColumn119, UltraGridColumn120, UltraGridColumn121, UltraGridColumn124, UltraGridColumn125, UltraGridColumn126, UltraGridColumn128, UltraGridColumn129, UltraGridColumn130, UltraGridColumn131, UltraGridColumn132, UltraGridColumn133, UltraGridColumn140, UltraGridColumn141})
        UltraGridGroup1.Header.Caption = "Transactions"
        UltraGridGroup1.Key = "Receipt"
        UltraGridBand1.Groups.AddRange(New Infragistics.Win.UltraWinGrid.UltraGridGroup() {UltraGridGroup1})
        Me.gridTransactions.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridTransactions.DisplayLayout.LoadStyle = Infragistics.Win.UltraWinGrid.LoadStyle.LoadOnDemand
        Me.gridTransactions.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridTransactions.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridTransactions.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridTransactions.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance20.BackColor = System.Drawing.Color.Transparent
        Me.gridTransactions.DisplayLayout.Override.CardAreaAppearance = Appearance20
        Me.gridTransactions.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridTransactions.DisplayLayout.Override.CellPadding = 0
        Me.gridTransactions.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance21.FontData.BoldAsString = "True"
        Appearance21.FontData.Name = "Arial"
        Appearance21.FontData.SizeInPoints = 10.0!
        Appearance21.ForeColor = System.Drawing.Color.White
        Appearance21.TextHAlignAsString = "Center"
        Me.gridTransactions.DisplayLayout.Override.HeaderAppearance = Appearance21
        Me.gridTransactions.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance22.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.gridTransactions.DisplayLayout.Override.RowAlternateAppearance = Appearance22
        Appearance23.BorderColor = System.Drawing.Color.LightGray
        Appearance23.TextVAlignAsString = "Middle"
        Me.gridTransactions.DisplayLayout.Override.RowAppearance = Appearance23
        Me.gridTransactions.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance24.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance24.BorderColor = System.Drawing.Color.Black
        Appearance24.ForeColor = System.Drawing.Color.Black
        Me.gridTransactions.DisplayLayout.Override.SelectedRowAppearance = Appearance24
        Me.gridTransactions.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridTransactions.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridTransactions.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Me.gridTransactions.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance25.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(235, Byte), Integer))
        ScrollBarLook1.Appearance = Appearance25
        Me.gridTransactions.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.gridTransactions.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Automatic
        Me.gridTransactions.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridTransactions.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridTransactions.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.gridTransactions.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridTransactions.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridTransactions.Location = New System.Drawing.Point(24, 84)
        Me.gridTransactions.Name = "gridTransactions"
        Me.gridTransactions.Size = New System.Drawing.Size(768, 356)
        Me.gridTransactions.TabIndex = 0
        Me.gridTransactions.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Transactions
        '
        Me.Transactions.DBSaveReload = True
        '
        'picViewTriangle
        '
        Appearance26.BackColor = System.Drawing.Color.White
        Appearance26.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance26.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.picViewTriangle.Appearance = Appearance26
        Me.picViewTriangle.BorderShadowColor = System.Drawing.Color.Empty
        Me.picViewTriangle.Image = CType(resources.GetObject("picViewTriangle.Image"), Object)
        Me.picViewTriangle.Location = New System.Drawing.Point(72, 56)
        Me.picViewTriangle.Name = "picViewTriangle"
        Me.picViewTriangle.Size = New System.Drawing.Size(23, 23)
        Me.picViewTriangle.TabIndex = 219
        '
        'lblView
        '
        Me.lblView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance31.BackColor = System.Drawing.Color.White
        Appearance31.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance31.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance31.TextVAlignAsString = "Middle"
        Me.lblView.Appearance = Appearance31
        Me.lblView.ContextMenu = Me.menuRegisterView
        Me.lblView.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblView.HotTrackAppearance = Appearance33
        Me.lblView.Location = New System.Drawing.Point(104, 56)
        Me.lblView.Name = "lblView"
        Me.lblView.Size = New System.Drawing.Size(688, 24)
        Me.lblView.TabIndex = 220
        Me.lblView.Text = "View:  All check transactions"
        Me.lblView.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance29.BackColor = System.Drawing.Color.White
        Appearance29.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance29.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance29.Image = My.Resources.Resources.help2_24
        Appearance29.ImageAlpha = Infragistics.Win.Alpha.OverrideAlphaLevel
        Me.cmdHelp.Appearance = Appearance29
        Me.cmdHelp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdHelp.Enabled = False
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdHelp.Location = New System.Drawing.Point(433, 552)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(96, 40)
        Me.cmdHelp.TabIndex = 223
        Me.cmdHelp.TabStop = False
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance43.BackColor = System.Drawing.Color.White
        Appearance43.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance43.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance43.Image = My.Resources.Resources.delete24
        Appearance43.ImageAlpha = Infragistics.Win.Alpha.OverrideAlphaLevel
        Me.CmdClose.Appearance = Appearance43
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(595, 552)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 3
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdFix
        '
        Me.cmdFix.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance44.BackColor = System.Drawing.Color.White
        Appearance44.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance44.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance44.Image = My.Resources.Resources.band_aid24
        Appearance44.ImageAlpha = Infragistics.Win.Alpha.OverrideAlphaLevel
        Me.cmdFix.Appearance = Appearance44
        Me.cmdFix.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdFix.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFix.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdFix.Location = New System.Drawing.Point(109, 552)
        Me.cmdFix.Name = "cmdFix"
        Me.cmdFix.Size = New System.Drawing.Size(96, 40)
        Me.cmdFix.TabIndex = 1
        Me.cmdFix.Text = "Fix"
        Me.cmdFix.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance41.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance41.BackColor2 = System.Drawing.Color.RoyalBlue
        Appearance41.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance41.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel4.Appearance = Appearance41
        Me.UltraLabel4.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Raised
        Me.UltraLabel4.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.UltraLabel4.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(16, 600)
        Me.UltraLabel4.TabIndex = 224
        '
        'cmdView
        '
        Me.cmdView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance40.BackColor = System.Drawing.Color.White
        Appearance40.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance40.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance40.Image = My.Resources.Resources.monitor24
        Appearance40.ImageAlpha = Infragistics.Win.Alpha.OverrideAlphaLevel
        Me.cmdView.Appearance = Appearance40
        Me.cmdView.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdView.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdView.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdView.Location = New System.Drawing.Point(271, 552)
        Me.cmdView.Name = "cmdView"
        Me.cmdView.Size = New System.Drawing.Size(96, 40)
        Me.cmdView.TabIndex = 2
        Me.cmdView.Text = "View"
        Me.cmdView.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtOrigNotes
        '
        Me.txtOrigNotes.AcceptsReturn = True
        Me.txtOrigNotes.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance54.BackColor = System.Drawing.Color.RoyalBlue
        Appearance54.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance54.ForeColor = System.Drawing.Color.White
        Me.txtOrigNotes.Appearance = Appearance54
        Me.txtOrigNotes.BackColor = System.Drawing.Color.RoyalBlue
        Me.txtOrigNotes.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.txtOrigNotes.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrigNotes.Location = New System.Drawing.Point(112, 496)
        Me.txtOrigNotes.Multiline = True
        Me.txtOrigNotes.Name = "txtOrigNotes"
        Me.txtOrigNotes.Nullable = False
        Me.txtOrigNotes.ReadOnly = True
        Me.txtOrigNotes.Size = New System.Drawing.Size(592, 32)
        Me.txtOrigNotes.TabIndex = 249
        Me.txtOrigNotes.TabStop = False
        Me.txtOrigNotes.Text = "ORIGINAL TRANSACTION COMMENTS."
        Me.txtOrigNotes.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblReceiptNumber
        '
        Me.lblReceiptNumber.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance52.BackColor = System.Drawing.Color.RoyalBlue
        Appearance52.ForeColor = System.Drawing.Color.White
        Me.lblReceiptNumber.Appearance = Appearance52
        Me.lblReceiptNumber.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReceiptNumber.Location = New System.Drawing.Point(112, 448)
        Me.lblReceiptNumber.Name = "lblReceiptNumber"
        Me.lblReceiptNumber.Size = New System.Drawing.Size(64, 16)
        Me.lblReceiptNumber.TabIndex = 244
        Me.lblReceiptNumber.Text = "1000"
        '
        'lblReceiptLabel
        '
        Me.lblReceiptLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance27.BackColor = System.Drawing.Color.RoyalBlue
        Appearance27.ForeColor = System.Drawing.Color.White
        Me.lblReceiptLabel.Appearance = Appearance27
        Me.lblReceiptLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReceiptLabel.Location = New System.Drawing.Point(32, 448)
        Me.lblReceiptLabel.Name = "lblReceiptLabel"
        Me.lblReceiptLabel.Size = New System.Drawing.Size(80, 16)
        Me.lblReceiptLabel.TabIndex = 243
        Me.lblReceiptLabel.Text = "Receipt #:"
        '
        'txtReceiptBack
        '
        Me.txtReceiptBack.AcceptsReturn = True
        Me.txtReceiptBack.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance30.BackColor = System.Drawing.Color.RoyalBlue
        Appearance30.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance30.ForeColor = System.Drawing.Color.White
        Me.txtReceiptBack.Appearance = Appearance30
        Me.txtReceiptBack.BackColor = System.Drawing.Color.RoyalBlue
        Me.txtReceiptBack.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.txtReceiptBack.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReceiptBack.Location = New System.Drawing.Point(24, 440)
        Me.txtReceiptBack.Multiline = True
        Me.txtReceiptBack.Name = "txtReceiptBack"
        Me.txtReceiptBack.Nullable = False
        Me.txtReceiptBack.ReadOnly = True
        Me.txtReceiptBack.Size = New System.Drawing.Size(768, 96)
        Me.txtReceiptBack.TabIndex = 250
        Me.txtReceiptBack.TabStop = False
        Me.txtReceiptBack.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblCheckNumber
        '
        Me.lblCheckNumber.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance32.BackColor = System.Drawing.Color.RoyalBlue
        Appearance32.ForeColor = System.Drawing.Color.White
        Me.lblCheckNumber.Appearance = Appearance32
        Me.lblCheckNumber.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCheckNumber.Location = New System.Drawing.Point(112, 472)
        Me.lblCheckNumber.Name = "lblCheckNumber"
        Me.lblCheckNumber.Size = New System.Drawing.Size(64, 16)
        Me.lblCheckNumber.TabIndex = 252
        Me.lblCheckNumber.Text = "1000"
        '
        'lblCheckLabel
        '
        Me.lblCheckLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance34.BackColor = System.Drawing.Color.RoyalBlue
        Appearance34.ForeColor = System.Drawing.Color.White
        Me.lblCheckLabel.Appearance = Appearance34
        Me.lblCheckLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCheckLabel.Location = New System.Drawing.Point(32, 472)
        Me.lblCheckLabel.Name = "lblCheckLabel"
        Me.lblCheckLabel.Size = New System.Drawing.Size(80, 16)
        Me.lblCheckLabel.TabIndex = 251
        Me.lblCheckLabel.Text = "Check #:"
        '
        'lblUserName
        '
        Me.lblUserName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance35.BackColor = System.Drawing.Color.RoyalBlue
        Appearance35.ForeColor = System.Drawing.Color.White
        Me.lblUserName.Appearance = Appearance35
        Me.lblUserName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserName.Location = New System.Drawing.Point(264, 448)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(248, 16)
        Me.lblUserName.TabIndex = 254
        Me.lblUserName.Text = "John Doe"
        '
        'lblUserLabel
        '
        Me.lblUserLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance36.BackColor = System.Drawing.Color.RoyalBlue
        Appearance36.ForeColor = System.Drawing.Color.White
        Me.lblUserLabel.Appearance = Appearance36
        Me.lblUserLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserLabel.Location = New System.Drawing.Point(176, 448)
        Me.lblUserLabel.Name = "lblUserLabel"
        Me.lblUserLabel.Size = New System.Drawing.Size(80, 16)
        Me.lblUserLabel.TabIndex = 253
        Me.lblUserLabel.Text = "Entered By:"
        '
        'lblPaidBy
        '
        Me.lblPaidBy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance37.BackColor = System.Drawing.Color.RoyalBlue
        Appearance37.ForeColor = System.Drawing.Color.White
        Me.lblPaidBy.Appearance = Appearance37
        Me.lblPaidBy.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaidBy.Location = New System.Drawing.Point(264, 472)
        Me.lblPaidBy.Name = "lblPaidBy"
        Me.lblPaidBy.Size = New System.Drawing.Size(264, 16)
        Me.lblPaidBy.TabIndex = 256
        Me.lblPaidBy.Text = "112321: John Inmate"
        '
        'lblPaidByLabel
        '
        Me.lblPaidByLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance38.BackColor = System.Drawing.Color.RoyalBlue
        Appearance38.ForeColor = System.Drawing.Color.White
        Me.lblPaidByLabel.Appearance = Appearance38
        Me.lblPaidByLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaidByLabel.Location = New System.Drawing.Point(176, 472)
        Me.lblPaidByLabel.Name = "lblPaidByLabel"
        Me.lblPaidByLabel.Size = New System.Drawing.Size(80, 16)
        Me.lblPaidByLabel.TabIndex = 255
        Me.lblPaidByLabel.Text = "Paid By:"
        '
        'lblPaidTo
        '
        Me.lblPaidTo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance39.BackColor = System.Drawing.Color.RoyalBlue
        Appearance39.ForeColor = System.Drawing.Color.White
        Me.lblPaidTo.Appearance = Appearance39
        Me.lblPaidTo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaidTo.Location = New System.Drawing.Point(608, 472)
        Me.lblPaidTo.Name = "lblPaidTo"
        Me.lblPaidTo.Size = New System.Drawing.Size(176, 16)
        Me.lblPaidTo.TabIndex = 258
        Me.lblPaidTo.Text = "112321: John Inmate"
        '
        'lblPaidToLabel
        '
        Me.lblPaidToLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance42.BackColor = System.Drawing.Color.RoyalBlue
        Appearance42.ForeColor = System.Drawing.Color.White
        Me.lblPaidToLabel.Appearance = Appearance42
        Me.lblPaidToLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaidToLabel.Location = New System.Drawing.Point(528, 472)
        Me.lblPaidToLabel.Name = "lblPaidToLabel"
        Me.lblPaidToLabel.Size = New System.Drawing.Size(80, 16)
        Me.lblPaidToLabel.TabIndex = 257
        Me.lblPaidToLabel.Text = "Paid To:"
        '
        'lblCommentLabel
        '
        Me.lblCommentLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance45.BackColor = System.Drawing.Color.RoyalBlue
        Appearance45.ForeColor = System.Drawing.Color.White
        Me.lblCommentLabel.Appearance = Appearance45
        Me.lblCommentLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommentLabel.Location = New System.Drawing.Point(32, 496)
        Me.lblCommentLabel.Name = "lblCommentLabel"
        Me.lblCommentLabel.Size = New System.Drawing.Size(80, 16)
        Me.lblCommentLabel.TabIndex = 259
        Me.lblCommentLabel.Text = "Comment:"
        '
        'Fill_Panel
        '
        Me.Fill_Panel.Controls.Add(Me.lblFullDate)
        Me.Fill_Panel.Controls.Add(Me.lblFullDateLabel)
        Me.Fill_Panel.Controls.Add(Me.lblCashDrawer)
        Me.Fill_Panel.Controls.Add(Me.lblCashDrawerLabel)
        Me.Fill_Panel.Controls.Add(Me.lblDepositor)
        Me.Fill_Panel.Controls.Add(Me.lblDepositorLabel)
        Me.Fill_Panel.Controls.Add(Me.lblVoidCommentLabel)
        Me.Fill_Panel.Controls.Add(Me.txtVoidComment)
        Me.Fill_Panel.Controls.Add(Me.lblMoreInformation)
        Me.Fill_Panel.Controls.Add(Me.lblTransferred)
        Me.Fill_Panel.Controls.Add(Me.lblTransferredLabel)
        Me.Fill_Panel.Controls.Add(Me.cmdRefresh)
        Me.Fill_Panel.Controls.Add(Me.dtEndDate)
        Me.Fill_Panel.Controls.Add(Me.lblTo)
        Me.Fill_Panel.Controls.Add(Me.dtStartDate)
        Me.Fill_Panel.Controls.Add(Me.picPrintList)
        Me.Fill_Panel.Controls.Add(Me.picFilter)
        Me.Fill_Panel.Controls.Add(Me.lblCommentLabel)
        Me.Fill_Panel.Controls.Add(Me.lblPaidTo)
        Me.Fill_Panel.Controls.Add(Me.lblPaidToLabel)
        Me.Fill_Panel.Controls.Add(Me.lblPaidBy)
        Me.Fill_Panel.Controls.Add(Me.lblPaidByLabel)
        Me.Fill_Panel.Controls.Add(Me.lblUserName)
        Me.Fill_Panel.Controls.Add(Me.lblUserLabel)
        Me.Fill_Panel.Controls.Add(Me.lblCheckNumber)
        Me.Fill_Panel.Controls.Add(Me.lblCheckLabel)
        Me.Fill_Panel.Controls.Add(Me.txtOrigNotes)
        Me.Fill_Panel.Controls.Add(Me.lblReceiptNumber)
        Me.Fill_Panel.Controls.Add(Me.lblReceiptLabel)
        Me.Fill_Panel.Controls.Add(Me.cmdView)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel4)
        Me.Fill_Panel.Controls.Add(Me.cmdHelp)
        Me.Fill_Panel.Controls.Add(Me.CmdClose)
        Me.Fill_Panel.Controls.Add(Me.cmdFix)
        Me.Fill_Panel.Controls.Add(Me.lblView)
        Me.Fill_Panel.Controls.Add(Me.picViewTriangle)
        Me.Fill_Panel.Controls.Add(Me.gridTransactions)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel5)
        Me.Fill_Panel.Controls.Add(Me.txtReceiptBack)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel1)
        Me.Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Fill_Panel.Name = "Fill_Panel"
        Me.Fill_Panel.Size = New System.Drawing.Size(800, 600)
        Me.Fill_Panel.TabIndex = 260
        '
        'lblFullDate
        '
        Me.lblFullDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance46.BackColor = System.Drawing.Color.RoyalBlue
        Appearance46.ForeColor = System.Drawing.Color.White
        Me.lblFullDate.Appearance = Appearance46
        Me.lblFullDate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFullDate.Location = New System.Drawing.Point(136, 472)
        Me.lblFullDate.Name = "lblFullDate"
        Me.lblFullDate.Size = New System.Drawing.Size(376, 20)
        Me.lblFullDate.TabIndex = 317
        Me.lblFullDate.Text = "12/12/2016 05:05:05 AM"
        Me.lblFullDate.Visible = False
        '
        'lblFullDateLabel
        '
        Me.lblFullDateLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance47.BackColor = System.Drawing.Color.RoyalBlue
        Appearance47.ForeColor = System.Drawing.Color.White
        Me.lblFullDateLabel.Appearance = Appearance47
        Me.lblFullDateLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFullDateLabel.Location = New System.Drawing.Point(32, 472)
        Me.lblFullDateLabel.Name = "lblFullDateLabel"
        Me.lblFullDateLabel.Size = New System.Drawing.Size(104, 16)
        Me.lblFullDateLabel.TabIndex = 316
        Me.lblFullDateLabel.Text = "Date and Time:"
        Me.lblFullDateLabel.Visible = False
        '
        'lblCashDrawer
        '
        Me.lblCashDrawer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance48.BackColor = System.Drawing.Color.RoyalBlue
        Appearance48.ForeColor = System.Drawing.Color.White
        Me.lblCashDrawer.Appearance = Appearance48
        Me.lblCashDrawer.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCashDrawer.Location = New System.Drawing.Point(624, 472)
        Me.lblCashDrawer.Name = "lblCashDrawer"
        Me.lblCashDrawer.Size = New System.Drawing.Size(160, 16)
        Me.lblCashDrawer.TabIndex = 315
        Me.lblCashDrawer.Text = "Cash Drawer"
        Me.lblCashDrawer.Visible = False
        '
        'lblCashDrawerLabel
        '
        Me.lblCashDrawerLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance49.BackColor = System.Drawing.Color.RoyalBlue
        Appearance49.ForeColor = System.Drawing.Color.White
        Me.lblCashDrawerLabel.Appearance = Appearance49
        Me.lblCashDrawerLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCashDrawerLabel.Location = New System.Drawing.Point(528, 472)
        Me.lblCashDrawerLabel.Name = "lblCashDrawerLabel"
        Me.lblCashDrawerLabel.Size = New System.Drawing.Size(98, 16)
        Me.lblCashDrawerLabel.TabIndex = 314
        Me.lblCashDrawerLabel.Text = "Cash Drawer:"
        Me.lblCashDrawerLabel.Visible = False
        '
        'lblDepositor
        '
        Me.lblDepositor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance50.BackColor = System.Drawing.Color.RoyalBlue
        Appearance50.ForeColor = System.Drawing.Color.White
        Me.lblDepositor.Appearance = Appearance50
        Me.lblDepositor.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDepositor.Location = New System.Drawing.Point(112, 448)
        Me.lblDepositor.Name = "lblDepositor"
        Me.lblDepositor.Size = New System.Drawing.Size(392, 16)
        Me.lblDepositor.TabIndex = 313
        Me.lblDepositor.Text = "John Doe, Address"
        '
        'lblDepositorLabel
        '
        Me.lblDepositorLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance51.BackColor = System.Drawing.Color.RoyalBlue
        Appearance51.ForeColor = System.Drawing.Color.White
        Me.lblDepositorLabel.Appearance = Appearance51
        Me.lblDepositorLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDepositorLabel.Location = New System.Drawing.Point(32, 448)
        Me.lblDepositorLabel.Name = "lblDepositorLabel"
        Me.lblDepositorLabel.Size = New System.Drawing.Size(72, 16)
        Me.lblDepositorLabel.TabIndex = 312
        Me.lblDepositorLabel.Text = "Depositor:"
        '
        'lblVoidCommentLabel
        '
        Me.lblVoidCommentLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance53.BackColor = System.Drawing.Color.RoyalBlue
        Appearance53.ForeColor = System.Drawing.Color.White
        Me.lblVoidCommentLabel.Appearance = Appearance53
        Me.lblVoidCommentLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVoidCommentLabel.Location = New System.Drawing.Point(32, 496)
        Me.lblVoidCommentLabel.Name = "lblVoidCommentLabel"
        Me.lblVoidCommentLabel.Size = New System.Drawing.Size(80, 16)
        Me.lblVoidCommentLabel.TabIndex = 311
        Me.lblVoidCommentLabel.Text = "Void:"
        Me.lblVoidCommentLabel.Visible = False
        '
        'txtVoidComment
        '
        Me.txtVoidComment.AcceptsReturn = True
        Me.txtVoidComment.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance55.BackColor = System.Drawing.Color.RoyalBlue
        Appearance55.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance55.ForeColor = System.Drawing.Color.White
        Me.txtVoidComment.Appearance = Appearance55
        Me.txtVoidComment.BackColor = System.Drawing.Color.RoyalBlue
        Me.txtVoidComment.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.txtVoidComment.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVoidComment.Location = New System.Drawing.Point(112, 496)
        Me.txtVoidComment.Multiline = True
        Me.txtVoidComment.Name = "txtVoidComment"
        Me.txtVoidComment.Nullable = False
        Me.txtVoidComment.ReadOnly = True
        Me.txtVoidComment.Size = New System.Drawing.Size(664, 32)
        Me.txtVoidComment.TabIndex = 310
        Me.txtVoidComment.TabStop = False
        Me.txtVoidComment.Text = "ORIGINAL TRANSACTION COMMENTS."
        Me.txtVoidComment.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtVoidComment.Visible = False
        '
        'lblMoreInformation
        '
        Me.lblMoreInformation.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.Color.RoyalBlue
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance5.ForeColor = System.Drawing.Color.White
        Appearance5.TextVAlignAsString = "Middle"
        Me.lblMoreInformation.Appearance = Appearance5
        Me.lblMoreInformation.BackColorInternal = System.Drawing.SystemColors.HotTrack
        Me.lblMoreInformation.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblMoreInformation.HotTrackAppearance = Appearance4
        Me.lblMoreInformation.Location = New System.Drawing.Point(32, 512)
        Me.lblMoreInformation.Name = "lblMoreInformation"
        Me.lblMoreInformation.Size = New System.Drawing.Size(72, 16)
        Me.lblMoreInformation.TabIndex = 309
        Me.lblMoreInformation.Text = "More Info"
        Me.lblMoreInformation.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.lblMoreInformation.Visible = False
        '
        'lblTransferred
        '
        Me.lblTransferred.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.BackColor = System.Drawing.Color.RoyalBlue
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance6.ForeColor = System.Drawing.Color.White
        Appearance6.TextVAlignAsString = "Middle"
        Me.lblTransferred.Appearance = Appearance6
        Me.lblTransferred.BackColorInternal = System.Drawing.SystemColors.HotTrack
        Me.lblTransferred.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblTransferred.HotTrackAppearance = Appearance7
        Me.lblTransferred.Location = New System.Drawing.Point(664, 448)
        Me.lblTransferred.Name = "lblTransferred"
        Me.lblTransferred.Size = New System.Drawing.Size(80, 20)
        Me.lblTransferred.TabIndex = 307
        Me.lblTransferred.Text = "99999999"
        Me.lblTransferred.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.lblTransferred.Visible = False
        '
        'lblTransferredLabel
        '
        Me.lblTransferredLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance9.BackColor = System.Drawing.Color.RoyalBlue
        Appearance9.ForeColor = System.Drawing.Color.White
        Me.lblTransferredLabel.Appearance = Appearance9
        Me.lblTransferredLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTransferredLabel.Location = New System.Drawing.Point(528, 450)
        Me.lblTransferredLabel.Name = "lblTransferredLabel"
        Me.lblTransferredLabel.Size = New System.Drawing.Size(140, 16)
        Me.lblTransferredLabel.TabIndex = 308
        Me.lblTransferredLabel.Text = "Transfer from Trans:"
        Me.lblTransferredLabel.Visible = False
        '
        'cmdRefresh
        '
        Appearance56.BackColor = System.Drawing.Color.White
        Appearance56.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance56.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance56.ForegroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance56.Image = CType(resources.GetObject("Appearance53.Image"), Object)
        Appearance56.ImageAlpha = Infragistics.Win.Alpha.OverrideAlphaLevel
        Me.cmdRefresh.Appearance = Appearance56
        Me.cmdRefresh.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdRefresh.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRefresh.Location = New System.Drawing.Point(432, 16)
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.Size = New System.Drawing.Size(104, 32)
        Me.cmdRefresh.TabIndex = 306
        Me.cmdRefresh.Text = "Refresh"
        Me.cmdRefresh.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'dtEndDate
        '
        Me.dtEndDate.AllowNull = False
        Appearance57.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtEndDate.Appearance = Appearance57
        Me.dtEndDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtEndDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Appearance58.BackColor = System.Drawing.Color.White
        Appearance58.BackColor2 = System.Drawing.SystemColors.Control
        Appearance58.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance58.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.dtEndDate.DateButtonAppearance = Appearance58
        Me.dtEndDate.DateButtons.Add(DateButton1)
        Appearance59.BackColor = System.Drawing.Color.White
        Me.dtEndDate.DropDownAppearance = Appearance59
        Me.dtEndDate.Format = "MM/dd/yyyy"
        Me.dtEndDate.Location = New System.Drawing.Point(312, 18)
        Me.dtEndDate.Name = "dtEndDate"
        Me.dtEndDate.NonAutoSizeHeight = 23
        Me.dtEndDate.Size = New System.Drawing.Size(104, 21)
        Me.dtEndDate.TabIndex = 263
        Me.dtEndDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtEndDate.Value = New Date(2006, 12, 4, 0, 0, 0, 0)
        '
        'lblTo
        '
        Me.lblTo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance60.BackColor = System.Drawing.Color.White
        Appearance60.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance60.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance60.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance60.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance60.TextHAlignAsString = "Left"
        Me.lblTo.Appearance = Appearance60
        Me.lblTo.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTo.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTo.Location = New System.Drawing.Point(280, 18)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(40, 24)
        Me.lblTo.TabIndex = 264
        Me.lblTo.Text = "to"
        '
        'dtStartDate
        '
        Me.dtStartDate.AllowNull = False
        Appearance61.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtStartDate.Appearance = Appearance61
        Me.dtStartDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtStartDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Appearance62.BackColor = System.Drawing.Color.White
        Appearance62.BackColor2 = System.Drawing.SystemColors.Control
        Appearance62.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance62.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.dtStartDate.DateButtonAppearance = Appearance62
        Me.dtStartDate.DateButtons.Add(DateButton2)
        Appearance63.BackColor = System.Drawing.Color.White
        Me.dtStartDate.DropDownAppearance = Appearance63
        Me.dtStartDate.Format = "MM/dd/yyyy"
        Me.dtStartDate.Location = New System.Drawing.Point(168, 18)
        Me.dtStartDate.Name = "dtStartDate"
        Me.dtStartDate.NonAutoSizeHeight = 23
        Me.dtStartDate.Size = New System.Drawing.Size(104, 21)
        Me.dtStartDate.TabIndex = 262
        Me.dtStartDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtStartDate.Value = New Date(2006, 12, 4, 0, 0, 0, 0)
        '
        'picPrintList
        '
        Me.picPrintList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance64.BackColor = System.Drawing.Color.White
        Appearance64.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance64.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance64.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.picPrintList.Appearance = Appearance64
        Me.picPrintList.BorderShadowColor = System.Drawing.Color.Empty
        Me.picPrintList.Image = CType(resources.GetObject("picPrintList.Image"), Object)
        Me.picPrintList.Location = New System.Drawing.Point(768, 56)
        Me.picPrintList.Name = "picPrintList"
        Me.picPrintList.Size = New System.Drawing.Size(23, 23)
        Me.picPrintList.TabIndex = 261
        '
        'picFilter
        '
        Me.picFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance65.BackColor = System.Drawing.Color.White
        Appearance65.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance65.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance65.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.picFilter.Appearance = Appearance65
        Me.picFilter.BorderShadowColor = System.Drawing.Color.Empty
        Me.picFilter.Image = CType(resources.GetObject("picFilter.Image"), Object)
        Me.picFilter.Location = New System.Drawing.Point(744, 56)
        Me.picFilter.Name = "picFilter"
        Me.picFilter.Size = New System.Drawing.Size(23, 23)
        Me.picFilter.TabIndex = 260
        '
        'ucVoidTransaction
        '
        Me.Controls.Add(Me.Fill_Panel)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ucVoidTransaction"
        Me.Size = New System.Drawing.Size(800, 600)
        CType(Me.gridTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOrigNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReceiptBack, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Fill_Panel.ResumeLayout(False)
        Me.Fill_Panel.PerformLayout()
        CType(Me.txtVoidComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
