Imports System.IO
Imports System.Text

''' <summary>
''' Collects the installer's output lines and writes them to FolderName\FileName on Export.
''' </summary>
Public Class LogExport
    Private _Lines As New StringBuilder
    Private _FolderName As String = String.Empty
    Private _FileName As String = String.Empty

    Public Property FolderName() As String
        Get
            Return _FolderName
        End Get
        Set(ByVal value As String)
            _FolderName = value
        End Set
    End Property

    Public Property FileName() As String
        Get
            Return _FileName
        End Get
        Set(ByVal value As String)
            _FileName = value
        End Set
    End Property

    Public Sub AddExportLine(ByVal Line As String)
        _Lines.AppendLine(Line)
    End Sub

    ''' <summary>Writes the lines collected so far; on failure returns False with the reason in ErrorMessage.</summary>
    Public Function Export(ByRef ErrorMessage As String) As Boolean
        Try
            If Not Directory.Exists(_FolderName) Then Directory.CreateDirectory(_FolderName)
            File.WriteAllText(Path.Combine(_FolderName, _FileName), _Lines.ToString)
            Return True
        Catch ex As Exception
            ErrorMessage = ex.Message
            Return False
        End Try
    End Function
End Class
