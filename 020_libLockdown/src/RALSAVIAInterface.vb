' Imports RALSAVIA roster lines into the resident records, chiefly to store each resident's phone
' order ID, locations and, when enabled, phone PIN. ParseRALSAVIATransLine turns a quoted,
' comma-separated line into an ImportLine. ProcessImportLine then finds the resident by inmate ID
' or makes a new one, applies the values and saves. Names, booking ID and privilege level are set
' only on new residents. No resident is released after the run; AfterImport only raises
' ImportComplete.
Imports libLockdown.Database

Public Class RALSAVIAInterface
    Inherits TFFileFromString

    Private _Residents As New FinancialEntityList
    Private _Line As ImportLine

    Private Structure ImportLine
        Public BookingID As String
        Public InmateID As String
        Public InmateName As String
        Public FirstName As String
        Public LastName As String
        Public MiddleName As String
        Public PhoneOrderID As String
        Public PhonePin As String
        Public Location1 As String
        Public Location2 As String
    End Structure

    ''' <summary>
    ''' Column positions. FirstName and MiddleName share index 2 with LastName because one column
    ''' holds the full name. The members after them continue from 2, so PhoneOrderID is 3, PhonePin
    ''' 4, Location1 5 and Location2 6.
    ''' </summary>
    Public Enum RALSAVIAFormat
        BookingID
        InmateID
        LastName
        FirstName = 2
        MiddleName = 2
        PhoneOrderID
        PhonePin
        Location1
        Location2
    End Enum

    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
        Dim TransDescription As String = ""
        Dim TransAmount As Integer = 0
        Dim SiteTrans As New InterfaceTransactionDetailList
        Dim Resident As FinancialEntity

        Dim data() As String
        Dim LineData As ImportLine
        Try
            LineData = ParseRALSAVIATransLine(Line, LineNumber)
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, LineData.InmateID.Trim)
            If _Residents.Count < 1 Then
                Resident = _Residents.NewEntity
            Else
                Resident = _Residents(0)
            End If
            If Not Resident Is Nothing Then
                ' These three values are set on every found or new resident, but they are saved
                ' only when ImportPin stays True.
                Resident.PhoneOrderID = LineData.PhoneOrderID.Trim
                Resident.Location1 = LineData.Location1
                Resident.Location2 = LineData.Location2


                Dim ImportPin As Boolean = True

                ' With PIN import on, a blank PIN column sets ImportPin to False, and none of the
                ' line's changes are saved.
                If GlobalSettings.UserOptions.RALSAVIAInterfacePINImportEnabled Then
                    If LineData.PhonePin.Trim <> String.Empty Then
                        Dim PinNumber As Integer = 0
                        ' A non-numeric PIN such as 12a4 fails conversion and is treated like
                        ' 0000: both get AssignNegativePIN.
                        Try
                            PinNumber = Convert.ToInt32(LineData.PhonePin)
                        Catch ex As Exception
                            PinNumber = 0
                        End Try

                        If PinNumber = 0 Then
                            Resident.AssignNegativePIN()
                        Else
                            Resident.PhonePassword = LineData.PhonePin
                        End If
                    Else
                        ImportPin = False
                    End If
                End If
                If ImportPin Then
                    If Resident.IsNew Then
                        Resident.BookingID = LineData.BookingID
                        Resident.PrivilegeLevel = GlobalSettings.UserOptions.DefaultPrivilegeLevel
                        Resident.FirstName = LineData.FirstName
                        Resident.LastName = LineData.LastName
                        Resident.MiddleName = LineData.MiddleName
                        Resident.ResidentIDString = LineData.InmateID
                        Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
                        Resident.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "", GlobalSettings.UserOptions.AdmitKitEnabled, Date.Now, Date.Now, , , , GlobalSettings.UserOptions.SecondAdmitKitEnabled)
                    Else
                        Resident.DBUpdate()
                    End If
                    ' Any resident still inactive after the save is reopened here.
                    If Not Resident.IsActive Then Resident.ReopenEntity(False)
                End If
            End If
        Catch ex As Exception
            ' LineData is a structure, so its InmateID is still Nothing when parsing failed before
            ' filling it; the log then names the line number instead.
            If LineData.InmateID IsNot Nothing Then
                EventLogEntry(Me.GetType(), "There was a problem importing RALSAVIA Interface Inmate: " & LineData.InmateID & vbCrLf & ex.Message, EventLogType.Error)
            Else
                EventLogEntry(Me.GetType(), "There was a problem importing RALSAVIA Interface Line Number: " & LineNumber & vbCrLf & ex.Message, EventLogType.Error)
            End If
        End Try
    End Function

    Protected Overrides Function BeforeImport() As String

    End Function

    Protected Overrides Function AfterImport() As String
        RaiseEvent ImportComplete()
    End Function

    Public Event ImportComplete()

    'BookingID, InmateID, Last Name, First Name, Middle Initial	Phone Order ID, Phone PIN
    Private Function ParseRALSAVIATransLine(Line As String, LineNumber As Integer) As ImportLine
        Dim ReturnValue As New ImportLine
        Dim ValueList() As String
        Dim FullName As String
        Dim NameList() As String
        Dim reName = "^([a-zA-Z-_]+), ([a-zA-Z-_]+) ([a-zA-Z-_]+)$"
        Dim m As System.Text.RegularExpressions.Match
        Dim FirstNames() As String
        Dim sLastName As String = String.Empty
        Dim sFirstName As String = String.Empty
        Dim sMiddleName As String = String.Empty

        ' Fields are expected to be quoted. "B1","I2","DOE, JOHN A","77" becomes B1|I2|DOE, JOHN
        ' A|77, which keeps the comma inside the name. An unquoted line stays one field.
        Line = Line.Replace(""",""", "|")
        Line = Line.Replace("""", "")

        ValueList = Line.Split("|")

        ReturnValue.InmateID = ValueList(RALSAVIAFormat.InmateID)
        ReturnValue.BookingID = ValueList(RALSAVIAFormat.BookingID)
        FullName = ValueList(RALSAVIAFormat.LastName)
        ReturnValue.PhoneOrderID = ValueList(RALSAVIAFormat.PhoneOrderID)

        ' The PIN column is read only when PIN import is enabled, matching the check in
        ' ProcessImportLine.
        If GlobalSettings.UserOptions.RALSAVIAInterfacePINImportEnabled Then
            ReturnValue.PhonePin = ValueList(RALSAVIAFormat.PhonePin)
        End If

        Try
            ' Expects Last, First Middle: DOE, JOHN ALAN gives DOE, JOHN and ALAN. With no match
            ' the groups have no captures, so Item(0) throws and the catch splits on the comma
            ' instead. There, DOE, JOHN gives DOE and JOHN with an empty middle name, and DOE
            ' alone gives only a last name.
            m = System.Text.RegularExpressions.Regex.Match(FullName, reName)
            ReturnValue.LastName = m.Groups(1).Captures.Item(0).Value.ToString
            ReturnValue.FirstName = m.Groups(2).Captures.Item(0).Value.ToString
            ReturnValue.MiddleName = m.Groups(3).Captures.Item(0).Value.ToString
        Catch ex As Exception
            NameList = Split(FullName, ",")
            sLastName = NameList(0).Trim
            If NameList.Length > 1 Then
                sFirstName = NameList(1).Trim
                FirstNames = Split(sFirstName, " ")
                sFirstName = FirstNames(0)
                If FirstNames.Length > 1 Then
                    sMiddleName = FirstNames(1)
                End If
            End If
            ReturnValue.FirstName = sFirstName
            ReturnValue.MiddleName = sMiddleName
            ReturnValue.LastName = sLastName
        End Try

        Try
            ' Locations are optional trailing columns, and the length checks keep short lines from
            ' failing.
            If ValueList.Length > 5 Then ReturnValue.Location1 = ValueList(RALSAVIAFormat.Location1)
            If ValueList.Length > 6 Then ReturnValue.Location2 = ValueList(RALSAVIAFormat.Location2)
        Catch ex As Exception
            EventLogEntry(Me.GetType(), "Problem parsing RALSAVIA Locations: " & ex.ToString, EventLogType.Warning)
        End Try

        Return ReturnValue
    End Function

End Class
