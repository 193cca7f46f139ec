' Splits one bank deposit Transaction into two parts. The caller must set OrigBankDeposit first,
' because its setter seeds both date pickers and every save and leave handler reads the stored
' transaction. Leaving either amount box fills the other with the remainder. Saving checks the
' total, the comment and the dates, then calls SplitBankDeposit once and closes.
Imports libLockdown

Public Class frmBankDepositSplit

    Sub New()
        InitializeComponent()
        Me.Icon = My.Resources.BranchElementIcon

    End Sub

    Private _OrigBankDeposit As Transaction
    Public Property OrigBankDeposit() As Transaction
        Get
            Return _OrigBankDeposit
        End Get
        Set(ByVal value As Transaction)
            _OrigBankDeposit = value

            dtDate1.Value = _OrigBankDeposit.DatePosted
            dtDate2.Value = _OrigBankDeposit.DatePosted
        End Set
    End Property

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        ' The sum must match exactly: with an original of 100, parts of 60 and 30 are rejected,
        ' while 60 and 40 pass.
        If nmAmount1.Value + nmAmount2.Value <> _OrigBankDeposit.WriteAmount Then
            MsgBox("The two amounts added together must equal the original deposit amount.", MsgBoxStyle.Exclamation, "Bad Amounts")
            Exit Sub
        End If

        If txtComment.Text.Trim.Length < 1 Then
            MsgBox("A comment must be entered.", MsgBoxStyle.Exclamation, "No Comment")
            Exit Sub
        End If

        If IsDate(dtDate1.Value) = False Or IsDate(dtDate2.Value) = False Then
            MsgBox("Invalid date.", MsgBoxStyle.Exclamation, "Invalid Date")
            Exit Sub
        End If

        Dim lngDate1 As Date = dtDate1.Value
        Dim lngDate2 As Date = dtDate2.Value

        ' Each part's date is passed twice, once for each date parameter of SplitBankDeposit.
        _OrigBankDeposit.SplitBankDeposit(txtComment.Text.Trim, nmAmount1.Value, lngDate1, lngDate1, nmAmount2.Value, lngDate2, lngDate2)

        Me.Close()

    End Sub

    Private Sub nmAmount1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nmAmount1.Leave

        Try
            ' With a deposit of 100, entering 60 here sets the other box to 40. Any exception is
            ' swallowed, leaving that box unchanged.
            nmAmount2.Value = _OrigBankDeposit.WriteAmount - nmAmount1.Value
        Catch ex As Exception

        End Try


    End Sub

    Private Sub nmAmount2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nmAmount2.Leave
        Try
            nmAmount1.Value = _OrigBankDeposit.WriteAmount - nmAmount2.Value
        Catch ex As Exception

        End Try

    End Sub
End Class
