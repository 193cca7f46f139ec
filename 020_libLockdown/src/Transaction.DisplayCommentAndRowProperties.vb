' Builds a readable description of a transaction and exposes the columns of its underlying data
' row as typed properties. DisplayComment picks its text by transaction type, and for several
' types it loads related financial entities, tags, transaction details, invoices, customer details
' or other transactions from the database before joining them with the stored comment. The mapped
' properties read and write _row directly. Several of them share one column (AddNumber, AddType or
' MoneyCountID) under different names and types, so setting one changes what the others return.
' DatePosted, CollectPriority and CollectPercent check the value before storing it and throw when
' it is out of range.
Imports clDatabase
Imports clDatabase.dsTransactions
Imports clDatabase.dsTransactions.TransactionDetailRow
Imports clDatabase.dsTransactions.BillLockRow

Partial Public Class Transaction
    Inherits TableBase



    ''' <summary>
    ''' Display Comment
    ''' </summary>
    Public ReadOnly Property DisplayComment(Optional ByVal EntityID As Long = 0) As String
        Get

            ' Every Case below assigns or appends to sReturn. VB's & treats a Nothing string as
            ' empty, so the &= appends still work when no entity name was set first.
            Dim sReturn As String
            ' The optional EntityID is the entity the caller is viewing from. Entity names equal
            ' to it are left out, so the text names the other side of the transaction.
            Select Case Type
                Case TransactionType.Bill
                    Dim els As New FinancialEntityList
                    ' The first lookup passes True and the second passes False, and the code then
                    ' treats els(0) and els(1) as the two entities. els(0) is read without a count
                    ' check, so at least one entity must be found.
                    els.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, PrimaryEntityID)
                    els.DBFind(False, FinancialEntityList.DBFindEnum.EntityID, SecEntityID)
                    ' When both entities differ from EntityID, the second name overwrites the
                    ' first. For example, with primary 5, secondary 9 and the default EntityID 0,
                    ' the name of entity 9 is used. With EntityID 9, the name of entity 5 is used.
                    If els(0).EntityID <> EntityID Then
                        sReturn = els(0).DisplayName
                    End If
                    If els.Count > 1 Then
                        If els(1).EntityID <> EntityID Then
                            sReturn = els(1).DisplayName
                        End If
                    End If

                    ' A Tag of 0 means no tag. On a cache miss, the tag cache is reloaded once and
                    ' the lookup is retried. If the tag is still missing, nothing is appended.
                    If Tag <> 0 Then
                        Dim t = GlobalSettings.Tags.Find(TagList.FindEnum.ByTagID, Tag)
                        If t Is Nothing Then ' tag not in cache, reload the cached tags
                            GlobalSettings.LoadTags()
                            t = GlobalSettings.Tags.Find(TagList.FindEnum.ByTagID, Tag)
                        End If
                        If Not t Is Nothing Then
                            sReturn &= " - " & t.Name
                        End If
                    End If

                    sReturn &= " : " & Me.CommentOrig
                    ' Debt collection status is added only when the option is enabled and the
                    ' secondary entity is the debt collection fund. Only the first detail row of
                    ' this transaction is checked.
                    If GlobalSettings.UserOptions.TripOrSDCEnabled Then
                        If SecEntityID = GlobalSettings.UserOptions.DebtCollectionFundID("") Then
                            Dim ltds As New TransactionDetailList
                            ltds.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, Me.TransactionID)
                            If ltds.Count > 0 Then
                                Dim ltd As TransactionDetail = ltds(0)
                                ' A DebtNumber of "-1" is compared as a string and gets the
                                ' not-accepted marker.
                                If ltd.DebtNumber = "-1" Then
                                    ' Removing the marker and comparing lengths tests whether the
                                    ' text already contains it. An equal length means it is
                                    ' absent, so the marker is never appended twice, even if the
                                    ' stored comment already carries it.
                                    If sReturn.Replace("NOT YET ACCEPTED BY DOR", "").Length = sReturn.Length Then
                                        sReturn = sReturn & "  NOT YET ACCEPTED BY DOR"
                                    End If
                                ElseIf IsNumeric(ltd.DebtNumber) AndAlso ltd.DebtNumber > 0 Then
                                    ' This branch is reached only when DebtNumber is numeric and
                                    ' above zero. AndAlso stops a non-numeric string from being
                                    ' compared with 0. The same duplicate test is applied before
                                    ' the DOR number is appended.
                                    If sReturn.Replace("ACCEPTED, DOR#", "").Length = sReturn.Length Then
                                        sReturn = sReturn & "  ACCEPTED, DOR#" & ltd.DebtNumber
                                    End If
                                End If
                            End If
                        End If
                    End If


                ' Void types show the original transaction ID. The comment is added only when the
                ' void has no parent (ParentTransactionID 0).
                Case TransactionType.BillVoid
                    sReturn = "VOID TRANS " & OrigTransactionID
                    If ParentTransactionID = 0 Then sReturn &= " : " & Me.CommentOrig

                Case TransactionType.AutoTransactionWaiver
                    Dim els As New FinancialEntityList
                    ' Only one entity is loaded: the primary when the viewer is not the primary,
                    ' otherwise the secondary when the viewer is not the secondary. With the
                    ' default EntityID 0 and a nonzero primary, the primary is always chosen. When
                    ' neither branch runs, the list stays empty and only " : comment" remains
                    ' before trimming.
                    If EntityID <> PrimaryEntityID Then
                        els.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, PrimaryEntityID)
                    ElseIf EntityID <> SecEntityID Then
                        els.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, SecEntityID)
                    End If
                    If els.Count > 0 Then sReturn = els(0).DisplayName
                    sReturn &= " : " & Me.CommentOrig

                Case TransactionType.AutoTransactionWaiverVoid
                    sReturn = "VOID TRANS " & OrigTransactionID
                    If ParentTransactionID = 0 Then sReturn &= " : " & Me.CommentOrig

                Case TransactionType.BillPayment
                    sReturn = "PAYMENT FOR TRANS " & OrigTransactionID
                    ' When the parent is the original transaction, the text stays at the payment
                    ' header with no names or comment. Otherwise, payer and payee names follow the
                    ' same exclusion rule as Bill.
                    If ParentTransactionID = OrigTransactionID Then
                    Else
                        Dim els As New FinancialEntityList

                        els.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, PrimaryEntityID)
                        els.DBFind(False, FinancialEntityList.DBFindEnum.EntityID, SecEntityID)
                        ' As in Bill, els(0) is read without a count check. The " TO " part needs
                        ' a second entity that differs from EntityID.
                        If els(0).EntityID <> EntityID Then
                            sReturn &= " PAID FROM " & els(0).DisplayName
                        End If
                        If els.Count > 1 AndAlso els(1).EntityID <> EntityID Then
                            sReturn &= " TO " & els(1).DisplayName
                        End If
                        sReturn &= " : " & Me.CommentOrig
                    End If
                Case TransactionType.BillPaymentVoid
                    sReturn = "VOID TRANS " & OrigTransactionID

                Case TransactionType.Check
                    ' vbCrLf puts the stored comment on its own line below the check number and
                    ' payee.
                    sReturn = "Check " & DisplayCheckNumber & " Paid To: " & PayableTo & vbCrLf & Me.CommentOrig

                Case TransactionType.CheckReissue
                    Dim ltls As New TransactionList
                    ' A reissue follows two links: first to the transaction it reissues, then to
                    ' that transaction's own original, using OrigTransactionID from ltls(0) after
                    ' the first lookup. The check number and payee shown come from ltls(0) after
                    ' both lookups.
                    ltls.DBFind(True, TransactionList.DBFindEnum.TransactionByID, OrigTransactionID)
                    ltls.DBFind(True, TransactionList.DBFindEnum.TransactionByID, ltls(0).OrigTransactionID)
                    sReturn = "Check " & ltls(0).DisplayCheckNumber & " Paid To: " & ltls(0).PayableTo & vbCrLf & Me.CommentOrig

                Case TransactionType.CheckVoid
                    Dim ltls As New TransactionList
                    ' A void shows the number and payee of the check it voids, read from the
                    ' original transaction, with no comment.
                    ltls.DBFind(True, TransactionList.DBFindEnum.TransactionByID, OrigTransactionID)
                    sReturn = "Check " & ltls(0).DisplayCheckNumber & " Paid To: " & ltls(0).PayableTo

                Case TransactionType.AddVoid
                    sReturn = "VOID TRANS " & OrigTransactionID
                    If ParentTransactionID = 0 Then sReturn &= " : " & Me.CommentOrig

                Case TransactionType.Invoice
                    ' The first entity found for the primary ID and the first invoice found for
                    ' InvoiceID supply the name and the reference. Both are read at index 0, so
                    ' both lookups must return a row.
                    Dim FinancialEntityList As New FinancialEntityList
                    Dim sCredits As String
                    Dim InvoiceList As New InvoiceList
                    FinancialEntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Me.PrimaryEntityID)
                    InvoiceList.DBFind(InvoiceList.DBFindEnum.ByInvoiceID, Me.InvoiceID, True)
                    ' A negative WriteAmount marks a credit. For example, -25 gives "Name Credits
                    ' REF: R", while 25 gives "Name REF: R".
                    If Me.WriteAmount < 0 Then
                        sCredits = " Credits "
                    Else
                        sCredits = ""
                    End If
                    sReturn = FinancialEntityList(0).Name & sCredits & " REF: " & InvoiceList(0).Reference

                Case TransactionType.PostChange
                    ' DateCleared is shown as the date the transaction was moved to.
                    sReturn = "MOVED TRANS " & OrigTransactionID & " TO " & DateCleared
                Case TransactionType.SavingsXFERVoid
                    sReturn = "Transfer From Savings"
                Case TransactionType.SavingsReleaseXFERVoid
                    sReturn = "Transfer To Savings"
                Case TransactionType.CustomerInvoiceVoid,
                    TransactionType.InventorySaleItem, TransactionType.InventoryAdjust, TransactionType.InventoryAdjustItem,
                    TransactionType.InventoryAdjustItemVoid,
                    TransactionType.PurchaseOrder, TransactionType.PurchaseOrderVoid,
                    TransactionType.InventoryCredit, TransactionType.InventoryReceiptItem, TransactionType.PurchaseOrderCancel,
                    TransactionType.InventoryBackorder, TransactionType.InventoryBackorderVoid,
                    TransactionType.InventoryBackorderFill, TransactionType.InventoryBackorderFillVoid,
                    TransactionType.InventoryAdjustKitItem, TransactionType.InventoryAdjustKitItemVoid
                    ' Reference reads the AddNumber column, so these inventory, purchase order and
                    ' customer invoice void types show that number as the reference.
                    sReturn = "REF #" & Reference & " : " & CommentOrig
                Case TransactionType.CustomerInvoice
                    ' CustomerInvoiceReference may combine the add number, the customer code and
                    ' the invoice ID. It is defined further down in this file.
                    sReturn = "REF #" & CustomerInvoiceReference & " : " & CommentOrig
                Case TransactionType.ResidentDebtWriteoff
                    sReturn = "BAD DEBT WRITEOFF FOR TRANS " & OrigTransactionID
                    ' This mirrors BillPayment. When the parent is the original, only the header
                    ' is shown. Otherwise, the from/to entity names and the comment are appended.
                    If ParentTransactionID = OrigTransactionID Then
                    Else
                        Dim els As New FinancialEntityList

                        els.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, PrimaryEntityID)
                        els.DBFind(False, FinancialEntityList.DBFindEnum.EntityID, SecEntityID)
                        If els(0).EntityID <> EntityID Then
                            sReturn &= " WRITEOFF FROM " & els(0).DisplayName
                        End If
                        If els.Count > 1 AndAlso els(1).EntityID <> EntityID Then
                            sReturn &= " TO " & els(1).DisplayName
                        End If
                        sReturn &= " : " & Me.CommentOrig
                    End If
                Case TransactionType.ResidentDebtWriteoffVoid
                    sReturn = "VOID TRANS " & OrigTransactionID
                Case TransactionType.Add, TransactionType.AddReissue,
                    TransactionType.CashDisbursement, TransactionType.CashDisbursementVoid, TransactionType.CashDisbursementReissue,
                    TransactionType.ACHVoid, TransactionType.ACHDeposit, TransactionType.ACHDepositVoid
                    ' These types show only the stored comment, with no prefix.
                    sReturn = Me.CommentOrig
                Case TransactionType.ResidentDebtTransfer
                    sReturn = Me.CommentOrig
                Case TransactionType.SavingsXFER
                    sReturn = Me.CommentOrig
                Case Else
                    ' Any other type shows its comment only when it is a top-level transaction.
                    ' Child rows return an empty string.
                    If ParentTransactionID = 0 Then
                        sReturn = Me.CommentOrig
                    Else
                        sReturn = ""
                    End If
            End Select
            ' Trim removes leading separators left when no entity name was found, for example " :
            ' comment" becomes ": comment". It also removes the trailing space left by an empty
            ' comment.
            Return sReturn.Trim

        End Get
    End Property

#Region " Properties to map into _Row "

    ''' <summary>
    ''' When it was posted
    ''' </summary>
    Public Property DatePosted() As Date
        Get
            Return _row.DatePosted
        End Get
        Set(ByVal Value As Date)
            ' A posting date equal to or after the start of the open period is accepted. Any
            ' earlier date throws and leaves the row unchanged.
            If Value >= GlobalSettings.PeriodStartDate Then
                _row.DatePosted = Value
            Else
                Throw New ApplicationException("Bad posting date.  The period has been closed.")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The bank account where any cash disbursement happens...
    ''' </summary>
    Public Property BankAccountID() As Long
        Get
            Return _row.BankAccountID
        End Get
        Set(ByVal value As Long)
            _row.BankAccountID = value
        End Set
    End Property
    ''' <summary>
    ''' Add Number
    ''' alternet name for reference property, same data
    ''' </summary>
    Public Property AddNumber() As Long
        Get
            ' AddNumber and Reference read and write the same AddNumber column.
            Return _row.AddNumber
        End Get
        Set(ByVal value As Long)
            _row.AddNumber = value
        End Set
    End Property
    ''' <summary>
    ''' Reference Number
    ''' alternet name for AddNumber property, same data
    ''' </summary>
    Public Property Reference() As Long
        Get
            Return _row.AddNumber
        End Get
        Set(ByVal value As Long)
            _row.AddNumber = value
        End Set
    End Property
    ''' <summary>
    ''' The sub-type of Add
    ''' </summary>
    Public Property AddType() As AddTypeEnum
        Get
            ' AddType and every enum-typed alias below share the AddType column. The getter casts
            ' the stored number with CType and does not check that the value is defined in the
            ' enum, so which alias is meaningful depends on the transaction's Type.
            Return CType(_row.AddType, AddTypeEnum)
        End Get
        Set(ByVal value As AddTypeEnum)
            ' The enum is stored as its numeric value. Setting any alias overwrites the value
            ' every other alias returns.
            _row.AddType = value
        End Set
    End Property
    ''' <summary>
    ''' The sub-type of Bill
    ''' alternate name for AddType, same data
    ''' </summary>
    Public Property BillType() As BillTypeEnum
        Get
            Return CType(_row.AddType, BillTypeEnum)
        End Get
        Set(ByVal value As BillTypeEnum)
            _row.AddType = value
        End Set
    End Property
    ''' <summary>
    ''' The sub-type of ComboCheck
    ''' alternate name for AddType, same data
    ''' </summary>
    Public Property ComboType() As ComboTypeEnum
        Get
            Return CType(_row.AddType, ComboTypeEnum)
        End Get
        Set(ByVal value As ComboTypeEnum)
            _row.AddType = value
        End Set
    End Property
    ''' <summary>
    ''' Type of Bond
    ''' alternate name for AddType, same data
    ''' </summary>
    Public Property BondType() As BondTypes
        Get
            Return CType(_row.AddType, BondTypes)
        End Get
        Set(ByVal value As BondTypes)
            _row.AddType = value
        End Set
    End Property
    ''' <summary>
    ''' the sub-type of SavingsXFER
    ''' alternate name for AddType, same data
    ''' </summary>
    Public Property SavingsTransferType() As SavingsTransferTypes
        Get
            Return CType(_row.AddType, SavingsTransferTypes)
        End Get
        Set(ByVal value As SavingsTransferTypes)
            _row.AddType = value
        End Set
    End Property
    ''' <summary>
    ''' The sub-type of a Check
    ''' alternate name for AddType, same data
    ''' </summary>
    Public Property CheckType() As CheckTypes
        Get
            Return CType(_row.AddType, CheckTypes)
        End Get
        Set(ByVal value As CheckTypes)
            _row.AddType = value
        End Set
    End Property
    ''' <summary>
    ''' The sub-type of an ACH
    ''' alternate name for AddType, same data
    ''' </summary>
    Public Property ACHType() As ACHTypes
        Get
            Return CType(_row.AddType, ACHTypes)
        End Get
        Set(ByVal value As ACHTypes)
            _row.AddType = value
        End Set
    End Property
    ''' <summary>
    ''' The sub-type of an ACH Payment Receipt
    ''' alternate name for AddType, same data
    ''' </summary>
    Public Property ACHReceiptType() As ACHReceiptTypes
        Get
            Return CType(_row.AddType, ACHReceiptTypes)
        End Get
        Set(ByVal value As ACHReceiptTypes)
            _row.AddType = value
        End Set
    End Property
    ''' <summary>
    ''' The sub-type of a Settlement
    ''' alternate name for AddType, same data
    ''' </summary>
    Public Property SettlementType() As SettlementTypeEnum
        Get
            Return CType(_row.AddType, SettlementTypeEnum)
        End Get
        Set(ByVal value As SettlementTypeEnum)
            _row.AddType = value
        End Set
    End Property
    ''' <summary>
    ''' The sub-type of the Inventory Adjustment
    ''' alternate name for AddType, same data
    ''' </summary>
    Public Property InventoryAdjustReasonCode() As InventoryAdjustReasonCodeEnum
        Get
            Return CType(_row.AddType, InventoryAdjustReasonCodeEnum)
        End Get
        Set(ByVal value As InventoryAdjustReasonCodeEnum)
            _row.AddType = value
        End Set
    End Property
    ''' <summary>
    ''' The sub-type of a Transaction Hold
    ''' alternate name for AddType, same data
    ''' </summary>
    Public Property TransHoldType() As TransactionHoldTypes
        Get
            Return CType(_row.AddType, TransactionHoldTypes)
        End Get
        Set(ByVal value As TransactionHoldTypes)
            _row.AddType = value
        End Set
    End Property

    ''' <summary>
    ''' Primary Entity ID
    ''' Always points at the entity being audited
    ''' </summary>
    Public Property PrimaryEntityID() As Long
        Get
            Return _row.PrimaryEntityID
        End Get
        Set(ByVal value As Long)
            _row.PrimaryEntityID = value
        End Set
    End Property
    ''' <summary>
    ''' Secondary Entity ID
    ''' Almost always points to related
    ''' </summary>
    Public Property SecEntityID() As Long
        Get
            Return _row.SecEntityID
        End Get
        Set(ByVal value As Long)
            _row.SecEntityID = value
        End Set
    End Property
    ''' <summary>
    ''' Third point for the Transaction
    ''' used to point from Owner (Entity) to Deed (FE)
    ''' but now used to also point to related.
    ''' </summary>
    Public Property ThirdEntityID() As Long
        Get
            Return _row.ThirdEntityID
        End Get
        Set(ByVal value As Long)
            _row.ThirdEntityID = value
        End Set
    End Property
    ''' <summary>
    ''' Debit account for this leg of the transaction
    ''' </summary>
    Public Property DBAccountID() As Long
        Get
            Return _row.DBAccountID
        End Get
        Set(ByVal value As Long)
            _row.DBAccountID = value
        End Set
    End Property

    ''' <summary>
    ''' CR account for this leg of the transaction
    ''' </summary>
    Public Property CRAccountID() As Long
        Get
            Return _row.CRAccountID
        End Get
        Set(ByVal value As Long)
            _row.CRAccountID = value
        End Set
    End Property

    ''' <summary>
    ''' This holds SDC account ID
    ''' abs(value) is a stashid.
    ''' when value is 0, there's no SDC account
    ''' sign added as part of design change to allow Receipting of an entity in the Trust and the Fund concurrently.
    ''' </summary>
    Public Property MoneyCountID() As Long
        Get
            ' This is the raw column value. StashID returns its negation, so a StashID of 42 is
            ' stored here as -42. A value of 0 reads as 0 through both properties.
            Return _row.MoneyCountID
        End Get
        Set(ByVal value As Long)
            _row.MoneyCountID = value
        End Set
    End Property
    ''' <summary>
    ''' This holds the collection priority
    ''' only the least significant byte is real collection priority info.
    ''' the rest is transactional state.
    ''' </summary>
    Public Property CollectPriority() As Long
        Get
            Return _row.CollectPriority
        End Get
        Set(ByVal value As Long)
            ' Zero and positive values are stored. Negative values throw and leave the row
            ' unchanged.
            If value >= 0 Then
                _row.CollectPriority = value
            Else
                Throw New ArgumentException("Collection Priority must be greater than zero.")
            End If
        End Set
    End Property
    ''' <summary>
    ''' collection Priority for DebtSetOff
    ''' </summary>
    Public Property CollectPercent() As Long
        Get
            Return _row.CollectPercent
        End Get
        Set(ByVal value As Long)
            ' The range is inclusive, so both 0 and 100 are stored. For example, 101 or -1 throws.
            If value >= 0 And value <= 100 Then
                _row.CollectPercent = value
            Else
                Throw New ArgumentException("Collection Percent must be 0 to 100.")
            End If
        End Set
    End Property

    ''' <summary>
    ''' InvoiceID
    ''' </summary>
    Public Property InvoiceID() As Long
        Get
            Return _row.InvoiceID
        End Get
        Set(ByVal value As Long)
            _row.InvoiceID = value
        End Set
    End Property
    ''' <summary>
    ''' DepositID
    ''' </summary>
    Public Property DepositID() As Long
        Get
            Return _row.DepositID
        End Get
        Set(ByVal value As Long)
            _row.DepositID = value
        End Set
    End Property
    ''' <summary>
    ''' key to Reconcile that is finished
    ''' </summary>
    Public Property ReconcileID() As Long
        Get
            Return _row.ReconcileID
        End Get
        Set(ByVal value As Long)
            _row.ReconcileID = value
        End Set
    End Property
    ''' <summary>
    ''' This returns the Reference number from the Invoice table
    ''' </summary>
    Public ReadOnly Property CustomerInvoiceReference() As String
        Get
            ' The result stays empty when the row has an invoice ID but no customer detail is
            ' found for the primary entity.
            Dim sReference As String = ""
            Dim cdl As New CustomerDetailList
            ' With no invoice, the reference is just the add number. For example, AddNumber 1001
            ' gives "1001".
            If _row.InvoiceID = 0 Then
                sReference = CStr(_row.AddNumber)
            Else
                cdl.DBFind(CustomerDetailList.DBFindEnum.ByEntityID, _row.PrimaryEntityID)
                If cdl.Count > 0 Then
                    ' The first customer detail's code sits between the add number and the invoice
                    ' ID. For example, AddNumber 1001, code ABC and InvoiceID 7 give "1001:ABC-7".
                    sReference = _row.AddNumber & ":" & cdl(0).Code & "-" & _row.InvoiceID
                End If
            End If
            Return sReference
        End Get
    End Property
    ''' <summary>
    ''' the Stash ID
    ''' Stored negated in the MoneyCountID column
    ''' </summary>
    Public Property StashID() As Long
        Get
            ' The stash ID is kept in the MoneyCountID column with the opposite sign. Reading and
            ' writing through this property negates it each way, so a value written here reads
            ' back unchanged.
            Return -_row.MoneyCountID
        End Get
        Set(ByVal value As Long)
            _row.MoneyCountID = -value
        End Set
    End Property

#End Region
    ''' <summary>
    ''' No Entity, Searches Entity list
    ''' </summary>
    ReadOnly Property DisplayType() As String
        Get
            ' Both overloads pass Nothing as the second argument of DisplayTypeString. This one
            ' also passes Nothing for the entity.
            Return DisplayTypeString(Nothing, Nothing)
        End Get
    End Property
    ''' <summary>
    ''' Entity Version
    ''' </summary>
    ReadOnly Property DisplayType(ByVal Entity As FinancialEntity) As String
        Get
            ' The supplied entity is passed through to DisplayTypeString, which builds the type
            ' text relative to that entity.
            Return DisplayTypeString(Entity, Nothing)
        End Get
    End Property

End Class
