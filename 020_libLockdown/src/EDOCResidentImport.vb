' Imports resident records from comma-separated lines, one line per ProcessImportLine call made by
' the TFFileFromString base. Each line is parsed into an Importline, matched to a FinancialEntity
' by resident ID or turned into a new one, and then saved. ImportBalance and DebtFund must be set
' before import, because they decide what happens to each line's amount.
Option Strict On
Option Explicit On

Public Class EDOCResidentImport
    Inherits TFFileFromString

    ''' <summary>
    ''' Column positions of a data line; ParseEDOCDataLine reads the cells by the same indexes,
    ''' written as literal numbers.
    ''' </summary>
    Public Enum EDOCFormat
        SID = 0
        Name = 1
        Birthday = 2
        Location1 = 3
        Location2 = 4
        Amount = 5
    End Enum

    Private Structure Importline
        Public SID As String
        Public FirstName As String
        Public MiddleName As String
        Public LastName As String
        Public Birthday As Date
        Public Location1 As String
        Public Location2 As String
        Public Amount As Double
    End Structure

    ''' <summary>
    ''' When False, every line's amount is ignored and no balance is set or billed.
    ''' </summary>
    Private _ImportBalance As Boolean
    ''' <summary>
    ''' Fund that negative imported amounts are billed against; when Nothing, no debt is billed.
    ''' </summary>
    Private _DebtFund As FinancialEntity

    ''' <summary>
    ''' Needs at least six cells and a name cell of at least two words, or an index error is raised.
    ''' "John Q Public" gives middle name Q and last name Public, while "John Public" gives last
    ''' name Public and an empty middle name; any words past the third are dropped.
    ''' </summary>
    Private Function ParseEDOCDataLine(ByVal Line As String) As Importline
        Dim cells() As String = Line.Split(","c)
        Dim names() As String = cells(1).Split(" "c)
        Dim il As Importline

        ' Dashes are stripped, so "123-45" and "12345" match the same resident.
        il.SID = cells(0).Replace("-", "")
        il.FirstName = names(0)
        If names.Length > 2 Then
            il.MiddleName = names(1)
            il.LastName = names(2)
        Else
            il.LastName = names(1)
            il.MiddleName = ""
        End If
        ' An unparseable birthday leaves the field at the default Date value.
        If IsDate(cells(2)) Then
            il.Birthday = CDate(cells(2))
        End If
        il.Location1 = cells(3)
        il.Location2 = cells(4)
        ' Currency style accepts a currency symbol, so "$12.50" gives 12.5.
        il.Amount = Double.Parse(cells(5), Globalization.NumberStyles.Currency)
        Return il
    End Function

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim il As Importline = ParseEDOCDataLine(Line)
        Dim fel As New FinancialEntityList
        fel.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, il.SID.Trim)
        Dim fe As FinancialEntity
        If fel.Count < 1 Then
            fe = fel.NewEntity
        Else
            fe = fel.Item(0)
        End If
        fe.ResidentIDString = il.SID
        fe.LastName = il.LastName
        fe.FirstName = il.FirstName
        fe.MiddleName = il.MiddleName
        fe.Location1 = il.Location1
        fe.Location2 = il.Location2
        fe.PrivilegeLevel = 5
        fe.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        Dim Credits As Integer
        Dim Debits As Integer
        ' Amounts are converted to cents: 12.34 gives Credits 1234, and -5.5 gives Debits -550.
        If _ImportBalance Then
            If il.Amount > 0 Then
                Credits = CInt(il.Amount * 100)
            Else
                Debits = CInt(il.Amount * 100)
            End If
        Else
            Credits = 0
            Debits = 0
        End If
        ' Credits reach only a newly opened entity; an existing one is only reactivated or
        ' updated.
        If fe.IsNew Then
            fe.OpenEntity(GlobalSettings.Database, Credits, Transaction.AddTypeEnum.Import, "IMPORTED " & DateNow, False, Date.Now, Date.Now, "", 0, 0, False)
        Else
            If Not fe.IsActive Then
                fe.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled, GlobalSettings.UserOptions.SecondAdmitKitEnabled)
            Else
                fe.DBUpdate()
            End If
        End If
        ' Runs for new and existing entities alike whenever a debt fund is set.
        If Debits <> 0 And _DebtFund IsNot Nothing Then
            fe.BillInternal(Nothing, _DebtFund, Debits, "Imported Debt " & modMisc.DateNow(), Transaction.BillTypeEnum.SalesFees, 0, 0, DateNow, DateNow, "", 0, 0, 0, False, 0, False, False, Nothing, 0)
        End If
    End Function

    Protected Overrides Function BeforeImport() As String

    End Function

    Public Property ImportBalance() As Boolean
        Get
            Return _ImportBalance
        End Get
        Set(ByVal value As Boolean)
            _ImportBalance = value
        End Set
    End Property

    Public Property DebtFund() As FinancialEntity
        Get
            Return _DebtFund
        End Get
        Set(value As FinancialEntity)
            _DebtFund = value
        End Set
    End Property


End Class
