''' <summary>
''' Holds the amount as a whole number of cents; Value is in cents, ValueDouble and the limits
''' are in currency units.
''' </summary>
Public Class ucCurrencyEditGrid
    Private _iValue As Long
    Private _fMaxValue As Double = 1000000
    Private _fMinValue As Double = -1000000

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Public Property Value() As Long
        Get
            Value = _iValue
        End Get
        Set(ByVal Value As Long)
            _iValue = Value
            UpdateDisplay()
        End Set
    End Property

    Public Property ValueDouble() As Double
        Get
            ValueDouble = _iValue / CDbl(100)
        End Get
        Set(ByVal Value As Double)
            ' CLng rounds to the nearest cent, so 12.345 becomes 1234 or 1235, never a
            ' fraction.
            _iValue = CLng(Value * 100)
            UpdateDisplay()
        End Set
    End Property

    ''' <summary>
    ''' Compared against the typed text, so 1000000 means 1,000,000.00, not cents.
    ''' </summary>
    Public Property MaxValue() As Double
        Get
            MaxValue = _fMaxValue
        End Get
        Set(ByVal Value As Double)
            _fMaxValue = Value
        End Set
    End Property

    Public Property MinValue() As Double
        Get
            MinValue = _fMinValue
        End Get
        Set(ByVal Value As Double)
            _fMinValue = Value
        End Set
    End Property

    Private Sub UpdateDisplay()
        Try
            ' Two decimals, minus sign rather than parentheses for negatives, no digit
            ' grouping.
            Text = FormatCurrency(_iValue / CDbl(100), 2, TriState.True, TriState.False, TriState.False)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Builds the text as it would read after this key and refuses the key by setting Handled.
    ''' </summary>
    Private Sub txtCurrency_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim sNew As String
        Dim sFirst As String = Nothing
        Dim sLast As String = Nothing
        Dim sSelected As String

        Try
            If e.KeyChar = Chr(Keys.Back) Then
                'Backspace key is OK
            Else
                'Examine field contents, looking for selection
                'The selected field contents will be *replaced* by the newly typed key

                'Selection length will be >0 if a selection exists
                If SelectionLength > 0 Then
                    'Field has been selected

                    'Get everything to left of selection
                    If SelectionStart > 0 Then
                        ' Mid is 1-based while SelectionStart is 0-based, so this takes
                        ' exactly the characters before the selection.
                        sFirst = Mid(Text, 1, SelectionStart)
                    End If

                    'Get everything to right of selection
                    If SelectionStart + SelectionLength < Text.Length Then
                        ' The +1 moves to the first 1-based position after the selection.
                        sLast = Mid(Text, SelectionStart + SelectionLength + 1)
                    End If

                    'Build result string
                    sNew = sFirst & e.KeyChar & sLast
                Else
                    'No text is selected; the new character is inserted at the cursor
                    If Text.Length > 0 Then sNew = Mid(Text, 1, SelectionStart) & e.KeyChar & Mid(Text, SelectionStart + 1) Else sNew = e.KeyChar.ToString
                End If

                'If sNew is not a valid currency format, beep
                If Not IsNumeric(sNew) Then
                    Beep()
                    e.Handled = True
                Else
                    'Now verify that sNew is within acceptable bounds
                    If CDbl(sNew) > _fMaxValue Or CDbl(sNew) < _fMinValue Then
                        Beep()
                        e.Handled = True
                    End If
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtCurrency_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sText As String = Nothing

        Try
            Dim sTemp As String

            ' Shows the bare amount for editing, with the point placed two digits from the
            ' right: 12345 gives "123.45", 42 gives ".42", 5 gives ".05".
            sTemp = _iValue.ToString

            If Math.Abs(_iValue) >= 100 Then
                sText &= Mid(sTemp, 1, sTemp.Length - 2) & "." & Mid(sTemp, sTemp.Length - 1, sTemp.Length)
            ElseIf Math.Abs(_iValue) >= 10 Then
                sText &= If(_iValue < 0, "-", "") & "." & Math.Abs(_iValue).ToString
            Else
                sText &= If(_iValue < 0, "-", "") & ".0" & Math.Abs(_iValue).ToString
            End If

            Text = sText

            'Select all the text in the editbox
            Me.Select(0, Text.Length)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtCurrency_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            'Store new value
            If IsNumeric(Text) Then _iValue = CLng(CDbl(Text) * 100)
            UpdateDisplay()
        Catch ex As Exception

        End Try
    End Sub

End Class
