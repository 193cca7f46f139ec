' Runs a signature-capture dialog against a SigPlus-style tablet exposed through the SigDevice
' control, and writes the captured image out for the booking. Load checks that the driver folder
' and the tablet are present, then draws the prompts on the tablet LCD and sets up the capture
' window. While the form is open, the timPoll handler watches an on-pad hotspot and clears the pad
' when it is pressed. Done either saves the image under a GUID or asks whether to close with no
' signature. Callers read Success and SignatureGuid after the form closes.
Imports System.IO

Public Class frmSignature
    ''' <summary>
    ''' Holds the GUID used as the saved file name. A new one is generated on Done unless a caller
    ''' assigned one first.
    ''' </summary>
    Private _SignatureGuid As Guid
    Private _Signature As Bitmap
    Private _Success As Boolean
    Private _TestMode As Boolean
    Private _ClosePrompt As String
    ''' <summary>
    ''' Set only by the SignatureGuid setter. It tells cmdDone_Click to keep the caller's GUID
    ''' instead of generating a new one.
    ''' </summary>
    Private _SignatureGUIDOverride As Boolean
    Private _DisplayClosePrompt As Boolean

#Region "Properties"
    ''' <summary>
    ''' Defaults apply before the designer builds the controls, so callers can override ClosePrompt,
    ''' TestMode or SignatureGuid between construction and Show.
    ''' </summary>
    Public Sub New()

        _Success = False
        _TestMode = False
        _ClosePrompt = "There was no signature. Close window?"
        _SignatureGUIDOverride = False
        _DisplayClosePrompt = True

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' True both after a real signature is captured and after the user answers Yes to closing with
    ''' no signature, so it does not prove an image exists.
    ''' </summary>
    Public ReadOnly Property Success() As Boolean
        Get
            Return _Success
        End Get
    End Property

    ''' <summary>
    ''' Assigning any value, even Guid.Empty, switches off automatic GUID generation for this form.
    ''' </summary>
    Public Property SignatureGuid() As Guid
        Get
            Return _SignatureGuid
        End Get
        Set(ByVal value As Guid)
            _SignatureGuid = value
            _SignatureGUIDOverride = True
        End Set
    End Property

    Public ReadOnly Property Signature() As Bitmap
        Get
            Return _Signature
        End Get
    End Property

    Public Property ClosePrompt() As String
        Get
            Return _ClosePrompt
        End Get
        Set(ByVal value As String)
            _ClosePrompt = value
        End Set
    End Property

    Public Property DisplayClosePrompt() As Boolean
        Get
            Return _DisplayClosePrompt
        End Get
        Set(ByVal value As Boolean)
            _DisplayClosePrompt = value
        End Set
    End Property

    Public Property TestMode() As Boolean
        Get
            Return _TestMode
        End Get
        Set(ByVal value As Boolean)
            _TestMode = value
        End Set
    End Property
#End Region


    ''' <summary>
    ''' Shows and repaints the form first so the user sees the wait picture while the tablet is set
    ''' up synchronously on the UI thread.
    ''' </summary>
    Private Sub frmSignature_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Visible = True
        Me.Update()
        ' Starts True and is set False by either failed check, so setup runs only when both the
        ' driver and the tablet are found.
        Dim DeviceFailure As Boolean = True

        If findTabletDriver() = False Then
            MessageBox.Show("Signature tablet driver not installed!", "Lockdown")
            DeviceFailure = False
        End If

        'check for a connected signature tablet
        If SigDevice.TabletConnectQuery() = False Then
            MessageBox.Show("Signature tablet not connected!", "Lockdown")
            DeviceFailure = False
        End If

        If DeviceFailure = True Then
            SigDevice.LCDRefresh(0, 0, 0, 240, 64)
            timPoll.Interval = 300
            SigDevice.SetTabletState(1)

            SigDevice.LCDSendGraphic(0, 2, 50, 4, New Bitmap(PicLock.Image))
            ' Blocks the UI thread for five seconds while the lock graphic stays on the pad LCD.
            Threading.Thread.Sleep(5000)
            ' The sensor range 400–2400 by 350–1050 is 2000 by 700 units, which matches the
            ' logical sizes set below, so one logical unit equals one raw unit.
            SigDevice.SetTabletXStart(400)
            SigDevice.SetTabletXStop(2400)
            SigDevice.SetTabletYStart(350)
            SigDevice.SetTabletYStop(1050)
            SigDevice.SetTabletLogicalXSize(2000)
            SigDevice.SetTabletLogicalYSize(700)
            SigDevice.LCDRefresh(0, 0, 0, 240, 64)
            SigDevice.LCDSendGraphic(0, 2, 0, 20, New Bitmap(PicSignature.Image))
            SigDevice.LCDSendGraphic(0, 2, 15, 4, New Bitmap(PicClear.Image))
            ' Hotspot 0 is the area that timPoll_Elapsed polls with KeyPadQueryHotSpot(0) to clear
            ' the pad.
            SigDevice.KeyPadAddHotSpot(0, 1, 10, 5, 53, 17)
            SigDevice.ClearTablet()
            ' The LCD and signature windows both cover the 240x40 strip starting at row 22, under
            ' the graphics drawn above.
            SigDevice.LCDSetWindow(0, 22, 240, 40)
            SigDevice.SetSigWindow(1, 0, 22, 240, 40)
            SigDevice.SetLCDCaptureMode(2)
            picPleaseWait.Visible = False
            Me.Text = "Please have the individual sign for the transaction."
        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Uses the tablet's point count to decide whether anything was signed, not the image itself.
    ''' </summary>
    Private Sub cmdDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDone.Click
        Dim FileName As String

        If SigDevice.NumberOfTabletPoints() > 0 Then
            'resize image
            SigDevice.SetImageXSize(240)
            SigDevice.SetImageYSize(40)
            Dim gpImage As Image
            gpImage = SigDevice.GetSigImage()

            If (TestMode = False) Then
                'save to file
                If Not _SignatureGUIDOverride Then _SignatureGuid = Guid.NewGuid()
                ' Shared-folder files hold the "length:base64" text from SerializeBase64, while
                ' the other branch stores raw BMP bytes, so readers must know which store a file
                ' came from.
                Dim text As String = SerializeBase64(gpImage)
                FileName = _SignatureGuid.ToString() & ".dat"

                If (libLockdown.Globals.GlobalSettings.StationConfig.AllowSharedFolders = True) Then
                    Dim SignaturePath As String
                    SignaturePath = (libLockdown.Globals.GlobalSettings.StationConfig.SharedSignatureFolder)

                    'save to shared folder
                    Dim loSignatureFolder As New System.IO.DirectoryInfo(SignaturePath)
                    If (loSignatureFolder.Exists = False) Then
                        loSignatureFolder.Create()
                    End If

                    ' FileMode.Create overwrites an existing file with the same GUID name.
                    Using FileStream As New IO.FileStream(SignaturePath & "\" & FileName, IO.FileMode.Create)
                        Dim sw As New IO.StreamWriter(FileStream)
                        sw.Write(text)
                        sw.Flush()
                        sw.Close()
                        FileStream.Close()
                    End Using
                Else
                    Using ms As System.IO.MemoryStream = New System.IO.MemoryStream()
                        gpImage.Save(ms, System.Drawing.Imaging.ImageFormat.Bmp)
                        ms.Position = 0
                        ' Sends the BMP stream with the fixed 1/1/1900 date under the same
                        ' GUID-based name.
                        libLockdown.SharedDocument.Update(ms, FileName, libLockdown.SharedDocument.FileTypes.Signature, #1/1/1900#)
                    End Using
                End If
            End If

            ' Returns the pad to its idle state and stops polling before closing. TestMode skips
            ' only the saving, not this reset.
            SigDevice.SetTabletState(1)
            SigDevice.SetLCDCaptureMode(1)
            SigDevice.LCDRefresh(0, 0, 0, 240, 64)
            SigDevice.SetTabletState(0)
            timPoll.Enabled = False

            _Success = True
            Me.Close()
        Else
            ' Only Yes closes the form. No and Cancel both leave it open with polling still
            ' running so the person can sign.
            If (MessageBox.Show(_ClosePrompt, "No signature", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = DialogResult.Yes) Then
                timPoll.Enabled = False
                _Success = True
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Binary-serializes the object and prefixes the Base64 text with the byte count. For example,
    ''' a 1234-byte stream gives "1234:" followed by the Base64 of those 1234 bytes.
    ''' </summary>
    Private Function SerializeBase64(ByVal obj As Object) As String
        Dim memoryStream As New System.IO.MemoryStream
        Dim binaryFormatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        binaryFormatter.Serialize(memoryStream, obj)
        Dim length As Long = memoryStream.Length
        ' GetBuffer can return an array longer than the data, so only the first length bytes are
        ' encoded.
        Dim buffer() As Byte = memoryStream.GetBuffer
        Return (CStr(length) & ":" & Convert.ToBase64String(buffer, 0, CInt(length)))
    End Function

    Private Sub timPoll_Elapsed(ByVal sender As System.Object, ByVal e As System.Timers.ElapsedEventArgs) Handles timPoll.Elapsed
        ' The timer is disabled while the pad is handled, so a slow device call does not overlap
        ' with another Elapsed event on a thread-pool thread.
        timPoll.Enabled = False

        ' A press on hotspot 0 wipes the signature window, redraws the signature graphic and
        ' clears the stored points, so NumberOfTabletPoints drops back to zero.
        If SigDevice.KeyPadQueryHotSpot(0) > 0 Then
            SigDevice.ClearSigWindow(1)
            SigDevice.LCDRefresh(1, 10, 0, 53, 17)
            SigDevice.LCDSendGraphic(0, 2, 0, 20, New Bitmap(PicSignature.Image))
            SigDevice.LCDRefresh(1, 10, 0, 53, 17)
            SigDevice.ClearTablet()
        End If

        timPoll.Enabled = True
    End Sub

    Private Function findTabletDriver() As Boolean
        Dim FoundTabletDriver As Boolean = False

        'get the SigPlus base directory
        Dim FolderSearcher As New DirectoryInfo(Environment.SystemDirectory)
        ' Moves from the system folder (for example C:\Windows\System32) to its parent
        ' (C:\Windows), where a SigPlus subfolder is looked for.
        FolderSearcher = FolderSearcher.Parent

        ' Matches a folder named exactly SigPlus. Only its existence is checked, not its contents.
        Dim SubFolders As DirectoryInfo() = FolderSearcher.GetDirectories("SigPlus")

        If SubFolders.Length > 0 Then
            FoundTabletDriver = True
        End If

        Return FoundTabletDriver
    End Function

    ''' <summary>
    ''' Checks for the tablet in one of two ways: by HID vendor and product ID when the device is
    ''' not set up as COM, or through the control's COM test otherwise.
    ''' </summary>
    Private Function findTablet() As Boolean
        Dim TabletFound As Boolean = False
        If (libLockdown.Globals.GlobalSettings.UserOptions.SignatureDeviceIsCom("") = False) Then

            Dim TabletPath() As String
            ' Gives 128 slots (0 to 127) for device paths, which also bounds the search loop
            ' below.
            ReDim TabletPath(127)
            Dim Success As Boolean
            Try
                Dim DeviceReader As New libBookingKiosk.DeviceManagement
                Dim StorageGuid As Guid = Guid.Empty
                Dim i, status As Integer
                Dim y As Boolean
                Dim FileManagement As New libBookingKiosk.FileIOApiDeclarations.SECURITY_ATTRIBUTES
                Dim Hid As New libBookingKiosk.Hid

                FileManagement.lpSecurityDescriptor = 0
                FileManagement.bInheritHandle = True
                ' The structure size must be set before it is passed to CreateFile.
                FileManagement.nLength = Len(FileManagement)

                Dim VID As Short = &H68C
                Dim PID As Short = &H43

                'Call the GetHidGuid routine from the Hid.dll.
                libBookingKiosk.HidApiDeclarations.HidD_GetHidGuid(StorageGuid)

                'Store the return value in a string for display in a message box
                Dim MyDeviceGuidString As String = StorageGuid.ToString

                'Call the FindDeviceFromGuid routine.
                Success = DeviceReader.FindDeviceFromGuid(StorageGuid, TabletPath)

                ' Any exception in enumeration or interop is swallowed by the Catch below, and the
                ' function then returns False.
                If Success = True Then
                    'For each device in the array, display the device path.
                    i = 0
                    Do
                        status = libBookingKiosk.FileIOApiDeclarations.CreateFile(TabletPath(i), 0, libBookingKiosk.FileIOApiDeclarations.FILE_SHARE_READ Or libBookingKiosk.FileIOApiDeclarations.FILE_SHARE_WRITE, FileManagement, libBookingKiosk.FileIOApiDeclarations.OPEN_EXISTING, 0, 0)
                        If status <> libBookingKiosk.FileIOApiDeclarations.INVALID_HANDLE_VALUE Then

                            'Use the SizeOf function to get the length of the attributes structure.
                            Hid.DeviceAttributes.Size = System.Runtime.InteropServices.Marshal.SizeOf(Hid.DeviceAttributes)

                            'Retrieve a structure that contains the device's attributes.
                            y = libBookingKiosk.HidApiDeclarations.HidD_GetAttributes(status, Hid.DeviceAttributes)

                            'Find out if the device matches the one we're looking for.
                            If (y = True) Then
                                If Hid.DeviceAttributes.VendorID = VID And _
                                Hid.DeviceAttributes.ProductID = PID Then
                                    TabletFound = True
                                End If
                            End If
                        End If

                        'Close the open handle to the file object.
                        y = libBookingKiosk.FileIOApiDeclarations.CloseHandle(status)
                        ' The loop ends at the first matching device or after every one of the 128
                        ' slots has been tried, including empty ones.
                        i += 1
                    Loop Until (TabletFound = True Or i = UBound(TabletPath) + 1)
                End If
            Catch
                'Do nothing. Let the routine return false.
            End Try

        Else
            'going the old route. search for the com port.
            SigDevice.SetTabletComTest(1)
            ' In COM mode the tablet counts as found when GetTabletState reports nonzero after the
            ' state is set to 1.
            SigDevice.SetTabletState(1)
            If (SigDevice.GetTabletState() <> 0) Then
                TabletFound = True
            End If
        End If

        Return TabletFound
    End Function

End Class
