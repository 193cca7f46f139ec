' Numeric text editor built on the Infragistics text editor that keeps a whole-number value and
' its text in step. KeyPress checks each typed key against the text it would produce and against
' MinValue and MaxValue. Entering the box selects all of its text, and leaving it parses the text
' back into the stored value. The Value setter and Leave both end in UpdateDisplay, which rewrites
' the text and shows negative values in red.
Imports Infragistics.Win

Public Class ucNumericEdit
    Inherits UltraWinEditors.UltraTextEditor


    ''' <summary>
    ''' Stored value; the Value getter returns this rather than MyBase.Value, and Leave updates only
    ''' this field.
    ''' </summary>
    Private _iValue As Long
    ''' <summary>
    ''' The bounds apply only while typing; the Value setter stores anything CLng accepts.
    ''' </summary>
    Private _fMaxValue As Double = 1000000
    Private _fMinValue As Double = -1000000

    Public Overrides Property Value() As Object
        Get
            Return _iValue
        End Get
        Set(value As Object)
            ' CLng rounds fractions, so 2.5 becomes 2 and 3.5 becomes 4; a value it cannot convert
            ' throws before the base value or the display changes.
            _iValue = CLng(value)
            MyBase.Value = value
            Call UpdateDisplay()
        End Set
    End Property

    Public Property MaxValue As Double
        Get
            Return _fMaxValue
        End Get
        Set(value As Double)
            _fMaxValue = value
        End Set
    End Property
    Public Property MinValue As Double
        Get
            Return _fMinValue
        End Get
        Set(value As Double)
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

            Me.Text = _iValue.ToString
        Catch ex As Exception

        End Try

    End Sub

    Private Sub txtCurrency_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim sAllowedChars As String
        Dim sFirstHalf As String
        Dim sSecondHalf As String
        Dim sBuffer As String

        Try
            ' Backspace skips all checks.
            If e.KeyChar <> Chr(8) Then

                ' Builds the text the key would produce: with "120" shown and "2" selected, typing
                ' 5 gives "150", which is kept while it stays within bounds.
                If Me.SelectionLength > 0 Then
                    If Me.SelectionStart > 0 Then sFirstHalf = Mid(Me.Text, 1, Me.SelectionStart)
                    If Me.SelectionStart + Me.SelectionLength < Me.Text.Length Then sSecondHalf = Mid(Me.Text, Me.SelectionStart + Me.SelectionLength + 1, Me.Text.Length - (Me.SelectionStart + Me.SelectionLength))
                    sAllowedChars = sFirstHalf & e.KeyChar & sSecondHalf
                Else
                    If Me.Text.Length > 0 Then
                        sAllowedChars = Mid(Me.Text, 1, Me.SelectionStart) & e.KeyChar & Mid(Me.Text, Me.SelectionStart + 1)
                    Else
                        sAllowedChars = e.KeyChar
                    End If
                End If


                If Not IsNumeric(sAllowedChars) Then
                    Beep()
                    e.Handled = True
                Else
                    If CDbl(sAllowedChars) > _fMaxValue Or CDbl(sAllowedChars) < _fMinValue Then
                        Beep()
                        e.Handled = True
                    End If
                End If

            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub txtCurrency_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        Dim sBuffer As String
        Try
            sBuffer = _iValue.ToString
            Me.Select(0, Me.Text.Length)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtCurrency_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave
        Try
            ' Non-numeric text leaves the stored value unchanged, and UpdateDisplay then rewrites
            ' the text from that last stored value.
            If IsNumeric(Me.Text) Then
                _iValue = CLng(Text)
            End If
            Call UpdateDisplay()
        Catch ex As Exception
            Call UpdateDisplay()
        End Try
    End Sub

End Class
