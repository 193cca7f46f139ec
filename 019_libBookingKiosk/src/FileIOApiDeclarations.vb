' Declares the kernel32 calls and constants used to open a HID device path, read and write its
' reports, and cancel a pending read. Handles pass as Int32, and CreateFile returns
' INVALID_HANDLE_VALUE (-1) on failure, so callers compare against that constant before using the
' handle.
Imports System.Runtime.InteropServices

''' <summary>kernel32 file functions that the HID coin acceptor opens, reads and writes the device with.</summary>
Public Class FileIOApiDeclarations
    Public Const FILE_FLAG_OVERLAPPED As Int32 = &H40000000
    Public Const FILE_SHARE_READ As Int32 = &H1
    Public Const FILE_SHARE_WRITE As Int32 = &H2
    ''' <summary>
    ''' GENERIC_READ is UInt32 because &amp;H80000000 is larger than Int32.MaxValue; it is Or-ed
    ''' with GENERIC_WRITE to get read-write access.
    ''' </summary>
    Public Const GENERIC_READ As UInt32 = &H80000000UI
    Public Const GENERIC_WRITE As UInt32 = &H40000000UI
    Public Const INVALID_HANDLE_VALUE As Int32 = -1
    Public Const OPEN_EXISTING As Int32 = 3

    <StructLayout(LayoutKind.Sequential)> _
    Public Structure SECURITY_ATTRIBUTES
        Dim nLength As Int32
        Dim lpSecurityDescriptor As Int32
        Dim bInheritHandle As Int32
    End Structure

    ''' <summary>
    ''' CancelIo cancels only I/O that the calling thread started on the handle, so it must run on
    ''' the thread that issued the ReadFile.
    ''' </summary>
    <DllImport("kernel32.dll", SetLastError:=True)> _
    Public Shared Function CancelIo(ByVal hFile As Int32) As Boolean
    End Function

    <DllImport("kernel32.dll", SetLastError:=True)> _
    Public Shared Function CloseHandle(ByVal hObject As Int32) As Boolean
    End Function

    <DllImport("kernel32.dll", SetLastError:=True, CharSet:=CharSet.Auto)> _
    Public Shared Function CreateFile(ByVal lpFileName As String, ByVal dwDesiredAccess As UInt32, ByVal dwShareMode As Int32, ByRef lpSecurityAttributes As SECURITY_ATTRIBUTES, ByVal dwCreationDisposition As Int32, ByVal dwFlagsAndAttributes As Int32, ByVal hTemplateFile As Int32) As Int32
    End Function

    ''' <summary>
    ''' lpBuffer is an IntPtr so that an overlapped read can fill unmanaged memory, which stays in
    ''' place after the call returns.
    ''' </summary>
    <DllImport("kernel32.dll", SetLastError:=True)> _
    Public Shared Function ReadFile(ByVal hFile As Int32, ByVal lpBuffer As IntPtr, ByVal nNumberOfBytesToRead As Int32, ByRef lpNumberOfBytesRead As Int32, ByVal lpOverlapped As IntPtr) As Boolean
    End Function

    <DllImport("kernel32.dll", SetLastError:=True)> _
    Public Shared Function WriteFile(ByVal hFile As Int32, ByVal lpBuffer() As Byte, ByVal nNumberOfBytesToWrite As Int32, ByRef lpNumberOfBytesWritten As Int32, ByVal lpOverlapped As IntPtr) As Boolean
    End Function
End Class
