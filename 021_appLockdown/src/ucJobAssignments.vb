Imports libLockdown
Imports Infragistics.Win.UltraWinGrid
Imports libDebitCards
Imports Infragistics.Win

Public Class ucJobAssignments
    ''' <summary>
    ''' Separate from the designer's ResidentsList, which is what gridResidents binds to.
    ''' </summary>
    Dim _DisplayResidents As libLockdown.FinancialEntityList
    Dim _CurrentJob As libLockdown.ResidentWorkerJob
    Private _ResidentsHash As New System.Collections.Hashtable()
    Private _AssignmentsHash As New System.Collections.Hashtable()

End Class
