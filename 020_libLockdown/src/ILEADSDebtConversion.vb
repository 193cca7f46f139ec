''' <summary>
''' Imports residents' outstanding debts from the Sheet1 worksheet of an Excel workbook and bills
''' each positive amount to the matching site fund. Import reads the sheet into a DataSet over ODBC.
''' Then, within one joined transaction, it calls BeforeImport, runs ProcessImportLine on every row
''' and commits, rolling everything back on any error. BeforeImport loads the active site funds into
''' _Funds, and ProcessImportLine looks them up by name, so that load must come before any row is
''' processed. Residents are matched by booking number only, and this class creates none.
''' </summary>
Public Class ILEADSDebtConversion
#Region "File Format"
    ''' <summary>
    ''' Column positions of the debt sheet; ProcessImportLine reads cells by these same indexes.
    ''' </summary>
    Public Enum ILEADSBalanceExcelFormat
        BookingID = 0
        BookingNumber = 1
        ID = 2
        AdminDebt = 3
        ClinicDebt = 4
        NP_MEDSDebt = 5
        CommDebt = 6
    End Enum
#End Region

#Region "Members"
    Protected _FileName As String
    Private _Warnings As String
    Private _Residents As FinancialEntityList
    ''' <summary>
    ''' Site funds loaded once per import by BeforeImport and searched by name for each charge.
    ''' </summary>
    Private _Funds As FinancialEntityList
#End Region

#Region "Class Groups"
    Private Structure ILEADSBalanceEntry
        Dim BookingID As String
        Dim BookingNum As String
        Dim ID As String
        Dim AdminDebt As String
        Dim RebaDebt As String
        Dim ClinicDebt As String
        Dim NP_MEDSDebt As String
        Dim COMMDebt As String
    End Structure
#End Region

#Region "Constructors"
    Public Sub New()
        _Residents = New FinancialEntityList()
        _Funds = New FinancialEntityList()
    End Sub
#End Region

