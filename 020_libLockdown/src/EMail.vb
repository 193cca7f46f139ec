' Sends mail either directly over SMTP or through a remote service. For SMTP, the constructor sets
' up the message's own SmtpClient with the sender, recipient, server, SSL and optional login. Send
' then fills in the subject, body and attachments and passes the message itself to that client.
' Disposing the message also disposes the client. SendMailTFAttachments wraps this in a Using
' block with values from GlobalSettings.UserOptions. SendMailTF skips SMTP and calls the service,
' turning a False reply into an exception.
Imports System.Net.Mail


Public Class EMail
    Inherits MailMessage

    Private _Sender As SmtpClient

    ''' <summary>
    ''' Credentials are set only when the login flag is True; otherwise the client keeps its default
    ''' credentials.
    ''' </summary>
    Public Sub New(ByVal SmtpServerName As String, ByVal SmtpUserName As String, ByVal SmtpUserPassword As String, ByVal SmtpServerPort As Integer, ByVal StmpRequiresLogin As Boolean, ByVal SmtpSSL As Boolean, ByVal EmailTo As String, ByVal From As String)
        MyBase.New(From, EmailTo)

        _Sender = New SmtpClient(SmtpServerName, SmtpServerPort)
        _Sender.EnableSsl = SmtpSSL

        If StmpRequiresLogin = True Then
            _Sender.Credentials = New System.Net.NetworkCredential(SmtpUserName, SmtpUserPassword)
        End If

    End Sub

    ''' <summary>
    ''' Null or blank attachment paths are skipped. Each path is opened as it is added, so an
    ''' unreadable file throws before anything is sent. The collection is never cleared, so a second
    ''' call adds to the attachments already present.
    ''' </summary>
    Public Sub Send(ByVal Subject As String, ByVal Body As String, ByVal Attachments() As String, ByVal IsBodyHTML As Boolean)
        Dim objAttachment As Attachment


        ' Me is required here and on the next lines because the parameters share the property
        ' names, which VB compares without regard to case.
        Me.IsBodyHtml = IsBodyHTML
        Me.Subject = Subject
        Me.Body = Body

        If Attachments IsNot Nothing Then
            For Each objFilePath As String In Attachments
                If String.IsNullOrWhiteSpace(objFilePath) = False Then
                    objAttachment = New Net.Mail.Attachment(objFilePath)
                    Me.Attachments.Add(objAttachment)
                End If

            Next
        End If

        ' The DirectCast only widens to MailMessage, and SmtpClient.Send blocks until the server
        ' accepts the message or throws.
        _Sender.Send(DirectCast(Me, MailMessage))
    End Sub

    Public Shared Sub SendMailTF(ByVal EmailTo As String, ByVal Subject As String, ByVal Body As String, Optional ByVal IsBodyHTML As Boolean = False, Optional ByVal EmailFrom As String = "")
        Dim objService As IAlvoZaKioskSVC
        Dim bSucceeded As Boolean


        objService = ServiceWrappers.GetAlvoZaKioskSVC()

        ' The token comes from user options, and EmailFrom is forwarded unchanged, even when it is
        ' the default empty string.
        bSucceeded = objService.TFNotification(GlobalSettings.UserOptions.AlvoZaKioskServiceToken, EmailTo, Subject, Body, IsBodyHTML, EmailFrom)

        If bSucceeded = False Then
            Throw New InvalidOperationException("The notification could not be sent.")
        End If
    End Sub

    Public Shared Sub SendMailTFAttachments(ByVal EmailTo As String, ByVal Subject As String, ByVal Body As String, ByVal Attachments() As String)
        ' SSL and login are always on here, and EmailUsername serves as both the login name and
        ' the From address. The Using block disposes the client and the attachment files even when
        ' Send throws.
        Using objEmailer As New EMail(GlobalSettings.UserOptions.TFEmailServer, GlobalSettings.UserOptions.EmailUsername, GlobalSettings.UserOptions.EmailPassword, GlobalSettings.UserOptions.TFEmailPort, True, True, EmailTo, GlobalSettings.UserOptions.EmailUsername)

            objEmailer.Send(Subject, Body, Attachments, False)
        End Using
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso _Sender IsNot Nothing Then
            _Sender.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
