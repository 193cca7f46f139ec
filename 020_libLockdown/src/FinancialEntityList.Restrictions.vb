Imports clDatabase

''' <summary>
''' The query conditions that DBFind adds for the user's and the restrictions' limits on entities.
''' </summary>
Partial Public Class FinancialEntityList

    ''' <summary>
    ''' An entity is visible if AllowedUserID is the user, is 0, or is a group the user is assigned
    ''' to, as for bank accounts and cash drawers. Nothing is added when there is no user.
    ''' </summary>
    Private Sub AddUserRestriction(ByVal DB As clDatabase.Database)
        If GlobalSettings.CurrentUser IsNot Nothing AndAlso GlobalSettings.CurrentUser.UserID > 0 Then
            Dim UserID As String = CLng(GlobalSettings.CurrentUser.UserID).ToString
            DB.AddSelectParameter(" (AllowedUserID = 0 OR AllowedUserID = " & UserID & " OR AllowedUserID IN (SELECT GroupID FROM UserGroupAssignments WHERE UserID = " &
                                  UserID & "))", 0, SearchParameter.ParamTestEnum.Passthrough)
        End If
    End Sub

    ''' <summary>
    ''' Loads the active residents that the restriction covers (its auto-assign rules included) into
    ''' this list, replacing its rows, and returns the list.
    ''' </summary>
    Public Function GetEntitiesByRestriction(ByVal Restriction As Restriction) As FinancialEntityList
        Dim Restrictions As New RestrictionList
        Restrictions.DBFind(RestrictionList.DBFindEnum.ByID, Restriction.RestrictionID)
        DBFindByRestriction(True, DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident, Nothing, Nothing, Restrictions, False,
                            SearchParameterGroup.LogicalOperationEnum.AndOperation, True)
        Return Me
    End Function

    ''' <summary>
    ''' Narrows the query to residents that the restrictions' inclusive rules match on address and
    ''' gender (RestrictionRule.IsMatch's fields that live on the entity row; "*" matches anything,
    ''' a leading or trailing "*" matches by suffix or prefix). A restriction matches through any of
    ''' its rules; the restrictions are joined by RestrictionLogicalOperator. A restriction with an
    ''' unlimited rule limits nothing.
    ''' </summary>
    Private Sub AddResidentRestrictionParameters(ByVal Restrictions As RestrictionList, ByVal Rules As RestrictionRuleList, ByVal RestrictionLogicalOperator As SearchParameterGroup.LogicalOperationEnum)
        Dim DB As clDatabase.Database = GlobalSettings.Database
        Dim Limits As New List(Of List(Of Dictionary(Of String, String)))
        For Each r As Restriction In Restrictions
            Dim RuleLimits As New List(Of Dictionary(Of String, String))
            For Each rule As RestrictionRule In Rules
                If rule.RestrictionID <> r.RestrictionID OrElse Not rule.IsInclusive Then Continue For
                Dim Fields As New Dictionary(Of String, String)
                For Each f As KeyValuePair(Of String, String) In New Dictionary(Of String, String) From {
                        {"Location1", rule.Location1}, {"Location2", rule.Location2}, {"Location3", rule.Location3}, {"Location4", rule.Location4}, {"Gender", rule.Gender}}
                    Dim v As String = If(f.Value, "*").Trim
                    If v <> "*" AndAlso v.Length > 0 Then Fields.Add(f.Key, v.Replace("*", "%"))
                Next
                If Fields.Count = 0 Then RuleLimits = Nothing : Exit For
                RuleLimits.Add(Fields)
            Next
            If RuleLimits IsNot Nothing AndAlso RuleLimits.Count > 0 Then
                Limits.Add(RuleLimits)
            ElseIf RestrictionLogicalOperator = SearchParameterGroup.LogicalOperationEnum.OrOperation Then
                Exit Sub
            End If
        Next
        If Limits.Count = 0 Then Exit Sub

        Dim Outer As Long = DB.AddSelectGroup(0, RestrictionLogicalOperator)
        For Each RuleLimits As List(Of Dictionary(Of String, String)) In Limits
            Dim RestrictionGroup As Long = DB.AddSelectGroup(Outer, SearchParameterGroup.LogicalOperationEnum.OrOperation)
            For Each Fields As Dictionary(Of String, String) In RuleLimits
                Dim RuleGroup As Long = DB.AddSelectGroup(RestrictionGroup, SearchParameterGroup.LogicalOperationEnum.AndOperation)
                For Each f As KeyValuePair(Of String, String) In Fields
                    DB.AddSelectParameter(f.Key, f.Value, SearchParameter.ParamTestEnum.LikeString, , False, RuleGroup)
                Next
            Next
        Next
    End Sub

End Class
