' Declares the hid.dll calls and structures used to get the HID interface GUID, a device's
' attributes and capabilities, flush its input queue, and move feature reports. Getting
' capabilities takes three steps in order: HidD_GetPreparsedData, then HidP_GetCaps on that data,
' then HidD_FreePreparsedData.
Imports System.Runtime.InteropServices

''' <summary>hid.dll functions and structures that find the HID coin acceptor and learn its report sizes.</summary>
Public Class HidApiDeclarations
    ''' <summary>
    ''' HidP_GetCaps returns this status on success, which is why its return type is Int32 rather
    ''' than Boolean.
    ''' </summary>
    Public Const HIDP_STATUS_SUCCESS As Int32 = &H110000

    <StructLayout(LayoutKind.Sequential)> _
    Public Structure HIDD_ATTRIBUTES
        ''' <summary>
        ''' Size must be set to the structure's marshalled size before HidD_GetAttributes is called.
        ''' </summary>
        Dim Size As Int32
        Dim VendorID As Int16
        Dim ProductID As Int16
        Dim VersionNumber As Int16
    End Structure

    <StructLayout(LayoutKind.Sequential)> _
    Public Structure HIDP_CAPS
        ''' <summary>
        ''' These native unsigned shorts are declared Int16, so usages and lengths above &amp;H7FFF
        ''' read as negative numbers.
        ''' </summary>
        Dim Usage As Int16
        Dim UsagePage As Int16
        Dim InputReportByteLength As Int16
        Dim OutputReportByteLength As Int16
        Dim FeatureReportByteLength As Int16
        ''' <summary>
        ''' Reserved takes 17 Int16 slots so that the counts after it land at their native offsets.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=17)> Dim Reserved() As Int16
        Dim NumberLinkCollectionNodes As Int16
        Dim NumberInputButtonCaps As Int16
        Dim NumberInputValueCaps As Int16
        Dim NumberInputDataIndices As Int16
        Dim NumberOutputButtonCaps As Int16
        Dim NumberOutputValueCaps As Int16
        Dim NumberOutputDataIndices As Int16
        Dim NumberFeatureButtonCaps As Int16
        Dim NumberFeatureValueCaps As Int16
        Dim NumberFeatureDataIndices As Int16
    End Structure

    <DllImport("hid.dll", SetLastError:=True)> _
    Public Shared Function HidD_FlushQueue(ByVal HidDeviceObject As Int32) As Boolean
    End Function

    <DllImport("hid.dll", SetLastError:=True)> _
    Public Shared Function HidD_FreePreparsedData(ByRef PreparsedData As IntPtr) As Boolean
    End Function

    <DllImport("hid.dll", SetLastError:=True)> _
    Public Shared Function HidD_GetAttributes(ByVal HidDeviceObject As Int32, ByRef Attributes As HIDD_ATTRIBUTES) As Boolean
    End Function

    <DllImport("hid.dll", SetLastError:=True)> _
    Public Shared Function HidD_GetFeature(ByVal HidDeviceObject As Int32, ByVal lpReportBuffer() As Byte, ByVal ReportBufferLength As Int32) As Boolean
    End Function

    ''' <summary>
    ''' Gives the device interface class GUID that HID device paths are enumerated under.
    ''' </summary>
    <DllImport("hid.dll", SetLastError:=True)> _
    Public Shared Sub HidD_GetHidGuid(ByRef HidGuid As System.Guid)
    End Sub

    <DllImport("hid.dll", SetLastError:=True)> _
    Public Shared Function HidD_GetPreparsedData(ByVal HidDeviceObject As Int32, ByRef PreparsedData As IntPtr) As Boolean
    End Function

    <DllImport("hid.dll", SetLastError:=True)> _
    Public Shared Function HidD_SetFeature(ByVal HidDeviceObject As Int32, ByVal lpReportBuffer() As Byte, ByVal ReportBufferLength As Int32) As Boolean
    End Function

    <DllImport("hid.dll", SetLastError:=True)> _
    Public Shared Function HidP_GetCaps(ByVal PreparsedData As IntPtr, ByRef Capabilities As HIDP_CAPS) As Int32
    End Function
End Class
