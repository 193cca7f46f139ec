''' <summary>
''' The collection agency debt file for Professional Placement: one comma-separated line per
''' resident with the resident's name, address, identity, release date, the total transferred and
''' the funds, as HESDebtExport writes it. The code base holds no other layout for this agency.
''' </summary>
Public Class ProfessionalPlacementExport
    Inherits HESDebtExport
End Class
