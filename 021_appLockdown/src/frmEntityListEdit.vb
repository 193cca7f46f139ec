Imports libLockdown

''' <summary>
''' The plain list editor that the cash drawer and bank account screens share: the rows on the
''' left, the selected row's settings in a property grid on the right. New adds a row; Save writes
''' new rows with DBNew and the others with DBUpdate, in one database transaction.
''' </summary>
Public MustInherit Class frmEntityListEdit
    Inherits System.Windows.Forms.Form

    Protected WithEvents lstItems As New ListBox
    Protected grdItem As New PropertyGrid
    Protected WithEvents cmdNew As New Button
    Protected WithEvents cmdSave As New Button
    Protected WithEvents cmdClose As New Button
    Private _Items As New List(Of TableBase)

    ''' <summary>The rows to edit, read from the database.</summary>
    Protected MustOverride Function LoadItems() As IEnumerable
    ''' <summary>A new row, not yet in the database.</summary>
    Protected MustOverride Function NewItem() As TableBase
    ''' <summary>The text the list shows for a row.</summary>
    Protected MustOverride Function ItemCaption(ByVal Item As TableBase) As String

    Public Sub New()
        Me.FormBorderStyle = FormBorderStyle.Sizable
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MinimizeBox = False
        Me.ClientSize = New Size(640, 420)
        lstItems.SetBounds(10, 10, 200, 360)
        lstItems.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left
        grdItem.SetBounds(220, 10, 410, 360)
        grdItem.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        grdItem.ToolbarVisible = False
        cmdNew.Text = "New" : cmdNew.SetBounds(10, 380, 80, 28)
        cmdSave.Text = "Save" : cmdSave.SetBounds(460, 380, 80, 28)
        cmdClose.Text = "Close" : cmdClose.SetBounds(550, 380, 80, 28)
        cmdNew.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        cmdSave.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        cmdClose.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        Me.Controls.AddRange(New Control() {lstItems, grdItem, cmdNew, cmdSave, cmdClose})
        Me.CancelButton = cmdClose
    End Sub

    Private Sub frmEntityListEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        _Items.Clear()
        For Each Item As TableBase In LoadItems()
            _Items.Add(Item)
        Next
        ShowItems()
    End Sub

    Private Sub ShowItems()
        Dim Selected As Integer = lstItems.SelectedIndex
        lstItems.Items.Clear()
        For Each Item As TableBase In _Items
            lstItems.Items.Add(ItemCaption(Item))
        Next
        If Selected >= 0 AndAlso Selected < lstItems.Items.Count Then lstItems.SelectedIndex = Selected
    End Sub

    Private Sub lstItems_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstItems.SelectedIndexChanged
        If lstItems.SelectedIndex >= 0 Then
            grdItem.SelectedObject = _Items(lstItems.SelectedIndex)
        Else
            grdItem.SelectedObject = Nothing
        End If
    End Sub

    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        _Items.Add(NewItem())
        ShowItems()
        lstItems.SelectedIndex = _Items.Count - 1
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Try
            GlobalSettings.Database.JoinTransaction()
            For Each Item As TableBase In _Items
                If Item.IsNew Then
                    Item.DBNew()
                Else
                    Item.DBUpdate()
                End If
            Next
            GlobalSettings.Database.CommitTransaction()
            ShowItems()
        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            MsgBox("The changes could not be saved." & vbCrLf & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
