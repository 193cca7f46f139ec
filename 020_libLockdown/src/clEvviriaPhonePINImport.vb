Imports System.Data.Odbc
Imports clDatabase

Public Class clEvviriaPhonePINImport
    ''Description: Imports a list of phone pins from the phone pin file.
    ''Created: 11/21/2014

    Protected _FileName As String
    Private _Warnings As String

    Enum GenericExcelFormat As Integer
        PermID = 0
        Name = 1
        Block = 2
        Cell = 3
        PIN = 4
    End Enum

    Property FileName() As String
        Get
            Return _FileName
        End Get
        Set(ByVal value As String)
            _FileName = value
        End Set
    End Property

    ''' <summary>
    ''' Only a blank or whitespace-only name is rejected here; the file is not checked for
    ''' existence, and a Nothing name throws NullReferenceException.
    ''' </summary>
    Overridable Sub Validate()
        If _FileName.Trim.Length < 1 Then
            Throw New ArgumentException("Filename for import not specified.")
        End If

    End Sub

    Function Import() As String
        _Warnings = ""
        '**********************
        Validate()
        '**********************
        Dim DB As Database = GlobalSettings.Database
        Dim int_Counter, int_Inserted As Integer
        Dim bln_FileIsOpen As Boolean = False

        'Read each line of the file And get the import data
        Dim currentrow As DataRow

        'Open the file
        Dim strConnect As String = "Driver={Microsoft Excel Driver (*.xls)};DriverID=790;Dbq=" + _FileName + ";" 'pull data from the file here
        Dim Connection_OdbcConnection As New OdbcConnection(strConnect)
        Dim Command_OdbcCommand As New OdbcCommand("SELECT * FROM [TID Report_rpt$]", Connection_OdbcConnection)
        Dim da_Oeams As New OdbcDataAdapter(Command_OdbcCommand)
        Dim ds_data As New DataSet
        ' If opening or reading the sheet fails, the connection is closed and the error is
        ' passed on to the caller.
        Try
            Connection_OdbcConnection.Open()

            ' Reads every row of the "TID Report_rpt" worksheet. Only column 0 (resident ID) and
            ' column 4 (PIN) are used.
            da_Oeams.Fill(ds_data, "Sheet1")


            bln_FileIsOpen = True
        Catch ex As Exception
            Try
                Connection_OdbcConnection.Close()
            Catch ex2 As Exception

            End Try
            da_Oeams.Dispose()
            Throw
        End Try
        If bln_FileIsOpen Then
            Try
                ' All PIN updates share one transaction. Any exception rolls back every row and
                ' rethrows the base exception.
                DB.JoinTransaction()
                BeforeImport()
                int_Counter = 0
                Dim consecutiveblanks As Integer = 0

                'Go through data file
                For Each currentrow In ds_data.Tables(0).Rows
                    int_Counter += 1
                    int_Inserted += 1

                    'Process line
                    If Not currentrow.IsNull(0) Then
                        _Warnings &= ProcessImportLine(currentrow, int_Counter)
                        consecutiveblanks = 0
                    Else
                        consecutiveblanks += 1
                    End If

                    ' Blank first cells are skipped until four come in a row, which ends the
                    ' import. Rows after that are never read.
                    If consecutiveblanks > 3 Then
                        'Most likely we reached the end of the excel file
                        Exit For
                    End If

                Next
                DB.CommitTransaction()
            Catch ex As Exception
                DB.RollbackTransaction()
                da_Oeams.Dispose()
                Connection_OdbcConnection.Close()
                Throw ex.GetBaseException
            End Try

        End If

        da_Oeams.Dispose()
        Connection_OdbcConnection.Close()


        ' This runs after the file has been read.
        AfterImport()

        Return _Warnings

    End Function

    Protected Function ProcessImportLine(ByVal row As DataRow, ByVal LineNumber As Integer) As String
        'Called for each line in the file.  Return the text of import errors
        'or warnings on the given line to be included in the final send to the user
        Dim DB As Database = GlobalSettings.Database
        Dim currentEntity As FinancialEntity
        Dim entities As New FinancialEntityList
        Dim ResidentID As String = ""
        Dim PhonePin As Integer = 0

        ResidentID = row(0)
        entities.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ResidentID.Trim)
        ' IDs that match no resident are skipped silently. This function returns no text, so
        ' nothing is added to the warnings.
        If entities.Count > 0 Then
            ' The cell is converted to Integer, so a text PIN like "0123" is stored as 123. A
            ' non-numeric cell throws and rolls back the whole import.
            PhonePin = row(4)
            currentEntity = entities.Item(0)
            currentEntity.PhonePassword = PhonePin
            currentEntity.DBUpdate()
        End If


    End Function

    Protected Function AfterImport() As String

    End Function

    Protected Function BeforeImport() As String

    End Function
End Class
