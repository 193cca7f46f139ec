' Wraps one typed fund sweep details row so callers read and write its columns through properties,
' and saves changed rows through the shared FundSweepDetails data adapter. A new instance either
' creates a defaulted row and adds it to a fresh or caller-supplied dataset, or wraps an existing
' row, so property writes change that row directly. Every constructor runs NewPrep, then sets the
' row, then NewPost, and the row is also handed to the base class as _Baserow.
Imports clDatabase

Public Class FundSweepDetails
    Inherits TableBase
    Protected _row As clDatabase.dsFundSweepDetails.FundSweepDetailsRow


    Public Sub New()
        Me.NewPrep()
        Dim ds As New clDatabase.dsFundSweepDetails
        Me.NewData(ds)
        NewPost()
    End Sub


    Public Sub New(ByRef row As clDatabase.dsFundSweepDetails.FundSweepDetailsRow)
        NewPrep()
        ' The given row is kept as it is: no defaults are applied and it is not added to any
        ' table.
        _row = row
        _Baserow = _row
        NewPost()
    End Sub

    Public Sub New(ByRef ds As clDatabase.dsFundSweepDetails)
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub

    Private Sub NewData(ByRef ds As clDatabase.dsFundSweepDetails)
        ' The row is created from the dataset's own table and given placeholder values:
        ' transaction 0, both dates #1/1/1900#, no collections sweep and a null fund group. It is
        ' then added to that same table, so it belongs to the dataset once the constructor ends.
        _row = ds.FundSweepDetails.NewFundSweepDetailsRow()
        _Baserow = _row

        _row.TransactionID = 0
        _row.StartDate = #1/1/1900#
        _row.EndDate = #1/1/1900#
        _row.CollectionsSweep = False
        _row.SetFundGroupIDNull()
        ds.FundSweepDetails.AddFundSweepDetailsRow(_row)

    End Sub

    ''' <summary>
    ''' Sets only these three values, so CollectionsSweep and FundGroupID keep whatever they held
    ''' before.
    ''' </summary>
    Public Sub SetData(ByVal TransactionID As Integer, ByVal StartDate As DateTime, ByVal EndDate As DateTime)
        Me.TransactionID = TransactionID
        Me.StartDate = StartDate
        Me.EndDate = EndDate
    End Sub


    ''' <summary>
    ''' Save Data to database
    ''' </summary>
    ''' <param name="rows"></param>
    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        DBSaveHandler(GlobalSettings.Database.TableAdapters.FundSweepDetails.DataAdapter, rows)
    End Sub


#Region "Fields"

    Public ReadOnly Property FundSweepDetailID() As Integer
        Get
            Return _row.FundSweepDetailID
        End Get
    End Property

    Public Property TransactionID() As Integer
        Get
            Return _row.TransactionID
        End Get
        Set(ByVal value As Integer)
            _row.TransactionID = value
        End Set
    End Property

    Public Property StartDate() As Date
        Get
            Return _row.StartDate
        End Get
        Set(ByVal value As Date)
            _row.StartDate = value
        End Set
    End Property

    Public Property EndDate() As Date
        Get
            Return _row.EndDate
        End Get
        Set(ByVal value As Date)
            _row.EndDate = value
        End Set
    End Property


    Public Property CollectionsSweep() As Boolean
        Get
            Return _row.CollectionsSweep
        End Get
        Set(ByVal value As Boolean)
            _row.CollectionsSweep = value
        End Set
    End Property

    Public Property FundGroupID() As Integer
        Get
            ' A null fund group reads as 0, and the setter stores 0 as null, so 0 means no group
            ' in both directions.
            If (_row.IsFundGroupIDNull()) Then
                Return 0
            Else
                Return _row.FundGroupID
            End If
        End Get
        Set(ByVal value As Integer)
            If IsNothing(value) OrElse value = 0 Then
                _row.SetFundGroupIDNull()
            Else
                _row.FundGroupID = value
            End If
        End Set
    End Property

    Public ReadOnly Property FundGroupName() As String
        Get
            Dim szName As String = "All Funds"

            ' Zero or a negative ID gives All Funds. A positive ID that FundGroup cannot find
            ' gives Unknown Fund Group; otherwise the result is the group name followed by Group.
            If FundGroupID > 0 Then
                Dim oFundGroup As FundGroup = FundGroup.GetFundGroupByID(FundGroupID)
                If (Not (oFundGroup Is Nothing)) Then
                    szName = oFundGroup.Name & " Group"
                Else
                    szName = "Unknown Fund Group"
                End If
            End If
            Return szName
        End Get
    End Property

    Public ReadOnly Property DisplayDateRange() As String
        Get
            Dim szDateRange As String = String.Empty
            Dim szDateFormat As String = "M/d/yyyy hh:mm:ss tt"

            ' Equal start and end mean a single sweep moment and produce one time; otherwise both
            ' ends are shown. Each time uses 12-hour form with two-digit hours and AM/PM.
            If (_row.StartDate <> _row.EndDate) Then
                szDateRange = _row.StartDate.ToString(szDateFormat) + " - " + _row.EndDate.ToString(szDateFormat)
            Else
                szDateRange = "Fund Balance Swept on " + _row.StartDate.ToString(szDateFormat)
            End If

            Return szDateRange
        End Get
    End Property

#End Region

End Class
