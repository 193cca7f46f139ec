' Four importers read semicolon-separated text lines into resident accounts, overriding the
' BeforeImport, ProcessImportLine and AfterImport hooks of TFFileFromString and raising
' ImportComplete from AfterImport. PelteViaDebtImport and PelteViaResidentConversion find or
' create a resident by ID, set name, status and IDs, then either bill an imported debt or bring
' the account to a stated balance. AlriVoChecks posts a receipt and a matching check for an
' existing resident. AlriVoDebt bills existing residents into the default or a named fund and can
' queue those bills for a debt-collection transfer after the last line. Each class parses a line
' into its private ImportLine structure held in _Line and reuses one FinancialEntityList,
' _Residents, for lookups; the two debt importers need DebtFund set before the import starts.
Option Explicit On
Imports System.Globalization
''' <summary>
''' Debt importer that also creates missing residents; every non-empty line, including the first, is
''' treated as data, since there is no header check here.
''' </summary>
Public Class PelteViaDebtImport
    Inherits TFFileFromString

    ''' <summary>
    ''' Fund credited by every bill this class makes; BeforeImport throws while it is Nothing.
    ''' </summary>
    Private _DebtFund As FinancialEntity
    Private _Transactions As TransactionList
    Private _Residents As New FinancialEntityList
    Private Structure ImportLine
        Dim InmateID As String
        Dim Name As String
        Dim PurchaseAmount As String
    End Structure
    ''' <summary>
    ''' Column index of each semicolon-separated field, matching the literal indexes
    ''' ParseAlriVoTransLine reads.
    ''' </summary>
    Enum TigerResidentImport
        InmateID = 0
        Name = 1
        Balance = 2
    End Enum
    Private _Line As ImportLine
    Public Property DebtFund As FinancialEntity
        Get
            Return _DebtFund
        End Get
        Set(Value As FinancialEntity)
            _DebtFund = Value
        End Set
    End Property
    ''' <summary>
    ''' Problems are raised as exceptions rather than returned as message text.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim ErrorMsg As String = ""
        Dim TempTrans As Transaction
        Dim ResolvedBillsCombo As Transaction
        Dim LineTransaction As Transaction
        Dim OpenBalance As Integer = 0
        Dim LastName As String
        Dim FirstName As String
        Dim SurName As String
        Dim MiddleName As String
        If Line.Length = 0 Then Exit Function

        _Line = ParseAlriVoTransLine(Line, LineNumber)
        If Not IsNumeric(_Line.PurchaseAmount) Then Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric balance.")
        Dim File As FinancialEntity
        ' Lookup is by trimmed resident ID; the first match is updated, otherwise a new entity is
        ' created from the list.
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, _Line.InmateID.Trim)
        If _Residents.Count < 1 Then
            File = _Residents.NewEntity
        Else
            File = _Residents.Item(0)
        End If

        File.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        File.Comment = "IMPORTED " & DateNow.ToLongDateString

        ' Expects "LAST [SUFFIX], FIRST [MIDDLE]": "DOE JR, JOHN A" gives LastName DOE, SurName
        ' JR, FirstName JOHN, MiddleName A.
        Dim NameSplit1() As String = _Line.Name.Split(",")
        Dim NameSplit2() As String = NameSplit1(0).Split()
        LastName = NameSplit2(0)
        If NameSplit2.Length > 1 Then SurName = NameSplit2(1)
        If NameSplit1.Length > 1 Then
            Dim Temp() As String = NameSplit1(1).Split()
            ' Index 1, not 0, because the space after the comma makes the first element of Temp
            ' empty; parts that are absent leave the existing value on the entity untouched.
            If Temp IsNot Nothing AndAlso Temp.Length > 1 Then FirstName = Temp(1)
            If Temp IsNot Nothing AndAlso Temp.Length > 2 Then MiddleName = Temp(2)
        End If
        If FirstName IsNot Nothing Then File.FirstName = FirstName.Trim
        If LastName IsNot Nothing Then File.LastName = LastName.Trim
        If MiddleName IsNot Nothing Then File.MiddleName = MiddleName.Trim
        If SurName IsNot Nothing Then File.SurName = SurName.Trim

        File.Gender = "M"

        ' Captured before IsActive is forced to False, so an existing resident who was already
        ' inactive is reopened after the save below.
        Dim WasInactive As Boolean = False
        If Not File.IsNew AndAlso Not File.IsActive Then
            WasInactive = True
        End If
        File.IsActive = False

        File.PrivilegeLevel = 5
        File.ResidentIDString = _Line.InmateID.Trim

        'OK, so we have the base information for the resident.  Let's bill him the amount.
        If File.IsNew Then
            ' New residents are opened at a zero balance so the debt enters only as the bill that
            ' follows, and are then released with the DischargedAccountPaidOff type.
            File.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "IMPORTED BALANCE")
            File.BillInternal(, _DebtFund, _Line.PurchaseAmount, "IMPORTED DEBT", Transaction.BillTypeEnum.SalesFees, 0, 0, DateNow(), DateNow())
            File.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.DischargedAccountPaidOff, File.Name, "")
        Else
            ' Existing residents are saved first and reopened if they were inactive before being
            ' billed.
            File.DBUpdate()
            If WasInactive Then
                File.ReopenEntity(False, False)
            End If
            File.BillInternal(, _DebtFund, _Line.PurchaseAmount, "IMPORTED DEBT", Transaction.BillTypeEnum.SalesFees, 0, 0, DateNow(), DateNow())
        End If
    End Function

    Protected Overrides Function BeforeImport() As String
        If _DebtFund Is Nothing Then Throw New Exception("Missing Debt Fund!")
    End Function


    Protected Overrides Function AfterImport() As String
        RaiseEvent ImportComplete()
    End Function


    Public Event ImportComplete()
    Private Function ParseAlriVoTransLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim Split() As String = Line.Split(";")
        Dim Result As New ImportLine
        Result.InmateID = Split(0)
        Result.Name = Split(1)
        ' Converts a decimal amount to hundredths and stores it as text: "12.50" becomes "1250".
        Result.PurchaseAmount = CDbl(Split(2)) * 100

        Return Result
    End Function
End Class
''' <summary>
''' Converts a resident list, skipping the header line, creating or updating each resident and
''' bringing the account to the balance given in the file.
''' </summary>
Public Class PelteViaResidentConversion
    Inherits TFFileFromString

    Private _Transactions As TransactionList
    Private _Residents As New FinancialEntityList
    Private Structure ImportLine
        Dim InmateID As String
        Dim IsActive As Boolean
        Dim Name As String
        Dim Location As String
        Dim Balance As String
        Dim BookinDate As DateTime
        Dim Location2 As String
        Dim location3 As String
        Dim Comment As String
    End Structure
    Enum TigerResidentImport
        InmateID = 0
        IsActive = 1
        Name = 2
        Balance = 3
        DateBooked = 4
        Location = 5
        Location2 = 6
        location3 = 7
        Comment = 8
    End Enum
    Private _Line As ImportLine
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim ErrorMsg As String = ""
        Dim TempTrans As Transaction
        Dim ResolvedBillsCombo As Transaction
        Dim LineTransaction As Transaction
        Dim OpenBalance As Integer = 0
        Dim LastName As String
        Dim FirstName As String
        Dim SurName As String
        Dim MiddleName As String
        If LineNumber < 2 Or Line.Length = 0 Then Exit Function

        _Line = ParseAlriVoTransLine(Line, LineNumber)
        If Not IsNumeric(_Line.Balance) Then Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric balance.")
        Dim File As FinancialEntity
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, _Line.InmateID.Trim)
        If _Residents.Count < 1 Then
            File = _Residents.NewEntity
        Else
            File = _Residents.Item(0)
        End If

        File.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        File.Comment = "IMPORTED " & DateNow.ToLongDateString

        Dim NameSplit1() As String = _Line.Name.Split(",")
        Dim NameSplit2() As String = NameSplit1(0).Split()
        LastName = NameSplit2(0)
        If NameSplit2.Length > 1 Then SurName = NameSplit2(1)
        If NameSplit1.Length > 1 Then
            Dim Temp() As String = NameSplit1(1).Split()
            If Temp IsNot Nothing AndAlso Temp.Length > 1 Then FirstName = Temp(1)
            If Temp IsNot Nothing AndAlso Temp.Length > 2 Then MiddleName = Temp(2)
        End If
        If FirstName IsNot Nothing Then File.FirstName = FirstName.Trim
        If LastName IsNot Nothing Then File.LastName = LastName.Trim
        If MiddleName IsNot Nothing Then File.MiddleName = MiddleName.Trim
        If SurName IsNot Nothing Then File.SurName = SurName.Trim

        File.Gender = "M"

        Dim WasInactive As Boolean = False
        ' True only for an existing inactive record that the file marks active, so a record that
        ' stays inactive is never reopened.
        If Not File.IsNew AndAlso Not File.IsActive And _Line.IsActive Then
            WasInactive = True
        End If
        File.IsActive = _Line.IsActive

        File.PrivilegeLevel = 5
        File.Location1 = _Line.Location.Trim
        File.ResidentIDString = _Line.InmateID.Trim
        If IsDate(_Line.BookinDate) Then
            File.BookInDate = _Line.BookinDate
        End If
        File.Location2 = _Line.Location2
        File.Location3 = _Line.location3

        ' Property number goes on a new line below the "IMPORTED" stamp; it adds an empty line
        ' when the column is missing.
        File.Comment &= vbNewLine & _Line.Comment
        'OK, so we have the base information for the resident.  Let's bill him the amount.
        OpenBalance = CInt(_Line.Balance)
        If File.IsNew Then
            ' A new account is opened at the file balance, and residents flagged inactive are
            ' released straight away.
            File.OpenEntity(GlobalSettings.Database, OpenBalance, Transaction.AddTypeEnum.Import, "IMPORTED BALANCE")
            If Not _Line.IsActive Then
                File.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.DischargedAccountPaidOff, File.Name, "")
            End If
        Else
            File.DBUpdate()
            If WasInactive Then
                File.ReopenEntity(False, False)
            End If
            ' Posts only the difference: a file balance of 1250 against a current 1000 posts a
            ' receipt of 250; against 1500 it posts -250.
            Dim Amount As Long = OpenBalance - File.GetPrimaryAccountBalance
            If Amount <> 0 Then
                File.CashReceipt(GlobalSettings.Database, Nothing, Amount, File.Comment, Transaction.AddTypeEnum.Import, DateNow, DateNow, "", 0, 0, False)
            End If
        End If
    End Function

    Protected Overrides Function BeforeImport() As String
    End Function


    Protected Overrides Function AfterImport() As String
        RaiseEvent ImportComplete()
    End Function


    Public Event ImportComplete()
    ''' <summary>
    ''' A "*" in column 1 marks the resident inactive; any other value means active.
    ''' </summary>
    Private Function ParseAlriVoTransLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim Split() As String = Line.Split(";")
        Dim Result As New ImportLine
        Result.InmateID = Split(0)
        If Split(1) = "*" Then
            Result.IsActive = False
        Else
            Result.IsActive = True
        End If
        Result.Name = Split(2)
        ' Columns 0 to 3 and 5 are read without a length check, so a line with fewer than six
        ' fields throws; columns 6 to 8 are optional.
        Result.Location = Split(5)
        Result.Balance = CDbl(Split(3)) * 100
        If Split.Length > 4 AndAlso IsDate(Split(4)) Then
            Result.BookinDate = CDate(Split(4))
        End If

        If Split.Length > 6 Then
            Result.Location2 = Split(6)
        Else
            Result.Location2 = ""
        End If

        If Split.Length > 7 Then
            Result.location3 = Split(7)
        Else
            Result.location3 = ""
        End If

        If Split.Length > 8 Then
            ' Column 8 holds a property number, stored with a "Property #" prefix.
            Result.Comment = "Property #" & Split(8)
        Else
            Result.Comment = ""
        End If

        Return Result
    End Function

