Imports clDatabase

Partial Public Class FinancialEntityList

    ''' <summary>
    ''' The residents the lobby ATM offers for a search by last name (the start of it), resident ID
    ''' and soundex of the last name; empty values do not narrow the search. Active residents are
    ''' always offered; closed ones only with debt (a negative balance) when LoadClosedWithDebt, or
    ''' flagged with the ATM flag restriction when LoadClosedFlagged. When ATMMaxBalance (dollars) is
    ''' above 0, residents whose balance is above it are left out.
    ''' </summary>
    Public Sub DBFindATMResidents(ByVal ClearRecords As Boolean, ByVal LoadClosedWithDebt As Boolean, ByVal LoadClosedFlagged As Boolean, ByVal ATMMaxBalance As Double, ByVal LastName As String, ByVal ID As String, ByVal Soundex As String)
        Dim myDB As Database = GlobalSettings.Database
        Dim myAdapter As IDbDataAdapter = GlobalSettings.Database.TableAdapters.Entities.DataAdapter

        If ClearRecords Then Clear()
        _iCurrentRow = 0
        myDB.ResetSelectCriteria()
        myDB.AddSelectParameter("EntityGroup", FinancialEntity.EntityGroupEnum.Resident, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
        myDB.AddSelectParameter("MergeEntityID", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
        If Not LoadClosedWithDebt AndAlso Not LoadClosedFlagged Then
            myDB.AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
        End If
        If Not String.IsNullOrWhiteSpace(LastName) Then
            myDB.AddSelectParameter("LastName", LastName.Trim & "%", SearchParameter.ParamTestEnum.LikeString, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
        End If
        If Not String.IsNullOrWhiteSpace(ID) Then
            myDB.AddSelectParameter("SSNString", ID.Trim, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
        End If
        If Not String.IsNullOrWhiteSpace(Soundex) Then
            myDB.AddSelectParameter("SoundexLastName", Soundex.Trim, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, Nothing)
        End If
        myDB.AddSelectParameter("LastName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
        myDB.AddSelectParameter("FirstName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, Nothing)
        myDB.DBSelectQuery(ClearRecords, _ds, myAdapter)

        Dim Flagged As FinancialEntityList = Nothing
        If LoadClosedFlagged AndAlso GlobalSettings.UserOptions.ATMFlagRestrictionID > 0 Then
            Flagged = New FinancialEntityList
            Flagged.DBFind(True, DBFindEnum.WithRestrictionIDManAssigned, GlobalSettings.UserOptions.ATMFlagRestrictionID)
        End If

        ' Closed residents that neither rule lets in, and residents above the maximum balance, are
        ' taken out of the list (the rows are detached, not deleted).
        For Index As Integer = Count - 1 To 0 Step -1
            Dim Resident As FinancialEntity = Item(Index)
            Dim Balance As Integer = Resident.GetPrimaryAccountBalance
            Dim Keep As Boolean = Resident.IsActive
            If Not Keep AndAlso LoadClosedWithDebt AndAlso Balance < 0 Then Keep = True
            If Not Keep AndAlso Flagged IsNot Nothing Then
                For Each FlaggedResident As FinancialEntity In Flagged
                    If FlaggedResident.EntityID = Resident.EntityID Then
                        Keep = True
                        Exit For
                    End If
                Next
            End If
            If Keep AndAlso ATMMaxBalance > 0 AndAlso Balance > ATMMaxBalance * 100 Then Keep = False
            If Not Keep Then RemoveAt(Index)
        Next
    End Sub
End Class
