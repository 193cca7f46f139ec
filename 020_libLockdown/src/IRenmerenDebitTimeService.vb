' Declares nine calls to the Renmeren debit-time service so that callers do not depend on one
' implementation. Every call starts with the same three arguments: the security token, the
' endpoint and the site ID. The remaining arguments identify the PIN, and each call returns that
' call's own proxy result type.
Imports log4net
Imports libLockdown.RenmerenDebitTimeProxy
Imports System.ServiceModel

''' <summary>
''' The calls of the Renmeren debit-time service that its wrapper and its mock both answer; ServiceWrappers hands out one or the other.
''' </summary>
Public Interface IRenmerenDebitTimeService

    Function RenmerenAddPin(SecurityToken As String, Endpoint As String, SiteID As String, Pin As Integer, Name As String, Active As Boolean, Balance As Integer, ActivationDate As String, RecLevel As String, Location As String, Notes As String) As RenmerenDebitTimeProxy.AddPinResult
    ''' <summary>
    ''' Only this call takes PINs as strings. Every other call takes an Integer Pin.
    ''' </summary>
    Function RenmerenChangePin(SecurityToken As String, Endpoint As String, SiteID As String, OldPin As String, NewPin As String) As RenmerenDebitTimeProxy.ChangePinResult
    Function RenmerenDeletePin(SecurityToken As String, Endpoint As String, SiteID As String, Pin As Integer) As RenmerenDebitTimeProxy.DeletePinResult
    Function RenmerenGetPinDebitBalance(SecurityToken As String, Endpoint As String, SiteID As String, Pin As Integer) As RenmerenDebitTimeProxy.GetPinDebitBalanceResult
    Function RenmerenGetPinInfo(SecurityToken As String, Endpoint As String, SiteID As String, Pin As Integer) As RenmerenDebitTimeProxy.GetPinInfoResult
    Function RenmerenGetPinList(SecurityToken As String, Endpoint As String, SiteID As String) As RenmerenDebitTimeProxy.GetPinListResult
    ''' <summary>
    ''' The arguments are nearly the same as RenmerenAddPin, but with no Balance, and ActivationDate
    ''' comes last.
    ''' </summary>
    Function RenmerenUpdatePin(SecurityToken As String, Endpoint As String, SiteID As String, Pin As Integer, Name As String, Active As Boolean, RecLevel As String, Location As String, Notes As String, ActivationDate As String) As RenmerenDebitTimeProxy.UpdatePinResult
    ''' <summary>
    ''' The date and time are passed as two separate strings. The change in balance is passed as the
    ''' Integer ModifyBalance.
    ''' </summary>
    Function RenmerenUpdatePinDebitBalance(SecurityToken As String, Endpoint As String, SiteID As String, Pin As Integer, TransactionID As String, SenderCode As String, TransDate As String, TransTime As String, PayType As String, ModifyBalance As Integer, POA As String, Notes As String) As RenmerenDebitTimeProxy.UpdatePinDebitBalanceResult
    ''' <summary>
    ''' Takes the same transaction fields as RenmerenUpdatePinDebitBalance, except PayType and
    ''' ModifyBalance.
    ''' </summary>
    Function RenmerenReleasePin(SecurityToken As String, Endpoint As String, SiteID As String, Pin As Integer, TransactionID As String, SenderCode As String, TransDate As String, TransTime As String, POA As String, Notes As String) As RenmerenDebitTimeProxy.ReleasePinResult

End Interface
