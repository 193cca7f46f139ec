' Feeds a cash-drawer section report its transaction rows and fills its group footer with
' per-group money, bill, coin and item totals. FetchData walks the transaction enumerator. When
' that runs dry it may switch to a second transaction list as group 1, and it writes the group
' number to the GroupID field, which the group header turns into a group name. Before each group
' footer is formatted, the coin block is laid out again to suit the display flags. The footer then
' prints the accumulated totals and adds the group amount into a running cash-drawer total. Last,
' it clears the per-group accumulators so the next group starts at zero.
Option Explicit On
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports libLockdown
Imports clDatabase

Partial Public Class rptCashDrawer
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Current row for the detail section; FetchData sets it from the enumerator and sets it to
    ''' Nothing when data ends.
    ''' </summary>
    Dim _Transaction As Transaction
    ''' <summary>
    ''' Replaced by an enumerator over _Transactions2 once the first list is exhausted in separated
    ''' mode.
    ''' </summary>
    Dim _TransactionEnumerator As TransactionList.TransactionsEnumerator

    ''' <summary>
    ''' Per-group money sums; the group footer prints them and then zeroes them, after first adding
    ''' _TotalAmount into _CDTotalAmount.
    ''' </summary>
    Dim _TotalAmount As Long
    Dim _TotalCash As Long
    Dim _TotalChecks As Long
    Dim _TotalMoneyOrders As Long
    Dim _TotalOther As Long

    ''' <summary>
    ''' Per-group counts of each bill denomination, printed and then zeroed at the end of each group
    ''' footer.
    ''' </summary>
    Dim _Total1 As Integer
    Dim _Total2 As Integer
    Dim _Total5 As Integer
    Dim _Total10 As Integer
    Dim _Total20 As Integer
    Dim _Total50 As Integer
    Dim _Total100 As Integer
    ''' <summary>
    ''' Used as money, not a count: with _TotalCoinDetail it is subtracted from the group total to
    ''' give the manual figure.
    ''' </summary>
    Dim _TotalCashDetail As Integer

    ''' <summary>
    ''' Per-group coin counts, printed in the footer and zeroed after display like the bill counts.
    ''' </summary>
    Dim _Total1Coin As Integer
    Dim _Total5Coin As Integer
    Dim _Total10Coin As Integer
    Dim _Total25Coin As Integer
    Dim _Total50Coin As Integer
    Dim _Total100Coin As Integer
    Dim _TotalCoinDetail As Integer

    ''' <summary>
    ''' When set, the footer figures start from this drawer's primary account balance less its
    ''' recorded change, not from zero.
    ''' </summary>
    Dim _PettyCashDrawer As libLockdown.CashDrawer

    ''' <summary>
    ''' Applies to a single footer: GroupFooter1_Format hides the breakdown when it is True and then
    ''' sets it back to False.
    ''' </summary>
    Dim _HideCoinCashDetails As Boolean

    ''' <summary>
    ''' Switches the detail section between its two stored heights and shows or hides the six coin
    ''' labels and boxes together, so the section height matches the rows it contains.
    ''' </summary>
    Private Sub ShowIndividualCoinCounts(ByVal Show As Boolean)
        If Show = False Then
            Me.Detail.Height = Me._HeightWithoutBreakdown
        Else
            Me.Detail.Height = Me._HeightWithBreakdown
        End If

        Me.lbl1Coin.Visible = Show
        Me.lbl5Coin.Visible = Show
        Me.lbl10Coin.Visible = Show
        Me.lbl25Coin.Visible = Show
        Me.lbl50Coin.Visible = Show
        Me.lbl100Coin.Visible = Show

        Me.txt1Coin.Visible = Show
        Me.txt5Coin.Visible = Show
        Me.txt10Coin.Visible = Show
        Me.txt25Coin.Visible = Show
        Me.txt50Coin.Visible = Show
        Me.txt100Coin.Visible = Show
    End Sub

    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Static, so its value persists across FetchData calls on this instance: it is 0 for
        ' first-list rows and 1 afterwards, and it never passes 1 because the loop below only runs
        ' while it is below 1.
        Static GroupID As Long = 0
        Dim NewGroup As Boolean = False

        Me.Line4.Visible = True

        ' Group name and cash-drawer total are shown only when previous transactions are enabled
        ' and old counts are kept separate; the total waits until _StartOldCounts is True, so it
        ' appears only in group 1.
        If GlobalSettings.UserOptions.CashDrawerPrevTransaction("") = False Then
            Me.lblGroupName.Visible = False
            Me.lblCashDrawerTotalLabel.Visible = False
            Me.lblCDTotalAmount.Visible = False
        ElseIf Me._SeperateOldCounts And GlobalSettings.UserOptions.CashDrawerPrevTransaction("") = True Then
            Me.lblGroupName.Visible = True
            Me.lblSectionTotalLabel.Text = "Section Total:"
            If Me._StartOldCounts = True Then
                Me.lblCashDrawerTotalLabel.Visible = True
                Me.lblCDTotalAmount.Visible = True
            End If
        ElseIf Me._SeperateOldCounts = False Then
            Me.lblGroupName.Visible = False
            Me.lblCashDrawerTotalLabel.Visible = False
            Me.lblCDTotalAmount.Visible = False
            Me._StartOldCounts = False
        End If

        ' The normal case: hand back the next row of the current list.
        If Me._TransactionEnumerator.MoveNext Then
            eArgs.EOF = False
            Me._Transaction = Me._TransactionEnumerator.Current
        Else
            ' Runs at most once per report. Example: the first list has 3 rows and _Transactions2
            ' has 2. Calls 1–3 return rows with GroupID 0. Call 4 raises GroupID to 1 and returns
            ' the first second-list row, and call 5 returns the second. On call 6 GroupID is
            ' already 1, so the loop is skipped and EOF is set.
            Do While GroupID < 1 And NewGroup = False

                GroupID += 1I

                If GlobalSettings.UserOptions.CashDrawerPrevTransaction("") AndAlso Me._SeperateOldCounts Then
                    Me._StartOldCounts = True
                    ' With an empty second list there are no group 1 rows, so NewGroup stays False
                    ' and data ends. The cash-drawer total is switched on here so it still prints
                    ' in the last footer.
                    If Me._Transactions2.Count > 0 Then
                        NewGroup = True
                        ' Details are loaded before the enumerator is taken. MoveNext is called
                        ' once here because this same call has to return the first row of the new
                        ' list.
                        Me._Transactions2.LoadDetailList()
                        Me._TransactionEnumerator = Me._Transactions2.GetLockedEnumerator()
                        Me._TransactionEnumerator.MoveNext()

                        eArgs.EOF = False
                        Me._Transaction = Me._TransactionEnumerator.Current
                    Else
                        Me.lblGroupName.Visible = False
                        Me.lblCashDrawerTotalLabel.Visible = True
                        Me.lblCDTotalAmount.Visible = True
                    End If
                Else
                    NewGroup = True
                    Me.lblCashDrawerTotalLabel.Visible = False
                    Me.lblCDTotalAmount.Visible = False
                End If
            Loop
            ' Only reached as False when no second group was started, which marks the end of the
            ' report data.
            If NewGroup = False Then
                eArgs.EOF = True
                Me._Transaction = Nothing
            End If
        End If

        ' Written on every call, end of data included; a change from 0 to 1 is what separates the
        ' two groups' rows.
        Me.Fields("GroupID").Value = GroupID
    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format

    End Sub

    Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format
        If Me._CashDrawer IsNot Nothing Then
            ' The numeric group ID is cast to the drawer's group enum to pick the header text;
            ' without a drawer the header stays blank.
            Me.lblGroupName.Text = Me._CashDrawer.ItemGroupName(CType(Me.Fields("GroupID").Value, libLockdown.CashDrawer.CashDrawerTransGroupEnum))
        Else
            Me.lblGroupName.Text = ""
        End If
    End Sub

    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format
        Dim lngTotalItems As Integer

        ' Coin positions and footer height are set first so they match the current flags before
        ' any text is filled.
        Call Me.MoveCoinsAsNeeded()

        lngTotalItems = Me._CashItems + Me._CheckItems + Me._MoneyOrderItems + Me._OtherItems
        If Me._PettyCashDrawer IsNot Nothing Then
            Dim lngBalanceChange As Integer

            ' CInt throws OverflowException if the balance change is outside the Integer range.
            lngBalanceChange = CInt(Me._AccountChanges.GetBalanceChangeByID(Me._PettyCashDrawer.PrimaryAccount.AccountID, True))

            ' Example: balance 500 and change 200 give a beginning balance of 300. With a group
            ' total of 150 the total reads 450. Cash detail 100 plus coin detail 20 then leave a
            ' manual figure of 330.
            Me.lblBeginningBalance.Text = MoneyFormat(Me._PettyCashDrawer.PrimaryAccount.Balance - lngBalanceChange)
            Me.lblTotalAmount.Text = MoneyFormat(Me._PettyCashDrawer.PrimaryAccount.Balance - lngBalanceChange + Me._TotalAmount)
            Me.lblManual.Text = MoneyFormat((Me._PettyCashDrawer.PrimaryAccount.Balance - lngBalanceChange) + Me._TotalAmount - (Me._TotalCashDetail + Me._TotalCoinDetail))
        Else
            Me.lblTotalAmount.Text = MoneyFormat(Me._TotalAmount)
            Me.lblManual.Text = MoneyFormat((Me._TotalAmount) - (Me._TotalCashDetail + Me._TotalCoinDetail))
        End If

        ' Not cleared per group, so lblCDTotalAmount shows the sum of every group footer printed
        ' so far.
        Me._CDTotalAmount += Me._TotalAmount



        Me.lblTotalCash.Text = MoneyFormat(Me._TotalCash)
        Me.lblTotalChecks.Text = MoneyFormat(Me._TotalChecks)
        Me.lblTotalMoneyOrders.Text = MoneyFormat(Me._TotalMoneyOrders)
        Me.lblTotalOther.Text = MoneyFormat(Me._TotalOther)
        Me.lblTotalAmountSimple.Text = MoneyFormat(Me._TotalAmount)

        ' The money totals are cleared here, so the next group footer shows its own amounts.
        ' Bill, coin and item counts are cleared at the end of this method, after they are shown.
        Me._TotalAmount = 0
        Me._TotalCash = 0
        Me._TotalChecks = 0
        Me._TotalMoneyOrders = 0
        Me._TotalOther = 0

        Me.lblCDTotalAmount.Text = MoneyFormat(Me._CDTotalAmount)

        Me.lblTotal1.Text = CStr(Me._Total1)
        Me.lblTotal2.Text = CStr(Me._Total2)
        Me.lblTotal5.Text = CStr(Me._Total5)
        Me.lblTotal10.Text = CStr(Me._Total10)
        Me.lblTotal20.Text = CStr(Me._Total20)
        Me.lblTotal50.Text = CStr(Me._Total50)
        Me.lblTotal100.Text = CStr(Me._Total100)

        ' This block only hides controls; their texts below are still filled in.
        If Me._HideCoinCashDetails = True Then
            Me.lblTotalCoin1Label.Visible = False
            Me.lblTotalCoin1.Visible = False
            Me.lblTotalCoin5Label.Visible = False
            Me.lblTotalCoin5.Visible = False
            Me.lblTotalCoin10Label.Visible = False
            Me.lblTotalCoin10.Visible = False
            Me.lblTotalCoin25Label.Visible = False
            Me.lblTotalCoin25.Visible = False
            Me.lblTotalCoin50Label.Visible = False
            Me.lblTotalCoin50.Visible = False
            Me.lblTotalCoin100Label.Visible = False
            Me.lblTotalCoin100.Visible = False
            Me.lblTotalCoinDetail.Visible = False
            Me.lblTotalCoinDetailLabel.Visible = False
            Me.lblManual.Visible = False
            Me.lblManualLabel.Visible = False

            Me.lblTotal1Label.Visible = False
            Me.lblTotal1.Visible = False
            Me.lblTotal2Label.Visible = False
            Me.lblTotal2.Visible = False
            Me.lblTotal5Label.Visible = False
            Me.lblTotal5.Visible = False
            Me.lblTotal10Label.Visible = False
            Me.lblTotal10.Visible = False
            Me.lblTotal20Label.Visible = False
            Me.lblTotal20.Visible = False
            Me.lblTotal50Label.Visible = False
            Me.lblTotal50.Visible = False
            Me.lblTotal100Label.Visible = False
            Me.lblTotal100.Visible = False
            Me.lblTotalCashDetail.Visible = False
            Me.lblTotalCashDetailLabel.Visible = False
        End If

        Me.lblTotalCoin1.Text = CStr(Me._Total1Coin)
        Me.lblTotalCoin5.Text = CStr(Me._Total5Coin)
        Me.lblTotalCoin10.Text = CStr(Me._Total10Coin)
        Me.lblTotalCoin25.Text = CStr(Me._Total25Coin)
        Me.lblTotalCoin50.Text = CStr(Me._Total50Coin)
        Me.lblTotalCoin100.Text = CStr(Me._Total100Coin)

        Me.lblCashItems.Text = CStr(Me._CashItems)
        Me.lblCheckItems.Text = CStr(Me._CheckItems)
        Me.lblMoneyOrderItems.Text = CStr(Me._MoneyOrderItems)
        Me.lblOtherItems.Text = CStr(Me._OtherItems)

        Me.lblTotalItems.Text = CStr(lngTotalItems)

        Me.lblTotalCashDetail.Text = MoneyFormat((Me._TotalCashDetail))
        Me.lblTotalCoinDetail.Text = MoneyFormat((Me._TotalCoinDetail))

        ' Counts are cleared only after the labels above have taken their values, so each footer
        ' shows only its own group.
        Me._Total1 = 0
        Me._Total2 = 0
        Me._Total5 = 0
        Me._Total10 = 0
        Me._Total20 = 0
        Me._Total50 = 0
        Me._Total100 = 0
        Me._TotalCashDetail = 0
        Me._Total1Coin = 0
        Me._Total5Coin = 0
        Me._Total10Coin = 0
        Me._Total25Coin = 0
        Me._Total50Coin = 0
        Me._Total100Coin = 0
        Me._TotalCoinDetail = 0
        Me._CashItems = 0
        Me._CheckItems = 0
        Me._MoneyOrderItems = 0
        Me._OtherItems = 0

        ' Reset so the hiding applies to this footer alone.
        Me._HideCoinCashDetails = False

    End Sub

    Private Sub rptCashDrawer_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize
        ' The field has to exist before the first FetchData call writes GroupID to it.
        Me.Fields.Add("GroupID")
    End Sub

    Private Sub MoveCoinsAsNeeded()
        ' There are two layouts. With receipts and coin details on, the coin block goes to the
        ' left column. Otherwise it sits in a right column beside the bills at a fixed footer
        ' height.
        If Me._MoneyRecepts = True AndAlso Me._DisplayCoinDetails = True Then
            Dim OffSetHeight As Single

            If Me._DisplayCashDetails = True Then
                ' The coin block moves lower in the left column when cash details are also
                ' displayed.
                OffSetHeight = 1.625
            Else
                OffSetHeight = 0
            End If

            ' Example: with cash details the footer is 1.844 + 1.625 = 3.469 tall. The first coin
            ' row sits at 0.125 + 1.625 = 1.75 and the manual figure at 3.25.
            Me.GroupFooter1.Height = 1.844 + OffSetHeight

            Me.lblTotalCoin1Label.Location = New System.Drawing.PointF(0.063!, 0.125 + OffSetHeight)
            Me.lblTotalCoin1.Location = New System.Drawing.PointF(1.125!, 0.125 + OffSetHeight)
            Me.lblTotalCoin5Label.Location = New System.Drawing.PointF(0.063!, 0.313 + OffSetHeight)
            Me.lblTotalCoin5.Location = New System.Drawing.PointF(1.125!, 0.313 + OffSetHeight)
            Me.lblTotalCoin10Label.Location = New System.Drawing.PointF(0.063!, 0.5 + OffSetHeight)
            Me.lblTotalCoin10.Location = New System.Drawing.PointF(1.125!, 0.5 + OffSetHeight)
            Me.lblTotalCoin25Label.Location = New System.Drawing.PointF(0.063!, 0.688 + OffSetHeight)
            Me.lblTotalCoin25.Location = New System.Drawing.PointF(1.125!, 0.688 + OffSetHeight)

            Me.lblTotalCoin50Label.Location = New System.Drawing.PointF(0.063!, 0.875 + OffSetHeight)
            Me.lblTotalCoin50.Location = New System.Drawing.PointF(1.125!, 0.875 + OffSetHeight)

            Me.lblTotalCoin100Label.Location = New System.Drawing.PointF(0.063!, 1.063 + OffSetHeight)
            Me.lblTotalCoin100.Location = New System.Drawing.PointF(1.125!, 1.063 + OffSetHeight)

            Me.lblTotalCoinDetail.Location = New System.Drawing.PointF(0.5!, 1.313 + OffSetHeight)
            Me.lblTotalCoinDetailLabel.Location = New System.Drawing.PointF(0.063!, 1.313 + OffSetHeight)

            Me.lblManualLabel.Location = New System.Drawing.PointF(0.063!, 1.625 + OffSetHeight)
            Me.lblManual.Location = New System.Drawing.PointF(0.063! + 0.75!, 1.625 + OffSetHeight)
        Else
            ' The coin labels sit at x 2.063 with values at 3.125, and the manual figure is fixed
            ' at y 1.75.
            Me.GroupFooter1.Height = 1.844!

            Me.lblTotalCoin1Label.Location = New System.Drawing.PointF(2.063!, 0.125!)
            Me.lblTotalCoin1.Location = New System.Drawing.PointF(3.125!, 0.125!)
            Me.lblTotalCoin5Label.Location = New System.Drawing.PointF(2.063!, 0.313!)
            Me.lblTotalCoin5.Location = New System.Drawing.PointF(3.125!, 0.313!)
            Me.lblTotalCoin10Label.Location = New System.Drawing.PointF(2.063!, 0.5!)
            Me.lblTotalCoin10.Location = New System.Drawing.PointF(3.125!, 0.5!)
            Me.lblTotalCoin25Label.Location = New System.Drawing.PointF(2.063!, 0.688!)
            Me.lblTotalCoin25.Location = New System.Drawing.PointF(3.125!, 0.688!)

            Me.lblTotalCoin50Label.Location = New System.Drawing.PointF(2.063!, 0.875!)
            Me.lblTotalCoin50.Location = New System.Drawing.PointF(3.125!, 0.875!)

            Me.lblTotalCoin100Label.Location = New System.Drawing.PointF(2.063!, 1.063!)
            Me.lblTotalCoin100.Location = New System.Drawing.PointF(3.125!, 1.063!)

            Me.lblTotalCoinDetail.Location = New System.Drawing.PointF(2.5!, 1.313!)
            Me.lblTotalCoinDetailLabel.Location = New System.Drawing.PointF(2.063!, 1.313!)

            Me.lblManualLabel.Location = New System.Drawing.PointF(0.063!, 1.75!)
            Me.lblManual.Location = New System.Drawing.PointF(0.063! + 0.75!, 1.75!)
        End If

    End Sub

    Private Sub Detail_Disposed(sender As Object, e As EventArgs) Handles Detail.Disposed

    End Sub
End Class
