' A modal prompt that asks the user for one value of a chosen kind (plain or multi-line text,
' money, date, dropdown choice, or a resident account) and hands it back. Callers set the optional
' properties first, because the Load handler reads them, then open the form through
' ShowDialogLongText or a ShowDialog overload, which store the prompt, caption, kind and any list
' data. On Load, UpdateDisplay shows only the control for that kind. OK closes the form with
' DialogResult.OK, and the caller then reads UserInput, which takes the value from the control
' matching the stored kind.
Imports libLockdown

Public Class frmGetInfo

    ''' <summary>
    ''' Picks both which input control UpdateDisplay shows and which control UserInput reads from.
    ''' </summary>
    Public Enum DataType
        Text
        Money
        MultiLineText
        [Date]
        Dropdown
        Resident
    End Enum

    Private _DataType As DataType
    Private _DisplayText As String = ""
    Private _DisplayCloseButton As Boolean = True
    Private _MaskInput As Boolean = False
    ''' <summary>
    ''' Dropdown sources. Each ShowDialog overload replaces at most one of them, and UpdateDisplay
    ''' prefers the hashtable whenever it holds entries.
    ''' </summary>
    Private _DataHash As Hashtable = New Hashtable
    Private _DataList As New SortedList
    ''' <summary>
    ''' Set by the account finder's events. It is the only input the OK button validates.
    ''' </summary>
    Private _Resident As FinancialEntity

    ''' <summary>
    ''' Form height used both by ShowDialogLongText and by the multi-line text layout.
    ''' </summary>
    Private _BigBoxHeight As Integer = 257

    Public Sub New()
        InitializeComponent()
        Text = "Lockdown"
        Me.Icon = My.Resources.LockIcon
    End Sub

    ''' <summary>
    ''' Meant to be read after the dialog closes. The type of the returned object depends on the
    ''' kind, and a kind with no case gives Nothing.
    ''' </summary>
    Public ReadOnly Property UserInput() As Object
        Get
            Select Case _DataType
                Case DataType.Money
                    Return nmData.Value
                Case DataType.MultiLineText, DataType.Text
                    Return txtData.Text
                Case DataType.Date
                    Return dtData.Value
                Case DataType.Dropdown
                    Return cmbData.SelectedItem
                Case DataType.Resident
                    Return _Resident
            End Select

            Return Nothing

        End Get
    End Property

    Public Property MaxInputLength() As Integer
        Get
            Return txtData.MaxLength
        End Get
        Set(ByVal value As Integer)
            txtData.MaxLength = value
        End Set
    End Property

    Public Property DisplayText() As String
        Get
            Return _DisplayText
        End Get
        Set(ByVal value As String)
            _DisplayText = value
        End Set
    End Property

    Public Property DisplayCloseButton() As Boolean
        Get
            Return _DisplayCloseButton
        End Get
        Set(ByVal value As Boolean)
            _DisplayCloseButton = value
        End Set
    End Property

    ''' <summary>
    ''' Setting this to true makes the text box show asterisks in place of typed characters.
    ''' </summary>
    Public Property MaskInput() As Boolean
        Get
            Return _MaskInput
        End Get
        Set(ByVal value As Boolean)
            _MaskInput = value
            If _MaskInput Then
                txtData.PasswordChar = "*"
            End If
        End Set
    End Property

    ''' <summary>
    ''' Enlarges the form and the prompt label so a long prompt fits. UpdateDisplay still applies
    ''' the kind's own layout on Load.
    ''' </summary>
    Public Function ShowDialogLongText(ByVal Text As String, ByVal Caption As String, ByVal DataType As DataType) As Object
        Me.Height = _BigBoxHeight
        lblPrompt.Height = 108
        Me.Text = Caption
        lblPrompt.Text = Text
        _DataType = DataType
        Return MyBase.ShowDialog()
    End Function

    ''' <summary>
    ''' Leaves both dropdown sources as they are, so a Dropdown kind opened this way shows whatever
    ''' they already hold.
    ''' </summary>
    Public Function ShowDialog(ByVal Text As String, Optional ByVal Caption As String = "Lockdown", Optional ByVal DataType As DataType = DataType.Text) As Object
        Me.Text = Caption
        lblPrompt.Text = Text
        _DataType = DataType
        Return MyBase.ShowDialog()
    End Function

    Public Function ShowDialog(ByVal Text As String, ByVal Caption As String, ByVal DataType As DataType, ByVal DataHash As Hashtable) As Object
        Me.Text = Caption
        lblPrompt.Text = Text
        _DataType = DataType
        _DataHash = DataHash
        Return MyBase.ShowDialog()
    End Function

    Public Function ShowDialog(ByVal Text As String, ByVal Caption As String, ByVal DataType As DataType, ByVal DataList As SortedList) As Object
        Me.Text = Caption
        lblPrompt.Text = Text
        _DataType = DataType
        _DataList = DataList
        Return MyBase.ShowDialog()
    End Function

    ''' <summary>
    ''' Called once from Load. Each case hides the controls for the other kinds, shows its own and
    ''' gives it focus where needed.
    ''' </summary>
    Private Sub UpdateDisplay()
        Select Case _DataType
            Case DataType.Money
                nmData.Visible = True
                txtData.Visible = False
                dtData.Visible = False
                cmbData.Visible = False
                UcAccountFind1.Visible = False
                picSearch.Visible = False
                nmData.Focus()
                nmData.SelectAll()

            Case DataType.Text
                nmData.Visible = False
                dtData.Visible = False
                cmbData.Visible = False
                UcAccountFind1.Visible = False
                picSearch.Visible = False
                txtData.Visible = True
                txtData.Focus()

            Case DataType.MultiLineText
                nmData.Visible = False
                cmbData.Visible = False
                UcAccountFind1.Visible = False
                picSearch.Visible = False
                txtData.Visible = True
                txtData.Multiline = True
                txtData.AcceptsReturn = True
                txtData.MaxLength = 1000
                dtData.Visible = False
                ' Allow it to stretch over the entire bottom part of the form as well
                'Compute the value of the new height
                Dim hNew As Integer = 66 + (txtData.Location.Y - lblPrompt.Location.Y)
                txtData.Size = New Drawing.Size(txtData.Size.Width, hNew)
                lblPrompt.Visible = False
                txtData.Anchor = AnchorStyles.Top
                txtData.Location = New Drawing.Point(txtData.Location.X, lblPrompt.Location.Y)
                Me.Height = _BigBoxHeight
                txtData.Focus()

            Case DataType.Date
                nmData.Visible = False
                txtData.Visible = False
                cmbData.Visible = False
                UcAccountFind1.Visible = False
                picSearch.Visible = False
                dtData.Visible = True
                ' Starts at today on each open, whatever date was shown before.
                dtData.Value = Date.Today

            Case DataType.Dropdown
                nmData.Visible = False
                txtData.Visible = False
                dtData.Visible = False
                UcAccountFind1.Visible = False
                picSearch.Visible = False
                cmbData.Visible = True
                ' Hashtable entries come out in hash order, while SortedList entries come out in
                ' key order. Each key is converted to a string when it is added.
                If _DataHash.Count > 0 Then
                    Dim xEnum As IDictionaryEnumerator = _DataHash.GetEnumerator

                    While xEnum.MoveNext
                        Dim nDE As DictionaryEntry = xEnum.Current
                        cmbData.Items.Add(nDE.Value, CStr(nDE.Key))
                    End While
                ElseIf _DataList.Count > 0 Then
                    Dim x2Enum As IDictionaryEnumerator = _DataList.GetEnumerator
                    While x2Enum.MoveNext
                        Dim y As DictionaryEntry = x2Enum.Current
                        cmbData.Items.Add(y.Value, CStr(y.Key))
                    End While

                End If

            Case DataType.Resident
                ' Clearing AcceptButton stops Enter from pressing OK while the user types in the
                ' finder.
                Me.AcceptButton = Nothing
                nmData.Visible = False
                txtData.Visible = False
                dtData.Visible = False
                cmbData.Visible = False
                picSearch.Visible = True

                UcAccountFind1.Visible = True
                UcAccountFind1.Focus()


        End Select
        ' Applied after the kind-specific layout, so the flag holds for every kind.
        CmdClose.Visible = _DisplayCloseButton
    End Sub

    ''' <summary>
    ''' Only the Resident kind can refuse to close. Every other kind accepts whatever its control
    ''' currently holds.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim blnExit As Boolean = False
        Select Case _DataType
            Case DataType.Money
                blnExit = True

            Case DataType.Text, DataType.MultiLineText
                blnExit = True

            Case DataType.Date
                blnExit = True

            Case DataType.Dropdown
                blnExit = True

            Case DataType.Resident
                If _Resident Is Nothing Then
                    blnExit = False
                    MsgBox("Please Select a valid Resident.")
                Else
                    blnExit = True
                End If
        End Select

        If blnExit Then
            cmdOK.Focus()
            ' The caller's ShowDialog returns OK because DialogResult is set before Close.
            DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If

    End Sub

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        ' Cancel tells the caller to ignore UserInput.
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmGetInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A default that is blank or only whitespace is ignored, and a non-blank one is copied
        ' before the layout is applied.
        If _DisplayText.Trim.Length > 0 Then txtData.Text = _DisplayText
        UpdateDisplay()
    End Sub

    ''' <summary>
    ''' Stores whatever entity the finder reports, and cmdOK_Click later checks this stored value.
    ''' </summary>
    Private Sub UcInmateFindDropdown1_InmateSelected(ByVal Inmate As FinancialEntity, ByVal Committed As Boolean) Handles UcAccountFind1.AccountSelected
        If UcAccountFind1.SelectedIndex <= 0 Then
        Else
            Dim x = Inmate.EntityID
        End If
        _Resident = Inmate
    End Sub

    ''' <summary>
    ''' Clearing the stored resident makes OK refuse to close until a new match is chosen. Any
    ''' exception from the message box or the focus call is swallowed.
    ''' </summary>
    Private Sub UcInmateFindDropdown1_ResidentNotFound(ByVal SearchField As String) Handles UcAccountFind1.ResidentNotFound
        Try

            MsgBox("Resident Not Found")
            UcAccountFind1.Focus()
            _Resident = Nothing
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The picture box is shown only for the Resident kind. Clicking it opens the finder's search
    ''' options.
    ''' </summary>
    Private Sub picSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSearch.Click
        UcAccountFind1.ActivateSearchOptionMenu()
    End Sub
End Class
