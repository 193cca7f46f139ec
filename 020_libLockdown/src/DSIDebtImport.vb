''' <summary>
''' The DSI debt conversion: bills each line's debt to DebtFund, creating or updating the resident
''' by resident ID. The code base holds no sample of DSI's debt file (DSIResidentImport reads
''' DSI's database), so this reads the ID;Name;Amount layout of PelteViaDebtImport.
''' </summary>
Public Class DSIDebtImport
    Inherits PelteViaDebtImport
End Class
