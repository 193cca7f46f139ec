Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim UltraDataBand1 As Infragistics.Win.UltraWinDataSource.UltraDataBand = New Infragistics.Win.UltraWinDataSource.UltraDataBand("test")
        Dim UltraDataBand2 As Infragistics.Win.UltraWinDataSource.UltraDataBand = New Infragistics.Win.UltraWinDataSource.UltraDataBand("test2")
        Dim UltraDataBand3 As Infragistics.Win.UltraWinDataSource.UltraDataBand = New Infragistics.Win.UltraWinDataSource.UltraDataBand("test3")
        Dim UltraDataColumn1 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("test")
        Dim UltraDataColumn2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("test2")
        Dim UltraDataColumn3 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("test3")
        Dim UltraDataColumn4 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 0")
        Dim UltraDataColumn5 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 0")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraStatusPanel1 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim UltraStatusPanel2 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim UltraStatusPanel3 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraStatusPanel4 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraStatusPanel5 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraStatusPanel6 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraStatusPanel7 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraStatusPanel8 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance("CurrentTime")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("ProgramMenu")
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("ResidentsMenu")
        Dim PopupMenuTool3 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("TransactionMenu")
        Dim PopupMenuTool4 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("BankingMenu")
        Dim PopupMenuTool5 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("SiteFundMenu")
        Dim PopupMenuTool6 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Inventory")
        Dim PopupMenuTool7 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("CustomersMnu")
        Dim PopupMenuTool8 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("VendorsMnu")
        Dim PopupMenuTool9 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("FinancialMenu")
        Dim PopupMenuTool10 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("VisitationMenu")
        Dim PopupMenuTool11 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("HelpMenu")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Residents")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool12 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("ResidentsMenu")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Resident Accounts")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Resident Housing")
        Dim PopupMenuTool13 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("PropertyMenu")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Indigent Packs")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Resident Transfers")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WITS Import")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Cashless Import")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Wise Import")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Golden Eagle Import")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("NetData Import")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Jalvevo LANDAVEL Import")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Restrictions")
        Dim PopupMenuTool14 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Per Diem")
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Merge Accounts")
        Dim PopupMenuTool15 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Work Release")
        Dim PopupMenuTool16 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Resident Workers")
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResidentReports")
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Electronic Monitoring Reports")
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LANDAVEL Import")
        Dim ButtonTool17 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("QuickBooks Import")
        Dim ButtonTool18 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Prinebex Import")
        Dim ButtonTool19 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SR WITS Import")
        Dim ButtonTool20 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("DSI Import")
        Dim ButtonTool21 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LCP LANDAVEL Import")
        Dim ButtonTool22 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WV Resident Export")
        Dim ButtonTool23 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Selridex Import")
        Dim ButtonTool24 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ADOC Import")
        Dim ButtonTool25 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ICS Kiosk Export")
        Dim ButtonTool26 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Weltarex Import")
        Dim ButtonTool27 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("VisionAir Import")
        Dim ButtonTool28 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("GenericResExport")
        Dim PopupMenuTool17 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("SmartCardMenu")
        Dim ButtonTool29 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Transaction Photo Browser")
        Dim PopupMenuTool18 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("BankingMenu")
        Dim ButtonTool30 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Cash Drawer")
        Dim ButtonTool31 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Make Deposit")
        Dim ButtonTool32 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Checkbook")
        Dim ButtonTool33 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Cash Drawer History")
        Dim ButtonTool34 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("test2")
        Dim ButtonTool35 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Damaged Check")
        Dim ButtonTool36 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Uncleared Checks")
        Dim ButtonTool37 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Check Export")
        Dim ButtonTool38 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Settlement")
        Dim ButtonTool39 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Receive Settlement")
        Dim ButtonTool40 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Settlement History")
        Dim ButtonTool41 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Interest Distribution")
        Dim PopupMenuTool19 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("DebitCards")
        Dim PopupMenuTool20 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Petty Cash Menu")
        Dim PopupMenuTool21 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MenuItem4")
        Dim ButtonTool42 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit Orders")
        Dim ButtonTool43 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Send Orders")
        Dim ButtonTool44 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Menu")
        Dim ButtonTool45 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("test2")
        Dim PopupMenuTool22 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Reports")
        Dim PopupMenuTool23 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("RPT Balances")
        Dim ButtonTool46 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("RPT Transactions")
        Dim PopupMenuTool24 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("RPT Orders")
        Dim PopupMenuTool25 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("RPT Sales")
        Dim ButtonTool47 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("RPT Transactions")
        Dim PopupMenuTool26 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("RPT Balances")
        Dim ButtonTool48 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("RPT Resident Balances")
        Dim PopupMenuTool27 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("RPT Orders")
        Dim ButtonTool49 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Invoices")
        Dim ButtonTool50 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Inmate Receipts")
        Dim ButtonTool51 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Payments")
        Dim ButtonTool52 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Invoices")
        Dim ButtonTool53 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Inmate Receipts")
        Dim ButtonTool54 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Payments")
        Dim PopupMenuTool28 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("RPT Sales")
        Dim PopupMenuTool29 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("ProgramMenu")
        Dim ButtonTool55 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Password")
        Dim ButtonTool56 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Options")
        Dim ButtonTool57 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("DatabaseOptions")
        Dim PopupMenuTool30 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("UsersMenu")
        Dim ButtonTool58 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Preferences")
        Dim PopupMenuTool31 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Import")
        Dim PopupMenuTool32 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Testing")
        Dim PopupMenuTool33 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Internet Transfer")
        Dim ButtonTool59 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Logout")
        Dim ButtonTool60 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Exit")
        Dim ButtonTool61 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Options")
        Dim PopupMenuTool34 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("HelpMenu")
        Dim ButtonTool62 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Warehouse Assistance")
        Dim ButtonTool63 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Remote Assistance")
        Dim ButtonTool64 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("About Lockdown")
        Dim ButtonTool65 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Online Help")
        Dim ButtonTool66 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Lockdown Help Portal")
        Dim ButtonTool67 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("About Lockdown")
        Dim ButtonTool68 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Online Help")
        Dim ButtonTool69 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit Orders")
        Dim ButtonTool70 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Send Orders")
        Dim ButtonTool71 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Menu")
        Dim ButtonTool72 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Cash Drawer")
        Dim ButtonTool73 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Checkbook")
        Dim ButtonTool74 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Resident Accounts")
        Dim ButtonTool75 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Resident Housing")
        Dim ButtonTool76 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Indigent Packs")
        Dim ButtonTool77 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Resident Transfers")
        Dim ButtonTool78 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WITS Import")
        Dim ButtonTool79 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Users")
        Dim ButtonTool80 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Import Products")
        Dim ButtonTool81 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Import Preorders")
        Dim ButtonTool82 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WITS Export")
        Dim ButtonTool83 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Preorder Test File")
        Dim ButtonTool84 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("RPT Resident Balances")
        Dim ButtonTool85 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit Funds")
        Dim PopupMenuTool35 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("SiteFundMenu")
        Dim ButtonTool86 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit Funds")
        Dim ButtonTool87 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit Groups")
        Dim ButtonTool88 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Sweep")
        Dim ButtonTool89 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Sweep History")
        Dim ButtonTool90 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Fund Reports")
        Dim ButtonTool91 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Fund Reports")
        Dim ButtonTool92 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Audit")
        Dim PopupMenuTool36 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Testing")
        Dim ButtonTool93 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Create Product Test File")
        Dim ButtonTool94 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WITS Export")
        Dim ButtonTool95 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Preorder Test File")
        Dim ButtonTool96 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Create Scan Test File")
        Dim ButtonTool97 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Generate Transactions")
        Dim ButtonTool98 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Rebuild Ledger")
        Dim ButtonTool99 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Monitor DB Trans")
        Dim ButtonTool100 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Unit Test Center")
        Dim ButtonTool101 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("TestScan")
        Dim ButtonTool102 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Handheld Post Test")
        Dim ButtonTool103 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Maintenance Timer")
        Dim ButtonTool104 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Minute Timer")
        Dim ButtonTool105 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Payment Method Test")
        Dim ButtonTool106 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("GenerateRandomPreorders")
        Dim ButtonTool107 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Toggle CC Test")
        Dim ButtonTool108 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Test Block Orders")
        Dim ButtonTool109 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Toggle Force Collect Posting")
        Dim ButtonTool110 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("CreateVendRequest")
        Dim ButtonTool111 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Create Product Test File")
        Dim ButtonTool112 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Reprint Receipt")
        Dim ButtonTool113 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Generate Transactions")
        Dim ButtonTool114 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Rebuild Ledger")
        Dim ButtonTool115 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Cash Drawer History")
        Dim ButtonTool116 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Exit")
        Dim ButtonTool117 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Separator")
        Dim PopupMenuTool37 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("TransactionMenu")
        Dim ButtonTool118 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Receive Money")
        Dim ButtonTool119 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Billing")
        Dim ButtonTool120 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Write Checks")
        Dim ButtonTool121 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Fix Mistakes")
        Dim ButtonTool122 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Receive And Bill")
        Dim ButtonTool123 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Reprint Receipt")
        Dim ButtonTool124 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Batch Receipt Print")
        Dim ButtonTool125 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Debt Write-off")
        Dim ButtonTool126 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Import TRIP Response")
        Dim ButtonTool127 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Import SDC Files")
        Dim PopupMenuTool38 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Group")
        Dim PopupMenuTool39 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Bonds")
        Dim PopupMenuTool40 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Tags")
        Dim ButtonTool128 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Create Giftcard Transaction")
        Dim PopupMenuTool41 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("FinancialMenu")
        Dim ButtonTool129 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PRITANIX Reports")
        Dim ButtonTool130 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Audit")
        Dim ButtonTool131 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ISBA Reporting")
        Dim ButtonTool132 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Make Deposit")
        Dim ButtonTool133 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Receive Money")
        Dim ButtonTool134 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Billing")
        Dim ButtonTool135 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Write Checks")
        Dim ButtonTool136 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Fix Mistakes")
        Dim ButtonTool137 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Monitor DB Trans")
        Dim ButtonTool138 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Import TC Products")
        Dim ButtonTool139 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Sweep")
        Dim ButtonTool140 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Sweep History")
        Dim PopupMenuTool42 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Import")
        Dim ButtonTool141 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Import Products")
        Dim ButtonTool142 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Import Preorders")
        Dim ButtonTool143 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Import Sales")
        Dim ButtonTool144 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Import Vendor Products")
        Dim ButtonTool145 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Import Price List")
        Dim ButtonTool146 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Import Inventory Products")
        Dim ButtonTool147 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Import Standard Vendor Products")
        Dim ButtonTool148 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Import Users")
        Dim ButtonTool149 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Import Credit Reasons")
        Dim ButtonTool150 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Convert MDOC HTML")
        Dim ButtonTool151 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Generic LANDAVEL Import 1")
        Dim ButtonTool152 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Generic Excel Import")
        Dim ButtonTool153 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SyvoniaInventoryImport")
        Dim ButtonTool154 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export Residents")
        Dim ButtonTool155 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export Users")
        Dim ButtonTool156 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Batch Order Export")
        Dim ButtonTool157 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export PINs")
        Dim ButtonTool158 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export Credits")
        Dim ButtonTool159 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Resident Web Export")
        Dim ButtonTool160 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Resident XML Export")
        Dim ButtonTool161 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Unit Test Center")
        Dim ButtonTool162 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResidentReports")
        Dim ButtonTool163 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Restrictions")
        Dim ButtonTool164 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Import TC Database")
        Dim ButtonTool165 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Damaged Check")
        Dim ButtonTool166 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Import TC Database (Preload)")
        Dim ButtonTool167 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("TestScan")
        Dim PopupMenuTool43 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Inventory")
        Dim ButtonTool168 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Products")
        Dim ButtonTool169 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PurchaseOrder")
        Dim ButtonTool170 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PurchaseOrderReceive")
        Dim ButtonTool171 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("InventoryAdjust")
        Dim ButtonTool172 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Inventories")
        Dim ButtonTool173 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Reorder Points")
        Dim ButtonTool174 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("InventoryReports")
        Dim ButtonTool175 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("InventoryTransReports")
        Dim ButtonTool176 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("INVSalesReports")
        Dim ButtonTool177 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Verify Orders")
        Dim ButtonTool178 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Verify Orders-Officer")
        Dim PopupMenuTool44 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Picker Tracking")
        Dim PopupMenuTool45 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Vending Machines")
        Dim ButtonTool179 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Vendor Products")
        Dim ButtonTool180 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Customers")
        Dim ButtonTool181 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Customer Prices")
        Dim ButtonTool182 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ButtonTool1")
        Dim ButtonTool183 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Vendors")
        Dim ButtonTool184 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Products")
        Dim ButtonTool185 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Password")
        Dim ButtonTool186 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("InventoryReports")
        Dim ButtonTool187 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("InventoryAdjust")
        Dim ButtonTool188 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Reorder Points")
        Dim PopupMenuTool46 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("CustomersMnu")
        Dim ButtonTool189 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Customers")
        Dim ButtonTool190 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("CustomerOrders")
        Dim ButtonTool191 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Customer Prices")
        Dim ButtonTool192 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("CustomerOrderReports")
        Dim ButtonTool193 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Period Invoices")
        Dim PopupMenuTool47 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("VendorsMnu")
        Dim ButtonTool194 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Vendors")
        Dim ButtonTool195 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Vendor Products")
        Dim ButtonTool196 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("VendorPriceCompare")
        Dim ButtonTool197 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Vendor Order Report")
        Dim ButtonTool198 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Vendor Purchase Guide")
        Dim ButtonTool199 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("CustomerOrderReports")
        Dim ButtonTool200 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("CustomerSalesReports")
        Dim ButtonTool201 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("CustomerOrders")
        Dim ButtonTool202 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PurchaseOrder")
        Dim ButtonTool203 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PurchaseOrderReceive")
        Dim ButtonTool204 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("InventoryTransReports")
        Dim ButtonTool205 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("INVSalesReports")
        Dim PopupMenuTool48 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Per Diem")
        Dim ButtonTool206 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PerDiemCustomers")
        Dim ButtonTool207 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PerDiemInvoicing")
        Dim ButtonTool208 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PerDiemCustomers")
        Dim ButtonTool209 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PerDiemInvoicing")
        Dim ButtonTool210 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PerDiemHistory")
        Dim ButtonTool211 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("VendorPriceCompare")
        Dim PopupMenuTool49 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("UsersMenu")
        Dim ButtonTool212 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Users")
        Dim ButtonTool213 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("UserReports")
        Dim ButtonTool214 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("UserReports")
        Dim ButtonTool215 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Import Sales")
        Dim ButtonTool216 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export Residents")
        Dim ButtonTool217 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Cashless Import")
        Dim ButtonTool218 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Debt Write-off")
        Dim ButtonTool219 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Merge Accounts")
        Dim ButtonTool220 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Period Invoices")
        Dim ButtonTool221 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Convert MDOC HTML")
        Dim ButtonTool222 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Check For Upgrade")
        Dim ButtonTool223 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Check for Products")
        Dim ButtonTool224 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Check For Orders")
        Dim ButtonTool225 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LANDAVEL Import")
        Dim PopupMenuTool50 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Internet Transfer")
        Dim ButtonTool226 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Check For Upgrade")
        Dim ButtonTool227 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Check for Products")
        Dim ButtonTool228 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Check For Orders")
        Dim ButtonTool229 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Import Vendor Products")
        Dim ButtonTool230 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Generic LANDAVEL Import 1")
        Dim ButtonTool231 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Generic Excel Import")
        Dim ButtonTool232 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Vendor Order Report")
        Dim ButtonTool233 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Mass Credit")
        Dim ButtonTool234 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Wise Import")
        Dim ButtonTool235 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Golden Eagle Import")
        Dim ButtonTool236 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("NetData Import")
        Dim ButtonTool237 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Verify Orders")
        Dim ButtonTool238 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Jalvevo LANDAVEL Import")
        Dim ButtonTool239 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Release Group")
        Dim ButtonTool240 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Import Price List")
        Dim ButtonTool241 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("QuickBooks Import")
        Dim ButtonTool242 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Uncleared Checks")
        Dim ButtonTool243 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Petty Cash")
        Dim ButtonTool244 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Prinebex Import")
        Dim ButtonTool245 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Remote Assistance")
        Dim ButtonTool246 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Bond Sweep")
        Dim ButtonTool247 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Create Scan Test File")
        Dim ButtonTool248 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Handheld Post Test")
        Dim ButtonTool249 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Warehouse Assistance")
        Dim ButtonTool250 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SR WITS Import")
        Dim ButtonTool251 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Bond Funds")
        Dim ButtonTool252 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ButtonTool2")
        Dim ButtonTool253 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Logout")
        Dim ButtonTool254 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Group Billing")
        Dim ButtonTool255 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Batch Receipt Print")
        Dim ButtonTool256 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Debt Collection")
        Dim ButtonTool257 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Vendor Purchase Guide")
        Dim ButtonTool258 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Group Money Receipt")
        Dim ButtonTool259 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Import Users")
        Dim ButtonTool260 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export Users")
        Dim PopupMenuTool51 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Group")
        Dim ButtonTool261 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Group Billing")
        Dim ButtonTool262 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Group Money Receipt")
        Dim ButtonTool263 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Group Pay")
        Dim ButtonTool264 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Release Group")
        Dim ButtonTool265 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Group Restriction Assign")
        Dim PopupMenuTool52 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Abandoned Account Forfeitures")
        Dim ButtonTool266 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Debt Collection")
        Dim ButtonTool267 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Collection Agency Batch Export")
        Dim ButtonTool268 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Mass Credit")
        Dim ButtonTool269 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("DSI Import")
        Dim ButtonTool270 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Batch Order Export")
        Dim PopupMenuTool53 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Bonds")
        Dim ButtonTool271 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Bond Funds")
        Dim ButtonTool272 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Bond Sweep")
        Dim ButtonTool273 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Bond Listing")
        Dim ButtonTool274 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Nonresident Bond")
        Dim ButtonTool275 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Bond Reports")
        Dim ButtonTool276 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Bondsmen")
        Dim ButtonTool277 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Bond Reports")
        Dim ButtonTool278 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Group Pay")
        Dim ButtonTool279 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Nonresident Bond")
        Dim PopupMenuTool54 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("PropertyMenu")
        Dim ButtonTool280 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Property")
        Dim ButtonTool281 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Groups")
        Dim ButtonTool282 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PropertyLocations")
        Dim ButtonTool283 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Property Kits")
        Dim ButtonTool284 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PropertyReports")
        Dim ButtonTool285 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Property")
        Dim ButtonTool286 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Groups")
        Dim ButtonTool287 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PropertyReports")
        Dim ButtonTool288 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Bond Listing")
        Dim ButtonTool289 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PropertyLocations")
        Dim ButtonTool290 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LCP LANDAVEL Import")
        Dim PopupMenuTool55 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Work Release")
        Dim ButtonTool291 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Employers")
        Dim ButtonTool292 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WorkReleaseSchedule")
        Dim ButtonTool293 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WRPayments")
        Dim ButtonTool294 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WRReports")
        Dim ButtonTool295 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("EditWRDeductions")
        Dim ButtonTool296 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Employers")
        Dim ButtonTool297 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WorkReleaseSchedule")
        Dim ButtonTool298 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WRPayments")
        Dim ButtonTool299 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Collection Agency Batch Export")
        Dim PopupMenuTool56 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Resident Workers")
        Dim ButtonTool300 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Resident Jobs")
        Dim ButtonTool301 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("JobEdit")
        Dim ButtonTool302 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Job Assignment")
        Dim ButtonTool303 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Worker Pay")
        Dim ButtonTool304 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Payroll History")
        Dim ButtonTool305 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Payroll Reports")
        Dim ButtonTool306 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Resident Jobs")
        Dim ButtonTool307 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Job Assigment")
        Dim ButtonTool308 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Job Payment")
        Dim ButtonTool309 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Worker Pay")
        Dim ButtonTool310 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WRReports")
        Dim ButtonTool311 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Job Assignment")
        Dim ButtonTool312 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Check Export")
        Dim ButtonTool313 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Inventories")
        Dim ButtonTool314 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WV Resident Export")
        Dim ButtonTool315 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Settlement")
        Dim ButtonTool316 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Settlement History")
        Dim ButtonTool317 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Receive Settlement")
        Dim ButtonTool318 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Interest Distribution")
        Dim ButtonTool319 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Payroll History")
        Dim ButtonTool320 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Payroll Reports")
        Dim ButtonTool321 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Debit Cards")
        Dim ButtonTool322 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export PINs")
        Dim ButtonTool323 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Selridex Import")
        Dim PopupMenuTool57 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("DebitCards")
        Dim ButtonTool324 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WR Load")
        Dim ButtonTool325 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Account Inquiry")
        Dim ButtonTool326 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("DCReports")
        Dim ButtonTool327 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Account Inquiry")
        Dim ButtonTool328 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("DCReports")
        Dim ButtonTool329 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Maintenance Timer")
        Dim ButtonTool330 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Minute Timer")
        Dim PopupMenuTool58 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Picker Tracking")
        Dim ButtonTool331 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Assign Orders")
        Dim ButtonTool332 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("OrderTrackingReports")
        Dim ButtonTool333 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Assign Orders")
        Dim ButtonTool334 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("OrderTrackingReports")
        Dim ButtonTool335 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ADOC Import")
        Dim PopupMenuTool59 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Petty Cash Menu")
        Dim ButtonTool336 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Petty Cash")
        Dim ButtonTool337 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Petty Cash Count")
        Dim ButtonTool338 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Petty Cash Reports")
        Dim PopupMenuTool60 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Count")
        Dim ButtonTool339 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Petty Cash Count")
        Dim ButtonTool340 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Petty Cash Reports")
        Dim ButtonTool341 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PRITANIX Reports")
        Dim ButtonTool342 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Preferences")
        Dim ButtonTool343 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("JobEdit")
        Dim PopupMenuTool61 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Tags")
        Dim ButtonTool344 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit Tags")
        Dim ButtonTool345 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Tag Transactions")
        Dim ButtonTool346 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Tag Remittance")
        Dim ButtonTool347 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Tag Reports")
        Dim ButtonTool348 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit Tags")
        Dim ButtonTool349 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Tag Transactions")
        Dim ButtonTool350 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ICS Kiosk Export")
        Dim ButtonTool351 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Odyssey Import")
        Dim ButtonTool352 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Weltarex Import")
        Dim ButtonTool353 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Bondsmen")
        Dim ButtonTool354 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ISBA Reporting")
        Dim ButtonTool355 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("VisionAir Import")
        Dim ButtonTool356 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WR Load")
        Dim ButtonTool357 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Payment Method Test")
        Dim ButtonTool358 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Import TRIP Response")
        Dim ButtonTool359 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Import SDC Files")
        Dim ButtonTool360 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SyvoniaInventoryImport")
        Dim ButtonTool361 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("GenericResExport")
        Dim PopupMenuTool62 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("VisitationMenu")
        Dim ButtonTool362 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("EditVisitors")
        Dim ButtonTool363 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("VisitationReports")
        Dim ButtonTool364 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("InmateVisitReports")
        Dim ButtonTool365 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("EditVisitors")
        Dim ButtonTool366 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("VisitationReports")
        Dim ButtonTool367 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Group Restriction Assign")
        Dim ButtonTool368 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Tag Remittance")
        Dim ButtonTool369 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Tag Reports")
        Dim ButtonTool370 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("InmateVisitReports")
        Dim ButtonTool371 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Electronic Monitoring Reports")
        Dim ButtonTool372 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Property Kits")
        Dim PopupMenuTool63 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("SmartCardMenu")
        Dim ButtonTool373 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SmartCardInquiry")
        Dim ButtonTool374 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Found Card")
        Dim ButtonTool375 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SmartCardInquiry")
        Dim ButtonTool376 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Found Card")
        Dim ButtonTool377 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Verify Orders-Officer")
        Dim ButtonTool378 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Import Inventory Products")
        Dim ButtonTool379 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("GenerateRandomPreorders")
        Dim ButtonTool380 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Import Standard Vendor Products")
        Dim ButtonTool381 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export Credits")
        Dim ButtonTool382 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Toggle CC Test")
        Dim ButtonTool383 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("DatabaseOptions")
        Dim ButtonTool384 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Test Block Orders")
        Dim ButtonTool385 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Toggle Force Collect Posting")
        Dim ButtonTool386 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Import Credit Reasons")
        Dim ButtonTool387 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("EditWRDeductions")
        Dim ButtonTool388 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Receive And Bill")
        Dim ButtonTool389 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Create Giftcard Transaction")
        Dim ButtonTool390 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Resident Web Export")
        Dim ButtonTool391 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Lockdown Help Portal")
        Dim ButtonTool392 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Resident XML Export")
        Dim PopupMenuTool64 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Vending Machines")
        Dim ButtonTool393 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("EditVendLocations")
        Dim ButtonTool394 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("VendLocationReports")
        Dim ButtonTool395 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("EditVendLocations")
        Dim ButtonTool396 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Location Reports")
        Dim ButtonTool397 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("VendLocationReports")
        Dim ButtonTool398 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("CreateVendRequest")
        Dim ButtonTool399 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit Groups")
        Dim ButtonTool400 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Transaction Photo Browser")
        Dim ButtonTool401 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WR Card Activity")
        Dim PopupMenuTool65 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Abandoned Account Forfeitures")
        Dim ButtonTool402 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Forfeiture Collection")
        Dim ButtonTool403 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Forfeiture Disbursement")
        Dim ButtonTool404 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Forfeiture Collection")
        Dim ButtonTool405 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Forfeiture Disbursement")
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarGroup1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarItem1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem4 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem5 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem6 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarGroup2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarItem7 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem8 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem9 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem10 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem11 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarGroup3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarItem12 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem13 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem14 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarGroup4 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarItem15 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem16 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem17 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem18 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarGroup5 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarGroup6 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarItem19 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem20 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem21 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem22 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarGroup7 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarItem23 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem24 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem25 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem26 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem27 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook
        Dim Appearance70 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraDataBand4 As Infragistics.Win.UltraWinDataSource.UltraDataBand = New Infragistics.Win.UltraWinDataSource.UltraDataBand("test")
        Dim UltraDataBand5 As Infragistics.Win.UltraWinDataSource.UltraDataBand = New Infragistics.Win.UltraWinDataSource.UltraDataBand("test2")
        Dim UltraDataBand6 As Infragistics.Win.UltraWinDataSource.UltraDataBand = New Infragistics.Win.UltraWinDataSource.UltraDataBand("test3")
        Dim UltraDataColumn6 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("test")
        Dim UltraDataColumn7 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("test2")
        Dim UltraDataColumn8 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("test3")
        Dim UltraDataColumn9 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 0")
        Dim UltraDataColumn10 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 0")
        Me.UltraDataSource2 = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.UltraStatusBar1 = New Infragistics.Win.UltraWinStatusBar.UltraStatusBar
        Me._Form1_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._Form1_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Form1_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Form1_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraExplorerBar1 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
        Me.Form1_Fill_Panel = New System.Windows.Forms.Panel
        Me.MainPanel = New System.Windows.Forms.Panel
        Me.UcMainStatus1 = New ucMainStatus
        Me.UltraGridBagLayoutManager1 = New Infragistics.Win.Misc.UltraGridBagLayoutManager(Me.components)
        Me.UltraDataSource1 = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.EP1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.timTransactionMonitor = New System.Windows.Forms.Timer(Me.components)
        Me.timMaintenance = New System.Windows.Forms.Timer(Me.components)
        Me.timMinute = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.UltraToolbarsDockArea1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraToolbarsDockArea2 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraToolbarsDockArea3 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        CType(Me.UltraDataSource2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraStatusBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraExplorerBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Form1_Fill_Panel.SuspendLayout()
        Me.MainPanel.SuspendLayout()
        CType(Me.UltraGridBagLayoutManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraDataSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EP1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraDataSource2
        '
        Me.UltraDataSource2.Band.AllowAdd = Infragistics.Win.DefaultableBoolean.[True]
        UltraDataBand3.Columns.AddRange(New Object() {UltraDataColumn1, UltraDataColumn2, UltraDataColumn3})
        UltraDataBand2.ChildBands.AddRange(New Object() {UltraDataBand3})
        UltraDataBand1.ChildBands.AddRange(New Object() {UltraDataBand2})
        UltraDataBand1.Columns.AddRange(New Object() {UltraDataColumn4})
        Me.UltraDataSource2.Band.ChildBands.AddRange(New Object() {UltraDataBand1})
        UltraDataColumn5.DataType = GetType(Decimal)
        Me.UltraDataSource2.Band.Columns.AddRange(New Object() {UltraDataColumn5})
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        '
        'UltraStatusBar1
        '
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance1.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance1.BackGradientStyle = CType(7, Infragistics.Win.GradientStyle)
        Appearance1.FontData.BoldAsString = "True"
        Appearance1.FontData.Name = "Arial"
        Appearance1.FontData.SizeInPoints = 8.0!
        Appearance1.ForeColor = System.Drawing.Color.DimGray
        Me.UltraStatusBar1.Appearance = Appearance1
        Me.UltraStatusBar1.BorderStyle = CType(1, Infragistics.Win.UIElementBorderStyle)
        Me.UltraStatusBar1.BorderStylePanel = CType(1, Infragistics.Win.UIElementBorderStyle)
        Me.UltraStatusBar1.Location = New System.Drawing.Point(0, 548)
        Me.UltraStatusBar1.Name = "UltraStatusBar1"
        UltraStatusPanel1.Key = "UserLogin"
        UltraStatusPanel1.SizingMode = CType(1, Infragistics.Win.UltraWinStatusBar.PanelSizingMode)
        UltraStatusPanel1.Text = "JAIL LOGGED IN SINCE"
        UltraStatusPanel2.Key = "Blank"
        UltraStatusPanel2.SizingMode = CType(3, Infragistics.Win.UltraWinStatusBar.PanelSizingMode)
        UltraStatusPanel2.Width = 300
        Appearance2.FontData.BoldAsString = "True"
        UltraStatusPanel3.Appearance = Appearance2
        UltraStatusPanel3.BorderStyle = CType(2, Infragistics.Win.UIElementBorderStyle)
        UltraStatusPanel3.Key = "Progress"
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        UltraStatusPanel3.ProgressBarInfo.Appearance = Appearance3
        Appearance4.BackColor = System.Drawing.Color.Green
        Appearance4.BackColor2 = System.Drawing.Color.LawnGreen
        Appearance4.BackGradientAlignment = CType(1, Infragistics.Win.GradientAlignment)
        Appearance4.BackGradientStyle = CType(7, Infragistics.Win.GradientStyle)
        Appearance4.ForeColor = System.Drawing.Color.Black
        UltraStatusPanel3.ProgressBarInfo.FillAppearance = Appearance4
        UltraStatusPanel3.ProgressBarInfo.ShowLabel = False
        UltraStatusPanel3.ProgressBarInfo.Style = CType(2, Infragistics.Win.UltraWinProgressBar.ProgressBarStyle)
        UltraStatusPanel3.ProgressBarInfo.Value = 100
        UltraStatusPanel3.SizingMode = CType(3, Infragistics.Win.UltraWinStatusBar.PanelSizingMode)
        UltraStatusPanel3.Style = CType(9, Infragistics.Win.UltraWinStatusBar.PanelStyle)
        UltraStatusPanel3.Visible = False
        Appearance5.Image = My.Resources.Resources.stop16
        UltraStatusPanel4.Appearance = Appearance5
        UltraStatusPanel4.BorderStyle = CType(1, Infragistics.Win.UIElementBorderStyle)
        UltraStatusPanel4.Key = "InterfaceError"
        UltraStatusPanel4.MarqueeInfo.MarqueeStyle = CType(4, Infragistics.Win.UltraWinStatusBar.MarqueeStyle)
        UltraStatusPanel4.Style = CType(7, Infragistics.Win.UltraWinStatusBar.PanelStyle)
        UltraStatusPanel4.ToolTipText = "Interface Error"
        UltraStatusPanel4.Width = 16
        Appearance6.Image = My.Resources.Resources.warning16
        UltraStatusPanel5.Appearance = Appearance6
        UltraStatusPanel5.BorderStyle = CType(1, Infragistics.Win.UIElementBorderStyle)
        UltraStatusPanel5.Key = "LOFTSMessage"
        UltraStatusPanel5.MarqueeInfo.MarqueeStyle = CType(4, Infragistics.Win.UltraWinStatusBar.MarqueeStyle)
        UltraStatusPanel5.Style = CType(7, Infragistics.Win.UltraWinStatusBar.PanelStyle)
        UltraStatusPanel5.ToolTipText = "LOFTS Error"
        UltraStatusPanel5.Width = 16
        Appearance7.Image = My.Resources.Resources.printer24
        UltraStatusPanel6.Appearance = Appearance7
        UltraStatusPanel6.Key = "TogglePrintingOff"
        UltraStatusPanel6.Style = CType(7, Infragistics.Win.UltraWinStatusBar.PanelStyle)
        UltraStatusPanel6.Text = "Toggle Auto Receipt Printing Off"
        UltraStatusPanel6.Width = 16
        Appearance8.Image = My.Resources.Resources.printer_error16
        UltraStatusPanel7.Appearance = Appearance8
        UltraStatusPanel7.Key = "TogglePrintingOn"
        UltraStatusPanel7.Style = CType(7, Infragistics.Win.UltraWinStatusBar.PanelStyle)
        UltraStatusPanel7.Text = "Toggle Auto Receipt Printing On"
        UltraStatusPanel7.Width = 16
        Appearance9.TextHAlignAsString = "Center"
        UltraStatusPanel8.Appearance = Appearance9
        UltraStatusPanel8.Style = CType(12, Infragistics.Win.UltraWinStatusBar.PanelStyle)
        UltraStatusPanel8.Text = "test"
        UltraStatusPanel8.Width = 60
        Me.UltraStatusBar1.Panels.AddRange(New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel() {UltraStatusPanel1, UltraStatusPanel2, UltraStatusPanel3, UltraStatusPanel4, UltraStatusPanel5, UltraStatusPanel6, UltraStatusPanel7, UltraStatusPanel8})
        Me.UltraStatusBar1.Size = New System.Drawing.Size(790, 16)
        Me.UltraStatusBar1.TabIndex = 11
        Me.UltraStatusBar1.Text = "USER JAIL LOGGGED SINCE 10/20/04 05:30:00"
        Me.UltraStatusBar1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraStatusBar1.ViewStyle = CType(1, Infragistics.Win.UltraWinStatusBar.ViewStyle)
        '
        '_Form1_Toolbars_Dock_Area_Left
        '
        Me._Form1_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Form1_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.White
        Me._Form1_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Form1_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me._Form1_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 71)
        Me._Form1_Toolbars_Dock_Area_Left.Name = "_Form1_Toolbars_Dock_Area_Left"
        Me._Form1_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 477)
        Me._Form1_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.AlwaysShowMenusExpanded = Infragistics.Win.DefaultableBoolean.[True]
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance10.FontData.BoldAsString = "True"
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraToolbarsManager1.Appearance = Appearance10
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.UltraToolbarsManager1.LockToolbars = True
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.GhostWhite
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraToolbarsManager1.MenuSettings.Appearance = Appearance11
        Me.UltraToolbarsManager1.MenuSettings.IsSideStripVisible = Infragistics.Win.DefaultableBoolean.[True]
        Appearance12.BackColor = System.Drawing.Color.GhostWhite
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance12.FontData.BoldAsString = "True"
        Appearance12.FontData.ItalicAsString = "True"
        Appearance12.FontData.Name = "Arial"
        Appearance12.FontData.SizeInPoints = 10.0!
        Me.UltraToolbarsManager1.MenuSettings.SideStripAppearance = Appearance12
        Me.UltraToolbarsManager1.RuntimeCustomizationOptions = Infragistics.Win.UltraWinToolbars.RuntimeCustomizationOptions.None
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.Style = CType(1, Infragistics.Win.UltraWinToolbars.ToolbarStyle)
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.IsMainMenuBar = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool1, PopupMenuTool2, PopupMenuTool3, PopupMenuTool4, PopupMenuTool5, PopupMenuTool6, PopupMenuTool7, PopupMenuTool8, PopupMenuTool9, PopupMenuTool10, PopupMenuTool11})
        UltraToolbar1.Text = "UltraToolbar1"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Appearance13.Image = CType(resources.GetObject("Appearance70.Image"), Object)
        ButtonTool1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance13
        ButtonTool1.SharedPropsInternal.Caption = "Inmates"
        PopupMenuTool12.SharedPropsInternal.Caption = "Residents"
        PopupMenuTool12.SharedPropsInternal.Category = "Imported"
        PopupMenuTool12.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool2, ButtonTool3, PopupMenuTool13, ButtonTool4, ButtonTool5, ButtonTool6, ButtonTool7, ButtonTool8, ButtonTool9, ButtonTool10, ButtonTool11, ButtonTool12, PopupMenuTool14, ButtonTool13, PopupMenuTool15, PopupMenuTool16, ButtonTool14, ButtonTool15, ButtonTool16, ButtonTool17, ButtonTool18, ButtonTool19, ButtonTool20, ButtonTool21, ButtonTool22, ButtonTool23, ButtonTool24, ButtonTool25, ButtonTool26, ButtonTool27, ButtonTool28, PopupMenuTool17, ButtonTool29})
        PopupMenuTool18.SharedPropsInternal.Caption = "Banking"
        PopupMenuTool18.SharedPropsInternal.Category = "Banking"
        PopupMenuTool18.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool30, ButtonTool31, ButtonTool32, ButtonTool33, ButtonTool34, ButtonTool35, ButtonTool36, ButtonTool37, ButtonTool38, ButtonTool39, ButtonTool40, ButtonTool41, PopupMenuTool19, PopupMenuTool20})
        PopupMenuTool21.SharedPropsInternal.Caption = "Commissary"
        PopupMenuTool21.SharedPropsInternal.Category = "Imported"
        PopupMenuTool21.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool42, ButtonTool43, ButtonTool44})
        ButtonTool45.SharedPropsInternal.Caption = "test2"
        ButtonTool45.SharedPropsInternal.Visible = False
        PopupMenuTool22.SharedPropsInternal.Caption = "Reports"
        PopupMenuTool22.SharedPropsInternal.Category = "Reports"
        PopupMenuTool22.SharedPropsInternal.CustomizerCaption = "Reports"
        PopupMenuTool22.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool23, ButtonTool46, PopupMenuTool24, PopupMenuTool25})
        ButtonTool47.SharedPropsInternal.Caption = "Transactions"
        ButtonTool47.SharedPropsInternal.Category = "Reports"
        PopupMenuTool26.SharedPropsInternal.Caption = "Balances"
        PopupMenuTool26.SharedPropsInternal.Category = "Reports"
        PopupMenuTool26.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool48})
        PopupMenuTool27.SharedPropsInternal.Caption = "Orders"
        PopupMenuTool27.SharedPropsInternal.Category = "Reports"
        PopupMenuTool27.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool49, ButtonTool50, ButtonTool51})
        ButtonTool52.SharedPropsInternal.Caption = "Invoices"
        ButtonTool52.SharedPropsInternal.Category = "Reports"
        ButtonTool53.SharedPropsInternal.Caption = "Inmate Receipts"
        ButtonTool53.SharedPropsInternal.Category = "Reports"
        ButtonTool54.SharedPropsInternal.Caption = "Payments"
        ButtonTool54.SharedPropsInternal.Category = "Reports"
        PopupMenuTool28.SharedPropsInternal.Caption = "Sales"
        PopupMenuTool28.SharedPropsInternal.Category = "Reports"
        PopupMenuTool29.SharedPropsInternal.Caption = "Program"
        PopupMenuTool29.SharedPropsInternal.Category = "Imported"
        ButtonTool59.InstanceProps.IsFirstInGroup = True
        PopupMenuTool29.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool55, ButtonTool56, ButtonTool57, PopupMenuTool30, ButtonTool58, PopupMenuTool31, PopupMenuTool32, PopupMenuTool33, ButtonTool59, ButtonTool60})
        ButtonTool61.SharedPropsInternal.Caption = "Options"
        ButtonTool61.SharedPropsInternal.Category = "Imported"
        PopupMenuTool34.SharedPropsInternal.Caption = "Help"
        PopupMenuTool34.SharedPropsInternal.Category = "Imported"
        PopupMenuTool34.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool62, ButtonTool63, ButtonTool64, ButtonTool65, ButtonTool66})
        ButtonTool67.SharedPropsInternal.Caption = "About Lockdown"
        ButtonTool67.SharedPropsInternal.Category = "Imported"
        ButtonTool68.SharedPropsInternal.Caption = "Online Help"
        ButtonTool68.SharedPropsInternal.Category = "Imported"
        ButtonTool68.SharedPropsInternal.Visible = False
        ButtonTool69.SharedPropsInternal.Caption = "Edit Orders"
        ButtonTool69.SharedPropsInternal.Category = "Orders"
        ButtonTool70.SharedPropsInternal.Caption = "Send Orders"
        ButtonTool70.SharedPropsInternal.Category = "Orders"
        ButtonTool70.SharedPropsInternal.Visible = False
        ButtonTool71.SharedPropsInternal.Caption = "Menu"
        ButtonTool71.SharedPropsInternal.Category = "Orders"
        ButtonTool72.SharedPropsInternal.Caption = "Cash Drawer"
        ButtonTool72.SharedPropsInternal.Category = "Banking"
        ButtonTool73.SharedPropsInternal.Caption = "Checkbook"
        ButtonTool73.SharedPropsInternal.Category = "Banking"
        ButtonTool74.SharedPropsInternal.Caption = "Edit Accounts"
        ButtonTool74.SharedPropsInternal.Category = "Inmates"
        ButtonTool75.SharedPropsInternal.Caption = "Housing"
        ButtonTool75.SharedPropsInternal.Category = "Inmates"
        ButtonTool76.SharedPropsInternal.Caption = "Indigent Packs"
        ButtonTool76.SharedPropsInternal.Category = "Inmates"
        ButtonTool76.SharedPropsInternal.Visible = False
        ButtonTool77.SharedPropsInternal.Caption = "Transfers"
        ButtonTool77.SharedPropsInternal.Category = "Inmates"
        ButtonTool77.SharedPropsInternal.Visible = False
        ButtonTool78.SharedPropsInternal.Caption = "WITS Import"
        ButtonTool78.SharedPropsInternal.Category = "Inmates"
        ButtonTool79.SharedPropsInternal.Caption = "Edit Users"
        ButtonTool79.SharedPropsInternal.Category = "Tools"
        ButtonTool80.SharedPropsInternal.Caption = "Import Products"
        ButtonTool80.SharedPropsInternal.Category = "Tools"
        ButtonTool81.SharedPropsInternal.Caption = "Import Preorders"
        ButtonTool81.SharedPropsInternal.Category = "Tools"
        ButtonTool82.SharedPropsInternal.Caption = "Create WITS Test File"
        ButtonTool82.SharedPropsInternal.Category = "Tools"
        ButtonTool83.SharedPropsInternal.Caption = "Create Preorder Test File"
        ButtonTool83.SharedPropsInternal.Category = "Tools"
        ButtonTool84.SharedPropsInternal.Caption = "Residents"
        ButtonTool84.SharedPropsInternal.Category = "Reports"
        ButtonTool85.SharedPropsInternal.Caption = "Edit Funds"
        ButtonTool85.SharedPropsInternal.Category = "Site Funds"
        PopupMenuTool35.SharedPropsInternal.Caption = "Funds"
        PopupMenuTool35.SharedPropsInternal.Category = "Site Funds"
        PopupMenuTool35.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool86, ButtonTool87, ButtonTool88, ButtonTool89, ButtonTool90})
        ButtonTool91.SharedPropsInternal.Caption = "Reports"
        ButtonTool91.SharedPropsInternal.Category = "Funds"
        ButtonTool92.SharedPropsInternal.Caption = "Reports"
        ButtonTool92.SharedPropsInternal.Category = "Banking"
        PopupMenuTool36.SharedPropsInternal.Caption = "Testing"
        PopupMenuTool36.SharedPropsInternal.Category = "Tools"
        PopupMenuTool36.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool93, ButtonTool94, ButtonTool95, ButtonTool96, ButtonTool97, ButtonTool98, ButtonTool99, ButtonTool100, ButtonTool101, ButtonTool102, ButtonTool103, ButtonTool104, ButtonTool105, ButtonTool106, ButtonTool107, ButtonTool108, ButtonTool109, ButtonTool110})
        ButtonTool111.SharedPropsInternal.Caption = "Create Product Test File"
        ButtonTool111.SharedPropsInternal.Category = "Tools"
        ButtonTool112.SharedPropsInternal.Caption = "Reprint Receipt"
        ButtonTool112.SharedPropsInternal.Category = "Banking"
        ButtonTool113.SharedPropsInternal.Caption = "Generate Transactions"
        ButtonTool113.SharedPropsInternal.Category = "Tools"
        ButtonTool114.SharedPropsInternal.Caption = "Rebuild Ledger"
        ButtonTool114.SharedPropsInternal.Category = "Tools"
        ButtonTool115.SharedPropsInternal.Caption = "Cash Drawer History"
        ButtonTool115.SharedPropsInternal.Category = "Banking"
        ButtonTool116.SharedPropsInternal.Caption = "Exit"
        ButtonTool116.SharedPropsInternal.Category = "Tools"
        ButtonTool117.SharedPropsInternal.Caption = "Separator"
        PopupMenuTool37.SharedPropsInternal.Caption = "Transactions"
        PopupMenuTool37.SharedPropsInternal.Category = "Transact"
        PopupMenuTool37.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool118, ButtonTool119, ButtonTool120, ButtonTool121, ButtonTool122, ButtonTool123, ButtonTool124, ButtonTool125, ButtonTool126, ButtonTool127, PopupMenuTool38, PopupMenuTool39, PopupMenuTool40, ButtonTool128})
        PopupMenuTool41.SharedPropsInternal.Caption = "Financial"
        PopupMenuTool41.SharedPropsInternal.Category = "Financials"
        PopupMenuTool41.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool129, ButtonTool130, ButtonTool131})
        ButtonTool132.SharedPropsInternal.Caption = "Make Deposit"
        ButtonTool132.SharedPropsInternal.Category = "Banking"
        ButtonTool133.SharedPropsInternal.Caption = "Receive Money"
        ButtonTool133.SharedPropsInternal.Category = "Transact"
        ButtonTool134.SharedPropsInternal.Caption = "Billing"
        ButtonTool134.SharedPropsInternal.Category = "Transact"
        ButtonTool135.SharedPropsInternal.Caption = "Write Checks"
        ButtonTool135.SharedPropsInternal.Category = "Transact"
        ButtonTool136.SharedPropsInternal.Caption = "Fix Mistakes"
        ButtonTool136.SharedPropsInternal.Category = "Transact"
        ButtonTool137.SharedPropsInternal.Caption = "Monitor DB Trans"
        ButtonTool137.SharedPropsInternal.Category = "Testing"
        ButtonTool138.SharedPropsInternal.Caption = "Import TC Products"
        ButtonTool138.SharedPropsInternal.Category = "Program"
        ButtonTool139.SharedPropsInternal.Caption = "Sweep"
        ButtonTool139.SharedPropsInternal.Category = "Funds"
        ButtonTool140.SharedPropsInternal.Caption = "Sweep History"
        ButtonTool140.SharedPropsInternal.Category = "Funds"
        PopupMenuTool42.SharedPropsInternal.Caption = "Import/Export"
        PopupMenuTool42.SharedPropsInternal.Category = "Program"
        ButtonTool154.InstanceProps.IsFirstInGroup = True
        PopupMenuTool42.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool141, ButtonTool142, ButtonTool143, ButtonTool144, ButtonTool145, ButtonTool146, ButtonTool147, ButtonTool148, ButtonTool149, ButtonTool150, ButtonTool151, ButtonTool152, ButtonTool153, ButtonTool154, ButtonTool155, ButtonTool156, ButtonTool157, ButtonTool158, ButtonTool159, ButtonTool160})
        ButtonTool161.SharedPropsInternal.Caption = "Unit Test Center"
        ButtonTool161.SharedPropsInternal.Category = "Program"
        ButtonTool162.SharedPropsInternal.Caption = "Reports"
        ButtonTool162.SharedPropsInternal.Category = "Residents"
        ButtonTool163.SharedPropsInternal.Caption = "Restrictions"
        ButtonTool163.SharedPropsInternal.Category = "Inmates"
        ButtonTool164.SharedPropsInternal.Caption = "Import TC Database"
        ButtonTool164.SharedPropsInternal.Category = "Tools"
        ButtonTool165.SharedPropsInternal.Caption = "Damaged Check"
        ButtonTool165.SharedPropsInternal.Category = "Banking"
        ButtonTool166.SharedPropsInternal.Caption = "Import TC Database (Preload)"
        ButtonTool167.SharedPropsInternal.Caption = "TestScan"
        PopupMenuTool43.SharedPropsInternal.Caption = "Inventory"
        PopupMenuTool43.SharedPropsInternal.Category = "Inventory"
        PopupMenuTool43.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool168, ButtonTool169, ButtonTool170, ButtonTool171, ButtonTool172, ButtonTool173, ButtonTool174, ButtonTool175, ButtonTool176, ButtonTool177, ButtonTool178, PopupMenuTool44, PopupMenuTool45})
        ButtonTool179.SharedPropsInternal.Caption = "Vendor Products"
        ButtonTool179.SharedPropsInternal.Category = "Inventory"
        ButtonTool180.SharedPropsInternal.Caption = "Sites"
        ButtonTool180.SharedPropsInternal.Category = "Customers"
        ButtonTool181.SharedPropsInternal.Caption = "Prices"
        ButtonTool181.SharedPropsInternal.Category = "Inventory"
        ButtonTool182.SharedPropsInternal.Caption = "ButtonTool1"
        ButtonTool182.SharedPropsInternal.Category = "Inventory"
        ButtonTool183.SharedPropsInternal.Caption = "Vendors"
        ButtonTool183.SharedPropsInternal.Category = "Inventory"
        ButtonTool184.SharedPropsInternal.Caption = "Products"
        ButtonTool184.SharedPropsInternal.Category = "Inventory"
        ButtonTool185.SharedPropsInternal.Caption = "Password"
        ButtonTool185.SharedPropsInternal.Category = "Program"
        ButtonTool186.SharedPropsInternal.Caption = "Reports"
        ButtonTool186.SharedPropsInternal.Category = "Inventory"
        ButtonTool187.SharedPropsInternal.Caption = "Adjust"
        ButtonTool187.SharedPropsInternal.Category = "Inventory"
        ButtonTool188.SharedPropsInternal.Caption = "Reorder Points"
        ButtonTool188.SharedPropsInternal.Category = "Inventory"
        PopupMenuTool46.SharedPropsInternal.Caption = "Customer"
        PopupMenuTool46.SharedPropsInternal.Category = "Customers"
        PopupMenuTool46.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool189, ButtonTool190, ButtonTool191, ButtonTool192, ButtonTool193})
        PopupMenuTool47.SharedPropsInternal.Caption = "Vendors"
        PopupMenuTool47.SharedPropsInternal.Category = "Vendors"
        PopupMenuTool47.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool194, ButtonTool195, ButtonTool196, ButtonTool197, ButtonTool198})
        ButtonTool199.SharedPropsInternal.Caption = "Invoices"
        ButtonTool199.SharedPropsInternal.Category = "Customers"
        ButtonTool200.SharedPropsInternal.Caption = "Reports"
        ButtonTool200.SharedPropsInternal.Category = "Customers"
        ButtonTool201.SharedPropsInternal.Caption = "Orders"
        ButtonTool201.SharedPropsInternal.Category = "Customers"
        ButtonTool202.SharedPropsInternal.Caption = "Purchase"
        ButtonTool202.SharedPropsInternal.Category = "Inventory"
        ButtonTool203.SharedPropsInternal.Caption = "Receive"
        ButtonTool203.SharedPropsInternal.Category = "Inventory"
        ButtonTool204.SharedPropsInternal.Caption = "Transaction Reports"
        ButtonTool204.SharedPropsInternal.Category = "Inventory"
        ButtonTool205.SharedPropsInternal.Caption = "Sales Reports"
        ButtonTool205.SharedPropsInternal.Category = "Inventory"
        PopupMenuTool48.SharedPropsInternal.Caption = "Per Diem"
        PopupMenuTool48.SharedPropsInternal.Category = "Inmates"
        PopupMenuTool48.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool206, ButtonTool207})
        ButtonTool208.SharedPropsInternal.Caption = "Customers"
        ButtonTool209.SharedPropsInternal.Caption = "Invoicing"
        ButtonTool210.SharedPropsInternal.Caption = "History"
        ButtonTool211.SharedPropsInternal.Caption = "Vendor Price Comparison"
        ButtonTool211.SharedPropsInternal.Category = "Vendors"
        PopupMenuTool49.SharedPropsInternal.Caption = "Users"
        PopupMenuTool49.SharedPropsInternal.Category = "Users"
        PopupMenuTool49.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool212, ButtonTool213})
        ButtonTool214.SharedPropsInternal.Caption = "Reports"
        ButtonTool214.SharedPropsInternal.Category = "Users"
        ButtonTool215.SharedPropsInternal.Caption = "Import Sales"
        ButtonTool215.SharedPropsInternal.Category = "ImportExport"
        ButtonTool216.SharedPropsInternal.Caption = "Export Residents"
        ButtonTool216.SharedPropsInternal.Category = "ImportExport"
        ButtonTool217.SharedPropsInternal.Caption = "Cashless Import"
        ButtonTool217.SharedPropsInternal.Category = "Inmates"
        ButtonTool218.SharedPropsInternal.Caption = "Debt Write-off"
        ButtonTool218.SharedPropsInternal.Category = "Transact"
        ButtonTool219.SharedPropsInternal.Caption = "Merge Accounts"
        ButtonTool219.SharedPropsInternal.Category = "Residents"
        ButtonTool220.SharedPropsInternal.Caption = "Period Invoices"
        ButtonTool220.SharedPropsInternal.Category = "Customers"
        ButtonTool221.SharedPropsInternal.Caption = "Convert MDOC HTML"
        ButtonTool221.SharedPropsInternal.Category = "ImportExport"
        ButtonTool222.SharedPropsInternal.Caption = "Check For Upgrade"
        ButtonTool223.SharedPropsInternal.Caption = "Check For Products"
        ButtonTool224.SharedPropsInternal.Caption = "Check For Orders"
        ButtonTool225.SharedPropsInternal.Caption = "Data Net Booking Import"
        PopupMenuTool50.SharedPropsInternal.Caption = "Internet Transfer"
        PopupMenuTool50.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool226, ButtonTool227, ButtonTool228})
        ButtonTool229.SharedPropsInternal.Caption = "Import Vendor Products"
        ButtonTool230.SharedPropsInternal.Caption = "Generic LANDAVEL Import 1"
        ButtonTool231.SharedPropsInternal.Caption = "Generic Excel Import"
        ButtonTool232.SharedPropsInternal.Caption = "Vendor Order Report"
        ButtonTool233.SharedPropsInternal.Caption = "Mass Commissary Credit"
        ButtonTool234.SharedPropsInternal.Caption = "Wise Import"
        ButtonTool235.SharedPropsInternal.Caption = "Golden Eagle Import"
        ButtonTool236.SharedPropsInternal.Caption = "NetData Import"
        ButtonTool236.SharedPropsInternal.Category = "ImportExport"
        ButtonTool237.SharedPropsInternal.Caption = "Verify Orders"
        ButtonTool238.SharedPropsInternal.Caption = "Jalvevo LANDAVEL Import"
        ButtonTool239.SharedPropsInternal.Caption = "Group Release"
        ButtonTool240.SharedPropsInternal.Caption = "Import Price List"
        ButtonTool241.SharedPropsInternal.Caption = "QuickBooks Import"
        ButtonTool242.SharedPropsInternal.Caption = "Uncleared Checks"
        ButtonTool243.SharedPropsInternal.Caption = "Receipt"
        ButtonTool244.SharedPropsInternal.Caption = "Prinebex Import"
        ButtonTool244.SharedPropsInternal.Category = "Residents"
        ButtonTool245.SharedPropsInternal.Caption = "Remote Assistance"
        ButtonTool246.SharedPropsInternal.Caption = "Bond Agency Payments"
        ButtonTool246.SharedPropsInternal.Category = "Site Funds"
        ButtonTool247.SharedPropsInternal.Caption = "Create Scan Test File"
        ButtonTool248.SharedPropsInternal.Caption = "Handheld Post Test"
        ButtonTool249.SharedPropsInternal.Caption = "Warehouse Assistance"
        ButtonTool250.SharedPropsInternal.Caption = "SR WITS Import"
        ButtonTool251.SharedPropsInternal.Caption = "Bond Agencies"
        ButtonTool252.SharedPropsInternal.Caption = "ButtonTool2"
        ButtonTool253.SharedPropsInternal.Caption = "Logout"
        ButtonTool254.SharedPropsInternal.Caption = "Group Billing"
        ButtonTool255.SharedPropsInternal.Caption = "Batch Receipt Print"
        ButtonTool256.SharedPropsInternal.Caption = "Collection Agency Debt Transfer"
        ButtonTool257.SharedPropsInternal.Caption = "Vendor Purchase Guide"
        ButtonTool257.SharedPropsInternal.Category = "Vendors"
        ButtonTool258.SharedPropsInternal.Caption = "Group Money Receipt"
        ButtonTool259.SharedPropsInternal.Caption = "Import Users"
        ButtonTool260.SharedPropsInternal.Caption = "Export Users"
        PopupMenuTool51.SharedPropsInternal.Caption = "Group"
        PopupMenuTool51.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool261, ButtonTool262, ButtonTool263, ButtonTool264, ButtonTool265, PopupMenuTool52, ButtonTool266, ButtonTool267, ButtonTool268})
        ButtonTool269.SharedPropsInternal.Caption = "DSI Import"
        ButtonTool270.SharedPropsInternal.Caption = "Batch Order Export"
        PopupMenuTool53.SharedPropsInternal.Caption = "Bonds"
        PopupMenuTool53.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool271, ButtonTool272, ButtonTool273, ButtonTool274, ButtonTool275, ButtonTool276})
        ButtonTool277.SharedPropsInternal.Caption = "Reports"
        ButtonTool278.SharedPropsInternal.Caption = "Group Pay"
        ButtonTool278.SharedPropsInternal.Category = "Transact"
        ButtonTool279.SharedPropsInternal.Caption = "Nonresident Bond"
        PopupMenuTool54.SharedPropsInternal.Caption = "Property"
        PopupMenuTool54.SharedPropsInternal.Category = "Property"
        PopupMenuTool54.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool280, ButtonTool281, ButtonTool282, ButtonTool283, ButtonTool284})
        ButtonTool285.SharedPropsInternal.Caption = "Items"
        ButtonTool285.SharedPropsInternal.Category = "Property"
        ButtonTool286.SharedPropsInternal.Caption = "Groups"
        ButtonTool286.SharedPropsInternal.Category = "Property"
        ButtonTool287.SharedPropsInternal.Caption = "Reports"
        ButtonTool287.SharedPropsInternal.Category = "Property"
        ButtonTool288.SharedPropsInternal.Caption = "Bond Listing"
        ButtonTool289.SharedPropsInternal.Caption = "Locations"
        ButtonTool289.SharedPropsInternal.Category = "Residents"
        ButtonTool290.SharedPropsInternal.Caption = "LCP LANDAVEL Import"
        PopupMenuTool55.SharedPropsInternal.Caption = "Work Release"
        PopupMenuTool55.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool291, ButtonTool292, ButtonTool293, ButtonTool294, ButtonTool295})
        ButtonTool296.SharedPropsInternal.Caption = "Employers"
        ButtonTool297.SharedPropsInternal.Caption = "Work Schedule"
        ButtonTool298.SharedPropsInternal.Caption = "Pay Checks"
        ButtonTool299.SharedPropsInternal.Caption = "Collection Agency Batch Export"
        PopupMenuTool56.SharedPropsInternal.Caption = "Resident Payroll"
        PopupMenuTool56.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool300, ButtonTool301, ButtonTool302, ButtonTool303, ButtonTool304, ButtonTool305})
        ButtonTool306.SharedPropsInternal.Caption = "Resident Jobs"
        ButtonTool307.SharedPropsInternal.Caption = "Job Assigment"
        ButtonTool308.SharedPropsInternal.Caption = "Job Payment"
        ButtonTool309.SharedPropsInternal.Caption = "Worker Pay"
        ButtonTool310.SharedPropsInternal.Caption = "Reports"
        ButtonTool311.SharedPropsInternal.Caption = "Job Assignment"
        ButtonTool312.SharedPropsInternal.Caption = "Check Export"
        ButtonTool313.SharedPropsInternal.Caption = "Inventories"
        ButtonTool314.SharedPropsInternal.Caption = "WV Resident Export"
        ButtonTool315.SharedPropsInternal.Caption = "Settlement"
        ButtonTool316.SharedPropsInternal.Caption = "Settlement History"
        ButtonTool317.SharedPropsInternal.Caption = "Receive Settlement"
        ButtonTool318.SharedPropsInternal.Caption = "Interest Distribution"
        ButtonTool319.SharedPropsInternal.Caption = "Payroll History"
        ButtonTool320.SharedPropsInternal.Caption = "Payroll Reports"
        ButtonTool321.SharedPropsInternal.Caption = "Debit Cards"
        ButtonTool322.SharedPropsInternal.Caption = "Export PINs"
        ButtonTool323.SharedPropsInternal.Caption = "Selridex Import"
        PopupMenuTool57.SharedPropsInternal.Caption = "Debit Cards"
        PopupMenuTool57.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool324, ButtonTool325, ButtonTool326})
        ButtonTool327.SharedPropsInternal.Caption = "Account Inquiry"
        ButtonTool328.SharedPropsInternal.Caption = "Reports"
        ButtonTool329.SharedPropsInternal.Caption = "Maintenance Timer"
        ButtonTool330.SharedPropsInternal.Caption = "Minute Timer"
        PopupMenuTool58.SharedPropsInternal.Caption = "Picker Tracking"
        PopupMenuTool58.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool331, ButtonTool332})
        ButtonTool333.SharedPropsInternal.Caption = "Assign Orders"
        ButtonTool334.SharedPropsInternal.Caption = "Reports"
        ButtonTool335.SharedPropsInternal.Caption = "ADOC Import"
        PopupMenuTool59.SharedPropsInternal.Caption = "Petty Cash"
        PopupMenuTool59.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool336, ButtonTool337, ButtonTool338})
        PopupMenuTool60.SharedPropsInternal.Caption = "Count"
        ButtonTool339.SharedPropsInternal.Caption = "Count"
        ButtonTool340.SharedPropsInternal.Caption = "Reports"
        ButtonTool341.SharedPropsInternal.Caption = "PRITANIX Reports"
        ButtonTool342.SharedPropsInternal.Caption = "Preferences"
        ButtonTool343.SharedPropsInternal.Caption = "Assignment Edit"
        PopupMenuTool61.SharedPropsInternal.Caption = "Tags"
        PopupMenuTool61.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool344, ButtonTool345, ButtonTool346, ButtonTool347})
        ButtonTool348.SharedPropsInternal.Caption = "Edit Tags"
        ButtonTool349.SharedPropsInternal.Caption = "Tag Transactions"
        ButtonTool350.SharedPropsInternal.Caption = "ICS Kiosk Export"
        ButtonTool351.SharedPropsInternal.Caption = "Odyssey Import"
        ButtonTool351.SharedPropsInternal.Category = "Residents"
        ButtonTool352.SharedPropsInternal.Caption = "Weltarex Import"
        ButtonTool353.SharedPropsInternal.Caption = "Bondsmen"
        ButtonTool354.SharedPropsInternal.Caption = "ISBA Reporting"
        ButtonTool355.SharedPropsInternal.Caption = "VisionAir Import"
        ButtonTool356.SharedPropsInternal.Caption = "Work Release Load"
        ButtonTool357.SharedPropsInternal.Caption = "Payment Method Test"
        ButtonTool358.SharedPropsInternal.Caption = "Import TRIP Response"
        ButtonTool359.SharedPropsInternal.Caption = "Import SDC Files"
        ButtonTool359.SharedPropsInternal.Category = "Import SDC Files"
        ButtonTool360.SharedPropsInternal.Caption = "Inventory Import"
        ButtonTool361.SharedPropsInternal.Caption = "Export Resident Balances"
        PopupMenuTool62.SharedPropsInternal.Caption = "Visitation"
        PopupMenuTool62.SharedPropsInternal.Category = "Visitation"
        PopupMenuTool62.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool362, ButtonTool363, ButtonTool364})
        ButtonTool365.SharedPropsInternal.Caption = "Edit Visitors"
        ButtonTool365.SharedPropsInternal.Category = "Visitation"
        ButtonTool366.SharedPropsInternal.Caption = "Visitation Reports"
        ButtonTool366.SharedPropsInternal.Category = "Visitation"
        ButtonTool367.SharedPropsInternal.Caption = "Group Restriction Assign"
        ButtonTool368.SharedPropsInternal.Caption = "Tag Remittance"
        ButtonTool369.SharedPropsInternal.Caption = "Tag Reports"
        ButtonTool370.SharedPropsInternal.Caption = "Inmate Visit Reports"
        ButtonTool371.SharedPropsInternal.Caption = "Electronic Monitoring and Supervision Reports"
        ButtonTool371.SharedPropsInternal.Category = "Residents"
        ButtonTool372.SharedPropsInternal.Caption = "Property Kits"
        ButtonTool372.SharedPropsInternal.Category = "Property"
        PopupMenuTool63.SharedPropsInternal.Caption = "Smart Cards"
        PopupMenuTool63.SharedPropsInternal.Category = "Smart Cards"
        PopupMenuTool63.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool373, ButtonTool374})
        ButtonTool375.SharedPropsInternal.Caption = "Card Inquiry"
        ButtonTool375.SharedPropsInternal.Category = "Smart Cards"
        ButtonTool376.SharedPropsInternal.Caption = "Found Card"
        ButtonTool377.SharedPropsInternal.Caption = "Verify Orders-Officer"
        ButtonTool377.SharedPropsInternal.Category = "Inventory"
        ButtonTool378.SharedPropsInternal.Caption = "Import Inventory Products"
        ButtonTool379.SharedPropsInternal.Caption = "Generate Random Preorders"
        ButtonTool380.SharedPropsInternal.Caption = "Import Standard Vendor Products"
        ButtonTool381.SharedPropsInternal.Caption = "Export Credits"
        ButtonTool382.SharedPropsInternal.Caption = "Toggle CC Test"
        ButtonTool383.SharedPropsInternal.Caption = "Admin Options"
        ButtonTool383.SharedPropsInternal.Category = "Program"
        ButtonTool384.SharedPropsInternal.Caption = "Test Block Orders"
        ButtonTool384.SharedPropsInternal.Category = "Testing"
        ButtonTool385.SharedPropsInternal.Caption = "Toggle Force Collect Posting"
        ButtonTool386.SharedPropsInternal.Caption = "Import Credit Reasons"
        ButtonTool387.SharedPropsInternal.Caption = "Edit Deductions"
        ButtonTool388.SharedPropsInternal.Caption = "Receive And Bill"
        ButtonTool388.SharedPropsInternal.Category = "Transact"
        ButtonTool389.SharedPropsInternal.Caption = "Create Giftcard Transaction"
        ButtonTool390.SharedPropsInternal.Caption = "Resident Web Export"
        ButtonTool391.SharedPropsInternal.Caption = "Lockdown Help Portal"
        ButtonTool392.SharedPropsInternal.Caption = "Resident XML Export"
        PopupMenuTool64.SharedPropsInternal.Caption = "Vending Machines"
        PopupMenuTool64.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool393, ButtonTool394})
        ButtonTool395.SharedPropsInternal.Caption = "Edit Locations"
        ButtonTool396.SharedPropsInternal.Caption = "Location Reports"
        ButtonTool396.SharedPropsInternal.Category = "Reports"
        ButtonTool397.SharedPropsInternal.Caption = "Location Reports"
        ButtonTool397.SharedPropsInternal.Category = "Reports"
        ButtonTool398.SharedPropsInternal.Caption = "Create Vend Request"
        ButtonTool398.SharedPropsInternal.Category = "Testing"
        ButtonTool399.SharedPropsInternal.Caption = "Edit Groups"
        ButtonTool400.SharedPropsInternal.Caption = "Transaction Photo Browser"
        ButtonTool401.SharedPropsInternal.Caption = "WR Card Activity"
        PopupMenuTool65.SharedPropsInternal.Caption = "Abandoned Account Forfeitures"
        PopupMenuTool65.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool402, ButtonTool403})
        ButtonTool404.SharedPropsInternal.Caption = "Forfeiture Collection"
        ButtonTool405.SharedPropsInternal.Caption = "Forfeiture Disbursement"
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, PopupMenuTool12, PopupMenuTool18, PopupMenuTool21, ButtonTool45, PopupMenuTool22, ButtonTool47, PopupMenuTool26, PopupMenuTool27, ButtonTool52, ButtonTool53, ButtonTool54, PopupMenuTool28, PopupMenuTool29, ButtonTool61, PopupMenuTool34, ButtonTool67, ButtonTool68, ButtonTool69, ButtonTool70, ButtonTool71, ButtonTool72, ButtonTool73, ButtonTool74, ButtonTool75, ButtonTool76, ButtonTool77, ButtonTool78, ButtonTool79, ButtonTool80, ButtonTool81, ButtonTool82, ButtonTool83, ButtonTool84, ButtonTool85, PopupMenuTool35, ButtonTool91, ButtonTool92, PopupMenuTool36, ButtonTool111, ButtonTool112, ButtonTool113, ButtonTool114, ButtonTool115, ButtonTool116, ButtonTool117, PopupMenuTool37, PopupMenuTool41, ButtonTool132, ButtonTool133, ButtonTool134, ButtonTool135, ButtonTool136, ButtonTool137, ButtonTool138, ButtonTool139, ButtonTool140, PopupMenuTool42, ButtonTool161, ButtonTool162, ButtonTool163, ButtonTool164, ButtonTool165, ButtonTool166, ButtonTool167, PopupMenuTool43, ButtonTool179, ButtonTool180, ButtonTool181, ButtonTool182, ButtonTool183, ButtonTool184, ButtonTool185, ButtonTool186, ButtonTool187, ButtonTool188, PopupMenuTool46, PopupMenuTool47, ButtonTool199, ButtonTool200, ButtonTool201, ButtonTool202, ButtonTool203, ButtonTool204, ButtonTool205, PopupMenuTool48, ButtonTool208, ButtonTool209, ButtonTool210, ButtonTool211, PopupMenuTool49, ButtonTool214, ButtonTool215, ButtonTool216, ButtonTool217, ButtonTool218, ButtonTool219, ButtonTool220, ButtonTool221, ButtonTool222, ButtonTool223, ButtonTool224, ButtonTool225, PopupMenuTool50, ButtonTool229, ButtonTool230, ButtonTool231, ButtonTool232, ButtonTool233, ButtonTool234, ButtonTool235, ButtonTool236, ButtonTool237, ButtonTool238, ButtonTool239, ButtonTool240, ButtonTool241, ButtonTool242, ButtonTool243, ButtonTool244, ButtonTool245, ButtonTool246, ButtonTool247, ButtonTool248, ButtonTool249, ButtonTool250, ButtonTool251, ButtonTool252, ButtonTool253, ButtonTool254, ButtonTool255, ButtonTool256, ButtonTool257, ButtonTool258, ButtonTool259, ButtonTool260, PopupMenuTool51, ButtonTool269, ButtonTool270, PopupMenuTool53, ButtonTool277, ButtonTool278, ButtonTool279, PopupMenuTool54, ButtonTool285, ButtonTool286, ButtonTool287, ButtonTool288, ButtonTool289, ButtonTool290, PopupMenuTool55, ButtonTool296, ButtonTool297, ButtonTool298, ButtonTool299, PopupMenuTool56, ButtonTool306, ButtonTool307, ButtonTool308, ButtonTool309, ButtonTool310, ButtonTool311, ButtonTool312, ButtonTool313, ButtonTool314, ButtonTool315, ButtonTool316, ButtonTool317, ButtonTool318, ButtonTool319, ButtonTool320, ButtonTool321, ButtonTool322, ButtonTool323, PopupMenuTool57, ButtonTool327, ButtonTool328, ButtonTool329, ButtonTool330, PopupMenuTool58, ButtonTool333, ButtonTool334, ButtonTool335, PopupMenuTool59, PopupMenuTool60, ButtonTool339, ButtonTool340, ButtonTool341, ButtonTool342, ButtonTool343, PopupMenuTool61, ButtonTool348, ButtonTool349, ButtonTool350, ButtonTool351, ButtonTool352, ButtonTool353, ButtonTool354, ButtonTool355, ButtonTool356, ButtonTool357, ButtonTool358, ButtonTool359, ButtonTool360, ButtonTool361, PopupMenuTool62, ButtonTool365, ButtonTool366, ButtonTool367, ButtonTool368, ButtonTool369, ButtonTool370, ButtonTool371, ButtonTool372, PopupMenuTool63, ButtonTool375, ButtonTool376, ButtonTool377, ButtonTool378, ButtonTool379, ButtonTool380, ButtonTool381, ButtonTool382, ButtonTool383, ButtonTool384, ButtonTool385, ButtonTool386, ButtonTool387, ButtonTool388, ButtonTool389, ButtonTool390, ButtonTool391, ButtonTool392, PopupMenuTool64, ButtonTool395, ButtonTool396, ButtonTool397, ButtonTool398, ButtonTool399, ButtonTool400, ButtonTool401, PopupMenuTool65, ButtonTool404, ButtonTool405})
        '
        '_Form1_Toolbars_Dock_Area_Right
        '
        Me._Form1_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Form1_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.White
        Me._Form1_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Form1_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me._Form1_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(790, 71)
        Me._Form1_Toolbars_Dock_Area_Right.Name = "_Form1_Toolbars_Dock_Area_Right"
        Me._Form1_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 477)
        Me._Form1_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Form1_Toolbars_Dock_Area_Top
        '
        Me._Form1_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Form1_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.White
        Me._Form1_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Form1_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me._Form1_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Form1_Toolbars_Dock_Area_Top.Name = "_Form1_Toolbars_Dock_Area_Top"
        Me._Form1_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(790, 71)
        Me._Form1_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Form1_Toolbars_Dock_Area_Bottom
        '
        Me._Form1_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Form1_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.White
        Me._Form1_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Form1_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me._Form1_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 548)
        Me._Form1_Toolbars_Dock_Area_Bottom.Name = "_Form1_Toolbars_Dock_Area_Bottom"
        Me._Form1_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(790, 0)
        Me._Form1_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraExplorerBar1
        '
        Me.UltraExplorerBar1.AcceptsFocus = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraExplorerBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UltraExplorerBar1.AnimationEnabled = False
        Me.UltraExplorerBar1.AnimationSpeed = CType(2, Infragistics.Win.UltraWinExplorerBar.AnimationSpeed)
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance14.BackGradientAlignment = CType(2, Infragistics.Win.GradientAlignment)
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraExplorerBar1.Appearance = Appearance14
        Me.UltraExplorerBar1.BorderStyle = CType(9, Infragistics.Win.UIElementBorderStyle)
        Me.UltraExplorerBar1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        UltraExplorerBarItem1.Key = "EditInmate"
        Appearance15.Image = CType(resources.GetObject("Appearance12.Image"), Object)
        UltraExplorerBarItem1.Settings.AppearancesLarge.Appearance = Appearance15
        Appearance16.Image = My.Resources.Resources.user1_24
        UltraExplorerBarItem1.Settings.AppearancesSmall.Appearance = Appearance16
        UltraExplorerBarItem1.Text = "Edit Accounts"
        UltraExplorerBarItem2.Key = "ResidentHousing"
        Appearance17.Image = CType(resources.GetObject("Appearance14.Image"), Object)
        UltraExplorerBarItem2.Settings.AppearancesLarge.Appearance = Appearance17
        Appearance18.Image = My.Resources.Resources.houses24
        UltraExplorerBarItem2.Settings.AppearancesSmall.Appearance = Appearance18
        UltraExplorerBarItem2.Text = "Housing"
        UltraExplorerBarItem3.Key = "IndigentPacks"
        Appearance19.Image = CType(resources.GetObject("Appearance16.Image"), Object)
        UltraExplorerBarItem3.Settings.AppearancesLarge.Appearance = Appearance19
        Appearance20.Image = My.Resources.Resources.product2_24
        UltraExplorerBarItem3.Settings.AppearancesSmall.Appearance = Appearance20
        UltraExplorerBarItem3.Text = "Indigent Packs"
        UltraExplorerBarItem3.Visible = False
        UltraExplorerBarItem4.Key = "InmateTransfer"
        Appearance21.Image = CType(resources.GetObject("Appearance18.Image"), Object)
        UltraExplorerBarItem4.Settings.AppearancesLarge.Appearance = Appearance21
        Appearance22.Image = My.Resources.Resources.minibus_white24
        UltraExplorerBarItem4.Settings.AppearancesSmall.Appearance = Appearance22
        UltraExplorerBarItem4.Text = "Transfers"
        UltraExplorerBarItem4.Visible = False
        UltraExplorerBarItem5.Key = "Resident Reports"
        Appearance23.Image = My.Resources.Resources.text24
        UltraExplorerBarItem5.Settings.AppearancesSmall.Appearance = Appearance23
        UltraExplorerBarItem5.Text = "Reports"
        UltraExplorerBarItem6.Key = "PreBooking"
        Appearance24.Image = My.Resources.Resources.hand_money24
        UltraExplorerBarItem6.Settings.AppearancesSmall.Appearance = Appearance24
        UltraExplorerBarItem6.Text = "Pre-Booking"
        UltraExplorerBarGroup1.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem1, UltraExplorerBarItem2, UltraExplorerBarItem3, UltraExplorerBarItem4, UltraExplorerBarItem5, UltraExplorerBarItem6})
        UltraExplorerBarGroup1.Key = "Residents"
        Appearance25.Image = My.Resources.Resources.id_cards48
        UltraExplorerBarGroup1.Settings.AppearancesLarge.Appearance = Appearance25
        Appearance26.Image = CType(resources.GetObject("Appearance23.Image"), Object)
        UltraExplorerBarGroup1.Settings.AppearancesLarge.HeaderAppearance = Appearance26
        UltraExplorerBarGroup1.Settings.Style = CType(2, Infragistics.Win.UltraWinExplorerBar.GroupStyle)
        UltraExplorerBarGroup1.Text = "Residents"
        UltraExplorerBarGroup2.Expanded = False
        UltraExplorerBarItem7.Key = "Receive Money"
        Appearance27.Image = My.Resources.Resources.money_envelope24
        UltraExplorerBarItem7.Settings.AppearancesSmall.Appearance = Appearance27
        UltraExplorerBarItem7.Text = "Receive Money"
        UltraExplorerBarItem8.Key = "Billing"
        Appearance28.Image = My.Resources.Resources.note24
        UltraExplorerBarItem8.Settings.AppearancesSmall.Appearance = Appearance28
        UltraExplorerBarItem8.Text = "Billing"
        UltraExplorerBarItem9.Key = "Write Checks"
        Appearance29.Image = CType(resources.GetObject("Appearance26.Image"), Object)
        UltraExplorerBarItem9.Settings.AppearancesSmall.Appearance = Appearance29
        UltraExplorerBarItem9.Text = "Write Checks"
        UltraExplorerBarItem10.Key = "Fix Mistakes"
        Appearance30.Image = My.Resources.Resources.band_aid24
        UltraExplorerBarItem10.Settings.AppearancesSmall.Appearance = Appearance30
        UltraExplorerBarItem10.Text = "Fix Mistakes"
        UltraExplorerBarItem11.Key = "Receive And Bill"
        Appearance31.Image = My.Resources.Resources.note_money_envelope24
        UltraExplorerBarItem11.Settings.AppearancesSmall.Appearance = Appearance31
        UltraExplorerBarItem11.Text = "Receive & Bill"
        UltraExplorerBarGroup2.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem7, UltraExplorerBarItem8, UltraExplorerBarItem9, UltraExplorerBarItem10, UltraExplorerBarItem11})
        Appearance32.Image = CType(resources.GetObject("Appearance29.Image"), Object)
        UltraExplorerBarGroup2.ItemSettings.AppearancesLarge.Appearance = Appearance32
        UltraExplorerBarGroup2.Key = "Transactions"
        Appearance33.Image = My.Resources.Resources.money2_48
        UltraExplorerBarGroup2.Settings.AppearancesLarge.HeaderAppearance = Appearance33
        UltraExplorerBarGroup2.Settings.MaxLines = 1
        UltraExplorerBarGroup2.Text = "Transactions"
        UltraExplorerBarGroup3.Expanded = False
        UltraExplorerBarItem12.Key = "Cash Drawer"
        Appearance34.Image = CType(resources.GetObject("Appearance31.Image"), Object)
        UltraExplorerBarItem12.Settings.AppearancesLarge.Appearance = Appearance34
        Appearance35.Image = My.Resources.Resources.cashier24
        UltraExplorerBarItem12.Settings.AppearancesSmall.Appearance = Appearance35
        UltraExplorerBarItem12.Text = "Cash Drawer"
        UltraExplorerBarItem13.Key = "Make Deposit"
        Appearance36.Image = My.Resources.Resources.moneybag_dollar24
        UltraExplorerBarItem13.Settings.AppearancesSmall.Appearance = Appearance36
        UltraExplorerBarItem13.Text = "Make Deposit"
        UltraExplorerBarItem14.Key = "Checkbook"
        Appearance37.Image = CType(resources.GetObject("Appearance34.Image"), Object)
        UltraExplorerBarItem14.Settings.AppearancesLarge.Appearance = Appearance37
        Appearance38.Image = My.Resources.Resources.wallet_open24
        UltraExplorerBarItem14.Settings.AppearancesSmall.Appearance = Appearance38
        UltraExplorerBarItem14.Text = "Checkbook"
        UltraExplorerBarGroup3.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem12, UltraExplorerBarItem13, UltraExplorerBarItem14})
        UltraExplorerBarGroup3.Key = "Banking"
        Appearance39.Image = My.Resources.Resources.safe_48
        UltraExplorerBarGroup3.Settings.AppearancesLarge.HeaderAppearance = Appearance39
        UltraExplorerBarGroup3.Text = "Banking"
        UltraExplorerBarGroup4.Expanded = False
        UltraExplorerBarItem15.Key = "Edit Orders"
        Appearance40.Image = CType(resources.GetObject("Appearance37.Image"), Object)
        UltraExplorerBarItem15.Settings.AppearancesLarge.Appearance = Appearance40
        Appearance41.Image = My.Resources.Resources.shoppingcart24
        UltraExplorerBarItem15.Settings.AppearancesSmall.Appearance = Appearance41
        UltraExplorerBarItem15.Text = "Edit Orders"
        UltraExplorerBarItem16.Key = "Credit Orders"
        Appearance42.Image = My.Resources.Resources.shoppingcartcredit24
        UltraExplorerBarItem16.Settings.AppearancesSmall.Appearance = Appearance42
        UltraExplorerBarItem16.Text = "Credit Orders"
        UltraExplorerBarItem17.Key = "Invoice Reports"
        Appearance43.Image = CType(resources.GetObject("Appearance40.Image"), Object)
        UltraExplorerBarItem17.Settings.AppearancesLarge.Appearance = Appearance43
        Appearance44.Image = My.Resources.Resources.text24
        UltraExplorerBarItem17.Settings.AppearancesSmall.Appearance = Appearance44
        UltraExplorerBarItem17.Text = "Reports"
        UltraExplorerBarItem18.Key = "Menus"
        Appearance45.Image = My.Resources.Resources.text24
        UltraExplorerBarItem18.Settings.AppearancesSmall.Appearance = Appearance45
        UltraExplorerBarItem18.Text = "Menus"
        UltraExplorerBarGroup4.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem15, UltraExplorerBarItem16, UltraExplorerBarItem17, UltraExplorerBarItem18})
        UltraExplorerBarGroup4.Key = "Orders"
        Appearance46.Image = My.Resources.Resources.shoppingcart48
        UltraExplorerBarGroup4.Settings.AppearancesLarge.HeaderAppearance = Appearance46
        UltraExplorerBarGroup4.Text = "Orders"
        UltraExplorerBarGroup5.Key = "Medical"
        Appearance47.Image = My.Resources.Resources.first_aid_box48
        UltraExplorerBarGroup5.Settings.AppearancesLarge.HeaderAppearance = Appearance47
        UltraExplorerBarGroup5.Text = "Medical"
        UltraExplorerBarGroup5.Visible = False
        UltraExplorerBarGroup6.Expanded = False
        UltraExplorerBarItem19.Key = "INVSites"
        Appearance48.Image = My.Resources.Resources.factory24
        UltraExplorerBarItem19.Settings.AppearancesSmall.Appearance = Appearance48
        UltraExplorerBarItem19.Text = "Sites"
        UltraExplorerBarItem20.Key = "INVSiteOrders"
        Appearance49.Image = My.Resources.Resources.shoppingcart24
        UltraExplorerBarItem20.Settings.AppearancesSmall.Appearance = Appearance49
        UltraExplorerBarItem20.Text = "Orders"
        UltraExplorerBarItem21.Key = "INVSitePrices"
        Appearance50.Image = My.Resources.Resources.currency_dollar24
        UltraExplorerBarItem21.Settings.AppearancesSmall.Appearance = Appearance50
        UltraExplorerBarItem21.Text = "Prices"
        UltraExplorerBarItem22.Key = "INVSiteReports"
        Appearance51.Image = My.Resources.Resources.text24
        UltraExplorerBarItem22.Settings.AppearancesSmall.Appearance = Appearance51
        UltraExplorerBarItem22.Text = "Invoices"
        UltraExplorerBarGroup6.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem19, UltraExplorerBarItem20, UltraExplorerBarItem21, UltraExplorerBarItem22})
        UltraExplorerBarGroup6.Key = "Customers"
        Appearance52.Image = My.Resources.Resources.users2_48
        UltraExplorerBarGroup6.Settings.AppearancesLarge.HeaderAppearance = Appearance52
        UltraExplorerBarGroup6.Text = "Customer"
        UltraExplorerBarGroup7.Expanded = False
        UltraExplorerBarItem23.Key = "Products"
        Appearance53.Image = CType(resources.GetObject("Appearance50.Image"), Object)
        UltraExplorerBarItem23.Settings.AppearancesLarge.Appearance = Appearance53
        Appearance54.Image = My.Resources.Resources.product2_24
        UltraExplorerBarItem23.Settings.AppearancesSmall.Appearance = Appearance54
        UltraExplorerBarItem23.Text = "Products"
        UltraExplorerBarItem24.Key = "INVPurchase"
        Appearance55.Image = CType(resources.GetObject("Appearance52.Image"), Object)
        UltraExplorerBarItem24.Settings.AppearancesLarge.Appearance = Appearance55
        Appearance56.Image = My.Resources.Resources.package_add24
        UltraExplorerBarItem24.Settings.AppearancesSmall.Appearance = Appearance56
        UltraExplorerBarItem24.Text = "Purchase"
        UltraExplorerBarItem25.Key = "INVReceive"
        Appearance57.Image = CType(resources.GetObject("Appearance54.Image"), Object)
        UltraExplorerBarItem25.Settings.AppearancesLarge.Appearance = Appearance57
        Appearance58.Image = My.Resources.Resources.box_24
        UltraExplorerBarItem25.Settings.AppearancesSmall.Appearance = Appearance58
        UltraExplorerBarItem25.Text = "Receive"
        UltraExplorerBarItem26.Key = "InventoryAdjust"
        Appearance59.Image = CType(resources.GetObject("Appearance56.Image"), Object)
        UltraExplorerBarItem26.Settings.AppearancesLarge.Appearance = Appearance59
        Appearance60.Image = My.Resources.Resources.up_down24
        UltraExplorerBarItem26.Settings.AppearancesSmall.Appearance = Appearance60
        UltraExplorerBarItem26.Text = "Adjust"
        UltraExplorerBarItem27.Key = "InventoryReports"
        Appearance61.Image = CType(resources.GetObject("Appearance58.Image"), Object)
        UltraExplorerBarItem27.Settings.AppearancesLarge.Appearance = Appearance61
        Appearance62.Image = My.Resources.Resources.text24
        UltraExplorerBarItem27.Settings.AppearancesSmall.Appearance = Appearance62
        UltraExplorerBarItem27.Text = "Reports"
        UltraExplorerBarGroup7.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem23, UltraExplorerBarItem24, UltraExplorerBarItem25, UltraExplorerBarItem26, UltraExplorerBarItem27})
        UltraExplorerBarGroup7.Key = "Inventory"
        Appearance63.Image = CType(resources.GetObject("Appearance60.Image"), Object)
        UltraExplorerBarGroup7.Settings.AppearancesLarge.Appearance = Appearance63
        Appearance64.Image = My.Resources.Resources.package48
        UltraExplorerBarGroup7.Settings.AppearancesLarge.HeaderAppearance = Appearance64
        UltraExplorerBarGroup7.Text = "Inventory"
        Me.UltraExplorerBar1.Groups.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup() {UltraExplorerBarGroup1, UltraExplorerBarGroup2, UltraExplorerBarGroup3, UltraExplorerBarGroup4, UltraExplorerBarGroup5, UltraExplorerBarGroup6, UltraExplorerBarGroup7})
        Me.UltraExplorerBar1.GroupSettings.AllowDrag = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraExplorerBar1.GroupSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraExplorerBar1.GroupSettings.AllowItemDrop = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraExplorerBar1.GroupSettings.AllowItemUncheck = Infragistics.Win.DefaultableBoolean.[False]
        Appearance65.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Appearance65.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance65.BorderColor = System.Drawing.Color.White
        Me.UltraExplorerBar1.GroupSettings.AppearancesSmall.Appearance = Appearance65
        Appearance66.BackColor = System.Drawing.Color.White
        Appearance66.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(240, Byte), Integer))
        Appearance66.BackGradientAlignment = CType(1, Infragistics.Win.GradientAlignment)
        Appearance66.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance66.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.UltraExplorerBar1.GroupSettings.AppearancesSmall.HeaderAppearance = Appearance66
        Appearance67.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.UltraExplorerBar1.GroupSettings.AppearancesSmall.HeaderHotTrackAppearance = Appearance67
        Me.UltraExplorerBar1.GroupSettings.BorderStyleItemArea = CType(4, Infragistics.Win.UIElementBorderStyle)
        Me.UltraExplorerBar1.GroupSpacing = 35
        Me.UltraExplorerBar1.ImageSizeLarge = New System.Drawing.Size(48, 48)
        Me.UltraExplorerBar1.ImageSizeSmall = New System.Drawing.Size(24, 24)
        Me.UltraExplorerBar1.ItemSettings.AllowDragCopy = CType(1, Infragistics.Win.UltraWinExplorerBar.ItemDragStyle)
        Me.UltraExplorerBar1.ItemSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
        Appearance68.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Appearance68.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance68.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.UltraExplorerBar1.ItemSettings.AppearancesSmall.Appearance = Appearance68
        Appearance69.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.UltraExplorerBar1.ItemSettings.AppearancesSmall.HotTrackAppearance = Appearance69
        Me.UltraExplorerBar1.Location = New System.Drawing.Point(0, 0)
        Me.UltraExplorerBar1.Margins.Left = 12
        Me.UltraExplorerBar1.Margins.Right = 12
        Me.UltraExplorerBar1.Name = "UltraExplorerBar1"
        Appearance70.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        ScrollBarLook1.Appearance = Appearance70
        Me.UltraExplorerBar1.ScrollBarLook = ScrollBarLook1
        Me.UltraExplorerBar1.ShowDefaultContextMenu = False
        Me.UltraExplorerBar1.Size = New System.Drawing.Size(184, 521)
        Me.UltraExplorerBar1.StateButtonCheckStyle = CType(1, Infragistics.Win.UltraWinExplorerBar.StateButtonCheckStyle)
        Me.UltraExplorerBar1.TabIndex = 10
        Me.UltraExplorerBar1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraExplorerBar1.ViewStyle = CType(2, Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarViewStyle)
        '
        'Form1_Fill_Panel
        '
        Me.Form1_Fill_Panel.BackColor = System.Drawing.Color.White
        Me.Form1_Fill_Panel.Controls.Add(Me.UltraExplorerBar1)
        Me.Form1_Fill_Panel.Controls.Add(Me.MainPanel)
        Me.Form1_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Form1_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Form1_Fill_Panel.Location = New System.Drawing.Point(0, 71)
        Me.Form1_Fill_Panel.Name = "Form1_Fill_Panel"
        Me.Form1_Fill_Panel.Size = New System.Drawing.Size(790, 477)
        Me.Form1_Fill_Panel.TabIndex = 12
        '
        'MainPanel
        '
        Me.MainPanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MainPanel.BackColor = System.Drawing.Color.GhostWhite
        Me.MainPanel.Controls.Add(Me.UcMainStatus1)
        Me.MainPanel.Location = New System.Drawing.Point(184, 0)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(606, 477)
        Me.MainPanel.TabIndex = 21
        '
        'UcMainStatus1
        '
        Me.UcMainStatus1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UcMainStatus1.BackColor = System.Drawing.Color.White
        Me.UcMainStatus1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UcMainStatus1.Location = New System.Drawing.Point(0, 0)
        Me.UcMainStatus1.Name = "UcMainStatus1"
        Me.UcMainStatus1.Size = New System.Drawing.Size(606, 477)
        Me.UcMainStatus1.TabIndex = 20
        '
        'UltraGridBagLayoutManager1
        '
        Me.UltraGridBagLayoutManager1.ContainerControl = Me
        Me.UltraGridBagLayoutManager1.ExpandToFitWidth = True
        Me.UltraGridBagLayoutManager1.Margins.Bottom = 50
        '
        'UltraDataSource1
        '
        UltraDataBand6.Columns.AddRange(New Object() {UltraDataColumn6, UltraDataColumn7, UltraDataColumn8})
        UltraDataBand5.ChildBands.AddRange(New Object() {UltraDataBand6})
        UltraDataBand4.ChildBands.AddRange(New Object() {UltraDataBand5})
        UltraDataBand4.Columns.AddRange(New Object() {UltraDataColumn9})
        Me.UltraDataSource1.Band.ChildBands.AddRange(New Object() {UltraDataBand4})
        UltraDataColumn10.DataType = GetType(Decimal)
        UltraDataColumn10.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.UltraDataSource1.Band.Columns.AddRange(New Object() {UltraDataColumn10})
        '
        'EP1
        '
        Me.EP1.ContainerControl = Me
        Me.EP1.Icon = CType(resources.GetObject("EP1.Icon"), System.Drawing.Icon)
        '
        'timTransactionMonitor
        '
        Me.timTransactionMonitor.Interval = 10000
        '
        'timMaintenance
        '
        Me.timMaintenance.Enabled = True
        Me.timMaintenance.Interval = 600000
        '
        'timMinute
        '
        Me.timMinute.Enabled = True
        Me.timMinute.Interval = 60000
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "Lockdown"
        '
        'UltraToolbarsDockArea1
        '
        Me.UltraToolbarsDockArea1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.UltraToolbarsDockArea1.BackColor = System.Drawing.Color.White
        Me.UltraToolbarsDockArea1.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me.UltraToolbarsDockArea1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraToolbarsDockArea1.Location = New System.Drawing.Point(0, 548)
        Me.UltraToolbarsDockArea1.Name = "UltraToolbarsDockArea1"
        Me.UltraToolbarsDockArea1.Size = New System.Drawing.Size(790, 0)
        Me.UltraToolbarsDockArea1.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsDockArea2
        '
        Me.UltraToolbarsDockArea2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.UltraToolbarsDockArea2.BackColor = System.Drawing.Color.White
        Me.UltraToolbarsDockArea2.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me.UltraToolbarsDockArea2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraToolbarsDockArea2.Location = New System.Drawing.Point(0, 71)
        Me.UltraToolbarsDockArea2.Name = "UltraToolbarsDockArea2"
        Me.UltraToolbarsDockArea2.Size = New System.Drawing.Size(0, 477)
        Me.UltraToolbarsDockArea2.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsDockArea3
        '
        Me.UltraToolbarsDockArea3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.UltraToolbarsDockArea3.BackColor = System.Drawing.Color.White
        Me.UltraToolbarsDockArea3.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me.UltraToolbarsDockArea3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UltraToolbarsDockArea3.Location = New System.Drawing.Point(790, 71)
        Me.UltraToolbarsDockArea3.Name = "UltraToolbarsDockArea3"
        Me.UltraToolbarsDockArea3.Size = New System.Drawing.Size(0, 477)
        Me.UltraToolbarsDockArea3.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 15)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(790, 564)
        Me.Controls.Add(Me.Form1_Fill_Panel)
        Me.Controls.Add(Me.UltraToolbarsDockArea3)
        Me.Controls.Add(Me._Form1_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._Form1_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me.UltraToolbarsDockArea2)
        Me.Controls.Add(Me.UltraToolbarsDockArea1)
        Me.Controls.Add(Me._Form1_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me.UltraStatusBar1)
        Me.Controls.Add(Me._Form1_Toolbars_Dock_Area_Top)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LOCKDOWN Resident Banking"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.UltraDataSource2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraStatusBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraExplorerBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Form1_Fill_Panel.ResumeLayout(False)
        Me.MainPanel.ResumeLayout(False)
        CType(Me.UltraGridBagLayoutManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraDataSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EP1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
