' Implements IRenmerenDebitTimeService by forwarding PIN management and balance calls to a
' RenmerenDebitTimeProxy web service. The WSTokenManager base is built from the transfer access
' token and email site code; each method passes the caller's SecurityToken, Endpoint and SiteID
' first, then the operation's own values, and ends with the answer components from
' GetServiceAnswerComponents on Creds. Results come back as the proxy's per-operation result types
' with no checking here.
Imports log4net
Imports libLockdown.RenmerenDebitTimeProxy
Imports System.ServiceModel
Public Class RenmerenDebitTimeWrapper
    Inherits WSTokenManager
    Implements IRenmerenDebitTimeService
    ''' <summary>
    ''' Assigned once in the constructor and shared by every call.
    ''' </summary>
    Private _WS As RenmerenDebitTimeProxy.RenmerenDebitTimeProxy

    Public Sub New(WS As RenmerenDebitTimeProxy.RenmerenDebitTimeProxy, LockdownTransferAccessToken As String, EmailSiteCode As Integer)
        MyBase.New(LockdownTransferAccessToken, EmailSiteCode)
        _WS = WS
    End Sub

    Public Function RenmerenAddPin(SecurityToken As String, Endpoint As String, SiteID As String, Pin As Integer, Name As String, Active As Boolean, Balance As Integer, ActivationDate As String, RecLevel As String, Location As String, Notes As String) As RenmerenDebitTimeProxy.AddPinResult Implements IRenmerenDebitTimeService.RenmerenAddPin
        ' Arguments are positional. ActivationDate sits before RecLevel here but comes last in
        ' RenmerenUpdatePin, so the order can't be copied between the two.
        Return _WS.RenmerenAddPin(SecurityToken, Endpoint, SiteID, Pin, Name, Active, Balance, ActivationDate, RecLevel, Location, Notes, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function
    Public Function RenmerenChangePin(SecurityToken As String, Endpoint As String, SiteID As String, OldPin As String, NewPin As String) As RenmerenDebitTimeProxy.ChangePinResult Implements IRenmerenDebitTimeService.RenmerenChangePin
        ' OldPin and NewPin are strings, while every other operation takes Pin as an Integer, so a
        ' caller holding an Integer PIN converts it before this call.
        Return _WS.RenmerenChangePin(SecurityToken, Endpoint, SiteID, OldPin, NewPin, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function
    Public Function RenmerenDeletePin(SecurityToken As String, Endpoint As String, SiteID As String, Pin As Integer) As RenmerenDebitTimeProxy.DeletePinResult Implements IRenmerenDebitTimeService.RenmerenDeletePin
        Return _WS.RenmerenDeletePin(SecurityToken, Endpoint, SiteID, Pin, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function
    Public Function RenmerenGetPinDebitBalance(SecurityToken As String, Endpoint As String, SiteID As String, Pin As Integer) As RenmerenDebitTimeProxy.GetPinDebitBalanceResult Implements IRenmerenDebitTimeService.RenmerenGetPinDebitBalance
        ' Reads the balance only; in this wrapper it changes through
        ' RenmerenUpdatePinDebitBalance.
        Return _WS.RenmerenGetPinDebitBalance(SecurityToken, Endpoint, SiteID, Pin, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function
    Public Function RenmerenGetPinInfo(SecurityToken As String, Endpoint As String, SiteID As String, Pin As Integer) As RenmerenDebitTimeProxy.GetPinInfoResult Implements IRenmerenDebitTimeService.RenmerenGetPinInfo
        Return _WS.RenmerenGetPinInfo(SecurityToken, Endpoint, SiteID, Pin, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function
    Public Function RenmerenGetPinList(SecurityToken As String, Endpoint As String, SiteID As String) As RenmerenDebitTimeProxy.GetPinListResult Implements IRenmerenDebitTimeService.RenmerenGetPinList
        ' Sends no PIN, only the site ID with the usual token and endpoint.
        Return _WS.RenmerenGetPinList(SecurityToken, Endpoint, SiteID, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function
    Public Function RenmerenUpdatePin(SecurityToken As String, Endpoint As String, SiteID As String, Pin As Integer, Name As String, Active As Boolean, RecLevel As String, Location As String, Notes As String, ActivationDate As String) As RenmerenDebitTimeProxy.UpdatePinResult Implements IRenmerenDebitTimeService.RenmerenUpdatePin
        ' Unlike RenmerenAddPin there is no Balance parameter, so an update leaves the balance to
        ' RenmerenUpdatePinDebitBalance.
        Return _WS.RenmerenUpdatePin(SecurityToken, Endpoint, SiteID, Pin, Name, Active, RecLevel, Location, Notes, ActivationDate, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function
    Public Function RenmerenUpdatePinDebitBalance(SecurityToken As String, Endpoint As String, SiteID As String, Pin As Integer, TransactionID As String, SenderCode As String, TransDate As String, TransTime As String, PayType As String, ModifyBalance As Integer, POA As String, Notes As String) As RenmerenDebitTimeProxy.UpdatePinDebitBalanceResult Implements IRenmerenDebitTimeService.RenmerenUpdatePinDebitBalance
        ' TransDate and TransTime are strings sent as-is, so their format is wholly the caller's;
        ' ModifyBalance is an Integer and PayType a string.
        Return _WS.RenmerenUpdatePinDebitBalance(SecurityToken, Endpoint, SiteID, Pin, TransactionID, SenderCode, TransDate, TransTime, PayType, ModifyBalance, POA, Notes, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function
    Public Function RenmerenReleasePin(SecurityToken As String, Endpoint As String, SiteID As String, Pin As Integer, TransactionID As String, SenderCode As String, TransDate As String, TransTime As String, POA As String, Notes As String) As RenmerenDebitTimeProxy.ReleasePinResult Implements IRenmerenDebitTimeService.RenmerenReleasePin
        ' Sends the same transaction fields as the balance update except PayType and
        ' ModifyBalance.
        Return _WS.RenmerenReleasePin(SecurityToken, Endpoint, SiteID, Pin, TransactionID, SenderCode, TransDate, TransTime, POA, Notes, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function
End Class
