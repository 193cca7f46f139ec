' Represents one property kit row, with lookups for its user, facility and items, and two ways of
' checking it before a save. The constructors place row setup between the base NewPrep and NewPost
' calls, and a new row takes its user and facility from the global current settings. User and
' Facility are found through global lists and cached until the row's ID changes. The item list
' stays empty until LoadPropertyKitItems runs. Validate throws on the first missing field, while
' ValidationForSave collects every problem as text and also checks the database for another kit
' with the same name.
Imports System.Text

Public Class PropertyKit
    Inherits libLockdown.TableBase

#Region " Base Class Component Code "

    Protected _row As clDatabase.dsPropertyKits.PropertyKitsRow


    Private _User As libLockdown.User
    Private _Facility As libLockdown.Facility
    ''' <summary>
    ''' Created empty along with the kit and filled only by LoadPropertyKitItems.
    ''' </summary>
    Private _PropertyKitItems As New libLockdown.PropertyKitItemList

    Public Sub New()
        NewPrep()
        Dim ds As New clDatabase.dsPropertyKits
        NewData(ds)
        NewPost()
    End Sub

    Public Sub New(ByRef row As clDatabase.dsPropertyKits.PropertyKitsRow)
        NewPrep()
        _row = row
        _Baserow = _row
        NewPost()
    End Sub

    Public Sub New(ByRef ds As clDatabase.dsPropertyKits)
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' Globals.GlobalSettings.CurrentUser and CurrentFacility must both be set, because their IDs
    ''' become the defaults; if either is Nothing, reading its ID here throws a
    ''' NullReferenceException.
    ''' </summary>
    Public Sub NewData(ByRef ds As clDatabase.dsPropertyKits)
        _row = ds.PropertyKits.NewPropertyKitsRow
        _Baserow = _row
        _row.KitName = ""
        _row.UserID = Globals.GlobalSettings.CurrentUser.UserID
        _row.IsActive = True
        _row.FacilityID = Globals.GlobalSettings.CurrentFacility.FacilityID
        _row.IsGlobal = False
        _row.Comment = ""

        ds.PropertyKits.AddPropertyKitsRow(_row)
    End Sub


#End Region

#Region " Column Wrappers "
    Public ReadOnly Property PropertyKitID() As Integer
        Get
            Return _row.PropertyKitID
        End Get
    End Property

    Public ReadOnly Property User As libLockdown.User
        Get
            ' The cache is refreshed whenever the row's UserID no longer matches. For example,
            ' after UserID changes from 5 to 7, the next read looks up user 7.
            If _User Is Nothing OrElse _User.UserID <> _row.UserID Then _User = Globals.GlobalSettings.Users.Find(_row.UserID)
            Return _User
        End Get
    End Property

    Public ReadOnly Property Facility As Facility
        Get
            ' Uses the same refresh rule as User, looking up the facility by FacilityID.
            If _Facility Is Nothing OrElse _Facility.FacilityID <> _row.FacilityID Then _Facility = Globals.GlobalSettings.Facilities.Find(FacilityList.FindEnum.ByFacilityID, _row.FacilityID)
            Return _Facility
        End Get
    End Property

    Public ReadOnly Property PropertyKitItems As libLockdown.PropertyKitItemList
        Get
            Return _PropertyKitItems
        End Get
    End Property

    Public Property KitName() As String
        Get
            Return _row.KitName
        End Get
        Set(value As String)
            _row.KitName = TruncateStringForDB(_row, "KitName", value)
        End Set
    End Property

    Public Property UserID() As Integer
        Get
            Return _row.UserID
        End Get
        Set(value As Integer)
            _row.UserID = value
        End Set
    End Property

    Public Property IsActive As Boolean
        Get
            Return _row.IsActive
        End Get
        Set(value As Boolean)
            _row.IsActive = value
        End Set
    End Property

    Public Property FacilityID() As Integer
        Get
            Return _row.FacilityID
        End Get
        Set(value As Integer)
            _row.FacilityID = value
        End Set
    End Property

    Public Property IsGlobal() As Boolean
        Get
            Return _row.IsGlobal
        End Get
        Set(value As Boolean)
            _row.IsGlobal = value
        End Set
    End Property

    Public Property Comment() As String
        Get
            Return _row.Comment
        End Get
        Set(value As String)
            _row.Comment = TruncateStringForDB(_row, "Comment", value)
        End Set
    End Property

#End Region

#Region " Save Related Methods "
    ''' <summary>
    ''' UserID 0 passes only when the kit is global. FacilityID must be nonzero, and KitName and
    ''' Comment must not be blank after trimming. The first failing check throws.
    ''' </summary>
    Protected Overrides Sub Validate()


        If _row.UserID = 0 Then
            If _row.IsGlobal = False Then
                Throw New ArgumentException("Missing UserID")
            End If
        End If

        If _row.FacilityID = 0 Then
            Throw New ArgumentException("Missing FacilityID")
        End If

        If _row.KitName.Trim.Length < 1 Then Throw New ArgumentException("Missing KitName")

        If _row.Comment.Trim.Length < 1 Then Throw New ArgumentException("Missing Comment")

    End Sub

    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.PropertyKits.DataAdapter, rows)
    End Sub

    Protected Overrides Sub DBNewPrep()

    End Sub

    Protected Overrides Sub DBNewPost()

    End Sub

    Protected Overrides Function DBDeletePrep() As Object

    End Function

#End Region
#Region " Methods "

    Public Sub LoadPropertyKitItems()
        ' Loads the items whose PropertyKitID equals this kit's ID into the list returned by
        ' PropertyKitItems.
        _PropertyKitItems.DBFind(True, PropertyKitItemList.DBFindEnum.ByPropertyKitID, PropertyKitID)
    End Sub


    ''' <summary>
    ''' Runs every check instead of stopping at the first one. It appends one line per problem to
    ''' Errors and returns False if any check failed.
    ''' </summary>
    Public Function ValidationForSave(Errors As StringBuilder) As Boolean

        Dim breturnValue As Boolean = True

        Dim kits As New PropertyKitList()
        ' Finds kits with the same name and the same IsGlobal flag. Comparing IDs leaves this kit
        ' out, so saving an existing kit again is not flagged. Each other match appends the
        ' message again, so two clashing kits add it twice.
        kits.DBFind(True, PropertyKitList.DBFindEnum.ByKitNameAndIsGlobal, KitName, IsGlobal)
        For Each i As PropertyKit In kits
            If i.PropertyKitID <> PropertyKitID Then
                Errors.Append("The kit name is already being used." & vbNewLine)
                bReturnValue = False
            End If
        Next


        If FacilityID = 0 Then
            Errors.Append("Missing FacilityID" & vbNewLine)
            bReturnValue = False
        End If

        ' Same UserID rule as Validate: zero is accepted only for a global kit.
        If UserID = 0 Then
            If IsGlobal = False Then
                Errors.Append("Missing UserID" & vbNewLine)
                bReturnValue = False
            End If
        End If

        If KitName.Trim.Length < 1 Then
            Errors.Append("Missing KitName" & vbNewLine)
            bReturnValue = False
        End If

        If Comment.Trim.Length < 1 Then
            Errors.Append("Missing Comment" & vbNewLine)
            bReturnValue = False
        End If

        Return bReturnValue


    End Function
#End Region


End Class
