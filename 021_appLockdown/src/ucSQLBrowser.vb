' Runs SQL typed into the query box against the shared database in GlobalSettings and shows the
' returned DataSet in a grid. The Query button or F5 sends the text, after a check that blocks
' UPDATE statements without WHERE. Start arms a half-second, one-shot timer that moves focus to
' the query box. Close asks the parent Form1's display stack to close this screen.
Imports libLockdown.Globals

Public Class ucSQLBrowser

    Dim _Dataset As New DataSet
    Private WithEvents timer As New Windows.Forms.Timer

    Public Sub New()
        InitializeComponent()
    End Sub


    Public Sub Start()

        timer.Interval = 500
        timer.Start()

    End Sub
    Private Sub cmdQuery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdQuery.Click

        ' Case-insensitive text check: any query containing "UPDATE " must also contain " WHERE ",
        ' with spaces on both sides. Line breaks count as spaces.
        Dim queryText As String = Me.txtQuery.Text.ToUpper.Replace(vbCr, " ").Replace(vbLf, " ")
        ' For example, "update t set a=1" becomes "UPDATE T SET A=1", which holds "UPDATE " but
        ' not " WHERE ", so it is rejected.
        If queryText.IndexOf("UPDATE ") > -1 Then
            If queryText.IndexOf(" WHERE ") < 0 Then
                MessageBox.Show("Update query without where clause is not allowed.")
                Exit Sub
            End If
        End If

        Try
            ' The unaltered text is sent, not the uppercased copy.
            _Dataset = GlobalSettings.Database.GetDataSet(Me.txtQuery.Text)
            gridSQL.BeginUpdate()
            gridSQL.DataSource = _Dataset
            gridSQL.DataBind()
            gridSQL.EndUpdate()
        Catch ex As Exception
            MsgBox("Query Error:" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        DirectCast(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

    Private Sub gridSQL_InitializeRow(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridSQL.InitializeRow
        Dim cellWalker As Infragistics.Win.UltraWinGrid.CellEnumerator = e.Row.Cells.GetEnumerator
        Do While cellWalker.MoveNext
            With cellWalker.Current
                ' The mask is set on the whole column and reapplied for every row holding a Date
                ' there.
                If .Value.GetType Is GetType(Date) Then .Column.MaskInput = "mm/dd/yyyy hh:mm:ss tt"
            End With
        Loop

    End Sub

    Private Sub txtQuery_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQuery.KeyDown

        If e.KeyCode = Keys.F5 Then
            cmdQuery_Click(Nothing, Nothing)
        End If

    End Sub

    Private Sub timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timer.Tick

        ' Stopping first makes the focus move happen once per Start.
        timer.Stop()

        Me.txtQuery.Focus()

    End Sub
End Class
