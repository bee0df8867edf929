Imports System.Net
Imports System.Net.Sockets
Imports System.Text.RegularExpressions

Public Class MeterTests

    Private Shared Function Lights(f As frmMain) As Color()
        ' Reads the form's private status-light colours. Index 1 is meter 1, as the tests below
        ' use it.
        Return CType(Field(f, "_colStatusLights"), Color())
    End Function

    <Fact>
    Public Sub MeterReadsItsPortLogsMinuteAveragesAndKeepsTheDaysMax()
        Dim sDir As String = Fresh("WINDMETER1PORT=$D/ttyA")
        Using pty As New Pty(sDir, "ttyA"), f As New frmMain
            f.Show()
            ClickOn(f.panelHome)
            ' STX and ETX frame a sentence of direction, speed and unit letter. N is knots, so 10
            ' becomes 11.51 mph, shown as 12.
            pty.Send(STX & "Q,270,010,N,00," & ETX)
            Assert.True(Pump(Function() f.SingleMeter1.lblSpeed.Text = "12"))
            Assert.Equal("270", f.SingleMeter1.lblDir.Text)
            Assert.Equal("12", f.SingleMeter1.lblMaxSpd.Text)

            ' The minute's average is logged when the first reading of the next minute arrives.
            Dim iMinute As Integer = DateTime.Now.Minute
            ' Waits up to 61 seconds for the clock to pass into the next minute, so the next
            ' reading closes the first minute.
            Pump(Function() DateTime.Now.Minute <> iMinute, 61)
            pty.Send(STX & "Q,090,005,M,00," & ETX)
            Dim sLog As String = sDir & "/DailyLogs/STATION1-" & f.txtHistoryDate.Text & ".TXT"
            Assert.True(Pump(Function() File.Exists(sLog)))
            ' The log line ends with the meter number, the minute's mean speed of 11.51 and the
            ' direction 270.
            Assert.Matches("^\d+,\d+,1,11\.51,270$", File.ReadAllLines(sLog).Single())

            ' Clicking the title shows the raw-sentence view.
            ClickOn(f.SingleMeter1.lblTitle)
            Assert.True(f.SingleMeter1.NMEA.Visible)
            MouseClickOn(f.panelStop)
            ' Stopping turns the input off, and the age label then shows <off>.
            Assert.Equal("<off>", f.SingleMeter1.lblAge.Text)
        End Using
        Using f As New frmMain
            f.Show()
            ' A new form shows the day's maximum of 12 without any reading, so the maximum
            ' outlives the form.
            Assert.Equal("12", f.SingleMeter1.lblMaxSpd.Text)
        End Using
    End Sub

    <Fact>
    Public Sub UnitLettersTabFormAndMinimumSpeed()
        ' Speeds below 3 are reported as 3.
        Dim sDir As String = Fresh("WINDMETER1PORT=$D/ttyA", "WINDMINSPEEDTOREPORT1=3")
        Using pty As New Pty(sDir, "ttyA"), f As New frmMain
            f.Show()
            ' Start opens the port directly, without going through the Home panel.
            f.SingleMeter1.Start()
            Dim Feed As Action(Of String, String) =
                Sub(sLine, sSpeed)
                    pty.Send(sLine)
                    Assert.True(Pump(Function() f.SingleMeter1.lblSpeed.Text = sSpeed), sLine)
                End Sub
            ' Each unit letter converts to mph and is rounded. M is m/s, so 4 gives 8.95, shown as
            ' 9. N 20 knots gives 23. P is already mph. K 30 km/h gives 18.6, shown as 19. F 1000
            ' ft/min gives 11.4, shown as 11.
            Feed(STX & "Q,010,004,M,00," & ETX, "9")
            Feed(STX & "Q,010,020,N,00," & ETX, "23")
            Feed(STX & "Q,010,007,P,00," & ETX, "7")
            Feed(STX & "Q,010,030,K,00," & ETX, "19")
            Feed(STX & "Q,010,1000,F,00," & ETX, "11")
            ' The unknown letter X shows 3, the floor set by WINDMINSPEEDTOREPORT1.
            Feed(STX & "Q,010,020,X,00," & ETX, "3")
            ' This sentence lacks the last field, so it is dropped and the shown speed stays 3.
            Feed(STX & "Q,010,030,K" & ETX, "3")
            ' The tab-separated form carries its bearing, 45, in the twelfth field and its speed,
            ' 6, in the fourteenth.
            Feed(String.Join(vbTab, Enumerable.Repeat("x", 11)) & vbTab & "45" & vbTab & "x" & vbTab & "6", "6")
            ' 1 m/s is 2.2 mph, which is raised to the floor of 3.
            Feed(STX & "Q,010,001,M,00," & ETX, "3")
            ' The short sentence was dropped, and the tab form carries its own bearing.
            Assert.Equal("8", f.SingleMeter1.lblCount.Text)
            Assert.Equal("10", f.SingleMeter1.lblDir.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TcpReadingsReachTheMeterOnThatTcpPort()
        ' Binding to port 0 lets the system pick a free port, which is released again so the form
        ' can listen on it.
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim iPort As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        ' Meter 3 is bound to TCP12, which no reading names, so it keeps its placeholder.
        Fresh("TCPPORT=" & iPort, "WINDMETER1PORT=TCP1", "WINDMETER2PORT=TCP2", "WINDMETER3PORT=TCP12")
        Using f As New frmMain
            f.Show()
            ClickOn(f.panelListen)
            Using client As New TcpClient("127.0.0.1", iPort)
                ' Each line holds the meter number, speed and direction; meter 1's 12.5 rounds to
                ' 13.
                Dim b() As Byte = Text.Encoding.ASCII.GetBytes("1,12.5,270" & vbLf & "2,8,90" & vbLf)
                client.GetStream().Write(b, 0, b.Length)
                Assert.True(Pump(Function() f.SingleMeter2.lblSpeed.Text = "8"))
            End Using
            Assert.Equal("13", f.SingleMeter1.lblSpeed.Text)
            Assert.Equal("270", f.SingleMeter1.lblDir.Text)
            Assert.Equal("90", f.SingleMeter2.lblDir.Text)
            Assert.Equal("<Spd>", f.SingleMeter3.lblSpeed.Text)
        End Using
    End Sub

    <Fact>
    Public Sub LightGoesRedPastTheTimeoutAndGreenOnData()
        ' A one-second timeout lets the red state arrive within the wait.
        Dim sDir As String = Fresh("WINDMETER1PORT=$D/ttyA", "TIMEOUTALERT=1")
        Using pty As New Pty(sDir, "ttyA"), f As New frmMain
            f.Show()
            ClickOn(f.panelHome)
            pty.Send(STX & "Q,270,010,N,00," & ETX)
            ' Fresh data gives a gray panel and a green light. With no data for more than a second
            ' both turn red, and a new reading turns them back.
            Assert.True(Pump(Function() f.SingleMeter1.BackColor = Color.Gray AndAlso Lights(f)(1) = Color.Green))
            Assert.True(Pump(Function() f.SingleMeter1.BackColor = Color.Red AndAlso Lights(f)(1) = Color.Red))
            pty.Send(STX & "Q,270,010,N,00," & ETX)
            Assert.True(Pump(Function() f.SingleMeter1.BackColor = Color.Gray AndAlso Lights(f)(1) = Color.Green))
            ' Meter 2 has no port set, so its light stays light gray.
            Assert.Equal(Color.LightGray, Lights(f)(2))
        End Using
    End Sub

    <Fact>
    Public Sub BackupSourceNeedsOneCommaAndAveragesTwoMeters()
        Fresh("WINDMETER1PORT=TCP1", "WINDMETER2PORT=TCP2", "WINDMETER3PORT=TCP3")
        Using f As New frmMain
            f.Show()
            Dim readings As New List(Of String) From {"1,10,350", "2,20,30"}
            ' TCPupdate feeds the readings in without a socket: meter 1 gets 10 at 350 and meter 2
            ' gets 20 at 30.
            f.SingleMeter1.TCPupdate(readings)
            f.SingleMeter2.TCPupdate(readings)

            ' A backup source must be two meter numbers joined by one comma. Three numbers, or no
            ' comma, are refused with a message and nothing is stored.
            Assert.Equal({"Format not recognised"}, Answering("1,2,3", Sub() LinkOn(f.SingleMeter3.lnkFallBack)))
            Assert.Equal({"Format not recognised"}, Answering("12", Sub() LinkOn(f.SingleMeter3.lnkFallBack)))
            Assert.Equal("", Setting("BACKUPSOURCE3"))
            ' An accepted answer raises no message and appears in the link text.
            Assert.Empty(Answering("1,2", Sub() LinkOn(f.SingleMeter3.lnkFallBack)))
            Assert.Equal("Backup Source (1,2)", f.SingleMeter3.lnkFallBack.Text)

            f.SingleMeter3.chkBackupEnabled.Checked = True
            ' With backup on, meter 3 shows the mean of meters 1 and 2: speed 15 and direction 10.
            ' The directions 350 and 30 are averaged around the circle; a plain average would give
            ' 190.
            Assert.True(Pump(Function() f.SingleMeter3.lblSpeed.Text = "15"))
            Assert.Equal("10", f.SingleMeter3.lblDir.Text)
            ' Yellow marks a meter running on its backup source.
            Assert.Equal(Color.Yellow, Lights(f)(3))
        End Using
    End Sub

    <Fact>
    Public Sub TestShotIsLoggedWithItsDistanceFromTheReferencePoint()
        ' Only the last two digits of the test shot's second coordinate differ from this reference
        ' point, so the shot's distance equals those digits, as the final assertion checks.
        Dim sDir As String = Fresh("TSREFCOORD1=5823156.548,515100,0")
        Using f As New frmMain
            f.Show()
            ' The test link logs one shot to SingleMeter1.TXT.
            LinkOn(f.SingleMeter1.lnkTest)
        End Using
        Dim m As Match = Regex.Match(File.ReadAllText(sDir & "/DailyLogs/SingleMeter1.TXT"),
            "^\d\d[A-Za-z]{3} \d\d:\d\d:\d\d ,V1,\$GOLF,1,15,Hole1,7,Doe,0,Bunker,,,5823156\.548,5151(\d\d),,EOL\*\|(.*)\r?\n$")
        Assert.True(m.Success)
        Assert.Equal(CInt(m.Groups(1).Value).ToString("0.000"), m.Groups(2).Value)
    End Sub

End Class
