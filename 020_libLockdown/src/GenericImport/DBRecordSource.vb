' Runs one SELECT over ODBC and turns every returned row into an UnparsedRecord of the column
' values as strings, in column order. The constructor fills the **USERNAME** and **PASSWORD**
' placeholders in the connection string from the user options and rejects statements that do not
' begin with SELECT. _HasRun allows one successful query per instance: later loads return False
' and leave the first batch in _Records.
Imports System.Data.Odbc

Namespace GenericImport
    Public Class DBRecordSource
        Inherits RecordSource

        Private Const _PasswordKeyword As String = "**PASSWORD**"
        Private Const _UsernameKeyword As String = "**USERNAME**"
        Private _SelectStatement As String
        Private _ConnectionString As String
        Private _ConType As ConnectionType
        ''' <summary>
        ''' Set only after a complete read, so a query that throws leaves it False and the next load
        ''' tries again.
        ''' </summary>
        Private _HasRun As Boolean = False
        Private _CurrentSourceName As String = "Database"

        Public Enum ConnectionType
            ODBC = 1
        End Enum

        Public Sub New(ByVal ConnectionString As String, ByVal SelectStatement As String, ByVal ConType As DBRecordSource.ConnectionType)
            If ConnectionString.Length > 0 AndAlso SelectStatement.Length > 0 Then
                _ConnectionString = ConnectionString.Replace(_PasswordKeyword, GlobalSettings.UserOptions.GenericJMSDBPassword(""))
                _ConnectionString = _ConnectionString.Replace(_UsernameKeyword, GlobalSettings.UserOptions.GenericJMSDBUserName(""))
                _SelectStatement = SelectStatement
                _ConType = ConType
                ' The check ignores case but does not trim, so "select ..." passes while " SELECT
                ' ..." with a leading space is rejected.
                If Not _SelectStatement.ToUpper.StartsWith("SELECT") Then Throw New Exception("Not a valid Select Statement")
            Else
                Throw New Exception("Connection string and select statement must both be set")
            End If
        End Sub

        Public Overrides Sub Archive()
        End Sub

        Public Overrides Property CurrentSourceName() As String
            Get
                Return _CurrentSourceName
            End Get
            Set(ByVal Value As String)
                _CurrentSourceName = Value
            End Set
        End Property

        Public Overrides Sub Failure()
        End Sub

        Protected Overrides Function LoadRecordsFromSource() As Boolean
            If Not _HasRun Then
                Dim records As New ArrayList
                ' ConnectionType has only ODBC, so any other value, including the default 0,
                ' reaches Case Else and throws.
                Select Case _ConType
                    Case ConnectionType.ODBC
                        Dim con As New OdbcConnection
                        Dim cmd As New OdbcCommand, reader As OdbcDataReader = Nothing

                        con.ConnectionString = _ConnectionString

                        cmd.Connection = con
                        cmd.CommandText = _SelectStatement
                        cmd.CommandType = CommandType.Text

                        Try
                            con.Open()
                            reader = cmd.ExecuteReader

                            While reader.Read
                                Dim Values(reader.FieldCount - 1) As Object
                                Dim Strings(reader.FieldCount - 1) As String
                                reader.GetValues(Values)
                                For i As Integer = 0 To reader.FieldCount - 1
                                    ' DBNull columns become empty strings through ToString; other
                                    ' values use their default string form.
                                    Strings(i) = Values(i).ToString
                                Next
                                records.Add(New UnparsedRecord(Strings))
                            End While
                        Finally
                            ' Reader and connection are closed even when Open, ExecuteReader or a
                            ' row conversion throws; the exception still propagates to the caller.
                            If Not reader Is Nothing AndAlso Not reader.IsClosed Then reader.Close()
                            con.Close()
                        End Try
                    Case Else
                        Throw New Exception("Invalid connection type")
                End Select
                _Records = CType(records.ToArray(GetType(UnparsedRecord)), UnparsedRecord())
                _HasRun = True
                Return True
            Else
                Return False
            End If
        End Function

    End Class
End Namespace
