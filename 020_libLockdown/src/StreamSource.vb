' Abstract base for import sources that hand out input as streams. Each subclass supplies
' GetStream, which returns the next stream or Nothing, plus Archive and Failure, which dispose of
' the current source after a successful or failed import. The base stores the source path and the
' optional archive and failure directories.
Imports System.IO
Imports System.IO.Compression

Public MustInherit Class StreamSource
    Protected _Path As String
    Protected _ArchiveDirectory As DirectoryInfo
    Protected _FailureDirectory As DirectoryInfo
    Protected _CurrentSourceName As String

    Public MustOverride Function GetStream() As Stream
    Public MustOverride Sub Archive()
    Public MustOverride Sub Failure()

    Public Sub New(ByVal Path As String, ByVal ArchiveDirectory As DirectoryInfo, ByVal FailureDirectory As DirectoryInfo)
        _Path = Path
        _ArchiveDirectory = ArchiveDirectory
        _FailureDirectory = FailureDirectory
    End Sub

    Public Property CurrentSourceName() As String
        Get
            Return _CurrentSourceName
        End Get
        Set(ByVal value As String)
            _CurrentSourceName = value
        End Set
    End Property

End Class
