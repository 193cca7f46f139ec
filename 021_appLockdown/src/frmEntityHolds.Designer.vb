<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEntityHolds
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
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
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TransactionList", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrimaryEntity")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SecondaryEntity")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Detail")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayAddType")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CashDrawerID")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionID", -1, Nothing, 1409440532, 0, 0, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Descending, False)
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
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayWriteAmount")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayDatePostedShort")
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayAdjustAmount")
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayAdjustQty")
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AdjustAmount")
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ClrAmount")
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayClrAmount")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UnclearedAmount")
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateWritten", -1, Nothing, 1409440532, 1, 0)
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateCleared")
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsCleared")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn32 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsBankCleared")
        Dim UltraGridColumn33 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsPosted")
        Dim UltraGridColumn34 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsVoided")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn35 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateVoided")
        Dim UltraGridColumn36 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CommentOrig", -1, Nothing, 1409440532, 2, 0)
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
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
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
        Dim UltraGridColumn87 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Account", 0)
        Dim UltraGridColumn88 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Amount", 1, Nothing, 1409440532, 4, 0)
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn89 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AutoRemoveDate", 2, Nothing, 1409440532, 3, 0)
        Dim UltraGridGroup1 As Infragistics.Win.UltraWinGrid.UltraGridGroup = New Infragistics.Win.UltraWinGrid.UltraGridGroup("Receipt", 1409440532)
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.cmdOK = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.gridHolds = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblTotalHolds = New Infragistics.Win.Misc.UltraLabel()
        Me.lblTotalDebtToPay = New Infragistics.Win.Misc.UltraLabel()
        Me.lblRemainingDebt = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        CType(Me.gridHolds, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdOK
        '
        Me.cmdOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance1.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance1.Image = My.Resources.Resources.check24
        Appearance1.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdOK.Appearance = Appearance1
        Me.cmdOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdOK.Location = New System.Drawing.Point(258, 275)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(96, 40)
        Me.cmdOK.TabIndex = 302
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance2.Image = My.Resources.Resources.delete24
        Appearance2.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.CmdClose.Appearance = Appearance2
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.CmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(416, 275)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 303
        Me.CmdClose.Text = "Cancel"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'gridHolds
        '
        Me.gridHolds.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridHolds.Cursor = System.Windows.Forms.Cursors.Default
        Appearance3.BackColor = System.Drawing.Color.White
        Me.gridHolds.DisplayLayout.Appearance = Appearance3
        Me.gridHolds.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn3.Header.VisiblePosition = 79
        UltraGridColumn4.Header.VisiblePosition = 81
        UltraGridColumn5.Header.VisiblePosition = 54
        UltraGridColumn6.Header.Caption = "Receipt"
        UltraGridColumn6.MaxWidth = 75
        UltraGridColumn6.MinWidth = 75
        UltraGridColumn6.Width = 75
        UltraGridColumn7.Header.VisiblePosition = 47
        UltraGridColumn7.Hidden = True
        UltraGridColumn8.Header.VisiblePosition = 61
        UltraGridColumn8.Hidden = True
        UltraGridColumn9.Header.VisiblePosition = 78
        UltraGridColumn9.Hidden = True
        UltraGridColumn10.Header.VisiblePosition = 46
        UltraGridColumn10.Hidden = True
        UltraGridColumn11.Header.VisiblePosition = 49
        UltraGridColumn11.Hidden = True
        UltraGridColumn12.Header.VisiblePosition = 43
        UltraGridColumn13.Header.VisiblePosition = 44
        UltraGridColumn14.Header.VisiblePosition = 9
        UltraGridColumn15.Header.VisiblePosition = 83
        UltraGridColumn16.Header.VisiblePosition = 77
        UltraGridColumn16.Hidden = True
        UltraGridColumn17.Header.VisiblePosition = 66
        UltraGridColumn17.Hidden = True
        UltraGridColumn18.Header.VisiblePosition = 62
        UltraGridColumn18.Hidden = True
        UltraGridColumn19.Header.VisiblePosition = 6
        UltraGridColumn20.Header.VisiblePosition = 58
        Appearance4.TextHAlignAsString = "Right"
        UltraGridColumn21.CellAppearance = Appearance4
        UltraGridColumn21.Header.Caption = "Billed"
        UltraGridColumn21.Header.VisiblePosition = 67
        UltraGridColumn21.MaxWidth = 65
        UltraGridColumn21.MinWidth = 65
        UltraGridColumn21.Width = 65
        UltraGridColumn22.Header.VisiblePosition = 25
        UltraGridColumn23.Header.VisiblePosition = 75
        UltraGridColumn24.Header.VisiblePosition = 64
        UltraGridColumn25.Header.VisiblePosition = 27
        UltraGridColumn26.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn26.Header.VisiblePosition = 24
        UltraGridColumn26.Hidden = True
        UltraGridColumn26.Width = 67
        UltraGridColumn27.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        Appearance5.TextHAlignAsString = "Right"
        UltraGridColumn27.CellAppearance = Appearance5
        Appearance6.TextHAlignAsString = "Center"
        UltraGridColumn27.Header.Appearance = Appearance6
        UltraGridColumn27.Header.Caption = "Collect"
        UltraGridColumn27.Header.VisiblePosition = 86
        UltraGridColumn27.MaxWidth = 65
        UltraGridColumn27.MinWidth = 65
        UltraGridColumn27.Width = 65
        UltraGridColumn28.Header.VisiblePosition = 65
        UltraGridColumn29.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        Appearance7.TextHAlignAsString = "Center"
        UltraGridColumn29.Header.Appearance = Appearance7
        UltraGridColumn29.Header.Caption = "Date"
        UltraGridColumn29.MaxWidth = 75
        UltraGridColumn29.MinWidth = 75
        UltraGridColumn29.Width = 75
        UltraGridColumn30.Header.VisiblePosition = 15
        UltraGridColumn30.Hidden = True
        Appearance8.TextHAlignAsString = "Center"
        UltraGridColumn31.Header.Appearance = Appearance8
        UltraGridColumn31.Header.Caption = "Clr"
        UltraGridColumn31.Header.VisiblePosition = 33
        UltraGridColumn31.Hidden = True
        UltraGridColumn31.Width = 61
        UltraGridColumn32.Header.VisiblePosition = 34
        UltraGridColumn33.Header.VisiblePosition = 26
        UltraGridColumn34.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        Appearance9.TextHAlignAsString = "Center"
        UltraGridColumn34.CellAppearance = Appearance9
        Appearance10.TextHAlignAsString = "Center"
        UltraGridColumn34.Header.Appearance = Appearance10
        UltraGridColumn34.Header.Caption = "Void"
        UltraGridColumn34.Header.VisiblePosition = 50
        UltraGridColumn34.Hidden = True
        UltraGridColumn34.Width = 78
        UltraGridColumn35.Header.VisiblePosition = 59
        UltraGridColumn35.Hidden = True
        UltraGridColumn36.Header.Caption = "Comment"
        UltraGridColumn36.Width = 411
        UltraGridColumn37.Header.VisiblePosition = 39
        UltraGridColumn37.Hidden = True
        UltraGridColumn37.Width = 101
        UltraGridColumn38.Header.VisiblePosition = 56
        UltraGridColumn38.Hidden = True
        UltraGridColumn39.Header.VisiblePosition = 82
        UltraGridColumn39.Hidden = True
        UltraGridColumn40.Header.VisiblePosition = 74
        UltraGridColumn41.Header.VisiblePosition = 76
        UltraGridColumn41.Hidden = True
        UltraGridColumn42.Header.VisiblePosition = 80
        UltraGridColumn43.Header.VisiblePosition = 22
        UltraGridColumn44.Header.VisiblePosition = 42
        UltraGridColumn45.Header.VisiblePosition = 21
        UltraGridColumn46.Header.VisiblePosition = 57
        UltraGridColumn47.Header.VisiblePosition = 32
        UltraGridColumn48.Header.VisiblePosition = 16
        UltraGridColumn49.Header.VisiblePosition = 10
        UltraGridColumn50.Header.VisiblePosition = 48
        UltraGridColumn51.Header.VisiblePosition = 51
        UltraGridColumn52.Header.VisiblePosition = 63
        UltraGridColumn52.Hidden = True
        UltraGridColumn53.Header.VisiblePosition = 17
        UltraGridColumn53.Hidden = True
        UltraGridColumn54.Header.VisiblePosition = 20
        UltraGridColumn55.Header.VisiblePosition = 3
        UltraGridColumn56.Header.VisiblePosition = 85
        UltraGridColumn57.Header.VisiblePosition = 2
        UltraGridColumn57.Hidden = True
        UltraGridColumn58.Header.VisiblePosition = 84
        UltraGridColumn58.Hidden = True
        UltraGridColumn58.Width = 119
        UltraGridColumn59.Header.VisiblePosition = 38
        UltraGridColumn59.Hidden = True
        UltraGridColumn59.Width = 169
        UltraGridColumn60.Header.VisiblePosition = 53
        UltraGridColumn60.Hidden = True
        UltraGridColumn60.Width = 151
        UltraGridColumn61.Header.VisiblePosition = 45
        UltraGridColumn62.Header.VisiblePosition = 30
        UltraGridColumn63.Header.VisiblePosition = 29
        UltraGridColumn64.Header.VisiblePosition = 69
        UltraGridColumn65.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn65.Header.Caption = "Type"
        UltraGridColumn65.Header.VisiblePosition = 14
        UltraGridColumn65.MaxWidth = 100
        UltraGridColumn65.MinWidth = 100
        UltraGridColumn66.Header.VisiblePosition = 18
        UltraGridColumn67.Header.VisiblePosition = 12
        UltraGridColumn68.Header.VisiblePosition = 71
        UltraGridColumn69.Header.VisiblePosition = 7
        UltraGridColumn70.Header.VisiblePosition = 68
        UltraGridColumn71.Header.VisiblePosition = 72
        UltraGridColumn72.Header.VisiblePosition = 70
        UltraGridColumn73.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn73.Header.Caption = "Paid To"
        UltraGridColumn73.Header.VisiblePosition = 37
        UltraGridColumn73.Hidden = True
        UltraGridColumn73.Width = 278
        UltraGridColumn74.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        Appearance11.TextHAlignAsString = "Right"
        UltraGridColumn74.CellAppearance = Appearance11
        Appearance12.TextHAlignAsString = "Center"
        UltraGridColumn74.Header.Appearance = Appearance12
        UltraGridColumn74.Header.Caption = "Number"
        UltraGridColumn74.Header.VisiblePosition = 13
        UltraGridColumn74.Hidden = True
        UltraGridColumn74.Width = 83
        UltraGridColumn75.Header.VisiblePosition = 31
        UltraGridColumn76.Header.VisiblePosition = 52
        UltraGridColumn76.Hidden = True
        UltraGridColumn77.Header.VisiblePosition = 55
        UltraGridColumn77.Hidden = True
        UltraGridColumn78.Header.VisiblePosition = 73
        UltraGridColumn79.Header.VisiblePosition = 19
        UltraGridColumn80.Header.VisiblePosition = 23
        UltraGridColumn81.Header.VisiblePosition = 41
        UltraGridColumn82.Header.VisiblePosition = 36
        UltraGridColumn82.Hidden = True
        UltraGridColumn83.Header.VisiblePosition = 40
        UltraGridColumn83.Hidden = True
        UltraGridColumn84.Header.VisiblePosition = 60
        UltraGridColumn84.Hidden = True
        UltraGridColumn85.Header.VisiblePosition = 8
        UltraGridColumn86.Header.VisiblePosition = 11
        UltraGridColumn87.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn87.Header.VisiblePosition = 5
        UltraGridColumn87.MaxWidth = 135
        UltraGridColumn87.MinWidth = 135
        UltraGridColumn87.Width = 135
        Appearance13.TextHAlignAsString = "Right"
        UltraGridColumn88.CellAppearance = Appearance13
        UltraGridColumn88.MaxWidth = 65
        UltraGridColumn88.MinWidth = 65
        UltraGridColumn89.DataType = GetType(Date)
        UltraGridColumn89.Header.Caption = "Auto Remove"
        UltraGridColumn89.Width = 101
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21, UltraGridColumn22, UltraGridColumn23, UltraGridColumn24, UltraGridColumn25, UltraGridColumn26, UltraGridColumn27, UltraGridColumn28, UltraGridColumn29, UltraGridColumn30, UltraGridColumn31, UltraGridColumn32, UltraGridColumn33, UltraGridColumn34, UltraGridColumn35, UltraGridColumn36, UltraGridColumn37, UltraGridColumn38, UltraGridColumn39, UltraGridColumn40, UltraGridColumn41, UltraGridColumn42, UltraGridColumn43, UltraGridColumn44, UltraGridColumn45, UltraGridColumn46, UltraGridColumn47, UltraGridColumn48, UltraGridColumn49, UltraGridColumn50, UltraGridColumn51, UltraGridColumn52, UltraGridColumn53, UltraGridColumn54, UltraGridColumn55, UltraGridColumn56, UltraGridColumn57, UltraGridColumn58, UltraGridColumn59, UltraGridColumn60, UltraGridColumn61, UltraGridColumn62, UltraGridColumn63, UltraGridColumn64, UltraGridColumn65, UltraGridColumn66, UltraGridColumn67, UltraGridColumn68, UltraGridColumn69, UltraGridColumn70, UltraGridColumn71, UltraGridColumn72, UltraGridColumn73, UltraGridColumn74, UltraGridColumn75, UltraGridColumn76, UltraGridColumn77, UltraGridColumn78, UltraGridColumn79, UltraGridColumn80, UltraGridColumn81, UltraGridColumn82, UltraGridColumn83, UltraGridColumn84, UltraGridColumn85, UltraGridColumn86, UltraGridColumn87, UltraGridColumn88, UltraGridColumn89})
        UltraGridBand1.GroupHeadersVisible = False
        UltraGridGroup1.Header.Caption = "Transactions"
        UltraGridGroup1.Key = "Receipt"
        UltraGridBand1.Groups.AddRange(New Infragistics.Win.UltraWinGrid.UltraGridGroup() {UltraGridGroup1})
        Me.gridHolds.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridHolds.DisplayLayout.LoadStyle = Infragistics.Win.UltraWinGrid.LoadStyle.LoadOnDemand
        Me.gridHolds.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
        Me.gridHolds.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridHolds.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridHolds.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance14.BackColor = System.Drawing.Color.Transparent
        Me.gridHolds.DisplayLayout.Override.CardAreaAppearance = Appearance14
        Me.gridHolds.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridHolds.DisplayLayout.Override.CellPadding = 0
        Me.gridHolds.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance15.FontData.BoldAsString = "True"
        Appearance15.FontData.Name = "Arial"
        Appearance15.FontData.SizeInPoints = 10.0!
        Appearance15.ForeColor = System.Drawing.Color.White
        Appearance15.TextHAlignAsString = "Center"
        Me.gridHolds.DisplayLayout.Override.HeaderAppearance = Appearance15
        Me.gridHolds.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance16.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.gridHolds.DisplayLayout.Override.RowAlternateAppearance = Appearance16
        Appearance17.BorderColor = System.Drawing.Color.LightGray
        Appearance17.TextVAlignAsString = "Middle"
        Me.gridHolds.DisplayLayout.Override.RowAppearance = Appearance17
        Me.gridHolds.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance18.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance18.BorderColor = System.Drawing.Color.Black
        Appearance18.ForeColor = System.Drawing.Color.Black
        Me.gridHolds.DisplayLayout.Override.SelectedRowAppearance = Appearance18
        Me.gridHolds.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridHolds.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridHolds.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Me.gridHolds.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance19.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(235, Byte), Integer))
        ScrollBarLook1.Appearance = Appearance19
        Me.gridHolds.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.gridHolds.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.gridHolds.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridHolds.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridHolds.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.gridHolds.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridHolds.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridHolds.Location = New System.Drawing.Point(12, 12)
        Me.gridHolds.Name = "gridHolds"
        Me.gridHolds.Size = New System.Drawing.Size(750, 219)
        Me.gridHolds.TabIndex = 304
        Me.gridHolds.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance20.BackColor = System.Drawing.Color.Transparent
        Appearance20.FontData.BoldAsString = "True"
        Appearance20.FontData.SizeInPoints = 8.0!
        Me.UltraLabel1.Appearance = Appearance20
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.UltraLabel1.Location = New System.Drawing.Point(13, 275)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(100, 20)
        Me.UltraLabel1.TabIndex = 305
        Me.UltraLabel1.Text = "Total Holds:"
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance21.FontData.BoldAsString = "True"
        Appearance21.FontData.SizeInPoints = 8.0!
        Me.UltraLabel2.Appearance = Appearance21
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.UltraLabel2.Location = New System.Drawing.Point(13, 252)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(100, 17)
        Me.UltraLabel2.TabIndex = 306
        Me.UltraLabel2.Text = "Total Debt To Pay:"
        '
        'lblTotalHolds
        '
        Me.lblTotalHolds.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance22.FontData.BoldAsString = "True"
        Appearance22.TextHAlignAsString = "Right"
        Me.lblTotalHolds.Appearance = Appearance22
        Me.lblTotalHolds.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblTotalHolds.Location = New System.Drawing.Point(120, 275)
        Me.lblTotalHolds.Name = "lblTotalHolds"
        Me.lblTotalHolds.Size = New System.Drawing.Size(79, 20)
        Me.lblTotalHolds.TabIndex = 309
        Me.lblTotalHolds.Text = "$8,000.00"
        '
        'lblTotalDebtToPay
        '
        Me.lblTotalDebtToPay.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance23.FontData.BoldAsString = "True"
        Appearance23.TextHAlignAsString = "Right"
        Me.lblTotalDebtToPay.Appearance = Appearance23
        Me.lblTotalDebtToPay.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblTotalDebtToPay.Location = New System.Drawing.Point(120, 252)
        Me.lblTotalDebtToPay.Name = "lblTotalDebtToPay"
        Me.lblTotalDebtToPay.Size = New System.Drawing.Size(79, 17)
        Me.lblTotalDebtToPay.TabIndex = 310
        Me.lblTotalDebtToPay.Text = "$8,000.00"
        '
        'lblRemainingDebt
        '
        Me.lblRemainingDebt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance24.FontData.BoldAsString = "True"
        Appearance24.TextHAlignAsString = "Right"
        Me.lblRemainingDebt.Appearance = Appearance24
        Me.lblRemainingDebt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblRemainingDebt.Location = New System.Drawing.Point(120, 301)
        Me.lblRemainingDebt.Name = "lblRemainingDebt"
        Me.lblRemainingDebt.Size = New System.Drawing.Size(79, 20)
        Me.lblRemainingDebt.TabIndex = 312
        Me.lblRemainingDebt.Text = "$8,000.00"
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance25.BackColor = System.Drawing.Color.Transparent
        Appearance25.BackColor2 = System.Drawing.Color.Transparent
        Appearance25.BorderColor = System.Drawing.Color.Black
        Appearance25.BorderColor2 = System.Drawing.Color.Transparent
        Appearance25.BorderColor3DBase = System.Drawing.Color.Transparent
        Appearance25.FontData.BoldAsString = "True"
        Appearance25.FontData.SizeInPoints = 8.0!
        Me.UltraLabel4.Appearance = Appearance25
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.UltraLabel4.Location = New System.Drawing.Point(13, 301)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(100, 20)
        Me.UltraLabel4.TabIndex = 311
        Me.UltraLabel4.Text = "Remaing Debt:"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(13, 294)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(190, 1)
        Me.Panel1.TabIndex = 313
        '
        'frmEntityHolds
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(774, 338)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblRemainingDebt)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.lblTotalDebtToPay)
        Me.Controls.Add(Me.lblTotalHolds)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.gridHolds)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmdOK)
        Me.Name = "frmEntityHolds"
        Me.Text = "Pay With Holds"
        CType(Me.gridHolds, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents gridHolds As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblTotalHolds As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblTotalDebtToPay As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblRemainingDebt As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
