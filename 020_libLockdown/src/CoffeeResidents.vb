Public Class CoffeeResidents
    Inherits TFFileFromString

    Private _Transactions As TransactionList
    Private _Residents As New FinancialEntityList
    Private _Line As ImportLine

#Enable Warning BC42105 ' Function doesn't return a value on all code paths
#Enable Warning BC42105 ' Function doesn't return a value on all code paths


    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim _FinancialEntity As FinancialEntity
        Dim strAry() As String
        Dim Warnings As String = ""

        Dim Balance As Integer = 0
        ' Lines numbered below 2 are treated as the header and produce no changes.
        If LineNumber < 2 Then  'First Line is Description

        Else
            Dim Parsed As ImportLine = ParseCoffeeLine(Line, LineNumber)
            If Not IsNumeric(Parsed.Balance) Then Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric balance.")
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, Parsed.InmateID.Trim)
            If _Residents.Count < 1 Then
                _FinancialEntity = _Residents.NewEntity
            Else
                _FinancialEntity = _Residents(0)
            End If

            _FinancialEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
            _FinancialEntity.Comment = "IMPORTED " & DateNow.ToLongDateString
            _FinancialEntity.FirstName = Parsed.FirstName.Trim
            _FinancialEntity.LastName = Parsed.LastName.Trim
            Dim WasInActive As Boolean = False
            ' This must be read before IsActive is set to True below. It decides whether an
            ' existing inactive resident is reopened after the save.
            If Not _FinancialEntity.IsNew AndAlso Not _FinancialEntity.IsActive Then
                WasInActive = True
            End If
            _FinancialEntity.IsActive = True
            _FinancialEntity.PrivilegeLevel = 5
            _FinancialEntity.ResidentIDString = Parsed.InmateID.Trim
            ' The file balance is kept in cents as Integer, so "12.34" gives 1234 and values above
            ' about 21,474,836.47 overflow.
            Balance = CInt(CDbl(Parsed.Balance) * 100)
            If _FinancialEntity.IsNew Then
                'NOTE: The Open Resident function (called here) will perform the balance for a new account.  
                _FinancialEntity.OpenEntity(GlobalSettings.Database, Balance, Transaction.AddTypeEnum.Import, "IMPORTED BALANCE", False, Date.Now, Date.Now, "", 0, 0, False)

                If Balance <= 0 Then
                    _FinancialEntity.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.RELEASED_ON_BALANCE, _FinancialEntity.Name, "", 0, False, New Long, False, Now, Now, "", 0, 0, Nothing, False)
                End If
            Else
                'NOTE: Even though the priviledgelevel has changed to resident level, it needs to be updated in the database here because reopen resident
                'uses the value in the database.  We could change it but we would have to do a decent amount of testing.
                _FinancialEntity.DBUpdate(Nothing)
                If WasInActive Then
                    _FinancialEntity.ReopenEntity(False, False)
                End If
                'OK, they changed balance from negative to zero and balance went up even running backwards.  This is from updating from deposits processed in the portal while the files are disabled.
                Dim Bal As Long
                ' Only the difference is posted. A file balance of 5.00 against a current 700
                ' gives a receipt of -200.
                Bal = CLng(Balance - _FinancialEntity.GetPrimaryAccountBalance)
                If Bal <> 0 Then
                    _FinancialEntity.CashReceipt(GlobalSettings.Database, Nothing, Bal, _FinancialEntity.Comment, Transaction.AddTypeEnum.Import, DateNow, DateNow, "", 0, 0, False, Nothing, "", 0, Nothing, 0)
                End If

            End If

        End If

    End Function
    ''' <summary>
    ''' Nothing is reset first, so residents absent from the file keep their current status and
    ''' privilege level.
    ''' </summary>
    Protected Overrides Function BeforeImport() As String

    End Function
    Protected Overrides Function AfterImport() As String
        RaiseEvent ImportComplete()
    End Function


    Public Event ImportComplete()
    ''' <summary>
    ''' ParseCoffeeLine fills only InmateID, the names and Balance; the other fields stay Nothing.
    ''' </summary>
    Private Structure ImportLine
        Public InmateID As String
        Public LastName As String
        Public FirstName As String
        Public MiddleName As String
        Public Suffix As String
        Public Race As String
        Public Sex As String
        Public DateofBirth As String
        Public BookinDate As String
        Public Block As String
        Public Cell As String
        Public Balance As String
    End Structure

    Private Function ParseCoffeeLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine

        ' Fields are indexed by CoffeeResidentFormat ordinals, so a line needs at least seven
        ' semicolon-separated fields or an IndexOutOfRangeException is thrown.
        Dim ary As String() = Line.Split(";"c)
        Dim RetVal As New ImportLine
        RetVal.InmateID = ary(CoffeeResidentFormat.ID)
        RetVal.LastName = ary(CoffeeResidentFormat.LastName)
        RetVal.FirstName = ary(CoffeeResidentFormat.FirstName)
        RetVal.Balance = ary(CoffeeResidentFormat.Balance)
        Return RetVal

    End Function

    ''' <summary>
    ''' Site, Type, GP, Debt and Total are positional placeholders; no code here reads them.
    ''' </summary>
    Public Enum CoffeeResidentFormat
        Site
        Type
        GP
        ID
        LastName
        FirstName
        Balance
        Debt
        Total
    End Enum
End Class
