' Fills in a cash drawer report built on ActiveReports section events. ReportStart resets the page
' counter and bill totals, loads users and, when a start date is set, petty-cash account changes,
' then gathers cash drawer IDs. The header handlers switch column labels between the regular
' layout and the DOC money receipt layout, and use _iPageNumber, which the page footer advances,
' to tell the first page from later ones. Detail_Format runs once per row of the current
' _Transaction. It writes the row's labels and adds its amount, in cents, and its bill and coin
' counts to report-level fields for later summary use.
Imports libLockdown
Imports appLockdown.modGeneral
Imports appLockdown.modReports
Imports GrapeCity.ActiveReports

Partial Public Class rptCashDrawer
    Inherits GrapeCity.ActiveReports.SectionReport

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' The counter moves only when a footer is formatted, so while page N's header is formatted
        ' it still holds N-1; PageHeader_Format relies on this to treat the first page specially.
        _iPageNumber += 1
        modPrinting.ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintedByUser.Text = "Printed By: " & Globals.GlobalSettings.CurrentUser.UserName
        lblPrintDate.Text = "Printed " & DateTime.Now.ToString("MM/dd/yyyy hh:mm tt")
    End Sub
    ''' <summary>
    ''' Runs once before any section is formatted, so the counters and bill totals cleared here
    ''' start from zero for each run of the report.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        _iPageNumber = 0
        ' Loads every user once; Detail_Format later narrows this list with a filter per row
        ' instead of querying per transaction.
        _Users.DBFind(UserList.DBFindEnum.AllUsers, 0)
        _Total1 = 0
        _Total2 = 0
        _Total5 = 0
        _Total10 = 0
        _Total20 = 0
        _Total50 = 0
        _Total100 = 0
        _TotalCashDetail = 0
        modReports.FormatHeader(ReportHeader)
        modReports.FormatPageFooter(PageFooter)
        modReports.FormatPageHeader(PageHeader)

        ' Account changes are loaded only when a petty cash start date was supplied, and only from
        ' that date on.
        If _PettyCashStartDate <> DefaultDate Then
            _AccountChanges.SinceDate = _PettyCashStartDate
            _AccountChanges.LoadChangesByAccountID(Globals.GlobalSettings.Database, True, _PettyCashDrawer.PrimaryAccount.AccountID, 0)
        End If

        ' The IDs collected here are checked in Detail_Format, where a cash add posted to one of
        ' these drawers turns on the coin detail display even without coins.
        Dim bookingManagerCashDrawers As New CashDrawerList
        bookingManagerCashDrawers.DBFind(CashDrawerList.DBFindEnum.ByName, "")
        For Each drawer In bookingManagerCashDrawers
            _BookingManagerCashDrawerIds.Add(drawer.CashDrawerID)
        Next
    End Sub
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' On the first page no footer has run yet, so the header is always shown; later pages
        ' follow the user's ShowReportHeaderFooter option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If

        ' From page two on, the per-page column labels are shown, DOC number and name columns for
        ' DOC money receipts and receipt, name, type and user columns otherwise; nothing here
        ' hides them again.
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
            lblPageAmount.Visible = True
            lblPageDOCName.Visible = _IsDOCMoneyReceipt
            lblPageDOCNumber.Visible = _IsDOCMoneyReceipt
            lblPageLine5.Visible = True
            lblPageLine6.Visible = True
            lblPageName.Visible = Not _IsDOCMoneyReceipt
            lblPageNumber.Visible = Not _IsDOCMoneyReceipt
            lblPageReceipt.Visible = Not _IsDOCMoneyReceipt
            lblPageType.Visible = Not _IsDOCMoneyReceipt
            lblPageUser.Visible = Not _IsDOCMoneyReceipt
            lblPageHeaderBackground.Visible = True
        End If
    End Sub
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' An empty subtitle hides its label instead of leaving a blank line.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
        ' Both the column headings and the matching detail fields are switched here, once per run,
        ' so every row uses the same layout.
        lblReceiptHeader.Visible = Not _IsDOCMoneyReceipt
        lblAddHDR.Visible = Not _IsDOCMoneyReceipt
        Label11.Visible = Not _IsDOCMoneyReceipt
        lblNameHeader.Visible = Not _IsDOCMoneyReceipt
        lblUserHeader.Visible = Not _IsDOCMoneyReceipt

        lblReceipt.Visible = Not _IsDOCMoneyReceipt
        lblAdd.Visible = Not _IsDOCMoneyReceipt
        lblDate.Visible = Not _IsDOCMoneyReceipt
        lblType.Visible = Not _IsDOCMoneyReceipt
        lblName.Visible = Not _IsDOCMoneyReceipt
        lblUserName.Visible = Not _IsDOCMoneyReceipt
        txtComment.Visible = Not _IsDOCMoneyReceipt

        lblDoc.Visible = _IsDOCMoneyReceipt
        txtDOC.Visible = _IsDOCMoneyReceipt
        lblDOCName.Visible = _IsDOCMoneyReceipt
        txtDOCName.Visible = _IsDOCMoneyReceipt

        ' The renamed headings match Detail_Format, which under _ReplaceHeaders puts the original
        ' transaction ID in the user column and the depositor name in the name column.
        If _ReplaceHeaders Then
            lblUserHeader.Text = "Original Receipt"
            lblNameHeader.Text = "Depositor Name"
        End If

    End Sub
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        Debug.WriteLine("Created date: " + DateTime.Now.ToString("MM/dd/yy hh:mm:ss tt"))

        Dim lAmount As Long
        Dim iEmptyCount As Integer
        Dim bShowRec As Boolean
        Dim sSpace As String
        Dim bIsManualEntry As Boolean
        bShowRec = True

        bIsManualEntry = False
        ' A row stays hidden unless there is a current transaction, but the shading at the end
        ' still toggles for it.
        Detail.Visible = False
        If _Transaction Is Nothing = False Then
            Detail.Visible = True

            ' Breakdowns are hidden and the row height reset for every row, so counts from an
            ' earlier row never carry over; the cash add branch turns them back on when needed.
            ShowIndividualBillCounts(False)
            ShowIndividualCoinCounts(False)

            ' Only a check void that has an original, while old counts are not being printed,
            ' takes its original; in every other case _OrigTransaction is the row itself.
            If Globals.GlobalSettings.UserOptions.CashDrawerPrevTransaction Then
                If _Transaction.OrigTransactionID > 0 And _Transaction.Type = Transaction.TransactionType.CheckVoid And _StartOldCounts = False Then
                    _OrigTransaction = _Transaction.DBGetOriginalTransaction()
                Else
                    _OrigTransaction = _Transaction
                End If
            Else
                _OrigTransaction = _Transaction
            End If

            ' Because _OrigTransaction equals _Transaction outside the void case above, this can
            ' only be true for such a void. Example: original MoneyCountID 7, void MoneyCountID 9,
            ' so the row is set aside in _Transactions2, hidden and cleared. The early exit also
            ' skips the shading toggle.
            If _OrigTransaction.MoneyCountID > 0 And _OrigTransaction.MoneyCountID <> _Transaction.MoneyCountID And _StartOldCounts = False Then
                _Transactions2.AddRow(_Transaction.DataRow)
                Detail.Visible = False
                _Transaction = Nothing
                Exit Sub
            End If

            ' Amounts are kept as whole cents, e.g. 12.34 becomes 1234, which matches the
            ' cent-based denomination totals below.
            If _DisplayWriteAmount = True Then
                lAmount = _Transaction.DisplayWriteAmount * 100
            Else
                lAmount = _Transaction.DisplayAdjustAmount * 100
            End If

            'V3-12354
            If _IsDOCMoneyReceipt Then
                ' Both banking fees are taken from the cent amount as stored, without the ×100
                ' scaling applied above.
                If _Transaction.Detail IsNot Nothing Then
                    lAmount -= _Transaction.Detail.BankingFee
                    lAmount -= _Transaction.Detail.SecondBankingFee
                End If
            End If

            'V3-10370, don't show corresponding canceled transaction in report
            If _Transaction.IsVoidTransaction OrElse _Transaction.IsVoided Then
                ' Only on DOC money receipts are voids and voided originals hidden. With bShowRec
                ' False no labels or totals change, though the invoice line below is still set.
                If _IsDOCMoneyReceipt Then
                    bShowRec = False
                    Detail.Visible = False
                End If
            End If

            sSpace = String.Empty
            If bShowRec Then
                lblAmount.Text = MoneyFormat(lAmount)
                Select Case _Transaction.Type
                    Case Transaction.TransactionType.Add
                        Select Case _Transaction.AddType
                            Case Transaction.AddTypeEnum.Cash
                                ' A cash add starts as a manual entry and loses that mark only if
                                ' some denomination quantity is positive.
                                bIsManualEntry = True
                                lblType.Text = "Cash"
                                _TransactionDetails.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, _Transaction.TransactionID)
                                ' The quantities are read from _Transaction.Detail, not from the
                                ' detail row being iterated, and iEmptyCount keeps growing across
                                ' iterations. With no detail rows the loop never runs and the row
                                ' stays a manual entry.
                                For Each _TransactionDetail In _TransactionDetails
                                    If _TransactionDetails.Count > 0 Then

                                        iEmptyCount += _Transaction.Detail.Qty1
                                        iEmptyCount += _Transaction.Detail.Qty2
                                        iEmptyCount += _Transaction.Detail.Qty5
                                        iEmptyCount += _Transaction.Detail.Qty10
                                        iEmptyCount += _Transaction.Detail.Qty20
                                        iEmptyCount += _Transaction.Detail.Qty50
                                        iEmptyCount += _Transaction.Detail.Qty100
                                        If _Transaction.Detail.HasBills() Then
                                            ' DisplayCashDetails and DisplayCoinDetails are only
                                            ' ever set True here, so one qualifying row turns them
                                            ' on for the rest of the report.
                                            Me.DisplayCashDetails = True
                                        End If

                                        iEmptyCount += _Transaction.Detail.Qty1Cent
                                        iEmptyCount += _Transaction.Detail.Qty5Cent
                                        iEmptyCount += _Transaction.Detail.Qty10Cent
                                        iEmptyCount += _Transaction.Detail.Qty25Cent
                                        iEmptyCount += _Transaction.Detail.Qty50Cent
                                        iEmptyCount += _Transaction.Detail.Qty100Cent
                                        If _Transaction.Detail.HasCoins() OrElse BookingManagerCashDrawerIds.Contains(_Transaction.CashDrawerID) Then
                                            Me.DisplayCoinDetails = True
                                        End If

                                        If iEmptyCount > 0 Then bIsManualEntry = False
                                    End If
                                Next

                                _CashItems += 1
                                _TotalCash += lAmount

                                ' Bill and coin counts are summed over all detail rows of this
                                ' transaction. The item totals are recomputed each pass, so after
                                ' the loop they hold the full counts.
                                If _TransactionDetails.Count > 0 Then
                                    Dim Total1 As Integer = 0
                                    Dim Total2 As Integer = 0
                                    Dim Total5 As Integer = 0
                                    Dim Total10 As Integer = 0
                                    Dim Total20 As Integer = 0
                                    Dim Total50 As Integer = 0
                                    Dim Total100 As Integer = 0
                                    Dim TotalCashItem As Integer = 0
                                    Dim Total1Coin As Integer = 0
                                    Dim Total5Coin As Integer = 0
                                    Dim Total10Coin As Integer = 0
                                    Dim Total25Coin As Integer = 0
                                    Dim Total50Coin As Integer = 0
                                    Dim Total100Coin As Integer = 0
                                    Dim TotalCoinItem As Integer = 0

                                    For Each _TransactionDetail In _TransactionDetails
                                        Total1 += _TransactionDetail.Qty1
                                        Total2 += _TransactionDetail.Qty2
                                        Total5 += _TransactionDetail.Qty5
                                        Total10 += _TransactionDetail.Qty10
                                        Total20 += _TransactionDetail.Qty20
                                        Total50 += _TransactionDetail.Qty50
                                        Total100 += _TransactionDetail.Qty100
                                        TotalCashItem = Total1 + Total2 + Total5 + Total10 + Total20 + Total50 + Total100

                                        Total1Coin += _TransactionDetail.Qty1Cent
                                        Total5Coin += _TransactionDetail.Qty5Cent
                                        Total10Coin += _TransactionDetail.Qty10Cent
                                        Total25Coin += _TransactionDetail.Qty25Cent
                                        Total50Coin += _TransactionDetail.Qty50Cent
                                        Total100Coin += _TransactionDetail.Qty100Cent
                                        TotalCoinItem = Total1Coin + Total5Coin + Total10Coin + Total25Coin + Total50Coin + Total100Coin
                                    Next

                                    ' Counts appear on the row only when the option is on and at
                                    ' least one bill or coin was counted; otherwise the breakdown
                                    ' hidden earlier stays hidden.
                                    If TotalCashItem > 0 AndAlso _ShowIndividualDenominations Then
                                        ShowIndividualBillCounts(True)
                                        txt1Bills.Text = Total1
                                        txt2Bills.Text = Total2
                                        txt5Bills.Text = Total5
                                        txt10Bills.Text = Total10
                                        txt20Bills.Text = Total20
                                        txt50Bills.Text = Total50
                                        txt100Bills.Text = Total100
                                    End If

                                    If TotalCoinItem > 0 AndAlso _ShowIndividualDenominations Then
                                        ShowIndividualCoinCounts(True)
                                        txt1Coin.Text = Total1Coin
                                        txt5Coin.Text = Total5Coin
                                        txt10Coin.Text = Total10Coin
                                        txt25Coin.Text = Total25Coin
                                        txt50Coin.Text = Total50Coin
                                        txt100Coin.Text = Total100Coin
                                    End If

                                    _Total1 += Total1
                                    _Total2 += Total2
                                    _Total5 += Total5
                                    _Total10 += Total10
                                    _Total20 += Total20
                                    _Total50 += Total50
                                    _Total100 += Total100
                                    _Total1Coin += Total1Coin
                                    _Total5Coin += Total5Coin
                                    _Total10Coin += Total10Coin
                                    _Total25Coin += Total25Coin
                                    _Total50Coin += Total50Coin
                                    _Total100Coin += Total100Coin

                                    ' Both sums are in cents like lAmount. Example: 3 quarters add
                                    ' 75 to the coin total, and 2 twenties add (2×20)×100 = 4000
                                    ' to the cash total.
                                    _TotalCoinDetail += Total1Coin + Total5Coin * 5 + Total10Coin * 10 + Total25Coin * 25 + Total50Coin * 50 + Total100Coin * 100
                                    _TotalCashDetail += (Total1 + Total2 * 2 + Total5 * 5 + Total10 * 10 + Total20 * 20 + Total50 * 50 + Total100 * 100) * 100
                                End If
                            Case Transaction.AddTypeEnum.Check, Transaction.AddTypeEnum.CashiersCheck, Transaction.AddTypeEnum.GovernmentCheck
                                lblType.Text = "Check"
                                _CheckItems += 1
                                _TotalChecks += lAmount
                            Case Transaction.AddTypeEnum.MoneyOrder
                                lblType.Text = "M.O."
                                _MoneyOrderItems += 1
                                _TotalMoneyOrders += lAmount
                            Case Transaction.AddTypeEnum.Other
                                lblType.Text = "Import"
                                _OtherItems += 1
                                _TotalOther += lAmount
                            ' Any other add type is counted and totalled as cash.
                            Case Else
                                lblType.Text = "Cash"
                                _CashItems += 1
                                _TotalCash += lAmount
                        End Select

                    Case Transaction.TransactionType.CheckVoid
                        Select Case _Transaction.AddType
                            Case Transaction.AddTypeEnum.Check, Transaction.AddTypeEnum.CashiersCheck, Transaction.AddTypeEnum.GovernmentCheck
                                lblType.Text = "CheckVoid"
                                'denominations of old transaction should be added in report header when toggle is disabled
                                'denominations of current transaction should be minus in report header when toggle is disabled
                                If _SeperateTransactionCounts = True And _StartOldCounts = True Then
                                    _CheckItems += 1
                                Else
                                    _CheckItems -= 1
                                End If
                                ' The void's amount is added as is, so its sign decides whether it
                                ' lowers the check total; only the item count depends on the two
                                ' flags.
                                _TotalChecks += lAmount

                            Case Transaction.AddTypeEnum.MoneyOrder
                                lblType.Text = "MOVoid"
                                'denominations of old transaction should be added in report header when toggle is disabled
                                'denominations of current transaction should be minus in report header when toggle is disabled
                                If _SeperateTransactionCounts = True And _StartOldCounts = True Then
                                    _MoneyOrderItems += 1
                                Else
                                    _MoneyOrderItems -= 1
                                End If
                                _TotalMoneyOrders += lAmount

                            Case Transaction.AddTypeEnum.Cash
                                lblType.Text = "CashVoid"
                                'denominations of old transaction should be added in report header when toggle is disabled
                                'denominations of current transaction should be minus in report header when toggle is disabled
                                If _SeperateTransactionCounts = True And _StartOldCounts = True Then
                                    _CashItems += 1
                                Else
                                    _CashItems -= 1
                                End If
                                _TotalCash += lAmount

                                ' GroupID comes from the report's data field for this row; a
                                ' CashDeposit group leaves _HideCoinCashDetails as it is, and only
                                ' CoinCashDeposit sets it.
                                Dim GrpID = CInt(Me.Fields.Item("GroupID").Value)

                                Select Case GrpID
                                    Case CashDrawer.CashDrawerTransGroupEnum.CashDeposit
                                    Case CashDrawer.CashDrawerTransGroupEnum.CoinCashDeposit
                                        _HideCoinCashDetails = True
                                End Select

                            Case Else
                                lblType.Text = _Transaction.DisplayType
                                _TotalOther += lAmount
                        End Select

                    Case Transaction.TransactionType.CashDisbursement
                        ' Disbursements and their voids change only the cash total, not the cash
                        ' item count.
                        lblType.Text = "CashDisb"
                        _TotalCash += lAmount
                    Case Transaction.TransactionType.CashDisbursementVoid
                        lblType.Text = "CashDisbV"
                        _TotalCash += lAmount

                    Case Transaction.TransactionType.GiftCard
                        ' Only gift cards for the configured gift card entity, when write amounts
                        ' are not displayed, are negated and counted as other items; the label is
                        ' reformatted so it shows the negated value.
                        If _Transaction.PrimaryEntityID = Globals.GlobalSettings.UserOptions.GiftCardEntityID And DisplayWriteAmount = False Then
                            lblType.Text = "GiftCard"
                            _OtherItems += 1
                            lAmount = lAmount * -1 'V3-12466 only need negative value in report when checkbox is unchecked.
                            lblAmount.Text = MoneyFormat(lAmount)
                            _TotalOther += lAmount
                        Else
                            lblType.Text = _Transaction.DisplayType
                            _TotalOther += lAmount
                        End If

                    Case Else
                        lblType.Text = _Transaction.DisplayType
                        _TotalOther += lAmount
                End Select

                lblDate.Text = _Transaction.DatePosted.ToShortDateString
                ' The grand total uses lAmount after any fee deduction and gift card negation, so
                ' it agrees with the per-type totals.
                _TotalAmount += lAmount
                ' With add numbers on, the receipt column shows the add number, or nothing when it
                ' is zero; otherwise it shows the transaction ID and the separate add column shows
                ' the add number.
                If _DisplayAddNumbers = True Then
                    If _Transaction.AddNumber > 0 Then
                        lblReceipt.Text = _Transaction.AddNumber
                    Else
                        lblReceipt.Text = ""
                    End If
                Else
                    lblReceipt.Text = _Transaction.TransactionID
                    lblAdd.Text = _Transaction.AddNumber
                End If

                sSpace = String.Empty
                If _IsDOCMoneyReceipt Then
                    txtDOCName.Text = ""
                    txtDOC.Text = ""
                    ' The resident comes from the detail's redirect entity; with no detail, both
                    ' DOC fields stay blank.
                    If _Transaction.Detail IsNot Nothing Then
                        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _Transaction.Detail.RedirectEntityId)
                        If _Residents.Count > 0 Then
                            _Resident = _Residents(0)
                            txtDOCName.Text = _Resident.Name
                            txtDOC.Text = _Resident.DOCNumber
                        Else
                            txtDOCName.Text = "No Resident."
                        End If
                    End If
                Else
                    _Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _Transaction.PrimaryEntityID)

                    'V3-5259
                    Dim kioskTransaction As KioskTransaction = Nothing
                    ' A failed kiosk lookup is ignored and leaves kioskTransaction as Nothing, so
                    ' the row prints without the fund suffix.
                    Try
                        kioskTransaction = _KioskTransactions.Find(KioskTransactionList.FindEnum.ByGUID, _Transaction.GUIDReference)
                    Catch ex As Exception

                    End Try

                    If kioskTransaction IsNot Nothing AndAlso kioskTransaction.EntityID > 0 Then
                        Dim feeFund As FinancialEntityList = New FinancialEntityList
                        feeFund.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, kioskTransaction.EntityID)
                        If feeFund.Count > 0 Then
                            ' Filled only for kiosk transactions with an entity; it is appended to
                            ' the comment below, e.g. "to " plus the fund's display name.
                            sSpace = "to " & feeFund(0).DisplayName
                        End If
                    End If

                    If _Residents.Count > 0 Then
                        ' The account name is shown unless a fee payment fund is configured and
                        ' either the resident or the secondary entity is that fund. In that case
                        ' the depositor name comes from this transaction's detail for adds and
                        ' gift cards, or from the original's detail for voids. Other types leave
                        ' lblName as it was.
                        If Globals.GlobalSettings.UserOptions.FeePaymentFundID = 0 OrElse (_Residents(0).EntityID <> Globals.GlobalSettings.UserOptions.FeePaymentFundID AndAlso _Transaction.SecEntityID <> Globals.GlobalSettings.UserOptions.FeePaymentFundID) Then
                            lblName.Text = _Residents(0).DisplayName.Trim
                        Else
                            If _Transaction.Type = Transaction.TransactionType.Add OrElse _Transaction.Type = Transaction.TransactionType.GiftCard Then
                                lblName.Text = _Transactions.Details.Find(TransactionDetailList.FindEnum.ByTransactionID, _Transaction.TransactionID).DepositorName
                            ElseIf _Transaction.Type = Transaction.TransactionType.CheckVoid OrElse _Transaction.Type = Transaction.TransactionType.GiftCardVoid Then
                                _OrigTransaction.LoadDetail()
                                lblName.Text = _OrigTransaction.Detail.DepositorName
                            End If
                        End If
                    Else
                        'IC-128 by removal of cash drawer between sites on 7/5/2019
                        If _Transaction.Type = Transaction.TransactionType.CDSiteTransferSend Or _Transaction.Type = Transaction.TransactionType.CDSiteTransferReceive Or _Transaction.Type = Transaction.TransactionType.CDTransferSend Or _Transaction.Type = Transaction.TransactionType.CDTransferReceive Then
                            lblName.Text = ""
                        Else
                            lblName.Text = "ERROR FINDING ACCT"
                        End If
                    End If
                End If

                If bIsManualEntry Then
                    ' Trim drops the trailing space when sSpace is empty, e.g. comment "Deposit"
                    ' with no suffix gives "Deposit", not "Deposit ".
                    txtComment.Text = "Manual Entry - " & String.Format("{0} {1}", _Transaction.CommentOrig.Trim, sSpace).Trim
                Else
                    txtComment.Text = String.Format("{0} {1}", _Transaction.CommentOrig.Trim, sSpace).Trim
                End If

                ' Narrows the user list loaded in ReportStart to this transaction's user, so
                ' _Users(0) below is that user when one exists.
                _Users.ActivateFilter("UserID = " & _Transaction.UserID, "", DataViewRowState.CurrentRows)

                ' Under replaced headers, a void involving the fee payment fund shows its original
                ' transaction ID in the user column, as the "Original Receipt" heading says. Since
                ' _ReplaceHeaders is True in this branch, the inner user-name test always fails
                ' and other voids get a blank.
                If _ReplaceHeaders AndAlso (_Transaction.Type = Transaction.TransactionType.CheckVoid OrElse _Transaction.Type = Transaction.TransactionType.GiftCardVoid) Then
                    Dim needToShowUserName = False
                    needToShowUserName = _Transaction.PrimaryEntityID = Globals.GlobalSettings.UserOptions.FeePaymentFundID OrElse _Transaction.SecEntityID = Globals.GlobalSettings.UserOptions.FeePaymentFundID

                    If needToShowUserName Then
                        lblUserName.Text = _Transaction.OrigTransactionID
                    Else
                        If _Users.Count > 0 AndAlso _ReplaceHeaders = False Then
                            lblUserName.Text = _Users(0).UserName
                        Else
                            lblUserName.Text = ""
                        End If
                    End If

                Else
                    ' A user name is printed only when headers are not replaced; otherwise the
                    ' column is blank.
                    If _Users.Count > 0 AndAlso _ReplaceHeaders = False Then
                        lblUserName.Text = _Users(0).UserName
                    Else
                        lblUserName.Text = ""
                    End If
                End If
            End If
            ' Set even when bShowRec is False, so the invoice line is refreshed for hidden DOC
            ' voids as well.
            If _Transaction.InvoiceID > 0 Then
                txtInvoiceID.Text = "InvoiceID: " & _Transaction.InvoiceID
                txtInvoiceID.Visible = True
            Else
                txtInvoiceID.Visible = False
            End If
        End If

        ' Shading alternates on every formatted row, hidden ones included, except rows set aside
        ' by the early exit above.
        If _Shade = True Then
            Detail.BackColor = System.Drawing.Color.Gainsboro
        Else
            Detail.BackColor = System.Drawing.Color.White
        End If

        _Shade = Not _Shade

        Debug.WriteLine("Created date: " + DateTime.Now.ToString("MM/dd/yy hh:mm:ss tt"))
    End Sub

    ''' <summary>
    ''' Switches the detail section between its two preset heights so the bill breakdown row takes
    ''' space only when shown, then shows or hides every bill label and value together.
    ''' </summary>
    Private Sub ShowIndividualBillCounts(Show As Boolean)
        If Show = False Then
            Detail.Height = _HeightWithoutBreakdown
        Else
            Detail.Height = _HeightWithBreakdown
        End If

        lbl1Bills.Visible = Show
        lbl2Bills.Visible = Show
        lbl5Bills.Visible = Show
        lbl10Bills.Visible = Show
        lbl20Bills.Visible = Show
        lbl50Bills.Visible = Show
        lbl100Bills.Visible = Show

        txt1Bills.Visible = Show
        txt2Bills.Visible = Show
        txt5Bills.Visible = Show
        txt10Bills.Visible = Show
        txt20Bills.Visible = Show
        txt50Bills.Visible = Show
        txt100Bills.Visible = Show
    End Sub

End Class
