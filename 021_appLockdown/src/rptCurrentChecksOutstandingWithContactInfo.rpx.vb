' Prints a list of checks that are neither voided nor cleared, with each check's date, number,
' payee, mailing address and amount, and a grand total. Setting Transactions filters the list and
' creates the enumerator that FetchData advances one row at a time. Detail_Format then formats the
' current row, looks it up in the entity, contact and detail lists, and adds its amount to the
' total printed in the report footer. Transactions must be set before the report runs. A page
' counter, reset at report start, drives the page label and header visibility.
Imports libLockdown
Imports libLockdown.Globals

Public Class rptCurrentChecksOutstandingWithContactInfo
   ''' <summary>
   ''' Assigning this public field directly skips the filter and enumerator setup done by the
   ''' Transactions property setter.
   ''' </summary>
   Public _Transactions As New TransactionList
   Private _Transaction As Transaction
   ''' <summary>
   ''' Created only in the Transactions setter, and FetchData calls MoveNext on it, so the report
   ''' needs Transactions set through the property.
   ''' </summary>
   Private _TransactionEnumerator As TransactionList.TransactionsEnumerator
   Public _Contacts As New ContactList
   Public _PrimaryEntities As New FinancialEntityList
   Public _TransactionDetails As New TransactionDetailList
   ''' <summary>
   ''' Flips after every detail row, so rows alternate white and grey, starting with white.
   ''' </summary>
   Private _Shade As Boolean
   ''' <summary>
   ''' Sum of WriteAmount over formatted rows, in the same Int64 units that MoneyFormat renders.
   ''' </summary>
   Private _TotalAmount As Int64
   Private _StartDate As Date
   Private _EndDate As Date
   ''' <summary>
   ''' Incremented in PageFooter_Format, so it stays 0 until the first page footer has been
   ''' formatted.
   ''' </summary>
   Private _iPageNumber As Int64 = 0
   Private _sTitle As String = ""
   Private _sSubTitle As String = ""

   Public Property StartDate As Date
      Get
         Return _StartDate
      End Get
      Set(value As Date)
         _StartDate = value
      End Set
   End Property

   Public Property EndDate As Date
      Get
         Return _EndDate
      End Get
      Set(value As Date)
         _EndDate = value
      End Set
   End Property

   Public Property Transactions As TransactionList
      Get
         Return _Transactions
      End Get
      Set(value As TransactionList)
         _Transactions = value
         'Only get the checks (not reserve or bank transfers)
         _Transactions.ActivateFilter("(IsVoided = 0 And IsCleared = 0) AND TransactionType = 2000",
         "CheckNumber ASC, DatePosted ASC, ReissueNumber ASC", System.Data.DataViewRowState.CurrentRows)

         ' The enumerator is taken after the filter, so FetchData walks only the filtered, sorted
         ' rows.
         _TransactionEnumerator = _Transactions.GetEnumerator

      End Set
   End Property
   Public Property Contacts As ContactList
      Get
         Return _Contacts
      End Get
      Set(value As ContactList)
         _Contacts = value
      End Set
   End Property
   Public Property PrimaryEntities As FinancialEntityList
      Get
         Return _PrimaryEntities
      End Get
      Set(value As FinancialEntityList)
         _PrimaryEntities = value
      End Set
   End Property
   Public Property TransactionDetails As TransactionDetailList
      Get
         Return _TransactionDetails
      End Get
      Set(value As TransactionDetailList)
         _TransactionDetails = value
      End Set
   End Property
   Public Property Title As String
      Get
         Return _sTitle
      End Get
      Set(value As String)
         _sTitle = value
         Me.Document.Name = value
      End Set
   End Property
   Public Property SubTitle As String
      Get
         Return _sSubTitle
      End Get
      Set(value As String)
         _sSubTitle = value
      End Set
   End Property


   Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
      ' Counting footers gives the number of the page being finished, for example 1 on the first
      ' page.
      _iPageNumber += 1
      ReportFooterSettings(lblSiteName)
      lblPage.Text = "Page " & _iPageNumber & " of "
      lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
      lblPrintedByUser.Text = "Printed By: " & GlobalSettings.CurrentUser.UserName
   End Sub


   Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
      ' Resetting here lets a rerun start again at page 1 with a zero total.
      _iPageNumber = 0
      lblTitlePerPage.Visible = False
      _TotalAmount = 0
      FormatHeader(ReportHeader)
      FormatPageFooter(PageFooter)
      FormatPageHeader(PageHeader)
   End Sub

   Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
      lblTitlePerPage.Text = _sTitle
      ' The first page header is always shown; later headers follow the user option, and the
      ' repeated title appears only from the second page on.
      If _iPageNumber = 0 Then
         Me.PageHeader.Visible = True
      Else
         Me.PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter("")
      End If
      If _iPageNumber > 0 Then
         lblTitlePerPage.Visible = True
      End If
   End Sub

   Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
      lblTitle.Text = _sTitle
      ' An empty subtitle hides its label.
      If _sSubTitle.Length > 0 Then
         lblSubTitle.Text = _sSubTitle
         lblSubTitle.Visible = True
      Else
         lblSubTitle.Visible = False
      End If
   End Sub

   Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
      Dim lAmount As Int64
      Dim sAddress As String
      ' After the last row FetchData sets this to Nothing, so the final Format call fills nothing.
      If _Transaction IsNot Nothing Then
         lblDate.Text = _Transaction.DatePosted.ToShortDateString
         With lblNumber
            lblNumber.Visible = True
            lblNumber.Text = _Transaction.DisplayCheckNumber
            lAmount = _Transaction.WriteAmount

            Dim FinancialEntity As FinancialEntity = _PrimaryEntities.Find(_Transaction.PrimaryEntityID)
            ' The entity's EntityID is used as the contact ID, and FinancialEntity is used without
            ' a Nothing check, so each filtered transaction needs a matching primary entity.
            Dim Contact As Contact = _Contacts.Find(ContactList.FindEnum.ByContactID, FinancialEntity.EntityID)
            Dim TransactionDetail As TransactionDetail = _TransactionDetails.Find(TransactionDetailList.FindEnum.ByTransactionID, _Transaction.TransactionID)
            sAddress = String.Empty
            ' For residents, a business address on the transaction detail takes priority, then the
            ' contact's home address. A blank street line yields no address. Non-residents never
            ' get an address.
            If FinancialEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
               If TransactionDetail IsNot Nothing Then
                  If TransactionDetail.BusinessAddress.Length > 0 Then
                     sAddress = TransactionDetail.BusinessAddress + vbCrLf + TransactionDetail.BusinessCity + ", " + TransactionDetail.BusinessState + " " + TransactionDetail.BusinessZipCode
                  Else
                     If Contact IsNot Nothing Then
                        If Contact.HomeStreet.Length > 0 Then
                           sAddress = Contact.HomeStreet + vbCrLf + Contact.HomeCity + ", " + Contact.HomeState + " " + Contact.HomeZIP
                        End If
                     End If
                  End If
               ElseIf Contact IsNot Nothing Then
                  If Contact.HomeStreet.Length > 0 Then
                     sAddress = Contact.HomeStreet + vbCrLf + Contact.HomeCity + ", " + Contact.HomeState + " " + Contact.HomeZIP
                  End If
               End If
               ' Residents' payee text is prefixed with their ID string, for example "ID: Payee".
               txtComment.Text = FinancialEntity.ResidentIDString & ": " & _Transaction.PayableTo
            Else
               txtComment.Text = _Transaction.PayableTo
            End If
            txtAddress.Text = sAddress
            ' With no address, both address controls are hidden and the row shrinks to 0.208
            ' inches.
            If sAddress.Length = 0 Then
               txtAddress.Visible = False
               lblAddress.Visible = False
               Detail.Height = 0.208!
            Else
               txtAddress.Visible = True
               lblAddress.Visible = True
            End If

            _TotalAmount += lAmount
            lblAmount.Text = MoneyFormat(lAmount)
            If _Shade = True Then
               Detail.BackColor = System.Drawing.Color.FromArgb(220, 220, 220)
            Else
               Detail.BackColor = System.Drawing.Color.White
            End If
            _Shade = Not _Shade

         End With
      End If
   End Sub

   Private Sub rptTransactions_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
      ' Each successful MoveNext supplies one detail record; EOF = True ends the detail section.
      If _TransactionEnumerator.MoveNext = True Then
         eArgs.EOF = False
         _Transaction = _TransactionEnumerator.Current
      Else
         eArgs.EOF = True
         _Transaction = Nothing
      End If
   End Sub

   Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
      ' Formatted after all detail rows, so it shows the sum of every printed check.
      lblTotalAmount.Text = MoneyFormat(_TotalAmount)
   End Sub
End Class
