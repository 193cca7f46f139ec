' Script-driven test steps that each take one tokenized line, read its fields by position from
' index 1 onward, change or check database objects, and report the outcome through LogSuccess.
' Setting steps save values under the current site, station and user held in GlobalSettings.
' Transaction steps find their target by GUID reference and then credit, write off, void, clear or
' verify it. Reconcile verify and print steps find the reconcile on the bank account of
' GlobalSettings.CashDrawer, so ParseCashDrawerAssignStep must run before them. Each Try block
' turns a thrown exception, including a missing or malformed token, into a failed LogSuccess.
Imports libLockdown.clDatabase
Imports clDatabase
Imports log4net
Imports QBFC13Lib
Imports libDebitCards.libDebitCards
Imports System.Security.Cryptography

Partial Public Class UnitTest
    Implements IDisposable

    ''' <summary>
    ''' Raised by ParseReconcilePrintStep with a reconcile whose transactions are already loaded;
    ''' handlers do the printing, since this class produces no output itself.
    ''' </summary>
    Public Event PrintReconcile As PrintReconcileEventHandler

    ''' <summary>
    ''' Tokens: 1 is the entity name passed to FindEntity with False, 2 is the new privilege level.
    ''' The level is saved at once through DBUpdate. When FindEntity returns Nothing the function
    ''' leaves before any LogSuccess call, so the step records no result.
    ''' </summary>
    Private Function ParsePrivilegeStep(ByVal sTokens As String()) As Boolean
        Dim Entity As FinancialEntity
        Dim sEntity As String
        Dim Level As Long

        Try
            sEntity = sTokens(1)

            Entity = FindEntity(sEntity, False)
            If Entity Is Nothing Then
                Exit Function
            End If

            ' CLng rounds a fractional token to the nearest even whole number, so "2.5" becomes 2;
            ' non-numeric text throws and is logged as a failure.
            Level = CLng(sTokens(2))
            Entity.PrivilegeLevel = Level
            Entity.DBUpdate()
            LogSuccess(True)
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Tokens: 1 key, 2 value stored as written, 3 encrypt flag, 4 global flag. CBool accepts
    ''' "True", "False" or numeric text. ParseSettingVerifyStep can read the value back.
    ''' </summary>
    Private Function ParseSettingStep(ByVal sTokens As String()) As Boolean
        Dim sKey As String
        Dim sValue As String
        Dim sMessage As String = ""
        Dim bEncrypt As Boolean
        Dim bGlobal As Boolean

        Try
            sKey = sTokens(1)
            sValue = sTokens(2)
            bEncrypt = CBool(sTokens(3))
            bGlobal = CBool(sTokens(4))

            ' The skipped argument takes its optional default; sMessage is passed in its last
            ' position.
            GlobalSettings.Registry.SaveSettingDB(sKey, sValue, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, bEncrypt, bGlobal, GlobalSettings.Database, , sMessage)
            LogSuccess(True)
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Same token layout as ParseSettingStep, except that token 2 is a path resolved by
    ''' FullFilePath. DirectoryInfo.FullName then normalises it to an absolute path. Building a
    ''' DirectoryInfo does not require the folder to exist.
    ''' </summary>
    Private Function ParseRelativePathSettingStep(ByVal sTokens As String()) As Boolean
        Dim sKey As String
        Dim sValue As String
        Dim sMessage As String = ""
        Dim bEncrypt As Boolean
        Dim bGlobal As Boolean
        Dim iDirectory As IO.DirectoryInfo

        Try
            sKey = sTokens(1)
            iDirectory = New IO.DirectoryInfo(FullFilePath(sTokens(2)))
            sValue = iDirectory.FullName
            bEncrypt = CBool(sTokens(3))
            bGlobal = CBool(sTokens(4))

            GlobalSettings.Registry.SaveSettingDB(sKey, sValue, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, bEncrypt, bGlobal, GlobalSettings.Database, , sMessage)
            LogSuccess(True)
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Tokens: 1 setting key, 2 drawer name, 3 encrypt flag, 4 global flag. Names are matched
    ''' trimmed and case-insensitive, so " main " matches "MAIN", and the first match wins. The
    ''' setting stores the drawer's numeric CashDrawerID as text, not its name.
    ''' </summary>
    Private Function ParseSavingsCashDrawerSettingStep(ByVal sTokens As String()) As Boolean
        Dim lVal As Long
        Dim sVal As String
        Dim DrawerList As CashDrawerList
        Dim bFound As Boolean

        Try
            DrawerList = New CashDrawerList
            DrawerList.DBFind(CashDrawerList.DBFindEnum.All)

            bFound = False
            For Each Drawer As CashDrawer In DrawerList
                If (Drawer.Name.Trim.ToUpper = sTokens(2).Trim.ToUpper) Then
                    lVal = Drawer.CashDrawerID
                    bFound = True
                    Exit For
                End If
            Next

            ' With no matching drawer the exception goes to the Catch, so nothing is saved and the
            ' step is logged as failed.
            If bFound = False Then
                Throw New Exception("Cash drawer not found.")
            End If

            sVal = CStr(lVal)
            GlobalSettings.Registry.SaveSettingDB(sTokens(1), sVal, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, CBool(sTokens(3)), CBool(sTokens(4)), GlobalSettings.Database)
            LogSuccess(True)
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Tokens: 1 setting key, 2 expected value. The stored value must match as a string. On a
    ''' mismatch the message shows the actual value first and the expected value second.
    ''' </summary>
    Private Function ParseSettingVerifyStep(ByVal sTokens As String()) As Boolean
        Dim sSetting As String
        Dim sValue As String

        Try
            sSetting = sTokens(1)
            sValue = sTokens(2)

            Dim sSettingValue As String = GlobalSettings.Registry.GetSettingDB(sSetting, , GlobalSettings.Database)
            If sSettingValue = sValue Then
                LogSuccess(True)
            Else
                LogSuccess(False, "Setting value " & sSettingValue & " NOT " & sValue)
            End If
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Token 1 goes into the shared _TransactionDepth field of this partial class. CInt rejects
    ''' non-numeric text and rounds fractions.
    ''' </summary>
    Private Sub ParseTransactionDepthStep(ByVal sTokens As String())
        Try
            _TransactionDepth = CInt(sTokens(1))
            LogSuccess(True)
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' CDate parses token 1 with the current culture, so the script's date format must suit that
    ''' culture before OverrideDate receives it.
    ''' </summary>
    Private Function ParseSystemDateStep(ByVal sTokens As String()) As Boolean

        Try
            OverrideDate(CDate(sTokens(1)))
            LogSuccess(True)
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Tokens: 1 GUID reference, 2 amount, 3 fee, 4 comment, 5 effective date, 6 cutoff date, 7
    ''' note. Amounts are dollars turned into cents: amount "25.10" becomes 2510 through CLng, and
    ''' fee "1.5" becomes 150 through CInt. The found transaction is both the object called and the
    ''' first argument to BillCredit.
    ''' </summary>
    Private Function ParseCreditStep(ByVal sTokens As String()) As Boolean
        Dim sReference As String
        Dim nAmount As Double
        Dim nFee As Double
        Dim sComment As String
        Dim dateEffective As Date
        Dim dateCutoff As Date
        Dim sNote As String
        Dim TransactionList As TransactionList

        Try
            sReference = sTokens(1)
            nAmount = CDbl(sTokens(2))
            nFee = CDbl(sTokens(3))
            sComment = sTokens(4)
            dateEffective = CDate(sTokens(5))
            dateCutoff = CDate(sTokens(6))
            sNote = sTokens(7)

            TransactionList = New TransactionList
            ' Only Item(0) of the result is used, so a reference that matches several rows acts on
            ' the first.
            TransactionList.DBFind(True, TransactionList.DBFindEnum.TransactionByGUIDReference, sReference)

            If Not (TransactionList Is Nothing) Then
                TransactionList.Item(0).BillCredit(TransactionList.Item(0), Nothing, CLng(nAmount * 100), CInt(nFee * 100), sComment, 0, dateEffective, dateCutoff, sNote, False)
                LogSuccess(True)
            End If
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Tokens: 1 GUID reference, 2 effective date, 3 cutoff date, 4 note. BillWriteoff gets an
    ''' empty string in its comment position.
    ''' </summary>
    Private Function ParseBillWriteoffStep(ByVal sTokens As String()) As Boolean
        Dim sReference As String
        Dim dateEffective As Date
        Dim dateCutoff As Date
        Dim sNote As String
        Dim TransactionList As TransactionList

        Try
            sReference = sTokens(1)
            dateEffective = CDate(sTokens(2))
            dateCutoff = CDate(sTokens(3))
            sNote = sTokens(4)

            TransactionList = New TransactionList
            TransactionList.DBFind(True, TransactionList.DBFindEnum.TransactionByGUIDReference, sReference)

            If Not (TransactionList Is Nothing) Then
                TransactionList.Item(0).BillWriteoff(TransactionList.Item(0), Nothing, "", dateEffective, dateCutoff, sNote)
                LogSuccess(True)
            End If
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Tokens: 1 GUID reference, 2 comment, 3 effective date, 4 cutoff date. The adjustment comment
    ''' passed to Void is always empty.
    ''' </summary>
    Private Function ParseVoidStep(ByVal sTokens As String()) As Boolean
        Dim sReference As String
        Dim sComment As String
        Dim sAdjComment As String
        Dim dateEffective As Date
        Dim dateCutoff As Date
        Dim TransactionList As TransactionList

        Try
            sReference = sTokens(1)
            sComment = sTokens(2)
            dateEffective = CDate(sTokens(3))
            dateCutoff = CDate(sTokens(4))
            sAdjComment = ""

            TransactionList = New TransactionList
            TransactionList.DBFind(True, TransactionList.DBFindEnum.TransactionByGUIDReference, sReference)

            If Not (TransactionList Is Nothing) Then
                Dim tran As Transaction = TransactionList.Item(0)
                tran.Void(Nothing, sComment, False, dateEffective, dateCutoff, sAdjComment, False, Nothing)
                LogSuccess(True)
            End If
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Tokens match ParseVoidStep. VoidCollections is given GlobalSettings.Database explicitly, and
    ''' this step has an explicit failure branch for a Nothing list.
    ''' </summary>
    Private Sub ParseVoidCollectionsStep(ByVal sTokens As String())
        Dim sReference As String
        Dim sComment As String
        Dim dateEffective As Date
        Dim dateCutoff As Date
        Dim TransactionList As TransactionList

        Try
            sReference = sTokens(1)
            sComment = sTokens(2)
            dateEffective = CDate(sTokens(3))
            dateCutoff = CDate(sTokens(4))

            TransactionList = New TransactionList
            TransactionList.DBFind(True, TransactionList.DBFindEnum.TransactionByGUIDReference, sReference)

            If Not (TransactionList Is Nothing) Then
                TransactionList.Item(0).VoidCollections(GlobalSettings.Database, sComment, dateEffective, dateCutoff)
                LogSuccess(True)
            Else
                LogSuccess(False, "Could not find transaction with reference " & sReference)
            End If
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Tokens: 1 GUID reference, 2 comment or "IGNORE", 3 write amount, 4 cleared amount, 5 reissue
    ''' number, 6 to 8 cleared, posted and voided flags, 9 to 12 written, posted, cleared and voided
    ''' dates. The checks run in order and only the first mismatch is reported.
    ''' </summary>
    Private Function ParseTransactionVerifyStep(ByVal sTokens As String()) As Boolean
        Dim sReference As String
        Dim Reconciles As ReconcileList
        Dim TransactionList As TransactionList
        Dim Transaction As Transaction
        Dim rec As Reconcile

        Try
            sReference = sTokens(1)
            TransactionList = New TransactionList
            TransactionList.DBFind(True, TransactionList.DBFindEnum.TransactionByGUIDReference, sReference)
            If TransactionList.Count > 0 Then
                Transaction = TransactionList.Item(0)

                ' Dollar tokens are scaled to cents: "12.34" becomes 1234. CDec keeps 12.34 exact
                ' before the multiply. The failure message shows the stored cents through
                ' MoneyFormat.
                If Transaction.WriteAmount <> CDec(sTokens(3)) * 100 Then
                    LogSuccess(False, "WriteAmount " & MoneyFormat(Transaction.WriteAmount) & " NOT " & sTokens(3))
                ElseIf Transaction.ClrAmount <> CDec(sTokens(4)) * 100 Then
                    LogSuccess(False, "ClrAmount " & MoneyFormat(Transaction.ClrAmount) & " NOT " & sTokens(4))
                ElseIf Transaction.CommentOrig <> sTokens(2) And Not sTokens(2) = "IGNORE" Then
                    LogSuccess(False, "Comment " & Transaction.CommentOrig & " NOT " & sTokens(2))
                ElseIf Transaction.ReissueNumber <> CDbl(sTokens(5)) Then
                    LogSuccess(False, "Reissue " & Transaction.ReissueNumber & " NOT " & sTokens(5))
                ElseIf Transaction.IsCleared <> CBool(sTokens(6)) Then
                    LogSuccess(False, "IsCleared " & Transaction.IsCleared & " NOT " & sTokens(6))
                ElseIf Transaction.IsPosted <> CBool(sTokens(7)) Then
                    LogSuccess(False, "IsPosted " & Transaction.IsPosted & " NOT " & sTokens(7))
                ElseIf Transaction.IsVoided <> CBool(sTokens(8)) Then
                    LogSuccess(False, "IsVoided " & Transaction.IsVoided & " NOT " & sTokens(8))
                ElseIf Transaction.DateWritten <> CDate(sTokens(9)) Then
                    LogSuccess(False, "DateWritten " & Transaction.DateWritten.Date & " NOT " & sTokens(9))
                ElseIf Transaction.IsPosted AndAlso Transaction.DatePosted.Date <> CDate(sTokens(10)).Date Then
                    LogSuccess(False, "DatePosted " & Transaction.DatePosted & " NOT " & sTokens(10))
                ElseIf Transaction.IsCleared AndAlso Transaction.DateCleared.Date <> CDate(sTokens(11)).Date Then
                    LogSuccess(False, "DateCleared " & Transaction.DateCleared & " NOT " & sTokens(11))
                ElseIf Transaction.IsVoided AndAlso Transaction.DateVoided.Date <> CDate(sTokens(12)).Date Then
                    LogSuccess(False, "DateVoided " & Transaction.DateVoided & " NOT " & sTokens(12))
                Else
                    LogSuccess(True)
                End If
            Else
                LogSuccess(False, "Could not find the transaction with GuidReference " & sReference)
            End If

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Tokens: 1 GUID reference, 2 statement date text, 3 clear flag, which is passed to
    ''' AddClearedItem unchanged. Only Check, Deposit, ACH and ACHDeposit transactions can be added
    ''' to a reconcile.
    ''' </summary>
    Private Function ParseClearStep(ByVal sTokens As String()) As Boolean
        Dim sReference As String
        Dim sDate As String
        Dim Reconciles As ReconcileList
        Dim TransactionList As TransactionList
        Dim Transaction As Transaction
        Dim rec As Reconcile
        Dim bClear As Boolean

        Try
            sReference = sTokens(1)
            sDate = sTokens(2)
            bClear = CBool(sTokens(3))
            TransactionList = New TransactionList

            TransactionList.DBFind(True, TransactionList.DBFindEnum.TransactionByGUIDReference, sReference)

            If TransactionList.Count > 0 Then
                Transaction = TransactionList.Item(0)

                If (Transaction.Type = Transaction.TransactionType.Check Or Transaction.Type = Transaction.TransactionType.Deposit Or Transaction.Type = Transaction.TransactionType.ACH Or Transaction.Type = Transaction.TransactionType.ACHDeposit) Then
                    'Find the reconcile for the given date.
                    Reconciles = New ReconcileList
                    ' The reconcile is looked up on the transaction's own bank account, not on the
                    ' current cash drawer's account as in the verify and print steps.
                    Reconciles.DBFind(ReconcileList.DBFindEnum.ByStatementDate, sDate, CInt(Transaction.BankAccountID))
                    If Reconciles.Count > 0 Then
                        rec = Reconciles.Item(0)
                        rec.AddClearedItem(Transaction, bClear)
                        LogSuccess(True)
                    Else
                        LogSuccess(False, "Can't find reconcile dated " & sDate)
                    End If
                Else
                    LogSuccess(False, "The transaction is not a Check or Deposit.")
                End If
            Else
                LogSuccess(False, "Can't find orig transaction.")
            End If
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Tokens: 1 statement date, then expected values in dollars: 2 start balance, 3 end statement
    ''' balance, 4 additions, 5 addition comment, 6 deductions, 7 deduction comment, 9 to 14
    ''' cleared, outstanding and voided totals, 15 end balance, 16 register end balance. The checks
    ''' run in order and only the first mismatch is reported.
    ''' </summary>
    Private Function ParseReconcileVerifyStep(ByVal sTokens As String()) As Boolean
        Dim sDate As String
        Dim Reconciles As ReconcileList
        Dim Reconcile As Reconcile

        Try
            sDate = sTokens(1)

            'Find the reconcile for the given date.
            Reconciles = New ReconcileList
            Reconciles.DBFind(ReconcileList.DBFindEnum.ByStatementDate, sDate, GlobalSettings.CashDrawer.BankAccountID)
            If Reconciles.Count > 0 Then
                Reconcile = Reconciles.Item(0)
                ' The transactions are loaded before any total is read, so the cleared,
                ' outstanding and voided figures reflect them.
                Reconcile.LoadTransactions()

                ' Each amount is scaled to cents with CLng: "1000.05" becomes 100005.
                If Reconcile.StartBalanceStatement <> CLng(CDbl(sTokens(2)) * 100) Then
                    LogSuccess(False, "StartBalanceStatement " & MoneyFormat(Reconcile.StartBalanceStatement) & " NOT " & sTokens(2))
                ElseIf Reconcile.AmountAdditions <> CLng(CDbl(sTokens(4)) * 100) Then
                    LogSuccess(False, "AmountAdditions " & MoneyFormat(Reconcile.AmountAdditions) & " NOT " & sTokens(4))
                ElseIf Reconcile.AmountDeductions <> CLng(CDbl(sTokens(6)) * 100) Then
                    LogSuccess(False, "AmountDeductions " & MoneyFormat(Reconcile.AmountDeductions) & " NOT " & sTokens(6))
                ElseIf Reconcile.ClearedCheckAmount <> CLng(CDbl(sTokens(9)) * 100) Then
                    LogSuccess(False, "ClearedCheckAmount " & MoneyFormat(Reconcile.ClearedCheckAmount) & " NOT " & sTokens(9))
                ElseIf Reconcile.ClearedDepositAmount <> CLng(CDbl(sTokens(11)) * 100) Then
                    LogSuccess(False, "ClearedDepositAmount " & MoneyFormat(Reconcile.ClearedDepositAmount) & " NOT " & sTokens(11))
                ElseIf Reconcile.OutstandingCheckAmount <> CLng(CDbl(sTokens(10)) * 100) Then
                    LogSuccess(False, "OutstandingCheckAmount " & MoneyFormat(Reconcile.OutstandingCheckAmount) & " NOT " & sTokens(10))
                ElseIf Reconcile.OutstandingDepositAmount <> CLng(CDbl(sTokens(12)) * 100) Then
                    LogSuccess(False, "OutstandingDepositAmount " & MoneyFormat(Reconcile.OutstandingDepositAmount) & " NOT " & sTokens(12))
                ElseIf Reconcile.VoidedChecksAmount <> CLng(CDbl(sTokens(13)) * 100) Then
                    LogSuccess(False, "VoidedCheckAmount " & MoneyFormat(Reconcile.VoidedChecksAmount) & " NOT " & sTokens(13))
                ElseIf Reconcile.VoidedDepositsAmount <> CLng(CDbl(sTokens(14)) * 100) Then
                    LogSuccess(False, "VoidedDepositAmount " & MoneyFormat(Reconcile.VoidedDepositsAmount) & " NOT " & sTokens(14))
                ElseIf MoneyFormat(Reconcile.EndBalanceStatement) <> MoneyFormat(CLng(CDbl(sTokens(3)) * 100)) Then
                    LogSuccess(False, "EndBalanceStatement " & MoneyFormat(Reconcile.EndBalanceStatement) & " NOT " & sTokens(3))
                ElseIf MoneyFormat(Reconcile.EndBalance) <> MoneyFormat(CLng(CDbl(sTokens(15)) * 100)) Then
                    LogSuccess(False, "EndBalance " & MoneyFormat(Reconcile.EndBalance) & " NOT " & sTokens(15))
                ElseIf MoneyFormat(Reconcile.EndBalanceRegister) <> MoneyFormat(CLng(CDbl(sTokens(16)) * 100)) Then
                    LogSuccess(False, "EndBalanceRegister " & MoneyFormat(Reconcile.EndBalanceRegister) & " NOT " & sTokens(16))
                ElseIf Reconcile.AdditionComment <> sTokens(5) Then
                    LogSuccess(False, "AdditionComment " & Reconcile.AdditionComment & " NOT " & sTokens(5))
                ElseIf Reconcile.DeductionComment <> sTokens(7) Then
                    LogSuccess(False, "DeductionComment " & Reconcile.DeductionComment & " NOT " & sTokens(7))
                Else
                    LogSuccess(True)
                End If
            Else
                LogSuccess(False, "Can't find orig reconcile.")
            End If
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Uses the same lookup as ParseReconcileVerifyStep. If no handler is attached, RaiseEvent does
    ''' nothing and the step still logs success.
    ''' </summary>
    Private Function ParseReconcilePrintStep(ByVal sTokens As String()) As Boolean
        Dim sDate As String
        Dim Reconciles As ReconcileList
        Dim Reconcile As Reconcile

        Try
            sDate = sTokens(1)

            'Find the reconcile for the given date.
            Reconciles = New ReconcileList
            Reconciles.DBFind(ReconcileList.DBFindEnum.ByStatementDate, sDate, GlobalSettings.CashDrawer.BankAccountID)
            If Reconciles.Count > 0 Then
                Reconcile = Reconciles.Item(0)
                Reconcile.LoadTransactions()

                RaiseEvent PrintReconcile(Reconcile)
                LogSuccess(True)
            Else
                LogSuccess(False, "Can't find orig reconcile.")
            End If
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Tokens: 1 name, 2 banking fee, 3 fee fund resident ID, 4 kiosk flag, 5 petty cash flag. The
    ''' optional tokens are 6 kiosk code, 7 bank account number, 8 minimum amount for the fee, 9 and
    ''' 10 second fee and its fund, 11 to 13 bond fee enabled, amount and fund, 14 to 16 alternate
    ''' fee enabled, amount and fund, 17 maximum fill count, 18 alert percent. A check of Length
    ''' &gt; n means token n is present.
    ''' </summary>
    Private Function ParseCashDrawerCreateStep(ByVal sTokens As String()) As Boolean
        Dim Drawers As CashDrawerList
        Dim Drawer As CashDrawer
        Dim Entities As FinancialEntityList
        Dim bSuccess As Boolean
        Dim sMessage As String

        Try
            Drawers = New CashDrawerList
            bSuccess = Drawers.NewCashDrawer() IsNot Nothing
            ' The drawer from NewCashDrawer is taken as Item(0) of the freshly created list.
            Drawer = Drawers.Item(0)
            Drawer.Name = sTokens(1)
            Drawer.IsKiosk = CBool(sTokens(4))
            ' Fees are stored in cents: "2.50" becomes 250.
            Drawer.BankingFee = CDbl(sTokens(2)) * 100
            If sTokens.Length > 9 Then
                Drawer.SecondBankingFee = CDbl(sTokens(9)) * 100
            Else
                Drawer.SecondBankingFee = 0
            End If
            Entities = New FinancialEntityList
            ' Token 3 is read only when the fee is positive, so a zero fee needs no valid fund ID.
            If Drawer.BankingFee > 0 Then
                Entities.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, sTokens(3))
                If Entities.Count > 0 Then
                    Drawer.BankingFeeFundID = (Entities.Item(0).EntityID)
                Else
                    Throw New Exception("Could not find entity with ID " & sTokens(3))
                End If
            End If
            ' The second fee's fund in token 10 is looked up only when the second fee is positive.
            If Drawer.SecondBankingFee > 0 Then
                Entities.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, sTokens(10))
                If Entities.Count > 0 Then
                    Drawer.SecondBankingFeeFundID = (Entities.Item(0).EntityID)
                Else
                    Throw New Exception("Could not find entity with ID " & sTokens(10))
                End If
            End If
            Drawer.PettyCashDrawer = CBool(sTokens(5))
            If sTokens.Length > 6 Then
                Drawer.KioskCode = sTokens(6)
            End If
            If sTokens.Length > 7 Then
                Dim bankaccount As BankAccount = Me.FindBankAccount(sTokens(7))
                If bankaccount Is Nothing Then
                    Throw New Exception("Could not find bankaccount with number " & sTokens(7))
                End If
                Drawer.BankAccountID = bankaccount.BankAccountID
            Else
                Dim BankAccounts As New BankAccountList
                BankAccounts.DBFind(BankAccountList.DBFindEnum.All, 0)
                Drawer.BankAccountID = BankAccounts.Item(0).BankAccountID
            End If
            If sTokens.Length > 8 Then
                Drawer.MinAmtForBankingFee = CDbl(sTokens(8)) * 100
            End If

            If sTokens.Length > 11 Then
                Drawer.BondFeeEnabled = CBool(sTokens(11))
            End If

            If sTokens.Length > 12 Then
                Drawer.BondFee = CDbl(sTokens(12)) * 100
            End If

            ' A present token 13 is always looked up, whatever the bond fee flag says.
            If sTokens.Length > 13 Then
                Entities.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, sTokens(13))
                If Entities.Count > 0 Then
                    Drawer.BondFeeFundID = (Entities.Item(0).EntityID)
                Else
                    Throw New Exception("Could not find entity with ID " & sTokens(13))
                End If
            End If

            If sTokens.Length > 14 Then
                Dim AltFeesFeeEnabled As Boolean = CBool(sTokens(14))

                Drawer.AltFeesFeeEnabled = AltFeesFeeEnabled

                ' An enabled alternate fee needs both token 15 and token 16, otherwise the step
                ' fails.
                If AltFeesFeeEnabled Then
                    If sTokens.Length > 16 Then

                        Dim AltFeesFee As Integer = CDbl(sTokens(15)) * 100

                        Entities.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, sTokens(16))

                        If Entities.Count > 0 Then
                            Drawer.AltFeesFee = AltFeesFee
                            Drawer.FeesFeeFundID = (Entities.Item(0).EntityID)
                        Else
                            Throw New Exception("Coult not find fund for alternate cash fees with ID " & sTokens(16))
                        End If

                    Else
                        Throw New Exception("Alt cash fees fee needs the cost and fund set.")
                    End If
                End If
            End If

            If sTokens.Length > 17 Then
                Dim FillCountCap As Integer = CInt(sTokens(17))

                Drawer.MaxFillCount = FillCountCap
            End If

            If sTokens.Length > 18 Then
                Dim PercentAlert As Integer = CInt(sTokens(18))
                Drawer.AlertPercent = PercentAlert
            End If

            ' Nothing is saved before this DBNew call, so any exception above leaves no drawer in
            ' the database.
            Drawer.DBNew()

            LogSuccess(True)
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Token 1 is a drawer name compared trimmed and case-insensitive. With no Exit For the last
    ''' match wins. When nothing matches, GlobalSettings.CashDrawer keeps its previous value and the
    ''' step still logs success.
    ''' </summary>
    Private Function ParseCashDrawerAssignStep(ByVal sTokens As String()) As Boolean
        Dim Drawers As CashDrawerList
        Dim Drawer As CashDrawer

        Try
            Drawers = New CashDrawerList
            Drawers.DBFind(CashDrawerList.DBFindEnum.All)
            For Each Drawer In Drawers
                If Drawer.Name.Trim.ToUpper = sTokens(1).Trim.ToUpper Then
                    GlobalSettings.CashDrawer = Drawer
                End If
            Next
            LogSuccess(True)
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Tokens: 1 action, 2 name of the overriding restriction, 3 name of the overridden
    ''' restriction. Case Else catches any action other than exactly "Add" or "Remove". Exit Select
    ''' after a lookup failure skips the success log. Removing a link that does not exist still logs
    ''' success. The Catch logs ex.ToString, so the stack trace is included.
    ''' </summary>
    Private Function ParseOverrideRestrictionStep(ByVal sTokens As String()) As Boolean
        Dim restrictions As RestrictionList
        Dim overrideByRestriction As Restriction
        Dim overriddenRestriction As Restriction
        Dim overriddenRestrictionName As String
        Dim overrideByRestrictionName As String
        Dim action As String

        Try

            restrictions = New RestrictionList
            overrideByRestrictionName = sTokens(2)
            overrideByRestriction = Me.FindRestriction(overrideByRestrictionName)

            action = sTokens(1)
            Select Case action
                Case "Add", "Remove"
                    If overrideByRestriction Is Nothing Then
                        LogSuccess(False, "Could not find restriction with name " & overrideByRestrictionName)
                        Exit Select
                    End If
                    overriddenRestrictionName = sTokens(3)
                    overriddenRestriction = Me.FindRestriction(overriddenRestrictionName)
                    If overriddenRestriction Is Nothing Then
                        LogSuccess(False, "Could not find restriction with name " & overriddenRestrictionName)
                        Exit Select
                    End If

                    If action.ToUpper = "ADD" Then
                        Dim newrestrictionoverride As New RestrictionOverride

                        newrestrictionoverride.OverrideRestrictionID = overrideByRestriction.RestrictionID
                        newrestrictionoverride.OverriddenRestrictionID = overriddenRestriction.RestrictionID

                        newrestrictionoverride.DBNew()
                    ElseIf action.ToUpper = "REMOVE" Then
                        Dim restrictionoverridelist As New RestrictionOverrideList

                        ' Only the first matching override record is deleted.
                        restrictionoverridelist.DBFind(RestrictionOverrideList.DBFindEnum.ByOverrideAndOverriddenRestrictionIDs, overrideByRestriction.RestrictionID, overriddenRestriction.RestrictionID)

                        Dim restrictionoverride As RestrictionOverride

                        If restrictionoverridelist.Count > 0 Then
                            restrictionoverride = restrictionoverridelist.Item(0)
                            restrictionoverride.Delete()
                        End If
                    End If

                    LogSuccess(True)
                Case Else
                    LogSuccess(False, "Unknown action " & action)
            End Select

        Catch ex As Exception
            LogSuccess(False, ex.ToString)
        End Try
    End Function

End Class
