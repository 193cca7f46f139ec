Imports System.IO
Imports System.Text

''' <summary>
''' The checks written in a period for the Quaneren accounting system: a header line, then one
''' line per check, fields separated by ';' (check number, date written, payee, amount in dollars,
''' voided Y/N, resident ID, booking ID, comment).
''' </summary>
Public Class QuanerenCheckExport

    Private Const Separator As String = ";"

    ''' <summary>
    ''' The file the last Export wrote.
    ''' </summary>
    Public _ExportedFile As String = ""

    Public Sub Export(ByVal Checks As TransactionList)
        Dim Text As New StringBuilder
        Text.AppendLine(String.Join(Separator, New String() {"CheckNumber", "DateWritten", "PayableTo", "Amount", "Voided", "ResidentID", "BookingID", "Comment"}))
        Dim Residents As New FinancialEntityList
        For Each Check As Transaction In Checks
            Dim ResidentID As String = ""
            Dim BookingID As String = ""
            Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Check.PrimaryEntityID)
            If Residents.Count > 0 Then
                ResidentID = Residents.Item(0).ResidentIDString
                BookingID = CStr(Residents.Item(0).BookingID)
            End If
            Text.AppendLine(String.Join(Separator, New String() {CStr(Check.CheckNumber), Check.DateWritten.ToString("MM/dd/yyyy"), Clean(Check.PayableTo),
                (Check.WriteAmount / 100D).ToString("0.00"), If(Check.IsVoided, "Y", "N"), Clean(ResidentID), Clean(BookingID), Clean(Check.CommentOrig)}))
        Next
        _ExportedFile = Path.Combine(GlobalSettings.StationConfig.SiteFolder, "QuanerenChecks_" & DateNow().ToString("yyyyMMddHHmmss") & ".txt")
        File.WriteAllText(_ExportedFile, Text.ToString)
    End Sub

    Private Shared Function Clean(ByVal Value As String) As String
        If Value Is Nothing Then Return ""
        Return Value.Replace(Separator, " ").Replace(vbCr, " ").Replace(vbLf, " ")
    End Function

End Class
