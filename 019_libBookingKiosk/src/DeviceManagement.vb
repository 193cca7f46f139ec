' Lists present devices of an interface class through setupapi and matches WM_DEVICECHANGE
' broadcasts against a known device path. FindDeviceFromGuid fills a caller-sized array with
' device paths; a path from it is what DeviceNameMatch later compares with the name carried in an
' arrival or removal message. StopReceivingDeviceNotifications releases a handle from registering
' for those messages.
Imports System.Runtime.InteropServices

''' <summary>Finds devices of an interface class (setupapi) and recognises their arrival and removal messages.</summary>
Public Class DeviceManagement
    ''' <summary>
    ''' Compared with the device-type field at offset 4 of a broadcast header; other device types
    ''' are not parsed.
    ''' </summary>
    Private Const DBT_DEVTYP_DEVICEINTERFACE As Int32 = 5
    Private Const DIGCF_PRESENT As Int32 = &H2
    ''' <summary>
    ''' Combined with DIGCF_PRESENT: only connected devices, and the GUID is read as an interface
    ''' class rather than a setup class.
    ''' </summary>
    Private Const DIGCF_DEVICEINTERFACE As Int32 = &H10

    ''' <summary>
    ''' Field order and sizes must match the native structure; cbSize is set from Marshal.SizeOf
    ''' before each call.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
    Private Structure SP_DEVICE_INTERFACE_DATA
        Dim cbSize As Int32
        Dim InterfaceClassGuid As System.Guid
        Dim Flags As Int32
        Dim Reserved As IntPtr
    End Structure

    <DllImport("setupapi.dll", SetLastError:=True)> _
    Private Shared Function SetupDiGetClassDevs(ByRef ClassGuid As System.Guid, ByVal Enumerator As IntPtr, ByVal hwndParent As IntPtr, ByVal Flags As Int32) As IntPtr
    End Function

    <DllImport("setupapi.dll", SetLastError:=True)> _
    Private Shared Function SetupDiEnumDeviceInterfaces(ByVal DeviceInfoSet As IntPtr, ByVal DeviceInfoData As IntPtr, ByRef InterfaceClassGuid As System.Guid, ByVal MemberIndex As Int32, ByRef DeviceInterfaceData As SP_DEVICE_INTERFACE_DATA) As Boolean
    End Function

    <DllImport("setupapi.dll", SetLastError:=True, CharSet:=CharSet.Auto)> _
    Private Shared Function SetupDiGetDeviceInterfaceDetail(ByVal DeviceInfoSet As IntPtr, ByRef DeviceInterfaceData As SP_DEVICE_INTERFACE_DATA, ByVal DeviceInterfaceDetailData As IntPtr, ByVal DeviceInterfaceDetailDataSize As Int32, ByRef RequiredSize As Int32, ByVal DeviceInfoData As IntPtr) As Boolean
    End Function

    <DllImport("setupapi.dll", SetLastError:=True)> _
    Private Shared Function SetupDiDestroyDeviceInfoList(ByVal DeviceInfoSet As IntPtr) As Boolean
    End Function

    <DllImport("user32.dll", SetLastError:=True)> _
    Private Shared Function UnregisterDeviceNotification(ByVal Handle As IntPtr) As Boolean
    End Function

    ''' <summary>Fills devicePathName with the paths of the present devices of the class; True if any.</summary>
    Public Function FindDeviceFromGuid(ByVal myGuid As System.Guid, ByRef devicePathName() As String) As Boolean
        Dim DeviceInfoSet As IntPtr = SetupDiGetClassDevs(myGuid, IntPtr.Zero, IntPtr.Zero, DIGCF_PRESENT Or DIGCF_DEVICEINTERFACE)
        Dim Found As Boolean = False
        Try
            Dim MemberIndex As Integer = 0
            ' The caller's array caps the count: extra devices are ignored, an empty array skips
            ' the loop and returns False, and a Nothing array throws.
            Do While MemberIndex <= devicePathName.GetUpperBound(0)
                Dim InterfaceData As New SP_DEVICE_INTERFACE_DATA
                InterfaceData.cbSize = Marshal.SizeOf(InterfaceData)
                ' Fails once MemberIndex passes the last interface, ending the scan early.
                If Not SetupDiEnumDeviceInterfaces(DeviceInfoSet, IntPtr.Zero, myGuid, MemberIndex, InterfaceData) Then Exit Do
                Dim BufferSize As Int32 = 0
                ' Sizing call with no buffer: it fails by design but writes the needed byte count
                ' into BufferSize, so its result is ignored.
                SetupDiGetDeviceInterfaceDetail(DeviceInfoSet, InterfaceData, IntPtr.Zero, 0, BufferSize, IntPtr.Zero)
                Dim DetailData As IntPtr = Marshal.AllocHGlobal(BufferSize)
                Try
                    ' cbSize of SP_DEVICE_INTERFACE_DETAIL_DATA: 8 on 64-bit, 4 + one character on 32-bit.
                    Marshal.WriteInt32(DetailData, If(IntPtr.Size = 8, 8, 4 + Marshal.SystemDefaultCharSize))
                    ' Slots whose detail call fails keep their previous contents and do not set
                    ' Found.
                    If SetupDiGetDeviceInterfaceDetail(DeviceInfoSet, InterfaceData, DetailData, BufferSize, BufferSize, IntPtr.Zero) Then
                        ' The path string starts right after the 4-byte cbSize field of the detail
                        ' structure.
                        devicePathName(MemberIndex) = Marshal.PtrToStringAuto(New IntPtr(DetailData.ToInt64 + 4))
                        Found = True
                    End If
                Finally
                    Marshal.FreeHGlobal(DetailData)
                End Try
                MemberIndex += 1
            Loop
        Finally
            ' The device information list is released even if reading a path throws.
            SetupDiDestroyDeviceInfoList(DeviceInfoSet)
        End Try
        Return Found
    End Function

    ''' <summary>True when a WM_DEVICECHANGE message names the device at mydevicePathName.</summary>
    Public Function DeviceNameMatch(ByVal m As System.Windows.Forms.Message, ByVal mydevicePathName As String) As Boolean
        ' Messages without a payload, such as a bare device-change notice, cannot name a device.
        If m.LParam = IntPtr.Zero OrElse mydevicePathName Is Nothing Then Return False
        ' DEV_BROADCAST_HDR: size, device type, reserved; an interface adds its class GUID and name.
        Dim Size As Int32 = Marshal.ReadInt32(m.LParam, 0)
        If Marshal.ReadInt32(m.LParam, 4) <> DBT_DEVTYP_DEVICEINTERFACE Then Return False
        ' 28 bytes are the 12-byte header plus the 16-byte class GUID; the rest is UTF-16 name,
        ' e.g. Size 128 gives (128 - 28) \ 2 = 50 characters, trailing nulls trimmed below.
        Dim NameChars As Integer = (Size - 28) \ 2
        Dim DeviceName As String = Marshal.PtrToStringUni(New IntPtr(m.LParam.ToInt64 + 28), NameChars).TrimEnd(Chr(0))
        ' Case-insensitive, since the path in a message and the one from setupapi may differ in
        ' letter case.
        Return String.Compare(DeviceName, mydevicePathName, True) = 0
    End Function

    Public Sub StopReceivingDeviceNotifications(ByVal deviceNotificationHandle As IntPtr)
        ' A zero handle means nothing was registered, so the call is skipped.
        If deviceNotificationHandle <> IntPtr.Zero Then UnregisterDeviceNotification(deviceNotificationHandle)
    End Sub
End Class
