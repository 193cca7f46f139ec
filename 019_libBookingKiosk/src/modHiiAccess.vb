''' <summary>
''' Exposes the HiiF.dll interface to .NET as constants for status codes and message field values,
''' one Declare per native export, and a delegate type plus an Install function for each callback
''' the DLL can raise. Outgoing messages go through the send and reply entry points, each addressed
''' by a node byte and returning a UInt32 status that matches HIIERR_NONE (0) on success or one of
''' the HIIERR_ codes otherwise. Incoming messages arrive on the delegates passed to the Install
''' functions, and the request-style callbacks pair with the Reply entry points that answer them.
''' Three polling exports are re-exposed through thin wrappers that take and ignore an Object
''' argument. The module holds no fields, so any link or polling state is kept on the native side.
''' </summary>
Public Module modHiiAccess
#Region "General Returned Error Values"
 
    ' General Returned Error Values
 
    Public Const HIIERR_NONE As Short = 0                              ' Completed OK
    ''' <summary>
    ''' General errors occupy the 100 range, while link errors below occupy the 200 range, so the
    ''' hundreds digit of a returned code separates argument, memory and setup faults from transport
    ''' faults. The constants are Short but the entry points return UInt32, so comparisons widen the
    ''' constant.
    ''' </summary>
    Public Const HIIERR_INTERNAL As Short = 100           ' An internal error has occured
    Public Const HIIERR_UNABLETOINITIALISE As Short = 101          ' Unable to initialise DLL
    Public Const HIIERR_NOTINITIALISED As Short = 102        ' Function called before initialisation
    Public Const HIIERR_INVALIDPARAMETER As Short = 103              ' An invalid parameter was passed to the function
    ''' <summary>
    ''' Returned by calls that need the DLL to allocate, so it can appear on any entry point and not
    ''' only on the open or init calls.
    ''' </summary>
    Public Const HIIERR_OUTOFMEMORY As Short = 104     ' Dll could not allocate a block of memory
    ''' <summary>
    ''' Relevant to entry points that take a capacity, such as dwMaxLen on HII_SendErrorStatus or
    ''' nMaxCount on HII_GetHIIFErrorText, when the supplied buffer is smaller than the data to be
    ''' copied.
    ''' </summary>
    Public Const HIIERR_BUFFEROVERFLOW As Short = 105            ' Buffer to copy data to too small
#End Region
#Region "HII Link Related Errors"
 
    ' HII Link Related Errors
 
    Public Const HIIERR_NODRIVER As Short = 200           ' Unable to open HII link driver
    ''' <summary>
    ''' Link errors from 200 to 203 concern opening the driver and the link itself, while 204 to 211
    ''' concern the port and the exchange of individual messages once the link is up.
    ''' </summary>
    Public Const HIIERR_DRIVERERROR As Short = 201       ' Error occured when opening HII link driver
    Public Const HIIERR_NOTOPEN As Short = 202                    ' Link has not been opened
    Public Const HIIERR_ALREADYOPEN As Short = 203              ' Link is already open
    Public Const HIIERR_NOPORT As Short = 204                ' Unable to open specified port
    Public Const HIIERR_LOSTPORT As Short = 205               ' Link has gone down
    Public Const HIIERR_LINKFAILED As Short = 206                   ' Link failure
    ''' <summary>
    ''' Used for a transmission that got no answer, as opposed to 208 (an answer that could not be
    ''' used) and 209 (an explicit NACK), so callers can tell silence from refusal.
    ''' </summary>
    Public Const HIIERR_NOREPLY As Short = 207                 ' No reply to last transmission
    Public Const HIIERR_INVALIDREPLY As Short = 208              ' Invalid reply to last transmission
    Public Const HIIERR_NACKREPLY As Short = 209                ' NACK received instead of expected message
    Public Const HIIERR_MSGNOTEXPECTED As Short = 210            ' Unexpected message has been recieved
    Public Const HIIERR_NOTPOLLING As Short = 211      ' Polling needs to be enabled before using HII_ResetPollNodes
#End Region
#Region "HII Defines"

 
    ' Values for the dwFlags parameter of HII_Open
 
    Public Const HII_OPEN_DLLOOPBACK As Long = &H1
    ''' <summary>
    ''' The open flags are single bits (&amp;H1, &amp;H2 and so on), so several are combined with Or
    ''' into the dwFlags argument of HII_Open; for example loopback plus 19200 baud is &amp;H1 Or
    ''' &amp;H2 = &amp;H3. They are declared As Long but fit easily in the UInt32 parameter.
    ''' </summary>
    Public Const HII_OPEN_19200BAUD As Long = &H2
 
    ' Experimental options
    Public Const HII_OPEN_MULTITHREAD As Long = &H4
    ''' <summary>
    ''' The experimental flags continue the same bit sequence (&amp;H4, &amp;H8, &amp;H10), so none
    ''' overlaps the first two and any mix of the five stays below &amp;H20.
    ''' </summary>
    Public Const HII_OPEN_NOAUTOACK As Long = &H8
    Public Const HII_OPEN_TXECHO As Long = &H10
 
    ' Maximum number of payment types contained in HII_SendPaymentType message
    Public Const HII_PAYMENTS_PER_PAGE As Short = 16
 
    ' Types for value parameter to HII_SendPaymentType message (used to
    ' determine if tokens/slug has been accepted also)
    Public Const HII_PAYMENT_COIN As Short = 0
    ''' <summary>
    ''' Payment type codes 0 to 4 are small enough for the Byte elements of the bTypes arrays and
    ''' the bType parameters used by the payment messages and their callbacks.
    ''' </summary>
    Public Const HII_PAYMENT_VALUETOKEN As Short = 1
    Public Const HII_PAYMENT_VENDTOKEN As Short = 2
    Public Const HII_PAYMENT_KNOWNSLUG As Short = 3
    Public Const HII_PAYMENT_NOTE As Short = 4
 
    ' Flight deck states
    Public Const HII_FLIGHTDECK_CLOSED As Short = 0
    ''' <summary>
    ''' Flight deck states are plain values rather than bits, so a status byte holds exactly one of
    ''' 0, 1 or 2 and is compared with equality, not masked.
    ''' </summary>
    Public Const HII_FLIGHTDECK_OPEN As Short = 1
    Public Const HII_FLIGHTDECK_COINJAM As Short = 2
 
    ' Coin set swap status
    Public Const HII_COINSETSWAP_SUCCESS As Long = &H0
    ''' <summary>
    ''' Swap results sit in a Byte status field; &amp;H81 and &amp;H83 are 129 and 131, within Byte
    ''' range, and success is the only value with the high bit clear.
    ''' </summary>
    Public Const HII_COINSETSWAP_FAILURE As Long = &H81
    Public Const HII_COINSETSWAP_NOTAVAILABLE As Long = &H83
 
    ' Hopper status
    Public Const HII_HOPPER_PAYINGOUT As Long = 1
    ''' <summary>
    ''' Hopper status values are distinct powers of two from 1 to 128, so all eight fit in the
    ''' single bStatus byte of HII_HopperStatus and combine with Or; a jammed hopper that is also
    ''' low on coins reports 4 Or 8 = 12, and each condition is tested with And.
    ''' </summary>
    Public Const HII_HOPPER_STOPPED As Long = 2
    Public Const HII_HOPPER_JAMMED As Long = 4
    Public Const HII_HOPPER_LOWCOINLEVEL As Long = 8
    Public Const HII_HOPPER_PAYOUTTIMEOUT As Long = 16
    Public Const HII_HOPPER_SENSORDEFECT As Long = 32
    Public Const HII_HOPPER_HASRESET As Long = 64
    Public Const HII_HOPPER_EEPROMERROR As Long = 128
 
    ' Keypad types
    Public Const HII_KEYPAD_ERIC As Short = 0
    ''' <summary>
    ''' Keypad types are the values carried in the bType byte of HII_SendKeypadTypeRequiredReply and
    ''' read back through lpbType by HII_SendKeypadTypeRequired.
    ''' </summary>
    Public Const HII_KEYPAD_ASCII As Short = 1
 
    ' Operating modes
    Public Const HII_OPMODE_INHIBITALL_ON As Long = &H8F
    ''' <summary>
    ''' Each operating mode has an ON and OFF code that differ only in bit &amp;H80: the low nibble
    ''' picks the mode and the high bit turns it on, so INHIBITALL_ON &amp;H8F is &amp;H80 Or
    ''' &amp;HF and INHIBITALL_OFF is &amp;HF. All codes fit the bMode byte of HII_OperatingMode.
    ''' </summary>
    Public Const HII_OPMODE_INHIBITALL_OFF As Long = &HF
 
    Public Const HII_OPMODE_HIIENABLE_ON As Long = &H8E
    Public Const HII_OPMODE_HIIENABLE_OFF As Long = &HE
 
    ''' <summary>
    ''' Same pattern as above, with the low nibble &amp;HD selecting system stop; &amp;H8D And
    ''' &amp;H7F gives back &amp;HD, the matching OFF code.
    ''' </summary>
    Public Const HII_OPMODE_SYSTEMSTOP_ON As Long = &H8D
    Public Const HII_OPMODE_SYSTEMSTOP_OFF As Long = &HD
 
    Public Const HII_OPMODE_INHIBITSELFTEST_ON As Long = &H8C
    Public Const HII_OPMODE_INHIBITSELFTEST_OFF As Long = &HC
 
    ''' <summary>
    ''' Accept-all uses low nibble &amp;HA; stripping the &amp;H80 bit from any ON code always
    ''' yields its paired OFF code in this table.
    ''' </summary>
    Public Const HII_OPMODE_ACCEPTALL_ON As Long = &H8A
    Public Const HII_OPMODE_ACCEPTALL_OFF As Long = &HA
 
    Public Const HII_OPMODE_CALIBRATIONTEST_ON As Long = &H89
    Public Const HII_OPMODE_CALIBRATIONTEST_OFF As Long = &H9
 
    ''' <summary>
    ''' Coin measurement OFF is &amp;H8, which is the same number as HII_TEACHMODE_SLUG's double and
    ''' as HII_HOPPER_LOWCOINLEVEL, so these constants are only meaningful in the parameter they
    ''' belong to.
    ''' </summary>
    Public Const HII_OPMODE_COINMEASUREMENT_ON As Long = &H88
    Public Const HII_OPMODE_COINMEASUREMENT_OFF As Long = &H8
 
    Public Const HII_OPMODE_EXACTCHANGE_ON As Long = &H87
    Public Const HII_OPMODE_EXACTCHANGE_OFF As Long = &H7
 
    Public Const HII_OPMODE_NORMALISEDFEATURE_ON As Long = &H86
    Public Const HII_OPMODE_NORMALISEDFEATURE_OFF As Long = &H6
 
    ''' <summary>
    ''' Second host uses low nibble &amp;H5, giving &amp;H85 to switch it on and &amp;H5 to switch
    ''' it off.
    ''' </summary>
    Public Const HII_OPMODE_SECONDHOST_ON As Long = &H85
    Public Const HII_OPMODE_SECONDHOST_OFF As Long = &H5
 
    ''' <summary>
    ''' Manufacturing mode has the lowest nibble in the table, &amp;H4, so the ON codes run from
    ''' &amp;H84 up to &amp;H8F.
    ''' </summary>
    Public Const HII_OPMODE_MANUFACTURING_ON As Long = &H84
    Public Const HII_OPMODE_MANUFACTURING_OFF As Long = &H4
 
    ' Teach modes
    Public Const HII_TEACHMODE_CLEAR As Long = 0
    ''' <summary>
    ''' Teach modes are passed as the bMode byte of HII_TeachMode and received by HII_TeachModeProc;
    ''' 0 clears, and the other two are separate even values rather than bits meant to be combined.
    ''' </summary>
    Public Const HII_TEACHMODE_VENDTOKEN As Long = 2
    Public Const HII_TEACHMODE_SLUG As Long = 4
 
    ' Product configuration items
    Public Const HII_CONFIG_PRODUCTCODE As Long = 0
    ''' <summary>
    ''' Configuration item numbers are the bType byte of HII_SendProductConfiguration and its Reply,
    ''' and each item's value travels as a single UInt32 (lpdwData or dwData), so every item here
    ''' must fit 32 bits.
    ''' </summary>
    Public Const HII_CONFIG_PRODUCTTYPE As Long = 1
    Public Const HII_CONFIG_PAYMENTSETCODE As Long = 2
    Public Const HII_CONFIG_EEPROMVERSION As Long = 3
    Public Const HII_CONFIG_SOFTWAREVERSION As Long = 4
    Public Const HII_CONFIG_FEMCODE As Long = 5
    ''' <summary>
    ''' The device and channel counts also appear as dwNumChannels in HII_ConnectProc, so a
    ''' connected node's channel count can be read from the connect notification without a separate
    ''' configuration request.
    ''' </summary>
    Public Const HII_CONFIG_NUMDEVICES As Long = 6
    Public Const HII_CONFIG_PARTNUMBER As Long = 7
    Public Const HII_CONFIG_HOPPERCONFIGURATION As Long = 8
    Public Const HII_CONFIG_CALIBRATIONSTANDARD As Long = 10
    Public Const HII_CONFIG_SERIALNUMBER As Long = 11
    Public Const HII_CONFIG_REMOTEPROGMODE As Long = 12
    Public Const HII_CONFIG_NUMCHANNELS As Long = 13
    Public Const HII_CONFIG_MASTERSETCODE As Long = 14
    Public Const HII_CONFIG_CHANNELSPECIFICATION As Long = 15
 
    ' Error groups
    Public Const HII_ERRGROUP_DISPENSERSENSOR As Long = 1
    ''' <summary>
    ''' Error groups go in the bGroup byte of HII_SendErrorStatus and arrive in
    ''' HII_SendErrorStatusProc; the subset within a group travels separately in bGroupSubset.
    ''' </summary>
    Public Const HII_ERRGROUP_DISPENSERTUBE As Long = 2
    Public Const HII_ERRGROUP_MEMORYCORRUPTION As Long = 3
    Public Const HII_ERRGROUP_OPERATIONAL As Long = 4
 
    ' Coin variants
    Public Const HII_COINVARIANT_NORMAL As Long = 0
    ''' <summary>
    ''' Coin variants are the bCoinVariant byte of HII_SendCoinValueDataReply and the value written
    ''' to lpbCoinVariant by HII_SendCoinValueData, alongside the coin value word.
    ''' </summary>
    Public Const HII_COINVARIANT_SECURE As Long = 1
 
    ' HII_HopperStatus flags
    Public Const HII_HOPPER_ALWAYSSENDSTATUS As Long = 1
    ''' <summary>
    ''' These request flags reuse the numbers 1, 2 and 4 that HII_HOPPER_PAYINGOUT, STOPPED and
    ''' JAMMED use for status, so a byte must be read as flags or as status according to which
    ''' message carries it.
    ''' </summary>
    Public Const HII_HOPPER_RESETTOTALCOINS As Long = 2
    Public Const HII_HOPPER_RESETHOPPER As Long = 4
