' Wraps one CommunicationLinks row that ties a resident entity to a contact entity and carries
' relation, contact type, visitor and flag fields. The constructors either adopt an existing row
' or create a new row with defaults and add it to a dataset at once. Every property reads or
' writes that row directly. Validate requires both entity IDs, and DBSave hands rows to the base
' save handler with the CommunicationLinks adapter.
Imports System.ServiceModel.Channels
Imports clDatabase
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Management


Public Class CommunicationLink
    Inherits TableBase


    Protected _row As dsCommunicationLinks.CommunicationLinksRow
    Private RelationList As New ArrayList
    Enum RelationTypes
        Undefined
        Spouse
        Parent
        Child
        Grandparent
        Grandchild
        Brother
        Sister
        Stepbrother
        Stepsister
        Halfsister
        Halfbrother
        Aunt
        [GreatGrandparent]
        Motherinlaw
        Fatherinlaw
        Soninlaw
        [Daughterinlaw]
        Sisterinlaw
        Brotherinlaw

        LegalGuardian
        [Friend]

        [Attorney]
        [M2_Sponsors]
        AA_NA_Sponsors
        MediaRepresentative

        Clergy
        Uncle
        Lawyer
        W2_Sponsors
        Stepmother
        Other_Official
        Stepfather
        Stepdaughter
        SocialWorker
        Stepson
        Mentor
        Other
        Mother
    End Enum
    ''' <summary>
    ''' Numbered in the same order as RelationTypes up to Clergy, so one stored number fits both
    ''' enums. For example, 12 is Aunt in RelationTypes and AuntorUncle here, and 26 is Clergy in
    ''' both. RelationTypes values from 27 (Uncle) upward have no member here.
    ''' </summary>
    Enum WebRelationTypes
        Undefined
        Spouse
        Parent
        Child
        Grandparent
        Grandchild
        Brother
        Sister
        Stepbrother
        Stepsister
        Halfsister
        Halfbrother
        AuntorUncle
        [GreatGrandparent]
        Motherinlaw
        Fatherinlaw
        Soninlaw
        [Daughterinlaw]
        Sisterinlaw
        Brotherinlaw

        LegalGuardian
        [Friend]

        [AttorneyOfRecord]
        [M2_W2_Sponsors]
        AA_NA_Sponsors
        MediaRepresentative

        Clergy
    End Enum


    Enum ContactTypeEnum
        Undefined
        Other
        FamilyOrFriend
        Official
    End Enum
    ''' <summary>
    ''' Builds the list on the first call from the RelationTypes values, from Undefined = 0 up to
    ''' Mother, and caches it in RelationList. Later calls return that same ArrayList instance, so
    ''' any change a caller makes to it stays in the cache.
    ''' </summary>
    Public ReadOnly Property ListOfRelations() As ArrayList
        Get
            Dim Relation As RelationTypes
            If RelationList.Count = 0 Then
                Dim RT As Array = RelationTypes.GetNames(GetType(RelationTypes))
                Dim RTvalues As Array = RelationTypes.GetValues(GetType(RelationTypes))
                For Each Item As Integer In RTvalues
                    Relation = Item
                    RelationList.Add(Relation)
                Next
            End If
            Return RelationList
        End Get
    End Property
    Public Sub New()
        Dim ds As New dsCommunicationLinks

        NewData(ds)
    End Sub
    ''' <summary>
    ''' Adopts an existing row as it is. No defaults are applied and nothing is added to a table.
    ''' </summary>
    Public Sub New(ByRef row As dsCommunicationLinks.CommunicationLinksRow)

        _row = row
        _Baserow = _row

    End Sub

    Public Sub New(ByRef ds As dsCommunicationLinks)
        NewData(ds)
    End Sub

    ''' <summary>
    ''' The new row is added to the table immediately, so constructing a link already puts a row in
    ''' the dataset. Both entity IDs start at 0, which Validate rejects, so callers must set
    ''' ResidentEntityID and ContactID before a save.
    ''' </summary>
    Private Sub NewData(ByRef ds As dsCommunicationLinks)

        _row = ds.CommunicationLinks.NewCommunicationLinksRow
        _Baserow = _row

        _row.ResidentEntityID = 0
        _row.ContactEntityID = 0
        _row.IsEmailAllowed = False
        _row.IsActive = True
        _row.Relation = 0
        _row.ContactType = 0
        _row.VisitorID = 0

        ds.CommunicationLinks.AddCommunicationLinksRow(_row)

    End Sub

    Public ReadOnly Property CommunicationLinkID() As Integer
        Get
            Return _row.CommunicationLinkID
        End Get
    End Property
    Public Property ResidentEntityID() As Integer
        Get
            Return _row.ResidentEntityID
        End Get
        Set(ByVal Value As Integer)
            _row.ResidentEntityID = Value

        End Set
    End Property
    ''' <summary>
    ''' Reads and writes the ContactEntityID column.
    ''' </summary>
    Public Property ContactID() As Integer
        Get
            Return _row.ContactEntityID
        End Get
        Set(ByVal Value As Integer)
            _row.ContactEntityID = Value

        End Set
    End Property
    Public Property IsEmailAllowed() As Boolean
        Get
            Return _row.IsEmailAllowed
        End Get
        Set(ByVal Value As Boolean)
            _row.IsEmailAllowed = Value
        End Set
    End Property
    Public Property IsActive() As Boolean
        Get
            Return _row.IsActive
        End Get
        Set(ByVal Value As Boolean)
            _row.IsActive = Value
        End Set
    End Property

    Public Property Relation() As RelationTypes
        Get
            Return _row.Relation
        End Get
        Set(ByVal Value As RelationTypes)
            _row.Relation = Value
        End Set
    End Property
    Public Property ContactType() As ContactTypeEnum
        Get
            Return _row.ContactType
        End Get
        Set(ByVal Value As ContactTypeEnum)
            _row.ContactType = Value
        End Set
    End Property
    Public Property VisitorID() As Integer
        Get
            Return _row.VisitorID
        End Get
        Set(ByVal Value As Integer)
            _row.VisitorID = Value
        End Set
    End Property
    Protected Overrides Sub DBSave(ByRef rows() As System.Data.DataRow)

        DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.CommunicationLinks.DataAdapter, rows)

    End Sub
    ''' <summary>
    ''' Any value below 1, including the default 0, counts as not specified.
    ''' </summary>
    Protected Overrides Sub Validate()

        If _row.ResidentEntityID < 1 Then Throw New ArgumentException("ResidentEntityID must be specified.")
        If _row.ContactEntityID < 1 Then Throw New ArgumentException("ContactEntityID must be specified.")

    End Sub

End Class
