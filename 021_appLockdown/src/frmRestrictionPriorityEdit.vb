' Loads every restriction that has a priority, sorts them by level, and adds the edited
' restriction if it is absent. The user then moves the selected entry up or down. The list box
' mirrors _Ordered index for index, so ShowList must run after each change. Save gives each
' position its level and writes only the restrictions whose level changed.
Imports libLockdown

''' <summary>
''' Orders the prioritised restrictions (PriorityLvl 1 is the highest). The restriction being
''' edited joins the list at the end when it has no priority yet; Save numbers the list 1, 2, ...
''' </summary>
Public Class frmRestrictionPriorityEdit

    Private _Restriction As Restriction
    Private _Ordered As New List(Of Restriction)

    Public Sub New(ByVal Restriction As Restriction)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = My.Resources.LockIcon
        _Restriction = Restriction

    End Sub

    Private Sub frmRestrictionPriorityEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Me.DesignMode Then Exit Sub
        Dim objRestrictions As New RestrictionList
        objRestrictions.DBFind(RestrictionList.DBFindEnum.AllWithPriorityLvl, "0")
        For Each rx As Restriction In objRestrictions
            _Ordered.Add(rx)
        Next
        ' Sorting by level puts the list in the current priority order. Restrictions with equal
        ' levels come out in no fixed order.
        _Ordered.Sort(Function(a, b) a.PriorityLvl.CompareTo(b.PriorityLvl))
        ' Membership is tested by RestrictionID, so an edited copy already in the list is not
        ' added twice.
        If _Restriction IsNot Nothing AndAlso Not _Ordered.Exists(Function(r) r.RestrictionID = _Restriction.RestrictionID) Then _Ordered.Add(_Restriction)
        ShowList()
        ' After the add above the restriction is always in the list, so FindIndex finds it and the
        ' edited entry starts selected.
        If _Restriction IsNot Nothing Then lstPriority.SelectedIndex = _Ordered.FindIndex(Function(r) r.RestrictionID = _Restriction.RestrictionID)
    End Sub

    Private Sub ShowList()
        lstPriority.Items.Clear()
        For Each r As Restriction In _Ordered
            lstPriority.Items.Add(r.Name)
        Next
    End Sub

    Private Sub Move(ByVal Offset As Integer)
        Dim i As Integer = lstPriority.SelectedIndex
        ' Moves out of range are ignored. With 3 items, Up at index 0 or Down at index 2 does
        ' nothing.
        If i < 0 OrElse i + Offset < 0 OrElse i + Offset >= _Ordered.Count Then Exit Sub
        Dim r As Restriction = _Ordered(i)
        _Ordered.RemoveAt(i)
        _Ordered.Insert(i + Offset, r)
        ShowList()
        ' The selection stays on the moved item, so repeated clicks carry it further.
        lstPriority.SelectedIndex = i + Offset
    End Sub

    Private Sub cmdUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUp.Click
        Move(-1)
    End Sub

    Private Sub cmdDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDown.Click
        Move(1)
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            For i As Integer = 0 To _Ordered.Count - 1
                ' Moving the third of three items up with levels 1, 2, 3 changes positions 2 and
                ' 3, so two updates are written.
                If _Ordered(i).PriorityLvl <> i + 1 Then
                    _Ordered(i).PriorityLvl = i + 1
                    _Ordered(i).DBUpdate()
                End If
            Next
        Catch ex As Exception
            ' After an error the form stays open, and restrictions updated before it keep their
            ' new level.
            MsgBoxLog("Error Saving Priorities", ErrorMsgType.ErrorMsg, "Try this again in a few minutes.  If the problem persists, contact technical support.", ex.Message)
            Exit Sub
        End Try
        DialogResult = DialogResult.OK
        Close()
    End Sub

End Class
