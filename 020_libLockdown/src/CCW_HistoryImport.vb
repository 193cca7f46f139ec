' Imports one legacy inmate-account database into this program's ledger inside a single SQL
' transaction. Import reads every distinct prisoner number, opens a resident account for each, and
' then replays that prisoner's ccw_tran rows in transaction-number order. Each row becomes a
' receipt, fund bill, disbursement, write-off or release, chosen by its category code. DoBill
' handles the balance-due categories, and GetCommand binds every query to the shared connection
' and transaction. Leftover balance is applied to open debt last, then both transactions are
' committed, or both are rolled back if any step throws.
Imports System.Data.SqlClient
Imports System.Windows.Forms

''' <summary>
''' Replays one legacy database's account history into the ledger. Connection and transaction are
''' held in fields so that Import and GetCommand use the same ones.
''' </summary>
Public Class CCW_HistoryImport

   ''' <summary>
   ''' Opened and closed by Import, and read by GetCommand for every query.
   ''' </summary>
   Private _Conn As SqlConnection
   ''' <summary>
   ''' Begun by Import before any query runs. GetCommand attaches it to each command, because
   ''' SqlClient rejects commands on a connection with a pending transaction unless they carry it.
   ''' </summary>
   Private _Transaction As SqlTransaction

   Sub New()
   End Sub

   ''' <summary>
   ''' Runs the whole import in one pass. It commits only if every prisoner is processed without an
   ''' exception, and otherwise shows the error and rolls everything back without rethrowing.
   ''' </summary>
   Sub Import()
      Dim Prisoners As New ArrayList

      _Conn = New SqlConnection
      _Conn.ConnectionString = "Data Source=(local)\PRIDELOR;Initial Catalog=Garvoriowrlive;Integrated Security=SSPI;"
      _Conn.Open()

      Try
         ' The two transactions are paired: both are committed at the end of the Try block, and
         ' both are rolled back in the Catch.
         _Transaction = _Conn.BeginTransaction(IsolationLevel.ReadCommitted)
         Globals.GlobalSettings.Database.JoinTransaction()

         Dim Accounts As New AccountList
         ' Loads every account and publishes the list as the global cache for the whole import.
         ' The cache is cleared and the list saved at the end, just before the commit.
         Accounts.DBFind(True, AccountList.DBFindEnum.All)
         Globals.GlobalSettings.AccountCache = Accounts

         ' All prisoner numbers are read into memory and the reader is closed before any
         ' per-prisoner work starts. This matters because the connection can serve only one open
         ' reader at a time, and every later query reuses it.
         Dim cmd As SqlCommand = GetCommand("SELECT DISTINCT Prisoner_num FROM ccw_tran")
         Dim rs As SqlDataReader
         Try
            rs = cmd.ExecuteReader
            While rs.Read
               Prisoners.Add(rs(0))
            End While
         Finally
            rs.Close()
         End Try

         Dim RunningBalance As Double = 0

         ' Each value read from the reader is converted to String here. Blank or whitespace-only
         ' numbers are skipped entirely.
         For Each PrisonerNum As String In Prisoners
            If PrisonerNum.Trim.Length > 0 Then
               'Get name
               cmd = GetCommand("SELECT prisoner_first_name, prisoner_last_name FROM ccw_name WHERE prisoner_num = @PrisonerNum")
               cmd.Parameters.AddWithValue("@PrisonerNum", PrisonerNum)
               ' A new resident entity is created per prisoner, with its name taken from the first
               ' matching ccw_name row and an opening amount of 0.
               Dim Resident As New FinancialEntity
               Try
                  rs = cmd.ExecuteReader
                  rs.Read()
                  Resident.FirstName = rs(0).ToString
                  Resident.LastName = rs(1).ToString
                  Resident.ResidentIDString = PrisonerNum
                  Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident

                  Resident.OpenEntity(Globals.GlobalSettings.Database, 0, Transaction.AddTypeEnum.Cash, "Creating Imported Account")
               Finally
                  rs.Close()
               End Try

               RunningBalance = 0

               ' Ascending tran_num order matters. The balance check before each row, and the
               ' fallback to the previous row's date, both depend on the rows being replayed in
               ' sequence.
               cmd = GetCommand("Select tran_amt, new_bal, cat_code, tran_date, sys_time, tran_num from ccw_tran WHERE prisoner_num = @PrisonerNum ORDER BY tran_num asc")
               cmd.Parameters.AddWithValue("@PrisonerNum", PrisonerNum)

               ' The main rows and all detail tables are filled once per prisoner. Matching by
               ' tran_num then happens in memory through DataTable.Select instead of one query per
               ' row.
               Dim da As New SqlDataAdapter(cmd)
               Dim dt As New DataTable
               Dim dtComments As New DataTable
               Dim dtCheck As New DataTable
               Dim dtCash As New DataTable
               Dim dtInsuf As New DataTable
               da.Fill(dt)

               'get comments
               cmd = GetCommand("SELECT comment, trans_num FROM ccw_comt WHERE prisoner_num = @PrisonerNum")
               cmd.Parameters.AddWithValue("@PrisonerNum", PrisonerNum)
               da = New SqlDataAdapter(cmd)
               da.Fill(dtComments)

               'get release cash details
               cmd = GetCommand("SELECT tran_amt, tran_num, cat_code FROM ccw_log_cash where pris_num = @PrisonerNum")
               cmd.Parameters.AddWithValue("@PrisonerNum", PrisonerNum)
               da = New SqlDataAdapter(cmd)
               da.Fill(dtCash)

               'get release check
               cmd = GetCommand("SELECT amount, payee, check_num, tran_num, cat_code FROM ccw_log_check where prisoner_number = @PrisonerNum")
               cmd.Parameters.AddWithValue("@PrisonerNum", PrisonerNum)
               da = New SqlDataAdapter(cmd)
               da.Fill(dtCheck)

               'Get Insufficient Funds
               cmd = GetCommand("Select tran_date, tran_amt, tran_debt, cat_code FROM ccw_insuf_funds WHERE prisoner_num = @PrisonerNum")
               cmd.Parameters.AddWithValue("@PrisonerNum", PrisonerNum)
               da = New SqlDataAdapter(cmd)
               da.Fill(dtInsuf)

               For Each dr As System.Data.DataRow In dt.Rows

                  'get comment
                  Dim qrtComment() As System.Data.DataRow = dtComments.Select("trans_num = " & dr("tran_num"))
                  Dim Comment As String = ""
                  For Each drComment As System.Data.DataRow In qrtComment
                     Comment &= drComment("Comment") & ControlChars.NewLine
                  Next

                  ' A VB local declared inside a loop without an initializer keeps its value
                  ' between iterations. So when parsing fails, DatePosted still holds the previous
                  ' row's date; on a prisoner's first row it stays at the default Date value.
                  Dim DatePosted As Date
                  'fix transaction datetime
                  Try
                     ' tran_date and sys_time are joined and parsed as an 8-digit date followed by
                     ' an 8-digit time with hundredths of a second, using the invariant culture.
                     DatePosted = Date.ParseExact(dr("tran_date") & dr("sys_time"), "yyyyMMddHHmmssff", System.Globalization.CultureInfo.InvariantCulture)
                  Catch ex As Exception
                     Comment = "Import Notice: Failed to parse date " & dr("tran_date") & " " & dr("sys_time") & " Using previous transaction date." & ControlChars.NewLine & Comment
                  End Try
                  ' The override stays in force across rows and prisoners until CancelOverrideDate
                  ' in the Finally block, which runs on both success and failure.
                  OverrideDate(DatePosted)

                  ' Amounts are converted to hundredths by multiplying by 100. If the current
                  ' balance is above this row's recorded new balance, the difference is applied to
                  ' bills before the row itself. Example: a balance of 5000 with new_bal 30.00
                  ' (3000) pays up to 2000 toward bills.
                  If Resident.GetPrimaryAccountBalance > 0 AndAlso Resident.GetPrimaryAccountBalance > (dr("new_bal") * 100) Then
                     Dim NewTrans As New Transaction
                     NewTrans.Type = Transaction.TransactionType.ComboTransaction
                     NewTrans.ComboType = Transaction.ComboTypeEnum.BillCombo
                     NewTrans.DatePosted = DatePosted
                     NewTrans.DateWritten = DatePosted
                     NewTrans.CommentOrig = "Attempting CCW bill payment."
                     NewTrans.IsPosted = True
                     NewTrans.DBNew()
                     NewTrans.Post()
                     Resident.AttemptBillPayments(NewTrans, FinancialEntity.BillPaymentTypeEnum.MainBalance, Globals.GlobalSettings.CashDrawer.BankAccountID, False, False, False, 0, Resident.GetPrimaryAccountBalance - (dr("new_bal") * 100), True)

                  End If

                  ' Rows with a zero amount create no money movement. The only exception is
                  ' category 99, which still records a release in the Else branch. Category codes
                  ' not listed below are ignored.
                  If dr("tran_amt") <> 0 Then
                     Select Case CInt(dr("cat_code"))
                        Case 0 'Regular, Normal Transaction
                           ' Codes 0, 13, 17 and 48 are plain cash receipts. Codes 14, 18 and 19
                           ' pass the money-order add type, and code 15 passes an extra False
                           ' argument.
                           Resident.CashReceipt(Globals.GlobalSettings.Database, Nothing, dr("tran_amt") * 100, Comment, , DatePosted, DatePosted)
                        Case 2 'Board Fee 
                           ' Direct fee categories look up a site fund by its exact name and bill
                           ' between that fund and the resident for the row's full amount. Unlike
                           ' the balance-due codes, no payment is applied here.
                           Dim Fund As FinancialEntity = Globals.GlobalSettings.SiteFunds.Find(FinancialEntityList.FindEnum.ByName, "Board Fees")
                           Fund.BillInternal(Nothing, Resident, dr("tran_amt") * 100, Comment, , , , DatePosted, DatePosted)
                        Case 4 'Commissary
                           Dim Fund As FinancialEntity = Globals.GlobalSettings.SiteFunds.Find(FinancialEntityList.FindEnum.ByName, "Commissary")
                           Fund.BillInternal(Nothing, Resident, dr("tran_amt") * 100, Comment, , , , DatePosted, DatePosted)
                        Case 5 'Medical
                           Dim Fund As FinancialEntity = Globals.GlobalSettings.SiteFunds.Find(FinancialEntityList.FindEnum.ByName, "Meds")
                           Fund.BillInternal(Nothing, Resident, dr("tran_amt") * 100, Comment, , , , DatePosted, DatePosted)
                        Case 6 'Prescription
                           Dim Fund As FinancialEntity = Globals.GlobalSettings.SiteFunds.Find(FinancialEntityList.FindEnum.ByName, "Prescriptions")
                           Fund.BillInternal(Nothing, Resident, dr("tran_amt") * 100, Comment, , , , DatePosted, DatePosted)
                        Case 7 'Doctor Fee
                           Dim Fund As FinancialEntity = Globals.GlobalSettings.SiteFunds.Find(FinancialEntityList.FindEnum.ByName, "Doctor")
                           Fund.BillInternal(Nothing, Resident, dr("tran_amt") * 100, Comment, , , , DatePosted, DatePosted)
                        Case 8 'Indigent
                           Dim Fund As FinancialEntity = Globals.GlobalSettings.SiteFunds.Find(FinancialEntityList.FindEnum.ByName, "Indigent")
                           Fund.BillInternal(Nothing, Resident, dr("tran_amt") * 100, Comment, , , , DatePosted, DatePosted)
                        Case 9 'Hospital
                           Dim Fund As FinancialEntity = Globals.GlobalSettings.SiteFunds.Find(FinancialEntityList.FindEnum.ByName, "Hospital")
                           Fund.BillInternal(Nothing, Resident, dr("tran_amt") * 100, Comment, , , , DatePosted, DatePosted)
                        Case 12 'Off Site Doctor
                           Dim Fund As FinancialEntity = Globals.GlobalSettings.SiteFunds.Find(FinancialEntityList.FindEnum.ByName, "Off Site Doctor")
                           Fund.BillInternal(Nothing, Resident, dr("tran_amt") * 100, Comment, , , , DatePosted, DatePosted)
                        Case 13 'Maintain Balance
                           Resident.CashReceipt(Globals.GlobalSettings.Database, Nothing, dr("tran_amt") * 100, Comment, , DatePosted, DatePosted)
                        Case 14 'Money Order
                           Resident.CashReceipt(Globals.GlobalSettings.Database, Nothing, dr("tran_amt") * 100, Comment, Transaction.AddTypeEnum.MoneyOrder, DatePosted, DatePosted)
                        Case 15 'Refunds
                           Resident.CashReceipt(Globals.GlobalSettings.Database, Nothing, dr("tran_amt") * 100, Comment, , DatePosted, DatePosted, , , , False)
                        Case 17 'Transfer
                           Resident.CashReceipt(Globals.GlobalSettings.Database, Nothing, dr("tran_amt") * 100, Comment, , DatePosted, DatePosted)
                        Case 18 'money order
                           Resident.CashReceipt(Globals.GlobalSettings.Database, Nothing, dr("tran_amt") * 100, Comment, Transaction.AddTypeEnum.MoneyOrder, DatePosted, DatePosted)
                        Case 19 'Escheat Fund money order.
                           Resident.CashReceipt(Globals.GlobalSettings.Database, Nothing, dr("tran_amt") * 100, Comment, Transaction.AddTypeEnum.MoneyOrder, DatePosted, DatePosted)
                        Case 47 'Write Off
                           Dim bills As New TransactionList
                           ' A write-off ignores the row's amount and writes off every active bill
                           ' this resident has at that point.
                           bills.DBFind(True, TransactionList.DBFindEnum.ActiveBillsByEntity, Resident.EntityID)
                           For Each Bill As Transaction In bills
                              Bill.BillWriteoff(Bill, Nothing, Comment, DatePosted, DatePosted)
                           Next
                        Case 48 'Receipt of NSF Check
                           Resident.CashReceipt(Globals.GlobalSettings.Database, Nothing, dr("tran_amt") * 100, Comment, , DatePosted, DatePosted)
                        Case 50 'dispursement, other
                           ' Codes 50, 65, 67, 68, 69 and 98 all become the same cash disbursement
                           ' of the row's amount.
                           Resident.CashDisbursement(Globals.GlobalSettings.Database, Nothing, dr("tran_amt") * 100, Comment, True, DatePosted, DatePosted, , 1)
                        Case 52 'Balance Due Board Fee 
                           Dim Fund As FinancialEntity = Globals.GlobalSettings.SiteFunds.Find(FinancialEntityList.FindEnum.ByName, "Board Fees")
                           ' Balance-due codes go through DoBill, which bills the full amount but
                           ' pays only the part that was not recorded as unpaid in
                           ' ccw_insuf_funds.
                           DoBill(Fund, Resident, dtInsuf, dr, Comment, DatePosted)
                        Case 54 'balance due commissary
                           Dim Fund As FinancialEntity = Globals.GlobalSettings.SiteFunds.Find(FinancialEntityList.FindEnum.ByName, "Commissary")
                           DoBill(Fund, Resident, dtInsuf, dr, Comment, DatePosted)
                        Case 55 'balance due meds
                           Dim Fund As FinancialEntity = Globals.GlobalSettings.SiteFunds.Find(FinancialEntityList.FindEnum.ByName, "Meds")
                           DoBill(Fund, Resident, dtInsuf, dr, Comment, DatePosted)
                        Case 56 'balance due Prescriptions
                           Dim Fund As FinancialEntity = Globals.GlobalSettings.SiteFunds.Find(FinancialEntityList.FindEnum.ByName, "Prescriptions")
                           DoBill(Fund, Resident, dtInsuf, dr, Comment, DatePosted)
                        Case 57 'balance due Doctor
                           Dim Fund As FinancialEntity = Globals.GlobalSettings.SiteFunds.Find(FinancialEntityList.FindEnum.ByName, "Doctor")
                           DoBill(Fund, Resident, dtInsuf, dr, Comment, DatePosted)
                        Case 58 'balance due Indigent
                           Dim Fund As FinancialEntity = Globals.GlobalSettings.SiteFunds.Find(FinancialEntityList.FindEnum.ByName, "Indigent")
                           DoBill(Fund, Resident, dtInsuf, dr, Comment, DatePosted)
                        Case 59 'balance due Hospital
                           Dim Fund As FinancialEntity = Globals.GlobalSettings.SiteFunds.Find(FinancialEntityList.FindEnum.ByName, "Hospital")
                           DoBill(Fund, Resident, dtInsuf, dr, Comment, DatePosted)
                        Case 60 'balance due Dentist
                           Dim Fund As FinancialEntity = Globals.GlobalSettings.SiteFunds.Find(FinancialEntityList.FindEnum.ByName, "Dentist")
                           DoBill(Fund, Resident, dtInsuf, dr, Comment, DatePosted)
                        Case 61 'balance due Ambulance
                           Dim Fund As FinancialEntity = Globals.GlobalSettings.SiteFunds.Find(FinancialEntityList.FindEnum.ByName, "Ambulance")
                           DoBill(Fund, Resident, dtInsuf, dr, Comment, DatePosted)
                        Case 62 'balance due Off Site Doctor
                           Dim Fund As FinancialEntity = Globals.GlobalSettings.SiteFunds.Find(FinancialEntityList.FindEnum.ByName, "Off Site Doctor")
                           DoBill(Fund, Resident, dtInsuf, dr, Comment, DatePosted)
                        Case 65 'cash disbursement
                           Resident.CashDisbursement(Globals.GlobalSettings.Database, Nothing, dr("tran_amt") * 100, Comment, True, DatePosted, DatePosted, , 1)
                        Case 63, 64, 66 'cash disbursement tranfers, transfer of fund entry
                           ' Check details come from ccw_log_check rows with the same tran_num.
                           ' One match is used directly. With several matches, the last one whose
                           ' cat_code is 99 wins. With no match, the payee and check number stay
                           ' empty and the amount stays 0.
                           Dim qrtCheck() As System.Data.DataRow = dtCheck.Select("tran_num = " & dr("tran_num"))
                           Dim Payee As String = ""
                           Dim CheckNum As String = ""
                           Dim CheckAmount As Integer
                           If qrtCheck.Length > 0 Then
                              If qrtCheck.Length = 1 Then
                                 CheckAmount = qrtCheck(0)("amount") * 100
                                 Payee = qrtCheck(0)("payee")
                                 CheckNum = qrtCheck(0)("check_num")
                              Else
                                 'multiple check matching.
                                 For Each dr2 As System.Data.DataRow In qrtCheck
                                    If dr2("cat_code") = 99 Then
                                       CheckAmount = dr2("amount") * 100
                                       Payee = dr2("payee")
                                       CheckNum = dr2("check_num")
                                    End If
                                 Next
                              End If
                           End If
                           Try
                              Resident.CheckDisbursement(Globals.GlobalSettings.Database, Nothing, Payee, CheckNum, CheckAmount, Comment, False, False, DatePosted, DatePosted, "", 1, 0, Globals.GlobalSettings.CashDrawer.BankAccountID, False)
                           Catch ex As Exception
                              ' A reused check number is replaced by a cash disbursement of the
                              ' row's own amount, with a note. Any other exception is rethrown,
                              ' which rolls back the whole import.
                              If ex.Message.IndexOf("already been written") >= 0 Then
                                 Resident.CashDisbursement(Globals.GlobalSettings.Database, Nothing, dr("tran_amt") * 100, "Import Note: Check " & CheckNum & " has already been written once." & ControlChars.NewLine & Comment, True, DatePosted, DatePosted, , 1)
                              Else
                                 Throw
                              End If
                           End Try
                        Case 67 'fingerprint.  fee taken for fingerprinting... Release address
                           Resident.CashDisbursement(Globals.GlobalSettings.Database, Nothing, dr("tran_amt") * 100, Comment, True, DatePosted, DatePosted, , 1)
                        Case 68 'disbursement
                           Resident.CashDisbursement(Globals.GlobalSettings.Database, Nothing, dr("tran_amt") * 100, Comment, True, DatePosted, DatePosted, , 1)
                        Case 69 'product purchase
                           Resident.CashDisbursement(Globals.GlobalSettings.Database, Nothing, dr("tran_amt") * 100, Comment, True, DatePosted, DatePosted, , 1)
                        Case 98 'kiosk transaction
                           Resident.CashDisbursement(Globals.GlobalSettings.Database, Nothing, dr("tran_amt") * 100, Comment, True, DatePosted, DatePosted, , 1)
                        Case 99 'release all at once.
                           'get details if present
                           Dim qrtCheck() As System.Data.DataRow = dtCheck.Select("tran_num = " & dr("tran_num"))
                           Dim qrtCash() As System.Data.DataRow = dtCash.Select("tran_num = " & dr("tran_num"))
                           Dim strPayee As String = ""
                           Dim strCheckNum As String = ""
                           Dim CheckTotal As Integer = 0
                           Dim CashTotal As Integer = 0
                           strPayee = 0
                           strCheckNum = 0
                           If qrtCheck.Length > 0 Then
                              If qrtCheck.Length = 1 Then
                                 CheckTotal = qrtCheck(0)("amount") * 100
                                 strPayee = qrtCheck(0)("payee")
                                 strCheckNum = qrtCheck(0)("check_num")
                              Else
                                 'multiple check matching.
                                 For Each dr2 As System.Data.DataRow In qrtCheck
                                    If dr2("cat_code") = 99 Then
                                       CheckTotal = dr2("amount") * 100
                                       strPayee = dr2("payee")
                                       strCheckNum = dr2("check_num")
                                    End If
                                 Next
                              End If
                           End If
                           If qrtCash.Length > 0 Then
                              If qrtCash.Length = 1 Then
                                 CashTotal = qrtCash(0)("tran_amt") * 100
                              Else
                                 'multiple cash matching.
                                 For Each dr2 As System.Data.DataRow In qrtCash
                                    If dr2("cat_code") = 99 Then
                                       CashTotal = dr2("tran_amt") * 100
                                    End If
                                 Next
                              End If
                           End If

                           'release transaction data unavailable, use cash
                           If qrtCheck.Length = 0 And qrtCash.Length = 0 Then
                              CashTotal = dr("tran_amt") * 100
                              Comment = "No release details present in CCW database.  Assuming Cash.  Transaction Comment Follows: " & ControlChars.NewLine & Comment
                           End If

                           Dim RelData As Object
                           ' The release call returns a transaction ID, and that record is loaded
                           ' so the disbursements below can be attached to it as their parent.
                           RelData = Resident.ReleaseResidentOrig(3, strPayee, Comment, strCheckNum, 0, False, 0, 0, False, DatePosted, DatePosted, "", 0, 0, Nothing, 0, 0, Nothing, 0, CashTotal, "", "")
                           Dim tl As New TransactionList
                           tl.DBFind(True, TransactionList.DBFindEnum.TransactionByID, RelData)

                           If CheckTotal > 0 Then Resident.CheckDisbursement(Globals.GlobalSettings.Database, tl(0), strPayee, strCheckNum, CheckTotal, Comment, False, False, DatePosted, DatePosted, "", 1, 0, Globals.GlobalSettings.CashDrawer.BankAccountID, False)
                           If CashTotal > 0 Then Resident.CashDisbursement(Globals.GlobalSettings.Database, tl(0), CashTotal, Comment, True, DatePosted, DatePosted, , 1)

                           ' Any part of the row amount not covered by check and cash details is
                           ' disbursed as cash with a note. Example: tran_amt 100.00 (10000) with
                           ' a check of 6000 and cash of 3000 leaves 1000.
                           If CheckTotal + CashTotal < (dr("tran_amt") * 100) Then Resident.CashDisbursement(Globals.GlobalSettings.Database, tl(0), (dr("tran_amt") * 100) - (CheckTotal + CashTotal), "Missing release transaction info for this transaction. Original comment follows: " & ControlChars.NewLine & Comment, True, DatePosted, DatePosted, , 1)

                     End Select
                  Else

                     If dr("cat_code") = 99 Then
                        ' A zero-amount release is still recorded, with no money moved, so the
                        ' resident ends up released.
                        Resident.ReleaseResidentOrig(3, , Comment, , , 0, , DatePosted, DatePosted)
                     End If

                  End If

               Next

               ' After all rows are replayed, any positive balance left while debt remains is
               ' applied to bills, offering the entire primary balance. It is dated with DateNow()
               ' because the source has no dates for these payments.
               If Resident.GetPrimaryAccountBalance > 0 And Resident.GetTotalDebt > 0 Then
                  Dim Transaction As New Transaction
                  Transaction.Type = Transaction.TransactionType.ComboTransaction
                  Transaction.ComboType = Transaction.ComboTypeEnum.BillCombo
                  Transaction.DatePosted = DateNow()
                  Transaction.DateWritten = DateNow()
                  Transaction.CommentOrig = "Bill Payment adjustment.  CCW did not record when bill payments happened."
                  Transaction.IsPosted = True
                  Transaction.DBNew()
                  Transaction.Post()
                  Resident.AttemptBillPayments(Transaction, FinancialEntity.BillPaymentTypeEnum.MainBalance, Globals.GlobalSettings.CashDrawer.BankAccountID, False, False, False, 0, Resident.GetPrimaryAccountBalance, True)
               End If


            End If
         Next

         ' The global cache is cleared before the account list is saved, so nothing later reads
         ' the cached list.
         Globals.GlobalSettings.AccountCache = Nothing
         Accounts.DBSaveReload = False
         Accounts.DBUpdate()

         ' Both commits run only after every prisoner has finished. An exception anywhere before
         ' this point reaches the Catch, which rolls back both transactions.
         _Transaction.Commit()
         Globals.GlobalSettings.Database.CommitTransaction()

      Catch ex As Exception
         ' The exception is shown to the user and not rethrown, so the caller returns normally
         ' even when the import was rolled back.
         MessageBox.Show(ex.ToString)
         _Transaction.Rollback()
         Globals.GlobalSettings.Database.RollbackTransaction()
      Finally
         ' Runs on success and failure alike: it ends the date override set for each row and
         ' closes the connection that the transaction was on.
         CancelOverrideDate()
         _Conn.Close()
      End Try

   End Sub

   ''' <summary>
   ''' Handles balance-due rows by billing the full row amount to the resident for the given fund,
   ''' then paying only the part that was actually collected, capped at the current balance.
   ''' </summary>
   Private Sub DoBill(ByVal Fund As FinancialEntity, ByVal Resident As FinancialEntity, ByVal insuffunds As DataTable, ByVal Trans As DataRow, ByVal Comment As String, ByVal DatePosted As Date)
      ' Finds the insufficient-funds record with the same date, category and amount. The date
      ' value is quoted in the filter, while the numeric values are inserted as they stand.
      Dim qrt() As DataRow = insuffunds.Select("tran_date = '" & Trans("tran_date") & "' AND cat_code = " & Trans("cat_code") & " AND tran_amt = " & Trans("tran_amt"))
      Dim Change As Integer = 0
      If qrt.Length > 0 Then
         ' With a match, the paid part is the amount minus the recorded debt. Example: tran_amt
         ' 10.00 and tran_debt 4.00 give 600. Without a match, the full amount counts as paid.
         Change = (qrt(0)("tran_amt") - qrt(0)("tran_debt")) * 100
      Else
         Change = Trans("tran_amt") * 100
      End If

      ' BillInternal returns the new bill's ID, which is then loaded so the payment can be applied
      ' against that specific bill.
      Dim BillNum As Object = Resident.BillInternal(Nothing, Fund, Trans("tran_amt") * 100, Comment, Transaction.BillTypeEnum.SalesFees, 0, 0, DatePosted, DatePosted, "", 0, 0, 0, False, 0, False, False, Nothing, 0)

      Dim tList As New TransactionList
      tList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, BillNum)
      Dim BillTran As Transaction = tList(0)

      ' The payment is capped at the primary balance. Example: a Change of 600 with a balance of
      ' 500 pays 500, leaving 500 of the bill open.
      If Resident.GetPrimaryAccountBalance < Change Then Change = Resident.GetPrimaryAccountBalance
      BillTran.BillPayment(BillTran, Nothing, Change, DatePosted, DatePosted, 0, Globals.GlobalSettings.CashDrawer.BankAccountID, False)

   End Sub

   ''' <summary>
   ''' Builds a text command on the shared connection with the shared transaction attached, so it
   ''' must only be called after Import has opened the connection and begun the transaction. Callers
   ''' assign the returned Object to SqlCommand variables.
   ''' </summary>
   Private Function GetCommand(ByVal SQL As String) As Object
      Dim cmd As SqlCommand
      cmd = New SqlCommand
      cmd.Connection = _Conn
      cmd.CommandText = SQL
      cmd.CommandType = CommandType.Text
      cmd.Transaction = _Transaction
      Return cmd
   End Function

End Class
