' Builds a zip holding two fixed-width text files for one invoice, a resident file and an orders
' file, in a Cyrelor folder under the station's shared folder. Callers set InvoiceID and
' TransactionID and then call Export. Export loads and checks the invoice, gets a four-digit
' reference number, and loads the invoice's detail lines and the residents they belong to. Both
' file builders read the lists Export stores in the class fields, so they only have data after
' those loads. The reference number is kept per transaction and names all three files, so
' exporting the same transaction again reuses its names.
Imports System.Xml.Serialization
Imports System.IO
Imports System.Text
Public Class AlvonexCyrelorExport

    ''' <summary>
    ''' Residents with lines on the exported invoice. Export replaces this list on each call, and
    ''' both file builders read it.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    ''' <summary>
    ''' Detail lines of the exported invoice, loaded by Export. Only lines with a nonzero shipped
    ''' quantity reach the orders file.
    ''' </summary>
    Private _Orders As New InvoiceDetailList
    Private _Invoice As Invoice

    Private _InvoiceID As Integer = 0
    ''' <summary>
    ''' Four-digit value from GetReferenceNumber, used in every output file name.
    ''' </summary>
    Private _ReferenceNumber As String = String.Empty
    Private _TransactionID As Integer = 0

#Region "Properties"
    Public Property InvoiceID As Integer
        Get
            Return _InvoiceID
        End Get
        Set(ByVal value As Integer)
            _InvoiceID = value
        End Set
    End Property
    Public Property TransactionID As Integer
        Get
            Return _TransactionID
        End Get
        Set(ByVal value As Integer)
            _TransactionID = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' InvoiceID must match an invoice that is not a credit. TransactionID must be nonzero and not
    ''' below FirstCyrelorZipTransID. Both checks run before GetReferenceNumber, so a rejected
    ''' transaction never gets a reference number row.
    ''' </summary>
    Public Sub Export()
        Try

            ' Fresh lists on each call keep lines and residents from an earlier export out of this
            ' one.
            _Orders = New InvoiceDetailList
            _Residents = New FinancialEntityList
            Dim CommissaryClientCode As String = Globals.GlobalSettings.UserOptions.Commissary1CustomerCode()

            Dim Invoices As New InvoiceList()
            Invoices.DBFind(InvoiceList.DBFindEnum.ByInvoiceID, _InvoiceID)
            If Invoices.Count > 0 Then
                ' Only the first invoice found for the ID is used.
                _Invoice = Invoices.Item(0)
            Else
                Throw New Exception("Could not find the associated invoice for the invoice id " & _InvoiceID)
            End If

            If _Invoice.IsCredit Then
                Throw New NotImplementedException
            End If

            If _TransactionID = 0 Then
                Throw New ArgumentException("Missing transaction id")
            End If
            If _TransactionID < GlobalSettings.UserOptions.FirstCyrelorZipTransID Then
                Throw New Exception("The invoice was created before the interface was enabled.")
            End If

            _ReferenceNumber = GetReferenceNumber(_TransactionID)

            _Orders.DBFind(True, InvoiceDetailList.DBFindEnum.ByInvoiceID, _Invoice.InvoiceID)
            ' Residents are loaded from the entity IDs of the invoice's detail lines, so the
            ' resident file lists only residents who have a line on this invoice.
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, _Orders.BuildInvoiceOrderEntityIDList())

            Dim FileList As New Hashtable
            ' Keys are the file names inside the zip, and values are rewound memory streams. With
            ' client code AB and reference 0007, the files are ABX0007.txt for residents and
            ' AB00007.txt for orders. The differing fifth character keeps the two keys distinct,
            ' which matters because Hashtable.Add throws on a duplicate key.
            FileList.Add(CommissaryClientCode & "X" & _ReferenceNumber & ".txt", ExportResidentFile(CommissaryClientCode))
            FileList.Add(CommissaryClientCode & "0" & _ReferenceNumber & ".txt", ExportOrdersFile(CommissaryClientCode))

            Dim Zipper As New CompressedIO
            ' The zip takes the resident file's base name, for example ABX0007.zip.
            Zipper.FileName = CommissaryClientCode & "X" & _ReferenceNumber & ".zip"
            Zipper.FolderPath = Path.Combine(GlobalSettings.StationConfig.SharedFolder, "Cyrelor")
            Zipper.CompressionLevel = CompressedIO.CompressionLevelEnum.THREE

            Zipper.ExportZip(FileList)
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Writes one 79-character record per resident: ID 9, last name 25, first name 15, middle
    ''' initial 1, location 19 and balance 10. Records are joined by CRLF with none after the last,
    ''' and an empty resident list gives an empty stream.
    ''' </summary>
    Private Function ExportResidentFile(ClientCode As String) As Stream
        Dim FileStream As New MemoryStream
        Dim FileContents As New StringBuilder

        Dim CurrentResident As FinancialEntity
        Dim ResidentCount As Integer = 0

        For Each CurrentResident In _Residents

            ' ResidentCount converts to Boolean, so the separator goes before every record except
            ' the first.
            If ResidentCount Then
                FileContents.Append(vbCrLf)
            End If

            ' Each field is padded and then cut with Substring to a fixed width. Short values are
            ' padded, and longer names and locations keep only their leftmost characters.
            Dim ResidentID As String = CurrentResident.ResidentIDString.PadLeft(9, "0")
            Dim LastName As String = CurrentResident.LastName.PadRight(25, " ")
            Dim FirstName As String = CurrentResident.FirstName.PadRight(15, " ")
            Dim MiddleName As String = CurrentResident.MiddleName.PadRight(1, " ")
            ' The four location parts are joined by single spaces. For example, "A", "2", "" and
            ' "" give "A 2  " before padding to 19.
            Dim Location As String = CurrentResident.Location1 & " " & CurrentResident.Location2 & " " & CurrentResident.Location3 & " " & CurrentResident.Location4
            Location = Location.PadRight(19, " "c)
            Dim Balance As Integer = CurrentResident.GetTotalBalance
            ' The balance is in cents, written with two decimals and no grouping, then
            ' zero-padded. For example, 12345 gives 0000123.45, and -12345 gives -000123.45.
            Dim BalanceString As String = FormatNumber(Math.Abs(Balance / 100), 2, TriState.True, TriState.False, TriState.False).PadLeft(If(Balance < 0, 9, 10), "0"c)
            If Balance < 0 Then BalanceString = "-" & BalanceString

            ' The ID is the only field rejected for being too long. The check uses the unpadded
            ' ID, so a 10-character ID throws and stops the whole export.
            If CurrentResident.ResidentIDString.Length > 9 Then Throw New ArgumentException("Resident ID is longer than the allowed fixed length: " & ResidentID)
            FileContents.Append(ResidentID.Substring(0, 9))
            FileContents.Append(LastName.Substring(0, 25))
            FileContents.Append(FirstName.Substring(0, 15))
            FileContents.Append(MiddleName.Substring(0, 1))
            FileContents.Append(Location.Substring(0, 19))
            ' Only the last ten characters are kept, so a longer balance string loses its leftmost
            ' characters.
            FileContents.Append(BalanceString.Substring(BalanceString.Length - 10, 10))

            ResidentCount += 1
        Next

        ' Flush moves the buffered text into the MemoryStream, and the rewind lets the zip step
        ' read it from the start. The writer is not disposed, because disposing it would close the
        ' stream being returned.
        Dim FileWriter As New StreamWriter(FileStream)
        Try
            FileWriter.Write(FileContents.ToString)
            FileWriter.Flush()
            FileStream.Seek(0, SeekOrigin.Begin)
        Catch ex As Exception
            Throw ex
        End Try

        Return FileStream
    End Function

    ''' <summary>
    ''' Writes one 47-character record per detail line with a nonzero shipped quantity: date 10,
    ''' resident ID 9, item number 4 and quantity 3, then unit price, subtotal and tax at 7 each.
    ''' Amounts are cents shown with two decimals, so 250 gives "   2.50". Records are
    ''' CRLF-separated, as in the resident file.
    ''' </summary>
    Private Function ExportOrdersFile(ClientCode As String) As Stream
        Dim FileStream As New MemoryStream
        Dim FileContents As New StringBuilder

        Dim CurrentOrder As InvoiceDetail
        Dim CurrentResident As FinancialEntity
        Dim OrderCount As Integer = 0

        For Each CurrentOrder In _Orders

            ' The resident is looked up for every detail line, shipped or not.
            CurrentResident = _Residents.Find(CurrentOrder.OrderEntityID)

            ' Any nonzero quantity, negative included, converts to True.
            If CurrentOrder.QtyShipped Then

                If OrderCount Then
                    FileContents.Append(vbCrLf)
                End If

                ' The invariant culture keeps "/" as the date separator under any station culture.
                Dim ShippedDateString As String = CurrentOrder.DateFinalized.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture)
                Dim ResidentID As String = CurrentResident.ResidentIDString.PadLeft(9, "0")
                ' An item code of "7" becomes "0007", and a code longer than four characters keeps
                ' its leftmost four.
                Dim ItemNumber As String = CurrentOrder.ProductOrderCode.PadLeft(4, "0"c)
                Dim UnitQuantity As String = CType(CurrentOrder.QtyShipped, String).PadLeft(3, " "c)
                Dim UnitCost As String = FormatNumber(CurrentOrder.ResidentPrice / 100, 2, TriState.True, TriState.False, TriState.False).PadLeft(7, " "c)
                Dim SubTotal As String = FormatNumber(CurrentOrder.SubTotalAmount / 100, 2, TriState.True, TriState.False, TriState.False).PadLeft(7, " "c)
                Dim TaxAmount As String = FormatNumber(CurrentOrder.TaxAmount / 100, 2, TriState.True, TriState.False, TriState.False).PadLeft(7, " "c)

                FileContents.Append(ShippedDateString)
                FileContents.Append(ResidentID.Substring(0, 9))
                FileContents.Append(ItemNumber.Substring(0, 4))
                FileContents.Append(UnitQuantity.Substring(0, 3))
                FileContents.Append(UnitCost.Substring(0, 7))
                FileContents.Append(SubTotal.Substring(0, 7))
                FileContents.Append(TaxAmount.Substring(0, 7))

                OrderCount += 1
            End If
        Next

        Dim FileWriter As New StreamWriter(FileStream)
        Try
            FileWriter.Write(FileContents.ToString)
            FileWriter.Flush()
            FileStream.Seek(0, SeekOrigin.Begin)
        Catch ex As Exception
            Throw ex
        End Try

        Return FileStream
    End Function

    ''' <summary>
    ''' If a CyrelorExport row already exists for the transaction, its unit number is reused.
    ''' Otherwise the new number is the first row from the code-only search plus one, or 1 when no
    ''' row exists, and a row saving it is inserted. The result is the last four digits,
    ''' zero-padded: 7 gives "0007" and 12345 gives "2345", so numbers past 9999 repeat earlier
    ''' names.
    ''' </summary>
    Private Function GetReferenceNumber(TransactionID As Integer) As String
        Dim ReferenceNumber As String = String.Empty
        Dim UnitID As Integer = 0
        Dim InterfaceTransactionDetails As New InterfaceTransactionDetailList

        InterfaceTransactionDetails.DBFind(True, InterfaceTransactionDetailList.DBFindEnum.ByTransactionIDAndCode, TransactionID, InterfaceTransactionDetail.InterfaceCodes.CyrelorExport)

        If InterfaceTransactionDetails.Count > 0 Then
            UnitID = InterfaceTransactionDetails.Item(0).InterfaceTransactionID
        Else
            InterfaceTransactionDetails.DBFind(True, InterfaceTransactionDetailList.DBFindEnum.ByInterfaceCode, InterfaceTransactionDetail.InterfaceCodes.CyrelorExport)
            If InterfaceTransactionDetails.Count > 0 Then
                Dim LastUnitID As Integer = InterfaceTransactionDetails.Item(0).InterfaceTransactionID
                UnitID = LastUnitID + 1
            Else
                ' The first export ever made records this transaction as the lower bound that
                ' Export checks against.
                UnitID = 1

                'save the first transaction ID
                GlobalSettings.UserOptions.FirstCyrelorZipTransID() = TransactionID
            End If

            Dim NewTransactionDetail As New InterfaceTransactionDetail
            NewTransactionDetail.TransactionID = TransactionID
            NewTransactionDetail.InterfaceTransactionID = UnitID
            NewTransactionDetail.InterfaceCode = InterfaceTransactionDetail.InterfaceCodes.CyrelorExport
            NewTransactionDetail.DBNew()
        End If

        ReferenceNumber = UnitID.ToString.PadLeft(4, "0"c)
        ReferenceNumber = ReferenceNumber.Substring(ReferenceNumber.Length - 4, 4)

        Return ReferenceNumber
    End Function

End Class
