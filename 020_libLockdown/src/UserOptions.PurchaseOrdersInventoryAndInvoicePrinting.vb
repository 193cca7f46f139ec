' Exposes the purchase order, inventory, export and invoice printing options of UserOptions as
' parameterised properties backed by the settings store in _Registry. Each getter first, when
' given a non-empty ControlName, records in ControlHash which settings key that control edits. It
' then reads the key from Globals.GlobalSettings.Database with a fallback default and converts the
' stored text with CBool, CInt or CType. Every setter except PullSheetLocationFilter saves the
' value as text under the current site, station and user IDs, so Globals.GlobalSettings.Site,
' Station and CurrentUser must be set before those setters run. The nested GUIOptions enum holds
' the numeric grouping choices for the pull sheet.
Imports System.Drawing.Printing
Imports System.ServiceModel.Security.Tokens
Imports System.Security.Cryptography
Imports clDatabase.DBCommon
Imports System.Windows.Forms
Imports Xceed.FileSystem

Partial Public Class UserOptions
    Inherits Object

#Region "Public Variables/Classes"

    ''' <summary>
    ''' Values of the options set through number fields on the options screen.
    ''' </summary>
    Public Class GUIOptions
        ''' <summary>
        ''' PullSheetLocationFilter: how many location parts group the pull sheet (1, the default,
        ''' groups by Location1 alone).
        ''' </summary>
        Public Enum PullSheetLocationType
            ''' <summary>
            ''' Each member's number is the count of location parts it groups by, so First3 = 3
            ''' groups by the first three parts. The default of 1 is used as a plain number by
            ''' PullSheetLocationFilter.
            ''' </summary>
            First2 = 2
            First3 = 3
            First4 = 4
        End Enum
    End Class

#End Region

