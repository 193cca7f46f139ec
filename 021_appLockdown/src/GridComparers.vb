Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Sort comparers for grid columns whose shown text does not sort the way its value does.
''' </summary>
Public Class GridComparers

    ''' <summary>
    ''' Sorts a formatted amount column ("$1,234.56") by the row's WriteAmount in cents, so that
    ''' amounts sort as numbers rather than as text.
    ''' </summary>
    Public Class WriteAmountComparer
        Implements IComparer

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Return Amount(x).CompareTo(Amount(y))
        End Function

        Private Shared Function Amount(ByVal Item As Object) As Long
            If TypeOf Item Is UltraGridCell Then Return CLng(DirectCast(Item, UltraGridCell).Row.Cells("WriteAmount").Value)
            If Item Is Nothing OrElse Item Is DBNull.Value Then Return 0
            Return CLng(Decimal.Parse(Item.ToString, Globalization.NumberStyles.Currency) * 100)
        End Function
    End Class

End Class
