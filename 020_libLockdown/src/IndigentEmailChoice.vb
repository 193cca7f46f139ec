' Wraps one IndigentEmailChoices row in a typed dataset and exposes its columns as properties. A
' constructor either builds a new dataset with one defaulted row, adds a defaulted row to a
' dataset the caller passes in, or adopts an existing row. Each one runs between NewPrep and
' NewPost from TableBase. Each also points _Baserow at the same row, so base-class code works on
' the row these properties edit. Saving goes through DBSave, which hands rows and this table's
' data adapter to DBSaveHandler.
Option Strict On
Option Explicit On


Public Class IndigentEmailChoice
    Inherits TableBase

    ''' <summary>
    ''' The typed row that every property reads and writes; it is the same object as _Baserow.
    ''' </summary>
    Protected _row As clDatabase.dsIndigentEmailChoices.IndigentEmailChoicesRow

#Region " Public New Stuff "

    Public Sub New() 'this is used to create a new row
        NewPrep()
        Dim ds As New clDatabase.dsIndigentEmailChoices
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' Applies no defaults; the wrapper shares the caller's row, so edits show up in that row's
    ''' table.
    ''' </summary>
    Public Sub New(ByRef row As clDatabase.dsIndigentEmailChoices.IndigentEmailChoicesRow) 'this is used to make objects out of datarows
        NewPrep()
        _row = row
        _Baserow = _row
        NewPost()
    End Sub

    Public Sub New(ByRef ds As clDatabase.dsIndigentEmailChoices) 'this is used to create a new row
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub

#End Region

#Region " Public Data Access Members "

    ''' <summary>
    ''' Fills every column with a default before adding the row, so the row enters the table already
    ''' populated.
    ''' </summary>
    Public Sub NewData(ByRef ds As clDatabase.dsIndigentEmailChoices)
        _row = ds.IndigentEmailChoices.NewIndigentEmailChoicesRow
        _Baserow = _row
        '****** MUST set the same defaults here as in the database tables
        'this is the unique ID
        _row.IndigentEmailChoiceID = 0
        ' A fresh GUID per row until the caller assigns the real resident.
        _row.ResidentGUID = Guid.NewGuid
        _row.ChoseEmail = False
        _row.ChoiceDate = CDate("1/1/1800")
        _row.EffectiveDate = CDate("1/1/1800")
        ds.IndigentEmailChoices.AddIndigentEmailChoicesRow(_row)
    End Sub

    Public Property IndigentEmailChoiceID() As Integer
        Get
            Return _row.IndigentEmailChoiceID
        End Get
        Set(ByVal Value As Integer)
            _row.IndigentEmailChoiceID = Value
        End Set
    End Property
    Public Property ChoseEmail() As Boolean
        Get
            Return _row.ChoseEmail
        End Get
        Set(ByVal Value As Boolean)
            _row.ChoseEmail = Value
        End Set
    End Property


    Public Property ResidentGUID() As System.Guid
        Get
            Return _row.ResidentGUID
        End Get
        Set(ByVal Value As System.Guid)
            _row.ResidentGUID = Value
        End Set
    End Property


    Public Property ChoiceDate() As DateTime
        Get
            Return _row.ChoiceDate
        End Get
        Set(ByVal Value As DateTime)
            _row.ChoiceDate = Value
        End Set
    End Property


    Public Property EffectiveDate() As DateTime
        Get
            Return _row.EffectiveDate
        End Get
        Set(ByVal Value As DateTime)
            _row.EffectiveDate = Value
        End Set
    End Property

#End Region

#Region " Validate and Save "

    Protected Overrides Sub Validate()
    End Sub


    ''' <summary>
    ''' Passes this table's adapter so the shared handler writes to IndigentEmailChoices.
    ''' </summary>
    Protected Overrides Sub DBSave(ByRef rows() As System.Data.DataRow)
        DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.IndigentEmailChoices.DataAdapter, rows)
    End Sub
#End Region

End Class
