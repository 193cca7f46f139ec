''' <summary>
''' Restriction assignments made for many residents at once.
''' </summary>
Partial Public Class FinancialEntity

    ''' <summary>
    ''' Assigns Restriction to every resident of Residents with the same comment and remove date,
    ''' the way one assignment is made on the resident screen: a RemoveDate after 1/1/1900 makes
    ''' the assignments remove themselves on that date. All are saved in one database transaction,
    ''' so a failure leaves none behind.
    ''' </summary>
    Public Shared Sub GroupAssignRestrictionInternal(ByVal Residents As FinancialEntityList, ByVal Restriction As Restriction, ByVal RemoveDate As Date, ByVal Comment As String)
        Dim Assignments As New RestrictionAssignmentList
        Try
            GlobalSettings.Database.JoinTransaction()
            For Each Resident As FinancialEntity In Residents
                Dim Assignment As RestrictionAssignment = Assignments.NewRestrictionAssignment()
                Assignment.RestrictionID = Restriction.RestrictionID
                Assignment.EntityID = CInt(Resident.EntityID)
                If Comment.Trim.Length > 0 Then Assignment.Comment = Comment
                If RemoveDate > New Date(1900, 1, 1) Then
                    Assignment.IsAutoRemove = True
                    Assignment.DateRemove = RemoveDate
                End If
                Assignment.DBNew()
            Next
            GlobalSettings.Database.CommitTransaction()
        Catch
            GlobalSettings.Database.RollbackTransaction()
            Throw
        End Try
    End Sub

End Class
