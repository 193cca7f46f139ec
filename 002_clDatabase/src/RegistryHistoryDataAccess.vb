''' <summary>
''' Records and reads a change history of named values in a RegistryHistory table, through the
''' Database object passed to the constructor. Building an instance first creates the table if it
''' does not yet exist, so every later call can assume the table is there. RecordHistory inserts one
''' row per change, skipping names in the ignore list given at construction. The two read methods
''' join each history row to Users to return the user name in place of the stored UserID. All SQL
''' values go in through the private SetParameter helper.
''' </summary>
Public Class RegistryHistoryDataAccess
    Private _Database As Database
    Private _NamesToIgnore As List(Of String)
    ''' <summary>
    ''' Delegates to the full constructor with an empty ignore list, so this form records every
    ''' name.
    ''' </summary>
    Public Sub New(Database As Database)
        Me.New(Database, New List(Of String))
    End Sub
    Public Sub New(Database As Database, NamesToIgnore As List(Of String))
        _Database = Database
        _NamesToIgnore = NamesToIgnore
        ' Runs on every construction, so the table exists before any insert or query on this
        ' instance.
        Call UpdateDataStructure()
    End Sub

    ''' <summary>
    ''' Creates the table only when OBJECT_ID finds no user table of that name; an existing table is
    ''' left as it is, even if its columns differ.
    ''' </summary>
    Private Sub UpdateDataStructure()
        _Database.SQLNonQueryNoTimeout("IF OBJECT_ID('RegistryHistory','U') is null
CREATE TABLE [dbo].[RegistryHistory](
	[RegistryHistoryID] [int] IDENTITY(1,1) NOT NULL,
	[Name] [char](50) NOT NULL,
	[ID] [int] NOT NULL,
	[Priority] [int] NOT NULL,
	[Oldvalue] [varchar](1000) NOT NULL,
	[Newvalue] [varchar](1000) NOT NULL,
	[DateChanged] [datetime] NOT NULL,
	[UserID] [int] NOT NULL,
    [StationID] [int] NOT NULL
 CONSTRAINT [PK_RegistryHistory] PRIMARY KEY CLUSTERED 
(
	[RegistryHistoryID] ASC
)
) 
")

    End Sub
    ''' <summary>
    ''' Returns at most RecordsToReturn rows for Key, newest first. For example, 5 makes the query
    ''' start "Select top 5". The count is an Integer, so only digits are formatted into the SQL.
    ''' </summary>
    Public Function GetHistoryForKeyLimitValues(Key As String, RecordsToReturn As Integer) As List(Of RegistryHistory)
        Dim cmd As IDbCommand = _Database.GetCommand
        Call SetParameter(cmd, "@Name", Key)
        cmd.CommandText = String.Format("Select top {0} Name, ID, Priority, OldValue, NewValue, DateChanged, UserName, StationID, RegistryHistoryID " & _
                                        "From RegistryHistory " & _
                                        "Join Users on RegistryHistory.UserID = Users.UserID " & _
                                        "WHERE Name = @Name Order By DateChanged Desc", RecordsToReturn)
        Dim results As New List(Of RegistryHistory)

        Using dr = cmd.ExecuteReader
            Dim registryHistory As RegistryHistory
            While dr.Read
                registryHistory = New RegistryHistory
                registryHistory.Name = dr("Name")
                registryHistory.ID = dr("ID")
                registryHistory.Priority = dr("Priority")
                registryHistory.OldValue = dr("OldValue")
                registryHistory.NewValue = dr("NewValue")
                registryHistory.DateChanged = dr("DateChanged")
                ' UserName is filled from the Users table, not from RegistryHistory.
                registryHistory.UserName = dr("Username")
                registryHistory.StationID = dr("StationID")
                registryHistory.RegistryHistoryID = dr("RegistryHistoryID")
                results.Add(registryHistory)
            End While
        End Using
        Return results
    End Function
    ''' <summary>
    ''' Same mapping as GetHistoryForKeyLimitValues but with no row limit and no ORDER BY, so the
    ''' row order is whatever the database returns.
    ''' </summary>
    Public Function GetHistoryForKey(Key As String) As List(Of RegistryHistory)
        Dim cmd As IDbCommand = _Database.GetCommand
        Call SetParameter(cmd, "@Name", Key)
        cmd.CommandText = "Select Name, ID, Priority, OldValue, NewValue, DateChanged, UserName, StationID, RegistryHistoryID " & _
                          "From RegistryHistory " & _
                          "Join Users on RegistryHistory.UserID = Users.UserID " & _
                          "WHERE Name = @Name"
        Dim results As New List(Of RegistryHistory)

        Using dr = cmd.ExecuteReader
            Dim registryHistory As RegistryHistory
            While dr.Read
                registryHistory = New RegistryHistory
                registryHistory.Name = dr("Name")
                registryHistory.ID = dr("ID")
                registryHistory.Priority = dr("Priority")
                registryHistory.OldValue = dr("OldValue")
                registryHistory.NewValue = dr("NewValue")
                registryHistory.DateChanged = dr("DateChanged")
                registryHistory.UserName = dr("Username")
                registryHistory.StationID = dr("StationID")
                registryHistory.RegistryHistoryID = dr("RegistryHistoryID")
                results.Add(registryHistory)
            End While
        End Using
        Return results
    End Function
    Public Sub RecordHistory(Name As String, ID As Integer, Priority As Integer, OldValue As String, NewValue As String, UserID As Integer, StationID As Integer)
        ' The ignore check uses List.Contains, so a name is skipped only on an exact,
        ' case-sensitive match.
        If Not _NamesToIgnore.Contains(Name) Then
            Dim cmd As IDbCommand = _Database.GetCommand
            cmd.CommandText = _
             "INSERT INTO RegistryHistory(Name, ID, Priority, OldValue, NewValue, DateChanged, UserID, StationID) " & _
             "VALUES (@Name, @ID, @Priority, @OldValue, @NewValue, GetDate(), @UserID, @StationID)"
            Call SetParameter(cmd, "@Name", Name)
            Call SetParameter(cmd, "@ID", ID)
            Call SetParameter(cmd, "@Priority", Priority)
            Call SetParameter(cmd, "@OldValue", OldValue)
            Call SetParameter(cmd, "@NewValue", NewValue)
            Call SetParameter(cmd, "@UserID", UserID)
            Call SetParameter(cmd, "@StationID", StationID)
            Call cmd.ExecuteNonQuery()
        Else
            Debug.WriteLine("Ignoring Name " & Name)
        End If
    End Sub
    ''' <summary>
    ''' The value parameter is a String, so the Integer arguments from RecordHistory are converted
    ''' to text before they are bound.
    ''' </summary>
    Private Sub SetParameter(cmd As IDbCommand, Name As String, value As String)
        Dim p As IDbDataParameter = cmd.CreateParameter
        p.ParameterName = Name
        p.Value = value
        cmd.Parameters.Add(p)
    End Sub
End Class
