' Defines another group of UserOptions settings, covering a canteen proxy, commissary ordering,
' export folders, direct printing, debit release limits, debt export thresholds and FTP details,
' each a property that reads or writes one key through _Registry against GlobalSettings.Database.
' Except for InvoiceExportFolder, a getter given a non-empty control name first adds it to the
' shared ControlHash, so a second add of the same name throws. Three values, two passwords and an
' API key, go through Encryption with one fixed key: they are decrypted on read and encrypted on
' write. InvoiceExportFolder routes through GetPathRegistrySetting and SavePathRegistrySetting
' instead. ReportHeaderImagePath copies its image into SharedDocument before saving, using the
' priority that ReportHeaderImagePriority reports, and the clDatabase import lets
' Registry.Priority be named unqualified.
Option Explicit On

Imports clDatabase

Partial Public Class UserOptions

#Region "Registry Property Wrappers"

    ''' <summary>
    ''' Every getter in this file except DebitCode passes True, False after the database, and every
    ''' direct SaveSettingDB call ends with True and an empty string, forms not used in the other
    ''' UserOptions file; InvoiceExportFolder goes through the path helpers instead.
    ''' </summary>
    Public Property BRISANEXCanteenProxyEndpoint(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "BRISANEXCanteenProxyEndpoint")
            End If
            Return _Registry.GetSettingDB("BRISANEXCanteenProxyEndpoint", "https://deposits.canteen-provider.example/services/BRISANEXCanteenProxy.asmx", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            ' Value.ToString throws when Value is Nothing, so clearing the endpoint needs an empty
            ' string.
            _Registry.SaveSettingDB("BRISANEXCanteenProxyEndpoint", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property BRISANEXCanteenEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "BRISANEXCanteenEnabled")
            End If
            ' The setter writes True or False text, matching the False default.
            Return _Registry.GetSettingDB("BRISANEXCanteenEnabled", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("BRISANEXCanteenEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Stored encrypted and returned as plain text; the getter and setter use the same key literal,
    ''' so changing it in one place leaves values saved under the old key unreadable by the other.
    ''' </summary>
    Public Property BRISANEXCanteenPassword(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "BRISANEXCanteenPassword")
            End If

            Dim ReturnValue As String = _Registry.GetSettingDB("BRISANEXCanteenPassword", "", GlobalSettings.Database, True, False)

            ' Blank or whitespace-only text, including the empty default, skips Decrypt and
            ' returns an empty string; ReturnValue must not be Nothing, since Trim is called on
            ' it.
            If ReturnValue.Trim.Length > 0 Then
                Return Encryption.Decrypt(ReturnValue, "<ENCRYPTION-KEY>")
            Else
                Return ""
            End If

        End Get
        Set(ByVal Value As String)

            ' Every value is encrypted, an empty one included, without the blank test the getter
            ' applies, so the stored text for an empty password is whatever Encrypt gives for it.
            Dim EncryptedValue As String = Encryption.Encrypt(Value, "<ENCRYPTION-KEY>")
            _Registry.SaveSettingDB("BRISANEXCanteenPassword", EncryptedValue, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")

        End Set
    End Property

    Public Property CytaToCommissaryEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "CytaToCommissaryEnabled")
            End If
            ' Kept apart from CytaToAPIKey and CytaToOrderEndpoint; reading this flag does not
            ' check that either is set.
            Return _Registry.GetSettingDB("CytaToCommissaryEnabled", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("CytaToCommissaryEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Same encrypt-on-save, decrypt-on-read handling as BRISANEXCanteenPassword, with the same key
    ''' literal.
    ''' </summary>
    Public Property CytaToAPIKey(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "CytaToAPIKey")
            End If

            Dim ReturnValue As String = _Registry.GetSettingDB("CytaToAPIKey", "", GlobalSettings.Database, True, False)

            If ReturnValue.Trim.Length > 0 Then
                Return Encryption.Decrypt(ReturnValue, "<ENCRYPTION-KEY>")
            Else
                Return ""
            End If

        End Get
        Set(ByVal Value As String)

            Dim EncryptedValue As String = Encryption.Encrypt(Value, "<ENCRYPTION-KEY>")
            _Registry.SaveSettingDB("CytaToAPIKey", EncryptedValue, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")

        End Set
    End Property

    Public Property CytaToOrderEndpoint(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "CytaToOrderEndpoint")
            End If
            ' Empty by default; the endpoint text is saved as given, with no format check.
            Return _Registry.GetSettingDB("CytaToOrderEndpoint", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("CytaToOrderEndpoint", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property InvoiceExportFolder(Optional ControlName As String = "") As String
        Get
            ' The control name is handed to GetPathRegistrySetting instead of being added to
            ' ControlHash here. The fallback joins the shared folder and the site code, so
            ' C:\Shared and AB give C:\Shared\AB.
            Return GetPathRegistrySetting(ControlName, "InvoiceExportFolder", IO.Path.Combine(GlobalSettings.StationConfig.SharedFolder, GlobalSettings.Site.Code))
        End Get
        Set(ByVal Value As String)
            ' Skips the save only when both the current value and the new one equal the default
            ' after Trim. With default C:\Shared\AB, a stored C:\Shared\AB and a new "
            ' C:\Shared\AB " write nothing, while a new D:\Out, or any value when the stored path
            ' differs, is saved. OrElse stops after the first test, so Value.Trim runs, and a
            ' Nothing Value throws, only when the current value matches the default; the getter
            ' call passes an empty control name.
            If InvoiceExportFolder().Trim <> IO.Path.Combine(GlobalSettings.StationConfig.SharedFolder, GlobalSettings.Site.Code).Trim OrElse Value.Trim <> IO.Path.Combine(GlobalSettings.StationConfig.SharedFolder, GlobalSettings.Site.Code).Trim Then
                SavePathRegistrySetting("InvoiceExportFolder", Value, True, True)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A phrase used in our CCAPProxy to validate origin of requests.  Not used elsewhere in LockDown, but should be set as a global setting in the database.
    ''' </summary>
    Public Property CCAPProxyToken(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "CCAPProxyToken")
            End If
            ' A fixed token literal is passed as the default, and the setter saves in the same
            ' site, station and user form as the rest of this file.
            Return _Registry.GetSettingDB("CCAPProxyToken", "<CCAP-PROXY-TOKEN>", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("CCAPProxyToken", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property TelmateBalanceCSVEXportFolder(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TelmateBalanceCSVEXportFolder")
            End If
            ' Folder text only; nothing here checks that the folder exists or creates it, and the
            ' catalog folder below is a separate key.
            Return _Registry.GetSettingDB("TelmateBalanceCSVEXportFolder", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("TelmateBalanceCSVEXportFolder", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property


    Public Property TelmateCatalogCSVEXportFolder(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TelmateCatalogCSVEXportFolder")
            End If
            Return _Registry.GetSettingDB("TelmateCatalogCSVEXportFolder", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("TelmateCatalogCSVEXportFolder", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property


    Public Property PrinterDirectIP(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "PrinterDirectIP")
            End If
            ' The address is kept as text with an empty default; no format check is made here or
            ' in the setter.
            Return _Registry.GetSettingDB("PrinterDirectIP", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("PrinterDirectIP", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property PrinterDirectPort(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "PrinterDirectPort")
            End If
            ' The port is a String with a text default, so callers parse it themselves, and the
            ' setter stores any text with no range check.
            Return _Registry.GetSettingDB("PrinterDirectPort", "9100", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("PrinterDirectPort", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property DefaultPrivilegeLevel(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "DefaultPrivilegeLevel")
            End If
            ' The default is the text 5; the setter stores Value.ToString, so the Integer
            ' round-trips as its decimal text.
            Return _Registry.GetSettingDB("DefaultPrivilegeLevel", "5", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("DefaultPrivilegeLevel", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property GroupMoneyReceiptFundID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "GroupMoneyReceiptFundID")
            End If
            Return _Registry.GetSettingDB("GroupMoneyReceiptFundID", "0", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Integer)
            ' This is the only setter in this file that writes at a fixed priority, Site, instead
            ' of passing the site, station and user IDs, so no station or user ID goes with the
            ' saved fund.
            _Registry.SaveSettingDB("GroupMoneyReceiptFundID", Value.ToString, Registry.Priority.Site, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Show unpaid payroll savings in the resident window
    ''' </summary>
    Public Property ShowUnpaidPayrollSavings(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ShowUnpaidPayrollSavings")
            End If
            Return _Registry.GetSettingDB("ShowUnpaidPayrollSavings", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ShowUnpaidPayrollSavings", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property FullCashDrawerFeeCollection(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "FullCashDrawerFeeCollection")
            End If
            Return _Registry.GetSettingDB("FullCashDrawerFeeCollection", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("FullCashDrawerFeeCollection", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property


    ''' <summary>
    ''' When enabled, this setting will modify the SitePrice of the VendorProduct being imported to the sell price supplied by the vendor file.
    ''' </summary>
    Public Property UpdateSitePriceOnVendorProductImport(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "UpdateSitePriceOnVendorProductImport")
            End If
            ' The fallback text is True, the only Boolean default in this file that is not False.
            Return _Registry.GetSettingDB("UpdateSitePriceOnVendorProductImport", "True", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("UpdateSitePriceOnVendorProductImport", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property


    ''' <summary>
    ''' When enabled, this setting will cause payments of certain types to a resident to be automatically returned to the originating account on release.
    ''' In the event that a single returned payment type overlaps another type, we will only return the first type in the order:
    ''' 1. Check
    ''' 2. Debit Card
    ''' 3. Cash
    ''' </summary>
    Public Property AutoPaymentRefundEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "AutoPaymentRefundEnabled")
            End If
            ' One flag for the whole feature; the check, debit card and cash order in the summary
            ' is not applied here.
            Return _Registry.GetSettingDB("AutoPaymentRefundEnabled", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("AutoPaymentRefundEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' This modifies the behavior of the Manager Portal to add the ReleaseDate when fetching payment Due Back.  False indicates all non-voided payments due back are shown.  True indicates payments due but not yet returned
    ''' (released prior to today) will not be shown.
    ''' </summary>
    Public Property AutoPaymentRefundIncludeReleaseDate(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "AutoPaymentRefundIncludeReleaseDate")
            End If
            ' Independent of AutoPaymentRefundEnabled; each key is read on its own.
            Return _Registry.GetSettingDB("AutoPaymentRefundIncludeReleaseDate", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("AutoPaymentRefundIncludeReleaseDate", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' If the balance on a sentenced inmate is at or below this value, we will send their balance to portage for collection.
    ''' </summary>
    Public Property MinimumPortageExportDebt(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "MinimumPortageExportDebt")
            End If
            ' The default is the Integer 0 rather than text, as in the next two debt settings, and
            ' their setters pass Value without ToString.
            Return _Registry.GetSettingDB("MinimumPortageExportDebt", 0, GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("MinimumPortageExportDebt", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property


    ''' <summary>
    ''' A debt is not sent to portage until its balance is at or below MinimumPortageExportDebt *and* this many days have passed since the release date.
    ''' </summary>
    Public Property PortageDebtExportDaysSinceRelease(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "PortageDebtExportDaysSinceRelease")
            End If
            ' Stores only the day count; combining it with MinimumPortageExportDebt happens in
            ' callers, not in this property.
            Return _Registry.GetSettingDB("PortageDebtExportDaysSinceRelease", 0, GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("PortageDebtExportDaysSinceRelease", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The minimum number of days old for a debt sentence to export to TRIP portal files
    ''' </summary>
    Public Property TRIPDebtDaysOlderThan(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TRIPDebtDaysOlderThan")
            End If
            ' Another day count with an Integer default of 0; no lower bound is enforced, so a
            ' negative value is stored as given.
            Return _Registry.GetSettingDB("TRIPDebtDaysOlderThan", 0, GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("TRIPDebtDaysOlderThan", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The appropriate registry priority for reading or writing to the ReportHeaderImagePath setting.
    ''' </summary>
    Public Function ReportHeaderImagePriority() As Registry.Priority
        ' Returns the looked-up priority unmapped, whereas the setter below turns NoneAssigned
        ' into Site before using it.
        Return _Registry.GetSettingPriorityDB("ReportHeaderImagePath", GlobalSettings.Database)
    End Function

    ''' <summary>
    ''' Optional image file to be displayed centered in the header of generated reports.
    ''' </summary>
    Public Property ReportHeaderImagePath(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ReportHeaderImagePath")
            End If
            Return _Registry.GetSettingDB("ReportHeaderImagePath", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            ' The copy is made only for a non-blank path to an existing file while shared folders
            ' are off. In every case the path is saved below, and because the copy comes first, an
            ' exception from Update leaves the old path stored.
            If Not String.IsNullOrWhiteSpace(Value) AndAlso IO.File.Exists(Value) Then
                If Not GlobalSettings.StationConfig.AllowSharedFolders Then
                    Dim StoredPriority As Registry.Priority = _Registry.GetSettingPriorityDB("ReportHeaderImagePath", GlobalSettings.Database)
                    ' The priority is read before the save, so it is that of the value being
                    ' replaced. NoneAssigned becomes Site and every other level stays, so Global
                    ' stays Global here, whereas InvoiceLogoPath turns Global into Facility and
                    ' keeps NoneAssigned.
                    SharedDocument.Update(Value, SharedDocument.GenericTemplateFileNames.CustomHeaderImage, SharedDocument.FileTypes.GenericTemplate, If(StoredPriority = Registry.Priority.NoneAssigned, Registry.Priority.Site, StoredPriority))
                End If
            End If
            _Registry.SaveSettingDB("ReportHeaderImagePath", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property ICSPhoneTimeExportPath(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ICSPhoneTimeExportPath")
            End If
            ' The export path is stored as text; nothing here checks or creates it.
            Return _Registry.GetSettingDB("ICSPhoneTimeExportPath", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("ICSPhoneTimeExportPath", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property DebitReleaseAmount(Optional ByVal ControlName As String = "") As Long
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "DebitReleaseAmount")
            End If
            ' The default 250000 is passed as a number, not text, and the setter stores the Long
            ' as its decimal text.
            Return _Registry.GetSettingDB("DebitReleaseAmount", 250000, GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Long)
            _Registry.SaveSettingDB("DebitReleaseAmount", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property MaximumDebitCards(Optional ByVal ControlName As String = "") As Long
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "MaximumDebitCards")
            End If
            ' Defaults to 1 and is stored as Long text; no bound is enforced here.
            Return _Registry.GetSettingDB("MaximumDebitCards", 1, GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Long)
            _Registry.SaveSettingDB("MaximumDebitCards", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property


    Public Property DebitCode(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "DebitCode")
            End If
            ' Falls back to the current site's Code, so the default differs per site, and this is
            ' the only getter in the file passing False, False rather than True, False.
            Return _Registry.GetSettingDB("DebitCode", GlobalSettings.Site.Code, GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("DebitCode", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property ICSPhoneTimeFTPServer(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ICSPhoneTimeFTPServer")
            End If
            ' The server, user and password for this transfer are three separate keys, and only
            ' the password is encrypted.
            Return _Registry.GetSettingDB("ICSPhoneTimeFTPServer", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("ICSPhoneTimeFTPServer", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property


    Public Property ICSPhoneTimeFTPUser(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ICSPhoneTimeFTPUser")
            End If
            Return _Registry.GetSettingDB("ICSPhoneTimeFTPUser", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("ICSPhoneTimeFTPUser", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property


    Public Property ICSPhoneTimeFTPPassword(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ICSPhoneTimeFTPPassword")
            End If

            Dim ReturnValue As String = _Registry.GetSettingDB("ICSPhoneTimeFTPPassword", "", GlobalSettings.Database, True, False)

            ' Same blank test as the other secrets: blank or whitespace text reads as an empty
            ' string, and anything else goes through Decrypt with the shared key literal.
            If ReturnValue.Trim.Length > 0 Then
                Return Encryption.Decrypt(ReturnValue, "<ENCRYPTION-KEY>")
            Else
                Return ""
            End If

        End Get
        Set(ByVal Value As String)

            Dim EncryptedValue As String = Encryption.Encrypt(Value, "<ENCRYPTION-KEY>")
            _Registry.SaveSettingDB("ICSPhoneTimeFTPPassword", EncryptedValue, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")

        End Set
    End Property


    Public Property ResidentXMLExportFolder(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ResidentXMLExportFolder")
            End If
            ' Folder text with an empty default, saved in the full site, station and user form
            ' like the other folders here.
            Return _Registry.GetSettingDB("ResidentXMLExportFolder", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("ResidentXMLExportFolder", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

#End Region

End Class
