' A movable progress dialog shows the progress of whichever import, test, invoice or financial
' object the caller assigns through one of its properties. Each property setter subscribes this
' form's progress handlers to that object's events. Those handlers marshal onto the UI thread
' before they touch the progress bar. The Closing handler detaches those subscriptions again.
' Holding the mouse on Label2 drags the window with a timer, because the form has no usable title
' bar for that.
Imports libLockdown

Public Class frmWait

#Region " Methods "

    ''' <summary>
    ''' These hold the form location and the cursor position from the last drag snapshot, and their
    ''' difference is the drag offset.
    ''' </summary>
    Dim oldloc As New Point(0, 0)
    Dim oldcur As New Point(0, 0)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
    Public Property Message() As String
        Get
            Message = Me.lblMessage.Text
        End Get
        Set(ByVal Value As String)
            Me.lblMessage.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' Each tick moves the form by the distance the cursor moved since the last snapshot. For
    ''' example, with the form at (100,50), the cursor at (120,60) and the cursor now at (130,65),
    ''' the form goes to (110,55). It then takes a new snapshot so the next tick uses only fresh
    ''' movement.
    ''' </summary>
    Private Sub timMove_tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timMove.Tick
        Me.Location = New Point((oldloc.X - oldcur.X) + Cursor.Position.X, (oldloc.Y - oldcur.Y) + Cursor.Position.Y)
        UpdatePositions()
    End Sub
    Private Sub UpdatePositions()
        oldloc = Me.Location
        oldcur = Cursor.Position
    End Sub


    Private Sub Label2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label2.MouseDown
        ' The snapshot is taken before the timer starts, so the first tick doesn't jump the form.
        UpdatePositions()
        timMove.Enabled = True
    End Sub

    Private Sub Label2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label2.MouseUp
        timMove.Enabled = False
    End Sub

    ''' <summary>
    ''' Leaving the label also ends the drag, so the window stops following a cursor that slips off
    ''' the label.
    ''' </summary>
    Private Sub Label2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label2.MouseLeave
        timMove.Enabled = False
    End Sub

    ''' <summary>
    ''' This has an EventHandler signature, so it can be wired to another object's event. The
    ''' restriction prompt handler is removed here and not in Closing. Any error during that removal
    ''' is ignored.
    ''' </summary>
    Public Sub KillMe(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
        Try
            RemoveHandler libLockdown.RestrictionCheck.RestrictionApplied, AddressOf RestrictionAppliedHandler

        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region " Events "

    Private WithEvents _Import As TFFileIOBase
    Private WithEvents _EagleImport As libLockdown.EagleIO
    Private WithEvents _MAJMSImport As libLockdown.AlriVoLANDAVELImport
    Private WithEvents _Entity As FinancialEntity
    Private WithEvents _Invoice As Invoice
    Private WithEvents _TestForm As frmTest

    Public Property TestForm() As frmTest
        Get
            Return _TestForm
        End Get
        Set(ByVal Value As frmTest)
            ' Value must not be Nothing, since AddHandler on its events would fail. Each
            ' assignment adds another subscription.
            _TestForm = Value
            AddHandler _TestForm.MaximumChanged, AddressOf MaximumChanged
            AddHandler _TestForm.ProgressUpdate, AddressOf ProgressUpdate
            AddHandler _TestForm.TestLoaded, AddressOf TestLoaded
        End Set
    End Property
    Public Property MAJMSImport() As libLockdown.AlriVoLANDAVELImport
        Get
            Return _MAJMSImport
        End Get
        Set(ByVal Value As libLockdown.AlriVoLANDAVELImport)
            _MAJMSImport = Value
            AddHandler _MAJMSImport.MaximumChanged, AddressOf MaximumChanged
            AddHandler _MAJMSImport.ProgressUpdate, AddressOf ProgressUpdate
        End Set
    End Property
    Public Property EagleImport() As libLockdown.EagleIO
        Get
            Return _EagleImport
        End Get
        Set(ByVal Value As libLockdown.EagleIO)
            _EagleImport = Value
            AddHandler _EagleImport.MaximumChanged, AddressOf MaximumChanged
            AddHandler _EagleImport.ProgressUpdate, AddressOf ProgressUpdate
        End Set
    End Property
    Public Property Import() As TFFileIOBase
        Get
            Return _Import
        End Get
        Set(ByVal Value As TFFileIOBase)
            _Import = Value
            AddHandler _Import.MaximumChanged, AddressOf MaximumChanged
            AddHandler _Import.ProgressUpdate, AddressOf ProgressUpdate
        End Set
    End Property
    ''' <summary>
    ''' The optional flag only matters in the setter. MaximumChanged and ProgressUpdate are accessed
    ''' through the FinancialEntity type, not the instance, so they are shared events. While
    ''' subscribed, this form receives them no matter which entity raises them.
    ''' </summary>
    Public Property Entity(Optional ByVal PostingRestrictionOverride As Boolean = False) As FinancialEntity
        Get
            Return _Entity
        End Get
        Set(ByVal Value As FinancialEntity)
            _Entity = Value
            AddHandler FinancialEntity.MaximumChanged, AddressOf MaximumChanged
            AddHandler FinancialEntity.ProgressUpdate, AddressOf ProgressUpdate
            ' Only with the override flag does this form answer restriction events by prompting
            ' the user.
            If PostingRestrictionOverride Then
                AddHandler libLockdown.RestrictionCheck.RestrictionApplied, AddressOf RestrictionAppliedHandler
            End If
        End Set
    End Property
    Public Property Invoice() As Invoice
        Get
            Return _Invoice
        End Get
        Set(ByVal Value As Invoice)
            _Invoice = Value
            AddHandler _Invoice.MaximumChanged, AddressOf MaximumChanged
            AddHandler _Invoice.ProgressUpdate, AddressOf ProgressUpdate
            AddHandler _Invoice.NewMessage, AddressOf NewMessage
        End Set
    End Property
    Private Delegate Sub ProgressUpdateDelegate(ByVal value As Long)
    Private Sub ProgressUpdate(ByVal value As Long)
        ' A call from a worker thread is re-run synchronously on the UI thread through Invoke,
        ' then returns.
        If Me.InvokeRequired Then
            Me.Invoke(New ProgressUpdateDelegate(AddressOf ProgressUpdate), New Object() {value})
            Exit Sub
        End If
        ' Values above Maximum are clamped, which also keeps CInt from seeing a Long beyond the
        ' bar's range.
        If value > Progress.Maximum Then
            Progress.Value = Progress.Maximum
        Else
            Progress.Value = CInt(value)
        End If
    End Sub

    Private Delegate Sub MaximumChangedDelegate(ByVal Max As Long)
    Private Sub MaximumChanged(ByVal Max As Long)
        If Me.InvokeRequired Then
            Me.Invoke(New MaximumChangedDelegate(AddressOf MaximumChanged), New Object() {Max})
            Exit Sub
        End If
        ' Value is reset before the new Maximum is set, so each new phase starts from an empty
        ' bar.
        Progress.Value = 0
        Progress.Maximum = CInt(Max)
    End Sub

    Private Delegate Sub TestLoadedDelegate(ByVal TestName As String)
    Private Sub TestLoaded(ByVal TestName As String)
        If Me.InvokeRequired Then
            Me.Invoke(New TestLoadedDelegate(AddressOf TestLoaded), New Object() {TestName})
            Exit Sub
        End If
        Progress.Text = TestName
    End Sub

    Private Sub frmWait_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' At load the form moves up by its own height from the location it was given.
        Location = New Drawing.Point(Location.X, Location.Y - Height)
    End Sub

    Private Sub NewMessage(ByVal Message As String)
        Me.Message = Message
        ' Refresh repaints immediately so the new message shows while work is still running.
        Me.Refresh()
    End Sub

    Private Sub RestrictionAppliedHandler(ByVal e As libLockdown.RestrictionCheck.RestrictionAppliedEventArgs)
        ' The Yes or No answer is written back into the event args as the Override flag.
        If MessageBox.Show(e.Resident.ResidentIDString & " " & e.Resident.Name & vbNewLine & "Product: " & e.Product.ShortDescription & " Requested: " & e.QtyOrdered & " Allowed: " & e.QtyAllowed & vbNewLine & "Restricted By: " & e.Restriction.Name & vbNewLine & "Would you like to override this restriction? ", "Override?", MessageBoxButtons.YesNo) = DialogResult.Yes Then
            e.Override = True
        Else
            e.Override = False
        End If
    End Sub

