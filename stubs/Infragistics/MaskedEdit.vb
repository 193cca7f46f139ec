' Stand-in for the Infragistics WinForms controls: the masked editor (Infragistics.Win.UltraWinMaskedEdit), built on MaskedTextBox.
Imports System.Text
Imports Infragistics.Win

Namespace Global.Infragistics.Win.UltraWinMaskedEdit

    Public Class MaskChangedEventArgs
        Inherits EventArgs
    End Class

    Public Class MaskValidationErrorEventArgs
        Inherits EventArgs
        Public Property Revert As Boolean
    End Class

    ''' <summary>A text box with an input mask; Value is the text entered, or the date/time it holds.</summary>
    Public Class UltraMaskedEdit
        Inherits MaskedTextBox
        Implements ISupportInitialize

        Private ReadOnly _appearance As AppearanceSlot
        Private _inputMask As String = ""
        Private _editAs As EditAsType
        Private _dataMode As MaskMode

        Public Shadows Event MaskChanged As EventHandler(Of MaskChangedEventArgs)
        Public Event MaskValidationError As EventHandler(Of MaskValidationErrorEventArgs)

        Public Sub New()
            _appearance = New AppearanceSlot(Sub() Appearance.ApplyTo(Me))
            TextMaskFormat = MaskFormat.IncludeLiterals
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
        ''' <summary>The mask: # digit, 9/n optional digit, &amp; any character, a/A letter or digit, and date/time parts such as mm/dd/yyyy and hh:mm tt.</summary>
        Public Property InputMask As String
            Get
                Return _inputMask
            End Get
            Set(value As String)
                _inputMask = If(value, "")
                Mask = ToStandardMask(_inputMask)
                RaiseEvent MaskChanged(Me, New MaskChangedEventArgs())
            End Set
        End Property
        Friend Shared Function ToStandardMask(m As String) As String
            If m.StartsWith("{LOC}") Then m = m.Substring(5)
            ' A {date} mask becomes the fixed month/day/year pattern 00/00/0000 here, whatever the
            ' culture, while the library builds it from the current culture's short date format.
            If m.StartsWith("{date}", StringComparison.OrdinalIgnoreCase) Then Return "00/00/0000"
            Dim sb As New StringBuilder()
            Dim i As Integer = 0
            While i < m.Length
                Dim rest As String = m.Substring(i)
                If rest.StartsWith("yyyy") Then
                    sb.Append("0000") : i += 4
                ElseIf rest.StartsWith("mm") OrElse rest.StartsWith("dd") OrElse rest.StartsWith("yy") OrElse rest.StartsWith("hh") OrElse rest.StartsWith("ss") Then
                    sb.Append("00") : i += 2
                ElseIf rest.StartsWith("tt") Then
                    sb.Append("LL") : i += 2
                Else
                    Dim c As Char = m(i)
                    Select Case c
                        Case "#"c : sb.Append("0"c)
                        Case "9"c, "n"c : sb.Append("9"c)
                        Case "&"c : sb.Append("&"c)
                        Case "a"c : sb.Append("a"c)
                        Case "A"c : sb.Append("A"c)
                        Case "C"c : sb.Append("C"c)
                        Case ">"c, "<"c : sb.Append(c)
                        Case ";"c : Exit While
                        Case "0"c, "L"c, "?"c, "\"c, "|"c, "$"c, ","c, "."c, ":"c, "/"c
                            If c = ":"c OrElse c = "/"c OrElse c = "."c OrElse c = ","c OrElse c = "$"c Then sb.Append("\"c)
                            sb.Append(c)
                        Case Else : sb.Append(c)
                    End Select
                    i += 1
                End If
            End While
            Return sb.ToString()
        End Function

        Public Property EditAs As EditAsType
            Get
                Return _editAs
            End Get
            Set(value As EditAsType)
                _editAs = value
            End Set
        End Property
        Public Property DataMode As MaskMode
            Get
                Return _dataMode
            End Get
            Set(value As MaskMode)
                _dataMode = value
                ' Only IncludeBoth adds prompt characters. Every other mode, Raw included, keeps
                ' the literals in Text and so in Value, whereas the library's Raw mode leaves out
                ' both literals and prompts.
                TextMaskFormat = If(value = MaskMode.IncludeBoth, MaskFormat.IncludePromptAndLiterals, MaskFormat.IncludeLiterals)
            End Set
        End Property
        Public Property Value As Object
            Get
                ' Nothing entered (no letter or digit: an empty box, or only literals such as "//" or "--"): no value, DBNull as the callers test.
                If Nullable AndAlso Not Text.Any(AddressOf Char.IsLetterOrDigit) Then Return DBNull.Value
                Dim d As Date
                If (_editAs = EditAsType.Date OrElse _editAs = EditAsType.DateTime OrElse _editAs = EditAsType.Time OrElse _editAs = EditAsType.DateTimeValue) AndAlso Date.TryParse(Text, d) Then Return d
                Return Text
            End Get
            Set(value As Object)
                If value Is Nothing OrElse IsDBNull(value) Then
                    Text = ""
                ElseIf TypeOf value Is Date Then
                    Dim d As Date = CDate(value)
                    Text = d.ToString(DateFormat())
                Else
                    Text = value.ToString()
                End If
            End Set
        End Property
        Private Function DateFormat() As String
            Dim m As String = _inputMask.Replace("{LOC}", "")
            Return m.Replace("mm/dd", "MM/dd")
        End Function
        Public ReadOnly Property IsFullyInput As Boolean
            Get
                Return MaskCompleted
            End Get
        End Property
        Public Property Nullable As Boolean = True
        Public Property NonAutoSizeHeight As Integer
        ''' <summary>
        ''' SpinButtonDisplayStyle, SpinButtonStyle, UseOsThemes and the shadowing BorderStyle are
        ''' only stored. No spin buttons or themed look are drawn, and the box keeps its
        ''' MaskedTextBox border, unlike the library's editor.
        ''' </summary>
        Public Property SpinButtonDisplayStyle As SpinButtonDisplayStyle
        Public Property SpinButtonStyle As UIElementButtonStyle
        Public Property UseOsThemes As DefaultableBoolean
        Public Shadows Property BorderStyle As UIElementBorderStyle

        Protected Overrides Sub OnValidating(e As CancelEventArgs)
            ' Windows validates the box being left, and on closing a form only the focused one; Mono validates every box of a closing form.
            If Not Focused Then Exit Sub
            If Text.Trim().Length > 0 AndAlso Not MaskCompleted AndAlso MaskedTextProvider IsNot Nothing AndAlso MaskedTextProvider.AssignedEditPositionCount > 0 Then
                Dim a As New MaskValidationErrorEventArgs()
                RaiseEvent MaskValidationError(Me, a)
                If a.Revert Then Text = ""
            End If
            MyBase.OnValidating(e)
        End Sub
    End Class
End Namespace
