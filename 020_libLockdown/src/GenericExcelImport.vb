''' <summary>
''' Imports residents from the residents sheet of an .xls workbook read through ODBC. Import fills a
''' DataSet, then runs three steps inside one database transaction: BeforeImport sets every
''' resident's PrivilegeLevel to -1, ProcessImportLine handles each row, and AfterImport closes the
''' cash drawer over uncounted imports. Any exception rolls the whole transaction back. Each row
''' creates or updates a resident entity, its primary contact and any old commissary or medical
''' debt, and resets its privilege level to 5, so residents missing from the sheet stay at -1.
''' </summary>
Public Class GenericExcelImport

    ''' <summary>
    ''' Column positions used to index each DataRow, in sheet order.
    ''' </summary>
    Enum GenericExcelFormat
        ID
        LASTNAME
        FIRSTNAME
        MIDDLENAME
        SUFFIX
        LOCATION1
        LOCATION2
        DOB
        ADDRESS
        CITY
        STATE
        ZIP
        SEX
        BALANCE
        DEBT
        MEDICAL
    End Enum

    ''' <summary>
    ''' Values of the row being processed, overwritten by each ProcessImportLine call.
    ''' </summary>
    Private _ID As String = ""
    Private _LastName As String = ""
    Private _FirstName As String = ""
    Private _MiddleName As String = ""
    Private _Suffix As String = ""
    Private _Location1 As String = ""
    Private _Location2 As String = ""
    Private _DOB As DateTime
    Private _Address As String = ""
    Private _City As String = ""
    Private _State As String = ""
    Private _ZIP As String = ""
    Private _Sex As String = ""
    Private _Balance As String = ""
    Private _Debt As String = ""
    Private _Medical As String = ""

    Protected _FileName As String
    Private _Warnings As String

    Public Property [FileName]() As String
        Get
            Return _FileName
        End Get
        Set(ByVal value As String)
            _FileName = value
        End Set
    End Property
    Public Overridable Sub Validate()

        ' Rejects a blank or whitespace-only file name before any connection is attempted.
        If _FileName.Trim.Length < 1 Then
            Throw New ArgumentException("Filename for import not specified.")
        End If

    End Sub
    Public Function Import() As String

        ' Warnings are reset on each call and accumulate the text returned by each row and by
        ' AfterImport.
        _Warnings = ""

        ' Check parameters
        Validate()

        Dim tmpDatabase As clDatabase.Database = Globals.GlobalSettings.Database()
        Dim tmpReader As System.Data.Odbc.OdbcDataReader
        Dim tmpCurrentLine As String
        Dim NumLinesTotal As Integer
        Dim NumLinesCurrentBank As Integer
        Dim FileOpen As Boolean = False
        Dim ProcessThisBank As Integer = 0
        Dim TransactionProcessing As Boolean = True

        ' Open Excel file
        Dim xlconnstring As String = "Driver={Microsoft Excel Driver (*.xls)};DriverID=790;Dbq=" & _FileName & ";"
        Dim xlconn As New System.Data.Odbc.OdbcConnection(xlconnstring)
        Dim xlcommand As New System.Data.Odbc.OdbcCommand("SELECT * FROM [residents$]", xlconn)
        Dim xladapter As New System.Data.Odbc.OdbcDataAdapter(xlcommand)
        Dim xlset As New DataSet

        ' If the workbook cannot be opened or read, the message is shown and Import returns
        ' without touching the database.
        Try
            xlconn.Open()
            xladapter.Fill(xlset, "residents")
            FileOpen = True
        Catch ex As Exception
            MsgBox(ex.Message)
            Try
                xlconn.Close()
            Catch exB As Exception
                ' do nothing
            End Try
        End Try

        If FileOpen Then

            ' The privilege reset, all rows and AfterImport share one transaction, so a failure on
            ' any row also undoes the reset.
            Try

                ' Start SQL Transaction
                tmpDatabase.JoinTransaction()

                ' Refresh spending data before each bank
                BeforeImport()

                ' Loop through file resident-by-resident
                NumLinesTotal = 0

                For Each row As DataRow In xlset.Tables(0).Rows

                    NumLinesTotal += 1
                    NumLinesCurrentBank += 1

                    _Warnings &= ProcessImportLine(row, NumLinesTotal)

                Next

                ' After Each Bank
                _Warnings &= AfterImport()

                ' Commit all SQL transactions for bank
                tmpDatabase.CommitTransaction()

            Catch ex As Exception
                tmpDatabase.RollbackTransaction()
                xlconn.Close()
                ' The connection is closed before the innermost exception is rethrown.
                Throw ex.GetBaseException
            End Try

        End If

        xlconn.Close()

        Return _Warnings

    End Function

    ''' <summary>
    ''' Maps one sheet row onto a resident entity, its contact and debt bills; the returned warning
    ''' text is always empty.
    ''' </summary>
    Protected Function ProcessImportLine(ByVal row As DataRow, ByVal LineNumber As Integer) As String

        Dim tmpDB As clDatabase.Database = Globals.GlobalSettings.Database
        Dim tmpEntities As New FinancialEntityList
        Dim tmpEntity As FinancialEntity
        Dim tmpContactList As New ContactList
        Dim tmpContact As Contact
        Dim BalanceNumber As Integer = 0
        Dim DebtNumber As Integer = 0
        Dim MedicalNumber As Integer = 0
        Dim tmpTransList As New TransactionList

        _ID = DBToString(row(GenericExcelFormat.ID))
        _LastName = DBToString(row(GenericExcelFormat.LASTNAME))
        _FirstName = DBToString(row(GenericExcelFormat.FIRSTNAME))
        _MiddleName = DBToString(row(GenericExcelFormat.MIDDLENAME))
        _Suffix = DBToString(row(GenericExcelFormat.SUFFIX))
        _Location1 = DBToString(row(GenericExcelFormat.LOCATION1))
        _Location2 = DBToString(row(GenericExcelFormat.LOCATION2))
        _DOB = Now
        _Address = DBToString(row(GenericExcelFormat.ADDRESS))
        _City = DBToString(row(GenericExcelFormat.CITY))
        _State = DBToString(row(GenericExcelFormat.STATE))
        _ZIP = DBToString(row(GenericExcelFormat.ZIP))
        _Sex = DBToString(row(GenericExcelFormat.SEX))
        _Balance = DBToDouble(row(GenericExcelFormat.BALANCE))
        _Debt = DBToDouble(row(GenericExcelFormat.DEBT))
        _Medical = DBToDouble(row(GenericExcelFormat.MEDICAL))

		' Rows with a blank ID are skipped entirely.
		If _ID.Trim.Length > 0 Then

			' Check if resident exists
			tmpEntities.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, _ID.Trim)
			' The first resident with this ID string is updated; if there is none, a new entity is
			' created.
			If tmpEntities.Count < 1 Then
				tmpEntity = tmpEntities.NewEntity
			Else
				tmpEntity = tmpEntities.Item(0)
			End If

			With tmpEntity
				.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
				.Comment = "IMPORTED " & DateNow.ToLongDateString
				.FirstName = _FirstName.Trim
				.LastName = _LastName.Trim
				.MiddleName = _MiddleName.Trim
				.SurName = _Suffix.Trim
				' Any sex value not starting with F, including a blank one, becomes M.
				.Gender = IIf(_Sex.Trim.ToUpper.StartsWith("F"), "F", "M")
				' Whether an existing entity was inactive is captured before IsActive is forced
				' on, so the entity can be reopened after saving.
				Dim PreviouslyNonActive As Boolean = False
				If Not .IsNew AndAlso Not .IsActive Then
					PreviouslyNonActive = True
				End If
				.IsActive = True
				.PrivilegeLevel = 5
				.Location1 = _Location1.Trim
				.Location2 = _Location2.Trim
				.ResidentIDString = _ID.Trim
				If _DOB <> Nothing Then .Birthday = _DOB
				If IsNumeric(_Balance) Then
					' Amounts become cents, so 12.50 gives 1250.
					BalanceNumber = CDbl(_Balance) * 100
				Else
					BalanceNumber = 0
				End If
				If IsNumeric(_Debt) Then
					DebtNumber = CDbl(_Debt) * -1 * 100
				Else
					DebtNumber = 0
				End If
				If IsNumeric(_Medical) Then
					MedicalNumber = CDbl(_Medical) * 100
				Else
					MedicalNumber = 0
				End If
				' Debt is negated above and made positive here, so 25 and -25 both bill 2500;
				' medical debt is made positive the same way.
				If DebtNumber < 0 Then DebtNumber = -1 * DebtNumber
				If MedicalNumber < 0 Then MedicalNumber = -1 * MedicalNumber
				' Only a new entity receives the sheet balance, as its opening amount; an existing
				' entity keeps its balance.
				If .IsNew Then
					.OpenEntity(tmpDB, BalanceNumber, Transaction.AddTypeEnum.Import, "IMPORTED " & Date.Now)
				Else
					.DBUpdate()
					If PreviouslyNonActive Then .ReopenEntity()
				End If
				.CloseEntity()
			End With

			' UPDATE/ADD CONTACT

			tmpContactList.DBFind(ContactList.DBFindEnum.ByEntityID, tmpEntity.EntityID)
			' The entity's first contact is updated, or a new primary contact is created.
			If tmpContactList.Count < 1 Then
				tmpContact = tmpContactList.NewContact()
			Else
				tmpContact = tmpContactList(0)
			End If

			With tmpContact
				.HomeStreet = _Address.Trim
				.HomeCity = _City.Trim
				.HomeState = _State.Trim
				.HomeZIP = _ZIP.Trim
				.FirstName = tmpEntity.FirstName.Trim
				.MiddleName = tmpEntity.MiddleName.Trim
				.LastName = tmpEntity.LastName.Trim
				.SurName = tmpEntity.SurName.Trim
				.EntityID = tmpEntity.EntityID
				.Type = Contact.ContactType.Primary
				If .IsNew Then
					.DBNew()
				Else
					.DBUpdate()
				End If
			End With

			' Generate debt for commissary purchases
			Dim tmpFund As FinancialEntity

			' If no fund matches, the loop leaves tmpFund at the last fund, or Nothing if there
			' are none, so the name is checked again before billing.
			For Each tmpFund In Globals.GlobalSettings.SiteFunds
				If tmpFund.Name = "Old Commissary Debt" Then
					Exit For
				End If
			Next

			If DebtNumber > 0 AndAlso tmpFund IsNot Nothing AndAlso tmpFund.Name = "Old Commissary Debt" Then
				tmpEntity.BillInternal(Nothing, tmpFund, DebtNumber, "IMPORTED DEBT", Transaction.BillTypeEnum.SalesFees)
			End If

			' Generate debt for medical purchases
			For Each tmpFund In Globals.GlobalSettings.SiteFunds
				If tmpFund.Name = "Old Medical Debt" Then
					Exit For
				End If
			Next

			If MedicalNumber > 0 AndAlso tmpFund IsNot Nothing AndAlso tmpFund.Name = "Old Medical Debt" Then
				tmpEntity.BillInternal(Nothing, tmpFund, MedicalNumber, "IMPORTED DEBT", Transaction.BillTypeEnum.SalesFees)
			End If

		End If

        Return ""

    End Function

    ''' <summary>
    ''' Closes the current cash drawer over its uncounted import transactions, using their total
    ''' cash-drawer amount.
    ''' </summary>
    Protected Function AfterImport() As String
        Dim tmpTrans As New TransactionList

        tmpTrans.DBFind(True, TransactionList.DBFindEnum.UncountedImportsByDrawer, Globals.GlobalSettings.CashDrawer.CashDrawerID)
        If tmpTrans.Count > 0 Then
            Globals.GlobalSettings.CashDrawer.CloseDrawer(tmpTrans, tmpTrans.TotalCashDrawerAmount, "IMPORT " & DateNow.ToString, DateNow, DateNow, "")
        End If

    End Function

    ''' <summary>
    ''' Runs inside the import transaction, so the -1 reset is undone if the import fails.
    ''' </summary>
    Protected Function BeforeImport() As String
        ' Set all resident privilege levels to -1, for easy omissions
        Globals.GlobalSettings.Database.SQLNonQuery("UPDATE Entities SET PrivilegeLevel = -1 WHERE EntityGroup = " & FinancialEntity.EntityGroupEnum.Resident)
    End Function

End Class
