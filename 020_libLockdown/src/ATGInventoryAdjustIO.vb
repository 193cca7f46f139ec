''' <summary>
''' Imports an ATG inventory count file into Inventory: item code, counted quantity and total
''' cost per line, adjusted as SyvoniaInventoryAdjustIO adjusts them. The code base holds no other
''' layout for ATG counts.
''' </summary>
Public Class ATGInventoryAdjustIO
    Inherits SyvoniaInventoryAdjustIO
End Class