#End Region
#Region "HII Entry Points"

 
    ' HII General Entry Points
 
    Public Declare Function HII_Init Lib "HiiF.dll" () As UInt32
 
    ''' <summary>
    ''' Pairs with HII_Init; the HIIERR_NOTINITIALISED code names the failure for entry points
    ''' called outside that pairing.
    ''' </summary>
    Public Declare Function HII_Terminate Lib "HiiF.dll" () As UInt32
 
    ''' <summary>
    ''' nPort selects the port and bAddress this side's node address; dwFlags takes the HII_OPEN_
    ''' bits Or-ed together. HIIERR_NOPORT, HIIERR_ALREADYOPEN and HIIERR_NODRIVER name the failures
    ''' it reports.
    ''' </summary>
    Public Declare Function HII_Open Lib "HiiF.dll" (ByVal nPort As Integer, ByVal bAddress As Byte, ByVal dwFlags As UInt32) As UInt32
 
    ''' <summary>
    ''' Counterpart of HII_Open; HIIERR_NOTOPEN names the error for link calls made when no link is
    ''' open.
    ''' </summary>
    Public Declare Function HII_Close Lib "HiiF.dll" () As UInt32
 
    ''' <summary>
    ''' Returns an Integer node id directly, not a status code, so it cannot be checked against the
    ''' HIIERR_ values.
    ''' </summary>
    Public Declare Function HII_GetNodeId Lib "HiiF.dll" () As Integer
 
    ''' <summary>
    ''' uError takes any UInt32 status returned by the other entry points, and nMaxCount bounds how
    ''' many characters may be placed in lpString, so the string passed must have at least that
    ''' capacity.
    ''' </summary>
    Public Declare Function HII_GetHIIFErrorText Lib "HiiF.dll" (ByVal uError As UInt32, ByVal lpString As String, ByVal nMaxCount As Integer) As Integer
 
    ''' <summary>
    ''' pfnProc has the HII_NotificationProc signature, which receives lParam and lpvData but not
    ''' dwDataLen, so a handler that needs the length must learn it from lParam or from the data
    ''' itself. The same marshalling rule as the Install functions applies: the delegate must stay
    ''' referenced until it has been called.
    ''' </summary>
    Public Declare Function HII_SendNotification Lib "HiiF.dll" (ByVal pfnProc As HII_NotificationProc, ByVal lParam As String, ByVal lpvData As IntPtr, ByVal dwDataLen As UInt32) As Boolean

    ' HII Polling Entry Points
 
    Public Declare Function HII_StartPolling Lib "HiiF.dll" (ByRef lpbNodes As Byte, ByVal uNumNodes As UInt32, ByVal bEnable As Boolean) As UInt32
 
    ''' <summary>
    ''' The Alias binds the private name to the real export HII_StopPolling, freeing the public name
    ''' for the wrapper below.
    ''' </summary>
    Private Declare Function HII_StopPollingNative Lib "HiiF.dll" Alias "HII_StopPolling" () As UInt32

    ''' <summary>
    ''' The void argument is never read; any value, including Nothing, gives the same call, and the
    ''' native status passes back unchanged.
    ''' </summary>
    Public Function HII_StopPolling(ByVal void As Object) As UInt32
        Return HII_StopPollingNative()
    End Function
 
    ''' <summary>
    ''' Private binding to the HII_ResetPollNodes export, hidden behind the same ignore-the-argument
    ''' wrapper as HII_StopPolling.
    ''' </summary>
    Private Declare Function HII_ResetPollNodesNative Lib "HiiF.dll" Alias "HII_ResetPollNodes" () As UInt32

    ''' <summary>
    ''' Takes and discards an Object just like HII_StopPolling, returning the native UInt32 status
    ''' as is.
    ''' </summary>
    Public Function HII_ResetPollNodes(ByVal void As Object) As UInt32
        Return HII_ResetPollNodesNative()
    End Function
 
    ''' <summary>
    ''' A VB Boolean passed to a Declare is marshalled as a 4-byte Win32 BOOL, so True arrives as
    ''' non-zero and False as 0.
    ''' </summary>
    Public Declare Function HII_EnablePolling Lib "HiiF.dll" (ByVal bEnable As Boolean) As UInt32
 
    ''' <summary>
    ''' Declared As Boolean, so the native BOOL is converted on return and this call yields a truth
    ''' value rather than an HIIERR_ status.
    ''' </summary>
    Private Declare Function HII_IsPollingEnabledNative Lib "HiiF.dll" Alias "HII_IsPollingEnabled" () As Boolean

    ''' <summary>
    ''' The void parameter is ignored; this is the only one of the three wrappers whose result is a
    ''' Boolean instead of a status code.
    ''' </summary>
    Public Function HII_IsPollingEnabled(ByVal void As Object) As Boolean
        Return HII_IsPollingEnabledNative()
    End Function

    ' HII Configuration Entry Points
 
    Public Declare Function HII_UpdateProductCode Lib "HiiF.dll" (ByVal bNode As Byte, ByVal dwNewProductCode As UInt32) As UInt32
 
    ''' <summary>
    ''' Writes a new serial number to node bNode, the same quantity reported as dwSerialNumber by
    ''' HII_ConnectProc and as item HII_CONFIG_SERIALNUMBER.
    ''' </summary>
    Public Declare Function HII_UpdateSerialNumber Lib "HiiF.dll" (ByVal bNode As Byte, ByVal dwNewSerialNumber As UInt32) As UInt32
 
    ' HII Notifications
 
    Public Delegate Sub HII_NotificationProc(ByVal lParam As String, ByVal lpvData As IntPtr)
