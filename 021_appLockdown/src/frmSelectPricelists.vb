' A dialog that loads every price list, sorted by name, into a grid and pre-ticks the row whose ID
' matches the master price list ID. On save it collects the IDs of ticked rows into
' SelectedPricelistIDs and closes with OK, and callers then read them as a parenthesised list.
' Cancel closes without collecting any IDs.
Imports Infragistics.Win
Imports libLockdown

Public Class frmSelectPricelists
    Inherits System.Windows.Forms.Form

    Private _MasterPricelistID As Long = 0
    Public Property SelectedPricelistIDs As New List(Of Long)
    Public ReadOnly Property SelectedPricelistIDsAsQueryString As String
        Get
            If SelectedPricelistIDs.Count > 0 Then
                ' For IDs 5 and 9 this gives "(-1,5,9)". The -1 is present whether or not anything
                ' was selected.
                Return String.Format("(-1,{0})", String.Join(",", SelectedPricelistIDs))
            Else
                Return "(-1)"
            End If
        End Get
    End Property

    Sub New(ByVal MasterPricelistID As Long)
        Me.New()
        _MasterPricelistID = MasterPricelistID
    End Sub

    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub frmSelectPricelists_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadPriceLists()
    End Sub

    Private Sub LoadPriceLists()
        Dim trusted As Boolean = False
        If libLockdown.Globals.GlobalSettings.CurrentUser.IsAllowed(libLockdown.User.UserAccessFlag.DebitCards) Then trusted = True

        ' Setting the sort filter after the fetch orders the grid rows by Name.
        PriceLists.DBFind(PriceListList.DBFindEnum.All, 0)

        PriceLists.ActivateFilter(, "Name ASC")

        BindPriceListGrid()
    End Sub

    Private Function BindPriceListGrid()
        If PriceLists.Count > 0 Then
            gridPricelists.BeginUpdate()

            ' Clears any earlier row selection before the grid is rebound.
            If gridPricelists.Selected IsNot Nothing Then
                If gridPricelists.Selected.Rows.Count > 0 Then gridPricelists.Selected.Rows.Clear()
            End If

            gridPricelists.Visible = True
            gridPricelists.DataSource = PriceLists
            gridPricelists.DataBind()

            gridPricelists.EndUpdate()
        Else
            ' With no price lists the grid is hidden, so Save collects nothing.
            gridPricelists.Visible = False
        End If
    End Function

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Dim gRows As UltraWinGrid.RowEnumerator = gridPricelists.Rows.GetEnumerator
        Do While gRows.MoveNext
            With gRows.Current
                If .Cells("ApplyChanges").Value = True Then
                    SelectedPricelistIDs.Add(CLng(.Cells("PricelistID").Value))
                End If
            End With
        Loop


        ' Setting DialogResult closes the modal dialog.
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub gridPricelists_InitializeRow(sender As Object, e As UltraWinGrid.InitializeRowEventArgs) Handles gridPricelists.InitializeRow
        ' Runs for each row as it binds. With the parameterless constructor the master ID stays 0,
        ' so only a row whose ID is 0 gets ticked.
        If e.Row.Cells("PricelistID").Value = _MasterPricelistID Then
            e.Row.Cells("ApplyChanges").Value = True
        End If
    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
