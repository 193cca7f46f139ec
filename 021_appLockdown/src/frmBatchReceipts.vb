''' <summary>
''' Reprints the receipts of a range of receipt numbers (transaction IDs), as Reprint Receipt does
''' for one.
''' </summary>
Public Class frmBatchReceipts

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = My.Resources.PrinterIcon

    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Dim FirstID As Long = nmFrom.Value
        Dim LastID As Long = If(nmTo.Value = 0, FirstID, nmTo.Value)
        If FirstID < 1 OrElse LastID < FirstID Then
            MsgBox("Please enter the first and last receipt numbers.", MsgBoxStyle.Exclamation, "Batch Receipt Print")
            Exit Sub
        End If
        If LastID - FirstID >= 100 AndAlso MsgBox("Print " & (LastID - FirstID + 1) & " receipts?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Batch Receipt Print") <> MsgBoxResult.Yes Then Exit Sub

        Cursor = Cursors.WaitCursor
        Try
            For ID As Long = FirstID To LastID
                PrintReceipt(ViewPrintEnum.Print, ID, False, True, True)
            Next
        Finally
            Cursor = Cursors.Default
        End Try
        Close()
    End Sub

End Class
