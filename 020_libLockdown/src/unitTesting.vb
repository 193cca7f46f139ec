' Runs a scripted test file against the database, one step per line, inside a unit-testing session
' that is either saved or thrown away at the end. The constructor hooks the debit-time mocks to
' this instance. Run resets global caches and mock state, reads the file through ReadUnitTestFile,
' and passes each line to ParseStep while counting steps. Afterwards it reports leftover
' transactions and factory objects through events. The list and table fields are per-run working
' state shared by the step handlers, and the registry, facility and service-user settings are
' restored whatever the outcome.
Imports System.Text
Imports clDatabase

Partial Public Class UnitTest
    Implements IDisposable

    Private _IgnoreBreakpoints As Boolean = False

    Private _name As String
    Private _filename As String

#Region "local variables"
    Private _iCurrentStep As Long
    Private _TransactionDepth As Integer = 1
    Private _sOutMsg As New StringBuilder
    Private _bRunSuccess As Boolean
    Private _bFailExpected As Boolean
    Private _PODetails As New InventoryDetailList      'number of bins given/number of items/amount we expect
    Private _PORcptDetails As New InventoryDetailList  'number of bins given/number of items/amount we expect
    Private _InvAdjustDetails As New InventoryDetailList      'number of bins given/number of items/amount we expect
    Private _CustomerInvoiceDetails As New InventoryDetailList
    Private _CustomerEntities As New CustomerEntityList
    Private _ReleaseGroupEntities As New FinancialEntityList
    Private _BillParameters As New ArrayList  'ordered exactly in the way the parameters should be entered in (ex: group/sld/state/location...)
    Private _ComboBillEntity As FinancialEntity  'since this gets reused, we need to have it twice.
    Private _BillGroupEntities As New FinancialEntityList
    Private _PayGroupEntities As New FinancialEntityList
    Private _WorkSignoutReferences As New Hashtable
    Private _TargetBankAccountID As Int32 = 0
    Private _FromBankAccountID As Int32 = 0
    Private _SettlementEntities As New FinancialEntityList
    Private _JobAssignments As New Hashtable
    Private _RemitTags As New ArrayList
    Private _TagString As String
    Private _DebitCardReleases As New DebitReleaseList
    Private _ClearedDebitCardReleases As New DebitReleaseList
    Private _VoidedDebitCardReleases As New DebitReleaseList
    Private _PropertyItems As New ResidentPropertyList
    ''' <summary>
    ''' Set when the instance is built, so GlobalSettings.InventoryLocations must already hold at
    ''' least one entry, or construction fails on the index.
    ''' </summary>
    Private _CurrentInventory As FinancialEntity = GlobalSettings.InventoryLocations(0)
    Private Timer As New HighPerfTimer
    Private _PreviousStepBalance As Boolean = False
    Private _PreviousBalanceEntity As FinancialEntity
    Private _CurrentDeductionRules As New DeductionRuleList
    Private _DebitTimePurchases As New Queue
    Private _TelmateOrderTotals As New List(Of TelmateCommissaryPodService.CommissaryTotal)
    Private _TelmateOrders As New List(Of TelmateCommissaryPodService.CwsOrder)
    Private _TransactionList As New TransactionList
    Private _ProductPricesMasterList As New ProductPriceList
    Private _PricelistChanges As New Dictionary(Of Long, List(Of PricelistChange.Properties))

