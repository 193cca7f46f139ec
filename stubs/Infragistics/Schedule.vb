' Stand-in for the Infragistics WinForms controls: the calendar combo (Infragistics.Win.UltraWinSchedule), built on DateTimePicker.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinSchedule.CalendarCombo

Namespace Global.Infragistics.Win.UltraWinSchedule.CalendarCombo
    ''' <summary>A quick-pick button under the calendar (such as Today).</summary>
    Public Class DateButton
        Public Property Caption As String
    End Class

    Public Class DateButtonsCollection
        Inherits List(Of DateButton)
    End Class
End Namespace

Namespace Global.Infragistics.Win.UltraWinSchedule

    ''' <summary>A date drop-down; Value is the date, or Nothing when empty and nulls are allowed.</summary>
    Public Class UltraCalendarCombo
        Inherits DateTimePicker
        Implements ISupportInitialize

        Private ReadOnly _appearance As AppearanceSlot
        Private _isNull As Boolean
        Private _format As String
        Private _readOnly As Boolean

        Public Sub New()
            _appearance = New AppearanceSlot(Sub() Appearance.ApplyTo(Me))
            MyBase.Format = DateTimePickerFormat.Short
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Property Appearance As Appearance
            Get
                Return _appearance.Value
            End Get
            Set(value As Appearance)
                _appearance.Value = value
            End Set
        End Property
        ''' <summary>
        ''' DateButtons, DateButtonAppearance, DropDownAppearance and AllowMonthPopup are only
        ''' stored. The drop-down is the plain DateTimePicker calendar, with no date buttons.
        ''' </summary>
        Public ReadOnly Property DateButtons As New DateButtonsCollection
        Public Property DateButtonAppearance As Appearance = New Appearance()
        Public Property DropDownAppearance As Appearance = New Appearance()
        Public Property AllowNull As Boolean = True
        Public Property AllowMonthPopup As Boolean = True
        Public Property NullDateLabel As String = ""
        Public Property NonAutoSizeHeight As Integer
        Public Shadows Property BorderStyle As UIElementBorderStyle
        Public Property ButtonStyle As UIElementButtonStyle
        Public Property UseOsThemes As DefaultableBoolean
        Public Property [ReadOnly] As Boolean
            Get
                Return _readOnly
            End Get
            Set(value As Boolean)
                _readOnly = value
            End Set
        End Property

        ''' <summary>The display format (a date format string).</summary>
        Public Shadows Property Format As String
            Get
                Return _format
            End Get
            Set(value As String)
                _format = value
                If String.IsNullOrEmpty(value) Then
                    MyBase.Format = DateTimePickerFormat.Short
                Else
                    CustomFormat = value
                    MyBase.Format = DateTimePickerFormat.Custom
                End If
            End Set
        End Property

        Public Shadows Property Value As Object
            Get
                If _isNull Then Return Nothing
                Return MyBase.Value
            End Get
            Set(value As Object)
                If value Is Nothing OrElse IsDBNull(value) OrElse (TypeOf value Is String AndAlso CStr(value).Trim() = "") Then
                    If AllowNull Then
                        _isNull = True
                        _settingNull = True
                        OnValueChanged(EventArgs.Empty)
                        _settingNull = False
                    End If
                    Return
                End If
                _isNull = False
                Dim d As Date = CDate(value)
                If d < MinDate Then d = MinDate
                If d > MaxDate Then d = MaxDate
                If MyBase.Value = d Then OnValueChanged(EventArgs.Empty) Else MyBase.Value = d
            End Set
        End Property
        Public Overrides Property Text As String
            Get
                ' While null, the picker still paints its last date. NullDateLabel comes back only
                ' through Text, where the library's combo shows the label in the box.
                If _isNull Then Return NullDateLabel
                Return If(MyBase.Format = DateTimePickerFormat.Custom, MyBase.Value.ToString(CustomFormat), MyBase.Value.ToShortDateString())
            End Get
            Set(value As String)
                Dim d As Date
                If Date.TryParse(value, d) Then Me.Value = d Else Me.Value = Nothing
            End Set
        End Property
        Private _settingNull As Boolean
        Protected Overrides Sub OnValueChanged(eventargs As EventArgs)
            If Not _settingNull Then _isNull = False
            MyBase.OnValueChanged(eventargs)
        End Sub
        Protected Overrides Sub OnDropDown(eventargs As EventArgs)
            If _readOnly Then SendKeys.Send("{ESC}")
            MyBase.OnDropDown(eventargs)
        End Sub
    End Class
End Namespace
