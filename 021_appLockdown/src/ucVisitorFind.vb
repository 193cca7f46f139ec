Imports Infragistics.Win
Imports libLockdown
Imports libLockdown.Globals

''' <summary>
''' Finds a visitor on the visitation log service: Enter searches the typed text as a driver
''' license number, then as a last name. One match is selected at once; several drop the list
''' down to pick from; none raises VisitorNotFound with the text, so the screen can add the
''' visitor.
''' </summary>
Public Class ucVisitorFind
    Inherits Infragistics.Win.UltraWinEditors.UltraComboEditor

    Private _WS As VisitationLogService.VisitationLogService
    Private _bSearchNeeded As Boolean = True

    Public Event AccountSelected(ByVal Visitor As VisitationLogService.RemoteVisitor, ByVal Committed As Boolean)
    Public Event VisitorNotFound(ByVal SearchField As String)

    ''' <summary>
    ''' While set, Enter runs a search on the service instead of accepting the selected item.
    ''' </summary>
    Public Property SearchNeeded() As Boolean
        Get
            Return _bSearchNeeded
        End Get
        Set(ByVal Value As Boolean)
            _bSearchNeeded = Value
        End Set
    End Property

    Public ReadOnly Property SelectedVisitor() As VisitationLogService.RemoteVisitor
        Get
            If Me.SelectedItem Is Nothing Then Return Nothing
            Return CType(Me.SelectedItem.DataValue, VisitationLogService.RemoteVisitor)
        End Get
    End Property

    Public Shared Function VisitorDisplayName(ByVal Visitor As VisitationLogService.RemoteVisitor) As String
        Return (Visitor.LastName & ", " & Visitor.FirstName & " " & Visitor.MiddleName).Trim & "  (" & Visitor.DLState & " " & Visitor.DLNumber & ")"
    End Function

    ''' <summary>
    ''' Searches the service; with AutoSelect a single match is reported as committed.
    ''' </summary>
    Public Sub FindVisitor(ByVal SearchField As String, ByVal AutoSelect As Boolean)
        If SearchField.Trim.Length = 0 Then Exit Sub
        If _WS Is Nothing Then _WS = GlobalSettings.GetVisitationLogService
        Dim Token As String = GlobalSettings.UserOptions.VisitationLogToken("")
        Dim SiteCode As String = GlobalSettings.UserOptions.CreditCardSiteCode("")
        Dim Visitors() As VisitationLogService.RemoteVisitor = _WS.GetVisitorsFromDLNumber(Token, SiteCode, SearchField.Trim, WSTokenManager.GetServiceAnswerComponents(Of VisitationLogService.AnswerComponents)(GetCreds()))
        If Visitors Is Nothing OrElse Visitors.Length = 0 Then
            Visitors = _WS.GetVisitorsFromName(Token, SiteCode, SearchField.Trim, WSTokenManager.GetServiceAnswerComponents(Of VisitationLogService.AnswerComponents)(GetCreds()))
        End If
        Me.Items.Clear()
        If Visitors Is Nothing OrElse Visitors.Length = 0 Then
            RaiseEvent VisitorNotFound(SearchField.Trim)
            Exit Sub
        End If
        For Each v As VisitationLogService.RemoteVisitor In Visitors
            Me.Items.Add(v, VisitorDisplayName(v))
        Next
        _bSearchNeeded = False
        If Visitors.Length = 1 AndAlso AutoSelect Then
            Me.SelectedIndex = 0
            RaiseEvent AccountSelected(Visitors(0), True)
        Else
            Me.DroppedDown = True
        End If
    End Sub

    ''' <summary>
    ''' Reloads one visitor, e.g. after it was saved, and selects it without a search.
    ''' </summary>
    Public Sub SetVisitor(ByVal Visitor As VisitationLogService.RemoteVisitor)
        Me.Items.Clear()
        If Visitor Is Nothing Then Exit Sub
        Me.Items.Add(Visitor, VisitorDisplayName(Visitor))
        Me.SelectedIndex = 0
        _bSearchNeeded = False
    End Sub

    Private Sub ucVisitorFind_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            e.Handled = True
            If _bSearchNeeded OrElse Me.SelectedIndex < 0 Then
                Try
                    FindVisitor(Me.Text, True)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Visitor Search")
                End Try
            Else
                RaiseEvent AccountSelected(Me.SelectedVisitor, True)
            End If
        Else
            ' Typing starts a new search.
            _bSearchNeeded = True
        End If
    End Sub

    Private Sub ucVisitorFind_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SelectionChangeCommitted
        If Me.SelectedVisitor IsNot Nothing Then
            _bSearchNeeded = False
            RaiseEvent AccountSelected(Me.SelectedVisitor, True)
        End If
    End Sub

End Class
