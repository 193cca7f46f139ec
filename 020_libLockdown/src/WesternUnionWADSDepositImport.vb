' Imports a comma-separated Western Union WADS deposit file into resident accounts, following the
' same BeforeImport, ProcessImportLine and AfterImport sequence as the MoneyGram import. Residents
' are matched only by a booking number cut from a combined ID and last-name column. The TCN is
' stored in an interface detail so that a repeated TCN is not posted twice. Unlike the MoneyGram
' import, a line that throws is rolled back, logged and added to the failure file with the Account
' Not Found reason instead of being rethrown.
Imports Globals.GlobalSettings

Public Class WesternUnionWADSDepositImport
    Inherits TFFileFromString


    Private _FailedLines As New System.Text.StringBuilder
    Private _RestrictionCheck As RestrictionCheck  ' Restriction check

    Private _PrimaryRestrictionsList As New RestrictionList
    Private _Residents As New FinancialEntityList
    Private _WesternUnionIOFund As FinancialEntity
    Private _InterfaceTransactionDetails As New InterfaceTransactionDetailList
    Private _InterfaceTransactionDetail As InterfaceTransactionDetail

    Private Enum FailReasonsEnum
        AccountClosed
        AccountNotFound
        NoMoneyReceiptsRestriction
    End Enum

    ''' <summary>
    ''' The values act as column indexes: TCN is 4, DepositDate is 6, Amount is 12, IDLastName is 13
    ''' and Depositor is 14. The Unused members only hold positions, so a line needs at least 15
    ''' fields.
    ''' </summary>
    Private Enum WesternUnionWADSDepositFormat
        Unused0
        Unused1
        Unused2
        Unused3
        TCN
        Unused4
        DepositDate
        Unused5
        Unused6
        Unused7
        Unused8
        Unused9
        Amount
        IDLastName
        Depositor
        Unused10
    End Enum

    ''' <summary>
    ''' Every field stays a string; Amount is converted to cents only when the deposit is posted.
    ''' </summary>
    Private Structure ImportLine
        Dim BookingID As String
        Dim LastName As String
        Dim Amount As String
        Dim Depositor As String
        Dim DepositDate As String
        Dim TCN As String
        Dim Comment As String
    End Structure

    Protected Overrides Function BeforeImport() As String
        _RestrictionCheck = New RestrictionCheck

        If GlobalSettings.UserOptions.PrimaryResidentRestriction("") <> 0 Then
            _PrimaryRestrictionsList.dbfind(RestrictionList.DBFindEnum.ByID, GlobalSettings.UserOptions.PrimaryResidentRestriction(""))
        End If

        If _PrimaryRestrictionsList.Count > 0 Then
            _Residents.DBFindByRestriction(False, FinancialEntityList.DBFindEnum.All, FinancialEntity.EntityGroupEnum.Resident, Nothing, Nothing, _PrimaryRestrictionsList, clDatabase.SearchParameterGroup.LogicalOperationEnum.AndOperation)
        Else
            _Residents.DBFind(False, FinancialEntityList.DBFindEnum.All, FinancialEntity.EntityGroupEnum.Resident)
        End If

        _WesternUnionIOFund = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.WesternUnionResidentIOFund(""))

        If IsNothing(_WesternUnionIOFund) Then
            Throw New Exception("Western Union Deposit Fund not set.")
        End If
    End Function

    Protected Overrides Function AfterImport() As String
        ExportFailureFile()
    End Function

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Try

            Dim import = ParseResidentLine(Line, LineNumber)
            Dim TouchRestrictions As RestrictionList = New RestrictionList()
            ' A booking number that matches no loaded resident becomes an Account Not Found
            ' failure line.
            Dim Entity = _Residents.Find(FinancialEntityList.FindEnum.ByBookingNumber, import.BookingID)

            If Not IsNothing(Entity) Then

                If Not Entity.IsActive AndAlso Not GlobalSettings.UserOptions.WesternUnionResidentIOAllowDepositToClosedAccounts("") Then
                    AddFailLine(Line, FailReasonsEnum.AccountClosed)
                    ' Exits before any transaction is opened, so the only side effect of a closed
                    ' account is the failure line.
                    Exit Try
                End If

                Dim OKToInsertTouch = True

                'Find No Money Receipt Restrictions
                TouchRestrictions = _RestrictionCheck.RestrictionMatches(Entity, Entity.IsIndigent())

                ' One NoMoneyReceipts restriction that is active today blocks the deposit.
                TouchRestrictions.ActivateFilter("NoMoneyReceipts=1", "", DataViewRowState.CurrentRows)

                For Each rest In TouchRestrictions
                    If rest.IsActiveToday Then
                        AddFailLine(Line, FailReasonsEnum.NoMoneyReceiptsRestriction)
                        OKToInsertTouch = False
                        Exit For
                    End If
                Next

                If OKToInsertTouch Then
                    GlobalSettings.Database.JoinTransaction()

                    Dim MainTransRef As Long
                    Dim FeeTransRef As Integer

                    Dim existingInterface As New InterfaceTransactionDetailList
                    ' The TCN string is the interface transaction ID, so a TCN already recorded
                    ' leaves the line with nothing posted but a commit.
                    existingInterface.DBFind(False, InterfaceTransactionDetailList.DBFindEnum.ByInterfaceTransIDAndCode, import.TCN, InterfaceTransactionDetail.InterfaceCodes.WesternUnion)
                    If existingInterface.Count = 0 Then
                        ' The decimal string is converted to cents, so "25.50" gives 2550; a
                        ' non-numeric amount throws into the Catch.
                        Dim MainAmount As Long = import.Amount * 100

                        If GlobalSettings.UserOptions.WesternUnionResidentIOFeeFundID("") > 0 AndAlso GlobalSettings.UserOptions.WesternUnionResidentIOFeeAmount("") > 0 Then
                            Dim MainTrans As Transaction
                            Dim transList = New TransactionList
                            Dim FeeAmount As Integer = GlobalSettings.UserOptions.WesternUnionResidentIOFeeAmount("")
                            Dim FeeEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.WesternUnionResidentIOFeeFundID(""))

                            ' Same cap as the MoneyGram fee: the fee never exceeds the deposit, so
                            ' the net cannot go below zero.
                            If FeeAmount > MainAmount Then
                                FeeAmount = MainAmount
                            End If

                            Dim MainAmountAfterFee As Integer = MainAmount - FeeAmount

                            MainTransRef = _WesternUnionIOFund.BillInternal(Nothing, Entity, MainAmountAfterFee, import.Comment, Transaction.BillTypeEnum.WesternUnion, 0, 0, DateNow, DateNow, "", 0, 0, 0, True, 0, True, True, Nothing, 0)
                            transList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, MainTransRef)

                            If transList.Count > 0 Then
                                MainTrans = transList.Item(0)
                                FeeTransRef = CInt(_WesternUnionIOFund.BillInternal(MainTrans, FeeEntity, FeeAmount, "Western Union Deposit Fee", Transaction.BillTypeEnum.WesternUnionDepositFee, 0, 0, DateNow, DateNow, "", 0, 0, 0, True, 0, True, True, Nothing, 0))
                            Else
                                Throw New Exception("Missing Western Union Deposit transaction with TransactionID " & MainTransRef)
                            End If
                        Else
                            MainTransRef = _WesternUnionIOFund.BillInternal(Nothing, Entity, MainAmount, import.Comment, Transaction.BillTypeEnum.WesternUnion, 0, 0, DateNow, DateNow, "", 0, 0, 0, True, 0, True, True, Nothing, 0)
                        End If

                        ' This record is what the TCN lookup above finds on later runs of the same
                        ' file.
                        _InterfaceTransactionDetail = _InterfaceTransactionDetails.NewInterfaceTransactionDetail
                        _InterfaceTransactionDetail.InterfaceCode = InterfaceTransactionDetail.InterfaceCodes.WesternUnion
                        _InterfaceTransactionDetail.InterfaceTransactionID = import.TCN
                        _InterfaceTransactionDetail.TransactionID = CInt(MainTransRef)
                        _InterfaceTransactionDetail.DBNew(Nothing)

                    End If

                    GlobalSettings.Database.CommitTransaction()
                End If
            Else
                AddFailLine(Line, FailReasonsEnum.AccountNotFound)
            End If
        Catch ex As Exception
            ' Every exception, including parse and posting errors, is recorded with this reason,
            ' then rolled back and logged with the line number, and is not rethrown.
            AddFailLine(Line, FailReasonsEnum.AccountNotFound)
            GlobalSettings.Database.RollbackTransaction()
            EventLogEntry(Me.GetType, "Failed to process import line " & LineNumber & " in Western Union WADS Deposit Interface" & vbCrLf & ex.ToString, EventLogType.Error)
        End Try
    End Function


    ''' <summary>
    ''' Plain comma split with no quoting; the Comment combines the TCN and the depositor.
    ''' </summary>
    Private Function ParseResidentLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim str = Line.Split(",")
        Dim rtn As ImportLine
        Dim field = str(WesternUnionWADSDepositFormat.IDLastName)

        'Parse the booking number and Lastname
        ParseIDLastNameField(field, rtn.BookingID, rtn.LastName)
        rtn.Amount = str(WesternUnionWADSDepositFormat.Amount)
        rtn.Depositor = str(WesternUnionWADSDepositFormat.Depositor)
        rtn.DepositDate = str(WesternUnionWADSDepositFormat.DepositDate)
        rtn.TCN = str(WesternUnionWADSDepositFormat.TCN)
        rtn.Comment = "TCN: " & rtn.TCN & " | " & rtn.Depositor

        Return rtn
    End Function

    ''' <summary>
    ''' Keeps the text before the first backslash, then takes its first 11 characters as the booking
    ''' ID and the rest as the last name, so "12345678901SMITH\x" gives "12345678901" and "SMITH".
    ''' Text shorter than 11 characters throws, which the caller's Catch records as a failure.
    ''' </summary>
    Private Sub ParseIDLastNameField(ByVal field As String, ByRef BookingID As String, ByRef LastName As String)
        Dim strArry As Object = field.Split("\")
        field = strArry(0)
        BookingID = field.Substring(0, 11)
        LastName = field.Substring(11)
    End Sub

    Private Sub ExportFailureFile()
        Try
            If _FailedLines.Length > 0 Then
                Dim FailureExport As New WesternUnionWADSDepositImport
                ' Failures are written under the WADSFailures folder of the Western Union path,
                ' with a timestamp in the file name.
                Dim ExportDir = New System.IO.DirectoryInfo(IO.Path.Combine(GlobalSettings.UserOptions.WesternUnionResidentIOPath(""), "WADSFailures"))
                If Not ExportDir.Exists Then ExportDir.Create()

                FailureExport.FileName = ExportDir.FullName & "\WADSFailedDepositExport" & DateNow.ToString("MMddyyyyHHmmss") & ".csv"
                FailureExport.FileContents = _FailedLines.ToString

                FailureExport.ExportFile(Nothing)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub AddFailLine(ByVal Line As String, ByVal Reason As FailReasonsEnum)
        Dim Str As String

        'Determine reason
        Select Case Reason
            Case FailReasonsEnum.AccountClosed
                Str = "Account Closed"
            Case FailReasonsEnum.AccountNotFound
                Str = "Account Not Found"
            Case FailReasonsEnum.NoMoneyReceiptsRestriction
                Str = "No Money Receipts restriction"
        End Select

        ' The failure row is the original line plus ", " and the reason, ending in CRLF.
        Line &= ", " & Str & vbCrLf

        _FailedLines.Append(Line)
    End Sub

End Class
