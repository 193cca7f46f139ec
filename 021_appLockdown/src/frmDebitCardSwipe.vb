' A dialog that takes card reader input typed into a text box and ends on Enter. With a plain
' reader, the text goes to ParseSwipe, which splits the tracks, pulls out the card number, name
' and expiry, and checks the number's prefix and length. With an encrypted reader, the text and
' the three byte-array fields go to GetEncryptedTrackData instead. Either way the form closes with
' OK. The cancel label closes it with Cancel. The OK button shows only when the demo-mode option
' is on.
Imports libLockdown.CreditCard
Imports libLockdown

Public Class frmDebitCardSwipe

    Public Sub New()
        InitializeComponent()
    End Sub

    Dim _Amount As Integer = 0
    Dim _Resident As FinancialEntity
    ''' <summary>
    ''' The two encrypted track fields and _KSN are filled only on the encrypted path, when they are
    ''' passed with the swipe text to GetEncryptedTrackData.
    ''' </summary>
    Dim _EncryptedTrack1 As Byte()
    Dim _EncryptedTrack2 As Byte()
    Dim _KSN As Byte()

    Private Sub frmCCSwipe_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If Globals.GlobalSettings.UserOptions.CreditCardDemoMode("") Then
            CmdOK.Visible = True
        Else
            CmdOK.Visible = False
        End If
        ' Focus goes to the swipe box at load so the reader's keystrokes land in it without a
        ' click.
        txtSwipe.Focus()
    End Sub

    Private Sub frmCCSwipe_Activated(sender As Object, e As System.EventArgs) Handles MyBase.Activated
        ' Focus is set again whenever the form is reactivated, so swipes still reach the text box
        ' after another window had focus.
        txtSwipe.Focus()
    End Sub

    Private Sub lblCancel_Click(sender As System.Object, e As System.EventArgs) Handles lblCancel.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Close()
    End Sub


    Private Sub lblCancel_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lblCancel.MouseDown
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub txtSwipe_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSwipe.KeyPress
        Dim LastName As String = ""
        Dim FirstName As String = ""
        Dim CardNumber As String = ""
        Dim ExpMonth As String = ""
        Dim ExpYear As String = ""
        Dim ExpirationDate As String = ""
        Dim Track1 As String = ""
        Dim Track2 As String = ""

        ' The reader ends a swipe with a carriage return, so Enter is the signal that the whole
        ' swipe text is in the box.
        If e.KeyChar = Chr(13) Then
            If Globals.GlobalSettings.UserOptions.CreditCardReaderIsEncrypted("") = False Then
                frmDebitCardSwipe.ParseSwipe(txtSwipe.Text, LastName, FirstName, CardNumber, ExpirationDate, ExpMonth, ExpYear, Track1, Track2)
                e.Handled = True
            Else
                GetEncryptedTrackData(txtSwipe.Text, _EncryptedTrack1, _EncryptedTrack2, _KSN)
                e.Handled = True
            End If
            ' OK is set whichever branch ran, because neither branch's result is checked here.
            DialogResult = System.Windows.Forms.DialogResult.OK
            Close()
        End If
        ' Line feeds are swallowed so they never reach the text box.
        If e.KeyChar = Chr(10) Then
            e.Handled = True
        End If
    End Sub

    Private Sub CmdOK_Click(sender As Object, e As System.EventArgs) Handles CmdOK.Click
        If Globals.GlobalSettings.UserOptions.CreditCardDemoMode("") = True Then
            Close()
        Else
            Close()
        End If
    End Sub

    ''' <summary>
    ''' The function returns True only when the swipe is longer than 10 characters, parses, and
    ''' passes the card check. Any exception thrown along the way is caught and turned into False.
    ''' </summary>
    Private Shared Function ParseSwipe(ByVal SwipeData As String, ByRef LastName As String, ByRef FirstName As String, ByRef CardNumber As String, ByRef ExpirationDate As String, ByRef ExpMonth As String, ByRef ExpYear As String, ByRef Track1 As String, ByRef Track2 As String) As Boolean
        Dim StartPos As Integer = 0
        Dim EndPos As Integer = 0
        Dim formatType As Integer = -1  ' 0 = Swipe %B....   1 = Swipe %E?....

        Try
            If SwipeData.Length > 10 Then
                ' Check for the Track1 data first (if not null we need to look)
                If Not Track1 Is Nothing Then
                    If SwipeData.Substring(1, 1) = "B" Then
                        formatType = 0
                    ElseIf (SwipeData.IndexOf("%E?;", 0, SwipeData.Length) >= 0) Then
                        formatType = 1
                    End If
                    ' The text is split at ";". Track1 drops the first and last characters of the
                    ' first piece, and Track2 drops the last character of the second piece. With
                    ' no ";", the inner catch leaves Track2 as it was.
                    Dim tmparray() As String = SwipeData.Split(New Char() {";"c})
                    Track1 = tmparray(0).Substring(1, tmparray(0).Length - 2)
                    Try
                        Track2 = tmparray(1).Substring(0, tmparray(1).Length - 1)
                    Catch ex As Exception

                    End Try
                    Select Case formatType
                        Case 0
                            '%B4111111111111111^SMITH/JOHN     ^10121011234567890123*123?
                            StartPos = 2
                            ' Worked trace for "%B4111111111111111^SMITH/JOHN     ^1012...": the
                            ' first "^" is at 18, so CardNumber is Substring(2,16). "/" is at 24,
                            ' so LastName is Substring(19,5), "SMITH". The next "^" is at 34, so
                            ' FirstName is "JOHN" with its trailing spaces kept.
                            EndPos = SwipeData.IndexOf("^", 0, SwipeData.Length)
                            If EndPos = -1 Then Throw New Exception("CC Number not found.")
                            CardNumber = SwipeData.Substring(StartPos, EndPos - StartPos)
                            StartPos = SwipeData.IndexOf("/", 0, SwipeData.Length) + 1
                            If StartPos <= 0 Then Throw New Exception("Surname not found.")
                            LastName = SwipeData.Substring(EndPos + 1, StartPos - EndPos - 2)
                            EndPos = SwipeData.IndexOf("^", StartPos, SwipeData.Length - StartPos)
                            If EndPos <= 0 Then Throw New Exception("First name not found.")
                            FirstName = SwipeData.Substring(StartPos, EndPos - StartPos)
                            ' The four characters after the second "^" are read as YYMM. "1012"
                            ' gives ExpYear "10" and ExpMonth "12", and they are rejoined as
                            ' "1012".
                            ExpirationDate = SwipeData.Substring(EndPos + 1, 4)
                            ExpMonth = ExpirationDate.Substring(ExpirationDate.Length - 2, 2)
                            ExpYear = ExpirationDate.Substring(0, 2)
                            ExpirationDate = ExpYear & ExpMonth
                        Case 1
                            '%E?4111111111111111=030720100000?;4111111111111111=030720100000?
                            StartPos = 4
                            ' In this format the card number runs from index 4 up to the first
                            ' "=". The four digits after the "=" are the expiry, read as YYMM just
                            ' as in format 0.
                            EndPos = SwipeData.IndexOf("=", 0, SwipeData.Length)
                            If EndPos = -1 Then Throw New Exception("CC Number not found.")
                            CardNumber = SwipeData.Substring(StartPos, EndPos - StartPos)
                            ExpirationDate = SwipeData.Substring(EndPos + 1, 4)
                            ExpMonth = ExpirationDate.Substring(ExpirationDate.Length - 2, 2)
                            ExpYear = ExpirationDate.Substring(0, 2)
                            ExpirationDate = ExpYear & ExpMonth
                        Case Else
                            Throw New Exception("Unknown Format.")
                    End Select
                End If

                ' Card Types and Lengths
                ' MasterCard 51-55         16
                ' Visa       4             13 or 16
                ' Amex       34 or 37      15
                ' Discover   6011          16

                Select Case CardNumber.Substring(0, 1)
                    Case "4"
                        ' The first digit picks the rule. For a 4, lengths 13 and 16 pass. An
                        ' empty CardNumber throws on Substring, which the catch returns as False.
                        If (CardNumber.Length <> 13) And (CardNumber.Length <> 16) Then Throw New Exception("Unknown Card Type")
                    Case "5"
                        If CardNumber.Length <> 16 Then Throw New Exception("Unknown Card Type")
                    Case "6"
                        If CardNumber.Substring(0, 4) <> "6011" Then Throw New Exception("Unknown Card Type")
                        If CardNumber.Length <> 16 Then Throw New Exception("Unknown Card Type")
                    Case "3"
                        ' For a 3, the prefix must be 34 or 37 and the length 15. Any other first
                        ' digit passes unchecked.
                        If CardNumber.Substring(0, 2) <> "34" And CardNumber.Substring(0, 2) <> "37" Then Throw New Exception("Unknown Card Type")
                        If CardNumber.Length <> 15 Then Throw New Exception("Unknown Card Type")
                    Case Else
                        ' Unspecified Type or VISA Missing leading 4
                End Select
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
