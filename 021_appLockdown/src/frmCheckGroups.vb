' Runs a fixed dialog, built in code, over the check groups. LoadGroups reloads _Groups from the
' database and rebuilds the list box in the same order, so a list box index is also a _Groups
' index. EditGroup shows the edit dialog and, on OK only, copies the name and check number back
' and then inserts or updates the group. After a save the list is reloaded.
Imports libLockdown

''' <summary>
''' Lists the check groups. Edit opens frmCheckGroupEdit on the selected group and New on a new
''' group of the cash drawer's bank account; OK there writes the name and the next check number
''' (stored as the last check written).
''' </summary>
Public Class frmCheckGroups
    Inherits System.Windows.Forms.Form

    Private WithEvents lstGroups As New ListBox
    Private WithEvents cmdNew As New Button
    Private WithEvents cmdEdit As New Button
    Private WithEvents cmdClose As New Button
    ''' <summary>
    ''' Its order must match lstGroups; cmdEdit_Click looks groups up by list box index.
    ''' </summary>
    Private _Groups As New CheckGroupList

    Public Sub New()
        Me.Text = "Check Groups"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ClientSize = New Size(320, 300)
        lstGroups.SetBounds(10, 10, 300, 240)
        cmdNew.Text = "New" : cmdNew.SetBounds(10, 262, 80, 28)
        cmdEdit.Text = "Edit" : cmdEdit.SetBounds(100, 262, 80, 28)
        cmdClose.Text = "Close" : cmdClose.SetBounds(230, 262, 80, 28)
        Me.Controls.AddRange(New Control() {lstGroups, cmdNew, cmdEdit, cmdClose})
        Me.CancelButton = cmdClose
    End Sub

    Private Sub frmCheckGroups_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadGroups()
    End Sub

    Private Sub LoadGroups()
        _Groups.DBFind(True, CheckGroupList.DBFindEnum.All, 0)
        ' Cleared first so a reload replaces the names rather than appending duplicates.
        lstGroups.Items.Clear()
        For Each g As CheckGroup In _Groups
            lstGroups.Items.Add(g.GroupName)
        Next
    End Sub

    Private Sub EditGroup(ByVal Group As CheckGroup)
        Dim f As New frmCheckGroupEdit
        f.CheckGroup = Group
        If f.ShowDialog() = DialogResult.OK Then
            Group.GroupName = f.txtName.Text
            ' The dialog shows the next number, but the stored value is the last one used; for
            ' example, entering 1001 stores LastCheck 1000.
            Group.LastCheck = CInt(f.nmNextCheck.Value) - 1
            If Group.IsNew Then
                Group.DBNew()
            Else
                Group.DBUpdate()
            End If
            ' Reloads so new or renamed groups appear and the indices stay in step with _Groups.
            LoadGroups()
        End If
        ' Disposed on both paths, because a form shown with ShowDialog is not disposed when it
        ' closes.
        f.Dispose()
    End Sub

    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        Dim g As CheckGroup = _Groups.NewCheckGroups
        ' A new group is tied to the bank account of the current cash drawer; on Cancel it is
        ' never written.
        g.BankAccountID = GlobalSettings.CashDrawer.BankAccountID
        EditGroup(g)
    End Sub

    Private Sub cmdEdit_Click(sender As Object, e As EventArgs) Handles cmdEdit.Click, lstGroups.DoubleClick
        ' SelectedIndex is -1 when nothing is selected, so Edit or a double-click on empty space
        ' does nothing.
        If lstGroups.SelectedIndex >= 0 Then EditGroup(_Groups(lstGroups.SelectedIndex))
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
