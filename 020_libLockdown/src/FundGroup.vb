' Represents one fund group row, made up of a name, an active flag and a sweep-prevention flag,
' and offers shared helpers that check names and save new or edited groups. The lookups build a
' new FundGroupsList, run one DBFind on it and return its first item, so each lookup queries the
' database. Creation refuses a blank name and then an existing group with the trimmed name before
' calling DBNew. Editing does the same name check but lets the match be the group being edited,
' then calls DBUpdate.
Option Strict On
Option Explicit On

Imports clDatabase
Public Class FundGroup
    '1-3 character key
    '   Name
    '   Active flag
    Inherits TableBase

    Protected _row As dsFundGroups.FundGroupsRow

    ''' <summary>
    ''' Shared message, used by both the create path and the edit path when a name is already taken.
    ''' </summary>
    Private Shared _NameExists As String = "A fund group with this name already exists."

    Public Sub New()
        NewPrep()
        Dim ds As New dsFundGroups
        NewData(ds)
        NewPost()
    End Sub
    Public Sub New(ByRef row As dsFundGroups.FundGroupsRow)
        NewPrep()
        _row = row
        _Baserow = _row
        NewPost()
    End Sub

    ''' <summary>
    ''' Adds a new row to a dataset the caller supplies, so several new groups can share one
    ''' dataset.
    ''' </summary>
    Public Sub New(ByRef ds As dsFundGroups)
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' The defaults are an empty name, active, and sweeping allowed, and the row is added to the
    ''' table at once.
    ''' </summary>
    Public Sub NewData(ByRef ds As dsFundGroups)
        _row = ds.FundGroups.NewFundGroupsRow
        _Baserow = _row
        _row.Name = ""
        _row.IsActive = True
        _row.PreventSweep = False
        ds.FundGroups.AddFundGroupsRow(_row)
    End Sub

    ''' <summary>
    ''' There is no setter, so the key only ever comes from the row.
    ''' </summary>
    ReadOnly Property FundGroupID() As Integer
        Get
            Return _row.FundGroupID
        End Get
    End Property

    Property Name() As String
        Get
            Return _row.Name
        End Get
        Set(ByVal value As String)
            _row.Name = value
        End Set
    End Property

    Property IsActive() As Boolean
        Get
            Return _row.IsActive
        End Get
        Set(ByVal value As Boolean)
            _row.IsActive = value
        End Set
    End Property


    Property PreventSweep() As Boolean
        Get
            Return _row.PreventSweep
        End Get
        Set(ByVal value As Boolean)
            _row.PreventSweep = value
        End Set
    End Property


    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        DBSaveHandler(GlobalSettings.Database.TableAdapters.FundGroups.DataAdapter, rows)
    End Sub

    Public Shared Sub CreateNewFundGroup(Name As String, IsActive As Boolean, PreventSweep As Boolean)
        ' The name is trimmed before its length is tested, so a name of only spaces is refused; a
        ' Nothing name fails on Trim with a NullReferenceException.
        If Name.Trim.Length = 0 Then Throw New Exception("New fund group must have a name")
        If GetFundGroupByName(Name.Trim) Is Nothing = False Then Throw New Exception(_NameExists)

        Dim fg As New FundGroup
        fg.Name = Name.Trim
        fg.IsActive = IsActive
        fg.PreventSweep = PreventSweep
        fg.DBNew()
    End Sub

    Public Shared Sub CreateOrEditFundGroup(FundGroupID As Integer, Name As String, IsActive As Boolean, PreventSweep As Boolean)
        Name = Name.Trim
        If Name.Length = 0 Then Throw New Exception("New fund group must have a name")

        Dim fg As FundGroup = Nothing
        ' An ID of zero or less, or an ID with no stored group, falls through to creation.
        If FundGroupID > 0 Then fg = FundGroup.GetFundGroupByID(FundGroupID)
        If fg Is Nothing Then
            CreateNewFundGroup(Name, IsActive, PreventSweep)
        Else
            ' A match is ignored when it is the group being edited, so a group can be saved under
            ' its own name. For example, group 4 named Bonds can be saved as Bonds again without
            ' error.
            Dim fg2 As FundGroup = FundGroup.GetFundGroupByName(Name)
            If fg2 Is Nothing = False AndAlso fg2.FundGroupID <> fg.FundGroupID Then Throw New Exception(_NameExists)

            fg.Name = Name.Trim
            fg.IsActive = IsActive
            fg.PreventSweep = PreventSweep
            fg.DBUpdate()
        End If
    End Sub

    Public Shared Function GetFundGroupByID(FundGroupID As Integer) As FundGroup
        Dim fg As FundGroup = Nothing
        Dim fgl As New FundGroupsList
        fgl.DBFind(FundGroupsList.DBFindEnum.ByFundGroupID, FundGroupID)
        If fgl.Count > 0 Then fg = fgl.Item(0)
        Return fg
    End Function

    ''' <summary>
    ''' When several rows match, the first one loaded is returned; Nothing is returned when none
    ''' match.
    ''' </summary>
    Public Shared Function GetFundGroupByName(FundGroupName As String) As FundGroup
        Dim fg As FundGroup = Nothing
        Dim fgl As New FundGroupsList
        fgl.DBFind(FundGroupsList.DBFindEnum.ByFundGroupName, FundGroupName)
        If fgl.Count > 0 Then fg = fgl.Item(0)
        Return fg
    End Function


End Class
