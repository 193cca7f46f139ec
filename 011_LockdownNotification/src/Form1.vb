Imports System.Threading
Imports System.IO

Public Class Form1

    Private Delegate Sub DelInvokeShutdown()

    Public Shared Sub Main()
        Application.Run(Form1)
    End Sub

    'Constructor for the Form1 class, 
    'sets properties of Form1 upon startup
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        'Sets Form1 not to show in the task bar
        Me.ShowInTaskbar = False
    End Sub

    'Sets up file system watchers for various events, sets timer to timer data
    'hides the form, the icon is shown, and the form does not see any frame
    Private WithEvents _StatusWatcher As System.IO.FileSystemWatcher
    Private WithEvents _DoneWatcher As System.IO.FileSystemWatcher
    Private WithEvents _FinishTimer As System.Timers.Timer

    Private Sub Form1_Paint(sender As Object, e As PaintEventArgs) Handles MyBase.Paint
        Me.Hide()

        _StatusWatcher = New System.IO.FileSystemWatcher(Application.StartupPath, "UpgradeStatus.txt")
        ' Only content writes raise Changed; one save may raise several events, repeating the
        ' balloon.
        _StatusWatcher.NotifyFilter = IO.NotifyFilters.LastWrite
        _StatusWatcher.EnableRaisingEvents = True

        _DoneWatcher = New System.IO.FileSystemWatcher(Application.StartupPath, "UpgradeDone.txt")
        _DoneWatcher.NotifyFilter = IO.NotifyFilters.LastWrite
        _DoneWatcher.EnableRaisingEvents = True

        _FinishTimer = New System.Timers.Timer
        _FinishTimer.Interval = 15000

        notMessage.Visible = True
    End Sub

    'Opens the text file for the status watcher to show updates for Lockdown status
    'starts notification for new status
    Private Sub StatusWatcher_event(ByVal sender As Object, ByVal e As System.EventArgs) Handles _StatusWatcher.Changed
        ' FileShare.Write lets the upgrader keep the file open for writing while this handler
        ' reads it.
        Dim tfFileStream As New FileStream(Application.StartupPath & "\UpgradeStatus.txt", IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Write)
        Dim tfStatusReader As New System.IO.StreamReader(tfFileStream)
        Dim CurrentStatus As String

        CurrentStatus = tfStatusReader.ReadLine
        ' ReadLine returns Nothing for an empty file; blank lines are skipped too, so only
        ' non-empty first lines reach the balloon.
        If CurrentStatus IsNot Nothing Then
            If CurrentStatus <> "" Then
                notMessage.BalloonTipText = CurrentStatus
                notMessage.ShowBalloonTip(55000)
            End If
        End If
        ' Closing the reader also closes the underlying FileStream.
        tfStatusReader.Close()
    End Sub

    'When the upgrade is done the finish timer is started and
    'a completion notification is shown
    Private Sub DoneWatcher_event(ByVal sender As Object, ByVal e As System.EventArgs) Handles _DoneWatcher.Changed
        ' Starts the 15000 ms countdown; the first Elapsed closes the form.
        _FinishTimer.Enabled = True
        notMessage.BalloonTipText = "Upgrade complete you may now use Lockdown"
        notMessage.ShowBalloonTip(55000)
    End Sub

    'Terminates the program's form
    Private Sub shutdown()
        Me.Close()
    End Sub

    'closes the notification bar and triggers the shutdown for the program
    Private Sub timFinishTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _FinishTimer.Elapsed
        notMessage.Visible = False
        Dim DelegateShutdown As New DelInvokeShutdown(AddressOf shutdown)
        ' Elapsed runs on a thread-pool thread because no SynchronizingObject is set, so Close
        ' must be marshalled onto the form's UI thread through Invoke.
        Me.Invoke(DelegateShutdown)
    End Sub

End Class
