''' <summary>
''' Positive pay file for BB&amp;T: one fixed-width line per check issued or voided, telling the bank
''' which checks it may pay: account number (13, zero-filled), check number (10, zero-filled),
''' amount in cents (10, zero-filled), issue date (MMddyyyy), I for an issued check or V for a
''' voided one, and the payee (40). Each check written is marked exported.
''' </summary>
Public Class PositivePayBBandT2
    Inherits TFFileFromString

    Private _Checks As TransactionList
    Private _Written As New List(Of String)

    ''' <summary>
    ''' Lines are written in check number order.
    ''' </summary>
    Public Property Checks() As TransactionList
        Get
            Return _Checks
        End Get
        Set(ByVal Value As TransactionList)
            _Checks = Value
            _Checks.LoadDetailList()
            _Checks.ActivateFilter("", "CheckNumber ASC", DataViewRowState.CurrentRows)
        End Set
    End Property

    Public Function Export()
        If FileName Is Nothing OrElse FileName.Trim.Length = 0 Then
            FileName = IO.Path.Combine(GlobalSettings.UserOptions.PositivePayExportFolder(""), "BB&T" & Date.Now.ToString("MMddyyyy") & ".txt")
            SharedDocumentFileName = IO.Path.Combine("[PositivePayExportFolder]", "BB&T" & Date.Now.ToString("MMddyyyy") & ".txt")
        End If
        Try
            GlobalSettings.Database.JoinTransaction()
            For Each Check As Transaction In _Checks
                ExportCheckLine(Check)
            Next
            If GlobalSettings.UserOptions.PositivePayManualExport("") Then
                ExportFile(Nothing)
            Else
                ExportFileIfAllowSharedFolders(Nothing)
            End If
            GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            EventLogEntry(Me.GetType, "BB&T positive pay failure: " & ex.ToString, EventLogType.Error)
            Throw
        End Try
    End Function

    Private Sub ExportCheckLine(ByVal Check As Transaction)
        Dim Status As String
        Select Case Check.Type
            Case Transaction.TransactionType.Check, Transaction.TransactionType.CheckReissue
                Status = If(Check.IsVoided, "V", "I")
            Case Transaction.TransactionType.CheckVoid
                Status = "V"
            Case Else
                Exit Sub
        End Select
        Dim Key As String = Check.CheckNumber & Status
        If _Written.Contains(Key) Then Exit Sub
        _Written.Add(Key)

        Dim Account As String = GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, Check.BankAccountID).AccountNumber.ToString
        Dim Payee As String = Check.PayableTo.PadRight(40)
        _FileContents.Append(Account.PadLeft(13, "0"c).Substring(Math.Max(0, Account.Length - 13)))
        _FileContents.Append(Check.CheckNumber.ToString.PadLeft(10, "0"c))
        _FileContents.Append(Math.Abs(Check.WriteAmount).ToString.PadLeft(10, "0"c))
        _FileContents.Append(Check.DateWritten.ToString("MMddyyyy"))
        _FileContents.Append(Status)
        _FileContents.Append(Payee.Substring(0, 40))
        _FileContents.Append(vbCrLf)

        If Check.Detail IsNot Nothing Then
            Check.Detail.IsExported = True
            Check.Detail.DBUpdate(Nothing)
        End If
    End Sub

End Class
