' Wraps a coin unit driven through HII_ library calls. open connects on a port, installs the
' payment callback, turns the unit's enable mode on and then inhibits all coins through Enabled.
' It then installs the rejection, fraud and flight-deck callbacks. Each callback turns the
' library's codes into a Stacked, Rejected, Fraud or FlightDeck event. Any nonzero HII_ return is
' an error, and DisplayHiiError turns it into an exception. Term closes the unit if it is still
' open and then terminates the library.
Imports System.Threading

Imports System.IO.Ports


Public Class hii
    Dim _HII_open As Boolean = False

    Dim nPort As Integer = 1
    Dim bSrcNode As Byte = &H22
    Dim bDestNode As Byte = &H1

    ''' <summary>
    ''' These delegates are held in fields, so each callback stays reachable for the life of this
    ''' object and not just for the install call.
    ''' </summary>
    Dim PaymentPointer As HII_PaymentAcceptedProc = AddressOf PaymentAcceptedProc
    Dim RejectPointer As HII_PaymentRejectedProc = AddressOf PaymentRejectedProc
    Dim FraudPointer As HII_FraudAttemptProc = AddressOf FraudAttemptProc
    Dim FlightDeckPointer As HII_FlightDeckStatusProc = AddressOf FlightDeckStatusProc


    Public Function init() As UInt32
        Return HII_Init()
    End Function

    Public Sub open(ByVal port As Integer)
        Dim retval As UInt32
        Dim nErrorState As Integer
        ' The port is stored even when the unit is already open, but then nothing else happens, so
        ' a second open on another port does not reconnect.
        nPort = port
        If _HII_open Then
            Exit Sub
        End If

        retval = HII_Open(nPort, bSrcNode, HII_OPEN_MULTITHREAD)

        If retval = HIIERR_NONE Then
            retval = HII_InstallPaymentAcceptedProc(PaymentPointer)
            If retval = HIIERR_NONE Then
                retval = HII_OperatingMode(bDestNode, HII_OPMODE_HIIENABLE_ON)
            End If
            ' Coins start inhibited. If that fails, enable mode is turned off and the connection
            ' is closed before the exception is rethrown, so _HII_open stays False.
            Try
                Enabled = False
            Catch
                HII_OperatingMode(bDestNode, HII_OPMODE_HIIENABLE_OFF)
                HII_Close()
                Throw
            End Try
            HII_InstallPaymentRejectedProc(RejectPointer)
            HII_InstallFraudAttemptProc(FraudPointer)
            HII_InstallFlightDeckStatusProc(FlightDeckPointer)
            _HII_open = True
        End If
        ' A nonzero UInt32 counts as True here, so any error code left from the open steps ends in
        ' an exception.
        If retval Then
            DisplayHiiError(retval, "Unable to open HII")
        End If
    End Sub

    Public Sub close()
        HII_OperatingMode(bDestNode, HII_OPMODE_HIIENABLE_OFF)
        Dim retval As UInt32 = HII_Close()
        ' If closing fails, the exception is thrown before _HII_open is cleared, so Term will call
        ' close again.
        If retval Then
            DisplayHiiError(retval, "Unable to close HII")
            Exit Sub
        End If
        _HII_open = False


    End Sub

    Public Function Term() As UInt32
        If _HII_open Then
            close()
        End If
        Return HII_Terminate()
    End Function


    ''' <summary>
    ''' This always throws. The message is the given text, the library's error text if one was
    ''' returned, and the numeric code.
    ''' </summary>
    Private Sub DisplayHiiError(ByVal uError As UInt32, ByVal lpszFormat As String)
        Dim szError As String

        HII_GetHIIFErrorText(uError, szError, 1024)
        If Not szError Is Nothing Then
            szError = lpszFormat & " " & szError & " " & uError.ToString
            Throw New Exception(szError)
        Else
            Throw New Exception(lpszFormat & " " & uError.ToString)
        End If

    End Sub

    ''' <summary>
    ''' These values are compared directly with the coin number the library reports. For example,
    ''' bNumber 4 becomes TenCent and &amp;H13 becomes OneCent.
    ''' </summary>
    Public Enum CoinDenominationsEnum
        OneCent = &H13
        FiveCent = &H3
        TenCent = &H4
        TwentyFiveCent = &H6
        FiftyCent = &H7
        HundredCent = &H8
        Token1 = 1
        Token2 = 2
        BadCoin = -1
    End Enum


    Public Function PaymentAcceptedProc(ByVal bSrcNode As Byte, _
                                        ByVal bNumber As Byte, _
                                        ByVal bType As Byte, _
                                        ByVal wValue As UInt16) As Boolean

        Dim denom As CoinDenominationsEnum

        If bType = HII_PAYMENT_COIN Then
            ' The byte is cast straight to the enum without a range check. Any payment that is not
            ' a coin is reported as BadCoin. The callback always returns True.
            denom = bNumber
            RaiseEvent Stacked(denom)
        Else
            denom = CoinDenominationsEnum.BadCoin
            RaiseEvent Stacked(denom)
        End If


        Return (True)
    End Function


    Public Function PaymentRejectedProc(ByVal bSrcNode As Byte, ByVal bReason As Byte, ByVal bSlugID As Byte) As Boolean

        Dim strReason As String
        ' Reason codes 0 to 13 map to fixed text. Any other code gives "Unknown".
        Select Case (bReason)
            Case 0
                strReason = "Known Slug"
            Case 1
                strReason = "Unknown Payment"
            Case 2
                strReason = "Fraud Attempt"
            Case 3
                strReason = "Strobe Error"
            Case 4
                strReason = "Master Inhibit"
            Case 5
                strReason = "Reserved"
            Case 6
                strReason = "Reserved"
            Case 7
                strReason = "Reserved"
            Case 8
                strReason = "Reserved"
            Case 9
                strReason = "Reserved"
            Case 10
                strReason = "Power Fail"
            Case 11
                strReason = "Software Inhibit"
            Case 12
                strReason = "Hardware Inhibit"
            Case 13
                strReason = "Commital Timeout"

            Case Else
                strReason = "Unknown"


        End Select
        RaiseEvent Rejected(strReason)
        Return (True)
    End Function


    Public Function FraudAttemptProc(ByVal bSrcNode As Byte, ByVal bCode As Byte) As Boolean
        RaiseEvent Fraud(bCode)
        Return (True)
    End Function


    Public Function FlightDeckStatusProc(ByVal bSrcNode As Byte, ByVal bStatus As Byte) As Boolean
        Dim strReason As String
        Select Case (bStatus)
            Case HII_FLIGHTDECK_CLOSED
                strReason = "Closed"
            Case HII_FLIGHTDECK_OPEN
                strReason = "Open"
            Case HII_FLIGHTDECK_COINJAM
                strReason = "Coin Jam"
            Case Else
                strReason = "Unknown"


        End Select

        RaiseEvent FlightDeck(strReason)
        Return (True)
    End Function

    Dim _Enabled As Boolean = False
    Public Property Enabled() As Boolean
        Get
            Return (_Enabled)
        End Get
        Set(ByVal Value As Boolean)
            Dim Mask As UInt16
            Dim nRetVal As UInt32


            ' Enabling waits 500 ms first. The follow-up calls run only while the previous call
            ' returned an error: if clearing the master inhibit fails, the inhibit status is
            ' updated with mask &H3, and if that also fails the unit is reinitialised.
            If Value Then
                Thread.Sleep(500)
                nRetVal = HII_OperatingMode(bDestNode, HII_OPMODE_INHIBITALL_OFF)
                If nRetVal Then
                    Mask = &H3

                    nRetVal = HII_UpdateInhibitStatus(bDestNode, 0, Mask)
                    If nRetVal Then
                        nRetVal = HII_ReInitialise(bDestNode, 0)
                    End If

                End If
            Else

                nRetVal = HII_OperatingMode(bDestNode, HII_OPMODE_INHIBITALL_ON)
                If nRetVal Then
                    nRetVal = HII_ReInitialise(bDestNode, 0)
                End If


            End If

            ' If the last call in the chain still failed, ConnectionLost is raised and an
            ' exception is thrown. _Enabled then keeps its old value.
            If nRetVal Then
                RaiseEvent ConnectionLost()
                DisplayHiiError(nRetVal, "Unable to enable/disable HII")
            End If

            _Enabled = Value
        End Set
    End Property

    Public Event Stacked(ByVal Denomination As CoinDenominationsEnum)
    Public Event Rejected(ByVal Reason As String)
    Public Event FlightDeck(ByVal Reason As String)
    Public Event Fraud(ByVal Reason As Byte)
    Public Event ConnectionLost()


End Class
