<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucUnclearedChecks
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

    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmbQuickDates As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtEndDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents dtStartDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents gridChecks As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkVoidAll As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblVoidAmount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblTotalMessage As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblExport As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbBankAccount As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents chkCaptureMoney As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucUnclearedChecks))
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TransactionList", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MoneyCountID")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateCleared")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBAccountID")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayType")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PayableTo", -1, Nothing, 14572038, 4, 0)
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CreditOrigTransID")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BankAccountID")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SecEntityID")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CommentOrig")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AutoTransactionID")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CheckNumber")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ThirdEntityID")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateVoided")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InvoiceID")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayDatePostedShort")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsPosted")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectPercent")
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayCheckNumber", -1, Nothing, 14572038, 1, 0)
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReconcileID")
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("WriteAmount")
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OrigTransactionID")
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionID", -1, Nothing, 14572038, 5, 0)
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsVoided")
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ProductID")
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserID")
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ParentTransactionID")
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Type")
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectPriority")
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim UltraGridColumn32 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DatePosted")
        Dim UltraGridColumn33 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AddType")
        Dim UltraGridColumn34 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsCleared")
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn35 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CashDrawerID")
        Dim UltraGridColumn36 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GUIDReference")
        Dim UltraGridColumn37 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateReclaimed")
        Dim UltraGridColumn38 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BillType")
        Dim UltraGridColumn39 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayWriteAmount", -1, Nothing, 14572038, 2, 0)
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn40 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("StationID")
        Dim UltraGridColumn41 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrimaryEntityID")
        Dim UltraGridColumn42 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayAdjustQty")
        Dim UltraGridColumn43 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim UltraGridColumn44 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Reference")
        Dim UltraGridColumn45 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ClrAmount")
        Dim UltraGridColumn46 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayAdjustAmount")
        Dim UltraGridColumn47 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReissueNumber")
        Dim UltraGridColumn48 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepositID")
        Dim UltraGridColumn49 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateWritten", -1, Nothing, 14572038, 3, 0)
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn50 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsReclaimed")
        Dim UltraGridColumn51 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AddNumber")
        Dim UltraGridColumn52 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Qty")
        Dim UltraGridColumn53 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayClrAmount")
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn54 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CRAccountID")
        Dim UltraGridColumn55 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CashDrawerName", 0)
        Dim UltraGridColumn56 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("VoidMe", 1, Nothing, 14572038, 0, 0)
        Dim UltraGridGroup1 As Infragistics.Win.UltraWinGrid.UltraGridGroup = New Infragistics.Win.UltraWinGrid.UltraGridGroup("Receipt", 14572038)
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmbQuickDates = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.dtEndDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.dtStartDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.gridChecks = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkVoidAll = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblTotalMessage = New Infragistics.Win.Misc.UltraLabel()
        Me.lblVoidAmount = New Infragistics.Win.Misc.UltraLabel()
        Me.lblExport = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbBankAccount = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.chkCaptureMoney = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        CType(Me.cmbQuickDates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridChecks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkVoidAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBankAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCaptureMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance1.ForegroundAlpha = CType(2, Infragistics.Win.Alpha)
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Appearance1.ImageAlpha = CType(1, Infragistics.Win.Alpha)
        Me.cmdSave.Appearance = Appearance1
        Me.cmdSave.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdSave.Location = New System.Drawing.Point(32, 472)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 40)
        Me.cmdSave.TabIndex = 310
        Me.cmdSave.Text = "Void"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.ForegroundAlpha = CType(2, Infragistics.Win.Alpha)
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        Appearance2.ImageAlpha = CType(1, Infragistics.Win.Alpha)
        Me.CmdClose.Appearance = Appearance2
        Me.CmdClose.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(24, 24)
        Me.CmdClose.Location = New System.Drawing.Point(176, 472)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(96, 40)
        Me.CmdClose.TabIndex = 309
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmbQuickDates
        '
        Appearance3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbQuickDates.Appearance = Appearance3
        Me.cmbQuickDates.BorderStyle = CType(4, Infragistics.Win.UIElementBorderStyle)
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.SystemColors.Control
        Appearance4.BackGradientAlignment = CType(1, Infragistics.Win.GradientAlignment)
        Appearance4.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Me.cmbQuickDates.ButtonAppearance = Appearance4
        Me.cmbQuickDates.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.cmbQuickDates.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbQuickDates.Location = New System.Drawing.Point(232, 8)
        Me.cmbQuickDates.Name = "cmbQuickDates"
        Me.cmbQuickDates.Size = New System.Drawing.Size(264, 22)
        Me.cmbQuickDates.TabIndex = 308
        Me.cmbQuickDates.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel3
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance5.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance5.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance5.TextHAlignAsString = "Left"
        Me.UltraLabel3.Appearance = Appearance5
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(352, 32)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(32, 24)
        Me.UltraLabel3.TabIndex = 307
        Me.UltraLabel3.Text = "to"
        '
        'dtEndDate
        '
        Me.dtEndDate.AllowNull = False
        Appearance6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtEndDate.Appearance = Appearance6
        Me.dtEndDate.BorderStyle = CType(4, Infragistics.Win.UIElementBorderStyle)
        Me.dtEndDate.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.SystemColors.Control
        Appearance7.BackGradientAlignment = CType(1, Infragistics.Win.GradientAlignment)
        Appearance7.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Me.dtEndDate.DateButtonAppearance = Appearance7
        Me.dtEndDate.DateButtons.Add(DateButton1)
        Me.dtEndDate.Format = "MM/dd/yyyy"
        Me.dtEndDate.Location = New System.Drawing.Point(392, 32)
        Me.dtEndDate.Name = "dtEndDate"
        Me.dtEndDate.NonAutoSizeHeight = 23
        Me.dtEndDate.Size = New System.Drawing.Size(104, 21)
        Me.dtEndDate.TabIndex = 306
        Me.dtEndDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtEndDate.Value = New Date(2020, 9, 29, 0, 0, 0, 0)
        '
        'dtStartDate
        '
        Me.dtStartDate.AllowNull = False
        Appearance8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtStartDate.Appearance = Appearance8
        Me.dtStartDate.BorderStyle = CType(4, Infragistics.Win.UIElementBorderStyle)
        Me.dtStartDate.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.SystemColors.Control
        Appearance9.BackGradientAlignment = CType(1, Infragistics.Win.GradientAlignment)
        Appearance9.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Me.dtStartDate.DateButtonAppearance = Appearance9
        Me.dtStartDate.DateButtons.Add(DateButton2)
        Me.dtStartDate.Format = "MM/dd/yyyy"
        Me.dtStartDate.Location = New System.Drawing.Point(232, 32)
        Me.dtStartDate.Name = "dtStartDate"
        Me.dtStartDate.NonAutoSizeHeight = 23
        Me.dtStartDate.Size = New System.Drawing.Size(104, 21)
        Me.dtStartDate.TabIndex = 305
        Me.dtStartDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtStartDate.Value = New Date(2020, 9, 29, 0, 0, 0, 0)
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance10.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance10.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance10.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance10
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(40, 8)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(336, 24)
        Me.UltraLabel5.TabIndex = 304
        Me.UltraLabel5.Text = "Select the Period"
        '
        'gridChecks
        '
        Me.gridChecks.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridChecks.Cursor = System.Windows.Forms.Cursors.Default
        Appearance11.BackColor = System.Drawing.Color.White
        Me.gridChecks.DisplayLayout.Appearance = Appearance11
        Me.gridChecks.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Hidden = True
        UltraGridColumn2.Header.VisiblePosition = 12
        UltraGridColumn2.Hidden = True
        UltraGridColumn3.Header.VisiblePosition = 1
        UltraGridColumn4.Header.VisiblePosition = 4
        UltraGridColumn5.Header.VisiblePosition = 2
        UltraGridColumn6.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn6.Header.Caption = "Paid To"
        UltraGridColumn6.MinWidth = 100
        UltraGridColumn6.Width = 212
        UltraGridColumn7.Header.VisiblePosition = 3
        UltraGridColumn8.Header.VisiblePosition = 22
        UltraGridColumn8.Hidden = True
        UltraGridColumn9.Header.VisiblePosition = 33
        UltraGridColumn9.Hidden = True
        UltraGridColumn10.Header.VisiblePosition = 13
        UltraGridColumn10.Hidden = True
        UltraGridColumn11.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn11.CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
        Appearance12.AlphaLevel = CType(1, Short)
        UltraGridColumn11.Header.Appearance = Appearance12
        UltraGridColumn11.Header.VisiblePosition = 52
        UltraGridColumn11.Width = 637
        UltraGridColumn12.Header.VisiblePosition = 7
        UltraGridColumn13.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        Appearance13.TextHAlignAsString = "Right"
        UltraGridColumn13.CellAppearance = Appearance13
        Appearance14.TextHAlignAsString = "Center"
        UltraGridColumn13.Header.Appearance = Appearance14
        UltraGridColumn13.Header.Caption = "Number"
        UltraGridColumn13.Header.VisiblePosition = 9
        UltraGridColumn13.Hidden = True
        UltraGridColumn13.Width = 63
        UltraGridColumn14.Header.VisiblePosition = 10
        UltraGridColumn15.Header.VisiblePosition = 34
        UltraGridColumn15.Hidden = True
        UltraGridColumn16.Header.VisiblePosition = 31
        UltraGridColumn16.Hidden = True
        UltraGridColumn16.Width = 151
        UltraGridColumn17.Header.VisiblePosition = 11
        UltraGridColumn18.Header.VisiblePosition = 14
        UltraGridColumn19.Header.VisiblePosition = 18
        UltraGridColumn19.Hidden = True
        UltraGridColumn19.Width = 169
        Appearance15.TextHAlignAsString = "Left"
        UltraGridColumn20.CellAppearance = Appearance15
        UltraGridColumn20.Header.Caption = "Number"
        UltraGridColumn20.MaxWidth = 75
        UltraGridColumn20.MinWidth = 75
        UltraGridColumn21.Header.VisiblePosition = 15
        UltraGridColumn21.Hidden = True
        UltraGridColumn22.Header.VisiblePosition = 38
        UltraGridColumn22.Hidden = True
        UltraGridColumn23.Header.VisiblePosition = 28
        UltraGridColumn23.Hidden = True
        UltraGridColumn24.Header.Caption = "Receipt"
        UltraGridColumn24.Hidden = True
        UltraGridColumn24.Width = 133
        UltraGridColumn25.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        Appearance16.TextHAlignAsString = "Center"
        UltraGridColumn25.CellAppearance = Appearance16
        Appearance17.TextHAlignAsString = "Center"
        UltraGridColumn25.Header.Appearance = Appearance17
        UltraGridColumn25.Header.Caption = "Void"
        UltraGridColumn25.Header.VisiblePosition = 24
        UltraGridColumn25.MaxWidth = 50
        UltraGridColumn25.MinWidth = 50
        UltraGridColumn25.Width = 50
        UltraGridColumn26.Header.VisiblePosition = 25
        UltraGridColumn27.Header.VisiblePosition = 27
        UltraGridColumn27.Hidden = True
        UltraGridColumn28.Header.VisiblePosition = 26
        UltraGridColumn28.Hidden = True
        UltraGridColumn29.Header.VisiblePosition = 41
        UltraGridColumn29.Hidden = True
        UltraGridColumn30.Header.VisiblePosition = 51
        UltraGridColumn30.Hidden = True
        UltraGridColumn30.Width = 119
        UltraGridColumn31.Header.VisiblePosition = 36
        UltraGridColumn31.Hidden = True
        UltraGridColumn32.Header.VisiblePosition = 21
        UltraGridColumn32.Hidden = True
        UltraGridColumn32.Width = 101
        UltraGridColumn33.Header.VisiblePosition = 43
        UltraGridColumn33.Hidden = True
        Appearance18.TextHAlignAsString = "Center"
        UltraGridColumn34.Header.Appearance = Appearance18
        UltraGridColumn34.Header.Caption = "Clr"
        UltraGridColumn34.Header.VisiblePosition = 35
        UltraGridColumn34.MaxWidth = 50
        UltraGridColumn34.MinWidth = 50
        UltraGridColumn34.Width = 50
        UltraGridColumn35.Header.VisiblePosition = 29
        UltraGridColumn35.Hidden = True
        UltraGridColumn36.Header.VisiblePosition = 46
        UltraGridColumn36.Hidden = True
        UltraGridColumn37.Header.VisiblePosition = 32
        UltraGridColumn37.Hidden = True
        UltraGridColumn38.Header.VisiblePosition = 47
        UltraGridColumn39.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        Appearance19.TextHAlignAsString = "Right"
        UltraGridColumn39.CellAppearance = Appearance19
        UltraGridColumn39.Header.Caption = "Amount"
        UltraGridColumn39.MaxWidth = 75
        UltraGridColumn39.MinWidth = 75
        UltraGridColumn39.ProportionalResize = True
        UltraGridColumn39.Width = 75
        UltraGridColumn40.Header.VisiblePosition = 37
        UltraGridColumn40.Hidden = True
        UltraGridColumn41.Header.VisiblePosition = 40
        UltraGridColumn41.Hidden = True
        UltraGridColumn42.Header.VisiblePosition = 44
        UltraGridColumn43.Header.VisiblePosition = 17
        UltraGridColumn43.Hidden = True
        UltraGridColumn44.Header.VisiblePosition = 48
        UltraGridColumn45.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn45.Header.VisiblePosition = 16
        UltraGridColumn45.Hidden = True
        UltraGridColumn45.Width = 67
        UltraGridColumn46.Header.VisiblePosition = 42
        UltraGridColumn46.Hidden = True
        UltraGridColumn47.Header.VisiblePosition = 45
        UltraGridColumn47.Hidden = True
        UltraGridColumn48.Header.VisiblePosition = 20
        UltraGridColumn48.Hidden = True
        UltraGridColumn49.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        Appearance20.TextHAlignAsString = "Center"
        UltraGridColumn49.CellAppearance = Appearance20
        Appearance21.TextHAlignAsString = "Center"
        UltraGridColumn49.Header.Appearance = Appearance21
        UltraGridColumn49.Header.Caption = "Date"
        UltraGridColumn49.MaxWidth = 100
        UltraGridColumn49.MinWidth = 100
        UltraGridColumn49.Width = 100
        UltraGridColumn50.Header.VisiblePosition = 30
        UltraGridColumn50.Hidden = True
        UltraGridColumn51.Header.VisiblePosition = 50
        UltraGridColumn51.Hidden = True
        UltraGridColumn52.Header.VisiblePosition = 54
        UltraGridColumn53.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        Appearance22.TextHAlignAsString = "Right"
        UltraGridColumn53.CellAppearance = Appearance22
        Appearance23.TextHAlignAsString = "Center"
        UltraGridColumn53.Header.Appearance = Appearance23
        UltraGridColumn53.Header.Caption = "Clr Amount"
        UltraGridColumn53.Header.VisiblePosition = 8
        UltraGridColumn53.Hidden = True
        UltraGridColumn53.Width = 87
        UltraGridColumn54.Header.VisiblePosition = 53
        UltraGridColumn55.Header.VisiblePosition = 6
        UltraGridColumn55.Hidden = True
        UltraGridColumn55.MinWidth = 250
        UltraGridColumn55.Width = 265
        UltraGridColumn56.DataType = GetType(Boolean)
        UltraGridColumn56.Header.Caption = "Void"
        UltraGridColumn56.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.CheckBox
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21, UltraGridColumn22, UltraGridColumn23, UltraGridColumn24, UltraGridColumn25, UltraGridColumn26, UltraGridColumn27, UltraGridColumn28, UltraGridColumn29, UltraGridColumn30, UltraGridColumn31, UltraGridColumn32, UltraGridColumn33, UltraGridColumn34, UltraGridColumn35, UltraGridColumn36, UltraGridColumn37, UltraGridColumn38, UltraGridColumn39, UltraGridColumn40, UltraGridColumn41, UltraGridColumn42, UltraGridColumn43, UltraGridColumn44, UltraGridColumn45, UltraGridColumn46, UltraGridColumn47, UltraGridColumn48, UltraGridColumn49, UltraGridColumn50, UltraGridColumn51, UltraGridColumn52, UltraGridColumn53, UltraGridColumn54, UltraGridColumn55, UltraGridColumn56})
        UltraGridBand1.GroupHeadersVisible = False
        UltraGridGroup1.Header.Caption = "Checks"
        UltraGridGroup1.Key = "Receipt"
        UltraGridBand1.Groups.AddRange(New Infragistics.Win.UltraWinGrid.UltraGridGroup() {UltraGridGroup1})
        Me.gridChecks.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridChecks.DisplayLayout.LoadStyle = Infragistics.Win.UltraWinGrid.LoadStyle.LoadOnDemand
        Me.gridChecks.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridChecks.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridChecks.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.gridChecks.DisplayLayout.Override.BorderStyleCell = CType(4, Infragistics.Win.UIElementBorderStyle)
        Appearance24.BackColor = System.Drawing.Color.Transparent
        Me.gridChecks.DisplayLayout.Override.CardAreaAppearance = Appearance24
        Appearance25.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.gridChecks.DisplayLayout.Override.CellAppearance = Appearance25
        Me.gridChecks.DisplayLayout.Override.CellClickAction = CType(2, Infragistics.Win.UltraWinGrid.CellClickAction)
        Me.gridChecks.DisplayLayout.Override.CellPadding = 0
        Me.gridChecks.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance26.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance26.FontData.BoldAsString = "True"
        Appearance26.FontData.Name = "Arial"
        Appearance26.FontData.SizeInPoints = 10.0!
        Appearance26.ForeColor = System.Drawing.Color.White
        Appearance26.ImageBackgroundStyle = CType(3, Infragistics.Win.ImageBackgroundStyle)
        Appearance26.TextHAlignAsString = "Center"
        Me.gridChecks.DisplayLayout.Override.HeaderAppearance = Appearance26
        Me.gridChecks.DisplayLayout.Override.HeaderClickAction = CType(3, Infragistics.Win.UltraWinGrid.HeaderClickAction)
        Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.gridChecks.DisplayLayout.Override.RowAlternateAppearance = Appearance27
        Appearance28.BorderColor = System.Drawing.Color.LightGray
        Appearance28.TextVAlignAsString = "Middle"
        Me.gridChecks.DisplayLayout.Override.RowAppearance = Appearance28
        Me.gridChecks.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridChecks.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        Appearance29.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance29.BorderColor = System.Drawing.Color.Black
        Appearance29.ForeColor = System.Drawing.Color.Black
        Me.gridChecks.DisplayLayout.Override.SelectedRowAppearance = Appearance29
        Me.gridChecks.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.gridChecks.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridChecks.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridChecks.DisplayLayout.RowConnectorStyle = CType(1, Infragistics.Win.UltraWinGrid.RowConnectorStyle)
        Appearance30.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(235, Byte), Integer))
        ScrollBarLook1.Appearance = Appearance30
        Me.gridChecks.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.gridChecks.DisplayLayout.Scrollbars = CType(2, Infragistics.Win.UltraWinGrid.Scrollbars)
        Me.gridChecks.DisplayLayout.ScrollBounds = CType(0, Infragistics.Win.UltraWinGrid.ScrollBounds)
        Me.gridChecks.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridChecks.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.gridChecks.DisplayLayout.ViewStyle = CType(0, Infragistics.Win.UltraWinGrid.ViewStyle)
        Me.gridChecks.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridChecks.Location = New System.Drawing.Point(32, 128)
        Me.gridChecks.Name = "gridChecks"
        Me.gridChecks.Size = New System.Drawing.Size(528, 336)
        Me.gridChecks.TabIndex = 302
        Me.gridChecks.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel1
        '
        Appearance31.BackColor = System.Drawing.Color.White
        Appearance31.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance31.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance31.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Appearance31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance31
        Me.UltraLabel1.BorderStyleOuter = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(608, 527)
        Me.UltraLabel1.TabIndex = 303
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance32.BackColor = System.Drawing.Color.White
        Appearance32.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance32.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance32.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Appearance32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance32.TextHAlignAsString = "Left"
        Me.UltraLabel2.Appearance = Appearance32
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(40, 80)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(336, 24)
        Me.UltraLabel2.TabIndex = 311
        Me.UltraLabel2.Text = "Select the Checks to Void"
        '
        'chkVoidAll
        '
        Appearance33.BackColor = System.Drawing.Color.White
        Appearance33.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance33.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance33.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Appearance33.FontData.BoldAsString = "True"
        Appearance33.FontData.Name = "Arial"
        Appearance33.FontData.SizeInPoints = 10.0!
        Appearance33.ForeColor = System.Drawing.Color.DimGray
        Me.chkVoidAll.Appearance = Appearance33
        Me.chkVoidAll.BackColor = System.Drawing.Color.White
        Me.chkVoidAll.Location = New System.Drawing.Point(48, 104)
        Me.chkVoidAll.Name = "chkVoidAll"
        Me.chkVoidAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkVoidAll.Size = New System.Drawing.Size(88, 14)
        Me.chkVoidAll.TabIndex = 312
        Me.chkVoidAll.Text = "Select All"
        '
        'lblTotalMessage
        '
        Me.lblTotalMessage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance34.BackColor = System.Drawing.Color.White
        Appearance34.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance34.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance34.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Appearance34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance34.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance34.TextHAlignAsString = "Left"
        Me.lblTotalMessage.Appearance = Appearance34
        Me.lblTotalMessage.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTotalMessage.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblTotalMessage.Location = New System.Drawing.Point(336, 473)
        Me.lblTotalMessage.Name = "lblTotalMessage"
        Me.lblTotalMessage.Size = New System.Drawing.Size(64, 24)
        Me.lblTotalMessage.TabIndex = 315
        Me.lblTotalMessage.Text = "Total:"
        '
        'lblVoidAmount
        '
        Me.lblVoidAmount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance35.BackColor = System.Drawing.Color.White
        Appearance35.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance35.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance35.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Appearance35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance35.TextHAlignAsString = "Right"
        Appearance35.TextVAlignAsString = "Middle"
        Me.lblVoidAmount.Appearance = Appearance35
        Me.lblVoidAmount.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblVoidAmount.Font = New System.Drawing.Font("Arial", 14.5!, System.Drawing.FontStyle.Bold)
        Me.lblVoidAmount.Location = New System.Drawing.Point(400, 472)
        Me.lblVoidAmount.Name = "lblVoidAmount"
        Me.lblVoidAmount.Size = New System.Drawing.Size(160, 24)
        Me.lblVoidAmount.TabIndex = 316
        Me.lblVoidAmount.Text = "$0.00"
        '
        'lblExport
        '
        Me.lblExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance36.BackColor = System.Drawing.Color.White
        Appearance36.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance36.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance36.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Appearance36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance36.TextHAlignAsString = "Right"
        Appearance36.TextVAlignAsString = "Middle"
        Me.lblExport.Appearance = Appearance36
        Me.lblExport.BackColorInternal = System.Drawing.Color.White
        Me.lblExport.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblExport.HotTrackAppearance = Appearance37
        Me.lblExport.Location = New System.Drawing.Point(504, 104)
        Me.lblExport.Name = "lblExport"
        Me.lblExport.Size = New System.Drawing.Size(56, 16)
        Me.lblExport.TabIndex = 337
        Me.lblExport.Text = "Export"
        Me.lblExport.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmbBankAccount
        '
        Appearance38.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbBankAccount.Appearance = Appearance38
        Me.cmbBankAccount.BorderStyle = CType(4, Infragistics.Win.UIElementBorderStyle)
        Appearance39.BackColor = System.Drawing.Color.White
        Appearance39.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance39.BackGradientAlignment = CType(1, Infragistics.Win.GradientAlignment)
        Appearance39.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Me.cmbBankAccount.ButtonAppearance = Appearance39
        Me.cmbBankAccount.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.cmbBankAccount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBankAccount.Location = New System.Drawing.Point(288, 56)
        Me.cmbBankAccount.Name = "cmbBankAccount"
        Me.cmbBankAccount.Size = New System.Drawing.Size(208, 22)
        Me.cmbBankAccount.TabIndex = 338
        Me.cmbBankAccount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmbBankAccount.Visible = False
        '
        'chkCaptureMoney
        '
        Appearance40.BackColor = System.Drawing.Color.White
        Appearance40.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance40.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance40.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Appearance40.FontData.BoldAsString = "True"
        Appearance40.FontData.Name = "Arial"
        Appearance40.FontData.SizeInPoints = 10.0!
        Appearance40.ForeColor = System.Drawing.Color.DimGray
        Me.chkCaptureMoney.Appearance = Appearance40
        Me.chkCaptureMoney.BackColor = System.Drawing.Color.White
        Me.chkCaptureMoney.Checked = True
        Me.chkCaptureMoney.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCaptureMoney.Location = New System.Drawing.Point(51, 60)
        Me.chkCaptureMoney.Name = "chkCaptureMoney"
        Me.chkCaptureMoney.Size = New System.Drawing.Size(230, 14)
        Me.chkCaptureMoney.TabIndex = 339
        Me.chkCaptureMoney.Text = "Capture Money to General Fund"
        '
        'ucUnclearedChecks
        '
        Me.Controls.Add(Me.chkCaptureMoney)
        Me.Controls.Add(Me.cmbBankAccount)
        Me.Controls.Add(Me.lblExport)
        Me.Controls.Add(Me.lblVoidAmount)
        Me.Controls.Add(Me.lblTotalMessage)
        Me.Controls.Add(Me.chkVoidAll)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.cmbQuickDates)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.dtEndDate)
        Me.Controls.Add(Me.dtStartDate)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.gridChecks)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Name = "ucUnclearedChecks"
        Me.Size = New System.Drawing.Size(608, 527)
        CType(Me.cmbQuickDates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridChecks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkVoidAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBankAccount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCaptureMoney, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
