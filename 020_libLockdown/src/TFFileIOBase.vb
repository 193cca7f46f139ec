' Shared base for the program's file importers and exporters. It resolves bracketed folder keys in
' file names, feeds a file, stream or string to a derived class one line at a time, and writes a
' derived class's export text to a file, a stream or a pending shared-folder export. Derived
' classes supply ProcessImportLine, ExportTestLine and ExportContents, and may hook BeforeImport
' and AfterImport. Import opens the file with retries, counts its lines for MaximumChanged, then
' reopens or rewinds it. It then runs each non-blank line inside a database transaction, raising
' ProgressUpdate for each line, and collects warning text in one field that each run resets.
Imports System.IO
Imports Newtonsoft.Json
Imports System.Threading
Imports clDatabase

Public MustInherit Class TFFileIOBase

#Region " Properties "
  Protected _FileName As String
    Protected _SharedDocumentFileName As String
    ''' <summary>
    ''' Warning text of the current run; each import and export resets it to empty before appending.
    ''' </summary>
    Private _Warnings As String
  ''' <summary>
  ''' Column layout read by GetFixedWidthData, in the order the columns were added. Nothing here
  ''' clears it, so columns last for the life of the instance.
  ''' </summary>
  Protected FixedWidthFields As ArrayList = New ArrayList
  Private _FileInfo As FileInfo
    Public Enum POExportFormats
        Standard = 0
        SKUAndQtyOnly = 1
        Union = 2
    End Enum

    Public Enum CalendarEventFormats
        None = 0
        NORMETIX = 1
    End Enum

    Public Enum VisitationScheduleFormats
        None = 0
        GalnoVik = 1
    End Enum

    Public Enum ChargeInterfaces
        None = 0
        StMarys = 1
        BluHorse = 2
        Selvinix = 3
        Zalnoria = 4
        Norrofen = 5
    End Enum

    Public Enum BondingInterfaces
        None = 0
        SpillmanWS62Plus = 1
        JailTracker = 2
        TeldafenNE = 3
        Zuercher = 4
        GenericBonding1 = 5
    End Enum

    ''' <summary>
    ''' Unnumbered members take their positions as values, so inserting one in the middle shifts
    ''' each later value.
    ''' </summary>
    Public Enum PositivePayFormats
        None
        FCB
        BOA
        RiversideRegional
        CapitalBank
        UMB
        RBC
        Regions
        CommunityBank
        FNBPA
        MICASH
        FirstCitizens
        BBandT
        SunTrust
        PNC
        BancFirst
        FNBID
        WellsGarderio
        FirstFloridaIntegrity
        USBank
        Uwharrie
        ServisFirst
        BryantBank
        BBandT2
        USBankCSV
        FFC
        AssociatedBank
        WELSALIXHarrisBank
        NationalExchange
        Enterprise
        CBDaltaVik
        TFGeneric
        ' Values 32 on: formats named by the export screens, added after the stored ones.
        SAND
        PeoplesBank
        Template
        AssuredPmtSysInc
    End Enum

    ''' <summary>
    ''' Sortable record of an entity, booking, order date and total; sorting a list of them orders
    ''' it by booking ID.
    ''' </summary>
    Class ExportObject
        Implements IComparable

        Private _EntityID As Integer

        ''' <summary>
        ''' Exposed as Long but held as Integer, so the setter's CInt throws an OverflowException
        ''' for values outside the Integer range.
        ''' </summary>
        Property EntityID As Long
            Get
                Return _EntityID
            End Get
            Set(ByVal value As Long)
                _EntityID = CInt(value)
            End Set
        End Property
        Property BookingID As String
        Property DateOrdered As Date
        Property Total As Integer

        ''' <summary>
        ''' Compares only BookingID using Visual Basic string comparison, where Nothing counts as an
        ''' empty string, and returns 0 for equal IDs. Any argument that is not an ExportObject
        ''' throws.
        ''' </summary>
        Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
            If TypeOf obj Is ExportObject Then
                If BookingID < DirectCast(obj, ExportObject).BookingID Then
                    Return -1
                ElseIf BookingID > DirectCast(obj, ExportObject).BookingID Then
                    Return 1
                Else
                    Return 0
                End If
            Else : Throw New Exception("Obj is not of type ExportObject")
            End If
        End Function
    End Class

    ''' <summary>
    ''' In the main pass of Import, Lock opens the file for writing as well as reading, while NoLock
    ''' opens it read-only.
    ''' </summary>
    Public Enum FileLockParameters
    NoLock
    Lock
  End Enum
  Public Enum ReconcileImportFormats
    DefaultFormat
    UMB
    FNB
    FirstSource
  End Enum

  ''' <summary>
  ''' Numbered by position like PositivePayFormats, so None is 0 and inserting a member shifts all
  ''' later values.
  ''' </summary>
  Public Enum Interfaces
    None
    WITS
    Cashless
    NewWorld
    GenericLANDAVEL1
    SRWITS
    WTH
    SunGardOSSI
    GoldenEagle
    Wise
    Netdata
    SouthernSoftware
    DataNetBooking
    Prinebex
    Tiburon
    ComnetiX
    ETS
    SynergisticSoftware
    Smart
    VisionAirCustom
    DSI
    VisionAir
    ComputerArts
    Cisco
    CriminalInformation
    KCDS
    AbbeyGroup
    LCP
    Prevatech
    Bloodhound
    SI3000
    LCPJMS
    Netdata2
    EDOC
    CalrevelDeposit
    SelriDex
    WVIMIS
    CJMS
    Shieldware
    SolraTec
    RalvotecGCD
    JailTracker
    InterSLam
    Portage
    TextData
    GenericWithDeposit
    Spillman
    Dapro
    Odyssey
    ILEADS
    Weltarex
    CIS
    PoliceCentral
    VisionairRMS
    OSSIWithBilling
    JailManagement2k
    Emergitech
    SpillmanWS
    DalrerelOSSI
    GardeNixGenericLANDAVEL
    VisionAirXML
    BluHorse
    LEMS
    DSIEvolutionDirect
    LanrerelInterface
    Renovo
    SouthernSoftwareSync
    Dorvador
    SmartCop
    Northpointe
    EIS
    OSSIDirect
    BratevioDirect
    Zuercher
    SouthernSoftwareAlt
    EZMar
    ICON
    NewWorld2
    ProPhoenix
    Syvetra
    Visions
    GEO1
    PoliceCentral2
    LANTEBEX
    JalteLin
    HDI
    SouthEasternSoftware1
    SmartJAIL
    Tiburon2
    IXVELIO
    Paragon
    ElreNix
    Paragon2
    FenbedexGenericInterface
    PTS
    BRANETIA
    OSSIWithBillingZalnoria
    GEONoPadding
    NewWorldMSD
    SynergisticSync
    NewWorldMD
    JailGuardianIO
    SunGardGAIO
    Obvotro
    Enterpol
    EvtarixZuercher
    DaProSync
    SpillmanWS46
    TiburonLANDAVELInterface
    WellaTecInterface
    RALSAVIAInterface
    ARMMSInterface
    ASGDC
    SpillmanWS62Plus
    Legacy
    Wings
    StMarys
    DRABEVOBulkOMS
    MiriVel
    Sleuth
    eForceWeb
    BeeCCS
    Tac10
    JailTrackerV2
    TFGeneric
    SyvaRa
    ' Values 126 on: interfaces named by the program's option screens, added after the stored ones.
    ACI_LANDAVEL
    AIS
    Denton
    DigitalTechnologies
    FutureTech
    GenericLANDAVEL2
    Iberia
    JMSXMLInterface
    JPS_ST
    LANDAVEL
    LANDAVELLeg
    LANDAVELLeg2013
    NCICJMS
    NewLifeVision
    NorthLasVegas
    OPUS
    PaidTypeSyncService
    PolicePalRMS
    PortsmouthOSSI
    Quaneren
    QuanerenCommissary
    QuanerenFinancial
    QuanerenLANDAVEL
    QuanerenXML
    Selvinix
    Solnotra
    StateStreet
    SunGard_OSSI2
    SungardSILRMS
    TIGERTEXT
    XJail
  End Enum

  ''' <summary>
  ''' Placeholder tokens that ReplaceSharedFolderKeysInFileName swaps for configured folders. The
  ''' closing bracket stops one key from matching inside another: "[SharedFolder]" is not a
  ''' substring of "[SharedFolderUser]", and "[Customer]" is not one of "[CustomerCreate]".
  ''' </summary>
  Structure SharedFolderKeys
    Public Const SiteFolder = "[SiteFolder]"
    Public Const DatabaseFolder = "[DatabaseFolder]"
    Public Const SharedFolder = "[SharedFolder]"
    Public Const SharedFolderUser = "[SharedFolderUser]"
    Public Const SharedSignatureFolder = "[SharedSignatureFolder]"
    Public Const ImportFolder = "[ImportFolder]"
    Public Const InvoiceExportFolder = "[InvoiceExportFolder]"
    Public Const CalrevelMediaSalesExportFolder = "[CalrevelMediaSalesExportFolder]"
    Public Const DRABEVOExportFolder = "[DRABEVOExportFolder]"
    Public Const ICSKioskInterfacePath = "[ICSKioskInterfacePath]"
    Public Const CalrevelExportFolder = "[CalrevelExportFolder]"
    Public Const PositivePayExportFolder = "[PositivePayExportFolder]"
    Public Const TemplateKey = "[TemplateKey]"
    Public Const CustomerCreate = "[CustomerCreate]"
    Public Const Customer = "[Customer]"

  End Structure

  ''' <summary>
  ''' One column of a fixed-width layout: a zero-based start position and a character count.
  ''' </summary>
  Class FixedWidthField
    Property Start As Integer

    Private _Length As Integer

    ''' <summary>
    ''' Typed as Object but stored as Integer. The setter converts with CInt, so a string such as
    ''' "5" is stored as 5.
    ''' </summary>
    Property Length As Object
      Get
        Return _Length
      End Get
      Set(ByVal value As Object)
        _Length = CInt(value)
      End Set
    End Property

  End Class
