' Records semicolon-separated check lines either against resident accounts or against an active
' site fund named "Old Checks". In single mode, each line that has a comment writes one check
' disbursement from the matching resident. In multiple mode, lines without a check number bill a
' resident's share into the Old Checks fund for the most recent check. When a new check number
' appears, or when AfterImport runs, the previous check is written out of that fund. The last
' check's number, amount, payee and date are kept in fields between lines, and BeforeImport must
' have loaded _OldChecksFund before multiple-mode lines run.
Imports System.Windows.Forms

Public Class CheckWriteImport
    Inherits TFFileFromString

    ''' <summary>
    ''' Values are column indexes into the split line: CheckNumber is column 0 and Comment is column
    ''' 5.
    ''' </summary>
    Public Enum TFAlriVoTransFormat
        CheckNumber
        DateWritten
        WriteAmount
        PayableTo
        InmateId
        Comment
    End Enum

    Private Structure ImportLine
        Dim InmateID As String
        Dim PayableTo As String
        Dim CheckNumber As String
        Dim WriteAmount As String
        Dim Comment As String
        Dim DateWritten As String
    End Structure

    Private _Transactions As TransactionList
    Private _Residents As New FinancialEntityList
    Private _Line As ImportLine
    Public MultipleMode As Boolean = False

    ''' <summary>
    ''' These hold the latest line that had a check number, so a bill line without a number refers
    ''' to the check above it.
    ''' </summary>
    Private _LastCheckNumber As String
    Private _LastCheckAmount As Double
    Private _LastCheckPayee As String
    Private _LastCheckDate As DateTime
    Private _OldChecksFund As FinancialEntity

    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
        Dim LineString As String = ""

        ' Lines of 10 characters or fewer, and line numbers 0 and 1, return Nothing without
        ' touching any account.
        If Line.Length <= 10 Then Exit Function
        If LineNumber < 2 Then Exit Function

        Dim objLine As ImportLine = ParseAlriVoTransLine(Line, LineNumber)
        ' Comment is Nothing only for the empty ImportLine returned when fewer than five fields
        ' exist, for example "1;2;3".
        If objLine.Comment Is Nothing Then Exit Function

        Dim er As FinancialEntity

        ' In single mode, a line whose comment is "multiple" (any case or padding) writes nothing.
        ' A line with an empty comment also writes nothing, though its check number still updates
        ' the fields at the end.
        If (Not (MultipleMode) And
            objLine.Comment.Trim.ToUpper = "MULTIPLE") Then

        ElseIf (objLine.Comment.Length > 0) Then
            ' A numeric ID is matched on the resident ID string, anything else on the trimmed
            ' entity name.
            If IsNumeric(objLine.InmateID) Then
                Call _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, objLine.InmateID)
            Else
                Call _Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityName, objLine.InmateID.Trim)
            End If
            ' An ID that is numerically zero, such as "0" or "00", needs no match and leaves er as
            ' Nothing.
            If _Residents.Count < 1 And Not IsNoResident(objLine.InmateID) Then
                If _Residents.Count < 1 Then
                    Throw New Exception("Line " & LineNumber.ToString & " missing account.")
                End If
            End If
            If Not IsNoResident(objLine.InmateID) Then
                er = _Residents.Item(0)
            End If

            Dim PayableTo As String

            If objLine.PayableTo.Trim.Length > 0 Then
                PayableTo = objLine.PayableTo.Trim
            Else
                PayableTo = "IMPORTED CHECK"
            End If

            If Not (MultipleMode) Then
                If er Is Nothing Then
                    Throw New Exception("Line " & LineNumber.ToString & " missing account.")
                End If
                ' WriteAmount is in currency units, so "12.50" becomes 1250. A
                ' DuplicateCheckException is swallowed, so a check already on file is skipped and
                ' the import goes on.
                Try
                    ' add check write transaction
                    er.CheckDisbursement(GlobalSettings.Database,
                                         Nothing,
                                         PayableTo,
                                         objLine.CheckNumber,
                                         CDbl(objLine.WriteAmount) * 100,
                                         objLine.Comment,
                                         False,
                                         True,
                                         objLine.DateWritten, objLine.DateWritten, "",
                                         0, 0,
                                         GlobalSettings.CashDrawer.BankAccountID,
                                         True)
                Catch ex As DuplicateCheckException

                End Try

            ElseIf (MultipleMode = True And (objLine.CheckNumber.Length = 0 And Not IsNoResident(objLine.InmateID))) Then

                ' On these lines the Comment column carries the bill amount, so "7.25" bills 725.
                Dim Amount As Long
                Amount = CLng(objLine.Comment * 100)

                Dim Balance As Long

                Balance = er.GetPrimaryAccountBalance(GlobalSettings.CashDrawer.BankAccountID)

                ' If the resident can't cover the bill, a message box shows both figures and the
                ' bill is cut to the balance: balance 500 and bill 725 bills 500.
                If Balance < Amount Then
                    MessageBox.Show(er.ResidentIDString & " Balance: " & Balance & " Bill: " & Amount)
                    Amount = Balance
                End If

                er.BillInternal(Nothing, _OldChecksFund, Amount, "Transfer for imported check # " & _LastCheckNumber, Transaction.BillTypeEnum.SalesFees, GlobalSettings.CashDrawer.BankAccountID, 0, _LastCheckDate, _LastCheckDate, "", 0, 0, 0, True, 0, True, True, Nothing, 0)

            ElseIf (MultipleMode = True) And (objLine.CheckNumber.Length > 0) And (_LastCheckNumber IsNot Nothing) And (_LastCheckNumber <> objLine.CheckNumber) Then

                ' Runs before the fields below are overwritten, so it writes out the previous
                ' check with its own amount, payee and date.
                _OldChecksFund.CheckDisbursement(GlobalSettings.Database, Nothing, _LastCheckPayee, _LastCheckNumber, CLng(_LastCheckAmount * 100), "Imported Check", False, True, _LastCheckDate, _LastCheckDate, "", 0, 0, GlobalSettings.CashDrawer.BankAccountID, True)

            End If

        End If

        ' Bill lines leave these fields untouched, so several bill lines in a row all point to the
        ' same check.
        If objLine.CheckNumber.Length > 0 Then
            _LastCheckNumber = objLine.CheckNumber
            _LastCheckAmount = objLine.WriteAmount
            _LastCheckPayee = objLine.PayableTo
            _LastCheckDate = objLine.DateWritten
        End If

    End Function

    Protected Overrides Function BeforeImport() As String
        Dim fl As New FinancialEntityList

        ' At least one active site fund with this name must exist, because Item(0) is read at
        ' once.
        fl.DBFind(True, FinancialEntityList.DBFindEnum.NameActiveOnly, "Old Checks", FinancialEntity.EntityGroupEnum.SiteFund)

        _OldChecksFund = fl.Item(0)
    End Function

    Protected Overrides Function AfterImport() As String

        ' The last check has no later check number to close it out, so it is written here.
        If MultipleMode And _LastCheckNumber IsNot Nothing Then
            _OldChecksFund.CheckDisbursement(GlobalSettings.Database, Nothing, _LastCheckPayee, _LastCheckNumber, CLng(_LastCheckAmount * 100), "Imported Check", False, True, _LastCheckDate, _LastCheckDate, "", 0, 0, GlobalSettings.CashDrawer.BankAccountID, True)
        End If

        RaiseEvent ImportComplete()

    End Function

    Public Event ImportComplete()

    Private Function IsNoResident(InmateID As String) As Boolean
        ' Returns true for "0" or "0.0" and false for "" or "A12", since only numeric text is
        ' converted.
        Return IsNumeric(InmateID) AndAlso CDbl(InmateID) = 0
    End Function

    Private Function ParseAlriVoTransLine(Line As String, LineNumber As Integer) As ImportLine
        Dim strAryLine() As String
        Dim Delim() As Char = ";".ToCharArray

        ' Fields follow the TFAlriVoTransFormat order, and extra fields past Comment are ignored.
        strAryLine = Line.Split(Delim)

        ' A line without the resident column returns an empty ImportLine.
        If strAryLine.GetUpperBound(0) < TFAlriVoTransFormat.InmateId Then
            Exit Function
        End If

        Dim objLine As ImportLine
        With objLine
            .InmateID = strAryLine(TFAlriVoTransFormat.InmateId)
            .PayableTo = strAryLine(TFAlriVoTransFormat.PayableTo)
            .CheckNumber = strAryLine(TFAlriVoTransFormat.CheckNumber)
            .WriteAmount = strAryLine(TFAlriVoTransFormat.WriteAmount)
            .DateWritten = strAryLine(TFAlriVoTransFormat.DateWritten)
            ' A line of exactly five fields gets the comment "IMPORTED". A present but empty sixth
            ' field stays empty, which makes ProcessImportLine skip the write.
            If strAryLine.GetUpperBound(0) < TFAlriVoTransFormat.Comment Then
                .Comment = "IMPORTED"
            Else
                .Comment = strAryLine(TFAlriVoTransFormat.Comment)
            End If
        End With

        Return objLine
    End Function

End Class