#End Region
#Region "Layer 3 Notifications"

 
    ''' <summary>
    ''' Carries a node's identity in one call: product code, EEPROM and software versions, FEM code,
    ''' serial number and channel count, the same quantities the HII_CONFIG_ items name, each as a
    ''' UInt32.
    ''' </summary>
    Public Delegate Sub HII_ConnectProc(ByVal bNode As Byte, ByVal dwProductCode As UInt32, ByVal dwEEPROMVersion As UInt32, ByVal dwSoftwareVersion As UInt32, ByVal dwFEMCode As UInt32, ByVal dwSerialNumber As UInt32, ByVal dwNumChannels As UInt32)
    ''' <summary>
    ''' The marshaller turns the delegate into a native function pointer but does not keep the
    ''' delegate alive after this call returns, so the caller must hold a reference to it for as
    ''' long as the DLL may call it, or the garbage collector can reclaim it. The same rule holds
    ''' for every Install function below.
    ''' </summary>
    Public Declare Function HII_InstallConnectProc Lib "HiiF.dll" (ByVal pfnProc As HII_ConnectProc) As UInt32
 
    Public Delegate Sub HII_DisconnectProc(ByVal bNode As Byte)
    ''' <summary>
    ''' Only the node byte is reported on disconnect, so any per-node state built from
    ''' HII_ConnectProc must be found again by that node number.
    ''' </summary>
    Public Declare Function HII_InstallDisconnectProc Lib "HiiF.dll" (ByVal pfnProc As HII_DisconnectProc) As UInt32

#End Region
#Region "Layer 2 Notifications"


 
    ' Layer 2 notifications
 
    Public Delegate Sub HII_PollStatusProc(ByVal bNode As Byte, ByVal uStatus As UInt32)
 
    ''' <summary>
    ''' Installs a handler that receives a node and a raw UInt32 poll status; the DLL raises it, and
    ''' it has no return value to report handling.
    ''' </summary>
    Public Declare Function HII_InstallPollStatusProc Lib "HiiF.dll" (ByVal pfnProc As HII_PollStatusProc) As UInt32
#End Region
#Region "HII Send Command Entry Points"


 
    ' HII Send Entry Points
 
    Public Declare Function HII_ACK Lib "HiiF.dll" (ByVal bDestNode As Byte) As UInt32
 
    ''' <summary>
    ''' bCode carries the NACK reason; the receiving side sees a NACK as HIIERR_NACKREPLY instead of
    ''' the reply it expected.
    ''' </summary>
    Public Declare Function HII_NACK Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bCode As Byte) As UInt32
 
    ''' <summary>
    ''' wValue is a UInt16, so one payment value is limited to 0 to 65535 units; bType takes an
    ''' HII_PAYMENT_ code.
    ''' </summary>
    Public Declare Function HII_PaymentAccepted Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bNumber As Byte, ByVal bType As Byte, ByVal wValue As UInt16) As UInt32
 
    Public Declare Function HII_PaymentCancelled Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bNumber As Byte, ByVal bType As Byte, ByVal bReason As Byte) As UInt32
 
    Public Declare Function HII_CoinRouted Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bRoute As Byte, ByVal bSensors As Byte, ByVal bSelfTest As Byte) As UInt32
 
    ''' <summary>
    ''' wCredit is declared Short here, while HII_TotaliserCreditProc receives the same field as
    ''' UInt16.
    ''' </summary>
    Public Declare Function HII_TotaliserCredit Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal wCredit As Short) As UInt32
 
    Public Declare Function HII_PaymentRejected Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bReason As Byte, ByVal bSlugID As Byte) As UInt32
 
    Public Declare Function HII_FraudAttempt Lib "HiiF.dll" (ByVal bDestNodeas As Byte, ByVal bCode As Byte) As UInt32
 
    ''' <summary>
    ''' bStatus takes one of the HII_FLIGHTDECK_ values.
    ''' </summary>
    Public Declare Function HII_FlightDeckStatus Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bStatus As Byte) As UInt32
 
    Public Declare Function HII_PriceReached Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bNumber As Byte, ByVal wValue As UInt16) As UInt32
 
    Public Declare Function HII_OperationStatus Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bCode As Byte) As UInt32
 
    Public Declare Function HII_SelfTestReport Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bResults As Byte) As UInt32
 
    Public Declare Function HII_KeyStateReport Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bType As Byte, ByVal bState As Byte) As UInt32
 
    ''' <summary>
    ''' bStatus takes an HII_COINSETSWAP_ value narrowed to a Byte, and bCoinSetID names the coin
    ''' set involved.
    ''' </summary>
    Public Declare Function HII_CoinSetSwapStatus Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bStatus As Byte, ByVal bCoinSetID As Byte) As UInt32
 
    ''' <summary>
    ''' bStatus is an Or of HII_HOPPER_ status bits and dwTotalCoins a 32-bit running count,
    ''' matching the two fields read back by HII_SendHopperStatus.
    ''' </summary>
    Public Declare Function HII_HopperStatus Lib "HiiF.dll" (ByVal DestNode As Byte, ByVal bStatus As Byte, ByVal dwTotalCoins As UInt32) As UInt32
 
    ''' <summary>
    ''' bMode takes one HII_OPMODE_ value; since each code already says on or off, one call changes
    ''' one mode, and several modes need several calls.
    ''' </summary>
    Public Declare Function HII_OperatingMode Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bMode As Byte) As UInt32
 
    Public Declare Function HII_FloatControl Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bCode As Byte, ByVal bTube As Byte, ByVal bQuantity As Byte) As UInt32
 
    Public Declare Function HII_DisplaySegments Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bCharacter As Byte, ByVal bSegments As Byte, ByVal bAttributes As Byte) As UInt32
 
    ''' <summary>
    ''' Exactly two coin and route pairs fit the fixed parameters, with bCount passed alongside
    ''' them.
    ''' </summary>
    Public Declare Function HII_UpdateCoinRoute Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bCount As Byte, ByVal bCoin1 As Byte, ByVal bRoute1 As Byte, ByVal bCoin2 As Byte, ByVal bRoute2 As Byte) As UInt32
 
    ''' <summary>
    ''' lpbData is ByRef Byte, so the DLL receives an address; passing the first element of a byte
    ''' array hands over the whole array, whose length goes in dwDataLen.
    ''' </summary>
    Public Declare Function HII_ResetDeviceError Lib "HiiF.dll" (ByVal bDestNode As Byte, ByRef lpbData As Byte, ByVal dwDataLen As UInt32) As UInt32
 
    Public Declare Function HII_ReInitialise Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bAction As Byte) As UInt32
 
    ''' <summary>
    ''' bPage picks a page of payment entries and wInhibits is 16 bits wide, the same count as
    ''' HII_PAYMENTS_PER_PAGE.
    ''' </summary>
    Public Declare Function HII_UpdateInhibitStatus Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bPage As Byte, ByVal wInhibits As UInt16) As UInt32
 
    Public Declare Function HII_SendSelfTestResults Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bCode As Byte) As UInt32
 
    Public Declare Function HII_CashSinglePayment Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bNumber As Byte, ByVal bType As Byte, ByVal wValue As UInt16) As UInt32
 
    Public Declare Function HII_DeductCredit Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal wValue As UInt16) As UInt32
 
    ''' <summary>
    ''' The array is passed with no accompanying length argument, unlike the ByRef buffer calls
    ''' which all pair a pointer with dwDataLen.
    ''' </summary>
    Public Declare Function HII_DisplayCharacters Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bChars() As Byte) As UInt32
 
    Public Declare Function HII_GrantKeypadControl Lib "HiiF.dll" (ByVal bDestNode As Byte) As UInt32
 
    ''' <summary>
    ''' bMode takes an HII_TEACHMODE_ value and bNumber the entry it applies to.
    ''' </summary>
    Public Declare Function HII_TeachMode Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bMode As Byte, ByVal bNumber As Byte) As UInt32
 
    ''' <summary>
    ''' Same buffer convention as HII_ResetDeviceError: first element ByRef plus its length, here
    ''' for one channel bChannel.
    ''' </summary>
    Public Declare Function HII_UpdateCoinData Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bChannel As Byte, ByRef lpbData As Byte, ByVal dwDataLen As UInt32) As UInt32
 
    Public Declare Function HII_ReturnSinglePayment Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bNumber As Byte, ByVal bType As Byte, ByVal wValue As UInt16) As UInt32
 
    ''' <summary>
    ''' Channel data is sent in packets, each call carrying packet bPacketNum out of bTotalPackets
    ''' with its own buffer and length, all under one bVersion.
    ''' </summary>
    Public Declare Function HII_WriteChannelData Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bVersion As Byte, ByVal bPacketNum As Byte, ByVal bTotalPackets As Byte, ByRef lpbData As Byte, ByVal dwDataLen As UInt32) As UInt32
 
    Public Declare Function HII_SelectCoinSet Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bCoinSetID As Byte) As UInt32
 
    ''' <summary>
    ''' bNumCoins is a Byte, so one payout request asks for at most 255 coins; larger payouts need
    ''' repeated calls.
    ''' </summary>
    Public Declare Function HII_StartPayout Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bNumCoins As Byte) As UInt32
 
    Public Declare Function HII_StopPayout Lib "HiiF.dll" (ByVal bDestNode As Byte) As UInt32
 
    Public Declare Function HII_ConfigHopper Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bAddress As Byte, ByVal bConfig As Byte) As UInt32
 
    Public Declare Function HII_EmptyHopper Lib "HiiF.dll" (ByVal bDestNode As Byte) As UInt32
 
    ''' <summary>
    ''' The group, element and sub-element bytes address one configuration value, whose bytes go in
    ''' the lpbData buffer with dwDataLen giving their number.
    ''' </summary>
    Public Declare Function HII_ProductConfigurationWriteValue Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bGroupID As Byte, ByVal bElementID As Byte, ByVal bSubElementID As Byte, ByRef lpbData As Byte, ByVal dwDataLen As UInt32) As UInt32
#End Region
#Region "HII Send TX Message Entry Points"


 
    ' HII Send TX Message Entry Points (for testing only)
 
    Public Declare Function HII_SendTubeInhibitStatus Lib "HiiF.dll" (ByVal bDestNode As Byte, ByRef lpbStatus As Byte, ByRef lpbSelfTest As Byte) As UInt32
 
    ''' <summary>
    ''' The request-side entry points below send a query and return the answer through their ByRef
    ''' parameters, which mirror the fields of the matching Reply entry point; here bTypes holds the
    ''' payment types for page bPage, up to HII_PAYMENTS_PER_PAGE (16) entries.
    ''' </summary>
    Public Declare Function HII_SendPaymentType Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bPage As Byte, ByVal bTypes As Byte()) As UInt32
 
    ''' <summary>
    ''' lpbCount receives the count for tube bTube, the field HII_SendTubeCountReply supplies as
    ''' bCount.
    ''' </summary>
    Public Declare Function HII_SendTubeCount Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bTube As Byte, ByRef lpbCount As Byte) As UInt32
 
    ''' <summary>
    ''' lpwInhibits receives the 16 inhibit bits for page bPage, mirroring wInhibits in
    ''' HII_SendPaymentInhibitStatusReply.
    ''' </summary>
    Public Declare Function HII_SendPaymentInhibitStatus Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bPage As Byte, ByRef lpwInhibits As UInt16) As UInt32
 
    ''' <summary>
    ''' bType takes an HII_CONFIG_ item number and lpdwData receives its 32-bit value.
    ''' </summary>
    Public Declare Function HII_SendProductConfiguration Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bType As Byte, ByRef lpdwData As UInt32) As UInt32
 
    ''' <summary>
    ''' Both out words mirror wVersion and wFrameSize in HII_SendHIIConfigurationReply.
    ''' </summary>
    Public Declare Function HII_SendHIIConfiguration Lib "HiiF.dll" (ByVal bDestNode As Byte, ByRef lpwVersion As UInt16, ByRef lpwFrameSize As UInt16) As UInt32
 
    Public Declare Function HII_SendKeypadTypeRequired Lib "HiiF.dll" (ByVal bDestNode As Byte, ByRef lpbType As Byte) As UInt32
 
    ''' <summary>
    ''' lpbData must have room for dwMaxLen bytes; the count actually written comes back in
    ''' lpdwActualLen and lpbFormat the format byte, so only the first lpdwActualLen bytes are
    ''' valid. HIIERR_BUFFEROVERFLOW names the case where dwMaxLen is too small.
    ''' </summary>
    Public Declare Function HII_SendErrorStatus Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bGroup As Byte, ByVal bGroupSubset As Byte, ByRef lpbFormat As Byte, ByRef lpbData As Byte, ByVal dwMaxLen As UInt32, ByRef lpdwActualLen As UInt32) As UInt32
 
    Public Declare Function HII_SendCoinSetData Lib "HiiF.dll" (ByVal bDestNode As Byte, ByRef lpbCoinSetID As Byte, ByRef lpbNumCoins As Byte) As UInt32
 
    ''' <summary>
    ''' Asks about coin bCoinNumber and receives its value word and HII_COINVARIANT_ code, mirroring
    ''' HII_SendCoinValueDataReply.
    ''' </summary>
    Public Declare Function HII_SendCoinValueData Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bCoinNumber As Byte, ByRef lpwCoinValue As UInt16, ByRef lpbCoinVariant As Byte) As UInt32
 
    ''' <summary>
    ''' Receives a status byte of HII_HOPPER_ bits and the total coin count, mirroring
    ''' HII_SendHopperStatusReply.
    ''' </summary>
    Public Declare Function HII_SendHopperStatus Lib "HiiF.dll" (ByVal bDestNode As Byte, ByRef lpbStatus As Byte, ByRef lpdwTotalCoins As UInt32) As UInt32
 
    ''' <summary>
    ''' The first five values after the node go out as the request and the last three ByRef
    ''' parameters receive the answer, the same three fields that HII_CoinUpdateRequestReply sends.
    ''' </summary>
    Public Declare Function HII_CoinUpdateRequest Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bMode As Byte, ByVal dwChannelSetID As UInt32, ByVal bChannelSetRev As Byte, ByVal bChannelSetNum As Byte, ByRef lpbModeEntered As Byte, ByRef lpdwCurrentChannelSetID As UInt32, ByRef lpbReplacedChannelSetNum As Byte) As UInt32
 
    ''' <summary>
    ''' Combines a read with its bounds: lpbType, the minimum and maximum come back as fixed fields,
    ''' while the value itself is copied into lpbData up to dwMaxLen bytes with lpdwActualLen
    ''' reporting how many were written.
    ''' </summary>
    Public Declare Function HII_ProductConfigurationReadWithRange Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bGroupID As Byte, ByVal bElementID As Byte, ByVal bSubElementID As Byte, ByRef lpbType As Byte, ByRef lpdwMinValue As UInt32, ByRef lpdwMaxValue As UInt32, ByRef lpbData As Byte, ByVal dwMaxLen As UInt32, ByRef lpdwActualLen As UInt32) As UInt32
