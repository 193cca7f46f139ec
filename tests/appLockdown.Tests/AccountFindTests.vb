Imports System.Reflection
Imports Infragistics.Win.UltraWinExplorerBar

''' <summary>
''' The account find box at the top of the resident account screen: a resident the test made is
''' found by its resident ID, by its last name and by its entity ID, each typed key by key through
''' the box's own key handler and taken with Enter, and the screen loads that resident.
''' </summary>
<Collection("Program")>
Public Class AccountFindTests

    Public Sub New(ByVal Program As ProgramFixture)
    End Sub

    ''' <summary>Types the text into the box as a keyboard does, then presses Enter.</summary>
    Private Shared Sub Type(ByVal Box As ucAccountFind, ByVal Text As String)
        Dim Press As MethodInfo = GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance)
        For Each c As Char In Text & ChrW(Keys.Enter)
            Dim e As New KeyPressEventArgs(c)
            Press.Invoke(Box, {e})
            If Not e.Handled AndAlso c <> ChrW(Keys.Enter) Then
                ' The key's character replaces the selected tail, as the edit portion does.
                Box.Text = Box.Text.Substring(0, Box.SelectionStart) & c
                Box.SelectionStart = Box.Text.Length
            End If
            Pump(If(c = ChrW(Keys.Enter), 300, 50))
        Next
    End Sub

    ''' <summary>Lets the box's timers (10 ms) and the screen's handlers run.</summary>
    Private Shared Sub Pump(ByVal Milliseconds As Integer)
        Dim Until As Date = Now.AddMilliseconds(Milliseconds)
        While Now < Until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>Six random letters: a last name that no other test's resident has.</summary>
    Private Shared Function Letters() As String
        Return New String(Guid.NewGuid.ToString("N").Substring(0, 6).Select(Function(c) ChrW(AscW("A"c) + Convert.ToInt32(c.ToString, 16))).ToArray)
    End Function

    <Fact>
    Public Sub TheFindBoxFindsAResidentByIDAndByLastName()
        ' A resident ID that begins with letters no last name begins with (the box's name search
        ' at the third letter finds nothing) and ends in a digit; a last name of letters.
        Dim ByID As FinancialEntity = OpenSite.OpenEntity("IDF" & Letters(), FinancialEntity.EntityGroupEnum.Resident, 0)
        ByID.ResidentIDString = "BK" & Letters().Substring(0, 3) & New Random().Next(1, 9)
        ByID.DBUpdate()
        Dim ByName As FinancialEntity = OpenSite.OpenEntity("NMF" & Letters(), FinancialEntity.EntityGroupEnum.Resident, 0)
        Dim Window As New ScreenEntries
        Try
            ScreenEntries.ClickItem(Window.MainForm, MainWindowTests.Find(Of UltraExplorerBar)(Window.MainForm, "UltraExplorerBar1"), "EditInmate")
            Dim Screen As ucInmate = DirectCast(Window.TopScreen(), ucInmate)
            Dim Box As ucAccountFind = MainWindowTests.Find(Of ucAccountFind)(Screen, "UcAccountFind1")
            For Each Search As Tuple(Of String, FinancialEntity) In {Tuple.Create(ByID.ResidentIDString, ByID), Tuple.Create(ByName.LastName, ByName), Tuple.Create(CStr(ByID.EntityID), ByID)}
                Box.Focus()
                Window.Watch(Sub() Type(Box, Search.Item1))
                Assert.True(Screen.Inmate IsNot Nothing AndAlso Screen.Inmate.EntityID = Search.Item2.EntityID, Search.Item1 & " found [" & Box.Text & "]")
            Next
        Finally
            Window.Close()
        End Try
    End Sub

End Class
