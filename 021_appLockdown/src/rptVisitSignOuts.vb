''' <summary>
''' The visits that were signed out, listed as rptAllVisits lists visits.
''' </summary>
Public Class rptVisitSignOuts
    Inherits rptAllVisits
End Class
