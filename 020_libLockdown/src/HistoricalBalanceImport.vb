' Reads comma-separated lines of timestamp, resident ID and balance, and brings each resident's
' primary account balance to the stated amount. It does this by posting a receipt or disbursement
' for the difference, dated at the line's timestamp through OverrideDate. IDs not yet in the
' database are first opened as placeholder residents. BeforeImport installs _AccountCache as the
' global account cache, and AfterImport removes it, saves it and raises ImportComplete. Lines
' without a comma are skipped.
Imports System.Globalization

Public Class HistoricalBalanceImport
    Inherits libLockdown.TFFileFromString
    Private _Residents As New FinancialEntityList
    Public Event ImportComplete()
    Private _AccountCache As New AccountList
    Private _Line As ImportLine

    Enum BalanceFormat
        DateAndTime
        ID
        Balance
    End Enum

    ''' <summary>
    ''' Holds one parsed line; Balance stores the amount multiplied by 100, as text.
    ''' </summary>
    Private Structure ImportLine
        Dim BalanceDate As Date
        Dim ID As String
        Dim Balance As String
    End Structure

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim _Resident As FinancialEntity
        Dim _Contacts As New ContactList
        Dim _Contact As Contact
        Dim _Split() As String
        Dim _Line As ImportLine
        Dim _Result As String = ""

        ' Check to see if the format is cyrelor.  If it is, it's in CSV format.
        If Line.Split(",").Length > 1 Then ' Cyrelor
            ' Throws on a badly formatted timestamp or a non-numeric balance, which ends
            ' processing of this line.
            _Line = ParseCyrelorResidentLine(Line, LineNumber)

            ' Find the user
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, _Line.ID.Trim)

            ' Override the DateNow function so we can change our transactions to be on Balance Date.
            OverrideDate(_Line.BalanceDate)

            If _Residents.Count < 1 Then
                ' New resident
                _Resident = _Residents.NewEntity
                ' Placeholder values fill the fields the open requires.
                _Resident.PrivilegeLevel = 5
                _Resident.ResidentIDString = _Line.ID.Trim
                ' These are required DB fields, but are not needed for Cyrelor.
                _Resident.LastName = "NoName"
                _Resident.FirstName = "NoName"
                _Resident.Gender = "M"
                _Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident

                If _Resident.IsNew Then
                    _Resident.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "", GlobalSettings.UserOptions.AdmitKitEnabled, DateNow, DateNow, "", 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled)
                End If
            Else
                _Resident = _Residents(0)
            End If

            If _Resident.GetPrimaryAccountBalance <> CDbl((_Line.Balance)) Then
                ' Balances do not match.
                Dim change As Integer = (_Line.Balance) - _Resident.GetPrimaryAccountBalance

                If change > 0 Then
                    ' Positive deposit
                    _Resident.CashReceipt(GlobalSettings.Database, Nothing, change, "Balance as of " & _Line.BalanceDate.ToString("MM/dd/yyyy") & ": " & MoneyFormat(_Line.Balance) & ".", Transaction.AddTypeEnum.Import, DateNow, DateNow, "", 0, 0, True, Nothing, "", Nothing, Nothing, 0)
                ElseIf change < 0 Then
                    ' Negative withdrawal
                    _Resident.CashDisbursement(GlobalSettings.Database, Nothing, Math.Abs(change), "Balance as of " & _Line.BalanceDate.ToString("MM/dd/yyyy") & ": " & MoneyFormat(_Line.Balance) & ".", True, DateNow, DateNow, "", 0, 0, True)
                End If
            End If
        End If

    End Function

    Protected Overrides Function BeforeImport() As String
        GlobalSettings.AccountCache = _AccountCache

    End Function

    Protected Overrides Function AfterImport() As String
        GlobalSettings.AccountCache = Nothing

        ' Cached accounts are written back once, at the end of the import.
        _AccountCache.DBSaveReload = False
        _AccountCache.DBUpdate()
        RaiseEvent ImportComplete()

    End Function

    Private Function ParseCyrelorResidentLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim _Line As New ImportLine
        Dim _Split() As String

        _Split = Line.Split(",")

        ' Any other timestamp layout throws a FormatException.
        _Line.BalanceDate = Date.ParseExact(_Split(0), "yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture)
        _Line.ID = _Split(1)

        If IsNumeric(_Split(2)) Then
            ' Scales to hundredths, so "12.34" becomes "1234"; a line with fewer than three fields
            ' fails on the index before reaching this point.
            _Line.Balance = _Split(2) * 100
        Else
            Throw New Exception("Balance was non-numeric!")
        End If

        Return _Line

    End Function
End Class
