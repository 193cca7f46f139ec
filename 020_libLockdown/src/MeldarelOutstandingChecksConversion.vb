' Imports outstanding checks and drafts from a comma-separated register. ProcessImportLine keeps
' only CHECK rows with a non-zero amount and makes sure their account exists as a site fund. It
' then merges each row into _Checks by check number. AfterImport walks the collected items and
' receipts each amount into its account. It then posts a check disbursement for a numbered check,
' or an ACH debit for a draft, and finally raises ImportComplete.
Imports libLockdown.Globals
Public Class MeldarelOutstandingChecksConversion
    Inherits TFFileFromString


    Private _Residents As New FinancialEntityList
    Private _Line As ImportLine
    ''' <summary>
    ''' Maps check number to the merged ImportLine. A Hashtable does not keep insertion order, so
    ''' items post in key order rather than file order.
    ''' </summary>
    Private _Checks As New System.Collections.Hashtable
    ''' <summary>
    ''' Counter that turns each bare "DRAFT" into DRAFT0, DRAFT1 and so on, so drafts never merge
    ''' with each other.
    ''' </summary>
    Private _Drafts As Integer = 0
    ' --------------------------------------------------------------------------------
    Private Structure ImportLine
        Public Type As String
        Public DatePosted As Date
        Public CheckNumber As String
        Public Payee As String
        Public Memo As String
        Public Amount As Long
        Public Account As String
    End Structure
    ' --------------------------------------------------------------------------------
    Public Enum MeldarelCheckFormat
        ''' <summary>
        ''' Zero-based column positions. Amount is set to 7, so column 6 is never read.
        ''' </summary>
        Type
        DatePosted
        CheckNumber
        Payee
        Memo
        Account
        Amount = 7
    End Enum
    ' --------------------------------------------------------------------------------
    Protected Overrides Function ProcessImportLine(ByVal Line As String, _
                                                   ByVal LineNumber As Integer) As String
        ' Rows numbered below 2 are skipped.
        If LineNumber < 2 Then Exit Function
        Dim p As ImportLine = ParseMeldarelResLine(Line, LineNumber)
        ' Type is compared case-insensitively. A zero amount, including a non-numeric one, drops
        ' the row.
        If p.Type.ToUpper = "CHECK" AndAlso p.Amount <> 0 Then
            VerifyCheckFundExistence(p)

            ' The struct read from the Hashtable is a copy, so it must be written back. For
            ' example, rows of 2500 and 1000 for check 1001 become one item of 3500 with both
            ' memos on separate lines.
            If _Checks.Contains(p.CheckNumber) Then
                Dim TempLine As ImportLine = _Checks(p.CheckNumber)
                TempLine.Amount += p.Amount
                TempLine.Memo &= vbCrLf & p.Memo
                _Checks(p.CheckNumber) = TempLine
            Else
                _Checks.Add(p.CheckNumber, p)
            End If

        End If
    End Function
    ' ------------------------------------------------------------------------------------
    Protected Overrides Function BeforeImport() As String

    End Function
    ' ------------------------------------------------------------------------------------
    Protected Overrides Function AfterImport() As String
        For Each a As String In _Checks.Keys
            Dim j As ImportLine = _Checks.Item(a)
            ' VerifyCheckFundExistence already ran for every kept row, so this lookup finds the
            ' account by its name with "KF-" removed.
            Dim BankAccount As FinancialEntity = Globals.GlobalSettings.SiteFunds.Find(FinancialEntityList.FindEnum.ByName, j.Account)

            ' A non-draft item whose check number is not numeric is logged and skipped before
            ' anything posts.
            If Not j.CheckNumber.ToUpper.StartsWith("DRAFT") AndAlso Not IsNumeric(j.CheckNumber) Then
                EventLogEntry(Me.GetType, "Meldarel check conversion skipped check """ & j.CheckNumber & """ to " & j.Payee & ": the check number is not numeric.", EventLogType.Error)
                Continue For
            End If
            ' The amount is first receipted into the account, then paid back out below with the
            ' same amount and posting date.
            BankAccount.CashReceipt(Globals.GlobalSettings.Database, Nothing, j.Amount, j.Memo, Transaction.AddTypeEnum.Import, j.DatePosted, j.DatePosted, "", 0, 0, True, Nothing, "", 0, Nothing, 0)
            If Not j.CheckNumber.ToUpper.StartsWith("DRAFT") Then
                BankAccount.CheckDisbursement(Globals.GlobalSettings.Database, Nothing, j.Payee, CLng(j.CheckNumber), j.Amount, j.Memo, False, True,
                                          j.DatePosted, j.DatePosted, "", 0, 0, Globals.GlobalSettings.CashDrawer.BankAccountID, True)
            Else
                ' Drafts have no check number, so they post as an ACH disbursement against the
                ' cash drawer's bank account.
                BankAccount.ACHDebit(Globals.GlobalSettings.Database, Nothing, Transaction.ACHTypes.Disbursement, Globals.GlobalSettings.CashDrawer.BankAccountID, j.Amount, j.Memo, j.DatePosted, j.DatePosted, "")

            End If
        Next
        RaiseEvent ImportComplete()
    End Function
    ' ------------------------------------------------------------------------------------
    Public Event ImportComplete()
    ' ------------------------------------------------------------------------------------
    Private Function VerifyCheckFundExistence(ByVal Parseline As ImportLine) As FinancialEntity
        Dim TransEntityList As New libLockdown.FinancialEntityList
        Dim CheckingEntity As FinancialEntity = GlobalSettings.SiteFunds.Find(FinancialEntityList.FindEnum.ByName, Parseline.Account)
        If CheckingEntity Is Nothing Then
            CheckingEntity = GlobalSettings.SiteFunds.NewEntity
            CheckingEntity.EntityGroup = FinancialEntity.EntityGroupEnum.SiteFund
            CheckingEntity.Name = Parseline.Account
            CheckingEntity.OpenEntity(Globals.GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "", False, modMisc.DateNow, modMisc.DateNow, "", 0, 0, False)
        End If
        Return CheckingEntity
    End Function
    ' ------------------------------------------------------------------------------------
    Private Function ParseMeldarelResLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine

        Dim Parseline As New ImportLine
        Dim pattern As String = ",(?=(?:[^" & Chr(34) & "]*" & Chr(34) & "[^" & Chr(34) & "]*" & Chr(34) & ")*(?![^" & Chr(34) & "]*" & Chr(34) & "))"
        Dim splitLine As New Text.RegularExpressions.Regex(pattern)
        Dim Row() As String = splitLine.Split(Line)
        Parseline.Type = Row(MeldarelCheckFormat.Type).Trim(Chr(34)).Trim
        Parseline.Payee = Row(MeldarelCheckFormat.Payee).Trim(Chr(34)).Trim
        Parseline.Memo = Row(MeldarelCheckFormat.Memo).Trim(Chr(34)).Trim
        ' M/d/yyyy is tried first, then MM/dd/yy. The raw field is used without quote trimming,
        ' and if both formats fail the exception leaves this method.
        Try
            Parseline.DatePosted = Date.ParseExact(Row(MeldarelCheckFormat.DatePosted), _
                                                    "M/d/yyyy", _
                                                    System.Globalization.CultureInfo.InvariantCulture)
        Catch ex As Exception
            Parseline.DatePosted = Date.ParseExact(Row(MeldarelCheckFormat.DatePosted), _
                                                    "MM/dd/yy", _
                                                    System.Globalization.CultureInfo.InvariantCulture)

        End Try
        Parseline.CheckNumber = Row(MeldarelCheckFormat.CheckNumber).Trim(Chr(34)).Trim
        ' Only a case-insensitive exact "DRAFT" is numbered. The counter advances once per such
        ' row, even when the row is later dropped.
        If Parseline.CheckNumber.ToUpper = "DRAFT" Then
            Parseline.CheckNumber = "DRAFT" & _Drafts.ToString
            _Drafts += 1
        End If
        If IsNumeric(Row(MeldarelCheckFormat.Amount).Trim(Chr(34)).Trim.Replace("$", "")) Then
            Parseline.Amount = CDbl(Row(MeldarelCheckFormat.Amount).Trim(Chr(34)).Trim.Replace("$", "")) * 100
        Else
            Parseline.Amount = 0
        End If
        ' The "KF-" prefix is removed, so "KF-Checking" names the fund "Checking".
        Parseline.Account = Row(MeldarelCheckFormat.Account).Trim(Chr(34)).Trim.Replace("KF-", "")

        Return Parseline
    End Function
    ' -------------------------------------------------------------------------------
End Class
