' Lets the user pick a date and time range, a set of transaction types and a booking-or-resident
' ID mode, then view, print or export a transactions-by-category report to Excel. The types to
' check by default come from a comma-separated list of enum numbers in the user options. That list
' is parsed once in the constructor, applied on Load and by the defaults button, and replaced when
' settings are saved. View and Print each build the same time range, fetch the report data once,
' and then run a merge or detail report plus an optional summary. Both then hide the form rather
' than close it.
Imports libLockdown.Globals
Imports libLockdown.TransactionsByCategoryExport
Imports libLockdown.TransactionsByCategoryReportData
Imports libLockdown.Transaction
Public Class frmTransactionByCategory

    ''' <summary>
    ''' True makes every data fetch and report use booking IDs; False uses resident IDs. The label
    ''' click flips it.
    ''' </summary>
    Private _BookingIDSelected As Boolean = False

#Region "Properties"

    ''' <summary>
    ''' Filled by the constructor before Load, so AutoCheckDefault has it ready.
    ''' convertCheckedItemsToString replaces it whenever settings are saved.
    ''' </summary>
    Private _DefaultCheckedItems As New List(Of TransactionType)

    ''' <summary>
    ''' Only the Closed event sets this. Hide leaves it False, so a caller can tell a hidden form
    ''' from a closed one.
    ''' </summary>
    Private _FormClosed As Boolean = False

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        _BookingIDSelected = BookingIDSelected

        ' Added so that default categories could be loaded
        _DefaultCheckedItems = Me.GetDefaultTransactionTypes()


    End Sub

    ''' <summary>
    ''' Sets the ID mode used by later fetches; the label text changes only in the label click
    ''' handler.
    ''' </summary>
    Public Property BookingIDSelected() As Boolean
        Get
            Return _BookingIDSelected
        End Get
        Set(ByVal value As Boolean)
            _BookingIDSelected = value
        End Set
    End Property

    ''' <summary>
    ''' Stays False after View, Print or Close, because those hide the form rather than close it.
    ''' </summary>
    Public ReadOnly Property isFormClosed() As Boolean
        Get
            Return _FormClosed
        End Get
    End Property
#End Region

    Private Sub frmTransactionByCategory_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' distinct values so adding dupes, but want to retain the categories 

        Dim list As New List(Of TransactionType)
        ' The three lists are appended as they are, so a type present in more than one list
        ' appears more than once.
        list.AddRange(rptTransactionsByCategory.CashTransactionTypes)
        list.AddRange(rptTransactionsByCategory.FundTransactions)
        list.AddRange(rptTransactionsByCategory.StatusTransactionTypes)
        ' Sorting by ToString orders the entries by enum name text and keeps any repeated entries.
        list = (From x In list Order By x.ToString Select x).ToList()

        ' Binding enum values means CheckedItems yields TransactionType values, which the later
        ' Cast calls depend on.
        chkListTransactionType.DataSource = list

        ' default the to "Merge" checkbox to unselected and disabled
        chkMerge.Enabled = False

        dtStartDate.Value = Today.Date
        dtEndDate.Value = MaxDayDate(Today.Date)

        ' Must come after the DataSource assignment, because AutoCheckDefault walks the bound
        ' Items.
        AutoCheckDefault(True)

        ' Restores the saved zero-dollar choice so it matches the saved default types.
        chkShowZeroDollarOpensAndReleases.Checked = GlobalSettings.UserOptions.frmTransactionByCategoryShowZeroOpensAndReleases()


    End Sub

    ''' <summary>
    ''' For example, "3,7,,99" yields 3 and 7 if both are defined, skips the empty item and drops 99
    ''' if it is not a TransactionType. A non-numeric item makes CInt throw inside the constructor.
    ''' </summary>
    Private Function GetDefaultTransactionTypes() As List(Of TransactionType)

        Dim retVal As New List(Of TransactionType)

        ' get the default transaction types
        Dim default_str As String = GlobalSettings.UserOptions.frmTransactionByCategoryDefault()
        ' An empty setting splits into a single empty item, which the check below skips, giving no
        ' defaults.
        Dim default_array() As String = default_str.Split(CChar(","))

        ' for each item in the array, verify that it is an applicable transaction
        For Each item As String In default_array
            If item <> "" Then
                Dim val As Integer = CInt(item)
                ' Checks the integer before converting, so stale or unknown numbers never reach
                ' the list.
                If [Enum].IsDefined(GetType(TransactionType), val) Then
                    ' add to the selected default
                    Dim transType As TransactionType = CType(CInt(item), TransactionType)
                    retVal.Add(transType)
                End If
            End If
        Next


        Return retVal
    End Function

    ''' <summary>
    ''' Default types are set to status and every other type to Not status. With True, only the
    ''' defaults end up checked; with False, the selection would be inverted.
    ''' </summary>
    Private Sub AutoCheckDefault(ByVal status As Boolean)

        ' flag that an event will result (SelectedIndexChanged) so do not
        ' process the next few events
        _SelectDefaultTypesInProgress = True

        'Check the default Items, uncheck the others
        Dim checkCount As Integer = chkListTransactionType.Items.Count

        If checkCount > 0 Then
            For x As Integer = 0 To checkCount - 1
                ' Items hold enum values, so they are converted to an integer and back before the
                ' lookup in the default list.
                If _DefaultCheckedItems.Contains(CType(CInt(chkListTransactionType.Items(x)), TransactionType)) Then
                    If Not chkListTransactionType.GetItemChecked(x) = status Then chkListTransactionType.SetItemChecked(x, status)
                Else
                    chkListTransactionType.SetItemChecked(x, Not status)
                End If
            Next
        End If

        _SelectDefaultTypesInProgress = False

    End Sub
    ''' <summary>
    ''' View and btnPrint_Click run the same steps and differ only in the ViewPrintEnum value, so a
    ''' change to one should be mirrored in the other.
    ''' </summary>
    Private Sub cmdView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdView.Click
        ' The date part and the free-typed time text are joined and parsed by CDate using the
        ' current culture, so time text that cannot be parsed throws here.
        Dim StartTime As Date = CDate(CDate(Me.dtStartDate.Value).ToShortDateString & " " & tmFrom.Text.Trim())
        ' The end time goes through MaxMinuteDate, unlike the start time.
        Dim EndTime As Date = MaxMinuteDate(CDate(CDate(Me.dtEndDate.Value).ToShortDateString & " " & tmTo.Text.Trim()))
        Dim TransactionTypes As List(Of TransactionType)
        ' If neither report type is checked, nothing runs and the form stays open.
        If chkSummary.Checked OrElse chkDetails.Checked Then
            ' With no types checked, no report runs, yet the form is still hidden below.
            If chkListTransactionType.CheckedItems.Count > 0 Then
                ' Data is fetched once and shared by up to two reports.
                TransactionTypes = (From a In chkListTransactionType.CheckedItems).Cast(Of TransactionType).ToList
                Dim data As List(Of libLockdown.TransactionsByCategoryReportData) = modReports.getTransactionsByCategoryReportData(StartTime, EndTime, _BookingIDSelected, TransactionTypes, _
                                                                                                                                    chkShowZeroDollarOpensAndReleases.Checked)
                ' Merge takes precedence, so the plain detail report does not also run.
                If chkDetails.Checked AndAlso chkMerge.Checked Then
                    modReports.RunTransactionsByCategoryMergeReport(modPrinting.ViewPrintEnum.View, StartTime,
                                                                    EndTime, _BookingIDSelected, data, convertCheckItemsToStringAsNames(), chkShowZeroDollarOpensAndReleases.Checked)
                ElseIf chkDetails.Checked Then
                    modReports.RunTransactionsByCategoryReport(modPrinting.ViewPrintEnum.View, StartTime, _
                                                               EndTime, _BookingIDSelected, data, convertCheckItemsToStringAsNames(), chkShowZeroDollarOpensAndReleases.Checked)
                End If
                ' The summary is independent of the detail choice and reuses the same data.
                If chkSummary.Checked Then modReports.RunTransactionsByCategorySummaryReport(modPrinting.ViewPrintEnum.View, StartTime, _
                                                                         EndTime, _BookingIDSelected, data, convertCheckItemsToStringAsNames(), chkShowZeroDollarOpensAndReleases.Checked)
            End If
            Me.Hide()
        End If
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click

        Me.Hide()

    End Sub

    ''' <summary>
    ''' Unchecking details also clears merge, so a hidden merge choice cannot affect the next run.
    ''' </summary>
    Private Sub chkDetails_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkDetails.CheckedChanged


        If chkDetails.Checked = True Then
            chkMerge.Enabled = True
        Else
            chkMerge.Checked = False
            ' set the "Merge" checkbox to unselect and disabled
            chkMerge.Enabled = False
        End If

    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.Click

        Dim StartTime As Date = CDate(CDate(Me.dtStartDate.Value).ToShortDateString & " " & tmFrom.Text.Trim())
        Dim EndTime As Date = MaxMinuteDate(CDate(CDate(Me.dtEndDate.Value).ToShortDateString & " " & tmTo.Text.Trim()))
        Dim TransactionTypes As List(Of TransactionType)

        If chkSummary.Checked OrElse chkDetails.Checked Then
            If chkListTransactionType.CheckedItems.Count > 0 Then
                TransactionTypes = (From a In chkListTransactionType.CheckedItems).Cast(Of TransactionType).ToList
                Dim data As List(Of libLockdown.TransactionsByCategoryReportData) = modReports.getTransactionsByCategoryReportData(StartTime, EndTime, _BookingIDSelected, TransactionTypes, _
                                                                                                                                    chkShowZeroDollarOpensAndReleases.Checked)
                If chkDetails.Checked AndAlso chkMerge.Checked Then
                    modReports.RunTransactionsByCategoryMergeReport(modPrinting.ViewPrintEnum.Print, StartTime,
                                                                    EndTime, _BookingIDSelected, data, convertCheckItemsToStringAsNames(), chkShowZeroDollarOpensAndReleases.Checked)
                ElseIf chkDetails.Checked Then
                    modReports.RunTransactionsByCategoryReport(modPrinting.ViewPrintEnum.Print, StartTime, _
                                                               EndTime, _BookingIDSelected, data, convertCheckItemsToStringAsNames(), chkShowZeroDollarOpensAndReleases.Checked)
                End If
                If chkSummary.Checked Then modReports.RunTransactionsByCategorySummaryReport(modPrinting.ViewPrintEnum.Print, StartTime, _
                                                                         EndTime, _BookingIDSelected, data, convertCheckItemsToStringAsNames(), chkShowZeroDollarOpensAndReleases.Checked)
            End If
            Me.Hide()
        End If


    End Sub
    ''' <summary>
    ''' The label text doubles as the display of the current mode.
    ''' </summary>
    Private Sub lblTransactionsIDSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTransactionsIDSelect.Click

        _BookingIDSelected = Not _BookingIDSelected

        If _BookingIDSelected = True Then
            lblTransactionsIDSelect.Text = "Booking ID"
        Else : lblTransactionsIDSelect.Text = "Resident ID"
        End If

    End Sub

    Private Sub frmTransactionByCategory_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        _FormClosed = True
    End Sub

    ''' <summary>
    ''' Each of these is True only while a bulk check loop runs, and each loop resets it to False
    ''' when done.
    ''' </summary>
    Private _SelectAllClickedInProgress As Boolean = False
    Private _SelectDefaultTypesInProgress As Boolean = False

    ''' <summary>
    ''' Only unchecked items are changed, so items that are already checked raise no change.
    ''' </summary>
    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click

        _SelectAllClickedInProgress = True

        Dim checkCount As Integer = chkListTransactionType.Items.Count

        If checkCount > 0 Then
            For x As Integer = 0 To checkCount - 1
                If chkListTransactionType.GetItemChecked(x) = False Then chkListTransactionType.SetItemChecked(x, True)
            Next
        End If
        _SelectAllClickedInProgress = False


    End Sub

    Private Sub btnUnselectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnselectAll.Click

        _SelectAllClickedInProgress = True

        Dim checkCount As Integer = chkListTransactionType.Items.Count

        If checkCount > 0 Then
            For x As Integer = 0 To checkCount - 1
                If chkListTransactionType.GetItemChecked(x) = True Then chkListTransactionType.SetItemChecked(x, False)
            Next
        End If
        _SelectAllClickedInProgress = False

    End Sub

    ''' <summary>
    ''' Because saving replaces the in-memory defaults, this restores the last saved selection
    ''' rather than the one loaded at startup.
    ''' </summary>
    Private Sub btnDefaultCategories_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefaultCategories.Click

        ' method uncheck the other types 
        AutoCheckDefault(True)

    End Sub

    ''' <summary>
    ''' The call on the next line also replaces _DefaultCheckedItems as a side effect, so the
    ''' defaults button matches what was just saved.
    ''' </summary>
    Private Sub lblSaveSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSaveSettings.Click

        ' get a string of checked values
        GlobalSettings.UserOptions.frmTransactionByCategoryDefault() = Me.convertCheckedItemsToString()
        GlobalSettings.UserOptions.frmTransactionByCategoryShowZeroOpensAndReleases() = chkShowZeroDollarOpensAndReleases.Checked
    End Sub
    ''' <summary>
    ''' For example, checked types with values 3 and 7 give "3,7"; with none checked the result is
    ''' "", which GetDefaultTransactionTypes reads back as no defaults.
    ''' </summary>
    Private Function convertCheckedItemsToString() As String
        ' go through list and comma delimit
        Dim retVal As String = ""
        Dim checked_list As List(Of TransactionType) = (From a In chkListTransactionType.CheckedItems).Cast(Of TransactionType).ToList
        ' update collection of checked transactiontypes
        _DefaultCheckedItems = checked_list
        For Each item In checked_list
            Dim val = CInt(item)
            retVal = retVal & val.ToString & ","
        Next

        ' trim trailing comma
        If retVal.Length > 0 Then retVal = retVal.Remove(retVal.Length - 1)

        Return retVal
    End Function
    ''' <summary>
    ''' Gives a readable list for report headers; for example, A and B build "A, B, " and become "A,
    ''' B".
    ''' </summary>
    Private Function convertCheckItemsToStringAsNames() As String
        ' go through list and comma delimit
        Dim retVal As String = ""
        Dim checked_list As List(Of TransactionType) = (From a In chkListTransactionType.CheckedItems).Cast(Of TransactionType).ToList
        For Each item In checked_list
            retVal = retVal & item.ToString & ", "
        Next

        ' trim trailing comma
        If retVal.Length > 0 Then
            ' The two removals drop the trailing space and then the comma; the length check guards
            ' the empty case.
            retVal = retVal.Remove(retVal.Length - 1)
            retVal = retVal.Remove(retVal.Length - 1)
        End If

        Return retVal
    End Function
    ''' <summary>
    ''' Exports the same data as the reports to an .xls file chosen by the user.
    ''' </summary>
    Private Sub UltraLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraLabel1.Click

        Dim bShowingWait As Boolean

        ' The checked types are read before the file dialog opens, so the selection at the moment
        ' of the click is used.
        Dim TransactionTypes As List(Of TransactionType) = (From a In chkListTransactionType.CheckedItems).Cast(Of TransactionType).ToList

        Try
            'get file name
            Dim filename As String = modGeneral.SaveFileDialogPath("", "c:\Lockdown", "*Excel Worksheets|*.xls", "*.xls", True, ".xls")
            ' An empty path means the dialog was cancelled, so nothing is fetched or shown.
            If filename <> "" Then
                Dim myExport As New libLockdown.TransactionsByCategoryExport
                frmWait.Message = "Preparing Export"
                frmWait.Show()
                frmWait.Refresh()
                ' Records that the wait form was shown, so the Finally block closes it only when
                ' needed.
                bShowingWait = True

                Dim StartTime As Date = CDate(CDate(Me.dtStartDate.Value).ToShortDateString & " " & tmFrom.Text.Trim())
                Dim EndTime As Date = MaxMinuteDate(CDate(CDate(Me.dtEndDate.Value).ToShortDateString & " " & tmTo.Text.Trim()))

                myExport.StartDate = StartTime
                myExport.EndDate = EndTime
                myExport.UseBookingID = _BookingIDSelected
                myExport.data = modReports.getTransactionsByCategoryReportData(myExport.StartDate, myExport.EndDate, _BookingIDSelected, TransactionTypes, _
                                                                                chkShowZeroDollarOpensAndReleases.Checked)
                ' Exports larger than 63000 rows are refused. Exit Sub still runs the Finally
                ' block, so the wait form is closed.
                If myExport.data.Count > 63000 Then
                    MessageBox.Show("There were too many transactions to export.  Please reduce the " + _
                                    "date range or number of selected transaction types on the export.")
                    Exit Sub
                Else
                    myExport.Export(filename)
                    MessageBox.Show("Transactions By Category Export Complete: " & vbCrLf & filename, "Export Complete")
                End If
            End If
        Finally
            If bShowingWait Then frmWait.Close()
        End Try



    End Sub

End Class
