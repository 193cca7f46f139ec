' Runs individual test-script steps, each taking a token array whose later entries (from index 1)
' are the step's arguments. Each step checks or drives one part of the program and reports the
' outcome through LogSuccess. The steps cover one stored product-price value, importing product
' and pricelist files, cash drawer bill counts and alerts, and the Spillman imports. Exceptions
' inside each Try are logged as failures rather than rethrown. Token conversions placed before a
' Try, such as CInt or FullFilePath, throw to the caller instead of being logged.
Option Explicit On
Imports System
Imports System.Web
Imports System.Security.Cryptography
Imports System.Net.Http
Imports Newtonsoft.Json
Imports System.IO
Imports log4net
Imports Newtonsoft.Json.Linq

Partial Public Class UnitTest
    Implements IDisposable

#Region " Properties "

#End Region

#Region " Methods "

    ''' <summary>
    ''' Tokens are: 1 pricelist name, 2 product order code, 3 property name, 4 expected value. The
    ''' expected value is always parsed as an Integer, so a fractional token is rounded by CInt
    ''' before comparing. For example "2.5" becomes 2 under banker's rounding, so a stored 2.5 can
    ''' never pass.
    ''' </summary>
    Private Sub ParseProductPriceCheckPricelistName(ByVal sTokens() As String)
        Dim sPriceListName As String = sTokens(1)
        Dim iOrderCode As Integer = CInt(sTokens(2))
        Dim sProperty As String = sTokens(3)
        ' Despite the prefix this holds an Integer, and every case below compares against it.
        Dim sValue As Integer = CInt(sTokens(4))

        Try
            Dim oPriceListList As New PriceListList
            ' The name must resolve to exactly one pricelist; duplicates or no match throw, and
            ' the Catch below logs that as a failure with the full exception text.
            oPriceListList.DBFind(PriceListList.DBFindEnum.ByName, sPriceListName)
            If (oPriceListList.Count > 1) Then Throw New Exception(String.Format("Multiple Pricelist with name ""{0}"" found", sPriceListName))
            If (oPriceListList.Count = 0) Then Throw New Exception(String.Format("No Pricelist with name ""{0}"" found", sPriceListName))
            Dim oPriceList As PriceList = oPriceListList(0)

            ' The product is looked up by order code in the in-memory product collection held in
            ' global settings, not in the database.
            Dim oProduct As Product = Globals.GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByOrderCode, iOrderCode)
            If (IsNothing(oProduct)) Then Throw New Exception(String.Format("No Product with OrderCode ""{0}"" found", iOrderCode))

            Dim oProductPriceList As New ProductPriceList
            ' All prices for the pricelist are loaded first, and the matching product row is then
            ' picked out of that list in memory.
            oProductPriceList.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, oPriceList.PriceListID)
            If (oProductPriceList.Count = 0) Then Throw New Exception(String.Format("No ProductPricing with ProductID ""{0}"" and PriceListID ""{1}"" found", oProduct.ProductID, oPriceList.PriceListID))
            ' If Find yields Nothing, the first property read in the Select throws, and that
            ' exception is logged as a failure by the Catch.
            Dim oProductPrice As ProductPrice = oProductPriceList.Find(ProductPriceList.FindEnum.ByProductIDAndPriceList, oProduct.ProductID, oPriceList.PriceListID)

            Dim bSuccess As Boolean = True
            Dim sMessage As String = ""

            ' Every case sets both the outcome and a mismatch message. The message is built
            ' whether or not the values match.
            Select Case sProperty
                Case "IsActive"
                    ' Flag cases treat any nonzero expected value as True. For example, token 0
                    ' checks for False and tokens 1 or 5 both check for True.
                    bSuccess = oProductPrice.IsActive = (sValue <> 0)
                    sMessage = String.Format("{0} does not equal {1}", oProductPrice.IsActive, (sValue <> 0))
                Case "IsActiveWeb"
                    bSuccess = oProductPrice.IsActiveWeb = (sValue <> 0)
                    sMessage = String.Format("{0} does not equal {1}", oProductPrice.IsActiveWeb, (sValue <> 0))
                Case "IsActiveVend"
                    bSuccess = oProductPrice.IsActiveVend = (sValue <> 0)
                    sMessage = String.Format("{0} does not equal {1}", oProductPrice.IsActiveVend, (sValue <> 0))
                Case "OutOfStock"
                    bSuccess = oProductPrice.OutOfStock = (sValue <> 0)
                    sMessage = String.Format("{0} does not equal {1}", oProductPrice.OutOfStock, (sValue <> 0))
                Case "SitePrice"
                    ' Price, amount and percent cases compare the stored value to the Integer
                    ' directly. For example, a stored SitePrice of 1.50 fails against an expected
                    ' 1 or 2.
                    bSuccess = oProductPrice.SitePrice = sValue
                    sMessage = String.Format("{0} does not equal {1}", oProductPrice.SitePrice, sValue)
                Case "ResidentPrice"
                    bSuccess = oProductPrice.ResidentPrice = sValue
                    sMessage = String.Format("{0} does not equal {1}", oProductPrice.ResidentPrice, sValue)
                Case "WebPrice"
                    bSuccess = oProductPrice.WebPrice = sValue
                    sMessage = String.Format("{0} does not equal {1}", oProductPrice.WebPrice, sValue)
                Case "VendPrice"
                    bSuccess = oProductPrice.VendPrice = sValue
                    sMessage = String.Format("{0} does not equal {1}", oProductPrice.VendPrice, sValue)
                Case "IsTaxable"
                    bSuccess = oProductPrice.IsTaxable = (sValue <> 0)
                    sMessage = String.Format("{0} does not equal {1}", oProductPrice.IsTaxable, sValue <> 0)
                Case "IsTaxable2"
                    bSuccess = oProductPrice.IsTaxable2 = (sValue <> 0)
                    sMessage = String.Format("{0} does not equal {1}", oProductPrice.IsTaxable2, sValue <> 0)
                Case "IsTaxable3"
                    bSuccess = oProductPrice.IsTaxable3 = (sValue <> 0)
                    sMessage = String.Format("{0} does not equal {1}", oProductPrice.IsTaxable3, sValue <> 0)
                Case "IsTaxable4"
                    bSuccess = oProductPrice.IsTaxable4 = (sValue <> 0)
                    sMessage = String.Format("{0} does not equal {1}", oProductPrice.IsTaxable4, sValue <> 0)
                Case "WebTaxable"
                    bSuccess = oProductPrice.WebTaxable = (sValue <> 0)
                    sMessage = String.Format("{0} does not equal {1}", oProductPrice.WebTaxable, sValue <> 0)
                Case "WebTaxable2"
                    bSuccess = oProductPrice.WebTaxable2 = (sValue <> 0)
                    sMessage = String.Format("{0} does not equal {1}", oProductPrice.WebTaxable2, sValue <> 0)
                Case "WebTaxable3"
                    bSuccess = oProductPrice.WebTaxable3 = (sValue <> 0)
                    sMessage = String.Format("{0} does not equal {1}", oProductPrice.WebTaxable3, sValue <> 0)
                Case "WebTaxable4"
                    bSuccess = oProductPrice.WebTaxable4 = (sValue <> 0)
                    sMessage = String.Format("{0} does not equal {1}", oProductPrice.WebTaxable4, sValue <> 0)
                Case "ExemptAmount"
                    bSuccess = oProductPrice.ExemptAmount = sValue
                    sMessage = String.Format("{0} does not equal {1}", oProductPrice.ExemptAmount, sValue)
                Case "TaxExemptAmount"
                    bSuccess = oProductPrice.TaxExemptAmount = sValue
                    sMessage = String.Format("{0} does not equal {1}", oProductPrice.TaxExemptAmount, sValue)
                Case "MarkupPercent"
                    bSuccess = oProductPrice.MarkupPercent = sValue
                    sMessage = String.Format("{0} does not equal {1}", oProductPrice.MarkupPercent, sValue)
                Case "WebMarkupPercent"
                    bSuccess = oProductPrice.WebMarkupPercent = sValue
                    sMessage = String.Format("{0} does not equal {1}", oProductPrice.WebMarkupPercent, sValue)
                Case "VendMarkupPercent"
                    bSuccess = oProductPrice.VendMarkupPercent = sValue
                    sMessage = String.Format("{0} does not equal {1}", oProductPrice.VendMarkupPercent, sValue)
                Case "CommissionableAmount"
                    bSuccess = oProductPrice.CommissionableAmount = sValue
                    sMessage = String.Format("{0} does not equal {1}", oProductPrice.CommissionableAmount, sValue)
                Case "TaxRatePercent"
                    bSuccess = oProductPrice.TaxRatePercent = sValue
                    sMessage = String.Format("{0} does not equal {1}", oProductPrice.TaxRatePercent, sValue)
                Case "IsAutoPrice"
                    ' Unlike the flag cases above, this value is converted with CInt and compared
                    ' to the raw integer token, not tested for nonzero.
                    bSuccess = (CInt(oProductPrice.IsAutoPrice) = sValue)
                    sMessage = String.Format("{0} does not equal {1}", oProductPrice.IsAutoPrice, sValue)
                Case "IsIndigent"
                    bSuccess = (CInt(oProductPrice.IsIndigent) = sValue)
                    sMessage = String.Format("{0} does not equal {1}", oProductPrice.IsIndigent, sValue)
                Case "Picklist"
                    bSuccess = (oProductPrice.PickList = sValue)
                    sMessage = String.Format("{0} does not equal {1}", oProductPrice.PickList, sValue)
                Case "Mass"
                    bSuccess = (oProductPrice.Mass = sValue)
                    sMessage = String.Format("{0} does not equal {1}", oProductPrice.Mass, sValue)
                Case "Volume"
                    bSuccess = (oProductPrice.Volume = sValue)
                    sMessage = String.Format("{0} does not equal {1}", oProductPrice.Volume, sValue)
                ' An unrecognised property name always fails, with a message naming the property.
                Case Else
                    bSuccess = False
                    sMessage = String.Format("Code changes required to compare {0}", sProperty)
            End Select

            LogSuccess(bSuccess, sMessage)
        Catch ex As Exception
            ' ex.ToString includes the stack trace, whereas the cash drawer steps log only
            ' ex.Message.
            LogSuccess(False, ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Tokens 1, 2 and 3 are the import file, archive folder and error folder, each resolved
    ''' through FullFilePath. If the file is absent, nothing is imported and the step still logs
    ''' success.
    ''' </summary>
    Private Sub ParseProductImport(ByVal sTokens() As String)
        Dim sFileName As String = FullFilePath(sTokens(1))
        Dim sArchivePath As String = FullFilePath(sTokens(2))
        Dim sErrorPath As String = FullFilePath(sTokens(3))

        Dim oProductImport As TFProductIOBase = Nothing
        Dim oFileInfo As System.IO.FileInfo
        Try
            ' The importer type follows the default export format option: Cashless selects
            ' CashlessProductImport, and any other format selects TFProductIO.
            If Globals.GlobalSettings.UserOptions.DefaultExportFormat() = TFOrderIO.OrderFormatEnum.Cashless Then
                oProductImport = New CashlessProductImport
            Else
                oProductImport = New TFProductIO
            End If

            oProductImport.FileName = sFileName
            ' The import always targets the first inventory location, so at least one location
            ' must exist or the indexer throws into the Catch.
            oProductImport.Inventory = Globals.GlobalSettings.InventoryLocations(0)
            oFileInfo = New System.IO.FileInfo(oProductImport.FileName)
            If (oFileInfo.Exists) Then
                oProductImport.Import()

                ' A new FileInfo is built because FileInfo caches Exists. This check therefore
                ' sees the file's state after Import, not before it.
                oFileInfo = New System.IO.FileInfo(oProductImport.FileName)
                If (oFileInfo.Exists) Then
                    ' success, lets archive the file
                    If Not System.IO.Directory.Exists(sArchivePath) Then System.IO.Directory.CreateDirectory(sArchivePath)
                    ' Copy then delete works as a move that overwrites. The timestamp goes after
                    ' the full name, extension included, as 14 digits in MMddyyyyHHmmss order. Two
                    ' runs in the same second overwrite each other's archive copy.
                    oFileInfo.CopyTo(System.IO.Path.Combine(sArchivePath, oFileInfo.Name & DateNow.ToString("MMddyyyyHHmmss")), True)
                    oFileInfo.Delete()
                End If

            End If
            ' Success is logged both after an import and when the file did not exist at all.
            LogSuccess(True, "")
        Catch ex As Exception
            ' The failing file is moved to the error folder with the same timestamp suffix as the
            ' archive copy. A repeat of this step then finds no file and logs success without
            ' importing.
            oFileInfo = New System.IO.FileInfo(oProductImport.FileName)
            If (oFileInfo.Exists) Then
                If Not System.IO.Directory.Exists(sErrorPath) Then System.IO.Directory.CreateDirectory(sErrorPath)
                oFileInfo.CopyTo(System.IO.Path.Combine(sErrorPath, oFileInfo.Name & DateNow.ToString("MMddyyyyHHmmss")), True)
                oFileInfo.Delete()
            End If

            LogSuccess(False, ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Tokens are: 1 pricelist ID and 2 import file. The ID must match exactly one pricelist. A
    ''' missing file is skipped and still logs success. Unlike the product import, the file is never
    ''' archived or moved.
    ''' </summary>
    Private Sub ParsePricelistImport(ByVal sTokens() As String)
        Dim iPriceListID As Integer = CInt(sTokens(1))
        Dim sFileName As String = FullFilePath(sTokens(2))

        Try
            Dim oPriceListList As New PriceListList
            oPriceListList.DBFind(PriceListList.DBFindEnum.ByID, iPriceListID)
            If (oPriceListList.Count > 1) Then Throw New Exception(String.Format("Multiple Pricelist with ID ""{0}"" found", iPriceListID))
            If (oPriceListList.Count = 0) Then Throw New Exception(String.Format("No Pricelist with ID ""{0}"" found", iPriceListID))
            Dim oPriceList As PriceList = oPriceListList(0)

            ' The importer needs both the target pricelist and the file name set before Import is
            ' called.
            Dim oTFPriceListIO As New TFPriceListIO
            oTFPriceListIO.PriceList = oPriceList
            oTFPriceListIO.FileName = sFileName

            Dim oFileInfo As New System.IO.FileInfo(oTFPriceListIO.FileName)
            If oFileInfo.Exists Then
                oTFPriceListIO.Import()
            End If

            LogSuccess(True, "")
        Catch ex As Exception
            LogSuccess(False, ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Tokens are: 1 the cash drawer identifier passed to FindCashDrawer, and 2 the expected bill
    ''' count. The count the drawer reports from its acceptor must equal the expected value exactly.
    ''' </summary>
    Private Sub ParseCountCashDrawerBills(ByVal sTokens() As String)
        Try
            Dim oCashdrawer As CashDrawer = FindCashDrawer(sTokens(1))
            If oCashdrawer IsNot Nothing Then
                Dim iReported As Integer = oCashdrawer.CountOfBillsInAcceptor()
                Dim iExpected As Integer = 0
                ' On a parse failure TryParse leaves 0, so a token like "abc" makes the step
                ' expect an empty acceptor.
                Integer.TryParse(sTokens(2), iExpected)

                If iReported = iExpected Then
                    LogSuccess(True)
                Else
                    LogSuccess(False, String.Format("Cash drawer has {0} bills in it and {1} were expected", iReported, iExpected))
                End If
            Else
                LogSuccess(False, "Could not find cash drawer")
            End If
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Tokens are: 1 the cash drawer identifier, and 2 the expected alert state. The drawer is
    ''' reloaded from the database by ID, its fill percent is stored, and the row is written back.
    ''' The alert check then runs on that reloaded record.
    ''' </summary>
    Private Sub ParseCashDrawerDisplaysAlert(ByVal sTokens() As String)
        Try
            Dim oCashDrawer As CashDrawer = FindCashDrawer(sTokens(1))
            If oCashDrawer IsNot Nothing Then
                Dim oCashDrawerList As New CashDrawerList
                oCashDrawerList.DBFind(CashDrawerList.DBFindEnum.ByID, oCashDrawer.CashDrawerID)
                ' This assumes the reload returned a row; an empty list makes the indexer throw,
                ' which the Catch logs with its message.
                oCashDrawerList(0).StoreFillPercent()

                ' The update must follow StoreFillPercent so the stored fill percent is persisted
                ' before the alert state is read.
                oCashDrawerList.DBUpdate()

                oCashDrawer = oCashDrawerList(0)
                Dim bAlertDisplayed As Boolean = oCashDrawer.ShouldAlertBeDisplayed()

                Dim bExpected As Boolean = False
                ' Boolean.TryParse accepts only "True" or "False", in any case. A token such as
                ' "1" fails to parse and leaves the expectation at False.
                Boolean.TryParse(sTokens(2), bExpected)
                If (bAlertDisplayed = bExpected) Then
                    LogSuccess(True)
                Else
                    LogSuccess(False, "Cash drawer alert shows is not what is expected.")
                End If
            Else
                LogSuccess(False, "Could not find cash drawer")
            End If
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Token 1 is the download path. Each of the three Spillman interfaces runs only if its option
    ''' is enabled, and each runs in its own Try. An error in one interface goes to the event log
    ''' and does not stop the others.
    ''' </summary>
    Private Sub ParseSpillmanImport(ByVal sTokens() As String)
        Try
            Dim sDownloadPath As String = FullFilePath(sTokens(1))
            Dim bLoadWSInterface As Boolean = Globals.GlobalSettings.UserOptions.SpillmanWSInterfaceEnabled()
            Dim bLoadWS46Interface As Boolean = Globals.GlobalSettings.UserOptions.SpillmanWS46InterfaceEnabled()
            Dim bLoadWS62PlusInterface As Boolean = Globals.GlobalSettings.UserOptions.SpillmanWS62PlusInterfaceEnabled()
            If bLoadWSInterface Then
                Dim oSpillman As New SpillmanWS
                Try
                    oSpillman = New SpillmanWS
                    oSpillman.FileName = sDownloadPath
                    oSpillman.GetOpenInmates()
                Catch ex As System.Exception
                    EventLogEntry(Me.GetType, "Spillman WS Interface import error:" & vbCrLf & ex.Message, EventLogType.Error)
                End Try
            End If
            ' The last-import time is recorded here before the import starts, so it is updated
            ' even when the import then throws.
            If bLoadWS46Interface Then
                Dim oSpillman46 As New clSpillmanWS46
                Try
                    Globals.GlobalSettings.UserOptions.SpillmanWS46LastImport() = Now
                    oSpillman46 = New clSpillmanWS46(sDownloadPath)
                    oSpillman46.Import(False, True)
                Catch ex As Exception
                    EventLogEntry(Me.GetType, "Spillman WS 4.6x Interface import error:" & vbCrLf & ex.Message, EventLogType.Error)
                End Try
            End If
            If bLoadWS62PlusInterface Then
                Dim oSpillman62plus As New SpillmanWS62plus
                Try
                    ' As with the 4.6x interface, the timestamp is set before the import, whatever
                    ' its outcome.
                    Globals.GlobalSettings.UserOptions.SpillmanWS62PlusLastImport() = Now
                    oSpillman62plus = New SpillmanWS62plus
                    oSpillman62plus.FileName = sDownloadPath
                    oSpillman62plus.GetOpenInmates()
                Catch ex As System.Exception
                    EventLogEntry(Me.GetType, "Spillman WS 6.2+ Interface import error:" & vbCrLf & ex.Message, EventLogType.Error)
                End Try
            End If
            ' Success is logged once all enabled interfaces have run, even if every one of them
            ' failed and wrote only to the event log.
            LogSuccess(True)
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Sub

#End Region


End Class
