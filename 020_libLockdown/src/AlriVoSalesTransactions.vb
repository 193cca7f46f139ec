''' <summary>
''' Imports semicolon-separated sales lines of the form inmate ID;purchase amount and bills each one
''' to a resident. BeforeImport loads the commissary fund from the default sale entity setting, and
''' ProcessImportLine uses that fund as the billing counterpart. The header line supplies the import
''' date, each later line is parsed, checked and billed, and AfterImport raises ImportComplete.
''' </summary>
Public Class AlriVoSalesTransactions
    Inherits TFFileFromString

#Region "Declarations"
    Private _Transactions As TransactionList
    Private _Residents As New FinancialEntityList
    Private _CommissaryFund As FinancialEntity
    Private _Line As ImportLine

#End Region

    Public Enum TFAlriVoTransFormat
        InmateID = 0
        PurchaseAmount = 1
    End Enum

    Protected Overloads Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim LocationID As String = ""
        ' Keeps the header date between calls and stays at the current time if the header is not a
        ' date.
        Static ImportDate As Date = Now
        ' Line numbers below 2 are treated as the header, which is never billed.
        If LineNumber < 2 Then
            If IsDate(Line) Then
                ImportDate = CDate(Line)
            End If
            Exit Function
        End If
        Dim NewLine As ImportLine = ParseAlriVoTransLine(Line, LineNumber)
        'Check to make sure it all works first.
        If Not IsNumeric(NewLine.PurchaseAmount) Then Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric purchase amount.")
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, NewLine.InmateID)
        If _Residents.Count < 1 Then Throw New Exception("Line " & LineNumber.ToString & " missing resident.")
        ' Only the first matching resident is billed.
        Dim thisResident As FinancialEntity = _Residents.Item(0)
        ' CLng rounds the amount to a whole number, so "12.6" bills 13.
        thisResident.BillInternal(Nothing, _CommissaryFund, CLng(NewLine.PurchaseAmount), LocationID, Transaction.BillTypeEnum.SalesFees, 0, 0L, ImportDate, ImportDate, "", 0L, 0L, 0L, True, 0L, True, True, Nothing, 0)
    End Function


    Protected Overloads Overrides Function BeforeImport() As String
        Dim CFunds As New FinancialEntityList
        CFunds.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, GlobalSettings.UserOptions.DefaultSaleEntityID)
        If CFunds.Count > 0 Then
            _CommissaryFund = CFunds.Item(0)
        Else
            Throw New Exception("Missing Commissary Fund!")
        End If
    End Function

    Public Event ImportComplete()
    Protected Overloads Overrides Function AfterImport() As String
        RaiseEvent ImportComplete()
    End Function

    Private Structure ImportLine
        Public InmateID As String
        Public PurchaseAmount As String

    End Structure
    Private Function ParseAlriVoTransLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim Results As New ImportLine
        Dim Parts() As String = Line.Split(";"c)
        ' With fewer than two fields, the returned ImportLine has unset fields and fails the
        ' numeric check in ProcessImportLine. Fields past the second are ignored, so "A123;25;x"
        ' gives "A123" and "25".
        If Parts.GetUpperBound(0) < 1 Then
            Exit Function
        End If
        Results.InmateID = Parts(0)
        Results.PurchaseAmount = Parts(1)
        Return Results
    End Function

    Public Event AlriVoSalesTransaction(ByVal TransactionID As Integer)
End Class
