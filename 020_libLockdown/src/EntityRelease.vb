''' <summary>
''' One row per resident release. It records the current ReleaseStep, the station and user that
''' started it, and when it last changed.
''' </summary>
Public Class EntityRelease
    Inherits TableBase

    Protected _row As clDatabase.dsEntityReleases.EntityReleasesRow

    ''' <summary>
    ''' Creates a new EntityRelease row and populates it with reasonable default data for 
    ''' saving a new record to the database.
    ''' NOTE: Does not default an ID value. Make sure EntityReleaseID is set before saving.
    ''' </summary>
    ''' <remarks>Will validate record on save</remarks>
    Public Sub New()
        NewPrep()
        ' Create Dataset & Row 
        Dim ds As New clDatabase.dsEntityReleases
        NewData(ds)
        ' Do any post creation actions
        NewPost()
    End Sub

    ''' <summary>
    ''' Populates a new EntityRelease object with the given pre-existing row.
    ''' Use this for returning previously created and saved data.
    ''' </summary>
    ''' <param name="row">A EntityReleaseRow</param>
    ''' <remarks></remarks>
    Public Sub New(ByRef row As clDatabase.dsEntityReleases.EntityReleasesRow)
        NewPrep()
        ' The object keeps the caller's row, so property changes go into that row and its dataset.
        _row = row
        ' Set basebows value(s)
        Me._Baserow = _row
        ' Do any post load actions
        NewPost()
    End Sub

    ''' <summary>
    ''' Creates a new EntityRelease object and adds it to the supplied dataset.
    ''' Will populate with resonable default values for saving a new record.
    ''' NOTE: Does not default an ID value. Make sure EntityReleaseID is set before saving.
    ''' </summary>
    ''' <param name="ds">clDatabase.dsEntityReleases object to work with</param>
    ''' <remarks>Use when you want to add multiple new records to the same dataset.</remarks>
    Public Sub New(ByRef ds As clDatabase.dsEntityReleases)
        NewPrep()
        ' Populate rest of object from dataset.
        NewData(ds)
        ' Do any post creation actions
        NewPost()
    End Sub

    ''' <summary>
    ''' Populates datarow and add to dataset
    ''' </summary>
    ''' <param name="ds">clDatabase.dsEntityReleases object to work with</param>
    ''' <remarks>Used when creating a new record</remarks>
    Public Sub NewData(ByRef ds As clDatabase.dsEntityReleases)
        ' Create the new row
        _row = ds.EntityReleases.NewEntityReleasesRow
        ' Set basebows value(s)
        Me._Baserow = _row
        ' Set the NewData defaults
        _row.EntityID = 0
        _row.ReleaseStep = ReleaseSteps.Created
        _row.LastUpdated = #1/1/1900#
        ' Station and user are read from GlobalSettings when the object is created, not when it is
        ' saved.
        _row.StationID = GlobalSettings.Station.StationID
        _row.StationType = StationTypeEnum.Normal
        _row.UserID = GlobalSettings.CurrentUser.UserID
        ' Add the new row to the table
        ds.EntityReleases.AddEntityReleasesRow(_row)
    End Sub

    ''' <summary>
    ''' Enum for the various release steps
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum ReleaseSteps
        ''' <summary>
        ''' Values are stored as numbers, so the existing numbers must not change. Steps added with
        ''' numbers between 3 and 1000 still sort before ReleaseFinished.
        ''' </summary>
        Created = 0
        BeginRelease = 1
        PhoneDebitRefundPending = 2
        PhoneDebitRefundFinished = 3
        ' ****   Last Step in the list
        ReleaseFinished = 1000
        ''' <summary>
        ''' 9999 sorts above ReleaseFinished, so a numeric comparison of steps treats an error as
        ''' past the last step.
        ''' </summary>
        ErrorReleasing = 9999
    End Enum

    ''' <summary>
    ''' Gets or Sets the Release Step (see ReleaseSteps)
    ''' </summary>
    ''' <value>ReleaseSteps enum</value>
    ''' <returns>ReleaseSteps enum</returns>
    ''' <remarks></remarks>
    Public Property ReleaseStep() As ReleaseSteps
        Get
            Return _row.ReleaseStep
        End Get
        Set(ByVal Value As ReleaseSteps)
            ' Only negative values are rejected. Any other number is stored, whether or not it has
            ' a member in ReleaseSteps.
            If Value >= 0 Then
                _row.ReleaseStep = Value
            Else
                Throw New ArgumentException("ReleaseStep cannot be negative.")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the EntityReleaseID
    ''' </summary>
    ''' <value>Integer</value>
    ''' <returns>Integer</returns>
    ''' <remarks></remarks>
    Public Property EntityReleaseID() As Integer
        Get
            Return _row.EntityReleaseID
        End Get
        Set(ByVal Value As Integer)
            _row.EntityReleaseID = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the Linked EntityID for this record
    ''' Currently used to hold the ID only.
    ''' </summary>
    ''' <value>Integer</value>
    ''' <returns>Integer</returns>
    ''' <remarks></remarks>
    Public Property EntityID() As Integer
        Get
            Return _row.EntityID
        End Get
        Set(ByVal Value As Integer)
            _row.EntityID = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the last time the release happened
    ''' </summary>
    ''' <value>DateTime</value>
    ''' <returns>DateTime</returns>
    ''' <remarks></remarks>
    Public Property LastUpdated() As DateTime
        Get
            Return _row.LastUpdated
        End Get
        Set(ByVal Value As DateTime)
            _row.LastUpdated = Value
        End Set
    End Property

    ''' <summary>
    ''' Retrieves or Sets the StationID that started the release process or zero for system release
    ''' </summary>
    ''' <value>From Stations Enumeration or zero</value>
    ''' <returns>Integer</returns>
    ''' <remarks></remarks>
    Public Property StationID() As Integer
        Get
            ' A negative stored value is reported as 0, which stands for a system release.
            If IsNothing(_row.StationID) OrElse _row.StationID < 0 Then
                Return 0
            Else
                Return _row.StationID
            End If
        End Get
        Set(ByVal Value As Integer)
            If IsNothing(Value) Then
                _row.StationID = 0
            Else
                _row.StationID = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Retrieves or Sets the StationIType that started this release
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Enum StationTypeEnum
        ''' <summary>
        ''' Numbered implicitly: Normal is 0 and LockdownService is 1, and the row stores the
        ''' number.
        ''' </summary>
        Normal
        LockdownService
    End Enum
    Public Property StationType() As StationTypeEnum
        Get
            ' A negative stored value is reported as Normal.
            If IsNothing(_row.StationType) OrElse _row.StationType < 0 Then
                Return StationTypeEnum.Normal
            Else
                Return _row.StationType
            End If
        End Get
        Set(ByVal Value As StationTypeEnum)
            If IsNothing(Value) Then
                _row.StationType = StationTypeEnum.Normal
            Else
                _row.StationType = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Retrieves or Sets the UserID that started the release
    ''' </summary>
    ''' <value>From clDatabase.dsUsers.UsersRow.UserID or Zero for system process</value>
    ''' <returns>Integer</returns>
    ''' <remarks></remarks>
    Public Property UserID() As Integer
        Get
            ' A negative stored value is reported as 0, the system process.
            If IsNothing(_row.UserID) OrElse _row.UserID < 0 Then
                Return 0
            Else
                Return _row.UserID
            End If
        End Get
        Set(ByVal Value As Integer)
            If IsNothing(Value) Then
                _row.UserID = 0
            Else
                _row.UserID = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Validates this record before saving
    ''' </summary>
    ''' <remarks>Is fired on New() and Save() calls</remarks>
    Protected Overrides Sub Validate()
        ' Returns nothing if no error occured
    End Sub

    ' *** Database Interface functions ***
    ''' <summary>
    ''' Fires DBUpdate command
    ''' </summary>
    ''' <remarks>Needs to be ovrridden in each object to
    ''' return the correct clDatabase.*Adapter</remarks>
    Protected Overrides Sub DBSave(ByRef rows() As System.Data.DataRow)
        DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.EntityReleases.DataAdapter, rows)
    End Sub

    End Class
