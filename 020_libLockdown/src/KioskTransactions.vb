' Imports kiosk deposit records from a semicolon-separated text file and posts each one as a
' resident cash receipt or a gift-card deposit. Lines numbered below 2 are parsed as a header
' whose version must be 1. Every later line is split into an ImportLine, validated, matched to a
' resident by internal ID, and posted against the cash drawer set through KioskCashDrawer.
' BeforeImport must load the gift card fund and KioskCashDrawer must be set before lines are
' processed, because the posting code dereferences both. Residents with the configured ATM
' collection restriction have their deposits redirected to the configured collection fund, and
' each posted receipt number is saved on the drawer so later runs reject it.
Imports System.ComponentModel
Public Class KioskTransactions
    Inherits TFFileFromString

    Private _Transactions As TransactionList
    ''' <summary>
    ''' Reused for each line's resident lookup by internal ID; only the first entry is read.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    Private _GiftCardFund As FinancialEntity
    Private _KioskCashDrawer As CashDrawer
    Private _TransactionDetails As New TransactionDetailList
    ''' <summary>
    ''' Single detail instance shared by all lines; ProcessImportLine overwrites its denomination
    ''' counts before each posting.
    ''' </summary>
    Private _TransactionDetail As TransactionDetail = _TransactionDetails.NewTransactionDetail
    Private _Line As ImportLine

    Public Event ImportComplete()
    Public Event GiftCardTransaction(TransactionID As Integer)
    Public Event CashTransaction(TransactionID As Integer)

    Public Property KioskCashDrawer As CashDrawer
        Get
            Return _KioskCashDrawer
        End Get
        Set(value As CashDrawer)
            ' Reloads the drawer from the database by ID instead of keeping the passed object, so
            ' KioskLastTransaction reflects the stored value; the first match is used.
            Dim cdl As New CashDrawerList
            cdl.DBFind(CashDrawerList.DBFindEnum.ByID, value.CashDrawerID)
            _KioskCashDrawer = cdl(0)
        End Set
    End Property

    ''' <summary>
    ''' Handles one file line: lines numbered below 2 go to the header parser, and others are
    ''' validated field by field, checked against the drawer's last receipt, then posted. Any
    ''' problem throws with the line number in the message.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As [String]
        If LineNumber < 2 Then
            Dim hdr As ImportLine = ParseTFKioskTransHeader(Line, LineNumber)
            Return Nothing
        End If
        ' If the line has fewer than 19 fields, the parser returns an empty ImportLine, so the
        ' TransID check below throws.
        Dim i As ImportLine = ParseTFKioskTransLine(Line, LineNumber)
        If Not IsNumeric(i.TransID) Then Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric transaction ID.")
        If Not IsNumeric(i.TransType) Then Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric transaction type.")
        If Not IsNumeric(i.ReceiptNumber) Then Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric receipt number.")
        If Not IsDate(i.DepositDate) Then Throw New Exception("Line " & LineNumber.ToString & " has a bad deposit date.")
        If Not IsNumeric(i.InternalID) Then Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric internal resident ID.")
        If Not IsNumeric(i.DepositAmount) Then Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric deposit amount.")
        If Not IsNumeric(i.FeeAmount) Then Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric fee amount.")
        If Not IsNumeric(i.Qty1) Then Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric Qty1.")
        If Not IsNumeric(i.Qty5) Then Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric Qty5.")
        If Not IsNumeric(i.Qty10) Then Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric Qty10.")
        If Not IsNumeric(i.Qty20) Then Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric Qty20.")
        If Not IsNumeric(i.Qty50) Then Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric Qty50.")
        If Not IsNumeric(i.Qty100) Then Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric Qty100.")

        ' The resident is matched on the internal ID column, not the inmate ID column.
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, i.InternalID)
        If _Residents.Count < 1 Then Throw New Exception("Line " & LineNumber.ToString & " missing resident.")

        Dim res As FinancialEntity = _Residents(0)
        ' Builds the transaction description; for example, receipt 57 with a depositor and a
        ' comment gives "ATM Deposit 57 on <date> by <depositor> : <comment>".
        Dim cData As String = "ATM Deposit " & i.ReceiptNumber & " on " & CType(i.DepositDate, Date)
        If i.Depositor.Trim.Length > 0 Then cData &= " by " & i.Depositor.Trim
        If i.Comment.Trim.Length > 0 Then cData &= " : " & i.Comment.Trim
        ' Receipt numbers must rise strictly within the file and across runs: with
        ' KioskLastTransaction at 100, receipt 100 or lower throws, while 101 passes and becomes
        ' the new last value at the end of this method.
        If Not CType(i.ReceiptNumber, Integer) > _KioskCashDrawer.KioskLastTransaction Then Throw New Exception("Line " & LineNumber.ToString & " kiosk receipt " & i.ReceiptNumber & " has already been processed.")

        _TransactionDetail.Qty1 = CType(i.Qty1, Integer)
        ' The file has no column for twos, so that count is always zero.
        _TransactionDetail.Qty2 = 0
        _TransactionDetail.Qty5 = CType(i.Qty5, Integer)
        _TransactionDetail.Qty10 = CType(i.Qty10, Integer)
        _TransactionDetail.Qty20 = CType(i.Qty20, Integer)
        _TransactionDetail.Qty50 = CType(i.Qty50, Integer)
        _TransactionDetail.Qty100 = CType(i.Qty100, Integer)

        ' Redirection applies only when both collection options are positive and one of the
        ' resident's matching restrictions has the configured restriction ID; the branches below
        ' also require fund to be non-Nothing.
        Dim xfer As Boolean = False
        Dim fund As FinancialEntity = Nothing
        If (Globals.GlobalSettings.UserOptions.ATMCollectionFundID > 0 And Globals.GlobalSettings.UserOptions.ATMCollectionRestrictionID > 0) Then
            Dim rc As New RestrictionCheck
            fund = Globals.GlobalSettings.SiteFunds.Find(Globals.GlobalSettings.UserOptions.ATMCollectionFundID)
            Dim rl = rc.RestrictionMatches(res, res.IsIndigent)
            For Each r In rl
                If r.RestrictionID = Globals.GlobalSettings.UserOptions.ATMCollectionRestrictionID Then xfer = True
            Next
        End If

        ' TransType is compared as a number, so "0" and "0.0" both mean cash and 1 means gift
        ' card. Any other value throws before the receipt number is saved.
        If CType(i.TransType, Double) = 0 Then 'cash
            If xfer And fund IsNot Nothing Then
                ' Redirected cash goes to the collection fund with the resident's name and DOC
                ' number prefixed to the description; this branch raises no CashTransaction event.
                cData = "Resident #" & res.DisplayName & " DOC #" & res.DOCNumber & " : " & cData
                fund.CashReceipt(Globals.GlobalSettings.Database, Nothing, CType(i.DepositAmount, Long), cData, Transaction.AddTypeEnum.Cash, DateNow(), DateNow(), "", 0, 0, False, Nothing, "", CType(_KioskCashDrawer.CashDrawerID, Integer), _TransactionDetail, "", True, 0)
            Else
                ' The returned transaction ID is passed to listeners through CashTransaction.
                Dim tid As Integer = res.CashReceipt(Globals.GlobalSettings.Database, Nothing, CType(i.DepositAmount, Long), cData, Transaction.AddTypeEnum.Cash, DateNow(), DateNow(), "", 0, 0, False, Nothing, "", CType(_KioskCashDrawer.CashDrawerID, Integer), _TransactionDetail, "", True, 0)

                RaiseEvent CashTransaction(tid)
            End If
        ElseIf CType(i.TransType, Double) = 1 Then 'GC
            Dim target As FinancialEntity
            If xfer And fund IsNot Nothing Then
                target = fund
                cData = "Resident #" & res.DisplayName & " DOC #" & res.DOCNumber & " : " & cData
            Else
                target = res
            End If
            ' Gift-card deposits are billed from the gift card fund loaded in BeforeImport to
            ' either the resident or the redirect fund, then reported through GiftCardTransaction.
            Dim tid As Integer = _GiftCardFund.BillInternal(Nothing, target, CType(i.DepositAmount, Long), cData, Transaction.BillTypeEnum.GiftCardDeposit, 0, 0, DateNow(), DateNow(), "", 0, 0, 0, True, 0, True, True, Nothing, 0)
            RaiseEvent GiftCardTransaction(tid)
        Else
            Throw New Exception("Line " & LineNumber.ToString & " bad transaction type.")
        End If

        ' The receipt number is recorded and saved only after a posting returns, so a line that
        ' throws earlier does not advance the drawer's last receipt.
        _KioskCashDrawer.KioskLastTransaction = CType(i.ReceiptNumber, Integer)
        _KioskCashDrawer.DBUpdate()
        Return Nothing
    End Function

    ''' <summary>
    ''' Loads the gift card entity named in user options into _GiftCardFund for the gift-card
    ''' branch; if no entity matches, it throws.
    ''' </summary>
    Protected Overrides Function BeforeImport() As [String]
        Dim gcfl As New FinancialEntityList
        gcfl.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Globals.GlobalSettings.UserOptions.GiftCardEntityID)
        If gcfl.Count > 0 Then
            _GiftCardFund = gcfl(0)
        Else
            Throw New Exception("Missing Gift Card Fund!")
        End If

        Return Nothing
    End Function

    Protected Overrides Function AfterImport() As [String]
        ' Signals listeners that the import has finished.
        RaiseEvent ImportComplete()
        Return Nothing
    End Function

    ''' <summary>
    ''' Splits a data line on semicolons and copies each column by its TFKioskTransFormat position.
    ''' Comment at index 18 is required, while Depositor at index 19 is optional and defaults to an
    ''' empty string.
    ''' </summary>
    Private Function ParseTFKioskTransLine(Line As String, LineNumber As Integer) As ImportLine
        Dim fields() As String = Line.Split(";"c)
        ' With fewer than 19 fields, a default ImportLine is returned whose fields are all
        ' Nothing.
        If fields.GetUpperBound(0) < 18 Then Exit Function
        Dim il As ImportLine
        il.TransID = fields(TFKioskTransFormat.TransID)
        il.TransType = fields(TFKioskTransFormat.TransType)
        il.ReceiptNumber = fields(TFKioskTransFormat.ReceiptNumber)
        il.DepositDate = fields(TFKioskTransFormat.DepositDate)
        il.InmateID = fields(TFKioskTransFormat.InmateID)
        il.InternalID = fields(TFKioskTransFormat.InternalID)
        il.FirstName = fields(TFKioskTransFormat.FirstName)
        il.MiddleName = fields(TFKioskTransFormat.MiddleName)
        il.LastName = fields(TFKioskTransFormat.LastName)
        il.SurName = fields(TFKioskTransFormat.SurName)
        il.DepositAmount = fields(TFKioskTransFormat.DepositAmount)
        il.FeeAmount = fields(TFKioskTransFormat.FeeAmount)
        il.Qty1 = fields(TFKioskTransFormat.Qty1)
        il.Qty5 = fields(TFKioskTransFormat.Qty5)
        il.Qty10 = fields(TFKioskTransFormat.Qty10)
        il.Qty20 = fields(TFKioskTransFormat.Qty20)
        il.Qty50 = fields(TFKioskTransFormat.Qty50)
        il.Qty100 = fields(TFKioskTransFormat.Qty100)
        il.Comment = fields(TFKioskTransFormat.Comment)
        il.Depositor = If(fields.GetUpperBound(0) >= TFKioskTransFormat.Depositor, fields(TFKioskTransFormat.Depositor), "")
        Return il
    End Function

    ''' <summary>
    ''' Checks the header's version column: only version 1 is accepted, any other number throws, and
    ''' a non-numeric version throws in CLng. The caller discards the result.
    ''' </summary>
    Private Function ParseTFKioskTransHeader(Line As String, LineNumber As Integer) As ImportLine
        Dim fields() As String = Line.Split(";"c)
        Select Case CLng(fields(TFKioskTransHeader.VERSION))
            Case 1
                If fields.GetUpperBound(0) < TFKioskTransHeader.CHECKSUM Then Exit Select
            Case Else
                Throw New Exception("Invalid File Version")
        End Select
    End Function

    ''' <summary>
    ''' Zero-based column positions within a semicolon-split data line.
    ''' </summary>
    Enum TFKioskTransFormat
        TransID = 0
        TransType = 1
        ReceiptNumber = 2
        DepositDate = 3
        InmateID = 4
        InternalID = 5
        FirstName = 6
        MiddleName = 7
        LastName = 8
        SurName = 9
        DepositAmount = 10
        FeeAmount = 11
        Qty1 = 12
        Qty5 = 13
        Qty10 = 14
        Qty20 = 15
        Qty50 = 16
        Qty100 = 17
        Comment = 18
        Depositor = 19
    End Enum

    ''' <summary>
    ''' Column positions within the header line; only VERSION and CHECKSUM are read.
    ''' </summary>
    Private Enum TFKioskTransHeader
        TYPE = 0
        VERSION = 1
        KIOSKCODE = 2
        NUMRECORDS = 3
        CHECKSUM = 4
    End Enum

    ''' <summary>
    ''' Holds the raw text of every column; numeric and date conversion happens only after
    ''' ProcessImportLine validates each field.
    ''' </summary>
    Private Structure ImportLine
        Dim TransID, TransType, InmateID, ReceiptNumber, DepositDate, InternalID, FirstName, MiddleName, LastName, SurName, DepositAmount, FeeAmount, Qty1, Qty5, Qty10, Qty20, Qty50, Qty100, Comment, Depositor As String
    End Structure
End Class
