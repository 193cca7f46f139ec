' Stand-in for Xceed.Zip (Xceed's zip archives), written from this program's callers
' (019 BookingLog: log files moved into a zip; 020 clPatch: an update package unzipped to disk).
' A ZipArchive is a folder kept in a zip file; the archive is read and written through
' System.IO.Compression, so the result is an ordinary zip. Only the members they call exist.
Imports System.IO
Imports Xceed.FileSystem
Imports Compression = System.IO.Compression

''' <summary>A zip file seen as a folder: files are copied or moved into it, or copied out of it.</summary>
Public Class ZipArchive
    Inherits AbstractFolder

    Private ReadOnly _zipFile As AbstractFile
    ' Between BeginUpdate and EndUpdate the archive is held open in memory and written back once.
    Private _updateCount As Integer
    Private _updateBuffer As MemoryStream
    Private _updateArchive As Compression.ZipArchive

    Public Sub New(ByVal zipFile As AbstractFile)
        _zipFile = zipFile
    End Sub

    Public Overrides ReadOnly Property FullName As String
        Get
            Return "\"
        End Get
    End Property

    ''' <summary>True when the zip file exists.</summary>
    Public Overrides ReadOnly Property Exists As Boolean
        Get
            Return _zipFile.Exists
        End Get
    End Property

    ''' <summary>Writes an empty zip file.</summary>
    Public Overrides Sub Create()
        FileSystemException.Wrap(
            Sub()
                Using s As Stream = _zipFile.OpenWrite()
                    Using New Compression.ZipArchive(s, Compression.ZipArchiveMode.Create, True)
                    End Using
                End Using
            End Sub)
    End Sub

    ''' <summary>Holds the changes that follow until the matching EndUpdate writes them all.</summary>
    Public Sub BeginUpdate()
        If _updateCount = 0 Then
            _updateBuffer = New MemoryStream()
            If _zipFile.Exists Then
                Using s As Stream = _zipFile.OpenRead()
                    s.CopyTo(_updateBuffer)
                End Using
            End If
            _updateArchive = ZipException.Wrap(Function() New Compression.ZipArchive(_updateBuffer, Compression.ZipArchiveMode.Update, True))
        End If
        _updateCount += 1
    End Sub

    ''' <summary>Writes the changes made since BeginUpdate to the zip file.</summary>
    Public Sub EndUpdate()
        If _updateCount = 0 Then Return
        _updateCount -= 1
        If _updateCount = 0 Then
            Try
                ZipException.Wrap(Sub() _updateArchive.Dispose())
                FileSystemException.Wrap(
                    Sub()
                        Using s As Stream = _zipFile.OpenWrite()
                            _updateBuffer.Position = 0
                            _updateBuffer.CopyTo(s)
                        End Using
                    End Sub)
            Finally
                _updateArchive = Nothing
                _updateBuffer = Nothing
            End Try
        End If
    End Sub

    Public Overrides Function GetFile(ByVal relativePath As String) As AbstractFile
        Return New ZippedFile(Me, relativePath)
    End Function

    Protected Overrides Function GetFilePaths(ByVal recursive As Boolean) As IEnumerable(Of String)
        Return Use(Function(a) (From e In a.Entries
                                Where e.Name <> "" AndAlso (recursive OrElse Not e.FullName.Contains("/"))
                                Select e.FullName.Replace("/"c, "\"c)).ToList())
    End Function

    ''' <summary>Runs an action on the archive: the one held open by BeginUpdate, or one opened for it.</summary>
    Friend Function Use(Of T)(ByVal action As Func(Of Compression.ZipArchive, T), Optional ByVal write As Boolean = False) As T
        If _updateArchive IsNot Nothing Then Return ZipException.Wrap(Function() action(_updateArchive))
        If Not write Then
            If Not _zipFile.Exists Then Throw New ZipException("The zip file " & _zipFile.FullName & " does not exist.")
            Using s As Stream = _zipFile.OpenRead()
                Using a = ZipException.Wrap(Function() New Compression.ZipArchive(s, Compression.ZipArchiveMode.Read))
                    Return ZipException.Wrap(Function() action(a))
                End Using
            End Using
        End If
        BeginUpdate()
        Try
            Return action(_updateArchive)
        Finally
            EndUpdate()
        End Try
    End Function

    Friend Shared Function EntryName(ByVal relativePath As String) As String
        Return String.Join("/", relativePath.Split(New Char() {"\"c, "/"c}, StringSplitOptions.RemoveEmptyEntries))
    End Function
End Class

''' <summary>A file inside a ZipArchive, named by its path from the archive's root.</summary>
Friend Class ZippedFile
    Inherits AbstractFile

    Private ReadOnly _archive As ZipArchive
    Private ReadOnly _entryName As String

    Public Sub New(ByVal archive As ZipArchive, ByVal relativePath As String)
        _archive = archive
        _entryName = ZipArchive.EntryName(relativePath)
    End Sub

    Public Overrides ReadOnly Property Name As String
        Get
            Return _entryName.Substring(_entryName.LastIndexOf("/"c) + 1)
        End Get
    End Property

    Public Overrides ReadOnly Property FullName As String
        Get
            Return "\" & _entryName.Replace("/"c, "\"c)
        End Get
    End Property

    Public Overrides ReadOnly Property Exists As Boolean
        Get
            Return _archive.Exists AndAlso _archive.Use(Function(a) a.GetEntry(_entryName) IsNot Nothing)
        End Get
    End Property

    Public Overrides Function OpenRead() As Stream
        Return _archive.Use(
            Function(a)
                Dim entry = a.GetEntry(_entryName)
                If entry Is Nothing Then Throw New ZipException("The archive holds no file " & FullName & ".")
                Dim copy As New MemoryStream()
                Using s As Stream = entry.Open()
                    s.CopyTo(copy)
                End Using
                copy.Position = 0
                Return CType(copy, Stream)
            End Function)
    End Function

    Public Overrides Function OpenWrite() As Stream
        Return New EntryWriter(Me)
    End Function

    Public Overrides Sub Delete()
        _archive.Use(Function(a)
                         Dim entry = a.GetEntry(_entryName)
                         If entry IsNot Nothing Then entry.Delete()
                         Return True
                     End Function, True)
    End Sub

    ''' <summary>Stores the bytes as the entry, replacing any entry of the same name.</summary>
    Private Sub Store(ByVal contents As Byte())
        _archive.Use(Function(a)
                         Dim existing = a.GetEntry(_entryName)
                         If existing IsNot Nothing Then existing.Delete()
                         Using s As Stream = a.CreateEntry(_entryName, Compression.CompressionLevel.Optimal).Open()
                             s.Write(contents, 0, contents.Length)
                         End Using
                         Return True
                     End Function, True)
    End Sub

    ''' <summary>Collects what is written and stores it in the archive when closed.</summary>
    Private Class EntryWriter
        Inherits MemoryStream

        Private _file As ZippedFile

        Public Sub New(ByVal file As ZippedFile)
            _file = file
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso _file IsNot Nothing Then
                Dim f As ZippedFile = _file
                _file = Nothing
                f.Store(ToArray())
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class
End Class

''' <summary>A zip archive that could not be read or written.</summary>
Public Class ZipException
    Inherits FileSystemException

    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub

    Public Sub New(ByVal message As String, ByVal innerException As Exception)
        MyBase.New(message, innerException)
    End Sub

    Friend Overloads Shared Sub Wrap(ByVal operation As Action)
        Wrap(Function()
                 operation()
                 Return True
             End Function)
    End Sub

    Friend Overloads Shared Function Wrap(Of T)(ByVal operation As Func(Of T)) As T
        Try
            Return operation()
        Catch ex As InvalidDataException
            Throw New ZipException("The zip file is damaged: " & ex.Message, ex)
        End Try
    End Function
End Class

''' <summary>Stand-in for the licence key holder: the key is kept and checks nothing.</summary>
Public NotInheritable Class Licenser
    Private Sub New()
    End Sub

    Public Shared Property LicenseKey As String
End Class
