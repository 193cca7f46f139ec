Imports System.Data.Odbc

Public Class clSouthernCashlessResidents

    Sub New()

    End Sub

    ''' <summary>
    ''' These are the column ordinals of sheet1; the sheet's column order must match exactly.
    ''' </summary>
    Public Enum CashlessFormat
        PERSONAL_ID
        LASTNAME
        FIRSTNAME
        MIDDLENAME
        BUILDING
        POD
        CELL
        BALANCE
        DEBT
        Released
    End Enum

    Dim _ID As String
    Dim _LastName As String = ""
    Dim _FirstName As String = ""
    Dim _MiddleName As String = ""
    Dim _Pod As String = ""
    Dim _Cell As String = ""
    Dim _Building As String = ""
    Dim _Debt As String = ""
    ''' <summary>
    ''' When this is Nothing, negative balances are still zeroed, but no debt or negative balance is
    ''' billed.
    ''' </summary>
    Public DebtFund As FinancialEntity
    Dim _Balance As String
    Dim _IsReleased As String

    Public Property [FileName]() As String
        Get
            Return _FileName
        End Get
        Set(ByVal Value As String)
            _FileName = Value
        End Set
    End Property
    Protected _FileName As String
    Private _Warnings As String


    Public Overridable Sub Validate()
        If _FileName.Trim.Length < 1 Then Throw New ArgumentException("Filename for import not specified.")
    End Sub

    Public Function Import() As String
        _Warnings = ""
        Validate()

        Dim _Database As clDatabase.Database = GlobalSettings.Database
        Dim debug As Boolean
        Dim Success As Boolean = False
        debug = True
        Dim Total As Integer = 0
        Dim Success2 As Boolean = True
        Dim connstr As String = "Driver={Microsoft Excel Driver (*.xls)};DriverID=790;Dbq=" + FileName + ";"
        Dim b As OdbcConnection = New OdbcConnection(connstr)
        Dim c As OdbcCommand = New System.Data.Odbc.OdbcCommand("SELECT * FROM [sheet1$]", b)
        Dim d As OdbcDataAdapter = New System.Data.Odbc.OdbcDataAdapter(c)
        Dim ds As New DataSet()
        Try
            b.Open()
            d.Fill(ds, "cashless")
            Success = True
        Catch ex As Exception
            MsgBox(ex.Message)
            Try
                b.Close()
            Catch ex2 As Exception

            End Try
        End Try

        If Success Then
            Try
                ' All rows and the drawer close share one transaction. Any exception rolls back
                ' everything and rethrows the base exception.
                _Database.JoinTransaction()
                BeforeImport()

                Dim linenumber As Integer = 0
                For Each row As System.Data.DataRow In ds.Tables(0).Rows
                    _Warnings = _Warnings & ProcessImportLine(row, linenumber)
                    linenumber = linenumber + 1
                    Total = Total + 1

                Next

                _Warnings = _Warnings & AfterImport()
                _Database.CommitTransaction()
            Catch ex As Exception
                _Database.RollbackTransaction()
                b.Close()

                Throw ex.GetBaseException
            End Try
        End If
        b.Close()
        Return _Warnings
    End Function

    Protected Function ProcessImportLine(ByVal row As DataRow, ByVal LineNumber As Integer) As String
        Dim _Database As clDatabase.Database = GlobalSettings.Database
        Dim _FinancialEntityList As New FinancialEntityList
        Dim _FinancialEntity As FinancialEntity = Nothing
        Dim _TransactionList As New TransactionList
        Dim DebtAmount As Double
        Try
            ' Numeric IDs are normalized through Long, so "00123" becomes "123". Non-numeric IDs
            ' are not rejected here and are stored as read.
            _ID = CStr(CLng(DBToString(row(CashlessFormat.PERSONAL_ID))))
        Catch ex As Exception
            _ID = DBToString(row(CashlessFormat.PERSONAL_ID))
        End Try

        _LastName = DBToString(row(CashlessFormat.LASTNAME))
        _FirstName = DBToString(row(CashlessFormat.FIRSTNAME))
        _MiddleName = DBToString(row(CashlessFormat.MIDDLENAME))
        _Pod = DBToString(row(CashlessFormat.POD))
        _Building = DBToString(row(CashlessFormat.BUILDING))
        _Cell = DBToString(row(CashlessFormat.CELL))
        _Balance = DBToString(row(CashlessFormat.BALANCE))
        _Debt = DBToString(row(CashlessFormat.DEBT))
        _IsReleased = DBToString(row(CashlessFormat.Released))
        If _ID.Trim.Length > 0 Then
            If Not IsNumeric(_Balance.Trim) Then Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric balance.")
            _FinancialEntityList.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, _ID.Trim)
            If _FinancialEntityList.Count < 1 Then
                _FinancialEntity = _FinancialEntityList.NewEntity
            Else
                _FinancialEntity = _FinancialEntityList(0)
            End If
            _FinancialEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
            _FinancialEntity.Comment = "IMPORTED " & DateNow.ToLongDateString
            _FinancialEntity.FirstName = _FirstName.Trim
            _FinancialEntity.LastName = _LastName.Trim
            _FinancialEntity.MiddleName = _MiddleName.Trim
            _FinancialEntity.Gender = "M"
            Dim WasInActive As Boolean = False
            ' Released must be a value CBool accepts, such as "True", "False" or a number; a blank
            ' cell throws and rolls back the whole import. Reopen applies only to an existing
            ' inactive resident who is not released.
            If (Not _FinancialEntity.IsNew AndAlso Not _FinancialEntity.IsActive) And Not CBool(_IsReleased) Then
                WasInActive = True
            End If
            ' Status follows the Released column, so a released resident is saved inactive.
            _FinancialEntity.IsActive = Not CBool(_IsReleased)
            _FinancialEntity.PrivilegeLevel = 5
            _FinancialEntity.Location1 = _Building.Trim
            _FinancialEntity.Location2 = _Pod.Trim
            _FinancialEntity.Location3 = _Cell.Trim
            _FinancialEntity.ResidentIDString = _ID
            ' A balance of "-12.50" sets DebtAmount to 12.5 and the account balance to 0. Only a
            ' new account is then billed 1250 cents to DebtFund.
            If CDbl(_Balance) < 0 Then
                'this means the resident owes balance to facility and the balance is from the facility perspective 
                'this function will be called again on the next release file for this resident
                'so we need to convert this back to positive because the negetive will be a floating account
                'to put in his cashless balance and he will never be able to use it.
                'This means the facility will have to do book keeping at the time of the release
                'from debt account to regular overdraft protection.
                DebtAmount = Math.Abs(CDbl(_Balance))
                _Balance = CStr(0)
            End If
            If _FinancialEntity.IsNew Then
                _FinancialEntity.OpenEntity(_Database, CLng(CDbl(_Balance) * 100), Transaction.AddTypeEnum.Import, "IMPORTED BALANCE", False, System.DateTime.Now, System.DateTime.Now, "", 0, 0, False)  'NOTE: The Open Resident function (called here) will perform the balance for a new account.  
                'overdraft from negative balance
                If DebtFund IsNot Nothing AndAlso DebtAmount <> 0 Then
                    _FinancialEntity.BillInternal(Nothing, DebtFund, CLng(DebtAmount * 100), "Negative Balance on Import", Transaction.BillTypeEnum.SalesFees, 0, 0, DateNow, DateNow, "", 0, 0, 0, False, 0, False, False, Nothing, 0)
                End If
                'overdraft from debt
                If DebtFund IsNot Nothing AndAlso _Debt.Trim.Length > 0 AndAlso CDbl(_Debt) < 0 Then
                    _FinancialEntity.BillInternal(Nothing, DebtFund, CLng(-1 * CDbl(_Debt) * 100), "Debt Balance on Import", Transaction.BillTypeEnum.SalesFees, 0, 0, DateNow, DateNow, "", 0, 0, 0, False, 0, False, False, Nothing, 0)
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
                ' This is the difference in cents against the current balance; a file balance of
                ' 8.00 against a current 1000 gives -200.
                Bal = CLng((CDbl(_Balance) * 100) - _FinancialEntity.GetPrimaryAccountBalance)
                If Bal <> 0 Then
                    _FinancialEntity.CashReceipt(_Database, Nothing, Bal, _FinancialEntity.Comment, Transaction.AddTypeEnum.Import, DateNow, DateNow, "", 0, 0, False, Nothing, "", 0, Nothing, 0)
                End If

            End If
        End If
        ' Only the text TRUE, in any case and trimmed, closes the account. This runs after the
        ' balance work, within the same transaction.
        If _FinancialEntity IsNot Nothing AndAlso _IsReleased.ToUpper.Trim = "TRUE" Then
            _FinancialEntity.CloseEntity(Nothing)
        End If


    End Function

    Protected Function AfterImport() As String
        Dim _TransactionList As New TransactionList
        _TransactionList.DBFind(True, TransactionList.DBFindEnum.UncountedImportsByDrawer, GlobalSettings.CashDrawer.CashDrawerID)
        If _TransactionList.Count > 0 Then
            GlobalSettings.CashDrawer.CloseDrawer(_TransactionList, _TransactionList.TotalCashDrawerAmount, "IMPORT " & DateNow, DateNow, DateNow, "")
        End If
    End Function

    ''' <summary>
    ''' Privileges are not reset first, so residents missing from the sheet keep their current
    ''' state.
    ''' </summary>
    Protected Function BeforeImport() As String

    End Function
End Class