#End Region

    Private Sub frmWait_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' The shared FinancialEntity events are removed only when an entity was assigned, which
        ' matches the subscriptions the setter made.
        If Not _Entity Is Nothing Then
            RemoveHandler FinancialEntity.MaximumChanged, AddressOf MaximumChanged
            RemoveHandler FinancialEntity.ProgressUpdate, AddressOf ProgressUpdate
        End If

        If _Import IsNot Nothing Then
            RemoveHandler _Import.MaximumChanged, AddressOf MaximumChanged
            RemoveHandler _Import.ProgressUpdate, AddressOf ProgressUpdate
            ' GetType Is compares the exact type, so subclasses of TFOrderIO are not disposed
            ' here.
            If _Import.GetType Is GetType(libLockdown.TFOrderIO) Then
                DirectCast(_Import, TFOrderIO).Dispose()
            End If
        End If

        ' Closing detaches every progress handler the setters attached, so the worker objects stop
        ' calling into the closed form.
        If _TestForm IsNot Nothing Then
            RemoveHandler _TestForm.MaximumChanged, AddressOf MaximumChanged
            RemoveHandler TestForm.ProgressUpdate, AddressOf ProgressUpdate
            RemoveHandler _TestForm.TestLoaded, AddressOf TestLoaded
        End If

        If _MAJMSImport IsNot Nothing Then
            RemoveHandler _MAJMSImport.MaximumChanged, AddressOf MaximumChanged
            RemoveHandler _MAJMSImport.ProgressUpdate, AddressOf ProgressUpdate
        End If

        If _EagleImport IsNot Nothing Then
            RemoveHandler _EagleImport.MaximumChanged, AddressOf MaximumChanged
            RemoveHandler _EagleImport.ProgressUpdate, AddressOf ProgressUpdate
        End If

        If _Invoice IsNot Nothing Then
            RemoveHandler _Invoice.MaximumChanged, AddressOf MaximumChanged
            RemoveHandler _Invoice.ProgressUpdate, AddressOf ProgressUpdate
            RemoveHandler _Invoice.NewMessage, AddressOf NewMessage
        End If
    End Sub
End Class