End Class
''' <summary>
''' Imports written checks, skipping the header line: each check is matched to a resident, covered
''' by a receipt of the same amount, then disbursed.
''' </summary>
Public Class AlriVoChecks
    Inherits TFFileFromString

    Private _Transactions As TransactionList
    Private _Residents As New FinancialEntityList
    Private Structure ImportLine
        Dim InmateID As String
        Dim PayableTo As String
        Dim CheckNumber As String
        Dim WriteAmount As String
        Dim Comment As String
        Dim DateWritten As String
    End Structure
    Enum TFAlriVoTransFormat
        InmateID = 0
        PayableTo = 1
        CheckNumber = 2
        WriteAmount = 3
        DateWritten = 4
        Comment = 5
    End Enum
    Private _Line As ImportLine
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim ErrorMsg As String = ""

        If LineNumber < 2 Then Exit Function
        _Line = ParseAlriVoTransLine(Line, LineNumber)
        If Not IsNumeric(_Line.CheckNumber) Then Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric check number.")
        If Not IsNumeric(_Line.WriteAmount) Then Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric write amount.")
        ' Negative amounts are made positive, so "-25" and "25" post the same check.
        If CDbl(_Line.WriteAmount) < 0 Then
            _Line.WriteAmount = CStr(-1 * CDbl(_Line.WriteAmount))
        End If
        If Not IsDate(_Line.DateWritten) Then Throw New Exception("Line " & LineNumber.ToString & " has an invalid date written.")

        ' Numeric IDs are looked up as resident IDs; anything else is treated as an entity name.
        If IsNumeric(_Line.InmateID) Then
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, _Line.InmateID.Trim)
        Else
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityName, _Line.InmateID.Trim)
        End If
        If _Residents.Count < 1 Then
            If _Residents.Count < 1 Then Throw New Exception("Line " & LineNumber.ToString & " missing account.")
        End If
        Dim Resident As FinancialEntity = _Residents.Item(0)
        ' The receipt is posted before the disbursement, both dated by DateWritten and tied to the
        ' current cash drawer, with a note naming the check number.
        Resident.CashReceipt(GlobalSettings.Database, Nothing, CLng(_Line.WriteAmount), "IMPORT TO COVER CHECK #" & _Line.CheckNumber.Trim, Transaction.AddTypeEnum.Import, _Line.DateWritten, _Line.DateWritten, , 0, 0, False, Nothing, , GlobalSettings.CashDrawer.CashDrawerID)
        Dim WriteTo As String
        ' A blank payee falls back to "IMPORTED CHECK".
        If _Line.PayableTo.Trim.Length > 0 Then
            WriteTo = _Line.PayableTo.Trim
        Else
            WriteTo = "IMPORTED CHECK"
        End If
        Resident.CheckDisbursement(GlobalSettings.Database, Nothing, WriteTo, CLng(_Line.CheckNumber), CLng(_Line.WriteAmount), _Line.Comment, False, True, _Line.DateWritten, _Line.DateWritten, "", 0, 0, GlobalSettings.CashDrawer.BankAccountID, False)


    End Function

    Protected Overrides Function BeforeImport() As String
    End Function


    Protected Overrides Function AfterImport() As String
        RaiseEvent ImportComplete()
    End Function


    Public Event ImportComplete()
    Private Function ParseAlriVoTransLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim Split() As String = Line.Split(";")
        Try

            ' With fewer than five fields the default structure is returned with no fields set.
            If Split.GetUpperBound(0) < 4 Then Exit Function

            ParseAlriVoTransLine.InmateID = Split(0)
            ParseAlriVoTransLine.PayableTo = Split(1)
            ParseAlriVoTransLine.CheckNumber = Split(2)
            ParseAlriVoTransLine.WriteAmount = Split(3)
            ' Parsed as a date and converted back to text for the String field.
            ParseAlriVoTransLine.DateWritten = CDate(Split(4))
            If Split.GetUpperBound(0) < 5 Then
                ParseAlriVoTransLine.Comment = "IMPORTED"
            Else
                ParseAlriVoTransLine.Comment = Split(5)
            End If

        Catch ex As Exception
            ' Rethrows with the raw line and its first five fields; all five exist because shorter
            ' lines returned earlier.
            Throw New Exception(Line & ": " & Split(0) & ", " & Split(1) & ", " & Split(2) & ", " & Split(3) & ", " & Split(4))
        End Try
    End Function

