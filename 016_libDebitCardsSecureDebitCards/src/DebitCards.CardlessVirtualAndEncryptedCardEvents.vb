Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Partial Public Class DebitCards
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    '''<remarks/>
    Public Event LoadVirtualDebitCardlessCompleted As LoadVirtualDebitCardlessCompletedEventHandler
    
    '''<remarks/>
    Public Event LoadVirtualDebitCardless2Completed As LoadVirtualDebitCardless2CompletedEventHandler
    
    '''<remarks/>
    Public Event UnloadDebitCardCompleted As UnloadDebitCardCompletedEventHandler
    
    '''<remarks/>
    Public Event UnloadDebitCard2Completed As UnloadDebitCard2CompletedEventHandler
    
    '''<remarks/>
    Public Event UnloadDebitCard3Completed As UnloadDebitCard3CompletedEventHandler
    
    '''<remarks/>
    Public Event CardlessDebitLoadCompleted As CardlessDebitLoadCompletedEventHandler
    
    '''<remarks/>
    Public Event CardlessDebitLoad2Completed As CardlessDebitLoad2CompletedEventHandler
    
    '''<remarks/>
    Public Event VirtualCardlessDebitLoadCompleted As VirtualCardlessDebitLoadCompletedEventHandler
    
    '''<remarks/>
    Public Event VirtualCardlessDebitLoad2Completed As VirtualCardlessDebitLoad2CompletedEventHandler
    
    '''<remarks/>
    Public Event VirtualCardlessDebitLoad3Completed As VirtualCardlessDebitLoad3CompletedEventHandler
    
    '''<remarks/>
    Public Event VirtualCardDebitLoadCompleted As VirtualCardDebitLoadCompletedEventHandler
    
    '''<remarks/>
    Public Event CardlessDebitInquiryCompleted As CardlessDebitInquiryCompletedEventHandler
    
    '''<remarks/>
    Public Event CardlessDebitInquiry2Completed As CardlessDebitInquiry2CompletedEventHandler
    
    '''<remarks/>
    Public Event CardlessDebitInquiry3Completed As CardlessDebitInquiry3CompletedEventHandler
    
    '''<remarks/>
    Public Event CardlessDebitInquiry4Completed As CardlessDebitInquiry4CompletedEventHandler
    
    '''<remarks/>
    Public Event GetLast4DigitsEncryptCompleted As GetLast4DigitsEncryptCompletedEventHandler
    
    '''<remarks/>
    Public Event GetLast4DigitsEncryptedCompleted As GetLast4DigitsEncryptedCompletedEventHandler
    
    '''<remarks/>
    Public Event StoreCardEncryptedCompleted As StoreCardEncryptedCompletedEventHandler
    
    '''<remarks/>
    Public Event DebitCreditTrustVirtualCompleted As DebitCreditTrustVirtualCompletedEventHandler
    
    '''<remarks/>
    Public Event CardToCardCompleted As CardToCardCompletedEventHandler
    
    '''<remarks/>
    Public Event SaveSwipedCardEncryptedCompleted As SaveSwipedCardEncryptedCompletedEventHandler
    
End Class
