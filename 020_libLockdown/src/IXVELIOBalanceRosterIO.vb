''' <summary>
''' Brings resident balances into line with an imported CSV roster. BeforeImport loads every active
''' resident into _AllResidents. Each data line passed to ProcessImportLine is matched to a resident
''' by ID, the difference between the imported amount and the primary account balance is posted as a
''' cash receipt, and the resident's ID is recorded in _ResidentsFound. AfterImport then disburses
''' any positive total balance of active residents missing from the file, and stamps each touched
''' facility with the import time. BeforeImport must run before AfterImport, because the zeroing
''' pass works only on the residents loaded there.
''' </summary>
Public Class IXVELIOBalanceRosterIO

    Inherits TFFileFromString

    Enum IXVELIO
        OffenderID = 0
        Name = 1
        Amount = 2
        PrivilegeLevel = 3
    End Enum

    Private Structure ImportLine
        Public OffenderID As String
        Public LastName As String
        Public FirstName As String
        Public MiddleName As String
        Public Suffix As String
        Public Amount As String
        Public PrivilegeLevel As String
    End Structure

    ''' <summary>
    ''' One list is reused for every per-line lookup by resident ID, so after each DBFind only the
    ''' first match at index 0 is used.
    ''' </summary>
    Private _Residents As New FinancialEntityList

    ''' <summary>
    ''' Holds each distinct facility that had at least one matched resident, so AfterImport stamps
    ''' each facility once.
    ''' </summary>
    Private _ImportedFacilities As New ArrayList

    ''' <summary>
    ''' Entity IDs of residents matched in the file, which ZeroInmateBalances uses to leave them
    ''' untouched.
    ''' </summary>
    Private _ResidentsFound As New ArrayList

    Private _AllResidents As New FinancialEntityList

    Protected Overrides Function BeforeImport() As String

        'get all if the active residents
        _AllResidents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)

    End Function

    Protected Overrides Function AfterImport() As String

        'zero out any residents not found on the import

        Try
            ' Errors here are logged and swallowed, so the facility timestamps below are still
            ' written when zeroing fails.
            ZeroInmateBalances()
        Catch ex As Exception
            EventLogEntry(Me.GetType, "IxveLio Balance Import:  There was a problem zeroing out the inmate balances.  The error is: " & ex.Message, EventLogType.Error)
        End Try


        For Each _Facility As Facility In _ImportedFacilities

            _Facility.UserOptions.IXVELIOLastBalanceImport("") = Date.Now

        Next


    End Function

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String


        Dim _Entity As FinancialEntity

        Dim _ImportLine() As String
        Dim _ImportLine2 As ImportLine

        Dim tempLine As String = ""

        Dim _PrivilegeLevel As String = ""

        Dim _TempBalance As Integer = 0

        'start processing after first column header line.
        If LineNumber < 2 Then

            Exit Function

        End If

        _ImportLine2 = ParseImportLine(Line)

        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, _ImportLine2.OffenderID.Trim)

        If _Residents.Count < 1 Then

            ' Unknown IDs are skipped and are not added to _ResidentsFound.
            Return Nothing

        End If

        _Entity = _Residents(0)

        If _Entity IsNot Nothing Then

            Dim _Facility As Object = _Entity.GetFacility()

            If _Facility IsNot Nothing AndAlso Not _ImportedFacilities.Contains(_Facility) Then

                _ImportedFacilities.Add(_Facility)

            End If

            ' The amount text converts to cents, for example "12.50" becomes 1250.
            _TempBalance = _ImportLine2.Amount * 100

            Dim _Difference As Long

            ' If the primary balance is 1000 and the file says 1250, the receipt is 250. A
            ' negative difference is passed through as is.
            _Difference = (_TempBalance - _Entity.GetPrimaryAccountBalance)

            If Not _Difference = 0 Then

                _Entity.CashReceipt(GlobalSettings.Database, Nothing, _Difference, _Entity.Comment, Transaction.AddTypeEnum.Import, DateNow(), DateNow(), "", 0, 0, True, Nothing, "", 0, Nothing, 0)

            End If

            _ResidentsFound.Add(_Entity.EntityID)


        End If

    End Function

    Private Function ParseImportLine(ByVal Line As String) As ImportLine

        Dim _Pattern As String
        Dim _rx As System.Text.RegularExpressions.Regex
        Dim _ImportLine() As String
        Dim _ImportLine2 As ImportLine

        ' Splits on commas only when an even number of double quotes follows, so commas inside
        ' quoted fields stay in place. For example, 123,"Doe, John",45.00 gives three fields.
        _Pattern = ",(?=(?:[^" & Chr(34) & "]*" & Chr(34) & "[^" & Chr(34) & "]*" & Chr(34) & ")*(?![^" & Chr(34) & "]*" & Chr(34) & "))"

        _rx = New System.Text.RegularExpressions.Regex(_Pattern)

        _ImportLine = _rx.Split(Line)

        'populate variables

        _ImportLine2.OffenderID = _ImportLine(IXVELIO.OffenderID).Trim(Chr(34))
        _ImportLine2.Amount = _ImportLine(IXVELIO.Amount).Trim(Chr(34))

        Return _ImportLine2

    End Function

    ''' <summary>
    ''' Only residents absent from the file are cleared, and only when their total balance is above
    ''' zero. Zero and negative balances are left as they are.
    ''' </summary>
    Private Sub ZeroInmateBalances()

        For Each _Entity As FinancialEntity In _AllResidents

            If Not _ResidentsFound.Contains(_Entity.EntityID) Then

                Dim _Balance As Long = _Entity.GetTotalBalance

                If _Balance > 0 Then

                    _Entity.CashDisbursement(GlobalSettings.Database, Nothing, _Balance, "Clearing Resident Balance", True, DateNow(), DateNow(), "", 0, 0, True)

                End If

            End If

        Next


    End Sub

End Class
