''' <summary>
''' Reads a comma-delimited card activity file and turns it into one ACH deposit batch. BeforeImport
''' checks two user options and loads the debit card fund. ProcessImportLine skips the header and
''' adds each data line's amount, in cents, to a running net per proxy number. AfterImport picks the
''' next ACH check number and passes the totals, that number and the fund to
''' TransactionList.CreateCaldenexDepositCardACH. The per-proxy dictionary is the only state carried
''' between lines, so the three steps must run in that order.
''' </summary>
Public Class CaldenexActivityImport : Inherits TFFileFromString
    ''' <summary>
    ''' Only records whose first field equals this value are accepted; any other version stops the
    ''' import with an exception.
    ''' </summary>
    Private Const RECORD_VERSION As Integer = 1

    Private Structure ImportLine
        Dim RecordVersion As Integer
        Dim TerminalID As String
        Dim Name As String
        Dim CardNumber As String
        Dim ProxyNumber As String
        Dim ClientKey As String
        Dim DateTime As Date
        Dim TransactionType As String
        Dim TermDescription As String
        Dim Amount As Long
    End Structure
    ''' <summary>
    ''' Zero-based column positions in each split line. Amount is column 9, so a line with fewer
    ''' than ten fields fails at indexing in ParseImportLine.
    ''' </summary>
    Private Enum CaldenexActivityFormat
        RecordVersion = 0
        TerminalID
        Name
        CardNumber
        ProxyNumber
        ClientKey
        DateTimeUTC
        TransactionType
        TermDescription
        Amount
    End Enum

    Private _WRDebitFund As FinancialEntity
    ''' <summary>
    ''' Net amount in cents per proxy number. Debits add and credits subtract, so a 20.00 debit and
    ''' a 5.00 credit on one proxy leave 1500.
    ''' </summary>
    Private _ImportItems As New Dictionary(Of String, Long)

    Protected Overrides Function BeforeImport() As String
        Me.Delimiter = ","
        ' Both option IDs must be positive before any line is read; otherwise the import stops
        ' here.
        If Globals.GlobalSettings.UserOptions.WorkReleaseDirectDepositCardPropertyGroupID("") <= 0 Then
            Throw New Exception("Property Group not set for Caldenex Work Release Direct Deposit Cards.")
        End If
        If Globals.GlobalSettings.UserOptions.WorkReleaseDirectDepositDebitCardFundID("") <= 0 Then
            Throw New Exception("Work Release Debit Card Fund not set.")
        End If
        Dim WRDebitFundList As New FinancialEntityList
        WRDebitFundList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Globals.GlobalSettings.UserOptions.WorkReleaseDirectDepositDebitCardFundID(""))
        ' The first fund returned for the configured ID is kept for AfterImport.
        Me._WRDebitFund = WRDebitFundList.Item(0)
    End Function

    Protected Overrides Function ProcessImportLine(Line As String, _
                                                   LineNumber As Integer) As String
        If LineNumber = 1 Then
            ParseHeaderLine(Line)
        Else
            Dim il As ImportLine = ParseImportLine(Line, LineNumber)
            If il.RecordVersion = RECORD_VERSION Then
                Select Case il.TransactionType
                    ' Select Case does not fall through, so these two ACH types are accepted but
                    ' add nothing to the totals.
                    Case "ACH_Fed_Add_Funds"
                    Case "ACH_Remove_Funds"
                    Case "Crd_To_Crd_Credit"
                        If Not Me._ImportItems.ContainsKey(il.ProxyNumber) Then
                            Me._ImportItems.Add(il.ProxyNumber, -il.Amount)
                        Else
                            Me._ImportItems(il.ProxyNumber) -= il.Amount
                        End If

                    Case "Crd_To_Crd_Debit"
                        If Not Me._ImportItems.ContainsKey(il.ProxyNumber) Then
                            Me._ImportItems.Add(il.ProxyNumber, il.Amount)
                        Else
                            Me._ImportItems(il.ProxyNumber) += il.Amount
                        End If

                    Case Else
                        Throw New NotImplementedException(String.Format("Unhandled Transaction Type {0}", il.TransactionType))
                End Select
            Else
                Throw New NotImplementedException(String.Format("Unhandled RecordVersion {0}", il.RecordVersion))
            End If
        End If
    End Function

    Protected Overrides Function AfterImport() As String
        ' Defaults to 1 when no ACH exists. Otherwise it is one past the CheckNumber of the first
        ' row after sorting descending, so 57 gives 58.
        Dim checkNumber As String = "1"
        Dim trList As New TransactionList
        trList.DBFind(True, _
                      TransactionList.DBFindEnum.AllACHs, _
                      0)
        trList.ActivateFilter("", "CheckNumber DESC", DataViewRowState.CurrentRows)
        If trList.Count > 0 Then
            checkNumber = CStr(trList.Item(0).CheckNumber + 1)
        End If
        TransactionList.CreateCaldenexDepositCardACH(Me._ImportItems, checkNumber, Me._WRDebitFund)
    End Function
#Region "Parse Lines"
    Private Sub ParseHeaderLine(Line As String)
    End Sub

    Private Function ParseImportLine(Line As String, _
                                 LineNumber As Integer) As ImportLine
        ' Lines are split on every comma, then surrounding double quotes are trimmed from each
        ' field.
        Dim stringArray() As String = Line.Split(CChar(Me.Delimiter))
        Dim il As New ImportLine
        ' The sign is dropped and dollars become cents, so "-12.34" gives 1234. Only the
        ' transaction type decides whether the amount adds or subtracts.
        il.Amount = CLng(Math.Abs(CDbl(stringArray(CInt(CaldenexActivityFormat.Amount)).Trim(Chr(34))) * 100))
        il.CardNumber = stringArray(CInt(CaldenexActivityFormat.CardNumber)).Trim(Chr(34))
        il.ClientKey = stringArray(CInt(CaldenexActivityFormat.ClientKey)).Trim(Chr(34))
        ' A string without an offset parses as unspecified kind, which ToLocalTime treats as UTC,
        ' matching the UTC column.
        il.DateTime = Date.Parse(stringArray(CInt(CaldenexActivityFormat.DateTimeUTC)).Trim(Chr(34))).ToLocalTime
        il.Name = stringArray(CInt(CaldenexActivityFormat.Name)).Trim(Chr(34))
        il.ProxyNumber = stringArray(CInt(CaldenexActivityFormat.ProxyNumber)).Trim(Chr(34))
        il.RecordVersion = CInt(stringArray(CInt(CaldenexActivityFormat.RecordVersion)).Trim(Chr(34)))
        il.TermDescription = stringArray(CInt(CaldenexActivityFormat.TermDescription)).Trim(Chr(34))
        il.TerminalID = stringArray(CInt(CaldenexActivityFormat.TerminalID)).Trim(Chr(34))
        il.TransactionType = stringArray(CInt(CaldenexActivityFormat.TransactionType)).Trim(Chr(34))
        Return il
    End Function
#End Region

End Class
