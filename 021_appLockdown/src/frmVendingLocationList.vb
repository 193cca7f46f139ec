''' <summary>
''' Asks UcVendingLocationLIst1 to load vending locations when the form loads, and closes the form
''' when CmdClose is clicked.
''' </summary>
Public Class frmVendingLocationList

    Private Sub frmVendingLocationList_Load(sender As Object, e As EventArgs) Handles Me.Load
        UcVendingLocationLIst1.LoadVendingLocations()
    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Me.Close()

    End Sub
End Class
