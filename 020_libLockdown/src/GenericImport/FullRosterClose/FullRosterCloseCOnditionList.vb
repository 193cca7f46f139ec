' Typed wrapper over ArrayList holding the close conditions that FullRosterClose iterates. Each
' member forwards to the matching base ArrayList method with a FullRosterCloseCondition parameter.
' The untyped base members stay available, so other objects can still be stored through them.
Namespace GenericImport.FullRosterClose
Public Class FullRosterCloseCOnditionList
    Inherits ArrayList

    ''' <summary>
    ''' The getter converts the stored Object implicitly, so an element that is not a
    ''' FullRosterCloseCondition throws InvalidCastException on read.
    ''' </summary>
    Default Public Overloads Property Item(ByVal Index As Integer) As FullRosterCloseCondition
        Get
            Return MyBase.Item(Index)
        End Get
        Set(ByVal Value As FullRosterCloseCondition)
            MyBase.Item(Index) = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the index of the added condition. List order is the order in which CloseAccounts
    ''' checks the conditions.
    ''' </summary>
    Public Overloads Function Add(ByVal FullRosterCloseCondition As FullRosterCloseCondition) As Integer
        Return MyBase.Add(FullRosterCloseCondition)
    End Function

    ''' <summary>
    ''' The condition classes shown don't override Equals, so Remove and the search methods below
    ''' compare by reference.
    ''' </summary>
    Public Overloads Sub Remove(ByVal FullRosterCloseCondition As FullRosterCloseCondition)
        MyBase.Remove(FullRosterCloseCondition)
    End Sub

    Public Overloads Function Contains(ByVal FullRosterCloseCondition As FullRosterCloseCondition) As Boolean
        Return MyBase.Contains(FullRosterCloseCondition)
    End Function

    Public Overloads Function IndexOf(ByVal FullRosterCloseCondition As FullRosterCloseCondition) As Integer
        Return MyBase.IndexOf(FullRosterCloseCondition)
    End Function

    Public Overloads Function IndexOf(ByVal FullRosterCloseCondition As FullRosterCloseCondition, ByVal startindex As Integer) As Integer
        Return MyBase.IndexOf(FullRosterCloseCondition, startindex)
    End Function

    Public Overloads Function IndexOf(ByVal FullRosterCloseCondition As FullRosterCloseCondition, ByVal StartIndex As Integer, ByVal Count As Integer) As Integer
        Return MyBase.IndexOf(FullRosterCloseCondition, StartIndex, Count)
    End Function

    Public Overloads Function LastIndexOf(ByVal FullRosterCloseCondition As FullRosterCloseCondition) As Integer
        Return MyBase.LastIndexOf(FullRosterCloseCondition)
    End Function

    Public Overloads Function LastIndexOf(ByVal FullRosterCloseCondition As FullRosterCloseCondition, ByVal StartIndex As Integer) As Integer
        Return MyBase.LastIndexOf(FullRosterCloseCondition, StartIndex)
    End Function

    Public Overloads Function LastIndexOf(ByVal FullRosterCloseCondition As FullRosterCloseCondition, ByVal StartIndex As Integer, ByVal Count As Integer) As Integer
        Return MyBase.LastIndexOf(FullRosterCloseCondition, StartIndex, Count)
    End Function

    Public Overloads Sub Insert(ByVal Index As Integer, ByVal FullRosterCloseCondition As FullRosterCloseCondition)
        MyBase.Insert(Index, FullRosterCloseCondition)
    End Sub


End Class
End Namespace
