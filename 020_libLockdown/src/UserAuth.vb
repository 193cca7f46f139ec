' Wraps one row of the user auths table, which records a login: the user, the station, the start,
' heartbeat and end times, and the local and web authentication results. Every constructor calls
' the base NewPrep and NewPost around its setup. Constructors either wrap an existing row or
' create a new row with defaults and add it to a dataset. Display properties turn the stored
' values into text. Validate requires a username before a save, and DBSave hands rows to the base
' save handler with the UserAuths adapter.
Imports clDatabase

Public Class UserAuth
    Inherits TableBase
    Protected _row As dsUserAuths.UserAuthsRow

    Public Sub New()
        MyBase.New()
        ' Uses a private dataset, so the new row lives in a table of its own.
        NewPrep()
        Dim ds As New dsUserAuths
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' Wraps an existing row without applying defaults; property writes go straight to that row.
    ''' </summary>
    Public Sub New(ByRef row As dsUserAuths.UserAuthsRow)
        MyBase.New()
        NewPrep()
        _row = row
        Me._Baserow = Me._row
        NewPost()
    End Sub

    ''' <summary>
    ''' Adds the new row to the caller's dataset so it can be saved along with that dataset's other
    ''' rows.
    ''' </summary>
    Public Sub New(ByRef ds As dsUserAuths)
        MyBase.New()
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub

    Private Sub NewData(ByRef ds As dsUserAuths)
        ' The row is added to the table at once, before a username is set, so Validate rejects it
        ' until Username is filled in.
        _row = ds.UserAuths.NewUserAuthsRow()
        Me._Baserow = _row

        _row.UserID = 0
        _row.Username = String.Empty
        _row.Username2FA = String.Empty
        _row.User2FA = Guid.Empty
        _row.AccessStart = DateNow()
        _row.AccessHeartbeat = DateNow()
        ' 1/1/1900 marks an access that has not ended, which DisplayEndDate turns into "Not
        ' Ended".
        _row.AccessEnd = #1/1/1900#
        ' StationID defaults to 0 when no station is set.
        Dim StationID As Integer = 0
        If Not GlobalSettings.Station Is Nothing Then StationID = GlobalSettings.Station.StationID
        _row.StationID = StationID
        _row.AuthResponseLocal = 0
        _row.AuthResponseWeb = 0
        ds.UserAuths.AddUserAuthsRow(_row)
    End Sub

    Public ReadOnly Property UserAuthID() As Integer
        Get
            Return _row.UserAuthID
        End Get
    End Property

    Public Property UserID() As Integer?
        Get
            ' The getter never returns Nothing, and setting Nothing throws an
            ' InvalidOperationException from value.Value.
            Return New Integer?(_row.UserID)
        End Get
        Set(ByVal value As Integer?)
            _row.UserID = value.Value
        End Set
    End Property

    Public Property Username() As String
        Get
            Return _row.Username
        End Get
        Set(ByVal value As String)
            _row.Username = value
        End Set
    End Property

    Public Property User2FA() As Guid
        Get
            Return _row.User2FA
        End Get
        Set(ByVal value As Guid)
            _row.User2FA = value
        End Set
    End Property

    Public Property Username2FA() As String
        Get
            Return _row.Username2FA
        End Get
        Set(ByVal value As String)
            _row.Username2FA = value
        End Set
    End Property

    Public Property AccessStart() As Date
        Get
            Return _row.AccessStart
        End Get
        Set(ByVal value As Date)
            _row.AccessStart = value
        End Set
    End Property

    Public Property AccessHeartbeat() As Date
        Get
            Return _row.AccessHeartbeat
        End Get
        Set(value As Date)
            _row.AccessHeartbeat = value
        End Set
    End Property

    Public Property AccessEnd() As Date
        Get
            Return _row.AccessEnd
        End Get
        Set(value As Date)
            _row.AccessEnd = value
        End Set
    End Property

    Public Property StationID() As Integer
        Get
            Return _row.StationID
        End Get
        Set(value As Integer)
            _row.StationID = value
        End Set
    End Property

    Public Enum LocalAuthResponseEnum
        Failure = 0
        Success = 1
        InvalidUser = 2
        PasswordMismatch = 3
        UserInactive = 4
        LoginCancelled = 5
    End Enum

    Public Enum WebAuthResponseEnum
        NotAttempted = 0
        Success = 1
        Failure = 2
        InvalidCredentials = 3
    End Enum

    Public Property AuthResponseLocal() As LocalAuthResponseEnum
        Get
            ' The response is stored as a number, so a value outside the enum passes through and
            ' shows as "UNKNOWN" in DisplayLocalResponse.
            Return _row.AuthResponseLocal
        End Get
        Set(value As LocalAuthResponseEnum)
            _row.AuthResponseLocal = value
        End Set
    End Property

    Public Property AuthResponseWeb() As WebAuthResponseEnum
        Get
            Return _row.AuthResponseWeb
        End Get
        Set(value As WebAuthResponseEnum)
            _row.AuthResponseWeb = value
        End Set
    End Property


    Public ReadOnly Property DisplayStartDate() As String
        Get
            ' Month/day/year with a 12-hour clock and an AM/PM marker.
            Return AccessStart.ToString("MM/dd/yyyy hh:mm:ss tt")
        End Get
    End Property

    Public ReadOnly Property DisplayEndDate() As String
        Get
            If AccessEnd = #1/1/1900# Then Return "Not Ended"
            Return AccessEnd.ToString("MM/dd/yyyy hh:mm:ss tt")
        End Get
    End Property

    Public ReadOnly Property DisplayLocalResponse() As String
        Get
            Select Case AuthResponseLocal
                Case LocalAuthResponseEnum.Failure
                    Return "General Failure"
                Case LocalAuthResponseEnum.InvalidUser
                    Return "Invalid User"
                Case LocalAuthResponseEnum.LoginCancelled
                    Return "Login Cancelled"
                Case LocalAuthResponseEnum.PasswordMismatch
                    Return "Bad Password"
                Case LocalAuthResponseEnum.Success
                    Return "Success"
                Case LocalAuthResponseEnum.UserInactive
                    Return "User Inactive"
                Case Else
                    Return "UNKNOWN"
            End Select
        End Get
    End Property

    Public ReadOnly Property Display2FAResponse() As String
        Get
            ' Returns an empty string when no web attempt was made and User2FA is empty.
            ' NotAttempted with a non-empty User2FA still shows "Not Attempted". On success the
            ' 2FA username is shown instead of a status word, and values outside the enum fall
            ' through to "UNKNOWN".
            If AuthResponseWeb = WebAuthResponseEnum.NotAttempted AndAlso User2FA = Guid.Empty Then Return String.Empty
            Select Case AuthResponseWeb
                Case WebAuthResponseEnum.NotAttempted
                    Return "Not Attempted"
                Case WebAuthResponseEnum.InvalidCredentials
                    Return "Invalid Credentials"
                Case WebAuthResponseEnum.Failure
                    Return "General Failure"
                Case WebAuthResponseEnum.Success
                    Return Me.Username2FA
            End Select
            Return "UNKNOWN"
        End Get
    End Property

    Protected Overrides Sub Validate()
        MyBase.Validate()
        ' Base validation runs first. An empty username, which is what NewData sets, throws, so
        ' new records must have Username set before saving.
        If String.IsNullOrEmpty(_row.Username) Then Throw New ArgumentNullException("Missing username")
    End Sub


    Protected Overrides Sub DBSave(ByRef rows() As System.Data.DataRow)
        MyBase.DBSaveHandler(GlobalSettings.Database.TableAdapters.UserAuths.DataAdapter, rows)
    End Sub

End Class