#Region "Public Properties - User Options"


    ''' <summary>
    ''' With nothing stored the getter reads "1" and CInt gives 1. Saving 3 writes "3", which reads
    ''' back as 3. No check limits the value to the enum's range.
    ''' </summary>
    Public Property PullSheetLocationFilter(Optional ControlName As String = "") As Integer
        Get
            ' ControlName defaults to an empty string, so a caller that omits it only reads the
            ' setting. Passing Nothing instead throws NullReferenceException on .Length before any
            ' read happens.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PullSheetLocationFilter")
            ' CInt throws InvalidCastException if the stored text is not numeric. An empty
            ' ControlName skips the ControlHash entry but still reads the setting.
            Return CInt(_Registry.GetSettingDB("PullSheetLocationFilter", "1", Globals.GlobalSettings.Database))
        End Get
        Set(value As Integer)
            ' This setter uses the Priority.User overload rather than the site, station and user
            ' form used by the other setters. Keep this difference in mind before copying either
            ' pattern.
            _Registry.SaveSettingDB("PullSheetLocationFilter", value.ToString, clDatabase.Registry.Priority.User, Globals.GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Reads as True until False is saved, so this option starts switched on.
    ''' </summary>
    Public Property PrintPOImportReceipt(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PrintPOImportReceipt")
            ' A Boolean default and a string default such as "False" give the same result after
            ' CBool. The setter stores value.ToString, which is "True" or "False", and CBool reads
            ' that back.
            Return CBool(_Registry.GetSettingDB("PrintPOImportReceipt", True, Globals.GlobalSettings.Database))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("PrintPOImportReceipt", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Also defaults to True, like PrintPOImportReceipt. The two keys are saved and read
    ''' independently, so changing one leaves the other as it was.
    ''' </summary>
    Public Property PrintPOReceipts(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PrintPOReceipts")
            Return CBool(_Registry.GetSettingDB("PrintPOReceipts", True, Globals.GlobalSettings.Database))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("PrintPOReceipts", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property
    ''' <summary>
    ''' A vendor saved as 0 cannot be told apart from one never saved, because both read back as 0.
    ''' The setter writes any Integer, for example 42 as "42", with no check that such a vendor
    ''' exists.
    ''' </summary>
    Public Property POExportVendorID(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "POExportVendorID")
            ' A default of 0 is returned when no vendor has been saved.
            Return CInt(_Registry.GetSettingDB("POExportVendorID", 0, Globals.GlobalSettings.Database))
        End Get
        Set(value As Integer)
            _Registry.SaveSettingDB("POExportVendorID", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Off by default. The getter and setter must name the same key string, or a saved value would
    ''' never be read back.
    ''' </summary>
    Public Property EnablePOExport(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EnablePOExport")
            Return CBool(_Registry.GetSettingDB("EnablePOExport", False, Globals.GlobalSettings.Database))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("EnablePOExport", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' With nothing stored the getter returns the member whose value is 0, or plain 0 if the enum
    ''' has no such member.
    ''' </summary>
    Public Property POExportFormat(Optional ControlName As String = "") As TFFileIOBase.POExportFormats
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "POExportFormat")
            ' The stored value is cast straight to the enum, so a number with no matching member
            ' still comes back as that number.
            Return CType(_Registry.GetSettingDB("POExportFormat", 0, Globals.GlobalSettings.Database), TFFileIOBase.POExportFormats)
        End Get
        Set(value As TFFileIOBase.POExportFormats)
            ' Format "D" writes the enum's number rather than its member name, for example "2"
            ' instead of the name. That matches the integer default 0 and the CType in the getter,
            ' which converts the stored value back to the enum.
            _Registry.SaveSettingDB("POExportFormat", value.ToString("D"), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Defaults to False and is stored separately from EnablePOExport, so each can be switched
    ''' without the other.
    ''' </summary>
    Public Property EnablePOReceiptExport(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EnablePOReceiptExport")
            Return CBool(_Registry.GetSettingDB("EnablePOReceiptExport", False, Globals.GlobalSettings.Database))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("EnablePOReceiptExport", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Defaults to False until True is saved.
    ''' </summary>
    Public Property POReceiptImportReview(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "POReceiptImportReview")
            Return CBool(_Registry.GetSettingDB("POReceiptImportReview", False, Globals.GlobalSettings.Database))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("POReceiptImportReview", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' CustomerOrderOutOfStockWarning and CustomerOrderOutOfStockReport use separate keys, both
    ''' defaulting to False. Setting one does not change the other.
    ''' </summary>
    Public Property CustomerOrderOutOfStockWarning(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CustomerOrderOutOfStockWarning")
            Return CBool(_Registry.GetSettingDB("CustomerOrderOutOfStockWarning", False, Globals.GlobalSettings.Database))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("CustomerOrderOutOfStockWarning", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Defaults to False, and no code here makes it depend on the warning option above.
    ''' </summary>
    Public Property CustomerOrderOutOfStockReport(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CustomerOrderOutOfStockReport")
            Return CBool(_Registry.GetSettingDB("CustomerOrderOutOfStockReport", False, Globals.GlobalSettings.Database))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("CustomerOrderOutOfStockReport", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' One of the few inventory switches that defaults to True, so it reads as on until False is
    ''' saved.
    ''' </summary>
    Public Property AutoFillPOReceiptPrices(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AutoFillPOReceiptPrices")
            Return CBool(_Registry.GetSettingDB("AutoFillPOReceiptPrices", True, Globals.GlobalSettings.Database))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("AutoFillPOReceiptPrices", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property InvAdjustDefaultType(Optional ControlName As String = "") As Transaction.InventoryAdjustType
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "InvAdjustDefaultType")
            ' The default adjustment type is the enum member whose value is 1.
            Return CType(_Registry.GetSettingDB("InvAdjustDefaultType", 1, Globals.GlobalSettings.Database), Transaction.InventoryAdjustType)
        End Get
        Set(value As Transaction.InventoryAdjustType)
            ' CStr on an enum gives its number, so a member whose value is 3 is stored as "3".
            ' That is the form the getter's CType and its default of 1 expect.
            _Registry.SaveSettingDB("InvAdjustDefaultType", CStr(value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Defaults to False. The setter writes through CStr rather than ToString, and the stored text
    ''' is the same either way.
    ''' </summary>
    Public Property EnableINVAdjustmentReasonCodes(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EnableINVAdjustmentReasonCodes")
            Return CBool(_Registry.GetSettingDB("EnableINVAdjustmentReasonCodes", False, Globals.GlobalSettings.Database))
        End Get
        Set(value As Boolean)
            ' CStr on a Boolean gives "True" or "False", the same text that value.ToString writes
            ' in the other setters.
            _Registry.SaveSettingDB("EnableINVAdjustmentReasonCodes", CStr(value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' EnableOnsiteInventory and OnsiteInventoryOnly are read and saved on separate keys, both
    ''' defaulting to False. Nothing in these properties links the two, so any rule between them is
    ''' left to callers.
    ''' </summary>
    Public Property EnableOnsiteInventory(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EnableOnsiteInventory")
            Return CBool(_Registry.GetSettingDB("EnableOnsiteInventory", False, Globals.GlobalSettings.Database))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("EnableOnsiteInventory", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Trace: with nothing stored, "30" becomes 30. Saving 45 writes "45", which reads back as 45.
    ''' No range check is made, so 0 or a negative number is stored and returned as given.
    ''' </summary>
    Public Property MaxOrderVerifyReceiptAge(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "MaxOrderVerifyReceiptAge")
            ' The default is 30 when nothing has been saved.
            Return CInt(_Registry.GetSettingDB("MaxOrderVerifyReceiptAge", "30", Globals.GlobalSettings.Database))
        End Get
        Set(value As Integer)
            _Registry.SaveSettingDB("MaxOrderVerifyReceiptAge", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Defaults to False. It is read on its own key, independent of EnableOnsiteInventory.
    ''' </summary>
    Public Property OnsiteInventoryOnly(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "OnsiteInventoryOnly")
            Return CBool(_Registry.GetSettingDB("OnsiteInventoryOnly", False, Globals.GlobalSettings.Database))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("OnsiteInventoryOnly", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Defaults to True, so vendor product imports see this switch as on until False is saved.
    ''' </summary>
    Public Property UpdateTrackFlagOnVendorProductImport(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "UpdateTrackFlagOnVendorProductImport")
            Return CBool(_Registry.GetSettingDB("UpdateTrackFlagOnVendorProductImport", True, Globals.GlobalSettings.Database))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("UpdateTrackFlagOnVendorProductImport", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Defaults to False until True is saved.
    ''' </summary>
    Public Property InvEasyPickReceipts(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "InvEasyPickReceipts")
            Return CBool(_Registry.GetSettingDB("InvEasyPickReceipts", False, Globals.GlobalSettings.Database))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("InvEasyPickReceipts", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' The property name and the settings key differ here: the key is "CustImportPath". ControlHash
    ''' records the key, not the property name. The Get, Save and ControlHash calls must all use the
    ''' same key string.
    ''' </summary>
    Public Property CustomerImportPath(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CustImportPath")
            ' The default "C:\" is a literal string, because Visual Basic strings have no
            ' backslash escapes. No check is made that the folder exists.
            Return _Registry.GetSettingDB("CustImportPath", "C:\", Globals.GlobalSettings.Database)
        End Get
        Set(value As String)
            ' A Nothing value throws NullReferenceException here, because ToString is called on it
            ' before the save.
            _Registry.SaveSettingDB("CustImportPath", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' The settings key is "CustProdExpFile". The default file name "Products.csv" applies until a
    ''' value has been saved.
    ''' </summary>
    Public Property CustomerProductExportFileName(Optional ControlName As String = "") As String
        Get
            ' The file name is stored as free text, so a name without ".csv" or one that includes
            ' a folder is saved and returned as given.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CustProdExpFile")
            Return _Registry.GetSettingDB("CustProdExpFile", "Products.csv", Globals.GlobalSettings.Database)
        End Get
        Set(value As String)
            ' As with CustomerImportPath, a Nothing value fails on ToString before SaveSettingDB
            ' is reached.
            _Registry.SaveSettingDB("CustProdExpFile", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' The settings key is "CustVendorProdExpFile", not the property name.
    ''' </summary>
    Public Property CustomerVendorProductExportFileName(Optional ControlName As String = "") As String
        Get
            ' Recorded in ControlHash under the short key "CustVendorProdExpFile", the same string
            ' the read and the save use.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CustVendorProdExpFile")
            ' With nothing stored the getter returns "VendorProducts.csv".
            Return _Registry.GetSettingDB("CustVendorProdExpFile", "VendorProducts.csv", Globals.GlobalSettings.Database)
        End Get
        Set(value As String)
            _Registry.SaveSettingDB("CustVendorProdExpFile", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' The settings key is "CustVendMachExpFile", not the property name.
    ''' </summary>
    Public Property CustomerVendingMachineExportFileName(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CustVendMachExpFile")
            ' With nothing stored the getter returns "VendingMachines.csv". Any saved text is
            ' returned unchanged.
            Return _Registry.GetSettingDB("CustVendMachExpFile", "VendingMachines.csv", Globals.GlobalSettings.Database)
        End Get
        Set(value As String)
            _Registry.SaveSettingDB("CustVendMachExpFile", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' The settings key is "INVReceiptFormat", so it does not include "Resident" as the property
    ''' name does. The default is format 2.
    ''' </summary>
    Public Property INVResidentReceiptFormat(Optional ControlName As String = "") As Integer
        Get
            ' ControlHash receives "INVReceiptFormat", so a control bound through this property
            ' edits the same key the getter reads.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "INVReceiptFormat")
            ' Trace: with nothing stored, "2" becomes 2. A saved 1 is written as "1" and read back
            ' as 1. Non-numeric stored text makes CInt throw.
            Return CInt(_Registry.GetSettingDB("INVReceiptFormat", "2", Globals.GlobalSettings.Database))
        End Get
        Set(value As Integer)
            ' No check limits the format number, so any Integer is saved as given.
            _Registry.SaveSettingDB("INVReceiptFormat", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Defaults to False until True is saved.
    ''' </summary>
    Public Property WarnInvoiceReprint(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WarnInvoiceReprint")
            Return CBool(_Registry.GetSettingDB("WarnInvoiceReprint", False, Globals.GlobalSettings.Database))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("WarnInvoiceReprint", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' The settings key is "ProdCodeMax". The default is 9999, and CInt converts the stored text,
    ''' so a non-numeric value throws.
    ''' </summary>
    Public Property ProductOrderCodeMax(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ProdCodeMax")
            Return CInt(_Registry.GetSettingDB("ProdCodeMax", "9999", Globals.GlobalSettings.Database))
        End Get
        Set(value As Integer)
            ' No range check is applied, so 0 or a negative limit is stored and returned as given.
            ' Saving 5000 writes "5000", which reads back as 5000.
            _Registry.SaveSettingDB("ProdCodeMax", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' The settings key is "InvGTMDOCConvert", without the "Enable" in the property name.
    ''' </summary>
    Public Property InvEnableGTMDOCConvert(Optional ControlName As String = "") As Boolean
        Get
            ' The control is recorded against the short key "InvGTMDOCConvert", matching the read
            ' and the save.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "InvGTMDOCConvert")
            ' Defaults to False until True is saved.
            Return CBool(_Registry.GetSettingDB("InvGTMDOCConvert", False, Globals.GlobalSettings.Database))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("InvGTMDOCConvert", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' The five UCInvoicePrinting keys are read and saved independently, and none of these
    ''' properties reads another.
    ''' </summary>
    Public Property UCInvoicePrintingInvoiceChk(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "UCInvoicePrintingInvoiceChk")
            ' The default is the text "False" rather than the Boolean used by the earlier options,
            ' and CBool turns it into False.
            Return CBool(_Registry.GetSettingDB("UCInvoicePrintingInvoiceChk", "False", Globals.GlobalSettings.Database))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("UCInvoicePrintingInvoiceChk", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' No list of valid sort values is kept here, so any Integer that is saved is returned
    ''' unchanged.
    ''' </summary>
    Public Property UCInvoicePrintingOptSort(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "UCInvoicePrintingOptSort")
            ' The sort choice is stored as a plain integer, with a default of 0.
            Return CInt(_Registry.GetSettingDB("UCInvoicePrintingOptSort", 0, Globals.GlobalSettings.Database))
        End Get
        Set(value As Integer)
            _Registry.SaveSettingDB("UCInvoicePrintingOptSort", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property UCInvoicePrintingResidentListChk(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "UCInvoicePrintingResidentListChk")
            ' Defaults to the text "False", which CBool reads as False.
            Return CBool(_Registry.GetSettingDB("UCInvoicePrintingResidentListChk", "False", Globals.GlobalSettings.Database))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("UCInvoicePrintingResidentListChk", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property UCInvoicePrintingResidentHousingChk(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "UCInvoicePrintingResidentHousingChk")
            ' Defaults to the text "False", which CBool reads as False.
            Return CBool(_Registry.GetSettingDB("UCInvoicePrintingResidentHousingChk", "False", Globals.GlobalSettings.Database))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("UCInvoicePrintingResidentHousingChk", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' The getter
    ''' adds the control name to ControlHash, so a control can be bound to the key.
    ''' </summary>
    Public Property UCInvoicePrintingResidentHousingReceiptChk(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "UCInvoicePrintingResidentHousingReceiptChk")
            ' Defaults to the text "False", which CBool reads as False.
            Return CBool(_Registry.GetSettingDB("UCInvoicePrintingResidentHousingReceiptChk", "False", Globals.GlobalSettings.Database))
        End Get
        Set(ByVal Value As Boolean)
            ' Unlike the other setters here, this one passes two more arguments after the
            ' database, True and an empty string. That is the same trailing form the interface
            ' settings in the other UserOptions file use.
            _Registry.SaveSettingDB("UCInvoicePrintingResidentHousingReceiptChk", Value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property


#End Region


End Class
