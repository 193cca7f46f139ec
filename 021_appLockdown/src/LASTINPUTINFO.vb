Imports System.Runtime.InteropServices

''' <summary>
''' The user32 GetLastInputInfo structure (Form1.GetLastInputInfo): cbSize is set to the size of
''' the structure before the call; dwTime is the tick count of the last input.
''' </summary>
<StructLayout(LayoutKind.Sequential)>
Public Structure LASTINPUTINFO
    Public cbSize As UInteger
    Public dwTime As UInteger
End Structure
