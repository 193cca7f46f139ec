''' <summary>
''' Shows a message in a window whose caption and label text callers set through title and message.
''' Loading the form starts timTimeout, and each tick of it makes cmdOk visible; clicking cmdOk
''' closes the form.
''' </summary>
Public Class frmDelayedStatusBox

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.Icon = My.Resources.WarningIcon

    End Sub

#Region "Public Properties"

    Public Property title() As String

        Get
            ' The caption is read from and written to the form's own Text, so no separate field
            ' stores the title.
            title = Me.Text
        End Get

        Set(ByVal Value As String)
            Me.Text = Value
        End Set
    End Property

    Public Property message() As String
        Get
            message = lblMessage.Text
        End Get

        Set(ByVal Value As String)
            lblMessage.Text = Value
        End Set
    End Property

#End Region


#Region " Form Handlers"

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Me.Close()

    End Sub

    Private Sub frmDelaydStatusBox_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The timer starts at Load rather than in the constructor, so its interval is counted from
        ' the Load event.
        timTimeout.Enabled = True
    End Sub

    Private Sub timTimeout_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timTimeout.Tick
        cmdOk.Visible = True
    End Sub
#End Region

End Class
