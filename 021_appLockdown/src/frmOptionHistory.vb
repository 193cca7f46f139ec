' Shows the change history of one named option in a read-only grid, newest change first, and lets
' the user export it to an Excel workbook. The constructor stores the option name. The Load
' handler fills the station and user lists, reads the history rows for that name, and turns each
' row's station and priority target into display names before binding. A failed lookup marks that
' cell "Error" and is logged instead of stopping the load.
Imports System.Linq
Imports libLockdown
Imports clDatabase
Public Class frmOptionHistory
    ''' <summary>
    ''' Key whose history is loaded; also shown as the grid band caption.
    ''' </summary>
    Private _OptionName As String
    Private _Stations As New StationList
    Private _Users As New UserList
    Public Sub New(ByVal OptionName As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _OptionName = OptionName
        Me.Icon = My.Resources.CalendarIcon
    End Sub

    Private Sub frmOptionHistory_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both lists must be filled before the loop below, which looks up station and user IDs in
        ' them.
        _Stations.DBFind(StationList.DBFindEnum.All, 0)
        _Users.DBFind(True, UserList.DBFindEnum.AllUsers, 0)

        Dim S As New clDatabase.RegistryHistoryDataAccess(Globals.GlobalSettings.Database)
        gridHistory.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        gridHistory.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        ' Anonymous type members declared without Key are read-write in VB, so StationName and
        ' PrioritySpecific start empty and are filled in per row below.
        Dim Lists = (From H As RegistryHistory In S.GetHistoryForKey(_OptionName)
                     Order By H.DateChanged Descending
                     Select New With {H.DateChanged, H.OldValue, H.NewValue, H.ID, H.Priority, H.UserName, H.StationID, .StationName = String.Empty, .PrioritySpecific = String.Empty}).ToList
        ' Each row gets its own Try blocks, so one failed lookup only marks that row's cell
        ' "Error" and the other rows still load.
        For Each L In Lists
            Try
                L.StationName = _Stations.Find(StationList.FindEnum.ByID, L.StationID).Name
            Catch ex As Exception
                L.StationName = "Error"
                Globals.GlobalSettings.Log.WriteEntry("Error loading change station : " & ex.ToString)
                LogToLog4Net("Error loading change station : " & ex.ToString, EventLogType.Error, New LogWrapper(Me.GetType()))
            End Try
            Try
                ' L.ID is read according to Priority, as a facility, station or user ID; e.g. a
                ' Station row with ID 5 shows station 5's name, while Global ignores the ID.
                Select Case L.Priority
                    Case Registry.Priority.Global
                        L.PrioritySpecific = "Global"
                    Case Registry.Priority.Facility
                        L.PrioritySpecific = Globals.GlobalSettings.Facilities.Find(FacilityList.FindEnum.ByFacilityID, L.ID).Name
                    Case Registry.Priority.Station
                        L.PrioritySpecific = _Stations.Find(StationList.FindEnum.ByID, L.ID).Name
                    Case Registry.Priority.User
                        L.PrioritySpecific = _Users.Find(L.ID).UserName
                    Case Else
                        L.PrioritySpecific = String.Empty
                End Select
            Catch ex As Exception
                L.PrioritySpecific = "Error"
                Globals.GlobalSettings.Log.WriteEntry("Error loading priority specific data: " & ex.ToString)
                LogToLog4Net("Error loading priority specific data: " & ex.ToString, EventLogType.Error, New LogWrapper(Me.GetType()))
            End Try
        Next
        gridHistory.DataSource = Lists

        gridHistory.DisplayLayout.Bands(0).Header.Caption = _OptionName

    End Sub

    Private Sub cmdExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExport.Click
        Dim FilePath As String
        FilePath = SaveFileDialogPath("", "", "Excel Workbooks (*.xlsx)|*.xlsx", "*.xlsx")
        ' An empty path skips the export, so no file is written and no message is shown.
        If FilePath <> "" Then
            UltraGridExcelExporter1.Export(gridHistory, FilePath)
            MessageBox.Show("Export Complete")
        End If
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub
End Class
