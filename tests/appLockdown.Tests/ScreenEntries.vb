Imports System.Reflection
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinToolbars

''' <summary>
''' Clicks an entry of the main window (a menu tool or an explorer-bar item, by its key, through
''' the handler Form1 joins) and reports what opened: the screen on top of the main panel or the
''' dialog that showed. Dialogs are closed as soon as they show, unless a test hands its own work
''' for them.
''' </summary>
Public Class ScreenEntries

    Public ReadOnly MainForm As Form1
    Private ReadOnly _Panel As Control
    Private ReadOnly _Dialogs As New List(Of String)
    Private ReadOnly _Shown As New List(Of Form)
    Private ReadOnly _Watch As New WatchTimer

    ''' <summary>Work to do on a dialog once it shows, instead of closing it.</summary>
    Public OnDialog As Func(Of Form, Boolean)

    Public Sub New()
        MainForm = New Form1
        TFGlobals.MainForm = MainForm
        MainForm.Show()
        Application.DoEvents()
        _Panel = MainForm.Controls.Find("MainPanel", True).Single()
        _Watch.Window = MainForm
        _Watch.Check = AddressOf Watch_Tick
    End Sub

    Public Sub Close()
        _Watch.Stop()
        ' Closing would ask whether to exit the program; the window is put away without it.
        MainForm.Hide()
        MainForm.Dispose()
    End Sub

    ''' <summary>
    ''' Posts the dialog check to the window thread every 150 ms while started, so that it runs in
    ''' whichever message loop (a dialog's or a message box's) is current. A check is posted only
    ''' once the one before it has started, so what a check posts (a dialog's save) runs before the
    ''' next check, also when the window thread was busy.
    ''' </summary>
    Private Class WatchTimer
        Public Check As Action
        Public Window As Control
        Private _Timer As Threading.Timer
        Private _Posted As Integer
        Public Running As Boolean
        Public Sub Start()
            Running = True
            _Timer = New Threading.Timer(Sub(o) If Window.IsHandleCreated AndAlso Not Window.IsDisposed AndAlso Threading.Interlocked.CompareExchange(_Posted, 1, 0) = 0 Then Window.BeginInvoke(New Action(AddressOf RunCheck)), Nothing, 150, 150)
        End Sub
        Private Sub RunCheck()
            _Posted = 0
            Check()
        End Sub
        Public Sub [Stop]()
            Running = False
            If _Timer IsNot Nothing Then _Timer.Dispose()
            _Timer = Nothing
        End Sub
    End Class

    Private Sub Watch_Tick()
        If Not _Watch.Running Then Exit Sub
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
            If f Is MainForm OrElse Not f.Visible OrElse Not f.Modal Then Continue For
            _Dialogs.Add(f.GetType.Name & If(TypeOf f Is frmFade, "", ":" & f.Text & TextOf(f)))
            If Not _Shown.Contains(f) Then _Shown.Add(f)
            If OnDialog IsNot Nothing AndAlso OnDialog(f) Then Continue For
            ' A message box is answered with its cancel (else its accept) button.
            Dim Answer As IButtonControl = If(f.CancelButton, f.AcceptButton)
            If f.GetType.Name = "MessageBoxForm" AndAlso Answer IsNot Nothing Then
                Answer.PerformClick()
            Else
                f.Close()
            End If
        Next
    End Sub

    Private Shared Function TextOf(ByVal f As Control) As String
        If f.GetType.Name <> "MessageBoxForm" Then Return ""
        Dim t As FieldInfo = f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return If(t Is Nothing, "", " [" & CStr(t.GetValue(f)) & "]")
    End Function

    ''' <summary>The visible screen on top of the main panel, Nothing while the status center shows.</summary>
    Public Function TopScreen() As Control
        Return _Panel.Controls.Cast(Of Control).FirstOrDefault(Function(c) c.Visible AndAlso Not TypeOf c Is ucMainStatus)
    End Function

    ''' <summary>
    ''' Clicks the entry ("M" a menu tool, "E" an explorer item) and returns the name of what it
    ''' opened, screen or dialogs, comma separated; "" when nothing opened.
    ''' </summary>
    Public Function Click(ByVal Kind As String, ByVal Key As String) As String
        _Dialogs.Clear()
        _Watch.Start()
        Try
            If Kind = "M" Then
                Dim Manager As UltraToolbarsManager = DirectCast(GetType(Form1).GetField("_UltraToolbarsManager1", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(MainForm), UltraToolbarsManager)
                Invoke(MainForm, "UltraToolbarsManager1_ToolClick", Manager, New ToolClickEventArgs(Manager.Tools(Key)))
            Else
                ClickItem(MainForm, MainWindowTests.Find(Of UltraExplorerBar)(MainForm, "UltraExplorerBar1"), Key)
            End If
            For i As Integer = 1 To 3
                Application.DoEvents()
            Next
        Finally
            _Watch.Stop()
            DisposeDialogs()
        End Try
        Dim Top As Control = TopScreen()
        Dim Shown As New List(Of String)
        If Top IsNot Nothing Then Shown.Add(Top.GetType.Name)
        Shown.AddRange(_Dialogs.Where(Function(d) d <> "frmFade"))
        While MainForm.DisplayStack.IsDisplayActive
            MainForm.DisplayStack.CloseScreen()
        End While
        Return String.Join(", ", Shown)
    End Function

    ''' <summary>Runs the click with the dialogs watched.</summary>
    Public Sub Watch(ByVal Click As Action)
        _Dialogs.Clear()
        _Watch.Start()
        Try
            Click()
            Application.DoEvents()
        Finally
            _Watch.Stop()
            DisposeDialogs()
        End Try
    End Sub

    ''' <summary>
    ''' The dialogs shown are disposed here: left to the finalizer, a form's Dispose fails off the
    ''' window thread and ends the process.
    ''' </summary>
    Private Sub DisposeDialogs()
        For Each f As Form In _Shown
            Try
                f.Dispose()
            Catch ex As Exception
            End Try
        Next
        _Shown.Clear()
    End Sub

    ''' <summary>Raises the bar's ItemClick for the item of the key through the owner's handler.</summary>
    Public Shared Sub ClickItem(ByVal Owner As Control, ByVal Bar As UltraExplorerBar, ByVal Key As String)
        Dim Item As UltraExplorerBarItem = Bar.Groups.Cast(Of UltraExplorerBarGroup).SelectMany(Function(g) g.Items.Cast(Of UltraExplorerBarItem)).First(Function(i) i.Key = Key)
        Invoke(Owner, "UltraExplorerBar1_ItemClick", Bar, New ItemEventArgs(Item))
    End Sub

    Private Shared Sub Invoke(ByVal Owner As Object, ByVal Handler As String, ByVal Sender As Object, ByVal e As EventArgs)
        Try
            Owner.GetType.GetMethod(Handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Owner, {Sender, e})
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Sub

    ''' <summary>
    ''' Why a screen did not open: the error of making and starting it in the main panel as the
    ''' display stack does.
    ''' </summary>
    Public Function WhyNot(ByVal ScreenType As String) As String
        Dim t As Type = GetType(Form1).Assembly.GetType("appLockdown." & ScreenType)
        If t Is Nothing Then Return "no type " & ScreenType
        _Watch.Start()
        Try
            Dim c As Control = DirectCast(Activator.CreateInstance(t), Control)
            _Panel.Controls.Add(c)
            c.BringToFront()
            Dim s As MethodInfo = t.GetMethod("Start", Type.EmptyTypes)
            If s IsNot Nothing Then s.Invoke(c, Nothing)
            _Panel.Controls.Remove(c)
            c.Dispose()
            Return "opens when made directly"
        Catch ex As Exception
            Dim b As Exception = If(ex.InnerException, ex)
            If TypeOf ex Is TargetInvocationException AndAlso ex.InnerException IsNot Nothing Then b = ex.InnerException
            Return b.GetType.Name & ": " & b.Message & " " & String.Join(" | ", b.StackTrace.Split(CChar(vbLf)).Take(6))
        Finally
            _Watch.Stop()
            DisposeDialogs()
        End Try
    End Function

    ''' <summary>
    ''' Clicks each entry ("kind|key|expected type") and returns the entries whose expected screen
    ''' or dialog did not show, each with what showed and why.
    ''' </summary>
    Public Function Failures(ByVal Entries As String()) As List(Of String)
        Dim Result As New List(Of String)
        For Each Entry As String In Entries
            Dim p As String() = Entry.Split("|"c)
            Dim Shown As String = ""
            Try
                Shown = Click(p(0), p(1))
            Catch ex As Exception
                Shown = "thrown " & ex.Message
            End Try
            If Not Shown.Split(","c).Any(Function(s) s.Trim.Split(":"c)(0) = p(2)) Then
                Result.Add(Entry & " showed [" & Shown & "]; " & If(p(2).StartsWith("uc"), WhyNot(p(2)), ""))
            End If
        Next
        Return Result
    End Function

End Class
