' Simulates the Lattice debit-time web service for tests by implementing ILatticeDebitTimeService
' over the resident records and balances that DebitTimeUnitTest holds. Each PIN method takes the
' record key from DocID or from the PIN id, depending on PhoneLatticeExportIDType. It then reads
' or writes a LatticeDebitTimeResident under that key. Balances live in two places: the Balance on
' the resident record, and a separate store read by GetInmateBalance. LatticeUpdatePinDebitBalance
' adds to both, while the lookup methods report only the separate store. FailPurchaseAndRefunds
' and a user option let tests make the balance update throw or skip its changes.
Imports libLockdown.UnitTest
Public Class LatticeDebitTimeMock

    Implements ILatticeDebitTimeService, IDebitTimeMock

    ''' <summary>
    ''' When True, LatticeUpdatePinDebitBalance throws before changing any balance; the PIN methods
    ''' ignore this flag.
    ''' </summary>
    Public Property FailPurchaseAndRefunds As Boolean Implements IDebitTimeMock.FailPurchaseAndRefunds
    Public Property ExpectedDebitTimeResult As modMisc.DebitTimeResultEnum Implements IDebitTimeMock.ExpectedDebitTimeResult
    ''' <summary>
    ''' Raised only from LatticeUpdatePinDebitBalance, with the modified amount divided by 100.
    ''' </summary>
    Public Event DebitTimePurchased As IDebitTimeMock.DebitTimePurchasedEventHandler Implements IDebitTimeMock.DebitTimePurchased

    Public Function LatticeAddPin(SecurityToken As String, Endpoint As String, SiteID As String, KeyField As String, PinID As String, DocID As String, Pin2 As String, Name As String, Balance As String, ActivationDate As String, TMClass As String, RecLevel As String, Active As String, CallsPerInterval As String, SpeakerVerificationRequired As String, RadioFrequencyID As String, PinClass As String, AllowedNumbersOnly As String) As LatticeDebitTimeProxy.PinInfoResult Implements ILatticeDebitTimeService.LatticeAddPin
        Dim ws As New LatticeDebitTimeProxy.PinInfoResult

        Dim ID As String
        ' With the DOCID export option the record is keyed by DocID, otherwise by PinID. The
        ' lookup methods make the same choice, so a lookup finds what this call adds only while
        ' the option stays unchanged.
        If GlobalSettings.UserOptions.PhoneLatticeExportIDType() = LatticeDebitTimeIO.IdFields.DOCID Then
            ID = DocID
        Else 'PINID
            ID = PinID
        End If
        ' DirectCast yields Nothing when no record is stored, and throws InvalidCastException if a
        ' resident of another type is stored under the same ID.
        Dim Inmate = DirectCast(DebitTimeUnitTest.GetInmateInformation(ID), LatticeDebitTimeResident)
        ' An existing record is updated in place and stored again, so fields not set here, such as
        ' Restrictions, keep their earlier values.
        If IsNothing(Inmate) Then Inmate = New LatticeDebitTimeResident
        Inmate.ResidentID = ID
        ' The string arguments are converted with CInt, CBool and CLng, which throw on text they
        ' cannot parse, for example a Pin2 of "12a" or an Active of "yes".
        Inmate.PIN = CInt(Pin2)
        Inmate.IsActive = CBool(Active)
        Inmate.FullName = Name
        ' This sets only the record's Balance; the store that LatticeGetPinInfo and
        ' LatticeGetPinDebitBalance read is not touched.
        Inmate.Balance = CLng(Balance)
        DebitTimeUnitTest.AddInmateInformation(ID, Inmate)

        ' Status is always True here; a bad argument surfaces as a conversion exception rather
        ' than as a False status.
        ws.Status = True

        Return ws
    End Function

    Public Function LatticeAddPin2(SecurityToken As String, Endpoint As String, SiteID As String, KeyField As String, PinID As String, DocID As String, Pin2 As String, Name As String, Balance As String, ActivationDate As String, TMClass As String, RecLevel As String, Active As String, CallsPerInterval As String, SpeakerVerificationRequired As String, RadioFrequencyID As String, PinClass As String, AllowedNumbersOnly As String, Birthday As String) As LatticeDebitTimeProxy.PinInfoResultII Implements ILatticeDebitTimeService.LatticeAddPin2
        ' ws is returned without being assigned, so the caller gets the type's default value and
        ' no record is written.
        Dim ws As LatticeDebitTimeProxy.PinInfoResultII

        Return ws
    End Function

    Public Function LatticeChangePin(SecurityToken As String, Endpoint As String, SiteID As String, NewPin As String, OldPin As String) As LatticeDebitTimeProxy.PinInfoResult Implements ILatticeDebitTimeService.LatticeChangePin
        Dim ws As New LatticeDebitTimeProxy.PinInfoResult

        ' No record is looked up or changed; the call only reports success.
        ws.Status = True

        Return ws
    End Function

    Public Function LatticeGetPinInfo(SecurityToken As String, Endpoint As String, SiteID As String, ApinID As String, DocID As String) As LatticeDebitTimeProxy.PinInfoResult Implements ILatticeDebitTimeService.LatticeGetPinInfo
        Dim ws As New LatticeDebitTimeProxy.PinInfoResult

        Dim ID As String
        If GlobalSettings.UserOptions.PhoneLatticeExportIDType() = LatticeDebitTimeIO.IdFields.DOCID Then
            ID = DocID
        Else 'PINID
            ID = ApinID
        End If

        ' Status is True even when no record exists. PinFound carries that result, while Balance
        ' comes from the separate balance store, not from the record.
        ws.Status = True
        ws.Balance = CStr(UnitTest.DebitTimeUnitTest.GetInmateBalance(ID))
        Dim Inmate = DirectCast(DebitTimeUnitTest.GetInmateInformation(ID), LatticeDebitTimeResident)
        ws.PinFound = (Not IsNothing(Inmate))

        Return ws
    End Function

    Public Function LatticeGetPinInfo2(SecurityToken As String, Endpoint As String, SiteID As String, ApinID As String, DocID As String) As LatticeDebitTimeProxy.PinInfoResultII Implements ILatticeDebitTimeService.LatticeGetPinInfo2
        Dim ws As LatticeDebitTimeProxy.PinInfoResultII

        Return ws
    End Function

    Public Function LatticeUpdatePin(SecurityToken As String, Endpoint As String, SiteID As String, KeyField As String, PinID As String, DocID As String, Pin2 As String, Name As String, ActivationDate As String, TMClass As String, RecLevel As String, Active As String, CallsPerInterval As String, SpeakerVerificationRequired As String, SpeakerVerificationStatus As String, RadioFrequencyID As String, PinClass As String, AllowedNumbersOnly As String) As LatticeDebitTimeProxy.PinInfoResult Implements ILatticeDebitTimeService.LatticeUpdatePin
        Dim ws As New LatticeDebitTimeProxy.PinInfoResult

        Dim ID As String
        If GlobalSettings.UserOptions.PhoneLatticeExportIDType() = LatticeDebitTimeIO.IdFields.DOCID Then
            ID = DocID
        Else 'PINID
            ID = PinID
        End If
        Dim Inmate = DirectCast(DebitTimeUnitTest.GetInmateInformation(ID), LatticeDebitTimeResident)
        ' Unlike LatticeAddPin, neither ResidentID nor Balance is set, so a record created here
        ' keeps an empty ResidentID and a Balance of 0.
        If IsNothing(Inmate) Then Inmate = New LatticeDebitTimeResident
        Inmate.PIN = CInt(Pin2)
        Inmate.IsActive = CBool(Active)
        Inmate.FullName = Name
        DebitTimeUnitTest.AddInmateInformation(ID, Inmate)

        ws.Status = True
        ' PinFound is reported True even when the record was only just created above.
        ws.PinFound = True

        Return ws
    End Function

    Public Function LatticeUpdatePin2(SecurityToken As String, Endpoint As String, SiteID As String, KeyField As String, PinID As String, DocID As String, Pin2 As String, Name As String, ActivationDate As String, TMClass As String, RecLevel As String, Active As String, CallsPerInterval As String, SpeakerVerificationRequired As String, SpeakerVerificationStatus As String, RadioFrequencyID As String, PinClass As String, AllowedNumbersOnly As String, Birthday As String) As LatticeDebitTimeProxy.PinInfoResultII Implements ILatticeDebitTimeService.LatticeUpdatePin2
        Dim ws As LatticeDebitTimeProxy.PinInfoResultII

        Return ws
    End Function

    Public Function LatticeGetPinDebitBalance(SecurityToken As String, Endpoint As String, SiteID As String, ApinID As String, DocID As String) As LatticeDebitTimeProxy.PinDebitInfoResult Implements ILatticeDebitTimeService.LatticeGetPinDebitBalance
        Dim ws As New LatticeDebitTimeProxy.PinDebitInfoResult

        Dim ID As String
        If GlobalSettings.UserOptions.PhoneLatticeExportIDType() = LatticeDebitTimeIO.IdFields.DOCID Then
            ID = DocID
        Else 'PINID
            ID = ApinID
        End If

        ws.Status = True
        ws.Balance = CStr(UnitTest.DebitTimeUnitTest.GetInmateBalance(ID))

        Return ws
    End Function

    Public Function LatticeUpdatePinDebitBalance(SecurityTOken As String, Endpoint As String, SiteID As String, Apin As String, DocID As String, TransactionID As String, SenderID As String, TransDate As String, TransTime As String, PayType As String, ModifyBalance As String, POA As String, Notes As String) As LatticeDebitTimeProxy.PinDebitInfoResult Implements ILatticeDebitTimeService.LatticeUpdatePinDebitBalance
        Dim ws As New LatticeDebitTimeProxy.PinDebitInfoResult

        ws.Status = True

        ' The throw happens before either balance store changes and before the event is raised, so
        ' a forced failure leaves all state as it was.
        If _FailPurchaseAndRefunds Then Throw New Exception("Test Exception Thrown by Fail Refunds setting")

        ' With the force-error option on, the call still returns Status True but changes neither
        ' balance and raises no event.
        If GlobalSettings.UserOptions.LatticeRefundBalanceDifferenceTestingForceError() Then
        Else
            Dim ID As String
            If GlobalSettings.UserOptions.PhoneLatticeExportIDType() = LatticeDebitTimeIO.IdFields.DOCID Then
                ID = DocID
            Else 'PINID
                ID = Apin
            End If
            Dim Inmate = DirectCast(DebitTimeUnitTest.GetInmateInformation(ID), LatticeDebitTimeResident)
            If IsNothing(Inmate) Then Inmate = New LatticeDebitTimeResident
            ' The record and the separate store both get ModifyBalance added. For "250", the
            ' record gains 250, the store gains 250, and the event reports 2.5.
            Inmate.Balance += CDbl(ModifyBalance)
            DebitTimeUnitTest.AddInmateInformation(ID, Inmate)

            RaiseEvent DebitTimePurchased(CDbl(ModifyBalance) / 100)
            UnitTest.DebitTimeUnitTest.AddInmateBalance(ID, CLng(ModifyBalance))
        End If

        Return ws
    End Function

    ''' <summary>
    ''' Resident record stored by the PIN methods. Every field starts at a non-null default, so a
    ''' record created by LatticeUpdatePin or by the balance update can be used without further
    ''' setup.
    ''' </summary>
    Public Class LatticeDebitTimeResident
        Implements IDebitTimeResident

        Public Property IsActive As Boolean = False Implements IDebitTimeResident.IsActive
        Public Property ResidentID As String = String.Empty Implements IDebitTimeResident.ResidentID
        Public Property FullName As String = String.Empty Implements IDebitTimeResident.FullName
        Public Property FirstName As String = String.Empty Implements IDebitTimeResident.FirstName
        Public Property MiddleName As String = String.Empty Implements IDebitTimeResident.MiddleName
        Public Property LastName As String = String.Empty Implements IDebitTimeResident.LastName
        Public Property Location1 As String = String.Empty Implements IDebitTimeResident.Location1
        Public Property Location2 As String = String.Empty Implements IDebitTimeResident.Location2
        Public Property Location3 As String = String.Empty Implements IDebitTimeResident.Location3
        Public Property Location4 As String = String.Empty Implements IDebitTimeResident.Location4
        Public Property PIN As Integer = 0 Implements IDebitTimeResident.PIN
        ''' <summary>
        ''' Nullable, but it defaults to 0, so the += in LatticeUpdatePinDebitBalance starts from
        ''' zero rather than from Nothing.
        ''' </summary>
        Public Property Balance As System.Nullable(Of Long) = 0 Implements IDebitTimeResident.Balance
        Public Property Restrictions As List(Of String) = New List(Of String)() Implements IDebitTimeResident.Restrictions
    End Class
End Class
