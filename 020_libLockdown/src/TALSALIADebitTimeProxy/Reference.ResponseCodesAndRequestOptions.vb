' Defines eight data-contract status enums carrying the same eighteen codes, numbered 0 through
' 17, and one flags enum of request options, for WCF's DataContractSerializer. Each status enum is
' its own .NET type bound to its own XML namespace, so values from different operations do not mix
' without an explicit conversion. Every member carries EnumMemberAttribute with no Value, which
' makes its name the text on the wire, so the numbers matter only inside the process.
' RequestOptions holds bit values that are meant to be combined with Or.
Option Strict On
Option Explicit On

Imports System
Imports System.Runtime.Serialization

Namespace TALSALIADebitTimeProxy
    
    ''' <summary>
    ''' All eight enums in this file share the contract name TALSALIAResponseCodes and differ only by XML
    ''' namespace. The namespace, not the .NET name, decides which one a reply binds to, so changing
    ''' a namespace or moving a member between enums breaks deserialization.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    <System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAResponseCodes", [Namespace]:="http://tempuri.org/")>  _
    Public Enum TALSALIAResponseCodes
        
        ''' <summary>
        ''' An unassigned field or a zero-filled value of this type reads as BadRequest, not
        ''' Success. Code that tests for Success therefore cannot pass on a reply whose status was
        ''' never set.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        BadRequest = 0
        
        ''' <summary>
        ''' Success is 1 in all eight status enums but 0 in CollectCommissaryWS.Codes, where 1 is
        ''' GeneralError. Comparing raw Integer statuses across those two families would turn a
        ''' success into an error.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Success = 1
        
        ''' <summary>
        ''' InmateNotFound2 (2) and InmateNotFound (12) are separate codes. A check such as status =
        ''' InmateNotFound misses a reply carrying 2, so code handling a missing inmate has to test
        ''' both values.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        InmateNotFound2 = 2
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Forbidden = 3
        
        ''' <summary>
        ''' DuplicateTransaction (4) and DuplicateRequest (7) are distinct members, and the
        ''' serializer writes each by its own name, so neither one ever reads back as the other.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        DuplicateTransaction = 4
        
        ''' <summary>
        ''' DefaultStatus is 5, not 0. An unset field holds BadRequest, so DefaultStatus appears
        ''' only when a reply names it or code assigns it.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        DefaultStatus = 5
        
        ''' <summary>
        ''' Failure (6) and FullFailure (8) are different values, so a Select Case that matches
        ''' Failure alone leaves FullFailure unmatched.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Failure = 6
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        DuplicateRequest = 7
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        FullFailure = 8
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        MissingInvalidField = 9
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        InmateUniqueAPIN = 10
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        ProductNotFound = 11
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        InmateNotFound = 12
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        FulfillmentRequestFailed = 13
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        OutletNotFound = 14
        
        ''' <summary>
        ''' FacilityNotFound is 15 here but 5 in CollectCommissaryWS.Codes. Sharing a name does not
        ''' make the two interchangeable, and converting 15 by number into Codes, whose members run
        ''' 0 to 8, gives no named member at all.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        FacilityNotFound = 15
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        AmountOutOfRange = 16
        
        ''' <summary>
        ''' A member appended after this line without an explicit value would get 18, one more than
        ''' the previous member, by VB's enum numbering rule.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        UnknownServerError = 17
    End Enum
    
    ''' <summary>
    ''' Same members and numbers as TALSALIAResponseCodes, under namespace "Book". With Option Strict On,
    ''' moving a value between these enums needs an explicit conversion. Because the numbers line
    ''' up, CType(TALSALIAResponseCodes1.Forbidden, TALSALIAResponseCodes) gives Forbidden (3).
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    <System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAResponseCodes", [Namespace]:="Book")>  _
    Public Enum TALSALIAResponseCodes1
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        BadRequest = 0
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Success = 1
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        InmateNotFound2 = 2
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Forbidden = 3
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        DuplicateTransaction = 4
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        DefaultStatus = 5
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Failure = 6
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        DuplicateRequest = 7
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        FullFailure = 8
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        MissingInvalidField = 9
        
        ''' <summary>
        ''' Because EnumMemberAttribute has no Value, the wire text is the member name. Renaming
        ''' InmateUniqueAPIN changes what is read and written, while its number 10 affects only
        ''' in-process comparisons and casts.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        InmateUniqueAPIN = 10
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        ProductNotFound = 11
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        InmateNotFound = 12
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        FulfillmentRequestFailed = 13
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        OutletNotFound = 14
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        FacilityNotFound = 15
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        AmountOutOfRange = 16
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        UnknownServerError = 17
    End Enum
    
    ''' <summary>
    ''' Namespace "Release". Names and numbers must stay identical to the other TALSALIAResponseCodes
    ''' enums, so that a numeric conversion between them keeps meaning the same status.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    <System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAResponseCodes", [Namespace]:="Release")>  _
    Public Enum TALSALIAResponseCodes2
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        BadRequest = 0
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Success = 1
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        InmateNotFound2 = 2
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Forbidden = 3
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        DuplicateTransaction = 4
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        DefaultStatus = 5
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Failure = 6
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        DuplicateRequest = 7
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        FullFailure = 8
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        MissingInvalidField = 9
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        InmateUniqueAPIN = 10
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        ProductNotFound = 11
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        InmateNotFound = 12
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        FulfillmentRequestFailed = 13
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        OutletNotFound = 14
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        FacilityNotFound = 15
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        AmountOutOfRange = 16
        
        ''' <summary>
        ''' A new member here needs EnumMemberAttribute like the others, because in a data-contract
        ''' enum a value whose member lacks it cannot be serialized.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        UnknownServerError = 17
    End Enum
    
    ''' <summary>
    ''' Namespace "Update". As a separate type it cannot be passed where TALSALIAResponseCodes is
    ''' expected, so a helper shared across operations has to convert with CType or work on the CInt
    ''' of the value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    <System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAResponseCodes", [Namespace]:="Update")>  _
    Public Enum TALSALIAResponseCodes3
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        BadRequest = 0
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Success = 1
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        InmateNotFound2 = 2
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Forbidden = 3
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        DuplicateTransaction = 4
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        DefaultStatus = 5
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Failure = 6
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        DuplicateRequest = 7
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        FullFailure = 8
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        MissingInvalidField = 9
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        InmateUniqueAPIN = 10
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        ProductNotFound = 11
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        InmateNotFound = 12
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        FulfillmentRequestFailed = 13
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        OutletNotFound = 14
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        FacilityNotFound = 15
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        AmountOutOfRange = 16
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        UnknownServerError = 17
    End Enum
    
    ''' <summary>
    ''' Namespace "Sync". ToString returns the member name:
    ''' TALSALIAResponseCodes4.ProductNotFound.ToString() gives "ProductNotFound", the same text the
    ''' serializer writes, so names logged from any of the eight enums read alike even though the
    ''' types differ.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    <System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAResponseCodes", [Namespace]:="Sync")>  _
    Public Enum TALSALIAResponseCodes4
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        BadRequest = 0
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Success = 1
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        InmateNotFound2 = 2
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Forbidden = 3
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        DuplicateTransaction = 4
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        DefaultStatus = 5
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Failure = 6
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        DuplicateRequest = 7
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        FullFailure = 8
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        MissingInvalidField = 9
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        InmateUniqueAPIN = 10
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        ProductNotFound = 11
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        InmateNotFound = 12
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        FulfillmentRequestFailed = 13
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        OutletNotFound = 14
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        FacilityNotFound = 15
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        AmountOutOfRange = 16
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        UnknownServerError = 17
    End Enum
    
    ''' <summary>
    ''' Namespace "InmateBalance". Its members run from 0 through 17 without gaps, so CType of an
    ''' Integer in that range yields a named member. A value of 18 or -1 converts without an error
    ''' into a value that has no name, and [Enum].IsDefined reports it as False.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    <System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAResponseCodes", [Namespace]:="InmateBalance")>  _
    Public Enum TALSALIAResponseCodes5
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        BadRequest = 0
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Success = 1
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        InmateNotFound2 = 2
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Forbidden = 3
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        DuplicateTransaction = 4
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        DefaultStatus = 5
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Failure = 6
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        DuplicateRequest = 7
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        FullFailure = 8
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        MissingInvalidField = 9
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        InmateUniqueAPIN = 10
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        ProductNotFound = 11
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        InmateNotFound = 12
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        FulfillmentRequestFailed = 13
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        OutletNotFound = 14
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        FacilityNotFound = 15
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        AmountOutOfRange = 16
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        UnknownServerError = 17
    End Enum
    
    ''' <summary>
    ''' Namespace "Refund". [Enum].Parse(GetType(TALSALIAResponseCodes6), "AmountOutOfRange")
    ''' returns 16, while "amountoutofrange" throws unless ignoreCase is passed as True, because
    ''' parsing is case-sensitive by default.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    <System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAResponseCodes", [Namespace]:="Refund")>  _
    Public Enum TALSALIAResponseCodes6
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        BadRequest = 0
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Success = 1
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        InmateNotFound2 = 2
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Forbidden = 3
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        DuplicateTransaction = 4
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        DefaultStatus = 5
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Failure = 6
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        DuplicateRequest = 7
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        FullFailure = 8
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        MissingInvalidField = 9
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        InmateUniqueAPIN = 10
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        ProductNotFound = 11
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        InmateNotFound = 12
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        FulfillmentRequestFailed = 13
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        OutletNotFound = 14
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        FacilityNotFound = 15
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        AmountOutOfRange = 16
        
        ''' <summary>
        ''' A comparison such as status &gt; AmountOutOfRange depends on the numbering. The wire
        ''' carries only names, so renumbering here would change such comparisons without any change
        ''' in what the service sends.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        UnknownServerError = 17
    End Enum
    
    ''' <summary>
    ''' Namespace "Enable". It stays a separate type so that a reply in this namespace never binds
    ''' to another TALSALIAResponseCodes enum.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    <System.Runtime.Serialization.DataContractAttribute(Name:="TALSALIAResponseCodes", [Namespace]:="Enable")>  _
    Public Enum TALSALIAResponseCodes7
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        BadRequest = 0
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Success = 1
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        InmateNotFound2 = 2
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Forbidden = 3
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        DuplicateTransaction = 4
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        DefaultStatus = 5
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Failure = 6
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        DuplicateRequest = 7
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        FullFailure = 8
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        MissingInvalidField = 9
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        InmateUniqueAPIN = 10
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        ProductNotFound = 11
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        InmateNotFound = 12
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        FulfillmentRequestFailed = 13
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        OutletNotFound = 14
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        FacilityNotFound = 15
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        AmountOutOfRange = 16
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        UnknownServerError = 17
    End Enum
    
    ''' <summary>
    ''' This flags enum is in the same XML namespace as TALSALIAResponseCodes but has the contract
    ''' name RequestOptions, so the two do not collide. Values are single bits meant to be combined
    ''' with Or and tested with And, and the serializer writes a combined value as the list of
    ''' member names it contains.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    <System.Flags()>  _
    <System.Runtime.Serialization.DataContractAttribute(Name:="RequestOptions", [Namespace]:="http://tempuri.org/")>  _
    Public Enum RequestOptions
        
        ''' <summary>
        ''' None is 1, a set bit, not 0. None Or IncludePasscode gives 3, and (3 And None) is
        ''' nonzero, so testing for None with And succeeds even when IncludePasscode is also set. A
        ''' field that is never assigned holds 0, which matches no named member.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        None = 1
        
        ''' <summary>
        ''' IncludePasscode is the bit with value 2. (options And RequestOptions.IncludePasscode)
        ''' &lt;&gt; 0 tests it, giving True for 2 and 3 and False for 1.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        IncludePasscode = 2
    End Enum
    
End Namespace
