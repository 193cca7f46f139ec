''' <summary>
''' Whole-number box. With CurrencyDisplay the value is an amount in cents shown as currency,
''' typed in currency units; MaxValue and MinValue are in the units typed.
''' </summary>
Public Class ucIntegerEdit
    Inherits Infragistics.Win.UltraWinEditors.UltraTextEditor

    Private _iValue As Long
    ''' <summary>
    ''' MaxValue and MinValue are checked only against typed keys in KeyPress. The Value and Text
    ''' setters accept numbers outside them.
    ''' </summary>
    Private _fMaxValue As Double = 1000000
    Private _fMinValue As Double = -1000000
    Private _CurrencyDisplay As Boolean = False
    Private _DisplayZero As Boolean = False
    ''' <summary>
    ''' ValueChanged fires only when a new value differs from this one. It starts at 0, so setting 0
    ''' first raises no event.
    ''' </summary>
    Private _PreviousValue As Long = 0

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Appearance.TextHAlign = Infragistics.Win.HAlign.Right

    End Sub

    Public Shadows Event ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    Public Property CurrencyDisplay() As Boolean
        Get
            Return _CurrencyDisplay
        End Get
        Set(ByVal Value As Boolean)
            _CurrencyDisplay = Value
            UpdateDisplay()
        End Set
    End Property

    Public Property DisplayZero() As Boolean
        Get
            Return _DisplayZero
        End Get
        Set(ByVal Value As Boolean)
            _DisplayZero = Value
            UpdateDisplay()
        End Set
    End Property

    Public Shadows Property Value() As Long
        Get
            Return Me._iValue
        End Get

        Set(ByVal Value As Long)
            Me._iValue = Value
            ' The display is refreshed on every set, even when the value is unchanged and no event
            ' follows.
            Me.UpdateDisplay()

            If Value <> _PreviousValue Then
                _PreviousValue = Value
                RaiseEvent ValueChanged(Me, EventArgs.Empty)
            End If
        End Set
    End Property

    ''' <summary>Text given to the box sets its Value as leaving the box does, and shows as given.</summary>
    Public Overrides Property Text() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal Value As String)
            MyBase.Text = Value
            ucIntegerEdit_Leave(Me, EventArgs.Empty)
            MyBase.Text = Value
        End Set
    End Property

    Public Property MaxValue() As Double
        Get
            Return Me._fMaxValue
        End Get
        Set(ByVal Value As Double)
            _fMaxValue = Value
        End Set
    End Property

    Public Property MinValue() As Double
        Get
            Return Me._fMinValue
        End Get
        Set(ByVal Value As Double)
            _fMinValue = Value
        End Set
    End Property

    Private Sub UpdateDisplay()
        Try
            If Me._iValue < 0 Then
                MyBase.ForeColor = Color.Red
            Else
                MyBase.ForeColor = Color.Black
            End If

            If Me._iValue = 0 AndAlso Not _DisplayZero Then
                MyBase.Text = ""
            ElseIf _CurrencyDisplay Then
                ' Value is divided by 100 and shown with two decimals, a leading zero, a minus
                ' sign rather than parentheses, and no digit grouping. For example, 123456 shows
                ' as 1234.56 with the culture's currency symbol.
                MyBase.Text = FormatCurrency(Me._iValue / 100, 2, TriState.True, TriState.False, TriState.False)
            Else
                MyBase.Text = Me._iValue.ToString
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>The value as it is typed: currency units for a currency box, else the whole number.</summary>
    Private Function EditText() As String
        ' Zero gives an empty edit text even when DisplayZero is set. In a currency box, 1250
        ' gives "12.50".
        If Me._iValue = 0 Then Return ""
        If _CurrencyDisplay Then Return (Me._iValue / 100).ToString("0.00")
        Return Me._iValue.ToString
    End Function

    Private Sub ucIntegerEdit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim IValue As String
        Dim sb As String = ""
        Dim se As String = ""

        Try
            ' Control keys such as Backspace skip all checks.
            If Not Char.IsControl(e.KeyChar) Then
                If MyBase.SelectionStart > 0 Then
                    sb = Mid(MyBase.Text, 1, MyBase.SelectionStart)
                End If
                If MyBase.SelectionStart + MyBase.SelectionLength < MyBase.Text.Length Then
                    se = Mid(MyBase.Text, MyBase.SelectionStart + MyBase.SelectionLength + 1)
                End If
                ' This builds the text as it would be once the key replaces the selection. For
                ' example, "12" with the caret after the 1 and key 5 gives "152".
                IValue = sb + e.KeyChar + se

                If e.KeyChar = "."c And Not _CurrencyDisplay Then
                    Beep()
                    e.Handled = True
                ElseIf IValue <> "." And IValue <> "-" And Not IsNumeric(IValue) Then
                    Beep()
                    e.Handled = True
                ElseIf IsNumeric(IValue) Then
                    ' Decimal places are not limited here, so "12.345" is accepted and only
                    ' rounded on Leave.
                    If CDbl(IValue) > _fMaxValue Or CDbl(IValue) < _fMinValue Then
                        Beep()
                        e.Handled = True
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ucIntegerEdit_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        Try
            MyBase.Text = EditText()
            ' Selecting all makes the first key replace the whole text, so the candidate checked
            ' in KeyPress is just that key.
            MyBase.SelectAll()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ucIntegerEdit_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave
        Try
            If IsNumeric(MyBase.Text) Then
                If _CurrencyDisplay Then
                    ' Math.Round on a Decimal rounds halves to even. For example, "12.345" becomes
                    ' 1234.5, which rounds to 1234.
                    Value = CLng(Math.Round(CDec(MyBase.Text) * 100))
                Else
                    Value = CLng(Math.Round(CDec(MyBase.Text)))
                End If
            ElseIf MyBase.Text.Trim.Length = 0 Then
                Value = 0
            End If
            ' This call matters for text that is neither numeric nor blank. Value is not set then,
            ' so this call restores the formatted old value.
            UpdateDisplay()
        Catch ex As Exception
        End Try
    End Sub
End Class
