''' <summary>
''' Generates random test transactions against the database's resident entities. The resident and
''' site-fund lists are loaded once. Each loop pass then picks a resident, a site fund, an amount
''' and one of four kinds: cash receipt, billing to the site fund, resident check, or cash
''' disbursement.
''' </summary>
Public Class TFTest
    Public Function CreateTransactions(ByVal MaxTrans As Long)
        Dim db As clDatabase.Database = GlobalSettings.Database
        Dim rl As New FinancialEntityList
        rl.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident)
        Dim r As FinancialEntity

        Dim sfl As New FinancialEntityList
        sfl.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.SiteFund)
        Dim sf As FinancialEntity

        Dim tt As Integer
        Dim res As Integer
        Dim sfn As Integer
        Dim amt As Long
        Dim random As New System.Random
        ' Runs MaxTrans + 1 times, since the range includes both 0 and MaxTrans.
        For i As Long = 0 To MaxTrans
            ' The upper bound of Random.Next is exclusive, so tt is 1 to 4, one per Case below.
            tt = random.Next(1, 5)
            res = random.Next(0, rl.Count)
            r = rl(res)

            sfn = random.Next(0, sfl.Count)
            sf = sfl(sfn)

            ' Amount is 0 through 9999.
            amt = random.Next(0, 10000)

            ' A failing transaction is ignored and the loop goes on to the next one.
            Try
                Select Case tt
                    Case 1
                        ' Collect Cash
                        r.CashReceipt(db, Nothing, amt, "Test cash receipt", Transaction.AddTypeEnum.Cash, DateNow, DateNow, "", 0, 0, False, Nothing, "", 0, Nothing, 0)
                    Case 2
                        ' Charge
                        r.BillInternal(Nothing, sf, amt, "Test billing", Transaction.BillTypeEnum.SalesFees, 0, 0, DateNow, DateNow, "", 0, 0, 0, True, 0, False, False, Nothing, 0)
                    ' The check number is one past the last number recorded for the cash drawer's
                    ' bank account.
                    Case 3
                        ' Resident Check
                        r.CheckDisbursement(db, Nothing, r.Name, GlobalSettings.UserOptions.CheckNumberLast(GlobalSettings.CashDrawer.BankAccountID) + 1, amt, "Test check", False, False, DateNow, DateNow, "", 0, 0, CInt(GlobalSettings.BankAccountTrustFund.BankAccountID), False)
                    Case 4
                        ' Cash Out
                        r.CashDisbursement(db, Nothing, amt, "Test cash disbursement", False, DateNow, DateNow, "", 0, 0, False)
                End Select
            Catch ex As Exception

            End Try
        Next
    End Function
End Class
