Imports System.Drawing.Printing
Imports GrapeCity.ActiveReports
Imports libLockdown
Imports libLockdown.Globals

''' <summary>
''' Shows a report in the report viewer screen or prints it, and prints the receipts and checks
''' of posted transactions. The reports' shared header and footer styling lives here too.
''' </summary>
Public Module modPrinting

    ''' <summary>The same values as libLockdown's ViewPrintEnum.</summary>
    Public Enum ViewPrintEnum
        View = 0
        Print = 1
    End Enum

    Public Enum enumSortType
        Name_Sort
        Housing_Sort
    End Enum

    Public Enum enumIncludeFunds
        Include_Funds
        Exclude_Funds
    End Enum

    Public Enum enumTrialBalancePeriod
        Normal
        Year_To_Date
    End Enum

    ''' <summary>
    ''' Copies of 0 or less (or False, as some callers pass) keep the printer's own count; an
    ''' empty PrinterName prints on the user's default printer. Copies is an Object so that a
    ''' printer name followed by False still picks this form rather than the one below.
    ''' </summary>
    Public Sub ShowReport(ByVal Destination As ViewPrintEnum, ByVal Report As SectionReport, Optional ByVal PrinterName As String = "", Optional ByVal Copies As Object = 1)
        ShowReport(Destination, Report, False, False, PrinterName, CInt(Copies))
    End Sub

    ''' <summary>
    ''' View runs the report into the report viewer screen. Print runs it and sends its pages to
    ''' PrinterName, else to the printer the caller set on the report, else to the user's default
    ''' printer; ShowPrintDialog lets the user choose the printer first, ShowPrintProgress shows
    ''' the pages as they go out.
    ''' </summary>
    Public Sub ShowReport(ByVal Destination As ViewPrintEnum, ByVal Report As SectionReport, ByVal ShowPrintDialog As Boolean, ByVal ShowPrintProgress As Boolean, Optional ByVal PrinterName As String = "", Optional ByVal Copies As Integer = 1)
        If Destination = ViewPrintEnum.View Then
            TFGlobals.MainForm.ViewReport(Report)
            Exit Sub
        End If
        Try
            Dim Printer As PrintDocument = Report.Document.Printer
            If PrinterName Is Nothing Then PrinterName = ""
            If PrinterName.Trim.Length = 0 AndAlso Printer.PrinterSettings.PrinterName = New PrinterSettings().PrinterName Then PrinterName = GlobalSettings.UserOptions.DefaultPrinterName
            If PrinterName.Trim.Length > 0 AndAlso Not Printer.PrinterSettings.PrinterName = PrinterName.Trim Then Printer.PrinterSettings.PrinterName = PrinterName.Trim
            If Copies > 0 Then Printer.PrinterSettings.Copies = CShort(Copies)
            Printer.DocumentName = Report.Document.Name
            If ShowPrintDialog Then
                Using dlg As New PrintDialog With {.Document = Printer, .UseEXDialog = True}
                    If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
                End Using
            End If
            If Not ShowPrintProgress Then Printer.PrintController = New StandardPrintController
            Report.Run()
            Printer.Print()
        Catch ex As Exception
            MsgBoxLog("Error printing report " & Report.Document.Name, ErrorMsgType.PopupError, "", ex.Message, ex)
        End Try
    End Sub

    ''' <summary>Points the system's default printer back at the user's default printer, where one is set.</summary>
    Public Sub RestoreDefaultPrinter()
        Dim Name As String = GlobalSettings.UserOptions.DefaultPrinterName
        If Name.Trim.Length = 0 OrElse New PrinterSettings().PrinterName = Name Then Exit Sub
        For Each Printer As System.Management.ManagementObject In New System.Management.ManagementClass("Win32_Printer").GetInstances()
            If CStr(Printer("Name")) = Name Then Printer.InvokeMethod("SetDefaultPrinter", Nothing)
        Next
    End Sub

    ''' <summary>A receipt prints up to the printer's hard margins, in inches.</summary>
    Public Sub SetReceiptMargins(ByVal Report As SectionReport, ByVal Settings As PrinterSettings)
        Dim Page As System.Drawing.Printing.PageSettings = Settings.DefaultPageSettings
        Report.PageSettings.Margins.Left = Page.HardMarginX / 100.0F
        Report.PageSettings.Margins.Right = Page.HardMarginX / 100.0F
        Report.PageSettings.Margins.Top = Page.HardMarginY / 100.0F
        Report.PageSettings.Margins.Bottom = Page.HardMarginY / 100.0F
    End Sub

    ''' <summary>The page footer names the site. SiteLabel is a report's label or text box.</summary>
    Public Sub ReportFooterSettings(ByVal SiteLabel As Object)
        SiteLabel.Text = GlobalSettings.Site.Name
    End Sub

    ''' <summary>
    ''' The receipt of a transaction and the transactions under it, in the user's receipt format,
    ''' on the receipt printer. WindowReceipt prints the window copy. The callers' ForcePrint,
    ''' IsReprint and ManualPrint flags are taken as given; the receipt itself marks a reprint.
    ''' </summary>
    Public Sub PrintReceipt(ByVal Destination As ViewPrintEnum, ByVal TransactionID As Long, Optional ByVal WindowReceipt As Boolean = False, Optional ByVal ForcePrint As Boolean = False, Optional ByVal IsReprint As Boolean = False, Optional ByVal ManualPrint As Boolean = False)
        Dim Transactions As New TransactionList
        Transactions.DBFind(True, TransactionList.DBFindEnum.CurrentAndChildTransactions, TransactionID)
        If Transactions.Count = 0 Then Exit Sub
        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Transactions(0).PrimaryEntityID)

        Dim Report As Object
        Select Case GlobalSettings.UserOptions.ReceiptPrintFormat
            Case libLockdown.UserOptions.ReceiptPrintEnum.Thermal80MM : Report = New rptTransReceiptThermal
            Case libLockdown.UserOptions.ReceiptPrintEnum.Mobile55MPrinter : Report = New rptTransReceipt55MM
            Case Else : Report = New rptTransReceipt
        End Select
        Report.Transactions = Transactions
        If Residents.Count > 0 Then Report.Resident = Residents(0)
        Report.IsWindowReceipt = WindowReceipt
        Report.Document.Name = "Receipt " & TransactionID
        ShowReport(Destination, CType(Report, SectionReport), GlobalSettings.UserOptions.ReceiptPrinterName, 1)
    End Sub

    ''' <summary>
    ''' The check of a transaction on the check printer (the savings check printer for a savings
    ''' check), twice when PrintDuplicate is set.
    ''' </summary>
    Public Sub PrintCheck(ByVal Destination As ViewPrintEnum, ByVal TransactionID As Long, ByVal PrintDuplicate As Boolean, ByVal PrintAddress As Boolean, ByVal PrintAccountInfo As Boolean, Optional ByVal SavingsCheck As Boolean = False)
        Dim Transactions As New TransactionList
        Transactions.DBFind(True, TransactionList.DBFindEnum.TransactionByID, TransactionID)
        If Transactions.Count = 0 Then Exit Sub
        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Transactions(0).PrimaryEntityID)

        Dim Report As New rptCheckPrint
        Report.Residents = Residents
        Report.Transactions = Transactions
        Report.PrintDefaultAddress = PrintAddress
        Report.PrintAccountInfo = PrintAccountInfo
        Report.Document.Name = "Check " & Transactions(0).CheckNumber
        ShowReport(Destination, Report, If(SavingsCheck, GlobalSettings.UserOptions.SavingsCheckPrinterName, GlobalSettings.UserOptions.CheckPrinterName), If(PrintDuplicate, 2, 1))
    End Sub

End Module
