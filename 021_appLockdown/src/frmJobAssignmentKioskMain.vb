''' <summary>
''' Hosts the job assignment kiosk by pointing both DisplayStack panels at Panel1 and scaling from
''' an frmAbout instance in the constructor. Load then shows the kiosk screen and keeps it in a
''' WithEvents field.
''' </summary>
Public Class frmJobAssignmentKioskMain

    Public DisplayStack As New DisplayStack

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        DisplayStack.LargePanel = Me.Panel1
        DisplayStack.SmallPanel = Me.Panel1
        DisplayStack.SetScale(New frmAbout)
    End Sub

    Private WithEvents _KioskJobAssignments As ucJobAssignmentKiosk

    Private Sub frmJobAssignmentKioskMain_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me._KioskJobAssignments = DisplayStack.ShowScreen(DisplayStack.DisplayScreenEnum.JobAssignmentKiosk, True)
    End Sub
End Class
