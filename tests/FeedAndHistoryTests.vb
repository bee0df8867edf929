''' <summary>
''' Drives the main window from start to finish and checks the files it writes: the live wind feed
''' with its extra copies, and the hourly and recent-minutes summaries built from a station's daily
''' log. Readings go in through each meter's TCPupdate, and the active hole is picked with the hole
''' buttons. Results are read back from disk or from the window's labels and message answers.
''' </summary>
Public Class FeedAndHistoryTests

    <Fact>
    Public Sub FeedsCarryMetersOneToNAndTheActiveHole()
        Dim sDir As String = Fresh("DEVICESCHKCELLIMAGES=1", "WINDMETER1PORT=TCP1", "WINDMETER2PORT=TCP2", "WINDMETER3PORT=TCP3",
                                   "WINDMSTXML=$D/mst.xml", "WINDSKYXML=$D/sky.xml", "HoleB-HOLENAME=7", "WINDSPEEDSUFFIX=mph", "WINDLOCATIONDESC1=Tee")
        Dim sFeed As String = sDir & "/PinPoint-Wind.xml"
        Using f As New frmMain
            f.Show()
            ClickOn(f.panelShowHoles)
            ClickOn(f.btnActiveHole2)
            ' Picking the second hole stores 2 as ACTIVEHOLE, so the feed's hole number below
            ' comes from the HoleB setting of 7.
            Assert.Equal("2", Setting("ACTIVEHOLE"))
            ClickOn(f.panelHome)
            ' Each line is meter, speed, direction; every meter gets all three lines, and station
            ' 1 is expected to show the 10 and 90 of the line that starts with 1.
            Dim readings As New List(Of String) From {"1,10,90", "2,20,180", "3,30,270"}
            f.SingleMeter1.TCPupdate(readings)
            f.SingleMeter2.TCPupdate(readings)
            f.SingleMeter3.TCPupdate(readings)
            Assert.True(Pump(Function() File.Exists(sFeed) AndAlso File.ReadAllText(sFeed).Contains("<SPEED>10mph</SPEED>")))
            Dim sXML As String = File.ReadAllText(sFeed)
            Assert.Contains("  <STATION1>" & vbLf & "    <SPEED>10mph</SPEED>" & vbLf & "    <DIRECTION>90</DIRECTION>" & vbLf & "    <LOCATION>Tee</LOCATION>", sXML)
            Assert.Contains("<STATION2>", sXML)
            Assert.DoesNotContain("<STATION3>", sXML)
            Assert.Contains("<HOLENUMBER>7</HOLENUMBER>", sXML)
            Assert.Single(sXML.Split({"<HOLEA>"}, StringSplitOptions.None).Skip(1))
            Assert.True(Pump(Function() File.Exists(sDir & "/mst.xml") AndAlso File.Exists(sDir & "/sky.xml") AndAlso f.lblUpdated.Text = "OK"))
            Assert.Contains("<STATION2>", File.ReadAllText(sDir & "/sky.xml"))

            f.txtXML.Text = sDir
            ' Pointing the feed folder at a directory makes the write fail, and the status label
            ' shows it.
            Assert.True(Pump(Function() f.lblUpdated.Text = "failed"))

            f.chkLog.Checked = False
            File.Delete(sDir & "/mst.xml")
            ' After chkLog is cleared, the deleted mst.xml copy is expected to stay gone.
            Assert.False(Pump(Function() File.Exists(sDir & "/mst.xml"), 2))
        End Using
    End Sub

    <Fact>
    Public Sub HourlyHistoryAveragesEachHourOfTheDateTyped()
        Dim sDir As String = Fresh()
        Using f As New frmMain
            f.Show()
            ' Hour 9 averages only its two complete lines: speeds 10 and 20 give 15, and
            ' directions 350 and 30 give 10 across north rather than 190; "bad" and the line with
            ' no direction are left out, and hour 10's one line gives 6 and 90.
            File.WriteAllLines(sDir & "/DailyLogs/STATION1-01Jan2026.TXT", {"9,5,10,10.00,350", "9,6,10,20.00,30", "bad", "9,7,10,30.00", "10,1,5,6.00,90"})
            f.txtHistoryDate.Text = "01Jan2026"
            Assert.Equal({"STATION1:2hrly Summaries produced" & Environment.NewLine}, Answering("", Sub() ClickOn(f.panelGen)))
        End Using
        Assert.Equal({"<?xml version=""1.0"" encoding=""UTF-8""?>", "<PINPOINT>", "  <STATION1>",
                      "    <HOUR9-10>", "      <AVGSPEED>15</AVGSPEED>", "      <AVGDIRECTION>10</AVGDIRECTION>", "    </HOUR9-10>",
                      "    <HOUR10-11>", "      <AVGSPEED>6</AVGSPEED>", "      <AVGDIRECTION>90</AVGDIRECTION>", "    </HOUR10-11>",
                      "  </STATION1>", "</PINPOINT>"},
                     File.ReadAllLines(sDir & "/WindHistory-STATION1-01Jan2026.XML"))
    End Sub

    <Fact>
    Public Sub InstantHistoryAveragesTheLastMinutes()
        Dim sDir As String = Fresh("INSTANTHISTORYINTERVAL=5")
        Dim Line As Func(Of Integer, String, String) =
            Function(iAgo, sValues) DateTime.Now.AddMinutes(-iAgo).ToString("H,m") & "," & sValues
        Using f As New frmMain
            f.Show()
            Assert.Equal("Gen 5min History", f.Label16.Text)
            Dim sDate As String = f.txtHistoryDate.Text
            ' With a 5-minute window the line from 10 minutes ago drops out, as does the one with
            ' no direction, so speeds 20 and 10 average to 15 and directions 100 and 80 to 90.
            File.WriteAllLines(sDir & "/DailyLogs/STATION1-" & sDate & ".TXT", {Line(10, "3,99.00,270"), Line(3, "3,20.00,100"), Line(2, "3,30.00"), Line(1, "3,10.00,80")})
            Assert.Equal({"STATION1 : 15mph at 90degs Averaged:2mins" & Environment.NewLine}, Answering("", Sub() ClickOn(f.Panel1)))
            Dim sXML As String = File.ReadAllText(sDir & "/WindIntantHistory-STATION1-" & sDate & ".XML")
            Assert.Contains("<MINS>5</MINS>" & vbLf & "      <AVGSPEED>15</AVGSPEED>" & vbLf & "      <AVGDIRECTION>90</AVGDIRECTION>", sXML)
            Assert.Equal("15", XDocument.Parse(sXML).Descendants("AVGSPEED").Single().Value)
        End Using
    End Sub

End Class
