Public Class clHw200Coin

    Dim _Log As BookingLog 'the booking log

    Dim _Sequence As Byte = 0 'this number goes into every message sent to the coin unit
    Dim _SequenceNumOfLast As Byte = 0 'the Sequence num of the last message received from the coin unit
    ''' <summary>
    ''' While False, sent reports are not logged, so an exchange that keeps repeating one sequence
    ''' number does not fill the log.
    ''' </summary>
    Dim _InSequence As Boolean = True

    Dim _Command As Byte = &H0 'the current state of the unit, get raised and lowered as appropriate
    Dim _ShutingDown As Boolean = False
    Dim _Enabled As Boolean = False 'is the unit ready to accept coins
    Dim _Running As Boolean = False 'is the unit correctly recgnized in windows
    Dim _ReverseLogic As Boolean = False


    Dim _PollTimer As New System.Timers.Timer() 'check for and handle incomming data
    Dim _ShutDownTimer As New System.Timers.Timer() 'check for shutdown progress
    Dim _ShutDownCount As Integer = 0 'count durring shutdown
    Dim _HandleSet As Integer = 0 'changes whenever the device handles are opened or closed

    ''' <summary>
    ''' Elapsed for System.Timers.Timer fires on pool threads, so ticks need this mutex to stay
    ''' serial. It must be released on the thread that acquired it.
    ''' </summary>
    Dim _lock As New System.Threading.Mutex

    Public Enum CoinDenominationsEnum
        BadCoin = -1
        OneCent = 0
        FiveCent = 1
        TenCent = 2
        TwentyFiveCent = 3
        HundredCent = 4
    End Enum
    Public Event Stacked(ByVal Denomination As CoinDenominationsEnum)


    Private DeviceNotificationHandle As IntPtr
    Private ExclusiveAccess As Boolean
    Private HIDHandle As Int32
    Private HIDUsage As String
    Private MyDeviceDetected As Boolean
    Private MyDevicePathName As String
    Private MyHID As New Hid
    Private ReadHandle As Int32
    Private WriteHandle As Int32
    Private MyDeviceManagement As New DeviceManagement
    Friend Sub OnDeviceChange(ByVal m As System.Windows.Forms.Message)

        ' The OnDeviceChange routine processes WM_DEVICECHANGE messages.
        ' See MSDN "Detecting Media Insertion or Removal" for details.
        Try
            ' Checks wParam to determine what message was sent.

            If (m.WParam.ToInt32() = &H8000) Then
                ' wParam = 0x8000 = DBT_DEVICEARRIVAL indicates a device has been attached.
                'Find out if it's the device we're communicating with.
                If MyDeviceManagement.DeviceNameMatch(m, MyDevicePathName) = True Then
                End If
            ElseIf (m.WParam.ToInt32() = &H8004) Then
                ' wParam = 0x8004 = DBT_DEVICEREMOVECOMPLETE indicates a device has been removed.
                ' Find out if the device that's being removed is the one we're communicating with
                If MyDeviceManagement.DeviceNameMatch(m, MyDevicePathName) = True Then
                    ' The next poll tick sees False and calls FindTheHid again.
                    MyDeviceDetected = False
                End If
            End If

        Catch ex As Exception
            ' No action is taken if no device is attached.
        End Try

    End Sub

    ''' <summary>
    ''' Looks for vendor &amp;HCED, product &amp;H1. On a match it keeps the query handle, opens an
    ''' overlapped read handle and a plain write handle, and returns True. It returns False if no
    ''' device matches or an exception occurs.
    ''' </summary>
    Private Function FindTheHid() As Boolean

        Dim Copies As Int16
        Dim DevicePathName(127) As String
        Dim Found As Boolean
        Dim Index As Int32

        Dim MyProductID As System.Int16
        Dim MyVendorID As System.Int16


        Dim SecurityAttributes As FileIOApiDeclarations.SECURITY_ATTRIBUTES
        Dim Success As Boolean
        Dim AMyGuid As System.Guid
        Dim GuidString As String
        Try

            ' ***
            ' API function: HidD_GetHidGuid

            ' Purpose: Retrieves the interface class GUID for the HID class.

            ' Accepts: A System.GUID object to hold the returned GUID.
            ' ***

            AMyGuid = System.Guid.Empty
            Success = False
            ' Set the MyDeviceDetected Boolean to False every time you look for an attached device.
            MyDeviceDetected = False

            ' Initialize the security attributes structure.

            SecurityAttributes.lpSecurityDescriptor = 0
            ' In VB, -1 is True, so the handles created with these attributes are inheritable.
            SecurityAttributes.bInheritHandle = -1
            SecurityAttributes.nLength = Len(SecurityAttributes)

            ' ***
            ' The device's vendor and product ID.
            ' ***

            MyVendorID = &HCED
            MyProductID = &H1


            ' Fill the HidGuid object with the GUID for the HID class.

            HidApiDeclarations.HidD_GetHidGuid(AMyGuid)
            GuidString = AMyGuid.ToString

            Found = MyDeviceManagement.FindDeviceFromGuid(AMyGuid, DevicePathName)
            If (Found) Then


                Index = 0

                ' Each path is opened with access 0, which allows querying attributes without read
                ' or write rights. The loop stops at the first vendor/product match or after index
                ' 127.
                Do

                    ' ***
                    ' API function: CreateFile

                    ' Purpose: Retrieves a handle to a device.

                    ' Accepts:
                    ' A string that contains the device name,
                    ' An unsigned integer that specifies the type of access to the object,
                    ' An unsigned integer that specifies the share mode,
                    ' A security attributes structure,
                    ' An unsigned integer that specifies what to do when the file exists,
                    ' An unsigned integer that specifies the file attributes and flags,
                    ' and a handle to a template file.

                    ' Returns: an Integer handle
                    ' ***

                    ' The returned handle is a file handle.

                    HIDHandle = FileIOApiDeclarations.CreateFile(DevicePathName(Index), CType(0, UInt32), FileIOApiDeclarations.FILE_SHARE_READ _
                     Or FileIOApiDeclarations.FILE_SHARE_WRITE, SecurityAttributes, _
                              FileIOApiDeclarations.OPEN_EXISTING, 0, 0)


                    ' ***
                    ' API function: HidD_GetAttributes

                    ' Purpose: retrieves the attributes of a specified top-level collection.

                    ' Accepts:
                    ' An open handle to the collection,
                    ' A pointer to the returned HIDD_ATTRIBUTES structure .

                    ' Returns: True on success, False on failure.
                    ' ***


                    If (HIDHandle <> FileIOApiDeclarations.INVALID_HANDLE_VALUE) Then
                        ' The returned handle is valid, 
                        ' so find out if this is the device we're looking for.

                        ' Set the Size property of the Attributes structure.

                        MyHID.DeviceAttributes.Size = System.Runtime.InteropServices.Marshal.SizeOf(MyHID.DeviceAttributes)
                        ' Get the Device Attributes for the current device in the enumeration.

                        Success = HidApiDeclarations.HidD_GetAttributes(HIDHandle, MyHID.DeviceAttributes)

                        If (Success) Then
                            ' Find out if the device matches the one we're looking for.

                            If ((MyHID.DeviceAttributes.VendorID = MyVendorID) And _
                            (MyHID.DeviceAttributes.ProductID = MyProductID)) Then

                                ' Device detected
                                MyDeviceDetected = True

                                'Save the DevicePathName for OnDeviceChange().
                                MyDevicePathName = DevicePathName(Index)

                            Else
                                ' It's not a match, so close the handle.

                                MyDeviceDetected = False
                                ' Only non-matching handles are closed. A matching handle stays
                                ' open in HIDHandle for capabilities and feature reports.
                                Success = FileIOApiDeclarations.CloseHandle(HIDHandle)

                            End If


                        Else
                            ' There was a problem in retrieving the attributes.

                            MyDeviceDetected = False
                            Success = FileIOApiDeclarations.CloseHandle(HIDHandle)

                        End If

                    End If

                    ' Keep looking until we find the device or get to the end of the list.
                    Index = Index + 1

                Loop Until (MyDeviceDetected = True Or Index = DevicePathName.GetUpperBound(0) + 1)

            End If

            If (MyDeviceDetected = True) Then
                ' The device was detected.
                ' Learn the capabilities of the device.

                MyHID.Capabilities = MyHID.GetDeviceCapabilities(HIDHandle)
                HIDUsage = MyHID.GetHIDUsage(MyHID.Capabilities)


                'Get a handle for reading Input reports.

                ReadHandle = FileIOApiDeclarations.CreateFile(MyDevicePathName,
                    FileIOApiDeclarations.GENERIC_READ,
                    FileIOApiDeclarations.FILE_SHARE_READ Or FileIOApiDeclarations.FILE_SHARE_WRITE,
                    SecurityAttributes,
                    FileIOApiDeclarations.OPEN_EXISTING,
                    FileIOApiDeclarations.FILE_FLAG_OVERLAPPED,
                    0)

                'Get a handle for writing Output reports.

                WriteHandle = FileIOApiDeclarations.CreateFile(MyDevicePathName,
                    FileIOApiDeclarations.GENERIC_WRITE,
                    FileIOApiDeclarations.FILE_SHARE_READ Or FileIOApiDeclarations.FILE_SHARE_WRITE,
                    SecurityAttributes,
                    FileIOApiDeclarations.OPEN_EXISTING,
                    0,
                    0)

                _HandleSet += 1

                ' Empties the input queue before polling starts, so an earlier queued report is
                ' not taken for a reply.
                MyHID.FlushQueue(ReadHandle)

            Else
                ' The device wasn't detected.
            End If

            ' The read and write handles are not checked here. ExchangeInputAndOutputReports
            ' checks both before each exchange.
            Return (MyDeviceDetected)

        Catch ex As Exception
        End Try
    End Function

    Private Sub ExchangeFeatureReports()

        Dim Success As Boolean
        Dim BytesWritten As Integer
        Dim InBufferString As String
        Dim OutputFeatureReportBuffer() As Byte

        Try

            Dim MyInFeatureReport As New Hid.InFeatureReport
            Dim MyOutFeatureReport As New Hid.OutFeatureReport
            Dim InFeatureReportBuffer() As Byte = Nothing

            ' ***
            ' API function: WriteFeatureReport

            ' Purpose: the WriteFeatureReport routine writes a
            ' Feature report to the device, using the control endpoint.

            ' Accepts: A handle to the device to which the report is written,
            ' A byte array that holds the report data,
            ' and an unsigned integer to hold the number of bytes written.

            ' Returns: True on success, False on failure.


            ' The Output report buffer always contains 1 byte plus the report data.
            ' The first byte is the Report ID (usually zero).

            ' ***
            ' API function: GetFeatureReport

            ' Purpose: the GetFeatureReport reads a Feature report from the device 
            ' using the control pipe.

            ' Returns: True on success, False on failure.
            ' ***

            If (MyHID.Capabilities.FeatureReportByteLength > 0) Then

                ReDim OutputFeatureReportBuffer(MyHID.Capabilities.FeatureReportByteLength - 1)

                ' Store the report ID in the first byte of the buffer:

                OutputFeatureReportBuffer(0) = 0

                ' Get the report an indication of success or failure.
                Success = MyOutFeatureReport.Write(OutputFeatureReportBuffer, HIDHandle)

                ' Optionally format the output report buffer contents as text.

                If (Success) Then

                    ' Index 0, the report ID, is skipped, and each byte is padded to two hex
                    ' digits, so &HA becomes "0A".
                    For i As Integer = 1 To UBound(OutputFeatureReportBuffer)
                        If Len(Hex(OutputFeatureReportBuffer(i))) < 2 Then
                            InBufferString = "0" + Hex(OutputFeatureReportBuffer(i))
                        Else
                            InBufferString = Hex(OutputFeatureReportBuffer(i))
                        End If
                    Next i

                Else
                End If

                ' ******************************************************************

                ' Get a Feature report.

                ' Retrieve the Feature report by using a handle to Interrupt pipe (ReadHandle),
                ' or by using a handle to the control pipe (HIDHandle).

                ' Allow the 1st element for a Report ID.
                If MyHID.Capabilities.FeatureReportByteLength > 0 Then ReDim InFeatureReportBuffer(MyHID.Capabilities.FeatureReportByteLength - 1)


                ' Get the Feature report.

                MyInFeatureReport.Read(ReadHandle, HIDHandle, WriteHandle, MyDeviceDetected, InFeatureReportBuffer, Success)

                ' Find out if the report (either method) was received.
                If Success = True Then

                    ' Optionally format the Input report buffer contents as text.

                    For i As Integer = 1 To UBound(InFeatureReportBuffer)
                        If Len(Hex(InFeatureReportBuffer(i))) < 2 Then
                            InBufferString = "0" + Hex(InFeatureReportBuffer(i))
                        Else
                            InBufferString = Hex(InFeatureReportBuffer(i))
                        End If
                    Next i

                Else

                    ' The read operation failed.

                End If

            Else

            End If

        Catch ex As Exception

        End Try
    End Sub

#Region "Read and Write Routines"

    ' -----------------------------------------------------------------------
    ' Read and Write Routines
    '    ReadAndWriteToDevice
    '    ExchangeInputAndOutputReports
    '    GetInputReportData
    '    ExchangeFeatureReports
    ' -----------------------------------------------------------------------

    ReadOnly Property CoinAcceptorRunning() As Boolean
        Get
            CoinAcceptorRunning = _Running
        End Get

    End Property

    Private Sub ExchangeInputAndOutputReports()

        Dim Response As Boolean
        Dim Result As Boolean
        Dim InBufferString As String

        Try
            Response = False

            ' Don't attempt to exchange reports if valid handles aren't available
            ' (as for a mouse or keyboard under Windows 2000 and XP.)
            If (ReadHandle <> FileIOApiDeclarations.INVALID_HANDLE_VALUE) And _
             (WriteHandle <> FileIOApiDeclarations.INVALID_HANDLE_VALUE) Then

                ' ***
                ' API function: WriteFile

                ' Purpose: the WriteFile sends a report to the device.

                ' Returns: True on success, False on failure.
                ' ***


                ' Create a write buffer of length OutputReportByteLength.

                Dim buffer(MyHID.Capabilities.OutputReportByteLength - 1) As Byte

                ' Store the report ID in the first byte of the buffer:
                buffer(0) = 0

                ' Store the report data starting at buffer(1):
                buffer(1) = _Command
                buffer(2) = 0 'insertion port (not used)
                buffer(3) = 0 'denomination only needed by firmware upgrade
                buffer(4) = 0 'window
                ' The reply is matched on this byte. The report must be at least 6 bytes long; a
                ' shorter one throws here and the catch below drops the exchange.
                buffer(5) = _Sequence 'sequence number


                Dim MyOutputReport As Hid.OutputReport = New Hid.OutputReport()

                Result = MyOutputReport.Write(buffer, WriteHandle)

                If (Result) Then
                    ' The report was successfully written to the device.
                    If _InSequence Then

                        ' The log line lists every byte. For example, a 6-byte report with command
                        ' 1 and sequence 7 logs "sent: 0,1,0,0,0,7,".
                        Dim InBufferStringEl As String = ""
                        For Each abyte As Byte In buffer
                            InBufferStringEl &= abyte.ToString & ","
                        Next
                        _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "sent: " & InBufferStringEl)
                    End If

                Else
                    _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "Bad Send")
                    ' The WriteFile failed, so close the handles
                    ' and set MyDeviceDetected to False so the next
                    ' attempt will find the device if it's still attached.
                    CloseDeviceHandles()
                    Exit Sub

                End If

                ' BeginInvoke runs the read on a pool thread. Its ByRef results come back only
                ' through EndInvoke in GetInputReportData, never in Response here.
                Response = False

                ' ***
                ' API function: ReadFile

                ' Purpose: the ReadFile attempts to read an Input report from the
                ' device.

                ' Returns: True on success, False on failure.
                ' ***

                ' The ReadFile method waits until it can return the requested data or an error occurs.
                ' Therefore, use a separate thread for ReadFile to prevent the application
                ' from hanging when no data or an error is received.

                ' Define a Read buffer:

                Dim readBuffer(MyHID.Capabilities.InputReportByteLength - 1) As Byte

                ' Read an Input report.

                Dim oReadReport As Hid.InputReport = New Hid.InputReport()

                ' Define the method to read.
                Dim rirDelegate As New ReadInputReportDelegate(AddressOf oReadReport.Read)

                ' Start the asynchronous (nonblocking) read.
                ' The function waits for incoming data or an error.
                rirDelegate.BeginInvoke(ReadHandle, HIDHandle, WriteHandle, MyDeviceDetected, readBuffer, Response, AddressOf GetInputReportData, New Object() {rirDelegate, _HandleSet})


            End If

        Catch ex As Exception
            ' Something went wrong with exchanging reports.
        End Try
    End Sub


    ''' <summary>
    ''' Runs on a thread-pool thread when the read finishes, mostly outside _lock, so it can overlap the
    ''' next poll tick. Stacked is raised on that thread, so a Windows Forms handler has to marshal
    ''' to the UI thread itself.
    ''' </summary>
    Private Sub GetInputReportData(ByVal ar As IAsyncResult)
        Try

            Dim readBuffer() As Byte = Nothing
            Dim result As Boolean

            ' Retrieve the data returned by EndInvoke.
            Dim state() As Object = CType(ar.AsyncState, Object())
            Dim rirInvoker As ReadInputReportDelegate = CType(state(0), ReadInputReportDelegate)
            Dim detected As Boolean

            result = Nothing

            ' EndInvoke copies back the ByRef values of the read: the detected flag, readBuffer and
            ' result.
            rirInvoker.EndInvoke(detected, readBuffer, result, ar)

            ' Find out if ReadFile completed.
            If ar.IsCompleted And result Then

                ' A reply counts only when its byte 5 equals the current _Sequence. On a mismatch
                ' _InSequence goes False and _Sequence stays put, so the next tick sends the same
                ' number again.
                If _Sequence = readBuffer(5) Then

                    Dim InBufferStringEl As String = ""
                    For Each abyte As Byte In readBuffer
                        InBufferStringEl &= abyte.ToString & ","
                    Next
                    _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "recv: " & InBufferStringEl)

                    _InSequence = True

                    ' The byte sequence wraps explicitly, so 255 is followed by 0.
                    If _Sequence < 255 Then
                        _Sequence += 1
                    Else
                        _Sequence = 0
                    End If

                    ' Only replies whose byte 1 is 8 carry a coin, and byte 4 then selects the
                    ' denomination. Other matching replies just advance the sequence.
                    If readBuffer(1) = 8 Then
                        Dim denom As CoinDenominationsEnum
                        ' Device codes do not equal the enum values. For example, code 5 becomes
                        ' OneCent, whose value is 0. Codes 5 and 6 both give OneCent, and 0 or
                        ' anything above 6 gives BadCoin.
                        Select Case readBuffer(4)

                            Case 1
                                denom = CoinDenominationsEnum.FiveCent
                            Case 2
                                denom = CoinDenominationsEnum.TenCent
                            Case 3
                                denom = CoinDenominationsEnum.TwentyFiveCent
                            Case 4
                                denom = CoinDenominationsEnum.HundredCent
                            Case 5
                                denom = CoinDenominationsEnum.OneCent
                            Case 6
                                denom = CoinDenominationsEnum.OneCent
                            Case Else
                                denom = CoinDenominationsEnum.BadCoin
                        End Select

                        RaiseEvent Stacked(denom)
                        _SequenceNumOfLast = readBuffer(5)
                    End If

                Else
                    _InSequence = False
                End If

            Else
                ' Problem reading the report.
                _Log.AddEntry(BookingLog.LogSource.CoinAcceptor, "Bad Receve")
                _lock.WaitOne()
                Try
                    ' Handles opened or closed since this read started are left alone.
                    If CInt(state(1)) = _HandleSet Then
                        CloseDeviceHandles()
                    End If
                Finally
                    _lock.ReleaseMutex()
                End Try
            End If


        Catch ex As Exception
            ' Errors here have no caller to reach, so they go to the Windows Application event log
            ' under the source "Booking kiosk".
            Dim ELog As System.Diagnostics.EventLog = New System.Diagnostics.EventLog("Application")
            ELog.WriteEntry("Booking kiosk", "Coin Aceptor Error" & Chr(13) & Chr(10) & ex.Message & Chr(13) & Chr(10) & ex.ToString, EventLogEntryType.Error)

        End Try
    End Sub
