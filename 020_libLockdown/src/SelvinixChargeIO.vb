' Reads grouped charge rows from an Oracle phone-interface table over ODBC and exports them as
' resident charges. ImportCharges sets the connection from user options, then runs BeforeImport,
' ProcessImportCharges and AfterImport in order. ProcessImportCharges fills _Charges through
' AddCharge, and AfterImport hands that list to XMLResidentChargeExport for web or file export.
' Any exception is logged by ImportCharges and not rethrown.
Imports System.Data.Odbc
Public Class SelvinixChargeIO
    Inherits TFFileFromString
#Region "Constructor"
    Public Sub New()

    End Sub
#End Region
#Region "Structures"
    ''' <summary>
    ''' One grouped row; CourtDate is kept as a date string, 1/1/1900 when missing, and Counts as
    ''' the text of Count(*).
    ''' </summary>
    Private Structure PhoneChargeLine
        Public ResidentID As String
        Public Counts As String
        Public CaseNumber As String
        Public ChargeDescription As String
        Public CourtDate As String
    End Structure
#End Region
#Region "Columns"
    ''' <summary>
    ''' Ordinals 0 to 4 match the SELECT order in ProcessImportCharges, which ReadDBLine reads as
    ''' literal positions.
    ''' </summary>
    Public Enum PhoneChargesInterfaceFormat
        ResidentID
        CaseNumber
        ChargeDescription
        CourtDate
        Counts
    End Enum
#End Region
#Region "Variables"
    ''' <summary>
    ''' Filled by AddCharge and passed whole to the exporter in AfterImport.
    ''' </summary>
    Private _Charges As New ArrayList
    Private XMLContent As String = String.Empty
    Private ChargeCountsHash As New Hashtable()
    Private ListedCharges As New ArrayList
    Private Connection As New OdbcConnection
    Private ConditionStatement As String
    Private Cmd As New OdbcCommand
    Private SelectList As String
    Private TableName As String
    Private _PhoneExportPath As String
#End Region
#Region "Properties"

#End Region
#Region "Methods"

    ''' <summary>
    ''' Imports ALL charges from the phone interface plus the XML
    ''' </summary>
    Private Function ProcessImportCharges() As String
        Dim Message As String
        Dim Reader As OdbcDataReader
        Dim ChargeLine As PhoneChargeLine

        ' Rows whose BOND_TYPE is NONE are excluded, and rows sharing person, case, charge and
        ' court date collapse into one; e.g. three identical charge rows become one charge with
        ' CountNum 3.
        SelectList = "SELECT PERSON,CASE_NUMBER, CHARGE,COURT_DATE,Count(*) as Counts "
        Cmd.CommandText = SelectList & " FROM " & TableName & " WHERE BOND_TYPE <> 'NONE' "
        Cmd.CommandText &= "GROUP BY PERSON,CASE_NUMBER,CHARGE,COURT_DATE"
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Connection
        ' Open sits outside the Try, so a failed open skips the Finally and goes straight to the
        ' handler in ImportCharges.
        Connection.Open()
        Try
        Reader = Cmd.ExecuteReader()
        If Reader Is Nothing Then
            EventLogEntry(Me.GetType(), "Can't open data reader to database.", EventLogType.Error)
        Else
            While Reader.Read()
                ChargeLine = ReadDBLine(Reader)

                ' Rows without a resident ID are dropped.
                If ChargeLine.ResidentID.Trim.Length > 0 Then
                    Dim NewCharge As New XMLResidentChargeExport.ResidentCharge
                    NewCharge.ResidentID = ChargeLine.ResidentID
                    NewCharge.Description = ChargeLine.ChargeDescription
                    NewCharge.CountNum = CInt(ChargeLine.Counts)
                    NewCharge.CaseNumber = ChargeLine.CaseNumber
                    ' CourtDate is converted back from its string form, so a missing date arrives
                    ' as 1/1/1900.
                    NewCharge.CourtDate = CDate(ChargeLine.CourtDate)
                    NewCharge.CrimeType = XMLResidentChargeExport.CrimeTypeEnum.Unknown
                    NewCharge.GUIDRef = Guid.NewGuid()

                    AddCharge(NewCharge)
                End If
            End While
        End If
        Finally
            If Reader IsNot Nothing Then Reader.Close()
            Connection.Close()
        End Try

        Return Message
    End Function
    ''' <summary>
    ''' Errors from any phase are logged with their message only; the caller is not told the import
    ''' failed.
    ''' </summary>
    Public Sub ImportCharges()
        Connection.ConnectionString = "Driver={Microsoft ODBC for Oracle};Server=" & GlobalSettings.UserOptions.SelvinixPhoneInterfaceServer & ";Uid=" & GlobalSettings.UserOptions.SelvinixPhoneInterfaceUser & ";Pwd=" & GlobalSettings.UserOptions.SelvinixPhoneInterfacePassword & ";"

        TableName = GlobalSettings.UserOptions.SelvinixPhoneInterfaceTableName


        Try
            BeforeImport()
            ProcessImportCharges()
            AfterImport()
        Catch ex As Exception
            EventLogEntry(Me.GetType, "Problem importing Selvinix Charges:" & ex.Message, EventLogType.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Web export is used when enabled; otherwise a CSV file is written. The file name uses HH, a
    ''' 24-hour clock, plus ffff ten-thousandths of a second.
    ''' </summary>
    Protected Overrides Function AfterImport() As String
        Dim XMLFileInfo As New XMLResidentChargeExport

        XMLFileInfo.Charges = _Charges

        If GlobalSettings.UserOptions.WebExportsEnabled Then
            Dim Result As libLockdown.LockdownTransfer.ILockdownTransferwsAuthenticatedResponse = XMLFileInfo.ExportToWeb()
            ' A failed web upload is logged, not thrown.
            If Result.Success = False Then
                EventLogEntry(Me.GetType, "Error Uploading resident charges (Selvinix): " & Result.Message, EventLogType.Error)
            End If

        Else
            XMLFileInfo.FileName = IO.Path.Combine(GlobalSettings.UserOptions.ChargeExportFolder, "ResidentCharges" & DateNow().ToString("MMddyyyyHHmmssffff") & ".csv")
            XMLFileInfo.Export()
        End If

    End Function

    Private Sub AddCharge(ByVal Charge As XMLResidentChargeExport.ResidentCharge)
        ' Recreates the list if it was set to Nothing, so Add never runs on a null list.
        If _Charges Is Nothing Then
            _Charges = New ArrayList
        End If

        _Charges.Add(Charge)

    End Sub

    Private Function ReadDBLine(Reader As Odbc.OdbcDataReader) As PhoneChargeLine
        Dim CurrentLine As PhoneChargeLine

        CurrentLine.ResidentID = DBToString(Reader.Item(0)).Trim
        CurrentLine.CaseNumber = DBToString(Reader.Item(1)).Trim
        CurrentLine.ChargeDescription = DBToString(Reader.Item(2)).Trim

        ' A court date of zero or one character counts as missing; a parsed date is turned back
        ' into a string in the current culture's format.
        If DBToString(Reader.Item(3)).Trim.Length > 1 Then
            Try
                CurrentLine.CourtDate = CStr(Date.Parse(DBToString(Reader.Item(3)).Trim))
            Catch ex As Exception
                CurrentLine.CourtDate = CStr(#1/1/1900#)
            End Try
        Else
            CurrentLine.CourtDate = CStr(#1/1/1900#)
        End If

        CurrentLine.Counts = DBToString(Reader.Item(4)).Trim

        Return CurrentLine

    End Function

#End Region
End Class
