''' <summary>
''' Builds a fixed-width, 69-column text receipt in a StringBuilder and delivers it to a printer.
''' Callers add AddResidentHeader, then one AddDetail per line using the overload that matches the
''' header's ShowLocations choice, then AddReportFooter, which ends the page with a form feed.
''' Several pages can be stacked before SendToPrinter. SendToPrinter copies the text into
''' FileContents, prunes old files, saves the text under a unique name in C:\Printouts and sends it
''' as ASCII over TCP to the configured printer.
''' </summary>
Public Class Tally6800PrinterOrderExport
    Inherits TFFileFromString

    Private _PrinterExport As New System.Text.StringBuilder

    Public MarginString As String = "          "
    Public IsEmptyReport As Boolean = True

    Public Sub AddResidentHeader(ByVal ResidentName As String, ByVal ReceiptNumber As String, ByVal Location As String, ByVal InvoiceDate As String, ByVal SiteName As String, ByVal Reference As String, ByVal ShowLocations As Boolean)

        _PrinterExport.Append("                       CONTOSO TRADING COMPANY" + vbNewLine)
        _PrinterExport.Append("                  A Division of Fabrikam Wholesale" + vbNewLine + vbNewLine + vbNewLine)
        ResidentName = ResidentName.Trim
        ' Each header row is 69 characters. The name is cut to 50 and padded to 52, plus the
        ' receipt number right-aligned in 17; location and date follow the same pattern; the site
        ' is cut to 37 and padded to 39, plus the reference right-aligned in 30. PadLeft never
        ' truncates, so a receipt, date or reference longer than its width pushes the row past
        ' column 69.
        If ResidentName.Length > 50 Then ResidentName = ResidentName.Substring(0, 50)
        ResidentName = ResidentName.PadRight(52, " ")

        ReceiptNumber = ReceiptNumber.Trim.PadLeft(17, " ")
        _PrinterExport.Append(ResidentName & ReceiptNumber & vbNewLine)
        Location = Location.Trim
        If Location.Length > 50 Then Location = Location.Substring(0, 50)
        Location = Location.PadRight(52, " ")
        InvoiceDate = InvoiceDate.Trim
        InvoiceDate = InvoiceDate.PadLeft(17, " ")
        _PrinterExport.Append(Location & InvoiceDate & vbNewLine)
        SiteName = SiteName.Trim
        If SiteName.Length > 37 Then SiteName = SiteName.Substring(0, 37)
        SiteName = SiteName.PadRight(39, " ")
        Reference = Reference.Trim
        Reference = Reference.PadLeft(30, " ")
        _PrinterExport.Append(SiteName & Reference & vbNewLine)

        _PrinterExport.Append(vbNewLine)

        _PrinterExport.Append("---------------------------------------------------------------------" & vbNewLine)
        If ShowLocations Then
            _PrinterExport.Append("Code    Location   Qty  Product                          Price    Ext" & vbNewLine)
        Else
            _PrinterExport.Append("Code  Qty  Product                                       Price    Ext" & vbNewLine)
        End If
        _PrinterExport.Append("---------------------------------------------------------------------" & vbNewLine)
        _PrinterExport.Append(vbNewLine)

    End Sub
    ''' <summary>
    ''' Columns without locations are code 6, quantity right-aligned in 3, two spaces, product 44,
    ''' price 7 and extended price 7, which totals 69. The product is not cut here, so a name longer
    ''' than 44 shifts the prices right.
    ''' </summary>
    Public Sub AddDetail(ByVal Code As String, ByVal Qty As String, ByVal ProductName As String, ByVal Price As String, ByVal ExtendedPrice As String, ByVal LineMessage As String)
        _PrinterExport.Append(Code.Trim.PadRight(6, " "))
        _PrinterExport.Append(Qty.Trim.PadLeft(3, " "))
        _PrinterExport.Append("  " & ProductName.Trim.PadRight(44, " ") & Price.Trim.PadLeft(7, " ") & ExtendedPrice.Trim.PadLeft(7, " ") + vbNewLine)
        ' The message is right-aligned to column 69 on its own line and is written only when its
        ' trimmed length is more than one, so a single character such as "X" is dropped.
        If LineMessage.Trim.Length > 1 Then _PrinterExport.Append(LineMessage.Trim.PadLeft(69, " ") + vbNewLine)
    End Sub

    ''' <summary>
    ''' Columns with locations are code 6, location right-aligned in 12, one space, quantity 3, two
    ''' spaces, product 31, price 7 and extended price 7, again 69 in total. Location and product
    ''' are cut before padding so the row keeps that width.
    ''' </summary>
    Public Sub AddDetail(ByVal Code As String, ByVal Location As String, ByVal Qty As String, ByVal ProductName As String, ByVal Price As String, ByVal ExtendedPrice As String, ByVal LineMessage As String)
        If Location IsNot Nothing AndAlso Location.Length > 12 Then Location = Location.Substring(0, 12)
        If ProductName IsNot Nothing AndAlso ProductName.Length > 31 Then ProductName = ProductName.Substring(0, 31)
        _PrinterExport.Append(Code.Trim.PadRight(6, " "))
        _PrinterExport.Append(Location.PadLeft(12, " "))
        _PrinterExport.Append(" " & Qty.Trim.PadLeft(3, " "))
        _PrinterExport.Append("  " & ProductName.Trim.PadRight(31, " ") & Price.Trim.PadLeft(7, " ") & ExtendedPrice.Trim.PadLeft(7, " ") + vbNewLine)
        If LineMessage.Trim.Length > 1 Then _PrinterExport.Append(LineMessage.Trim.PadLeft(69, " ") + vbNewLine)


    End Sub
    Public Sub AddReportFooter(ByVal TotalQty As String, ByVal TotalQtyVisible As Boolean, ByVal SubTotal As String, ByVal SubTotalVisible As Boolean, ByVal Tax As String, ByVal TaxVisible As Boolean, ByVal Total1 As String, ByVal Total1Visible As Boolean, ByVal BalanceBefore As String, ByVal BalanceBeforeVisible As Boolean, ByVal Total As String, ByVal TotalVisible As Boolean, ByVal BalanceAfter As String, ByVal BalanceAfterVisible As Boolean, ByVal DeliveredByVisible As Boolean, ByVal ResidentSignatureVisible As Boolean, ByVal DeliveredDateVisible As Boolean, ByVal Authorize As String, ByVal AuthorizeVisible As Boolean, ByVal SeparateShip As String, ByVal SeparateShipVisible As Boolean)
        Dim QtyLine As String = ""
        Dim SubTotalLine As String = ""
        Dim TaxLine As String = ""
        Dim Total1Line As String = ""
        Dim BalanceBeforeLine As String = ""
        Dim TotalLine As String = ""
        Dim BalanceAfterLine As String = ""
        Dim DeliveredByLine As String = ""
        Dim DateLine As String = ""
        Dim ResidentLine As String = ""
        Dim AuthorizeLine As String = ""


        If TotalQtyVisible Then
            ' The visible text is padded to the hidden width of 15, so the following columns
            ' stay in place.
            QtyLine = (TotalQty.Trim & " Items").PadRight(15, " ")
        Else
            QtyLine = "               "
        End If

        ' Subtotal and tax are left-aligned in 22 and 17 columns and Total1 is right-aligned in
        ' 15. With the 15-column quantity the row fills 69 columns (15 + 22 + 17 + 15) whether
        ' fields are shown or blank.
        If SubTotalVisible Then
            SubTotalLine = "Subtotal: " & SubTotal.Trim
            SubTotalLine = SubTotalLine.PadRight(22, " ")
        Else
            SubTotalLine = "                      "
        End If
        If TaxVisible Then
            TaxLine = "Tax: " & Tax.Trim
            TaxLine = TaxLine.PadRight(17, " ")
        Else
            TaxLine = "                 "
        End If

        If Total1Visible Then
            Total1Line = "Total: " & Total1.Trim
            Total1Line = Total1Line.PadLeft(15, " ")
        Else
            Total1Line = "               "
        End If

        ' Each balance label plus its padded value is 27 characters (15 + 12, 16 + 11, 13 + 14),
        ' so after right-aligning to 69 the three amounts end in the same column. A hidden line is
        ' 26 spaces instead.
        If BalanceBeforeVisible Then
            BalanceBeforeLine = "Start Balance: " & BalanceBefore.Trim.PadLeft(12, " ")
            BalanceBeforeLine = BalanceBeforeLine.PadLeft(69, " ")
        Else
            BalanceBeforeLine = "                          "
        End If

        If TotalVisible Then
            TotalLine = "Total Purchase: " & Total.Trim.PadLeft(11, " ")
            TotalLine = TotalLine.PadLeft(69, " ")
        Else
            TotalLine = "                          "
        End If

        If BalanceAfterVisible Then
            BalanceAfterLine = "End Balance: " & BalanceAfter.Trim.PadLeft(14, " ")
            BalanceAfterLine = BalanceAfterLine.PadLeft(69, " ")
        Else
            BalanceAfterLine = "                          "
        End If

        ' The delivered-by and resident lines are 38 characters and the date line is 31, so
        ' resident plus date fill 69 columns.
        If DeliveredByVisible Then
            DeliveredByLine = "Delivered By: ________________________"
        Else
            DeliveredByLine = "                                      "
        End If
        If ResidentSignatureVisible Then
            ResidentLine = "Resident: ____________________________"
        Else
            ResidentLine = "                                      "
        End If
        If DeliveredDateVisible Then
            DateLine = "    Date: _____________________"
        Else
            DateLine = "                               "
        End If
        ' Each "~" in the authorization text becomes a line break, so one parameter can carry
        ' several lines. A visible separate-ship note is placed above it even when the
        ' authorization itself is hidden.
        If AuthorizeVisible Then
            AuthorizeLine = Authorize.Trim
            AuthorizeLine = AuthorizeLine.Replace("~", vbNewLine)
        End If
        If SeparateShipVisible Then AuthorizeLine = SeparateShip.Trim & vbNewLine & AuthorizeLine

        _PrinterExport.Append(vbNewLine + "---------------------------------------------------------------------" + vbNewLine)
        _PrinterExport.Append(QtyLine & SubTotalLine & TaxLine & Total1Line & vbNewLine + vbNewLine)

        _PrinterExport.Append(BalanceBeforeLine & vbNewLine & TotalLine & vbNewLine & BalanceAfterLine & vbNewLine)

        _PrinterExport.Append(DeliveredByLine & vbNewLine + vbNewLine)

        _PrinterExport.Append(ResidentLine & DateLine & vbNewLine + vbNewLine)
        ' The trailing form feed ends the page, so a following header starts on a new sheet.
        _PrinterExport.Append(AuthorizeLine & vbNewLine & vbFormFeed)


    End Sub

    Public Function SendToPrinter()
        Try
            FileContents = _PrinterExport.ToString
            Dim PrintDir As New System.IO.DirectoryInfo("C:\Printouts")
            If Not PrintDir.Exists Then PrintDir.Create()

            Dim files() As System.IO.FileInfo = PrintDir.GetFiles("*.*")
            For Each _file As System.IO.FileInfo In files
                ' TimeSpan.Days counts whole days, so only files created eight or more full days
                ' ago are removed. A file that cannot be deleted is skipped without stopping the
                ' print.
                If Date.Now.Subtract(_file.CreationTime).Days > 7 Then
                    Try
                        _file.Delete()
                    Catch ex As Exception

                    End Try
                End If
            Next
            ' The Ticks value makes the file name unique for each call.
            FileName = "c:\printouts\print" & Date.Now.Ticks & ".txt"
            ExportFile()

            Using oTCP As New Net.Sockets.TcpClient()
            Dim ip As String = Globals.GlobalSettings.UserOptions.PrinterDirectIP
            Dim port As Integer = Globals.GlobalSettings.UserOptions.PrinterDirectPort

            ' A dotted numeric address is all digits once the dots are removed and is parsed as an
            ' IP address. Anything else, such as a host name, goes to Connect for name resolution.
            If IsNumeric(ip.Replace(".", "")) Then
                oTCP.Connect(System.Net.IPAddress.Parse(ip), port)
            Else
                oTCP.Connect(ip, port)
            End If

            Dim oNet As Net.Sockets.NetworkStream = oTCP.GetStream
            Dim oStream As New IO.BinaryWriter(oNet)

            Dim bData() As Byte
            ' ASCII encoding turns any non-ASCII character into "?" in the bytes sent.
            bData = System.Text.Encoding.ASCII.GetBytes(_FileContents.ToString)
            oStream.Write(bData)
            oStream.Close()

            oNet.Close()
            oTCP.Close()
            End Using

        Catch ex As Exception
            ' Any failure saving the file or reaching the printer is logged under this message and
            ' not rethrown, so callers get no error.
            EventLogEntry(Me.GetType, "Connection to printserver failed." & vbNewLine & ex.Message, EventLogType.Error)
        End Try

    End Function

End Class
