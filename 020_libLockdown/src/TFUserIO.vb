''' <summary>
''' Imports and exports users and group templates as semicolon-separated lines, one account per
''' line, through the TFFileFromString hooks. BeforeImport resets the shared state.
''' ProcessImportLine then parses each line with ParseImportLine and hands it to one of two paths:
''' ClassicSaveWithMultipleGroups creates a new account, while AddEditInactivate, used when the
''' UserImportUpdatesRecords option is on, updates a matching imported account and creates only
''' missing ones. AfterImport then inactivates imported accounts whose names were not seen in the
''' file and reports the issues it collected. ExportUsers writes the first eight columns in the same
''' layout that ParseImportLine reads.
''' </summary>
Public Class TFUserIO
    Inherits TFFileFromString
    Private _Users As UserList
    Private _ImportedUsers As List(Of String)
    Private _IssuesEncountered As String
    ''' <summary>
    ''' When set, AfterImport skips both message boxes, so an import can run without a user
    ''' interface.
    ''' </summary>
    Private _IsUnitTest As Boolean = False
    Public Property IsUnitTest As Boolean
        Get
            Return _IsUnitTest
        End Get
        Set(ByVal value As Boolean)
            _IsUnitTest = value
        End Set
    End Property
    ''' <summary>
    ''' The option is checked for every line. With it off, each nonblank line becomes a new account
    ''' through DBNew, with no check for an existing username. With it on, AddEditInactivate looks
    ''' the name up first.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        If GlobalSettings.UserOptions.UserImportUpdatesRecords("") Then
            AddEditInactivate(Line)
        Else
            ClassicSaveWithMultipleGroups(Line)
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Creates the account from one line, then links it to each group named in the pipe-separated
    ''' Group field and creates any missing group template. The user is saved with DBNew before any
    ''' group is added, and each new group is saved before its UserID is passed to
    ''' AddGroupAssignment.
    ''' </summary>
    Private Sub ClassicSaveWithMultipleGroups(ByVal Line As String)
        Dim TheData As ImportLine
        Dim NewUser As User
        Dim GroupAssignmentsList As String()
        Dim Groups As UserList
        Dim Group As User
        If Line.Trim.Length > 0 Then
            TheData = ParseImportLine(Line)
            NewUser = New User
            NewUser.RunExtraDBChecks = False
            NewUser.IsGroupTemplate = TheData.IsGroupTemplate
            NewUser.UserName = TheData.Username
            NewUser.FirstName = TheData.FirstName
            NewUser.LastName = TheData.LastName
            NewUser.Password = TheData.Password
            NewUser.IsActive = TheData.IsActive
            NewUser.ImportSecurityToken(TheData.SecurityToken1)
            NewUser.ImportSecurityToken2(TheData.SecurityToken2)
            ' Imported accounts take the default facility of the user running the import, not a
            ' value from the file.
            NewUser.DefaultFacilityID = GlobalSettings.CurrentUser.DefaultFacilityID
            NewUser.IsImported = True
            NewUser.ForcePasswordReset = TheData.ForcePasswordReset
            NewUser.DBNew(Nothing)
            ' Group is Nothing when the line has only eight fields, as in files written by
            ' ExportUsers, and then no groups are assigned.
            If TheData.Group IsNot Nothing AndAlso TheData.Group.Length > 0 Then
                GroupAssignmentsList = TheData.Group.Split("|")
                For Each GroupAssignment As String In GroupAssignmentsList
                    If GroupAssignment.Length > 0 Then
                        Groups = New UserList
                        ' The lookup uses the trimmed, upper-cased name, and a missing group is
                        ' created with the trimmed name.
                        Groups.DBFind(UserList.DBFindEnum.ByUserName, GroupAssignment.Trim.ToUpper)
                        Group = New User
                        If Groups.Count = 0 Then
                            Group.UserName = GroupAssignment.Trim
                            Group.IsGroupTemplate = True
                            Group.IsActive = True
                            Group.IsImported = True
                            Group.DefaultFacilityID = GlobalSettings.CurrentUser.DefaultFacilityID
                            Group.DBNew(Nothing)
                        Else
                            Group = Groups.Item(0)
                        End If
                        NewUser.AddGroupAssignment(Group.UserID)
                    End If
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Non-template lines are recorded for AfterImport and matched by username. A match is updated
    ''' or rejected with a message in _IssuesEncountered, and a line with no match is created
    ''' through ClassicSaveWithMultipleGroups. A template line only creates a group when the
    ''' AllGroups search with that name finds nothing.
    ''' </summary>
    Private Sub AddEditInactivate(ByVal Line As String)
        Dim TheData As ImportLine
        Dim UserBeingEdited As Boolean = False
        Dim Users As UserList
        Dim UserFound As User
        Dim GroupAssignmentsList As String()
        Dim AssignedGroups As UserGroupAssignmentList
        Dim GroupsInList As List(Of Integer)
        Dim Groups As UserList
        If Line.Trim.Length > 0 Then
            TheData = ParseImportLine(Line)
            If Not TheData.IsGroupTemplate Then
                Users = New UserList
                ' Names are stored upper-cased so that AfterImport can compare them with UCase of
                ' each account's name. Group template lines never reach this list.
                _ImportedUsers.Add(TheData.Username.ToUpper)
                Users.DBFind(UserList.DBFindEnum.ByUserName, TheData.Username)
                If Users.Count > 0 Then
                    UserFound = Users.Item(0)
                    'if user not one that is replacing users in file
                    If UserFound.IsImported = True AndAlso UserFound.UserID > 2 AndAlso UserFound.IsInternal = False AndAlso UserFound.AccountType = User.AccountTypeEnum.Facility Then
                        UserFound.RunExtraDBChecks = False
                        'only check for updates if account is active and not the default account (or some other account with userid 1 or 2, which are reserved for initial application bootstrap such as the Syslog account)
                        If UserFound.UserID > 2 AndAlso UserFound.IsInternal = False AndAlso UserFound.AccountType = User.AccountTypeEnum.Facility Then
                            ' Each changed field is saved with its own DBUpdate, so a line that
                            ' matches the stored account makes no update call. Password, tokens
                            ' and ForcePasswordReset from the file are not applied to an existing
                            ' account.
                            If UserFound.IsActive = False Then
                                UserFound.IsActive = True
                                UserFound.DBUpdate(Nothing)
                            End If
                            If UserFound.FirstName <> TheData.FirstName Then
                                UserFound.FirstName = TheData.FirstName
                                UserFound.DBUpdate(Nothing)
                            End If
                            If UserFound.LastName <> TheData.LastName Then
                                UserFound.LastName = TheData.LastName
                                UserFound.DBUpdate(Nothing)
                            End If

                            ' Group sync runs only when the line has a ninth field. An empty ninth
                            ' field, as in "u1;First;Last;pw;True;False;0;0;", still passes this
                            ' check and yields no group IDs, so the loop below removes every
                            ' existing assignment.
                            If TheData.Group IsNot Nothing Then
                            AssignedGroups = UserFound.UserGroupAssignments
                            GroupsInList = New List(Of Integer)
                            GroupAssignmentsList = TheData.Group.Split("|")
                            For Each GroupAssignment As String In GroupAssignmentsList
                                If GroupAssignment.Length > 0 Then
                                    'see if group exists
                                    Groups = New UserList
                                    'create group
                                    Groups.DBFind(UserList.DBFindEnum.ByUserName, GroupAssignment.Trim.ToUpper)
                                    Dim Group As New User
                                    If Groups.Count = 0 Then
                                        Group.RunExtraDBChecks = False
                                        Group.UserName = GroupAssignment.Trim
                                        Group.IsGroupTemplate = True
                                        Group.IsActive = True
                                        Group.IsImported = True
                                        Group.DefaultFacilityID = GlobalSettings.CurrentUser.DefaultFacilityID
                                        Group.DBNew(Nothing)
                                    Else
                                        Group = Groups.Item(0)
                                        Group.RunExtraDBChecks = False
                                    End If
                                    ' GroupsInList collects the ID of every group named on the
                                    ' line, whether found or just created, for the removal pass.
                                    GroupsInList.Add(Group.UserID)
                                    Dim AssignedGroup As UserGroupAssignment = AssignedGroups.Find(UserGroupAssignmentList.FindEnum.ByGroupID, Group.UserID)
                                    If AssignedGroup Is Nothing Then UserFound.AddGroupAssignment(Group.UserID)
                                End If
                            Next
                            ' Assignments to groups not named on the line are removed, so the
                            ' line's Group field becomes the user's full group list.
                            For Each AssignedGroup As UserGroupAssignment In AssignedGroups
                                If Not GroupsInList.Contains(AssignedGroup.GroupID) Then
                                    UserFound.RemoveGroupAssignment(AssignedGroup.GroupID)
                                End If
                            Next
                            End If
                        End If
                    Else
                        _IssuesEncountered &= String.Format("UseName: {0} cannot be updated by user import as it is not an imported account.{1}", TheData.Username, vbCrLf)
                    End If
                Else
                    ClassicSaveWithMultipleGroups(Line)
                End If
            Else
                Groups = New UserList
                Groups.DBFind(UserList.DBFindEnum.AllGroups, TheData.Username)
                If Groups.Count = 0 Then
                    ClassicSaveWithMultipleGroups(Line)
                End If
            End If
        End If
    End Sub
    Private Structure ImportLine
        Public Username As String
        Public FirstName As String
        Public LastName As String
        Public Password As String
        Public IsActive As Boolean
        Public IsGroupTemplate As Boolean
        Public SecurityToken1 As Long
        Public SecurityToken2 As Long
        Public Group As String
        Public ForcePasswordReset As Boolean
    End Structure
    ''' <summary>
    ''' Splits on semicolons with no quoting. At least eight fields are required because Fields(7)
    ''' is read without a length check. Text converts implicitly to Boolean and Long. For
    ''' "u1;First;Last;pw;True;False;123;;Staff|Nurse;True", SecurityToken2 stays 0 because field 7
    ''' is empty, Group is "Staff|Nurse" and ForcePasswordReset is True.
    ''' </summary>
    Private Function ParseImportLine(ByVal line As String) As ImportLine
        Dim Fields As String()
        Dim TheData As ImportLine
        Fields = line.Split(";")
        TheData.Username = Fields(0)
        TheData.FirstName = Fields(1)
        TheData.LastName = Fields(2)
        TheData.Password = Fields(3)
        TheData.IsActive = Fields(4)
        TheData.IsGroupTemplate = Fields(5)
        TheData.SecurityToken1 = Fields(6)
        If Fields(7).Length > 0 Then TheData.SecurityToken2 = Fields(7)
        If Fields.Length > 8 Then TheData.Group = Fields(8)
        If Fields.Length > 9 Then TheData.ForcePasswordReset = Fields(9)
        Return TheData
    End Function
    ''' <summary>
    ''' Each value is the column index of that field as read by ParseImportLine and written by
    ''' AddUserLine.
    ''' </summary>
    Public Enum TFUserFormat As Integer
        Username = 0
        FirstName = 1
        LastName = 2
        Password = 3
        IsActive = 4
        IsGroupTemplate = 5
        SecurityToken1 = 6
        SecurityToken2 = 7
        Group = 8
        ForcePasswordReset = 9
    End Enum
    ''' <summary>
    ''' Must run before ProcessImportLine in update mode, because AddEditInactivate adds to
    ''' _ImportedUsers and appends to _IssuesEncountered.
    ''' </summary>
    Protected Overrides Function BeforeImport() As String
        _Users = New UserList
        _ImportedUsers = New List(Of String)
        _IssuesEncountered = String.Empty
        Return Nothing
    End Function

    Protected Overrides Function AfterImport() As String
        Dim ImportedUserList As UserList
        If GlobalSettings.UserOptions.UserImportUpdatesRecords("") Then
            ImportedUserList = New UserList
            ImportedUserList.DBFind(UserList.DBFindEnum.ActiveImportedUsers, 0)
            ' An active imported account above UserID 2 is inactivated when its upper-cased name
            ' was not on any processed non-template line.
            For Each User As User In ImportedUserList
                If User.IsImported AndAlso User.IsActive AndAlso Not _ImportedUsers.Contains(UCase(User.UserName)) AndAlso User.UserID > 2 Then
                    'inactivate
                    User.RunExtraDBChecks = False
                    User.IsActive = False
                    User.DBUpdate(Nothing)
                End If
            Next
            ' Messages appear only in update mode, and classic mode finishes without a summary.
            If IsUnitTest = False Then
                If _IssuesEncountered.Length > 0 Then
                    _IssuesEncountered &= "Other users in file have been imported."
                    MsgBox(_IssuesEncountered, MsgBoxStyle.Exclamation, "Issue encountered during import")
                Else
                    MsgBox("Users have been imported.", MsgBoxStyle.Information, "Users imported")
                End If
            End If
        End If
        Return MyBase.AfterImport()
    End Function

    ''' <summary>
    ''' Every user and group except UserID 1 is appended to _FileContents before ExportFile writes
    ''' the file.
    ''' </summary>
    Public Sub ExportUsers()
        _Users = New UserList
        _Users.DBFind(UserList.DBFindEnum.AllUsersAndGroups, 0)
        For Each User As User In _Users
            'don't export default user
            If User.UserID <> 1 Then AddUserLine(User)
        Next
        ExportFile(Nothing)
    End Sub
    Private Sub AddUserLine(ByVal ExportUser As User)
        _FileContents.Append(StripSemiColon(ExportUser.UserName))
        _FileContents.Append(";")
        _FileContents.Append(StripSemiColon(ExportUser.FirstName))
        _FileContents.Append(";")
        _FileContents.Append(StripSemiColon(ExportUser.LastName))
        _FileContents.Append(";")
        ' The password column is always the literal IMPORT, and the Group and ForcePasswordReset
        ' columns are not written. Re-importing this file therefore assigns no groups in classic
        ' mode and leaves existing assignments unchanged in update mode.
        _FileContents.Append("IMPORT;")
        ' Booleans are appended as True or False, which ParseImportLine converts back.
        _FileContents.Append(ExportUser.IsActive)
        _FileContents.Append(";")
        _FileContents.Append(ExportUser.IsGroupTemplate)
        _FileContents.Append(";")
        _FileContents.Append(ExportUser.SecurityToken1)
        _FileContents.Append(";")
        _FileContents.Append(ExportUser.SecurityToken2)
        _FileContents.Append(Environment.NewLine)
    End Sub
End Class
