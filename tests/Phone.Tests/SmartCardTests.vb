' Checks that the card reader wrapper, while polling for a login, notices a card that appears
' after polling starts and reports what the card holds. The card is a text file of fields
' separated by character 28; the CARDPRIME_CARD environment variable says where that file is. A
' NoInvoke object lets the poll callback run on the timer's own thread, and a ManualResetEvent
' hands its result back to the test thread.
Imports System.ComponentModel
Imports System.Threading
Imports SmartCardInterop

''' <summary>
''' 014's card reader wrapper on the reader stand-in (stubs/CardReader), whose card is a file.
''' </summary>
Public Class SmartCardTests
    ''' <summary>Lets the poll timer call back on its own thread, as a form that needs no invoke would.</summary>
    Private Class NoInvoke
        Implements ISynchronizeInvoke
        ''' <summary>
        ''' False means the wrapper raises LoginPollResult directly instead of marshalling it.
        ''' </summary>
        Public ReadOnly Property InvokeRequired As Boolean Implements ISynchronizeInvoke.InvokeRequired
            Get
                Return False
            End Get
        End Property
        ''' <summary>
        ''' Calling any of these would mean the wrapper tried to marshal; the exception makes that
        ''' fail the test.
        ''' </summary>
        Public Function BeginInvoke(method As [Delegate], args() As Object) As IAsyncResult Implements ISynchronizeInvoke.BeginInvoke
            Throw New NotSupportedException()
        End Function
        Public Function EndInvoke(result As IAsyncResult) As Object Implements ISynchronizeInvoke.EndInvoke
            Throw New NotSupportedException()
        End Function
        Public Function Invoke(method As [Delegate], args() As Object) As Object Implements ISynchronizeInvoke.Invoke
            Throw New NotSupportedException()
        End Function
    End Class

    <Fact>
    Public Sub InsertedCardIsReadWhilePollingForLogin()
        Dim card As String = Path.Combine(Path.GetTempPath(), "card" & Guid.NewGuid.ToString("N") & ".txt")
        ' Indexes 0 to 37, so 38 fields, all "0" unless set below.
        Dim fields(37) As String
        For i As Integer = 0 To 37
            fields(i) = "0"
        Next
        fields(0) = "5"       ' InstallationID
        fields(2) = "CSN42"   ' CSN
        fields(12) = "2500"   ' Balance
        fields(13) = "9012"   ' PIN
        fields(19) = "5678"   ' CBRCounter
        fields(20) = "12"     ' CBRDay
        fields(21) = "34"     ' CBRTry
        fields(23) = "2"      ' Purse2Type
        ' The file does not exist yet, so no card is present when polling starts.
        Environment.SetEnvironmentVariable("CARDPRIME_CARD", card)
        Dim result As SmartCard.LoginPollResultEventArgs = Nothing
        Dim done As New ManualResetEvent(False)
        Try
            Using reader As New SmartCard
                AddHandler reader.LoginPollResult, Sub(sender, e)
                                                       result = e
                                                       done.Set()
                                                   End Sub
                reader.StartLoginPolling(New NoInvoke)
                Assert.False(reader.IsCardPresent())
                ' Writing the file is what inserts the card.
                IO.File.WriteAllText(card, String.Join(ChrW(28), fields))
                ' The event is raised on the poll thread, so wait up to 10 seconds for it.
                Assert.True(done.WaitOne(10000))
            End Using
            Assert.Equal(SmartCard.SmartCardError.SmartCardErrorEnum.Success, result.SmartCardResult)
            Assert.Equal("123456789012", result.ResidentID)
            Assert.Equal(2500, result.CurrentBalance)
            Assert.Equal("CSN42", result.CSN)
        Finally
            ' Removes the card and clears the variable even if an assert failed.
            IO.File.Delete(card)
            Environment.SetEnvironmentVariable("CARDPRIME_CARD", Nothing)
        End Try
    End Sub
End Class
