Partial Class ucInmate
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucInmate))
        Dim UltraGridBand34 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TransactionList", -1)
        Dim UltraGridColumn153 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrimaryEntity")
        Dim UltraGridColumn154 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SecondaryEntity")
        Dim UltraGridColumn155 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Detail")
        Dim UltraGridColumn156 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayAddType")
        Dim UltraGridColumn157 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CashDrawerID")
        Dim UltraGridColumn158 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransactionID")
        Dim Appearance327 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn159 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserID")
        Dim UltraGridColumn160 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("StationID")
        Dim UltraGridColumn161 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GUIDReference")
        Dim UltraGridColumn162 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ParentTransactionID")
        Dim UltraGridColumn163 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OrigTransactionID")
        Dim UltraGridColumn164 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ProductID")
        Dim UltraGridColumn165 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InventoryDetailID")
        Dim UltraGridColumn166 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PaymentID")
        Dim UltraGridColumn167 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Qty")
        Dim UltraGridColumn168 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReissueNumber")
        Dim UltraGridColumn169 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Type")
        Dim UltraGridColumn170 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("WriteAmount")
        Dim UltraGridColumn171 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InventoryID")
        Dim UltraGridColumn172 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("JobAssignmentID")
        Dim UltraGridColumn173 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayWriteAmount")
        Dim Appearance328 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn174 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayDatePostedShort")
        Dim UltraGridColumn175 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayAdjustAmount")
        Dim UltraGridColumn176 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayAdjustQty")
        Dim UltraGridColumn177 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AdjustAmount")
        Dim UltraGridColumn178 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ClrAmount")
        Dim UltraGridColumn179 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayClrAmount")
        Dim Appearance329 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance330 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn180 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UnclearedAmount")
        Dim UltraGridColumn181 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateWritten")
        Dim Appearance331 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn182 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateCleared")
        Dim UltraGridColumn183 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsCleared")
        Dim Appearance332 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn184 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsBankCleared")
        Dim UltraGridColumn185 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsPosted")
        Dim UltraGridColumn186 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsVoided")
        Dim Appearance333 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance334 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn187 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateVoided")
        Dim UltraGridColumn188 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CommentOrig", -1, Nothing, 700800829, 3, 0)
        Dim Appearance335 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn189 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DatePosted")
        Dim UltraGridColumn190 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BankAccountID")
        Dim UltraGridColumn191 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AddNumber")
        Dim UltraGridColumn192 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Reference")
        Dim UltraGridColumn193 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AddType")
        Dim UltraGridColumn194 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BillType")
        Dim UltraGridColumn195 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ComboType")
        Dim UltraGridColumn196 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BondType")
        Dim UltraGridColumn197 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SavingsTransferType")
        Dim UltraGridColumn198 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CheckType")
        Dim UltraGridColumn199 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ACHType")
        Dim UltraGridColumn200 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ACHReceiptType")
        Dim UltraGridColumn201 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SettlementType")
        Dim UltraGridColumn202 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InventoryAdjustReasonCode")
        Dim UltraGridColumn203 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransHoldType")
        Dim UltraGridColumn204 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrimaryEntityID")
        Dim UltraGridColumn205 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SecEntityID")
        Dim UltraGridColumn206 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ThirdEntityID")
        Dim UltraGridColumn207 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBAccountID")
        Dim UltraGridColumn208 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CRAccountID")
        Dim UltraGridColumn209 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MoneyCountID")
        Dim UltraGridColumn210 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectPriority")
        Dim UltraGridColumn211 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectPercent")
        Dim UltraGridColumn212 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InvoiceID")
        Dim UltraGridColumn213 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepositID")
        Dim UltraGridColumn214 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReconcileID")
        Dim UltraGridColumn215 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CustomerInvoiceReference")
        Dim UltraGridColumn216 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("StashID")
        Dim UltraGridColumn217 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayType")
        Dim UltraGridColumn218 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AutoTransactionID")
        Dim UltraGridColumn219 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CreditOrigTransID")
        Dim UltraGridColumn220 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CollectionAmountThreshold")
        Dim UltraGridColumn221 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TransferID")
        Dim UltraGridColumn222 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDebitTimeTransaction")
        Dim UltraGridColumn223 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SweepAmountChanged")
        Dim UltraGridColumn224 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GetReconcileClearedTransHash")
        Dim UltraGridColumn225 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PayableTo")
        Dim UltraGridColumn226 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CheckNumber")
        Dim Appearance336 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance337 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn227 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayCheckNumber")
        Dim UltraGridColumn228 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsReclaimed")
        Dim UltraGridColumn229 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateReclaimed")
        Dim UltraGridColumn230 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TagUserID")
        Dim UltraGridColumn231 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TagDate")
        Dim UltraGridColumn232 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tag")
        Dim UltraGridColumn233 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayStatus")
        Dim UltraGridColumn234 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataRow")
        Dim UltraGridColumn235 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsNew")
        Dim UltraGridColumn236 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDirty")
        Dim UltraGridColumn237 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDeleted")
        Dim UltraGridColumn238 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DBSaveReload")
        Dim UltraGridColumn239 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Account", 0, Nothing, 700800829, 2, 0)
        Dim UltraGridColumn240 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Owe", 1, Nothing, 700800829, 0, 0)
        Dim Appearance338 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn241 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CaseNumber", 2, Nothing, 700800829, 4, 0)
        Dim Appearance339 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn242 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Refund", 3, Nothing, 700800829, 1, 0)
        Dim Appearance340 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridGroup12 As Infragistics.Win.UltraWinGrid.UltraGridGroup = New Infragistics.Win.UltraWinGrid.UltraGridGroup("Receipt", 700800829)
        Dim Appearance341 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance342 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance343 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance344 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance345 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook69 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance346 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance347 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance348 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance349 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance350 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance351 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance352 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance353 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook70 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance354 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance355 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance356 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance357 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance358 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance359 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        UltraGridColumn153.Header.VisiblePosition = 0
        UltraGridColumn154.Header.VisiblePosition = 6
        UltraGridColumn155.Header.VisiblePosition = 82
        UltraGridColumn156.Header.VisiblePosition = 84
        UltraGridColumn157.Header.VisiblePosition = 58
        Appearance327.TextHAlignAsString = "Right"
        UltraGridColumn158.CellAppearance = Appearance327
        UltraGridColumn158.Header.Caption = "Receipt"
        UltraGridColumn158.Header.VisiblePosition = 11
        UltraGridColumn158.MaxWidth = 65
        UltraGridColumn158.MinWidth = 65
        UltraGridColumn158.Width = 65
        UltraGridColumn159.Header.VisiblePosition = 52
        UltraGridColumn159.Hidden = True
        UltraGridColumn160.Header.VisiblePosition = 65
        UltraGridColumn160.Hidden = True
        UltraGridColumn161.Header.VisiblePosition = 81
        UltraGridColumn161.Hidden = True
        UltraGridColumn162.Header.VisiblePosition = 51
        UltraGridColumn162.Hidden = True
        UltraGridColumn163.Header.VisiblePosition = 54
        UltraGridColumn163.Hidden = True
        UltraGridColumn164.Header.VisiblePosition = 47
        UltraGridColumn165.Header.VisiblePosition = HighResPosOffset2
        UltraGridColumn166.Header.VisiblePosition = 16
        UltraGridColumn167.Header.VisiblePosition = 86
        UltraGridColumn168.Header.VisiblePosition = 80
        UltraGridColumn168.Hidden = True
        UltraGridColumn169.Header.VisiblePosition = 73
        UltraGridColumn169.Hidden = True
        UltraGridColumn170.Header.VisiblePosition = 66
        UltraGridColumn170.Hidden = True
        UltraGridColumn171.Header.VisiblePosition = 8
        UltraGridColumn172.Header.VisiblePosition = 59
        Appearance328.TextHAlignAsString = "Right"
        UltraGridColumn173.CellAppearance = Appearance328
        UltraGridColumn173.Header.Caption = "Amount"
        UltraGridColumn173.Header.VisiblePosition = 12
        UltraGridColumn173.LockedWidth = True
        UltraGridColumn173.MaxWidth = 100
        UltraGridColumn173.MinWidth = 100
        UltraGridColumn173.Width = 100
        UltraGridColumn174.Header.VisiblePosition = 31
        UltraGridColumn175.Header.VisiblePosition = 78
        UltraGridColumn176.Header.VisiblePosition = 69
        UltraGridColumn177.Header.VisiblePosition = 32
        UltraGridColumn178.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn178.Header.VisiblePosition = 30
        UltraGridColumn178.Hidden = True
        UltraGridColumn178.Width = 67
        UltraGridColumn179.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance329.TextHAlignAsString = "Right"
        UltraGridColumn179.CellAppearance = Appearance329
        Appearance330.TextHAlignAsString = "Center"
        UltraGridColumn179.Header.Appearance = Appearance330
        UltraGridColumn179.Header.Caption = "Collect"
        UltraGridColumn179.Header.VisiblePosition = 89
        UltraGridColumn179.MaxWidth = 65
        UltraGridColumn179.MinWidth = 65
        UltraGridColumn179.Width = 65
        UltraGridColumn180.Header.VisiblePosition = 67
        UltraGridColumn181.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance331.TextHAlignAsString = "Center"
        UltraGridColumn181.Header.Appearance = Appearance331
        UltraGridColumn181.Header.Caption = "Date"
        UltraGridColumn181.Header.VisiblePosition = 15
        UltraGridColumn181.MaxWidth = 75
        UltraGridColumn181.MinWidth = 75
        UltraGridColumn181.Width = 75
        UltraGridColumn182.Header.VisiblePosition = 22
        UltraGridColumn182.Hidden = True
        Appearance332.TextHAlignAsString = "Center"
        UltraGridColumn183.Header.Appearance = Appearance332
        UltraGridColumn183.Header.Caption = "Clr"
        UltraGridColumn183.Header.VisiblePosition = 39
        UltraGridColumn183.Hidden = True
        UltraGridColumn183.Width = 61
        UltraGridColumn184.Header.VisiblePosition = 38
        UltraGridColumn185.Header.VisiblePosition = 33
        UltraGridColumn186.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance333.TextHAlignAsString = "Center"
        UltraGridColumn186.CellAppearance = Appearance333
        Appearance334.TextHAlignAsString = "Center"
        UltraGridColumn186.Header.Appearance = Appearance334
        UltraGridColumn186.Header.Caption = "Void"
        UltraGridColumn186.Header.VisiblePosition = 55
        UltraGridColumn186.Hidden = True
        UltraGridColumn186.Width = 78
        UltraGridColumn187.Header.VisiblePosition = 63
        UltraGridColumn187.Hidden = True
        UltraGridColumn188.AutoSizeEdit = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn188.AutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.VisibleRows
        Appearance335.TextHAlignAsString = "Center"
        Appearance335.TextVAlignAsString = "Middle"
        UltraGridColumn188.CellAppearance = Appearance335
        UltraGridColumn188.CellMultiLine = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn188.Header.Caption = "Comment"
        UltraGridColumn188.MinWidth = 150
        UltraGridColumn188.Width = 314
        UltraGridColumn189.Header.VisiblePosition = 43
        UltraGridColumn189.Hidden = True
        UltraGridColumn189.Width = 101
        UltraGridColumn190.Header.VisiblePosition = 62
        UltraGridColumn190.Hidden = True
        UltraGridColumn191.Header.VisiblePosition = 85
        UltraGridColumn191.Hidden = True
        UltraGridColumn192.Header.VisiblePosition = 77
        UltraGridColumn193.Header.VisiblePosition = 79
        UltraGridColumn193.Hidden = True
        UltraGridColumn194.Header.VisiblePosition = 83
        UltraGridColumn195.Header.VisiblePosition = 29
        UltraGridColumn196.Header.VisiblePosition = 46
        UltraGridColumn197.Header.VisiblePosition = 26
        UltraGridColumn198.Header.VisiblePosition = 60
        UltraGridColumn199.Header.VisiblePosition = 36
        UltraGridColumn200.Header.VisiblePosition = 19
        UltraGridColumn201.Header.VisiblePosition = 14
        UltraGridColumn202.Header.VisiblePosition = 49
        UltraGridColumn203.Header.VisiblePosition = 53
        UltraGridColumn204.Header.VisiblePosition = 68
        UltraGridColumn204.Hidden = True
        UltraGridColumn205.Header.VisiblePosition = 23
        UltraGridColumn205.Hidden = True
        UltraGridColumn206.Header.VisiblePosition = 27
        UltraGridColumn207.Header.VisiblePosition = 10
        UltraGridColumn208.Header.VisiblePosition = 88
        UltraGridColumn209.Header.VisiblePosition = 3
        UltraGridColumn209.Hidden = True
        UltraGridColumn210.Header.VisiblePosition = 87
        UltraGridColumn210.Hidden = True
        UltraGridColumn210.Width = 119
        UltraGridColumn211.Header.VisiblePosition = 42
        UltraGridColumn211.Hidden = True
        UltraGridColumn211.Width = 169
        UltraGridColumn212.Header.VisiblePosition = 57
        UltraGridColumn212.Hidden = True
        UltraGridColumn212.Width = 151
        UltraGridColumn213.Header.VisiblePosition = 50
        UltraGridColumn214.Header.VisiblePosition = 35
        UltraGridColumn215.Header.VisiblePosition = 34
        UltraGridColumn216.Header.VisiblePosition = 71
        UltraGridColumn217.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn217.Header.Caption = "Type"
        UltraGridColumn217.Header.VisiblePosition = 21
        UltraGridColumn217.MaxWidth = 100
        UltraGridColumn217.MinWidth = 100
        UltraGridColumn218.Header.VisiblePosition = 25
        UltraGridColumn219.Header.VisiblePosition = 18
        UltraGridColumn220.Header.VisiblePosition = 74
        UltraGridColumn221.Header.VisiblePosition = 9
        UltraGridColumn222.Header.VisiblePosition = 70
        UltraGridColumn223.Header.VisiblePosition = 75
        UltraGridColumn224.Header.VisiblePosition = HighResPosOffset3
        UltraGridColumn225.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn225.Header.Caption = "Paid To"
        UltraGridColumn225.Header.VisiblePosition = 41
        UltraGridColumn225.Hidden = True
        UltraGridColumn225.Width = 278
        UltraGridColumn226.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance336.TextHAlignAsString = "Right"
        UltraGridColumn226.CellAppearance = Appearance336
        Appearance337.TextHAlignAsString = "Center"
        UltraGridColumn226.Header.Appearance = Appearance337
        UltraGridColumn226.Header.Caption = "Number"
        UltraGridColumn226.Header.VisiblePosition = 20
        UltraGridColumn226.Hidden = True
        UltraGridColumn226.Width = 83
        UltraGridColumn227.Header.VisiblePosition = 37
        UltraGridColumn228.Header.VisiblePosition = 56
        UltraGridColumn228.Hidden = True
        UltraGridColumn229.Header.VisiblePosition = 61
        UltraGridColumn229.Hidden = True
        UltraGridColumn230.Header.VisiblePosition = 76
        UltraGridColumn231.Header.VisiblePosition = HighResPosOffset1
        UltraGridColumn232.Header.VisiblePosition = 28
        UltraGridColumn233.Header.VisiblePosition = 45
        UltraGridColumn234.Header.VisiblePosition = 40
        UltraGridColumn234.Hidden = True
        UltraGridColumn235.Header.VisiblePosition = 44
        UltraGridColumn235.Hidden = True
        UltraGridColumn236.Header.VisiblePosition = 64
        UltraGridColumn236.Hidden = True
        UltraGridColumn237.Header.VisiblePosition = 13
        UltraGridColumn238.Header.VisiblePosition = 17
        UltraGridColumn239.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn239.MaxWidth = 250
        UltraGridColumn239.MinWidth = 125
        UltraGridColumn239.Width = 232
        Appearance338.TextHAlignAsString = "Right"
        Appearance338.TextVAlignAsString = "Middle"
        UltraGridColumn240.CellAppearance = Appearance338
        UltraGridColumn240.CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
        UltraGridColumn240.MaxWidth = 120
        UltraGridColumn240.MinWidth = 90
        UltraGridColumn240.Width = 115
        Appearance339.TextHAlignAsString = "Right"
        UltraGridColumn241.CellAppearance = Appearance339
        UltraGridColumn241.Header.Caption = "Case"
        UltraGridColumn241.MaxWidth = 100
        UltraGridColumn241.MinWidth = 100
        Appearance340.TextHAlignAsString = "Right"
        UltraGridColumn242.CellAppearance = Appearance340
        UltraGridColumn242.MaxWidth = 100
        UltraGridColumn242.MinWidth = 100
        UltraGridColumn242.Width = 100
        UltraGridBand34.Columns.AddRange(New Object() {UltraGridColumn153, UltraGridColumn154, UltraGridColumn155, UltraGridColumn156, UltraGridColumn157, UltraGridColumn158, UltraGridColumn159, UltraGridColumn160, UltraGridColumn161, UltraGridColumn162, UltraGridColumn163, UltraGridColumn164, UltraGridColumn165, UltraGridColumn166, UltraGridColumn167, UltraGridColumn168, UltraGridColumn169, UltraGridColumn170, UltraGridColumn171, UltraGridColumn172, UltraGridColumn173, UltraGridColumn174, UltraGridColumn175, UltraGridColumn176, UltraGridColumn177, UltraGridColumn178, UltraGridColumn179, UltraGridColumn180, UltraGridColumn181, UltraGridColumn182, UltraGridColumn183, UltraGridColumn184, UltraGridColumn185, UltraGridColumn186, UltraGridColumn187, UltraGridColumn188, UltraGridColumn189, UltraGridColumn190, UltraGridColumn191, UltraGridColumn192, UltraGridColumn193, UltraGridColumn194, UltraGridColumn195, UltraGridColumn196, UltraGridColumn197, UltraGridColumn198, UltraGridColumn199, UltraGridColumn200, UltraGridColumn201, UltraGridColumn202, UltraGridColumn203, UltraGridColumn204, UltraGridColumn205, UltraGridColumn206, UltraGridColumn207, UltraGridColumn208, UltraGridColumn209, UltraGridColumn210, UltraGridColumn211, UltraGridColumn212, UltraGridColumn213, UltraGridColumn214, UltraGridColumn215, UltraGridColumn216, UltraGridColumn217, UltraGridColumn218, UltraGridColumn219, UltraGridColumn220, UltraGridColumn221, UltraGridColumn222, UltraGridColumn223, UltraGridColumn224, UltraGridColumn225, UltraGridColumn226, UltraGridColumn227, UltraGridColumn228, UltraGridColumn229, UltraGridColumn230, UltraGridColumn231, UltraGridColumn232, UltraGridColumn233, UltraGridColumn234, UltraGridColumn235, UltraGridColumn236, UltraGridColumn237, UltraGridColumn238, UltraGridColumn239, UltraGridColumn240, UltraGridColumn241, UltraGridColumn242})
        UltraGridBand34.GroupHeadersVisible = False
        UltraGridGroup12.Header.Caption = "Transactions"
        UltraGridGroup12.Key = "Receipt"
        UltraGridBand34.Groups.AddRange(New Infragistics.Win.UltraWinGrid.UltraGridGroup() {UltraGridGroup12})
        UltraGridBand34.Override.MinRowHeight = 32
        Me.gridBonds.DisplayLayout.BandsSerializer.Add(UltraGridBand34)
        Me.gridBonds.DisplayLayout.LoadStyle = Infragistics.Win.UltraWinGrid.LoadStyle.LoadOnDemand
        Me.gridBonds.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridBonds.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridBonds.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridBonds.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance341.BackColor = System.Drawing.Color.Transparent
        Me.gridBonds.DisplayLayout.Override.CardAreaAppearance = Appearance341
        Me.gridBonds.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridBonds.DisplayLayout.Override.CellPadding = 0
        Me.gridBonds.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance342.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance342.FontData.BoldAsString = "True"
        Appearance342.FontData.Name = "Arial"
        Appearance342.FontData.SizeInPoints = 10.0!
        Appearance342.ForeColor = System.Drawing.Color.White
        Appearance342.TextHAlignAsString = "Center"
        Me.gridBonds.DisplayLayout.Override.HeaderAppearance = Appearance342
        Me.gridBonds.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance343.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.gridBonds.DisplayLayout.Override.RowAlternateAppearance = Appearance343
        Appearance344.BorderColor = System.Drawing.Color.LightGray
        Appearance344.TextVAlignAsString = "Middle"
        Me.gridBonds.DisplayLayout.Override.RowAppearance = Appearance344
        Me.gridBonds.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance345.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance345.BorderColor = System.Drawing.Color.Black
        Appearance345.ForeColor = System.Drawing.Color.Black
        Me.gridBonds.DisplayLayout.Override.SelectedRowAppearance = Appearance345
        Me.gridBonds.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridBonds.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridBonds.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Me.gridBonds.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance346.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(235, Byte), Integer))
        ScrollBarLook69.Appearance = Appearance346
        Me.gridBonds.DisplayLayout.ScrollBarLook = ScrollBarLook69
        Me.gridBonds.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Horizontal
        Me.gridBonds.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridBonds.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridBonds.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.gridBonds.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridBonds.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridBonds.Location = New System.Drawing.Point(7, HighResPosOffset2)
        Me.gridBonds.Name = "gridBonds"
        Me.gridBonds.Size = New System.Drawing.Size(880, 252)
        Me.gridBonds.TabIndex = 294
        Me.gridBonds.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.Bonds.DBSaveReload = True
        '
        'UltraTabPageControl12
        '
        Me.UltraTabPageControl12.Controls.Add(Me.UltraLabel6)
        Me.UltraTabPageControl12.Controls.Add(Me.UltraGrid1)
        Me.UltraTabPageControl12.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl12.Name = "UltraTabPageControl12"
        Me.UltraTabPageControl12.Size = New System.Drawing.Size(894, 479)
        '
        'UltraLabel6
        '
        Me.UltraLabel6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance347.BackColor = System.Drawing.Color.White
        Appearance347.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance347.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance347.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance347.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance347.TextHAlignAsString = "Left"
        Me.UltraLabel6.Appearance = Appearance347
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel6.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel6.Location = New System.Drawing.Point(8, 8)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(616, HighResPosOffset1)
        Me.UltraLabel6.TabIndex = 298
        Me.UltraLabel6.Text = "Payment Plans"
        '
        'UltraGrid1
        '
        Me.UltraGrid1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraGrid1.Cursor = System.Windows.Forms.Cursors.Default
        Appearance348.BackColor = System.Drawing.Color.White
        Me.UltraGrid1.DisplayLayout.Appearance = Appearance348
        Me.UltraGrid1.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.UltraGrid1.DisplayLayout.LoadStyle = Infragistics.Win.UltraWinGrid.LoadStyle.LoadOnDemand
        Me.UltraGrid1.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.UltraGrid1.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGrid1.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGrid1.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance349.BackColor = System.Drawing.Color.Transparent
        Me.UltraGrid1.DisplayLayout.Override.CardAreaAppearance = Appearance349
        Me.UltraGrid1.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.UltraGrid1.DisplayLayout.Override.CellPadding = 0
        Me.UltraGrid1.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance350.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance350.FontData.BoldAsString = "True"
        Appearance350.FontData.Name = "Arial"
        Appearance350.FontData.SizeInPoints = 10.0!
        Appearance350.ForeColor = System.Drawing.Color.White
        Appearance350.TextHAlignAsString = "Center"
        Me.UltraGrid1.DisplayLayout.Override.HeaderAppearance = Appearance350
        Me.UltraGrid1.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance351.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.UltraGrid1.DisplayLayout.Override.RowAlternateAppearance = Appearance351
        Appearance352.BorderColor = System.Drawing.Color.LightGray
        Appearance352.TextVAlignAsString = "Middle"
        Me.UltraGrid1.DisplayLayout.Override.RowAppearance = Appearance352
        Me.UltraGrid1.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance353.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance353.BorderColor = System.Drawing.Color.Black
        Appearance353.ForeColor = System.Drawing.Color.Black
        Me.UltraGrid1.DisplayLayout.Override.SelectedRowAppearance = Appearance353
        Me.UltraGrid1.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.UltraGrid1.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.UltraGrid1.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Me.UltraGrid1.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance354.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(235, Byte), Integer))
        ScrollBarLook70.Appearance = Appearance354
        Me.UltraGrid1.DisplayLayout.ScrollBarLook = ScrollBarLook70
        Me.UltraGrid1.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Horizontal
        Me.UltraGrid1.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.UltraGrid1.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.UltraGrid1.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.UltraGrid1.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.UltraGrid1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraGrid1.Location = New System.Drawing.Point(0, 40)
        Me.UltraGrid1.Name = "UltraGrid1"
        Me.UltraGrid1.Size = New System.Drawing.Size(880, 288)
        Me.UltraGrid1.TabIndex = 295
        Me.UltraGrid1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Controls.Add(Me.picInactive)
        Me.UltraTabPageControl7.Controls.Add(Me.picActive)
        Me.UltraTabPageControl7.Controls.Add(Me.lblDoubleClick)
        Me.UltraTabPageControl7.Controls.Add(Me.UltraLabel8)
        Me.UltraTabPageControl7.Controls.Add(Me.cmdDisablePayment)
        Me.UltraTabPageControl7.Controls.Add(Me.cmdNewPayment)
        Me.UltraTabPageControl7.Controls.Add(Me.gridPayments)
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(894, 479)
        '
        'picInactive
        '
        Me.picInactive.BorderShadowColor = System.Drawing.Color.Empty
        Me.picInactive.Image = resources.GetObject("picInactive.Image")
        Me.picInactive.Location = New System.Drawing.Point(304, 320)
        Me.picInactive.Name = "picInactive"
        Me.picInactive.Size = New System.Drawing.Size(20, 20)
        Me.picInactive.TabIndex = 295
        Me.picInactive.Visible = False
        '
        'picActive
        '
        Me.picActive.BorderShadowColor = System.Drawing.Color.Empty
        Me.picActive.Image = resources.GetObject("picActive.Image")
        Me.picActive.Location = New System.Drawing.Point(280, 320)
        Me.picActive.Name = "picActive"
        Me.picActive.Size = New System.Drawing.Size(20, 20)
        Me.picActive.TabIndex = 294
        Me.picActive.Visible = False
        '
        'lblDoubleClick
        '
        Me.lblDoubleClick.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance355.BackColor = System.Drawing.Color.White
        Appearance355.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance355.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance355.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance355.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance355.TextHAlignAsString = "Center"
        Me.lblDoubleClick.Appearance = Appearance355
        Me.lblDoubleClick.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDoubleClick.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDoubleClick.Location = New System.Drawing.Point(165, HighResPosOffset3)
        Me.lblDoubleClick.Name = "lblDoubleClick"
        Me.lblDoubleClick.Size = New System.Drawing.Size(564, 16)
        Me.lblDoubleClick.TabIndex = 293
        Me.lblDoubleClick.Text = "Double-click on a Payment to View"
        '
        'UltraLabel8
        '
        Me.UltraLabel8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance356.BackColor = System.Drawing.Color.White
        Appearance356.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance356.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance356.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance356.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance356.TextHAlignAsString = "Left"
        Me.UltraLabel8.Appearance = Appearance356
        Me.UltraLabel8.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel8.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel8.Location = New System.Drawing.Point(8, 8)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(616, HighResPosOffset1)
        Me.UltraLabel8.TabIndex = 292
        Me.UltraLabel8.Text = "Scheduled Payments"
        '
        'cmdDisablePayment
        '
        Me.cmdDisablePayment.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance357.BackColor = System.Drawing.Color.White
        Appearance357.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance357.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance357.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance357.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance357.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance357.Image = My.Resources.Resources.forbidden24
        Appearance357.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdDisablePayment.Appearance = Appearance357
        Me.cmdDisablePayment.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.cmdDisablePayment.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDisablePayment.ImageSize = New System.Drawing.Size(HighResPosOffset1, HighResPosOffset1)
        Me.cmdDisablePayment.Location = New System.Drawing.Point(792, 300)
        Me.cmdDisablePayment.Name = "cmdDisablePayment"
        Me.cmdDisablePayment.ShowFocusRect = False
        Me.cmdDisablePayment.Size = New System.Drawing.Size(HighResPosOffset4, 40)
        Me.cmdDisablePayment.TabIndex = 255
        Me.cmdDisablePayment.Text = "Disable"
        Me.cmdDisablePayment.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdNewPayment
        '
        Me.cmdNewPayment.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance358.BackColor = System.Drawing.Color.White
        Appearance358.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance358.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance358.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance358.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance358.ForegroundAlpha = Infragistics.Win.Alpha.Transparent
        Appearance358.Image = My.Resources.Resources.add24
        Appearance358.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Me.cmdNewPayment.Appearance = Appearance358
        Me.cmdNewPayment.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.cmdNewPayment.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNewPayment.ImageSize = New System.Drawing.Size(HighResPosOffset1, HighResPosOffset1)
        Me.cmdNewPayment.Location = New System.Drawing.Point(8, 300)
        Me.cmdNewPayment.Name = "cmdNewPayment"
        Me.cmdNewPayment.ShowFocusRect = False
        Me.cmdNewPayment.Size = New System.Drawing.Size(HighResPosOffset4, 40)
        Me.cmdNewPayment.TabIndex = 254
        Me.cmdNewPayment.Text = "New"
        Me.cmdNewPayment.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'gridPayments
        '
        Me.gridPayments.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridPayments.Cursor = System.Windows.Forms.Cursors.Default
        Appearance359.BackColor = System.Drawing.Color.White
        Me.gridPayments.DisplayLayout.Appearance = Appearance359
        Me.gridPayments.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
    End Sub

End Class
