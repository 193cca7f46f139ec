<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucDeposit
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
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblView As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents menuRegisterView As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuMyTrans As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAnyoneTrans As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDateToday As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDatesLast3Months As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents picViewTriangle As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents gridTransactions As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDepositAmount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents mnuAllDates As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAnyoneCashDrawer As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMyCashDrawer As System.Windows.Forms.MenuItem
    Friend WithEvents chkCheckAll As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtComment As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Transactions As libLockdown.TransactionList
    Friend WithEvents Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents lblBankAccount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbBankAccount As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents picInfo As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents lblInfo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents mnuDatesLast7Days As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDatesLast90Days As System.Windows.Forms.MenuItem

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucDeposit))
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TransactionList", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrimaryEntity")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SecondaryEntity")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Detail")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayAddType")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CashDrawerID")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionID", -1, Nothing, 1925760063, 0, 0)
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserID")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("StationID")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GUIDReference")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ParentTransactionID")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OrigTransactionID")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ProductID")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InventoryDetailID")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PaymentID")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Qty")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReissueNumber")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Type")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("WriteAmount")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InventoryID")
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("JobAssignmentID")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayWriteAmount", -1, Nothing, 1925760063, 3, 0)
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayDatePostedShort")
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayAdjustAmount")
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayAdjustQty")
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AdjustAmount")
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ClrAmount")
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayClrAmount", -1, Nothing, 1925760063, 4, 0)
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UnclearedAmount")
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateWritten", -1, Nothing, 1925760063, 2, 0)
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateCleared")
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsCleared")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn32 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsBankCleared")
        Dim UltraGridColumn33 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsPosted")
        Dim UltraGridColumn34 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsVoided")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn35 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateVoided")
        Dim UltraGridColumn36 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CommentOrig", -1, Nothing, 1925760063, 6, 1)
        Dim UltraGridColumn37 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DatePosted")
        Dim UltraGridColumn38 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BankAccountID")
        Dim UltraGridColumn39 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AddNumber")
        Dim UltraGridColumn40 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Reference")
        Dim UltraGridColumn41 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AddType")
        Dim UltraGridColumn42 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BillType")
        Dim UltraGridColumn43 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ComboType")
        Dim UltraGridColumn44 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BondType")
        Dim UltraGridColumn45 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SavingsTransferType")
        Dim UltraGridColumn46 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CheckType")
        Dim UltraGridColumn47 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ACHType")
        Dim UltraGridColumn48 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ACHReceiptType")
        Dim UltraGridColumn49 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SettlementType")
        Dim UltraGridColumn50 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InventoryAdjustReasonCode")
        Dim UltraGridColumn51 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransHoldType")
        Dim UltraGridColumn52 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrimaryEntityID")
        Dim UltraGridColumn53 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SecEntityID")
        Dim UltraGridColumn54 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ThirdEntityID")
        Dim UltraGridColumn55 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBAccountID")
        Dim UltraGridColumn56 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CRAccountID")
        Dim UltraGridColumn57 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MoneyCountID")
        Dim UltraGridColumn58 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectPriority")
        Dim UltraGridColumn59 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectPercent")
        Dim UltraGridColumn60 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InvoiceID")
        Dim UltraGridColumn61 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepositID")
        Dim UltraGridColumn62 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReconcileID")
        Dim UltraGridColumn63 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CustomerInvoiceReference")
        Dim UltraGridColumn64 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("StashID")
        Dim UltraGridColumn65 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayType")
        Dim UltraGridColumn66 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AutoTransactionID")
        Dim UltraGridColumn67 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CreditOrigTransID")
        Dim UltraGridColumn68 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectionAmountThreshold")
        Dim UltraGridColumn69 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransferID")
        Dim UltraGridColumn70 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDebitTimeTransaction")
        Dim UltraGridColumn71 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SweepAmountChanged")
        Dim UltraGridColumn72 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GetReconcileClearedTransHash")
        Dim UltraGridColumn73 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PayableTo")
        Dim UltraGridColumn74 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CheckNumber")
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn75 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayCheckNumber")
        Dim UltraGridColumn76 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsReclaimed")
        Dim UltraGridColumn77 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateReclaimed")
        Dim UltraGridColumn78 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TagUserID")
        Dim UltraGridColumn79 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TagDate")
        Dim UltraGridColumn80 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tag")
        Dim UltraGridColumn81 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayStatus")
        Dim UltraGridColumn82 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim UltraGridColumn83 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim UltraGridColumn84 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim UltraGridColumn85 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn86 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBSaveReload")
        Dim UltraGridColumn87 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Include", 0, Nothing, 1925760063, 5, 0)
        Dim UltraGridColumn88 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CashDrawerName", 1, Nothing, 1925760063, 1, 0)
        Dim UltraGridGroup1 As Infragistics.Win.UltraWinGrid.UltraGridGroup = New Infragistics.Win.UltraWinGrid.UltraGridGroup("Receipt", 1925760063)
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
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
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdHelp = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.lblView = New Infragistics.Win.Misc.UltraLabel()
        Me.menuRegisterView = New System.Windows.Forms.ContextMenu()
        Me.mnuMyTrans = New System.Windows.Forms.MenuItem()
        Me.mnuAnyoneTrans = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.mnuMyCashDrawer = New System.Windows.Forms.MenuItem()
        Me.mnuAnyoneCashDrawer = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.mnuDateToday = New System.Windows.Forms.MenuItem()
        Me.mnuDatesLast7Days = New System.Windows.Forms.MenuItem()
        Me.mnuDatesLast3Months = New System.Windows.Forms.MenuItem()
        Me.mnuDatesLast90Days = New System.Windows.Forms.MenuItem()
        Me.mnuAllDates = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.picViewTriangle = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.gridTransactions = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.Transactions = New libLockdown.TransactionList()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblDepositAmount = New Infragistics.Win.Misc.UltraLabel()
        Me.chkCheckAll = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.txtComment = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.Fill_Panel = New System.Windows.Forms.Panel()
        Me.lblInfo = New Infragistics.Win.Misc.UltraLabel()
        Me.picInfo = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.lblBankAccount = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbBankAccount = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        CType(Me.gridTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCheckAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Fill_Panel.SuspendLayout()
        CType(Me.cmbBankAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance1.BackColor2 = System.Drawing.Color.RoyalBlue
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel4.Appearance = Appearance1
        Me.UltraLabel4.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel4.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.UltraLabel4.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(16, 600)
        Me.UltraLabel4.TabIndex = 234
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance2.Image = My.Resources.Resources.help2_24
        Appearance2.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdHelp.Appearance = Appearance2
        Me.cmdHelp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdHelp.Location = New System.Drawing.Point(352, 552)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(96, 40)
        Me.cmdHelp.TabIndex = 3
        Me.cmdHelp.TabStop = False
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance3.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance3.Image = My.Resources.Resources.delete24
        Appearance3.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.CmdClose.Appearance = Appearance3
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(514, 552)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 2
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblView
        '
        Me.lblView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance4.TextVAlignAsString = "Middle"
        Me.lblView.Appearance = Appearance4
        Me.lblView.ContextMenu = Me.menuRegisterView
        Me.lblView.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblView.HotTrackAppearance = Appearance5
        Me.lblView.Location = New System.Drawing.Point(104, 56)
        Me.lblView.Name = "lblView"
        Me.lblView.Size = New System.Drawing.Size(688, 24)
        Me.lblView.TabIndex = 230
        Me.lblView.Text = "View:  All check transactions"
        Me.lblView.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'menuRegisterView
        '
        Me.menuRegisterView.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuMyTrans, Me.mnuAnyoneTrans, Me.MenuItem4, Me.mnuMyCashDrawer, Me.mnuAnyoneCashDrawer, Me.MenuItem2, Me.mnuDateToday, Me.mnuDatesLast7Days, Me.mnuDatesLast3Months, Me.mnuDatesLast90Days, Me.mnuAllDates, Me.MenuItem8})
        '
        'mnuMyTrans
        '
        Me.mnuMyTrans.Checked = True
        Me.mnuMyTrans.DefaultItem = True
        Me.mnuMyTrans.Index = 0
        Me.mnuMyTrans.RadioCheck = True
        Me.mnuMyTrans.Text = "My Money Counts"
        '
        'mnuAnyoneTrans
        '
        Me.mnuAnyoneTrans.Index = 1
        Me.mnuAnyoneTrans.RadioCheck = True
        Me.mnuAnyoneTrans.Text = "Anyone's Money Counts"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 2
        Me.MenuItem4.Text = "-"
        '
        'mnuMyCashDrawer
        '
        Me.mnuMyCashDrawer.Checked = True
        Me.mnuMyCashDrawer.Index = 3
        Me.mnuMyCashDrawer.RadioCheck = True
        Me.mnuMyCashDrawer.Text = "My Cash Drawer"
        '
        'mnuAnyoneCashDrawer
        '
        Me.mnuAnyoneCashDrawer.Index = 4
        Me.mnuAnyoneCashDrawer.RadioCheck = True
        Me.mnuAnyoneCashDrawer.Text = "All Cash Drawers"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 5
        Me.MenuItem2.Text = "-"
        '
        'mnuDateToday
        '
        Me.mnuDateToday.Index = 6
        Me.mnuDateToday.RadioCheck = True
        Me.mnuDateToday.Text = "Today"
        '
        'mnuDatesLast7Days
        '
        Me.mnuDatesLast7Days.Checked = True
        Me.mnuDatesLast7Days.Index = 7
        Me.mnuDatesLast7Days.RadioCheck = True
        Me.mnuDatesLast7Days.Text = "Last 7 Days"
        '
        'mnuDatesLast3Months
        '
        Me.mnuDatesLast3Months.Index = 8
        Me.mnuDatesLast3Months.RadioCheck = True
        Me.mnuDatesLast3Months.Text = "Last 30 Days"
        '
        'mnuDatesLast90Days
        '
        Me.mnuDatesLast90Days.Index = 9
        Me.mnuDatesLast90Days.RadioCheck = True
        Me.mnuDatesLast90Days.Text = "Last 90 Days"
        '
        'mnuAllDates
        '
        Me.mnuAllDates.Index = 10
        Me.mnuAllDates.RadioCheck = True
        Me.mnuAllDates.Text = "All Dates"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 11
        Me.MenuItem8.Text = "-"
        '
        'picViewTriangle
        '
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Me.picViewTriangle.Appearance = Appearance6
        Me.picViewTriangle.BorderShadowColor = System.Drawing.Color.Empty
        Me.picViewTriangle.Image = resources.GetObject("picViewTriangle.Image")
        Me.picViewTriangle.Location = New System.Drawing.Point(72, 56)
        Me.picViewTriangle.Name = "picViewTriangle"
        Me.picViewTriangle.Size = New System.Drawing.Size(23, 23)
        Me.picViewTriangle.TabIndex = 229
        '
        'gridTransactions
        '
        Me.gridTransactions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridTransactions.Cursor = System.Windows.Forms.Cursors.Default
        Me.gridTransactions.DataSource = Me.Transactions
        Appearance7.BackColor = System.Drawing.Color.White
        Me.gridTransactions.DisplayLayout.Appearance = Appearance7
        Me.gridTransactions.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand1.ColHeadersVisible = False
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn2.Header.VisiblePosition = 7
        UltraGridColumn3.Header.VisiblePosition = 27
        UltraGridColumn4.Header.VisiblePosition = 84
        UltraGridColumn5.Header.VisiblePosition = 55
        UltraGridColumn6.Header.Caption = "Receipt"
        UltraGridColumn6.Hidden = True
        UltraGridColumn6.Width = 8
        UltraGridColumn7.Header.VisiblePosition = 49
        UltraGridColumn7.Hidden = True
        UltraGridColumn8.Header.VisiblePosition = 63
        UltraGridColumn8.Hidden = True
        UltraGridColumn9.Header.VisiblePosition = 72
        UltraGridColumn9.Hidden = True
        UltraGridColumn10.Header.VisiblePosition = 47
        UltraGridColumn10.Hidden = True
        UltraGridColumn11.Header.VisiblePosition = 50
        UltraGridColumn11.Hidden = True
        UltraGridColumn12.Header.VisiblePosition = 54
        UltraGridColumn13.Header.VisiblePosition = 51
        UltraGridColumn14.Header.VisiblePosition = 15
        UltraGridColumn15.Header.VisiblePosition = 82
        UltraGridColumn16.Header.VisiblePosition = 70
        UltraGridColumn16.Hidden = True
        UltraGridColumn17.Header.VisiblePosition = 66
        UltraGridColumn17.Hidden = True
        UltraGridColumn18.Header.VisiblePosition = 64
        UltraGridColumn18.Hidden = True
        UltraGridColumn19.Header.VisiblePosition = 12
        UltraGridColumn20.Header.VisiblePosition = 79
        UltraGridColumn21.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance8.TextHAlignAsString = "Right"
        UltraGridColumn21.CellAppearance = Appearance8
        UltraGridColumn21.Header.Caption = "Amount"
        UltraGridColumn21.Hidden = True
        UltraGridColumn21.MaxWidth = 100
        UltraGridColumn21.MinWidth = 100
        UltraGridColumn21.Width = 100
        UltraGridColumn22.Header.VisiblePosition = 25
        UltraGridColumn23.Header.VisiblePosition = 67
        UltraGridColumn23.Hidden = True
        UltraGridColumn24.Header.VisiblePosition = 80
        UltraGridColumn25.Header.VisiblePosition = 13
        UltraGridColumn26.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn26.Header.VisiblePosition = 29
        UltraGridColumn26.Hidden = True
        UltraGridColumn26.Width = 67
        UltraGridColumn27.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance9.TextHAlignAsString = "Right"
        UltraGridColumn27.CellAppearance = Appearance9
        Appearance10.TextHAlignAsString = "Center"
        UltraGridColumn27.Header.Appearance = Appearance10
        UltraGridColumn27.Header.Caption = "Clr Amount"
        UltraGridColumn27.MaxWidth = 100
        UltraGridColumn27.MinWidth = 100
        UltraGridColumn27.Width = 100
        UltraGridColumn28.Header.VisiblePosition = 45
        UltraGridColumn29.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance11.TextHAlignAsString = "Center"
        UltraGridColumn29.Header.Appearance = Appearance11
        UltraGridColumn29.Header.Caption = "Date"
        UltraGridColumn29.MaxWidth = 100
        UltraGridColumn29.MinWidth = 100
        UltraGridColumn29.Width = 100
        UltraGridColumn30.Header.VisiblePosition = 22
        UltraGridColumn30.Hidden = True
        Appearance12.TextHAlignAsString = "Center"
        UltraGridColumn31.Header.Appearance = Appearance12
        UltraGridColumn31.Header.Caption = "Clr"
        UltraGridColumn31.Header.VisiblePosition = 33
        UltraGridColumn31.Hidden = True
        UltraGridColumn31.Width = 61
        UltraGridColumn32.Header.VisiblePosition = 38
        UltraGridColumn33.Header.VisiblePosition = 28
        UltraGridColumn34.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance13.TextHAlignAsString = "Center"
        UltraGridColumn34.CellAppearance = Appearance13
        Appearance14.TextHAlignAsString = "Center"
        UltraGridColumn34.Header.Appearance = Appearance14
        UltraGridColumn34.Header.Caption = "Void"
        UltraGridColumn34.Header.VisiblePosition = 52
        UltraGridColumn34.Hidden = True
        UltraGridColumn34.Width = 78
        UltraGridColumn35.Header.VisiblePosition = 61
        UltraGridColumn35.Hidden = True
        UltraGridColumn36.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn36.CellMultiLine = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn36.Width = 749
        UltraGridColumn37.Header.VisiblePosition = 41
        UltraGridColumn37.Hidden = True
        UltraGridColumn37.Width = 101
        UltraGridColumn38.Header.VisiblePosition = 60
        UltraGridColumn38.Hidden = True
        UltraGridColumn39.Header.VisiblePosition = 74
        UltraGridColumn39.Hidden = True
        UltraGridColumn40.Header.VisiblePosition = 81
        UltraGridColumn41.Header.VisiblePosition = 68
        UltraGridColumn41.Hidden = True
        UltraGridColumn42.Header.VisiblePosition = 78
        UltraGridColumn43.Header.VisiblePosition = 31
        UltraGridColumn44.Header.VisiblePosition = 46
        UltraGridColumn45.Header.VisiblePosition = 71
        UltraGridColumn46.Header.VisiblePosition = 10
        UltraGridColumn47.Header.VisiblePosition = 42
        UltraGridColumn48.Header.VisiblePosition = 30
        UltraGridColumn49.Header.VisiblePosition = 57
        UltraGridColumn50.Header.VisiblePosition = 11
        UltraGridColumn51.Header.VisiblePosition = 53
        UltraGridColumn52.Header.VisiblePosition = 65
        UltraGridColumn52.Hidden = True
        UltraGridColumn53.Header.VisiblePosition = 23
        UltraGridColumn53.Hidden = True
        UltraGridColumn54.Header.VisiblePosition = 26
        UltraGridColumn55.Header.VisiblePosition = 14
        UltraGridColumn56.Header.VisiblePosition = 85
        UltraGridColumn57.Header.VisiblePosition = 9
        UltraGridColumn57.Hidden = True
        UltraGridColumn58.Header.VisiblePosition = 76
        UltraGridColumn58.Hidden = True
        UltraGridColumn58.Width = 119
        UltraGridColumn59.Header.VisiblePosition = 39
        UltraGridColumn59.Hidden = True
        UltraGridColumn59.Width = 169
        UltraGridColumn60.Header.VisiblePosition = 58
        UltraGridColumn60.Hidden = True
        UltraGridColumn60.Width = 151
        UltraGridColumn61.Header.VisiblePosition = 40
        UltraGridColumn62.Header.VisiblePosition = 34
        UltraGridColumn63.Header.VisiblePosition = 35
        UltraGridColumn64.Header.VisiblePosition = 83
        UltraGridColumn65.Header.VisiblePosition = 16
        UltraGridColumn66.Header.VisiblePosition = 24
        UltraGridColumn67.Header.VisiblePosition = 48
        UltraGridColumn68.Header.VisiblePosition = 86
        UltraGridColumn69.Header.VisiblePosition = 69
        UltraGridColumn70.Header.VisiblePosition = 73
        UltraGridColumn71.Header.VisiblePosition = 75
        UltraGridColumn72.Header.VisiblePosition = 77
        UltraGridColumn73.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn73.Header.Caption = "Paid To"
        UltraGridColumn73.Header.VisiblePosition = 37
        UltraGridColumn73.Hidden = True
        UltraGridColumn73.Width = 278
        UltraGridColumn74.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance15.TextHAlignAsString = "Right"
        UltraGridColumn74.CellAppearance = Appearance15
        Appearance16.TextHAlignAsString = "Center"
        UltraGridColumn74.Header.Appearance = Appearance16
        UltraGridColumn74.Header.Caption = "Number"
        UltraGridColumn74.Header.VisiblePosition = 20
        UltraGridColumn74.Hidden = True
        UltraGridColumn74.Width = 83
        UltraGridColumn75.Header.VisiblePosition = 32
        UltraGridColumn76.Header.VisiblePosition = 56
        UltraGridColumn76.Hidden = True
        UltraGridColumn77.Header.VisiblePosition = 59
        UltraGridColumn77.Hidden = True
        UltraGridColumn78.Header.VisiblePosition = 87
        UltraGridColumn79.Header.VisiblePosition = 21
        UltraGridColumn80.Header.VisiblePosition = 17
        UltraGridColumn81.Header.VisiblePosition = 44
        UltraGridColumn82.Header.VisiblePosition = 36
        UltraGridColumn82.Hidden = True
        UltraGridColumn83.Header.VisiblePosition = 43
        UltraGridColumn83.Hidden = True
        UltraGridColumn84.Header.VisiblePosition = 62
        UltraGridColumn84.Hidden = True
        UltraGridColumn85.Header.VisiblePosition = 19
        UltraGridColumn86.Header.VisiblePosition = 18
        UltraGridColumn87.CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
        UltraGridColumn87.DataType = GetType(Boolean)
        UltraGridColumn87.MaxWidth = 50
        UltraGridColumn87.MinWidth = 50
        UltraGridColumn87.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.CheckBox
        UltraGridColumn87.Width = 50
        UltraGridColumn88.MinWidth = 350
        UltraGridColumn88.Width = 491
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21, UltraGridColumn22, UltraGridColumn23, UltraGridColumn24, UltraGridColumn25, UltraGridColumn26, UltraGridColumn27, UltraGridColumn28, UltraGridColumn29, UltraGridColumn30, UltraGridColumn31, UltraGridColumn32, UltraGridColumn33, UltraGridColumn34, UltraGridColumn35, UltraGridColumn36, UltraGridColumn37, UltraGridColumn38, UltraGridColumn39, UltraGridColumn40, UltraGridColumn41, UltraGridColumn42, UltraGridColumn43, UltraGridColumn44, UltraGridColumn45, UltraGridColumn46, UltraGridColumn47, UltraGridColumn48, UltraGridColumn49, UltraGridColumn50, UltraGridColumn51, UltraGridColumn52, UltraGridColumn53, UltraGridColumn54, UltraGridColumn55, UltraGridColumn56, UltraGridColumn57, UltraGridColumn58, UltraGridColumn59, UltraGridColumn60, UltraGridColumn61, UltraGridColumn62, UltraGridColumn63, UltraGridColumn64, UltraGridColumn65, UltraGridColumn66, UltraGridColumn67, UltraGridColumn68, UltraGridColumn69, UltraGridColumn70, UltraGridColumn71, UltraGridColumn72, UltraGridColumn73, UltraGridColumn74, UltraGridColumn75, UltraGridColumn76, UltraGridColumn77, UltraGridColumn78, UltraGridColumn79, UltraGridColumn80, UltraGridColumn81, UltraGridColumn82, UltraGridColumn83, UltraGridColumn84, UltraGridColumn85, UltraGridColumn86, UltraGridColumn87, UltraGridColumn88})
        UltraGridGroup1.Header.Caption = "Money Counts"
        UltraGridGroup1.Key = "Receipt"
        UltraGridBand1.Groups.AddRange(New Infragistics.Win.UltraWinGrid.UltraGridGroup() {UltraGridGroup1})
        UltraGridBand1.LevelCount = 2
        Me.gridTransactions.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridTransactions.DisplayLayout.LoadStyle = Infragistics.Win.UltraWinGrid.LoadStyle.LoadOnDemand
        Me.gridTransactions.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridTransactions.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridTransactions.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridTransactions.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance17.BackColor = System.Drawing.Color.Transparent
        Me.gridTransactions.DisplayLayout.Override.CardAreaAppearance = Appearance17
        Me.gridTransactions.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridTransactions.DisplayLayout.Override.CellPadding = 0
        Me.gridTransactions.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance18.FontData.BoldAsString = "True"
        Appearance18.FontData.Name = "Arial"
        Appearance18.FontData.SizeInPoints = 10.0!
        Appearance18.ForeColor = System.Drawing.Color.White
        Appearance18.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Appearance18.TextHAlignAsString = "Center"
        Me.gridTransactions.DisplayLayout.Override.HeaderAppearance = Appearance18
        Me.gridTransactions.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance19.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.gridTransactions.DisplayLayout.Override.RowAlternateAppearance = Appearance19
        Appearance20.BorderColor = System.Drawing.Color.LightGray
        Appearance20.TextVAlignAsString = "Middle"
        Me.gridTransactions.DisplayLayout.Override.RowAppearance = Appearance20
        Me.gridTransactions.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridTransactions.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        Appearance21.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance21.BorderColor = System.Drawing.Color.Black
        Appearance21.ForeColor = System.Drawing.Color.Black
        Me.gridTransactions.DisplayLayout.Override.SelectedRowAppearance = Appearance21
        Me.gridTransactions.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridTransactions.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridTransactions.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.gridTransactions.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance22.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(235, Byte), Integer))
        ScrollBarLook1.Appearance = Appearance22
        Me.gridTransactions.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.gridTransactions.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.gridTransactions.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.gridTransactions.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridTransactions.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.gridTransactions.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridTransactions.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridTransactions.Location = New System.Drawing.Point(24, 84)
        Me.gridTransactions.Name = "gridTransactions"
        Me.gridTransactions.Size = New System.Drawing.Size(768, 372)
        Me.gridTransactions.TabIndex = 228
        Me.gridTransactions.TabStop = False
        Me.gridTransactions.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Transactions
        '
        Me.Transactions.DBSaveReload = True
        '
        'UltraLabel5
        '
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance23.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance23
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(32, 16)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(224, 32)
        Me.UltraLabel5.TabIndex = 227
        Me.UltraLabel5.Text = "Bank Deposit"
        '
        'UltraLabel1
        '
        Appearance24.BackColor = System.Drawing.Color.White
        Appearance24.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance24.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance24
        Me.UltraLabel1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(800, 600)
        Me.UltraLabel1.TabIndex = 226
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance25.BackColor = System.Drawing.Color.White
        Appearance25.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance25.TextHAlignAsString = "Left"
        Me.UltraLabel2.Appearance = Appearance25
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(456, 464)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(184, 32)
        Me.UltraLabel2.TabIndex = 236
        Me.UltraLabel2.Text = "Deposit Amount:"
        '
        'lblDepositAmount
        '
        Me.lblDepositAmount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance26.BackColor = System.Drawing.Color.White
        Appearance26.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance26.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance26.TextHAlignAsString = "Left"
        Me.lblDepositAmount.Appearance = Appearance26
        Me.lblDepositAmount.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDepositAmount.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDepositAmount.Location = New System.Drawing.Point(640, 464)
        Me.lblDepositAmount.Name = "lblDepositAmount"
        Me.lblDepositAmount.Size = New System.Drawing.Size(152, 32)
        Me.lblDepositAmount.TabIndex = 237
        Me.lblDepositAmount.Text = "$0.00"
        '
        'chkCheckAll
        '
        Me.chkCheckAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkCheckAll.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.chkCheckAll.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.chkCheckAll.Location = New System.Drawing.Point(736, 88)
        Me.chkCheckAll.Name = "chkCheckAll"
        Me.chkCheckAll.Size = New System.Drawing.Size(13, 13)
        Me.chkCheckAll.TabIndex = 238
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance27.BackColor = System.Drawing.Color.White
        Appearance27.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance27.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance27.Image = My.Resources.Resources.check24
        Appearance27.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdSave.Appearance = Appearance27
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(191, 552)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 1
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtComment
        '
        Me.txtComment.AcceptsReturn = True
        Me.txtComment.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance28.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtComment.Appearance = Appearance28
        Me.txtComment.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtComment.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComment.Location = New System.Drawing.Point(88, 464)
        Me.txtComment.Multiline = True
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(352, 56)
        Me.txtComment.TabIndex = 0
        Me.txtComment.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel3
        '
        Me.UltraLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance29.BackColor = System.Drawing.Color.White
        Appearance29.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance29.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance29.TextHAlignAsString = "Left"
        Me.UltraLabel3.Appearance = Appearance29
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(24, 480)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(64, 32)
        Me.UltraLabel3.TabIndex = 242
        Me.UltraLabel3.Text = "Notes:"
        '
        'Fill_Panel
        '
        Me.Fill_Panel.Controls.Add(Me.lblInfo)
        Me.Fill_Panel.Controls.Add(Me.picInfo)
        Me.Fill_Panel.Controls.Add(Me.lblBankAccount)
        Me.Fill_Panel.Controls.Add(Me.cmbBankAccount)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel3)
        Me.Fill_Panel.Controls.Add(Me.txtComment)
        Me.Fill_Panel.Controls.Add(Me.cmdSave)
        Me.Fill_Panel.Controls.Add(Me.chkCheckAll)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel2)
        Me.Fill_Panel.Controls.Add(Me.lblDepositAmount)
        Me.Fill_Panel.Controls.Add(Me.cmdHelp)
        Me.Fill_Panel.Controls.Add(Me.CmdClose)
        Me.Fill_Panel.Controls.Add(Me.lblView)
        Me.Fill_Panel.Controls.Add(Me.picViewTriangle)
        Me.Fill_Panel.Controls.Add(Me.gridTransactions)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel5)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel4)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel1)
        Me.Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Fill_Panel.Name = "Fill_Panel"
        Me.Fill_Panel.Size = New System.Drawing.Size(800, 600)
        Me.Fill_Panel.TabIndex = 243
        '
        'lblInfo
        '
        Me.lblInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance30.BackColor = System.Drawing.Color.White
        Appearance30.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance30.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance30.TextHAlignAsString = "Left"
        Me.lblInfo.Appearance = Appearance30
        Me.lblInfo.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblInfo.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblInfo.Location = New System.Drawing.Point(480, 510)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(288, 32)
        Me.lblInfo.TabIndex = 270
        Me.lblInfo.Text = "You have stashed transactions that have not been counted."
        '
        'picInfo
        '
        Me.picInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance31.BackColor = System.Drawing.Color.White
        Appearance31.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance31.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Me.picInfo.Appearance = Appearance31
        Me.picInfo.BorderShadowColor = System.Drawing.Color.Empty
        Me.picInfo.Image = resources.GetObject("picInfo.Image")
        Me.picInfo.Location = New System.Drawing.Point(456, 510)
        Me.picInfo.Name = "picInfo"
        Me.picInfo.Size = New System.Drawing.Size(23, 23)
        Me.picInfo.TabIndex = 268
        '
        'lblBankAccount
        '
        Me.lblBankAccount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance32.BackColor = System.Drawing.Color.White
        Appearance32.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance32.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance32.ForeColor = System.Drawing.Color.DimGray
        Me.lblBankAccount.Appearance = Appearance32
        Me.lblBankAccount.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblBankAccount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBankAccount.Location = New System.Drawing.Point(456, 16)
        Me.lblBankAccount.Name = "lblBankAccount"
        Me.lblBankAccount.Size = New System.Drawing.Size(112, 24)
        Me.lblBankAccount.TabIndex = 267
        Me.lblBankAccount.Text = "Bank Account:"
        Me.lblBankAccount.Visible = False
        '
        'cmbBankAccount
        '
        Me.cmbBankAccount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance33.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbBankAccount.Appearance = Appearance33
        Me.cmbBankAccount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance34.BackColor = System.Drawing.Color.White
        Appearance34.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance34.BackGradientAlignment = Infragistics.Win.GradientAlignment.Form
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.cmbBankAccount.ButtonAppearance = Appearance34
        Me.cmbBankAccount.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbBankAccount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBankAccount.Location = New System.Drawing.Point(576, 16)
        Me.cmbBankAccount.Name = "cmbBankAccount"
        Me.cmbBankAccount.Size = New System.Drawing.Size(216, 22)
        Me.cmbBankAccount.TabIndex = 266
        Me.cmbBankAccount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmbBankAccount.Visible = False
        '
        'ucDeposit
        '
        Me.Controls.Add(Me.Fill_Panel)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ucDeposit"
        Me.Size = New System.Drawing.Size(800, 600)
        CType(Me.gridTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCheckAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Fill_Panel.ResumeLayout(False)
        Me.Fill_Panel.PerformLayout()
        CType(Me.cmbBankAccount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
