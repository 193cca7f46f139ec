''' <summary>
''' Writes one deposit transaction as a ten-field export record and passes it to ExportFile. Export
''' accepts Add transactions and non-gift-card Bill transactions. It looks up the resident, the
''' transaction detail and the cash drawer, then appends the fields in GenericDepositFormat order
''' and ends the record with a line break.
''' </summary>
Public Class GenericDepositIO
	Inherits TFFileFromString

	''' <summary>
	''' Names the ten exported columns in the order Export writes them.
	''' </summary>
	Private Enum GenericDepositFormat
		TransactionID
		KioskCode
		TransactionType
		DepositDate
		InmateID
		InternalID
		DepositAmount
		FeeAmount
		Comment
		DepositorName
	End Enum

#Region " Export Functions "
	Public Sub Export(ByVal DepositTrans As Transaction)

		If DepositTrans Is Nothing Then Throw New Exception("Deposit Transaction must be specified.")
		' Throws unless the type is Add, or Bill with a bill type other than GiftCardDeposit.
		If DepositTrans.Type <> Transaction.TransactionType.Add And (DepositTrans.Type <> Transaction.TransactionType.Bill Or DepositTrans.BillType = Transaction.BillTypeEnum.GiftCardDeposit) Then Throw New Exception("Attempted to export a transaction that is not an Add.")

		' Get entity ID
		Dim tmpEntityList As New FinancialEntityList
		Dim tmpEntity As FinancialEntity
		' An Add credits the primary entity, while a Bill's resident is the secondary entity.
		If DepositTrans.Type = Transaction.TransactionType.Add Then
			tmpEntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, DepositTrans.PrimaryEntityID)
		Else ' Bill
			tmpEntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, DepositTrans.SecEntityID)
		End If
		If tmpEntityList.Count = 0 Then Throw New Exception("Could not find the resident associated with the transaction.")


		' Get transaction detail for depositor name
		Dim tmpTransDetailList As New TransactionDetailList
		tmpTransDetailList.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, DepositTrans.TransactionID)
		If tmpTransDetailList.Count = 0 Then Throw New Exception("Could not find the detail for the deposit transaction.")

		' Get cash drawer for branch
		Dim tmpCashDrawerList As New CashDrawerList
		tmpCashDrawerList.DBFind(CashDrawerList.DBFindEnum.ByID, DepositTrans.CashDrawerID)
		If tmpCashDrawerList.Count = 0 Then Throw New Exception("Could not find cash drawer for the deposit transaction.")

		' Only the first detail row supplies the fees and the depositor name.
		Dim tmpTransDetail As TransactionDetail = tmpTransDetailList(0)
		tmpEntity = tmpEntityList(0)
		Dim tmpCashDrawer As CashDrawer = tmpCashDrawerList(0)

		' A preset file name is kept; otherwise the name is built from the resident ID and
		' transaction ID inside the configured deposit folder.
		If _FileName Is Nothing OrElse _FileName.Length = 0 Then
			_FileName = System.IO.Path.Combine(Globals.GlobalSettings.UserOptions.GenericDepositFolder, tmpEntity.ResidentIDString & "_" & DepositTrans.TransactionID & ".txt")
		End If

		AddExportField(DepositTrans.TransactionID.ToString)
		' The cash drawer ID fills the kiosk column.
		AddExportField(tmpCashDrawer.CashDrawerID.ToString)
		If DepositTrans.Type = Transaction.TransactionType.Add Then
			' Add types not listed are written as Cash, and every Bill is written as Credit.
			Select Case DepositTrans.AddType
				Case Transaction.AddTypeEnum.Cash
					AddExportField("Cash")
				Case Transaction.AddTypeEnum.CreditCard
					AddExportField("Credit")
				Case Transaction.AddTypeEnum.MoneyOrder
					AddExportField("MoneyOrder")
				Case Transaction.AddTypeEnum.Check
					AddExportField("Check")

				Case Else
					AddExportField("Cash")
			End Select
		Else
			AddExportField("Credit")
		End If
		AddExportField(DepositTrans.DatePosted.ToShortDateString)
		AddExportField(tmpEntity.ResidentIDString)
		AddExportField(tmpEntity.EntityID.ToString)
		If DepositTrans.Type = Transaction.TransactionType.Add Then
			' For an Add the fees are subtracted: a cleared 10000 with fees of 300 and 50 gives
			' 9650 here and 350 in the fee column. A Bill's cleared amount is written whole.
			AddExportField((DepositTrans.ClrAmount - tmpTransDetail.BankingFee - tmpTransDetail.SecondBankingFee).ToString)
		Else
			AddExportField((DepositTrans.ClrAmount).ToString)
		End If
		AddExportField((tmpTransDetail.BankingFee + tmpTransDetail.SecondBankingFee).ToString)
		AddExportField(DepositTrans.CommentOrig)
		AddExportField(tmpTransDetail.DepositorName)
		_FileContents.Append(vbCrLf)

		ExportFile()

	End Sub
#End Region

End Class