#End Region
#Region "HII Reply Entry Points"


    ' HII Reply Entry Points
    ' --------------------------------------------------------------------------     
    ' Name: HII_SendTubeInhibitStatusReply                                      
    ' --------------------------------------------------------------------------
    ' Synopsis:                                                                
    '  This entry point sends an HII_SendTubeInhibitStatusReply to the
    '  specified node                                                          
    ' --------------------------------------------------------------------------
    ' Parameters:                                                               
    '  bDestNode (IN) - the destination node address (0-0xf)                    
    '  bStatus (IN) - the inhibit status for the specified tube                 
    '  bSelfTest (IN) - self test status flags for the specified tube           
    ' --------------------------------------------------------------------------
    ' Returns:                                                                  
    '  0 if successful, otherwise an error code                                
    ' --------------------------------------------------------------------------
    Public Declare Function HII_SendTubeInhibitStatusReply Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bStatus As Byte, ByVal bSelfTest As Byte) As UInt32

    ' --------------------------------------------------------------------------
    ' Name: HII_SendPaymentTypeReply                                            
    ' --------------------------------------------------------------------------
    ' Synopsis:                                                                
    '  This entry point sends an HII_SendPaymentTypeReply to the specified     
    '  node                                                                    
    ' --------------------------------------------------------------------------
    ' Parameters:                                                               
    '  bDestNode (IN) - the destination node address (0-0xf)                    
    '  bTypes (IN) - an array of 16 bytes that define what the payment type of
    '                each channel is                                           
    '                For the Desktop world it can be one of:                   
    '                   HII_PAYMENT_COIN       - Payment is a coin             
    '                   HII_PAYMENT_VALUETOKEN - Payment is a value token      
    '                   HII_PAYMENT_VENDTOKEN  - Payment is a vend token       
    '                   HII_PAYMENT_KNOWNSLUG  - Payment is a known slug       
    ' --------------------------------------------------------------------------
    ' Returns:                                                                  
    '  0 if successful, otherwise an error code                                
    ' --------------------------------------------------------------------------
    Public Declare Function HII_SendPaymentTypeReply Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bTypes() As Byte) As UInt32
 
    ''' <summary>
    ''' Answers a tube count request, received through HII_SendTubeCountProc, with the count for
    ''' tube bTube.
    ''' </summary>
    Public Declare Function HII_SendTubeCountReply Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bTube As Byte, ByVal bCount As Byte) As UInt32
 
    ''' <summary>
    ''' Sends the 16 inhibit bits answering HII_SendPaymentInhibitStatusProc; the page is not
    ''' repeated in the reply.
    ''' </summary>
    Public Declare Function HII_SendPaymentInhibitStatusReply Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal wInhibits As UInt16) As UInt32
 
    ''' <summary>
    ''' Returns a configuration item as bType and its 32-bit value, answering
    ''' HII_SendProductConfigurationProc.
    ''' </summary>
    Public Declare Function HII_SendProductConfigurationReply Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bType As Byte, ByVal dwData As UInt32) As UInt32
 
    ''' <summary>
    ''' Answers HII_SendHIIConfigurationProc with the version and frame size words.
    ''' </summary>
    Public Declare Function HII_SendHIIConfigurationReply Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal wVersion As UInt16, ByVal wFrameSize As UInt16) As UInt32
 
    ''' <summary>
    ''' bType takes an HII_KEYPAD_ value in answer to HII_SendKeypadTypeRequiredProc.
    ''' </summary>
    Public Declare Function HII_SendKeypadTypeRequiredReply Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bType As Byte) As UInt32
 
    ''' <summary>
    ''' Sends dwDataLen bytes starting at the ByRef first byte, under format bFormat, answering
    ''' HII_SendErrorStatusProc.
    ''' </summary>
    Public Declare Function HII_SendErrorStatusReply Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bFormat As Byte, ByRef lpbData As Byte, ByVal dwDataLen As UInt32) As UInt32
 
    ''' <summary>
    ''' Answers HII_SendCoinSetDataProc with the active coin set id and its number of coins.
    ''' </summary>
    Public Declare Function HII_SendCoinSetDataReply Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bCoinSetID As Byte, ByVal bNumCoins As Byte) As UInt32
 
    ''' <summary>
    ''' Answers HII_SendCoinValueDataProc with a value word and an HII_COINVARIANT_ byte.
    ''' </summary>
    Public Declare Function HII_SendCoinValueDataReply Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal wCoinValue As UInt16, ByVal bCoinVariant As Byte) As UInt32
 
    ''' <summary>
    ''' Answers HII_SendHopperStatusProc with a status byte of HII_HOPPER_ bits and the total coin
    ''' count.
    ''' </summary>
    Public Declare Function HII_SendHopperStatusReply Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bStatus As Byte, ByVal dwTotalCoins As UInt32) As UInt32
 
    ''' <summary>
    ''' Answers HII_CoinUpdateRequestProc with the three fields the requester receives through its
    ''' ByRef parameters.
    ''' </summary>
    Public Declare Function HII_CoinUpdateRequestReply Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bModeEntered As Byte, ByVal dwCurrentChannelSetID As UInt32, ByVal bReplacedChannelSetNum As Byte) As UInt32
 
    ''' <summary>
    ''' Echoes the addressed group, element and sub-element with type, bounds and a data buffer of
    ''' dwDataLen bytes, answering HII_ProductConfigurationReadWithRangeProc.
    ''' </summary>
    Public Declare Function HII_ProductConfigurationReadWithRangeReply Lib "HiiF.dll" (ByVal bDestNode As Byte, ByVal bGroupID As Byte, ByVal bElementID As Byte, ByVal bSubElementID As Byte, ByVal bType As Byte, ByVal dwMinValue As UInt32, ByVal dwMaxValue As UInt32, ByRef lpbData As Byte, ByVal dwDataLen As UInt32) As UInt32
