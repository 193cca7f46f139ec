Imports System.Reflection

''' <summary>
''' The Testing and interface entries of the main window that ask for a number (VB's InputBox or
''' frmGetInfo) and then write or read their files, and the WITS import of a WITS test file.
''' The entries write C:\ paths: under Mono with MONO_IOMAP=all, the file X of the folder "C:"
''' in the working directory.
''' </summary>
<Collection("Program")>
Public Class TestingMenuTests
    Implements IDisposable

    Private ReadOnly _DriveC As String = Path.Combine(Environment.CurrentDirectory, "C:")
    Private ReadOnly _MadeDriveC As Boolean

    Public Sub New(ByVal Program As ProgramFixture)
        _MadeDriveC = Not Directory.Exists(_DriveC)
        Directory.CreateDirectory(_DriveC)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each Name As String In {"WITSTest.txt", "WITS.txt"}
            File.Delete(Path.Combine(_DriveC, Name))
        Next
        File.Delete(Path.Combine(Environment.CurrentDirectory, "C:\WITS.txt"))
        If _MadeDriveC AndAlso Not Directory.EnumerateFileSystemEntries(_DriveC).Any Then Directory.Delete(_DriveC)
    End Sub

    ''' <summary>
    ''' Clicks the menu entry, answers its input box (a form with a text box and OK) or its
    ''' frmGetInfo with the answer, and returns the message boxes that showed after it.
    ''' </summary>
    Private Shared Function Ask(ByVal Window As ScreenEntries, ByVal Key As String, ByVal Answer As String) As List(Of String)
        Dim Seen As New List(Of String)
        Dim Asked As Boolean = False
        Window.OnDialog = Function(f As Form)
                              If TypeOf f Is frmGetInfo Then
                                  f.Controls.Find("txtData", True).Single().Text = Answer
                                  f.GetType.GetMethod("cmdOK_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f, EventArgs.Empty})
                                  Asked = True
                                  Return True
                              End If
                              Dim Box As TextBox = f.Controls.OfType(Of TextBox).FirstOrDefault
                              If f.GetType Is GetType(Form) AndAlso Box IsNot Nothing Then
                                  Box.Text = Answer
                                  f.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                                  Asked = True
                                  Return True
                              End If
                              Dim t As FieldInfo = f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                              If t IsNot Nothing Then Seen.Add(CStr(t.GetValue(f)))
                              Return False
                          End Function
        Try
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, Key))
        Finally
            Window.OnDialog = Nothing
        End Try
        Assert.True(Asked, Key & " asked nothing; showed " & String.Join("; ", Seen))
        Return Seen
    End Function

    <Fact>
    Public Sub EntriesThatAskForANumberFinishWithTheAnswerGiven()
        ' A resident's deposit gives a receipt; a sale fund and a product give the preorder and
        ' scan test files something to order.
        Dim SavedFund As Long = Globals.GlobalSettings.UserOptions.DefaultSaleEntityID
        Dim Window As ScreenEntries = Nothing
        Try
            Dim Resident As FinancialEntity = OpenSite.OpenEntity("TST" & Guid.NewGuid.ToString("N").Substring(0, 6), FinancialEntity.EntityGroupEnum.Resident, 1500)
            Dim Deposits As New TransactionList
            Deposits.DBFind(True, TransactionList.DBFindEnum.ByEntityID_Primary, Resident.EntityID)
            Dim Fund As FinancialEntity = OpenSite.OpenEntity("TSTFUND", FinancialEntity.EntityGroupEnum.SiteFund, 0)
            Dim Soap As New Product
            Soap.ShortDescription = "TEST SOAP"
            Soap.OrderCode = CommissaryCycleTests.FreeCode(1)
            Soap.IsActive = True
            Soap.DBNew()
            Globals.GlobalSettings.LoadSiteProducts()
            Globals.GlobalSettings.UserOptions.DefaultSaleEntityID = Fund.EntityID
            Dim SharedFolder As String = Globals.GlobalSettings.StationConfig.SharedFolder
            Window = New ScreenEntries

            ' Create WITS Test File: as many accounts as answered, in the WITS layout.
            Assert.Empty(Ask(Window, "WITS Export", "3"))
            Dim Lines As String() = File.ReadAllLines("C:\WITSTest.txt")
            Assert.Equal(3, Lines.Length)
            Assert.StartsWith("3        DUDE3", Lines(2))

            ' Reprint Receipt reprints the receipt of the number answered, and refuses what is no number.
            Assert.Empty(Ask(Window, "Reprint Receipt", Deposits(0).TransactionID.ToString))
            Assert.Equal({"That is not a valid receipt number."}, Ask(Window, "Reprint Receipt", "abc"))

            ' The preorder and scan test files: as many lines as answered, resident ID, order code
            ' and quantity in fixed columns.
            For Each Entry As String In {"Preorder Test File|PreOrdersTest.txt", "Create Scan Test File|ScanTest.txt"}
                Dim p As String() = Entry.Split("|"c)
                Assert.Empty(Ask(Window, p(0), "2"))
                Lines = File.ReadAllLines(Path.Combine(SharedFolder, p(1)))
                Assert.Equal(2, Lines.Length)
                Assert.True(IsNumeric(Lines(1).Substring(10, 4)) AndAlso Lines(1).Substring(14).Trim = "2", Entry & ": " & Lines(1))
            Next
        Finally
            If Window IsNot Nothing Then Window.Close()
            Globals.GlobalSettings.UserOptions.DefaultSaleEntityID = SavedFund
        End Try
    End Sub

    <Fact>
    Public Sub WitsTestFileImportedFromItsMenuCreatesItsResidents()
        Dim Window As New ScreenEntries
        Try
            Ask(Window, "WITS Export", "2")
            ' The file to import, C:\WITS.txt. Mono's File.Exists and FileInfo ignore MONO_IOMAP
            ' and look for that literal name in the working directory (the file streams find it
            ' there too); a rename by the C library puts the test file under that name.
            Dim Stdlib As Type = Type.GetType("Mono.Unix.Native.Stdlib, Mono.Posix, Version=4.0.0.0, Culture=neutral, PublicKeyToken=0738eb9f132ed756", True)
            Stdlib.GetMethod("rename", {GetType(String), GetType(String)}).Invoke(Nothing, {Path.Combine(_DriveC, "WITSTest.txt"), Path.Combine(Environment.CurrentDirectory, "C:\WITS.txt")})
            Dim Seen As New List(Of String)
            Window.OnDialog = ReportScreenTests.Record(Seen)
            Window.Watch(Sub() ReportScreenTests.ClickMenu(Window.MainForm, "WITS Import"))
            Assert.True(Seen.Count = 0, String.Join(vbLf, Seen))

            Dim Found As New FinancialEntityList
            Found.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, "2")
            Assert.Equal(1, Found.Count)
            Dim Bob As FinancialEntity = Found.Item(0)
            Assert.Equal("BOB2", Bob.FirstName)
            Assert.Equal("DUDE2", Bob.LastName)
            Assert.Equal("2", Bob.Location1)
            Assert.Equal(200, Bob.GetPrimaryAccountBalance)
            ' The imported file is deleted.
            Assert.False(File.Exists("C:\WITS.txt"))
        Finally
            Window.Close()
        End Try
    End Sub

End Class
