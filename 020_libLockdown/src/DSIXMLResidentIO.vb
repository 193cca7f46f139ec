''' <summary>
''' Collects an XML export one line at a time and turns each Booking element into a resident record.
''' Each line is appended to DSIXML as it arrives. BeforeImport loads the currently active
''' residents, and AfterImport parses the whole text and then raises ImportComplete. Each booking's
''' resident is looked up by offender ID, first in the loaded list and then in the database, and a
''' new entity is made only when neither has it. Records flagged by CompareInformationFields are
''' updated and then opened, reopened or saved, and every booking's ID is added to _ResidentsFound.
''' </summary>
Public Class DSIXMLResidentIO
    Inherits TFFileFromString

    ''' <summary>
    ''' Holds the whole import text. It starts as Nothing, which VB concatenation treats as an empty
    ''' string, so appending the first line needs no setup.
    ''' </summary>
    Private DSIXML As String

    ''' <summary>
    ''' Filled with active residents by BeforeImport; new entities are also created through this
    ''' list.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    ''' <summary>
    ''' Gets the ResidentIDString of each processed booking, whether or not its record changed, so
    ''' repeated bookings add repeated entries.
    ''' </summary>
    Private _ResidentsFound As New ArrayList
#Region "Import Line Definition"
    Private Structure ImportLine
        Dim City As String
        Dim FirstName As String
        Dim INSNumber As String
        Dim SuffixName As String
        Dim FBINo As String
        Dim IDNumber As String
        Dim MiddleName As String
        Dim Address1 As String
        Dim Address2 As String
        Dim LastName As String
        Dim BookDate As DateTime
        Dim SID As String
        Dim DOB As String
        Dim ReleaseDate As String
        Dim OffenderID As String
        Dim Ethnicity As String
        Dim SSN As String
        Dim Race As String
        Dim OTN As String
        Dim State As String
        Dim Zip As String
        Dim MasterNameIndex As String
    End Structure
#End Region

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        ' Lines are joined with a line break between them, and the whole file is
        ' parsed only once AfterImport runs.
        DSIXML &= Line & vbCrLf
    End Function

    ''' <summary>
    ''' ImportResidents searches this list first, so it has to be filled before AfterImport runs.
    ''' </summary>
    Protected Overrides Function BeforeImport() As String
        'look in the current resident list for active Residents
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)

    End Function

    Protected Overrides Function AfterImport() As String
        ImportResidents()
        ' Raised only after every booking is handled. If LoadXml throws on malformed text, the
        ' exception escapes and the event does not fire.
        RaiseEvent ImportComplete()
    End Function

    Public Event ImportComplete()

    Private Sub ImportResidents()
        Dim Doc As New Xml.XmlDocument
        Doc.LoadXml(DSIXML)

        ' Matches Booking elements at any depth in the document, not only those directly under the
        ' root.
        Dim ResNodes As Xml.XmlNodeList = Doc.GetElementsByTagName("Booking")

        For Each RNode As Xml.XmlNode In ResNodes

            Dim FirstName As String = ""
            Dim MiddleName As String = ""
            Dim LastName As String = ""
            Dim Suffix As String = ""
            Dim StateIDNumber As String = ""
            Dim LockdownFacilityName As String = ""
            ' This placeholder stays when DOB is missing or not a date; for an existing resident
            ' the stored birthday is kept instead.
            Dim DOB As DateTime = New DateTime(1800, 1, 1)
            Dim SSN As String = ""
            Dim Sex As String = ""


            ' Only direct children are read. Unknown tags are skipped, and a repeated tag keeps
            ' its last value.
            For Each CiNode As Xml.XmlNode In RNode.ChildNodes
                Select Case CiNode.Name
                    Case "FIRST_NAME"
                        FirstName = CiNode.InnerText
                    Case "MIDDLE_NAME"
                        MiddleName = CiNode.InnerText
                    Case "LAST_NAME"
                        LastName = CiNode.InnerText
                    Case "SUFFIX_NAME"
                        Suffix = CiNode.InnerText
                    Case "DOB"
                        If IsDate(CiNode.InnerText) Then DOB = CiNode.InnerText
                    Case "SSN"
                        SSN = CiNode.InnerText
                    Case "HOLDING_FACILITY"
                        LockdownFacilityName = CiNode.InnerText
                    Case "OFFENDER_ID"
                        StateIDNumber = CiNode.InnerText
                    Case "GENDER"
                        Sex = CiNode.InnerText
                End Select
            Next

            ' A resident who is not in the active list may still exist in the database, so the
            ' database is queried before a new entity is made, and the first match is used.
            Dim Entity As FinancialEntity = _Residents.Find(FinancialEntityList.FindEnum.ByResidentIDString, StateIDNumber)
            If Entity Is Nothing Then
                Dim TestEntityList As New FinancialEntityList
                TestEntityList.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, StateIDNumber)
                If TestEntityList.Count > 0 Then
                    Entity = TestEntityList.Item(0)
                Else
                    ' New entities get the resident group and the configured default privilege
                    ' level.
                    Entity = _Residents.NewEntity
                    Entity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
                    Entity.PrivilegeLevel = GlobalSettings.UserOptions.DefaultPrivilegeLevel()
                End If
            End If
            If Not Entity.IsNew AndAlso DOB = New DateTime(1800, 1, 1) Then DOB = Entity.Birthday
            ' Field values are written back and saved only when this comparison returns True.
            If Entity.CompareInformationFields(StateIDNumber, , FirstName, MiddleName, LastName, Suffix, , DOB, , , , , , , SSN, , LockdownFacilityName, , , Sex) Then
                Entity.ResidentIDString = StateIDNumber
                Entity.FirstName = FirstName
                Entity.MiddleName = MiddleName
                Entity.LastName = LastName
                Entity.SurName = Suffix
                Entity.Birthday = DOB
                Entity.HeldForAgency = LockdownFacilityName
                Entity.SocialSecurityID = SSN
                Entity.Gender = Sex


                If Entity.IsNew Then
                    ' A new resident is opened with an amount of 0 and the Cash add type, with
                    ' modMisc.DateNow passed for both date arguments.
                    Entity.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Cash, "Automatic Open", GlobalSettings.UserOptions.AdmitKitEnabled(), modMisc.DateNow, modMisc.DateNow, , , , GlobalSettings.UserOptions.SecondAdmitKitEnabled)
                Else
                    ' An existing record that is not active, such as one found only by the
                    ' database query, is reopened rather than just updated.
                    If Not Entity.IsActive Then
                        Entity.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled(), GlobalSettings.UserOptions.SecondAdmitKitEnabled)
                    Else
                        Entity.DBUpdate()
                    End If
                End If
                _ResidentsFound.Add(Entity.ResidentIDString)
            Else
                _ResidentsFound.Add(Entity.ResidentIDString)
            End If
        Next
    End Sub

End Class
