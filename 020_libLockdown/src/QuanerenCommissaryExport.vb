Imports System.IO
Imports System.Text

''' <summary>
''' One commissary invoice for the Quaneren accounting system, written to ExportFolder: a header
''' line, then one line per item ordered, fields separated by ';' (invoice ID, booking ID, resident
''' ID, order code, quantity, amount and tax in dollars, date finalized).
''' </summary>
Public Class QuanerenCommissaryExport

    Private Const Separator As String = ";"

    Public Property ExportFolder As String = ""

    ''' <summary>
    ''' The files the last Export wrote.
    ''' </summary>
    Public ReadOnly Property ExportedFiles As New List(Of String)

    Public Sub Export(ByVal InvoiceID As Integer)
        Dim Lines As New InvoiceDetailList
        Lines.DBFind(True, InvoiceDetailList.DBFindEnum.ByInvoiceID, InvoiceID)
        Dim Text As New StringBuilder
        Text.AppendLine(String.Join(Separator, New String() {"InvoiceID", "BookingID", "ResidentID", "OrderCode", "Qty", "Amount", "Tax", "DateFinalized"}))
        Dim Residents As New FinancialEntityList
        For Each Line As InvoiceDetail In Lines
            Dim ResidentID As String = ""
            Dim BookingID As String = ""
            Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Line.OrderEntityID)
            If Residents.Count > 0 Then
                ResidentID = Residents.Item(0).ResidentIDString
                BookingID = CStr(Residents.Item(0).BookingID)
            End If
            Text.AppendLine(String.Join(Separator, New String() {CStr(InvoiceID), BookingID.Replace(Separator, " "), ResidentID.Replace(Separator, " "), Line.ProductOrderCode,
                CStr(Line.QtyOrdered), (Line.TotalAmount / 100D).ToString("0.00"), (Line.TaxAmount / 100D).ToString("0.00"), Line.DateFinalized.ToString("MM/dd/yyyy")}))
        Next
        Dim FileName As String = Path.Combine(ExportFolder, "QuanerenCommissary_" & InvoiceID & "_" & DateNow().ToString("yyyyMMddHHmmss") & ".txt")
        File.WriteAllText(FileName, Text.ToString)
        ExportedFiles.Clear()
        ExportedFiles.Add(FileName)
    End Sub

    ''' <summary>
    ''' For a station without the shared folders: the export of the invoice is saved as a pending
    ''' export, which runs Export into ExportFolder where the folder can be reached.
    ''' </summary>
    Public Sub CreatePendingExport(ByVal InvoiceID As Integer)
        Dim PE As New PEQuanerenCommissaryExport
        PE.InvoiceID = InvoiceID
        PE.ExportFolder = ExportFolder
        PE.SaveExport()
    End Sub

End Class
