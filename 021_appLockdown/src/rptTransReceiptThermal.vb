''' <summary>
''' Prints a thermal-printer receipt with one detail row per transaction in a list, optionally seen
''' from one resident (financial entity). The Transactions setter creates the enumerator that
''' FetchData walks and picks a main transaction. That transaction's date, ID, user, drawer and bank
''' account fill the page header and drive the footer's balances and signature. Detail_Format labels
''' each row's type and amount for the resident and records the last row's date, ID and type, which
''' ReportFooter_Format then passes to the shared account-balance builder. Transactions, Resident
''' and IsWindowReceipt must be set before the report runs. Window receipts skip child rows and hide
''' the prior and running balances.
''' </summary>
Public Class rptTransReceiptThermal
    Inherits GrapeCity.ActiveReports.SectionReport

    Private _Transactions As libLockdown.TransactionList
    Public Property Transactions() As libLockdown.TransactionList
        Get
            Return _Transactions
        End Get
        Set(ByVal value As libLockdown.TransactionList)
            _Transactions = value
            ' The enumerator is created here, so Transactions must be assigned before the report
            ' runs; FetchData advances it one row per call and nothing here resets it.
            _TransactionEnumerator = _Transactions.GetEnumerator()
            ' The loop keeps the last transaction whose ParentTransactionID is 0 as the main one;
            ' with rows parent A, child B, parent C, C becomes main.
            For Each FindTrans As libLockdown.Transaction In _Transactions
                If FindTrans.ParentTransactionID = 0 Then
                    _MainTransaction = FindTrans
                End If
            Next
            ' Details for every transaction in the list are loaded in one call and later searched
            ' by transaction ID in the detail and footer handlers.
            _TransactionDetails.DBFind(_Transactions, libLockdown.TransactionDetailList.DBFindListEnum.ByTransactionID)
            ' When no row has a zero parent ID, the first row serves as the main transaction, so
            ' the header and footer have one to use whenever the list has rows.
            If _MainTransaction Is Nothing Then _MainTransaction = _Transactions.Item(0)
        End Set
    End Property

    Private _TransactionEnumerator As libLockdown.TransactionList.TransactionsEnumerator
    Private _Transaction As libLockdown.Transaction
    ''' <summary>
    ''' Filled by the Transactions setter; rows without a detail record get no depositor line,
    ''' reprint marker or signature.
    ''' </summary>
    Private _TransactionDetails As New libLockdown.TransactionDetailList
    Private _Resident As libLockdown.FinancialEntity
    Public Property Resident() As libLockdown.FinancialEntity
        Get
            Return _Resident
        End Get
        Set(ByVal value As libLockdown.FinancialEntity)
            _Resident = value
        End Set
    End Property
    Private _GroupSubtotal As Long
    Private _GroupTaxes As Long
    Private _GroupTotal As Long
    Private _GroupBalanceAfter As Long
    ''' <summary>
    ''' When True, FetchData skips child transactions, the header and footer hide balance fields,
    ''' and deposit-sanction combos show the normal amount instead of a bill amount.
    ''' </summary>
    Private _WindowReceipt As Boolean = False
    Public Property IsWindowReceipt() As Boolean
        Get
            Return _WindowReceipt
        End Get
        Set(ByVal value As Boolean)
            _WindowReceipt = value
        End Set
    End Property

    ''' <summary>
    ''' _AccountChanges is handed to the footer's balance builder; _PriorAccountChanges collects
    ''' changes since the main transaction so the header can back out the prior balance.
    ''' </summary>
    Private _AccountChanges As New clDatabase.AccountChanges, _PriorAccountChanges As New clDatabase.AccountChanges
    ''' <summary>
    ''' Filled from the most recently formatted detail row and read by ReportFooter_Format.
    ''' </summary>
    Private _LastTransType As libLockdown.Transaction.TransactionType, _LastTransDate As Date, _LastTransID As Long
    ''' <summary>
    ''' Set by the Transactions setter and moved forward by FetchData whenever a row with
    ''' ParentTransactionID 0 is fetched.
    ''' </summary>
    Private _MainTransaction As libLockdown.Transaction

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' FetchData sets _Transaction to Nothing at end of data, so a format call at that point
        ' does nothing.
        If _Transaction Is Nothing Then Return

        If _Resident Is Nothing Then
            Detail.Visible = True
        Else
            ' With a resident set, a row prints only when the resident is its primary, secondary
            ' or third entity; hidden rows still update the last-transaction fields below.
            If _Transaction.PrimaryEntityID = _Resident.EntityID Or _Transaction.SecEntityID = _Resident.EntityID Or _Transaction.ThirdEntityID = _Resident.EntityID Then
                Detail.Visible = True
            Else
                Detail.Visible = False
            End If
        End If

        ' These record the last row reached, visible or not, for the footer's balance lookup.
        _LastTransDate = _Transaction.DatePosted
        _LastTransID = _Transaction.TransactionID
        _LastTransType = _Transaction.Type

        lblType.Text = _Transaction.DisplayType(_Resident)
        lblBillAmount.Visible = False
        Select Case _Transaction.Type
            ' These types show no regular amount; only a deposit-sanction combo shows one, as
            ' lblAmount on a window receipt or otherwise as a bill amount suffixed ADBL.
            Case libLockdown.Transaction.TransactionType.Draft, libLockdown.Transaction.TransactionType.GeneralJournal, libLockdown.Transaction.TransactionType.Transfer, libLockdown.Transaction.TransactionType.Sanction, libLockdown.Transaction.TransactionType.BankFees, libLockdown.Transaction.TransactionType.CommissarySale
                lblAmount.Visible = False
                If _Transaction.ComboType = libLockdown.Transaction.ComboTypeEnum.DepositSanctionCombo Then
                    If _WindowReceipt Then
                        lblAmount.Visible = True
                    Else
                        lblBillAmount.Visible = True
                        lblBillAmount.Text = _Transaction.DisplayWriteAmount & " ADBL"
                    End If
                End If
            Case libLockdown.Transaction.TransactionType.Charge, libLockdown.Transaction.TransactionType.CreditMemo, libLockdown.Transaction.TransactionType.AdjustmentCredit, libLockdown.Transaction.TransactionType.AdjustmentDebit
                'apply or cancel credits
                lblAmount.Visible = False
                lblBillAmount.Visible = True
                If _Resident IsNot Nothing Then
                    ' And binds tighter than Or, so this reads: (resident is primary and type is
                    ' Charge or AdjustmentDebit) or (type is CreditMemo or AdjustmentCredit and
                    ' resident is not primary). A CreditMemo where the resident is the secondary
                    ' entity prints CHRG, while a Charge on that same resident prints CRED.
                    If _Resident.EntityID = _Transaction.PrimaryEntityID And (_Transaction.Type = libLockdown.Transaction.TransactionType.Charge Or _Transaction.Type = libLockdown.Transaction.TransactionType.AdjustmentDebit) Or ((_Transaction.Type = libLockdown.Transaction.TransactionType.CreditMemo Or _Transaction.Type = libLockdown.Transaction.TransactionType.AdjustmentCredit) And _Resident.EntityID <> _Transaction.PrimaryEntityID) Then
                        lblBillAmount.Text = _Transaction.DisplayWriteAmount & " CHRG"
                    Else
                        lblBillAmount.Text = _Transaction.DisplayWriteAmount & " CRED"

                    End If
                Else
                    ' With no resident there is no side to judge, so the bill amount stays visible
                    ' but blank.
                    lblBillAmount.Text = ""
                End If
            Case Else
                lblAmount.Visible = True
                ' Release verbiage appears only when the option is enabled and the row is a
                ' ResidentRelease with bill type ATMCardPurchase.
                If libLockdown.Globals.GlobalSettings.UserOptions.ReleaseVerbiageEnabled("") = True _
                        And _Transaction.Type = libLockdown.Transaction.TransactionType.ResidentRelease And _Transaction.BillType = libLockdown.Transaction.BillTypeEnum.ATMCardPurchase Then
                    ' A nonzero debit card library selects ReleaseVerbiage; zero selects
                    ' CaldenexReleaseVerbiage.
                    If libLockdown.Globals.GlobalSettings.UserOptions.DebitCardLibrary("") <> 0 Then
                        txtReleaseVerbiageOutput.Text = libLockdown.Globals.GlobalSettings.UserOptions.ReleaseVerbiage("")
                        txtReleaseVerbiageOutput.Visible = True
                    Else
                        txtReleaseVerbiageOutput.Text = libLockdown.Globals.GlobalSettings.UserOptions.CaldenexReleaseVerbiage("")
                        txtReleaseVerbiageOutput.Visible = True
                    End If
                End If
        End Select

        ' With no resident, deposits show the cleared amount and every other type shows the
        ' written amount, and the comment is taken for entity 0.
        If _Resident Is Nothing Then
            'receipt for all entity
            If _Transaction.Type = libLockdown.Transaction.TransactionType.Deposit Then
                lblAmount.Text = _Transaction.DisplayClrAmount
            Else
                lblAmount.Text = _Transaction.DisplayWriteAmount
            End If
            txtComment.Text = _Transaction.DisplayComment(0)
        Else
            'resident impact
            If _Resident.EntityID <> _Transaction.PrimaryEntityID And _Resident.EntityID <> _Transaction.SecEntityID And _Resident.EntityID <> _Transaction.ThirdEntityID Then
                'receipt not for resident
                Dim fList As New libLockdown.FinancialEntityList
                ' This branch fills rows the visibility check above has hidden, describing them
                ' from the primary entity's view: name, comment, adjusted amount and type label
                ' all use that entity.
                fList.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.EntityID, _Transaction.PrimaryEntityID)
                If fList.Count > 0 Then
                    Dim LookupEntity As libLockdown.FinancialEntity = fList(0)
                    txtComment.Text = LookupEntity.DisplayName & vbCrLf & _Transaction.DisplayComment(LookupEntity.EntityID)
                    lblAmount.Text = _Transaction.DisplayAdjustAmount(LookupEntity)
                    lblType.Text = _Transaction.DisplayType(LookupEntity)
                    If _Transaction.Type = libLockdown.Transaction.TransactionType.Charge Or _Transaction.Type = libLockdown.Transaction.TransactionType.CreditMemo Then
                        ' Without inner parentheses this groups as (primary and Charge) or
                        ' (CreditMemo and not primary); when the found entity's ID equals the
                        ' primary ID, a Charge prints CHRG and a CreditMemo prints CRED.
                        If (LookupEntity.EntityID = _Transaction.PrimaryEntityID And _Transaction.Type = libLockdown.Transaction.TransactionType.Charge Or _Transaction.Type = libLockdown.Transaction.TransactionType.CreditMemo And LookupEntity.EntityID <> _Transaction.PrimaryEntityID) Then
                            lblBillAmount.Text = _Transaction.DisplayWriteAmount & " CHRG"
                        Else
                            lblBillAmount.Text = _Transaction.DisplayWriteAmount & " CRED"

                        End If
                    End If
                End If
            Else
                ' For the resident's own rows, the comment and adjusted amount use the resident,
                ' and a non-empty depositor name in the detail record adds a Paid By line followed
                ' by the depositor address.
                Dim transDetail As libLockdown.TransactionDetail = _TransactionDetails.Find(libLockdown.TransactionDetailList.FindEnum.ByTransactionID, _Transaction.TransactionID)
                txtComment.Text = _Transaction.DisplayComment(_Resident.EntityID)
                lblAmount.Text = _Transaction.DisplayAdjustAmount(_Resident)
                If transDetail IsNot Nothing Then
                    If transDetail.DepositorName <> "" Then
                        txtComment.Text &= vbCrLf & "Paid By: " & transDetail.DepositorName & vbCrLf & transDetail.DepositorAddress
                    End If
                End If
            End If
        End If

        ' The VOID marker is appended after every branch, so it follows any Paid By lines.
        If _Transaction.IsVoided Then
            txtComment.Text &= " VOID!"
        End If

        Dim TransDetail2 As libLockdown.TransactionDetail = _TransactionDetails.Find(libLockdown.TransactionDetailList.FindEnum.ByTransactionID, _Transaction.TransactionID)
        If TransDetail2 IsNot Nothing Then
            ' The reprint marker needs both a detail record flagged Printed and the
            ' ReceiptShowReprint option.
            If TransDetail2.Printed And libLockdown.Globals.GlobalSettings.UserOptions.ReceiptShowReprint("") = True Then
                txtReprint.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Supplies rows to the report one at a time from the enumerator; setting EOF ends the detail
    ''' section, and _Transaction is cleared with it.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        If _TransactionEnumerator.MoveNext = True Then
            eArgs.EOF = False
            _Transaction = _TransactionEnumerator.Current
            If _Transaction.ParentTransactionID = 0 Then
                ' Because of this, the main transaction used by later sections follows the most
                ' recent parent row fetched.
                _MainTransaction = _Transaction
            End If
            If _WindowReceipt = True Then
                ' A window receipt skips child transactions, so only the parent rows print.
                If _Transaction.ParentTransactionID > 0 Then
                    ' Recursing fetches the next row in place of a child; each consecutive child
                    ' adds one call level, and the innermost call's EOF and _Transaction are what
                    ' the report sees.
                    rptTransactions_FetchData(sender, eArgs)
                Else

                End If
            End If
        Else
            eArgs.EOF = True
            _Transaction = Nothing
        End If
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        ' With no resident, the name, location, account number and prior balance are all blanked.
        If _Resident Is Nothing Then
            'No Entity Selected
            lblLocation.Text = ""
            lblName.Text = ""
            txtPriorBalanceLabel.Visible = False
            txtPriorBalance.Visible = False
            txtAcctNumber.Text = ""
        Else
            If _WindowReceipt = True Then
                lblLocation.Text = ""
                lblName.Text = _Resident.Name
                txtPriorBalanceLabel.Visible = False
                txtPriorBalance.Visible = False
            Else
                ' The prior balance shows only on non-window receipts when ReceiptCurrentBalance
                ' is off.
                If libLockdown.Globals.GlobalSettings.UserOptions.ReceiptCurrentBalance("") Then
                    txtPriorBalanceLabel.Visible = False
                    txtPriorBalance.Visible = False
                Else
                    txtPriorBalanceLabel.Visible = True
                    txtPriorBalance.Visible = True
                    ' The resident's primary account is chosen by the bank account of the first
                    ' transaction in the list.
                    Dim ResidentAccount As libLockdown.Account = _Resident.GetPrimaryAccount(_Transactions.Item(0).BankAccountID)
                    _PriorAccountChanges.SinceDate = _MainTransaction.DatePosted
                    _PriorAccountChanges.SinceTransactionID = _MainTransaction.TransactionID
                    _PriorAccountChanges.LoadChangesByAccountID(libLockdown.Globals.GlobalSettings.Database, True, ResidentAccount.AccountID, 0)
                    ' Prior balance is the current balance minus the change reported since the
                    ' main transaction's date and ID; a balance of 5000 with 1200 of later changes
                    ' gives 3800, which MoneyFormat then formats.
                    Dim newbalance As Long = ResidentAccount.Balance - _PriorAccountChanges.GetBalanceChangeByID(ResidentAccount.AccountID, ResidentAccount.IsDebitBalance)
                    txtPriorBalance.Text = modGeneral.MoneyFormat(newbalance)
                    ResidentAccount.Remove()
                End If
                If _Resident.EntityGroup = libLockdown.FinancialEntity.EntityGroupEnum.Resident Then
                    ' The four location parts are joined with spaces, so all-empty parts give only
                    ' spaces, which trim to length 0 and leave the label blank.
                    Dim settingHasValueCheck As String = _Resident.Location1 & " " & _Resident.Location2 & " " & _Resident.Location3 & " " & _Resident.Location4
                    If settingHasValueCheck.Trim.Length > 0 Then
                        lblLocation.Text = "Loc: " & _Resident.Location1 & " " & _Resident.Location2 & " " & _Resident.Location3 & " " & _Resident.Location4
                    Else
                        lblLocation.Text = ""
                    End If

                Else
                    ' Entities outside the Resident group show Site Fund instead of a location.
                    lblLocation.Text = "Site Fund"
                End If

                lblName.Text = _Resident.ReceiptName
            End If
        End If

        lblSiteName.Text = libLockdown.Globals.GlobalSettings.Site.Name
        Dim bankaccounts As New libLockdown.BankAccountList
        bankaccounts.DBFind(libLockdown.BankAccountList.DBFindEnum.All, 0, True)
        ' The bank account name replaces the site name only when more than one bank account exists
        ' and the main transaction's bank account is found among them.
        If bankaccounts.Count > 1 Then
            Dim bankaccount As libLockdown.BankAccount = bankaccounts.Find(libLockdown.BankAccountList.FindEnum.ByID, _MainTransaction.BankAccountID)
            If bankaccount IsNot Nothing Then
                lblSiteName.Text = bankaccount.AccountName
            End If
        End If
        lblDate.Text = _MainTransaction.DateWritten.ToString

        If _MainTransaction.AddNumber > 0 Then
            lblAddNumber.Text = "Add " & _MainTransaction.AddNumber.ToString
        Else
            lblAddNumber.Text = ""
        End If
        lblReference.Text = _MainTransaction.TransactionID.ToString

        ' The log line is built as By: user, then From: drawer, with a separating space only when
        ' both are present; either part is omitted when its ID is 0 or the lookup finds nothing.
        lblLogBy.Text = ""
        If _MainTransaction.UserID > 0 Then
            Dim userfind As New libLockdown.UserList
            userfind.DBFind(libLockdown.UserList.DBFindEnum.ByUserID, _MainTransaction.UserID)
            If userfind.Count > 0 Then
                lblLogBy.Text = "By: " & userfind(0).UserName
            End If
        End If
        If _MainTransaction.CashDrawerID > 0 Then
            Dim drawerfind As New libLockdown.CashDrawerList
            drawerfind.DBFind(libLockdown.CashDrawerList.DBFindEnum.ByID, _MainTransaction.CashDrawerID)
            If drawerfind.Count > 0 Then
                If lblLogBy.Text.Trim.Length > 0 Then lblLogBy.Text &= " "
                lblLogBy.Text &= "From: " & drawerfind(0).Name
            End If
        End If
    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        If _WindowReceipt Then
            txtAcct.Visible = False
            txtBalance.Visible = False
        Else
            txtAcct.Visible = True
            txtBalance.Visible = True
        End If

        If _Resident IsNot Nothing Then
            Dim AcctNums As New Text.StringBuilder, Balances As New Text.StringBuilder
            ' The shared helper writes account numbers and balances into the two builders, using
            ' the last detail row's date and ID; CInt raises OverflowException if that ID exceeds
            ' the Integer range.
            ReportFunctions.BuildReceiptAccountBalanceList(_Resident, _MainTransaction, _AccountChanges, _LastTransDate, CInt(_LastTransID), _WindowReceipt, 0, AcctNums, Balances)
            txtAcct.Text = AcctNums.ToString
            txtBalance.Text = Balances.ToString
        Else
            txtAcct.Text = ""
            txtBalance.Text = ""
            txtAcctNumber.Text = ""
        End If

        txtDisclaimer.Text = libLockdown.Globals.GlobalSettings.UserOptions.TransactionReceiptDisclaimer("")
        ' The disclaimer is shown only when the option text is non-empty.
        If libLockdown.Globals.GlobalSettings.UserOptions.TransactionReceiptDisclaimer("").Length > 0 Then
            txtDisclaimer.Visible = True
        Else
            txtDisclaimer.Visible = False
        End If

        ' If no detail row made the release verbiage visible, the controls below it are shifted up
        ' to close the gap; this runs on each footer format.
        If Not txtReleaseVerbiageOutput.Visible Then
            MoveElementsUp()
        End If

        ' Signatures come from a .dat file named by the main transaction detail's SignatureGuid,
        ' either in the station's shared folder or from the shared document store; a missing
        ' folder, detail or file leaves the picture empty.
        If libLockdown.Globals.GlobalSettings.StationConfig.AllowSharedFolders Then
            Dim SignaturePath As New System.IO.DirectoryInfo(libLockdown.Globals.GlobalSettings.StationConfig.SharedSignatureFolder)
            If SignaturePath.Exists Then
                Dim transDetail As libLockdown.TransactionDetail = _TransactionDetails.Find(libLockdown.TransactionDetailList.FindEnum.ByTransactionID, _MainTransaction.TransactionID)
                If transDetail IsNot Nothing Then
                    Dim sFiles() As System.IO.FileInfo = SignaturePath.GetFiles(transDetail.SignatureGuid & ".dat")
                    If sFiles.Length > 0 Then
                        Dim sData As String
                        ' ReadWrite sharing lets the file open even while another process holds it
                        ' open for writing.
                        Using FS As New System.IO.FileStream(sFiles(0).FullName, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
                            Dim SR As New System.IO.StreamReader(FS)
                            sData = SR.ReadToEnd
                            SR.Close()
                            FS.Close()
                        End Using
                        PicSignature.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Stretch
                        ' The file text must be in the length-prefixed Base64 form that
                        ' DeserializeBase64 parses.
                        PicSignature.Image = DeserializeBase64(sData)
                    End If
                End If
            End If

        Else
            Dim transDetail As libLockdown.TransactionDetail = _TransactionDetails.Find(libLockdown.TransactionDetailList.FindEnum.ByTransactionID, _MainTransaction.TransactionID)
            If transDetail IsNot Nothing Then
                ' Without shared folders, the signature is fetched as a stream from the shared
                ' document store and loaded directly as an image.
                Dim SignImage As System.IO.Stream = libLockdown.SharedDocument.GetDataByNameAndType(transDetail.SignatureGuid & ".dat", libLockdown.SharedDocument.FileTypes.Signature)
                If SignImage IsNot Nothing Then
                    Dim TPic As System.Drawing.Image = System.Drawing.Image.FromStream(SignImage)
                    PicSignature.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Stretch
                    PicSignature.Image = TPic

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Parses text of the form length:base64, decodes the part after the first colon, and
    ''' deserializes only the first length bytes; a prefix of 120 over a 122-byte decoded buffer
    ''' limits the stream to bytes 0 to 119. Text with no colon makes Substring throw, and a length
    ''' larger than the buffer makes the MemoryStream constructor throw.
    ''' </summary>
    Private Shared Function DeserializeBase64(ByVal sSerialized As String) As Object
        Dim iLoc As Integer = sSerialized.IndexOf(":")
        Dim iLen As Integer = Convert.ToInt32(sSerialized.Substring(0, iLoc))
        Dim byt As Byte() = Convert.FromBase64String(sSerialized.Substring(iLoc + 1))
        Dim obj As Object
        Using ms As New System.IO.MemoryStream(byt, 0, iLen)
            Dim bf As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
            ' The binder limits which types the formatter will create from the stream.
            bf.Binder = New SignatureImageBinder()
            obj = bf.Deserialize(ms)
        End Using
        Return obj
    End Function

    'Only signature bitmaps may be read back from the shared signature files
    Private NotInheritable Class SignatureImageBinder
        Inherits System.Runtime.Serialization.SerializationBinder

        ''' <summary>
        ''' Each type the formatter meets is checked by full name, whatever its assembly name; only
        ''' System.Drawing.Bitmap is returned, and any other name throws SerializationException,
        ''' which aborts Deserialize and propagates out of the footer handler.
        ''' </summary>
        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            If typeName = GetType(System.Drawing.Bitmap).FullName Then
                Return GetType(System.Drawing.Bitmap)
            End If
            Throw New System.Runtime.Serialization.SerializationException("Unexpected type in signature data: " & typeName)
        End Function
    End Class

    ''' <summary>
    ''' Loads the resident's accounts once before any section formats; nothing is loaded when no
    ''' resident is set.
    ''' </summary>
    Private Sub rptTransReceipt_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        If _Resident IsNot Nothing Then
            _Resident.LoadAccounts()
        End If

    End Sub

    Private Sub rptTransReceipt_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
    End Sub

    ''' <summary>
    ''' Shifts the signature picture, Label21, Label23 and the disclaimer up by the same fixed
    ''' offset while keeping their X positions; each call moves them again.
    ''' </summary>
    Private Sub MoveElementsUp()
        Dim height As Decimal
        height = 0.189D
        PicSignature.Location = New System.Drawing.PointF(PicSignature.Location.X, PicSignature.Location.Y - height)
        Label21.Location = New System.Drawing.PointF(Label21.Location.X, Label21.Location.Y - height)
        Label23.Location = New System.Drawing.PointF(Label23.Location.X, Label23.Location.Y - height)
        txtDisclaimer.Location = New System.Drawing.PointF(txtDisclaimer.Location.X, txtDisclaimer.Location.Y - height)
    End Sub
End Class
