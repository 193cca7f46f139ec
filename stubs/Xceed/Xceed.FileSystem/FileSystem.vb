' Stand-in for Xceed.FileSystem (Xceed's file and folder abstraction), written from this
' program's callers (019 BookingLog, 020 clPatch): a file or folder on disk, or inside a zip
' archive, that can be copied or moved into another folder. Only the members they call exist.
Imports System.IO

''' <summary>A file; its contents are read and written through streams.</summary>
Public MustInherit Class AbstractFile
    ''' <summary>The name without any folder.</summary>
    Public MustOverride ReadOnly Property Name As String
    ''' <summary>The full path: on disk an absolute path, inside an archive the path from its root.</summary>
    Public MustOverride ReadOnly Property FullName As String
    Public MustOverride ReadOnly Property Exists As Boolean
    Public MustOverride Function OpenRead() As Stream
    ''' <summary>Creates or replaces the file; what is written is kept when the stream is closed.</summary>
    Public MustOverride Function OpenWrite() As Stream
    Public MustOverride Sub Delete()

    ''' <summary>Copies the file into a folder under the same name.</summary>
    Public Function CopyTo(ByVal destinationFolder As AbstractFolder, ByVal replaceExistingFiles As Boolean) As AbstractFile
        Return CopyAs(destinationFolder.GetFile(Name), replaceExistingFiles)
    End Function

    ''' <summary>Copies the file into a folder under the same name, then deletes it.</summary>
    Public Function MoveTo(ByVal destinationFolder As AbstractFolder, ByVal replaceExistingFiles As Boolean) As AbstractFile
        Dim result As AbstractFile = CopyTo(destinationFolder, replaceExistingFiles)
        FileSystemException.Wrap(Sub() Delete())
        Return result
    End Function

    ''' <summary>Copies the contents into the given file.</summary>
    Public Function CopyAs(ByVal destination As AbstractFile, ByVal replaceExistingFiles As Boolean) As AbstractFile
        If Not Exists Then Throw New FileSystemException("The file " & FullName & " does not exist.")
        If destination.Exists AndAlso Not replaceExistingFiles Then
            Throw New FileSystemException("The file " & destination.FullName & " already exists.")
        End If
        FileSystemException.Wrap(
            Sub()
                Using source As Stream = OpenRead(), target As Stream = destination.OpenWrite()
                    source.CopyTo(target)
                End Using
            End Sub)
        Return destination
    End Function

    Public Overrides Function ToString() As String
        Return FullName
    End Function
End Class

''' <summary>A folder holding files and folders.</summary>
Public MustInherit Class AbstractFolder
    Public MustOverride ReadOnly Property FullName As String
    Public MustOverride ReadOnly Property Exists As Boolean
    Public MustOverride Sub Create()
    ''' <summary>The file at a path below this folder ("a\b.txt"); it need not exist.</summary>
    Public MustOverride Function GetFile(ByVal relativePath As String) As AbstractFile
    ''' <summary>The files of this folder, and of its subfolders when recursive, as paths below it.</summary>
    Protected MustOverride Function GetFilePaths(ByVal recursive As Boolean) As IEnumerable(Of String)

    ''' <summary>
    ''' Copies the files whose names match one of the filters ("*.*" for all) into another
    ''' folder, keeping their paths below this folder.
    ''' </summary>
    Public Sub CopyFilesTo(ByVal destinationFolder As AbstractFolder, ByVal recursive As Boolean, ByVal replaceExistingFiles As Boolean, ByVal ParamArray filters() As Object)
        If Not destinationFolder.Exists Then FileSystemException.Wrap(Sub() destinationFolder.Create())
        For Each relativePath As String In GetFilePaths(recursive)
            If NameMatches(Path.GetFileName(relativePath.Replace("\"c, "/"c).Replace("/"c, Path.DirectorySeparatorChar)), filters) Then
                GetFile(relativePath).CopyAs(destinationFolder.GetFile(relativePath), replaceExistingFiles)
            End If
        Next
    End Sub

    Private Shared Function NameMatches(ByVal name As String, ByVal filters() As Object) As Boolean
        If filters Is Nothing OrElse filters.Length = 0 Then Return True
        For Each f As Object In filters
            Dim pattern As String = CStr(f)
            If pattern = "*" OrElse pattern = "*.*" Then Return True
            ' Like treats [ and # as special; only * and ? are wildcards here.
            Dim likePattern As String = pattern.Replace("[", "[[]").Replace("#", "[#]")
            If name.ToUpperInvariant() Like likePattern.ToUpperInvariant() Then Return True
        Next
        Return False
    End Function

    Public Overrides Function ToString() As String
        Return FullName
    End Function
End Class

''' <summary>A file on disk.</summary>
Public Class DiskFile
    Inherits AbstractFile

    Private ReadOnly _path As String

    Public Sub New(ByVal fullName As String)
        _path = fullName
    End Sub

    Public Overrides ReadOnly Property Name As String
        Get
            Return Path.GetFileName(_path)
        End Get
    End Property

    Public Overrides ReadOnly Property FullName As String
        Get
            Return Path.GetFullPath(_path)
        End Get
    End Property

    Public Overrides ReadOnly Property Exists As Boolean
        Get
            Return File.Exists(_path)
        End Get
    End Property

    Public Overrides Function OpenRead() As Stream
        Return FileSystemException.Wrap(Function() New FileStream(_path, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
    End Function

    Public Overrides Function OpenWrite() As Stream
        Return FileSystemException.Wrap(
            Function()
                Dim folder As String = Path.GetDirectoryName(Path.GetFullPath(_path))
                If Not Directory.Exists(folder) Then Directory.CreateDirectory(folder)
                Return New FileStream(_path, FileMode.Create, FileAccess.Write, FileShare.None)
            End Function)
    End Function

    Public Overrides Sub Delete()
        FileSystemException.Wrap(Sub() File.Delete(_path))
    End Sub
End Class

''' <summary>A folder on disk.</summary>
Public Class DiskFolder
    Inherits AbstractFolder

    Private ReadOnly _path As String

    Public Sub New(ByVal fullName As String)
        _path = fullName
    End Sub

    Public Overrides ReadOnly Property FullName As String
        Get
            Return Path.GetFullPath(_path)
        End Get
    End Property

    Public Overrides ReadOnly Property Exists As Boolean
        Get
            Return Directory.Exists(_path)
        End Get
    End Property

    Public Overrides Sub Create()
        FileSystemException.Wrap(Sub() Directory.CreateDirectory(_path))
    End Sub

    Public Overrides Function GetFile(ByVal relativePath As String) As AbstractFile
        Dim parts() As String = relativePath.Split(New Char() {"\"c, "/"c}, StringSplitOptions.RemoveEmptyEntries)
        Return New DiskFile(Path.Combine(_path, String.Join(Path.DirectorySeparatorChar, parts)))
    End Function

    Protected Overrides Function GetFilePaths(ByVal recursive As Boolean) As IEnumerable(Of String)
        Dim root As String = FullName.TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar
        Return From f In Directory.GetFiles(root, "*", If(recursive, SearchOption.AllDirectories, SearchOption.TopDirectoryOnly))
               Select f.Substring(root.Length)
    End Function
End Class

''' <summary>A file or folder operation that failed; the cause is the inner exception.</summary>
Public Class FileSystemException
    Inherits Exception

    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub

    Public Sub New(ByVal message As String, ByVal innerException As Exception)
        MyBase.New(message, innerException)
    End Sub

    ''' <summary>Runs an operation, reporting an I/O failure as a FileSystemException.</summary>
    Public Shared Sub Wrap(ByVal operation As Action)
        Wrap(Function()
                 operation()
                 Return True
             End Function)
    End Sub

    Public Shared Function Wrap(Of T)(ByVal operation As Func(Of T)) As T
        Try
            Return operation()
        Catch ex As IOException
            Throw New FileSystemException(ex.Message, ex)
        Catch ex As UnauthorizedAccessException
            Throw New FileSystemException(ex.Message, ex)
        End Try
    End Function
End Class
