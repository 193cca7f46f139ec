' Wraps one PerDiem row: a dated period for an entity, with open and close users, open and close
' dates, and a closed flag. Its constructors either create a row with defaults in a new or given
' dataset, or wrap an existing row, and always register it with the base through _Baserow.
' Validate enforces date order and, by loading the entity's other per diems through PerDiemList,
' rejects overlaps. It also shifts a start that touches the previous period's end. GetDaysCharged
' counts inclusive days, clamped to the end date once the record is closed, and DBSave sends rows
' to the PerDiem table adapter.
Option Explicit On
Option Strict On

Public Class PerDiem
    Inherits TableBase


    'Variables
    Protected _row As clDatabase.dsPerDiem.PerDiemRow


    Public Sub New()
        MyBase.New()

        'get the dataset and add a row to it
        NewPrep()
        Dim ds As New clDatabase.dsPerDiem
        NewData(ds)
        NewPost()

    End Sub
    ''' <summary>
    ''' Wraps an existing row without adding it anywhere, so changes affect whichever dataset
    ''' already holds it.
    ''' </summary>
    Public Sub New(ByRef row As clDatabase.dsPerDiem.PerDiemRow)
        MyBase.new()
        NewPrep()
        _row = row
        _Baserow = _row
        NewPost()

    End Sub
    Public Sub New(ByRef ds As clDatabase.dsPerDiem)
        MyBase.New()

        NewPrep()
        NewData(ds)
        NewPost()

    End Sub
    ''' <summary>
    ''' Creates the row, fills defaults and adds it to ds. The current user is recorded as both
    ''' opener and closer, and every date is today. EntityID defaults to 0, which Validate rejects,
    ''' so callers must set it before saving.
    ''' </summary>
    Public Sub NewData(ByRef ds As clDatabase.dsPerDiem)

        _row = ds.PerDiem.NewPerDiemRow()
        _Baserow = _row
        'Defaults
        _row.EntityID = 0
        _row.PerDiemEntityID = 0

        _row.UserIDOpen = CInt(GlobalSettings.CurrentUser.UserID)
        _row.UserIDClose = CInt(GlobalSettings.CurrentUser.UserID)
        _row.IsClosed = False

        _row.DateStart = DateToday()
        _row.DateEnd = DateToday()
        _row.DateOpened = DateToday()
        _row.DateClosed = DateToday()

        ds.PerDiem.AddPerDiemRow(_row)


    End Sub
#Region "Data Fields"
    Public ReadOnly Property PerDiemID() As Long
        Get
            Return _row.PerDiemID
        End Get
    End Property

    Public Property EntityID() As Integer
        Get
            Return _row.EntityID
        End Get
        Set(ByVal Value As Integer)
            _row.EntityID = Value
        End Set
    End Property
    Public Property PerDiemEntityID() As Integer
        Get
            Return _row.PerDiemEntityID
        End Get
        Set(ByVal Value As Integer)
            _row.PerDiemEntityID = Value
        End Set
    End Property

    Public Property UserIDOpen() As Integer
        Get
            Return _row.UserIDOpen
        End Get
        Set(ByVal Value As Integer)
            _row.UserIDOpen = Value
        End Set
    End Property
    Public Property UserIDClose() As Integer
        Get
            Return _row.UserIDClose
        End Get
        Set(ByVal Value As Integer)
            _row.UserIDClose = Value
        End Set
    End Property
    Public Property IsClosed() As Boolean
        Get
            Return _row.IsClosed
        End Get
        Set(ByVal Value As Boolean)
            _row.IsClosed = Value
        End Set
    End Property
    Public Property DateStart() As Date
        Get
            Return _row.DateStart
        End Get
        Set(ByVal Value As Date)
            _row.DateStart = Value
        End Set
    End Property
    Public Property DateEnd() As Date
        Get
            Return _row.DateEnd
        End Get
        Set(ByVal Value As Date)
            _row.DateEnd = Value
        End Set
    End Property

    Public Property DateOpened() As Date
        Get
            Return _row.DateOpened
        End Get
        Set(ByVal Value As Date)
            _row.DateOpened = Value
        End Set
    End Property

    Public Property DateClosed() As Date
        Get
            Return _row.DateClosed
        End Get
        Set(ByVal Value As Date)
            _row.DateClosed = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' The date-order checks apply only to closed per diems. Every record needs EntityID of 1 or
    ''' more. Each other per diem of the same entity, with a different PerDiemID, is then checked
    ''' for overlap.
    ''' </summary>
    Protected Overrides Sub Validate()

        If _row.IsClosed And _row.DateStart > _row.DateEnd Then
            Throw New ArgumentException("Per Diem ending date cannot be before starting date.")
        End If
        If _row.IsClosed And _row.DateOpened > _row.DateClosed Then
            Throw New ArgumentException("Per Diem closing date cannot be before opening date.")
        End If
        If _row.EntityID < 1 Then
            Throw New ArgumentException("Per Diem missing EntityID.")
        End If

        'Make sure both requested start or end dates do not overlay on existing perdiems
        Dim list As New PerDiemList
        list.DBFind(True, PerDiemList.DBFindEnum.ByEntityID, _row.EntityID)
        For Each pdpd As PerDiem In list
            If pdpd.PerDiemID <> PerDiemID Then

                ' Overlap means the start falls inside the other period or, when closed, the end
                ' does. A start equal to the other's end counts as touching and is handled
                ' separately below.
                If _row.DateStart >= pdpd.DateStart And _row.DateStart <= pdpd.DateEnd Or _
                    (_row.IsClosed And (_row.DateEnd >= pdpd.DateStart And _row.DateEnd <= pdpd.DateEnd) _
                    ) _
                Then
                    ' All of the above cases are not allowed but you may have consecutive per diems (like one storage unit right after another)

                    'Look for consecutive
                    If _row.DateStart = pdpd.DateEnd Then

                        ' This change to the start is written to the row itself and remains after
                        ' validation. For example, another period runs day 1 to day 10 and this
                        ' one starts on day 10, so the start moves to day 11. The overlap test is
                        ' then run again with the new start.
                        _row.DateStart = _row.DateStart.AddDays(1)

                        If _row.DateStart >= pdpd.DateStart And _row.DateStart <= pdpd.DateEnd Or _
                            (_row.IsClosed And (_row.DateEnd >= pdpd.DateStart And _row.DateEnd <= pdpd.DateEnd) _
                            ) _
                        Then
                            ' No consecutives, it is really an overlap
                            Throw New PerDiemOverlapException
                        End If

                    Else
                        Throw New PerDiemOverlapException
                    End If

                End If
                ' And binds tighter than Or in this test. An open record overlaps if it starts on
                ' or before the other's end. An open other record overlaps if this one starts or
                ' ends on or after its start.
                If Not _row.IsClosed And _row.DateStart <= pdpd.DateEnd Or Not pdpd.IsClosed And (_row.DateStart >= pdpd.DateStart Or _row.DateEnd >= pdpd.DateStart) Then
                    Throw New PerDiemOverlapException
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Counts from DateStart to DateEnd, with the second overload returning an Object that CInt
    ''' converts back.
    ''' </summary>
    Public Overloads Function GetDaysCharged() As Integer

        Return CInt(GetDaysCharged(DateStart))

    End Function

    Public Overloads Function GetDaysCharged(ByVal dtStart As Date) As Object

        Return GetDaysCharged(dtStart, DateEnd)

    End Function

    ''' <summary>
    ''' The count includes both end days: from day 1 to day 3 gives 2 + 1 = 3. When the record is
    ''' closed and its DateEnd is not after dtEnd, counting stops at DateEnd instead.
    ''' </summary>
    Public Overloads Function GetDaysCharged(ByVal dtStart As Date, ByVal dtEnd As Date) As Integer

        Dim list As New CustomerDetailList

        list.DBFind(CustomerDetailList.DBFindEnum.ByEntityID, _row.PerDiemEntityID)

        Dim Customer As CustomerDetail
        With list
            If .Count > 0 Then
                Customer = .Item(0)
            Else
                Customer = Nothing
            End If
        End With

        Dim dtEndActual As Date = dtEnd
        If IsClosed AndAlso DateEnd <= dtEnd Then
            dtEndActual = DateEnd
        Else
            dtEndActual = dtEnd
        End If

        Dim iDaysCharged As Integer = dtEndActual.Subtract(dtStart).Days + 1

        Return iDaysCharged

    End Function


#Region "OBJECT INTERFACE"
    Protected Overrides Sub DBNewPrep()


    End Sub

    Protected Overrides Sub DBNewPost()


    End Sub
    ''' <summary>
    ''' Passes the row array to the PerDiem table adapter's Update, which writes changes to the
    ''' database.
    ''' </summary>
    Protected Overrides Sub DBSave(ByRef rows() As System.Data.DataRow)

        GlobalSettings.Database.TableAdapters.PerDiem.Update(rows)

    End Sub

#End Region

End Class
