<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucResidentDebtCollectionList
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance82 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarGroup1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim UltraExplorerBarItem1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem4 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem5 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem6 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem7 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem8 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem9 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook9 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TransactionList", -1)
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MoneyCountID")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateCleared")
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBAccountID")
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayType")
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PayableTo")
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CreditOrigTransID")
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BankAccountID")
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SecEntityID")
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CommentOrig", -1, Nothing, 183138344, 2, 0)
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AutoTransactionID")
        Dim UltraGridColumn32 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CheckNumber")
        Dim Appearance77 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance78 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn33 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ThirdEntityID")
        Dim UltraGridColumn34 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateVoided")
        Dim UltraGridColumn35 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InvoiceID")
        Dim UltraGridColumn36 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayDatePostedShort")
        Dim UltraGridColumn37 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsPosted")
        Dim UltraGridColumn38 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CustomerInvoiceReference")
        Dim UltraGridColumn39 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectPercent")
        Dim UltraGridColumn40 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayCheckNumber")
        Dim UltraGridColumn41 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReconcileID")
        Dim UltraGridColumn42 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("WriteAmount")
        Dim UltraGridColumn43 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OrigTransactionID")
        Dim UltraGridColumn44 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionID", -1, Nothing, 183138344, 0, 0, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Descending, False)
        Dim UltraGridColumn45 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsVoided")
        Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance80 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn46 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ProductID")
        Dim UltraGridColumn47 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserID")
        Dim UltraGridColumn48 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ParentTransactionID")
        Dim UltraGridColumn49 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Type")
        Dim UltraGridColumn50 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectPriority")
        Dim UltraGridColumn51 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim UltraGridColumn52 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DatePosted")
        Dim UltraGridColumn53 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AddType")
        Dim UltraGridColumn54 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsCleared")
        Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn55 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CashDrawerID")
        Dim UltraGridColumn56 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GUIDReference")
        Dim UltraGridColumn57 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateReclaimed")
        Dim UltraGridColumn58 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BillType")
        Dim UltraGridColumn59 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayWriteAmount")
        Dim Appearance86 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn60 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("StationID")
        Dim UltraGridColumn61 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrimaryEntityID")
        Dim UltraGridColumn62 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayAdjustQty")
        Dim UltraGridColumn63 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim UltraGridColumn64 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Reference")
        Dim UltraGridColumn65 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ClrAmount")
        Dim UltraGridColumn66 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayAdjustAmount")
        Dim UltraGridColumn67 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReissueNumber")
        Dim UltraGridColumn68 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepositID")
        Dim UltraGridColumn69 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateWritten", -1, Nothing, 183138344, 1, 0)
        Dim Appearance83 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn70 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsReclaimed")
        Dim UltraGridColumn71 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AddNumber")
        Dim UltraGridColumn72 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Qty")
        Dim UltraGridColumn73 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayClrAmount", -1, Nothing, 183138344, 3, 0)
        Dim Appearance84 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn74 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CRAccountID")
        Dim UltraGridColumn75 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Account", 0)
        Dim UltraGridColumn76 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayTypeText", 1)
        Dim UltraGridGroup1 As Infragistics.Win.UltraWinGrid.UltraGridGroup = New Infragistics.Win.UltraWinGrid.UltraGridGroup("Receipt", 183138344)
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance70 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance71 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance72 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook10 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance74 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance75 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance76 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraExplorerBar1 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar()
        Me.gridTransactions = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.cmdNew = New Infragistics.Win.Misc.UltraButton()
        Me.cmdFix = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.Transactions = New libLockdown.TransactionList()
        CType(Me.UltraExplorerBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel1
        '
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance9
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(800, 520)
        Me.UltraLabel1.TabIndex = 218
        Me.UltraLabel1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraExplorerBar1
        '
        Me.UltraExplorerBar1.AcceptsFocus = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraExplorerBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UltraExplorerBar1.AnimationEnabled = False
        Me.UltraExplorerBar1.AnimationSpeed = Infragistics.Win.UltraWinExplorerBar.AnimationSpeed.Fast
        Appearance82.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance82.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance82.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance82.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraExplorerBar1.Appearance = Appearance82
        Me.UltraExplorerBar1.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraExplorerBar1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        UltraExplorerBarItem1.Key = "ViewTransfer"
        Appearance32.Image = My.Resources.Resources.monitor24
        UltraExplorerBarItem1.Settings.AppearancesSmall.Appearance = Appearance32
        UltraExplorerBarItem1.Settings.MaxLines = 2
        UltraExplorerBarItem1.Text = "View Transfer"
        UltraExplorerBarItem1.ToolTipText = "View Transfer Receipt"
        UltraExplorerBarItem2.Key = "PrintTransfer"
        Appearance33.Image = My.Resources.Resources.printer24
        UltraExplorerBarItem2.Settings.AppearancesSmall.Appearance = Appearance33
        UltraExplorerBarItem2.Settings.MaxLines = 2
        UltraExplorerBarItem2.Settings.UseMnemonics = Infragistics.Win.DefaultableBoolean.[True]
        UltraExplorerBarItem2.Text = "Print Transfer"
        UltraExplorerBarItem2.ToolTipText = "Print Transfer Receipt"
        UltraExplorerBarItem3.Key = "ViewReceipts"
        Appearance34.Image = My.Resources.Resources.monitor24
        UltraExplorerBarItem3.Settings.AppearancesSmall.Appearance = Appearance34
        UltraExplorerBarItem3.Settings.MaxLines = 2
        UltraExplorerBarItem3.Text = "View Receipts"
        UltraExplorerBarItem3.ToolTipText = "View Individual Receipts"
        UltraExplorerBarItem4.Key = "PrintReceipts"
        Appearance47.Image = My.Resources.Resources.printer24
        UltraExplorerBarItem4.Settings.AppearancesSmall.Appearance = Appearance47
        UltraExplorerBarItem4.Settings.MaxLines = 2
        UltraExplorerBarItem4.Text = "Print Receipts"
        UltraExplorerBarItem4.ToolTipText = "Print Individual Receipts"
        UltraExplorerBarItem5.Key = "Export"
        Appearance48.Image = My.Resources.Resources.export1
        UltraExplorerBarItem5.Settings.AppearancesSmall.Appearance = Appearance48
        UltraExplorerBarItem5.Text = "Export"
        UltraExplorerBarItem5.ToolTipText = "Export Debt Agency File"
        UltraExplorerBarItem6.Key = "Reprint Letters"
        Appearance49.Image = My.Resources.Resources.printer24
        UltraExplorerBarItem6.Settings.AppearancesSmall.Appearance = Appearance49
        UltraExplorerBarItem6.Settings.MaxLines = 2
        UltraExplorerBarItem6.Text = "Reprint Letters"
        UltraExplorerBarItem6.Visible = False
        UltraExplorerBarItem7.Key = "PPS Export"
        Appearance59.Image = My.Resources.Resources.export1
        UltraExplorerBarItem7.Settings.AppearancesSmall.Appearance = Appearance59
        UltraExplorerBarItem7.Settings.MaxLines = 2
        UltraExplorerBarItem7.Text = "TRIP PPS Export"
        UltraExplorerBarItem7.Visible = False
        UltraExplorerBarItem8.Key = "ReExport"
        Appearance60.Image = My.Resources.Resources.export1
        UltraExplorerBarItem8.Settings.AppearancesSmall.Appearance = Appearance60
        UltraExplorerBarItem8.Text = "Re-Export"
        UltraExplorerBarItem9.Key = "Reset Last Export"
        Appearance61.Image = My.Resources.Resources.alarmclock24
        UltraExplorerBarItem9.Settings.AppearancesSmall.Appearance = Appearance61
        UltraExplorerBarItem9.Settings.MaxLines = 2
        UltraExplorerBarItem9.Text = "Reset Last Export"
        UltraExplorerBarGroup1.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem1, UltraExplorerBarItem2, UltraExplorerBarItem3, UltraExplorerBarItem4, UltraExplorerBarItem5, UltraExplorerBarItem6, UltraExplorerBarItem7, UltraExplorerBarItem8, UltraExplorerBarItem9})
        UltraExplorerBarGroup1.Key = "Common Tasks"
        UltraExplorerBarGroup1.Text = "Common Tasks"
        Me.UltraExplorerBar1.Groups.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup() {UltraExplorerBarGroup1})
        Me.UltraExplorerBar1.GroupSettings.AllowDrag = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraExplorerBar1.GroupSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraExplorerBar1.GroupSettings.AllowItemDrop = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraExplorerBar1.GroupSettings.AllowItemUncheck = Infragistics.Win.DefaultableBoolean.[False]
        Appearance62.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Appearance62.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance62.BorderColor = System.Drawing.Color.White
        Me.UltraExplorerBar1.GroupSettings.AppearancesSmall.Appearance = Appearance62
        Appearance63.BackColor = System.Drawing.Color.White
        Appearance63.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(240, Byte), Integer))
        Appearance63.BackGradientAlignment = Infragistics.Win.GradientAlignment.Group
        Appearance63.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance63.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.UltraExplorerBar1.GroupSettings.AppearancesSmall.HeaderAppearance = Appearance63
        Appearance64.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.UltraExplorerBar1.GroupSettings.AppearancesSmall.HeaderHotTrackAppearance = Appearance64
        Me.UltraExplorerBar1.GroupSettings.BorderStyleItemArea = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraExplorerBar1.GroupSpacing = 35
        Me.UltraExplorerBar1.ImageSizeLarge = New System.Drawing.Size(48, 48)
        Me.UltraExplorerBar1.ImageSizeSmall = New System.Drawing.Size(24, 24)
        Appearance65.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Appearance65.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance65.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.UltraExplorerBar1.ItemSettings.AppearancesSmall.Appearance = Appearance65
        Appearance66.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.UltraExplorerBar1.ItemSettings.AppearancesSmall.HotTrackAppearance = Appearance66
        Me.UltraExplorerBar1.Location = New System.Drawing.Point(0, 8)
        Me.UltraExplorerBar1.Margins.Left = 12
        Me.UltraExplorerBar1.Margins.Right = 12
        Me.UltraExplorerBar1.Name = "UltraExplorerBar1"
        Appearance67.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        ScrollBarLook9.Appearance = Appearance67
        Me.UltraExplorerBar1.ScrollBarLook = ScrollBarLook9
        Me.UltraExplorerBar1.ShowDefaultContextMenu = False
        Me.UltraExplorerBar1.Size = New System.Drawing.Size(168, 520)
        Me.UltraExplorerBar1.StateButtonCheckStyle = Infragistics.Win.UltraWinExplorerBar.StateButtonCheckStyle.RadioButton
        Me.UltraExplorerBar1.TabIndex = 256
        Me.UltraExplorerBar1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraExplorerBar1.ViewStyle = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarViewStyle.Office2003
        '
        'gridTransactions
        '
        Me.gridTransactions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridTransactions.Cursor = System.Windows.Forms.Cursors.Default
        Appearance5.BackColor = System.Drawing.Color.White
        Me.gridTransactions.DisplayLayout.Appearance = Appearance5
        Me.gridTransactions.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn20.Header.VisiblePosition = 0
        UltraGridColumn20.Hidden = True
        UltraGridColumn21.Header.VisiblePosition = 10
        UltraGridColumn21.Hidden = True
        UltraGridColumn22.Header.VisiblePosition = 2
        UltraGridColumn23.Header.VisiblePosition = 4
        UltraGridColumn24.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn24.Header.Caption = "Type"
        UltraGridColumn24.Header.VisiblePosition = 9
        UltraGridColumn24.MaxWidth = 100
        UltraGridColumn24.MinWidth = 100
        UltraGridColumn25.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn25.Header.Caption = "Paid To"
        UltraGridColumn25.Header.VisiblePosition = 22
        UltraGridColumn25.Hidden = True
        UltraGridColumn25.Width = 278
        UltraGridColumn26.Header.VisiblePosition = 6
        UltraGridColumn27.Header.VisiblePosition = 25
        UltraGridColumn27.Hidden = True
        UltraGridColumn28.Header.VisiblePosition = 36
        UltraGridColumn28.Hidden = True
        UltraGridColumn29.Header.VisiblePosition = 11
        UltraGridColumn29.Hidden = True
        UltraGridColumn30.Header.Caption = "Comment"
        UltraGridColumn30.Width = 406
        UltraGridColumn31.Header.VisiblePosition = 13
        UltraGridColumn32.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance77.TextHAlignAsString = "Right"
        UltraGridColumn32.CellAppearance = Appearance77
        Appearance78.TextHAlignAsString = "Center"
        UltraGridColumn32.Header.Appearance = Appearance78
        UltraGridColumn32.Header.Caption = "Number"
        UltraGridColumn32.Header.VisiblePosition = 8
        UltraGridColumn32.Hidden = True
        UltraGridColumn32.Width = 83
        UltraGridColumn33.Header.VisiblePosition = 12
        UltraGridColumn34.Header.VisiblePosition = 37
        UltraGridColumn34.Hidden = True
        UltraGridColumn35.Header.VisiblePosition = 33
        UltraGridColumn35.Hidden = True
        UltraGridColumn35.Width = 151
        UltraGridColumn36.Header.VisiblePosition = 15
        UltraGridColumn37.Header.VisiblePosition = 16
        UltraGridColumn38.Header.VisiblePosition = 17
        UltraGridColumn39.Header.VisiblePosition = 23
        UltraGridColumn39.Hidden = True
        UltraGridColumn39.Width = 169
        UltraGridColumn40.Header.VisiblePosition = 19
        UltraGridColumn41.Header.VisiblePosition = 18
        UltraGridColumn42.Header.VisiblePosition = 40
        UltraGridColumn42.Hidden = True
        UltraGridColumn43.Header.VisiblePosition = 30
        UltraGridColumn43.Hidden = True
        UltraGridColumn44.Header.Caption = "Receipt"
        UltraGridColumn44.MaxWidth = 75
        UltraGridColumn44.MinWidth = 75
        UltraGridColumn44.Width = 75
        UltraGridColumn45.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance79.TextHAlignAsString = "Center"
        UltraGridColumn45.CellAppearance = Appearance79
        Appearance80.TextHAlignAsString = "Center"
        UltraGridColumn45.Header.Appearance = Appearance80
        UltraGridColumn45.Header.Caption = "Void"
        UltraGridColumn45.Header.VisiblePosition = 31
        UltraGridColumn45.Hidden = True
        UltraGridColumn45.Width = 78
        UltraGridColumn46.Header.VisiblePosition = 26
        UltraGridColumn47.Header.VisiblePosition = 29
        UltraGridColumn47.Hidden = True
        UltraGridColumn48.Header.VisiblePosition = 28
        UltraGridColumn48.Hidden = True
        UltraGridColumn49.Header.VisiblePosition = 42
        UltraGridColumn49.Hidden = True
        UltraGridColumn50.Header.VisiblePosition = 52
        UltraGridColumn50.Hidden = True
        UltraGridColumn50.Width = 119
        UltraGridColumn51.Header.VisiblePosition = 38
        UltraGridColumn51.Hidden = True
        UltraGridColumn52.Header.VisiblePosition = 24
        UltraGridColumn52.Hidden = True
        UltraGridColumn52.Width = 101
        UltraGridColumn53.Header.VisiblePosition = 47
        UltraGridColumn53.Hidden = True
        Appearance81.TextHAlignAsString = "Center"
        UltraGridColumn54.Header.Appearance = Appearance81
        UltraGridColumn54.Header.Caption = "Clr"
        UltraGridColumn54.Header.VisiblePosition = 20
        UltraGridColumn54.Hidden = True
        UltraGridColumn54.Width = 61
        UltraGridColumn55.Header.VisiblePosition = 34
        UltraGridColumn56.Header.VisiblePosition = 49
        UltraGridColumn56.Hidden = True
        UltraGridColumn57.Header.VisiblePosition = 35
        UltraGridColumn57.Hidden = True
        UltraGridColumn58.Header.VisiblePosition = 50
        Appearance86.TextHAlignAsString = "Right"
        UltraGridColumn59.CellAppearance = Appearance86
        UltraGridColumn59.Header.Caption = "Amount"
        UltraGridColumn59.Header.VisiblePosition = 43
        UltraGridColumn59.MaxWidth = 100
        UltraGridColumn59.MinWidth = 100
        UltraGridColumn59.Width = 100
        UltraGridColumn60.Header.VisiblePosition = 39
        UltraGridColumn60.Hidden = True
        UltraGridColumn61.Header.VisiblePosition = 41
        UltraGridColumn61.Hidden = True
        UltraGridColumn62.Header.VisiblePosition = 44
        UltraGridColumn63.Header.VisiblePosition = 21
        UltraGridColumn63.Hidden = True
        UltraGridColumn64.Header.VisiblePosition = 45
        UltraGridColumn65.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn65.Header.VisiblePosition = 14
        UltraGridColumn65.Hidden = True
        UltraGridColumn65.Width = 67
        UltraGridColumn66.Header.VisiblePosition = 46
        UltraGridColumn67.Header.VisiblePosition = 48
        UltraGridColumn67.Hidden = True
        UltraGridColumn68.Header.VisiblePosition = 27
        UltraGridColumn69.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance83.TextHAlignAsString = "Center"
        UltraGridColumn69.Header.Appearance = Appearance83
        UltraGridColumn69.Header.Caption = "Date"
        UltraGridColumn69.MaxWidth = 100
        UltraGridColumn69.MinWidth = 100
        UltraGridColumn69.Width = 100
        UltraGridColumn70.Header.VisiblePosition = 32
        UltraGridColumn70.Hidden = True
        UltraGridColumn71.Header.VisiblePosition = 51
        UltraGridColumn71.Hidden = True
        UltraGridColumn72.Header.VisiblePosition = 53
        UltraGridColumn73.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance84.TextHAlignAsString = "Right"
        UltraGridColumn73.CellAppearance = Appearance84
        Appearance85.TextHAlignAsString = "Center"
        UltraGridColumn73.Header.Appearance = Appearance85
        UltraGridColumn73.Header.Caption = "Clr Amount"
        UltraGridColumn73.Hidden = True
        UltraGridColumn73.Width = 87
        UltraGridColumn74.Header.VisiblePosition = 54
        UltraGridColumn75.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn75.Header.VisiblePosition = 55
        UltraGridColumn75.Width = 306
        UltraGridColumn76.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn76.Header.Caption = "Type"
        UltraGridColumn76.Header.VisiblePosition = 56
        UltraGridColumn76.MaxWidth = 100
        UltraGridColumn76.MinWidth = 100
        UltraGridColumn76.Width = 100
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn20, UltraGridColumn21, UltraGridColumn22, UltraGridColumn23, UltraGridColumn24, UltraGridColumn25, UltraGridColumn26, UltraGridColumn27, UltraGridColumn28, UltraGridColumn29, UltraGridColumn30, UltraGridColumn31, UltraGridColumn32, UltraGridColumn33, UltraGridColumn34, UltraGridColumn35, UltraGridColumn36, UltraGridColumn37, UltraGridColumn38, UltraGridColumn39, UltraGridColumn40, UltraGridColumn41, UltraGridColumn42, UltraGridColumn43, UltraGridColumn44, UltraGridColumn45, UltraGridColumn46, UltraGridColumn47, UltraGridColumn48, UltraGridColumn49, UltraGridColumn50, UltraGridColumn51, UltraGridColumn52, UltraGridColumn53, UltraGridColumn54, UltraGridColumn55, UltraGridColumn56, UltraGridColumn57, UltraGridColumn58, UltraGridColumn59, UltraGridColumn60, UltraGridColumn61, UltraGridColumn62, UltraGridColumn63, UltraGridColumn64, UltraGridColumn65, UltraGridColumn66, UltraGridColumn67, UltraGridColumn68, UltraGridColumn69, UltraGridColumn70, UltraGridColumn71, UltraGridColumn72, UltraGridColumn73, UltraGridColumn74, UltraGridColumn75, UltraGridColumn76})
        UltraGridBand1.GroupHeadersVisible = False
        UltraGridGroup1.Header.Caption = "Transactions"
        UltraGridGroup1.Key = "Receipt"
        UltraGridBand1.Groups.AddRange(New Infragistics.Win.UltraWinGrid.UltraGridGroup() {UltraGridGroup1})
        Me.gridTransactions.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridTransactions.DisplayLayout.LoadStyle = Infragistics.Win.UltraWinGrid.LoadStyle.PreloadRows
        Me.gridTransactions.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridTransactions.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridTransactions.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridTransactions.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance68.BackColor = System.Drawing.Color.Transparent
        Me.gridTransactions.DisplayLayout.Override.CardAreaAppearance = Appearance68
        Me.gridTransactions.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridTransactions.DisplayLayout.Override.CellPadding = 0
        Me.gridTransactions.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance69.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance69.FontData.BoldAsString = "True"
        Appearance69.FontData.Name = "Arial"
        Appearance69.FontData.SizeInPoints = 10.0!
        Appearance69.ForeColor = System.Drawing.Color.White
        Appearance69.TextHAlignAsString = "Center"
        Me.gridTransactions.DisplayLayout.Override.HeaderAppearance = Appearance69
        Me.gridTransactions.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance70.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.gridTransactions.DisplayLayout.Override.RowAlternateAppearance = Appearance70
        Appearance71.BorderColor = System.Drawing.Color.LightGray
        Appearance71.TextVAlignAsString = "Middle"
        Me.gridTransactions.DisplayLayout.Override.RowAppearance = Appearance71
        Me.gridTransactions.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance72.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance72.BorderColor = System.Drawing.Color.Black
        Appearance72.ForeColor = System.Drawing.Color.Black
        Me.gridTransactions.DisplayLayout.Override.SelectedRowAppearance = Appearance72
        Me.gridTransactions.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridTransactions.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridTransactions.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.gridTransactions.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance73.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(235, Byte), Integer))
        ScrollBarLook10.Appearance = Appearance73
        Me.gridTransactions.DisplayLayout.ScrollBarLook = ScrollBarLook10
        Me.gridTransactions.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.None
        Me.gridTransactions.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridTransactions.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridTransactions.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.gridTransactions.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridTransactions.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridTransactions.Location = New System.Drawing.Point(184, 64)
        Me.gridTransactions.Name = "gridTransactions"
        Me.gridTransactions.Size = New System.Drawing.Size(600, 400)
        Me.gridTransactions.TabIndex = 257
        Me.gridTransactions.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdNew
        '
        Me.cmdNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance74.BackColor = System.Drawing.Color.White
        Appearance74.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance74.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance74.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance74.Image = My.Resources.Resources.add24
        Appearance74.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdNew.Appearance = Appearance74
        Me.cmdNew.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.cmdNew.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNew.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdNew.Location = New System.Drawing.Point(192, 472)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(96, 40)
        Me.cmdNew.TabIndex = 258
        Me.cmdNew.Text = "New"
        Me.cmdNew.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdFix
        '
        Me.cmdFix.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance75.BackColor = System.Drawing.Color.White
        Appearance75.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance75.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance75.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance75.Image = My.Resources.Resources.band_aid24
        Appearance75.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdFix.Appearance = Appearance75
        Me.cmdFix.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.cmdFix.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFix.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdFix.Location = New System.Drawing.Point(304, 472)
        Me.cmdFix.Name = "cmdFix"
        Me.cmdFix.Size = New System.Drawing.Size(96, 40)
        Me.cmdFix.TabIndex = 259
        Me.cmdFix.Text = "Fix"
        Me.cmdFix.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance76.BackColor = System.Drawing.Color.White
        Appearance76.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance76.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance76.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50
        Appearance76.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance76.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance76
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(192, 16)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(572, 32)
        Me.UltraLabel5.TabIndex = 260
        Me.UltraLabel5.Text = "Debt Transfer to Collection Agency"
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance4.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance4.Image = My.Resources.Resources.delete24
        Appearance4.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.CmdClose.Appearance = Appearance4
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(416, 472)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(104, 40)
        Me.CmdClose.TabIndex = 317
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Transactions
        '
        Me.Transactions.DBSaveReload = True
        '
        'ucResidentDebtCollectionList
        '
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.cmdFix)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.gridTransactions)
        Me.Controls.Add(Me.UltraExplorerBar1)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Name = "ucResidentDebtCollectionList"
        Me.Size = New System.Drawing.Size(800, 520)
        CType(Me.UltraExplorerBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraExplorerBar1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Friend WithEvents gridTransactions As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents cmdNew As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Transactions As libLockdown.TransactionList
    Friend WithEvents cmdFix As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton

End Class
