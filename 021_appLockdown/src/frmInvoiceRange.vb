' Looks up invoices whose references fall between the two numeric inputs, exports each through
' TFOrderIO in the user's default format, then passes the whole list to at most one extra
' interface export chosen by user options. Success or error closes the form.
#Region "Imports"

Imports libLockdown

#End Region

Public Class frmInvoiceRange
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Me.Icon = My.Resources.LockIcon
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim invoices As New InvoiceList

        Try
            ' The bounds come straight from the start and end numeric controls.
            invoices.DBFind(InvoiceList.DBFindEnum.AllReferenceRange, nmStart.Value, nmEnd.Value)
            ' With no matches the form stays open so the user can change the range.
            If invoices.Count = 0 Then
                MessageBox.Show("No invoices found in the specified range", "Lockdown")
            Else
                Dim IO As New TFOrderIO
                IO.Format = GlobalSettings.UserOptions.DefaultExportFormat("")
                For Each inv As Invoice In invoices
                    ' Each invoice is exported on its own by ID.
                    IO.ExportInvoice(inv.InvoiceID, Nothing)
                Next
                ' Only the first enabled interface in this order runs, so enabling Prinebex skips
                ' the other two.
                If GlobalSettings.UserOptions.PrinebexInterfaceEnabled("") Then
                    Dim IO2 As New PrinebexIO
                    IO2.ExportLANDAVELFile(invoices, Nothing)
                ElseIf GlobalSettings.UserOptions.GoldenEagleInterfaceEnabled("") Then
                    Dim IO2 As New EagleIO
                    IO2.ExportLANDAVELFile(invoices, Nothing)
                ElseIf GlobalSettings.UserOptions.SelridexInterfaceEnable("") Then
                    Dim IO2 As New SelridexIO
                    IO2.ExportLANDAVELFile(invoices, Nothing)
                End If

                MessageBox.Show("Export Complete", "Lockdown")
                Me.Close()
            End If

        Catch ex As Exception
            ' Any exception from the lookup or the exports lands here, and exports finished before
            ' it are not undone.
            MessageBox.Show("There was an error exporting: " & ex.Message, "Export Error")
            Me.Close()
        End Try

    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub


End Class
