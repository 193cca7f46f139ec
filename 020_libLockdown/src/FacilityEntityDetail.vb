' Wraps a row linking an entity to a facility, along with the entity's last payroll date there.
' The object is created in a new or given dataset, or wraps an existing row. Validate requires
' both links before DBSaveHandler writes the rows through the FacilityEntityDetails data adapter.
Imports clDatabase
Imports libDebitCards
Imports clDatabase.RegistryFunctions
Imports System.DirectoryServices

Public Class FacilityEntityDetail
    Inherits TableBase

    Protected _row As dsFacilityEntityDetails.FacilityEntityDetailsRow

    Public Sub New()
        NewPrep()

        Dim ds As New dsFacilityEntityDetails

        NewData(ds)

        NewPost()
    End Sub
    Public Sub New(ByRef row As dsFacilityEntityDetails.FacilityEntityDetailsRow)
        NewPrep()

        _row = row
        _Baserow = _row

        NewPost()
    End Sub
    Public Sub New(ByRef ds As dsFacilityEntityDetails)
        NewPrep()

        NewData(ds)
        NewPost()
    End Sub
    ''' <summary>
    ''' Both IDs start at 0, so Validate rejects the row until they are set. DateLastPayroll gets a
    ''' fixed early date so the field never starts empty.
    ''' </summary>
    Public Sub NewData(ByRef ds As dsFacilityEntityDetails)
        _row = ds.FacilityEntityDetails.NewFacilityEntityDetailsRow

        _Baserow = _row

        _row.FacilityEntityDetailID = 0
        _row.EntityID = 0
        _row.FacilityID = 0
        _row.DateLastPayroll = #1/1/1900#

        ds.FacilityEntityDetails.AddFacilityEntityDetailsRow(_row)
    End Sub
    ReadOnly Property FacilityEntityDetailID() As Integer
        Get
            Return _row.FacilityEntityDetailID
        End Get
    End Property
    Property EntityID() As Integer
        Get
            Return _row.EntityID
        End Get
        Set(ByVal Value As Integer)
            _row.EntityID = Value
        End Set
    End Property
    Property FacilityID() As Integer
        Get
            Return _row.FacilityID
        End Get
        Set(ByVal Value As Integer)
            _row.FacilityID = Value
        End Set
    End Property
    Property DateLastPayroll() As Date
        Get
            Return _row.DateLastPayroll
        End Get
        Set(ByVal Value As Date)
            _row.DateLastPayroll = Value
        End Set
    End Property

    ''' <summary>
    ''' Any ID of 0 or below counts as missing; the entity is checked before the facility.
    ''' </summary>
    Protected Overrides Sub Validate()
        If _row.EntityID <= 0 Then
            Throw New TFValidationException("An Entity must be specified.")
        End If

        If _row.FacilityID <= 0 Then
            Throw New TFValidationException("A Facility must be specified.")
        End If
    End Sub
    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        DBSaveHandler(GlobalSettings.Database.TableAdapters.FacilityEntityDetails.DataAdapter, rows)
    End Sub
End Class
