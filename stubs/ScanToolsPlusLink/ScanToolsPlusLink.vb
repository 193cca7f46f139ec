' Stand-in for the OMR scanner's interop assembly (ScanToolsPlusLink, built from 010_ScanToolsPlusLink
' on Windows), whose COM scanning manager can't be created under Mono. It stands for one OMR scanner
' on a serial port of this machine (it answers on every port) whose hopper is a text file: a scan
' reads each line of ScannerHopper.txt in the session's data directory as one sheet, the sheet's
' record as the scanning application gives it, and then empties the hopper. It raises the scanning
' manager's events for those sheets (or, in a synchronous session, hands them out one event at a
' time). It never finds a scan or general error; configuration and diagnosis only keep what they are
' given. Only the members that 021 (OMRScan, modScan, frmScanError, frmUserOptions) uses exist.
Imports System.Collections.Generic
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Threading

Namespace ScanToolsPlusLink

    Public Class ScanningManager
        Public Const HopperFile As String = "ScannerHopper.txt"

        Private _Active As Scanner
        Private _Stopping As Boolean
        Private ReadOnly _Events As New Queue(Of Object)
        Private _Sheet As SheetOutput

        Public Property License As String

        Public Event OnDocComplete(ByVal docO As DocOutput)
        Public Event OnGeneralError(ByVal genError As GeneralError)
        Public Event OnScanError(ByVal scanErrors As scanErrors)
        Public Event OnSheetAtPrintHead(ByVal sheetO As SheetOutput)
        Public Event OnScannerButtonPressed(ByVal ButtonPressed As Integer)
        Public Event OnSessionComplete()

        Public ReadOnly Property ActiveScanner As Scanner
            Get
                Return _Active
            End Get
        End Property

        Public Sub SetClientWindowHandle(ByVal whnd As Integer)
        End Sub

        Public Sub SetKernelErrorMode(ByVal newVal As Integer)
        End Sub

        Public Sub SetGenErrorResolution(ByVal bContinueScanning As Integer)
        End Sub

        Public Sub SetScanErrorResolution(ByVal action As L_SCANERROR_RESOLUTION_ENUM)
        End Sub

        Public Sub ModifyStackerSelection(ByVal StackerDirective As L_STACKDIRECTIVE_ENUM)
        End Sub

        Public Sub ModifyPrintString(ByVal PrintString As String)
        End Sub

        Public Sub Quit()
            _Stopping = True
        End Sub

        Public Sub [Stop](ByVal [When] As L_WHENTOSTOP_ENUM)
            _Stopping = True
        End Sub

        ''' <summary>The ports (bits of L_PORT_ENUM) that have a scanner, less those to avoid.</summary>
        Public Function GetPortsWithScanners(ByVal PortsToAvoid As Integer) As Integer
            Return L_PORT_ENUM.L_PORT_COM1 And Not PortsToAvoid
        End Function

        Public Sub ConfigureScanner(ByVal Port As L_PORT_ENUM, ByVal pVal As HardwareConfig)
            _Active = New Scanner(pVal)
        End Sub

        Public Sub AutoConfigureScanner(ByVal Port As L_PORT_ENUM, ByVal ShowConfigDlgOnFailure As Integer)
            ConfigureScanner(Port, New HardwareConfig)
        End Sub

        Public Function Ping() As L_STATE_ENUM
            Return If(_Events.Count > 0, L_STATE_ENUM.L_STATE_SCANNING, L_STATE_ENUM.L_STATE_IDLE)
        End Function

        ''' <summary>Diagnosis has nothing to read here; its session ends at once.</summary>
        Public Sub Diagnose(ByVal Mode As L_DIAGMODE_ENUM, ByVal Port As L_PORT_ENUM)
            RaiseEvent OnSessionComplete()
        End Sub

        ''' <summary>
        ''' Feeds the hopper's sheets. An asynchronous session raises their events on the caller's
        ''' message loop, after this returns; a synchronous one queues them for BlockForScannerEvent.
        ''' </summary>
        Public Sub Scan(ByVal pVal As SessionInfo, ByVal Port As L_PORT_ENUM)
            If _Active Is Nothing Then Throw New COMException("No scanner is configured.", &H80040201)
            _Stopping = False
            _Events.Clear()
            Dim Hopper As String = Path.Combine(If(pVal.DataDirectory, ""), HopperFile)
            If File.Exists(Hopper) Then
                For Each Line As String In File.ReadAllLines(Hopper)
                    _Events.Enqueue(New SheetOutput(Line))
                Next
                File.Delete(Hopper)
            End If
            _Events.Enqueue(Nothing)
            If pVal.Synchronous Then Exit Sub
            Dim Context As SynchronizationContext = SynchronizationContext.Current
            If Context Is Nothing Then
                RaiseQueued(Nothing)
            Else
                Context.Post(AddressOf RaiseQueued, Nothing)
            End If
        End Sub

        Private Sub RaiseQueued(ByVal State As Object)
            While _Events.Count > 0
                Dim Sheet As SheetOutput = DirectCast(_Events.Dequeue(), SheetOutput)
                If Sheet Is Nothing OrElse _Stopping Then Exit While
                RaiseEvent OnSheetAtPrintHead(Sheet)
            End While
            _Events.Clear()
            RaiseEvent OnSessionComplete()
        End Sub

        ''' <summary>Waits for the next event of a synchronous session: a sheet, or the session's end.</summary>
        Public Function BlockForScannerEvent() As L_EVENTTYPES_ENUM
            _Sheet = If(_Events.Count > 0 AndAlso Not _Stopping, DirectCast(_Events.Dequeue(), SheetOutput), Nothing)
            Return If(_Sheet Is Nothing, L_EVENTTYPES_ENUM.L_EVENTTYPE_SESSIONCOMPLETE, L_EVENTTYPES_ENUM.L_EVENTTYPE_SHEETATPRINTHEAD)
        End Function

        Public Function GetSheetOutput() As SheetOutput
            Return _Sheet
        End Function

        Public Function GetDocOutput() As DocOutput
            Return New DocOutput
        End Function
    End Class

    Public Class Scanner
        Private ReadOnly _Config As HardwareConfig

        Friend Sub New(ByVal Config As HardwareConfig)
            _Config = Config
        End Sub

        Public Function GetScannerConfig() As HardwareConfig
            Return _Config
        End Function
    End Class

    Public Interface IHardwareConfig
    End Interface

    Public Class HardwareConfig
        Implements IHardwareConfig
        Public Property BaudRate As Integer
        Public Property BarcodePort As Integer
        Public Property DataBits As Integer
        Public Property DisableBarcodeReader As Integer
        Public Property DisableSelectStacker As Integer
        Public Property DisableTransportPrinter As Integer
        Public Property Model As L_SCANNERMODEL_ENUM
        Public Property Parity As Integer
        Public Property StopBits As Integer
        Public Property Timeout As Integer
        Public Property WriteOperationsLog As Integer
    End Class

    Public Class SessionInfo
        Public Property DataDirectory As String
        Public Property ApplicationDirectory As String
        Public Property ProfileDirectory As String
        Public Property Application As String
        Public Property LightSource As L_LIGHT_SOURCE_ENUM
        Public Property Synchronous As Boolean
    End Class

    Public Class SheetOutput
        Public ReadOnly Property PartialDataRecordinNCSFormat As String

        Friend Sub New(ByVal Record As String)
            PartialDataRecordinNCSFormat = Record
        End Sub
    End Class

    Public Class DocOutput
    End Class

    Public Class GeneralError
        Public ReadOnly Property Message As String
        Public ReadOnly Property ErrorType As L_ERRMSG_TYPE_ENUM
    End Class

    Public Class ScanError
        Public ReadOnly Property Description As String
    End Class

    Public Class scanErrors
        Inherits List(Of ScanError)
        Public ReadOnly Property RecoveryString As String
        Public ReadOnly Property ExpectedSheetString As String
        Public ReadOnly Property ExpectedSheetNo As Integer
    End Class

    Public Class Utilities
        Public Enum YesNumber
            No = 0
            Yes = 1
        End Enum
    End Class

    Public Enum L_PORT_ENUM
        L_PORT_USE_CURRENT = 0
        L_PORT_COM1 = &H1
    End Enum

    Public Enum L_SCANNERMODEL_ENUM
        L_SCANNERMODEL_DEFAULT = 0
    End Enum

    Public Enum L_STATE_ENUM
        L_STATE_IDLE = 0
        L_STATE_SCANNING = 1
    End Enum

    Public Enum L_SCANNER_STATE_ENUM
        L_SCANNER_STATE_CONFIGURED = 1
        L_SCANNER_STATE_NORESPONSE = 2
    End Enum

    Public Enum L_EVENTTYPES_ENUM
        L_EVENTTYPE_SHEETATPRINTHEAD = 0
        L_EVENTTYPE_DOCCOMPLETE = 1
        L_EVENTTYPE_SESSIONCOMPLETE = 2
    End Enum

    Public Enum L_ERRMSG_TYPE_ENUM
        L_ERRMSG_TYPE_UNKNOWN = 0
        L_ERRMSG_TYPE_FATAL = 1
        L_ERRMSG_TYPE_NOT_FATAL = 2
        L_ERRMSG_TYPE_YESNO_NOFATAL = 3
        L_ERRMSG_TYPE_YESNO_YESFATAL = 4
    End Enum

    Public Enum L_GENERROR_RESOLUTION_ENUM
        L_GENERROR_RESOLUTION_STOP = 0
        L_GENERROR_RESOLUTION_CONTINUE = 1
    End Enum

    Public Enum L_SCANERROR_RESOLUTION_ENUM
        L_SCANERROR_RESOLUTION_RESCAN = 1
        L_SCANERROR_RESOLUTION_STOP = 2
    End Enum

    Public Enum L_STACKDIRECTIVE_ENUM
        L_STACKDIRECTIVE_ALTERNATE = 1
        L_STACKDIRECTIVE_OUTPUT = 2
        L_STACKDIRECTIVE_SELECT = 3
    End Enum

    Public Enum L_WHENTOSTOP_ENUM
        L_WHENTOSTOP_EOFSHEET = 1
        L_WHENTOSTOP_EOFDOC = 2
    End Enum

    Public Enum L_KERNEL_ERRORMODE_ENUM
        L_KERNEL_ERRORMODE_MSGBOXES = 0
    End Enum

    Public Enum L_LIGHT_SOURCE_ENUM
        L_LIGHT_SOURCE_USE_CURRENT = 0
        L_LIGHT_SOURCE_UV = &H40
    End Enum

    Public Enum L_DIAGMODE_ENUM
        L_DIAGMODE_ON = 0
    End Enum

End Namespace
