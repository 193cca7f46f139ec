<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucDebtWriteoff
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblCommentLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPaidTo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPaidToLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPaidBy As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPaidByLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblUserName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtOrigNotes As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblReceiptNumber As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblReceiptLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents gridTransactions As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents Transactions As libLockdown.TransactionList
    Friend WithEvents lblUserLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCheckNumber As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCheckLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtReceiptBack As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdView As Infragistics.Win.Misc.UltraButton

    'This call is required by the Windows Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TransactionList", -1)
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Detail")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayAddType")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CashDrawerID")
        Dim UltraGridColumn38 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionID", -1, Nothing, 683183532, 0, 0)
        Dim UltraGridColumn43 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserID")
        Dim UltraGridColumn44 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("StationID")
        Dim UltraGridColumn45 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GUIDReference")
        Dim UltraGridColumn46 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ParentTransactionID")
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OrigTransactionID")
        Dim UltraGridColumn49 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ProductID")
        Dim UltraGridColumn50 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InventoryDetailID")
        Dim UltraGridColumn51 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PaymentID")
        Dim UltraGridColumn52 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Qty")
        Dim UltraGridColumn53 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReissueNumber")
        Dim UltraGridColumn54 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Type")
        Dim UltraGridColumn55 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("WriteAmount")
        Dim UltraGridColumn56 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InventoryID")
        Dim UltraGridColumn57 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("JobAssignmentID")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayWriteAmount")
        Dim appearance101 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn59 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayDatePostedShort")
        Dim UltraGridColumn60 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayAdjustAmount")
        Dim UltraGridColumn61 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayAdjustQty")
        Dim UltraGridColumn62 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AdjustAmount")
        Dim UltraGridColumn63 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ClrAmount")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayClrAmount")
        Dim appearance102 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance103 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn65 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UnclearedAmount")
        Dim UltraGridColumn67 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateWritten", -1, Nothing, 683183532, 1, 0)
        Dim appearance104 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn68 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateCleared")
        Dim UltraGridColumn69 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsCleared")
        Dim appearance105 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn70 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsBankCleared")
        Dim UltraGridColumn71 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsPosted")
        Dim UltraGridColumn72 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsVoided")
        Dim appearance106 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance107 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn73 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateVoided")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CommentOrig")
        Dim UltraGridColumn74 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DatePosted")
        Dim UltraGridColumn75 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BankAccountID")
        Dim UltraGridColumn76 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AddNumber")
        Dim UltraGridColumn77 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Reference")
        Dim UltraGridColumn78 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AddType")
        Dim UltraGridColumn79 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BillType")
        Dim UltraGridColumn80 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ComboType")
        Dim UltraGridColumn81 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BondType")
        Dim UltraGridColumn82 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SavingsTransferType")
        Dim UltraGridColumn83 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CheckType")
        Dim UltraGridColumn84 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ACHType")
        Dim UltraGridColumn85 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ACHReceiptType")
        Dim UltraGridColumn86 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SettlementType")
        Dim UltraGridColumn87 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InventoryAdjustReasonCode")
        Dim UltraGridColumn88 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrimaryEntityID")
        Dim UltraGridColumn89 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SecEntityID")
        Dim UltraGridColumn90 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ThirdEntityID")
        Dim UltraGridColumn91 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBAccountID")
        Dim UltraGridColumn92 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CRAccountID")
        Dim UltraGridColumn93 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MoneyCountID")
        Dim UltraGridColumn94 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectPriority")
        Dim UltraGridColumn95 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectPercent")
        Dim UltraGridColumn96 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InvoiceID")
        Dim UltraGridColumn97 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepositID")
        Dim UltraGridColumn98 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReconcileID")
        Dim UltraGridColumn99 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CustomerInvoiceReference")
        Dim UltraGridcolumn100 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("StashID")
        Dim UltraGridColumn40 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayType")
        Dim UltraGridColumn108 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AutoTransactionID")
        Dim UltraGridColumn109 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CreditOrigTransID")
        Dim UltraGridColumn110 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectionAmountThreshold")
        Dim UltraGridColumn111 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransferID")
        Dim UltraGridColumn112 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PayableTo")
        Dim UltraGridColumn113 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CheckNumber")
        Dim appearance108 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance109 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridcolumn115 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayCheckNumber")
        Dim UltraGridColumn116 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsReclaimed")
        Dim UltraGridColumn117 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateReclaimed")
        Dim UltraGridColumn118 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TagUserID")
        Dim UltraGridColumn119 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TagDate")
        Dim UltraGridColumn120 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tag")
        Dim UltraGridColumn121 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayStatus")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim UltraGridColumn39 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim UltraGridColumn47 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim UltraGridColumn58 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn64 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBSaveReload")
        Dim UltraGridColumn66 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Account", 0, Nothing, 683183532, 2, 0)
        Dim UltraGridColumn114 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayTypeText", 1)
        Dim UltraGridColumn41 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Amount", 2, Nothing, 683183532, 4, 0)
        Dim appearance110 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn42 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Select", 3, Nothing, 683183532, 5, 0)
        Dim appearance111 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FundName", 4, Nothing, 683183532, 3, 0)
        Dim UltraGridGroup1 As Infragistics.Win.UltraWinGrid.UltraGridGroup = New Infragistics.Win.UltraWinGrid.UltraGridGroup("Receipt", 683183532)
        Dim appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ScrollBarLook9 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook
        Dim appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.lblCommentLabel = New Infragistics.Win.Misc.UltraLabel
        Me.lblPaidTo = New Infragistics.Win.Misc.UltraLabel
        Me.lblPaidToLabel = New Infragistics.Win.Misc.UltraLabel
        Me.lblPaidBy = New Infragistics.Win.Misc.UltraLabel
        Me.lblPaidByLabel = New Infragistics.Win.Misc.UltraLabel
        Me.lblUserName = New Infragistics.Win.Misc.UltraLabel
        Me.txtOrigNotes = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblReceiptNumber = New Infragistics.Win.Misc.UltraLabel
        Me.lblReceiptLabel = New Infragistics.Win.Misc.UltraLabel
        Me.gridTransactions = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.Transactions = New libLockdown.TransactionList
        Me.lblUserLabel = New Infragistics.Win.Misc.UltraLabel
        Me.lblCheckNumber = New Infragistics.Win.Misc.UltraLabel
        Me.lblCheckLabel = New Infragistics.Win.Misc.UltraLabel
        Me.txtReceiptBack = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.cmdHelp = New Infragistics.Win.Misc.UltraButton
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton
        Me.cmdView = New Infragistics.Win.Misc.UltraButton
        CType(Me.txtOrigNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReceiptBack, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCommentLabel
        '
        Me.lblCommentLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        appearance1.BackColor = System.Drawing.Color.RoyalBlue
        appearance1.ForeColor = System.Drawing.Color.White
        Me.lblCommentLabel.Appearance = appearance1
        Me.lblCommentLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommentLabel.Location = New System.Drawing.Point(24, 486)
        Me.lblCommentLabel.Name = "lblCommentLabel"
        Me.lblCommentLabel.Size = New System.Drawing.Size(80, 16)
        Me.lblCommentLabel.TabIndex = 273
        Me.lblCommentLabel.Text = "Comment:"
        '
        'lblPaidTo
        '
        Me.lblPaidTo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        appearance2.BackColor = System.Drawing.Color.RoyalBlue
        appearance2.ForeColor = System.Drawing.Color.White
        Me.lblPaidTo.Appearance = appearance2
        Me.lblPaidTo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaidTo.Location = New System.Drawing.Point(608, 464)
        Me.lblPaidTo.Name = "lblPaidTo"
        Me.lblPaidTo.Size = New System.Drawing.Size(176, 16)
        Me.lblPaidTo.TabIndex = 272
        Me.lblPaidTo.Text = "112321: John Inmate"
        '
        'lblPaidToLabel
        '
        Me.lblPaidToLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        appearance3.BackColor = System.Drawing.Color.RoyalBlue
        appearance3.ForeColor = System.Drawing.Color.White
        Me.lblPaidToLabel.Appearance = appearance3
        Me.lblPaidToLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaidToLabel.Location = New System.Drawing.Point(528, 464)
        Me.lblPaidToLabel.Name = "lblPaidToLabel"
        Me.lblPaidToLabel.Size = New System.Drawing.Size(80, 16)
        Me.lblPaidToLabel.TabIndex = 271
        Me.lblPaidToLabel.Text = "Paid To:"
        '
        'lblPaidBy
        '
        Me.lblPaidBy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        appearance4.BackColor = System.Drawing.Color.RoyalBlue
        appearance4.ForeColor = System.Drawing.Color.White
        Me.lblPaidBy.Appearance = appearance4
        Me.lblPaidBy.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaidBy.Location = New System.Drawing.Point(264, 464)
        Me.lblPaidBy.Name = "lblPaidBy"
        Me.lblPaidBy.Size = New System.Drawing.Size(264, 16)
        Me.lblPaidBy.TabIndex = 270
        Me.lblPaidBy.Text = "112321: John Inmate"
        '
        'lblPaidByLabel
        '
        Me.lblPaidByLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        appearance5.BackColor = System.Drawing.Color.RoyalBlue
        appearance5.ForeColor = System.Drawing.Color.White
        Me.lblPaidByLabel.Appearance = appearance5
        Me.lblPaidByLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaidByLabel.Location = New System.Drawing.Point(176, 464)
        Me.lblPaidByLabel.Name = "lblPaidByLabel"
        Me.lblPaidByLabel.Size = New System.Drawing.Size(80, 16)
        Me.lblPaidByLabel.TabIndex = 269
        Me.lblPaidByLabel.Text = "Paid By:"
        '
        'lblUserName
        '
        Me.lblUserName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        appearance6.BackColor = System.Drawing.Color.RoyalBlue
        appearance6.ForeColor = System.Drawing.Color.White
        Me.lblUserName.Appearance = appearance6
        Me.lblUserName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserName.Location = New System.Drawing.Point(264, 440)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(248, 16)
        Me.lblUserName.TabIndex = 268
        Me.lblUserName.Text = "John Doe"
        '
        'txtOrigNotes
        '
        Me.txtOrigNotes.AcceptsReturn = True
        Me.txtOrigNotes.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        appearance7.BackColor = System.Drawing.Color.RoyalBlue
        appearance7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        appearance7.ForeColor = System.Drawing.Color.White
        Me.txtOrigNotes.Appearance = appearance7
        Me.txtOrigNotes.BackColor = System.Drawing.Color.RoyalBlue
        Me.txtOrigNotes.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.txtOrigNotes.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrigNotes.Location = New System.Drawing.Point(112, 488)
        Me.txtOrigNotes.Multiline = True
        Me.txtOrigNotes.Name = "txtOrigNotes"
        Me.txtOrigNotes.Nullable = False
        Me.txtOrigNotes.ReadOnly = True
        Me.txtOrigNotes.Size = New System.Drawing.Size(664, 32)
        Me.txtOrigNotes.TabIndex = 263
        Me.txtOrigNotes.TabStop = False
        Me.txtOrigNotes.Text = "ORIGINAL TRANSACTION COMMENTS."
        Me.txtOrigNotes.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblReceiptNumber
        '
        Me.lblReceiptNumber.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        appearance8.BackColor = System.Drawing.Color.RoyalBlue
        appearance8.ForeColor = System.Drawing.Color.White
        Me.lblReceiptNumber.Appearance = appearance8
        Me.lblReceiptNumber.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReceiptNumber.Location = New System.Drawing.Point(112, 440)
        Me.lblReceiptNumber.Name = "lblReceiptNumber"
        Me.lblReceiptNumber.Size = New System.Drawing.Size(64, 16)
        Me.lblReceiptNumber.TabIndex = 262
        Me.lblReceiptNumber.Text = "1000"
        '
        'lblReceiptLabel
        '
        Me.lblReceiptLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        appearance9.BackColor = System.Drawing.Color.RoyalBlue
        appearance9.ForeColor = System.Drawing.Color.White
        Me.lblReceiptLabel.Appearance = appearance9
        Me.lblReceiptLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReceiptLabel.Location = New System.Drawing.Point(32, 440)
        Me.lblReceiptLabel.Name = "lblReceiptLabel"
        Me.lblReceiptLabel.Size = New System.Drawing.Size(80, 16)
        Me.lblReceiptLabel.TabIndex = 261
        Me.lblReceiptLabel.Text = "Receipt #:"
        '
        'gridTransactions
        '
        Me.gridTransactions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridTransactions.Cursor = System.Windows.Forms.Cursors.Default
        Me.gridTransactions.DataSource = Me.Transactions
        appearance10.BackColor = System.Drawing.Color.White
        Me.gridTransactions.DisplayLayout.Appearance = appearance10
        Me.gridTransactions.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand1.ColHeadersVisible = False
        UltraGridColumn2.Header.VisiblePosition = 0
        UltraGridColumn3.Header.VisiblePosition = 3
        UltraGridColumn5.Header.VisiblePosition = 48
        UltraGridColumn38.Header.Caption = "Receipt"
        UltraGridColumn38.MaxWidth = 75
        UltraGridColumn38.MinWidth = 75
        UltraGridColumn38.Width = 75
        UltraGridColumn43.Header.VisiblePosition = 42
        UltraGridColumn43.Hidden = True
        UltraGridColumn44.Header.VisiblePosition = 57
        UltraGridColumn44.Hidden = True
        UltraGridColumn45.Header.VisiblePosition = 69
        UltraGridColumn45.Hidden = True
        UltraGridColumn46.Header.VisiblePosition = 41
        UltraGridColumn46.Hidden = True
        UltraGridColumn1.Header.VisiblePosition = 43
        UltraGridColumn1.Hidden = True
        UltraGridColumn49.Header.VisiblePosition = 45
        UltraGridColumn50.Header.VisiblePosition = 12
        UltraGridColumn51.Header.VisiblePosition = 14
        UltraGridColumn52.Header.VisiblePosition = 75
        UltraGridColumn53.Header.VisiblePosition = 67
        UltraGridColumn53.Hidden = True
        UltraGridColumn54.Header.VisiblePosition = 63
        UltraGridColumn54.Hidden = True
        UltraGridColumn55.Header.VisiblePosition = 59
        UltraGridColumn55.Hidden = True
        UltraGridColumn56.Header.VisiblePosition = 20
        UltraGridColumn57.Header.VisiblePosition = 22
        appearance101.TextHAlignAsString = "Right"
        UltraGridColumn4.CellAppearance = appearance101
        UltraGridColumn4.Header.VisiblePosition = 15
        UltraGridColumn4.MaxWidth = 100
        UltraGridColumn4.MinWidth = 100
        UltraGridColumn4.Width = 100
        UltraGridColumn59.Header.VisiblePosition = 25
        UltraGridColumn60.Header.VisiblePosition = 65
        UltraGridColumn61.Header.VisiblePosition = 70
        UltraGridColumn62.Header.VisiblePosition = 28
        UltraGridColumn63.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn63.Header.VisiblePosition = 24
        UltraGridColumn63.Hidden = True
        UltraGridColumn63.Width = 67
        UltraGridColumn6.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        appearance102.TextHAlignAsString = "Right"
        UltraGridColumn6.CellAppearance = appearance102
        appearance103.TextHAlignAsString = "Center"
        UltraGridColumn6.Header.Appearance = appearance103
        UltraGridColumn6.Header.Caption = "Clr Amount"
        UltraGridColumn6.Header.VisiblePosition = 17
        UltraGridColumn6.Hidden = True
        UltraGridColumn6.Width = 87
        UltraGridColumn65.Header.VisiblePosition = 32
        UltraGridColumn67.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        appearance104.TextHAlignAsString = "Center"
        UltraGridColumn67.Header.Appearance = appearance104
        UltraGridColumn67.Header.Caption = "Date"
        UltraGridColumn67.MaxWidth = 100
        UltraGridColumn67.MinWidth = 100
        UltraGridColumn67.Width = 100
        UltraGridColumn68.Header.VisiblePosition = 19
        UltraGridColumn68.Hidden = True
        appearance105.TextHAlignAsString = "Center"
        UltraGridColumn69.Header.Appearance = appearance105
        UltraGridColumn69.Header.Caption = "Clr"
        UltraGridColumn69.Header.VisiblePosition = 33
        UltraGridColumn69.Hidden = True
        UltraGridColumn69.Width = 61
        UltraGridColumn70.Header.VisiblePosition = 37
        UltraGridColumn71.Header.VisiblePosition = 27
        UltraGridColumn72.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        appearance106.TextHAlignAsString = "Center"
        UltraGridColumn72.CellAppearance = appearance106
        appearance107.TextHAlignAsString = "Center"
        UltraGridColumn72.Header.Appearance = appearance107
        UltraGridColumn72.Header.Caption = "Void"
        UltraGridColumn72.Header.VisiblePosition = 44
        UltraGridColumn72.Hidden = True
        UltraGridColumn72.Width = 78
        UltraGridColumn73.Header.VisiblePosition = 53
        UltraGridColumn73.Hidden = True
        UltraGridColumn7.Header.VisiblePosition = 18
        UltraGridColumn7.Width = 749
        UltraGridColumn74.Header.VisiblePosition = 38
        UltraGridColumn74.Hidden = True
        UltraGridColumn74.Width = 101
        UltraGridColumn75.Header.VisiblePosition = 51
        UltraGridColumn75.Hidden = True
        UltraGridColumn76.Header.VisiblePosition = 71
        UltraGridColumn76.Hidden = True
        UltraGridColumn77.Header.VisiblePosition = 73
        UltraGridColumn78.Header.VisiblePosition = 66
        UltraGridColumn78.Hidden = True
        UltraGridColumn79.Header.VisiblePosition = 68
        UltraGridColumn80.Header.VisiblePosition = 49
        UltraGridColumn81.Header.VisiblePosition = 52
        UltraGridColumn82.Header.VisiblePosition = 54
        UltraGridColumn83.Header.VisiblePosition = 55
        UltraGridColumn84.Header.VisiblePosition = 58
        UltraGridColumn85.Header.VisiblePosition = 60
        UltraGridColumn86.Header.VisiblePosition = 61
        UltraGridColumn87.Header.VisiblePosition = 64
        UltraGridColumn88.Header.VisiblePosition = 62
        UltraGridColumn88.Hidden = True
        UltraGridColumn89.Header.VisiblePosition = 21
        UltraGridColumn89.Hidden = True
        UltraGridColumn90.Header.VisiblePosition = 29
        UltraGridColumn91.Header.VisiblePosition = 6
        UltraGridColumn92.Header.VisiblePosition = 74
        UltraGridColumn93.Header.VisiblePosition = 2
        UltraGridColumn93.Hidden = True
        UltraGridColumn94.Header.VisiblePosition = 72
        UltraGridColumn94.Hidden = True
        UltraGridColumn94.Width = 119
        UltraGridColumn95.Header.VisiblePosition = 36
        UltraGridColumn95.Hidden = True
        UltraGridColumn95.Width = 169
        UltraGridColumn96.Header.VisiblePosition = 47
        UltraGridColumn96.Hidden = True
        UltraGridColumn96.Width = 151
        UltraGridColumn97.Header.VisiblePosition = 40
        UltraGridColumn98.Header.VisiblePosition = 30
        UltraGridColumn99.Header.VisiblePosition = 76
        UltraGridcolumn100.Header.VisiblePosition = 77
        UltraGridColumn40.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn40.Header.Caption = "Type"
        UltraGridColumn40.Header.VisiblePosition = 26
        UltraGridColumn40.MaxWidth = 100
        UltraGridColumn40.MinWidth = 100
        UltraGridColumn108.Header.VisiblePosition = 23
        UltraGridColumn109.Header.VisiblePosition = 11
        UltraGridColumn110.Header.VisiblePosition = 78
        UltraGridColumn111.Header.VisiblePosition = 79
        UltraGridColumn112.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn112.Header.Caption = "Paid To"
        UltraGridColumn112.Header.VisiblePosition = 35
        UltraGridColumn112.Hidden = True
        UltraGridColumn112.Width = 278
        UltraGridColumn113.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        appearance108.TextHAlignAsString = "Right"
        UltraGridColumn113.CellAppearance = appearance108
        appearance109.TextHAlignAsString = "Center"
        UltraGridColumn113.Header.Appearance = appearance109
        UltraGridColumn113.Header.Caption = "Number"
        UltraGridColumn113.Header.VisiblePosition = 16
        UltraGridColumn113.Hidden = True
        UltraGridColumn113.Width = 83
        UltraGridcolumn115.Header.VisiblePosition = 31
        UltraGridColumn116.Header.VisiblePosition = 46
        UltraGridColumn116.Hidden = True
        UltraGridColumn117.Header.VisiblePosition = 50
        UltraGridColumn117.Hidden = True
        UltraGridColumn118.Header.VisiblePosition = 80
        UltraGridColumn119.Header.VisiblePosition = 81
        UltraGridColumn120.Header.VisiblePosition = 82
        UltraGridColumn121.Header.VisiblePosition = 83
        UltraGridColumn8.Header.VisiblePosition = 34
        UltraGridColumn8.Hidden = True
        UltraGridColumn39.Header.VisiblePosition = 39
        UltraGridColumn39.Hidden = True
        UltraGridColumn47.Header.VisiblePosition = 56
        UltraGridColumn47.Hidden = True
        UltraGridColumn58.Header.VisiblePosition = 10
        UltraGridColumn64.Header.VisiblePosition = 84
        UltraGridColumn66.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn66.MinWidth = 225
        UltraGridColumn66.ProportionalResize = True
        UltraGridColumn66.Width = 244
        UltraGridColumn114.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn114.Header.Caption = "Type"
        UltraGridColumn114.Header.VisiblePosition = 13
        UltraGridColumn114.MaxWidth = 100
        UltraGridColumn114.MinWidth = 100
        UltraGridColumn114.Width = 100
        appearance110.TextHAlignAsString = "Right"
        UltraGridColumn41.CellAppearance = appearance110
        UltraGridColumn41.MaxWidth = 100
        UltraGridColumn41.MinWidth = 100
        UltraGridColumn41.Width = 100
        appearance111.TextHAlignAsString = "Center"
        UltraGridColumn42.CellAppearance = appearance111
        UltraGridColumn42.DataType = GetType(Boolean)
        UltraGridColumn42.MaxWidth = 30
        UltraGridColumn42.MinWidth = 30
        UltraGridColumn42.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.CheckBox
        UltraGridColumn42.Width = 30
        UltraGridColumn10.MaxWidth = 200
        UltraGridColumn10.MinWidth = 200
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn2, UltraGridColumn3, UltraGridColumn5, UltraGridColumn38, UltraGridColumn43, UltraGridColumn44, UltraGridColumn45, UltraGridColumn46, UltraGridColumn1, UltraGridColumn49, UltraGridColumn50, UltraGridColumn51, UltraGridColumn52, UltraGridColumn53, UltraGridColumn54, UltraGridColumn55, UltraGridColumn56, UltraGridColumn57, UltraGridColumn4, UltraGridColumn59, UltraGridColumn60, UltraGridColumn61, UltraGridColumn62, UltraGridColumn63, UltraGridColumn6, UltraGridColumn65, UltraGridColumn67, UltraGridColumn68, UltraGridColumn69, UltraGridColumn70, UltraGridColumn71, UltraGridColumn72, UltraGridColumn73, UltraGridColumn7, UltraGridColumn74, UltraGridColumn75, UltraGridColumn76, UltraGridColumn77, UltraGridColumn78, UltraGridColumn79, UltraGridColumn80, UltraGridColumn81, UltraGridColumn82, UltraGridColumn83, UltraGridColumn84, UltraGridColumn85, UltraGridColumn86, UltraGridColumn87, UltraGridColumn88, UltraGridColumn89, UltraGridColumn90, UltraGridColumn91, UltraGridColumn92, UltraGridColumn93, UltraGridColumn94, UltraGridColumn95, UltraGridColumn96, UltraGridColumn97, UltraGridColumn98, UltraGridColumn99, UltraGridcolumn100, UltraGridColumn40, UltraGridColumn108, UltraGridColumn109, UltraGridColumn110, UltraGridColumn111, UltraGridColumn112, UltraGridColumn113, UltraGridcolumn115, UltraGridColumn116, UltraGridColumn117, UltraGridColumn118, UltraGridColumn119, UltraGridColumn120, UltraGridColumn121, UltraGridColumn8, UltraGridColumn39, UltraGridColumn47, UltraGridColumn58, UltraGridColumn64, UltraGridColumn66, UltraGridColumn114, UltraGridColumn41, UltraGridColumn42, UltraGridColumn10})
        UltraGridGroup1.Header.Caption = "Transactions"
        UltraGridGroup1.Key = "Receipt"
        UltraGridBand1.Groups.AddRange(New Infragistics.Win.UltraWinGrid.UltraGridGroup() {UltraGridGroup1})
        Me.gridTransactions.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridTransactions.DisplayLayout.LoadStyle = Infragistics.Win.UltraWinGrid.LoadStyle.LoadOnDemand
        Me.gridTransactions.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridTransactions.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridTransactions.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridTransactions.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Raised
        appearance11.BackColor = System.Drawing.Color.Transparent
        Me.gridTransactions.DisplayLayout.Override.CardAreaAppearance = appearance11
        Me.gridTransactions.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridTransactions.DisplayLayout.Override.CellPadding = 0
        Me.gridTransactions.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        appearance12.FontData.BoldAsString = "True"
        appearance12.FontData.Name = "Arial"
        appearance12.FontData.SizeInPoints = 10.0!
        appearance12.ForeColor = System.Drawing.Color.White
        appearance12.TextHAlignAsString = "Center"
        Me.gridTransactions.DisplayLayout.Override.HeaderAppearance = appearance12
        Me.gridTransactions.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        appearance25.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.gridTransactions.DisplayLayout.Override.RowAlternateAppearance = appearance25
        appearance13.BorderColor = System.Drawing.Color.LightGray
        appearance13.TextVAlignAsString = "Middle"
        Me.gridTransactions.DisplayLayout.Override.RowAppearance = appearance13
        Me.gridTransactions.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        appearance14.BackColor = System.Drawing.Color.LightSteelBlue
        appearance14.BorderColor = System.Drawing.Color.Black
        appearance14.ForeColor = System.Drawing.Color.Black
        Me.gridTransactions.DisplayLayout.Override.SelectedRowAppearance = appearance14
        Me.gridTransactions.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridTransactions.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridTransactions.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.gridTransactions.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        appearance28.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(235, Byte), Integer))
        ScrollBarLook9.Appearance = appearance28
        Me.gridTransactions.DisplayLayout.ScrollBarLook = ScrollBarLook9
        Me.gridTransactions.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.gridTransactions.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridTransactions.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridTransactions.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.gridTransactions.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridTransactions.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridTransactions.Location = New System.Drawing.Point(24, 56)
        Me.gridTransactions.Name = "gridTransactions"
        Me.gridTransactions.Size = New System.Drawing.Size(768, 368)
        Me.gridTransactions.TabIndex = 260
        Me.gridTransactions.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Transactions
        '
        Me.Transactions.DBSaveReload = True
        '
        'lblUserLabel
        '
        Me.lblUserLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        appearance15.BackColor = System.Drawing.Color.RoyalBlue
        appearance15.ForeColor = System.Drawing.Color.White
        Me.lblUserLabel.Appearance = appearance15
        Me.lblUserLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserLabel.Location = New System.Drawing.Point(176, 440)
        Me.lblUserLabel.Name = "lblUserLabel"
        Me.lblUserLabel.Size = New System.Drawing.Size(80, 16)
        Me.lblUserLabel.TabIndex = 267
        Me.lblUserLabel.Text = "Entered By:"
        '
        'lblCheckNumber
        '
        Me.lblCheckNumber.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        appearance16.BackColor = System.Drawing.Color.RoyalBlue
        appearance16.ForeColor = System.Drawing.Color.White
        Me.lblCheckNumber.Appearance = appearance16
        Me.lblCheckNumber.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCheckNumber.Location = New System.Drawing.Point(112, 464)
        Me.lblCheckNumber.Name = "lblCheckNumber"
        Me.lblCheckNumber.Size = New System.Drawing.Size(64, 16)
        Me.lblCheckNumber.TabIndex = 266
        Me.lblCheckNumber.Text = "1000"
        '
        'lblCheckLabel
        '
        Me.lblCheckLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        appearance17.BackColor = System.Drawing.Color.RoyalBlue
        appearance17.ForeColor = System.Drawing.Color.White
        Me.lblCheckLabel.Appearance = appearance17
        Me.lblCheckLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCheckLabel.Location = New System.Drawing.Point(32, 464)
        Me.lblCheckLabel.Name = "lblCheckLabel"
        Me.lblCheckLabel.Size = New System.Drawing.Size(80, 16)
        Me.lblCheckLabel.TabIndex = 265
        Me.lblCheckLabel.Text = "Check #:"
        '
        'txtReceiptBack
        '
        Me.txtReceiptBack.AcceptsReturn = True
        Me.txtReceiptBack.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        appearance18.BackColor = System.Drawing.Color.RoyalBlue
        appearance18.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        appearance18.ForeColor = System.Drawing.Color.White
        Me.txtReceiptBack.Appearance = appearance18
        Me.txtReceiptBack.BackColor = System.Drawing.Color.RoyalBlue
        Me.txtReceiptBack.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Me.txtReceiptBack.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReceiptBack.Location = New System.Drawing.Point(24, 432)
        Me.txtReceiptBack.Multiline = True
        Me.txtReceiptBack.Name = "txtReceiptBack"
        Me.txtReceiptBack.Nullable = False
        Me.txtReceiptBack.ReadOnly = True
        Me.txtReceiptBack.Size = New System.Drawing.Size(768, 96)
        Me.txtReceiptBack.TabIndex = 264
        Me.txtReceiptBack.TabStop = False
        Me.txtReceiptBack.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        appearance19.BackColor = System.Drawing.Color.WhiteSmoke
        appearance19.BackColor2 = System.Drawing.Color.RoyalBlue
        appearance19.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        appearance19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel4.Appearance = appearance19
        Me.UltraLabel4.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Etched
        Me.UltraLabel4.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.UltraLabel4.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(16, 600)
        Me.UltraLabel4.TabIndex = 276
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        appearance20.BackColor = System.Drawing.Color.White
        appearance20.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        appearance20.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.HorizontalBump
        appearance20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        appearance20.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = appearance20
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(32, 16)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(224, 32)
        Me.UltraLabel5.TabIndex = 275
        Me.UltraLabel5.Text = "Old Debt Write-off"
        '
        'UltraLabel1
        '
        appearance21.BackColor = System.Drawing.Color.White
        appearance21.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.HorizontalBump
        appearance21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = appearance21
        Me.UltraLabel1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Etched
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(800, 600)
        Me.UltraLabel1.TabIndex = 274
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        appearance22.BackColor = System.Drawing.Color.White
        appearance22.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        appearance22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        appearance22.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        appearance22.Image = My.Resources.Resources.help2_24
        appearance22.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdHelp.Appearance = appearance22
        Me.cmdHelp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdHelp.Enabled = False
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdHelp.Location = New System.Drawing.Point(430, 552)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(96, 40)
        Me.cmdHelp.TabIndex = 280
        Me.cmdHelp.TabStop = False
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        appearance23.BackColor = System.Drawing.Color.White
        appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        appearance23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        appearance23.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        appearance23.Image = My.Resources.Resources.delete24
        appearance23.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = appearance23
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(586, 552)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 279
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        appearance24.BackColor = System.Drawing.Color.White
        appearance24.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        appearance24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        appearance24.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        appearance24.Image = My.Resources.Resources.check24
        appearance24.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdSave.Appearance = appearance24
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(118, 552)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 281
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdView
        '
        Me.cmdView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        appearance26.BackColor = System.Drawing.Color.White
        appearance26.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        appearance26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        appearance26.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        appearance26.Image = My.Resources.Resources.monitor24
        appearance26.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdView.Appearance = appearance26
        Me.cmdView.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdView.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdView.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdView.Location = New System.Drawing.Point(274, 552)
        Me.cmdView.Name = "cmdView"
        Me.cmdView.Size = New System.Drawing.Size(96, 40)
        Me.cmdView.TabIndex = 282
        Me.cmdView.Text = "View"
        Me.cmdView.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'ucDebtWriteoff
        '
        Me.Controls.Add(Me.cmdView)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.lblPaidTo)
        Me.Controls.Add(Me.lblPaidToLabel)
        Me.Controls.Add(Me.lblPaidBy)
        Me.Controls.Add(Me.lblPaidByLabel)
        Me.Controls.Add(Me.lblUserName)
        Me.Controls.Add(Me.txtOrigNotes)
        Me.Controls.Add(Me.lblReceiptNumber)
        Me.Controls.Add(Me.lblReceiptLabel)
        Me.Controls.Add(Me.gridTransactions)
        Me.Controls.Add(Me.lblUserLabel)
        Me.Controls.Add(Me.lblCheckNumber)
        Me.Controls.Add(Me.lblCheckLabel)
        Me.Controls.Add(Me.txtReceiptBack)
        Me.Controls.Add(Me.lblCommentLabel)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ucDebtWriteoff"
        Me.Size = New System.Drawing.Size(800, 600)
        CType(Me.txtOrigNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReceiptBack, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
