' Imports resident accounts from the cashless worksheet of an Excel file read over ODBC, inside
' one database transaction. Import reads the whole sheet into a DataSet first. Then BeforeImport
' drops every resident's privilege level to -1, ProcessImportLine creates or updates one resident
' per row and raises its level back to 5, and AfterImport closes the current cash drawer over the
' uncounted import transactions. Residents absent from the sheet therefore stay at -1 after
' commit. An exception in the row phase rolls back everything, including the demotion.
Imports System.Data.Odbc

Public Class CashlessResidentsXLS

    Sub New()

    End Sub

    ''' <summary>
    ''' Column positions in the sheet, used as row indexes: the ID is column 0 and the balance is
    ''' column 4.
    ''' </summary>
    Public Enum CashlessFormat
        PERSONAL_ID
        LASTNAME
        FIRSTNAME
        POD
        BALANCE
    End Enum

    ''' <summary>
    ''' Per-row scratch values, overwritten by each ProcessImportLine call.
    ''' </summary>
    Dim _ID As String
    Dim _LastName As String
    Dim _FirstName As String
    Dim _Unit1 As String 'Department
    Dim _Balance As String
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


    ''' <summary>
    ''' Only a blank or whitespace name fails here; a missing file surfaces later, from b.Open.
    ''' </summary>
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
        ' Dbq names the workbook; the sheet is chosen by the [cashless$] table name in the query
        ' below.
        Dim connstr As String = "Driver={Microsoft Excel Driver (*.xls)};DriverID=790;Dbq=" + FileName + ";"
        Dim b As OdbcConnection = New OdbcConnection(connstr)
        Dim c As OdbcCommand = New System.Data.Odbc.OdbcCommand("SELECT * FROM [cashless$]", b)
        Dim d As OdbcDataAdapter = New System.Data.Odbc.OdbcDataAdapter(c)
        Dim ds As New DataSet()
        ' Reading fails before any transaction starts, so the connection is closed and the
        ' original exception rethrown with nothing to undo.
        Try
            b.Open()
            d.Fill(ds, "cashless")
            Success = True
        Catch ex As Exception
            Try
                b.Close()
            Catch ex2 As Exception

            End Try
            Throw
        End Try

        If Success Then
            Try
                _Database.JoinTransaction()
                BeforeImport()

                ' Line numbers start at 1 and count every row, including rows skipped for a blank
                ' ID, so messages match the data row order.
                Dim linenumber As Integer = 0
                For Each row As System.Data.DataRow In ds.Tables(0).Rows
                    linenumber = linenumber + 1
                    Total = Total + 1
                    _Warnings = _Warnings & ProcessImportLine(row, linenumber)
                Next

                _Warnings = _Warnings & AfterImport()
                _Database.CommitTransaction()
            Catch ex As Exception
                b.Close()
                _Database.RollbackTransaction()

                Throw ex.GetBaseException
            End Try
        End If
        b.Close()
        Return _Warnings
    End Function

    Protected Function ProcessImportLine(ByVal row As DataRow, ByVal LineNumber As Integer) As String
        Dim _Database As clDatabase.Database = GlobalSettings.Database
        Dim _FinancialEntityList As New FinancialEntityList
        Dim _FinancialEntity As FinancialEntity
        Dim _TransactionList As New TransactionList
        Try
            ' Round-trips the ID through Long to normalise numeric cells, e.g. "00123" becomes
            ' "123"; text that will not convert is kept as read.
            _ID = CStr(CLng(DBToString(row(CashlessFormat.PERSONAL_ID))))
        Catch ex As Exception
            _ID = DBToString(row(CashlessFormat.PERSONAL_ID))
        End Try

        _LastName = DBToString(row(CashlessFormat.LASTNAME))
        _FirstName = DBToString(row(CashlessFormat.FIRSTNAME))
        _Unit1 = DBToString(row(CashlessFormat.POD))
        _Balance = DBToString(row(CashlessFormat.BALANCE))

        ' Rows with a blank ID are skipped without a warning; a non-numeric ID or balance throws
        ' and aborts the whole import.
        If _ID.Trim.Length > 0 Then
            If Not IsNumeric(_ID.Trim) Then Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric ID.")
            If Not IsNumeric(_Balance.Trim) Then Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric balance.")

            ' The first match on the resident ID string is updated; with no match, a new entity is
            ' created.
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
            _FinancialEntity.Gender = "M"
            _FinancialEntity.IsActive = True
            _FinancialEntity.PrivilegeLevel = 5
            _FinancialEntity.Location1 = _Unit1.Trim
            _FinancialEntity.ResidentIDString = _ID
            If _FinancialEntity.IsNew Then
                ' The sheet balance is in dollars and is stored in cents: 12.34 becomes 1234 and
                ' becomes the opening balance.
                _FinancialEntity.OpenEntity(_Database, CLng(CDbl(_Balance) * 100), Transaction.AddTypeEnum.Import, "IMPORTED BALANCE", False, System.DateTime.Now, System.DateTime.Now, "", 0, 0, False)
            Else
                _FinancialEntity.DBUpdate(Nothing)
                Dim Bal As Long
                ' Existing accounts are moved to the sheet balance by posting the difference:
                ' sheet 12.34 against a held 1000 gives a receipt of 234, and against a held 1300
                ' gives -66.
                Bal = CLng((CDbl(_Balance) * 100) - _FinancialEntity.GetPrimaryAccountBalance)
                If Bal <> 0 Then
                    _FinancialEntity.CashReceipt(_Database, Nothing, Bal, _FinancialEntity.Comment, Transaction.AddTypeEnum.Import, DateNow, DateNow, "", 0, 0, False, Nothing, "", 0, Nothing, 0)
                End If
            End If
        End If
    End Function

    Protected Function AfterImport() As String
        Dim _TransactionList As New TransactionList
        ' Collects this drawer's import transactions that are not yet counted and closes the
        ' drawer for their total, so the imported balances settle together.
        _TransactionList.DBFind(True, TransactionList.DBFindEnum.UncountedImportsByDrawer, GlobalSettings.CashDrawer.CashDrawerID)
        If _TransactionList.Count > 0 Then
            GlobalSettings.CashDrawer.CloseDrawer(_TransactionList, _TransactionList.TotalCashDrawerAmount, "IMPORT " & DateNow, DateNow, DateNow, "")
        End If
    End Function

    Protected Function BeforeImport() As String
        ' Demotes every resident before any row is processed; each imported row restores level 5.
        GlobalSettings.Database.SQLNonQuery("UPDATE Entities SET PrivilegeLevel = -1 WHERE EntityGroup = " & FinancialEntity.EntityGroupEnum.Resident) 'Access Level
    End Function
End Class
