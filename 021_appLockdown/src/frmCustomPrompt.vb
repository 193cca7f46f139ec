''' <summary>
''' Shows a prompt with a message and up to three captioned buttons, and reports which one the user
''' picked. The caller builds it, optionally through the constructor that sets a timeout and default
''' answer, then sets the text, button and title properties before showing it. A button click stores
''' its option in SelectedOption and closes the dialog with OK. The timer also closes with OK, which
''' leaves the default answer in place. On load, the outer buttons move inward when only the middle
''' button is hidden.
''' </summary>
Public Class frmCustomPrompt
    Public Enum CustomOptions
        None = 0
        Option1 = 1
        Option2 = 2
        Option3 = 3
    End Enum
    ''' <summary>
    ''' Callers read this after the dialog closes. It starts as None, or as the constructor's
    ''' default, and only a button click changes it.
    ''' </summary>
    Private _SelectedOption As CustomOptions = CustomOptions.None
    Public ReadOnly Property SelectedOption As CustomOptions
        Get
            Return _SelectedOption
        End Get
    End Property

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = My.Resources.LockIcon
    End Sub
    Public Sub New(TimeoutInterval As Integer, DefaultResponse As CustomOptions)

        ' Runs the designer setup first so that timTimeout exists before its interval is assigned.
        Me.New()
        timTimeout.Interval = TimeoutInterval
        _SelectedOption = DefaultResponse

    End Sub
    Public Property MessageText As String
        Get
            Return lblMessageText.Text
        End Get
        Set(value As String)
            lblMessageText.Text = value
        End Set
    End Property
    Public Property Button1Text As String
        Get
            Return btnCustom1.Text
        End Get
        Set(value As String)
            btnCustom1.Text = value
            ' An empty caption hides the button. The Load handler relies on this visibility to
            ' decide whether to re-center the outer buttons.
            If Not btnCustom1.Text = String.Empty Then
                btnCustom1.Visible = True
            Else
                btnCustom1.Visible = False
            End If

        End Set
    End Property
    Public Property Button1Image
        Get
            Return btnCustom1.Appearance.Image
        End Get
        Set(value)
            ' A failed image assignment is written to the event log instead of thrown, so the
            ' prompt still opens with whatever image the button had.
            Try
                btnCustom1.Appearance.Image = value
            Catch ex As Exception
                EventLogEntry(Me.GetType, "Error loading resource. " & ex.Message, libLockdown.EventLogType.Error)
            End Try
        End Set
    End Property
    Public Property Button2Text As String
        Get
            Return btnCustom2.Text
        End Get
        Set(value As String)
            btnCustom2.Text = value
            If Not btnCustom2.Text = String.Empty Then
                btnCustom2.Visible = True
            Else
                btnCustom2.Visible = False
            End If

        End Set
    End Property
    Public Property Button2Image
        Get
            Return btnCustom2.Appearance.Image
        End Get
        Set(value)
            Try
                btnCustom2.Appearance.Image = value
            Catch ex As Exception
                EventLogEntry(Me.GetType, "Error loading resource. " & ex.Message, libLockdown.EventLogType.Error)
            End Try
        End Set
    End Property
    Public Property Button3Text As String
        Get
            Return btnCustom3.Text
        End Get
        Set(value As String)
            btnCustom3.Text = value
            If Not btnCustom3.Text = String.Empty Then
                btnCustom3.Visible = True
            Else
                btnCustom3.Visible = False
            End If

        End Set
    End Property
    Public Property Button3Image
        Get
            Return btnCustom3.Appearance.Image
        End Get
        Set(value)
            Try
                btnCustom3.Appearance.Image = value
            Catch ex As Exception
                EventLogEntry(Me.GetType, "Error loading resource. " & ex.Message, libLockdown.EventLogType.Error)
            End Try
        End Set
    End Property
    Public Property FormTitle As String
        Get
            Return Me.Text
        End Get
        Set(value As String)
            Me.Text = value
        End Set
    End Property
    Private Sub btnCustom1_Click(sender As Object, e As EventArgs) Handles btnCustom1.Click
        _SelectedOption = CustomOptions.Option1
        ' Setting DialogResult closes a dialog shown modally, so the caller gets OK together with
        ' Option1.
        DialogResult = DialogResult.OK
    End Sub
    Private Sub btnCustom2_Click(sender As Object, e As EventArgs) Handles btnCustom2.Click
        _SelectedOption = CustomOptions.Option2
        DialogResult = DialogResult.OK
    End Sub
    Private Sub btnCustom3_Click(sender As Object, e As EventArgs) Handles btnCustom3.Click
        _SelectedOption = CustomOptions.Option3
        DialogResult = DialogResult.OK
    End Sub
    Private Sub timTimeout_Tick(sender As Object, e As EventArgs) Handles timTimeout.Tick
        ' A timeout also returns OK. SelectedOption then still holds the default response, so
        ' callers can tell only by that value which path closed the form.
        DialogResult = DialogResult.OK
    End Sub
    Private Sub frmCustomPrompt_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' An interval of 1 ms or less leaves the timer stopped, so the prompt waits for a click.
        ' Starting it on Shown rather than Load counts the time from when the form is displayed.
        If timTimeout.Interval > 1 Then
            timTimeout.Start()
        End If
    End Sub
    Private Sub frmCustomPrompt_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' This applies only when buttons 1 and 3 are visible and 2 is hidden. With btnCustom2 100
        ' px wide, btnCustom1 moves 50 px right and btnCustom3 50 px left, closing the gap around
        ' the centre.
        If Not btnCustom2.Visible Then
            If btnCustom1.Visible AndAlso btnCustom3.Visible Then
                btnCustom1.Location = New Point(CInt(btnCustom1.Location.X + btnCustom2.Width / 2), btnCustom1.Location.Y)
                btnCustom3.Location = New Point(CInt(btnCustom3.Location.X - btnCustom2.Width / 2), btnCustom3.Location.Y)
                Me.Refresh()
            End If

        End If
    End Sub
End Class
