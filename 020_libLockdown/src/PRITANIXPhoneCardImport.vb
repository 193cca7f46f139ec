' Imports phone cards from the "Query" sheet of an Excel workbook read through the ODBC Excel
' driver, creating one resident property per row under the group selected by PropertyGroup.
' FileName must be set before Import is called; Import validates it, loads the sheet, then runs
' BeforeImport, each data row through ProcessImportLine and the commit inside one database
' transaction. A failure on any row rolls back every row. Afterwards, AfterImport compares the
' property count with the snapshot taken by BeforeImport, reports the difference and moves the
' workbook into an OldImports folder.
Imports System.IO
Imports libLockdown.clDB
Imports clDatabase

Public Class PRITANIXPhoneCardImport

#Region " Properties"
    Private _PIN As String = ""
    Private _BATCH As String = ""
    Private _CARDNO As String = ""
    Private _Value As String = ""
    ''' <summary>
    ''' Property count snapshot taken in BeforeImport and compared in AfterImport.
    ''' </summary>
    Private _BeforeImport As Integer = 0
    Private _AfterImport As Integer = 0
    Protected _FileName As String
    Private _Warnings As String


    Private _PropertyGroup As Integer = 0
    Private _ResidentPropertyList As New ResidentPropertyList
#End Region

#Region " Enums"

    ''' <summary>
    ''' Column order of the sheet; ProcessImportLine reads the same positions by literal index.
    ''' </summary>
    Enum PRITANIXExcelFormat As Integer
        CARDNO = 0
        PIN = 1
        VALUE = 2
        BATCH = 3
    End Enum
#End Region

#Region " Public Properties"
    Public Property FileName() As String
        Get
            Return _FileName
        End Get
        Set(ByVal Value As String)
            _FileName = Value
        End Set
    End Property

    Public Property PropertyGroup() As Integer
        Get
            Return _PropertyGroup
        End Get
        Set(ByVal value As Integer)
            _PropertyGroup = value
        End Set
    End Property
