' Writes comma-separated resident rows (site code, first and last name, account, password and
' Location2) into a booked, released or complete subfolder of the ICSEnforcerExportPath option,
' under a file name the caller gives.
Imports libClassLibrary


Public Class clCalbemexExport
    Inherits TFFileFromString

    Public Enum ExportType
        Bookin
        Release
        Complete
    End Enum

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Complete exports with a non-empty Residents list write every resident; otherwise only Entity
    ''' is written, and ExportFile is called even when no row was added.
    ''' </summary>
    Public Sub Export(ByVal Residents As FinancialEntityList, ByVal Entity As FinancialEntity, ByVal Type As clCalbemexExport.ExportType,
                      ByVal NameOfFile As String)

        Dim ff As FinancialEntity

        Dim dir As String
        If Type = ExportType.Bookin Then
            dir = System.IO.Path.Combine(GlobalSettings.UserOptions.ICSEnforcerExportPath, "booked")
        ElseIf Type = ExportType.Release Then
            dir = System.IO.Path.Combine(GlobalSettings.UserOptions.ICSEnforcerExportPath, "released")
        ElseIf Type = ExportType.Complete Then
            dir = System.IO.Path.Combine(GlobalSettings.UserOptions.ICSEnforcerExportPath, "complete")
        End If

        ' The subfolder is created on first use.
        If System.IO.Directory.Exists(dir) = False Then
            System.IO.Directory.CreateDirectory(dir)
        End If

        Me._FileName = System.IO.Path.Combine(dir, NameOfFile)

        If (Residents IsNot Nothing AndAlso Residents.Count > 0) AndAlso Type = ExportType.Complete Then
            For Each ff In Residents
                ' Every row starts with the trimmed ExportSiteCode option, not a per-resident
                ' value.
                Me._FileContents.Append(GlobalSettings.UserOptions.ExportSiteCode.Trim & ",")
                Me._FileContents.Append(ff.FirstName & ",")
                Me._FileContents.Append(ff.LastName & ",")
                Me._FileContents.Append(ff.ResidentIDString & ",")
                Me._FileContents.Append(ff.PhonePassword & ",")
                Me._FileContents.Append(ff.Location2)
                Me._FileContents.Append(vbCrLf)
            Next
        ElseIf Entity IsNot Nothing Then
            ff = Entity
            Me._FileContents.Append(GlobalSettings.UserOptions.ExportSiteCode.Trim & ",")
            Me._FileContents.Append(ff.FirstName & ",")
            Me._FileContents.Append(ff.LastName & ",")
            Me._FileContents.Append(ff.ResidentIDString & ",")
            Me._FileContents.Append(ff.PhonePassword & ",")
            Me._FileContents.Append(ff.Location2)
            Me._FileContents.Append(vbCrLf)
        End If

        Call Me.ExportFile()

    End Sub

End Class
