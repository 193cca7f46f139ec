' Wraps one HID device's capability query and its four report exchanges. Input reports use an
' overlapped ReadFile with a timeout, output reports use WriteFile, and feature reports go both
' ways through hid.dll. GetDeviceCapabilities fills in the report byte lengths that callers size
' their buffers from. InputReport.Read clears the caller's myDeviceDetected flag when no report
' arrives in time.
Imports System.Runtime.InteropServices

''' <summary>
''' One HID device: its attributes and capabilities, and the reports exchanged with it. Input
''' reports are read on the overlapped read handle and given up after a few seconds.
''' </summary>
Public Class Hid
    Public DeviceAttributes As HidApiDeclarations.HIDD_ATTRIBUTES
    Public Capabilities As HidApiDeclarations.HIDP_CAPS

    Private Const ReadTimeout As Integer = 3000

    ''' <summary>
    ''' If the preparsed data can't be obtained, the returned HIDP_CAPS is all zeros and Reserved is
    ''' left Nothing. The preparsed data is freed at once because HidP_GetCaps has already filled
    ''' Caps from it.
    ''' </summary>
    Public Function GetDeviceCapabilities(ByVal hidHandle As Int32) As HidApiDeclarations.HIDP_CAPS
        Dim PreparsedData As IntPtr = IntPtr.Zero
        Dim Caps As New HidApiDeclarations.HIDP_CAPS
        If HidApiDeclarations.HidD_GetPreparsedData(hidHandle, PreparsedData) Then
            HidApiDeclarations.HidP_GetCaps(PreparsedData, Caps)
            HidApiDeclarations.HidD_FreePreparsedData(PreparsedData)
        End If
        Return Caps
    End Function

    ''' <summary>The usage page and usage as text, e.g. "Usage page 0x1, usage 0x6".</summary>
    Public Function GetHIDUsage(ByVal Caps As HidApiDeclarations.HIDP_CAPS) As String
        ' Hex of an Int16 gives its 16-bit pattern, so a usage page stored as -256 prints as FF00.
        Return "Usage page 0x" & Hex(Caps.UsagePage) & ", usage 0x" & Hex(Caps.Usage)
    End Function

    Public Function FlushQueue(ByVal hidHandle As Int32) As Boolean
        Return HidApiDeclarations.HidD_FlushQueue(hidHandle)
    End Function

    Public Class InputReport
        Public Sub Read(ByVal readHandle As Int32, ByVal hidHandle As Int32, ByVal writeHandle As Int32, ByRef myDeviceDetected As Boolean, ByRef readBuffer() As Byte, ByRef success As Boolean)
            success = False
            ' The overlapped structure and the buffer stay in unmanaged memory until the read ends.
            Dim OverlappedSize As Integer = 3 * IntPtr.Size + 8
            Dim Overlapped As IntPtr = Marshal.AllocHGlobal(OverlappedSize)
            Dim Buffer As IntPtr = Marshal.AllocHGlobal(readBuffer.Length)
            Dim Done As New Threading.ManualResetEvent(False)
            Try
                ' Zeroing sets the file offset to 0 and clears the status fields before the read
                ' is issued.
                For i As Integer = 0 To OverlappedSize - 1
                    Marshal.WriteByte(Overlapped, i, 0)
                Next
                Marshal.WriteIntPtr(Overlapped, 2 * IntPtr.Size + 8, Done.SafeWaitHandle.DangerousGetHandle)
                Dim BytesRead As Int32
                ' The return value is not checked; completion is known only through the event,
                ' which is signalled when the read ends.
                FileIOApiDeclarations.ReadFile(readHandle, Buffer, readBuffer.Length, BytesRead, Overlapped)
                If Done.WaitOne(ReadTimeout) Then
                    Marshal.Copy(Buffer, readBuffer, 0, readBuffer.Length)
                    success = True
                Else
                    FileIOApiDeclarations.CancelIo(readHandle)
                    ' Waits a second time for the cancelled read to finish, so the kernel is no
                    ' longer writing to Buffer or Overlapped when Finally frees them.
                    Done.WaitOne(ReadTimeout)
                    myDeviceDetected = False
                End If
            Finally
                Marshal.FreeHGlobal(Buffer)
                Marshal.FreeHGlobal(Overlapped)
                Done.Close()
            End Try
        End Sub
    End Class

    Public Class OutputReport
        Public Function Write(ByVal reportBuffer() As Byte, ByVal deviceHandle As Int32) As Boolean
            Dim BytesWritten As Int32
            ' The buffer is expected to hold OutputReportByteLength bytes, with the report ID in
            ' byte 0.
            Return FileIOApiDeclarations.WriteFile(deviceHandle, reportBuffer, reportBuffer.Length, BytesWritten, IntPtr.Zero)
        End Function
    End Class

    Public Class InFeatureReport
        Public Sub Read(ByVal readHandle As Int32, ByVal hidHandle As Int32, ByVal writeHandle As Int32, ByRef myDeviceDetected As Boolean, ByRef readBuffer() As Byte, ByRef success As Boolean)
            ' The byte array is pinned during the call, so HidD_GetFeature writes the report
            ' straight into readBuffer. Byte 0 must hold the ID of the report to fetch.
            success = HidApiDeclarations.HidD_GetFeature(hidHandle, readBuffer, readBuffer.Length)
        End Sub
    End Class

    Public Class OutFeatureReport
        Public Function Write(ByVal reportBuffer() As Byte, ByVal deviceHandle As Int32) As Boolean
            Return HidApiDeclarations.HidD_SetFeature(deviceHandle, reportBuffer, reportBuffer.Length)
        End Function
    End Class
End Class
