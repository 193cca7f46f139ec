''' <summary>
''' Asks for a date range. Result is True only when the user confirms with OK; StartDate is the
''' start of the first day and EndDate the last moment of the last day.
''' </summary>
Public Class frmDateSelector
    Inherits System.Windows.Forms.Form

    Private dtStart As New DateTimePicker
    Private dtEnd As New DateTimePicker
    Private WithEvents cmdOK As New Button
    Private WithEvents cmdCancel As New Button

    ''' <summary>
    ''' Stays False unless OK is clicked, so closing with the window's close box reads as cancelled.
    ''' </summary>
    Public Property Result As Boolean = False

    Public ReadOnly Property StartDate As Date
        Get
            ' .Date drops any time of day, so the range starts at midnight.
            Return dtStart.Value.Date
        End Get
    End Property

    Public ReadOnly Property EndDate As Date
        Get
            ' Midnight of the next day minus one second: choosing 5 March gives 5 March 23:59:59,
            ' so a "<= EndDate" test covers the whole last day.
            Return dtEnd.Value.Date.AddDays(1).AddSeconds(-1)
        End Get
    End Property

    Public Sub New()
        Me.Text = "Select Dates"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ClientSize = New Size(300, 120)
        Dim lblStart As New Label With {.Text = "Start Date"}
        Dim lblEnd As New Label With {.Text = "End Date"}
        lblStart.SetBounds(10, 13, 80, 20) : dtStart.SetBounds(100, 10, 185, 22)
        lblEnd.SetBounds(10, 43, 80, 20) : dtEnd.SetBounds(100, 40, 185, 22)
        dtStart.Format = DateTimePickerFormat.Short
        dtEnd.Format = DateTimePickerFormat.Short
        ' Both pickers start on today, so confirming without changes selects just the current day;
        ' nothing checks that the start is before the end.
        dtStart.Value = Today
        dtEnd.Value = Today
        cmdOK.Text = "OK" : cmdOK.SetBounds(120, 80, 75, 26)
        cmdCancel.Text = "Cancel" : cmdCancel.SetBounds(210, 80, 75, 26)
        Me.Controls.AddRange(New Control() {lblStart, dtStart, lblEnd, dtEnd, cmdOK, cmdCancel})
        ' Enter and Escape run the button handlers, so Result and DialogResult are set the same
        ' way as by a click.
        Me.AcceptButton = cmdOK
        Me.CancelButton = cmdCancel
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        Result = True
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Result = False
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
