' Copies phone PINs from an external database table, read over ODBC with server and credentials
' taken from the global user options, onto matching resident records, then removes the copied rows
' from that table. Import reads every row with a non-null IDN in EntryDate order, looks up a
' financial entity by resident ID string and writes the PIN into its PhoneOrderID. Matched IDNs
' are collected and deleted only after the reader is closed, then rows whose IDN is null are
' swept; the connection is closed in every outcome.
Imports System.Data.Odbc
Imports libLockdown.Globals

Public Class SelvinixPINImport
    Private DBLog As DiagnosticLog
    Private SBLog As System.Text.StringBuilder
    Private _Suffixes As New ArrayList

    ''' <summary>
    ''' Member order mirrors the column order of the SELECT in Import: IDN is ordinal 0 and PIN
    ''' ordinal 1, and the reader's Item is indexed by these values, so reordering either one breaks
    ''' the mapping.
    ''' </summary>
    Private Enum SelvinixFormat
        IDN 'idn,pin
        PIN
    End Enum


    Public Structure Name
        Public First As String
        Public Middle As String
        Public Last As String
        Public Suffix As String
    End Structure

    Public Structure Location
        Public Location1 As String
        Public Location2 As String
        Public Location3 As String
        Public Location4 As String
    End Structure

    ''' <summary>
    ''' A failure to create the diagnostic log is swallowed, so DBLog can remain Nothing after
    ''' construction.
    ''' </summary>
    Public Sub New()

        Try
            DBLog = New DiagnosticLog(DiagnosticLog.Source.LockdownService)
        Catch ex As Exception

        End Try


    End Sub
    Public Sub Import()

        Dim OCon As New OdbcConnection
        OCon.ConnectionString = "Driver={Microsoft ODBC for Oracle};Server=" & GlobalSettings.UserOptions.SelvinixInterfaceServer & ";Uid=" & GlobalSettings.UserOptions.SelvinixInterfaceUser & ";Pwd=" & GlobalSettings.UserOptions.SelvinixInterfacePassword & ";"

        Dim cmd As New OdbcCommand
        Dim selstring As String = "SELECT IDN, PIN FROM INMATE_PIN WHERE IDN IS NOT NULL ORDER BY EntryDate"


        cmd.CommandText = selstring
        cmd.CommandType = CommandType.Text
        cmd.Connection = OCon
        Dim orv As OdbcDataReader = Nothing
        Dim flist As New FinancialEntityList
        Dim deletes As New ArrayList
        Try
            Try

                Dim success As Boolean = False
                OCon.Open()
                LogToLog4Net("DB Connection opened", EventLogType.Debug, New LogWrapper(Me.GetType()))
                orv = cmd.ExecuteReader
                LogToLog4Net("Executing reader", EventLogType.Debug, New LogWrapper(Me.GetType()))
                Dim femod As FinancialEntity
                ' A failure on one row is logged with its IDN and the loop moves on to the next
                ' row, so one bad record does not stop the import.
                While orv.Read
                    Dim idn As String = Nothing
                    Try
                        SBLog = New System.Text.StringBuilder
                        Try


                            ' Concatenates every column of the row into SBLog, each followed by a
                            ' semicolon; IDN 17 and PIN 4402 give "17;4402;".
                            For Each o As SelvinixFormat In [Enum].GetValues(GetType(SelvinixFormat))
                                SBLog.Append(orv.Item(o))
                                SBLog.Append(";")
                            Next
                        Catch ex As Exception
                            LogToLog4Net("Failed to write to DBLog", EventLogType.Debug, New LogWrapper(Me.GetType()))
                        End Try

                        idn = DBToString(orv.Item(SelvinixFormat.IDN)).Trim
                        ' Only the first entity returned is updated. An IDN with no match is not
                        ' added to deletes, so this method leaves its row in the source table.
                        flist.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, idn)
                        If flist.Count > 0 Then

                            femod = flist.Item(0)
                            femod.PhoneOrderID = DBToString(orv.Item(SelvinixFormat.PIN))
                            femod.DBUpdate(Nothing)
                            deletes.Add(idn)
                        End If
                        success = True
                    Catch ex As Exception
                        success = False
                        EventLogEntry(Me.GetType, "Failed to save record with IDN " & idn & ": " & ex.Message, EventLogType.Error)
                    End Try
                End While
            Finally
                ' The reader is closed here, before the delete loop, so the delete commands below
                ' run on the connection without the reader still open.
                If orv IsNot Nothing AndAlso Not orv.IsClosed Then
                    orv.Close()
                End If
            End Try
            LogToLog4Net("Import Complete.  Deleting records", EventLogType.Debug, New LogWrapper(Me.GetType()))
            Dim dcmd As OdbcCommand
            Try
                ' Deletes rows per matched IDN using a positional ? parameter, which ODBC binds by
                ' position rather than by the @idn name. Any failure is logged and rethrown, which
                ' skips the null-IDN sweep below.
                For Each s As String In deletes
                    dcmd = New OdbcCommand
                    dcmd.CommandText = "delete from inmate_pin where idn = ?"
                    dcmd.Parameters.AddWithValue("@idn", s)
                    dcmd.CommandType = CommandType.Text
                    dcmd.Connection = OCon
                    dcmd.ExecuteScalar()
                Next
            Catch ex As Exception
                EventLogEntry(Me.GetType, "error deleting records from foreign database: " & ex.ToString, EventLogType.Error)
                Throw
            End Try
            'Special case records with blank idn's - delete the records
            Try
                ' Rows with a null IDN are never selected above, so they are removed
                ' unconditionally here.
                dcmd = New OdbcCommand
                dcmd.CommandText = "delete from inmate_pin where idn is null"
                dcmd.CommandType = CommandType.Text
                dcmd.Connection = OCon
                dcmd.ExecuteScalar()

            Catch ex As Exception
                EventLogEntry(Me.GetType, "error deleting records from foreign database: " & ex.ToString, EventLogType.Error)
                Throw
            End Try
        Finally
            LogToLog4Net("Records Deleted", EventLogType.Debug, New LogWrapper(Me.GetType()))

            ' State is tested as a number: ConnectionState.Closed is zero, so any other state
            ' counts as true and the connection is closed.
            If OCon IsNot Nothing AndAlso OCon.State Then
                OCon.Close()
            End If
            LogToLog4Net("Connection Closed", EventLogType.Debug, New LogWrapper(Me.GetType()))
        End Try

    End Sub


End Class
