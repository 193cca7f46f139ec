' Turns the transaction type stored on this object's row into a short display code, which it
' returns, and a longer label, which it writes to a ByRef argument; it also exposes several row
' columns as typed properties. DisplayTypeString reads _row.TransactionType and, for a few types,
' also reads BillType, ComboType, TransHoldType and the caller's entity before choosing a wording.
' The properties below it read and write the same _row. They range-check, narrow or reparse values
' on the way in and out. TransferID is kept as text in the CheckPayableTo column rather than in a
' numeric column of its own.
Option Strict On
Option Explicit On

Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports clDatabase.dsTransactions
Imports clDatabase.dsTransactionsTableAdapters

Partial Public Class Transaction
   Inherits TableBase

#Region "Accessors/Enumerations"

#Region "Public Enumerations"

   
#End Region

#Region "Public Accessors"


   ''' <summary>
   ''' Picks both strings in one Select Case on the row's transaction type. Every branch, nested
   ''' ones included, assigns both DisplayString and LongType, so the caller's LongType is always
   ''' overwritten. Entity only matters for Bill, BillVoid, BillPayment and BillPaymentVoid. For
   ''' those, an entity whose EntityID differs from the row's PrimaryEntityID gets the "Credit"
   ''' wording. Passing Nothing gives the same result as passing the primary entity.
   ''' </summary>
   Public Function DisplayTypeString(Entity As FinancialEntity, ByRef LongType As String) As String
      ' Assigned on every path, including Case Else, so it is never read unset when it is returned
      ' at the end.
      Dim DisplayString As String

      ' The stored type is converted to the TransactionType enum. Any value that matches none of
      ' the listed members ends in Case Else and yields "UNKNOWN" for both outputs.
      Select Case CType(_row.TransactionType, TransactionType)
         ' Plain, reissue and void adjustments share one label, so a caller cannot tell these
         ' three apart from the returned strings.
         Case TransactionType.AccountingAdjustment, TransactionType.AccountingAdjustmentReissue, TransactionType.AccountingAdjustmentVoid
            DisplayString = "Adjust"
            LongType = "Adjust"

         Case TransactionType.Add
            DisplayString = "Add"
            LongType = "Add"

         Case TransactionType.AddVoid
            DisplayString = "AddVoid"
            LongType = "Add Void"

         Case TransactionType.ACHDeposit
            DisplayString = "ACH"
            LongType = "ACH Deposit"

         Case TransactionType.ACHDepositVoid
            DisplayString = "ACHVoid"
            LongType = "ACH Deposit Void"

         ' The member named ACH is shown as a debit payment ("ACHPay"). The short code "ACH"
         ' belongs to ACHDeposit, so the two are easy to confuse when reading output.
         Case TransactionType.ACH
            DisplayString = "ACHPay"
            LongType = "Debit ACH Payment"
         Case TransactionType.ACHVoid
            DisplayString = "ACHPayV"
            LongType = "Debit ACH Payment Void"

         Case TransactionType.BalanceForward
            DisplayString = "BalFwd"
            LongType = "Balance Forward"

         Case TransactionType.BalanceForwardVoid
            DisplayString = "BalFwdV"
            LongType = "Balance Forward Void"

         Case TransactionType.BankInterest
            DisplayString = "BnkInt"
            LongType = "Bank Interest"

         Case TransactionType.BankInterestVoid
            DisplayString = "BnkIntV"
            LongType = "Bank Interest Void"

         Case TransactionType.BankMiscCredit
            DisplayString = "BnkCred"
            LongType = "Bank Credit"

         Case TransactionType.BankMiscCreditVoid
            DisplayString = "BankCredV"
            LongType = "Bank Credit Void"

         Case TransactionType.BankMiscDebit
            DisplayString = "BnkDebit"
            LongType = "Bank Debit"

         Case TransactionType.BankMiscDebitVoid
            DisplayString = "BnkDebitV"
            LongType = "Bank Debit Void"

         Case TransactionType.BankServiceCharge
            DisplayString = "BnkChrg"
            LongType = "Bank Charge"

         Case TransactionType.BankServiceChargeVoid
            DisplayString = "BnkChrgV"
            LongType = "Bank Charge Void"

         ' The payroll bill type is tested before the entity perspective, so a resident payroll
         ' bill reads "Payroll" even when Entity is not the primary entity.
         Case TransactionType.Bill
            If BillType = BillTypeEnum.ResidentPayroll Then
               DisplayString = "Payroll"
               LongType = "Payroll Payment"
            Else
               ' With no entity to compare, the bill is described from the primary entity's side.
               If Entity Is Nothing Then
                  DisplayString = "Bill"
                  LongType = "Bill"
               Else
                  ' Example: with Entity.EntityID = 12 and _row.PrimaryEntityID = 7 the IDs
                  ' differ, so the result is "Credit"/"Credit". With both equal to 7 the result is
                  ' "Bill"/"Bill".
                  If Entity.EntityID = _row.PrimaryEntityID Then
                     DisplayString = "Bill"
                     LongType = "Bill"
                  Else
                     DisplayString = "Credit"
                     LongType = "Credit"
                  End If
               End If
            End If

         ' BillType is not consulted for voids, so a voided payroll bill is labelled "BillVoid" or
         ' "CredVoid" by entity perspective alone, never with payroll wording.
         Case TransactionType.BillVoid
            If Entity Is Nothing Then
               DisplayString = "BillVoid"
               LongType = "Bill Void"
            Else
               If Entity.EntityID = _row.PrimaryEntityID Then
                  DisplayString = "BillVoid"
                  LongType = "Bill Void"
               Else
                  DisplayString = "CredVoid"
                  LongType = "Credit Void"
               End If
            End If

         Case TransactionType.AutoTransactionWaiver
            DisplayString = "Waiver"
            LongType = "Waiver"
         Case TransactionType.AutoTransactionWaiverVoid
            DisplayString = "WaiverVoid"
            LongType = "Waiver Void"

         Case TransactionType.CashDisbursement
            DisplayString = "CashDisb"
            LongType = "Cash Disbursement"
         ' Child accounts are worded "Child" when closed, while OpenChildAccount further down is
         ' worded "Sub Account".
         Case TransactionType.CloseChildAccount
            DisplayString = "CloseChild"
            LongType = "Close Child Account"
         Case TransactionType.CloseChildAccountVoid
            DisplayString = "CloseChildV"
            LongType = "Close Child Account Void"

         Case TransactionType.CashDisbursementVoid
            DisplayString = "DisbVoid"
            LongType = "Cash Disbursement Void"

         Case TransactionType.Check
            DisplayString = "Check"
            LongType = "Check"
         Case TransactionType.CheckVoid
            DisplayString = "CheckVoid"
            LongType = "Check Void"
         Case TransactionType.CheckReissue
            DisplayString = "CheckRI"
            LongType = "Check Reissue"
         Case TransactionType.CloseEntity
            DisplayString = "Close"
            LongType = "Close Account"
         Case TransactionType.CloseEntityVoid
            DisplayString = "CloseV"
            LongType = "Close Account Void"
         Case TransactionType.CloseEntityReissue
            DisplayString = "CloseRI"
            LongType = "Close Account Reissue"
         ' Sub-kinds are tested in order: sweep, then receipt, then receive-and-bill. Any other
         ' ComboType value falls back to the generic "Combo". These settlement codes
         ' ("Settlement", "StlmntRcpt") differ from those of the standalone Settlement types
         ' further down.
         Case TransactionType.ComboTransaction
            If ComboType = ComboTypeEnum.ResidentSettlementSweep Then
               DisplayString = "Settlement"
               LongType = "Settlement"
            ElseIf ComboType = ComboTypeEnum.ResidentSettlementReceipt Then
               DisplayString = "StlmntRcpt"
               LongType = "Settlement Receipt"
            ElseIf ComboType = ComboTypeEnum.ReceiveAndBill Then
               DisplayString = "Add&Bill"
               LongType = "Receive And Bill"
            Else
               DisplayString = "Combo"
               LongType = "Combo"
            End If

         ' Only the two settlement sub-kinds get their own void wording. Example: a voided combo
         ' whose ComboType is ReceiveAndBill gets "ComboV"/"Combo Void", not a void form of
         ' "Add&Bill".
         Case TransactionType.ComboTransactionVoid
            If ComboType = ComboTypeEnum.ResidentSettlementReceipt Then
               DisplayString = "StmtRcptV"
               LongType = "Settlement Receipt Void"
            ElseIf ComboType = ComboTypeEnum.ResidentSettlementSweep Then
               DisplayString = "StlmntV"
               LongType = "Settlement Void"
            Else
               DisplayString = "ComboV"
               LongType = "Combo Void"
            End If

         Case TransactionType.Deposit
            DisplayString = "Deposit"
            LongType = "Deposit"
         Case TransactionType.DepositVoid
            DisplayString = "DepVoid"
            LongType = "Deposit Void"

         Case TransactionType.InventorySaleItem
            DisplayString = "InvSale"
            LongType = "Inventory Sale Item"
         Case TransactionType.InventorySaleItemVoid
            DisplayString = "InvSaleV"
            LongType = "Inventory Sale Item Void"

         Case TransactionType.CustomerInvoice
            DisplayString = "CustInvc"
            LongType = "Customer Invoice"
         Case TransactionType.CustomerInvoiceVoid
            DisplayString = "CstInvcV"
            LongType = "Customer Invoice Void"

         Case TransactionType.InventoryReceiptItem
            DisplayString = "ItemRcpt"
            LongType = "Inventory Receipt Item"
         Case TransactionType.InventoryReceiptItemVoid
            DisplayString = "ItmRcptV"
            LongType = "Inventory Receipt Item Void"

         Case TransactionType.InventoryAdjust
            DisplayString = "InvAdj"
            LongType = "Inventory Adjustment"
         Case TransactionType.InventoryAdjustVoid
            DisplayString = "InvAdjV"
            LongType = "Inventory Adjustment Void"

         Case TransactionType.InventoryAdjustItem
            DisplayString = "ItemAdj"
            LongType = "Inventory Adjust Item"
         Case TransactionType.InventoryAdjustItemVoid
            DisplayString = "ItemAdjV"
            LongType = "Inventory Adjust Item Void"

         Case TransactionType.InventoryAdjustKitItem
            DisplayString = "ToKit"
            LongType = "To Kit"
         Case TransactionType.InventoryAdjustKitItemVoid
            DisplayString = "ToKitV"
            LongType = "To Kit Void"

         Case TransactionType.PettyCashReceipt
            DisplayString = "PetRcpt"
            LongType = "Petty Cash Receipt"
         Case TransactionType.PettyCashReceiptVoid
            DisplayString = "PetRcptV"
            LongType = "Petty Cash Receipt Void"

         ' The order header and its item type below return identical strings, so the display
         ' cannot distinguish them. The same holds for PO receipts, back orders and back order
         ' fills.
         Case TransactionType.PurchaseOrder
            DisplayString = "PO"
            LongType = "Purchase Order"
         Case TransactionType.PurchaseOrderVoid
            DisplayString = "POVoid"
            LongType = "Purchase Order Void"

         Case TransactionType.PurchaseOrderItem
            DisplayString = "PO"
            LongType = "Purchase Order"
         Case TransactionType.PurchaseOrderItemVoid
            DisplayString = "POVoid"
            LongType = "Purchase Order Void"

         ' Cancel header and cancel item share "POCancel", but their voids differ: "POCanclV" for
         ' the header and "CancelV" for the item. Both voids share the same long label.
         Case TransactionType.PurchaseOrderCancel
            DisplayString = "POCancel"
            LongType = "Purchase Order Cancel"
         Case TransactionType.PurchaseOrderCancelItem
            DisplayString = "POCancel"
            LongType = "Purchase Order Cancel"

         ' This short code is spelled "POCanclV", unlike the item void's "CancelV", so code
         ' matching on the short string must handle both.
         Case TransactionType.PurchaseOrderCancelVoid
            DisplayString = "POCanclV"
            LongType = "Purchase Order Cancel Void"

         Case TransactionType.PurchaseOrderCancelItemVoid
            DisplayString = "CancelV"
            LongType = "Purchase Order Cancel Void"

         Case TransactionType.POReceipt
            DisplayString = "PORcv"
            LongType = "Purchase Order Receipt"
         Case TransactionType.POReceiptVoid
            DisplayString = "PORcvV"
            LongType = "Purchase Order Receipt Void"

         Case TransactionType.POReceiptItem
            DisplayString = "PORcv"
            LongType = "Purchase Order Receipt"
         Case TransactionType.POReceiptItemVoid
            DisplayString = "PORcvV"
            LongType = "Purchase Order Receipt Void"

         Case TransactionType.InventoryBackorder
            DisplayString = "BackOrdr"
            LongType = "Back Order"

         Case TransactionType.InventoryBackorderVoid
            DisplayString = "BackOrdV"
            LongType = "Back Order Void"

         Case TransactionType.InventoryBackorderItem
            DisplayString = "BackOrdr"
            LongType = "Back Order"

         Case TransactionType.InventoryBackorderItemVoid
            DisplayString = "BackOrdV"
            LongType = "Back Order Void"

         Case TransactionType.InventoryBackorderFill
            DisplayString = "BackFill"
            LongType = "Back Order Fill"

         Case TransactionType.InventoryBackorderFillVoid
            DisplayString = "BckFillV"
            LongType = "Back Order Fill Void"

         Case TransactionType.InventoryBackorderFillItem
            DisplayString = "BackFill"
            LongType = "Back Order Fill"

         Case TransactionType.InventoryBackorderFillItemVoid
            DisplayString = "BckFillV"
            LongType = "Back Order Fill Void"

         Case TransactionType.InventoryBackorderFillBuildKitItem
            DisplayString = "BackKit"
            LongType = "Back Order Fill Kit"
         Case TransactionType.InventoryBackorderFillBuildKitItemVoid
            DisplayString = "BackKitV"
            LongType = "Back Order Fill Kit Void"


         ' Inventory credits are a separate type from the entity-dependent "Credit" wording of
         ' bills and are not affected by Entity.
         Case TransactionType.InventoryCredit
            DisplayString = "InvCred"
            LongType = "Inventory Credit"

         Case TransactionType.InventoryCreditVoid
            DisplayString = "InvCredV"
            LongType = "Inventory Credit Void"

         Case TransactionType.Invoice
            DisplayString = "Invoice"
            LongType = "Invoice"

         Case TransactionType.InvoiceReissue
            DisplayString = "InvoiceRI"
            LongType = "Invoice Reissue"

         Case TransactionType.InvoiceVoid
            DisplayString = "InvoiceV"
            LongType = "Invoice Void"

         Case TransactionType.MoneyCount
            DisplayString = "MoneyCnt"
            LongType = "Money Count"

         Case TransactionType.MoneyCountVoid
            DisplayString = "MoneyCntV"
            LongType = "Money Count Void"

         Case TransactionType.PettyCashCount
            DisplayString = "PettyCnt"
            LongType = "Petty Cash Count"

         Case TransactionType.PettyCashCountVoid
            DisplayString = "PettyCntV"
            LongType = "Petty Cash Count Void"

         ' A money count error is shown as "OverShrt", the over/short wording, not as an error.
         ' The petty cash count error below follows the same pattern with a "Petty" prefix.
         Case TransactionType.MoneyCountError
            DisplayString = "OverShrt"
            LongType = "Over Short"

         Case TransactionType.MoneyCountErrorVoid
            DisplayString = "OverShrtV"
            LongType = "Over Short Void"

         Case TransactionType.PettyCashCountError
            DisplayString = "PettyOvrShrt"
            LongType = "Petty Cash Over Short"

         Case TransactionType.PettyCashCountErrorVoid
            DisplayString = "PettyOvrShrtV"
            LongType = "Petty Cash Over Short Void"


         ' Uses "Sub Account" wording, while the matching close type uses "Child Account".
         Case TransactionType.OpenChildAccount
            DisplayString = "OpenSub"
            LongType = "Open Sub Account"

         Case TransactionType.OpenChildAccountReissue
            DisplayString = "OpenSubRI"
            LongType = "Open Sub Account Reissue"
         Case TransactionType.OpenChildAccountVoid
            DisplayString = "OpenSubV"
            LongType = "Open Sub Account Void"

         Case TransactionType.OpenEntity
            DisplayString = "Open"
            LongType = "Open Account"

         Case TransactionType.OpenEntityVoid
            DisplayString = "OpenVoid"
            LongType = "Open Account Void"
         ' The resident release codes ("Release", "ReleaseV", "ReleaseRI") are distinct from the
         ' held-funds release codes ("HoldRel", "HoldRelV") further down.
         Case TransactionType.ResidentRelease
            DisplayString = "Release"
            LongType = "Release"

         Case TransactionType.ResidentReleaseVoid
            DisplayString = "ReleaseV"
            LongType = "Release Void"

         Case TransactionType.ResidentReleaseReissue
            DisplayString = "ReleaseRI"
            LongType = "Release Reissue"

         Case TransactionType.SavingsReleaseXFER
            DisplayString = "FromSave"
            LongType = "Transfer from Savings"

         Case TransactionType.SavingsReleaseXFERVoid
            DisplayString = "FrmSaveV"
            LongType = "Transfer from Savings Void"

         Case TransactionType.SavingsXFER
            DisplayString = "ToSave"
            LongType = "Transfer to Savings"

         Case TransactionType.SavingsXFERVoid
            DisplayString = "ToSaveV"
            LongType = "Transfer to Savings Void"

         ' Only VendingHold gets vending wording; every other TransHoldType value, whatever it is,
         ' shows as plain "Hold".
         Case TransactionType.HeldFundsXFER
            If TransHoldType = TransactionHoldTypes.VendingHold Then
               DisplayString = "VendHold"
               LongType = "Hold Funds for Vending"
            Else
               DisplayString = "Hold"
               LongType = "Hold Funds"
            End If
         Case TransactionType.HeldFundsXferVoid
            ' Mirrors the non-void branch, so the void keeps the vending distinction that the
            ' original transaction had.
            If TransHoldType = TransactionHoldTypes.VendingHold Then
               DisplayString = "VendHoldV"
               LongType = "Hold Funds for Vending Void"
            Else
               DisplayString = "HoldV"
               LongType = "Hold Funds Void"
            End If
         Case TransactionType.HeldFundsRelease
            DisplayString = "HoldRel"
            LongType = "Release Hold"
         Case TransactionType.HeldFundsReleaseVoid
            DisplayString = "HoldRelV"
            LongType = "Release Hold Void"

         Case TransactionType.Transfer
            DisplayString = "Transfer"
            LongType = "Transfer"
         Case TransactionType.TransferVoid
            DisplayString = "TransferV"
            LongType = "Transfer Void"

         ' Same perspective rule as Bill. The primary entity, or no entity, sees "BillPay"; any
         ' other entity sees "CredPay".
         Case TransactionType.BillPayment
            If Entity Is Nothing Then
               DisplayString = "BillPay"
               LongType = "Bill Payment"
            Else
               If Entity.EntityID = _row.PrimaryEntityID Then
                  DisplayString = "BillPay"
                  LongType = "Bill Payment"
               Else
                  DisplayString = "CredPay"
                  LongType = "Credit Payment"
               End If
            End If
         ' The primary-side short code is "PayVoid", not "BillPayV". Matching on the short string
         ' must use these exact codes.
         Case TransactionType.BillPaymentVoid
            If Entity Is Nothing Then
               DisplayString = "PayVoid"
               LongType = "Payment Void"
            Else
               If Entity.EntityID = _row.PrimaryEntityID Then
                  DisplayString = "PayVoid"
                  LongType = "Payment Void"
               Else
                  DisplayString = "CredPayV"
                  LongType = "Credit Payment Void"
               End If
            End If

         Case TransactionType.FundSweep
            DisplayString = "Sweep"
            LongType = "Sweep"

         Case TransactionType.FundSweepVoid
            DisplayString = "SwpVoid"
            LongType = "Sweep Void"

         Case TransactionType.PeriodClose
            DisplayString = "PeriodEnd"
            LongType = "Period End"

         Case TransactionType.PeriodCloseVoid
            DisplayString = "PeriodV"
            LongType = "Period End Void"

         Case TransactionType.PostChange
            DisplayString = "PostChng"
            LongType = "Posting Change"

         Case TransactionType.ResidentDebtWriteoff
            DisplayString = "Writeoff"
            LongType = "Debt Writeoff"
         Case TransactionType.ResidentDebtWriteoffVoid
            DisplayString = "WrtOffVd"
            LongType = "Debt Writeoff Void"

         Case TransactionType.ReleaseGroup
            DisplayString = "ReleaseGrp"
            LongType = "Release Group"
         Case TransactionType.ReleaseGroupVoid
            DisplayString = "RlseGrpVoid"
            LongType = "Release Group Void"

         Case TransactionType.Bond
            DisplayString = "Bond"
            LongType = "Bond"
         Case TransactionType.BondVoid
            DisplayString = "BondVoid"
            LongType = "Bond Void"
         Case TransactionType.BondCancel
            DisplayString = "BondCncl"
            LongType = "Bond Cancel"
         Case TransactionType.BondCancelVoid
            DisplayString = "BondCnclV"
            LongType = "Bond Cancel Void"

         Case TransactionType.BondsmanBondPay
            DisplayString = "BondsmanPay"
            LongType = "Bondsman Bond Pay"
         Case TransactionType.BondsmanBondPayVoid
            DisplayString = "BondsmanV"
            LongType = "Bondsman Pay Void"


         Case TransactionType.BillGroup
            DisplayString = "GroupBill"
            LongType = "Group Bill"
         Case TransactionType.BillGroupVoid
            DisplayString = "GroupBillV"
            LongType = "Group Bill Void"

         Case TransactionType.ResidentDebtTransfer
            DisplayString = "DebtXfer"
            LongType = "Resident Debt Transfer"
         Case TransactionType.ResidentDebtTransferVoid
            DisplayString = "DebtXferV"
            LongType = "Resident Debt Transfer Void"

         Case TransactionType.InventoryKitBuild
            DisplayString = "KitBuild"
            LongType = "Kit Build"
         Case TransactionType.InventoryKitBuildVoid
            DisplayString = "KitBuildV"
            LongType = "Kit Build Void"

         Case TransactionType.PayGroup
            DisplayString = "PayGroup"
            LongType = "Group Pay"
         Case TransactionType.PayGroupVoid
            DisplayString = "PayGroupV"
            LongType = "Group Pay Void"

         ' Both this type and a Bill with BillType ResidentPayroll return the short code
         ' "Payroll". Only LongType tells them apart: "Payroll" here and "Payroll Payment" for the
         ' bill.
         Case TransactionType.Payroll
            DisplayString = "Payroll"
            LongType = "Payroll"
         Case TransactionType.PayrollVoid
               DisplayString = "PayrollV"
               LongType = "Payroll Void"

         ' The standalone settlement types use the codes "Setlmnt", "StlmtSwp" and "SetRcpt".
         ' Settlement combos use "Settlement" and "StlmntRcpt", so the same long label
         ' "Settlement" can come with two different short codes.
         Case TransactionType.Settlement
            DisplayString = "Setlmnt"
            LongType = "Settlement"
         Case TransactionType.SettlementVoid
            DisplayString = "SetlmntV"
            LongType = "Settlement Void"

         Case TransactionType.SettlementSweep
            DisplayString = "StlmtSwp"
            LongType = "Settlement Sweep"
         Case TransactionType.SettlementSweepVoid
            DisplayString = "StlmtSwpV"
            LongType = "Settlement Sweep Void"

         Case TransactionType.SettlementReceipt
            DisplayString = "SetRcpt"
            LongType = "Settlement Receipt"
         Case TransactionType.SettlementReceiptVoid
            DisplayString = "SetRcptV"
            LongType = "Settlement Receipt Void"

         Case TransactionType.ResidentMerge
            DisplayString = "ResMerge"
            LongType = "Resident Merge"
         Case TransactionType.ResidentMergeVoid
            DisplayString = "ResMergeV"
            LongType = "Resident Merge Void"

         ' The two collect types have no void counterparts listed here, so a type not named in
         ' this Select Case reaches Case Else.
         Case TransactionType.CollectAllowanceAdd
            DisplayString = "Collect"
            LongType = "Collect"
         Case TransactionType.CollectAllowanceDisburse
               DisplayString = "CollectP"
               LongType = "Collect Purchase"


         ' Both outputs become the literal "UNKNOWN", which callers can test for; no exception is
         ' raised for an unrecognised type.
         Case Else
            DisplayString = "UNKNOWN"
            LongType = "UNKNOWN"
      End Select

      ' Assigning to the function name sets the return value; LongType has already been written
      ' through the ByRef argument.
      DisplayTypeString = DisplayString
   End Function

   ''' <summary>
   ''' Exposed as Long but narrowed with CInt when stored. Zero is accepted and a negative value
   ''' raises ArgumentException. A value above Integer.MaxValue, for example 3000000000, passes the
   ''' sign check but then fails in CInt with an OverflowException.
   ''' </summary>
   Public Property AutoTransactionID As Long
      Get
         AutoTransactionID = _row.AutoTransactionID
      End Get
      Set(value As Long)
         ' The sign check runs before the narrowing, so -1 fails with the ArgumentException
         ' message rather than an overflow.
         If value >= 0 Then
            _row.AutoTransactionID = CInt(value)
         Else
            Throw New ArgumentException("AutoTransactionID cannot be negative.")
         End If
      End Set
   End Property

   ''' <summary>
   ''' Same rules as AutoTransactionID: negatives are rejected with ArgumentException, and values
   ''' beyond the Integer range overflow in CInt.
   ''' </summary>
   Public Property CreditOrigTransID As Long
      Get
         CreditOrigTransID = _row.CreditOrigTransID
      End Get
      Set(value As Long)
         If value >= 0 Then
            _row.CreditOrigTransID = CInt(value)
         Else
            Throw New ArgumentException("CreditOrigTransID cannot be negative.")
         End If
      End Set
   End Property

   ''' <summary>
   ''' Passed straight through with no range check, so negative thresholds are stored as given.
   ''' </summary>
   Public Property CollectionAmountThreshold As Integer
      Get
         CollectionAmountThreshold = _row.CollectionAmountThreshold
      End Get
      Set(value As Integer)
         _row.CollectionAmountThreshold = value
      End Set
   End Property

   ''' <summary>
   ''' The ID is kept as text in the CheckPayableTo column. The getter turns it back into an Integer
   ''' and returns 0 for text that is not numeric. Example: "42" gives 42, while "ABC" or an empty
   ''' string gives 0.
   ''' </summary>
   Public Property TransferID As Integer
      Get
         ' IsNumeric also accepts decimal text. CInt then rounds it, so "42.6" reads back as 43.
         If IsNumeric(_row.CheckPayableTo) Then
            TransferID = CInt(_row.CheckPayableTo)
         Else
            TransferID = 0
         End If

      End Get
      Set(value As Integer)
         If IsNumeric(value) Then
            ' The number is converted to text and passed through TruncateStringForDB, with the row
            ' and the column name, before being stored. The getter parses this same column back.
            _row.CheckPayableTo = TruncateStringForDB(_row, "CheckPayableTo", CStr(value), False)
         Else
            Throw New ArgumentException("TransferID must be numeric")
         End If
      End Set
   End Property


#End Region


#End Region

End Class
