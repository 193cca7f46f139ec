' Runs a dialog that adds or edits one field of a sensitive search ID. All the fields of an ID
' share a combined length budget of MaxIDLength characters. On load the field-type dropdown is
' filled, and each selection rebuilds the length choices and the value box; which of the two is
' shown depends on the type. OK validates the input, writes it into StoredField, creating it if
' absent, and closes with DialogResult.OK. The caller sets StoredField, FieldList and TotalLength
' before showing the form and reads StoredField afterwards.
Imports libLockdown
Imports libLockdown.modGeneral
Imports libLockdown.modMisc

Public Class frmSensitiveSearchFieldEdit
    Private Const MaxFieldLengthLetter As Int32 = 1
    Private Const MaxFieldLength As Int32 = 30
    Private Const MaxFieldLengthSSN As Int32 = 9
    Private Const MaxFieldLengthDate As Int32 = 8

    Private Const MaxValueLengthLetter As Int32 = 1
    Private Const MaxValueLengthDate As Int32 = 8

    ''' <summary>
    ''' Total characters all fields of one search ID may occupy together; CalculateTrueMax clamps
    ''' every length offered or saved against it.
    ''' </summary>
    Private Const MaxIDLength As Int32 = 42

#Region "Properties"
    ''' <summary>
    ''' Nothing puts the form in add mode, where any allowed type can be picked; a value puts it in
    ''' edit mode, where its type is fixed and its properties are overwritten on OK.
    ''' </summary>
    Public Property StoredField As SensitiveSearchFormatStruct = Nothing
    ''' <summary>
    ''' Fields already in the ID; in add mode each type is checked against this list by
    ''' SensitiveSearchFieldValidForEntry before it is offered.
    ''' </summary>
    Public Property FieldList As List(Of SensitiveSearchFormatStruct) = New List(Of SensitiveSearchFormatStruct)
    ''' <summary>
    ''' Length already used by the ID; in edit mode it is expected to include StoredField.Length,
    ''' which CalculateTrueMax subtracts back out.
    ''' </summary>
    Public Property TotalLength As Int32 = 0
    ''' <summary>
    ''' Length of a date field, set only by ValidateValueField and cleared on each type change, so a
    ''' value computed for an earlier type is never saved.
    ''' </summary>
    Private _DateLength As Int32 = 0
    ''' <summary>
    ''' Names the control IsEditable is asked about: the length dropdown or the value box.
    ''' </summary>
    Private Enum TypeEditMode
        Length
        FieldValue
    End Enum
#End Region

#Region "General"
    Public Sub New()
        InitializeComponent()
        Me.Icon = My.Resources.LockIcon
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        ' An empty length dropdown means the remaining budget was zero or less, so the loop in
        ' LoadFieldLengthDropdown added nothing; date types are exempt because their length comes
        ' from the value instead.
        Dim SelectedTypeEXL As SensitiveSearchFieldEnum = CType(Me.cmbSearchField.SelectedItem.DataValue, SensitiveSearchFieldEnum)
        If SelectedTypeEXL <> SensitiveSearchFieldEnum.Birthday AndAlso _
            SelectedTypeEXL <> SensitiveSearchFieldEnum.Booking_Date AndAlso _
            IsNothing(Me.cmbFieldLength.SelectedItem) = True Then
            MsgBox("There is no length left for this field within the search ID.  You will not be able to save the field in this state.")
            Return
        End If
        ' Validation has to run first because for date types it is what fills _DateLength, which
        ' is read just below.
        If ValidateValueField() = True Then
            'Populate parent screen storage
            If IsNothing(Me.StoredField) = True Then
                Me.StoredField = New SensitiveSearchFormatStruct
            End If
            Me.StoredField.FieldType = CType(Me.cmbSearchField.SelectedItem.DataValue, SensitiveSearchFieldEnum)
            If Me.StoredField.FieldType = SensitiveSearchFieldEnum.Birthday OrElse _
                Me.StoredField.FieldType = SensitiveSearchFieldEnum.Booking_Date Then
                Me.StoredField.Length = Me._DateLength
            Else
                Me.StoredField.Length = CInt(Me.cmbFieldLength.SelectedItem.DataValue)
            End If
            ' Saved even when the value box is hidden, in which case it holds whatever
            ' LoadFieldValue put there.
            Me.StoredField.Value = CType(Me.txtFieldValue.Value, String)
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Close()
        Else
            MsgBox(String.Format("The text you have entered in the {0} field is not valid.  You will not be able to save the field in this state.", GetValueLabelName()))
        End If
    End Sub

    Private Sub frmSensitiveSearchFieldEdit_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadFieldNameDropdown()
    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Close()
    End Sub
#End Region

#Region "Dropdowns"
    Private Sub LoadFieldNameDropdown()

        Dim EnumValues As Array = [Enum].GetValues(GetType(SensitiveSearchFieldEnum))
        Dim EnumNames As Array = [Enum].GetNames(GetType(SensitiveSearchFieldEnum))
        Me.cmbSearchField.Items.Clear()

        For N As Int32 = 0 To EnumValues.Length - 1

            ' In add mode only types valid for entry are listed; in edit mode only the stored type
            ' is listed, and the dropdown is locked.
            If IsNothing(Me.StoredField) = True AndAlso SensitiveSearchFieldValidForEntry(CType(EnumValues(N), SensitiveSearchFieldEnum), Me.FieldList) = True Then
                'printfield hasnt been populated and this selection exists in our list
                'add it to dropdown
                Me.cmbSearchField.Items.Add(EnumValues(N), EnumNames(N).ToString.Replace("_", " "))
            ElseIf IsNothing(Me.StoredField) = False AndAlso Me.StoredField.FieldType = CType(EnumValues(N), SensitiveSearchFieldEnum) Then
                'printfield is filled
                'only add it and dont allow edit
                Me.cmbSearchField.Items.Add(EnumValues(N), EnumNames(N).ToString.Replace("_", " "))
                Me.cmbSearchField.Enabled = False
            End If
        Next
        ' Picks the first listed type, which in edit mode is the only one, the stored type.
        Me.cmbSearchField.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Both selection events funnel into SelectionChanged, so the dependent controls are rebuilt
    ''' whichever one fires.
    ''' </summary>
    Private Sub cmbSearchField_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbSearchField.SelectionChangeCommitted

        SelectionChanged()

    End Sub

    Private Sub cmbSearchField_SelectionChanged(sender As Object, e As EventArgs) Handles cmbSearchField.SelectionChanged

        SelectionChanged()

    End Sub

    ''' <summary>
    ''' Order matters: the length dropdown must be rebuilt before its visibility is set, and the
    ''' value is reloaded only after the text has been cleared.
    ''' </summary>
    Private Sub SelectionChanged()

        If IsNothing(Me.cmbSearchField.SelectedItem) = False Then
            'On search field change reset the textbox and length dropdown
            Me.txtFieldValue.Text = String.Empty
            Me._DateLength = 0
            'Load the length dropdown
            LoadFieldLengthDropdown()

            'Adjust enabled
            Me.lblLength.Visible = IsEditable(TypeEditMode.Length)
            Me.cmbFieldLength.Visible = IsEditable(TypeEditMode.Length)

            LoadFieldValue()
            Me.lblFormat.Visible = IsEditable(TypeEditMode.FieldValue)
            Me.txtFieldValue.Visible = IsEditable(TypeEditMode.FieldValue)

        End If

    End Sub

    ''' <summary>
    ''' Offers lengths 1 through the clamped maximum and preselects the stored length in edit mode,
    ''' or the largest length in add mode. For example, stored length 5 of 1..9 selects index 4. If
    ''' the stored length is above the new maximum, nothing is preselected.
    ''' </summary>
    Private Sub LoadFieldLengthDropdown()

        Dim StoredLengthEXL As Int32 = GetMaxLengthForField()

        'If we have things left overs, use the space for length
        StoredLengthEXL = Me.CalculateTrueMax(StoredLengthEXL)

        Me.cmbFieldLength.Items.Clear()

        For N As Int32 = 1 To (StoredLengthEXL)
            Me.cmbFieldLength.Items.Add(N, CStr(N))

            If (IsNothing(Me.StoredField) = False AndAlso Me.StoredField.Length = N) OrElse _
                (IsNothing(Me.StoredField) = True AndAlso N = StoredLengthEXL) Then

                Me.cmbFieldLength.SelectedIndex = N - 1
            End If
        Next

    End Sub

    ''' <summary>
    ''' Clamps a type's hard maximum to the budget left in the ID, excluding the stored field's own
    ''' length so an edit is not counted twice. For example, TotalLength 38 with a stored length of
    ''' 6 leaves 32, and 32+9 ≤ 42 keeps 9. In add mode, 38+9 = 47 &gt; 42 gives 4. A full ID yields
    ''' 0 or less.
    ''' </summary>
    Private Function CalculateTrueMax(ByVal HardMax As Int32) As Int32

        'If we have things left overs, use the space for length
        Dim CurrentTotalEXL As Int32 = Me.TotalLength
        If IsNothing(Me.StoredField) = False Then
            CurrentTotalEXL = CurrentTotalEXL - Me.StoredField.Length
        End If
        If CurrentTotalEXL + HardMax > MaxIDLength Then
            HardMax = MaxIDLength - CurrentTotalEXL
        End If
        Return HardMax

    End Function

    Private Function GetMaxLengthForField() As Int32

        Select Case CType(Me.cmbSearchField.SelectedItem.DataValue, SensitiveSearchFieldEnum)
            Case SensitiveSearchFieldEnum.Resident_ID
                ' Resident ID length is taken from user options rather than a constant.
                Return Globals.GlobalSettings.UserOptions.ResidentIDDigits()
            Case SensitiveSearchFieldEnum.Letter_or_Character
                Return MaxFieldLengthLetter
            Case SensitiveSearchFieldEnum.Gender
                Return MaxFieldLengthLetter
            Case SensitiveSearchFieldEnum.SSN
                Return MaxFieldLengthSSN
            Case SensitiveSearchFieldEnum.Birthday, SensitiveSearchFieldEnum.Booking_Date
                Return MaxFieldLengthDate
            Case Else
                Return MaxFieldLength
        End Select

    End Function

    Private Sub LoadFieldValue()
        Me.txtFieldValue.Text = String.Empty
        If IsNothing(Me.StoredField) = False Then
            Me.txtFieldValue.Text = Me.StoredField.Value
        Else
            Me.txtFieldValue.Text = String.Empty
        End If
        Me.txtFieldValue.MaxLength = GetMaxLengthForValue()
        Me.lblFormat.Text = GetValueLabelName()
    End Sub

    ''' <summary>
    ''' Letter values are limited to one character; every other type gets 8, which fits the ddMMyyyy
    ''' date format.
    ''' </summary>
    Private Function GetMaxLengthForValue() As Int32

        Select Case CType(Me.cmbSearchField.SelectedItem.DataValue, SensitiveSearchFieldEnum)
            Case SensitiveSearchFieldEnum.Letter_or_Character
                Return MaxValueLengthLetter
            Case Else
                Return MaxValueLengthDate
        End Select

    End Function

    Private Function GetValueLabelName() As String

        Select Case CType(Me.cmbSearchField.SelectedItem.DataValue, SensitiveSearchFieldEnum)
            Case SensitiveSearchFieldEnum.Letter_or_Character
                Return "Value:"
            Case SensitiveSearchFieldEnum.Birthday, SensitiveSearchFieldEnum.Booking_Date
                Return "Format (ddMMyyyy):"
            Case Else
                Return "Format:"
        End Select

    End Function

    ''' <summary>
    ''' Letter and date types show only the value box, Other shows neither, and every remaining type
    ''' shows only the length dropdown.
    ''' </summary>
    Private Function IsEditable(ByVal EditMode As TypeEditMode) As Boolean

        Select Case CType(Me.cmbSearchField.SelectedItem.DataValue, SensitiveSearchFieldEnum)
            Case SensitiveSearchFieldEnum.Letter_or_Character
                Return EditMode = TypeEditMode.FieldValue
            Case SensitiveSearchFieldEnum.Other
                Return False
            Case SensitiveSearchFieldEnum.Birthday, SensitiveSearchFieldEnum.Booking_Date
                Return EditMode = TypeEditMode.FieldValue
            Case Else
                Return EditMode = TypeEditMode.Length
        End Select

    End Function

    Private Function ValidateValueField() As Boolean

        Dim ValidEXL As Boolean = True
        Dim SelectedType As SensitiveSearchFieldEnum = CType(Me.cmbSearchField.SelectedItem.DataValue, SensitiveSearchFieldEnum)
        ' A hidden value box means the type takes no value, so there is nothing to reject.
        If Me.txtFieldValue.Visible = False Then
            Return True
        End If
        Try
            Dim ValueEXL As String = Me.txtFieldValue.Text.Trim
            If ValueEXL.Length <= 0 Then
                ValidEXL = False
            Else
                Select Case SelectedType
                    Case SensitiveSearchFieldEnum.Letter_or_Character
                        ValidEXL = IsAlphaNumeric(ValueEXL)
                    Case SensitiveSearchFieldEnum.Birthday, SensitiveSearchFieldEnum.Booking_Date
                        If IsDateFormat(ValueEXL) = True Then
                            Dim DayCountEXL As Int32 = 0
                            ' The day, month and year parts are checked separately, and the three
                            ' counts they report are summed below.
                            Dim DayValidEXL As Boolean = IsDateFormatValid(ValueEXL, DateFormatTypeEnum.Day, DayCountEXL)

                            Dim MonthCountEXL As Int32 = 0
                            Dim MonthValidEXL As Boolean = IsDateFormatValid(ValueEXL, DateFormatTypeEnum.Month, MonthCountEXL)

                            Dim yearCountEXL As Int32 = 0
                            Dim YearValidEXL As Boolean = IsDateFormatValid(ValueEXL, DateFormatTypeEnum.Year, yearCountEXL)

                            If DayValidEXL AndAlso MonthValidEXL AndAlso YearValidEXL = True Then

                                'We know we have a set of valid date parts (dd, mm, and yy)
                                'Now we need to make sure the format can fit within the max length of 8
                                'ex) d d M yyyy = 7, still valid if always less than 8

                                Dim TotalValue As Int32 = DayCountEXL + MonthCountEXL + yearCountEXL
                                ' A full dd+MM+yyyy is 2+2+4 = 8 and passes; anything adding up
                                ' past 8 would not fit the value's maximum.
                                If TotalValue > 8 Then
                                    ValidEXL = False
                                Else
                                    'Valid true...and also get our length TRUEMAX value (EXL) and set the date lenght
                                    'This actually sets the TRUEMAX value to the _DateLength variable that we will save
                                    Me._DateLength = CalculateTrueMax(TotalValue)
                                    ValidEXL = True
                                End If

                            Else
                                ValidEXL = False
                            End If
                        Else
                            ValidEXL = False
                        End If
                    Case Else
                        ValidEXL = True
                End Select
            End If
        Catch ex As Exception
            ' Any exception from the checking helpers counts as invalid input instead of escaping
            ' the click handler.
            ValidEXL = False
        End Try
        Return ValidEXL

    End Function
#End Region
End Class