#End Region

    Public validationErrors As String = ""

    Public Event MaximumChanged As MaximumChangedEventHandler
    Public Event ProgressUpdate As ProgressUpdateEventHandler
    Private _GCNumberRequested As String
    ''' <summary>
    ''' Starts as Cancel, so nothing counts as granted until a result is stored here.
    ''' </summary>
    Private _PermissionRequestedResult As MsgBoxResult = MsgBoxResult.Cancel

    ''' <summary>
    ''' FilePath is kept as the prefix that FullFilePath joins to relative names. Every debit-time
    ''' mock reports purchases to this instance from construction onward, not only while Run is
    ''' active.
    ''' </summary>
    Public Sub New(ByVal FilePath As String)

        _TestFilesPath = FilePath

        For Each dbmock As IDebitTimeMock In ServiceWrappers.DebitTimeMocks
            AddHandler dbmock.DebitTimePurchased, AddressOf DebitTimePurchased
        Next
    End Sub

    Public Property IgnoreBreakpoints() As Boolean
        Get
            Return _IgnoreBreakpoints
        End Get
        Set(value As Boolean)
            _IgnoreBreakpoints = value
        End Set
    End Property

    Public Property Name() As Object
        Get
            Return _name
        End Get
        Set(ByVal value As Object)
            _name = CStr(value)
        End Set
    End Property

    Public Property Filename As String
        Get
            Return _filename
        End Get
        Set(value As String)
            _filename = value
        End Set
    End Property

    Public Property Database As clDatabase.Database
        Get
            Return _Database
        End Get
        Set(value As clDatabase.Database)
            _Database = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the success flag, which is set to True before the steps run. The post-run checks
    ''' below only raise events and never clear it, so those problems do not change the returned
    ''' value. If anything throws, OutMsg and OutStepCount are left unassigned and the exception
    ''' propagates once the Finally block has restored the global state.
    ''' </summary>
    Public Function Run(ByRef OutMsg As String, ByRef OutStepCount As Long, ByVal KeepChanges As Boolean) As Boolean
        Dim fileLines() As String
        Dim strLine As String
        'we're going to save our registry so we can reset it back to what it was when finished
        Dim SavedRegistry As clDatabase.Registry = GlobalSettings.Registry
        Dim OldFacility As Facility = GlobalSettings.CurrentFacility
        Dim OldServiceUser As Boolean = GlobalSettings.CurrentUser.IsServiceUser
        ' Tracks whether the database session is open so that the Finally block ends it only once,
        ' and only if StartUnitTesting was actually reached.
        Dim bTestingStarted As Boolean = False

        Try
            ServiceWrappers.UnitTesting = True
            'do other site cleanup that needs to happen for every unit test run
            'to avoid accidentally persisting data from a segment of an old unit 
            'test to a later unit test and causing some sort of mysterious failure
            GlobalSettings.UnitTestCleanup()
            GlobalSettings.Registry.ClearAllCacheItems()
            GlobalSettings.SiteRegistry.ClearAllCacheItems()
            GlobalSettings.DBLoadStartup()
            GlobalSettings.DBLoadAfterUser()
            DebitTimeUnitTest.ClearHash()
            SELROLORUnitTest.ClearBalances()
            SELROLORUnitTest.ClearSELROLORBratevioResponse()
            SELROLORUnitTest.ClearSELROLORBratevioRequest()
            SELROLORUnitTest.LoadDefaultSELROLORBratevioResponse()
            SELROLORUnitTest.ClearSELROLORBratevioResidentUpdated()
            GlobalSettings.CashDrawer.BankAccountID = GlobalSettings.CashDrawer.BankAccountID 'refresh the banks
            GlobalSettings.Registry.SaveSettingDB("Version5UpgradeDate", "1/1/1900", 0, 0, 0, True, True, GlobalSettings.Database, True, "")

            'make sure our date override is cleared out
            CancelOverrideDate()
            _WorkSignoutReferences.Clear()

            fileLines = ReadUnitTestFile()
            ' The maximum is one less than the number of elements, so a file split into 10 pieces
            ' reports 9.
            RaiseEvent MaximumChanged(fileLines.Length - 1)
            _iCurrentStep = 1

            ' Reset to zero for this run and later compared with the database's own depth, so the
            ' steps must leave both at the same value.
            _TransactionDepth = 0
            _sOutMsg.Length = 0
            _bRunSuccess = True

            _Database.StartUnitTesting()
            bTestingStarted = True

            ' Steps run strictly in file order, and _iCurrentStep is advanced after each one, so
            ' ParseStep always sees the one-based number of the line it is handling.
            For Each strLine In fileLines
                ParseStep(strLine)
                _iCurrentStep += 1
            Next

            If _Database.TransactionDepth <> _TransactionDepth Then
                RaiseEvent MiscError("Mismatched Transaction Handlers." & _
                                     "  TransactionDepth: " & _Database.TransactionDepth, Me.Filename)
            End If
            If KeepChanges Then
                If _Database.TransactionInProgress Then
                    RaiseEvent TransactionStillActive()
                End If
                _Database.SaveUnitTesting()
                ' Cleared straight after the session is saved or stopped, so the Finally block
                ' does not stop it a second time.
                bTestingStarted = False
            Else
                If _Database.TransactionInProgress Then
                    RaiseEvent TransactionStillActive()
                End If
                _Database.StopUnitTesting()
                bTestingStarted = False
                'if we've kept the changes of a unit test, the period start date can't change.
                GlobalSettings.LoadPeriodStartDate()
            End If

            ' A pool of more than 5 after a run is reported. For example, a count of 6 raises
            ' AccountPoolError(6).
            If GlobalSettings.AccountListPoolCount() > 5 Then
                RaiseEvent AccountPoolError(GlobalSettings.AccountListPoolCount())
            End If

            If GlobalSettings.TransactionFactory.Count > 0 Then
                RaiseEvent MiscError("TransactionFactory Count: " & GlobalSettings.TransactionFactory.Count, Me.Filename)
            End If

            If GlobalSettings.JournalEntryFactory.Count > 0 Then
                RaiseEvent MiscError("JournalEntryFactory Count: " & GlobalSettings.JournalEntryFactory.Count, Me.Filename)
            End If

            OutMsg = _sOutMsg.ToString
            ' _iCurrentStep starts at 1 and gains one per line, so 10 lines leave it at 11 and
            ' report 10 steps, which equals the element count.
            OutStepCount = _iCurrentStep - 1
        Finally
            ' Reached only when an exception escaped between StartUnitTesting and the save or stop
            ' above, so the session is ended without saving.
            If bTestingStarted Then
                _Database.StopUnitTesting()
            End If
            'restore our registry/facility
            GlobalSettings.Registry = SavedRegistry
            GlobalSettings.CurrentFacility = OldFacility
            GlobalSettings.CurrentUser.IsServiceUser = OldServiceUser
            ServiceWrappers.UnitTesting = False
        End Try

        Return _bRunSuccess
    End Function

    ''' <summary>
    ''' Plain string concatenation adds no separator. The stored path must therefore end with one:
    ''' "C:\tests\" joined with "a.txt" gives "C:\tests\a.txt".
    ''' </summary>
    Private Function FullFilePath(ByVal strval As String) As String
        Return _TestFilesPath & strval
    End Function


    Private Function ReadUnitTestFile() As String()
        Dim buffer As String
        Dim fileInfo As System.IO.FileInfo
        Dim textReader As System.IO.StreamReader

        ' Opens the Filename property value as given, not a path built by FullFilePath.
        fileInfo = New System.IO.FileInfo(_filename)
        textReader = fileInfo.OpenText()
        Try
            buffer = textReader.ReadToEnd()
        Finally
            ' Closing in Finally releases the file handle even when ReadToEnd throws.
            textReader.Close()
        End Try

        ' Splits only on carriage returns. With CRLF endings, every element after the first begins
        ' with a line feed, and a trailing CR leaves a final empty element. ParseStep receives
        ' these as they are.
        Return buffer.Split(ControlChars.Cr)
    End Function

End Class
