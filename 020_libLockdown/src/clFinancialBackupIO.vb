Imports System.IO
Imports libLockdown.Globals

''' <summary>
''' Backs up the financial entities (every entity row) to a dated XML file in the FinancialBackup
''' folder of the common application data, after each offsite posting, and restores the entity rows
''' still in the database from the newest backup.
''' </summary>
Public Class clFinancialBackupIO

    Private Shared ReadOnly Property BackupFolder As String
        Get
            Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "Lockdown", "FinancialBackup")
        End Get
    End Property

    Public Sub ExportEntities()
        If Not Directory.Exists(BackupFolder) Then Directory.CreateDirectory(BackupFolder)
        Dim Entities As New FinancialEntityList
        Entities.DBFind(True, FinancialEntityList.DBFindEnum.All, 0)
        Entities.ExportToXML(Path.Combine(BackupFolder, "Entities_" & Date.Now.ToString("yyyyMMddHHmmss") & ".xml"))
    End Sub

    ''' <summary>
    ''' Copies the newest backup's values back into the entities that still exist; entities no
    ''' longer in the database are left out and counted in the log.
    ''' </summary>
    Public Sub ImportEntities()
        If Not Directory.Exists(BackupFolder) Then Throw New Exception("No financial backup found.")
        Dim Files() As String = Directory.GetFiles(BackupFolder, "Entities_*.xml")
        If Files.Length = 0 Then Throw New Exception("No financial backup found.")
        Array.Sort(Files)
        Dim Entities As New FinancialEntityList
        Entities.DBFind(True, FinancialEntityList.DBFindEnum.All, 0)
        Dim Current As DataTable = Entities.BaseDataset.Tables(0)
        Dim Backup As DataSet = Entities.BaseDataset.Clone
        Backup.ReadXml(Files(Files.Length - 1))
        Dim Missing As Integer = 0
        For Each Saved As DataRow In Backup.Tables(0).Rows
            Dim Found() As DataRow = Current.Select("EntityID = " & CLng(Saved("EntityID")))
            If Found.Length = 0 Then
                Missing += 1
                Continue For
            End If
            For Each Column As DataColumn In Current.Columns
                If Column.ColumnName = "EntityID" OrElse Column.ReadOnly OrElse Not Backup.Tables(0).Columns.Contains(Column.ColumnName) Then Continue For
                If Not Object.Equals(Found(0)(Column), Saved(Column.ColumnName)) Then Found(0)(Column) = Saved(Column.ColumnName)
            Next
        Next
        Entities.DBUpdate()
        If Missing > 0 Then EventLogEntry(Me.GetType, Missing & " backed up entities are no longer in the database and were not restored.", EventLogType.Warning)
    End Sub
End Class
