' Turns an XML roster of inmates into resident accounts and closes residents who are missing from
' it. Incoming lines are only buffered. AfterImport parses the whole document, matches or creates
' one resident per detail record through ImportResident, and then runs ReleaseInmates. The active
' residents loaded in BeforeImport and the IDs collected in _FoundResidentArray during parsing are
' the state ReleaseInmates compares, so both must be complete before release runs. UpdatedAccounts
' counts the residents written and is logged at the end.
Imports libLockdown.modMisc
Imports Microsoft.VisualBasic.FileIO
Imports System.Xml
Imports libLockdown.clDatabase
Imports libLockdown.clDatabase.DBTools
Imports System.Data.SqlClient

Public Class LanrerelOHInmateInterface
    Inherits TFFileFromString

    ''' <summary>
    ''' Raw text of the whole file, built up line by line; it is parsed only after every line is
    ''' appended, because LoadXml needs the complete document.
    ''' </summary>
    Private XMLContent As String = ""
    ''' <summary>
    ''' Snapshot of active residents taken in BeforeImport; it is the first lookup in ImportResident
    ''' and the list ReleaseInmates may close from.
    ''' </summary>
    Private _Entities As New FinancialEntityList
    ''' <summary>
    ''' Resident ID strings seen in this file; any active resident whose ID is not here becomes a
    ''' release candidate.
    ''' </summary>
    Private _FoundResidentArray As New ArrayList
    Private UpdatedAccounts As Integer = 0

    Public Structure InmateLine
        Public BookingNumber As String
        Public JCA As String
        Public FirstName As String
        Public MiddleName As String
        Public LastName As String
        Public Suffix As String
        Public Birthday As Date
        Public Location1 As String
        Public Location2 As String
        Public Location3 As String
        Public SocialSecurityID As String
    End Structure

    Public Sub New()

    End Sub

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String

        XMLContent += Line & vbCrLf

    End Function

    Protected Overrides Function AfterImport() As String

        ' If parsing throws, the exception leaves AfterImport here, so ReleaseInmates never runs
        ' and nobody is closed from a partial roster.
        ParseXMLLine()

        ReleaseInmates()

        EventLogEntry(Me.GetType, "Lanrerel Inmate Interface: " & UpdatedAccounts.ToString & " accounts updated.", EventLogType.Information)

    End Function

    Protected Overrides Function BeforeImport() As String
        _Entities.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
    End Function

    ''' <summary>
    ''' Each child of every Detail_Collection element is read as one inmate, and unknown attributes
    ''' are ignored. Each record goes straight to ImportResident, so residents are written while the
    ''' document is still being walked.
    ''' </summary>
    Public Function ParseXMLLine()
        Dim XMLDocument As New XmlDocument

        XMLDocument.LoadXml(XMLContent)

        For Each Node As XmlNode In XMLDocument.GetElementsByTagName("Detail_Collection")
            Try
                For Each DetailNode As XmlNode In Node.ChildNodes
                    Dim InmateLine As New InmateLine

                    ' Every field starts empty so a missing attribute yields an empty string; the
                    ' birthday starts at 1/1/1800 and keeps that value when JL_DOB is absent or
                    ' not a valid date.
                    InmateLine.BookingNumber = ""
                    InmateLine.JCA = ""
                    InmateLine.FirstName = ""
                    InmateLine.MiddleName = ""
                    InmateLine.LastName = ""
                    InmateLine.Suffix = ""
                    InmateLine.Birthday = #1/1/1800#

                    InmateLine.Location1 = ""
                    InmateLine.Location2 = ""
                    InmateLine.Location3 = ""

                    InmateLine.SocialSecurityID = ""

                    Dim InnerText As String = DetailNode.InnerText.Trim

                    For Each Attribute As XmlAttribute In DetailNode.Attributes

                        Select Case Attribute.LocalName
                            Case "JL_BKG_NO"
                                InmateLine.BookingNumber = Attribute.Value.Trim
                            Case "JL_JID"
                                InmateLine.JCA = Attribute.Value.Trim
                            Case "JL_BK_NAM_GVN1"
                                InmateLine.FirstName = Attribute.Value.Trim
                            Case "JL_BK_NAM_GVN2"
                                ' A value starting with JR, SR or II (which also covers III), or
                                ' exactly IV, is stored as the suffix instead of the middle name;
                                ' for example JR. becomes the suffix, while IVAN stays the middle
                                ' name because IV must match the whole value.
                                If Not (Attribute.Value.Trim.ToUpper.StartsWith("JR") OrElse Attribute.Value.Trim.ToUpper.StartsWith("SR") OrElse Attribute.Value.Trim.ToUpper.StartsWith("II") OrElse _
                                Attribute.Value.Trim.ToUpper.StartsWith("III") OrElse Attribute.Value.Trim.ToUpper = "IV") Then
                                    InmateLine.MiddleName = Attribute.Value.Trim
                                Else
                                    InmateLine.Suffix = Attribute.Value.Trim
                                End If
                            Case "JL_BK_NAM_SUR1"
                                InmateLine.LastName = Attribute.Value.Trim
                            Case "JL_BK_NAM_SUR2"
                                ' A second surname is joined with a hyphen, so A and B give A-B;
                                ' this relies on JL_BK_NAM_SUR1 coming first, because a later SUR1
                                ' overwrites the joined value.
                                InmateLine.LastName &= "-" & Attribute.Value.Trim
                            Case "JL_FAC1"
                                InmateLine.Location1 = Attribute.Value.Trim
                            Case "JL_FLR"
                                InmateLine.Location2 = Attribute.Value.Trim
                            Case "JL_CELL"
                                InmateLine.Location3 = Attribute.Value.Trim
                            Case "JL_SOC"
                                InmateLine.SocialSecurityID = Attribute.Value.Trim
                            Case "JL_DOB"
                                If IsDate(Attribute.Value) Then InmateLine.Birthday = CDate(Attribute.Value)
                        End Select
                    Next

                    ImportResident(InmateLine)

                Next
            Catch ex As Exception
                ' The failure is logged at debug level and rethrown, so the remaining records and
                ' collections are not processed.
                LogToLog4Net(ex.Message, EventLogType.Debug, New LogWrapper(Me.GetType))
                Throw
            End Try
        Next
    End Function

    ''' <summary>
    ''' Finds the resident in three steps: the cached active list by JCA, then the database by
    ''' resident ID string, then the database by booking number. A resident found only by booking
    ''' number has its old ID added to the found list, so ReleaseInmates keeps it even when the
    ''' record gives it a new ID.
    ''' </summary>
    Public Sub ImportResident(ByVal LineData As InmateLine)
        '12-14-2012: Address change requires searching for unique ID
        Dim Resident As FinancialEntity
        Dim ResidentList As New FinancialEntityList
        Dim Matched As Boolean = False

        Resident = _Entities.Find(FinancialEntityList.FindEnum.ByResidentIDString, LineData.JCA.Trim)

        If Resident Is Nothing Then
            ResidentList.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, LineData.JCA.Trim)
            If ResidentList.Count > 0 Then
                Resident = ResidentList.Item(0)
            Else
                ResidentList.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, LineData.BookingNumber.Trim)
                If ResidentList.Count > 0 Then
                    Resident = ResidentList.Item(0)
                    _FoundResidentArray.Add(Resident.ResidentIDString)
                End If
            End If
        End If

        If Resident Is Nothing Then
            Resident = ResidentList.NewEntity
        Else
            Matched = CompareResident(LineData, Resident)
        End If

        If Not Matched Then
            Resident.BookingID = LineData.BookingNumber
            Resident.ResidentIDString = LineData.JCA
            Resident.FirstName = LineData.FirstName
            Resident.MiddleName = LineData.MiddleName
            Resident.LastName = LineData.LastName
            Resident.SurName = LineData.Suffix
            Resident.Location1 = LineData.Location1
            Resident.Location2 = LineData.Location2
            Resident.Location3 = LineData.Location3
            Resident.Birthday = LineData.Birthday
            Resident.SocialSecurityID = LineData.SocialSecurityID
            Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident

            ' The phone password is the last four characters of the SSN when it is longer than
            ' four characters, and otherwise of the JCA when that is longer; for example 123456789
            ' gives Substring(5, 4) = 6789. CDbl drops leading zeros, so 0123 is stored as 123. A
            ' non-numeric tail makes CDbl throw, which ends the parse through the catch in
            ' ParseXMLLine.
            If LineData.SocialSecurityID.Trim.Length > 4 Then
                Resident.PhonePassword = CDbl(LineData.SocialSecurityID.Substring(LineData.SocialSecurityID.Trim.Length - 4, 4))
            ElseIf LineData.JCA.Trim.Length > 4 Then
                Resident.PhonePassword = CDbl(LineData.JCA.Substring(LineData.JCA.Trim.Length - 4, 4))
            End If

            'Set FingerprintID to SSID
            Resident.PhotoFile = LineData.SocialSecurityID

            ' New entities are opened as an import with today's dates, active ones are saved, and
            ' inactive ones are reopened, so the earlier record is reused.
            If Resident.IsNew Then
                Resident.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "", GlobalSettings.UserOptions.AdmitKitEnabled, Date.Now, Date.Now, "", 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled)
            Else
                If Resident.IsActive Then
                    Resident.DBUpdate(Nothing)
                Else
                    Resident.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled, GlobalSettings.UserOptions.SecondAdmitKitEnabled)
                End If
            End If

            UpdatedAccounts += 1

            _FoundResidentArray.Add(Resident.ResidentIDString)
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when all of the following hold: booking, ID, names, locations, suffix and
    ''' birthday match ignoring case; the resident is active; the stored phone password equals the
    ''' last four characters derived as in ImportResident; and PhotoFile equals the SSN. Because
    ''' PhotoFile is set from the SSN, this last test acts as the SSN comparison. A True result also
    ''' records the JCA as found, because ImportResident then skips its own bookkeeping.
    ''' </summary>
    Public Function CompareResident(ByVal LineData As InmateLine, ByVal Resident As FinancialEntity) As Boolean
        Dim NewData As Boolean = True
        If Resident Is Nothing Then
            NewData = False
        Else

            If String.Compare(Resident.BookingID, LineData.BookingNumber, True) = 0 AndAlso _
               String.Compare(Resident.ResidentIDString, LineData.JCA, True) = 0 AndAlso _
               String.Compare(Resident.FirstName, LineData.FirstName, True) = 0 AndAlso _
               String.Compare(Resident.LastName, LineData.LastName, True) = 0 AndAlso _
               String.Compare(Resident.MiddleName, LineData.MiddleName, True) = 0 AndAlso _
               String.Compare(Resident.Location1, LineData.Location1, True) = 0 AndAlso _
               String.Compare(Resident.Location2, LineData.Location2, True) = 0 AndAlso _
               String.Compare(Resident.Location3, LineData.Location3, True) = 0 AndAlso _
               String.Compare(Resident.SurName, LineData.Suffix, True) = 0 AndAlso _
               Date.Compare(Resident.Birthday, LineData.Birthday) = 0 AndAlso _
               Resident.IsActive Then
            Else
                NewData = False
            End If
        End If

        Dim ResidentPasswordMatch As Boolean
        Dim LineDataPassword As String = ""
        If LineData.SocialSecurityID.Trim.Length > 4 Then
            LineDataPassword = LineData.SocialSecurityID.Substring(LineData.SocialSecurityID.Trim.Length - 4, 4)
        ElseIf LineData.JCA.Trim.Length > 4 Then
            LineDataPassword = LineData.JCA.Substring(LineData.JCA.Trim.Length - 4, 4)
        End If
        If Resident.PhonePassword <> LineDataPassword Then
            NewData = False
        End If

        If Not Resident.PhotoFile.Trim = LineData.SocialSecurityID.Trim Then
            NewData = False
        End If

        If NewData Then
            _FoundResidentArray.Add(LineData.JCA)
        End If

        Return NewData
    End Function

    ''' <summary>
    ''' Closes each resident from the BeforeImport snapshot whose ID was not seen in this file, but
    ''' only when its primary account balance is zero; residents with money left stay open.
    ''' </summary>
    Public Sub ReleaseInmates()
        For Each Resident As FinancialEntity In _Entities
            If Not _FoundResidentArray.Contains(Resident.ResidentIDString) Then
                If Resident.GetPrimaryAccountBalance = 0 Then
                    Resident.CloseEntity(Nothing)
                End If
            End If
        Next
    End Sub
End Class
