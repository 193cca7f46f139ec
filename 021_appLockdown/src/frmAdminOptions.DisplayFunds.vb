' Fills the fund dropdowns and the Western Union file-format dropdown on the admin options form,
' and opens a custom resident import dialog only after a confirmation code is entered.
' DisplayFunds loads site funds from the database, filters them to active non-bond funds sorted by
' name, and adds every fund to each fund combo. It then selects, in each combo, the fund whose ID
' matches the stored global user option. Most combos start with a blank item, which shifts each
' fund's position by one. DisplayWesternUnionFileFormats builds its list from an enum and reads
' the current choice from oOptions, so oOptions must be assigned before it runs.
Imports libLockdown

Partial Public Class frmAdminOptions
    Inherits System.Windows.Forms.Form
    Implements IOptionsForm

    ''' <summary>
    ''' Options object read by DisplayWesternUnionFileFormats; it must be set before that method is
    ''' called.
    ''' </summary>
    Private oOptions As UserOptions

    ''' <summary>
    ''' Declared WithEvents so handlers elsewhere in the partial class can attach to these combos
    ''' with Handles clauses.
    ''' </summary>
    Friend WithEvents cmbGardeNixPerDiemFund As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cmbGardeNixBookingFeeFund As Infragistics.Win.UltraWinEditors.UltraComboEditor

    ''' <summary>
    ''' Rebuilds the fund combos from the current site fund list and selects each combo's stored
    ''' fund, so it can be called again to refresh the lists.
    ''' </summary>
    Private Sub DisplayFunds()

        ' Holds the site funds. After filtering, its contents and their order decide what every
        ' combo lists and where each fund sits.
        Dim efl As New FinancialEntityList
        'first set all the dropdown lists to nothing.
        cmbImportDebtFund.Items.Clear()
        ' Clearing before refilling stops a repeated call from appending a second copy of every
        ' fund to the lists cleared here.
        cmdXJailFeeFund.Items.Clear()
        cmbOSSIBillingFund.Items.Clear()
        cmbGardeNixBookingFeeFund.Items.Clear()
        cmbGardeNixPerDiemFund.Items.Clear()
        cmbXJailHygieneFee.Items.Clear()
        cmbEmailFund.Items.Clear()
        cmbICSKioskFund.Items.Clear()
        cmbMoneyGramBillingFund.Items.Clear()
        cmbACECashlessImportFund.Items.Clear()
        cmbCommissaryCashImportFund.Items.Clear()
        cmbTelmateKioskFund.Items.Clear()
        cmbWesternUnionFund.Items.Clear()
        cmbCorrecTekBillingFundID.Items.Clear()
        cmbWesternUnionDepositFeeFund.Items.Clear()
        cmbMoneyGramV2Fund.Items.Clear()
        cmbMoneyGramV2FeeFund.Items.Clear()
        cmbJailTrackerFeeFund.Items.Clear()
        cmbNewWorldMSDIDCardFund.Items.Clear()
        cmbNewWorldMSDUrinalysisFund.Items.Clear()
        cmbBluHorseProcessingFeeFund.Items.Clear()
        'get the list of financial entities.
        efl.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.SiteFund)
        ' The filter must be applied before the loop, because the loop's position counter follows
        ' the filtered, name-sorted order.
        efl.ActivateFilter("IsActive = 1 and IsBondFund=0", "Name ASC")

        Dim vce As New Infragistics.Win.ValueListItem
        vce.DisplayText = " "
        vce.DataValue = 0
        ' A blank item with value 0 at index 0 lets the user leave the option unset. In these
        ' combos every fund sits one position later than its place in efl. ImportDebt, XJailFee,
        ' OSSI and MoneyGramBilling get no blank, so their funds start at index 0.
        cmbEmailFund.Items.Add(0, " ")
        cmbICSKioskFund.Items.Add(0, " ")
        cmbACECashlessImportFund.Items.Add(0, " ")
        cmbCommissaryCashImportFund.Items.Add(0, " ")
        cmbWesternUnionFund.Items.Add(0, " ")
        cmbTelmateKioskFund.Items.Add(0, " ")
        cmbGenericInterfaceBilling.Items.Add(0, " ")
        cmbJPayFund.Items.Add(0, " ")
        cmbDRABEVODepositFund.Items.Add(0, " ")
        cmbCalrevelRealTimeFund.Items.Add(0, " ")
        cmbGardeNixBookingFeeFund.Items.Add(0, " ")
        cmbGardeNixPerDiemFund.Items.Add(0, " ")
        cmbJailTrackerFeeFund.Items.Add(0, " ")
        cmbXJailHygieneFee.Items.Add(0, " ")
        cmbNewWorldMSDUrinalysisFund.Items.Add(0, " ")
        cmbNewWorldMSDIDCardFund.Items.Add(0, " ")
        cmbBluHorseProcessingFeeFund.Items.Add(0, " ")
        cmbBellanexBillImportFundID.Items.Add(0, " ")
        cmbCorrecTekBillingFundID.Items.Add(0, " ")
        cmbWesternUnionDepositFeeFund.Items.Add(0, " ")
        cmbWesternUnionWebFund.Items.Add(0, " ")
        cmbWesternUnionWebFeeFund.Items.Add(0, " ")
        cmbMoneyGramV2Fund.Items.Add(0, " ")
        cmbMoneyGramV2FeeFund.Items.Add(0, " ")

        'now that they are all nothing, fill them with the entity list
        'and set the selected index to the item we want.  We have to
        'do this to avoid any strange situations where a funding entity was deleted
        'or never existed in the first place. 
        Dim oEntity As FinancialEntity
        ' Zero-based position of the current entity in efl, used to turn a matching ID into a
        ' combo index.
        Dim ins As Long

        ' Every entity is added to every combo in the same order, so a fund's position is the same
        ' across combos except for the blank-item offset. If a stored ID matches no active
        ' non-bond fund, this loop selects nothing for that combo.
        For Each oEntity In efl
            cmbEmailFund.Items.Add(oEntity.EntityID, oEntity.Name)
            cmbICSKioskFund.Items.Add(oEntity.EntityID, oEntity.Name)
            cmbMoneyGramBillingFund.Items.Add(oEntity.EntityID, oEntity.Name)
            cmbACECashlessImportFund.Items.Add(oEntity.EntityID, oEntity.Name)
            cmbCommissaryCashImportFund.Items.Add(oEntity.EntityID, oEntity.Name)
            cmbTelmateKioskFund.Items.Add(oEntity.EntityID, oEntity.Name)
            cmbWesternUnionFund.Items.Add(oEntity.EntityID, oEntity.Name)
            cmbGenericInterfaceBilling.Items.Add(oEntity.EntityID, oEntity.Name)
            cmbJPayFund.Items.Add(oEntity.EntityID, oEntity.Name)
            cmbDRABEVODepositFund.Items.Add(oEntity.EntityID, oEntity.Name)
            cmbCalrevelRealTimeFund.Items.Add(oEntity.EntityID, oEntity.Name)
            cmbImportDebtFund.Items.Add(oEntity.EntityID, oEntity.Name)
            cmdXJailFeeFund.Items.Add(oEntity.EntityID, oEntity.Name)
            cmbOSSIBillingFund.Items.Add(oEntity.EntityID, oEntity.Name)
            cmbGardeNixBookingFeeFund.Items.Add(oEntity.EntityID, oEntity.Name)
            cmbGardeNixPerDiemFund.Items.Add(oEntity.EntityID, oEntity.Name)
            cmbJailTrackerFeeFund.Items.Add(oEntity.EntityID, oEntity.Name)
            cmbXJailHygieneFee.Items.Add(oEntity.EntityID, oEntity.Name)
            cmbNewWorldMSDIDCardFund.Items.Add(oEntity.EntityID, oEntity.Name)
            cmbNewWorldMSDUrinalysisFund.Items.Add(oEntity.EntityID, oEntity.Name)
            cmbBluHorseProcessingFeeFund.Items.Add(oEntity.EntityID, oEntity.Name)
            cmbBellanexBillImportFundID.Items.Add(oEntity.EntityID, oEntity.Name)
            cmbCorrecTekBillingFundID.Items.Add(oEntity.EntityID, oEntity.Name)
            cmbWesternUnionDepositFeeFund.Items.Add(oEntity.EntityID, oEntity.Name)
            cmbWesternUnionWebFund.Items.Add(oEntity.EntityID, oEntity.Name)
            cmbWesternUnionWebFeeFund.Items.Add(oEntity.EntityID, oEntity.Name)
            cmbMoneyGramV2Fund.Items.Add(oEntity.EntityID, oEntity.Name)
            cmbMoneyGramV2FeeFund.Items.Add(oEntity.EntityID, oEntity.Name)

            ' This combo has no blank item, so the index is ins itself. Example: with funds A (ID
            ' 5) and B (ID 9), and a stored ID of 9, the match comes on the second pass with ins =
            ' 1, so index 1 (B) is selected.
            If oEntity.EntityID = Globals.GlobalSettings.UserOptions.XJailFeeFundID Then cmdXJailFeeFund.SelectedIndex = ins
            If oEntity.EntityID = Globals.GlobalSettings.UserOptions.OSSIWithBillingFund Then cmbOSSIBillingFund.SelectedIndex = ins
            ' This combo starts with a blank item, so the index is ins + 1. In the same example, B
            ' matches with ins = 1 and index 2 is selected, because index 0 is the blank and index
            ' 1 is A.
            If oEntity.EntityID = Globals.GlobalSettings.UserOptions.GardeNixBookingFeeFundID Then cmbGardeNixBookingFeeFund.SelectedIndex = ins + 1
            If oEntity.EntityID = Globals.GlobalSettings.UserOptions.GardeNixPerDiemFeeFundID Then cmbGardeNixPerDiemFund.SelectedIndex = ins + 1
            If oEntity.EntityID = Globals.GlobalSettings.UserOptions.JailTrackerFeeFundID Then cmbJailTrackerFeeFund.SelectedIndex = ins + 1
            If oEntity.EntityID = Globals.GlobalSettings.UserOptions.XJailHygieneKitFund Then cmbXJailHygieneFee.SelectedIndex = ins + 1
            If oEntity.EntityID = Globals.GlobalSettings.UserOptions.NewWorldMSDIDCardFeeFundID Then cmbNewWorldMSDIDCardFund.SelectedIndex = ins + 1
            If oEntity.EntityID = Globals.GlobalSettings.UserOptions.NewWorldMSDUrinalysisFundID Then cmbNewWorldMSDUrinalysisFund.SelectedIndex = ins + 1
            If oEntity.EntityID = Globals.GlobalSettings.UserOptions.BluHorseProcessingFeeFundID Then cmbBluHorseProcessingFeeFund.SelectedIndex = ins + 1
            If oEntity.EntityID = Globals.GlobalSettings.UserOptions.WesternUnionResidentIOFeeFundID Then cmbWesternUnionDepositFeeFund.SelectedIndex = ins + 1
            If oEntity.EntityID = Globals.GlobalSettings.UserOptions.EmailFundID Then cmbEmailFund.SelectedIndex = ins + 1
            If oEntity.EntityID = Globals.GlobalSettings.UserOptions.ICSKioskFundID Then cmbICSKioskFund.SelectedIndex = ins + 1
            If oEntity.EntityID = Globals.GlobalSettings.UserOptions.ACECashlessImportFundID Then cmbACECashlessImportFund.SelectedIndex = ins + 1
            If oEntity.EntityID = Globals.GlobalSettings.UserOptions.CommissaryCashEntityID Then cmbCommissaryCashImportFund.SelectedIndex = ins + 1
            ' MoneyGramBilling uses ins rather than ins + 1 because no blank item was added to it
            ' above.
            If oEntity.EntityID = Globals.GlobalSettings.UserOptions.MoneyGramBillingFundID Then cmbMoneyGramBillingFund.SelectedIndex = ins
            If oEntity.EntityID = Globals.GlobalSettings.UserOptions.TelmateKioskInterfaceFund Then cmbTelmateKioskFund.SelectedIndex = ins + 1
            If oEntity.EntityID = Globals.GlobalSettings.UserOptions.WesternUnionResidentIOFund Then cmbWesternUnionFund.SelectedIndex = ins + 1
            If oEntity.EntityID = Globals.GlobalSettings.UserOptions.GenericInterfaceBillingFundID Then cmbGenericInterfaceBilling.SelectedIndex = ins + 1
            If oEntity.EntityID = Globals.GlobalSettings.UserOptions.JPayFundID Then cmbJPayFund.SelectedIndex = ins + 1
            If oEntity.EntityID = Globals.GlobalSettings.UserOptions.DRABEVOFundID Then cmbDRABEVODepositFund.SelectedIndex = ins + 1
            If oEntity.EntityID = Globals.GlobalSettings.UserOptions.CalrevelRealTimeFundID Then cmbCalrevelRealTimeFund.SelectedIndex = ins + 1
            If oEntity.EntityID = Globals.GlobalSettings.UserOptions.BellanexBillImportFundID Then cmbBellanexBillImportFundID.SelectedIndex = ins + 1
            If oEntity.EntityID = Globals.GlobalSettings.UserOptions.CorrecTekBillingFundID Then cmbCorrecTekBillingFundID.SelectedIndex = ins + 1
            If oEntity.EntityID = Globals.GlobalSettings.UserOptions.WesternUnionFundID Then cmbWesternUnionWebFund.SelectedIndex = ins + 1
            If oEntity.EntityID = Globals.GlobalSettings.UserOptions.WesternUnionFeeFundID Then cmbWesternUnionWebFeeFund.SelectedIndex = ins + 1
            If oEntity.EntityID = Globals.GlobalSettings.UserOptions.MoneyGramV2FundID Then cmbMoneyGramV2Fund.SelectedIndex = ins + 1
            If oEntity.EntityID = Globals.GlobalSettings.UserOptions.MoneyGramV2FeeFundID Then cmbMoneyGramV2FeeFund.SelectedIndex = ins + 1

            ' The counter is incremented only after all comparisons, so during the checks ins
            ' still refers to the current entity's position.
            ins = ins + 1
        Next
        _tempLoadObject = Globals.GlobalSettings.UserOptions.XJailFeeFundID(cmdXJailFeeFund.Name)
        _tempLoadObject = Globals.GlobalSettings.UserOptions.OSSIWithBillingFund(cmbOSSIBillingFund.Name)
        _tempLoadObject = Globals.GlobalSettings.UserOptions.GardeNixBookingFeeFundID(cmbGardeNixBookingFeeFund.Name)
        _tempLoadObject = Globals.GlobalSettings.UserOptions.GardeNixPerDiemFeeFundID(cmbGardeNixPerDiemFund.Name)
        _tempLoadObject = Globals.GlobalSettings.UserOptions.JailTrackerFeeFundID(cmbJailTrackerFeeFund.Name)
        _tempLoadObject = Globals.GlobalSettings.UserOptions.XJailHygieneKitFund(cmbXJailHygieneFee.Name)
        _tempLoadObject = Globals.GlobalSettings.UserOptions.NewWorldMSDUrinalysisFundID(cmbNewWorldMSDUrinalysisFund.Name)
        _tempLoadObject = Globals.GlobalSettings.UserOptions.NewWorldMSDIDCardFeeFundID(cmbNewWorldMSDIDCardFund.Name)
        _tempLoadObject = Globals.GlobalSettings.UserOptions.BluHorseProcessingFeeFundID(cmbBluHorseProcessingFeeFund.Name)
        _tempLoadObject = Globals.GlobalSettings.UserOptions.EmailFundID(cmbEmailFund.Name)
        _tempLoadObject = Globals.GlobalSettings.UserOptions.MoneyGramBillingFundID(cmbMoneyGramBillingFund.Name)
        _tempLoadObject = Globals.GlobalSettings.UserOptions.ACECashlessImportFundID(cmbACECashlessImportFund.Name)
        _tempLoadObject = Globals.GlobalSettings.UserOptions.CommissaryCashEntityID(cmbCommissaryCashImportFund.Name)
        _tempLoadObject = Globals.GlobalSettings.UserOptions.TelmateKioskInterfaceFund(cmbTelmateKioskFund.Name)
        _tempLoadObject = Globals.GlobalSettings.UserOptions.WesternUnionResidentIOFund(cmbWesternUnionFund.Name)
        _tempLoadObject = Globals.GlobalSettings.UserOptions.GenericInterfaceBillingFundID(cmbGenericInterfaceBilling.Name)
        _tempLoadObject = Globals.GlobalSettings.UserOptions.JPayFundID(cmbJPayFund.Name)
        _tempLoadObject = Globals.GlobalSettings.UserOptions.CalrevelRealTimeFundID(cmbCalrevelRealTimeFund.Name)
        _tempLoadObject = Globals.GlobalSettings.UserOptions.DRABEVOFundID(cmbDRABEVODepositFund.Name)
        _tempLoadObject = Globals.GlobalSettings.UserOptions.BellanexBillImportFundID(cmbBellanexBillImportFundID.Name)
        _tempLoadObject = Globals.GlobalSettings.UserOptions.ICSKioskFundID(cmbICSKioskFund.Name)
        _tempLoadObject = Globals.GlobalSettings.UserOptions.CorrecTekBillingFundID(cmbCorrecTekBillingFundID.Name)
        _tempLoadObject = Globals.GlobalSettings.UserOptions.WesternUnionResidentIOFeeFundID(cmbWesternUnionDepositFeeFund.Name)
        _tempLoadObject = Globals.GlobalSettings.UserOptions.WesternUnionFeeFundID(cmbWesternUnionWebFeeFund.Name)
        _tempLoadObject = Globals.GlobalSettings.UserOptions.WesternUnionFundID(cmbWesternUnionWebFund.Name)
        _tempLoadObject = Globals.GlobalSettings.UserOptions.MoneyGramV2FundID(cmbMoneyGramV2Fund.Name)
        _tempLoadObject = Globals.GlobalSettings.UserOptions.MoneyGramV2FeeFundID(cmbMoneyGramV2FeeFund.Name)
    End Sub
    ''' <summary>
    ''' Lists every Western Union file format and selects the one held in oOptions.
    ''' </summary>
    Private Sub DisplayWesternUnionFileFormats()
        cmbWesternUnionDepositFileFormat.Items.Clear()
        ' Enum.GetValues returns the members in ascending order of their values. Each item shows
        ' the member name and stores its integer value as DataValue.
        For Each oFormat As UserOptions.WesternUnionFileFormatEnum In [Enum].GetValues(GetType(UserOptions.WesternUnionFileFormatEnum))
            cmbWesternUnionDepositFileFormat.Items.Add(New Infragistics.Win.ValueListItem(CInt(oFormat), oFormat.ToString))
        Next
        ' The value read from oOptions is used directly as a list position (SelectedIndex), not as
        ' a DataValue. oOptions must be non-null here, or this line throws.
        cmbWesternUnionDepositFileFormat.SelectedIndex = oOptions.WesternUnionResidentIOFileFormat(cmbWesternUnionDepositFileFormat.Name)


    End Sub 'display western union file formats


    ''' <summary>
    ''' Opens the custom resident import form as a modal dialog, but only when the typed
    ''' confirmation code matches the fixed code.
    ''' </summary>
    Private Sub lblCustomResidentImport_Click(sender As Object, e As EventArgs) Handles lblCustomResidentImport.Click
        Dim _ConfirmationCode As String = ""

        _ConfirmationCode = GetPassword("Confirmation Code", "This option should only be used at the instruction of technical support.")
        ' Only the typed text is upper-cased, and the literal is already upper case, so the
        ' comparison ignores case. Any other entry closes the prompt without opening the import
        ' form.
        If _ConfirmationCode.ToUpper = "PANTHER" Then
            Dim oImport As New frmCustomResidentImport
            oImport.ShowDialog()
        End If

    End Sub

End Class
