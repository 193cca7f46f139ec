' Splits a full name into last, first, middle and suffix with a regular expression chosen by the
' format string. Two formats are supported: "L, F M, S" with a space after the comma, and "L,F M,
' S" without one, whose last-name class also allows periods and parentheses.
Imports System.Text.RegularExpressions

Namespace GenericImport
    Public Class NameParser
        Inherits FieldParser

        Private _FormatString As String

        Public Sub New(ByVal FormatString As String)
            If FormatString.Length < 1 Then Throw New Exception("Invalid format string.")
            _FormatString = FormatString
        End Sub
        Public Overrides Function Parse(ByVal Data As String) As Object
            Select Case _FormatString
                Case "L, F M, S"
                    Dim LMFSRegEx As String = "([a-zA-Z-_ ']+), ([a-zA-Z-_]+)( [a-zA-Z-_]+)?,?( [a-zA-Z-_.]+)?"
                    Dim NameMatch As Match = Regex.Match(Data, LMFSRegEx)
                    Dim Names() As String = {String.Empty, String.Empty, String.Empty, String.Empty}
                    ' Groups 1 to 4 fill Names in order; a group that did not take part, or a
                    ' failed match, leaves String.Empty. E.g. "Smith, John A, Jr" gives Smith,
                    ' John, A, Jr.
                    For i As Integer = 1 To NameMatch.Groups.Count - 1
                        If NameMatch.Groups(i).Captures.Count > 0 Then Names(i - 1) = NameMatch.Groups(i).Captures(0).Value.Trim
                    Next
                    ' Output is declared with upper bound Names.Length, so it holds five elements
                    ' and the last stays Nothing.
                    Dim Output(Names.Length) As String
                    Array.Copy(Names, Output, Names.Length)
                    Return Output
                Case "L,F M, S"
                    Dim LMFSRegEx As String = "([a-zA-Z-_ .()']+),([a-zA-Z-_]+)( [a-zA-Z-_]+)?,?( [a-zA-Z-_.]+)?"
                    Dim NameMatch As Match = Regex.Match(Data, LMFSRegEx)
                    Dim Names() As String = {String.Empty, String.Empty, String.Empty, String.Empty}
                    For i As Integer = 1 To NameMatch.Groups.Count - 1
                        If NameMatch.Groups(i).Captures.Count > 0 Then Names(i - 1) = NameMatch.Groups(i).Captures(0).Value.Trim
                    Next
                    Dim Output(Names.Length) As String
                    Array.Copy(Names, Output, Names.Length)
                    Return Output
                Case Else
                    Throw New Exception("NameParser: Invalid Name Format")
            End Select
        End Function
    End Class
End Namespace
