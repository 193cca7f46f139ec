''' <summary>
''' Writes fixed position presets into the stored settings. Each printed field has two keys, "ChkX"
''' plus the control name and "ChkY" plus the control name. Every preset value lies between 0 and 1.
''' </summary>
Public Class CheckFormats
    ''' <summary>
    ''' Chooses which preset ResetFormat writes. A new member needs its own Case there, or choosing
    ''' it changes nothing.
    ''' </summary>
    Public Enum CheckFormatTypes
        ''' <summary>
        ''' MSMoney comes first, so it has the implicit value 0. That is also the value of an
        ''' unassigned CheckFormatTypes variable, so passing such a default to ResetFormat writes
        ''' the MSMoney preset.
        ''' </summary>
        MSMoney
        ''' <summary>
        ''' GenericLaser1 has the implicit value 1. Reordering the members, or inserting one above
        ''' it, changes these numbers, so a caller that converts a raw integer to this enum would
        ''' then pick a different preset.
        ''' </summary>
        GenericLaser1
    End Enum

    ''' <summary>
    ''' There is no Case Else, so a value outside the two listed members returns without writing any
    ''' setting.
    ''' </summary>
    Public Sub ResetFormat(Type As CheckFormatTypes)
        ' ResetFormat only dispatches to one of the two preset methods and does nothing else. For
        ' example, ResetFormat(CheckFormatTypes.GenericLaser1) runs SetToGenericLaserCheck1, which
        ' overwrites all 66 keys.
        Select Case Type
            Case CheckFormatTypes.MSMoney
                ' Both preset methods are Public, so a caller can also run one directly instead of
                ' going through this Select Case, with the same stored result.
                SetToMicrosoftMoney()
            Case CheckFormatTypes.GenericLaser1
                ' Running this after the MSMoney preset leaves every X where it was and changes
                ' only three Y values by small amounts.
                SetToGenericLaserCheck1()
        End Select
    End Sub

    ''' <summary>
    ''' Writes 66 keys, an X and a Y for each of 33 fields. Only the listed keys are touched, so a
    ''' key written by one preset but missing from the other keeps its previous value after a
    ''' switch. Keep both lists the same.
    ''' </summary>
    Public Sub SetToMicrosoftMoney()
        ' Labels sit at X 0.114583333333333 and their values at X 0.2578125. A label and its value
        ' mostly share a Y, such as 0.516203703703704 for both PaidBy1 and PaidByLabel1, so move
        ' both when shifting a row.
        GlobalSettings.Registry.SaveSettingDB("ChkXlblPaidBy1", 0.2578125, GlobalSettings.Database, True)
        ' Each key is saved by its own call and there is no Try block, so if one call throws, the
        ' method stops there and none of the keys after it are written. Y values fall in three
        ' bands: below 0.34, from 0.47 to 0.57, and from 0.80 to 0.90.
        GlobalSettings.Registry.SaveSettingDB("ChkYlblPaidBy1", 0.516203703703704, GlobalSettings.Database, True)
        ' PaidBy2 uses the same X as PaidBy1, and its Y is larger by 0.333333 (0.849537037037037
        ' minus 0.516203703703704). The same offset separates AmountLabel1 from AmountLabel2 and
        ' PaidToLabel2 from PaidToLabel1.
        GlobalSettings.Registry.SaveSettingDB("ChkXlblPaidBy2", 0.2578125, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblPaidBy2", 0.849537037037037, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXlblPaidByLabel2", 0.114583333333333, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblPaidByLabel2", 0.849537037037037, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXlblPaidByLabel1", 0.114583333333333, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblPaidByLabel1", 0.516203703703704, GlobalSettings.Database, True)
        ' PaidToLabel2 shares Y 0.828703703703704 with PayTo3. PaidToLabel1, at 0.49537037037037,
        ' differs from PayTo1 at 0.493055555555556 by 0.002314814814814, so that pair is offset
        ' rather than level.
        GlobalSettings.Registry.SaveSettingDB("ChkXlblPaidToLabel2", 0.114583333333333, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblPaidToLabel2", 0.828703703703704, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXlblPaidToLabel1", 0.114583333333333, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblPaidToLabel1", 0.49537037037037, GlobalSettings.Database, True)
        ' MemoLabel2 shares Y 0.891203703703704 with txtMemo1. MemoLabel1, at 0.560185185185185,
        ' differs from txtMemo2 at 0.5625 by 0.002314814814815.
        GlobalSettings.Registry.SaveSettingDB("ChkXlblMemoLabel2", 0.114583333333333, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblMemoLabel2", 0.891203703703704, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXlblMemoLabel1", 0.114583333333333, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblMemoLabel1", 0.560185185185185, GlobalSettings.Database, True)
        ' txtMemo3 is the only field at X 0.0651041666666667, left of the 0.114583333333333 label
        ' column. Its Y of 0.1875 puts it in the band below 0.34, away from the other two memo
        ' fields.
        GlobalSettings.Registry.SaveSettingDB("ChkXtxtMemo3", 0.0651041666666667, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYtxtMemo3", 0.1875, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXtxtMemo2", 0.2578125, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYtxtMemo2", 0.5625, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXtxtMemo1", 0.2578125, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYtxtMemo1", 0.891203703703704, GlobalSettings.Database, True)
        ' Date3 at Y 0.868055555555556 is 0.002314814814814 less than DateLabel1 at
        ' 0.87037037037037. Amount3 and AmountLabel1 differ by the same amount, so these pairs do
        ' not share a Y.
        GlobalSettings.Registry.SaveSettingDB("ChkXlblDate3", 0.2578125, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblDate3", 0.868055555555556, GlobalSettings.Database, True)
        ' AmountLabel2 shares Y 0.474537037037037 with Amount1, and AmountLabel1 pairs by Y with
        ' Amount3. The digit in a label's name therefore does not tell which value field it stands
        ' beside.
        GlobalSettings.Registry.SaveSettingDB("ChkXlblAmountLabel2", 0.114583333333333, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblAmountLabel2", 0.474537037037037, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXlblAmountLabel1", 0.114583333333333, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblAmountLabel1", 0.80787037037037, GlobalSettings.Database, True)
        ' Date2 and DateLabel2 share Y 0.539351851851852. The second Date and Memo labels are
        ' 0.331018518518518 larger in Y than the first ones, not the 0.333333 used for the Amount,
        ' PaidTo and PaidBy labels.
        GlobalSettings.Registry.SaveSettingDB("ChkXlblDate2", 0.2578125, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblDate2", 0.539351851851852, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXlblDateLabel2", 0.114583333333333, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblDateLabel2", 0.539351851851852, GlobalSettings.Database, True)
        ' Date1, Amount2 and both CheckNumber fields share X 0.854166666666667, so they line up in
        ' one column.
        GlobalSettings.Registry.SaveSettingDB("ChkXlblDate1", 0.854166666666667, GlobalSettings.Database, True)
        ' Date1 at Y 0.025462962962963 is the only date field in the band below 0.34. The other
        ' two date fields sit in the two lower bands.
        GlobalSettings.Registry.SaveSettingDB("ChkYlblDate1", 0.025462962962963, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXlblDateLabel1", 0.114583333333333, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblDateLabel1", 0.87037037037037, GlobalSettings.Database, True)
        ' AmountInWords has its own X, 0.1015625, which is 0.013020833333333 less than the
        ' 0.114583333333333 label column.
        GlobalSettings.Registry.SaveSettingDB("ChkXlblAmountInWords", 0.1015625, GlobalSettings.Database, True)
        ' This Y and the Y values of PayTo2 and Amount2 are the only values that differ from the
        ' laser preset. Every other key gets the same value from both methods.
        GlobalSettings.Registry.SaveSettingDB("ChkYlblAmountInWords", 0.108796296296296, GlobalSettings.Database, True)
        ' In this preset, PayTo2's Y is 0.037037037037037 less than AmountInWords' Y
        ' (0.108796296296296 minus 0.0717592592592593). The laser preset narrows that gap to
        ' 0.0312.
        GlobalSettings.Registry.SaveSettingDB("ChkXlblPayTo2", 0.114583333333333, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblPayTo2", 0.0717592592592593, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXlblPayTo1", 0.2578125, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblPayTo1", 0.493055555555556, GlobalSettings.Database, True)
        ' Amount2 at Y 0.0694444444444444 is 0.0023148 less than PayTo2. In the laser preset the
        ' gap grows to 0.0081 (0.0851 minus 0.077).
        GlobalSettings.Registry.SaveSettingDB("ChkXlblAmount2", 0.854166666666667, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblAmount2", 0.0694444444444444, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXlblAmount1", 0.2578125, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblAmount1", 0.474537037037037, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXlblAmount3", 0.2578125, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblAmount3", 0.805555555555556, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXlblPayTo3", 0.2578125, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblPayTo3", 0.828703703703704, GlobalSettings.Database, True)
        ' CheckNumber1 at Y 0.005 sits next to BankInfo and AccountInfo at 0.00462962962962963.
        ' These three have the smallest Y values in the preset.
        GlobalSettings.Registry.SaveSettingDB("ChkXlblCheckNumber1", 0.854166666666667, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblCheckNumber1", 0.005, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXlblCheckNumber2", 0.854166666666667, GlobalSettings.Database, True)
        ' CheckNumber2 at Y 0.336018518518155 is 0.048981481481118 more than the MICR Y of
        ' 0.287037037037037. It is the largest Y in the band below 0.34.
        GlobalSettings.Registry.SaveSettingDB("ChkYlblCheckNumber2", 0.336018518518155, GlobalSettings.Database, True)
        ' Unlike every other pair, the signature writes Y before X. No key is written twice in
        ' this method, so the order of these two calls leaves the same final values.
        GlobalSettings.Registry.SaveSettingDB("ChkYpicSignature", 0.173611111111111, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXpicSignature", 0.59375, GlobalSettings.Database, True)
        ' The three MICR fields share Y 0.287037037037037 and differ only in X, so they print on
        ' one line.
        GlobalSettings.Registry.SaveSettingDB("ChkXlblMicrCheckNum", 0.15625, GlobalSettings.Database, True)
        ' Sorted by X, the MICR fields run CheckNum 0.15625, Routing 0.3046875, Account
        ' 0.518229166666667, which differs from the call order. The gaps between them are
        ' 0.1484375 and 0.213541666666667.
        GlobalSettings.Registry.SaveSettingDB("ChkYlblMicrCheckNum", 0.287037037037037, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXlblMicrAccount", 0.518229166666667, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblMicrAccount", 0.287037037037037, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXlblMicrRouting", 0.3046875, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblMicrRouting", 0.287037037037037, GlobalSettings.Database, True)
        ' BankInfo and AccountInfo share Y 0.00462962962962963 and differ only in X, so they print
        ' on one row.
        GlobalSettings.Registry.SaveSettingDB("ChkXtxtBankInfo", 0.546875, GlobalSettings.Database, True)
        ' On this shared row, AccountInfo at X 0.104166666666667 lies left of BankInfo at
        ' 0.546875.
        GlobalSettings.Registry.SaveSettingDB("ChkYtxtBankInfo", 0.00462962962962963, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXtxtAccountInfo", 0.104166666666667, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYtxtAccountInfo", 0.00462962962962963, GlobalSettings.Database, True)
    End Sub

    ''' <summary>
    ''' Writes the same 66 keys as SetToMicrosoftMoney. Only three Y values differ, and all are
    ''' larger here: AmountInWords 0.1163 against 0.108796296296296, PayTo2 0.0851 against
    ''' 0.0717592592592593, and Amount2 0.077 against 0.0694444444444444.
    ''' </summary>
    Public Sub SetToGenericLaserCheck1()
        ' Apart from the three Y values noted below, each call repeats the matching call in
        ' SetToMicrosoftMoney with the same key and value. A position changed there for a shared
        ' field must be changed here as well, or the presets drift apart.
        GlobalSettings.Registry.SaveSettingDB("ChkXlblPaidBy1", 0.2578125, GlobalSettings.Database, True)
        ' All 33 X values here equal those of the MSMoney preset, so switching between the two
        ' presets never moves a field sideways.
        GlobalSettings.Registry.SaveSettingDB("ChkYlblPaidBy1", 0.516203703703704, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXlblPaidBy2", 0.2578125, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblPaidBy2", 0.849537037037037, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXlblPaidByLabel2", 0.114583333333333, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblPaidByLabel2", 0.849537037037037, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXlblPaidByLabel1", 0.114583333333333, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblPaidByLabel1", 0.516203703703704, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXlblPaidToLabel2", 0.114583333333333, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblPaidToLabel2", 0.828703703703704, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXlblPaidToLabel1", 0.114583333333333, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblPaidToLabel1", 0.49537037037037, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXlblMemoLabel2", 0.114583333333333, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblMemoLabel2", 0.891203703703704, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXlblMemoLabel1", 0.114583333333333, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblMemoLabel1", 0.560185185185185, GlobalSettings.Database, True)
        ' Both methods write the same key set. Running either one after the other therefore
        ' replaces every value the first one wrote.
        GlobalSettings.Registry.SaveSettingDB("ChkXtxtMemo3", 0.0651041666666667, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYtxtMemo3", 0.1875, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXtxtMemo2", 0.2578125, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYtxtMemo2", 0.5625, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXtxtMemo1", 0.2578125, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYtxtMemo1", 0.891203703703704, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXlblDate3", 0.2578125, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblDate3", 0.868055555555556, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXlblAmountLabel2", 0.114583333333333, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblAmountLabel2", 0.474537037037037, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXlblAmountLabel1", 0.114583333333333, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblAmountLabel1", 0.80787037037037, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXlblDate2", 0.2578125, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblDate2", 0.539351851851852, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXlblDateLabel2", 0.114583333333333, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblDateLabel2", 0.539351851851852, GlobalSettings.Database, True)
        ' Date1 keeps X 0.854166666666667 here, so it stays in one column with Amount2 and both
        ' CheckNumber fields in this preset too.
        GlobalSettings.Registry.SaveSettingDB("ChkXlblDate1", 0.854166666666667, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblDate1", 0.025462962962963, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXlblDateLabel1", 0.114583333333333, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblDateLabel1", 0.87037037037037, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXlblAmountInWords", 0.1015625, GlobalSettings.Database, True)
        ' Example: 0.1163 minus 0.108796296296296 is about 0.0075, the shift from the other
        ' preset. PayTo2 shifts by about 0.0133 and Amount2 by about 0.0076.
        GlobalSettings.Registry.SaveSettingDB("ChkYlblAmountInWords", 0.1163, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXlblPayTo2", 0.114583333333333, GlobalSettings.Database, True)
        ' PayTo2 moves from 0.0717592592592593 to 0.0851 and keeps X 0.114583333333333, so it
        ' shifts along Y only.
        GlobalSettings.Registry.SaveSettingDB("ChkYlblPayTo2", 0.0851, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXlblPayTo1", 0.2578125, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblPayTo1", 0.493055555555556, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXlblAmount2", 0.854166666666667, GlobalSettings.Database, True)
        ' At 0.077, Amount2 still has a smaller Y than PayTo2 at 0.0851, the same order as in the
        ' MSMoney preset. The gap widens from 0.0023 to 0.0081.
        GlobalSettings.Registry.SaveSettingDB("ChkYlblAmount2", 0.077, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXlblAmount1", 0.2578125, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblAmount1", 0.474537037037037, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXlblAmount3", 0.2578125, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblAmount3", 0.805555555555556, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXlblPayTo3", 0.2578125, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblPayTo3", 0.828703703703704, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXlblCheckNumber1", 0.854166666666667, GlobalSettings.Database, True)
        ' Apart from the three shifted fields, the fields below Y 0.34, such as CheckNumber1 at
        ' 0.005, keep their MSMoney values. The check number, Date1 and the MICR row therefore
        ' stay put.
        GlobalSettings.Registry.SaveSettingDB("ChkYlblCheckNumber1", 0.005, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXlblCheckNumber2", 0.854166666666667, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblCheckNumber2", 0.336018518518155, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYpicSignature", 0.173611111111111, GlobalSettings.Database, True)
        ' As in the other preset, the signature writes Y before X. Each key appears once, so the
        ' order leaves the same final values.
        GlobalSettings.Registry.SaveSettingDB("ChkXpicSignature", 0.59375, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXlblMicrCheckNum", 0.15625, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblMicrCheckNum", 0.287037037037037, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXlblMicrAccount", 0.518229166666667, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYlblMicrAccount", 0.287037037037037, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXlblMicrRouting", 0.3046875, GlobalSettings.Database, True)
        ' The MICR row keeps Y 0.287037037037037 and its three X values, matching the MSMoney
        ' preset exactly.
        GlobalSettings.Registry.SaveSettingDB("ChkYlblMicrRouting", 0.287037037037037, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXtxtBankInfo", 0.546875, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkYtxtBankInfo", 0.00462962962962963, GlobalSettings.Database, True)
        GlobalSettings.Registry.SaveSettingDB("ChkXtxtAccountInfo", 0.104166666666667, GlobalSettings.Database, True)
        ' Nothing in this method reads back or checks any stored value; it only writes the 66 keys
        ' and returns.
        GlobalSettings.Registry.SaveSettingDB("ChkYtxtAccountInfo", 0.00462962962962963, GlobalSettings.Database, True)
    End Sub
End Class
