' Packs a set of in-memory files into a single zip archive on disk using SharpZipLib. The caller
' sets FileName and FolderPath, and optionally CompressionLevel, and then calls ExportZip with a
' Hashtable. In that table, each key becomes an entry name and each value is a MemoryStream with
' the entry's content. The folder is created if missing, and on any failure the zip and file
' streams are closed before the exception is passed on.
Imports System
Imports System.IO
Imports System.IO.Compression
Imports ICSharpCode.SharpZipLib.Core
Imports ICSharpCode.SharpZipLib.Zip

Public Class CompressedIO
    ''' <summary>
    ''' The numeric value is passed straight to ZipOutputStream.SetLevel, where 0 stores without
    ''' compression and 9 compresses most.
    ''' </summary>
    Public Enum CompressionLevelEnum
        ZERO = 0
        ONE = 1
        TWO = 2
        THREE = 3
        FOUR = 4
        FIVE = 5
        SIX = 6
        SEVEN = 7
        EIGHT = 8
        NINE = 9
    End Enum

    Private _FileName As String = String.Empty
    Property FileName() As String
        Get
            Return _FileName
        End Get
        Set(ByVal value As String)
            _FileName = value
        End Set
    End Property

    Private _FolderPath As String = String.Empty
    Property FolderPath() As String
        Get
            Return _FolderPath
        End Get
        Set(ByVal value As String)
            _FolderPath = value
        End Set
    End Property

    Private _Password As String = Nothing

    ''' <summary>
    ''' Defaults to level three, and the constructor sets the same value again.
    ''' </summary>
    Private _CompressionLevel As CompressedIO.CompressionLevelEnum = CompressedIO.CompressionLevelEnum.THREE
    Property CompressionLevel() As CompressedIO.CompressionLevelEnum
        Get
            Return _CompressionLevel
        End Get
        Set(ByVal value As CompressedIO.CompressionLevelEnum)
            _CompressionLevel = value
        End Set
    End Property

    Public Sub New()
        _FileName = String.Empty
        _FolderPath = String.Empty
        _CompressionLevel = CompressionLevelEnum.THREE
    End Sub

    ''' <summary>
    ''' Both FileName and FolderPath must be non-blank, or an ArgumentException is thrown before any
    ''' file is touched.
    ''' </summary>
    Public Sub ExportZip(ByVal MemoryStreams As Hashtable)
        'each memory stream is a file to add to the zip

        If _FileName.Trim().Length <= 0 Then
            Throw New ArgumentException("Missing FileName")
        End If

        If _FolderPath.Trim().Length <= 0 Then
            Throw New ArgumentException("Missing FolderPath")
        End If

        Dim directory As DirectoryInfo = New DirectoryInfo(_FolderPath)
        If Not directory.Exists Then
            directory.Create()
        End If

        ' File.Create truncates an existing archive with the same name rather than appending to
        ' it.
        Dim fileStreamOut As FileStream = File.Create(Path.Combine(_FolderPath, _FileName))
        Dim zipStream As New ZipOutputStream(fileStreamOut)

        Try
            zipStream.SetLevel(CInt(_CompressionLevel))
            zipStream.Password = _Password

            Dim buffer() As Byte = New Byte(4095) {}

            ' Each stream is copied from its current position, so it should be rewound to 0; the
            ' entry size is taken from Length, not from what remains to be read.
            For Each dictMemoryStream As DictionaryEntry In MemoryStreams
                Dim memoryStreamFileData As New MemoryStream
                memoryStreamFileData = dictMemoryStream.Value

                Try
                    Dim entry As ZipEntry = New ZipEntry(CStr(dictMemoryStream.Key))
                    entry.DateTime = DateTime.Now
                    entry.Size = CType(memoryStreamFileData.Length, Int64)

                    zipStream.PutNextEntry(entry)
                    StreamUtils.Copy(memoryStreamFileData, zipStream, buffer)

                    zipStream.CloseEntry()
                Catch ex As Exception
                    ' The failing entry's stream is closed and the exception goes to the outer
                    ' handler, which closes the archive and the file.
                    memoryStreamFileData.Close()
                    Throw ex
                End Try
            Next

            ' With IsStreamOwner set, closing the zip stream also closes fileStreamOut, which
            ' finishes the archive on disk.
            zipStream.IsStreamOwner = True
            zipStream.Close()

        Catch ex As Exception
            ' Errors from closing a partly written zip stream are ignored so that the file stream
            ' is still closed and the original exception is rethrown.
            Try
                zipStream.Close()
            Catch
            End Try
            fileStreamOut.Close()
            Throw ex
        End Try
    End Sub
End Class
