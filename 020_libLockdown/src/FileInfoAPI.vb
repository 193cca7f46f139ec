' Declares Windows shell and user32 interop for fetching file and folder icons. GetPathIcon wraps
' it by filling an SHFILEINFO record through SHGetFileInfo and turning the returned icon handle
' into a System.Drawing.Icon.
Imports System.Runtime.InteropServices
Imports System.Drawing
Imports System.ComponentModel
Imports System.Windows.Forms

Public Class FileInfoAPI
    <StructLayout(LayoutKind.Sequential)> Structure SHFILEINFO
        Public hIcon As IntPtr
        Public iIcon As Integer
        Public dwAttributes As UInteger

        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)>
        Public szDisplayName As String

        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=80)>
        Public szTypeName As String

        ''' <summary>
        ''' The Boolean is ignored. It exists only so the structure can declare a constructor that
        ''' sets both strings to empty instead of Nothing.
        ''' </summary>
        Public Sub New(ByVal b As Boolean)
            hIcon = IntPtr.Zero
            iIcon = 0
            dwAttributes = 0
            szDisplayName = ""
            szTypeName = ""
        End Sub
    End Structure

    ''' <summary>
    ''' Some members share a value: ExtraLargeIcon with OpenIcon, and UseFileAttributes with
    ''' Directory. Converting a value back to its name is therefore ambiguous.
    ''' </summary>
    Public Enum SHGFI
        Icon = &H100
        DisplayName = &H200
        Typename = &H400
        SysIconIndex = &H4000
        SmallIcon = &H1
        LargeIcon = &H0
        ShellIcon = &H4
        ExtraLargeIcon = &H2
        OpenIcon = &H2
        UseFileAttributes = &H10
        Directory = &H10
    End Enum

    Public Declare Auto Function SHGetFileInfo Lib "Shell32.dll" (pszPath As String, dwFileAttributes As UInteger,
             ByRef psfi As SHFILEINFO, cbfileInfo As UInteger, uFlags As SHGFI) As Integer

    Public Declare Auto Function DestroyIcon Lib "User32.dll" (hIcon As IntPtr) As Integer

    ' https://msdn.microsoft.com/en-us/library/windows/desktop/ms763904(v=vs.85).aspx
    Public Declare Auto Function SHGetImageList Lib "Shell32.dll" Alias "#727" (ByVal iImageList As Integer, ByRef riid As Guid, ByRef ppv As ImageList) As Integer

    Public Shared Function GetPathIcon(path As String, isDirectory As Boolean) As Icon
        Dim shinfo As SHFILEINFO = New SHFILEINFO()
        Dim attr As SHGFI = SHGFI.Icon Or SHGFI.LargeIcon Or SHGFI.SysIconIndex Or SHGFI.UseFileAttributes Or SHGFI.DisplayName Or SHGFI.Typename

        ' With UseFileAttributes in the flags, the shell works from the passed attributes and the
        ' path's name without reading the file, so the path need not exist. For a directory the
        ' attribute is &H10. Icon.FromHandle does not take ownership of hIcon; DestroyIcon frees
        ' it.
        SHGetFileInfo(path, IIf(isDirectory, SHGFI.UseFileAttributes, 256), shinfo, Marshal.SizeOf(shinfo), attr)
        Return Icon.FromHandle(shinfo.hIcon)
    End Function
End Class
