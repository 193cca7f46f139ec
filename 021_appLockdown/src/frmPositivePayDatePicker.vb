''' <summary>
''' Modal dialog that returns a start and end date-time: both date pickers default to today on load,
''' and Save joins each date picker's text with its time picker's text before returning OK.
''' </summary>
Public Class frmPositivePayDatePicker
    Public DateStart As DateTime
    Public DateEnd As DateTime

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = My.Resources.LockIcon
    End Sub

    Public Property Title() As String
        Get
            Return Me.Text
        End Get
        Set(ByVal Value As String)
            Me.Text = Value
        End Set
    End Property

    Sub frmPositivePay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        dtStartDate.Value = Date.Today
        dtEndDate.Value = Date.Today

    End Sub
    Public Sub cmdSave_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' CDate parses the joined text with the current culture, so an unparseable combination
        ' throws here before DialogResult is set.
        DateStart = CDate(dtStartDate.Text & " " & tmStartTime.Text)
        DateEnd = CDate(dtEndDate.Text & " " & tmEndTime.Text)
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Public Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        ' Setting DialogResult closes a modal dialog, and DateStart and DateEnd keep whatever
        ' values they held before.
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
