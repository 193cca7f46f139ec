''' <summary>
''' Maps each receipt format in the enum to the label shown to users. DisplayName picks the label
''' with a Select Case, and any value outside the listed cases returns an empty string.
''' </summary>
Public Class InventoryReceiptFormats

    ''' <summary>
    ''' The numbers are set explicitly, so each member keeps its value even though DisplayName lists
    ''' the cases in a different order.
    ''' </summary>
    Public Enum InventoryReceiptTypes
        DefaultType = 0
        StandardTractor = 1
        EasyPickTractor = 2
        ExtendedLaser = 3
        ContinuousLetter = 4
        Thermal80MM = 5
        Mobile55MM = 6
        TallyGenicomLetter = 7
        EpsonDotMatrix = 8
        Pad1Part = 9
        Pad2Part = 10
    End Enum

    Public Shared Function DisplayName(ByVal Type As InventoryReceiptTypes)
        Dim Name As String = ""

        ' An integer cast to this enum outside 0 to 10 matches no case, so Name stays "" and that
        ' is returned.
        Select Case Type
            Case InventoryReceiptTypes.DefaultType
                Name = "Default"
            Case InventoryReceiptTypes.EasyPickTractor
                Name = "Easy Pick (5.5 inch)"
            Case InventoryReceiptTypes.ExtendedLaser
                Name = "Extended (Laser)"
            Case InventoryReceiptTypes.StandardTractor
                Name = "Standard (5.5 inch)"
            Case InventoryReceiptTypes.ContinuousLetter
                Name = "Continuous Letter"
            Case InventoryReceiptTypes.Thermal80MM
                Name = "Thermal 80MM"
            Case InventoryReceiptTypes.Mobile55MM
                Name = "Mobile 55MM"
            Case InventoryReceiptTypes.TallyGenicomLetter
                Name = "TallyGenicom Letter"
            Case InventoryReceiptTypes.EpsonDotMatrix
                Name = "Epson Dot Matrix"
            Case InventoryReceiptTypes.Pad1Part
                Name = "1 Part Pad"
            Case InventoryReceiptTypes.Pad2Part
                Name = "2 Part Pad"
        End Select

        Return Name

    End Function

End Class
