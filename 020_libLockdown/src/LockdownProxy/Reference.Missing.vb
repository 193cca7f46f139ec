' Declares the update-process kinds exchanged with the LockdownProxy data contract, so client and
' service agree on one fixed set of names. Nothing here runs; the attributes alone decide how each
' value is written on the wire.
Option Strict Off
Option Explicit On

' Enumeration of the LockdownProxy service reference, in the form the proxy generator gives it.

Namespace LockdownProxy
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="UpdateProcessTypes", [Namespace]:="http://schemas.datacontract.org/2004/07/LockdownProxy")>  _
    Public Enum UpdateProcessTypes
        
        ''' <summary>
        ''' Each member carries EnumMember, so the data contract serializer writes the member name;
        ''' renaming a member changes the value sent.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Unspecified
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Lockdown
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        LockdownService
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        LockdownUpdateService
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        EmailConnector
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        PhoneConnector
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        TFBackup
    End Enum
End Namespace
