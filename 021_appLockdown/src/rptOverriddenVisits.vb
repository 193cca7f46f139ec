''' <summary>
''' The visits whose sign-in was overridden, listed as rptAllVisits lists visits.
''' </summary>
Public Class rptOverriddenVisits
    Inherits rptAllVisits
End Class
