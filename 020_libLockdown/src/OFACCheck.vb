' Decides whether a depositor may fund an account by card by asking the remote kiosk service for a
' sanctions (OFAC) screening, and reports a pass or fail plus a message to show. OFACCheckPassed
' picks the path from DepositorGUID. With no GUID it registers a temporary account, and a failed
' creation whose error mentions OFAC is logged as a hit. With a GUID it screens the existing
' account. Both paths log the outcome and change StatusMessage only on failure, so StatusMessage
' carries the failure text only after OFACCheckPassed has returned False.
Imports System.ServiceModel


Public Class OFACCheck

    Private _DepositorGUID As Guid = Guid.Empty
    Private _FirstName As String = String.Empty
    Private _LastName As String = String.Empty
    Private _Details As DepositorDetails
    ''' <summary>
    ''' Starts as a fixed preamble. A hit, or a failed temporary account, appends the next-step
    ''' instructions to it, while a service failure on the existing-account path replaces it
    ''' outright.
    ''' </summary>
    Private _StatusMessage As String = "We’re sorry.  Due to rules from the U.S. Department of the Treasury, all names of individuals wishing to deposit funds using a credit or debit card must be passed through the Office of Foreign Asset Control system.  A portion of the name has been matched with someone on their no trade list.  To allow us to verify identity and open the account for transactions, please follow the instructions provided:  " & vbCrLf & vbCrLf
    ''' <summary>
    ''' Each instance gets its own service proxy from ServiceWrappers when constructed, before
    ''' either constructor body runs.
    ''' </summary>
    Private _SVC As IAlvoZaKioskSVC = ServiceWrappers.GetAlvoZaKioskSVC()

    Public Property DepositorGUID() As Guid
        Get
            Return _DepositorGUID
        End Get
        Set(ByVal value As Guid)
            _DepositorGUID = value
        End Set
    End Property
    Public Property FirstName() As String
        Get
            Return _FirstName
        End Get
        Set(ByVal value As String)
            _FirstName = value
        End Set
    End Property
    Public Property LastName() As String
        Get
            Return _LastName
        End Get
        Set(ByVal value As String)
            _LastName = value
        End Set
    End Property
    Public Property Details() As DepositorDetails
        Get
            Return _Details
        End Get
        Set(ByVal value As DepositorDetails)
            _Details = value
        End Set
    End Property
    Public ReadOnly Property StatusMessage() As String
        Get
            Return _StatusMessage
        End Get
    End Property

    ''' <summary>
    ''' Leaves DepositorGUID as Guid.Empty, which sends OFACCheckPassed down the temporary-account
    ''' path; DepositorDetails must not be Nothing because that path reads ZIP, SSN, DOB and phone
    ''' from it.
    ''' </summary>
    Public Sub New(ByVal FirstName As String, ByVal LastName As String, ByVal DepositorDetails As DepositorDetails)
        _FirstName = FirstName
        _LastName = LastName
        _Details = DepositorDetails
    End Sub

    Public Sub New(ByVal FirstName As String, ByVal LastName As String, ByVal DepositorDetails As DepositorDetails, ByVal DepositorGUID As Guid)
        _DepositorGUID = DepositorGUID
        _FirstName = FirstName
        _LastName = LastName
        _Details = DepositorDetails
    End Sub

    ''' <summary>
    ''' True only when the depositor may proceed: for a new depositor that means the temporary
    ''' account was created, for an existing one that the screening ran and found no hit.
    ''' </summary>
    Public Function OFACCheckPassed() As Boolean
        If _DepositorGUID = Guid.Empty Then
            Return TemporaryAccountCheck()
        Else
            Return ExistingAccountCheck()
        End If
    End Function

    Private Function TemporaryAccountCheck() As Boolean

        Dim importedraccount As New libLockdown.AlvoZaKioskSVC.WSTemporaryAccount
        importedraccount.ZIP = _Details.ZIP
        importedraccount.SSN = _Details.SSN
        importedraccount.Birthday = _Details.DOB
        importedraccount.PhoneNumber = _Details.PhoneNumber
        importedraccount.FirstName = _FirstName
        importedraccount.LastName = _LastName
        ' Only the name, ZIP, SSN, birthday and phone are sent; address, email, middle name and
        ' suffix go as empty strings.
        importedraccount.City = String.Empty
        importedraccount.Email = String.Empty
        importedraccount.MiddleName = String.Empty
        importedraccount.State = String.Empty
        importedraccount.Street = String.Empty
        importedraccount.Suffix = String.Empty

        Dim resp As libLockdown.AlvoZaKioskSVC.CreateTemporaryAccountResponse
        resp = _SVC.CreateTemporaryAccount(Globals.GlobalSettings.UserOptions.AlvoZaKioskServiceToken(""), importedraccount)

        ' Any refusal ends with the same self-registration instructions; the error text only
        ' decides whether it is logged as an OFAC hit (information) or as a plain failure (error).
        If Not resp.Success Then
            If resp.ErrorMessage.Contains("OFAC") Then
                modMisc.EventLogEntry(Me.GetType, "OFAC Hit Detected for temp user " & _FirstName & " " & _LastName & "(" & resp.AccountGuid.ToString() & ")", EventLogType.Information)
            Else
                modMisc.EventLogEntry(Me.GetType, "Failed to create temp account for " & _FirstName & " " & _LastName, EventLogType.Error)
            End If
            _StatusMessage &= "Please instruct the depositor to visit our website, kioskdeposits.example, and register for an account."
        End If

        Return resp.Success
    End Function
    ''' <summary>
    ''' Passing needs both a Success response code and Hit = False; an unsuccessful call counts as
    ''' failing, never as clean, so a service outage blocks the deposit rather than letting it
    ''' through.
    ''' </summary>
    Private Function ExistingAccountCheck() As Boolean
        Dim OFACSuccess As Boolean = False
        Dim OFACClean As Boolean = False
        Dim BypassOFACCheackFlag As Boolean = False

        'OFAC check
        Dim resp As libLockdown.AlvoZaKioskSVC.OfacCheckAccountResponse = _
           _SVC.OFACCheckAccount(Globals.GlobalSettings.UserOptions.AlvoZaKioskServiceToken(""), _DepositorGUID)

        If resp.ResponseCode = libLockdown.AlvoZaKioskSVC.OfacCheckAccountResponse.ResponseCodes.Success Then
            OFACSuccess = True
            If resp.Hit = False Then OFACClean = True
        End If

        If OFACSuccess = False Then
            EventLog.WriteEntry("Lockdown", "Could not perform OFAC check for Entity: " & _DepositorGUID.ToString, EventLogEntryType.Error)
            ' Replaces rather than appends, because the preamble about a name match does not apply
            ' when no screening took place.
            _StatusMessage = "The resident OFAC check could not be completed.  Please wait a few minutes and try again." & vbCrLf & vbCrLf & "Sorry for the inconvenience, the card has not been charged."
        ElseIf OFACClean = False Then
            EventLog.WriteEntry("Lockdown", "OFAC Hit Detected for user GUID " & _DepositorGUID.ToString, EventLogEntryType.Information)
            _StatusMessage &= "Please contact LanlaLin, Inc. with the inmate’s valid driver’s license or other state or federal government issued photo ID information so that our OFAC staff can open his/her account for credit/debit card transactions.  Hours:  M-F, 8am to 5pm Central Time."
        Else
            BypassOFACCheackFlag = True
        End If

        Return BypassOFACCheackFlag
    End Function

End Class
