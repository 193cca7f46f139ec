' Gives names to the positions of fields in a split request string, one enum per request format,
' and to the numeric result codes that go back with verify and bill requests. Each format enum
' gives destination, source and command the same positions 1–3, and the fields specific to that
' request follow from position 4. Code in this class can then index a split request by name
' instead of by a bare number. RequestEventArgs carries one unsplit request string.
Imports libLockdown
Imports clDatabase
Imports Diagnostics
Partial Public Class RequestFiller
    ''' <summary>
    ''' Field positions in a split request. Positions 1–3 (destination, source, command) are shared
    ''' by every format, and most formats also put the token at 0.
    ''' </summary>
    Private Enum VerifyResidentFormat
        ''' <summary>
        ''' Unlike the other format enums, this one names nothing at position 0.
        ''' </summary>
        Destination = 1
        Source = 2
        Command = 3
        ResidentID = 4
        CardNumber = 5
        CardBalance = 6
    End Enum

    ''' <summary>
    ''' Positions 0–43 give 44 fields. Renumbering one member moves every field read after it.
    ''' </summary>
    Private Enum SendATMTransactionsFormat
        ''' <summary>
        ''' The highest value is BondsToPay at 43, so a split request needs a length of 44 before
        ''' that field can be read.
        ''' </summary>
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ATMReceiptNumber = 4
        TransactionType = 5
        AmountInmateReceives = 6
        FeeAmount = 7
        OtherFee = 8
        Qty1 = 9
        Qty5 = 10
        Qty10 = 11
        Qty20 = 12
        Qty50 = 13
        Qty100 = 14
        QtyCredit = 15
        DatePosted = 16
        Depositor = 17
        DepositComment = 18
        GiftCardNumber = 19
        CCNumber = 20
        CCExpiration = 21
        CCAuthorization = 22
        CCLocation = 23
        ResidentID = 24
        ResidentInternalID = 25
        ATMCode = 26
        GUID = 27
        IsExported = 28
        PhoneAccount = 29
        DepositorFirstName = 30
        DepositorLastName = 31
        DepositorAddress = 32
        DepositorAddress2 = 33
        DepositorCity = 34
        DepositorState = 35
        DepositorZIP = 36
        LastExportError = 37
        PhoneProviderID = 38
        DepositorPhone = 39
        CCTransactionID = 40
        DLNumber = 41
        DOB = 42
        BondsToPay = 43
    End Enum

    ''' <summary>
    ''' FundID is at 8, so a split bill request needs at least nine fields to reach it.
    ''' </summary>
    Private Enum WorkflowBillFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentGUID = 4
        Amount = 5
        Comment = 6
        BillGuid = 7
        FundID = 8

    End Enum

    ''' <summary>
    ''' Explicit result codes 0–6. Keep the numbers fixed when adding members.
    ''' </summary>
    Private Enum VerifyResidentTypes
        ''' <summary>
        ''' DoesNotExist is 0, which is also the value an unassigned variable of this enum type
        ''' starts with.
        ''' </summary>
        DoesNotExist = 0
        Exists = 1
        NeedsPassword = 2
        AccountClosed = 3
        ExistsWithCard = 4
        CardMisMatch = 5
        CardNotAssigned = 6

    End Enum

    Private Enum TriggerXMLUploadFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        Type = 4
    End Enum

    Private Enum VendProductFormat
        Token = 0
        Destinaton = 1
        Source = 2
        Command = 3
        ResidentGUID = 4
        MachineGUID = 5
        ProductCode = 6
        Quantity = 7
    End Enum

    ''' <summary>
    ''' This matches VendProductFormat through ProductCode at 6. Position 7 holds VendSuccess where
    ''' the vend request holds Quantity.
    ''' </summary>
    Private Enum VendCompleteFormat
        Token = 0
        Destinaton = 1
        Source = 2
        Command = 3
        ResidentGUID = 4
        MachineGUID = 5
        ProductCode = 6
        VendSuccess = 7
    End Enum

    ''' <summary>
    ''' Unlike the other verify format, this one carries a Password at 5 and a Result at 6.
    ''' </summary>
    Private Enum ValidateResidentFormat
        Token = 0
        Destinaton = 1
        Source = 2
        Command = 3
        ResidentID = 4
        Password = 5
        Result = 6
    End Enum
    ''' <summary>
    ''' This enum is Public, unlike the format enums above it, so code outside the class can reach
    ''' it as RequestFiller.VerifyOfficerUserCodeFormat.
    ''' </summary>
    Public Enum VerifyOfficerUserCodeFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        UserCode = 4
    End Enum
    ''' <summary>
    ''' Result codes 0–2 for a workflow bill.
    ''' </summary>
    Public Enum WorkflowBillResultCodes
        ''' <summary>
        ''' Success is 0, the value an unassigned result of this type starts with.
        ''' </summary>
        Success = 0
        Failure = 1
        InsufficientBalance = 2
    End Enum
    Public Enum SendIndigentChoiceFormat
        Token = 0
        Destination = 1
        Source = 2
        Command = 3
        ResidentGUID = 4
        Choice = 5
        ChoiceDate = 6
        EffectiveDate = 7
    End Enum
End Class

''' <summary>
''' Carries one raw request string, read-only after construction.
''' </summary>
Public Class RequestEventArgs

    ''' <summary>
    ''' Only the constructor sets this field. The property has no setter.
    ''' </summary>
    Private _Request As String
    ReadOnly Property Request As String
        Get
            Return _Request
        End Get
    End Property

    ''' <summary>
    ''' The string is stored as given, with no check, so Nothing is kept as Nothing.
    ''' </summary>
    Sub New(ByVal Request As String)
        _Request = Request
    End Sub
End Class
