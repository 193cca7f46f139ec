' Builds a one-row summary of unexported, unvoided customer invoices. The row holds the number of
' customer entities across invoices with a positive write amount, and their summed amount. Export
' runs a fixed sequence: BeforeExport, the aggregation loop, ExportRecord, AfterExport, then
' ExportFile for CSV and XML. Each step reads the output format afresh from the
' TelmerioOrderExportFileType user option, so that option must not change during a run. CSV and
' XML rows build up in the inherited _FileContents buffer, while the XLS variants write to the
' file directly through ExcelWriter or an ODBC connection.
Imports System.IO
Imports System.Data.Odbc

Public Class TelmerioOrderSummaryExport
    Inherits libLockdown.TFFileFromString

    Dim _ConnectionString As String
    Dim _Connection As OdbcConnection
    Dim _Command As OdbcCommand
    Dim _CustomerSites As New FinancialEntityList
    Dim _customerDetails As New CustomerDetailList
    Dim _ProductPricingList As New ProductPriceList
    Dim _OrderDetails As New Text.StringBuilder
    Dim _FileStream As FileStream
    Dim _ExcelWriter As ExcelWriter
    Dim Orders As New TransactionList
    ''' <summary>
    ''' Row index for ExcelWriter; ExportRecord runs once per Export, so the summary lands on row 0.
    ''' </summary>
    Dim _CurrentRecord As Integer = 0
    ''' <summary>
    ''' Running totals filled by Export; they are never reset, so a second Export on the same
    ''' instance adds to the first.
    ''' </summary>
    Dim _TotalOrders As Integer
    Dim _TotalAmount As Long

    Enum TelmerioOrderExportFileType
        XLS_With_Headers
        XLS_Uneditable
        XML_Style_XLS
        CSV
    End Enum

    Enum TelmerioOrderExportFormat
        OrderTotal
        OrderAmount
    End Enum

    Sub BeforeExport()
        Delimiter = "^"

        If GlobalSettings.UserOptions.TelmerioOrderExportFileType = TelmerioOrderExportFileType.CSV Then
            _FileName = Path.Combine(GlobalSettings.UserOptions.TelmerioOrderExportLocation, "ita_trans_summary.csv")
        Else
            _FileName = Path.Combine(GlobalSettings.UserOptions.TelmerioOrderExportLocation, "ita_trans_summary.xls")
        End If

        ' Deleting first gives a fresh file on each run; File.Copy of the template below would
        ' throw if the target already existed.
        If File.Exists(_FileName) = True Then
            File.Delete(_FileName)
        End If

        Select Case GlobalSettings.UserOptions.TelmerioOrderExportFileType
            Case TelmerioOrderExportFileType.CSV
                'Do nothing

            Case TelmerioOrderExportFileType.XLS_Uneditable
                ' The file was just deleted, so OpenOrCreate creates it empty.
                _FileStream = New FileStream(_FileName, FileMode.OpenOrCreate)
                _ExcelWriter = New ExcelWriter(_FileStream)
                _ExcelWriter.BeginWrite()
            Case TelmerioOrderExportFileType.XLS_With_Headers
                ' The copied template supplies the header rows; ExportRecord appends the data row
                ' through the Excel ODBC driver.
                File.Copy(GlobalSettings.UserOptions.TelmerioOrderExportSummaryXLSTemplate, _FileName)
                _ConnectionString = "Driver={Microsoft Excel Driver (*.xls)};DriverId=790;FirstRowHasNames=false;Mode=ReadWrite;ReadOnly=false;Extended Properties=""HDR=NO"";Dbq=" & _FileName & ";"
                _Connection = New OdbcConnection(_ConnectionString)
            Case TelmerioOrderExportFileType.XML_Style_XLS
                ' Opens the SpreadsheetML workbook; AfterExport appends the matching closing tags,
                ' so both must run for the XML to be complete.
                _FileContents.Append("<?xml version=""1.0""?>" & vbCrLf)
                _FileContents.Append("<?mso-application Excel.Sheet?>" & vbCrLf)
                _FileContents.Append("<Workbook xmlns=""urn:schemas-microsoft-com:office:spreadsheet"" xmlns:ss=""urn:schemas-microsoft-com:office:spreadsheet"">" & vbCrLf)
                _FileContents.Append("<Worksheet ss:Name=""Selected Product List"">" & vbCrLf)
                _FileContents.Append("<Table>" & vbCrLf)
        End Select

        'Load all the Financial entities
        _CustomerSites.DBFind(True, FinancialEntityList.DBFindEnum.All, 0)

        'Load all the customer details
        _customerDetails.DBFind(CustomerDetailList.DBFindEnum.All, 0)

        ' The filter drops voided invoices and orders the rest by TransactionID.
        Orders.DBFind(True, TransactionList.DBFindEnum.CustomerInvoicesAllUnExported, 0)
        Orders.ActivateFilter("IsVoided = 0", "TransactionID ASC", DataViewRowState.CurrentRows)

        Orders.LoadDetailList()
    End Sub

    Sub AfterExport()
        Select Case GlobalSettings.UserOptions.TelmerioOrderExportFileType
            Case TelmerioOrderExportFileType.CSV
                'Do nothing
            Case TelmerioOrderExportFileType.XLS_Uneditable
                ' EndWrite runs before the stream is closed so the workbook is finished while the
                ' stream is still open.
                _ExcelWriter.EndWrite()
                _FileStream.Close()
            Case TelmerioOrderExportFileType.XLS_With_Headers

            Case TelmerioOrderExportFileType.XML_Style_XLS
                _FileContents.Append("</Table>" & vbCrLf)
                _FileContents.Append("</Worksheet>" & vbCrLf)
                _FileContents.Append("</Workbook>" & vbCrLf)
        End Select

    End Sub

    Private Sub ExportRecord()
        Dim _parm As OdbcParameter
        Dim _UserOptions As UserOptions

        Select Case GlobalSettings.UserOptions.TelmerioOrderExportFileType
            Case TelmerioOrderExportFileType.CSV
                ' The amount text is MoneyFormat's output with the dollar sign removed.
                AddExportField(CStr(_TotalOrders))
                AddExportField(MoneyFormat(_TotalAmount).Replace("$", ""))
                AddNewLine()

            Case TelmerioOrderExportFileType.XLS_Uneditable
                _ExcelWriter.WriteCell(_CurrentRecord, 0, _TotalOrders)
                ' CDec needs the formatted amount to parse as a number once the dollar sign is
                ' removed, or the conversion throws.
                _ExcelWriter.WriteCell(_CurrentRecord, 1, CDec(MoneyFormat(_TotalAmount).Replace("$", "")))

                _CurrentRecord += 1
            Case TelmerioOrderExportFileType.XLS_With_Headers
                ' The connection is opened for this single insert and closed in Finally, even if
                ' the insert fails.
                _Connection.Open()

                Try
                    _Command = New OdbcCommand
                    _Command.Connection = _Connection
                    _Command.CommandText = "Insert Into [Selected Product List] Values (?,?)"

                    _parm = New OdbcParameter("Items", OdbcType.VarChar)
                    _parm.Value = _TotalOrders
                    _Command.Parameters.Add(_parm)

                    _parm = New OdbcParameter("Amount", OdbcType.VarChar)
                    _parm.Value = CDec(MoneyFormat(_TotalAmount).Replace("$", ""))
                    _Command.Parameters.Add(_parm)

                    _Command.ExecuteNonQuery()

                    _CurrentRecord += 1
                Finally
                    _Connection.Close()
                End Try

            Case TelmerioOrderExportFileType.XML_Style_XLS
                _FileContents.Append("<Row>" & vbCrLf)

                ' The order count is written as a String cell and the amount as a Number cell.
                _FileContents.Append("<Cell><Data ss:Type=""String"">" & _TotalOrders & "</Data></Cell>" & vbCrLf)
                _FileContents.Append("<Cell><Data ss:Type=""Number"">" & MoneyFormat(_TotalAmount).Replace("$", "") & "</Data></Cell>" & vbCrLf)

                _FileContents.Append("</Row>" & vbCrLf)
        End Select


        _UserOptions = GlobalSettings.UserOptions
        ' The export number in the user options rises by one on every ExportRecord call.
        _UserOptions.TelmerioOrderExportNumber += 1
    End Sub

    Sub Export()
        Dim totalitems As Integer
        Dim chargeditems As Integer
        Dim freeitems As Integer
        ' Receives one customer entity's amount from GetResidentTotals before it is added to the
        ' Long total.
        Dim totalamount As Integer

        BeforeExport()

        Dim _OrderTransaction As Transaction
        Dim _CustomerEntities As New CustomerEntityList
        Dim _CustomerEntity As CustomerEntity
        Dim _InventoryDetails As New InventoryDetailList
        Dim _inventoryDetail As InventoryDetail
        Dim _Sites As New FinancialEntityList
        Dim _Site As FinancialEntity

        _Sites.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.CustomerSite)

        For Each _OrderTransaction In Orders
            If _OrderTransaction.WriteAmount > 0 Then
                ' Resident sale details are tried first; inventory sale details are used only when
                ' the transaction has none.
                _InventoryDetails.DBFind(True, InventoryDetailList.DBFindEnum.ResidentSaleDetailsByTransactionID, _OrderTransaction.TransactionID)
                If _InventoryDetails.Count < 1 Then
                    _InventoryDetails.DBFind(True, InventoryDetailList.DBFindEnum.InventorySaleDetailsByTransactionID, _OrderTransaction.TransactionID)
                End If

                _CustomerEntities.DBFind(True, CustomerEntityList.DBFindEnum.ByTransactionID, _OrderTransaction.TransactionID)
                _Site = _Sites.Find(_OrderTransaction.PrimaryEntityID)

                For Each _CustomerEntity In _CustomerEntities
                    ' Reads the totals for one customer entity into the local variables. Each
                    ' entity counts as one order, so an invoice with two entities totalling 500
                    ' and 250 adds 2 orders and 750 to the amount.
                    _InventoryDetails.GetResidentTotals("CustomerEntityID = " & _CustomerEntity.CustomerEntityID, totalitems, chargeditems, totalamount, freeitems, True)

                    _TotalOrders += 1
                    _TotalAmount += totalamount

                    ' Drops the entity filter before the next entity applies its own.
                    _InventoryDetails.DeactivateFilter()
                Next
            End If
        Next

        ' Written once after the loop, so a run with no qualifying orders still exports a row of
        ' zeros.
        ExportRecord()
        AfterExport()

        Select Case GlobalSettings.UserOptions.TelmerioOrderExportFileType
            Case TelmerioOrderExportFileType.CSV
                ' Only the buffered formats need ExportFile; the XLS formats were already written
                ' in place.
                ExportFile(Nothing)
            Case TelmerioOrderExportFileType.XML_Style_XLS
                ExportFile(Nothing)
        End Select

    End Sub

    Sub macro()

    End Sub


End Class