#Region "Accessors"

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
    ''' A blank or all-space name raises ArgumentException; a FileName left as Nothing fails at Trim
    ''' with NullReferenceException.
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
        ' The data must sit on a sheet named Sheet1 in the workbook given by Dbq.
        Dim strConnection As String = "Driver={Microsoft Excel Driver (*.xls)};DriverID=790;Dbq=" & _FileName & ";"
        Dim cn As New System.Data.Odbc.OdbcConnection(strConnection)
        Dim cmd As New System.Data.Odbc.OdbcCommand("SELECT * FROM [Sheet1$]", cn)
        Dim da As New System.Data.Odbc.OdbcDataAdapter(cmd)
        Dim ds As New DataSet()
        Dim row As DataRow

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
                ' Every bill from every row posts inside this one transaction, so a single failing
                ' row undoes the whole import.
                db.JoinTransaction()
                BeforeImport()
                intLineNumber = 0
                For Each row In ds.Tables(0).Rows
                    intLineNumber += 1
                    intRowCount += 1
                    _Warnings &= ProcessImportLine(row, intLineNumber)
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
        entry.NP_MEDSDebt = modMisc.DBToString(row(5))
        entry.RebaDebt = CStr(0)
        entry.ClinicDebt = modMisc.DBToString(row(4))
        entry.COMMDebt = modMisc.DBToString(row(6))
        entry.AdminDebt = modMisc.DBToString(row(3))

        ' Rows with an empty booking number are skipped without a warning.
        If entry.BookingNum.Length > 0 Then
            ' The resident is located by booking number, and the first entry of the result list is
            ' billed.
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, entry.BookingNum)
            Dim resident As FinancialEntity = _Residents.Item(0)
            Dim fund As FinancialEntity

            If CLng(entry.RebaDebt) > 0 Then
                fund = _Funds.Find(FinancialEntityList.FindEnum.ByName, "Reba")
                resident.BillInternal(Nothing, fund, CInt(CDbl(entry.RebaDebt) * 100), "Imported Debt", Transaction.BillTypeEnum.SalesFees, 0, 0, modMisc.DateNow(), modMisc.DateNow(), "", 0, 0, 0, False, 0, False, True, Nothing, 0)
            End If

            ' Each debt column is converted to cents and billed only when positive: "12.34" bills
            ' 1234, while "0" or a negative amount bills nothing. A blank or non-numeric cell
            ' makes CDbl throw, which aborts and rolls back the entire import.
            If CInt(CDbl(entry.AdminDebt) * 100) > 0 Then
                ' The fund is taken from the list loaded in BeforeImport, matched by name.
                fund = _Funds.Find(FinancialEntityList.FindEnum.ByName, "Admin")
                resident.BillInternal(Nothing, fund, CInt(CDbl(entry.AdminDebt) * 100), "Imported Debt", Transaction.BillTypeEnum.SalesFees, 0, 0, modMisc.DateNow(), modMisc.DateNow(), "", 0, 0, 0, False, 0, False, True, Nothing, 0)
            End If

            ' Commissary debt comes from the sheet's seventh column.
            If CInt(CDbl(entry.COMMDebt) * 100) > 0 Then
                fund = _Funds.Find(FinancialEntityList.FindEnum.ByName, "Commissary")
                resident.BillInternal(Nothing, fund, CInt(CDbl(entry.COMMDebt) * 100), "Imported Debt", Transaction.BillTypeEnum.SalesFees, 0, 0, modMisc.DateNow(), modMisc.DateNow(), "", 0, 0, 0, False, 0, False, True, Nothing, 0)
            End If

            If CInt(CDbl(entry.ClinicDebt) * 100) > 0 Then
                fund = _Funds.Find(FinancialEntityList.FindEnum.ByName, "Clinic")
                resident.BillInternal(Nothing, fund, CInt(CDbl(entry.ClinicDebt) * 100), "Imported Debt", Transaction.BillTypeEnum.SalesFees, 0, 0, modMisc.DateNow(), modMisc.DateNow(), "", 0, 0, 0, False, 0, False, True, Nothing, 0)
            End If

            ' Meds debt comes from the sheet's sixth column.
            If CInt(CDbl(entry.NP_MEDSDebt) * 100) > 0 Then
                fund = _Funds.Find(FinancialEntityList.FindEnum.ByName, "Meds")
                resident.BillInternal(Nothing, fund, CInt(CDbl(entry.NP_MEDSDebt) * 100), "Imported Debt", Transaction.BillTypeEnum.SalesFees, 0, 0, modMisc.DateNow(), modMisc.DateNow(), "", 0, 0, 0, False, 0, False, True, Nothing, 0)
            End If
        End If

        Return strReturn
    End Function

    Protected Function AfterImport() As String
        Return Nothing
    End Function

    Protected Function BeforeImport() As String
        ' Each fund must be an active site fund with exactly this name to be loaded. The first
        ' call passes True and the rest pass False, building the list that the Find calls in
        ' ProcessImportLine search.
        _Funds.DBFind(True, FinancialEntityList.DBFindEnum.NameActiveOnly, "Meds", FinancialEntity.EntityGroupEnum.SiteFund)
        _Funds.DBFind(False, FinancialEntityList.DBFindEnum.NameActiveOnly, "Clinic", FinancialEntity.EntityGroupEnum.SiteFund)
        _Funds.DBFind(False, FinancialEntityList.DBFindEnum.NameActiveOnly, "Admin", FinancialEntity.EntityGroupEnum.SiteFund)
        _Funds.DBFind(False, FinancialEntityList.DBFindEnum.NameActiveOnly, "Commissary", FinancialEntity.EntityGroupEnum.SiteFund)
        _Funds.DBFind(False, FinancialEntityList.DBFindEnum.NameActiveOnly, "Reba", FinancialEntity.EntityGroupEnum.SiteFund)
        Return Nothing
    End Function
#End Region
End Class
