''' <summary>
''' Reads a fixed-width resident balance listing one line at a time and makes each resident's four
''' stored balances match the amounts in the file. ProcessImportLine skips short or header lines and
''' rejects lines with non-numeric balance columns. It uses ParseImportLine to cut the
''' EvtaTixResidentFormat columns into an ImportLine, then finds the resident by ID or creates one
''' and opens or reactivates the account. For each balance it posts cash receipts (with savings
''' transfers) where the file is higher and bills Fund where the file is lower. Fund must be set
''' before any line is processed, and _Residents is reused for every line's lookup.
''' </summary>
Public Class EvtaTixFilePrintResidents
    Inherits TFFileFromString

    ''' <summary>
    ''' Entity that BillInternal charges whenever a stored balance is above the file's amount;
    ''' ProcessImportLine throws on every call while it is Nothing.
    ''' </summary>
    Private _Fund As FinancialEntity
    Private _ActiveInmates As Boolean
    ''' <summary>
    ''' ProcessImportLine reads Count and Item(0) right after each DBFind by ResidentIDString as the
    ''' result for the current line.
    ''' </summary>
    Private _Residents As New FinancialEntityList

    ''' <summary>
    ''' Must be assigned before import, because every negative balance difference is billed to this
    ''' entity.
    ''' </summary>
    Public Property Fund As FinancialEntity
        Get
            Return _Fund
        End Get
        Set(value As FinancialEntity)
            _Fund = value
        End Set
    End Property

    ''' <summary>
    ''' Zero-based Substring offsets and widths; the four 12-character balance fields sit back to
    ''' back, e.g. BALANCE covers positions 55–66 and Memo_BALANCE starts at 67. ID_Start and
    ''' ID_Length share the value 5, which an Enum permits.
    ''' </summary>
    Public Enum EvtaTixResidentFormat
        ID_Start = 5
        ID_Length = 5
        NAME_Start = 14
        NAME_Length = 32
        BALANCE_Start = 55
        BALANCE_Length = 12
        Memo_BALANCE_Start = 67
        Memo_BALANCE_Length = 12
        Voluntary_Savings_BALANCE_Start = 79
        Voluntary_Savings_BALANCE_Length = 12
        Mandatory_Savings_BALANCE_Start = 91
        Mandatory_Savings_BALANCE_Length = 12
    End Enum

    ''' <summary>
    ''' Each posting is the file amount in cents minus the currently stored amount, so re-running
    ''' the same file posts nothing new for a resident whose balances already match.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String

        '** Don't import inmates without a fund set by user
        If _Fund Is Nothing Then
            ' Checked before the length test, so even a blank or header line throws when no fund
            ' is set.
            Throw New Exception("Debit Fund is not set.")
        End If

        ' The deepest column read ends at index 102 (91 + 12 − 1), so a 132-character minimum
        ' covers every field; shorter lines return without touching anything.
        If Line.Length >= 132 Then
            'Any line shorter than 132 should be ignored
            If IsNumeric(Line.Substring(5, 5)) Then
                'Any line without a numeric ID is probably a header 

                Dim Imported As ImportLine = ParseImportLine(Line)

                ' All four balance columns are validated before any lookup or posting, so a bad
                ' line throws without creating or changing a resident, and the message carries the
                ' caller's line number.
                If Not IsNumeric(Line.Substring(EvtaTixResidentFormat.BALANCE_Start, EvtaTixResidentFormat.BALANCE_Length)) Then Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric balance.")
                If Not IsNumeric(Line.Substring(EvtaTixResidentFormat.Memo_BALANCE_Start, EvtaTixResidentFormat.Memo_BALANCE_Length)) Then Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric balance.")
                If Not IsNumeric(Line.Substring(EvtaTixResidentFormat.Voluntary_Savings_BALANCE_Start, EvtaTixResidentFormat.Voluntary_Savings_BALANCE_Length)) Then Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric balance.")
                If Not IsNumeric(Line.Substring(EvtaTixResidentFormat.Mandatory_Savings_BALANCE_Start, EvtaTixResidentFormat.Mandatory_Savings_BALANCE_Length)) Then Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric balance.")

                ' Searches by the trimmed ID that ParseImportLine normalised through Val.
                _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, Imported.ID.Trim)

                Dim Inmate As FinancialEntity
                ' No match creates a new resident from the parsed name; with several matches only
                ' the first is used.
                If _Residents.Count < 1 Then
                    Inmate = _Residents.NewEntity
                    Inmate.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
                    Inmate.Comment = "IMPORTED " & DateNow.ToLongDateString
                    Inmate.FirstName = Imported.FirstName.Trim
                    Inmate.LastName = Imported.LastName.Trim
                    Inmate.PrivilegeLevel = 5I
                    Inmate.ResidentIDString = Imported.ID.Trim
                Else
                    Inmate = _Residents.Item(0)
                End If

                ' ReReopen is true only for an existing resident that was inactive; IsActive is
                ' overwritten just below, so the old state has to be captured first.
                Dim ReReopen As Boolean = False
                If Not Inmate.IsNew Then
                    If Not Inmate.IsActive Then
                        ReReopen = True
                    End If
                End If
                Inmate.IsActive = True
                Inmate.Comment &= vbCrLf & "IMPORTED " & DateNow.ToLongDateString
                ' File amounts are in currency units and are scaled to whole cents, e.g. 12.34
                ' becomes 1234; Math.Round on a Double rounds an exact half to the even neighbour.
                Dim Balance As Double = Math.Round(Imported.Balance * 100)
                Dim Memo_Balance As Integer = Math.Round(Imported.MemoBalance * 100)
                Dim Voluntary_Savings_Balance As Integer = Math.Round(Imported.VoluntarySavingsBalance * 100)
                Dim Mandatory_Savings_Balance As Integer = Math.Round(Imported.MandatorySavingsBalance * 100)

                ' A new resident is opened with a zero opening amount, leaving every imported
                ' amount to the receipts and bills below; an existing one is saved and, if it had
                ' been inactive, reopened.
                If Inmate.IsNew Then
                    Inmate.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "IMPORTED BALANCE")
                Else
                    Inmate.DBUpdate()
                    If ReReopen Then Inmate.ReopenEntity(, )
                End If

                Dim colTransactions As New TransactionList

                ' Worked example: a file primary of 25.00 against a stored 1000 cents gives 1500,
                ' received as cash; a file of 5.00 against a stored 800 gives −300, billed to
                ' Fund.
                Dim Primary_Balance As Long = CLng(Balance - Inmate.GetPrimaryAccountBalance)
                ' Memo compares against the Savings balance at the cash drawer's bank account,
                ' while mandatory savings compares against the Savings balance at the savings
                ' drawer's bank account.
                Dim Memo_Balance_Difference As Long = CLng(Memo_Balance - Inmate.GetResidentAccountBalance(ResidentBalanceType.ResidentBalanceTypeEnum.Savings, GlobalSettings.CashDrawer.BankAccountID))
                Dim Voluntary_Savings_Balance_Difference As Long = CLng(Voluntary_Savings_Balance - Inmate.GetResidentAccountBalance(ResidentBalanceType.ResidentBalanceTypeEnum.SavingsSecondary, GlobalSettings.SavingsCashDrawer.BankAccountID))
                Dim Mandatory_Savings_Balance_Difference As Long = CLng(Mandatory_Savings_Balance - Inmate.GetResidentAccountBalance(ResidentBalanceType.ResidentBalanceTypeEnum.Savings, GlobalSettings.SavingsCashDrawer.BankAccountID))

                ' A positive primary difference stays in the primary account as a plain cash
                ' receipt.
                If Primary_Balance > 0 Then
                    Inmate.CashReceipt(GlobalSettings.Database, Nothing, Primary_Balance, Inmate.Comment, , , DateNow)
                End If

                ' For the three non-primary balances, the receipt is looked up by its returned ID
                ' and handed to TransferToSavings, which moves the same amount into the matching
                ' savings bucket.
                If Memo_Balance_Difference > 0 Then
                    Dim TranID As Integer = Inmate.CashReceipt(GlobalSettings.Database, Nothing, Memo_Balance_Difference, Inmate.Comment, , , DateNow)
                    ' colTransactions is shared by the three blocks; after each DBFind, index 0 is
                    ' taken as the receipt just created.
                    colTransactions.DBFind(True, TransactionList.DBFindEnum.TransactionByID, TranID)
                    Inmate.TransferToSavings(GlobalSettings.Database, colTransactions(0), Memo_Balance_Difference, "Transfer to Unsettled MandatorySavings", False, DateNow, DateNow, "", 0, 0, GlobalSettings.CashDrawer.BankAccountID, False)
                End If
                If Voluntary_Savings_Balance_Difference > 0 Then
                    ' The voluntary and mandatory receipts pass the savings cash drawer ID, unlike
                    ' the primary and memo receipts.
                    Dim TranID As Integer = Inmate.CashReceipt(GlobalSettings.Database, Nothing, Voluntary_Savings_Balance_Difference, Inmate.Comment, , , DateNow, , , , , , , CInt(GlobalSettings.SavingsCashDrawer.CashDrawerID))
                    colTransactions.DBFind(True, TransactionList.DBFindEnum.TransactionByID, TranID)
                    Inmate.TransferToSavings(GlobalSettings.Database, colTransactions(0), Voluntary_Savings_Balance_Difference, "Transfer to VoluntarySavings", False, DateNow, DateNow, "", 0, 0, GlobalSettings.SavingsCashDrawer.BankAccountID, False, ResidentBalanceType.ResidentBalanceTypeEnum.SavingsSecondary)
                End If
                If Mandatory_Savings_Balance_Difference > 0 Then
                    Dim TranID As Integer = Inmate.CashReceipt(GlobalSettings.Database, Nothing, Mandatory_Savings_Balance_Difference, Inmate.Comment, , , DateNow, , , , , , , CInt(GlobalSettings.SavingsCashDrawer.CashDrawerID))
                    colTransactions.DBFind(True, TransactionList.DBFindEnum.TransactionByID, TranID)
                    Inmate.TransferToSavings(GlobalSettings.Database, colTransactions(0), Mandatory_Savings_Balance_Difference, "Transfer to MandatorySavings", False, DateNow, DateNow, "", 0, 0, GlobalSettings.SavingsCashDrawer.BankAccountID, False, ResidentBalanceType.ResidentBalanceTypeEnum.Savings)
                End If

                ' Records whether any of the four differences was negative and was therefore
                ' billed.
                Dim Charged As Boolean = False
                If Primary_Balance < 0 Then
                    ' BillInternal gets the magnitude, so a difference of −300 bills 300 cents to
                    ' Fund.
                    Inmate.BillInternal(Nothing, _Fund, Math.Abs(Primary_Balance), "Imported Debt")
                    Charged = True
                End If
                If Memo_Balance_Difference < 0 Then
                    Inmate.BillInternal(Nothing, _Fund, Math.Abs(Memo_Balance_Difference), "Imported Debt")
                    Charged = True
                End If
                If Voluntary_Savings_Balance_Difference < 0 Then
                    Inmate.BillInternal(Nothing, _Fund, Math.Abs(Voluntary_Savings_Balance_Difference), "Imported Debt")
                    Charged = True
                End If
                If Mandatory_Savings_Balance_Difference < 0 Then
                    Inmate.BillInternal(Nothing, _Fund, Math.Abs(Mandatory_Savings_Balance_Difference), "Imported Debt")
                    Charged = True
                End If

                ' The account is closed only when nothing was billed and the total balance is zero
                ' afterwards; for example, a new resident whose four file balances are all 0.00 is
                ' opened and then closed on the same line.
                If Not Charged AndAlso Inmate.GetTotalBalance = 0 Then
                    Inmate.CloseEntity()
                End If


            End If
        End If
    End Function

    ''' <summary>
    ''' Holds the fields cut from one line; balances stay in currency units until ProcessImportLine
    ''' scales them to cents.
    ''' </summary>
    Private Structure ImportLine

        Public ID As String
        Public FirstName As String
        Public MiddleName As String
        Public LastName As String
        Public Suffix As String
        Public Balance As Double
        Public MemoBalance As Double
        Public VoluntarySavingsBalance As Double
        Public MandatorySavingsBalance As Double

    End Structure

    Private Function ParseImportLine(Line As String) As ImportLine
        Dim NewLine As ImportLine

        ' Val returns a number, so leading zeros vanish: a column of 00042 becomes the ID 42.
        NewLine.ID = Val(Line.Substring(EvtaTixResidentFormat.ID_Start, EvtaTixResidentFormat.ID_Length)).ToString

        ' Commas become spaces and one pass collapses double spaces, so SMITH, JOHN ends up as
        ' SMITH JOHN; trailing padding in the 32-character field only yields empty tokens after
        ' the names.
        Dim Name As String = Line.Substring(EvtaTixResidentFormat.NAME_Start, EvtaTixResidentFormat.NAME_Length)
        'Clean superflous characters
        Name = Name.Replace(",", " ")
        Name = Name.Replace("  ", " ")

        Dim NameParts() As String = Name.Split(" "c)

        ' The first token is the last name and the second the first name; FirstName is assigned
        ' only when a second token exists, and later tokens are dropped.
        NewLine.LastName = NameParts(0)
        If NameParts.Length > 1 Then NewLine.FirstName = NameParts(1)
        ' A blank or non-numeric balance reads as 0 here; the caller rejects such a line before
        ' posting anything.
        If IsNumeric(Line.Substring(EvtaTixResidentFormat.BALANCE_Start, EvtaTixResidentFormat.BALANCE_Length)) Then
            ' The numeric text is converted to Double implicitly under the current culture.
            NewLine.Balance = Line.Substring(EvtaTixResidentFormat.BALANCE_Start, EvtaTixResidentFormat.BALANCE_Length)
        Else
            NewLine.Balance = 0
        End If

        If IsNumeric(Line.Substring(EvtaTixResidentFormat.Memo_BALANCE_Start, EvtaTixResidentFormat.Memo_BALANCE_Length)) Then
            NewLine.MemoBalance = Line.Substring(EvtaTixResidentFormat.Memo_BALANCE_Start, EvtaTixResidentFormat.Memo_BALANCE_Length)
        Else
            NewLine.MemoBalance = 0
        End If

        If IsNumeric(Line.Substring(EvtaTixResidentFormat.Voluntary_Savings_BALANCE_Start, EvtaTixResidentFormat.Voluntary_Savings_BALANCE_Length)) Then
            NewLine.VoluntarySavingsBalance = Line.Substring(EvtaTixResidentFormat.Voluntary_Savings_BALANCE_Start, EvtaTixResidentFormat.Voluntary_Savings_BALANCE_Length)
        Else
            NewLine.VoluntarySavingsBalance = 0
        End If

        If IsNumeric(Line.Substring(EvtaTixResidentFormat.Mandatory_Savings_BALANCE_Start, EvtaTixResidentFormat.Mandatory_Savings_BALANCE_Length)) Then
            NewLine.MandatorySavingsBalance = Line.Substring(EvtaTixResidentFormat.Mandatory_Savings_BALANCE_Start, EvtaTixResidentFormat.Mandatory_Savings_BALANCE_Length)
        Else
            NewLine.MandatorySavingsBalance = 0
        End If

        Return NewLine
    End Function

End Class
