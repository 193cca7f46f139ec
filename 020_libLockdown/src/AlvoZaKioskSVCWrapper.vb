' Forwards kiosk, account, ATM and transaction requests to an AlvoZaKioskServiceClient behind the
' IAlvoZaKioskSVC interface, so callers can work against the interface instead of the client. The
' access token and email site code go to the WSTokenManager base. Most calls then add
' GetServiceAnswerComponents(Of AccessTokenAnswerComponents)(Creds), built from that base state,
' as their authenticating argument. TFNotification is the one call that sends no such components,
' only its SecurityToken and message fields.
Imports libLockdown.AlvoZaKioskSVC

Public Class AlvoZaKioskSVCWrapper
    Inherits WSTokenManager
    Implements IAlvoZaKioskSVC

    ''' <summary>
    ''' Supplied by the caller; this class never creates or closes it, so the client's lifetime
    ''' stays with whoever constructed the wrapper.
    ''' </summary>
    Private _WsCLient As AlvoZaKioskServiceClient

    Public Sub New(ByVal Client As AlvoZaKioskServiceClient, LockdownTransferAccessToken As String, EmailSiteCode As Integer)
        ' The Creds passed on every call below come from the WSTokenManager base that receives
        ' these two values.
        MyBase.New(LockdownTransferAccessToken, EmailSiteCode)
        _WsCLient = Client
    End Sub


    Public Function CreateTemporaryAccount(ByVal SecurityToken As String, ByVal AccountDetails As WSTemporaryAccount) As CreateTemporaryAccountResponse Implements IAlvoZaKioskSVC.CreateTemporaryAccount
        ' The answer components are requested again on each call rather than cached in this class;
        ' the caller's SecurityToken travels alongside them.
        Return _WsCLient.CreateTemporaryAccount(SecurityToken, AccountDetails, GetServiceAnswerComponents(Of AccessTokenAnswerComponents)(Creds))
    End Function

    Public Function GetUserDetails(ByVal LoginTicket As Guid) As wsGetUserDetailsResponse Implements IAlvoZaKioskSVC.GetUserDetails
        Return _WsCLient.GetUserDetails(LoginTicket, GetServiceAnswerComponents(Of AccessTokenAnswerComponents)(Creds))
    End Function

    Public Function UpdateWebAccount(SecurityToken As String, LoginTicketGUID As Guid, UpdatedAccountDetails As UserDetails) As UpdateWebAccountResponse Implements IAlvoZaKioskSVC.UpdateWebAccount
        Return _WsCLient.UpdateWebAccount(SecurityToken, LoginTicketGUID, UpdatedAccountDetails, GetServiceAnswerComponents(Of AccessTokenAnswerComponents)(Creds))
    End Function

    Public Function OFACCheckAccount(SecurityToken As String, AccountGUID As Guid) As OfacCheckAccountResponse Implements IAlvoZaKioskSVC.OFACCheckAccount
        Return _WsCLient.OfacCheckAccount(SecurityToken, AccountGUID, GetServiceAnswerComponents(Of AccessTokenAnswerComponents)(Creds))
    End Function

    Public Function SaveATMSettings(Settings As System.Collections.Generic.Dictionary(Of String, String)) As Boolean Implements IAlvoZaKioskSVC.SaveATMSettings
        Return _WsCLient.SaveATMSettingsFromLockdown(GetServiceAnswerComponents(Of AccessTokenAnswerComponents)(Creds), Settings)
    End Function

    ''' <summary>
    ''' Drawer is used only for its KioskCode, which selects the ATM on the service; a Nothing
    ''' Drawer raises NullReferenceException before any request is sent.
    ''' </summary>
    Function GetATMStatus(Drawer As CashDrawer) As String Implements IAlvoZaKioskSVC.GetATMStatus

        Return _WsCLient.GetATMStatusByATMCode(GetServiceAnswerComponents(Of AccessTokenAnswerComponents)(Creds), Drawer.KioskCode)
    End Function

    Function UploadATMCommand(Drawer As CashDrawer, Command As String) As Boolean Implements IAlvoZaKioskSVC.UploadATMCommand
        Return _WsCLient.UploadATMCommandByATMCode(GetServiceAnswerComponents(Of AccessTokenAnswerComponents)(Creds), Drawer.KioskCode, Command)
    End Function

    ''' <summary>
    ''' The array is converted with LINQ ToList before sending, so a Nothing array throws
    ''' ArgumentNullException here.
    ''' </summary>
    Public Function SaveRemoteTransactionsV2(Transactions() As RemoteTransV2) As wsSaveRemoteTransactionV2Response Implements IAlvoZaKioskSVC.SaveRemoteTransactionsV2
        Return _WsCLient.SaveRemoteTransactionsV2WithCreds(GetServiceAnswerComponents(Of AccessTokenAnswerComponents)(Creds), Transactions.ToList)
    End Function

    Public Function TFNotification(ByVal SecurityToken As String, ByVal EmailTo As String, ByVal Subject As String, ByVal Body As String, ByVal IsBodyHTML As Boolean, ByVal EmailFrom As String) As Boolean Implements IAlvoZaKioskSVC.TFNotification
        Return _WsCLient.TFNotification(SecurityToken, EmailTo, Subject, Body, IsBodyHTML, EmailFrom)
    End Function
End Class
