Imports System.Runtime.InteropServices
''' <summary>
''' Wraps the winmm PlaySound call so callers can play a wave file by path.
''' </summary>
Module modSound

    Enum SoundFlags
        SND_SYNC = &H0 'play synchronously (default)
        SND_ASYNC = &H1 'play asynchronously
        SND_NODEFAULT = &H2 'silence (!default) if sound is not found

        ' most of the flags listed below aren't required as
        ' distinct parameters in Visual Basic
        SND_MEMORY = &H4 'pszSound points to a memory file
        SND_LOOP = &H8 'loop the sound-until next sndPlaySound
        SND_NOSTOP = &H10 'don't stop any currently playing sound
        SND_PURGE = &H40 'stop sounds of specified sound class
        SND_APPLICATION = &H80 'sound is application specific

        SND_NOWAIT = &H2000 'don't wait if sound driver is busy
        SND_ALIAS = &H10000 ' pszSound is a SystemSound enumeration
        SND_FILENAME = &H20000 'pszSound is the name of a sound file
        SND_RESOURCE = &H40004 'Not supported.
    End Enum

    ''' <summary>
    ''' VBByRefStr passes the String as a native string pointer, which is what SND_FILENAME expects.
    ''' </summary>
    Declare Auto Function PlaySound Lib "winmm.dll" (<MarshalAsAttribute(UnmanagedType.VBByRefStr)> ByRef pszSound As String, ByVal hmod As IntPtr, ByVal fdwSound As Integer) As Boolean

    Declare Auto Function PlaySound Lib "winmm.dll" (ByVal pszSound() As Byte, ByVal hmod As IntPtr, ByVal fdwSound As SoundFlags) As Boolean


    Public Sub Play(ByVal strFileName As String)
        ' SND_ASYNC returns at once, so a later Play replaces the sound still playing.
        ' SND_FILENAME makes the string a file path.
        PlaySound(strFileName, IntPtr.Zero, SoundFlags.SND_ASYNC Or SoundFlags.SND_FILENAME)

    End Sub

End Module