End Class
''' <summary>
''' Bills debts to existing residents, skipping the header line, into either the DebtFund default or
''' a fund named on the line, and can queue those bills for collections.
''' </summary>
Public Class AlriVoDebt
    Inherits TFFileFromString

    Private _Transactions As TransactionList
    Private _Residents As New FinancialEntityList
    Private _DebtFund As FinancialEntity
    Private Structure ImportLine
        Dim InmateID As String
        Dim PurchaseAmount As String
        Dim FundName As String
        Dim PostDate As DateTime
        Dim Comment As String
        Dim SendToCollections As Boolean
    End Structure
    Enum TFAlriVoTransFormat
        InmateID = 0
        PurchaseAmount = 1
        Fund = 2
        Comment = 3
        PostDate = 4
        SendToCollections = 5
    End Enum
    Private _Line As ImportLine
    ''' <summary>
    ''' When True, amounts are decimals scaled to hundredths; otherwise they are taken as written.
    ''' </summary>
    Public DecimalBalances As Boolean = False
    ''' <summary>
    ''' When True, the ID column is matched against DOC numbers instead of resident IDs.
    ''' </summary>
    Public LookupByDOCNumber As Boolean = False
    Private _DebtFunds As New FinancialEntityList
    ''' <summary>
    ''' IDs of bills flagged for collections, filled by ProcessImportLine and consumed in
    ''' AfterImport.
    ''' </summary>
    Private _SendToDebtTransactions As New ArrayList
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim ErrorMsg As String = ""
        Dim TempTrans As Transaction
        Dim ResolvedBillsCombo As Transaction
        Dim LineTransaction As Transaction
        Dim Bill As Long = 0
        If LineNumber < 2 Or Line.Length = 0 Then Exit Function

        _Line = ParseAlriVoTransLine(Line, LineNumber)
        If Not IsNumeric(_Line.PurchaseAmount) Then Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric purchase amount.")
        ' Lines with zero or negative amounts are skipped without a resident lookup.
        If CDbl(_Line.PurchaseAmount) > 0 Then
            If LookupByDOCNumber Then
                _Residents.DBFind(True, FinancialEntityList.DBFindEnum.DOCNumber, _Line.InmateID)
            Else
                _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, _Line.InmateID)
            End If
            If _Residents.Count < 1 Then Throw New Exception("Line " & LineNumber.ToString & " missing resident.")
            Dim Resident As FinancialEntity = _Residents.Item(0)
            ' A blank fund column bills the default fund; Bill stays 0 on this branch, so such
            ' lines are never queued for collections.
            If _Line.FundName.Trim.Length = 0 Then
                Resident.BillInternal(, _DebtFund, _Line.PurchaseAmount, _Line.Comment, Transaction.BillTypeEnum.SalesFees, 0, 0, _Line.PostDate, _Line.PostDate)
            Else
                ' Named funds come from the site funds loaded in BeforeImport; a missing name
                ' creates and opens a new site fund with a zero balance.
                Dim DebtFund As FinancialEntity = _DebtFunds.Find(FinancialEntityList.FindEnum.ByName, _Line.FundName)
                If DebtFund Is Nothing Then
                    DebtFund = _DebtFunds.NewEntity
                    DebtFund.EntityGroup = FinancialEntity.EntityGroupEnum.SiteFund
                    DebtFund.Name = _Line.FundName
                    DebtFund.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Cash, "Opening Fund", , , , System.Guid.NewGuid.ToString)
                End If
                Bill = Resident.BillInternal(, DebtFund, _Line.PurchaseAmount, _Line.Comment, Transaction.BillTypeEnum.SalesFees, 0, 0, _Line.PostDate, _Line.PostDate)
            End If
            ' Only a positive bill ID returned by BillInternal is queued.
            If _Line.SendToCollections AndAlso Bill > 0 Then
                _SendToDebtTransactions.Add(Bill)
            End If
        End If
    End Function

    Protected Overrides Function BeforeImport() As String
        If _DebtFund Is Nothing Then Throw New Exception("Missing Debt Fund!")
        ' Loads the site funds used for name lookups and clears bills queued by any earlier run.
        _DebtFunds.DBFind(True, FinancialEntityList.DBFindEnum.SiteFunds, 0)
        _SendToDebtTransactions.Clear()
    End Function
    Public Property DebtFund As FinancialEntity
        Get
            Return _DebtFund
        End Get
        Set(Value As FinancialEntity)
            _DebtFund = Value
        End Set
    End Property

    Protected Overrides Function AfterImport() As String
        ' Loads every queued bill by ID into one list and hands it to a single debt transfer into
        ' the fund whose ID is DebtCollectionFundID in the user options.
        If _SendToDebtTransactions.Count > 0 Then
            Dim BillList As New TransactionList
            Dim BillID As Long = 0
            For Each BillID In _SendToDebtTransactions
                BillList.DBFind(False, TransactionList.DBFindEnum.TransactionByID, BillID)
            Next
            Dim DebtCombo As New Transaction
            DebtCombo.DebtTransferCombo(BillList, GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.DebtCollectionFundID))
        End If
        RaiseEvent ImportComplete()
    End Function


    Public Event ImportComplete()
    Private Function ParseAlriVoTransLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim Split() As String = Line.Split(";")
        Dim Result As ImportLine
        ' A line with fewer than two fields yields the default structure.
        If Split.GetUpperBound(0) < 1 Then Exit Function

        Result.InmateID = Split(0).Trim
        If DecimalBalances Then
            Result.PurchaseAmount = CDbl(Split(1)) * 100
        Else
            Result.PurchaseAmount = Split(1)
        End If
        If Split.Length > 2 Then
            Result.FundName = Split(2).Trim
        Else
            Result.FundName = ""
        End If

        If Split.Length > 3 Then
            Result.Comment = Split(3).Trim
        Else
            Result.Comment = ""
        End If
        If Split.Length > 4 Then
            Dim DateString As String = Split(4).Trim
            ' Post date must match M/d/yyyy exactly; any other form throws, and a missing column
            ' uses the current time.
            Result.PostDate = DateTime.ParseExact(DateString, "M/d/yyyy", CultureInfo.InvariantCulture)
        Else
            Result.PostDate = DateTime.Now
        End If
        ' Only the exact text "Yes" flags the line for collections; "yes" or "YES" does not.
        If Split.Length > 5 AndAlso Split(5) = "Yes" Then
            Result.SendToCollections = True
        Else
            Result.SendToCollections = False
        End If
        Return Result
    End Function

End Class
