''' <summary>
''' The Portage resident conversion: residents with their drawing balance, savings and debt, billed
''' to DebtFund. The code base holds no sample of Portage's file, so this reads the layout of the
''' NorthernAccess conversion, whose rules the options screen gives it (a debt fund is required).
''' </summary>
Public Class PortageInterface
    Inherits NorthernAccess
End Class