#End Region

    Public Overridable Sub Validate()
        ' An unset FileName is Nothing and is rejected the same as an empty one.
        If _FileName Is Nothing OrElse _FileName.Trim.Length < 1 Then
            Throw New ArgumentException("Filename for import not specified.")
        End If
    End Sub


    Public Function Import() As String

        _Warnings = ""
        Validate()

        Dim db As Database = GlobalSettings.Database

        Dim error_occured As String
        Dim ln_num, num_lines_imported As Integer
        Dim okay_to_proceed As Boolean = False
        Dim num_lines_skipped As Integer = 0
        Dim continue_on_bad_line As Boolean = True


        ' The workbook path is placed directly into the connection string for the Excel ODBC
        ' driver.
        Dim DSN As String = "Driver={Microsoft Excel Driver (*.xls)};DriverID=790;Dbq=" + _FileName + ";"
        Dim cnODBC As New System.Data.Odbc.OdbcConnection(DSN)


        ' Reads the worksheet named Query; the DataSet table name Sheet1 is only a label, since
        ' the loop reads Tables(0).
        Dim cmdODBC As New System.Data.Odbc.OdbcCommand("SELECT * FROM [Query$]", cnODBC)
        Dim daODBC As New System.Data.Odbc.OdbcDataAdapter(cmdODBC)
        Dim dsODBC As New DataSet


        'Try to open the file:
        Try
            ' If the file cannot be opened or read, the connection is closed and the error
            ' is rethrown, so AfterImport below does not run or move the file.
            cnODBC.Open()
            daODBC.Fill(dsODBC, "Sheet1")
            okay_to_proceed = True
        Catch ex As Exception
            Try
                cnODBC.Close()
            Catch ex2 As Exception

            End Try
            Throw

        End Try


        If okay_to_proceed Then

            Try
                db.JoinTransaction()

                BeforeImport()

                ln_num = 0
                ' One batch GUID is shared by every card in this file, while each card also gets
                ' its own GUID in ProcessImportLine.
                Dim GUIDFacilityReceiveBatch As Guid = Guid.NewGuid

                For Each importline As DataRow In dsODBC.Tables(0).Rows
                    ln_num += 1
                    num_lines_imported += 1

                    ' The first row returned is skipped, so data starts on the second row.
                    If ln_num > 1 Then
                        _Warnings &= ProcessImportLine(importline, ln_num, GUIDFacilityReceiveBatch)
                    End If

                Next
                db.CommitTransaction()

            Catch ex As Exception
                ' Any exception from a row undoes the whole transaction and ends Import before
                ' AfterImport runs, so the file is not moved.
                db.RollbackTransaction()
                daODBC.Dispose()
                cnODBC.Close()
                Throw ex.GetBaseException
            End Try

        End If

        daODBC.Dispose()
        cnODBC.Close()

        AfterImport()

        Return _Warnings
    End Function

    Protected Function ProcessImportLine(ByVal row As DataRow, ByVal LineNumber As Integer, ByVal GUIDFacilityReceiveBatch As Guid) As String
        Dim db As Database = GlobalSettings.Database

        Dim FinEntity As New FinancialEntity
        Dim groups As New PropertyGroupList

        ' All groups are loaded for every row; if none has the selected ID, PropGroup is Nothing
        ' and the row creates nothing.
        groups.DBFind(PropertyGroupList.DBFindEnum.All, 0)
        Dim PropGroup As PropertyGroup = groups.Find(_PropertyGroup)

        _PIN = DBToString(row(1))
        _CARDNO = DBToString(row(0))
        _BATCH = DBToString(row(3))
        _Value = DBToString(row(2))

        ' For example, "$5.00" becomes "500". A blank value becomes "0".
        If _Value.Trim.Length > 0 Then
            _Value = _Value.Replace("$", "")

            ' _Value is a String, so CDec, *= and CInt each convert and store text back;
            ' non-numeric text throws here and rolls back the import.
            _Value = CDec(_Value)
            _Value *= 100
            _Value = CInt(_Value)
        Else
            _Value = "0"
        End If

        If Not PropGroup Is Nothing AndAlso _CARDNO.Trim.Length > 0 Then

            ' The value in hundredths is passed as a Long, together with the card number and batch
            ' from the row and the entity of the first inventory location.
            FinEntity.CreateProperty(PropGroup.GroupName, CLng(_Value), PropGroup.PropertyGroupID, modMisc.DateNow, "Imported Into the Group", "", "", "", _CARDNO, _ResidentPropertyList, _BATCH, True, ResidentProperty.PropertyCondition.Average, 0, 1, GlobalSettings.InventoryLocations.Item(0).EntityID, Guid.NewGuid, GUIDFacilityReceiveBatch)
        End If

    End Function


    Protected Function AfterImport() As String

        _AfterImport = _ResidentPropertyList.Count
        ' If the count is lower after the import, no message is shown.
        If _AfterImport > _BeforeImport Then
            MsgBox((_AfterImport - _BeforeImport) & " items imported.", MsgBoxStyle.OkOnly, "Property Import")
        ElseIf _AfterImport = _BeforeImport Then
            If System.IO.File.Exists(FileName) Then
                MsgBox("No new items found.", MsgBoxStyle.OkOnly, "Property Import")
            End If
        End If

        If Not System.IO.Directory.Exists(GlobalSettings.StationConfig.ServerSharedFolder & "\OldImports\") Then
            System.IO.Directory.CreateDirectory(GlobalSettings.StationConfig.ServerSharedFolder & "\OldImports\")
        End If

        ' '/' is replaced and '.' and ':' are removed from the current culture's date-time text to
        ' build a timestamped name; if a file already has that name, Move throws.
        System.IO.File.Move(FileName, (GlobalSettings.StationConfig.ServerSharedFolder & "\OldImports\" & "PhoneCards" & System.DateTime.Now.ToString.Replace("/", "-").Replace(".", "").Replace(":", "") & ".xls"))
    End Function

    Protected Function BeforeImport() As String
        _ResidentPropertyList.DBFind(True, ResidentPropertyList.DBFindEnum.All, 0, 0, 0)
        _BeforeImport = _ResidentPropertyList.Count
    End Function

End Class
