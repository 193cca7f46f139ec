Imports System.IO
Imports Newtonsoft.Json
''' <summary>
''' Queued export. The row stores an export type and a JSON payload, and DoExport turns the payload
''' into the export class for that type.
''' </summary>
Public Class PendingExport
    Inherits TableBase

    Protected _row As clDatabase.dsPendingExports.PendingExportsRow

    ''' <summary>
    ''' Creates a new PendingExport row and populates it with reasonable default data for 
    ''' saving a new record to the database. 
    ''' NOTE: Does not default an ID value. Make sure PendingExportID is set before saving.
    ''' </summary>
    ''' <remarks>Will validate record on save</remarks>
    Public Sub New()
        NewPrep()
        ' Create Dataset & Row 
        Dim ds As New clDatabase.dsPendingExports
        NewData(ds)
        ' Do any post creation actions
        NewPost()
    End Sub

    ''' <summary>
    ''' Populates a new PendingExport object with the given pre-existing row.
    ''' Use this for returning previously created and saved data.
    ''' </summary>
    ''' <param name="row">A PendingExportRow</param>
    ''' <remarks></remarks>
    Public Sub New(ByRef row As clDatabase.dsPendingExports.PendingExportsRow)
        NewPrep()
        ' The object keeps the caller's row, so property changes go into that row and its dataset.
        _row = row
        ' Set basebows value(s)
        Me._Baserow = _row
        ' Do any post load actions
        NewPost()
    End Sub

    ''' <summary>
    ''' Creates a new PendingExport object and adds it to the supplied dataset.
    ''' Will populate with resonable default values for saving a new record.
    ''' NOTE: Does not default an ID value. Make sure PendingExportID is set before saving.
    ''' </summary>
    ''' <param name="ds">clDatabase.dsPendingExports object to work with</param>
    ''' <remarks>Use when you want to add multiple new records to the same dataset.</remarks>
    Public Sub New(ByRef ds As clDatabase.dsPendingExports)
        NewPrep()
        ' Populate rest of object from dataset.
        NewData(ds)
        ' Do any post creation actions
        NewPost()
    End Sub

    ''' <summary>
    ''' Populates datarow and add to dataset
    ''' </summary>
    ''' <param name="ds">clDatabase.dsPendingExports object to work with</param>
    ''' <remarks>Used when creating a new record</remarks>
    Public Sub NewData(ByRef ds As clDatabase.dsPendingExports)
        ' Create the new row
        _row = ds.PendingExports.NewPendingExportsRow
        ' Set the NewData defaults
        _row.ExportType = Convert.ToInt32(PendingExport.ExportTypeEnum.Unknown)
        _row.ExportDate = #1/1/1900#
        _row.IsExported = False
        ' With ExportType Unknown and ExportData empty, DoExport fails until the caller sets both.
        _row.ExportData = String.Empty
        ' Set basebows value(s)
        Me._Baserow = _row
        ' Add the new row to the table
        ds.PendingExports.AddPendingExportsRow(_row)
    End Sub

    ''' <summary>
    ''' Gets or sets the PendingExportID
    ''' </summary>
    ''' <value>Integer</value>
    ''' <returns>Integer</returns>
    ''' <remarks></remarks>
    Public Property PendingExportID() As Integer
        Get
            Return _row.PendingExportID
        End Get
        Set(ByVal Value As Integer)
            _row.PendingExportID = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets or Sets the ExportType
    ''' </summary>
    ''' <value>ExportTypeEnum</value>
    ''' <returns>ExportTypeEnum</returns>
    ''' <remarks></remarks>
    Public Property ExportType() As ExportTypeEnum
        Get
            ' The stored integer is cast as it is, so a number with no enum member reaches Case
            ' Else in GetExportInterface.
            Return _row.ExportType
        End Get
        Set(ByVal Value As ExportTypeEnum)
            _row.ExportType = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets or Sets the date this file was queued
    ''' </summary>
    ''' <value>DateTime</value>
    ''' <returns>DateTime</returns>
    ''' <remarks></remarks>
    Public Property ExportDate() As DateTime
        Get
            Return _row.ExportDate
        End Get
        Set(ByVal Value As DateTime)
            _row.ExportDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets or Sets whether or not this file has been exported
    ''' </summary>
    ''' <value>Boolean</value>
    ''' <returns>Boolean</returns>
    ''' <remarks></remarks>
    Public Property IsExported() As Boolean
        Get
            Return _row.IsExported
        End Get
        Set(ByVal Value As Boolean)
            _row.IsExported = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets or Sets the Data for this export
    ''' </summary>
    ''' <value>String</value>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Public Property ExportData() As String
        Get
            Return _row.ExportData
        End Get
        Set(ByVal Value As String)
            _row.ExportData = Value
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
        DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.PendingExports.DataAdapter, rows)
    End Sub

    ''' <summary>
    ''' Stored in the row as an integer and numbered implicitly from 0: Generic is 1 and
    ''' SummitPostingExport is 7. Inserting a member in the middle renumbers every member after it
    ''' and changes how saved rows are read.
    ''' </summary>
    Public Enum ExportTypeEnum
        Unknown = 0
        Generic
        ACHExport
        PdfExport
        QuanerenCommissaryExport
        QuanerenCheckExport
        GenericPositivePay
        SummitPostingExport
    End Enum
    ''' <summary>
    ''' Does an export for this pending Export
    ''' </summary>
    ''' <returns>true if successful, false otherwise</returns>
    ''' <remarks></remarks>
    Public Function DoExport(ByRef Errors As String) As Boolean
        Dim ret As Boolean = False
        Try
            ' Errors from an unknown type or from JSON that does not fit the class are caught
            ' below and reported as a failed attempt.
            Dim export = GetExportInterface()
            export.InitExport(Me)
            ret = export.Export()
        Catch ex As Exception
            ret = False
            ' The inner Try keeps a failed detail save from hiding the export error. Errors is
            ' replaced by the prefix only when that save fails; otherwise the message is appended
            ' to the value the caller passed in.
            Try
                Dim detail As New PendingExportDetail
                detail.PendingExportID = Me.PendingExportID
                detail.Success = False
                ' Local time.
                detail.PendingExportAttemptDate = DateTime.Now
                detail.Response = ex.Message
                detail.DBUpdate()
            Catch
                Errors = "There was a problem attempting to create detail for the following error:" & vbCrLf
            End Try
            Errors &= ex.Message & " " & ex.StackTrace
        End Try
        Return ret
    End Function
    Private Function GetExportInterface() As iPendingExportInterface
        ' ExportData must hold JSON in the shape of the class chosen here.
        Select Case Me.ExportType
            Case ExportTypeEnum.ACHExport
                Return JsonConvert.DeserializeObject(Of PEAchExport)(Me.ExportData)
            Case ExportTypeEnum.PdfExport
                Return JsonConvert.DeserializeObject(Of PEPdfExport)(Me.ExportData)
            Case ExportTypeEnum.Generic
                Return JsonConvert.DeserializeObject(Of PEGeneric)(Me.ExportData)
            Case ExportTypeEnum.QuanerenCommissaryExport
                Return JsonConvert.DeserializeObject(Of PEQuanerenCommissaryExport)(Me.ExportData)
            Case ExportTypeEnum.GenericPositivePay
                Return JsonConvert.DeserializeObject(Of PEGenericPositivePay)(Me.ExportData)
            Case ExportTypeEnum.QuanerenCheckExport
                Return JsonConvert.DeserializeObject(Of PEQuanerenCheckExport)(Me.ExportData)
            Case ExportTypeEnum.SummitPostingExport
                Return JsonConvert.DeserializeObject(Of PESummitResidentPostingExport)(Me.ExportData)
            Case Else
                ' Unknown, and any stored number without a case, ends up here.
                Throw New Exception("Unexpected Export Type " & Me.ExportType)
        End Select
    End Function
    Public Sub LogError()
        ' The ID in parentheses is the duplicate marker. For example, ID 12 looks for "(12)",
        ' which does not match "(112)".
        If Not GlobalSettings.UserOptions.PendingExportFailure().Contains("(" & PendingExportID & ")") Then
            GlobalSettings.UserOptions.PendingExportFailure() &= vbCrLf & "Pending Export Error - There was a problem creating a file for PendingExportID: (" & PendingExportID & ")"
            ' Trim drops the leading line break that is added when the setting was empty.
            GlobalSettings.UserOptions.PendingExportFailure() = GlobalSettings.UserOptions.PendingExportFailure().Trim
        End If
    End Sub
    Public Sub RemoveError()
        If GlobalSettings.UserOptions.PendingExportFailure().Contains("(" & PendingExportID & ")") Then
            ' Removal matches the full message, so this text must stay identical to the text
            ' LogError writes.
            GlobalSettings.UserOptions.PendingExportFailure() = GlobalSettings.UserOptions.PendingExportFailure().Replace("Pending Export Error - There was a problem creating a file for PendingExportID: (" & PendingExportID & ")", String.Empty).Trim
        End If
    End Sub
End Class
