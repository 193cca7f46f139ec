' An ArrayList of Action objects with typed overloads of the common members. It can test whether
' any action of a given exact type passes its conditions, and it can run every action in list
' order against one ActionData. SaveForLater writes each action, and each of its conditions, as
' release records under a resident's first EntityRelease. It skips actions or conditions that do
' not describe themselves through the release interfaces, and actions already stored as active for
' that release.
Namespace GenericImport
Public Class ActionList
    Inherits ArrayList

    ''' <summary>
    ''' These overloads only add a typed signature. The ArrayList members taking Object stay
    ''' visible, so non-Action items can still be added, and the Item getter would then fail its
    ''' implicit cast.
    ''' </summary>
    Public Overloads Function Add(ByVal Action As Action) As Integer
        Return MyBase.Add(Action)
    End Function

    Public Overloads Sub Remove(ByVal Action As Action)
        MyBase.Remove(Action)
    End Sub

    Public Overloads Function Contains(ByVal Action As Action) As Boolean
        Return MyBase.Contains(Action)
    End Function

    Public Overloads Function IndexOf(ByVal Action As Action) As Integer
        Return MyBase.IndexOf(Action)
    End Function

    Public Overloads Function IndexOf(ByVal Action As Action, ByVal startindex As Integer) As Integer
        Return MyBase.IndexOf(Action, startindex)
    End Function

    Public Overloads Function IndexOf(ByVal Action As Action, ByVal StartIndex As Integer, ByVal Count As Integer) As Integer
        Return MyBase.IndexOf(Action, StartIndex, Count)
    End Function

    Public Overloads Function LastIndexOf(ByVal Action As Action) As Integer
        Return MyBase.LastIndexOf(Action)
    End Function

    Public Overloads Function LastIndexOf(ByVal Action As Action, ByVal StartIndex As Integer) As Integer
        Return MyBase.LastIndexOf(Action, StartIndex)
    End Function

    Public Overloads Function LastIndexOf(ByVal Action As Action, ByVal StartIndex As Integer, ByVal Count As Integer) As Integer
        Return MyBase.LastIndexOf(Action, StartIndex, Count)
    End Function

    Public Overloads Sub Insert(ByVal Index As Integer, ByVal Action As Action)
        MyBase.Insert(Index, Action)
    End Sub

    Default Public Overloads Property Item(ByVal Index As Integer) As Action
        Get
            Return MyBase.Item(Index)
        End Get
        Set(ByVal Value As Action)
            MyBase.Item(Index) = Value
        End Set
    End Property

    ''' <summary>
    ''' The match is on the exact runtime type, so subclasses of Type are not counted. The first
    ''' action whose IsValid passes ends the loop. An empty list, or no passing action, returns
    ''' False.
    ''' </summary>
    Public Function ContainsValidAction(ByVal Type As System.Type, ByVal Data As Object) As Boolean
        Dim retval As Boolean
        For Each a As Action In Me
            If a.GetType Is Type Then
                If a.IsValid(Data) Then
                    retval = True
                    Exit For
                End If
            End If
        Next
        Return retval
    End Function

    ''' <summary>
    ''' Runs in list order. Each action attaches and clears the import field on the same ActionData,
    ''' so the argument must convert to ActionData.
    ''' </summary>
    Public Sub ExecuteActions(ByVal Data As Object)
        For Each a As Action In Me
            a.Execute(Data)
        Next
    End Sub

    Public Sub SaveForLater(ByVal Resident As FinancialEntity)
        Dim actionpasses As Boolean = True
        Dim conditionspasses As Boolean = True

        Dim rl As New EntityReleaseList
        ' Only the first release found for the entity is used. When none is found, nothing is
        ' written.
        rl.DBFind(EntityReleaseList.DBFindEnum.ByEntityID, Resident.EntityID)

        If rl.Count > 0 Then
            Dim Release As EntityRelease = rl(0)
            For Each act As Action In Me
                actionpasses = True

                Dim RA As New EntityReleaseAction
                RA.EntityReleaseID = Release.EntityReleaseID

                ' Only actions implementing IEntityReleaseAction can be stored. The rest are
                ' skipped, along with their conditions.
                If GetType(IEntityReleaseAction).IsAssignableFrom(act.GetType) Then
                    Dim era As IEntityReleaseAction = CType(act, IEntityReleaseAction)
                    RA.ActionName = era.ActionName
                    RA.ActionType = era.ActionType
                    RA.DataValue1 = era.DataValue1
                    RA.DataValue2 = era.DataValue2
                    RA.ProcessType = EntityReleaseAction.ProcessTypes.Text
                Else
                    actionpasses = False
                End If

                If actionpasses Then
                    Dim rll As New EntityReleaseActionList
                    ' An active stored action for this release with the same name, type, both data
                    ' values and processed flag counts as a duplicate. A duplicate skips the new
                    ' action and all of its conditions.
                    rll.DBFind(True, EntityReleaseActionList.DBFindEnum.ActiveByEntityReleaseID, Release.EntityReleaseID)
                    For Each ra2 As EntityReleaseAction In rll
                        If ra2.ActionName = RA.ActionName AndAlso _
                            ra2.ActionType = RA.ActionType AndAlso _
                            ra2.DataValue1 = RA.DataValue1 AndAlso _
                            ra2.DataValue2 = RA.DataValue2 AndAlso _
                            ra2.EntityReleaseID = RA.EntityReleaseID AndAlso _
                            ra2.IsProcessed = RA.IsProcessed Then

                            actionpasses = False
                        End If
                    Next

                    If actionpasses Then

                        ' The action row is inserted before its conditions, and each condition
                        ' reads RA.EntityReleaseActionID after this insert.
                        RA.DBNew()

                        For Each ac As ActionCondition In act.ActionConditions
                            conditionspasses = True

                            Dim RAC As New ReleaseActionCondition
                            RAC.EntityReleaseActionID = RA.EntityReleaseActionID
                            RAC.ContinuationType = ac.ContinuationType
                            RAC.PropertyName = ac.PropName
                            RAC.DataType = ac.PropertyType.ToString
                            RAC.InvertResult = ac.InvertedResult

                            ' A condition that does not implement IReleaseActionCondition is
                            ' skipped on its own. The action row stays saved.
                            If GetType(IReleaseActionCondition).IsAssignableFrom(ac.GetType) Then
                                Dim rac2 As IReleaseActionCondition = CType(ac, IReleaseActionCondition)
                                RAC.ConditionType = rac2.ConditionType
                                RAC.DateMatchType = rac2.DateMatchType
                                RAC.DateTimespan = rac2.DateTimespan
                                RAC.BaseDate = rac2.BaseDate
                                RAC.MatchValues = rac2.MatchValues
                                RAC.MultiValueFieldIndex = rac2.MultiValueFieldIndex
                                RAC.IgnoreCase = rac2.IgnoreCase
                            Else
                                conditionspasses = False
                            End If

                            If conditionspasses Then

                                RAC.DBNew()

                            End If

                        Next

                    End If

                End If
            Next
        End If
    End Sub

End Class
End Namespace
