Imports libLockdown

''' <summary>
''' Every bond of the site (Transactions > Bonds > Bond Listing), voided ones on request; a bond
''' opens in the bond editor by double click or Edit.
''' </summary>
Public Class ucBondListing

    Private _Bonds As TransactionList

    ''' <summary>
    ''' Run by DisplayStack when the screen opens.
    ''' </summary>
    Public Sub Start()
        LoadBonds()
    End Sub

    Private Sub LoadBonds()
        _Bonds = New TransactionList
        If chkShowVoids.Checked Then
            _Bonds.DBFind(True, TransactionList.DBFindEnum.AllBonds, 0)
        Else
            _Bonds.DBFind(True, TransactionList.DBFindEnum.AllBondsNoVoids, 0)
        End If
        gridBonds.DataSource = _Bonds
    End Sub

    Private Sub chkShowVoids_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkShowVoids.CheckedChanged
        LoadBonds()
    End Sub

    Private Sub EditBond()
        If gridBonds.ActiveRow Is Nothing Then
            MsgBox("Select a bond first.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim Bond As Transaction = CType(gridBonds.ActiveRow.ListObject, Transaction)
        Dim frm As New frmBondEdit
        frm.Resident = Bond.PrimaryEntity
        frm.Bond = Bond
        frm.ShowDialog(frmBondEdit.Mode.Edit)
        frm.Dispose()
        LoadBonds()
    End Sub

    Private Sub gridBonds_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles gridBonds.DoubleClickRow
        EditBond()
    End Sub

    Private Sub cmdEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        EditBond()
    End Sub

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        CType(Me.ParentForm, Form1).DisplayStack.CloseScreen(Me, False)
    End Sub

End Class
