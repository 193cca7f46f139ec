' Reads active bookings, joined with their physical descriptions, from an Access database named
' MasterData.mdb in the import folder, and creates or updates one resident financial entity per
' row. GetResidents raises MaximumChanged with the booking count first and then ProgressUpdate for
' each row, so a listener can size and advance a progress display. The source connection stays
' joined for the whole run and is closed in the Finally block. All writes go through one
' transaction on the global database, which is committed only after every row is processed and
' rolled back on any exception. ConvertDate reshapes the source's compact date text before it is
' parsed.
Imports clDatabase
Imports clDatabase.Database

Public Class AlriVoLANDAVELImport


    ''' <summary>
    ''' The path is built once, when the instance is created, from the configured import folder, so
    ''' a later change to that setting does not affect an existing instance.
    ''' </summary>
    Private _Database As Database = New Database(DataProviderType.OLEDB, "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IO.Path.Combine(Globals.GlobalSettings.UserOptions.ImportFolder(""), "MasterData.mdb"))
    ''' <summary>
    ''' Separators plus the digits 0 to 9, so splitting a cell code on these leaves in parts(0) only
    ''' the leading text before the first separator or digit.
    ''' </summary>
    Private _SplitChars(12) As Char
    ''' <summary>
    ''' Separators only, used to cut the remainder of the cell code after its leading text, which
    ''' keeps the digits together.
    ''' </summary>
    Private _SplitChars2(2) As Char
    Sub New()

        _SplitChars(0) = " "c
        _SplitChars(1) = ":"c
        _SplitChars(2) = "-"c
        _SplitChars(3) = "0"c
        _SplitChars(4) = "1"c
        _SplitChars(5) = "2"c
        _SplitChars(6) = "3"c
        _SplitChars(7) = "4"c
        _SplitChars(8) = "5"c
        _SplitChars(9) = "6"c
        _SplitChars(10) = "7"c
        _SplitChars(11) = "8"c
        _SplitChars(12) = "9"c

        _SplitChars2(0) = " "c
        _SplitChars2(1) = ":"c
        _SplitChars2(2) = "-"c
    End Sub


    Public Sub GetResidents()
        Dim q As String
        Dim ds As DataSet
        Dim r As FinancialEntityList
        Dim d As DataRow
        Dim R2 As FinancialEntity
        Dim i As Integer
        Dim fnd As Boolean
        Dim ResidentNumber As Integer
        r = New FinancialEntityList

        _Database.JoinConnection()
        Try
        ' The count is taken before the data query so MaximumChanged reports the total before the
        ' first ProgressUpdate.
        q = "SELECT COUNT(*) FROM [BOK Active Booking]"
        i = CInt(_Database.SQLScalar(q))

        RaiseEvent MaximumChanged(i)

        ' The left join keeps bookings that have no physical description row; for those, RaceCode
        ' and GenderCode come back null and take the defaults further down.
        q = "SELECT  [BOK Active Booking].[JailID], [BOK Active Booking].[Booking#], [BOK Active Booking].[LastName]," & _
            "[BOK Active Booking].[FirstName], [BOK Active Booking].[MiddleName], [BOK Active Booking].[SuffixNameCode]," & _
            " [BOK Active Booking].[CellCode], [BOK Physical Desc].[RaceCode], [BOK Active Booking].[DOB], [BOK Active Booking].[BookingDate]," & _
            " [BOK Active Booking].[SocialSecurity#],[BOK Physical Desc].[GenderCode] " & _
            " FROM [BOK Active Booking] left join  [BOK Physical Desc] on [BOK Active Booking].[JailID] = [BOK Physical Desc].[JailID]"
        ds = _Database.GetDataSet(q)
        Try

            ' Every OpenEntity and DBUpdate below runs inside this one transaction, so a failure
            ' on any row discards the changes made for earlier rows as well.
            Globals.GlobalSettings.Database.JoinTransaction()

            i = 0
            For Each d In ds.Tables(0).Rows
                Dim parts() As String
                Dim tempstr As String
                Dim result() As String
                ' Raised before the counter is incremented, so the value is the number of rows
                ' already finished, starting at 0.
                RaiseEvent ProgressUpdate(i)
                i += 1

                fnd = False

                ' The lookup by JailID decides between updating the first matching resident and
                ' starting a new entity.
                r.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, CInt(d.Item("JailID")))
                If r.Count > 0 Then
                    R2 = r.Item(0)
                Else
                    R2 = r.NewEntity
                End If

                If Not IsDBNull(d.Item("JailID")) Then R2.ResidentIDString = CStr(CInt(d.Item("JailID")))
                If Not IsDBNull(d.Item("LastName")) Then R2.LastName = CStr(d.Item("LastName"))
                If Not IsDBNull(d.Item("FirstName")) Then R2.FirstName = CStr(d.Item("FirstName"))
                If Not IsDBNull(d.Item("MiddleName")) Then R2.MiddleName = CStr(d.Item("MiddleName"))
                If Not IsDBNull(d.Item("SuffixNameCode")) Then R2.SurName = CStr(d.Item("SuffixNameCode"))
                If Not IsDBNull(d.Item("CellCode")) Then

                    tempstr = CStr(d.Item("CellCode"))
                    ' For example, "A12-3" gives parts(0) = "A", so Location1 is "A", and the
                    ' remainder "12-3" splits to "12" for Location2; for "A 12" the remainder "
                    ' 12" yields an empty first piece, so result(1), "12", is used instead.
                    parts = tempstr.Split(_SplitChars)

                    R2.Location1 = parts(0)

                    ' With no text after the leading part, Location2 keeps whatever value the
                    ' entity already had.
                    If tempstr.Length > parts(0).Length Then
                        result = tempstr.Substring(parts(0).Length).Split(_SplitChars2)
                        If result.Length > 0 Then
                            If result(0).Length > 0 Then
                                R2.Location2 = result(0)
                            Else
                                If result.Length > 1 Then R2.Location2 = result(1)
                            End If
                        End If
                    End If
                End If


                ' Codes other than B, W, A or H leave EthnicCode unchanged, while a missing code
                ' sets White.
                If Not IsDBNull(d.Item("RaceCode")) Then
                    If CStr(d.Item("RaceCode")).ToUpper = "B" Then
                        R2.EthnicCode = FinancialEntity.EthnicGroupEnum.Black
                    ElseIf CStr(d.Item("RaceCode")).ToUpper = "W" Then
                        R2.EthnicCode = FinancialEntity.EthnicGroupEnum.White
                    ElseIf CStr(d.Item("RaceCode")).ToUpper = "A" Then
                        R2.EthnicCode = FinancialEntity.EthnicGroupEnum.Arabic
                    ElseIf CStr(d.Item("RaceCode")).ToUpper = "H" Then
                        R2.EthnicCode = FinancialEntity.EthnicGroupEnum.Hispanic
                    End If
                Else
                    R2.EthnicCode = FinancialEntity.EthnicGroupEnum.White
                End If

                ' The yyyyMMdd source text is rearranged to month/day/year before CDate parses it,
                ' so the result depends on the current culture accepting that order.
                If Not IsDBNull(d.Item("DOB")) Then R2.Birthday = CDate(ConvertDate(CStr(d.Item("DOB"))))
                If Not IsDBNull(d.Item("BookingDate")) Then R2.BookInDate = CDate(ConvertDate(CStr(d.Item("BookingDate"))))
                ' A missing gender code defaults to "M".
                If Not IsDBNull(d.Item("GenderCode")) Then R2.Gender = CStr(d.Item("GenderCode")) Else R2.Gender = "M"

                R2.IsActive = True

                R2.EntityGroup = FinancialEntity.EntityGroupEnum.Resident

                ' This is OpenEntity's second argument; in AlriVoResidentImport the same position
                ' carries the opening balance in cents, so residents opened here start with 0.
                ResidentNumber = 0

                If R2.IsNew Then
                    R2.OpenEntity(Globals.GlobalSettings.Database, ResidentNumber, Transaction.AddTypeEnum.Import, "Imported: " & Now().ToLongDateString, False, Now, Now, "", 0, 0, False)
                Else
                    ' Existing residents are only saved; no transaction amount is posted for them.
                    R2.DBUpdate(Nothing)
                End If

            Next

            Globals.GlobalSettings.Database.CommitTransaction()

        Catch ex As Exception
            ' Rolling back before rethrowing leaves none of this run's writes in place, and the
            ' caller still receives the original exception; the outer Finally then closes the
            ' source connection.
            Globals.GlobalSettings.Database.RollbackTransaction()
            Throw
        End Try
        Finally
            _Database.CloseConnection()
        End Try

    End Sub

    ''' <summary>
    ''' Takes characters 0 to 3 as the year, 4 and 5 as the month and 6 and 7 as the day, and
    ''' ignores anything after them. Nothing or empty input returns "", and input shorter than eight
    ''' characters makes Substring throw, which is caught, so "" is returned.
    ''' </summary>
    Private Function ConvertDate(ByVal Birthday As String) As String
        Dim year As String
        Dim month As String
        Dim day As String
        ConvertDate = ""
        If Not Birthday Is Nothing AndAlso Birthday.Length > 0 Then
            Try


                year = Birthday.Substring(0, 4)
                month = Birthday.Substring(4, 2)
                day = Birthday.Substring(6, 2)
                ConvertDate = month & "/" & day & "/" & year

            Catch ex As Exception

            End Try
        End If
    End Function

    ''' <summary>
    ''' Carries the row count from the COUNT query; ProgressUpdate then counts up toward it.
    ''' </summary>
    Public Event MaximumChanged(ByVal Max As Long)
    Public Event ProgressUpdate(ByVal Value As Long)

End Class
