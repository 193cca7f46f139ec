Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors

''' <summary>
''' Residents › Resident Payroll › Job Assignment, opened from Form1's menu: a job chosen lists its
''' residents, two residents found with the find box are assigned to it by Save, and Remove ends
''' the selected one's assignment.
''' </summary>
<Collection("Program")>
Public Class JobAssignmentScreenTests

    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    <Fact>
    Public Sub TheJobAssignmentScreenAssignsTwoResidentsAndRemovesOne()
        Dim Job As ResidentWorkerJob = New ResidentWorkerJobList().NewResidentWorkerJob
        Job.Name = "YARD" & Guid.NewGuid.ToString("N").Substring(0, 6)
        Job.IsActive = True
        Job.FacilityID = Globals.GlobalSettings.CurrentFacility.FacilityID
        Job.DBNew()
        Dim Grade As JobPayGrade = New JobPayGradesList().NewJobPayGrades
        Grade.JobID = Job.ResidentWorkerJobID
        Grade.Name = "RAKER"
        Grade.GradeLevel = 1
        Grade.IsActive = True
        Grade.DBNew()
        Dim Residents As FinancialEntity() = Enumerable.Range(0, 2).Select(Function(i) OpenSite.OpenEntity(New Random(Guid.NewGuid.GetHashCode).Next(10000000, 99999999).ToString, FinancialEntity.EntityGroupEnum.Resident, 0)).ToArray
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Window.OnDialog = ReportScreenTests.Record(Seen)
        Try
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "Job Assignment"))
            Dim Screen As ucJobAssignments = DirectCast(Window.TopScreen(), ucJobAssignments)
            Dim Grid As UltraGrid = MainWindowTests.Find(Of UltraGrid)(Screen, "gridResidents")
            Dim Listed As Func(Of Integer()) = Function() Enumerable.Range(0, Grid.Rows.Count).Select(Function(i) CInt(Grid.Rows(i).Cells("EntityID").Value)).OrderBy(Function(id) id).ToArray
            Dim Jobs As UltraComboEditor = MainWindowTests.Find(Of UltraComboEditor)(Screen, "cmbJobs")
            Window.Watch(Sub() Jobs.SelectedItem = Jobs.Items.Cast(Of Infragistics.Win.ValueListItem).Single(Function(i) CType(i.DataValue, ResidentWorkerJob).ResidentWorkerJobID = Job.ResidentWorkerJobID))
            Assert.Empty(Listed())

            ' Each resident found by its ID in the find box is listed; Save assigns both. The box
            ' reloads its list 150 ms after the screen opens and after it hands a resident on, so
            ' each find waits for that first.
            Dim Box As ucAccountFind = MainWindowTests.Find(Of ucAccountFind)(Screen, "UcAccountFind1")
            For Each Resident As FinancialEntity In Residents
                Window.Watch(Sub()
                                 ResidentAreaTests.Pause(300)
                                 Box.FindResident(Resident.ResidentIDString, True, True)
                                 ResidentAreaTests.Pause(300)
                             End Sub)
            Next
            Dim IDs As Integer() = Residents.Select(Function(r) CInt(r.EntityID)).OrderBy(Function(id) id).ToArray
            Assert.Equal(IDs, Listed())
            Window.Watch(Sub() MainWindowTests.Find(Of Button)(Screen, "cmdSave").PerformClick())
            Assert.Empty(Seen)
            Assert.Equal(IDs, Assigned(Job))

            ' Remove ends the selected resident's assignment; the job lists the other one.
            Grid.Rows.Cast(Of UltraGridRow).Single(Function(r) CInt(r.Cells("EntityID").Value) = Residents(0).EntityID).Selected = True
            Window.Watch(Sub() MainWindowTests.Find(Of Button)(Screen, "cmdDelete").PerformClick())
            Assert.Empty(Seen)
            Assert.Equal({CInt(Residents(1).EntityID)}, Assigned(Job))
            Assert.Equal({CInt(Residents(1).EntityID)}, Listed())
            Window.Watch(Sub() MainWindowTests.Find(Of Button)(Screen, "CmdClose").PerformClick())
            Assert.Null(Window.TopScreen())
        Finally
            Window.Close()
        End Try
    End Sub

    ''' <summary>The residents with an active assignment to the job, read from the database.</summary>
    Private Shared Function Assigned(ByVal Job As ResidentWorkerJob) As Integer()
        Dim Assignments As New JobAssignmentsList
        Assignments.DBFind(True, JobAssignmentsList.DBFindEnum.AllActiveByJobID, Job.ResidentWorkerJobID, 0)
        Return Assignments.Cast(Of JobAssignment).Select(Function(a) a.EntityID).OrderBy(Function(id) id).ToArray
    End Function

End Class
