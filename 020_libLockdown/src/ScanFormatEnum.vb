''' <summary>
''' The layouts of the scanned order sheets, as UserOptions.ScanFormat stores them. The values run
''' in the order the user options list shows them, so the stored default 0 is LanlaLin.
''' </summary>
Public Enum ScanFormatEnum
    LanlaLin = 0
    Custom1 = 1
    Custom2 = 2
    MDOC = 3
    LanlaLinKeepLeadingZeros = 4
    LanlaLinFrontSideOnly = 5
    LanlaLinTenDigitID = 6
    PRITANIX = 7
    Custom3 = 8
    LanlaLinKeepLeadingZerosNoDuplicates = 9
    Custom4 = 10
    MDOCNumericOnly = 11
    LanlaLinReplace = 12
    TelmerioDOC = 13
    CookCoDOC = 14
    CookCoDOC700cScanner = 15
End Enum
