Partial Class ucCheckRegister
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 = New Infragistics.Win.Appearance()
        Dim Appearance2 = New Infragistics.Win.Appearance()
        Dim Appearance3 = New Infragistics.Win.Appearance()
        Dim Appearance4 = New Infragistics.Win.Appearance()
        Dim Appearance5 = New Infragistics.Win.Appearance()
        Dim Appearance6 = New Infragistics.Win.Appearance()
        Dim Appearance7 = New Infragistics.Win.Appearance()
        Dim Appearance8 = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucCheckRegister))
        Dim Appearance9 = New Infragistics.Win.Appearance()
        Dim Appearance10 = New Infragistics.Win.Appearance()
        Dim Appearance11 = New Infragistics.Win.Appearance()
        Dim Appearance12 = New Infragistics.Win.Appearance()
        Dim Appearance13 = New Infragistics.Win.Appearance()
        Dim Appearance14 = New Infragistics.Win.Appearance()
        Dim Appearance15 = New Infragistics.Win.Appearance()
        Dim Appearance16 = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 = New Infragistics.Win.UltraWinGrid.UltraGridBand("TransactionList", -1)
        Dim UltraGridColumn1 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MoneyCountID")
        Dim UltraGridColumn2 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateCleared")
        Dim UltraGridColumn3 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBAccountID")
        Dim UltraGridColumn4 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn5 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayType")
        Dim UltraGridColumn6 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PayableTo")
        Dim UltraGridColumn7 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CreditOrigTransID")
        Dim UltraGridColumn8 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim UltraGridColumn9 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BankAccountID")
        Dim UltraGridColumn10 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SecEntityID")
        Dim UltraGridColumn11 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CommentOrig", -1, Nothing, 679851719, 3, 0, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn12 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AutoTransactionID")
        Dim UltraGridColumn13 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CheckNumber")
        Dim Appearance17 = New Infragistics.Win.Appearance()
        Dim Appearance18 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn14 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ThirdEntityID")
        Dim UltraGridColumn15 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateVoided")
        Dim UltraGridColumn16 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InvoiceID")
        Dim UltraGridColumn17 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayDatePostedShort")
        Dim UltraGridColumn18 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsPosted")
        Dim UltraGridColumn19 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectPercent")
        Dim UltraGridColumn20 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayCheckNumber")
        Dim UltraGridColumn21 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReconcileID")
        Dim UltraGridColumn22 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("WriteAmount")
        Dim UltraGridColumn23 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OrigTransactionID")
        Dim UltraGridColumn24 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionID")
        Dim UltraGridColumn25 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsVoided", -1, Nothing, 679851719, 4, 0)
        Dim Appearance19 = New Infragistics.Win.Appearance()
        Dim Appearance20 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn26 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ProductID")
        Dim UltraGridColumn27 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserID")
        Dim UltraGridColumn28 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ParentTransactionID")
        Dim UltraGridColumn29 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Type")
        Dim UltraGridColumn30 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectPriority")
        Dim UltraGridColumn31 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim UltraGridColumn32 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DatePosted")
        Dim UltraGridColumn33 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AddType")
        Dim UltraGridColumn34 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsCleared", -1, Nothing, 679851719, 0, 0)
        Dim Appearance21 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn35 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CashDrawerID")
        Dim UltraGridColumn36 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GUIDReference")
        Dim UltraGridColumn37 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateReclaimed")
        Dim UltraGridColumn38 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BillType")
        Dim UltraGridColumn39 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayWriteAmount", -1, Nothing, 679851719, 1, 0)
        Dim Appearance22 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn40 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("StationID")
        Dim UltraGridColumn41 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrimaryEntityID")
        Dim UltraGridColumn42 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayAdjustQty")
        Dim UltraGridColumn43 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim UltraGridColumn44 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Reference")
        Dim UltraGridColumn45 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ClrAmount")
        Dim UltraGridColumn46 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayAdjustAmount")
        Dim UltraGridColumn47 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReissueNumber")
        Dim UltraGridColumn48 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepositID")
        Dim UltraGridColumn49 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateWritten", -1, Nothing, 679851719, 2, 0)
        Dim Appearance23 = New Infragistics.Win.Appearance()
        Dim Appearance24 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn50 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsReclaimed")
        Dim UltraGridColumn51 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AddNumber")
        Dim UltraGridColumn52 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Qty")
        Dim UltraGridColumn53 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayClrAmount")
        Dim Appearance25 = New Infragistics.Win.Appearance()
        Dim Appearance26 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn54 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CRAccountID")
        Dim UltraGridColumn55 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CashDrawerName", 0)
        Dim UltraGridColumn56 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Spacer", 1)
        Dim UltraGridGroup1 = New Infragistics.Win.UltraWinGrid.UltraGridGroup("Receipt", 679851719)
        Dim Appearance27 = New Infragistics.Win.Appearance()
        Dim Appearance28 = New Infragistics.Win.Appearance()
        Dim Appearance29 = New Infragistics.Win.Appearance()
        Dim Appearance30 = New Infragistics.Win.Appearance()
        Dim Appearance31 = New Infragistics.Win.Appearance()
        Dim Appearance32 = New Infragistics.Win.Appearance()
        Dim ScrollBarLook1 = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance33 = New Infragistics.Win.Appearance()
        Dim Appearance34 = New Infragistics.Win.Appearance()
        Dim Appearance35 = New Infragistics.Win.Appearance()
        Dim Appearance36 = New Infragistics.Win.Appearance()
        Dim Appearance37 = New Infragistics.Win.Appearance()
        Dim Appearance38 = New Infragistics.Win.Appearance()
        Dim Appearance39 = New Infragistics.Win.Appearance()
        Dim Appearance40 = New Infragistics.Win.Appearance()
        Dim Appearance41 = New Infragistics.Win.Appearance()
        Dim Appearance42 = New Infragistics.Win.Appearance()
        Dim Appearance43 = New Infragistics.Win.Appearance()
        Dim Appearance44 = New Infragistics.Win.Appearance()
        Dim Appearance45 = New Infragistics.Win.Appearance()
        Dim Appearance46 = New Infragistics.Win.Appearance()
        Dim Appearance47 = New Infragistics.Win.Appearance()
        Dim Appearance48 = New Infragistics.Win.Appearance()
        Dim Appearance49 = New Infragistics.Win.Appearance()
        Dim Appearance50 = New Infragistics.Win.Appearance()
        Dim UltraGridBand2 = New Infragistics.Win.UltraWinGrid.UltraGridBand("TransactionList", -1)
        Dim UltraGridColumn57 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MoneyCountID")
        Dim UltraGridColumn58 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateCleared")
        Dim UltraGridColumn59 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBAccountID")
        Dim UltraGridColumn60 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn61 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayType")
        Dim UltraGridColumn62 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PayableTo", -1, Nothing, 679851501, 4, 0)
        Dim UltraGridColumn63 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CreditOrigTransID")
        Dim UltraGridColumn64 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim UltraGridColumn65 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BankAccountID")
        Dim UltraGridColumn66 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SecEntityID")
        Dim UltraGridColumn67 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CommentOrig")
        Dim Appearance51 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn68 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AutoTransactionID")
        Dim UltraGridColumn69 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CheckNumber")
        Dim Appearance52 = New Infragistics.Win.Appearance()
        Dim Appearance53 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn70 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ThirdEntityID")
        Dim UltraGridColumn71 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateVoided")
        Dim UltraGridColumn72 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InvoiceID")
        Dim UltraGridColumn73 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayDatePostedShort")
        Dim UltraGridColumn74 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsPosted")
        Dim UltraGridColumn75 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectPercent")
        Dim UltraGridColumn76 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayCheckNumber", -1, Nothing, 679851501, 0, 0)
        Dim Appearance54 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn77 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReconcileID")
        Dim UltraGridColumn78 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("WriteAmount")
        Dim UltraGridColumn79 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OrigTransactionID")
        Dim UltraGridColumn80 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionID")
        Dim UltraGridColumn81 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsVoided", -1, Nothing, 679851501, 5, 0)
        Dim Appearance55 = New Infragistics.Win.Appearance()
        Dim Appearance56 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn82 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ProductID")
        Dim UltraGridColumn83 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserID")
        Dim UltraGridColumn84 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ParentTransactionID")
        Dim UltraGridColumn85 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Type")
        Dim UltraGridColumn86 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectPriority")
        Dim UltraGridColumn87 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim UltraGridColumn88 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DatePosted")
        Dim UltraGridColumn89 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AddType")
        Dim UltraGridColumn90 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsCleared", -1, Nothing, 679851501, 1, 0)
        Dim Appearance57 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn91 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CashDrawerID")
        Dim UltraGridColumn92 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GUIDReference")
        Dim UltraGridColumn93 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateReclaimed")
        Dim UltraGridColumn94 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BillType")
        Dim UltraGridColumn95 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayWriteAmount", -1, Nothing, 679851501, 2, 0)
        Dim Appearance58 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn96 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("StationID")
        Dim UltraGridColumn97 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrimaryEntityID")
        Dim UltraGridColumn98 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayAdjustQty")
        Dim UltraGridColumn99 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim UltraGridColumn100 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Reference")
        Dim UltraGridColumn101 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ClrAmount")
        Dim UltraGridColumn102 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayAdjustAmount")
        Dim UltraGridColumn103 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReissueNumber")
        Dim UltraGridColumn104 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepositID")
        Dim UltraGridColumn105 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateWritten", -1, Nothing, 679851501, 3, 0)
        Dim Appearance59 = New Infragistics.Win.Appearance()
        Dim Appearance60 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn106 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsReclaimed")
        Dim UltraGridColumn107 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AddNumber")
        Dim UltraGridColumn108 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Qty")
        Dim UltraGridColumn109 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayClrAmount")
        Dim Appearance61 = New Infragistics.Win.Appearance()
        Dim Appearance62 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn110 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CRAccountID")
        Dim UltraGridColumn111 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CashDrawerName", 0)
        Dim UltraGridGroup2 = New Infragistics.Win.UltraWinGrid.UltraGridGroup("Receipt", 679851501)
        Dim Appearance63 = New Infragistics.Win.Appearance()
        Dim Appearance64 = New Infragistics.Win.Appearance()
        Dim Appearance65 = New Infragistics.Win.Appearance()
        Dim Appearance66 = New Infragistics.Win.Appearance()
        Dim Appearance67 = New Infragistics.Win.Appearance()
        Dim Appearance68 = New Infragistics.Win.Appearance()
        Dim ScrollBarLook2 = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance69 = New Infragistics.Win.Appearance()
        Dim Appearance70 = New Infragistics.Win.Appearance()
        Dim Appearance71 = New Infragistics.Win.Appearance()
        Dim UltraGridBand3 = New Infragistics.Win.UltraWinGrid.UltraGridBand("ReconcileList", -1)
        Dim UltraGridColumn112 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReconcileComment")
        Dim UltraGridColumn113 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("StatementDate", -1, Nothing, 679851938, 0, 0)
        Dim Appearance72 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn114 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("StartBalanceStatement")
        Dim UltraGridColumn115 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReconcileID")
        Dim UltraGridColumn116 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EndBalance")
        Dim UltraGridColumn117 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ClearedDepositAmount")
        Dim UltraGridColumn118 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("VoidedChecksAmount")
        Dim UltraGridColumn119 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DeductionComment")
        Dim UltraGridColumn120 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReconcileDate")
        Dim UltraGridColumn121 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OutstandingDepositAmount")
        Dim UltraGridColumn122 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim UltraGridColumn123 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayStartBalanceStatement", -1, Nothing, 679851938, 1, 0)
        Dim Appearance73 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn124 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ClearedCheckAmount")
        Dim UltraGridColumn125 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim UltraGridColumn126 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BankAccountID")
        Dim UltraGridColumn127 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AdditionComment")
        Dim UltraGridColumn128 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn129 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsBalanced")
        Dim UltraGridColumn130 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayEndBalanceStatement", -1, Nothing, 679851938, 2, 0)
        Dim Appearance74 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn131 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("VoidedDepositsAmount")
        Dim UltraGridColumn132 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("StatementDateTime")
        Dim UltraGridColumn133 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AmountAdditions")
        Dim UltraGridColumn134 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EndBalanceStatement")
        Dim UltraGridColumn135 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim UltraGridColumn136 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("StartBalanceRegister")
        Dim UltraGridColumn137 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OutstandingCheckAmount")
        Dim UltraGridColumn138 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserID")
        Dim UltraGridColumn139 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EndAdjustedBalance")
        Dim UltraGridColumn140 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AmountDeductions")
        Dim UltraGridColumn141 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EndBalanceRegister")
        Dim UltraGridColumn142 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CashDrawerName", 0)
        Dim UltraGridColumn143 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UnboundColumn1", 1, Nothing, 679851938, 3, 0, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Descending, False)
        Dim UltraGridGroup3 = New Infragistics.Win.UltraWinGrid.UltraGridGroup("Receipt", 679851938)
        Dim Appearance75 = New Infragistics.Win.Appearance()
        Dim Appearance76 = New Infragistics.Win.Appearance()
        Dim Appearance77 = New Infragistics.Win.Appearance()
        Dim Appearance78 = New Infragistics.Win.Appearance()
        Dim Appearance79 = New Infragistics.Win.Appearance()
        Dim Appearance80 = New Infragistics.Win.Appearance()
        Dim ScrollBarLook3 = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance81 = New Infragistics.Win.Appearance()
        Dim Appearance82 = New Infragistics.Win.Appearance()
        Dim Appearance83 = New Infragistics.Win.Appearance()
        Dim Appearance84 = New Infragistics.Win.Appearance()
        Dim Appearance85 = New Infragistics.Win.Appearance()
        Dim UltraGridBand4 = New Infragistics.Win.UltraWinGrid.UltraGridBand("TransactionList", -1)
        Dim UltraGridColumn144 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MoneyCountID")
        Dim UltraGridColumn145 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateCleared")
        Dim UltraGridColumn146 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBAccountID")
        Dim UltraGridColumn147 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn148 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayType")
        Dim UltraGridColumn149 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PayableTo", -1, Nothing, 24901704, 4, 0)
        Dim UltraGridColumn150 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CreditOrigTransID")
        Dim UltraGridColumn151 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim UltraGridColumn152 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BankAccountID")
        Dim UltraGridColumn153 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SecEntityID")
        Dim UltraGridColumn154 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CommentOrig")
        Dim Appearance86 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn155 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AutoTransactionID")
        Dim UltraGridColumn156 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CheckNumber")
        Dim Appearance87 = New Infragistics.Win.Appearance()
        Dim Appearance88 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn157 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ThirdEntityID")
        Dim UltraGridColumn158 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateVoided")
        Dim UltraGridColumn159 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InvoiceID")
        Dim UltraGridColumn160 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayDatePostedShort")
        Dim UltraGridColumn161 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsPosted")
        Dim UltraGridColumn162 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectPercent")
        Dim UltraGridColumn163 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayCheckNumber", -1, Nothing, 24901704, 0, 0, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim Appearance89 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn164 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReconcileID")
        Dim UltraGridColumn165 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("WriteAmount")
        Dim UltraGridColumn166 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OrigTransactionID")
        Dim UltraGridColumn167 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionID")
        Dim UltraGridColumn168 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsVoided", -1, Nothing, 24901704, 5, 0)
        Dim Appearance90 = New Infragistics.Win.Appearance()
        Dim Appearance91 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn169 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ProductID")
        Dim UltraGridColumn170 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserID")
        Dim UltraGridColumn171 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ParentTransactionID")
        Dim UltraGridColumn172 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Type")
        Dim UltraGridColumn173 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectPriority")
        Dim UltraGridColumn174 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim UltraGridColumn175 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DatePosted")
        Dim UltraGridColumn176 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AddType")
        Dim UltraGridColumn177 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsCleared", -1, Nothing, 24901704, 1, 0)
        Dim Appearance92 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn178 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CashDrawerID")
        Dim UltraGridColumn179 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GUIDReference")
        Dim UltraGridColumn180 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateReclaimed")
        Dim UltraGridColumn181 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BillType")
        Dim UltraGridColumn182 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayWriteAmount", -1, Nothing, 24901704, 2, 0)
        Dim Appearance93 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn183 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("StationID")
        Dim UltraGridColumn184 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrimaryEntityID")
        Dim UltraGridColumn185 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayAdjustQty")
        Dim UltraGridColumn186 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim UltraGridColumn187 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Reference")
        Dim UltraGridColumn188 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ClrAmount")
        Dim UltraGridColumn189 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayAdjustAmount")
        Dim UltraGridColumn190 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReissueNumber")
        Dim UltraGridColumn191 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepositID")
        Dim UltraGridColumn192 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateWritten", -1, Nothing, 24901704, 3, 0)
        Dim Appearance94 = New Infragistics.Win.Appearance()
        Dim Appearance95 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn193 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsReclaimed")
        Dim UltraGridColumn194 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AddNumber")
        Dim UltraGridColumn195 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Qty")
        Dim UltraGridColumn196 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayClrAmount")
        Dim Appearance96 = New Infragistics.Win.Appearance()
        Dim Appearance97 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn197 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CRAccountID")
        Dim UltraGridColumn198 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CashDrawerName", 0)
        Dim UltraGridGroup4 = New Infragistics.Win.UltraWinGrid.UltraGridGroup("Receipt", 24901704)
        Dim Appearance98 = New Infragistics.Win.Appearance()
        Dim Appearance99 = New Infragistics.Win.Appearance()
        Dim Appearance100 = New Infragistics.Win.Appearance()
        Dim Appearance101 = New Infragistics.Win.Appearance()
        Dim Appearance102 = New Infragistics.Win.Appearance()
        Dim Appearance103 = New Infragistics.Win.Appearance()
        Dim ScrollBarLook4 = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance104 = New Infragistics.Win.Appearance()
        Dim Appearance105 = New Infragistics.Win.Appearance()
        Dim Appearance106 = New Infragistics.Win.Appearance()
        Dim Appearance107 = New Infragistics.Win.Appearance()
        Dim Appearance108 = New Infragistics.Win.Appearance()
        Dim Appearance109 = New Infragistics.Win.Appearance()
        Dim Appearance110 = New Infragistics.Win.Appearance()
        Dim Appearance111 = New Infragistics.Win.Appearance()
        Dim Appearance112 = New Infragistics.Win.Appearance()
        Dim Appearance113 = New Infragistics.Win.Appearance()
        Dim Appearance114 = New Infragistics.Win.Appearance()
        Dim UltraGridBand5 = New Infragistics.Win.UltraWinGrid.UltraGridBand("TransactionList", -1)
        Dim UltraGridColumn199 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MoneyCountID")
        Dim UltraGridColumn200 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateCleared")
        Dim UltraGridColumn201 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBAccountID")
        Dim UltraGridColumn202 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn203 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayType")
        Dim UltraGridColumn204 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PayableTo")
        Dim UltraGridColumn205 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CreditOrigTransID")
        Dim UltraGridColumn206 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim UltraGridColumn207 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BankAccountID")
        Dim UltraGridColumn208 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SecEntityID")
        Dim UltraGridColumn209 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CommentOrig", -1, Nothing, 679851141, 3, 0)
        Dim UltraGridColumn210 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AutoTransactionID")
        Dim UltraGridColumn211 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CheckNumber")
        Dim Appearance115 = New Infragistics.Win.Appearance()
        Dim Appearance116 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn212 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ThirdEntityID")
        Dim UltraGridColumn213 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateVoided")
        Dim UltraGridColumn214 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InvoiceID")
        Dim UltraGridColumn215 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayDatePostedShort")
        Dim UltraGridColumn216 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsPosted")
        Dim UltraGridColumn217 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectPercent")
        Dim UltraGridColumn218 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayCheckNumber")
        Dim Appearance117 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn219 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReconcileID")
        Dim UltraGridColumn220 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("WriteAmount")
        Dim UltraGridColumn221 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OrigTransactionID")
        Dim UltraGridColumn222 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionID")
        Dim UltraGridColumn223 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsVoided", -1, Nothing, 679851141, 4, 0)
        Dim Appearance118 = New Infragistics.Win.Appearance()
        Dim Appearance119 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn224 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ProductID")
        Dim UltraGridColumn225 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserID")
        Dim UltraGridColumn226 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ParentTransactionID")
        Dim UltraGridColumn227 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Type")
        Dim UltraGridColumn228 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectPriority")
        Dim UltraGridColumn229 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim UltraGridColumn230 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DatePosted")
        Dim UltraGridColumn231 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AddType")
        Dim UltraGridColumn232 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsCleared", -1, Nothing, 679851141, 0, 0)
        Dim Appearance120 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn233 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CashDrawerID")
        Dim UltraGridColumn234 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GUIDReference")
        Dim UltraGridColumn235 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateReclaimed")
        Dim UltraGridColumn236 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BillType")
        Dim UltraGridColumn237 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayWriteAmount", -1, Nothing, 679851141, 1, 0)
        Dim Appearance121 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn238 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("StationID")
        Dim UltraGridColumn239 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrimaryEntityID")
        Dim UltraGridColumn240 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayAdjustQty")
        Dim UltraGridColumn241 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim UltraGridColumn242 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Reference")
        Dim UltraGridColumn243 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ClrAmount")
        Dim UltraGridColumn244 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayAdjustAmount")
        Dim UltraGridColumn245 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReissueNumber")
        Dim UltraGridColumn246 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepositID")
        Dim UltraGridColumn247 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateWritten", -1, Nothing, 679851141, 2, 0)
        Dim Appearance122 = New Infragistics.Win.Appearance()
        Dim Appearance123 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn248 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsReclaimed")
        Dim UltraGridColumn249 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AddNumber")
        Dim UltraGridColumn250 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Qty")
        Dim UltraGridColumn251 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayClrAmount")
        Dim Appearance124 = New Infragistics.Win.Appearance()
        Dim Appearance125 = New Infragistics.Win.Appearance()
        Dim UltraGridColumn252 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CRAccountID")
        Dim UltraGridColumn253 = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CashDrawerName", 0)
        Dim UltraGridGroup5 = New Infragistics.Win.UltraWinGrid.UltraGridGroup("Receipt", 679851141)
        Dim Appearance126 = New Infragistics.Win.Appearance()
        Dim Appearance127 = New Infragistics.Win.Appearance()
        Dim Appearance128 = New Infragistics.Win.Appearance()
        Dim Appearance129 = New Infragistics.Win.Appearance()
        Dim Appearance130 = New Infragistics.Win.Appearance()
        Dim Appearance131 = New Infragistics.Win.Appearance()
        Dim ScrollBarLook5 = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance132 = New Infragistics.Win.Appearance()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdView = New Infragistics.Win.Misc.UltraButton()
        Me.cmdPrint = New Infragistics.Win.Misc.UltraButton()
        Me.cmdHelp = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.menuRegisterView = New System.Windows.Forms.ContextMenu()
        Me.mnuMyTransactions = New System.Windows.Forms.MenuItem()
        Me.mnuAnyoneTransactions = New System.Windows.Forms.MenuItem()
        Me.mnuSeparator1 = New System.Windows.Forms.MenuItem()
        Me.mnuAllChecks = New System.Windows.Forms.MenuItem()
        Me.mnuACHs = New System.Windows.Forms.MenuItem()
        Me.mnuAllDeposits = New System.Windows.Forms.MenuItem()
        Me.mnuReconciles = New System.Windows.Forms.MenuItem()
        Me.mnuUnprintedChecks = New System.Windows.Forms.MenuItem()
        Me.mnuSeparator2 = New System.Windows.Forms.MenuItem()
        Me.mnuDatesAll = New System.Windows.Forms.MenuItem()
        Me.mnuToday = New System.Windows.Forms.MenuItem()
        Me.mnuDatesCurrentMonth = New System.Windows.Forms.MenuItem()
        Me.mnuDatesLast3Months = New System.Windows.Forms.MenuItem()
        Me.mnuDatesLast12Months = New System.Windows.Forms.MenuItem()
        Me.mnuSeparator3 = New System.Windows.Forms.MenuItem()
        Me.mnuTransAll = New System.Windows.Forms.MenuItem()
        Me.mnuTransUnreconciled = New System.Windows.Forms.MenuItem()
        Me.mnuTransClearedTrans = New System.Windows.Forms.MenuItem()
        Me.cmdReconcile = New Infragistics.Win.Misc.UltraButton()
        Me.lblRegisterBalance = New Infragistics.Win.Misc.UltraLabel()
        Me.lblTodayBalanceLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.lblLastReconcileLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.lblLastReconcile = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.gridDeposits = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.lblView = New Infragistics.Win.Misc.UltraLabel()
        Me.lblStartBalance = New Infragistics.Win.Misc.UltraLabel()
        Me.lblStartBalanceLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.lblInterestLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.lblInterest = New Infragistics.Win.Misc.UltraLabel()
        Me.lblChecks = New Infragistics.Win.Misc.UltraLabel()
        Me.lblDeductsLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.lblDeposits = New Infragistics.Win.Misc.UltraLabel()
        Me.lblChecksLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.lblDeducts = New Infragistics.Win.Misc.UltraLabel()
        Me.lblDepositsLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.lblEndBalance = New Infragistics.Win.Misc.UltraLabel()
        Me.lblEndBalanceLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.lblStatementDiffLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.lblStatementDiff = New Infragistics.Win.Misc.UltraLabel()
        Me.gridChecks2 = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.lblReconcilingLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.gridReconciles = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.cmdVoid = New Infragistics.Win.Misc.UltraButton()
        Me.cmdUnvoid = New Infragistics.Win.Misc.UltraButton()
        Me.cmdRenumber = New Infragistics.Win.Misc.UltraButton()
        Me.Fill_Panel = New System.Windows.Forms.Panel()
        Me.gridUnPrintedChecks = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.lblImportStatement = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbBankAccount = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cmdSplitDeposit = New Infragistics.Win.Misc.UltraButton()
        Me.cmdFindCheck = New Infragistics.Win.Misc.UltraButton()
        Me.cmdReconcileRange = New Infragistics.Win.Misc.UltraButton()
        Me.picReconciling = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.picViewTriangle = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.gridACHs = New Infragistics.Win.UltraWinGrid.UltraGrid()
        CType(Me.gridDeposits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridChecks2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridReconciles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Fill_Panel.SuspendLayout()
        CType(Me.gridUnPrintedChecks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBankAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridACHs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel1
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50Percent50Percent
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance1
        Me.UltraLabel1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(800, 600)
        Me.UltraLabel1.TabIndex = 182
        '
        'cmdView
        '
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2.ForeColor = System.Drawing.Color.WhiteSmoke
        Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance2.Image = My.Resources.Resources.monitor24
        Appearance2.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance2.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.cmdView.Appearance = Appearance2
        Me.cmdView.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdView.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdView.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdView.Location = New System.Drawing.Point(12, 298)
        Me.cmdView.Name = "cmdView"
        Me.cmdView.ShowFocusRect = False
        Me.cmdView.Size = New System.Drawing.Size(104, 40)
        Me.cmdView.TabIndex = 211
        Me.cmdView.Text = "View"
        Me.cmdView.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdPrint
        '
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.ForeColor = System.Drawing.Color.WhiteSmoke
        Appearance3.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance3.Image = My.Resources.Resources.printer24
        Appearance3.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance3.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.cmdPrint.Appearance = Appearance3
        Me.cmdPrint.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdPrint.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdPrint.Location = New System.Drawing.Point(12, 252)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.ShowFocusRect = False
        Me.cmdPrint.Size = New System.Drawing.Size(104, 40)
        Me.cmdPrint.TabIndex = 210
        Me.cmdPrint.Text = "Print"
        Me.cmdPrint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance4.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance4.Image = My.Resources.Resources.help2_24
        Appearance4.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdHelp.Appearance = Appearance4
        Me.cmdHelp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3DClassic
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdHelp.Location = New System.Drawing.Point(408, 544)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(96, 40)
        Me.cmdHelp.TabIndex = 209
        Me.cmdHelp.TabStop = False
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance5.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance5.Image = My.Resources.Resources.delete24
        Appearance5.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.CmdClose.Appearance = Appearance5
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3DClassic
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(544, 544)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 208
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance6.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance6.Image = My.Resources.Resources.check24
        Appearance6.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdSave.Appearance = Appearance6
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3DClassic
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(264, 544)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 207
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50Percent50Percent
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance7.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance7
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(136, 16)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(224, 32)
        Me.UltraLabel5.TabIndex = 213
        Me.UltraLabel5.Text = "Check Register"
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance8.ForeColor = System.Drawing.Color.White
        Appearance8.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.UltraLabel4.Appearance = Appearance8
        Me.UltraLabel4.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel4.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.UltraLabel4.ImageList = Me.ImageList1
        Me.UltraLabel4.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraLabel4.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(128, 600)
        Me.UltraLabel4.TabIndex = 214
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        '
        'menuRegisterView
        '
        Me.menuRegisterView.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuMyTransactions, Me.mnuAnyoneTransactions, Me.mnuSeparator1, Me.mnuAllChecks, Me.mnuACHs, Me.mnuAllDeposits, Me.mnuReconciles, Me.mnuUnprintedChecks, Me.mnuSeparator2, Me.mnuDatesAll, Me.mnuToday, Me.mnuDatesCurrentMonth, Me.mnuDatesLast3Months, Me.mnuDatesLast12Months, Me.mnuSeparator3, Me.mnuTransAll, Me.mnuTransUnreconciled, Me.mnuTransClearedTrans})
        '
        'mnuMyTransactions
        '
        Me.mnuMyTransactions.Checked = True
        Me.mnuMyTransactions.Index = 0
        Me.mnuMyTransactions.RadioCheck = True
        Me.mnuMyTransactions.Text = "My transactions"
        '
        'mnuAnyoneTransactions
        '
        Me.mnuAnyoneTransactions.Index = 1
        Me.mnuAnyoneTransactions.RadioCheck = True
        Me.mnuAnyoneTransactions.Text = "Anyone's transactions"
        '
        'mnuSeparator1
        '
        Me.mnuSeparator1.Index = 2
        Me.mnuSeparator1.Text = "-"
        '
        'mnuAllChecks
        '
        Me.mnuAllChecks.Checked = True
        Me.mnuAllChecks.Index = 3
        Me.mnuAllChecks.RadioCheck = True
        Me.mnuAllChecks.Text = "Checks"
        '
        'mnuACHs
        '
        Me.mnuACHs.Index = 4
        Me.mnuACHs.RadioCheck = True
        Me.mnuACHs.Text = "ACHs"
        '
        'mnuAllDeposits
        '
        Me.mnuAllDeposits.Index = 5
        Me.mnuAllDeposits.RadioCheck = True
        Me.mnuAllDeposits.Text = "Deposits"
        '
        'mnuReconciles
        '
        Me.mnuReconciles.Index = 6
        Me.mnuReconciles.RadioCheck = True
        Me.mnuReconciles.Text = "Reconciles"
        '
        'mnuUnprintedChecks
        '
        Me.mnuUnprintedChecks.Index = 7
        Me.mnuUnprintedChecks.RadioCheck = True
        Me.mnuUnprintedChecks.Text = "Unprinted Checks"
        '
        'mnuSeparator2
        '
        Me.mnuSeparator2.Index = 8
        Me.mnuSeparator2.Text = "-"
        '
        'mnuDatesAll
        '
        Me.mnuDatesAll.Checked = True
        Me.mnuDatesAll.Index = 9
        Me.mnuDatesAll.RadioCheck = True
        Me.mnuDatesAll.Text = "All dates"
        '
        'mnuToday
        '
        Me.mnuToday.Index = 10
        Me.mnuToday.RadioCheck = True
        Me.mnuToday.Text = "Today"
        '
        'mnuDatesCurrentMonth
        '
        Me.mnuDatesCurrentMonth.Index = 11
        Me.mnuDatesCurrentMonth.RadioCheck = True
        Me.mnuDatesCurrentMonth.Text = "Current month"
        '
        'mnuDatesLast3Months
        '
        Me.mnuDatesLast3Months.Index = 12
        Me.mnuDatesLast3Months.RadioCheck = True
        Me.mnuDatesLast3Months.Text = "Last 3 months"
        '
        'mnuDatesLast12Months
        '
        Me.mnuDatesLast12Months.Index = 13
        Me.mnuDatesLast12Months.RadioCheck = True
        Me.mnuDatesLast12Months.Text = "Last 12 months"
        '
        'mnuSeparator3
        '
        Me.mnuSeparator3.Index = 14
        Me.mnuSeparator3.Text = "-"
        '
        'mnuTransAll
        '
        Me.mnuTransAll.Checked = True
        Me.mnuTransAll.Index = 15
        Me.mnuTransAll.RadioCheck = True
        Me.mnuTransAll.Text = "All transactions"
        '
        'mnuTransUnreconciled
        '
        Me.mnuTransUnreconciled.Index = 16
        Me.mnuTransUnreconciled.RadioCheck = True
        Me.mnuTransUnreconciled.Text = "Unreconciled transactions"
        '
        'mnuTransClearedTrans
        '
        Me.mnuTransClearedTrans.Index = 17
        Me.mnuTransClearedTrans.RadioCheck = True
        Me.mnuTransClearedTrans.Text = "Cleared transactions"
        '
        'cmdReconcile
        '
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.ForeColor = System.Drawing.Color.WhiteSmoke
        Appearance9.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance9.Image = My.Resources.Resources.calculator24
        Appearance9.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance9.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.cmdReconcile.Appearance = Appearance9
        Me.cmdReconcile.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdReconcile.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReconcile.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdReconcile.Location = New System.Drawing.Point(12, 344)
        Me.cmdReconcile.Name = "cmdReconcile"
        Me.cmdReconcile.ShowFocusRect = False
        Me.cmdReconcile.Size = New System.Drawing.Size(104, 40)
        Me.cmdReconcile.TabIndex = 216
        Me.cmdReconcile.Text = "Balance"
        Me.cmdReconcile.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblRegisterBalance
        '
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance10.ForeColor = System.Drawing.Color.White
        Appearance10.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Appearance10.TextHAlignAsString = "Center"
        Me.lblRegisterBalance.Appearance = Appearance10
        Me.lblRegisterBalance.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblRegisterBalance.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegisterBalance.Location = New System.Drawing.Point(8, 120)
        Me.lblRegisterBalance.Name = "lblRegisterBalance"
        Me.lblRegisterBalance.Size = New System.Drawing.Size(112, 24)
        Me.lblRegisterBalance.TabIndex = 218
        Me.lblRegisterBalance.Text = "$ 0.00"
        '
        'lblTodayBalanceLabel
        '
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance11.BackColorAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance11.ForeColor = System.Drawing.Color.White
        Appearance11.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Appearance11.TextHAlignAsString = "Center"
        Me.lblTodayBalanceLabel.Appearance = Appearance11
        Me.lblTodayBalanceLabel.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTodayBalanceLabel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTodayBalanceLabel.Location = New System.Drawing.Point(16, 72)
        Me.lblTodayBalanceLabel.Name = "lblTodayBalanceLabel"
        Me.lblTodayBalanceLabel.Size = New System.Drawing.Size(96, 40)
        Me.lblTodayBalanceLabel.TabIndex = 217
        Me.lblTodayBalanceLabel.Text = "Today's Balance"
        '
        'lblLastReconcileLabel
        '
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance12.BackColorAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance12.ForeColor = System.Drawing.Color.White
        Appearance12.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Appearance12.TextHAlignAsString = "Center"
        Me.lblLastReconcileLabel.Appearance = Appearance12
        Me.lblLastReconcileLabel.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblLastReconcileLabel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastReconcileLabel.Location = New System.Drawing.Point(16, 112)
        Me.lblLastReconcileLabel.Name = "lblLastReconcileLabel"
        Me.lblLastReconcileLabel.Size = New System.Drawing.Size(96, 40)
        Me.lblLastReconcileLabel.TabIndex = 221
        Me.lblLastReconcileLabel.Text = "Last Reconciled"
        Me.lblLastReconcileLabel.Visible = False
        '
        'lblLastReconcile
        '
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance13.BackColorAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance13.ForeColor = System.Drawing.Color.White
        Appearance13.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Appearance13.TextHAlignAsString = "Center"
        Me.lblLastReconcile.Appearance = Appearance13
        Me.lblLastReconcile.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblLastReconcile.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastReconcile.Location = New System.Drawing.Point(16, 160)
        Me.lblLastReconcile.Name = "lblLastReconcile"
        Me.lblLastReconcile.Size = New System.Drawing.Size(96, 40)
        Me.lblLastReconcile.TabIndex = 222
        Me.lblLastReconcile.Text = "November, 2004"
        Me.lblLastReconcile.Visible = False
        '
        'UltraLabel7
        '
        Appearance14.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance14.BackColor2 = System.Drawing.Color.LightSteelBlue
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance14.BorderColor = System.Drawing.Color.WhiteSmoke
        Appearance14.ForeColor = System.Drawing.Color.White
        Me.UltraLabel7.Appearance = Appearance14
        Me.UltraLabel7.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel7.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraLabel7.Location = New System.Drawing.Point(16, 216)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(96, 1)
        Me.UltraLabel7.TabIndex = 223
        '
        'UltraLabel8
        '
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance15.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance15.ForeColor = System.Drawing.Color.White
        Appearance15.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Appearance15.TextHAlignAsString = "Center"
        Me.UltraLabel8.Appearance = Appearance15
        Me.UltraLabel8.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel8.Location = New System.Drawing.Point(8, 232)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(112, 16)
        Me.UltraLabel8.TabIndex = 224
        Me.UltraLabel8.Text = "Common Tasks"
        '
        'gridDeposits
        '
        Me.gridDeposits.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridDeposits.Cursor = System.Windows.Forms.Cursors.Default
        Appearance16.BackColor = System.Drawing.Color.White
        Me.gridDeposits.DisplayLayout.Appearance = Appearance16
        Me.gridDeposits.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Hidden = True
        UltraGridColumn2.Header.VisiblePosition = 11
        UltraGridColumn2.Hidden = True
        UltraGridColumn3.Header.VisiblePosition = 1
        UltraGridColumn4.Header.VisiblePosition = 2
        UltraGridColumn5.Header.VisiblePosition = 3
        UltraGridColumn6.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn6.Header.Caption = "Paid To"
        UltraGridColumn6.Header.VisiblePosition = 20
        UltraGridColumn6.Hidden = True
        UltraGridColumn6.Width = 278
        UltraGridColumn7.Header.VisiblePosition = 4
        UltraGridColumn8.Header.VisiblePosition = 25
        UltraGridColumn8.Hidden = True
        UltraGridColumn9.Header.VisiblePosition = 35
        UltraGridColumn9.Hidden = True
        UltraGridColumn10.Header.VisiblePosition = 15
        UltraGridColumn10.Hidden = True
        UltraGridColumn11.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn11.CellMultiLine = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn11.Header.Caption = "Comment"
        UltraGridColumn11.Width = 327
        UltraGridColumn12.Header.VisiblePosition = 7
        UltraGridColumn13.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance17.TextHAlignAsString = "Right"
        UltraGridColumn13.CellAppearance = Appearance17
        Appearance18.TextHAlignAsString = "Center"
        UltraGridColumn13.Header.Appearance = Appearance18
        UltraGridColumn13.Header.Caption = "Number"
        UltraGridColumn13.Header.VisiblePosition = 10
        UltraGridColumn13.Hidden = True
        UltraGridColumn13.Width = 83
        UltraGridColumn14.Header.VisiblePosition = 12
        UltraGridColumn15.Header.VisiblePosition = 36
        UltraGridColumn15.Hidden = True
        UltraGridColumn16.Header.VisiblePosition = 32
        UltraGridColumn16.Hidden = True
        UltraGridColumn16.Width = 151
        UltraGridColumn17.Header.VisiblePosition = 13
        UltraGridColumn18.Header.VisiblePosition = 14
        UltraGridColumn19.Header.VisiblePosition = 21
        UltraGridColumn19.Hidden = True
        UltraGridColumn19.Width = 169
        UltraGridColumn20.Header.VisiblePosition = 16
        UltraGridColumn21.Header.VisiblePosition = 17
        UltraGridColumn21.Hidden = True
        UltraGridColumn22.Header.VisiblePosition = 40
        UltraGridColumn22.Hidden = True
        UltraGridColumn23.Header.VisiblePosition = 29
        UltraGridColumn23.Hidden = True
        UltraGridColumn24.Header.Caption = "Receipt"
        UltraGridColumn24.Header.VisiblePosition = 8
        UltraGridColumn24.Hidden = True
        UltraGridColumn24.Width = 133
        UltraGridColumn25.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance19.TextHAlignAsString = "Center"
        UltraGridColumn25.CellAppearance = Appearance19
        Appearance20.TextHAlignAsString = "Center"
        UltraGridColumn25.Header.Appearance = Appearance20
        UltraGridColumn25.Header.Caption = "Void"
        UltraGridColumn25.MaxWidth = 50
        UltraGridColumn25.MinWidth = 50
        UltraGridColumn25.ProportionalResize = True
        UltraGridColumn25.Width = 50
        UltraGridColumn26.Header.VisiblePosition = 26
        UltraGridColumn27.Header.VisiblePosition = 28
        UltraGridColumn27.Hidden = True
        UltraGridColumn28.Header.VisiblePosition = 27
        UltraGridColumn28.Hidden = True
        UltraGridColumn29.Header.VisiblePosition = 42
        UltraGridColumn29.Hidden = True
        UltraGridColumn30.Header.VisiblePosition = 53
        UltraGridColumn30.Hidden = True
        UltraGridColumn30.Width = 119
        UltraGridColumn31.Header.VisiblePosition = 37
        UltraGridColumn31.Hidden = True
        UltraGridColumn32.Header.VisiblePosition = 24
        UltraGridColumn32.Hidden = True
        UltraGridColumn32.Width = 101
        UltraGridColumn33.Header.VisiblePosition = 44
        UltraGridColumn33.Hidden = True
        Appearance21.TextHAlignAsString = "Center"
        UltraGridColumn34.Header.Appearance = Appearance21
        UltraGridColumn34.Header.Caption = "Clr"
        UltraGridColumn34.MaxWidth = 50
        UltraGridColumn34.MinWidth = 50
        UltraGridColumn34.Width = 50
        UltraGridColumn35.Header.VisiblePosition = 30
        UltraGridColumn35.Hidden = True
        UltraGridColumn36.Header.VisiblePosition = 50
        UltraGridColumn36.Hidden = True
        UltraGridColumn37.Header.VisiblePosition = 34
        UltraGridColumn37.Hidden = True
        UltraGridColumn38.Header.VisiblePosition = 47
        UltraGridColumn39.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance22.TextHAlignAsString = "Right"
        UltraGridColumn39.CellAppearance = Appearance22
        UltraGridColumn39.Header.Caption = "Amount"
        UltraGridColumn39.MaxWidth = 110
        UltraGridColumn39.MinWidth = 110
        UltraGridColumn39.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        UltraGridColumn39.SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Disabled
        UltraGridColumn39.Width = 110
        UltraGridColumn40.Header.VisiblePosition = 39
        UltraGridColumn40.Hidden = True
        UltraGridColumn41.Header.VisiblePosition = 41
        UltraGridColumn41.Hidden = True
        UltraGridColumn42.Header.VisiblePosition = 45
        UltraGridColumn43.Header.VisiblePosition = 19
        UltraGridColumn43.Hidden = True
        UltraGridColumn44.Header.VisiblePosition = 49
        UltraGridColumn45.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn45.Header.VisiblePosition = 18
        UltraGridColumn45.Hidden = True
        UltraGridColumn45.Width = 67
        UltraGridColumn46.Header.VisiblePosition = 43
        UltraGridColumn46.Hidden = True
        UltraGridColumn47.Header.VisiblePosition = 46
        UltraGridColumn47.Hidden = True
        UltraGridColumn48.Header.VisiblePosition = 22
        UltraGridColumn48.Hidden = True
        UltraGridColumn49.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance23.TextHAlignAsString = "Center"
        UltraGridColumn49.CellAppearance = Appearance23
        Appearance24.TextHAlignAsString = "Center"
        UltraGridColumn49.Header.Appearance = Appearance24
        UltraGridColumn49.Header.Caption = "Date"
        UltraGridColumn49.MaxWidth = 100
        UltraGridColumn49.MinWidth = 100
        UltraGridColumn49.Width = 100
        UltraGridColumn50.Header.VisiblePosition = 31
        UltraGridColumn50.Hidden = True
        UltraGridColumn51.Header.VisiblePosition = 51
        UltraGridColumn51.Hidden = True
        UltraGridColumn52.Header.VisiblePosition = 55
        UltraGridColumn53.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance25.TextHAlignAsString = "Right"
        UltraGridColumn53.CellAppearance = Appearance25
        Appearance26.TextHAlignAsString = "Center"
        UltraGridColumn53.Header.Appearance = Appearance26
        UltraGridColumn53.Header.Caption = "Clr Amount"
        UltraGridColumn53.Header.VisiblePosition = 6
        UltraGridColumn53.Hidden = True
        UltraGridColumn53.Width = 87
        UltraGridColumn54.Header.VisiblePosition = 54
        UltraGridColumn55.Header.VisiblePosition = 5
        UltraGridColumn55.Hidden = True
        UltraGridColumn55.MinWidth = 250
        UltraGridColumn55.Width = 265
        UltraGridColumn56.Header.Caption = ""
        UltraGridColumn56.Header.VisiblePosition = 52
        UltraGridColumn56.MinWidth = 300
        UltraGridColumn56.ProportionalResize = True
        UltraGridColumn56.Width = 362
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21, UltraGridColumn22, UltraGridColumn23, UltraGridColumn24, UltraGridColumn25, UltraGridColumn26, UltraGridColumn27, UltraGridColumn28, UltraGridColumn29, UltraGridColumn30, UltraGridColumn31, UltraGridColumn32, UltraGridColumn33, UltraGridColumn34, UltraGridColumn35, UltraGridColumn36, UltraGridColumn37, UltraGridColumn38, UltraGridColumn39, UltraGridColumn40, UltraGridColumn41, UltraGridColumn42, UltraGridColumn43, UltraGridColumn44, UltraGridColumn45, UltraGridColumn46, UltraGridColumn47, UltraGridColumn48, UltraGridColumn49, UltraGridColumn50, UltraGridColumn51, UltraGridColumn52, UltraGridColumn53, UltraGridColumn54, UltraGridColumn55, UltraGridColumn56})
        UltraGridBand1.GroupHeadersVisible = False
        UltraGridGroup1.Header.Caption = "Deposits"
        UltraGridGroup1.Key = "Receipt"
        UltraGridBand1.Groups.AddRange(New Infragistics.Win.UltraWinGrid.UltraGridGroup() {UltraGridGroup1})
        Me.gridDeposits.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridDeposits.DisplayLayout.LoadStyle = Infragistics.Win.UltraWinGrid.LoadStyle.LoadOnDemand
        Me.gridDeposits.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
        Me.gridDeposits.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridDeposits.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridDeposits.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance27.BackColor = System.Drawing.Color.Transparent
        Me.gridDeposits.DisplayLayout.Override.CardAreaAppearance = Appearance27
        Appearance28.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.gridDeposits.DisplayLayout.Override.CellAppearance = Appearance28
        Me.gridDeposits.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.gridDeposits.DisplayLayout.Override.CellPadding = 0
        Me.gridDeposits.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance29.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance29.FontData.BoldAsString = "True"
        Appearance29.FontData.Name = "Arial"
        Appearance29.FontData.SizeInPoints = 10.0!
        Appearance29.ForeColor = System.Drawing.Color.White
        Appearance29.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Appearance29.TextHAlignAsString = "Center"
        Me.gridDeposits.DisplayLayout.Override.HeaderAppearance = Appearance29
        Me.gridDeposits.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance30.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.gridDeposits.DisplayLayout.Override.RowAlternateAppearance = Appearance30
        Appearance31.BorderColor = System.Drawing.Color.LightGray
        Appearance31.TextVAlignAsString = "Middle"
        Me.gridDeposits.DisplayLayout.Override.RowAppearance = Appearance31
        Me.gridDeposits.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridDeposits.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        Appearance32.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance32.BorderColor = System.Drawing.Color.Black
        Appearance32.ForeColor = System.Drawing.Color.Black
        Me.gridDeposits.DisplayLayout.Override.SelectedRowAppearance = Appearance32
        Me.gridDeposits.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridDeposits.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridDeposits.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.gridDeposits.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance33.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(235, Byte), Integer))
        ScrollBarLook1.Appearance = Appearance33
        Me.gridDeposits.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.gridDeposits.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Both
        Me.gridDeposits.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridDeposits.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridDeposits.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.gridDeposits.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridDeposits.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridDeposits.Location = New System.Drawing.Point(136, 88)
        Me.gridDeposits.Name = "gridDeposits"
        Me.gridDeposits.Size = New System.Drawing.Size(656, 432)
        Me.gridDeposits.TabIndex = 229
        Me.gridDeposits.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblView
        '
        Me.lblView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance34.BackColor = System.Drawing.Color.White
        Appearance34.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance34.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50Percent50Percent
        Appearance34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance34.TextVAlignAsString = "Middle"
        Me.lblView.Appearance = Appearance34
        Me.lblView.ContextMenu = Me.menuRegisterView
        Me.lblView.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblView.HotTrackAppearance = Appearance35
        Me.lblView.Location = New System.Drawing.Point(224, 64)
        Me.lblView.Name = "lblView"
        Me.lblView.Size = New System.Drawing.Size(560, 24)
        Me.lblView.TabIndex = 231
        Me.lblView.Text = "View:  All check transactions"
        Me.lblView.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblStartBalance
        '
        Appearance36.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance36.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance36.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance36.ForeColor = System.Drawing.Color.White
        Appearance36.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Appearance36.TextHAlignAsString = "Right"
        Me.lblStartBalance.Appearance = Appearance36
        Me.lblStartBalance.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblStartBalance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartBalance.Location = New System.Drawing.Point(48, 24)
        Me.lblStartBalance.Name = "lblStartBalance"
        Me.lblStartBalance.Size = New System.Drawing.Size(77, 16)
        Me.lblStartBalance.TabIndex = 232
        Me.lblStartBalance.Text = "99999999.00"
        Me.lblStartBalance.Visible = False
        '
        'lblStartBalanceLabel
        '
        Appearance37.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance37.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance37.BackColorAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance37.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance37.ForeColor = System.Drawing.Color.White
        Appearance37.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Appearance37.TextHAlignAsString = "Left"
        Me.lblStartBalanceLabel.Appearance = Appearance37
        Me.lblStartBalanceLabel.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblStartBalanceLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartBalanceLabel.Location = New System.Drawing.Point(2, 24)
        Me.lblStartBalanceLabel.Name = "lblStartBalanceLabel"
        Me.lblStartBalanceLabel.Size = New System.Drawing.Size(40, 16)
        Me.lblStartBalanceLabel.TabIndex = 233
        Me.lblStartBalanceLabel.Text = "Start"
        Me.lblStartBalanceLabel.Visible = False
        '
        'lblInterestLabel
        '
        Appearance38.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance38.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance38.BackColorAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance38.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance38.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance38.ForeColor = System.Drawing.Color.White
        Appearance38.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Appearance38.TextHAlignAsString = "Left"
        Me.lblInterestLabel.Appearance = Appearance38
        Me.lblInterestLabel.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblInterestLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInterestLabel.Location = New System.Drawing.Point(2, 40)
        Me.lblInterestLabel.Name = "lblInterestLabel"
        Me.lblInterestLabel.Size = New System.Drawing.Size(46, 16)
        Me.lblInterestLabel.TabIndex = 235
        Me.lblInterestLabel.Text = "Interest"
        Me.lblInterestLabel.Visible = False
        '
        'lblInterest
        '
        Appearance39.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance39.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance39.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance39.ForeColor = System.Drawing.Color.White
        Appearance39.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Appearance39.TextHAlignAsString = "Right"
        Me.lblInterest.Appearance = Appearance39
        Me.lblInterest.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblInterest.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInterest.Location = New System.Drawing.Point(48, 40)
        Me.lblInterest.Name = "lblInterest"
        Me.lblInterest.Size = New System.Drawing.Size(77, 16)
        Me.lblInterest.TabIndex = 238
        Me.lblInterest.Text = "99999999.00"
        Me.lblInterest.Visible = False
        '
        'lblChecks
        '
        Appearance40.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance40.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance40.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance40.ForeColor = System.Drawing.Color.White
        Appearance40.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Appearance40.TextHAlignAsString = "Right"
        Me.lblChecks.Appearance = Appearance40
        Me.lblChecks.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblChecks.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChecks.Location = New System.Drawing.Point(48, 88)
        Me.lblChecks.Name = "lblChecks"
        Me.lblChecks.Size = New System.Drawing.Size(77, 16)
        Me.lblChecks.TabIndex = 239
        Me.lblChecks.Text = "99999999.00"
        Me.lblChecks.Visible = False
        '
        'lblDeductsLabel
        '
        Appearance41.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance41.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance41.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance41.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance41.ForeColor = System.Drawing.Color.White
        Appearance41.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Appearance41.TextHAlignAsString = "Left"
        Me.lblDeductsLabel.Appearance = Appearance41
        Me.lblDeductsLabel.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDeductsLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeductsLabel.Location = New System.Drawing.Point(2, 72)
        Me.lblDeductsLabel.Name = "lblDeductsLabel"
        Me.lblDeductsLabel.Size = New System.Drawing.Size(50, 16)
        Me.lblDeductsLabel.TabIndex = 240
        Me.lblDeductsLabel.Text = "Deducts"
        Me.lblDeductsLabel.Visible = False
        '
        'lblDeposits
        '
        Appearance42.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance42.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance42.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance42.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance42.ForeColor = System.Drawing.Color.White
        Appearance42.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Appearance42.TextHAlignAsString = "Right"
        Me.lblDeposits.Appearance = Appearance42
        Me.lblDeposits.AutoEllipsis = False
        Me.lblDeposits.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDeposits.Cursor = System.Windows.Forms.Cursors.AppStarting
        Me.lblDeposits.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeposits.Location = New System.Drawing.Point(54, 56)
        Me.lblDeposits.Name = "lblDeposits"
        Me.lblDeposits.Size = New System.Drawing.Size(71, 16)
        Me.lblDeposits.TabIndex = 241
        Me.lblDeposits.Text = "99999999.00"
        Me.lblDeposits.Visible = False
        '
        'lblChecksLabel
        '
        Appearance43.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance43.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance43.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance43.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance43.ForeColor = System.Drawing.Color.White
        Appearance43.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Appearance43.TextHAlignAsString = "Left"
        Me.lblChecksLabel.Appearance = Appearance43
        Me.lblChecksLabel.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblChecksLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChecksLabel.Location = New System.Drawing.Point(2, 88)
        Me.lblChecksLabel.Name = "lblChecksLabel"
        Me.lblChecksLabel.Size = New System.Drawing.Size(47, 16)
        Me.lblChecksLabel.TabIndex = 242
        Me.lblChecksLabel.Text = "Checks"
        Me.lblChecksLabel.Visible = False
        '
        'lblDeducts
        '
        Appearance44.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance44.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance44.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance44.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance44.ForeColor = System.Drawing.Color.White
        Appearance44.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Appearance44.TextHAlignAsString = "Right"
        Me.lblDeducts.Appearance = Appearance44
        Me.lblDeducts.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDeducts.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeducts.Location = New System.Drawing.Point(48, 72)
        Me.lblDeducts.Name = "lblDeducts"
        Me.lblDeducts.Size = New System.Drawing.Size(77, 16)
        Me.lblDeducts.TabIndex = 243
        Me.lblDeducts.Text = "99999999.00"
        Me.lblDeducts.Visible = False
        '
        'lblDepositsLabel
        '
        Appearance45.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance45.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance45.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance45.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance45.ForeColor = System.Drawing.Color.White
        Appearance45.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Appearance45.TextHAlignAsString = "Left"
        Me.lblDepositsLabel.Appearance = Appearance45
        Me.lblDepositsLabel.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDepositsLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDepositsLabel.Location = New System.Drawing.Point(2, 56)
        Me.lblDepositsLabel.Name = "lblDepositsLabel"
        Me.lblDepositsLabel.Size = New System.Drawing.Size(54, 16)
        Me.lblDepositsLabel.TabIndex = 244
        Me.lblDepositsLabel.Text = "Deposits"
        Me.lblDepositsLabel.Visible = False
        '
        'lblEndBalance
        '
        Appearance46.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance46.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance46.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance46.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance46.ForeColor = System.Drawing.Color.White
        Appearance46.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Appearance46.TextHAlignAsString = "Right"
        Me.lblEndBalance.Appearance = Appearance46
        Me.lblEndBalance.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblEndBalance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEndBalance.Location = New System.Drawing.Point(48, 104)
        Me.lblEndBalance.Name = "lblEndBalance"
        Me.lblEndBalance.Size = New System.Drawing.Size(77, 16)
        Me.lblEndBalance.TabIndex = 245
        Me.lblEndBalance.Text = "99999999.00"
        Me.lblEndBalance.Visible = False
        '
        'lblEndBalanceLabel
        '
        Appearance47.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance47.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance47.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance47.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance47.ForeColor = System.Drawing.Color.White
        Appearance47.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Appearance47.TextHAlignAsString = "Left"
        Me.lblEndBalanceLabel.Appearance = Appearance47
        Me.lblEndBalanceLabel.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblEndBalanceLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEndBalanceLabel.Location = New System.Drawing.Point(2, 104)
        Me.lblEndBalanceLabel.Name = "lblEndBalanceLabel"
        Me.lblEndBalanceLabel.Size = New System.Drawing.Size(40, 16)
        Me.lblEndBalanceLabel.TabIndex = 246
        Me.lblEndBalanceLabel.Text = "End"
        Me.lblEndBalanceLabel.Visible = False
        '
        'lblStatementDiffLabel
        '
        Appearance48.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance48.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance48.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance48.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance48.ForeColor = System.Drawing.Color.White
        Appearance48.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Appearance48.TextHAlignAsString = "Center"
        Me.lblStatementDiffLabel.Appearance = Appearance48
        Me.lblStatementDiffLabel.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblStatementDiffLabel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatementDiffLabel.Location = New System.Drawing.Point(16, 128)
        Me.lblStatementDiffLabel.Name = "lblStatementDiffLabel"
        Me.lblStatementDiffLabel.Size = New System.Drawing.Size(96, 40)
        Me.lblStatementDiffLabel.TabIndex = 247
        Me.lblStatementDiffLabel.Text = "Statement Difference"
        Me.lblStatementDiffLabel.Visible = False
        '
        'lblStatementDiff
        '
        Appearance49.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance49.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance49.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance49.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance49.ForeColor = System.Drawing.Color.White
        Appearance49.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Appearance49.TextHAlignAsString = "Center"
        Me.lblStatementDiff.Appearance = Appearance49
        Me.lblStatementDiff.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblStatementDiff.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatementDiff.Location = New System.Drawing.Point(8, 176)
        Me.lblStatementDiff.Name = "lblStatementDiff"
        Me.lblStatementDiff.Size = New System.Drawing.Size(112, 24)
        Me.lblStatementDiff.TabIndex = 248
        Me.lblStatementDiff.Text = "99999999.99"
        Me.lblStatementDiff.Visible = False
        '
        'gridChecks2
        '
        Me.gridChecks2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridChecks2.Cursor = System.Windows.Forms.Cursors.Default
        Appearance50.BackColor = System.Drawing.Color.White
        Me.gridChecks2.DisplayLayout.Appearance = Appearance50
        Me.gridChecks2.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn57.Header.VisiblePosition = 0
        UltraGridColumn57.Hidden = True
        UltraGridColumn58.Header.VisiblePosition = 13
        UltraGridColumn58.Hidden = True
        UltraGridColumn59.Header.VisiblePosition = 1
        UltraGridColumn60.Header.VisiblePosition = 4
        UltraGridColumn61.Header.VisiblePosition = 2
        UltraGridColumn62.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn62.Header.Caption = "Paid To"
        UltraGridColumn62.MinWidth = 100
        UltraGridColumn62.Width = 287
        UltraGridColumn63.Header.VisiblePosition = 3
        UltraGridColumn64.Header.VisiblePosition = 23
        UltraGridColumn64.Hidden = True
        UltraGridColumn65.Header.VisiblePosition = 34
        UltraGridColumn65.Hidden = True
        UltraGridColumn66.Header.VisiblePosition = 14
        UltraGridColumn66.Hidden = True
        UltraGridColumn67.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn67.CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
        Appearance51.AlphaLevel = CType(1, Short)
        UltraGridColumn67.Header.Appearance = Appearance51
        UltraGridColumn67.Header.VisiblePosition = 52
        UltraGridColumn67.Width = 637
        UltraGridColumn68.Header.VisiblePosition = 7
        UltraGridColumn69.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance52.TextHAlignAsString = "Right"
        UltraGridColumn69.CellAppearance = Appearance52
        Appearance53.TextHAlignAsString = "Center"
        UltraGridColumn69.Header.Appearance = Appearance53
        UltraGridColumn69.Header.Caption = "Number"
        UltraGridColumn69.Header.VisiblePosition = 10
        UltraGridColumn69.Hidden = True
        UltraGridColumn69.Width = 63
        UltraGridColumn70.Header.VisiblePosition = 11
        UltraGridColumn71.Header.VisiblePosition = 35
        UltraGridColumn71.Hidden = True
        UltraGridColumn72.Header.VisiblePosition = 31
        UltraGridColumn72.Hidden = True
        UltraGridColumn72.Width = 151
        UltraGridColumn73.Header.VisiblePosition = 12
        UltraGridColumn74.Header.VisiblePosition = 15
        UltraGridColumn75.Header.VisiblePosition = 20
        UltraGridColumn75.Hidden = True
        UltraGridColumn75.Width = 169
        Appearance54.TextHAlignAsString = "Left"
        UltraGridColumn76.CellAppearance = Appearance54
        UltraGridColumn76.Header.Caption = "Number"
        UltraGridColumn76.MaxWidth = 75
        UltraGridColumn76.MinWidth = 75
        UltraGridColumn77.Header.VisiblePosition = 16
        UltraGridColumn77.Hidden = True
        UltraGridColumn78.Header.VisiblePosition = 39
        UltraGridColumn78.Hidden = True
        UltraGridColumn79.Header.VisiblePosition = 28
        UltraGridColumn79.Hidden = True
        UltraGridColumn80.Header.Caption = "Receipt"
        UltraGridColumn80.Header.VisiblePosition = 9
        UltraGridColumn80.Hidden = True
        UltraGridColumn80.Width = 133
        UltraGridColumn81.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance55.TextHAlignAsString = "Center"
        UltraGridColumn81.CellAppearance = Appearance55
        Appearance56.TextHAlignAsString = "Center"
        UltraGridColumn81.Header.Appearance = Appearance56
        UltraGridColumn81.Header.Caption = "Void"
        UltraGridColumn81.MaxWidth = 50
        UltraGridColumn81.MinWidth = 50
        UltraGridColumn81.Width = 50
        UltraGridColumn82.Header.VisiblePosition = 25
        UltraGridColumn83.Header.VisiblePosition = 27
        UltraGridColumn83.Hidden = True
        UltraGridColumn84.Header.VisiblePosition = 26
        UltraGridColumn84.Hidden = True
        UltraGridColumn85.Header.VisiblePosition = 41
        UltraGridColumn85.Hidden = True
        UltraGridColumn86.Header.VisiblePosition = 51
        UltraGridColumn86.Hidden = True
        UltraGridColumn86.Width = 119
        UltraGridColumn87.Header.VisiblePosition = 36
        UltraGridColumn87.Hidden = True
        UltraGridColumn88.Header.VisiblePosition = 22
        UltraGridColumn88.Hidden = True
        UltraGridColumn88.Width = 101
        UltraGridColumn89.Header.VisiblePosition = 43
        UltraGridColumn89.Hidden = True
        Appearance57.TextHAlignAsString = "Center"
        UltraGridColumn90.Header.Appearance = Appearance57
        UltraGridColumn90.Header.Caption = "Clr"
        UltraGridColumn90.MaxWidth = 50
        UltraGridColumn90.MinWidth = 50
        UltraGridColumn90.Width = 50
        UltraGridColumn91.Header.VisiblePosition = 29
        UltraGridColumn91.Hidden = True
        UltraGridColumn92.Header.VisiblePosition = 46
        UltraGridColumn92.Hidden = True
        UltraGridColumn93.Header.VisiblePosition = 33
        UltraGridColumn93.Hidden = True
        UltraGridColumn94.Header.VisiblePosition = 47
        UltraGridColumn95.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance58.TextHAlignAsString = "Right"
        UltraGridColumn95.CellAppearance = Appearance58
        UltraGridColumn95.Header.Caption = "Amount"
        UltraGridColumn95.MaxWidth = 75
        UltraGridColumn95.MinWidth = 75
        UltraGridColumn95.ProportionalResize = True
        UltraGridColumn95.Width = 75
        UltraGridColumn96.Header.VisiblePosition = 38
        UltraGridColumn96.Hidden = True
        UltraGridColumn97.Header.VisiblePosition = 40
        UltraGridColumn97.Hidden = True
        UltraGridColumn98.Header.VisiblePosition = 44
        UltraGridColumn99.Header.VisiblePosition = 19
        UltraGridColumn99.Hidden = True
        UltraGridColumn100.Header.VisiblePosition = 49
        UltraGridColumn101.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn101.Header.VisiblePosition = 17
        UltraGridColumn101.Hidden = True
        UltraGridColumn101.Width = 67
        UltraGridColumn102.Header.VisiblePosition = 42
        UltraGridColumn102.Hidden = True
        UltraGridColumn103.Header.VisiblePosition = 45
        UltraGridColumn103.Hidden = True
        UltraGridColumn104.Header.VisiblePosition = 21
        UltraGridColumn104.Hidden = True
        UltraGridColumn105.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance59.TextHAlignAsString = "Center"
        UltraGridColumn105.CellAppearance = Appearance59
        Appearance60.TextHAlignAsString = "Center"
        UltraGridColumn105.Header.Appearance = Appearance60
        UltraGridColumn105.Header.Caption = "Date"
        UltraGridColumn105.MaxWidth = 100
        UltraGridColumn105.MinWidth = 100
        UltraGridColumn105.Width = 100
        UltraGridColumn106.Header.VisiblePosition = 30
        UltraGridColumn106.Hidden = True
        UltraGridColumn107.Header.VisiblePosition = 50
        UltraGridColumn107.Hidden = True
        UltraGridColumn108.Header.VisiblePosition = 54
        UltraGridColumn109.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance61.TextHAlignAsString = "Right"
        UltraGridColumn109.CellAppearance = Appearance61
        Appearance62.TextHAlignAsString = "Center"
        UltraGridColumn109.Header.Appearance = Appearance62
        UltraGridColumn109.Header.Caption = "Clr Amount"
        UltraGridColumn109.Header.VisiblePosition = 8
        UltraGridColumn109.Hidden = True
        UltraGridColumn109.Width = 87
        UltraGridColumn110.Header.VisiblePosition = 53
        UltraGridColumn111.Header.VisiblePosition = 6
        UltraGridColumn111.Hidden = True
        UltraGridColumn111.MinWidth = 250
        UltraGridColumn111.Width = 265
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn57, UltraGridColumn58, UltraGridColumn59, UltraGridColumn60, UltraGridColumn61, UltraGridColumn62, UltraGridColumn63, UltraGridColumn64, UltraGridColumn65, UltraGridColumn66, UltraGridColumn67, UltraGridColumn68, UltraGridColumn69, UltraGridColumn70, UltraGridColumn71, UltraGridColumn72, UltraGridColumn73, UltraGridColumn74, UltraGridColumn75, UltraGridColumn76, UltraGridColumn77, UltraGridColumn78, UltraGridColumn79, UltraGridColumn80, UltraGridColumn81, UltraGridColumn82, UltraGridColumn83, UltraGridColumn84, UltraGridColumn85, UltraGridColumn86, UltraGridColumn87, UltraGridColumn88, UltraGridColumn89, UltraGridColumn90, UltraGridColumn91, UltraGridColumn92, UltraGridColumn93, UltraGridColumn94, UltraGridColumn95, UltraGridColumn96, UltraGridColumn97, UltraGridColumn98, UltraGridColumn99, UltraGridColumn100, UltraGridColumn101, UltraGridColumn102, UltraGridColumn103, UltraGridColumn104, UltraGridColumn105, UltraGridColumn106, UltraGridColumn107, UltraGridColumn108, UltraGridColumn109, UltraGridColumn110, UltraGridColumn111})
        UltraGridBand2.GroupHeadersVisible = False
        UltraGridGroup2.Header.Caption = "Checks"
        UltraGridGroup2.Key = "Receipt"
        UltraGridBand2.Groups.AddRange(New Infragistics.Win.UltraWinGrid.UltraGridGroup() {UltraGridGroup2})
        Me.gridChecks2.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.gridChecks2.DisplayLayout.LoadStyle = Infragistics.Win.UltraWinGrid.LoadStyle.LoadOnDemand
        Me.gridChecks2.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
        Me.gridChecks2.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridChecks2.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridChecks2.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance63.BackColor = System.Drawing.Color.Transparent
        Me.gridChecks2.DisplayLayout.Override.CardAreaAppearance = Appearance63
        Appearance64.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.gridChecks2.DisplayLayout.Override.CellAppearance = Appearance64
        Me.gridChecks2.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.gridChecks2.DisplayLayout.Override.CellPadding = 0
        Me.gridChecks2.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance65.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance65.FontData.BoldAsString = "True"
        Appearance65.FontData.Name = "Arial"
        Appearance65.FontData.SizeInPoints = 10.0!
        Appearance65.ForeColor = System.Drawing.Color.White
        Appearance65.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Appearance65.TextHAlignAsString = "Center"
        Me.gridChecks2.DisplayLayout.Override.HeaderAppearance = Appearance65
        Me.gridChecks2.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance66.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.gridChecks2.DisplayLayout.Override.RowAlternateAppearance = Appearance66
        Appearance67.BorderColor = System.Drawing.Color.LightGray
        Appearance67.TextVAlignAsString = "Middle"
        Me.gridChecks2.DisplayLayout.Override.RowAppearance = Appearance67
        Me.gridChecks2.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridChecks2.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        Appearance68.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance68.BorderColor = System.Drawing.Color.Black
        Appearance68.ForeColor = System.Drawing.Color.Black
        Me.gridChecks2.DisplayLayout.Override.SelectedRowAppearance = Appearance68
        Me.gridChecks2.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridChecks2.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridChecks2.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.gridChecks2.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance69.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(235, Byte), Integer))
        ScrollBarLook2.Appearance = Appearance69
        Me.gridChecks2.DisplayLayout.ScrollBarLook = ScrollBarLook2
        Me.gridChecks2.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Both
        Me.gridChecks2.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridChecks2.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridChecks2.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.gridChecks2.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridChecks2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridChecks2.Location = New System.Drawing.Point(136, 88)
        Me.gridChecks2.Name = "gridChecks2"
        Me.gridChecks2.Size = New System.Drawing.Size(656, 432)
        Me.gridChecks2.TabIndex = 249
        Me.gridChecks2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblReconcilingLabel
        '
        Me.lblReconcilingLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance70.BackColor = System.Drawing.Color.White
        Appearance70.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance70.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance70.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50Percent50Percent
        Appearance70.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance70.TextHAlignAsString = "Left"
        Me.lblReconcilingLabel.Appearance = Appearance70
        Me.lblReconcilingLabel.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblReconcilingLabel.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReconcilingLabel.Location = New System.Drawing.Point(648, 16)
        Me.lblReconcilingLabel.Name = "lblReconcilingLabel"
        Me.lblReconcilingLabel.Size = New System.Drawing.Size(128, 32)
        Me.lblReconcilingLabel.TabIndex = 250
        Me.lblReconcilingLabel.Text = "Reconciling"
        Me.lblReconcilingLabel.Visible = False
        '
        'gridReconciles
        '
        Me.gridReconciles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridReconciles.Cursor = System.Windows.Forms.Cursors.Default
        Appearance71.BackColor = System.Drawing.Color.White
        Me.gridReconciles.DisplayLayout.Appearance = Appearance71
        Me.gridReconciles.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand3.AddButtonCaption = "TransactionList"
        UltraGridColumn112.Header.VisiblePosition = 0
        Appearance72.TextHAlignAsString = "Center"
        UltraGridColumn113.CellAppearance = Appearance72
        UltraGridColumn113.Header.Caption = "Date"
        UltraGridColumn113.MaxWidth = 100
        UltraGridColumn113.MinWidth = 100
        UltraGridColumn113.Width = 100
        UltraGridColumn114.Header.VisiblePosition = 12
        UltraGridColumn114.Width = 205
        UltraGridColumn115.Header.VisiblePosition = 19
        UltraGridColumn115.Hidden = True
        UltraGridColumn116.Header.VisiblePosition = 3
        UltraGridColumn117.Header.VisiblePosition = 4
        UltraGridColumn118.Header.VisiblePosition = 6
        UltraGridColumn119.Header.VisiblePosition = 2
        UltraGridColumn120.Header.VisiblePosition = 5
        UltraGridColumn121.Header.VisiblePosition = 9
        UltraGridColumn122.Header.VisiblePosition = 24
        UltraGridColumn122.Hidden = True
        Appearance73.TextHAlignAsString = "Right"
        UltraGridColumn123.CellAppearance = Appearance73
        UltraGridColumn123.Header.Caption = "Start Balance"
        UltraGridColumn123.MaxWidth = 125
        UltraGridColumn123.MinWidth = 125
        UltraGridColumn123.SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Disabled
        UltraGridColumn123.Width = 125
        UltraGridColumn124.Header.VisiblePosition = 14
        UltraGridColumn125.Header.VisiblePosition = 21
        UltraGridColumn125.Hidden = True
        UltraGridColumn126.Header.VisiblePosition = 27
        UltraGridColumn126.Hidden = True
        UltraGridColumn127.Header.VisiblePosition = 8
        UltraGridColumn128.Header.VisiblePosition = 15
        UltraGridColumn129.Header.VisiblePosition = 22
        Appearance74.TextHAlignAsString = "Right"
        UltraGridColumn130.CellAppearance = Appearance74
        UltraGridColumn130.Header.Caption = "End Balance"
        UltraGridColumn130.MaxWidth = 125
        UltraGridColumn130.MinWidth = 125
        UltraGridColumn130.SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Disabled
        UltraGridColumn130.Width = 125
        UltraGridColumn131.Header.VisiblePosition = 25
        UltraGridColumn132.Header.VisiblePosition = 16
        UltraGridColumn133.Header.VisiblePosition = 11
        UltraGridColumn134.Header.VisiblePosition = 13
        UltraGridColumn134.Width = 208
        UltraGridColumn135.Header.VisiblePosition = 28
        UltraGridColumn135.Hidden = True
        UltraGridColumn136.Header.VisiblePosition = 18
        UltraGridColumn137.Header.VisiblePosition = 29
        UltraGridColumn138.Header.VisiblePosition = 26
        UltraGridColumn138.Hidden = True
        UltraGridColumn139.Header.VisiblePosition = 30
        UltraGridColumn140.Header.VisiblePosition = 20
        UltraGridColumn141.Header.VisiblePosition = 23
        UltraGridColumn142.Header.VisiblePosition = 7
        UltraGridColumn142.Hidden = True
        UltraGridColumn142.MinWidth = 250
        UltraGridColumn142.Width = 265
        UltraGridColumn143.Header.Caption = ""
        UltraGridColumn143.Width = 287
        UltraGridBand3.Columns.AddRange(New Object() {UltraGridColumn112, UltraGridColumn113, UltraGridColumn114, UltraGridColumn115, UltraGridColumn116, UltraGridColumn117, UltraGridColumn118, UltraGridColumn119, UltraGridColumn120, UltraGridColumn121, UltraGridColumn122, UltraGridColumn123, UltraGridColumn124, UltraGridColumn125, UltraGridColumn126, UltraGridColumn127, UltraGridColumn128, UltraGridColumn129, UltraGridColumn130, UltraGridColumn131, UltraGridColumn132, UltraGridColumn133, UltraGridColumn134, UltraGridColumn135, UltraGridColumn136, UltraGridColumn137, UltraGridColumn138, UltraGridColumn139, UltraGridColumn140, UltraGridColumn141, UltraGridColumn142, UltraGridColumn143})
        UltraGridBand3.GroupHeadersVisible = False
        UltraGridGroup3.Header.Caption = "Checks"
        UltraGridGroup3.Key = "Receipt"
        UltraGridBand3.Groups.AddRange(New Infragistics.Win.UltraWinGrid.UltraGridGroup() {UltraGridGroup3})
        Me.gridReconciles.DisplayLayout.BandsSerializer.Add(UltraGridBand3)
        Me.gridReconciles.DisplayLayout.LoadStyle = Infragistics.Win.UltraWinGrid.LoadStyle.LoadOnDemand
        Me.gridReconciles.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
        Me.gridReconciles.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridReconciles.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridReconciles.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance75.BackColor = System.Drawing.Color.Transparent
        Me.gridReconciles.DisplayLayout.Override.CardAreaAppearance = Appearance75
        Appearance76.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.gridReconciles.DisplayLayout.Override.CellAppearance = Appearance76
        Me.gridReconciles.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.gridReconciles.DisplayLayout.Override.CellPadding = 0
        Me.gridReconciles.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance77.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance77.FontData.BoldAsString = "True"
        Appearance77.FontData.Name = "Arial"
        Appearance77.FontData.SizeInPoints = 10.0!
        Appearance77.ForeColor = System.Drawing.Color.White
        Appearance77.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Appearance77.TextHAlignAsString = "Center"
        Me.gridReconciles.DisplayLayout.Override.HeaderAppearance = Appearance77
        Me.gridReconciles.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance78.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.gridReconciles.DisplayLayout.Override.RowAlternateAppearance = Appearance78
        Appearance79.BorderColor = System.Drawing.Color.LightGray
        Appearance79.TextVAlignAsString = "Middle"
        Me.gridReconciles.DisplayLayout.Override.RowAppearance = Appearance79
        Me.gridReconciles.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridReconciles.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        Appearance80.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance80.BorderColor = System.Drawing.Color.Black
        Appearance80.ForeColor = System.Drawing.Color.Black
        Me.gridReconciles.DisplayLayout.Override.SelectedRowAppearance = Appearance80
        Me.gridReconciles.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridReconciles.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridReconciles.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.gridReconciles.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance81.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(235, Byte), Integer))
        ScrollBarLook3.Appearance = Appearance81
        Me.gridReconciles.DisplayLayout.ScrollBarLook = ScrollBarLook3
        Me.gridReconciles.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Both
        Me.gridReconciles.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridReconciles.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridReconciles.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.gridReconciles.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridReconciles.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridReconciles.Location = New System.Drawing.Point(136, 88)
        Me.gridReconciles.Name = "gridReconciles"
        Me.gridReconciles.Size = New System.Drawing.Size(656, 432)
        Me.gridReconciles.TabIndex = 252
        Me.gridReconciles.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdVoid
        '
        Appearance82.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance82.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance82.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance82.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance82.ForeColor = System.Drawing.Color.WhiteSmoke
        Appearance82.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance82.Image = CType(resources.GetObject("Appearance82.Image"), Object)
        Appearance82.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance82.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.cmdVoid.Appearance = Appearance82
        Me.cmdVoid.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdVoid.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdVoid.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdVoid.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdVoid.Location = New System.Drawing.Point(12, 436)
        Me.cmdVoid.Name = "cmdVoid"
        Me.cmdVoid.ShowFocusRect = False
        Me.cmdVoid.Size = New System.Drawing.Size(104, 40)
        Me.cmdVoid.TabIndex = 253
        Me.cmdVoid.Text = "Void"
        Me.cmdVoid.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdVoid.Visible = False
        '
        'cmdUnvoid
        '
        Appearance83.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance83.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance83.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance83.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance83.ForeColor = System.Drawing.Color.WhiteSmoke
        Appearance83.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance83.Image = CType(resources.GetObject("Appearance83.Image"), Object)
        Appearance83.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance83.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.cmdUnvoid.Appearance = Appearance83
        Me.cmdUnvoid.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdUnvoid.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUnvoid.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdUnvoid.Location = New System.Drawing.Point(12, 436)
        Me.cmdUnvoid.Name = "cmdUnvoid"
        Me.cmdUnvoid.ShowFocusRect = False
        Me.cmdUnvoid.Size = New System.Drawing.Size(104, 40)
        Me.cmdUnvoid.TabIndex = 254
        Me.cmdUnvoid.Text = "Reissue"
        Me.cmdUnvoid.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdUnvoid.Visible = False
        '
        'cmdRenumber
        '
        Appearance84.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance84.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance84.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance84.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance84.ForeColor = System.Drawing.Color.WhiteSmoke
        Appearance84.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance84.Image = My.Resources.Resources.pencil24
        Appearance84.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance84.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.cmdRenumber.Appearance = Appearance84
        Me.cmdRenumber.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdRenumber.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRenumber.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdRenumber.Location = New System.Drawing.Point(12, 484)
        Me.cmdRenumber.Name = "cmdRenumber"
        Me.cmdRenumber.ShowFocusRect = False
        Me.cmdRenumber.Size = New System.Drawing.Size(104, 40)
        Me.cmdRenumber.TabIndex = 255
        Me.cmdRenumber.Text = "Number"
        Me.cmdRenumber.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Fill_Panel
        '
        Me.Fill_Panel.Controls.Add(Me.gridUnPrintedChecks)
        Me.Fill_Panel.Controls.Add(Me.lblDepositsLabel)
        Me.Fill_Panel.Controls.Add(Me.lblImportStatement)
        Me.Fill_Panel.Controls.Add(Me.cmbBankAccount)
        Me.Fill_Panel.Controls.Add(Me.cmdSplitDeposit)
        Me.Fill_Panel.Controls.Add(Me.cmdFindCheck)
        Me.Fill_Panel.Controls.Add(Me.cmdReconcileRange)
        Me.Fill_Panel.Controls.Add(Me.gridChecks2)
        Me.Fill_Panel.Controls.Add(Me.gridDeposits)
        Me.Fill_Panel.Controls.Add(Me.gridReconciles)
        Me.Fill_Panel.Controls.Add(Me.cmdRenumber)
        Me.Fill_Panel.Controls.Add(Me.picReconciling)
        Me.Fill_Panel.Controls.Add(Me.lblReconcilingLabel)
        Me.Fill_Panel.Controls.Add(Me.lblStatementDiff)
        Me.Fill_Panel.Controls.Add(Me.lblStatementDiffLabel)
        Me.Fill_Panel.Controls.Add(Me.lblView)
        Me.Fill_Panel.Controls.Add(Me.picViewTriangle)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel8)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel7)
        Me.Fill_Panel.Controls.Add(Me.lblLastReconcile)
        Me.Fill_Panel.Controls.Add(Me.lblLastReconcileLabel)
        Me.Fill_Panel.Controls.Add(Me.lblTodayBalanceLabel)
        Me.Fill_Panel.Controls.Add(Me.cmdReconcile)
        Me.Fill_Panel.Controls.Add(Me.cmdView)
        Me.Fill_Panel.Controls.Add(Me.cmdPrint)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel5)
        Me.Fill_Panel.Controls.Add(Me.cmdHelp)
        Me.Fill_Panel.Controls.Add(Me.CmdClose)
        Me.Fill_Panel.Controls.Add(Me.cmdSave)
        Me.Fill_Panel.Controls.Add(Me.lblRegisterBalance)
        Me.Fill_Panel.Controls.Add(Me.lblEndBalance)
        Me.Fill_Panel.Controls.Add(Me.lblEndBalanceLabel)
        Me.Fill_Panel.Controls.Add(Me.lblDeposits)
        Me.Fill_Panel.Controls.Add(Me.lblChecksLabel)
        Me.Fill_Panel.Controls.Add(Me.lblChecks)
        Me.Fill_Panel.Controls.Add(Me.lblInterest)
        Me.Fill_Panel.Controls.Add(Me.lblInterestLabel)
        Me.Fill_Panel.Controls.Add(Me.lblStartBalance)
        Me.Fill_Panel.Controls.Add(Me.lblStartBalanceLabel)
        Me.Fill_Panel.Controls.Add(Me.lblDeducts)
        Me.Fill_Panel.Controls.Add(Me.lblDeductsLabel)
        Me.Fill_Panel.Controls.Add(Me.cmdUnvoid)
        Me.Fill_Panel.Controls.Add(Me.cmdVoid)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel4)
        Me.Fill_Panel.Controls.Add(Me.UltraLabel1)
        Me.Fill_Panel.Controls.Add(Me.gridACHs)
        Me.Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Fill_Panel.Name = "Fill_Panel"
        Me.Fill_Panel.Size = New System.Drawing.Size(800, 600)
        Me.Fill_Panel.TabIndex = 256
        '
        'gridUnPrintedChecks
        '
        Me.gridUnPrintedChecks.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridUnPrintedChecks.Cursor = System.Windows.Forms.Cursors.Default
        Appearance85.BackColor = System.Drawing.Color.White
        Me.gridUnPrintedChecks.DisplayLayout.Appearance = Appearance85
        Me.gridUnPrintedChecks.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn144.Header.VisiblePosition = 0
        UltraGridColumn144.Hidden = True
        UltraGridColumn145.Header.VisiblePosition = 13
        UltraGridColumn145.Hidden = True
        UltraGridColumn146.Header.VisiblePosition = 1
        UltraGridColumn147.Header.VisiblePosition = 4
        UltraGridColumn148.Header.VisiblePosition = 2
        UltraGridColumn149.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn149.Header.Caption = "Paid To"
        UltraGridColumn149.MinWidth = 100
        UltraGridColumn149.Width = 387
        UltraGridColumn150.Header.VisiblePosition = 3
        UltraGridColumn151.Header.VisiblePosition = 23
        UltraGridColumn151.Hidden = True
        UltraGridColumn152.Header.VisiblePosition = 34
        UltraGridColumn152.Hidden = True
        UltraGridColumn153.Header.VisiblePosition = 14
        UltraGridColumn153.Hidden = True
        UltraGridColumn154.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn154.CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
        Appearance86.AlphaLevel = CType(1, Short)
        UltraGridColumn154.Header.Appearance = Appearance86
        UltraGridColumn154.Header.VisiblePosition = 52
        UltraGridColumn154.Width = 637
        UltraGridColumn155.Header.VisiblePosition = 7
        UltraGridColumn156.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance87.TextHAlignAsString = "Right"
        UltraGridColumn156.CellAppearance = Appearance87
        Appearance88.TextHAlignAsString = "Center"
        UltraGridColumn156.Header.Appearance = Appearance88
        UltraGridColumn156.Header.Caption = "Number"
        UltraGridColumn156.Header.VisiblePosition = 10
        UltraGridColumn156.Hidden = True
        UltraGridColumn156.Width = 63
        UltraGridColumn157.Header.VisiblePosition = 11
        UltraGridColumn158.Header.VisiblePosition = 35
        UltraGridColumn158.Hidden = True
        UltraGridColumn159.Header.VisiblePosition = 31
        UltraGridColumn159.Hidden = True
        UltraGridColumn159.Width = 151
        UltraGridColumn160.Header.VisiblePosition = 12
        UltraGridColumn161.Header.VisiblePosition = 15
        UltraGridColumn162.Header.VisiblePosition = 20
        UltraGridColumn162.Hidden = True
        UltraGridColumn162.Width = 169
        Appearance89.TextHAlignAsString = "Left"
        UltraGridColumn163.CellAppearance = Appearance89
        UltraGridColumn163.Header.Caption = "Number"
        UltraGridColumn163.MaxWidth = 75
        UltraGridColumn163.MinWidth = 75
        UltraGridColumn164.Header.VisiblePosition = 16
        UltraGridColumn164.Hidden = True
        UltraGridColumn165.Header.VisiblePosition = 39
        UltraGridColumn165.Hidden = True
        UltraGridColumn166.Header.VisiblePosition = 28
        UltraGridColumn166.Hidden = True
        UltraGridColumn167.Header.Caption = "Receipt"
        UltraGridColumn167.Header.VisiblePosition = 9
        UltraGridColumn167.Hidden = True
        UltraGridColumn167.Width = 133
        UltraGridColumn168.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance90.TextHAlignAsString = "Center"
        UltraGridColumn168.CellAppearance = Appearance90
        Appearance91.TextHAlignAsString = "Center"
        UltraGridColumn168.Header.Appearance = Appearance91
        UltraGridColumn168.Header.Caption = "Void"
        UltraGridColumn168.Hidden = True
        UltraGridColumn168.MaxWidth = 50
        UltraGridColumn168.MinWidth = 50
        UltraGridColumn168.Width = 50
        UltraGridColumn169.Header.VisiblePosition = 25
        UltraGridColumn170.Header.VisiblePosition = 27
        UltraGridColumn170.Hidden = True
        UltraGridColumn171.Header.VisiblePosition = 26
        UltraGridColumn171.Hidden = True
        UltraGridColumn172.Header.VisiblePosition = 41
        UltraGridColumn172.Hidden = True
        UltraGridColumn173.Header.VisiblePosition = 51
        UltraGridColumn173.Hidden = True
        UltraGridColumn173.Width = 119
        UltraGridColumn174.Header.VisiblePosition = 36
        UltraGridColumn174.Hidden = True
        UltraGridColumn175.Header.VisiblePosition = 22
        UltraGridColumn175.Hidden = True
        UltraGridColumn175.Width = 101
        UltraGridColumn176.Header.VisiblePosition = 43
        UltraGridColumn176.Hidden = True
        Appearance92.TextHAlignAsString = "Center"
        UltraGridColumn177.Header.Appearance = Appearance92
        UltraGridColumn177.Header.Caption = "Clr"
        UltraGridColumn177.Hidden = True
        UltraGridColumn177.MaxWidth = 50
        UltraGridColumn177.MinWidth = 50
        UltraGridColumn177.Width = 50
        UltraGridColumn178.Header.VisiblePosition = 29
        UltraGridColumn178.Hidden = True
        UltraGridColumn179.Header.VisiblePosition = 46
        UltraGridColumn179.Hidden = True
        UltraGridColumn180.Header.VisiblePosition = 33
        UltraGridColumn180.Hidden = True
        UltraGridColumn181.Header.VisiblePosition = 47
        UltraGridColumn182.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance93.TextHAlignAsString = "Right"
        UltraGridColumn182.CellAppearance = Appearance93
        UltraGridColumn182.Header.Caption = "Amount"
        UltraGridColumn182.MaxWidth = 75
        UltraGridColumn182.MinWidth = 75
        UltraGridColumn182.ProportionalResize = True
        UltraGridColumn182.Width = 75
        UltraGridColumn183.Header.VisiblePosition = 38
        UltraGridColumn183.Hidden = True
        UltraGridColumn184.Header.VisiblePosition = 40
        UltraGridColumn184.Hidden = True
        UltraGridColumn185.Header.VisiblePosition = 44
        UltraGridColumn186.Header.VisiblePosition = 19
        UltraGridColumn186.Hidden = True
        UltraGridColumn187.Header.VisiblePosition = 49
        UltraGridColumn188.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn188.Header.VisiblePosition = 17
        UltraGridColumn188.Hidden = True
        UltraGridColumn188.Width = 67
        UltraGridColumn189.Header.VisiblePosition = 42
        UltraGridColumn189.Hidden = True
        UltraGridColumn190.Header.VisiblePosition = 45
        UltraGridColumn190.Hidden = True
        UltraGridColumn191.Header.VisiblePosition = 21
        UltraGridColumn191.Hidden = True
        UltraGridColumn192.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance94.TextHAlignAsString = "Center"
        UltraGridColumn192.CellAppearance = Appearance94
        Appearance95.TextHAlignAsString = "Center"
        UltraGridColumn192.Header.Appearance = Appearance95
        UltraGridColumn192.Header.Caption = "Date"
        UltraGridColumn192.MaxWidth = 100
        UltraGridColumn192.MinWidth = 100
        UltraGridColumn192.Width = 100
        UltraGridColumn193.Header.VisiblePosition = 30
        UltraGridColumn193.Hidden = True
        UltraGridColumn194.Header.VisiblePosition = 50
        UltraGridColumn194.Hidden = True
        UltraGridColumn195.Header.VisiblePosition = 54
        UltraGridColumn196.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance96.TextHAlignAsString = "Right"
        UltraGridColumn196.CellAppearance = Appearance96
        Appearance97.TextHAlignAsString = "Center"
        UltraGridColumn196.Header.Appearance = Appearance97
        UltraGridColumn196.Header.Caption = "Clr Amount"
        UltraGridColumn196.Header.VisiblePosition = 8
        UltraGridColumn196.Hidden = True
        UltraGridColumn196.Width = 87
        UltraGridColumn197.Header.VisiblePosition = 53
        UltraGridColumn198.Header.VisiblePosition = 6
        UltraGridColumn198.Hidden = True
        UltraGridColumn198.MinWidth = 250
        UltraGridColumn198.Width = 265
        UltraGridBand4.Columns.AddRange(New Object() {UltraGridColumn144, UltraGridColumn145, UltraGridColumn146, UltraGridColumn147, UltraGridColumn148, UltraGridColumn149, UltraGridColumn150, UltraGridColumn151, UltraGridColumn152, UltraGridColumn153, UltraGridColumn154, UltraGridColumn155, UltraGridColumn156, UltraGridColumn157, UltraGridColumn158, UltraGridColumn159, UltraGridColumn160, UltraGridColumn161, UltraGridColumn162, UltraGridColumn163, UltraGridColumn164, UltraGridColumn165, UltraGridColumn166, UltraGridColumn167, UltraGridColumn168, UltraGridColumn169, UltraGridColumn170, UltraGridColumn171, UltraGridColumn172, UltraGridColumn173, UltraGridColumn174, UltraGridColumn175, UltraGridColumn176, UltraGridColumn177, UltraGridColumn178, UltraGridColumn179, UltraGridColumn180, UltraGridColumn181, UltraGridColumn182, UltraGridColumn183, UltraGridColumn184, UltraGridColumn185, UltraGridColumn186, UltraGridColumn187, UltraGridColumn188, UltraGridColumn189, UltraGridColumn190, UltraGridColumn191, UltraGridColumn192, UltraGridColumn193, UltraGridColumn194, UltraGridColumn195, UltraGridColumn196, UltraGridColumn197, UltraGridColumn198})
        UltraGridBand4.GroupHeadersVisible = False
        UltraGridGroup4.Header.Caption = "Checks"
        UltraGridGroup4.Key = "Receipt"
        UltraGridGroup4.RowLayoutGroupInfo.LabelSpan = 1
        UltraGridBand4.Groups.AddRange(New Infragistics.Win.UltraWinGrid.UltraGridGroup() {UltraGridGroup4})
        Me.gridUnPrintedChecks.DisplayLayout.BandsSerializer.Add(UltraGridBand4)
        Me.gridUnPrintedChecks.DisplayLayout.LoadStyle = Infragistics.Win.UltraWinGrid.LoadStyle.LoadOnDemand
        Me.gridUnPrintedChecks.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
        Me.gridUnPrintedChecks.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridUnPrintedChecks.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridUnPrintedChecks.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance98.BackColor = System.Drawing.Color.Transparent
        Me.gridUnPrintedChecks.DisplayLayout.Override.CardAreaAppearance = Appearance98
        Appearance99.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.gridUnPrintedChecks.DisplayLayout.Override.CellAppearance = Appearance99
        Me.gridUnPrintedChecks.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.gridUnPrintedChecks.DisplayLayout.Override.CellPadding = 0
        Me.gridUnPrintedChecks.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance100.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance100.FontData.BoldAsString = "True"
        Appearance100.FontData.Name = "Arial"
        Appearance100.FontData.SizeInPoints = 10.0!
        Appearance100.ForeColor = System.Drawing.Color.White
        Appearance100.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Appearance100.TextHAlignAsString = "Center"
        Me.gridUnPrintedChecks.DisplayLayout.Override.HeaderAppearance = Appearance100
        Me.gridUnPrintedChecks.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance101.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.gridUnPrintedChecks.DisplayLayout.Override.RowAlternateAppearance = Appearance101
        Appearance102.BorderColor = System.Drawing.Color.LightGray
        Appearance102.TextVAlignAsString = "Middle"
        Me.gridUnPrintedChecks.DisplayLayout.Override.RowAppearance = Appearance102
        Me.gridUnPrintedChecks.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridUnPrintedChecks.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        Appearance103.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance103.BorderColor = System.Drawing.Color.Black
        Appearance103.ForeColor = System.Drawing.Color.Black
        Me.gridUnPrintedChecks.DisplayLayout.Override.SelectedRowAppearance = Appearance103
        Me.gridUnPrintedChecks.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridUnPrintedChecks.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridUnPrintedChecks.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Me.gridUnPrintedChecks.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance104.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(235, Byte), Integer))
        ScrollBarLook4.Appearance = Appearance104
        Me.gridUnPrintedChecks.DisplayLayout.ScrollBarLook = ScrollBarLook4
        Me.gridUnPrintedChecks.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Both
        Me.gridUnPrintedChecks.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridUnPrintedChecks.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridUnPrintedChecks.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.gridUnPrintedChecks.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridUnPrintedChecks.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridUnPrintedChecks.Location = New System.Drawing.Point(136, 88)
        Me.gridUnPrintedChecks.Name = "gridUnPrintedChecks"
        Me.gridUnPrintedChecks.Size = New System.Drawing.Size(656, 432)
        Me.gridUnPrintedChecks.TabIndex = 339
        Me.gridUnPrintedChecks.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblImportStatement
        '
        Me.lblImportStatement.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance105.BackColor = System.Drawing.Color.White
        Appearance105.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance105.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance105.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50Percent50Percent
        Appearance105.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance105.TextHAlignAsString = "Center"
        Appearance105.TextVAlignAsString = "Middle"
        Me.lblImportStatement.Appearance = Appearance105
        Me.lblImportStatement.BackColorInternal = System.Drawing.Color.White
        Me.lblImportStatement.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance106.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblImportStatement.HotTrackAppearance = Appearance106
        Me.lblImportStatement.Location = New System.Drawing.Point(688, 520)
        Me.lblImportStatement.Name = "lblImportStatement"
        Me.lblImportStatement.Size = New System.Drawing.Size(104, 16)
        Me.lblImportStatement.TabIndex = 337
        Me.lblImportStatement.Text = "Import Statement"
        Me.lblImportStatement.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.lblImportStatement.Visible = False
        '
        'cmbBankAccount
        '
        Me.cmbBankAccount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance107.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbBankAccount.Appearance = Appearance107
        Me.cmbBankAccount.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance108.BackColor = System.Drawing.Color.White
        Appearance108.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance108.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance108.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbBankAccount.ButtonAppearance = Appearance108
        Me.cmbBankAccount.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbBankAccount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBankAccount.Location = New System.Drawing.Point(576, 40)
        Me.cmbBankAccount.Name = "cmbBankAccount"
        Me.cmbBankAccount.Size = New System.Drawing.Size(216, 22)
        Me.cmbBankAccount.TabIndex = 266
        Me.cmbBankAccount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmbBankAccount.Visible = False
        '
        'cmdSplitDeposit
        '
        Appearance109.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance109.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance109.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance109.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance109.ForeColor = System.Drawing.Color.WhiteSmoke
        Appearance109.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance109.Image = My.Resources.Resources.branch_element24
        Appearance109.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance109.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.cmdSplitDeposit.Appearance = Appearance109
        Me.cmdSplitDeposit.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdSplitDeposit.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSplitDeposit.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSplitDeposit.Location = New System.Drawing.Point(12, 390)
        Me.cmdSplitDeposit.Name = "cmdSplitDeposit"
        Me.cmdSplitDeposit.ShowFocusRect = False
        Me.cmdSplitDeposit.Size = New System.Drawing.Size(104, 40)
        Me.cmdSplitDeposit.TabIndex = 258
        Me.cmdSplitDeposit.Text = "Split"
        Me.cmdSplitDeposit.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdSplitDeposit.Visible = False
        '
        'cmdFindCheck
        '
        Appearance110.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance110.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance110.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance110.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance110.ForeColor = System.Drawing.Color.WhiteSmoke
        Appearance110.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance110.Image = CType(resources.GetObject("Appearance110.Image"), Object)
        Appearance110.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance110.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.cmdFindCheck.Appearance = Appearance110
        Me.cmdFindCheck.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdFindCheck.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFindCheck.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdFindCheck.Location = New System.Drawing.Point(12, 390)
        Me.cmdFindCheck.Name = "cmdFindCheck"
        Me.cmdFindCheck.ShowFocusRect = False
        Me.cmdFindCheck.Size = New System.Drawing.Size(104, 40)
        Me.cmdFindCheck.TabIndex = 257
        Me.cmdFindCheck.Text = "Find"
        Me.cmdFindCheck.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdFindCheck.Visible = False
        '
        'cmdReconcileRange
        '
        Appearance111.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance111.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance111.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance111.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance111.ForeColor = System.Drawing.Color.WhiteSmoke
        Appearance111.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance111.Image = My.Resources.Resources.up_down24
        Appearance111.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance111.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.cmdReconcileRange.Appearance = Appearance111
        Me.cmdReconcileRange.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdReconcileRange.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReconcileRange.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdReconcileRange.Location = New System.Drawing.Point(12, 436)
        Me.cmdReconcileRange.Name = "cmdReconcileRange"
        Me.cmdReconcileRange.ShowFocusRect = False
        Me.cmdReconcileRange.Size = New System.Drawing.Size(104, 40)
        Me.cmdReconcileRange.TabIndex = 256
        Me.cmdReconcileRange.Text = "Range"
        Me.cmdReconcileRange.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdReconcileRange.Visible = False
        '
        'picReconciling
        '
        Me.picReconciling.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance112.BackColor = System.Drawing.Color.White
        Appearance112.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance112.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance112.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50Percent50Percent
        Me.picReconciling.Appearance = Appearance112
        Me.picReconciling.BorderShadowColor = System.Drawing.Color.Empty
        Me.picReconciling.ContextMenu = Me.menuRegisterView
        Me.picReconciling.Image = CType(resources.GetObject("picReconciling.Image"), Object)
        Me.picReconciling.Location = New System.Drawing.Point(624, 16)
        Me.picReconciling.Name = "picReconciling"
        Me.picReconciling.Size = New System.Drawing.Size(23, 23)
        Me.picReconciling.TabIndex = 251
        '
        'picViewTriangle
        '
        Appearance113.BackColor = System.Drawing.Color.White
        Appearance113.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance113.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance113.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50Percent50Percent
        Me.picViewTriangle.Appearance = Appearance113
        Me.picViewTriangle.BorderShadowColor = System.Drawing.Color.Empty
        Me.picViewTriangle.ContextMenu = Me.menuRegisterView
        Me.picViewTriangle.Image = CType(resources.GetObject("picViewTriangle.Image"), Object)
        Me.picViewTriangle.Location = New System.Drawing.Point(192, 64)
        Me.picViewTriangle.Name = "picViewTriangle"
        Me.picViewTriangle.Size = New System.Drawing.Size(23, 23)
        Me.picViewTriangle.TabIndex = 230
        '
        'gridACHs
        '
        Me.gridACHs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridACHs.Cursor = System.Windows.Forms.Cursors.Default
        Appearance114.BackColor = System.Drawing.Color.White
        Me.gridACHs.DisplayLayout.Appearance = Appearance114
        Me.gridACHs.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn199.Header.VisiblePosition = 0
        UltraGridColumn199.Hidden = True
        UltraGridColumn200.Header.VisiblePosition = 14
        UltraGridColumn200.Hidden = True
        UltraGridColumn201.Header.VisiblePosition = 1
        UltraGridColumn202.Header.VisiblePosition = 4
        UltraGridColumn203.Header.VisiblePosition = 2
        UltraGridColumn204.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn204.Header.Caption = "Paid To"
        UltraGridColumn204.Header.VisiblePosition = 5
        UltraGridColumn204.MinWidth = 100
        UltraGridColumn204.Width = 363
        UltraGridColumn205.Header.VisiblePosition = 3
        UltraGridColumn206.Header.VisiblePosition = 25
        UltraGridColumn206.Hidden = True
        UltraGridColumn207.Header.VisiblePosition = 35
        UltraGridColumn207.Hidden = True
        UltraGridColumn208.Header.VisiblePosition = 15
        UltraGridColumn208.Hidden = True
        UltraGridColumn209.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn209.Header.Caption = "Comment"
        UltraGridColumn209.MinWidth = 150
        UltraGridColumn209.Width = 362
        UltraGridColumn210.Header.VisiblePosition = 7
        UltraGridColumn211.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance115.TextHAlignAsString = "Right"
        UltraGridColumn211.CellAppearance = Appearance115
        Appearance116.TextHAlignAsString = "Center"
        UltraGridColumn211.Header.Appearance = Appearance116
        UltraGridColumn211.Header.Caption = "Number"
        UltraGridColumn211.Header.VisiblePosition = 11
        UltraGridColumn211.Hidden = True
        UltraGridColumn211.Width = 63
        UltraGridColumn212.Header.VisiblePosition = 12
        UltraGridColumn213.Header.VisiblePosition = 36
        UltraGridColumn213.Hidden = True
        UltraGridColumn214.Header.VisiblePosition = 32
        UltraGridColumn214.Hidden = True
        UltraGridColumn214.Width = 151
        UltraGridColumn215.Header.VisiblePosition = 13
        UltraGridColumn216.Header.VisiblePosition = 16
        UltraGridColumn217.Header.VisiblePosition = 21
        UltraGridColumn217.Hidden = True
        UltraGridColumn217.Width = 169
        Appearance117.TextHAlignAsString = "Left"
        UltraGridColumn218.CellAppearance = Appearance117
        UltraGridColumn218.Header.Caption = "Number"
        UltraGridColumn218.Header.VisiblePosition = 19
        UltraGridColumn218.MaxWidth = 75
        UltraGridColumn218.MinWidth = 75
        UltraGridColumn219.Header.VisiblePosition = 17
        UltraGridColumn219.Hidden = True
        UltraGridColumn220.Header.VisiblePosition = 40
        UltraGridColumn220.Hidden = True
        UltraGridColumn221.Header.VisiblePosition = 29
        UltraGridColumn221.Hidden = True
        UltraGridColumn222.Header.Caption = "Receipt"
        UltraGridColumn222.Header.VisiblePosition = 10
        UltraGridColumn222.Hidden = True
        UltraGridColumn222.Width = 133
        UltraGridColumn223.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance118.TextHAlignAsString = "Center"
        UltraGridColumn223.CellAppearance = Appearance118
        Appearance119.TextHAlignAsString = "Center"
        UltraGridColumn223.Header.Appearance = Appearance119
        UltraGridColumn223.Header.Caption = "Void"
        UltraGridColumn223.MaxWidth = 50
        UltraGridColumn223.MinWidth = 50
        UltraGridColumn223.Width = 50
        UltraGridColumn224.Header.VisiblePosition = 26
        UltraGridColumn225.Header.VisiblePosition = 28
        UltraGridColumn225.Hidden = True
        UltraGridColumn226.Header.VisiblePosition = 27
        UltraGridColumn226.Hidden = True
        UltraGridColumn227.Header.VisiblePosition = 42
        UltraGridColumn227.Hidden = True
        UltraGridColumn228.Header.VisiblePosition = 52
        UltraGridColumn228.Hidden = True
        UltraGridColumn228.Width = 119
        UltraGridColumn229.Header.VisiblePosition = 37
        UltraGridColumn229.Hidden = True
        UltraGridColumn230.Header.VisiblePosition = 24
        UltraGridColumn230.Hidden = True
        UltraGridColumn230.Width = 101
        UltraGridColumn231.Header.VisiblePosition = 44
        UltraGridColumn231.Hidden = True
        Appearance120.TextHAlignAsString = "Center"
        UltraGridColumn232.Header.Appearance = Appearance120
        UltraGridColumn232.Header.Caption = "Clr"
        UltraGridColumn232.MaxWidth = 50
        UltraGridColumn232.MinWidth = 50
        UltraGridColumn232.Width = 50
        UltraGridColumn233.Header.VisiblePosition = 30
        UltraGridColumn233.Hidden = True
        UltraGridColumn234.Header.VisiblePosition = 47
        UltraGridColumn234.Hidden = True
        UltraGridColumn235.Header.VisiblePosition = 34
        UltraGridColumn235.Hidden = True
        UltraGridColumn236.Header.VisiblePosition = 49
        UltraGridColumn237.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance121.TextHAlignAsString = "Right"
        UltraGridColumn237.CellAppearance = Appearance121
        UltraGridColumn237.Header.Caption = "Amount"
        UltraGridColumn237.MaxWidth = 75
        UltraGridColumn237.MinWidth = 75
        UltraGridColumn237.ProportionalResize = True
        UltraGridColumn237.Width = 75
        UltraGridColumn238.Header.VisiblePosition = 39
        UltraGridColumn238.Hidden = True
        UltraGridColumn239.Header.VisiblePosition = 41
        UltraGridColumn239.Hidden = True
        UltraGridColumn240.Header.VisiblePosition = 45
        UltraGridColumn241.Header.VisiblePosition = 20
        UltraGridColumn241.Hidden = True
        UltraGridColumn242.Header.VisiblePosition = 50
        UltraGridColumn243.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn243.Header.VisiblePosition = 18
        UltraGridColumn243.Hidden = True
        UltraGridColumn243.Width = 67
        UltraGridColumn244.Header.VisiblePosition = 43
        UltraGridColumn244.Hidden = True
        UltraGridColumn245.Header.VisiblePosition = 46
        UltraGridColumn245.Hidden = True
        UltraGridColumn246.Header.VisiblePosition = 22
        UltraGridColumn246.Hidden = True
        UltraGridColumn247.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance122.TextHAlignAsString = "Center"
        UltraGridColumn247.CellAppearance = Appearance122
        Appearance123.TextHAlignAsString = "Center"
        UltraGridColumn247.Header.Appearance = Appearance123
        UltraGridColumn247.Header.Caption = "Date"
        UltraGridColumn247.MaxWidth = 100
        UltraGridColumn247.MinWidth = 100
        UltraGridColumn247.Width = 100
        UltraGridColumn248.Header.VisiblePosition = 31
        UltraGridColumn248.Hidden = True
        UltraGridColumn249.Header.VisiblePosition = 51
        UltraGridColumn249.Hidden = True
        UltraGridColumn250.Header.VisiblePosition = 54
        UltraGridColumn251.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance124.TextHAlignAsString = "Right"
        UltraGridColumn251.CellAppearance = Appearance124
        Appearance125.TextHAlignAsString = "Center"
        UltraGridColumn251.Header.Appearance = Appearance125
        UltraGridColumn251.Header.Caption = "Clr Amount"
        UltraGridColumn251.Header.VisiblePosition = 8
        UltraGridColumn251.Hidden = True
        UltraGridColumn251.Width = 87
        UltraGridColumn252.Header.VisiblePosition = 53
        UltraGridColumn253.Header.VisiblePosition = 6
        UltraGridColumn253.Hidden = True
        UltraGridColumn253.MinWidth = 250
        UltraGridColumn253.Width = 265
        UltraGridBand5.Columns.AddRange(New Object() {UltraGridColumn199, UltraGridColumn200, UltraGridColumn201, UltraGridColumn202, UltraGridColumn203, UltraGridColumn204, UltraGridColumn205, UltraGridColumn206, UltraGridColumn207, UltraGridColumn208, UltraGridColumn209, UltraGridColumn210, UltraGridColumn211, UltraGridColumn212, UltraGridColumn213, UltraGridColumn214, UltraGridColumn215, UltraGridColumn216, UltraGridColumn217, UltraGridColumn218, UltraGridColumn219, UltraGridColumn220, UltraGridColumn221, UltraGridColumn222, UltraGridColumn223, UltraGridColumn224, UltraGridColumn225, UltraGridColumn226, UltraGridColumn227, UltraGridColumn228, UltraGridColumn229, UltraGridColumn230, UltraGridColumn231, UltraGridColumn232, UltraGridColumn233, UltraGridColumn234, UltraGridColumn235, UltraGridColumn236, UltraGridColumn237, UltraGridColumn238, UltraGridColumn239, UltraGridColumn240, UltraGridColumn241, UltraGridColumn242, UltraGridColumn243, UltraGridColumn244, UltraGridColumn245, UltraGridColumn246, UltraGridColumn247, UltraGridColumn248, UltraGridColumn249, UltraGridColumn250, UltraGridColumn251, UltraGridColumn252, UltraGridColumn253})
        UltraGridBand5.GroupHeadersVisible = False
        UltraGridGroup5.Header.Caption = "Checks"
        UltraGridGroup5.Key = "Receipt"
        UltraGridBand5.Groups.AddRange(New Infragistics.Win.UltraWinGrid.UltraGridGroup() {UltraGridGroup5})
        Me.gridACHs.DisplayLayout.BandsSerializer.Add(UltraGridBand5)
        Me.gridACHs.DisplayLayout.LoadStyle = Infragistics.Win.UltraWinGrid.LoadStyle.LoadOnDemand
        Me.gridACHs.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
        Me.gridACHs.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridACHs.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridACHs.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance126.BackColor = System.Drawing.Color.Transparent
        Me.gridACHs.DisplayLayout.Override.CardAreaAppearance = Appearance126
        Appearance127.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.gridACHs.DisplayLayout.Override.CellAppearance = Appearance127
        Me.gridACHs.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.gridACHs.DisplayLayout.Override.CellPadding = 0
        Me.gridACHs.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance128.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance128.FontData.BoldAsString = "True"
        Appearance128.FontData.Name = "Arial"
        Appearance128.FontData.SizeInPoints = 10.0!
        Appearance128.ForeColor = System.Drawing.Color.White
        Appearance128.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Appearance128.TextHAlignAsString = "Center"
        Me.gridACHs.DisplayLayout.Override.HeaderAppearance = Appearance128
        Me.gridACHs.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance129.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.gridACHs.DisplayLayout.Override.RowAlternateAppearance = Appearance129
        Appearance130.BorderColor = System.Drawing.Color.LightGray
        Appearance130.TextVAlignAsString = "Middle"
        Me.gridACHs.DisplayLayout.Override.RowAppearance = Appearance130
        Me.gridACHs.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridACHs.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        Appearance131.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance131.BorderColor = System.Drawing.Color.Black
        Appearance131.ForeColor = System.Drawing.Color.Black
        Me.gridACHs.DisplayLayout.Override.SelectedRowAppearance = Appearance131
        Me.gridACHs.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridACHs.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridACHs.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.gridACHs.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance132.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(235, Byte), Integer))
        ScrollBarLook5.Appearance = Appearance132
        Me.gridACHs.DisplayLayout.ScrollBarLook = ScrollBarLook5
        Me.gridACHs.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Both
        Me.gridACHs.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridACHs.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridACHs.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.gridACHs.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridACHs.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridACHs.Location = New System.Drawing.Point(136, 88)
        Me.gridACHs.Name = "gridACHs"
        Me.gridACHs.Size = New System.Drawing.Size(656, 432)
        Me.gridACHs.TabIndex = 338
        Me.gridACHs.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'ucCheckRegister
        '
        Me.Controls.Add(Me.Fill_Panel)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ucCheckRegister"
        Me.Size = New System.Drawing.Size(800, 600)
        CType(Me.gridDeposits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridChecks2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridReconciles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Fill_Panel.ResumeLayout(False)
        Me.Fill_Panel.PerformLayout()
        CType(Me.gridUnPrintedChecks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBankAccount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridACHs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
