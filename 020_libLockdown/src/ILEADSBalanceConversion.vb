''' <summary>
''' Imports resident balances from an Excel workbook and brings each resident's primary account into
''' line with the imported amount. Import reads Sheet1 into a DataSet over ODBC. Then, inside one
''' joined database transaction, it runs BeforeImport, calls ProcessImportLine on every row and
''' commits, and any failure rolls the whole batch back. ProcessImportLine finds or creates the
''' resident, refreshes its identifier and name fields, and posts a receipt or disbursement for the
''' difference. FileName must be set before Import, and negative balances are summed into _DebtTotal
''' in cents.
''' </summary>
Public Class ILEADSBalanceConversion
#Region "File Format"
    ''' <summary>
    ''' Column positions on Sheet1; ProcessImportLine reads cells by these same zero-based indexes.
    ''' </summary>
    Public Enum ILEADSBalanceExcelFormat
        BookingID = 0
        BookingNumber = 1
        ID = 2
        Location1 = 3
        InmateName = 4
        Balance = 5
    End Enum
#End Region

#Region "Members"
    Protected _FileName As String
    Private _Warnings As String
    ''' <summary>
    ''' Running total in cents of negative imported balances, so it only moves downward; a balance
    ''' of -12.50 adds -1250.
    ''' </summary>
    Private _DebtTotal As Integer
    ''' <summary>
    ''' One lookup list reused for every row's resident search.
    ''' </summary>
    Private _Residents As FinancialEntityList
#End Region

#Region "Class Groups"
    Private Structure ILEADSBalanceEntry
        Dim BookingID As String
        Dim BookingNum As String
        Dim ID As String
        Dim Location1 As String
        Dim InmateName As String
        Dim Balance As String
    End Structure
#End Region

#Region "Constructors"
    Public Sub New()
        _DebtTotal = 0
        _Residents = New FinancialEntityList()
    End Sub
#End Region

#Region "Accessors"
    ReadOnly Property DebtTotal As String
        Get

        End Get
    End Property

    Property FileName() As String
        Get
            Return _FileName
        End Get
        Set(ByVal value As String)
            _FileName = value
        End Set
    End Property
#End Region

#Region "Methods"
    ''' <summary>
    ''' A blank or all-space name raises ArgumentException; a FileName left as Nothing fails
    ''' earlier, at Trim, with NullReferenceException.
    ''' </summary>
    Public Overridable Sub Validate()
        If _FileName.Trim().Length < 1 Then Throw New ArgumentException("Filename for import not specified.")
    End Sub

    Public Function Import() As String
        _Warnings = ""
        Validate()

        Dim db As clDatabase.Database = Globals.GlobalSettings.Database
        Dim intLineNumber As Integer
        Dim intRowCount As Integer
        Dim blnLoaded As Boolean = False
        ' Dbq points the Excel ODBC driver at the workbook; the query requires the data to sit on
        ' a sheet named Sheet1.
        Dim strConnection As String = "Driver={Microsoft Excel Driver (*.xls)};DriverID=790;Dbq=" & _FileName & ";"
        Dim cn As New System.Data.Odbc.OdbcConnection(strConnection)
        Dim cmd As New System.Data.Odbc.OdbcCommand("SELECT * FROM [Sheet1$]", cn)
        Dim da As New System.Data.Odbc.OdbcDataAdapter(cmd)
        Dim ds As New DataSet()
        Dim row As DataRow

        ' If the file cannot be opened or read, the connection is closed and the error is
        ' rethrown, so no transaction is started.
        Try
            cn.Open()
            da.Fill(ds, "Sheet1")
            blnLoaded = True
        Catch ex As Exception
            Try
                cn.Close()
            Catch exClose As Exception
            End Try
            da.Dispose()
            Throw
        End Try

        If blnLoaded Then
            Try
                ' All rows post inside this one transaction, so a single bad row undoes every row
                ' before it.
                db.JoinTransaction()
                BeforeImport()
                intLineNumber = 0
                For Each row In ds.Tables(0).Rows
                    ' The index passed here is zero-based, starting at 0 for the first data row.
                    _Warnings &= ProcessImportLine(row, intLineNumber)
                    intLineNumber += 1
                    intRowCount += 1
                Next
                db.CommitTransaction()
            Catch ex As Exception
                db.RollbackTransaction()
                da.Dispose()
                cn.Close()
                ' The rollback and connection close happen first, then the innermost exception is
                ' raised instead of any wrapper.
                Throw ex.GetBaseException()
            End Try
        End If

        da.Dispose()
        cn.Close()
        AfterImport()
        Return _Warnings
    End Function

    Protected Function ProcessImportLine(ByVal row As DataRow, ByVal LineNumber As Integer) As String
        Dim strReturn As String = Nothing
        Dim db As clDatabase.Database = Globals.GlobalSettings.Database
        Dim entry As New ILEADSBalanceEntry
        Dim strDelimiter As String = ","

        entry.BookingID = modMisc.DBToString(row(0))
        entry.BookingNum = modMisc.DBToString(row(1))
        entry.ID = modMisc.DBToString(row(2))
        entry.InmateName = modMisc.DBToString(row(4))
        entry.Location1 = modMisc.DBToString(row(3))
        entry.Balance = modMisc.DBToString(row(5))

        Dim resident As FinancialEntity
        Dim intBalance As Integer = 0
        ' CInt rounds, so "0.40" gives 0 and "12.50" gives 12; non-numeric text leaves 0.
        If IsNumeric(entry.Balance) Then intBalance = CInt(entry.Balance)

        Dim strNameParts() As String
        Dim strNameWords() As String

        ' Amounts whose rounded value is zero or below are zeroed before posting, and negative
        ' ones are first added to _DebtTotal: "-12.50" adds -1250 and the balance becomes "0".
        If Not (intBalance * 100 > 0) Then
            If IsNumeric(entry.Balance) AndAlso CDbl(entry.Balance) < 0 Then _DebtTotal += CInt(CDbl(entry.Balance) * 100)
            entry.Balance = CStr(0)
        End If

        ' The resident is matched first on ID against ResidentIDString, then on the booking
        ' number, and the first hit is used; with no match a new resident entity is prepared.
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, entry.ID)
        If _Residents.Count > 0 Then
            resident = _Residents.Item(0)
        Else
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, entry.BookingNum)
            If _Residents.Count > 0 Then
                resident = _Residents.Item(0)
            Else
                resident = _Residents.NewEntity()
                resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
                resident.BookingID = entry.BookingNum
            End If
        End If

        ' "J12345" becomes "12345"; this overwrites the stored identifier for found residents as
        ' well.
        resident.ResidentIDString = entry.BookingNum.Replace("J", "").Replace("j", "")

        ' "DOE, JOHN A" gives LastName "DOE" from the comma split, and FirstName "JOHN" and
        ' MiddleName "A" from words 1 and 2 of the space split.
        strNameParts = entry.InmateName.Split(CChar(strDelimiter))
        strNameWords = entry.InmateName.Split(" "c)
        If Not strNameParts.Length < 1 Then resident.LastName = strNameParts(0)
        If strNameWords.Length > 1 Then resident.FirstName = strNameWords(1)
        If strNameWords.Length > 2 Then resident.MiddleName = strNameWords(2)
        If strNameWords.Length > 3 Then resident.SurName = strNameWords(3)

        ' A new resident is opened with the imported balance in cents as its starting amount.
        If resident.IsNew Then
            resident.OpenEntity(Globals.GlobalSettings.Database, CInt(CDbl(entry.Balance) * 100), Transaction.AddTypeEnum.Import, "Imported Balance", False, modMisc.DateNow(), modMisc.DateNow(), "", 0, 0, False)
        Else
            Dim lngBalance As Long = resident.GetPrimaryAccountBalance()
            ' The account is moved by the difference so it ends at the imported value: a current
            ' balance of 2000 against "15.00" (1500) posts a 500 disbursement.
            If Not lngBalance = CInt(CDbl(entry.Balance) * 100) Then
                If lngBalance > CInt(CDbl(entry.Balance) * 100) Then
                    resident.CashDisbursement(Globals.GlobalSettings.Database, Nothing, lngBalance - CInt(CDbl(entry.Balance) * 100), "Imported Balance", True, modMisc.DateNow(), modMisc.DateNow(), "", 0, 0, True)
                Else
                    resident.CashReceipt(Globals.GlobalSettings.Database, Nothing, CInt(CDbl(entry.Balance) * 100) - lngBalance, "Imported Balance", Transaction.AddTypeEnum.Import, modMisc.DateNow(), modMisc.DateNow(), "", 0, 0, True, Nothing, "", 0, Nothing, 0)
                End If
            End If
            ' Only existing residents are saved here; new ones are set up through OpenEntity.
            resident.DBUpdate(Nothing)
        End If

        Return strReturn
    End Function

    Protected Function AfterImport() As String
        Return Nothing
    End Function

    Protected Function BeforeImport() As String
        Return Nothing
    End Function
#End Region
End Class
