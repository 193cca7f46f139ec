' Shows, adds and deletes the UPC codes of one product in a grid. Callers prepare ProductUPCs and
' then call Start, which copies its current rows into a separate display list and binds the grid
' to that copy. Each add or delete changes ProductUPCs and then rebuilds the copy. A new code is
' checked against this product's list first and then against the database, so a code already held
' elsewhere is refused.
Imports libLockdown

Public Class frmINVProductUPC
    Inherits System.Windows.Forms.Form

    Dim _ProductID As Integer
    Dim _DisplayUPCs As New ProductUPCList

    Public Sub New()
        InitializeComponent()
        Me.Icon = My.Resources.LockIcon
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Function BindUPCGrid()
        _DisplayUPCs = New ProductUPCList
        ' Only current rows are copied, so rows marked deleted by upc.Delete drop out of the grid
        ' while staying in ProductUPCs.
        Me.ProductUPCs.CopyInto(_DisplayUPCs.BaseDataset, "", System.Data.DataViewRowState.CurrentRows)

        If _DisplayUPCs.Count > 0 Then
            Me.gridUPCs.BeginUpdate()

            ' The old selection is cleared before rebinding to the new list.
            If Not Me.gridUPCs.Selected Is Nothing Then
                If Me.gridUPCs.Selected.Rows.Count > 0 Then
                    Me.gridUPCs.Selected.Rows.Clear()
                End If
            End If

            Me.gridUPCs.Visible = True

            Me.gridUPCs.DataSource = _DisplayUPCs
            Me.gridUPCs.DataBind()
            Me.gridUPCs.EndUpdate()
        Else
            ' An empty list hides the grid rather than showing an empty one.
            Me.gridUPCs.Visible = False
        End If
    End Function

    Public Sub Start()
        BindUPCGrid()
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Dim result As MsgBoxResult

        If Me.gridUPCs.Selected.Rows.Count > 0 Then

            ' Only the first selected row is used; No and Cancel both leave everything unchanged.
            result = MsgBox("Delete the UPC " + Me.gridUPCs.Selected.Rows(0).Cells("UPC").Text + "?", MsgBoxStyle.YesNoCancel, "Confirm Delete")

            If result = MsgBoxResult.Yes Then
                ' The row is found again in ProductUPCs by its UPC text, not by grid position.
                Dim upc As ProductUPC = Me.ProductUPCs.Find(ProductUPCList.FindEnum.ByUPC, Me.gridUPCs.Selected.Rows(0).Cells("UPC").Text)

                If upc Is Nothing Then
                    MsgBox("The UPC cannot be found.", MsgBoxStyle.Exclamation)
                Else
                    upc.Delete()
                End If

                BindUPCGrid()
            End If
        Else
            MsgBox("Select a UPC to delete first.", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Dim upcCode As String
        Dim addITUPC As ProductUPC

        ' A cancelled or blank entry trims to length zero and adds nothing.
        upcCode = InputBox("Scan or enter the product UPC.", "Enter UPC")

        addITUPC = New ProductUPC
        addITUPC.UPC = upcCode.Trim

        If upcCode.Trim.Length > 0 Then
            Dim upc As ProductUPC = Me.ProductUPCs.Find(ProductUPCList.FindEnum.ByUPC, addITUPC.UPC)

            If Not upc Is Nothing Then
                MsgBox("This UPC already exists for this item.", MsgBoxStyle.Exclamation)
            Else
                Dim lookup As New ProductUPCList
                lookup.DBFind(ProductUPCList.DBFindEnum.ByUPC, addITUPC.UPC)

                If lookup.Count > 0 Then
                    Dim iprod As New ProductList

                    iprod.DBFind(True, ProductList.DBFindEnum.ByProductID, lookup(0).ProductID)

                    ' If the owning product cannot be loaded, a general in-use message is shown
                    ' instead.
                    If iprod.Count > 0 Then
                        MsgBox("This UPC is already in use for product " & iprod(0).OrderCode & " " & iprod(0).ShortDescription & "." & vbCrLf & vbCrLf & "The UPC must be removed from the other item before adding it to this item.", MsgBoxStyle.Exclamation)
                    Else
                        MsgBox("This UPC is already in use.", MsgBoxStyle.Exclamation)
                    End If

                Else
                    Dim AddedUPC As ProductUPC

                    ' The row is created inside ProductUPCs; addITUPC only carries the trimmed
                    ' code.
                    AddedUPC = Me.ProductUPCs.NewProductUPC
                    AddedUPC.UPC = addITUPC.UPC
                    BindUPCGrid()
                End If
            End If
        End If
    End Sub
End Class
