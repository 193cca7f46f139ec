''' <summary>
''' Asks for a date range: StartDate is the first day at midnight, EndDate the last moment of the
''' last day. OK closes with DialogResult.OK.
''' </summary>
Public Class frmGetDateRange

    Public ReadOnly Property StartDate() As Date
        Get
            Return CDate(dtStartDate.Value).Date
        End Get
    End Property

    Public ReadOnly Property EndDate() As Date
        Get
            Return MaxDayDate(CDate(dtEndDate.Value))
        End Get
    End Property

    Private Sub frmGetDateRange_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If dtStartDate.Value Is Nothing Then dtStartDate.Value = Today
        If dtEndDate.Value Is Nothing Then dtEndDate.Value = Today
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If StartDate > EndDate Then
            MsgBox("The start date must come before the end date.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class
