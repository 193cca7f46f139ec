Imports libLockdown
Imports System.IO

''' <summary>
''' Full-size face and ID pictures of an ATM transaction, read from the transfer web service or
''' from the transaction picture folder, as the transaction list's previews are.
''' </summary>
Public Class frmTransPictureView

    Private _TransactionGuid As Guid
    Private _FaceFileName As String = ""
    Private _IDFileName As String = ""

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = My.Resources.LockIcon

    End Sub

    Public Property TransactionGuid() As Guid
        Get
            Return _TransactionGuid
        End Get
        Set(ByVal Value As Guid)
            _TransactionGuid = Value
        End Set
    End Property

    Public Property FaceFileName() As String
        Get
            Return _FaceFileName
        End Get
        Set(ByVal Value As String)
            _FaceFileName = Value
        End Set
    End Property

    Public Property IDFileName() As String
        Get
            Return _IDFileName
        End Get
        Set(ByVal Value As String)
            _IDFileName = Value
        End Set
    End Property

    Private Sub frmTransPictureView_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Me.DesignMode Then Exit Sub
        ShowPicture(FaceDisplayBox, _FaceFileName)
        ShowPicture(IDDisplayBox, _IDFileName)
    End Sub

    Private Sub ShowPicture(ByVal Box As PictureBox, ByVal FileName As String)
        If FileName Is Nothing OrElse FileName.Length = 0 Then Exit Sub
        Try
            Dim m As MemoryStream = ReadPicture(FileName)
            If m IsNot Nothing AndAlso m.Length > 0 Then
                m.Position = 0
                Box.Image = Image.FromStream(m)
            End If
        Catch ex As Exception
            EventLogEntry(Me.GetType, "Error loading transaction picture " & FileName, EventLogType.Error, ex)
        End Try
    End Sub

    ''' <summary>Reads a picture in pieces from the web service, or finds it under the picture folder.</summary>
    Private Function ReadPicture(ByVal FileName As String) As MemoryStream
        If GlobalSettings.UserOptions.ATMTransactionPictureWS Then
            Dim WS As ILockdownTransferSvc = libLockdown.ServiceWrappers.GetLockdownTransfer
            Dim m As New MemoryStream
            Dim Picture As LockdownTransfer.ILockdownTransferwsGetTransactionPictureResponse
            Dim ImageOffset As Long = 0
            Do
                Picture = WS.GetTransactionPicture(FileName, ImageOffset)
                If Picture.Success AndAlso Picture.Content IsNot Nothing AndAlso Picture.Content.Length > 0 Then
                    Picture.Content.Position = 0
                    m.Position = m.Length
                    Picture.Content.CopyTo(m)
                    ImageOffset += Picture.Content.Length
                End If
            Loop While Picture.Success AndAlso Picture.Content IsNot Nothing AndAlso Picture.Content.Length > 0
            Return m
        End If

        Dim Root As String = GlobalSettings.UserOptions.TransactionPicturePath
        If Root = "" OrElse Not Directory.Exists(Root) Then Return Nothing
        ' Pictures are kept in one folder per day, so the file is looked for in all of them.
        For Each f As String In Directory.GetFiles(Root, FileName, SearchOption.AllDirectories)
            Return New MemoryStream(File.ReadAllBytes(f))
        Next
        Return Nothing
    End Function

End Class
