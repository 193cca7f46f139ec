''' <summary>
''' Program › Internet Transfer with web service file transfer, against the transfer server
''' stand-in (stubs/LockdownTransferService) reached through the site's LockdownTransferEndpoint: a
''' file one side sends as the service's pending transfers send it (TransferThreadWrapper's
''' FileUpload) is downloaded by the other side's Check for Products (a site) or Check For Orders
''' (a warehouse); Resident Web Export uploads the residents to it.
''' </summary>
<Collection("Program")>
Public Class InternetTransferTests

    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    Private Const Warehouse As String = "WH49"
    Private Const Token As String = "00112233445566778899aabbccddeeff00112233445566778899aabbccddeeff"

    ''' <summary>The stand-in on https, with the certificate its script makes and has Mono trust.</summary>
    Private Shared Function Server() As LockdownTransferService.LockdownTransferServer
        Dim Folder As String = AppDomain.CurrentDomain.BaseDirectory
        Using Trust As Process = Process.Start(New ProcessStartInfo("bash", """" & Path.Combine(Folder, "trust-certificate.sh") & """ """ & Folder & """") With {.UseShellExecute = False})
            Trust.WaitForExit()
            Assert.Equal(0, Trust.ExitCode)
        End Using
        Return New LockdownTransferService.LockdownTransferServer(0, Path.Combine(Folder, "tokenized.pfx"))
    End Function

    ''' <summary>The site's file transfer options (Admin Options), its email code and the endpoint.</summary>
    Private Shared Sub Options(ByVal Url As String, ByVal EmailCode As Integer, ByVal IsWarehouse As Boolean)
        With Globals.GlobalSettings.UserOptions
            .FileTransferEnabled = True
            .WebserviceFileTransferEnabled = True
            .WarehouseCode = Warehouse
            .EmailSiteCode = EmailCode
            .LockdownTransferEndpoint = Url
            .LockdownTransferAccessToken = Token
            .IsWarehouse = IsWarehouse
        End With
    End Sub

    ''' <summary>
    ''' Sends the file as the service's pending transfers do for the sender (its email code), to or
    ''' from the site of the email code given; whether the transfer server took it.
    ''' </summary>
    Private Shared Function Send(ByVal FileName As String, ByVal Url As String, ByVal SenderEmailCode As Integer, ByVal SiteEmailCode As Integer, ByVal Type As WebServices.FileTransferType) As Boolean
        Dim Taken As Boolean
        Dim Transfer As New TransferThreadWrapper(CStr(SenderEmailCode), Url, Token, CStr(SiteEmailCode), True, "", "", Warehouse, "", "", "")
        AddHandler Transfer.UploadComplete, Sub(Success, Message, ID, Result) Taken = Success
        Transfer.PrepFileUpload(CStr(SenderEmailCode), Url, Token, CStr(SiteEmailCode), True, Warehouse, "", "", Warehouse, FileName, "", Type, 0)
        Transfer.FileUpload(Nothing)
        Return Taken
    End Function

    ''' <summary>Lets the window's transfer (on a pool thread) run until Done, at most a minute.</summary>
    Private Shared Function WaitFor(ByVal Done As Func(Of Boolean)) As Boolean
        Dim Until As Date = Date.Now.AddSeconds(60)
        Do Until Done() OrElse Date.Now > Until
            Application.DoEvents()
            Threading.Thread.Sleep(200)
        Loop
        Return Done()
    End Function

    ''' <summary>
    ''' Products a warehouse sends a site (to the site's email code, the customer's WebPack email
    ''' code) are downloaded by the site's Check for Products into its site folder and leave the
    ''' transfer server.
    ''' </summary>
    <Fact>
    Public Sub CheckForProductsDownloadsTheProductsTheWarehouseSent()
        Using Transfer As LockdownTransferService.LockdownTransferServer = Server()
            Dim Products As String = Path.Combine(Path.GetTempPath(), "products.csv")
            File.WriteAllText(Products, "1001,Coffee,2.50" & vbCrLf & "1002,Soap,1.25" & vbCrLf)
            Transfer.Register("4900")
            Assert.True(Send(Products, Transfer.Url, 4900, 4949, WebServices.FileTransferType.UploadToSite))
            Options(Transfer.Url, 4949, False)
            Dim Downloaded As String = Path.Combine(Globals.GlobalSettings.CurrentFacility.LoftsDownloadFolder, "products.csv")
            Dim Window As New ScreenEntries
            Try
                Window.Click("M", "Check for Products")
                Assert.True(WaitFor(Function() Transfer.Files(Warehouse, "4949", "ToSite").Length = 0))
                Assert.Equal(File.ReadAllText(Products), File.ReadAllText(Downloaded))
            Finally
                Window.Close()
                Globals.GlobalSettings.UserOptions.FileTransferEnabled = False
                File.Delete(Products)
                File.Delete(Downloaded)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' An order a customer site sends its warehouse (under its email code) is downloaded by the
    ''' warehouse's Check For Orders into the customer's import folder (customer import path and the
    ''' customer's code), the customer's detail naming the site by its WebPack email code.
    ''' </summary>
    <Fact>
    Public Sub CheckForOrdersDownloadsTheOrderACustomerSiteSent()
        Using Transfer As LockdownTransferService.LockdownTransferServer = Server()
            Dim Order As String = Path.Combine(Path.GetTempPath(), "POrder49.txt")
            File.WriteAllText(Order, "1001,12,2.50" & vbCrLf)
            Transfer.Register("4950")
            Assert.True(Send(Order, Transfer.Url, 4950, 4950, WebServices.FileTransferType.UploadFromSite))
            Options(Transfer.Url, 4900, True)
            Globals.GlobalSettings.UserOptions.CustomerImportPath = Path.Combine(Path.GetTempPath(), "customers49")
            Dim Customer As FinancialEntity = OpenSite.OpenEntity("North County", FinancialEntity.EntityGroupEnum.CustomerSite, 0)
            Dim Detail As New CustomerDetail With {.EntityID = Customer.EntityID, .Code = "NC49", .WebserviceFileTransfer = True, .WebPackEmailCode = "4950"}
            Detail.DBNew()
            Dim Downloaded As String = Path.Combine(Customer.GetCustomerIOPath(True), "POrder49.txt")
            Dim Window As New ScreenEntries
            Try
                Window.Click("M", "Check For Orders")
                Assert.True(WaitFor(Function() Transfer.Files(Warehouse, "4950", "FromSite").Length = 0))
                Assert.Equal(File.ReadAllText(Order), File.ReadAllText(Downloaded))
            Finally
                Window.Close()
                Globals.GlobalSettings.UserOptions.FileTransferEnabled = False
                Globals.GlobalSettings.UserOptions.IsWarehouse = False
                File.Delete(Order)
                Directory.Delete(Path.GetDirectoryName(Downloaded), True)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Program › Import/Export › Resident Web Export uploads the site's active residents to the
    ''' website through the transfer server (the site's endpoint, access token and email code) and
    ''' closes there those no longer active: it ends with the count uploaded, and the transfer
    ''' server holds the residents, open.
    ''' </summary>
    <Fact>
    Public Sub ResidentWebExportUploadsTheActiveResidents()
        Dim Resident As FinancialEntity = OpenSite.OpenEntity("RWE" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 0)
        Using Transfer As LockdownTransferService.LockdownTransferServer = Server()
            Options(Transfer.Url, 4951, False)
            Dim Window As New ScreenEntries
            Try
                Dim Shown As String = Window.Click("M", "Resident Web Export")
                Dim Held As LockdownTransferService.LockdownTransferServer.HeldResident() = Transfer.Residents("4951")
                Assert.Contains("Resident web export complete." & vbLf & "Number of Residents uploaded: " & Held.Length, Shown.Replace(vbCr, ""))
                Dim Uploaded As LockdownTransferService.LockdownTransferServer.HeldResident = Held.Single(Function(r) New Guid(r.Data("GUID")) = Resident.GUIDRef)
                Assert.Equal(Resident.LastName, Uploaded.Data("LastName"))
                Assert.Empty(Held.Where(Function(r) r.Closed))
            Finally
                Window.Close()
                Globals.GlobalSettings.UserOptions.FileTransferEnabled = False
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Check For Upgrade fetches the upgrade the maker publishes (version.xml and the zip of its
    ''' version) from the update server (the stand-in's, named by the option LockdownUpgradeServer):
    ''' a version newer than the program's is downloaded and unpacked into the server shared
    ''' folder's upgrade folder.
    ''' </summary>
    <Fact>
    Public Sub CheckForUpgradeUnpacksTheNewerUpgradeTheMakerPublishes()
        Dim Published As String = Path.Combine(Path.GetTempPath(), "upgrade49")
        Directory.CreateDirectory(Published)
        File.WriteAllText(Path.Combine(Published, "version.xml"), "<upgrade><version>99.0.0</version><size>300</size></upgrade>")
        Using Zip As New Compression.ZipArchive(File.Create(Path.Combine(Published, "LockdownV99.0.0.zip")), Compression.ZipArchiveMode.Create)
            Using Entry As New StreamWriter(Zip.CreateEntry("Lockdown.txt").Open())
                Entry.Write("version 99")
            End Using
        End Using
        Dim Unpacked As String = Path.Combine(Globals.GlobalSettings.StationConfig.ServerSharedFolder, "upgrade", "Lockdown.txt")
        Using Transfer As LockdownTransferService.LockdownTransferServer = Server(), Ftp As New LockdownTransferService.UpgradeFtpServer(0, AddressOf Transfer.Upgrade)
            Transfer.Publish(Directory.GetFiles(Published))
            Globals.GlobalSettings.Registry.SaveSettingDB("LockdownUpgradeServer", Ftp.Address, clDatabase.Registry.Priority.Site, Globals.GlobalSettings.Database, False, "")
            Dim Window As New ScreenEntries
            Try
                Assert.Equal("", Window.Click("M", "Check For Upgrade"))
                Assert.True(WaitFor(Function() File.Exists(Unpacked)))
                Assert.Equal("version 99", File.ReadAllText(Unpacked))
            Finally
                For Each Progress As Form In Application.OpenForms.OfType(Of frmUpgradeDownload).ToArray
                    Progress.Close()
                    Progress.Dispose()
                Next
                Window.Close()
                Directory.Delete(Published, True)
            End Try
        End Using
    End Sub

End Class