#End Region
#Region "HII Install Entry Point Functions"


    ' Required Message Handler Notifications
 
    Public Delegate Function HII_PaymentAcceptedProc(ByVal bSrcNode As Byte, ByVal bNumber As Byte, ByVal bType As Byte, ByVal wValue As UInt16) As Boolean
    ''' <summary>
    ''' Each delegate here mirrors the parameters of the send entry point of the same name, with
    ''' bSrcNode in place of bDestNode, so one side's send arrives as the other side's callback;
    ''' each returns a Boolean to the DLL. The delegate must stay referenced after installing, as
    ''' described for HII_InstallConnectProc.
    ''' </summary>
    Public Declare Function HII_InstallPaymentAcceptedProc Lib "HiiF.dll" (ByVal pfnProc As HII_PaymentAcceptedProc) As UInt32
 
    Public Delegate Function HII_PaymentCancelledProc(ByVal bSrcNode As Byte, ByVal bNumber As Byte, ByVal bType As Byte, ByVal bReason As Byte) As Boolean
    Public Declare Function HII_InstallPaymentCancelledProc Lib "HiiF.dll" (ByVal pfnProc As HII_PaymentCancelledProc) As UInt32
 
    Public Delegate Function HII_CoinRoutedProc(ByVal bSrcNode As Byte, ByVal bRoute As Byte, ByVal bSensors As Byte, ByVal bSelfTest As Byte) As Boolean
    Public Declare Function HII_InstallCoinRoutedProc Lib "HiiF.dll" (ByVal pfnProc As HII_CoinRoutedProc) As UInt32
 
    ''' <summary>
    ''' Receives the credit as UInt16, so values from 0 to 65535 arrive unsigned.
    ''' </summary>
    Public Delegate Function HII_TotaliserCreditProc(ByVal bSrcNode As Byte, ByVal wCredit As UInt16) As Boolean
    Public Declare Function HII_InstallTotaliserCreditProc Lib "HiiF.dll" (ByVal pfnProc As HII_TotaliserCreditProc) As UInt32
 
    ''' <summary>
    ''' bSlugID accompanies the rejection reason.
    ''' </summary>
    Public Delegate Function HII_PaymentRejectedProc(ByVal bSrcNode As Byte, ByVal bReason As Byte, ByVal bSlugID As Byte) As Boolean
    Public Declare Function HII_InstallPaymentRejectedProc Lib "HiiF.dll" (ByVal pfnProc As HII_PaymentRejectedProc) As UInt32
 
    Public Delegate Function HII_FraudAttemptProc(ByVal bSrcNode As Byte, ByVal bCode As Byte) As Boolean
    Public Declare Function HII_InstallFraudAttemptProc Lib "HiiF.dll" (ByVal pfnProc As HII_FraudAttemptProc) As UInt32
 
    Public Delegate Function HII_FlightDeckStatusProc(ByVal bSrcNode As Byte, ByVal bStatus As Byte) As Boolean
    Public Declare Function HII_InstallFlightDeckStatusProc Lib "HiiF.dll" (ByVal pfnProc As HII_FlightDeckStatusProc) As UInt32
 
    Public Delegate Function HII_PriceReachedProc(ByVal bSrcNode As Byte, ByVal bNumber As Byte, ByVal wValue As UInt16) As Boolean
    Public Declare Function HII_InstallPriceReachedProc Lib "HiiF.dll" (ByVal pfnProc As HII_PriceReachedProc) As UInt32
 
    Public Delegate Function HII_OperationStatusProc(ByVal bSrcNode As Byte, ByVal bCode As Byte) As Boolean
    Public Declare Function HII_InstallOperationStatusProc Lib "HiiF.dll" (ByVal pfnProc As HII_OperationStatusProc) As UInt32
 
    Public Delegate Function HII_SelfTestReportProc(ByVal bSrcNode As Byte, ByVal bResults As Byte) As Boolean
    Public Declare Function HII_InstallSelfTestReportProc Lib "HiiF.dll" (ByVal pfnProc As HII_SelfTestReportProc) As UInt32
 
    ''' <summary>
    ''' bType and bState report a key event.
    ''' </summary>
    Public Delegate Function HII_KeyStateReportProc(ByVal bSrcNode As Byte, ByVal bType As Byte, ByVal bState As Byte) As Boolean
    Public Declare Function HII_InstallKeyStateReportProc Lib "HiiF.dll" (ByVal pfnProc As HII_KeyStateReportProc) As UInt32
 
    Public Delegate Function HII_CoinSetSwapStatusProc(ByVal bSrcNode As Byte, ByVal bStatus As Byte, ByVal bCoinSetID As Byte) As Boolean
    Public Declare Function HII_InstallCoinSetSwapStatusProc Lib "HiiF.dll" (ByVal pfnProc As HII_CoinSetSwapStatusProc) As UInt32
 
    ''' <summary>
    ''' bStatus arrives as an Or of HII_HOPPER_ status bits, tested with And, and dwTotalCoins as
    ''' the 32-bit count.
    ''' </summary>
    Public Delegate Function HII_HopperStatusProc(ByVal bSrcNode As Byte, ByVal bStatus As Byte, ByVal dwTotalCoins As UInt32) As Boolean
    Public Declare Function HII_InstallHopperStatusProc Lib "HiiF.dll" (ByVal pfnProc As HII_HopperStatusProc) As UInt32
 
    ''' <summary>
    ''' bMode arrives as an HII_OPMODE_ code; bit &amp;H80 tells on from off and the low nibble
    ''' names the mode.
    ''' </summary>
    Public Delegate Function HII_OperatingModeProc(ByVal bSrcNode As Byte, ByVal bMode As Byte) As Boolean
    Public Declare Function HII_InstallOperatingModeProc Lib "HiiF.dll" (ByVal pfnProc As HII_OperatingModeProc) As UInt32
 
    Public Delegate Function HII_FloatControlProc(ByVal bSrcNode As Byte, ByVal bCode As Byte, ByVal bTube As Byte, ByVal bQuantity As Byte) As Boolean
    Public Declare Function HII_InstallFloatControlProc Lib "HiiF.dll" (ByVal pfnProc As HII_FloatControlProc) As UInt32
 
    Public Delegate Function HII_DisplaySegmentsProc(ByVal bSrcNode As Byte, ByVal bCharacter As Byte, ByVal bSegments As Byte, ByVal bAttributes As Byte) As Boolean
    Public Declare Function HII_InstallDisplaySegmentsProc Lib "HiiF.dll" (ByVal pfnProc As HII_DisplaySegmentsProc) As UInt32
 
    Public Delegate Function HII_UpdateCoinRouteProc(ByVal bSrcNode As Byte, ByVal bCount As Byte, ByVal bCoin1 As Byte, ByVal bRoute1 As Byte, ByVal bCoin2 As Byte, ByVal bRoute2 As Byte) As Boolean
    Public Declare Function HII_InstallUpdateCoinRouteProc Lib "HiiF.dll" (ByVal pfnProc As HII_UpdateCoinRouteProc) As UInt32
 
    ''' <summary>
    ''' lpbData arrives ByRef with dwDataLen giving the number of bytes the message carried.
    ''' </summary>
    Public Delegate Function HII_ResetDeviceErrorProc(ByVal bSrcNode As Byte, ByRef lpbData As Byte, ByVal dwDataLen As UInt32) As Boolean
    Public Declare Function HII_InstallResetDeviceErrorProc Lib "HiiF.dll" (ByVal pfnProc As HII_ResetDeviceErrorProc) As UInt32
 
    Public Delegate Function HII_ReInitialiseProc(ByVal bSrcNode As Byte, ByVal bAction As Byte) As Boolean
    Public Declare Function HII_InstallReInitialiseProc Lib "HiiF.dll" (ByVal pfnProc As HII_ReInitialiseProc) As UInt32
 
    Public Delegate Function HII_UpdateInhibitStatusProc(ByVal bSrcNode As Byte, ByVal bPage As Byte, ByVal wInhibits As UInt16) As Boolean
    Public Declare Function HII_InstallUpdateInhibitStatusProc Lib "HiiF.dll" (ByVal pfnProc As HII_UpdateInhibitStatusProc) As UInt32
 
    Public Delegate Function HII_SendSelfTestResultsProc(ByVal bSrcNode As Byte, ByVal bCode As Byte) As Boolean
    Public Declare Function HII_InstallSendSelfTestResultsProc Lib "HiiF.dll" (ByVal pfnProc As HII_SendSelfTestResultsProc) As UInt32
 
    Public Delegate Function HII_CashSinglePaymentProc(ByVal bSrcNode As Byte, ByVal bNumber As Byte, ByVal bType As Byte, ByVal wValue As UInt16) As Boolean
    Public Declare Function HII_InstallCashSinglePaymentProc Lib "HiiF.dll" (ByVal pfnProc As HII_CashSinglePaymentProc) As UInt32
 
    Public Delegate Function HII_DeductCreditProc(ByVal bSrcNode As Byte, ByVal wValue As UInt16) As Boolean
    Public Declare Function HII_InstallDeductCreditProc Lib "HiiF.dll" (ByVal pfnProc As HII_DeductCreditProc) As UInt32
 
    ''' <summary>
    ''' The array arrives with no separate length parameter.
    ''' </summary>
    Public Delegate Function HII_DisplayCharactersProc(ByVal bSrcNode As Byte, ByVal bChars() As Byte) As Boolean
    Public Declare Function HII_InstallDisplayCharactersProc Lib "HiiF.dll" (ByVal pfnProc As HII_DisplayCharactersProc) As UInt32
 
    Public Delegate Function HII_GrantKeypadControlProc(ByVal bSrcNode As Byte) As Boolean
    Public Declare Function HII_InstallGrantKeypadControlProc Lib "HiiF.dll" (ByVal pfnProc As HII_GrantKeypadControlProc) As UInt32
 
    Public Delegate Function HII_TeachModeProc(ByVal bSrcNode As Byte, ByVal bMode As Byte, ByVal bNumber As Byte) As Boolean
    Public Declare Function HII_InstallTeachModeProc Lib "HiiF.dll" (ByVal pfnProc As HII_TeachModeProc) As UInt32
 
    Public Delegate Function HII_UpdateCoinDataProc(ByVal bSrcNode As Byte, ByVal bChannel As Byte, ByRef lpbData As Byte, ByVal dwDataLen As UInt32) As Boolean
    Public Declare Function HII_InstallUpdateCoinDataProc Lib "HiiF.dll" (ByVal pfnProc As HII_UpdateCoinDataProc) As UInt32
 
    Public Delegate Function HII_ReturnSinglePaymentProc(ByVal bSrcNode As Byte, ByVal bNumber As Byte, ByVal bType As Byte, ByVal wValue As UInt16) As Boolean
    Public Declare Function HII_InstallReturnSinglePaymentProc Lib "HiiF.dll" (ByVal pfnProc As HII_ReturnSinglePaymentProc) As UInt32
 
    ''' <summary>
    ''' Called once per packet of channel data; bPacketNum and bTotalPackets tell a handler when the
    ''' last packet of a bVersion has arrived.
    ''' </summary>
    Public Delegate Function HII_WriteChannelDataProc(ByVal bSrcNode As Byte, ByVal bVersion As Byte, ByVal bPacketNum As Byte, ByVal bTotalPackets As Byte, ByRef lpbData As Byte, ByVal dwDataLen As UInt32) As Boolean
    Public Declare Function HII_InstallWriteChannelDataProc Lib "HiiF.dll" (ByVal pfnProc As HII_WriteChannelDataProc) As UInt32
 
    Public Delegate Function HII_SelectCoinSetProc(ByVal bSrcNode As Byte, ByVal bCoinSetID As Byte) As Boolean
    Public Declare Function HII_InstallSelectCoinSetProc Lib "HiiF.dll" (ByVal pfnProc As HII_SelectCoinSetProc) As UInt32
 
    ''' <summary>
    ''' bNumCoins is a Byte, so a single request asks for at most 255 coins.
    ''' </summary>
    Public Delegate Function HII_StartPayoutProc(ByVal bSrcNode As Byte, ByVal bNumCoins As Byte) As Boolean
    Public Declare Function HII_InstallStartPayoutProc Lib "HiiF.dll" (ByVal pfnProc As HII_StartPayoutProc) As UInt32
 
    Public Delegate Function HII_StopPayoutProc(ByVal bSrcNode As Byte) As Boolean
    Public Declare Function HII_InstallStopPayoutProc Lib "HiiF.dll" (ByVal pfnProc As HII_StopPayoutProc) As UInt32
 
    Public Delegate Function HII_ConfigHopperProc(ByVal bSrcNode As Byte, ByVal bAddress As Byte, ByVal bConfig As Byte) As Boolean
    Public Declare Function HII_InstallConfigHopperProc Lib "HiiF.dll" (ByVal pfnProc As HII_ConfigHopperProc) As UInt32
 
    Public Delegate Function HII_EmptyHopperProc(ByVal bSrcNode As Byte) As Boolean
    Public Declare Function HII_InstallEmptyHopperProc Lib "HiiF.dll" (ByVal pfnProc As HII_EmptyHopperProc) As UInt32
 
    ''' <summary>
    ''' lpbData points at dwDataLen bytes for the configuration value addressed by the group,
    ''' element and sub-element bytes.
    ''' </summary>
    Public Delegate Function HII_ProductConfigurationWriteValueProc(ByVal bSrcNode As Byte, ByVal bGroupID As Byte, ByVal bElementID As Byte, ByVal bSubElementID As Byte, ByRef lpbData As Byte, ByVal dwDataLen As UInt32) As Boolean
    Public Declare Function HII_InstallProductConfigurationWriteValueProc Lib "HiiF.dll" (ByVal pfnProc As HII_ProductConfigurationWriteValueProc) As UInt32
 
    ''' <summary>
    ''' The callbacks from here on receive requests; their parameters are the request fields of the
    ''' matching send entry point, and the answer goes back through the corresponding Reply entry
    ''' point addressed to bSrcNode. This one has no fields beyond the node, so
    ''' HII_SendTubeInhibitStatusReply carries the whole answer.
    ''' </summary>
    Public Delegate Function HII_SendTubeInhibitStatusProc(ByVal bSrcNode As Byte) As Boolean
    Public Declare Function HII_InstallSendTubeInhibitStatusProc Lib "HiiF.dll" (ByVal pfnProc As HII_SendTubeInhibitStatusProc) As UInt32
 
    ''' <summary>
    ''' bPage picks which page of up to HII_PAYMENTS_PER_PAGE types is requested; the answer goes
    ''' out through HII_SendPaymentTypeReply.
    ''' </summary>
    Public Delegate Function HII_SendPaymentTypeProc(ByVal bSrcNode As Byte, ByVal bPage As Byte) As Boolean
    Public Declare Function HII_InstallSendPaymentTypeProc Lib "HiiF.dll" (ByVal pfnProc As HII_SendPaymentTypeProc) As UInt32
 
    ''' <summary>
    ''' bTube names the tube whose count is wanted, answered by HII_SendTubeCountReply.
    ''' </summary>
    Public Delegate Function HII_SendTubeCountProc(ByVal bSrcNode As Byte, ByVal bTube As Byte) As Boolean
    Public Declare Function HII_InstallSendTubeCountProc Lib "HiiF.dll" (ByVal pfnProc As HII_SendTubeCountProc) As UInt32
 
    Public Delegate Function HII_SendPaymentInhibitStatusProc(ByVal bSrcNode As Byte, ByVal bPage As Byte) As Boolean
    Public Declare Function HII_InstallSendPaymentInhibitStatusProc Lib "HiiF.dll" (ByVal pfnProc As HII_SendPaymentInhibitStatusProc) As UInt32
 
    ''' <summary>
    ''' bType carries an HII_CONFIG_ item number; the answer goes back as a UInt32 through
    ''' HII_SendProductConfigurationReply.
    ''' </summary>
    Public Delegate Function HII_SendProductConfigurationProc(ByVal bSrcNode As Byte, ByVal bType As Byte) As Boolean
    Public Declare Function HII_InstallSendProductConfigurationProc Lib "HiiF.dll" (ByVal pfnProc As HII_SendProductConfigurationProc) As UInt32
 
    Public Delegate Function HII_SendHIIConfigurationProc(ByVal bSrcNode As Byte) As Boolean
    Public Declare Function HII_InstallSendHIIConfigurationProc Lib "HiiF.dll" (ByVal pfnProc As HII_SendHIIConfigurationProc) As UInt32
 
    Public Delegate Function HII_SendKeypadTypeRequiredProc(ByVal bSrcNode As Byte) As Boolean
    Public Declare Function HII_InstallSendKeypadTypeRequiredProc Lib "HiiF.dll" (ByVal pfnProc As HII_SendKeypadTypeRequiredProc) As UInt32
 
    ''' <summary>
    ''' bGroup carries an HII_ERRGROUP_ value and bGroupSubset narrows it; the answer is a buffer
    ''' sent with HII_SendErrorStatusReply.
    ''' </summary>
    Public Delegate Function HII_SendErrorStatusProc(ByVal bSrcNode As Byte, ByVal bGroup As Byte, ByVal bGroupSubset As Byte) As Boolean
    Public Declare Function HII_InstallSendErrorStatusProc Lib "HiiF.dll" (ByVal pfnProc As HII_SendErrorStatusProc) As UInt32
 
    Public Delegate Function HII_SendCoinSetDataProc(ByVal bSrcNode As Byte) As Boolean
    Public Declare Function HII_InstallSendCoinSetDataProc Lib "HiiF.dll" (ByVal pfnProc As HII_SendCoinSetDataProc) As UInt32
 
    ''' <summary>
    ''' bCoinNumber picks the coin whose value and variant HII_SendCoinValueDataReply returns.
    ''' </summary>
    Public Delegate Function HII_SendCoinValueDataProc(ByVal bSrcNode As Byte, ByVal bCoinNumber As Byte) As Boolean
    Public Declare Function HII_InstallSendCoinValueDataProc Lib "HiiF.dll" (ByVal pfnProc As HII_SendCoinValueDataProc) As UInt32
 
    Public Delegate Function HII_SendHopperStatusProc(ByVal bSrcNode As Byte) As Boolean
    Public Declare Function HII_InstallSendHopperStatusProc Lib "HiiF.dll" (ByVal pfnProc As HII_SendHopperStatusProc) As UInt32
 
    ''' <summary>
    ''' Carries the mode, channel set id, revision and number from HII_CoinUpdateRequest; the answer
    ''' uses HII_CoinUpdateRequestReply.
    ''' </summary>
    Public Delegate Function HII_CoinUpdateRequestProc(ByVal bSrcNode As Byte, ByVal bMode As Byte, ByVal dwChannelSetID As UInt32, ByVal bChannelSetRev As Byte, ByVal bChannelSetNum As Byte) As Boolean
    Public Declare Function HII_InstallCoinUpdateRequestProc Lib "HiiF.dll" (ByVal pfnProc As HII_CoinUpdateRequestProc) As UInt32
 
    ''' <summary>
    ''' Only the address of the value arrives; type, bounds and data all go back through
    ''' HII_ProductConfigurationReadWithRangeReply.
    ''' </summary>
    Public Delegate Function HII_ProductConfigurationReadWithRangeProc(ByVal bSrcNode As Byte, ByVal bGroupID As Byte, ByVal bElementID As Byte, ByVal bSubElementID As Byte) As Boolean
    Public Declare Function HII_InstallProductConfigurationReadWithRangeProc Lib "HiiF.dll" (ByVal pfnProc As HII_ProductConfigurationReadWithRangeProc) As UInt32
