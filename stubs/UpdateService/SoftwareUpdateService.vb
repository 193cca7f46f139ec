Imports System.IO.Compression
Imports System.Security.Cryptography

' Stand-in for the maker's software update server. It hands out the update package zip it finds in
' its folder (the first *.zip by name) to every installation that asks: the operation of an
' installation is Queued while a package waits and it has not verified it, then follows what the
' installation reports. A package without md5.txt gets one, listing each file's MD5 computed from
' the file, as 017 checks it after unzipping. Tokens are not checked.

<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Single)>
Public Class SoftwareUpdateService
    Implements ISoftwareUpdateService

    ' The UpdateStatus values of 017's client.
    Public Const Idle As Integer = 0
    Public Const UpdateDownloaded As Integer = 2
    Public Const Queued As Integer = 6
    Public Const UpdateDownloading As Integer = 7

    Private ReadOnly _Folder As String
    Private ReadOnly _Operations As New Dictionary(Of String, Integer)

    ''' <summary>The version each installation verified, by type and identifier.</summary>
    Public ReadOnly Verified As New Dictionary(Of String, String)

    Public Sub New(ByVal PackageFolder As String)
        _Folder = PackageFolder
    End Sub

    Private Function PackageFile() As String
        If Not Directory.Exists(_Folder) Then Return Nothing
        Return Directory.GetFiles(_Folder, "*.zip").OrderBy(Function(f) f).FirstOrDefault()
    End Function

    Public Function CurrentOperation(ByVal Type As Integer, ByVal Identifier As String) As Integer
        Dim Key As String = Type & "|" & Identifier
        If _Operations.ContainsKey(Key) Then Return _Operations(Key)
        If PackageFile() IsNot Nothing AndAlso Not Verified.ContainsKey(Key) Then Return Queued
        Return Idle
    End Function

    Public Function GetCurrentOperation(ByVal Token As String, ByVal Type As Integer, ByVal Identifier As String, ByVal TokenCredentials As AccessTokenAnswerComponents) As wsUpdateGetOperationResponse Implements ISoftwareUpdateService.GetCurrentOperation
        Return New wsUpdateGetOperationResponse With {.Operation = CurrentOperation(Type, Identifier)}
    End Function

    Public Function CheckForUpdate(ByVal Token As String, ByVal Type As Integer, ByVal Identifier As String, ByVal Version As String, ByVal TokenCredentials As AccessTokenAnswerComponents) As wsUpdateResponse Implements ISoftwareUpdateService.CheckForUpdate
        Dim Package As String = PackageFile()
        If Package Is Nothing Then
            Return New wsUpdateResponse With {.Success = True, .File = New Byte() {}, .Message = "No update is queued."}
        End If
        _Operations(Type & "|" & Identifier) = UpdateDownloading
        Return New wsUpdateResponse With {.Success = True, .File = WithMD5List(File.ReadAllBytes(Package)), .Message = Path.GetFileName(Package)}
    End Function

    Public Function OperationComplete(ByVal Token As String, ByVal Type As Integer, ByVal Identifier As String, ByVal Operation As Integer, ByVal TokenCredentials As AccessTokenAnswerComponents) As wsUpdateOperationCompleteReponse Implements ISoftwareUpdateService.OperationComplete
        _Operations(Type & "|" & Identifier) = Operation
        Return New wsUpdateOperationCompleteReponse With {.Success = True}
    End Function

    Public Function VerifyUpdate(ByVal Token As String, ByVal Type As Integer, ByVal Identifier As String, ByVal Version As String, ByVal TokenCredentials As AccessTokenAnswerComponents) As wsUpdateVerificationReponse Implements ISoftwareUpdateService.VerifyUpdate
        Dim Key As String = Type & "|" & Identifier
        Verified(Key) = Version
        _Operations(Key) = Idle
        Return New wsUpdateVerificationReponse
    End Function

    ''' <summary>
    ''' The package as it is when it holds md5.txt; else the package with an md5.txt added, one
    ''' "name","hash" line for each file in it.
    ''' </summary>
    Private Shared Function WithMD5List(ByVal Package As Byte()) As Byte()
        Dim Result As New MemoryStream
        Result.Write(Package, 0, Package.Length)
        Using Zip As New ZipArchive(Result, ZipArchiveMode.Update, True)
            If Zip.GetEntry("md5.txt") IsNot Nothing Then Return Package
            Dim Lines As New List(Of String)
            Using md5 As MD5 = MD5.Create()
                For Each Entry As ZipArchiveEntry In Zip.Entries.ToList()
                    If Entry.Name.Length = 0 Then Continue For
                    Using s As Stream = Entry.Open()
                        Lines.Add("""" & Entry.FullName & """,""" & BitConverter.ToString(md5.ComputeHash(s)).Replace("-", "") & """")
                    End Using
                Next
            End Using
            Using w As New StreamWriter(Zip.CreateEntry("md5.txt").Open())
                For Each Line As String In Lines
                    w.WriteLine(Line)
                Next
            End Using
        End Using
        Return Result.ToArray()
    End Function

End Class
