' Takes a snapshot of the grid's selected rows as DataRows when the object is built, so later code
' keeps a fixed set even if the grid's selection or active row changes. For each selected grid
' row, the value in the key column is converted to Integer and looked up by primary key in the
' named table of the dataset behind the grid.
Imports Infragistics.Win.UltraWinGrid
Imports System.Data

Public Class GridRowMoveData

    Private _Source As UltraGrid
    Private _Rows As DataRow()
    Private _TableName As String
    Private _PKName As String


    Public ReadOnly Property Source() As UltraGrid
        Get
            Source = _Source
        End Get
    End Property

    Public ReadOnly Property Rows() As DataRow()
        Get
            Rows = _Rows
        End Get
    End Property

    Public Sub New(ByVal SourceGrid As UltraGrid, ByVal TableName As String, ByVal PKName As String)

        If SourceGrid Is Nothing Then
            Throw New ArgumentNullException("Source")
        End If

        _Source = SourceGrid
        _TableName = TableName
        _PKName = PKName
        'the row is being consumed by other operations that use the Grid's activerow
        _Rows = GetRowsFromSource()

    End Sub

    Private Function GetRowsFromSource() As DataRow()
        Dim tRows As DataRow()
        Dim RowCount As Integer
        Dim tId As Integer
        Dim tTbl As DataTable

        ' The array has one slot per selected row, so an empty selection gives an empty array
        ' rather than Nothing.
        tRows = New DataRow(Me._Source.Selected.Rows.Count - 1) {}

        For RowCount = 0 To Me._Source.Selected.Rows.Count - 1
            tId = CType(Me._Source.Selected.Rows(RowCount).Cells(_PKName).Value, Integer)
            ' The grid must be bound to a TableCollectionBase list, or the late-bound call fails.
            tTbl = CType(Me._Source.DataSource, Object).BaseDataset.Tables(_TableName)
            ' Find needs the table to have a primary key, and returns Nothing when no row matches,
            ' which leaves a Nothing entry in the array.
            tRows(RowCount) = tTbl.Rows.Find(tId)
        Next

        Return tRows

    End Function

End Class
