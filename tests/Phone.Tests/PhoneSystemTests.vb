' Runs the telephony engine in this process on configurations written to a temporary folder and
' checks its log, its board event log and the shared Engine.gCfg. WriteConfig builds engine.xml
' from a fixed Default block plus the caller's Boards XML. After Start, WaitForText polls
' engine.log until a marker appears. The CTI32_SCRIPT and CTI32_LOG environment variables supply
' the calls to answer and where board events are written, and each test clears them again.
' Parallel test runs are turned off, because these tests share process-wide state: gCfg,
' cti.throwHangUp and the environment variables.
Imports System.Threading
Imports CTI32Engine
Imports CTI32NetLib

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The telephony engine (003) on the board stand-in (stubs/CTI32), the board wrapper (004) and
''' the phone menu (007) the engine hands its calls to. One class, as the engine runs once per
''' process at a time.
''' </summary>
Public Class PhoneSystemTests
    Implements IDisposable
    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test gets its own folder, which Dispose
    ''' deletes.
    ''' </summary>
    Private ReadOnly _Dir As String = Path.Combine(Path.GetTempPath(), "PhoneTests" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(_Dir)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(_Dir, True)
    End Sub

    ''' <summary>
    ''' Fills in this test's folder for the shared overload.
    ''' </summary>
    Private Function WriteConfig(ByVal boards As String, ByVal voiceFormat As String, ByVal defaultDll As String) As String
        Return WriteConfig(_Dir, boards, voiceFormat, defaultDll)
    End Function

    ''' <summary>
    ''' The engine's configuration in folder dir, with its log there too.
    ''' </summary>
    Friend Shared Function WriteConfig(ByVal dir As String, ByVal boards As String, ByVal voiceFormat As String, ByVal defaultDll As String) As String
        Dim file As String = Path.Combine(dir, "engine.xml")
        Dim settings As String = ""
        ' Each pair becomes one child of Default, in this order. Values are written without
        ' escaping, so they must already be valid XML text.
        For Each kv As String() In New String()() {
                New String() {"LogFile", Path.Combine(dir, "engine.log")}, New String() {"LogLevel", "0"}, New String() {"LogMaxSize", "1000000"},
                New String() {"LogDisable", "false"}, New String() {"ServerName", "localhost"}, New String() {"ServerLogin", "Monitor"},
                New String() {"ServerPassword", "Monitor"}, New String() {"ServerIpPort", "0"}, New String() {"ServerUserDefinedFields", "5"},
                New String() {"ServerNumPorts", "2"}, New String() {"DatabaseConnectString", ""}, New String() {"NumBoards", "1"},
                New String() {"CTILogName", "cti.log"}, New String() {"CTILogOption", "0"}, New String() {"PauseBeforeExecution", "0"},
                New String() {"LookForAnalogCallerID", "false"}, New String() {"VoiceFormat", voiceFormat}, New String() {"PerfectCall", "0"},
                New String() {"VapFileName", ""}, New String() {"DefaultDLL", defaultDll}, New String() {"DefaultMethod", "IncomingCall"},
                New String() {"DefaultType", "LockdownIVR.IVR"}, New String() {"DnisMethod", ""}, New String() {"SendStatsReport", "false"},
                New String() {"DispatchDLL", ""}, New String() {"DispatchMethod", ""}, New String() {"DispatchStopMethod", ""},
                New String() {"DispatchType", ""}, New String() {"DelayAfterAnswer", "0"}, New String() {"EmailServer", ""},
                New String() {"EmailTo", ""}, New String() {"EmailFrom", ""}, New String() {"PauseBetweenCallsMilliseconds", "0"},
                New String() {"TimeBetweenTouchTones", "0"}, New String() {"LengthOfTouchTone", "0"}}
            ' For example, {"LogLevel", "0"} becomes <LogLevel>0</LogLevel>.
            settings &= "<" & kv(0) & ">" & kv(1) & "</" & kv(0) & ">"
        Next
        ' The boards text is appended as given after Default, so it must be well-formed Boards
        ' elements, with "<" written as &lt; inside values.
        IO.File.WriteAllText(file, "<CTI32Engine><Default>" & settings & "</Default>" & boards & "</CTI32Engine>")
        Return file
    End Function

    ''' <summary>
    ''' Returns True once file holds text at least count times, checking every 100 ms for up to 20
    ''' seconds; it returns False on timeout or if the file never appears.
    ''' </summary>
    Friend Shared Function WaitForText(ByVal file As String, ByVal text As String, ByVal count As Integer) As Boolean
        Dim until As Date = Now.AddSeconds(20)
        While Now < until
            If IO.File.Exists(file) Then
                ' FileShare.ReadWrite lets the file be opened while the engine still holds it open
                ' for writing.
                Using r As New StreamReader(New FileStream(file, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
                    Dim content As String = r.ReadToEnd()
                    ' Counts occurrences by how much text Replace removes: two copies of "Call
                    ' Ended" remove 20 characters, and 20 \ 10 = 2.
                    If (content.Length - content.Replace(text, "").Length) \ text.Length >= count Then Return True
                End Using
            End If
            Thread.Sleep(100)
        End While
        Return False
    End Function

    <Fact>
    Public Sub EngineLoadsPortsOfEachBoardByItsIDAndOpensThem()
        Dim xml As String = WriteConfig(
            "<Boards><ID>7</ID><Name>dtiB1</Name><LineType>T1</LineType><NumPorts>2</NumPorts>" &
            "<Ports><ID>11</ID><TwoWay>INOUT</TwoWay><DefaultDID>5550100</DefaultDID><Name>dxxxB1C1</Name><T1Name>dtiB1T1</T1Name><Mask>DDDD</Mask></Ports>" &
            "<Ports><ID>12</ID><TwoWay>IN</TwoWay><DefaultDID>5550101</DefaultDID><Name>dxxxB1C2</Name><T1Name>dtiB1T2</T1Name><Mask>&lt;SW&gt;DDDAAAA</Mask></Ports>" &
            "</Boards>", "Wave11", "")
        Dim eng As New Engine
        eng.Start(xml)
        Try
            ' Two "Waiting For Call" lines mean both ports were opened.
            Assert.True(WaitForText(Path.Combine(_Dir, "engine.log"), "Waiting For Call", 2))
            Dim cfg As ConfigData = Engine.gCfg
            Assert.Equal(cti.VoiceFormat.Wave11, cfg.vFormat)
            Assert.Equal(2, cfg.numPorts)
            ' Port numbers come from each Ports/ID, in the order they appear in the file.
            Assert.Equal(New Integer() {11, 12}, New Integer() {cfg.channelData(0).port, cfg.channelData(1).port})
            ' As asserted, INOUT gives twoWay 2 and IN gives 0.
            Assert.Equal(New Integer() {2, 0}, New Integer() {cfg.channelData(0).twoWay, cfg.channelData(1).twoWay})
            Assert.Equal(1, cfg.channelData(1).lineType)
            ' The XML parser turns &lt;SW&gt; back into the literal tag.
            Assert.Equal("<SW>DDDAAAA", cfg.channelData(1).mask)
            ' Each port's own T1Name gives it a separate T1 device.
            Assert.NotEqual(cfg.channelData(0).t1dev, cfg.channelData(1).t1dev)
        Finally
            eng.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub ScriptedCallIsAnsweredAndTheMenuPlaysAndTakesDigits()
        Dim script As String = Path.Combine(_Dir, "calls.txt")
        Dim board As String = Path.Combine(_Dir, "board.log")
        ' One scripted call whose caller presses 1.
        IO.File.WriteAllText(script, "1" & vbLf)
        Environment.SetEnvironmentVariable("CTI32_SCRIPT", script)
        Environment.SetEnvironmentVariable("CTI32_LOG", board)
        Dim xml As String = WriteConfig(
            "<Boards><ID>1</ID><Name>dxxxB1</Name><LineType>ANALOG</LineType><NumPorts>1</NumPorts>" &
            "<Ports><ID>1</ID><TwoWay>IN</TwoWay><DefaultDID>0</DefaultDID><Name>dxxxB1C1</Name><T1Name></T1Name><Mask></Mask></Ports>" &
            "</Boards>", "Wave8", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "LockdownIVR.dll"))
        Dim eng As New Engine
        eng.Start(xml)
        Try
            Assert.True(WaitForText(Path.Combine(_Dir, "engine.log"), "Call Ended", 1))
            Dim events As String = IO.File.ReadAllText(board)
            Assert.Contains("RING ", events)
            ' Board events are logged as a verb, a number and an argument, such as "PLAY 3
            ' ...\Intro.wav".
            Assert.Matches("PLAY \d+ .*Intro\.wav", events)
            Assert.Matches("PLAY \d+ .*E01\.wav", events)
            Assert.Matches("DIGITS \d+ 1", events)
            Assert.Contains("Calling Module", IO.File.ReadAllText(Path.Combine(_Dir, "engine.log")))
        Finally
            eng.Stop()
            ' Cleared so later tests in the process start with no script and no board log.
            Environment.SetEnvironmentVariable("CTI32_SCRIPT", Nothing)
            Environment.SetEnvironmentVariable("CTI32_LOG", Nothing)
        End Try
    End Sub

    <Fact>
    Public Sub T1CallsDigitsGoToDnisAndAniByTheMaskWithoutItsTag()
        Dim script As String = Path.Combine(_Dir, "calls.txt")
        ' On a line with mask <SW>DDDAAAA, the tag is dropped, the D positions take 555 as DNIS
        ' and the A positions take 1234 as ANI.
        IO.File.WriteAllText(script, "5551234" & vbLf)
        Environment.SetEnvironmentVariable("CTI32_SCRIPT", script)
        Dim xml As String = WriteConfig(
            "<Boards><ID>1</ID><Name>dtiB1</Name><LineType>T1</LineType><NumPorts>1</NumPorts>" &
            "<Ports><ID>1</ID><TwoWay>IN</TwoWay><DefaultDID>0</DefaultDID><Name>dxxxB1C1</Name><T1Name>dtiB1T1</T1Name><Mask>&lt;SW&gt;DDDAAAA</Mask></Ports>" &
            "</Boards>", "Wave8", "")
        Dim eng As New Engine
        eng.Start(xml)
        Try
            Assert.True(WaitForText(Path.Combine(_Dir, "engine.log"), "Call Ended", 1))
            ' The trailing space makes sure the ANI is exactly 1234 and nothing longer.
            Assert.Contains("DNIS: 555 ANI: 1234 ", IO.File.ReadAllText(Path.Combine(_Dir, "engine.log")))
        Finally
            eng.Stop()
            Environment.SetEnvironmentVariable("CTI32_SCRIPT", Nothing)
        End Try
    End Sub

    <Fact>
    Public Sub EngineStartedAgainKeepsItsDisabledFaxPorts()
        Dim xml As String = WriteConfig(
            "<Boards><ID>1</ID><Name>dxxxB1</Name><LineType>ANALOG</LineType><NumPorts>1</NumPorts>" &
            "<Ports><ID>1</ID><TwoWay>IN</TwoWay><DefaultDID>0</DefaultDID><Name>dxxxB1C1</Name><T1Name></T1Name><Mask></Mask></Ports>" &
            "</Boards>", "Wave8", "")
        ' The fax settings are spliced into the Default block before the engine reads the file.
        IO.File.WriteAllText(xml, IO.File.ReadAllText(xml).Replace("</Default>",
            "<NumFaxPorts>2</NumFaxPorts><DisableFaxPort1>true</DisableFaxPort1><DisableFaxPort2>true</DisableFaxPort2></Default>"))
        Dim eng As New Engine
        ' The same Engine object is started, stopped and started again.
        For start As Integer = 1 To 2
            eng.Start(xml)
            Try
                ' engine.log keeps the first start's line, so the second round waits for a second
                ' occurrence.
                Assert.True(WaitForText(Path.Combine(_Dir, "engine.log"), "Fax Resources started", start))
                ' Fax ports are indexed from 1 here.
                Assert.True(Engine.gCfg.faxPorts(1).disabled AndAlso Engine.gCfg.faxPorts(2).disabled)
            Finally
                eng.Stop()
            End Try
        Next
    End Sub

    ''' <summary>
    ''' No engine runs, so GetDigits finds no caller on the line.
    ''' </summary>
    <Fact>
    Public Sub LineWithNoCallerRaisesHangupUnlessTurnedOff()
        Dim buffer As String = "old"
        Assert.Throws(Of HangupException)(Function() cti.GetDigits(250, 4, 10, 10, "#", buffer, 0))
        ' The exception leaves the caller's buffer untouched.
        Assert.Equal("old", buffer)
        ' throwHangUp is shared, so it is set back in Finally to keep the other tests getting
        ' exceptions.
        cti.throwHangUp = False
        Try
            ' With exceptions off, a missing caller comes back as the TM_LCOFF termination code.
            Assert.Equal(cti.TermCode.TM_LCOFF, cti.GetDigits(250, 4, 10, 10, "#", buffer, 0))
        Finally
            cti.throwHangUp = True
        End Try
    End Sub
End Class
