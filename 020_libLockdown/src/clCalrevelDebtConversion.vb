''' <summary>
''' The Calrevel debt conversion: bills each resident's unpaid debt to a site fund named after the
''' debt's type. The code base holds no sample of Calrevel's debt file, so this reads the layout of
''' MeldarelDebtConversion, the other debt conversion that needs no debt fund chosen.
''' </summary>
Public Class clCalrevelDebtConversion
    Inherits MeldarelDebtConversion
End Class
