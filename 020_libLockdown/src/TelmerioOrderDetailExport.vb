' Exports unexported, non-voided customer invoices to a single file in whichever of four formats
' the user options select. Each order with a positive write amount yields one row per customer on
' it. Export drives the run: BeforeExport names the file, deletes any old copy, opens the format's
' writer, connection or XML header, and loads the orders. ExportResidentRecord then writes each
' row through the same format switch, and AfterExport closes the writer or appends the XML footer.
' For CSV and XML, the base class writes the collected text when ExportFile is called. The format
' option is read again at every step, so it must stay unchanged for the whole run.
Imports System.Data.Odbc, System.IO, libLockdown

Public Class TelmerioOrderDetailExport
    Inherits TFFileFromString

#Region "Private Data"

    ''' <summary>
    ''' Used only by the XLS_With_Headers path: BeforeExport builds the connection and
    ''' ExportResidentRecord opens and closes it for each row.
    ''' </summary>
    Private _ConnectionString As String
    Private _Connection As OdbcConnection
    Private _Command As OdbcCommand

    Private _CustomerSites As New FinancialEntityList
    Private _customerDetails As New CustomerDetailList
    Private _ProductPricingList As New ProductPriceList
    Private _OrderDetails As New System.Text.StringBuilder

    ''' <summary>
    ''' Used only by XLS_Uneditable: created and begun in BeforeExport, ended and closed in
    ''' AfterExport.
    ''' </summary>
    Private _FileStream As System.IO.FileStream
    Private _ExcelWriter As ExcelWriter

    ''' <summary>
    ''' Holds the unexported customer invoices, filtered to non-voided ones and sorted by
    ''' TransactionID; Export loops over it and saves its details.
    ''' </summary>
    Private Orders As New TransactionList

    ''' <summary>
    ''' Zero-based row index for the ExcelWriter and ODBC paths, incremented after each row; nothing
    ''' resets it, so a second Export on the same instance continues from the last row.
    ''' </summary>
    Private _CurrentRecord As Integer = 0

#End Region

