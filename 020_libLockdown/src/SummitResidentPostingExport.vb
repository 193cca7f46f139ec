' Records posting exports and writes one as a fixed-width text file. CreatePendingExport saves an
' export record for a posting ID, with the configured export folder as its file name. Export reads
' the posting's non-collect invoice details, grouped per booking, reference, date, entity and
' credit flag. It checks each group's fields against fixed widths, appends one line per group, and
' writes the file to the export folder. Any failure during reading or writing is logged and
' rethrown, and the reader is closed in every case.
Imports System.IO

Public Class SummitResidentPostingExport

    ''' <summary>
    ''' Rejects only negative IDs, so zero passes. Nothing checks here that the posting exists.
    ''' </summary>
    Public Shared Sub CreatePendingExport(PostingID As Long)
        If PostingID < 0 Then Throw New Exception("********PostingID < 0*********")

        Dim NewPosting As New PESummitResidentPostingExport
        With NewPosting
            .PostingID = PostingID
            .FileName = GlobalSettings.UserOptions.PostingDetailExportFolder("")
        End With

        NewPosting.SaveExport()
    End Sub

    ''' <summary>
    ''' Throws if the posting is not found. It returns without writing a file when the posting has
    ''' no invoice details that are not web orders.
    ''' </summary>
    Public Shared Sub Export(PostingID As Long)
        Dim PostingList As New PostingList
        PostingList.DBFind(True, PostingList.DBFindEnum.ByID, PostingID)

        If PostingList.Count = 0 Then
            Throw New Exception(String.Format("Posting with ID {0} not found for pending export", PostingID))
        End If

        Dim InvoiceDetailList As New InvoiceDetailList
        InvoiceDetailList.DBFind(True, InvoiceDetailList.DBFindEnum.ByPostingIDNotWebOrder, PostingID, False)

        If InvoiceDetailList.Count = 0 Then
            Exit Sub
        End If

        Dim SB As New System.Text.StringBuilder

        Dim Reader As SqlClient.SqlDataReader = Nothing
        Try
            Dim BookingID As String = String.Empty
            Dim TransactionDate As String = String.Empty
            Dim TransactionAmount As String = String.Empty
            Dim CreditDebit As String = String.Empty
            Dim ReferenceNumber As String = String.Empty

            ' The -1 makes a two-item IN list, so a posting ID of 42 gives "(-1,42)".
            Dim PostingIDs As String = String.Format("(-1,{0})", PostingID)
            ' The amount is the absolute value of the summed detail totals, and CreditDebit
            ' carries the sign as CR or DR. Rows are sorted by reference.
            Reader = GlobalSettings.Database.GetReader(String.Format("SELECT E.BookingID, I.Reference, I.DateFinalized, D.OrderEntityID, ABS(SUM(D.TotalAmount)) AS Amount, CASE WHEN I.IsCredit = 1 THEN 'CR' WHEN I.IsCredit = 0 THEN 'DR' END AS CreditDebit FROM InvoiceDetails D INNER JOIN Entities E ON D.OrderEntityID = E.EntityID INNER JOIN Invoices I ON I.InvoiceID = D.InvoiceID WHERE I.IsCollect = 0 AND I.PostingID IN {0} GROUP BY E.BookingID, I.Reference, I.DateFinalized, D.OrderEntityID, I.IsCredit ORDER BY Reference", PostingIDs))
            While Reader.Read
                BookingID = Reader("BookingID").Trim
                If BookingID.Length <> 10 Then
                    Throw New Exception("ResidentID does not meet required length.")
                End If

                TransactionDate = DBToDate(Reader("DateFinalized")).ToString("MMddyy")
                If TransactionDate.Length <> 6 Then
                    Throw New Exception("TransactionDate is does not meet required length.")
                End If

                ' The amount is left-padded with zeros, so "1234" becomes "001234". Anything
                ' longer than six characters fails the check.
                TransactionAmount = Reader("Amount").ToString.Trim.PadLeft(6, "0"c)
                If TransactionAmount.Length <> 6 Then
                    Throw New Exception("TransactionAmount is does not meet required length.")
                End If

                CreditDebit = Reader("CreditDebit")
                If CreditDebit.Length <> 2 Then
                    Throw New Exception("CreditDebit is does not meet required length.")
                End If

                ' The reference is right-padded with spaces to ten characters, so a longer
                ' reference fails the check.
                ReferenceNumber = Reader("Reference").ToString.Trim.PadRight(10, " "c)
                If ReferenceNumber.Length <> 10 Then
                    Throw New Exception("ReferenceNumber is does not meet required length.")
                End If

                ' Each line is 10 booking characters, a literal "1", a 6-character date, a
                ' 6-character amount, a 2-character CR or DR, and a 10-character reference, 35
                ' characters in all.
                SB.Append(BookingID)
                SB.Append("1")
                SB.Append(TransactionDate)
                SB.Append(TransactionAmount)
                SB.Append(CreditDebit)
                SB.Append(ReferenceNumber).AppendLine()
            End While
            Reader.Close()

            ' Posting 42 gives "42" followed by a 14-digit timestamp and ".txt". Two exports in
            ' the same second overwrite each other.
            Dim FileName As String = Path.Combine(GlobalSettings.UserOptions.PostingDetailExportFolder(""), PostingID & DateNow.ToString("yyyyMMddHHmmss") & ".txt")
            Using SW As New StreamWriter(FileName)
                SW.Write(SB.ToString)
                SW.Flush()
            End Using
        Catch ex As Exception
            LogToLog4Net("Error in Posting Export: " & ex.ToString, EventLogType.Error, New LogWrapper("SummitResidentPostingExport"))
            Throw
        Finally
            ' The reader is still open here if a row check threw inside the loop.
            If Not Reader Is Nothing Then
                If Not Reader.IsClosed Then
                    Reader.Close()
                End If
            End If
        End Try


    End Sub

End Class
