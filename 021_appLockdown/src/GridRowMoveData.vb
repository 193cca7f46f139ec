''' <summary>
''' Captures the rows selected in a grid as their underlying DataRows. Each row is resolved once, in
''' the constructor, by primary key against a named table of the grid's bound collection, so later
''' selection changes in the grid do not alter Rows.
''' </summary>
Public Class GridRowMoveData(Of T As libLockdown.TableBase)
    Private _Source As Infragistics.Win.UltraWinGrid.UltraGrid
    Public ReadOnly Property Source As Infragistics.Win.UltraWinGrid.UltraGrid
        Get
            Return _Source
        End Get
    End Property

    Private _Rows As DataRow()
    Public ReadOnly Property Rows As DataRow()
        Get
            Return _Rows
        End Get
    End Property

    Private _TableName As String
    Private _PKName As String

    Public Sub New(ByVal SourceGrid As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal TableName As String, ByVal PKName As String)
        If SourceGrid Is Nothing Then
            Throw New ArgumentNullException("Source")
        End If

        _Source = SourceGrid
        _TableName = TableName
        _PKName = PKName
        _Rows = GetRowsFromSource()
    End Sub

    Private Function GetRowsFromSource() As DataRow()
        ' With no rows selected this gives an empty array (bounds 0 To -1).
        Dim myRows(0 To _Source.Selected.Rows.Count - 1) As DataRow
        For I As Integer = 0 To _Source.Selected.Rows.Count - 1
            Dim myID As Integer = _Source.Selected.Rows(I).Cells(_PKName).Value
            ' The grid's DataSource must be a TableCollectionBase(Of T) for DirectCast to succeed.
            Dim myTable As DataTable = DirectCast(_Source.DataSource, libLockdown.TableCollectionBase(Of T)).BaseDataset.Tables(_TableName)
            ' Find needs the table to have a primary key and returns Nothing when no row has that
            ' ID, leaving a Nothing entry in the array.
            myRows(I) = myTable.Rows.Find(myID)
        Next I
        Return myRows
    End Function

End Class
