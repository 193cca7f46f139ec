''' <summary>
''' The repair of the residents' open and close transactions (admin options).
''' </summary>
Partial Public Class FinancialEntityList

    ''' <summary>
    ''' Gives every resident whose last open or close transaction (voids left out) disagrees with
    ''' IsActive the one that is missing: an active resident whose last one is a close, or who has
    ''' none, gets an open transaction dated DateOpened; an inactive resident whose last one is an
    ''' open gets a close transaction dated DateClosed. Nothing else about the residents changes.
    ''' All of it runs in one database transaction, so an error saves nothing.
    ''' </summary>
    Public Shared Sub FixResidentStatusTransactions()
        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident)
        If Residents.Count = 0 Then Return

        Dim IDList As String = Residents.BuildEntityIDListString()
        Dim OpenClose As New TransactionList
        OpenClose.DBFindV2(True, TransactionList.DBFindEnum.AllResidentOpensByEntityIDListAndDate, IDList, DateNow())
        OpenClose.DBFindV2(False, TransactionList.DBFindEnum.AllResidentReleasesByEntityIDListAndDate, IDList, DateNow())

        Dim Last As New Dictionary(Of Long, Transaction)
        For Each Trans As Transaction In OpenClose
            If Trans.IsVoided Then Continue For
            Dim Prior As Transaction = Nothing
            If Not Last.TryGetValue(Trans.PrimaryEntityID, Prior) OrElse Trans.DatePosted > Prior.DatePosted OrElse
                    (Trans.DatePosted = Prior.DatePosted AndAlso Trans.TransactionID > Prior.TransactionID) Then
                Last(Trans.PrimaryEntityID) = Trans
            End If
        Next

        Dim DB As clDatabase.Database = GlobalSettings.Database
        Try
            DB.JoinTransaction()
            For Each Resident As FinancialEntity In Residents
                Dim LastTrans As Transaction = Nothing
                Last.TryGetValue(Resident.EntityID, LastTrans)
                Dim LastIsOpen As Boolean = LastTrans IsNot Nothing AndAlso LastTrans.Type = Transaction.TransactionType.OpenEntity
                If Resident.IsActive AndAlso Not LastIsOpen Then
                    Resident.ReopenEntity(False, False, False, True, Resident.DateOpened)
                ElseIf Not Resident.IsActive AndAlso LastIsOpen Then
                    Dim CloseDate As Date = If(Resident.DateClosed > #1/1/1900#, Resident.DateClosed, DateNow())
                    Dim Trans As Transaction = GlobalSettings.TransactionFactory.NewTransaction
                    Trans.PrimaryEntityID = Resident.EntityID
                    Trans.Type = Transaction.TransactionType.CloseEntity
                    Trans.CommentOrig = "ACCOUNT CLOSED"
                    Trans.DateWritten = CloseDate
                    Trans.DateCleared = CloseDate
                    Trans.DatePosted = CloseDate
                    Trans.DateVoided = CloseDate
                    Trans.DateReclaimed = CloseDate
                    Trans.IsPosted = True
                    Trans.DBNew()
                    GlobalSettings.TransactionFactoryDiscard(Trans)
                End If
            Next
            DB.CommitTransaction()
        Catch
            DB.RollbackTransaction()
            Throw
        End Try
    End Sub

End Class
