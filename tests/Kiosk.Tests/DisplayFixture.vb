''' <summary>
''' Windows Forms under Mono needs an X display. Without one (DISPLAY unset) this starts Xvfb on a
''' free display number for the tests of the class and stops it afterwards.
''' </summary>
Public Class DisplayFixture
    Implements IDisposable

    Private _Xvfb As Process
    Private _Number As Integer

    Public Sub New()
        If Not String.IsNullOrEmpty(Environment.GetEnvironmentVariable("DISPLAY")) Then Exit Sub
        Dim Number As Integer = 90
        While File.Exists("/tmp/.X" & Number & "-lock")
            Number += 1
        End While
        _Number = Number
        _Xvfb = Process.Start(New ProcessStartInfo("Xvfb", ":" & Number & " -screen 0 1024x768x24 -nolisten tcp") With {.UseShellExecute = False})
        For i As Integer = 1 To 50
            If File.Exists("/tmp/.X11-unix/X" & Number) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Environment.SetEnvironmentVariable("DISPLAY", ":" & Number)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If _Xvfb Is Nothing Then Exit Sub
        If Not _Xvfb.HasExited Then _Xvfb.Kill()
        ' A killed Xvfb leaves its lock and socket behind.
        File.Delete("/tmp/.X" & _Number & "-lock")
        File.Delete("/tmp/.X11-unix/X" & _Number)
    End Sub
End Class
