' A text editor control that holds a currency amount as a whole number of cents and shows it in
' the current culture's currency format. Setting Value or ValueDouble stores the cents and
' refreshes the text. On focus the text becomes a plain decimal for editing, and each key except
' backspace is refused unless the resulting text is numeric and within MinValue to MaxValue. On
' leaving, the text is parsed back into cents and reformatted.
Imports Infragistics.Win.UltraWinEditors

Public Class ucCurrencyEdit
    Inherits Infragistics.Win.UltraWinEditors.UltraTextEditor



    Public Sub New()
        InitializeComponent()

    End Sub
    ''' <summary>
    ''' Amount in cents, e.g. 1234 stands for 12.34.
    ''' </summary>
    Dim _iValue As Long
    Dim _fMaxValue As Double = 1000000
    Dim _fMinValue As Double = -1000000
    ''' <summary>
    ''' Reads and writes raw cents, not the decimal amount.
    ''' </summary>
    Public Overrides Property Value As Object
        Get
            Return _iValue
        End Get
        Set(ByVal value As Object)
            _iValue = value
            UpdateDisplay()
        End Set
    End Property
    Public Property ValueDouble As Double
        Get
            Return _iValue / 100
        End Get
        Set(ByVal value As Double)
            ' Scales to cents, e.g. 12.34 stores 1234.
            _iValue = value * 100
            UpdateDisplay()
        End Set
    End Property
    ''' <summary>
    ''' Bounds are in decimal units and are only checked while typing, not when Value or ValueDouble
    ''' is set.
    ''' </summary>
    Public Property MaxValue As Double
        Get
            Return _fMaxValue
        End Get
        Set(ByVal value As Double)
            _fMaxValue = value
        End Set
    End Property
    Public Property MinValue As Double
        Get
            Return _fMinValue
        End Get
        Set(ByVal value As Double)
            _fMinValue = value
        End Set
    End Property
    Private Sub UpdateDisplay()
        Try
            If _iValue < 0 Then
                Me.ForeColor = Color.Red
            Else
                Me.ForeColor = Color.Black
            End If
            ' Two decimals, leading zero, minus sign instead of parentheses, no digit grouping.
            Me.Text = FormatCurrency(_iValue / 100, 2, TriState.True, TriState.False, TriState.False)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub txtCurrency_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim sNewValue As String
        Dim sStart, sEnd As String
        Try
            ' Backspace skips every check, so deletions are never refused.
            If e.KeyChar <> Chr(Keys.Back) Then
                If Me.SelectionLength > 0 Then
                    'they are currently selecting a value.
                    If Me.SelectionStart > 0 Then
                        sStart = Mid(Me.Text, 1, Me.SelectionStart)
                    End If
                    If Me.SelectionStart + Me.SelectionLength < Me.Text.Length Then
                        sEnd = Mid(Me.Text, Me.SelectionStart + Me.SelectionLength + 1, Me.Text.Length - (Me.SelectionStart + Me.SelectionLength))
                    End If
                    ' The typed character replaces the selection; sStart or sEnd stays empty when
                    ' the selection reaches that end.
                    sNewValue = sStart & e.KeyChar & sEnd
                Else
                    If Me.Text.Length > 0 Then
                        ' With no selection the character is inserted at the caret.
                        sNewValue = Mid(Me.Text, 1, Me.SelectionStart) & e.KeyChar & Mid(Me.Text, Me.SelectionStart + 1)
                    Else
                        ' In an empty box the key alone is the candidate.
                        sNewValue = e.KeyChar
                    End If
                End If
                If Not IsNumeric(sNewValue) Then
                    Beep()
                    e.Handled = True
                    Exit Sub
                Else
                    ' The candidate string is converted to Double for the comparison, e.g. with
                    ' the default bounds "1000000.5" is refused.
                    If sNewValue > _fMaxValue Or sNewValue < _fMinValue Then
                        Beep()
                        e.Handled = True
                        Exit Sub
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub txtCurrency_Enter(sender As Object, e As System.EventArgs) Handles Me.Enter
        Dim sValue, sNewValue As String
        Try
            sValue = _iValue.ToString
            ' Puts a point before the last two digits, e.g. 1234 gives "12.34" and -1234 gives
            ' "-12.34".
            If Math.Abs(_iValue) >= 100 Then
                sNewValue = sNewValue & Mid(sValue, 1, sValue.Length - 2) & "." & Mid(sValue, sValue.Length - 1, sValue.Length)
            Else
                ' Values 10 to 99 give ".45"; values 0 to 9 fall through and give ".05" or ".00".
                If Math.Abs(_iValue) >= 10 Then
                    sNewValue = sNewValue & If(_iValue < 0, "-", "") & "." & Math.Abs(_iValue).ToString
                Else
                    sNewValue = sNewValue & If(_iValue < 0, "-", "") & ".0" & Math.Abs(_iValue).ToString
                End If
            End If
            Me.Text = sNewValue
            ' Selecting everything lets the first key replace the whole amount.
            Me.Select(0, Me.Text.Length)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtCurrency_Leave(sender As Object, e As System.EventArgs) Handles Me.Leave
        Try
            ' Non-numeric text leaves the stored cents unchanged, and the display is still
            ' reformatted from them.
            If IsNumeric(Me.Text) Then
                _iValue = Me.Text * 100
            End If
            UpdateDisplay()
        Catch ex As Exception

        End Try
    End Sub

End Class
