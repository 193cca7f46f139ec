''' <summary>
''' Walks a list of debt records through an ActiveReports section report, one record per detail row.
''' Setting DebtList restarts the enumerator and seeds the remaining balance from the first record,
''' so it must be set before the report runs. FetchData advances the enumerator and copies
''' OriginalTransactionID into the field that DataInitialize adds. Detail_Format then prints the
''' fetched record and adds it to a running count and total, which GroupFooter1_Format prints and
''' clears.
''' </summary>
Public Class srptDebtPayments
   Private _DebtList As New ArrayList
   Public Property DebtList() As ArrayList
      Set(value As ArrayList)
         _DebtList = value
         _DebtListEnumerator = _DebtList.GetEnumerator
         If _DebtList.Count > 0 Then
            ' Only the first record's DebtAmount seeds the balance, and an empty list leaves the
            ' previous balance unchanged.
            _RemainingDebtTotal = _DebtList.Item(0).DebtAmount
         End If
      End Set
      Get
         Return _DebtList
      End Get
   End Property

   Private _DebtListEnumerator As IEnumerator
   Private _Debt As rptDetailedDebt.ReportModel
   Private _Shade As Boolean
   Private _RemainingDebtTotal As Long
   Private _TotalPayment As Long
   Private _PaymentCount As Long
   Private _Adjustments As Boolean = False

   Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
      If Not IsNothing(_Debt) Then
         _PaymentCount += 1
         _TotalPayment += _Debt.Payment
         lblAmount.Text = MoneyFormat(_Debt.Payment)
         txtTransactionDate.Text = _Debt.TransactionDate
         lblTransactionID.Text = _Debt.TransactionID
         ' The footer never clears this balance, so it keeps falling across groups: 500 less
         ' payments of 200 and 100 leaves 200.
         _RemainingDebtTotal -= _Debt.Payment

         ' Either of these two codes marks the group as holding adjustments, which changes the
         ' footer wording.
         If _Debt.TransactionType = 28100 Then
               _Adjustments = True
               txtTransactionType.Text = "DebtXfer"
            ElseIf _Debt.TransactionType = 28000 Then
               _Adjustments = True
               txtTransactionType.Text = "WriteOff"
            Else
               txtTransactionType.Text = "BillPay"
            End If


         If _Shade Then
            Detail.BackColor = Color.Gainsboro
         Else
            Detail.BackColor = Color.White
         End If
         ' Rows alternate starting with white, since _Shade begins False.
         _Shade = Not _Shade
      End If
   End Sub
   Private Sub srptDebtPayments_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
      If _DebtListEnumerator.MoveNext Then
         eArgs.EOF = False
         _Debt = DirectCast(_DebtListEnumerator.Current, rptDetailedDebt.ReportModel)
         Me.Fields("OriginalTransactionID").Value = _Debt.OriginalTransactionID
      Else
         eArgs.EOF = True
      End If
   End Sub

   Private Sub srptDebtPayments_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize
      Me.Fields.Add("OriginalTransactionID")
   End Sub

   Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format
      If _Adjustments Then
         lblAmountOfContractPayments.Text = _PaymentCount & " Payment(s)/Adjustment(s)"
      Else
         lblAmountOfContractPayments.Text = _PaymentCount & " Payment(s)"
      End If
      lblContractNumberTotalPayment.Text = MoneyFormat(_TotalPayment)
      ' Clearing the count, total and adjustment flag here makes the next group start from zero.
      _PaymentCount = 0
      _TotalPayment = 0
      _Adjustments = False
   End Sub
End Class
