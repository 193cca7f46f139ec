''' <summary>
''' Imports fixed-width resident lines and sets each resident's balance from the file.
''' ProcessImportLine cuts each line at fixed offsets into the private fields. It then finds the
''' resident by ID or creates one, overwrites the name and locations, and either opens the account
''' with the file balance or posts a cash receipt for the difference. BeforeImport demotes all
''' residents below level 99 to PrivilegeLevel -1, and each imported line restores level 5. It must
''' therefore run before the lines, or it would demote residents just imported. AfterImport closes
''' the current cash drawer over any uncounted import transactions.
''' </summary>
Public Class WITS
    Inherits TFFileIOBase

    ''' <summary>
    ''' These fields hold the columns of the line currently being parsed and are overwritten by each
    ''' ProcessImportLine call.
    ''' </summary>
    Private _ID As String
    Private _LastName As String
    Private _FirstName As String
    Private _Unit1 As String
    Private _Unit2 As String
    Private _Unit3 As String
    Private _Unit4 As String
    Private _Balance As String

    ''' <summary>
    ''' The START and LENGTH values are paired, and each START equals the previous START plus
    ''' LENGTH, e.g. 9 + 25 = 34, so one full record spans 77 characters.
    ''' </summary>
    Enum WITSFormat

        ID_START = 0
        ID_LENGTH = 9
        LASTNAME_START = 9
        LASTNAME_LENGTH = 25
        FIRSTNAME_START = 34
        FIRSTNAME_LENGTH = 16
        UNIT1_START = 50
        UNIT1_LENGTH = 5
        UNIT2_START = 55
        UNIT2_LENGTH = 5
        UNIT3_START = 60
        UNIT3_LENGTH = 5
        UNIT4_START = 65
        UNIT4_LENGTH = 5
        BALANCE_START = 70
        BALANCE_LENGTH = 7

    End Enum

    Protected Overrides Function ExportContents() As String

        ExportContents = ""

    End Function

    Protected Overrides Function ExportTestLine(LineNumber As Long) As String

        ExportTestLine += LineNumber.ToString.PadRight(WITSFormat.ID_LENGTH)
        ExportTestLine += ("DUDE" & LineNumber).PadRight(WITSFormat.LASTNAME_LENGTH)
        ExportTestLine += ("BOB" & LineNumber).PadRight(WITSFormat.FIRSTNAME_LENGTH)
        ExportTestLine += LineNumber.ToString.PadRight(WITSFormat.UNIT1_LENGTH)
        ExportTestLine += LineNumber.ToString.PadRight(WITSFormat.BALANCE_LENGTH).PadLeft(WITSFormat.BALANCE_START + WITSFormat.BALANCE_LENGTH - WITSFormat.UNIT2_START)
        'sample format:
        ' 100000001DUDE                    BOB       101                         00.00

        '                ID_LENGTHLASTNAME_LENGTH                  FIRSTNAME_LENGTH UNIT1_LENGTHUNIT2_LENGTHUNIT3_LENGTHUNIT4_LENGBALANCE_LENGTH
        '                                                                           AAA AAA    AAA   AAA   AAA   AAA               0   00.00
    End Function

    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String

        Dim objDB As clDatabase.Database = GlobalSettings.Database
        Dim FinancialEntityList As New FinancialEntityList
        Dim thisResident As FinancialEntity
        Dim TransactionList As New TransactionList
        Dim lAmount As Long

        ' Lines shorter than 5 characters, such as blank trailing lines, are skipped without
        ' touching any resident.
        If Line.Length < 5 Then
            'ignore
            Exit Function
        End If

        _ID = Line.Substring(WITSFormat.ID_START, WITSFormat.ID_LENGTH)
        _LastName = Line.Substring(WITSFormat.LASTNAME_START, WITSFormat.LASTNAME_LENGTH)
        _FirstName = Line.Substring(WITSFormat.FIRSTNAME_START, WITSFormat.FIRSTNAME_LENGTH)
        _Unit1 = Line.Substring(WITSFormat.UNIT1_START, WITSFormat.UNIT1_LENGTH)
        _Unit2 = Line.Substring(WITSFormat.UNIT2_START, WITSFormat.UNIT2_LENGTH)
        _Unit3 = Line.Substring(WITSFormat.UNIT3_START, WITSFormat.UNIT3_LENGTH)
        _Balance = ""
        ' With the expanded option, columns 65 to 69 hold the leading digits of the balance rather
        ' than a fourth unit. The balance columns are appended to them below, and Location4 is
        ' cleared instead of set.
        If GlobalSettings.UserOptions.WITSExpandedBalance("") Then
            _Balance = Line.Substring(WITSFormat.UNIT4_START, WITSFormat.UNIT4_LENGTH).Trim
        Else
            _Unit4 = Line.Substring(WITSFormat.UNIT4_START, WITSFormat.UNIT4_LENGTH)
        End If

        ' If the line ends before column 77, only the remaining characters are read, e.g. a
        ' 74-character line gives a 4-character balance.
        If Line.Length >= WITSFormat.BALANCE_START + 7 Then
            _Balance += Line.Substring(WITSFormat.BALANCE_START, WITSFormat.BALANCE_LENGTH)
        Else
            _Balance += Line.Substring(WITSFormat.BALANCE_START, Line.Length - WITSFormat.BALANCE_START)
        End If

        ' A positive forced balance, stored in cents, replaces the parsed value, e.g. 2500 becomes
        ' "25".
        If GlobalSettings.UserOptions.WITSForceBalance("") > 0 Then
            _Balance = GlobalSettings.UserOptions.WITSForceBalance("") / 100D
        End If

        ' The check runs before any database lookup, so a bad line throws without changing a
        ' resident.
        If Not IsNumeric(_Balance.Trim) Then
            Throw New Exception($"Line {LineNumber.ToString} has a non-numeric balance.")
        End If

        FinancialEntityList.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, _ID.Trim)
        If FinancialEntityList.Count < 1 Then
            thisResident = FinancialEntityList.NewEntity
        Else
            thisResident = FinancialEntityList.Item(0)
        End If

        thisResident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        thisResident.Comment = "IMPORTED " & DateNow.ToLongDateString
        thisResident.FirstName = _FirstName.Trim
        thisResident.LastName = _LastName.Trim
        thisResident.Gender = "M"
        ' Setting IsActive and PrivilegeLevel 5 undoes BeforeImport's -1 for every resident
        ' present in the file.
        thisResident.IsActive = True
        thisResident.PrivilegeLevel = 5

        thisResident.Location1 = _Unit1.Trim
        thisResident.Location2 = _Unit2.Trim
        thisResident.Location3 = _Unit3.Trim
        If Not GlobalSettings.UserOptions.WITSExpandedBalance("") Then thisResident.Location4 = _Unit4.Trim Else thisResident.Location4 = ""

        thisResident.ResidentIDString = _ID

        If thisResident.IsNew Then
            ' The file balance is in dollars and is stored in cents, e.g. "12.34" opens the
            ' account with 1234.
            lAmount = _Balance * 100D
            thisResident.OpenEntity(objDB, lAmount, Transaction.AddTypeEnum.Import, "IMPORTED BALANCE", False, Date.Now, Date.Now, "", 0, 0, False)
        Else
            thisResident.ReopenEntity(False, False, False)
            ' Only the difference is posted, e.g. a file balance of 50.00 against a current 3000
            ' cents posts a 2000 receipt. A zero difference posts nothing.
            lAmount = _Balance * 100D - thisResident.GetPrimaryAccountBalance
            If lAmount <> 0 Then
                thisResident.CashReceipt(objDB, Nothing, lAmount, thisResident.Comment, Transaction.AddTypeEnum.Import, modMisc.DateNow, modMisc.DateNow, "", 0, 0, False, Nothing, "", 0, Nothing, 0)
            End If
        End If

    End Function

    ''' <summary>
    ''' Only transactions that are uncounted imports on the current cash drawer are closed, and
    ''' their drawer total becomes the closing amount.
    ''' </summary>
    Protected Overrides Function AfterImport() As String
        'if there are any transactions to close then close the drawer
        'if there are no transactions nothing will happen
        Dim TransactionList As New TransactionList

        TransactionList.DBFind(True, TransactionList.DBFindEnum.UncountedImportsByDrawer, GlobalSettings.CashDrawer.CashDrawerID)
        If TransactionList.Count > 0 Then
            GlobalSettings.CashDrawer.CloseDrawer(TransactionList, TransactionList.TotalCashDrawerAmount, "IMPORT " & modMisc.DateNow, modMisc.DateNow, modMisc.DateNow, "")
        End If

    End Function

    ''' <summary>
    ''' Residents at PrivilegeLevel 99 or above are not demoted. Anyone missing from the file stays
    ''' at -1.
    ''' </summary>
    Protected Overrides Function BeforeImport() As String

        'mark everyone inactive. if they appear in a file they will be activated
        'WITS groups: 1 = textbook, 2 = bookstore, 3 = medical, 4 = lockdown, 5=programs
        GlobalSettings.Database.SQLNonQuery("UPDATE Entities SET PrivilegeLevel = -1 WHERE PrivilegeLevel < 99 AND EntityGroup = " & FinancialEntity.EntityGroupEnum.Resident)

    End Function

End Class
