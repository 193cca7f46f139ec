' Fills the options form's printer and format drop-downs from GlobalSettings.UserOptions, and
' handles buttons that open folder browsers, a configuration dialog and help. Each Display routine
' clears its combo, adds entries in a fixed order, and selects the entry whose value matches the
' stored setting by its literal position in that order. It then passes the combo's Name into the
' matching settings member and keeps the result in the form-level _tempLoadObject. Printer lists
' come from the installed printers when the default PrinterSettings is valid. Otherwise each
' printer combo holds only the stored name and is disabled.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports libLockdown
Imports System.Drawing.Printing

Partial Public Class frmUserOptions
    Inherits System.Windows.Forms.Form
    Implements IOptionsForm

    Private Sub lblConfigureCashlessProductImport_Click(sender As System.Object, e As System.EventArgs) Handles lblConfigureCashlessProductImport.Click

        ' ShowDialog with Me as owner blocks this handler until the configuration form closes, and
        ' its dialog result is not used here.
        Dim frmCPIC As New frmCashlessProductImportConfiguration
        frmCPIC.ShowDialog(Me)

    End Sub

    Private Sub cmdACHImportFolder_Click(sender As System.Object, e As System.EventArgs) Handles cmdACHImportFolder.Click

        Try
            Dim stPath As String
            ' The browser starts at the station's shared folder. An empty return leaves the text
            ' box as it was, and any exception is caught and ignored, so the box also keeps its
            ' previous value then.
            stPath = modGeneral.FolderBrowserDialogPath("Select your ACH Import folder.", GlobalSettings.StationConfig.SharedFolder)
            If Not stPath = "" Then
                txtACHImportFolder.Text = stPath

            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub cmdInvoiceExportFolder_Click(sender As System.Object, e As System.EventArgs) Handles btnInvoiceExportFolder.Click

        Try
            Dim stPath As String
            ' Same pattern as the ACH folder button: start at the shared folder, write only a
            ' non-empty path, and ignore any exception.
            stPath = modGeneral.FolderBrowserDialogPath("Select your Invoice Export folder.", GlobalSettings.StationConfig.SharedFolder)
            If Not stPath = "" Then
                txtInvoiceExportFolder.Text = stPath

            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub cmdHelp_Click(sender As Object, e As System.EventArgs) Handles cmdHelp.Click

        Dim frmHelp As New frmHelpDisplay
        frmHelp.ShowHelpFile(frmHelpDisplay.HelpFileEnum.ProgramOptions)
        ' Show returns at once, unlike the ShowDialog call above, so the help window stays open
        ' beside this form rather than blocking it.
        frmHelp.Show()

    End Sub

    Private Sub DisplayPrinters()
        ' A new PrinterSettings describes the system default printer, and its IsValid below
        ' decides whether the installed printer list can be used.
        Dim ptSettings As New PrinterSettings
        Dim stPrinterName As String
        Dim lPrinterCounter As Long
        'Ensure we have a clear load just in case:
        cmbReceiptPrinter.Clear()
        ' Only these two combos are cleared before entries are added; the other three printer
        ' combos receive their entries without a Clear call here.
        cmbDefaultPrinter.Clear()
        'Build Reset defaults:
        cmbReceiptPrinter.Items.Add("", "(Default Printer)")
        cmbCheckPrinter.Items.Add("", "(Default Printer)")
        cmbSavingsCheckPrinter.Items.Add("", "(Default Printer)")
        cmbDefaultPrinter.Items.Add("", "(Default Printer)")
        cmbAutoDebtLetterPrinter.Items.Add("", "(Default Printer)")
        'Select current settings:
        cmbReceiptPrinter.SelectedIndex = 0
        ' Index 0 is the default entry just added. It stays selected unless a stored name matches
        ' an installed printer below.
        cmbCheckPrinter.SelectedIndex = 0
        cmbSavingsCheckPrinter.SelectedIndex = 0
        cmbDefaultPrinter.SelectedIndex = 0
        cmbAutoDebtLetterPrinter.SelectedIndex = 0

        'Check to see if we have any printers installed via new printing methods:
        If ptSettings.IsValid Then
            ' lPrinterCounter starts at 0 and is raised to 1 here, because index 0 already holds
            ' "(Default Printer)" and the first installed printer lands at index 1.
            lPrinterCounter = lPrinterCounter + 1
            If PrinterSettings.InstalledPrinters IsNot Nothing Then
                ' Each printer is appended to all five combos in the same order, so one counter
                ' gives its index in every list. For example, with printers A and B: A is at 1 and
                ' B at 2. If ReceiptPrinterName is "B", cmbReceiptPrinter ends at index 2, and a
                ' setting matching neither stays at 0.
                For Each stPrinterName In PrinterSettings.InstalledPrinters
                    'Add printer to collection:
                    cmbReceiptPrinter.Items.Add(stPrinterName)
                    cmbCheckPrinter.Items.Add(stPrinterName)
                    cmbSavingsCheckPrinter.Items.Add(stPrinterName)
                    cmbDefaultPrinter.Items.Add(stPrinterName)
                    cmbAutoDebtLetterPrinter.Items.Add(stPrinterName)

                    'Update the settings to correctly reflect current settings: 
                    If stPrinterName = GlobalSettings.UserOptions.ReceiptPrinterName Then
                        'Position printer to available printer:
                        cmbReceiptPrinter.SelectedIndex = lPrinterCounter

                    End If
                    ' Each setting is checked on its own, so one printer can be selected in
                    ' several combos at once.
                    If stPrinterName = GlobalSettings.UserOptions.CheckPrinterName Then
                        'Position printer to available printer:
                        cmbCheckPrinter.SelectedIndex = lPrinterCounter

                    End If
                    If stPrinterName = GlobalSettings.UserOptions.SavingsCheckPrinterName Then
                        'Position printer to available printer:
                        cmbSavingsCheckPrinter.SelectedIndex = lPrinterCounter
                    End If
                    If stPrinterName = GlobalSettings.UserOptions.DefaultPrinterName Then
                        'Position printer to available printer:
                        cmbDefaultPrinter.SelectedIndex = lPrinterCounter

                    End If
                    If stPrinterName = GlobalSettings.UserOptions.AutoCloseDebtLetterPrinterName Then
                        'Position printer to available printer:
                        cmbAutoDebtLetterPrinter.SelectedIndex = lPrinterCounter

                    End If
                    ' The counter is raised only after every comparison, so the indexes used above
                    ' refer to the item just added to each combo.
                    lPrinterCounter = lPrinterCounter + 1

                Next stPrinterName
            End If
        Else
            'There was an error getting new printer settings:
            'Disable not-set fields and fill base settings..
            modGeneral.EventLogEntry(Me.GetType(), "Error Getting Printer Settings. Loading printer settings from registry and disabling controls", EventLogType.Warning)
            ' The stored name is added even when empty, so each list then has two entries. The If
            ' below selects the default entry for an empty name and the stored name otherwise.
            cmbReceiptPrinter.Items.Add(GlobalSettings.UserOptions.ReceiptPrinterName)
            ' Example: ReceiptPrinterName "Front Desk" selects index 1, the entry just added; an
            ' empty name selects index 0, "(Default Printer)".
            cmbReceiptPrinter.SelectedIndex = If(GlobalSettings.UserOptions.ReceiptPrinterName = "", 0, 1)
            ' The combo is disabled so the user cannot pick from a list that holds only the stored
            ' name.
            cmbReceiptPrinter.Enabled = False

            cmbCheckPrinter.Items.Add(GlobalSettings.UserOptions.CheckPrinterName)
            cmbCheckPrinter.SelectedIndex = If(GlobalSettings.UserOptions.CheckPrinterName = "", 0, 1)
            cmbCheckPrinter.Enabled = False

            cmbSavingsCheckPrinter.Items.Add(GlobalSettings.UserOptions.SavingsCheckPrinterName)
            cmbSavingsCheckPrinter.SelectedIndex = If(GlobalSettings.UserOptions.SavingsCheckPrinterName = "", 0, 1)
            cmbSavingsCheckPrinter.Enabled = False

            cmbDefaultPrinter.Items.Add(GlobalSettings.UserOptions.DefaultPrinterName)
            cmbDefaultPrinter.SelectedIndex = If(GlobalSettings.UserOptions.DefaultPrinterName = "", 0, 1)
            cmbDefaultPrinter.Enabled = False

            cmbAutoDebtLetterPrinter.Items.Add(GlobalSettings.UserOptions.AutoCloseDebtLetterPrinterName)
            cmbAutoDebtLetterPrinter.SelectedIndex = If(GlobalSettings.UserOptions.AutoCloseDebtLetterPrinterName = "", 0, 1)
            cmbAutoDebtLetterPrinter.Enabled = False
        End If

        'Now load all values..
        _tempLoadObject = GlobalSettings.UserOptions.CheckPrinterName(cmbCheckPrinter.Name)
        ' Each assignment replaces _tempLoadObject, so after these lines it holds only the result
        ' for cmbAutoDebtLetterPrinter.
        _tempLoadObject = GlobalSettings.UserOptions.SavingsCheckPrinterName(cmbSavingsCheckPrinter.Name)
        _tempLoadObject = GlobalSettings.UserOptions.DefaultPrinterName(cmbDefaultPrinter.Name)
        _tempLoadObject = GlobalSettings.UserOptions.ReceiptPrinterName(cmbReceiptPrinter.Name)
        _tempLoadObject = GlobalSettings.UserOptions.AutoCloseDebtLetterPrinterName(cmbAutoDebtLetterPrinter.Name)

    End Sub

    Private Sub DisplayResIDFormats()
        ' ValueListItem pairs the text shown in the combo (DisplayText) with the value compared
        ' against the stored setting (DataValue). One variable is reused, with a new instance
        ' created for each entry.
        Dim rowAdd As ValueListItem
        'Make sure we have a clean load, first:
        cmbResIDFormat.Clear()

        ' Load items to object:
        'Default:
        rowAdd = New ValueListItem
        ' The display texts are sample renderings of each receipt-name format, not data read from
        ' anywhere.
        rowAdd.DisplayText = "(Default)"
        rowAdd.DataValue = UserOptions.ReceiptNameEnum.DefaultFormat
        cmbResIDFormat.Items.Add(rowAdd)
        ' The literal index in each If must equal the number of items added before it. Inserting
        ' or reordering an entry means renumbering every later If, or the wrong entry gets
        ' selected.
        If rowAdd.DataValue = GlobalSettings.UserOptions.ReceiptName Then cmbResIDFormat.SelectedIndex = 0

        'format1:
        rowAdd = New ValueListItem
        rowAdd.DisplayText = "123456789 : DOE, JOHN"
        rowAdd.DataValue = UserOptions.ReceiptNameEnum.FullIDAndName
        cmbResIDFormat.Items.Add(rowAdd)
        ' If ReceiptName matches none of the five values, none of these Ifs runs and this routine
        ' selects nothing after the Clear.
        If rowAdd.DataValue = GlobalSettings.UserOptions.ReceiptName Then cmbResIDFormat.SelectedIndex = 1

        'format2:
        rowAdd = New ValueListItem
        rowAdd.DisplayText = "6789 : DOE, JOHN"
        rowAdd.DataValue = UserOptions.ReceiptNameEnum.Last4IDAndName
        cmbResIDFormat.Items.Add(rowAdd)
        If rowAdd.DataValue = GlobalSettings.UserOptions.ReceiptName Then cmbResIDFormat.SelectedIndex = 2

        'format3:
        rowAdd = New ValueListItem
        rowAdd.DisplayText = "DOE, JOHN"
        rowAdd.DataValue = UserOptions.ReceiptNameEnum.NameOnly
        cmbResIDFormat.Items.Add(rowAdd)
        If rowAdd.DataValue = GlobalSettings.UserOptions.ReceiptName Then cmbResIDFormat.SelectedIndex = 3

        'format4:
        rowAdd = New ValueListItem
        rowAdd.DisplayText = "123456789 : DOE, JOHN (SSN) + ADDR"
        rowAdd.DataValue = UserOptions.ReceiptNameEnum.FullIDNameSSNAndAddr
        cmbResIDFormat.Items.Add(rowAdd)
        ' This is the last of five entries, at index 4, and it maps to FullIDNameSSNAndAddr.
        If rowAdd.DataValue = GlobalSettings.UserOptions.ReceiptName Then cmbResIDFormat.SelectedIndex = 4

        'Now load all values..
        _tempLoadObject = GlobalSettings.UserOptions.ReceiptName(cmbResIDFormat.Name)

    End Sub

    Private Sub DisplayResSearchFormats()
        Dim rowAdd As ValueListItem
        'Make sure we have a clean load, first:
        cmbResSearchFormat.Clear()


        ' Load items to object:
        'Default:
        rowAdd = New ValueListItem
        rowAdd.DisplayText = "(Default)"
        rowAdd.DataValue = UserOptions.ResidentSearchFormatEnum.DefaultFormat
        cmbResSearchFormat.Items.Add(rowAdd)
        ' Same pattern as the receipt-name list, with four entries at indexes 0 to 3 compared
        ' against ResidentSearchFormat.
        If rowAdd.DataValue = GlobalSettings.UserOptions.ResidentSearchFormat Then cmbResSearchFormat.SelectedIndex = 0

        'format1:
        rowAdd = New ValueListItem
        rowAdd.DisplayText = "123456789 : DOE, JOHN"
        rowAdd.DataValue = UserOptions.ResidentSearchFormatEnum.FullIDAndName
        cmbResSearchFormat.Items.Add(rowAdd)
        If rowAdd.DataValue = GlobalSettings.UserOptions.ResidentSearchFormat Then cmbResSearchFormat.SelectedIndex = 1

        'format2:
        rowAdd = New ValueListItem
        ' The sample text shows the birth date appended to the full-ID format that sits at index
        ' 1.
        rowAdd.DisplayText = "123456789 : DOE, JOHN : 1/1/80"
        rowAdd.DataValue = UserOptions.ResidentSearchFormatEnum.FullIDNameAndBirthDay
        cmbResSearchFormat.Items.Add(rowAdd)
        If rowAdd.DataValue = GlobalSettings.UserOptions.ResidentSearchFormat Then cmbResSearchFormat.SelectedIndex = 2

        'format3:
        rowAdd = New ValueListItem
        rowAdd.DisplayText = "DOE, JOHN : BookingID"
        rowAdd.DataValue = UserOptions.ResidentSearchFormatEnum.BookingIDAndName
        cmbResSearchFormat.Items.Add(rowAdd)
        ' BookingIDAndName is the last entry at index 3. A stored value outside these four leaves
        ' the combo without a selection from this routine.
        If rowAdd.DataValue = GlobalSettings.UserOptions.ResidentSearchFormat Then cmbResSearchFormat.SelectedIndex = 3

        'Now load all values..
        _tempLoadObject = GlobalSettings.UserOptions.ResidentSearchFormat(cmbResSearchFormat.Name)

    End Sub

    Private Sub DisplayReceiptPrintFormats()
        Dim rowAdd As ValueListItem
        'Make sure we have a clean load, first:
        cmbReceiptPrintFormat.Clear()


        ' Load items to object:
        rowAdd = New ValueListItem
        ' This list has no "(Default)" entry, so index 0 is the 5.5 inch tractor format.
        rowAdd.DisplayText = "5.5 Inch Tractor"
        rowAdd.DataValue = UserOptions.ReceiptPrintEnum.Tractor1Part
        cmbReceiptPrintFormat.Items.Add(rowAdd)
        If rowAdd.DataValue = GlobalSettings.UserOptions.ReceiptPrintFormat Then cmbReceiptPrintFormat.SelectedIndex = 0


        rowAdd = New ValueListItem
        rowAdd.DisplayText = "1 Part Laser"
        rowAdd.DataValue = UserOptions.ReceiptPrintEnum.Laser1Part
        cmbReceiptPrintFormat.Items.Add(rowAdd)
        ' Receipt print formats run from index 0 to 4 in the order added. Each If hard-codes that
        ' position.
        If rowAdd.DataValue = GlobalSettings.UserOptions.ReceiptPrintFormat Then cmbReceiptPrintFormat.SelectedIndex = 1

        rowAdd = New ValueListItem
        rowAdd.DisplayText = "3 Part Laser"
        rowAdd.DataValue = UserOptions.ReceiptPrintEnum.Laser3Part
        cmbReceiptPrintFormat.Items.Add(rowAdd)
        If rowAdd.DataValue = GlobalSettings.UserOptions.ReceiptPrintFormat Then cmbReceiptPrintFormat.SelectedIndex = 2

        rowAdd = New ValueListItem
        rowAdd.DisplayText = "Thermal 80MM"
        rowAdd.DataValue = UserOptions.ReceiptPrintEnum.Thermal80MM
        cmbReceiptPrintFormat.Items.Add(rowAdd)
        If rowAdd.DataValue = GlobalSettings.UserOptions.ReceiptPrintFormat Then cmbReceiptPrintFormat.SelectedIndex = 3

        rowAdd = New ValueListItem
        rowAdd.DisplayText = "Mobile 55MM"
        rowAdd.DataValue = UserOptions.ReceiptPrintEnum.Mobile55MPrinter
        cmbReceiptPrintFormat.Items.Add(rowAdd)
        ' Mobile55MPrinter is the fifth entry, index 4. A ReceiptPrintFormat matching none of the
        ' five gets no selection from this routine.
        If rowAdd.DataValue = GlobalSettings.UserOptions.ReceiptPrintFormat Then cmbReceiptPrintFormat.SelectedIndex = 4

        'Now load all values..
        _tempLoadObject = GlobalSettings.UserOptions.ReceiptPrintFormat(cmbReceiptPrintFormat.Name)

    End Sub

    Private Sub DisplayExportFormats()
        Dim rowAdd As ValueListItem
        'Make sure we have a clean load, first:
        cmbExportFormat.Clear()


        ' Load items to object:

        rowAdd = New ValueListItem
        rowAdd.DisplayText = "(Default)"
        ' The "(Default)" text maps to stdXmlFormat, so a stored DefaultExportFormat of
        ' stdXmlFormat selects index 0.
        rowAdd.DataValue = TFOrderIO.OrderFormatEnum.stdXmlFormat
        cmbExportFormat.Items.Add(rowAdd)
        If rowAdd.DataValue = GlobalSettings.UserOptions.DefaultExportFormat Then cmbExportFormat.SelectedIndex = 0

        rowAdd = New ValueListItem
        rowAdd.DisplayText = "Custom Format 1"
        ' From here on, display texts do not mirror the enum names; "Custom Format 1" stores
        ' stdTfIvFormat. The stored value decides the selection, not the text.
        rowAdd.DataValue = TFOrderIO.OrderFormatEnum.stdTfIvFormat
        cmbExportFormat.Items.Add(rowAdd)
        If rowAdd.DataValue = GlobalSettings.UserOptions.DefaultExportFormat Then cmbExportFormat.SelectedIndex = 1

        rowAdd = New ValueListItem
        rowAdd.DisplayText = "Custom Format 2"
        ' stdTfAlternateFormat here and stdTfAlternateFormatX at index 7 are separate entries with
        ' separate indexes.
        rowAdd.DataValue = TFOrderIO.OrderFormatEnum.stdTfAlternateFormat
        cmbExportFormat.Items.Add(rowAdd)
        If rowAdd.DataValue = GlobalSettings.UserOptions.DefaultExportFormat Then cmbExportFormat.SelectedIndex = 2

        rowAdd = New ValueListItem
        rowAdd.DisplayText = "Custom Format 3"
        rowAdd.DataValue = TFOrderIO.OrderFormatEnum.stdShortFormat
        cmbExportFormat.Items.Add(rowAdd)
        If rowAdd.DataValue = GlobalSettings.UserOptions.DefaultExportFormat Then cmbExportFormat.SelectedIndex = 3

        rowAdd = New ValueListItem
        rowAdd.DisplayText = "Custom Format 4"
        rowAdd.DataValue = TFOrderIO.OrderFormatEnum.stdNewShortFormat
        cmbExportFormat.Items.Add(rowAdd)
        ' If two entries' DataValues ever compared equal, each matching If would run in turn and
        ' the later index would win.
        If rowAdd.DataValue = GlobalSettings.UserOptions.DefaultExportFormat Then cmbExportFormat.SelectedIndex = 4

        rowAdd = New ValueListItem
        rowAdd.DisplayText = "XLS Format"
        rowAdd.DataValue = TFOrderIO.OrderFormatEnum.stdXlsFormat
        cmbExportFormat.Items.Add(rowAdd)
        If rowAdd.DataValue = GlobalSettings.UserOptions.DefaultExportFormat Then cmbExportFormat.SelectedIndex = 5

        rowAdd = New ValueListItem
        rowAdd.DisplayText = "Prevatek"
        rowAdd.DataValue = TFOrderIO.OrderFormatEnum.stdPrevatekFormat
        cmbExportFormat.Items.Add(rowAdd)
        If rowAdd.DataValue = GlobalSettings.UserOptions.DefaultExportFormat Then cmbExportFormat.SelectedIndex = 6

        rowAdd = New ValueListItem
        rowAdd.DisplayText = "TF Alternate"
        rowAdd.DataValue = TFOrderIO.OrderFormatEnum.stdTfAlternateFormatX
        cmbExportFormat.Items.Add(rowAdd)
        ' The literal indexes keep counting by one per Add, so this eighth entry is index 7.
        If rowAdd.DataValue = GlobalSettings.UserOptions.DefaultExportFormat Then cmbExportFormat.SelectedIndex = 7

        rowAdd = New ValueListItem
        rowAdd.DisplayText = "Syvonia"
        rowAdd.DataValue = TFOrderIO.OrderFormatEnum.stdSyvoniaFormat
        cmbExportFormat.Items.Add(rowAdd)
        If rowAdd.DataValue = GlobalSettings.UserOptions.DefaultExportFormat Then cmbExportFormat.SelectedIndex = 8

        rowAdd = New ValueListItem
        rowAdd.DisplayText = "TF V2"
        rowAdd.DataValue = TFOrderIO.OrderFormatEnum.stdTfIvFormat2
        cmbExportFormat.Items.Add(rowAdd)
        ' "TF V2" maps to stdTfIvFormat2, while "Custom Format 1" at index 1 holds stdTfIvFormat.
        If rowAdd.DataValue = GlobalSettings.UserOptions.DefaultExportFormat Then cmbExportFormat.SelectedIndex = 9

        rowAdd = New ValueListItem
        rowAdd.DisplayText = "TF Booking ID"
        rowAdd.DataValue = TFOrderIO.OrderFormatEnum.stdBookingIDFormat
        cmbExportFormat.Items.Add(rowAdd)
        If rowAdd.DataValue = GlobalSettings.UserOptions.DefaultExportFormat Then cmbExportFormat.SelectedIndex = 10

        rowAdd = New ValueListItem
        rowAdd.DisplayText = "TF V4"
        rowAdd.DataValue = TFOrderIO.OrderFormatEnum.stdTfIvFormat4
        cmbExportFormat.Items.Add(rowAdd)
        If rowAdd.DataValue = GlobalSettings.UserOptions.DefaultExportFormat Then cmbExportFormat.SelectedIndex = 11

        rowAdd = New ValueListItem
        rowAdd.DisplayText = "TF V5"
        rowAdd.DataValue = TFOrderIO.OrderFormatEnum.stdTfIvFormat5
        cmbExportFormat.Items.Add(rowAdd)
        If rowAdd.DataValue = GlobalSettings.UserOptions.DefaultExportFormat Then cmbExportFormat.SelectedIndex = 12


        rowAdd = New ValueListItem
        rowAdd.DisplayText = "Commissary1"
        rowAdd.DataValue = TFOrderIO.OrderFormatEnum.stdCommissaryFormat1
        cmbExportFormat.Items.Add(rowAdd)
        If rowAdd.DataValue = GlobalSettings.UserOptions.DefaultExportFormat Then cmbExportFormat.SelectedIndex = 13

        rowAdd = New ValueListItem
        rowAdd.DisplayText = "Tiger"
        rowAdd.DataValue = TFOrderIO.OrderFormatEnum.stdTigerFormat
        cmbExportFormat.Items.Add(rowAdd)
        If rowAdd.DataValue = GlobalSettings.UserOptions.DefaultExportFormat Then cmbExportFormat.SelectedIndex = 14

        rowAdd = New ValueListItem
        rowAdd.DisplayText = "TF V6"
        rowAdd.DataValue = TFOrderIO.OrderFormatEnum.stdTfIvFormat6
        cmbExportFormat.Items.Add(rowAdd)
        If rowAdd.DataValue = GlobalSettings.UserOptions.DefaultExportFormat Then cmbExportFormat.SelectedIndex = 15

        rowAdd = New ValueListItem
        rowAdd.DisplayText = "Custom Format 5"
        rowAdd.DataValue = TFOrderIO.OrderFormatEnum.stdUSF_QC_Format
        cmbExportFormat.Items.Add(rowAdd)
        ' "Custom Format 5" sits here at index 16, after the TF and vendor entries, and not beside
        ' Custom Formats 1 to 4 at indexes 1 to 4.
        If rowAdd.DataValue = GlobalSettings.UserOptions.DefaultExportFormat Then cmbExportFormat.SelectedIndex = 16

        rowAdd = New ValueListItem
        rowAdd.DisplayText = "TF V7"
        rowAdd.DataValue = TFOrderIO.OrderFormatEnum.stdTfIvFormat7
        cmbExportFormat.Items.Add(rowAdd)
        If rowAdd.DataValue = GlobalSettings.UserOptions.DefaultExportFormat Then cmbExportFormat.SelectedIndex = 17

        rowAdd = New ValueListItem
        rowAdd.DisplayText = "TF V8"
        rowAdd.DataValue = TFOrderIO.OrderFormatEnum.stdTfIvFormat8
        cmbExportFormat.Items.Add(rowAdd)
        If rowAdd.DataValue = GlobalSettings.UserOptions.DefaultExportFormat Then cmbExportFormat.SelectedIndex = 18

        rowAdd = New ValueListItem
        rowAdd.DisplayText = "TF V9"
        rowAdd.DataValue = TFOrderIO.OrderFormatEnum.stdTfIvFormat9
        cmbExportFormat.Items.Add(rowAdd)
        If rowAdd.DataValue = GlobalSettings.UserOptions.DefaultExportFormat Then cmbExportFormat.SelectedIndex = 19

        rowAdd = New ValueListItem
        rowAdd.DisplayText = "TF V10"
        rowAdd.DataValue = TFOrderIO.OrderFormatEnum.stdTfIvFormat10
        cmbExportFormat.Items.Add(rowAdd)
        If rowAdd.DataValue = GlobalSettings.UserOptions.DefaultExportFormat Then cmbExportFormat.SelectedIndex = 20

        rowAdd = New ValueListItem
        rowAdd.DisplayText = "TF V11"
        rowAdd.DataValue = TFOrderIO.OrderFormatEnum.stdTfIvFormat11
        cmbExportFormat.Items.Add(rowAdd)
        If rowAdd.DataValue = GlobalSettings.UserOptions.DefaultExportFormat Then cmbExportFormat.SelectedIndex = 21

        rowAdd = New ValueListItem
        ' Cashless is index 22, between TF V11 and TF V12, so the TF entries are not all adjacent.
        rowAdd.DisplayText = "Cashless"
        rowAdd.DataValue = TFOrderIO.OrderFormatEnum.stdProductOrderCashless
        cmbExportFormat.Items.Add(rowAdd)
        If rowAdd.DataValue = GlobalSettings.UserOptions.DefaultExportFormat Then cmbExportFormat.SelectedIndex = 22

        rowAdd = New ValueListItem
        rowAdd.DisplayText = "TF V12"
        rowAdd.DataValue = TFOrderIO.OrderFormatEnum.stdTfIvFormat12
        cmbExportFormat.Items.Add(rowAdd)
        ' This is the 24th and last entry, so the indexes run 0 to 23. For example, a stored
        ' DefaultExportFormat of stdTfIvFormat12 selects index 23. A new format added below would
        ' need index 24.
        If rowAdd.DataValue = GlobalSettings.UserOptions.DefaultExportFormat Then cmbExportFormat.SelectedIndex = 23
        'Now load all values..
        _tempLoadObject = GlobalSettings.UserOptions.DefaultExportFormat(cmbExportFormat.Name)

    End Sub

End Class
