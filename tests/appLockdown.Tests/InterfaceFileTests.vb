' Each test points ImportFolder at a temporary folder of its own, made in the constructor and
' restored and deleted in Dispose. xUnit builds a new instance for each test, so no test sees
' another's files. A test writes an input file in the layout the menu entry reads, runs the entry
' through Run, which closes the window and hands back the dialogs it recorded, and then looks up
' the residents by ID through Resident. NewID makes random numeric IDs.
Imports System.Reflection

''' <summary>
''' Imports and exports of the Import/Export menu run with files in the layout their code reads:
''' NetData and Prinebex resident imports, the collection agency debt export.
''' </summary>
<Collection("Program")>
Public Class InterfaceFileTests
    Implements IDisposable

    ''' <summary>
    ''' The GUID in the name keeps this folder apart from those of other instances and earlier runs.
    ''' </summary>
    Private ReadOnly _Folder As String = Path.Combine(Path.GetTempPath(), "interface-" & Guid.NewGuid.ToString("N"))
    Private ReadOnly _SavedImportFolder As String

    Public Sub New(ByVal Program As ProgramFixture)
        Directory.CreateDirectory(_Folder)
        ' The option is read before it is overwritten so that Dispose can put the user's folder
        ' back.
        _SavedImportFolder = Globals.GlobalSettings.UserOptions.ImportFolder
        Globals.GlobalSettings.UserOptions.ImportFolder = _Folder
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Globals.GlobalSettings.UserOptions.ImportFolder = _SavedImportFolder
        ' The delete is recursive, so it takes the written input files and any export file with
        ' it.
        Directory.Delete(_Folder, True)
    End Sub

    ''' <summary>Clicks the menu entry with its dialogs recorded and returns them.</summary>
    Private Shared Function Run(ByVal Key As String, Optional ByVal OnDialog As Func(Of Form, Boolean) = Nothing) As List(Of String)
        Dim Window As New ScreenEntries
        Dim Seen As New List(Of String)
        Dim Record As Func(Of Form, Boolean) = ReportScreenTests.Record(Seen)
        Try
            ' The caller's handler sees each dialog first. A dialog is recorded only when there is
            ' no handler or the handler returns False.
            Window.OnDialog = Function(f) (OnDialog IsNot Nothing AndAlso OnDialog(f)) OrElse Record(f)
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, Key))
        Finally
            ' The window is closed in Finally, so a click that throws still leaves no window open.
            Window.Close()
        End Try
        Return Seen
    End Function

    Private Shared Function Resident(ByVal ID As String) As FinancialEntity
        Dim Found As New FinancialEntityList
        Found.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ID)
        ' Assert.Single fails when the import made no resident with this ID or more than one.
        Return Assert.Single(Found.Cast(Of FinancialEntity))
    End Function

    Private Shared Function NewID(ByVal Digits As Integer) As String
        ' Random.Next excludes its upper bound. For Digits = 8 this gives 10000000 to 99999998, so
        ' First + 1 still has eight digits.
        Return New Random().Next(CInt(10 ^ (Digits - 1)), CInt(10 ^ Digits) - 1).ToString
    End Function

    <Fact>
    Public Sub NetDataImportCreatesTheResidentsOfLinesThatEndAtTheBalance()
        ' ID 10, name 30 (LAST,FIRST MIDDLE), location 4, 4 unread, balance 10: 58 characters.
        Dim First As String = NewID(8), Second As String = (CLng(First) + 1).ToString
        ' "A1" padded to 8 fills the location and the four unread characters. The balance is
        ' right-aligned in the last 10.
        File.WriteAllLines(Path.Combine(_Folder, "CALREVEL.txt"), {
            First.PadRight(10) & "NOVAK,IVAN P".PadRight(30) & "A1".PadRight(8) & "25.00".PadLeft(10),
            Second.PadRight(10) & "STONE,RITA".PadRight(30) & "B2".PadRight(8) & "12.34".PadLeft(10)})
        ' The test expects no recorded dialog text to contain a bracket.
        Assert.Empty(Run("NetData Import").Where(Function(d) d.Contains("[")))
        Dim Ivan As FinancialEntity = Resident(First)
        Assert.Equal("IVAN", Ivan.FirstName)
        Assert.Equal("A1", Ivan.Location1)
        Assert.True(Ivan.IsActive)
        ' Balances are held in cents, so "25.00" becomes 2500.
        Assert.Equal(2500, Ivan.GetPrimaryAccountBalance)
        Assert.Equal(1234, Resident(Second).GetPrimaryAccountBalance)
    End Sub

    <Fact>
    Public Sub PrinebexImportCreatesTheResidentsOfItsLines()
        ' ID 7, export date yyMMdd and time hhmm, balance 7, one unread, name 35 (LAST FIRST MIDDLE);
        ' the second resident is on the site already, with 5.00.
        Dim First As String = NewID(7), Second As String = (CLng(First) + 1).ToString
        ' This resident already exists with 500, so the import must update it rather than create
        ' it.
        OpenSite.OpenEntity(Second, FinancialEntity.EntityGroupEnum.Resident, 500)
        File.WriteAllLines(Path.Combine(_Folder, "ADJ.DAT"), {
            First & "2612150930" & "20.00".PadLeft(7) & " " & "NOVAK IVAN P".PadRight(35),
            Second & "2612150930" & "12.50".PadLeft(7) & " " & "STONE RITA".PadRight(35)})
        Dim Seen As List(Of String) = Run("Prinebex Import")
        Assert.True(Seen.Any(Function(d) d.Contains("[Import Complete.]")), String.Join(vbLf, Seen))
        Dim Ivan As FinancialEntity = Resident(First)
        Assert.Equal("IVAN", Ivan.FirstName)
        Assert.Equal("P", Ivan.MiddleName)
        Assert.Equal(2000, Ivan.GetPrimaryAccountBalance)
        ' A result of 1250, not 1750, shows that the file's balance replaces the 5.00 already
        ' held.
        Assert.Equal(1250, Resident(Second).GetPrimaryAccountBalance)
    End Sub

    <Fact>
    Public Sub CollectionAgencyExportWritesTheDebtsTransferredToTheAgency()
        Dim Name As String = "CAE" & Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper
        Dim Debtor As FinancialEntity = OpenSite.OpenEntity(Name, FinancialEntity.EntityGroupEnum.Resident, 0)
        Dim Fund As FinancialEntity = OpenSite.OpenEntity("F" & Name, FinancialEntity.EntityGroupEnum.SiteFund, 0)
        Dim Agency As FinancialEntity = OpenSite.OpenEntity("A" & Name, FinancialEntity.EntityGroupEnum.SiteFund, 0)
        Dim Bills As New TransactionList
        ' BillInternal returns the new bill's ID, and the lookup loads that bill so DebtTransfer
        ' can move its 300 cents to the agency.
        Bills.DBFind(True, TransactionList.DBFindEnum.TransactionByID, Debtor.BillInternal(Nothing, Fund, 300, "Damage", Transaction.BillTypeEnum.SalesFees, CInt(OpenSite.Bank.BankAccountID), 0, Date.Now, Date.Now))
        Bills(0).DebtTransfer(Nothing, Bills(0), Agency, "", Date.Now, Date.Now, "")
        Dim SavedFolder As String = Globals.GlobalSettings.UserOptions.DebtExportFolder
        ' The export is sent into the test folder so that Dispose removes it. The user's folder is
        ' restored in Finally.
        Globals.GlobalSettings.UserOptions.DebtExportFolder = _Folder
        Dim Seen As List(Of String)
        Try
            ' The date range dialog opens on today; OK exports.
            Dim Clicked As Boolean = False
            ' The handler claims every date range dialog, so none of them is recorded.
            Seen = Run("Collection Agency Batch Export", Function(f)
                                                            If Not TypeOf f Is frmGetDateRange Then Return False
                                                            ' The OK click is posted with BeginInvoke so it runs
                                                            ' once the dialog is showing. Clicked makes sure it
                                                            ' is posted only the first time.
                                                            If Not Clicked Then f.BeginInvoke(New Action(Sub() f.GetType.GetMethod("cmdOK_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f, EventArgs.Empty})))
                                                            Clicked = True
                                                            Return True
                                                        End Function)
        Finally
            Globals.GlobalSettings.UserOptions.DebtExportFolder = SavedFolder
        End Try
        Assert.True(Seen.Any(Function(d) d.Contains("[Exported to ")), String.Join(vbLf, Seen))
        ' Exactly one line of Collections.csv must start with this debtor's name.
        Dim Line As String = Assert.Single(File.ReadAllLines(Path.Combine(_Folder, "Collections.csv")), Function(l) l.StartsWith(Name & ","))
        ' 300 cents appear as 3.00, followed by the fund that was billed.
        Assert.EndsWith(",3.00," & Fund.Name, Line)
    End Sub

End Class
