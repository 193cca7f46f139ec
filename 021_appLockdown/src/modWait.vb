' Shows the frmWait progress dialog while long work runs, normally on a thread of its own with its
' own message loop. Each ProgressBarWait overload, ProgressBarWaitIndefinite and ShowWaitBox
' stores its progress source and message in module fields. StartWait then builds the form from
' whichever of those fields are set. The fields hold one dialog at a time and only CloseWait
' clears them, so each wait must be closed before the next starts, or stale sources carry over.
Imports Infragistics.Win.UltraWinProgressBar

Module modWait

	Private Wait As frmWait
    Private WithEvents _WaitImport As libLockdown.TFFileIOBase
    Private _WaitMessage As String
    Private WithEvents _WaitEntity As libLockdown.FinancialEntity
    Private WithEvents _WaitInvoice As libLockdown.Invoice
    Private _WaitIndefinite As Boolean = False
    Private WithEvents _IndefiniteTimer As New System.Windows.Forms.Timer
    Private _GoldenEagleImport As libLockdown.EagleIO
    Private _LANDAVELImport As libLockdown.AlriVoLANDAVELImport
    Private _TestForm As frmTest
    ''' <summary>
    ''' Read once, when the module is first used, so later changes to the option do not reach the
    ''' dialog.
    ''' </summary>
    Private _PostingRestrictionOverride As Boolean = libLockdown.Globals.GlobalSettings.UserOptions.PostingRestrictionOverride
    ''' <summary>
    ''' True only when the Mono runtime type is present. It selects showing the dialog on the
    ''' calling thread.
    ''' </summary>
    Private ReadOnly _OnCallingThread As Boolean = Type.GetType("Mono.Runtime") IsNot Nothing

    Public Sub ProgressBarWait(ByVal TestForm As frmTest, ByVal Message As String)

        _WaitMessage = Message
        _TestForm = TestForm
        ' Under Mono, StartWait has already run on this thread, so no wait thread is started.
        If ShownOnCallingThread() Then Exit Sub
        Dim t As New Threading.Thread(AddressOf StartWait)
        t.Start()
        ' Gives the wait thread only a head start, and Wait may still be Nothing afterwards. A
        ' CloseWait call in that gap returns without closing anything.
        Threading.Thread.Sleep(200)

    End Sub

    Private Sub ProgressBarWait(ByVal Import As libLockdown.EagleIO, ByVal Message As String)

        _WaitMessage = Message
        _GoldenEagleImport = Import
        If ShownOnCallingThread() Then Exit Sub
        Dim t As New Threading.Thread(AddressOf StartWait)
        t.Start()
        Threading.Thread.Sleep(200)

    End Sub

    Public Sub ProgressBarWait(ByVal Import As libLockdown.AlriVoLANDAVELImport, ByVal Message As String)

        _WaitMessage = Message
        _LANDAVELImport = Import
        If ShownOnCallingThread() Then Exit Sub
        Dim t As New Threading.Thread(AddressOf StartWait)
        t.Start()
        Threading.Thread.Sleep(200)

    End Sub

    Public Sub ProgressBarWait(ByVal Import As libLockdown.TFFileIOBase, ByVal Message As String)

        _WaitMessage = Message
        _WaitImport = Import
        If ShownOnCallingThread() Then Exit Sub
        Dim t As New Threading.Thread(AddressOf StartWait)
        t.Start()
        Threading.Thread.Sleep(200)

    End Sub

    Public Sub ProgressBarWait(ByVal Invoice As libLockdown.Invoice, ByVal Message As String)

        _WaitMessage = Message
        _WaitInvoice = Invoice
        If ShownOnCallingThread() Then Exit Sub
        Dim t As New Threading.Thread(AddressOf StartWait)
        t.Start()
        Threading.Thread.Sleep(200)

    End Sub

    Public Sub ProgressBarWait(ByVal Entity As libLockdown.FinancialEntity, ByVal Message As String)

        _WaitEntity = Entity
        _WaitMessage = Message
        If ShownOnCallingThread() Then Exit Sub
        Dim t As New Threading.Thread(AddressOf StartWait)
        t.Start()
        Threading.Thread.Sleep(200)

    End Sub

    Public Sub ProgressBarWaitIndefinite(ByVal Message As String)

        _WaitIndefinite = True
        _WaitMessage = Message
        If ShownOnCallingThread() Then Exit Sub
        Dim t As New Threading.Thread(AddressOf StartWait)
        t.Start()
        Threading.Thread.Sleep(200)

    End Sub

    Public Sub ShowWaitBox(ByVal Message As String)

        _WaitMessage = Message
        If ShownOnCallingThread() Then Exit Sub
        Dim t As New Threading.Thread(AddressOf StartWait)
        ' Unlike the ProgressBarWait overloads, this one waits until the wait thread has set the form.
        t.Start()
        ' Polls every 10 ms until StartWait publishes the form, so a CloseWait that follows will
        ' find it.
        Do While Wait Is Nothing
            Threading.Thread.Sleep(10)
        Loop

    End Sub

    Public Sub StartWait()

        Dim NewWait As New frmWait
        ' The handle is created here, on the wait thread, before the form is made visible to CloseWait.
        Dim WaitHandle As IntPtr = NewWait.Handle
        Wait = NewWait

        Dim DoProgress As Boolean

        ' Each source that is set is handed to the form and turns the progress bar on. A message
        ' alone leaves the bar hidden.
        If Not _WaitImport Is Nothing Then
            Wait.Import = _WaitImport
            DoProgress = True
        End If

        If Not _GoldenEagleImport Is Nothing Then
            Wait.EagleImport = _GoldenEagleImport
            DoProgress = True
        End If

        If Not _LANDAVELImport Is Nothing Then
            Wait.MAJMSImport = _LANDAVELImport
            DoProgress = True
        End If

        If Not _WaitEntity Is Nothing Then
            Wait.Entity(_PostingRestrictionOverride) = _WaitEntity
            DoProgress = True
        End If

        If Not _WaitInvoice Is Nothing Then
            Wait.Invoice = _WaitInvoice
            DoProgress = True
        End If

        If Not _TestForm Is Nothing Then
            Wait.TestForm = _TestForm
            DoProgress = True
        End If

        If Not _WaitMessage Is Nothing Then
            If _WaitMessage.Length > 0 Then
                Wait.Message = _WaitMessage
            End If
        End If

        If _WaitIndefinite Then
            ' Indefinite mode loops the bar: a 50 ms timer steps it from 0 up to 50 and then back
            ' to 0. One sweep takes 51 ticks, about 2.5 seconds.
            Wait.Progress.Maximum = 50
            DoProgress = True
            Wait.Progress.Text = ""
            _IndefiniteTimer.Interval = 50
            _IndefiniteTimer.Enabled = True
        Else
            Wait.Progress.Text = "[Formatted]"
        End If

        Wait.Progress.Visible = DoProgress

        ' Application.Run blocks the wait thread in the form's message loop until the form closes.
        ' Show returns at once, and the form then paints only when the calling thread lets it.
        If _OnCallingThread Then
            Wait.Show()
            Wait.Refresh()
        Else
            Windows.Forms.Application.Run(Wait)
        End If

    End Sub

    ''' <summary>
    ''' Under Mono, System.Drawing (libgdiplus with pango) is not thread-safe: a second thread drawing
    ''' text while the calling thread draws corrupts their font caches and the process aborts. There
    ''' the dialog is shown on the calling thread instead of its own (it paints when that thread lets
    ''' it), and this returns True.
    ''' </summary>
    Private Function ShownOnCallingThread() As Boolean
        If Not _OnCallingThread Then Return False
        StartWait()
        Return True
    End Function

    Public Sub CloseWait()

        If Wait Is Nothing Then Exit Sub

        ' Invoke runs KillMe on the thread that owns the form's handle, which is the wait thread.
        ' The form is disposed here only after that.
        Wait.Invoke(New System.EventHandler(AddressOf Wait.KillMe))
        Wait.Dispose()
        Wait = Nothing

        ' The progress sources, message and indefinite flag are cleared here, along with
        ' stopping the timer.
        _WaitImport = Nothing
        _GoldenEagleImport = Nothing
        _LANDAVELImport = Nothing
        _WaitInvoice = Nothing
        _TestForm = Nothing
        _WaitMessage = ""
        _WaitIndefinite = False
        _WaitEntity = Nothing
        _IndefiniteTimer.Enabled = False

    End Sub

    Private Sub _IndefiniteTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _IndefiniteTimer.Tick
        ' Wraps back to 0 after reaching Maximum, so the bar keeps cycling until CloseWait
        ' disables the timer.
        If Wait.Progress.Value < Wait.Progress.Maximum Then
            Wait.Progress.Value += 1
        Else
            Wait.Progress.Value = 0
        End If
    End Sub

End Module