#End Region

    Private Delegate Sub MarshalToForm(ByVal action As String, ByVal textToAdd As String)
    Private Delegate Sub ReadInputReportDelegate(ByVal readHandle As Int32, ByVal hidHandle As Int32, ByVal writeHandle As Int32, ByRef myDeviceDetected As Boolean, ByRef readBuffer() As Byte, ByRef success As Boolean)

    ''' <summary>
    ''' Closes the device handles after a failed send or read, counts the change in _HandleSet and
    ''' sets MyDeviceDetected to False, so the next attempt finds the device if it's still attached.
    ''' Called with _lock held.
    ''' </summary>
    Private Sub CloseDeviceHandles()
        FileIOApiDeclarations.CloseHandle(WriteHandle)
        FileIOApiDeclarations.CloseHandle(ReadHandle)
        FileIOApiDeclarations.CloseHandle(HIDHandle)
        _HandleSet += 1
        MyDeviceDetected = False
    End Sub

    ''' <summary>
    ''' Runs 100 ms after close. It stops polling, then sends 21 disable exchanges back to back
    ''' without waiting for replies. The loop leaves _ShutDownCount at 21, so the handle-closing
    ''' block runs.
    ''' </summary>
    Private Sub Shutdown_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.Timers.ElapsedEventArgs)
        Try
            ' The flag is set first so a poll tick already running does not restart the poll timer
            ' when it finishes.
            _ShutingDown = True
            _lock.WaitOne()
            _PollTimer.Stop()
            While _ShutDownCount < 21
                EnableCoinAcceptor = False
                ExchangeInputAndOutputReports()
                _ShutDownCount += 1
            End While

            If _ShutDownCount > 20 Then
                ' A zero handle is treated as never opened.
                If HIDHandle <> 0 Then FileIOApiDeclarations.CloseHandle(HIDHandle)
                If ReadHandle <> 0 Then FileIOApiDeclarations.CloseHandle(ReadHandle)
                If WriteHandle <> 0 Then FileIOApiDeclarations.CloseHandle(WriteHandle)
                _HandleSet += 1
                MyDeviceManagement.StopReceivingDeviceNotifications(DeviceNotificationHandle)
                _Running = False
            End If

            _lock.ReleaseMutex()
        Catch ex As Exception
            _lock.ReleaseMutex()
        End Try

    End Sub

    Private Sub Startup()
        Try

            ' Replaces the Hid created with the field, so capabilities start empty.
            MyHID = New Hid()
            _PollTimer.Interval = 250
            AddHandler _PollTimer.Elapsed, AddressOf PollTimer_Tick
            _PollTimer.Start()
            _Running = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ReadAndWriteToDevice()
        Try

            If Not MyDeviceDetected Then
                ' Try to connect to the device.
                MyDeviceDetected = FindTheHid()
            Else
                ' Attempt to exchange Input and Output reports.
                ExchangeInputAndOutputReports()
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The timer is stopped at entry and restarted at exit, so ticks never overlap. The next tick
    ''' comes 250 ms after this one finishes, not on a fixed beat. The mutex covers a tick that was
    ''' already queued before the Stop.
    ''' </summary>
    Private Sub PollTimer_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.Timers.ElapsedEventArgs)
        Try
            _lock.WaitOne()
            _PollTimer.Stop()

            ReadAndWriteToDevice()

            'set the next tick
            If Not _ShutingDown Then
                _PollTimer.Start()
            End If
            _lock.ReleaseMutex()
        Catch ex As Exception
            _lock.ReleaseMutex()
        End Try

    End Sub


    ''' <summary>
    ''' Polling starts in the constructor. _Command starts at 0, so with normal logic the unit is
    ''' told intake is off until EnableCoinAcceptor is set.
    ''' </summary>
    Public Sub New(ByRef log As BookingLog)
        _Log = log
        Try
            Startup()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Returns at once. Shutdown happens on the timer thread, and Running turns False when it is
    ''' done.
    ''' </summary>
    Public Sub close()
        Try
            _ShutDownTimer.Interval = 100
            _ShutDownTimer.AutoReset = False
            AddHandler _ShutDownTimer.Elapsed, AddressOf Shutdown_Tick
            _ShutDownTimer.Enabled = True
        Catch ex As Exception
        End Try
    End Sub

    Public Shared Sub HandleException(ByVal moduleName As String, ByVal e As Exception)
        Try
            Dim massage As String = "Exception: " & e.Message & _
                         Chr(13) & Chr(10) & "Module: " & moduleName & _
                         Chr(13) & Chr(10) & "Method: " & e.TargetSite.Name

            Dim caption As String = "Unexpected Exception"
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Changes only bit 0 of _Command; other bits are kept. For example, from &amp;H0, enabling
    ''' gives &amp;H1 with normal logic and leaves &amp;H0 with reverse logic. _Running follows the
    ''' value, so Running reports intake state, not device presence.
    ''' </summary>
    WriteOnly Property EnableCoinAcceptor() As Boolean
        Set(ByVal value As Boolean)
            _Enabled = value
            If _Enabled Then
                If _ReverseLogic Then
                    _Command = _Command And Not &H1
                Else
                    _Command = _Command Or &H1
                End If
                _Running = True
            Else
                If _ReverseLogic Then
                    _Command = _Command Or &H1
                Else
                    _Command = _Command And Not &H1
                End If
                _Running = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' Changing this does not touch _Command. It takes effect on the next EnableCoinAcceptor
    ''' assignment.
    ''' </summary>
    Property ReverseEnableLogic() As Boolean
        Get
            ReverseEnableLogic = _ReverseLogic
        End Get
        Set(ByVal value As Boolean)
            _ReverseLogic = value
        End Set
    End Property

    ReadOnly Property Running() As Boolean
        Get
            Running = _Running
        End Get
    End Property

End Class
