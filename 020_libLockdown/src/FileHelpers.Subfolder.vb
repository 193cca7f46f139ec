Partial Public Class FileHelpers
    ''' <summary>
    ''' Copies the file into the named subfolder of its own folder (made when missing), keeping its
    ''' name and replacing an earlier copy.
    ''' </summary>
    Public Shared Sub CopyFileToSubfolder(FileName As String, Subfolder As String)
        Dim Folder As String = IO.Path.Combine(IO.Path.GetDirectoryName(IO.Path.GetFullPath(FileName)), Subfolder)
        IO.Directory.CreateDirectory(Folder)
        IO.File.Copy(FileName, IO.Path.Combine(Folder, IO.Path.GetFileName(FileName)), True)
    End Sub
End Class
