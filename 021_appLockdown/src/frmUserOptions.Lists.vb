' Fills the options form's drop-down lists from database lists and enumerations and selects in
' each the value currently stored in oOptions. The Display methods build (value, text) pairs,
' either from an entity, restriction or bank-account list through EntityItems or their own loop,
' or from an enumeration through EnumItems. They then hand the pairs to FillList together with the
' stored option, which each read from oOptions by passing the target control's Name. oOptions must
' be set before any Display method runs. SetQuarterDates works the other way, writing all eight
' quarter boundaries back into oOptions from a single start date.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports libLockdown
Imports libLockdown.Globals

''' <summary>
''' The drop-down lists of the options form that Load fills (funds, restrictions, agencies,
''' customers, bank accounts and the format lists), each selecting its stored option.
''' </summary>
Partial Public Class frmUserOptions

    ''' <summary>
    ''' The options object that every Display method reads its selection from and that
    ''' SetQuarterDates writes to.
    ''' </summary>
    Private oOptions As UserOptions
    Private _OrigPONumber As Long
    Private _OrigCustInvoiceNumber As Long

    ''' <summary>Fills a list with (value, text) pairs and selects the item whose value is Selected.</summary>
    Private Shared Sub FillList(cmb As UltraComboEditor, Selected As Object, Blank As Boolean, Items As IEnumerable(Of KeyValuePair(Of Object, String)))
        ' Clearing first lets the same list be filled again without duplicate entries.
        cmb.Items.Clear()
        ' The blank entry's value is 0, so a stored option of 0 selects the blank line.
        If Blank Then cmb.Items.Add(0, " ")
        For Each item As KeyValuePair(Of Object, String) In Items
            cmb.Items.Add(item.Key, item.Value)
        Next
        ' Values are compared as Int64, so an Integer enum key matches a Long stored ID of the
        ' same number. The loop does not stop at a match, so if two items share a value the later
        ' one is selected. A Nothing option selects nothing.
        For Each vli As ValueListItem In cmb.Items
            If Selected IsNot Nothing AndAlso Object.Equals(Convert.ToInt64(vli.DataValue), Convert.ToInt64(Selected)) Then cmb.SelectedItem = vli
        Next
    End Sub

    ''' <summary>The values of an enumeration, "Every_Day" shown as "Every Day".</summary>
    Private Shared Function EnumItems(EnumType As Type) As IEnumerable(Of KeyValuePair(Of Object, String))
        ' Keys are the enum's Integer values, not the enum members, so FillList and later
        ' comparisons see plain numbers.
        Return [Enum].GetValues(EnumType).Cast(Of Object)().Select(Function(v) New KeyValuePair(Of Object, String)(CInt(v), v.ToString().Replace("_", " ")))
    End Function

    Private Shared Function EntityItems(Group As FinancialEntityList.DBFindEnum, Value As Object, Optional Filter As String = "") As List(Of KeyValuePair(Of Object, String))
        Dim list As New FinancialEntityList
        Dim items As New List(Of KeyValuePair(Of Object, String))
        ' Finds the entities of the given group or kind, where Value is the group number or 0.
        list.DBFind(True, Group, Value, True)
        ' Applies the row filter and the "Name ASC" sort before the loop reads the entities.
        list.ActivateFilter(Filter, "Name ASC", DataViewRowState.CurrentRows)
        For Each entity As FinancialEntity In list
            items.Add(New KeyValuePair(Of Object, String)(entity.EntityID, entity.Name))
        Next
        Return items
    End Function

    Private Function FundItems() As List(Of KeyValuePair(Of Object, String))
        ' Restricts funds to active ones that are not bond funds.
        Return EntityItems(FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.SiteFund, "IsActive = 1 and IsBondFund=0")
    End Function

    Private Sub DisplayFunds()
        ' One query serves every fund list below; FillList only reads the pairs, so the same list
        ' can be passed to each control.
        Dim funds As List(Of KeyValuePair(Of Object, String)) = FundItems()
        FillList(cmbTimedProductFund, oOptions.TimedProductFundID(cmbTimedProductFund.Name), True, funds)
        FillList(cmbFeePaymentFund, oOptions.FeePaymentFundID(cmbFeePaymentFund.Name), True, funds)
        FillList(cmbDebtCollectionAgencyFund, oOptions.DebtCollectionFundID(cmbDebtCollectionAgencyFund.Name), True, funds)
        FillList(cmbPMJAutoTransferFromFund, oOptions.PayMyJailerAutoAtReleaseFrom(cmbPMJAutoTransferFromFund.Name), True, funds)
        FillList(cmbAltIndBalPaymentFund, oOptions.AltIndBalanceScheduledFundID(cmbAltIndBalPaymentFund.Name), True, funds)
        FillList(cmbPhoneDepositFund, oOptions.KioskPhoneDepositFund(cmbPhoneDepositFund.Name), True, funds)
        FillList(cmbPhoneDepositFeeFund, oOptions.KioskPhoneDepositFeeFund(cmbPhoneDepositFeeFund.Name), True, funds)
        FillList(cmbPhoneDepositProviderFeeFund, oOptions.KioskPhoneDepositProviderFeeFund(cmbPhoneDepositProviderFeeFund.Name), True, funds)
        FillList(cmbBondFeeFund, oOptions.BondFeeFundID(cmbBondFeeFund.Name), True, funds)
        FillList(cmbSecondBondFeeFund, oOptions.SecondBondFeeFundID(cmbSecondBondFeeFund.Name), True, funds)
        FillList(cmbWorkReleaseFeeFund, oOptions.WorkReleaseFeeFundID(cmbWorkReleaseFeeFund.Name), True, funds)
        FillList(cmbACHSettlementFund, oOptions.SettlementAchFundIdDefault(cmbACHSettlementFund.Name), True, funds)
        FillList(cmbPreBookingFund, oOptions.PreBookingFundID(cmbPreBookingFund.Name), True, funds)
        FillList(cmbSweepFund, oOptions.SweepEntityID(cmbSweepFund.Name), True, funds)
        FillList(cmbGiftCardFund, oOptions.GiftCardEntityID(cmbGiftCardFund.Name), True, funds)
        FillList(cmbForfeitureFund, oOptions.ForfeitureEntityID(cmbForfeitureFund.Name), True, funds)
        FillList(cmbSaleFund, oOptions.DefaultSaleEntityID(cmbSaleFund.Name), True, funds)
        FillList(cmbIndigentSalesFund, oOptions.IndigentSalesEntityID(cmbIndigentSalesFund.Name), True, funds)
        FillList(cmbGroupReleaseFund, oOptions.ReleaseGroupFundEntityID(cmbGroupReleaseFund.Name), True, funds)
        FillList(cmbCraftSales, oOptions.CraftSalesFundID(cmbCraftSales.Name), True, funds)
        FillList(cmbPerDiemFeeFund, oOptions.PerDiemSelfFundID(cmbPerDiemFeeFund.Name), True, funds)
        FillList(cmbResidentWorkerFund, oOptions.ResidentWorkerFundID(cmbResidentWorkerFund.Name), True, funds)
        FillList(cmbGeneralFund, oOptions.GeneralFundID(cmbGeneralFund.Name), True, funds)
        FillList(cmbOverShortFund, oOptions.OverShortEntityID(cmbOverShortFund.Name), True, funds)
        FillList(cmbCommissionFund, oOptions.CommissionFundID(cmbCommissionFund.Name), True, funds)
        FillList(cmbFeeAchFund, oOptions.FeeAchFundID(cmbFeeAchFund.Name), True, funds)
        FillList(cmbGroupReceiptFund, oOptions.GroupMoneyReceiptFundID(cmbGroupReceiptFund.Name), True, funds)
        FillList(cmbElectronicMonitoringFund, oOptions.ElectronicMontioringFundID(cmbElectronicMonitoringFund.Name), True, funds)
        FillList(cmbSupervisionFund, oOptions.SupervisionFundID(cmbSupervisionFund.Name), True, funds)
    End Sub

    Private Sub DisplayATMCollectionFunds()
        ' Queries the funds again instead of reusing DisplayFunds' list, so this method can run on
        ' its own.
        Dim funds As List(Of KeyValuePair(Of Object, String)) = FundItems()
        FillList(cmbATMCollectionFund, oOptions.ATMCollectionFundID(cmbATMCollectionFund.Name), True, funds)
        FillList(cmbNoFeeATMFund, oOptions.NoFeeATMFundID(cmbNoFeeATMFund.Name), True, funds)
        FillList(cmbNoFeeATMFund2, oOptions.NoFeeATMFundID2(cmbNoFeeATMFund2.Name), True, funds)
    End Sub

    ''' <summary>The debit card agency's fund (frmDebitFundEdit edits the list).</summary>
    Private Sub DisplayDebitAgency()
        FillList(cmbDebitFund, oOptions.DebitAgencyFundID(cmbDebitFund.Name), True, FundItems())
    End Sub

    Private Sub DisplayRestrictions()
        Dim list As New RestrictionList
        Dim items As New List(Of KeyValuePair(Of Object, String))
        ' Reads every restriction; the four lists below share the same pairs.
        list.dbfind(RestrictionList.DBFindEnum.All, 0)
        list.ActivateFilter("", "Name ASC", DataViewRowState.CurrentRows)
        For Each r As Restriction In list
            items.Add(New KeyValuePair(Of Object, String)(r.RestrictionID, r.Name))
        Next
        FillList(cmbDebtExcludeResidentsByRestriction, oOptions.PayMyJailerResidentRestrictionID(cmbDebtExcludeResidentsByRestriction.Name), True, items)
        FillList(cmbCallingRestriction, oOptions.CallingRestrictionID(cmbCallingRestriction.Name), True, items)
        FillList(cmbATMCollectionRestriction, oOptions.ATMCollectionRestrictionID(cmbATMCollectionRestriction.Name), True, items)
        FillList(cmbATMAccountFlagRestriction, oOptions.ATMFlagRestrictionID(cmbATMAccountFlagRestriction.Name), True, items)
    End Sub

    Private Sub DisplayBondAgencies()
        ' Value 0 with the BondingAgency search takes the agencies unfiltered.
        FillList(cmbBondAgencyDefault, oOptions.BondAgencyIDDefault(cmbBondAgencyDefault.Name), True, EntityItems(FinancialEntityList.DBFindEnum.BondingAgency, 0))
    End Sub

    Private Sub DisplayCustomers()
        ' Customers come from the Customer entity group and have no row filter.
        FillList(cmbOnsiteCustomer, oOptions.OnsiteCustomerID(cmbOnsiteCustomer.Name), True, EntityItems(FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Customer))
    End Sub

    Private Sub DisplayBankAccounts()
        Dim list As New BankAccountList
        Dim items As New List(Of KeyValuePair(Of Object, String))
        list.DBFind(BankAccountList.DBFindEnum.All, "0", True)
        ' Sorted by BankAccountName while the displayed text is AccountName.
        list.ActivateFilter("", "BankAccountName ASC", DataViewRowState.CurrentRows)
        For Each account As BankAccount In list
            items.Add(New KeyValuePair(Of Object, String)(account.BankAccountID, account.AccountName))
        Next
        ' No blank entry is added, so if the stored ID matches no account the list is left without
        ' a selection.
        FillList(cmbTrustBankAccount, oOptions.BankAccountIDTrustFund(cmbTrustBankAccount.Name), False, items)
    End Sub

    Private Sub DisplayScheduledPaymentTypes()
        ' Enumeration lists take no blank entry; one of the enum's values is always expected to be
        ' stored.
        FillList(cmbDefaultScheduledPayment, oOptions.DefaultAutoTransProcessingMethod(cmbDefaultScheduledPayment.Name), False, EnumItems(GetType(AutoTransaction.ProcessingMethods)))
    End Sub

    Private Sub DisplayDebtExportFormats()
        FillList(cmbDebtTransferFormat, oOptions.DebtExportFormat(cmbDebtTransferFormat.Name), False, EnumItems(GetType(DebtExportFormat)))
    End Sub

    ''' <summary>The positive pay formats; the template path shows only for the Template format.</summary>
    Private Sub DisplayPositivePayFormats()
        FillList(cmbPositivePay, oOptions.PositivePayFormat(cmbPositivePay.Name), False, EnumItems(GetType(TFFileIOBase.PositivePayFormats)))
        ' The panel's visibility is set only here, from the selection FillList just made. If the
        ' stored format is Template the panel shows; if nothing matched, SelectedItem is Nothing
        ' and the panel stays hidden.
        pnlPosPayTemplate.Visible = cmbPositivePay.SelectedItem IsNot Nothing AndAlso cmbPositivePay.SelectedItem.DataValue = TFFileIOBase.PositivePayFormats.Template
    End Sub

    Private Sub DisplayPayrollDeductionFormats()
        FillList(cmbPayrollDeduction, oOptions.PayrollDeductionFormat(cmbPayrollDeduction.Name), False, EnumItems(GetType(FinancialEntity.PayrollDeductionFormat)))
    End Sub

    ''' <summary>Automatic credit posting: the setting and the day are saved as the lists' indexes.</summary>
    Private Sub DisplayAutoCreditOptions()
        ' Item values are the enum's integer values, as EnumItems builds them.
        FillList(cmbAutoCreditPost, oOptions.AutoCreditPostingSetting(cmbAutoCreditPost.Name), False, EnumItems(GetType(UserOptions.AutoCreditPosting)))
        FillList(cmbAutoCreditPostDay, oOptions.AutoCreditPostingDayOfWeek(cmbAutoCreditPostDay.Name), False, EnumItems(GetType(UserOptions.AutoCreditPostingDays)))
        ' Formats the stored time as a 12-hour clock with AM/PM, so 14:30 becomes "02:30 PM".
        tmAutoCreditPostTime.Value = oOptions.AutoCreditPostingTime(tmAutoCreditPostTime.Name).ToString("hh:mm tt")
    End Sub

    ''' <summary>The scanner's serial ports COM1 to COM9 (its port bits); the stored port name is selected.</summary>
    Private Sub LoadCombo_Port(cmb As UltraComboEditor)
        Dim stored As String = oOptions.ScanPort(cmb.Name)
        cmb.Items.Clear()
        For i As Integer = 1 To 9
            ' Each port's value is COM1's bit shifted left by i - 1: COM1 keeps the base bit, COM2
            ' the next bit up, and so on through COM9.
            cmb.Items.Add(CInt(ScanToolsPlusLink.L_PORT_ENUM.L_PORT_COM1) << (i - 1), "COM" & i)
            ' Matches the stored name without regard to case, so a stored "com3" selects index 2.
            ' Each index is set right after its item is added, so it always exists. A stored name
            ' outside COM1 to COM9 leaves no selection.
            If String.Equals("COM" & i, stored, StringComparison.OrdinalIgnoreCase) Then cmb.SelectedIndex = i - 1
        Next
    End Sub

    ''' <summary>The start of the first federal quarter (Quarter1Start).</summary>
    Private Function LoadQuarterDate(ControlName As String) As Date
        Return oOptions.Quarter1Start(ControlName)
    End Function

    ''' <summary>The four quarters follow each other by three months from the first one's start.</summary>
    Private Sub SetQuarterDates()
        ' Date drops any time of day, so every boundary falls at midnight.
        Dim start As Date = CDate(dtStartOfFirstQuarter.Value).Date
        oOptions.Quarter1Start = start
        ' Each boundary is offset from the same start rather than chained from the previous
        ' quarter, so month-end clamping does not build up. A start on the 1st of a month gives a
        ' first quarter ending on the last day of the second month after it. A start on the 31st
        ' followed three months later by a 30-day month clamps to the 30th, so that quarter ends
        ' on the 29th.
        oOptions.Quarter1End = start.AddMonths(3).AddDays(-1)
        oOptions.Quarter2Start = start.AddMonths(3)
        oOptions.Quarter2End = start.AddMonths(6).AddDays(-1)
        oOptions.Quarter3Start = start.AddMonths(6)
        oOptions.Quarter3End = start.AddMonths(9).AddDays(-1)
        oOptions.Quarter4Start = start.AddMonths(9)
        ' The fourth quarter ends the day before the start's anniversary, so the four quarters
        ' span exactly one year.
        oOptions.Quarter4End = start.AddMonths(12).AddDays(-1)
    End Sub

End Class
