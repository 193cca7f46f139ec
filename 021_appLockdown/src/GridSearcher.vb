' Steps through grid rows looking for a case-insensitive substring match in the given columns, and
' remembers where the last hit was so that repeated calls with the same key move on to the next
' match. Each call first clears the row selection. On a hit it either activates the row or, when
' ProductsScreen is set, selects it, and then scrolls that row to the top of the first scroll
' region.
Imports Infragistics.Win.UltraWinGrid

Public Class GridSearcher
    Private _Columns As String()
    Private _Grid As UltraGrid
    Private _StartIndex As Integer
    Private _PreviousKey As String

    Public Sub New(ByVal Grid As UltraGrid, ByVal Columns As String())
        _Grid = Grid
        _Columns = Columns
        _StartIndex = 0
        _PreviousKey = Nothing
    End Sub

    Private _ProductsScreen As Boolean
    Public Property ProductsScreen As Boolean
        Get
            Return _ProductsScreen
        End Get
        Set(ByVal value As Boolean)
            _ProductsScreen = value
        End Set
    End Property


    Public Sub Search(ByVal Key As String)
        ' A new key restarts from the first row, while the same key resumes just after the
        ' previous match.
        If _PreviousKey Is Nothing OrElse _PreviousKey <> Key Then
            _StartIndex = 0
            _PreviousKey = Key
        End If
        If _Grid.Rows IsNot Nothing Then
            For Each Row As UltraGridRow In _Grid.Rows
                Row.Selected = False
            Next Row

            ' An empty key only clears the selection and leaves the resume position as it was.
            If Key.Length > 0 Then
                For I As Integer = _StartIndex To _Grid.Rows.Count - 1
                    For Each Column As String In _Columns
                        ' The first listed column that contains the key ends this call, so a row
                        ' counts as one hit however many of its columns match.
                        If _Grid.Rows(I).Cells(Column).Value.ToString.ToLower.IndexOf(Key.ToLower) > -1 Then
                            If Not _ProductsScreen Then
                                _Grid.ActiveRow = _Grid.Rows(I)
                                If _Grid.DisplayLayout.Override.ActiveRowAppearance.BackColor.IsEmpty Then
                                    _Grid.DisplayLayout.Override.ActiveRowAppearance.BackColor = Color.Gainsboro
                                End If
                                _Grid.ActiveRow.Activate()
                                _Grid.Selected.Rows.Clear()
                                _Grid.DisplayLayout.RowScrollRegions(0).FirstRow = _Grid.ActiveRow
                                ' With 10 rows, a hit on row 3 makes the next search start at row
                                ' 4, while a hit on row 9 wraps the next search back to 0.
                                If _Grid.ActiveRow.Index <> _Grid.Rows.Count - 1 Then
                                    _StartIndex = _Grid.ActiveRow.Index + 1
                                Else
                                    _StartIndex = 0
                                End If
                                Exit Sub
                            Else
                                _Grid.ActiveRow = _Grid.Rows(I)
                                _Grid.ActiveRow.Activate()
                                _Grid.ActiveRow.Selected = True
                                _Grid.DisplayLayout.RowScrollRegions(0).FirstRow = _Grid.ActiveRow
                                If _Grid.ActiveRow.Index <> _Grid.Rows.Count - 1 Then
                                    _StartIndex = _Grid.ActiveRow.Index + 1
                                Else
                                    _StartIndex = 0
                                End If
                                Exit Sub
                            End If
                        End If
                    Next Column
                Next I
                ' With no match between the start index and the end, the position resets to 0, so
                ' the next call searches from the top; rows above the start index are not checked
                ' in this call.
                _StartIndex = 0
            End If
        End If
    End Sub
End Class