#End Region
#Region "Utility Functions"


 
    ' For assistance in using the various utility functions that exist in the DLL
    ' please see the DLLUSER.C file.
 
    Public Declare Sub HII_CopyMemory Lib "HiiF.dll" (ByVal lpvDest As IntPtr, ByVal lpvSrc As IntPtr, ByVal dwLen As UInt32)
 
    ''' <summary>
    ''' The accessor helpers read or write a value at dwByteOffset bytes from an unmanaged pointer
    ''' such as the lpvData given to HII_NotificationProc; the offset plus the size of the value
    ''' must stay inside the buffer the pointer refers to.
    ''' </summary>
    Public Declare Function HII_GetByte Lib "HiiF.dll" (ByVal lpvData As IntPtr, ByVal dwByteOffset As UInt32) As Byte
 
    ''' <summary>
    ''' Reads two bytes starting at dwByteOffset, so the offset must leave at least two bytes before
    ''' the end of the buffer.
    ''' </summary>
    Public Declare Function HII_GetWord Lib "HiiF.dll" (ByVal lpvData As IntPtr, ByVal dwByteOffset As UInt32) As UInt16
 
    ''' <summary>
    ''' Reads four bytes at dwByteOffset, so at least four bytes must remain from that offset.
    ''' </summary>
    Public Declare Function HII_GetDWord Lib "HiiF.dll" (ByVal lpvData As IntPtr, ByVal dwByteOffset As UInt32) As UInt32
 
    ''' <summary>
    ''' Writes into unmanaged memory at lpvData, so the pointer must refer to a writable buffer long
    ''' enough for the offset plus one byte.
    ''' </summary>
    Public Declare Sub HII_SetByte Lib "HiiF.dll" (ByVal lpvData As IntPtr, ByVal dwByteOffset As UInt32, ByVal bValue As Byte)

    ''' <summary>
    ''' Writes two bytes at dwByteOffset in the buffer lpvData points to.
    ''' </summary>
    Public Declare Sub HII_SetWord Lib "HiiF.dll" (ByVal lpvData As IntPtr, ByVal dwByteOffset As UInt32, ByVal wValue As UInt16)
 
    ''' <summary>
    ''' Writes four bytes at dwByteOffset in the buffer lpvData points to.
    ''' </summary>
    Public Declare Sub HII_SetDWord Lib "HiiF.dll" (ByVal lpvData As IntPtr, ByVal dwByteOffset As UInt32, ByVal dwValue As UInt32)
 
    ''' <summary>
    ''' The helpers from here on take and return plain values and touch no memory buffer.
    ''' </summary>
    Public Declare Function HII_WordToDWord Lib "HiiF.dll" (ByVal wValue As UInt16) As UInt32
 
    ''' <summary>
    ''' Builds a word from two bytes given low first, then high, per the parameter order.
    ''' </summary>
    Public Declare Function HII_MakeWord Lib "HiiF.dll" (ByVal bLow As Byte, ByVal bHigh As Byte) As UInt16
 
    ''' <summary>
    ''' Builds a dword from two words given low first, then high.
    ''' </summary>
    Public Declare Function HII_MakeDWord Lib "HiiF.dll" (ByVal wLow As UInt16, ByVal wHigh As UInt16) As UInt32
 
    ''' <summary>
    ''' HII_LoByte and HII_HiByte take the same UInt16 and each return one Byte of it.
    ''' </summary>
    Public Declare Function HII_LoByte Lib "HiiF.dll" (ByVal wValue As UInt16) As Byte
 
    Public Declare Function HII_HiByte Lib "HiiF.dll" (ByVal wValue As UInt16) As Byte
 
    ''' <summary>
    ''' HII_LoWord and HII_HiWord each return one UInt16 half of the dword.
    ''' </summary>
    Public Declare Function HII_LoWord Lib "HiiF.dll" (ByVal dwValue As UInt32) As UInt16
 
    Public Declare Function HII_HiWord Lib "HiiF.dll" (ByVal dwValue As UInt32) As UInt16
 
    ''' <summary>
    ''' HII_Byte0 to HII_Byte3 each return one of the four bytes of the same UInt32.
    ''' </summary>
    Public Declare Function HII_Byte0 Lib "HiiF.dll" (ByVal dwValue As UInt32) As Byte
 
    Public Declare Function HII_Byte1 Lib "HiiF.dll" (ByVal dwValue As UInt32) As Byte
 
    Public Declare Function HII_Byte2 Lib "HiiF.dll" (ByVal dwValue As UInt32) As Byte
 
    Public Declare Function HII_Byte3 Lib "HiiF.dll" (ByVal dwValue As UInt32) As Byte
 
    ''' <summary>
    ''' The shift helpers take the value in its own width and a UInt32 shift count, returning the
    ''' same width as the value.
    ''' </summary>
    Public Declare Function HII_ByteShiftR Lib "HiiF.dll" (ByVal bValue As Byte, ByVal dwShift As UInt32) As Byte
 
    Public Declare Function HII_ByteShiftL Lib "HiiF.dll" (ByVal bValue As Byte, ByVal dwShift As UInt32) As Byte
 
    ''' <summary>
    ''' Word shifts take and return UInt16 with a UInt32 count.
    ''' </summary>
    Public Declare Function HII_WordShiftR Lib "HiiF.dll" (ByVal wValue As UInt16, ByVal dwShift As UInt32) As UInt16
 
    Public Declare Function HII_WordShiftL Lib "HiiF.dll" (ByVal wValue As UInt16, ByVal dwShift As UInt32) As UInt16
 
    ''' <summary>
    ''' Dword shifts take and return UInt32, with the count also UInt32.
    ''' </summary>
    Public Declare Function HII_DWordShiftR Lib "HiiF.dll" (ByVal dwValue As UInt32, ByVal dwShift As UInt32) As UInt32
 
    Public Declare Function HII_DWordShiftL Lib "HiiF.dll" (ByVal dwValue As UInt32, ByVal dwShift As UInt32) As UInt32
#End Region
End Module
