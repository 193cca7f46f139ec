''' <summary>
''' Imports fixed-width debt lines and bills each one to an existing resident as debt owed to
''' DebtFund. BeforeImport throws unless the public DebtFund field has been assigned. Each line that
''' passes the length and numeric-ID checks is cut by ParseImportLine into an ID and a balance. The
''' resident is then found by the trimmed ID, and BillInternal records the balance in cents.
''' </summary>
Public Class CyrelorFilePrintDebt
    Inherits TFFileFromString
    'For Cyrelor's Format #1: CYRELOR_FORMAT_1_FILE where filename equals "brsenh5.txt" with no file extension.

    Public DebtFund As FinancialEntity
    Private _Residents As New FinancialEntityList
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim Entity As FinancialEntity

        'Throw Out Short Lines
        If Line.Length < 81 Then Exit Function
        If Not IsNumeric(Line.Substring(0, 22)) Then Exit Function
        Dim Import As ImportLine = ParseImportLine(Line)

        ' A line whose ID matches no resident throws with its line number, so debt is never billed
        ' to a newly created resident.
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, Import.ID.Trim)
        If _Residents.Count < 1 Then
            Throw New Exception("Line " & LineNumber.ToString & " missing resident.")
        Else
            Entity = _Residents.Item(0)
        End If

        'Create Debt Transaction
        Entity.BillInternal(Nothing, DebtFund, CLng(Import.Balance * 100), "IMPORTED DEBT", Transaction.BillTypeEnum.SalesFees, 0, 0, DateNow, DateNow, "", 0, 0, 0, False, 0, False, False, Nothing, 0)

    End Function

    Private Function ParseImportLine(ByVal Line As String) As ImportLine
        Dim PrintLine As ImportLine
        PrintLine.ID = Line.Substring(0, 22)
        ' A field of "   12.50" becomes 12.5 here and is billed as 1250 cents.
        PrintLine.Balance = CDbl(Line.Substring(73, 8))

        Return PrintLine
    End Function

    Protected Overrides Function BeforeImport() As String
        If DebtFund Is Nothing Then Throw New Exception("Missing Debt Fund!")
        'Nothing prior to import needed here!
    End Function

    Private Structure ImportLine
        Public ID As String
        Public Balance As Double
    End Structure

    Public Enum CyrelorDebtFormat As Integer
        ID_Start = 0
        ID_Length = 22
        DEBTAMOUNT_Start = 73
        DEBTAMOUNT_Length = 8
    End Enum

End Class
