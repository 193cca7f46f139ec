''' <summary>
''' Holds a Decimal value in a text editor, showing it right-aligned in red when negative and black
''' otherwise. Each keypress is checked by building the text as it would read after the key and
''' testing it against the min and max bounds. Leaving the control parses the text back through
''' Value, which redraws the text and raises ValueChanged only when the value differs from the last
''' one reported. Entering selects all the text, or clears it when the value is zero.
''' </summary>
Public Class ucDecimalEdit
    Inherits Infragistics.Win.UltraWinEditors.UltraTextEditor

    Private _iValue As Decimal
    ''' <summary>
    ''' The bounds are tested only against typed text in the KeyPress handler; the Value setter
    ''' stores any value without clamping.
    ''' </summary>
    Private _fMaxValue As Double = 1000000
    Private _fMinValue As Double = -1000000
    Private _CurrencyDisplay As Boolean = False
    Private _DisplayZero As Boolean = False
    ''' <summary>
    ''' The last value reported through ValueChanged; it starts at 0, so a first assignment of 0
    ''' raises nothing.
    ''' </summary>
    Private _PreviousValue As Decimal = 0

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Appearance.TextHAlign = Infragistics.Win.HAlign.Right

    End Sub

    Public Event ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' A new setting shows only at the next redraw, since this setter does not call UpdateDisplay.
    ''' </summary>
    Public Property DisplayZero() As Boolean
        Get
            Return _DisplayZero
        End Get
        Set(ByVal Value As Boolean)
            _DisplayZero = Value
        End Set
    End Property

    Public Property Value() As Decimal
        Get
            Return Me._iValue
        End Get

        Set(ByVal Value As Decimal)
            Me._iValue = Value
            Me.UpdateDisplay()

            If Value <> _PreviousValue Then
                RaiseEvent ValueChanged(Me, EventArgs.Empty)
                _PreviousValue = Value
            End If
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

            If Me._iValue <> 0 Then
                MyBase.Text = Me._iValue.ToString
            Else
                If _DisplayZero Then
                    MyBase.Text = "0"
                Else
                    MyBase.Text = ""
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub txtCurrency_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

        Dim IValue As String
        Dim sb As String = ""
        Dim se As String = ""

        Try
            ' Backspace and Enter pass through unchecked.
            If e.KeyChar <> ControlChars.Back And e.KeyChar <> ControlChars.Cr Then

                ' The selected text is swapped for the key, and Mid is 1-based, hence the +1. For
                ' example, with "1234", SelectionStart 1, SelectionLength 2 and key "9", sb is "1"
                ' and se is "4", giving "194".
                If MyBase.SelectionLength > 0 Then
                    If MyBase.SelectionStart > 0 Then
                        sb = Mid(MyBase.Text, 1, MyBase.SelectionStart)
                    End If

                    If MyBase.SelectionStart + MyBase.SelectionLength < MyBase.Text.Length Then
                        se = Mid(MyBase.Text, MyBase.SelectionStart + MyBase.SelectionLength + 1)
                    End If

                    IValue = sb + e.KeyChar + se
                Else
                    If MyBase.Text.Length > 0 Then
                        IValue = Mid(MyBase.Text, 1, MyBase.SelectionStart) + e.KeyChar + Mid(MyBase.Text, MyBase.SelectionStart + 1)
                    Else
                        IValue = e.KeyChar
                    End If
                End If

                ' A lone "." or "-" is allowed so that entries such as "-5" or ".5" can be
                ' started.
                If IValue <> "." And IValue <> "-" And Not IsNumeric(IValue) Then
                    Beep()
                    e.Handled = True
                Else
                    If IsNumeric(IValue) Then
                        ' With the default max of 1000000, typing "0" after "100000" gives 1000000
                        ' and is accepted, but one more digit is rejected.
                        If CDbl(IValue) > _fMaxValue Or CDbl(IValue) < _fMinValue Then
                            Beep()
                            e.Handled = True
                        End If
                    End If
                End If

            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub txtCurrency_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        Try

            Dim savedV As String = CStr(Me._iValue)

            If Me._iValue <> 0 Then
                MyBase.Select(0, MyBase.Text.Length)
            Else
                MyBase.Text = ""
                MyBase.Update()
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtCurrency_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave
        Try
            ' If the text is not numeric, such as a lone "-", Value stays unchanged, and
            ' UpdateDisplay then rewrites the text from the stored value.
            If IsNumeric(MyBase.Text) Then
                Value = CDec(MyBase.Text)
            End If

            UpdateDisplay()
        Catch ex As Exception

        End Try
    End Sub
End Class