#Region "Public Enumerations"

    ''' <summary>
    ''' Fixes the column order; XLS_Uneditable casts these values to column indexes
    ''' (CustomerEntityID is 0, OrderDate is 6), and the other three branches repeat the same order
    ''' by hand, so a reorder must be applied to all four.
    ''' </summary>
    Public Enum TelmerioOrderExportFormat
        CustomerEntityID
        ResidentID
        ResidentName
        Location1
        ExportNumber
        OrderAmount
        OrderDate
    End Enum
    Public Enum TelmerioOrderExportFileType
        XLS_With_Headers
        XLS_Uneditable
        XML_Style_XLS
        CSV
    End Enum

#End Region

#Region "Public Methods"

    Public Sub BeforeExport()

        ' The base class uses this caret as the CSV field separator, so commas inside names do not
        ' split fields.
        Delimiter = "^"

        ' Only CSV gets the .csv name; all three Excel variants write to the same .xls name.
        If GlobalSettings.UserOptions.TelmerioOrderExportFileType = TelmerioOrderExportFileType.CSV Then
            _FileName = Path.Combine(GlobalSettings.UserOptions.TelmerioOrderExportLocation, "ita_orders.csv")
        Else
            _FileName = Path.Combine(GlobalSettings.UserOptions.TelmerioOrderExportLocation, "ita_orders.xls")
        End If

        ' Deleting first is required because File.Copy without overwrite throws when the target
        ' exists, and FileMode.OpenOrCreate would not truncate a longer old file.
        If File.Exists(_FileName) Then
            File.Delete(_FileName)
        End If

        Select Case GlobalSettings.UserOptions.TelmerioOrderExportFileType

            Case TelmerioOrderExportFileType.CSV

            Case TelmerioOrderExportFileType.XLS_Uneditable

                _FileStream = New System.IO.FileStream(_FileName, IO.FileMode.OpenOrCreate)

                _ExcelWriter = New ExcelWriter(_FileStream)

                _ExcelWriter.BeginWrite()

            Case TelmerioOrderExportFileType.XLS_With_Headers

                ' The template supplies the header row and the sheet, which must be named
                ' "Selected Product List" with seven columns to take the seven-value insert in
                ' ExportResidentRecord.
                File.Copy(GlobalSettings.UserOptions.TelmerioOrderExportXLSTemplate, _FileName)

                '
                '   Now we just create an OdbcConnection
                '
                _ConnectionString =
                "Driver={Microsoft Excel Driver (*.xls)};DriverId=790;FirstRowHasNames=false;Mode=ReadWrite;ReadOnly=false;Extended Properties=""HDR=NO"";Dbq=" & _FileName & ";"
                ' Only created here; each row opens and closes it.
                _Connection = New OdbcConnection(_ConnectionString)

            Case TelmerioOrderExportFileType.XML_Style_XLS

                ' Starts a SpreadsheetML workbook whose worksheet carries the same name as the
                ' ODBC sheet; AfterExport appends the closing Table, Worksheet and Workbook tags.
                _FileContents.Append("<?xml version=" & ControlChars.Quote & "1.0" & ControlChars.Quote & "?>")
                _FileContents.Append(ControlChars.CrLf)
                _FileContents.Append("<?mso-application Excel.Sheet?>")
                _FileContents.Append(ControlChars.CrLf)
                _FileContents.Append("<Workbook xmlns=" & ControlChars.Quote & "urn:schemas-microsoft-com:office:spreadsheet" & ControlChars.Quote & " xmlns:ss=" & ControlChars.Quote & "urn:schemas-microsoft-com:office:spreadsheet" & ControlChars.Quote & ">")
                _FileContents.Append(ControlChars.CrLf)
                _FileContents.Append("<Worksheet ss:Name=" & ControlChars.Quote & "Selected Product List" & ControlChars.Quote & ">")
                _FileContents.Append(ControlChars.CrLf)
                _FileContents.Append("<Table>")
                _FileContents.Append(ControlChars.CrLf)


        End Select
        '
        '   Now we load the lists of the "master" data that we need
        '

        _CustomerSites.DBFind(True, FinancialEntityList.DBFindEnum.All, 0)
        _customerDetails.DBFind(CustomerDetailList.DBFindEnum.All, 0)


        '
        '   This is the MASTER list of orders for the Export
        '
        Orders.DBFind(True, TransactionList.DBFindEnum.CustomerInvoicesAllUnExported, 0)
        '   Just to be on the safe side
        Orders.ActivateFilter("IsVoided = 0", "TransactionID ASC", DataViewRowState.CurrentRows)

        ' Loads each order's detail record; Export later flags these details as exported and saves
        ' them in one update.
        Orders.LoadDetailList()

    End Sub
    ''' <summary>
    ''' Must run after the last row: it ends the ExcelWriter or appends the XML closing tags, but it
    ''' writes no file for CSV or XML, which Export does afterward via ExportFile.
    ''' </summary>
    Public Sub AfterExport()


        Select Case GlobalSettings.UserOptions.TelmerioOrderExportFileType

            Case TelmerioOrderExportFileType.CSV

            Case TelmerioOrderExportFileType.XLS_Uneditable

                ' EndWrite comes before Close so the writer can finish its output into the
                ' still-open stream.
                _ExcelWriter.EndWrite()
                _FileStream.Close()


            Case TelmerioOrderExportFileType.XLS_With_Headers


            Case TelmerioOrderExportFileType.XML_Style_XLS

                _FileContents.Append("</Table>")
                _FileContents.Append(ControlChars.CrLf)
                _FileContents.Append("</Worksheet>")
                _FileContents.Append(ControlChars.CrLf)
                _FileContents.Append("</Workbook>")
                _FileContents.Append(ControlChars.CrLf)

        End Select

    End Sub
    ''' <summary>
    ''' Writes one output row of seven fields in the TelmerioOrderExportFormat order. The same
    ''' values are sent to every format: the name with a comma appended, the amount as MoneyFormat
    ''' text with "$" removed, and the posting date as 12 digits (year, month, day, hour, minute, so
    ''' 14:07 ends in "1407").
    ''' </summary>
    Private Sub ExportResidentRecord(Customer As CustomerEntity, Total As Long, Order As Transaction)

        Dim Parameter As OdbcParameter

        Select Case GlobalSettings.UserOptions.TelmerioOrderExportFileType

            Case TelmerioOrderExportFileType.CSV

                AddExportField(Customer.CustomerEntityID.ToString())
                AddExportField(Customer.SSNString())
                AddExportField(Customer.Name() + ",")
                AddExportField(Customer.Location1())
                AddExportField(GlobalSettings.UserOptions.TelmerioOrderExportNumber().ToString())
                AddExportField(MoneyFormat(Total).Replace("$", ""))
                AddExportField(Order.DatePosted.ToString("yyyyMMddHHmm"))
                AddNewLine()

            Case TelmerioOrderExportFileType.XLS_Uneditable

                _ExcelWriter.WriteCell(_CurrentRecord, CInt(TelmerioOrderExportFormat.CustomerEntityID), Customer.CustomerEntityID)
                _ExcelWriter.WriteCell(_CurrentRecord, CInt(TelmerioOrderExportFormat.ResidentID), Customer.SSNString)
                _ExcelWriter.WriteCell(_CurrentRecord, CInt(TelmerioOrderExportFormat.ResidentName), Customer.Name() + ",")
                _ExcelWriter.WriteCell(_CurrentRecord, CInt(TelmerioOrderExportFormat.Location1), Customer.Location1)
                _ExcelWriter.WriteCell(_CurrentRecord, CInt(TelmerioOrderExportFormat.ExportNumber), GlobalSettings.UserOptions.TelmerioOrderExportNumber().ToString())
                ' The amount text is converted through Decimal to Double so the cell is stored as
                ' a number rather than text.
                _ExcelWriter.WriteCell(_CurrentRecord, CInt(TelmerioOrderExportFormat.OrderAmount), CDbl(CDec(MoneyFormat(Total).Replace("$", ""))))
                _ExcelWriter.WriteCell(_CurrentRecord, CInt(TelmerioOrderExportFormat.OrderDate), Order.DatePosted.ToString("yyyyMMddHHmm"))

                _CurrentRecord += 1

            Case TelmerioOrderExportFileType.XLS_With_Headers

                ' The connection is opened per row, and Finally closes it even when the insert
                ' throws, so the next row can open it again.
                _Connection.Open()

                Try
                    ' A new command for each row keeps parameters from building up across rows.
                    _Command = New OdbcCommand
                    _Command.Connection = _Connection

                    ' The ODBC "?" placeholders are bound by position, not by parameter name, so
                    ' the Add order below must match the sheet's column order.
                    _Command.CommandText = "Insert Into [Selected Product List] Values (?,?,?,?,?,?,?)"

                    Parameter = New OdbcParameter("CustomerEntityID", OdbcType.VarChar)
                    Parameter.Value = Customer.CustomerEntityID.ToString()
                    _Command.Parameters.Add(Parameter)
                    Parameter = New OdbcParameter("ResidentID", OdbcType.VarChar)
                    Parameter.Value = Customer.SSNString
                    _Command.Parameters.Add(Parameter)
                    Parameter = New OdbcParameter("ResidentName", OdbcType.VarChar)
                    Parameter.Value = Customer.Name() + ","
                    _Command.Parameters.Add(Parameter)
                    Parameter = New OdbcParameter("Location1", OdbcType.VarChar)
                    Parameter.Value = Customer.Location1
                    _Command.Parameters.Add(Parameter)
                    Parameter = New OdbcParameter("ExportNumber", OdbcType.VarChar)
                    Parameter.Value = GlobalSettings.UserOptions.TelmerioOrderExportNumber().ToString()
                    _Command.Parameters.Add(Parameter)
                    Parameter = New OdbcParameter("OrderAmount", OdbcType.VarChar)
                    Parameter.Value = MoneyFormat(Total).Replace("$", "")
                    _Command.Parameters.Add(Parameter)
                    Parameter = New OdbcParameter("OrderDate", OdbcType.VarChar)
                    Parameter.Value = Order.DatePosted.ToString("yyyyMMddHHmm")
                    _Command.Parameters.Add(Parameter)

                    _Command.ExecuteNonQuery()

                    _CurrentRecord += 1

                Finally
                    _Connection.Close()
                End Try


            ' The text fields that can hold free text (SSN string, name, location) go through
            ' SecurityElement.Escape so characters such as & or < keep the XML well formed.
            Case TelmerioOrderExportFileType.XML_Style_XLS

                _FileContents.Append("<Row>")
                _FileContents.Append(ControlChars.CrLf)
                _FileContents.Append("<Cell><Data ss:Type=" & ControlChars.Quote & "String" & ControlChars.Quote & ">")
                _FileContents.Append(Customer.CustomerEntityID.ToString())
                _FileContents.Append("</Data></Cell>")
                _FileContents.Append(ControlChars.CrLf)
                _FileContents.Append("<Cell><Data ss:Type=" & ControlChars.Quote & "String" & ControlChars.Quote & ">")
                _FileContents.Append(System.Security.SecurityElement.Escape(Customer.SSNString()))
                _FileContents.Append("</Data></Cell>")
                _FileContents.Append(ControlChars.CrLf)
                _FileContents.Append("<Cell><Data ss:Type=" & ControlChars.Quote & "String" & ControlChars.Quote & ">")
                _FileContents.Append(System.Security.SecurityElement.Escape(Customer.Name() + ","))
                _FileContents.Append("</Data></Cell>")
                _FileContents.Append(ControlChars.CrLf)
                _FileContents.Append("<Cell><Data ss:Type=" & ControlChars.Quote & "String" & ControlChars.Quote & ">")
                _FileContents.Append(System.Security.SecurityElement.Escape(Customer.Location1()))
                _FileContents.Append("</Data></Cell>")
                _FileContents.Append(ControlChars.CrLf)
                _FileContents.Append("<Cell><Data ss:Type=" & ControlChars.Quote & "String" & ControlChars.Quote & ">")
                _FileContents.Append(GlobalSettings.UserOptions.TelmerioOrderExportNumber().ToString())
                _FileContents.Append("</Data></Cell>")
                _FileContents.Append(ControlChars.CrLf)
                ' Only the amount cell is typed Number, so spreadsheet apps treat it as numeric;
                ' every other cell is String.
                _FileContents.Append("<Cell><Data ss:Type=" & ControlChars.Quote & "Number" & ControlChars.Quote & ">")
                _FileContents.Append(MoneyFormat(Total).Replace("$", ""))
                _FileContents.Append("</Data></Cell>")
                _FileContents.Append(ControlChars.CrLf)
                _FileContents.Append("<Cell><Data ss:Type=" & ControlChars.Quote & "String" & ControlChars.Quote & ">")
                _FileContents.Append(Order.DatePosted.ToString("yyyyMMddHHmm"))
                _FileContents.Append("</Data></Cell>")
                _FileContents.Append(ControlChars.CrLf)
                _FileContents.Append("</Row>")
                _FileContents.Append(ControlChars.CrLf)

        End Select

        ' Runs once per row in every format, so rows get consecutive numbers: starting at 100,
        ' three rows carry 100, 101 and 102, and the option is left at 103.
        GlobalSettings.UserOptions.TelmerioOrderExportNumber() = GlobalSettings.UserOptions.TelmerioOrderExportNumber() + 1

    End Sub
    ''' <summary>
    ''' Sequence: BeforeExport, rows for each qualifying order and customer, one batch save of
    ''' export flags, AfterExport, then ExportFile for the two text-based formats.
    ''' </summary>
    Public Sub Export()

        BeforeExport()

        Dim Order As Transaction
        Dim Customers As New CustomerEntityList
        Dim Customer As CustomerEntity
        Dim Inventory As New InventoryDetailList
        Dim Sites As New FinancialEntityList
        Dim Site As FinancialEntity
        Dim DBTotal As Long
        Dim Total As Long
        Dim Commission As Long
        Dim CustomerCommission As Long

        ' Customer-site entities are loaded once before the loop, and each order's site is looked
        ' up by PrimaryEntityID.
        Sites.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.CustomerSite)

        For Each Order In Orders

            ' Orders with a zero or negative write amount produce no rows but are still flagged as
            ' exported below.
            If Order.WriteAmount > 0 Then

                ' Resident sale details are tried first; inventory sale details are used only when
                ' that search returns nothing.
                Inventory.DBFind(True, InventoryDetailList.DBFindEnum.ResidentSaleDetailsByTransactionID, Order.TransactionID)

                If Inventory.Count < 1 Then
                    Inventory.DBFind(True, InventoryDetailList.DBFindEnum.InventorySaleDetailsByTransactionID, Order.TransactionID)
                End If

                Customers.DBFind(True, CustomerEntityList.DBFindEnum.ByTransactionID, Order.TransactionID)

                Site = Sites.Find(Order.PrimaryEntityID)

                For Each Customer In Customers

                    ' A filter on the current customer's CustomerEntityID is passed in, and only
                    ' Total goes on to the row.
                    Inventory.GetResidentTotals("CustomerEntityID = " & Customer.CustomerEntityID, DBTotal, Total, Commission, CustomerCommission, True)

                    ExportResidentRecord(Customer, Total, Order)

                    ' Clears the per-customer filter so the next customer's totals start from the
                    ' whole inventory list.
                    Inventory.DeactivateFilter()

                Next

            End If

            ' Every order in the list is flagged, whether or not it produced rows, so it is left
            ' out of the next unexported search.
            Order.Detail.IsExported = True
            Order.Detail.ExportBatchDate = Date.Now().ToShortDateString()

        Next

        ' A single update saves all flags after the loop; if an earlier step throws, no flag is
        ' saved, although rows and export-number increments already made remain.
        Orders.Details.DBUpdate()

        AfterExport()

        Select Case GlobalSettings.UserOptions.TelmerioOrderExportFileType

            Case TelmerioOrderExportFileType.CSV

                ' The CSV and XML formats accumulate text in the base class and are written to
                ' disk only here; the XLS variants have already written their file.
                ExportFile()

            Case TelmerioOrderExportFileType.XLS_Uneditable


            Case TelmerioOrderExportFileType.XLS_With_Headers


            Case TelmerioOrderExportFileType.XML_Style_XLS

                ExportFile()

        End Select

    End Sub

#End Region

End Class
