' Represents one facility row, holding its name, active flag, code and allowed user ID, and
' exposes it to the security layer through ISecurityItem. It also works out which code and folder
' identify the facility's LOFTS data, and supplies user options scoped to the facility. Creating a
' facility object, or saving changes, reloads the global facility list through
' GlobalSettings.LoadFacilities.
Imports clDatabase
Imports libDebitCards
Imports clDatabase.RegistryFunctions
Imports System.DirectoryServices

Public Class Facility
    Inherits TableBase
    Implements ISecurityItem

    Protected _row As dsFacilities.FacilitiesRow

    Private _UserOptions As UserOptions

    Public Sub New()
        NewPrep()

        Dim ds As New dsFacilities

        NewData(ds)

        NewPost()
    End Sub
    Public Sub New(ByRef row As dsFacilities.FacilitiesRow)
        NewPrep()

        _row = row
        _Baserow = _row

        NewPost()
    End Sub
    Public Sub New(ByRef ds As dsFacilities)
        NewPrep()

        NewData(ds)
        NewPost()
    End Sub
    ''' <summary>
    ''' New facilities start active with an empty name and code; the empty name means Validate fails
    ''' until a name is given.
    ''' </summary>
    Public Sub NewData(ByRef ds As dsFacilities)
        _row = ds.Facilities.NewFacilitiesRow

        _Baserow = _row

        _row.FacilityID = 0
        _row.Name = ""
        _row.IsActive = True
        _row.AllowedUserID = 0
        _row.FacilityCode = ""

        ds.Facilities.AddFacilitiesRow(_row)
    End Sub
    ReadOnly Property FacilityID() As Int32
        Get
            Return _row.FacilityID
        End Get
    End Property
    Property Name() As String
        Get
            Return _row.Name
        End Get
        Set(ByVal Value As String)
            _row.Name = TruncateStringForDB(_row, "Name", Value)
        End Set
    End Property
    Property IsActive() As Boolean
        Get
            Return _row.IsActive
        End Get
        Set(ByVal Value As Boolean)
            _row.IsActive = Value
        End Set
    End Property
    Public Property AllowedUserID() As Int32 Implements ISecurityItem.AllowedUserID
        Get
            Return (_row.AllowedUserID)
        End Get
        Set(ByVal Value As Int32)
            _row.AllowedUserID = Value
        End Set
    End Property
    Public Property FacilityCode() As String
        Get
            Return _row.FacilityCode
        End Get
        Set(ByVal Value As String)
            _row.FacilityCode = TruncateStringForDB(_row, "FacilityCode", Value)
        End Set
    End Property
    ''' <summary>
    ''' When the LOFTSUseFacilityCode option is on, each facility is identified by its own
    ''' FacilityCode; otherwise every facility shares the site code.
    ''' </summary>
    Public ReadOnly Property LoftsCustomerCode
        Get
            If GlobalSettings.UserOptions.LOFTSUseFacilityCode("") Then
                Return Me.FacilityCode
            Else
                Return GlobalSettings.Site.Code
            End If
        End Get
    End Property
    ''' <summary>
    ''' With the option on, the folder is the shared folder combined with the facility code, so
    ''' SharedFolder "Shared" and code "F1" give Shared\F1; with it off, every facility uses the
    ''' site folder.
    ''' </summary>
    Public ReadOnly Property LoftsDownloadFolder
        Get
            If GlobalSettings.UserOptions.LOFTSUseFacilityCode("") Then
                Return IO.Path.Combine(GlobalSettings.StationConfig.SharedFolder, Me.FacilityCode)
            Else
                Return GlobalSettings.StationConfig.SiteFolder
            End If
        End Get
    End Property
    ''' <summary>
    ''' Built once per object on first read and then cached, from a Registry scoped to the current
    ''' site, this facility's ID, the current station and the current user.
    ''' </summary>
    Public ReadOnly Property UserOptions() As UserOptions
        Get
            If _UserOptions Is Nothing Then
                Dim facilityReg As New clDatabase.Registry(GlobalSettings.Database, GlobalSettings.Site.SiteID, Me.FacilityID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False)
                _UserOptions = New UserOptions(facilityReg)
            End If

            Return _UserOptions
        End Get
    End Property

    Protected Overrides Sub Validate()
        If _row.Name.Length = 0 Then
            Throw New TFValidationException("A name must be specified.")
        End If
    End Sub
    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        DBSaveHandler(GlobalSettings.Database.TableAdapters.Facilities.DataAdapter, rows)
    End Sub
    ''' <summary>
    ''' Reloads the global facility list after a save so that it reflects the change.
    ''' </summary>
    Protected Overrides Function DBUpdatePost()
        GlobalSettings.LoadFacilities()
    End Function
    ''' <summary>
    ''' Every constructor calls NewPost last, so building any Facility, even one that wraps an
    ''' existing row, reloads the global list.
    ''' </summary>
    Protected Overrides Sub NewPost()
        GlobalSettings.LoadFacilities()
    End Sub
End Class
