''' <summary>
''' The CCW resident conversion from a file: residents with their drawing balance, savings and
''' debt; debt is billed to DebtFund when one is set. The code base holds no sample of CCW's file
''' (CCW_HistoryImport reads CCW's database instead), so this reads the layout of the
''' NorthernAccess conversion, which takes the same file name and debt fund.
''' </summary>
Public Class CCWImport
    Inherits NorthernAccess
End Class