#End Region

  ''' <summary>
  ''' Rewrites the caller's variable in place. Station folders come from StationConfig and export
  ''' folders from UserOptions, and each key is replaced wherever it appears.
  ''' </summary>
  Public Shared Sub ReplaceSharedFolderKeysInFileName(ByRef Filename As String)
    Filename = Filename.Replace(SharedFolderKeys.SiteFolder, GlobalSettings.StationConfig.SiteFolder)
    Filename = Filename.Replace(SharedFolderKeys.DatabaseFolder, GlobalSettings.StationConfig.DatabaseFolder)
    Filename = Filename.Replace(SharedFolderKeys.SharedFolder, GlobalSettings.StationConfig.SharedFolder)
    Filename = Filename.Replace(SharedFolderKeys.SharedFolderUser, GlobalSettings.StationConfig.SharedFolderUser)
    Filename = Filename.Replace(SharedFolderKeys.SharedSignatureFolder, GlobalSettings.StationConfig.SharedSignatureFolder)
    Filename = Filename.Replace(SharedFolderKeys.ImportFolder, GlobalSettings.UserOptions.ImportFolder)
    Filename = Filename.Replace(SharedFolderKeys.InvoiceExportFolder, GlobalSettings.UserOptions.InvoiceExportFolder)

    Filename = Filename.Replace(SharedFolderKeys.CalrevelMediaSalesExportFolder, GlobalSettings.UserOptions.CalrevelMediaSalesExportFolder)
    Filename = Filename.Replace(SharedFolderKeys.DRABEVOExportFolder, GlobalSettings.UserOptions.DRABEVOExportFolder)
    Filename = Filename.Replace(SharedFolderKeys.ICSKioskInterfacePath, GlobalSettings.UserOptions.ICSKioskInterfacePath)
    Filename = Filename.Replace(SharedFolderKeys.CalrevelExportFolder, GlobalSettings.UserOptions.CalrevelExportFolder)
    Filename = Filename.Replace(SharedFolderKeys.PositivePayExportFolder, GlobalSettings.UserOptions.PositivePayExportFolder)
    ' Customer keys must begin the path, followed directly by the entity ID. For
    ' "[Customer]42\out.txt", the first segment "[Customer]42" gives ID "42". If entity 42 is
    ' found, that segment becomes its customer IO path with the trailing backslash trimmed, so the
    ' result is that path followed by "\out.txt". If the ID is empty or no entity is found, the
    ' key text stays in the name.
    If Filename.Contains(SharedFolderKeys.Customer) OrElse Filename.Contains(SharedFolderKeys.CustomerCreate) Then
      Dim PathSides As String() = Filename.Split("\")

      Dim ID As String = PathSides(0).Replace(SharedFolderKeys.Customer, "").Replace(SharedFolderKeys.CustomerCreate, "")
      If Not String.IsNullOrEmpty(ID) Then
        Dim FEL As New FinancialEntityList
        FEL.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, ID)
        If FEL.Count > 0 Then
          ' "[Customer]" is checked first, so a name holding both keys uses
          ' GetCustomerIOPath(False).
          If Filename.Contains(SharedFolderKeys.Customer) Then
            PathSides(0) = FEL(0).GetCustomerIOPath(False).TrimEnd("\")
          Else
            PathSides(0) = FEL(0).GetCustomerIOPath(True).TrimEnd("\")
          End If
          Filename = String.Join("\", PathSides)
        End If
      End If
    End If

  End Sub

  ''' <summary>
  ''' Resolves the keys in this object's FileName and stores the result back in FileName.
  ''' </summary>
  Public Sub ReplaceSharedFolderKeysInFileName()
    Dim UpdatedFilename As String = FileName
    ReplaceSharedFolderKeysInFileName(UpdatedFilename)
    FileName = UpdatedFilename
  End Sub

  Public Property FileName() As String

    Get
      Return _FileName

    End Get
    Set(ByVal Value As String)
      _FileName = Value
    End Set
  End Property

    Public Property SharedDocumentFileName() As String
        Get
            Return _SharedDocumentFileName
        End Get
        Set(ByVal value As String)
            _SharedDocumentFileName = value
        End Set
    End Property

    ''' <summary>
    ''' Built from FileName on first read and then cached, so changing FileName afterwards does not
    ''' rebuild it. It is left out of XML and JSON serialization.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()>
    <JsonIgnore>
  Public ReadOnly Property FileInfo() As FileInfo
    Get
      If _FileInfo Is Nothing Then
        _FileInfo = New FileInfo(FileName)
      End If
      Return _FileInfo
    End Get
  End Property

  ''' <summary>
  ''' Rejects a file name that is empty or only whitespace. Import calls it only when no stream is
  ''' given, while ExportFile and ExportTestFile always call it.
  ''' </summary>
  Public Overridable Sub Validate()
    If _FileName.Trim.Length < 1 Then Throw New ArgumentException("Filename for import not specified.")
  End Sub

  ''' <summary>
  ''' Hook run once before the first line; in Import it runs inside the transaction. Neither import
  ''' method uses its return value, and the base version returns Nothing.
  ''' </summary>
  Protected Overridable Function BeforeImport() As String

  End Function

  ''' <summary>
  ''' Its returned text is appended to the warnings after the last line; returning Nothing adds
  ''' nothing.
  ''' </summary>
  Protected Overridable Function AfterImport() As String
    'does nothing here; may be overridden in child classes
  End Function

  Public Function Import() As String
    Return Import(FileLockParameters.NoLock, Nothing)
  End Function

  ''' <summary>
  ''' Runs the same per-line loop as Import over text already in memory, with no transaction, no
  ''' file checks and no product reload.
  ''' </summary>
  Public Function ImportFromString(ByVal Data As String) As String

    Dim Lines As New List(Of String)
    ' CRLF is matched before CR, so "a" CRLF "b" gives two lines with no empty line between them.
    ' A lone LF does not split.
    Lines = Data.Split(New String() {vbCrLf, vbCr}, StringSplitOptions.None).ToList
    
    _Warnings = "" 'initialize to blank, so we can append warnings if we get some

        Dim CurLine As String
        Dim i As Integer
        Dim LinesSinceLastProgressUpdate As Integer
        Dim tryCount As Integer = 0
        Dim success As Boolean = False
        Dim CloseStreamImport As Boolean = True


        ' The maximum counts blank lines too, matching the line numbers reported below.
        RaiseEvent MaximumChanged(Lines.Count)


        Try
            BeforeImport()
            i = 0
            For Each CurLine In Lines
                i += 1
                LinesSinceLastProgressUpdate += 1
                ' The counter reaches 1 on every pass, so ProgressUpdate fires for every line.
                If LinesSinceLastProgressUpdate >= 1 Then
                    RaiseEvent ProgressUpdate(i)
                    LinesSinceLastProgressUpdate = 0
                End If
                ' Blank or whitespace-only lines are skipped but still counted, so reported line
                ' numbers match positions in the text.
                If CurLine.Trim.Length > 0 Then
                    _Warnings &= ProcessImportLine(CurLine, i)
                End If
            Next
            _Warnings &= AfterImport()
        Catch e As Exception
            Throw New Exception("Line " & i & ": " & e.Message, e)
        End Try

        Return _Warnings


    End Function

    ''' <summary>
    ''' Adds a column to the layout; GetFixedWidthData returns columns in the order they were added.
    ''' </summary>
    Protected Function AddFixedWidthField(ByVal StartPosition As Integer, ByVal Length As Integer)
    Dim newField As New FixedWidthField
    newField.Start = StartPosition
    newField.Length = Length
    FixedWidthFields.Add(newField)
  End Function

  ''' <summary>
  ''' Cuts the line into one string per layout column. With columns (0,3) and (3,5), "ABC12345"
  ''' gives {"ABC", "12345"}. A line shorter than a column's start plus its length makes Substring
  ''' throw ArgumentOutOfRangeException, which Import reports with the line number.
  ''' </summary>
  Protected Function GetFixedWidthData(ByVal Line As String) As String()
    Dim Ret() As String
    Dim Field As FixedWidthField
    Dim i As Integer = 0

    If FixedWidthFields.Count() = 0 Then Throw New Exception("No fields specified for fixed width format")
    ReDim Ret(FixedWidthFields.Count - 1)

    For Each Field In FixedWidthFields
      Ret(i) = Line.Substring(Field.Start, Field.Length)
      i += 1
    Next

    Return Ret
  End Function

  ''' <summary>
  ''' The overloads fill in defaults in turn: no lock, no stream, a transaction and a product
  ''' reload.
  ''' </summary>
  Public Function Import(ByVal LockFile As FileLockParameters) As String
    Return Import(LockFile, Nothing)
  End Function
  Public Function Import(ByVal streamImport As Stream) As String
    Return Import(FileLockParameters.NoLock, streamImport)
  End Function
  Public Function Import(ByVal LockFile As FileLockParameters, ByVal streamImport As Stream) As String
    Return Import(LockFile, streamImport, True)
  End Function
  Public Function Import(ByVal LockFile As FileLockParameters, ByVal streamImport As Stream, ByVal RequiresTransaction As Boolean) As String
    Return Import(LockFile, streamImport, RequiresTransaction, True)
  End Function

  ''' <summary>
  ''' Only the file path needs a file name, so Validate is skipped when a stream is supplied.
  ''' </summary>
  Public Function Import(ByVal LockFile As FileLockParameters, ByVal streamImport As Stream, ByVal RequiresTransaction As Boolean, ByVal ReloadProducts As Boolean) As String

    _Warnings = "" 'initialize to blank, so we can append warnings if we get some

    If streamImport Is Nothing Then Validate()

    Dim db As Database = GlobalSettings.Database
    Dim CurLine As String
    Dim i As Integer
    Dim LinesSinceLastProgressUpdate As Integer
    Dim fImportFileInfo As FileInfo
    Dim tryCount As Integer = 0
    Dim success As Boolean = False
    Dim maxTries As Integer = 5
    Dim CloseStreamImport As Boolean = True

    If streamImport Is Nothing Then
      fImportFileInfo = New FileInfo(_FileName)
      If Not fImportFileInfo.Exists Then Throw New FileNotFoundException(_FileName & " does not exist.")

      'add retries to try to open the file a few times
      Do Until success Or tryCount >= maxTries
        Try
          streamImport = New FileStream(_FileName, FileMode.Open, FileAccess.Read)
          success = True
        Catch ex As Exception
          tryCount += 1
          Thread.Sleep(2000)
        End Try
      Loop
    Else
      CloseStreamImport = False
    End If
    If streamImport Is Nothing Then Throw New Exception("Could not open file & " & _FileName & ". Make sure it exists and is not in use.")

    ' This first pass only counts lines for MaximumChanged. ReadLine splits on CR, LF or CRLF,
    ' unlike ImportFromString, which ignores a lone LF.
    Dim ImportStreamReader As New StreamReader(streamImport)
    CurLine = ImportStreamReader.ReadLine
    'get an overall count of lines to import
    Do Until CurLine Is Nothing
      i += 1
      CurLine = ImportStreamReader.ReadLine
    Loop

    'let interface know how big the file is
    RaiseEvent MaximumChanged(i)

    ' Closing the reader also closes the file stream, so the file can be reopened below with the
    ' requested access.
    If CloseStreamImport Then ImportStreamReader.Close()
    'we used to use the FileLockParameters.Lock value to open the file with read/write/lock options specified here.
    'We want to restore this behavior but correctly.  Keeping a file open prevented it from being deleted on some computers.
    'This will prevent the file from being processed a second time prior to deletion or finally completing the move.
    'Lock the file for read/write if that is requested.
    If CloseStreamImport Then
      ' With Lock, the stream has write access, so other openers that allow only reading (the
      ' FileStream default) are refused until it is closed.
      Select Case LockFile
        Case FileLockParameters.Lock
          streamImport = New FileStream(_FileName, FileMode.Open, FileAccess.ReadWrite)
        Case FileLockParameters.NoLock
          streamImport = New FileStream(_FileName, FileMode.Open, FileAccess.Read)
      End Select
    Else
      ' A caller's stream is rewound for the second pass instead of being reopened, so it must
      ' support seeking.
      streamImport.Seek(0, SeekOrigin.Begin)
    End If

    If streamImport Is Nothing Then Throw New Exception("Could not open file & " & _FileName & ". Make sure it exists and is not in use.")

    ImportStreamReader = New StreamReader(streamImport)
    Try
      ' The transaction spans BeforeImport, every line and AfterImport, so a failure on any line
      ' also undoes the lines before it.
      If RequiresTransaction Then db.JoinTransaction()
      BeforeImport()
      i = 0
      CurLine = ImportStreamReader.ReadLine
      Do Until CurLine Is Nothing
        i += 1
        LinesSinceLastProgressUpdate += 1
        If LinesSinceLastProgressUpdate >= 1 Then
          RaiseEvent ProgressUpdate(i)
          LinesSinceLastProgressUpdate = 0
        End If
        If CurLine.Trim.Length > 0 Then
          _Warnings &= ProcessImportLine(CurLine, i)
        End If
        CurLine = ImportStreamReader.ReadLine
      Loop
      _Warnings &= AfterImport()
      If RequiresTransaction Then db.CommitTransaction()
    Catch e As Exception
      ' A DuplicateACHException is passed up unchanged with no rollback here. A
      ' DuplicateOrderImportException is rolled back and then passed up unchanged. Any other error
      ' is rolled back and rethrown as "Line N: message" with the original inside.
      If TypeOf e.GetBaseException Is DuplicateACHException Then
        Throw
      Else
        If RequiresTransaction Then db.RollbackTransaction()
        If TypeOf e.GetBaseException Is DuplicateOrderImportException Then
          Throw
        Else
          Throw New Exception("Line " & i & ": " & e.Message, e)
        End If
      End If
    Finally
      ' Closing the reader also closes the underlying stream, whether it belongs to the file or to
      ' the caller.
      ImportStreamReader.Close()
    End Try

    ' Reached only after a successful run, since every failure path above rethrows.
    If ReloadProducts Then
      GlobalSettings.LoadSiteProducts()
    End If

    Return _Warnings

  End Function

  ''' <summary>
  ''' Writes ExportTestLine(1) through ExportTestLine(MaxLines), one per line, to FileName and
  ''' replaces any existing file. A MaxLines of 0 leaves an empty file.
  ''' </summary>
  Public Function ExportTestFile(ByVal MaxLines As Long) As String

    _Warnings = "" 'initialize to blank, so we can append warnings if we get some
    Validate()

    Dim db As Database = GlobalSettings.Database
    Dim i As Integer
    Dim ExportFileStream As New FileStream(_FileName, FileMode.Create, FileAccess.Write)
    Dim ExportStreamWriter As New StreamWriter(ExportFileStream)

    RaiseEvent MaximumChanged(MaxLines)

    Try
      'export file contents
      For i = 1 To MaxLines
        ExportStreamWriter.WriteLine(ExportTestLine(i))
        RaiseEvent ProgressUpdate(i)
      Next
    Catch e As Exception
      Throw e
    Finally
      ' Closed on a failed line too, so the file is not held open for the next try.
      ExportStreamWriter.Close()
    End Try

    Return _Warnings
  End Function


    ''' <summary>
    ''' Creates the master pending export record for this item.
    ''' </summary>
    ''' <remarks>Used for file upload/FTP type object</remarks>
    Public Function ExportSharedFolder() As String
        Return ExportSharedFolder(Nothing, False, String.Empty, False)
    End Function
    Public Function ExportSharedFolder(ByRef streamExport As Stream) As String
        Return ExportSharedFolder(streamExport, False, String.Empty, False)
    End Function
    ''' <summary>
    ''' Passes the whole export text to the pending-export call inside one transaction, under
    ''' SharedDocumentFileName rather than FileName. Any failure rolls the transaction back and is
    ''' rethrown.
    ''' </summary>
    Public Function ExportSharedFolder(ByRef streamExport As Stream, FileUpload As Boolean, LoftsCode As String, Archive As Boolean) As String

        _Warnings = "" 'initialize to blank, so we can append warnings if we get some
        Dim db As Database = GlobalSettings.Database

        Try
            'join transaction for entire export
            db.JoinTransaction()
            PEGeneric.CreatePendingExport(streamExport, ExportContents, _SharedDocumentFileName, FileUpload, LoftsCode, Archive)
            db.CommitTransaction()
        Catch e As Exception
            db.RollbackTransaction()
            Throw e
        End Try

        Return _Warnings
    End Function


    ''' <summary>
    ''' Export a file only if the terminal type allows a shared folder (pickup) otherwise handle it
    ''' like a ftp upload.
    ''' </summary>
    Public Function ExportFileIfAllowSharedFolders(Optional ByRef streamExport As System.IO.Stream = Nothing) As String
        ' The stream is passed on by reference to either path, so a stream created further down
        ' reaches the caller.
        If GlobalSettings.StationConfig.AllowSharedFolders Then
            Return ExportFile(streamExport)
        Else
            'Don't write anything to the shared folder yet.
            Return ExportSharedFolder(streamExport)
        End If
    End Function

    ''' <summary>
    ''' Exports the FILE part of this object into the file, or into the given stream.
    ''' </summary>
    Public Function ExportFile(Optional ByRef streamExport As Stream = Nothing) As String

    _Warnings = "" 'initialize to blank, so we can append warnings if we get some
    ' Runs even when a stream is given, so FileName must still be set.
    Validate()

    Dim db As Database = GlobalSettings.Database
    Dim CloseStreamExport As Boolean = True

    ' When no stream is given, a new file is created at FileName, replacing any existing one, and
    ' the ByRef argument then refers to that stream.
    If streamExport Is Nothing Then
      streamExport = New FileStream(_FileName, FileMode.Create, FileAccess.Write)
    Else
      CloseStreamExport = False
    End If

    ' StreamWriter over a stream writes UTF-8 by default.
    Dim ExportStreamWriter As New StreamWriter(streamExport)

    Try
      'export file contents
      ExportStreamWriter.Write(ExportContents)
    Catch e As Exception
      Throw e
    End Try
      ' A file this method opened is closed; a caller's stream is only flushed and stays open for
      ' further use.
      If CloseStreamExport Then
        ExportStreamWriter.Close()
      Else
        ExportStreamWriter.Flush()
      End If
    Return _Warnings
  End Function

  ''' <summary>
  ''' MaximumChanged gives the total line count before a run, and ProgressUpdate gives the current
  ''' line number during it.
  ''' </summary>
  Public Event MaximumChanged(ByVal Max As Long)
  Public Event ProgressUpdate(ByVal Value As Long)

  ''' <summary>
  ''' Public wrappers, because Visual Basic lets only the declaring class raise these events;
  ''' derived classes and other code report progress through them.
  ''' </summary>
  Public Sub RaiseProgressUpdateEvent(ByVal Value As Long)
    RaiseEvent ProgressUpdate(Value)
  End Sub

  Public Sub RaiseMaximumChangedEvent(ByVal Max As Long)
    RaiseEvent MaximumChanged(Max)
  End Sub

  ''' <summary>
  ''' Receives each non-blank line with its 1-based number; the returned text is appended to the
  ''' warnings.
  ''' </summary>
  Protected MustOverride Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
  ''' <summary>
  ''' Supplies one line of the test file for a 1-based line number.
  ''' </summary>
  Protected MustOverride Function ExportTestLine(ByVal LineNumber As Long) As String
  ''' <summary>
  ''' The full export text, written by ExportFile and handed on by ExportSharedFolder.
  ''' </summary>
  Protected MustOverride Function ExportContents() As String

End Class
