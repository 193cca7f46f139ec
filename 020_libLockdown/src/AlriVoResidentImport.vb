' Imports residents from a delimited text file one line at a time, through the ProcessImportLine
' override of its TFFileFromString base. Each line from the second onward is split by
' ParseAlriVoTransLine into an ImportLine and matched by trimmed inmate ID against existing
' residents. The matching or new resident is then updated, its account balance or its debt to
' DebtFund is brought to the file's value, and, if requested, its primary contact address is
' saved. UseComma, UseAddress, BananceIsDebt and DebtFund are read on every line, so they have to
' be set before the import starts, and DebtFund is needed whenever BananceIsDebt is on.
' AfterImport raises ImportComplete once the run ends.
Imports System.IO
Imports Xceed.FileSystem

Public Class AlriVoResidentImport
    Inherits TFFileFromString

    ''' <summary>
    ''' When True, each line must have five more columns, for the address, and a primary contact is
    ''' written for the resident.
    ''' </summary>
    Private _UseAddress As Boolean = False
    ''' <summary>
    ''' Chooses comma as the delimiter when True and semicolon otherwise.
    ''' </summary>
    Private _UseComma As Boolean = False
    ''' <summary>
    ''' When True, the file balance is treated as a debt owed to _DebtFund, not as the resident's
    ''' account balance.
    ''' </summary>
    Private _BalanceIsDebt As Boolean = False
    Private _DebtFund As FinancialEntity
    ''' <summary>
    ''' A single list reused for every line; each DBFind call reloads it before it is read.
    ''' </summary>
    Private Contacts As New ContactList
    Private _Transactions As TransactionList
    ''' <summary>
    ''' Reused across lines in the same way; DBFind refills it for each inmate ID.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    Private _Line As ImportLine

    ''' <summary>
    ''' Holds the raw column text of one line. The date fields hold reformatted text, or Nothing
    ''' when parsing failed, and the address fields stay Nothing unless UseAddress is set.
    ''' </summary>
    Private Structure ImportLine
        Dim InmateID As String
        Dim LastName As String
        Dim FirstName As String
        Dim MiddleName As String
        Dim Suffix As String
        Dim Race As String
        Dim Sex As String
        Dim DateofBirth As String
        Dim BookinDate As String
        Dim Block As String
        Dim Cell As String
        Dim Balance As String
        Dim Address1 As String
        Dim Address2 As String
        Dim City As String
        Dim State As String
        Dim ZIP As String
    End Structure

    ''' <summary>
    ''' Column positions, matching the indexes read in ParseAlriVoTransLine.
    ''' </summary>
    Public Enum TFAlriVoResidentFormat
        InmateID = 0
        LastName = 1
        FirstName = 2
        MiddleName = 3
        Suffix = 4
        Race = 5
        Sex = 6
        DateofBirth = 7
        BookinDate = 8
        Block = 9
        Cell = 10
        Balance = 11
        Address1 = 12
        Address2 = 13
        City = 14
        State = 15
        ZIP = 16

    End Enum

    Public Property UseAddress() As Boolean
        Get
            Return _UseAddress
        End Get
        Set(ByVal value As Boolean)
            _UseAddress = value
        End Set
    End Property

    Public Property UseComma() As Boolean
        Get
            Return _UseComma
        End Get
        Set(ByVal value As Boolean)
            _UseComma = value
        End Set
    End Property

    Public Property BananceIsDebt() As Boolean
        Get
            Return _BalanceIsDebt
        End Get
        Set(ByVal value As Boolean)
            _BalanceIsDebt = value
        End Set
    End Property

    Public Property DebtFund() As FinancialEntity
        Get
            Return _DebtFund
        End Get
        Set(ByVal value As FinancialEntity)
            _DebtFund = value
        End Set
    End Property

    Protected Overrides Function ProcessImportLine(ByVal Line As String, _
                                                   ByVal LineNumber As Integer) As String
        Dim i As Integer
        Dim lf As FinancialEntity
        Dim fromline As ImportLine
        Dim istest As Boolean
        Dim diff As Long

        i = 0
        'You can process the line from the file here the parameter LineNumber  
        'is the number of the line that is about to be processed. 

        If LineNumber >= 2 Then

            fromline = ParseAlriVoTransLine(Line, LineNumber)

            ' The check runs before any entity is looked up or changed, so a bad balance stops the
            ' import with the line number in the message.
            If Not IsNumeric(fromline.Balance) Then Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric balance.")

            ' The trimmed inmate ID is the only match key, and the first match found is the one
            ' updated.
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, fromline.InmateID.Trim)
            If _Residents.Count < 1 Then
                lf = _Residents.NewEntity()
            Else
                lf = _Residents.Item(0)
            End If

            lf.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
            lf.Comment = "IMPORTED " & modMisc.DateNow.ToLongDateString
            lf.FirstName = fromline.FirstName.Trim
            lf.LastName = fromline.LastName.Trim
            lf.MiddleName = fromline.MiddleName.Trim
            lf.SurName = fromline.Suffix.Trim
            lf.Gender = fromline.Sex
            If fromline.Race.Trim = "A" Then
                lf.EthnicCode = FinancialEntity.EthnicGroupEnum.Oriental
            ElseIf fromline.Race.Trim = "B" Then
                lf.EthnicCode = FinancialEntity.EthnicGroupEnum.Black
            ElseIf fromline.Race.Trim = "I" Then
                lf.EthnicCode = FinancialEntity.EthnicGroupEnum.Native_American
            ElseIf fromline.Race.Trim = "H" Then
                lf.EthnicCode = FinancialEntity.EthnicGroupEnum.Hispanic
            Else
                lf.EthnicCode = FinancialEntity.EthnicGroupEnum.White
            End If
            istest = False
            ' Flags a resident that already existed but was inactive, so that it is reopened with
            ' ReopenEntity after it has been saved.
            If Not lf.IsNew AndAlso Not lf.IsActive Then istest = True
            lf.IsActive = True
            lf.PrivilegeLevel = 5
            lf.Location1 = fromline.Block.Trim
            lf.Location2 = fromline.Cell.Trim
            lf.ResidentIDString = fromline.InmateID.Trim

            ' Both fields were already parsed in ParseAlriVoTransLine, so IsDate fails only when
            ' that parse failed, and in that case the existing dates are kept.
            If IsDate(fromline.BookinDate) Then lf.BookInDate = CDate(fromline.BookinDate)
            If IsDate(fromline.DateofBirth) Then lf.Birthday = CDate(fromline.DateofBirth)

            ' The balance is converted to cents, as for the debt bill below, so "12.50" becomes
            ' 1250. Values beyond the Integer range throw.
            i = CInt(CDec(fromline.Balance) * 100)

            ' In debt mode a new resident is opened with 0, because its balance is billed as debt
            ' below. Any new resident whose file value is zero or negative also goes through
            ' ReleaseResidentOrig right after it is opened.
            If lf.IsNew Then
                If Not _BalanceIsDebt Then
                    lf.OpenEntity(Globals.GlobalSettings.Database, i, Transaction.AddTypeEnum.Import, "IMPORTED BALANCE", False, Now, Now, "", 0, 0, False)
                Else
                    lf.OpenEntity(Globals.GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "IMPORTED BALANCE", False, Now, Now, "", 0, 0, False)
                End If
                If i <= 0 Then lf.ReleaseResidentOrig(3, lf.Name, "", 0, False, 0, False, Now, Now, "", 0, 0, Nothing, False)
            Else
                lf.DBUpdate(Nothing)
                If istest = True Then lf.ReopenEntity(False, False)
                ' For an existing resident, the gap between the file balance and the current
                ' primary balance is posted as a cash receipt, for example 1250 against 1000 posts
                ' 250, and a lower file value posts a negative amount.
                diff = i - lf.GetPrimaryAccountBalance()
                If diff <> 0 And Not _BalanceIsDebt Then
                    lf.CashReceipt(Globals.GlobalSettings.Database, Nothing, diff, lf.Comment, Transaction.AddTypeEnum.Import, DateNow, DateNow, "", 0, 0, True, Nothing, "", 0, Nothing, 0)
                End If
            End If

            ' This runs for new and existing residents alike on every processed line. The debt to
            ' DebtFund is brought up to the file balance: "12.50" against a current debt of 1000
            ' bills 250, and nothing is billed when the debt already reaches the file value.
            If _BalanceIsDebt Then
                diff = i - lf.GetDebtAccount(_DebtFund).Balance
                If diff > 0 Then lf.BillInternal(Nothing, _DebtFund, diff, "IMPORTED DEBT", Transaction.BillTypeEnum.SalesFees, 0, 0, DateNow, DateNow, "", 0, 0, 0, False, 0, False, False, Nothing, 0)
            End If

            ' Finds the resident's primary contact by entity ID and creates one if none exists;
            ' the name fields are copied from the resident so that both stay in step.
            If _UseAddress Then
                Contacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, lf.EntityID, Contact.ContactType.Primary)
                Dim c As Contact
                If Contacts.Count < 1 Then
                    c = Contacts.NewContact
                Else
                    c = Contacts.Item(0)
                End If
                c.HomeStreet = fromline.Address1.Trim & " " & fromline.Address2.Trim
                c.HomeCity = fromline.City.Trim
                c.HomeState = fromline.State.Trim
                c.HomeZIP = fromline.ZIP.Trim
                c.FirstName = lf.FirstName.Trim
                c.MiddleName = lf.MiddleName.Trim
                c.LastName = lf.LastName.Trim
                c.SurName = lf.SurName.Trim
                c.EntityID = lf.EntityID
                c.Type = Contact.ContactType.Primary
                If c.IsNew Then
                    ' New contacts are inserted with DBNew, and existing ones are saved with
                    ' DBUpdate.
                    c.DBNew(Nothing)
                Else
                    c.DBUpdate(Nothing)
                End If
            End If

        End If

    End Function

    Protected Overrides Function BeforeImport() As String
        'This code will run before starting import
        'Return empty string to proceed or any text to error
        Return Nothing
    End Function

    Protected Overrides Function AfterImport() As String
        'This code will run after import
        'If an exception is thrown will send error message to 
        'the OnError event, else, after this code completes
        'OnComplete event will be fired.
        RaiseEvent ImportComplete()
        Return Nothing
    End Function

    Public Event ImportComplete()

    ''' <summary>
    ''' Splits on the selected delimiter with no quoting, so a delimiter inside a field shifts every
    ''' later column. A line with fewer than 12 fields, or fewer than 17 when UseAddress is set,
    ''' throws on indexing, and the exception passes out through ProcessImportLine. Fields are not
    ''' trimmed here, and callers trim them where needed.
    ''' </summary>
    Private Function ParseAlriVoTransLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine

        Dim result As ImportLine
        Dim parts() As String

        If _UseComma Then
            parts = Line.Split(","c)
        Else
            parts = Line.Split(";"c)
        End If

        result.InmateID = parts(0)
        result.LastName = parts(1)
        result.FirstName = parts(2)
        result.MiddleName = parts(3)
        result.Suffix = parts(4)
        result.Race = parts(5)
        result.Sex = parts(6)

        'yyyyMMdd
        Try
            ' ParseExact with the invariant culture accepts only exactly eight digits in yyyyMMdd
            ' order; a successful parse is turned back into text with CStr in the current culture,
            ' and a failed one leaves the field as Nothing.
            result.DateofBirth = CStr(DateTime.ParseExact(parts(7), "yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture))
        Catch ex As Exception
        End Try
        Try
            result.BookinDate = CStr(DateTime.ParseExact(parts(8), "yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture))
        Catch ex As Exception
        End Try

        ' Block and Cell go straight into Location1 and Location2, with no splitting like the one
        ' in AlriVoLANDAVELImport.
        result.Block = parts(9)
        result.Cell = parts(10)
        result.Balance = parts(11)

        ' The address columns are read only in this mode, so a line without them still parses when
        ' UseAddress is off.
        If _UseAddress Then
            result.Address1 = parts(12)
            result.Address2 = parts(13)
            result.City = parts(14)
            result.State = parts(15)
            result.ZIP = parts(16)
        End If

        Return result

    End Function
End Class
