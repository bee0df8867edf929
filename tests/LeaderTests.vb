''' <summary>
''' Drives the leaderboard form end to end. Settings are written to a scratch folder, shot sentences
''' arrive through pseudo-terminals, and the tests read back the daily shot logs and the XML board.
''' Shot builds a log line in the shape the form writes, so logs can be seeded before a click makes
''' the form read them. Leaders flattens one section of the board into "name drive flag" strings, so
''' a whole board compares in one assertion.
''' </summary>
Public Class LeaderTests

    Private Shared Function Shot(sName As String, dMetres As Double, Optional sValid As String = "V1") As String
        ' The validity field sits at characters 15 to 18, which the unticking test reads with
        ' Substring(15, 4). The distance after the bar has three decimals.
        Return "15Dec 10:00:00 ," & sValid & ",$GOLF,1,15,Hole1,7," & sName & ",0,Tee,,,0,0,,EOL*|" & dMetres.ToString("0.000")
    End Function

    Private Shared Function Leaders(sXML As String, sBoard As String) As String()
        ' Rows keep board order, and FLAG may be empty, so a row without a flag ends in a space,
        ' as in "P3 328 ".
        Return XDocument.Parse(sXML).Root.Element(sBoard).Elements().Select(Function(p) p.Element("NAME").Value & " " & p.Element("DRIVE").Value & " " & p.Element("FLAG").Value).ToArray()
    End Function

    <Fact>
    Public Sub StartSavesThePathAndStartsBothInputs()
        Dim sDir As String = Fresh("LEADERXML=$D/LeaderBoard.XML", "WINDMETER1PORT=$D/ttyA", "WINDMETER2PORT=$D/ttyB")
        Using pty1 As New Pty(sDir, "ttyA"), pty2 As New Pty(sDir, "ttyB"), f As New frmMainLeader
            f.Show()
            f.txtXML.Text = sDir & "/Board.XML"
            ' Clicking Home stores the typed path under LEADERXML and opens both ports named in
            ' the settings.
            MouseClickOn(f.panelHome)
            Assert.Equal(sDir & "/Board.XML", Setting("LEADERXML"))
            pty1.Send("$GOLF,1,15,Hole1,7,Bob,0,Tee,,,300,400,,EOL*")
            pty2.Send("$GOLF,1,15,Hole1,7,Tom,0,Green,,,3,4,,EOL*")
            ' Each input writes its own log: input 1 to SingleTS1.TXT and input 2 to
            ' SingleTS2.TXT.
            Assert.True(Pump(Function() File.Exists(sDir & "/DailyShots/SingleTS1.TXT") AndAlso File.Exists(sDir & "/DailyShots/SingleTS2.TXT")))
            ' Coordinates 3,4 give a distance of 5.000, their straight-line length from the
            ' origin, and new shots are marked V1.
            Assert.EndsWith(",V1,$GOLF,1,15,Hole1,7,Tom,0,Green,,,3,4,,EOL*|5.000", File.ReadAllText(sDir & "/DailyShots/SingleTS2.TXT").TrimEnd())
        End Using
    End Sub

    <Fact>
    Public Sub ShotRewritesTheTopSixMenAndWomen()
        Dim sDir As String = Fresh("LEADERXML=$D/LeaderBoard.XML", "WINDMETER1PORT=$D/ttyA")
        File.WriteAllLines(sDir & "/Women.csv", {"1,ann"})
        ' Only players named in this file get a flag on the board; the others get an empty FLAG.
        File.WriteAllLines(sDir & "/Players-Teams-Flags.csv", {"1,Bob,USA", "2,P4,ESP"})
        Using pty As New Pty(sDir, "ttyA"), f As New frmMainLeader
            f.Show()
            ' Cheat has the longest distance but is marked V0, so it must stay off the board.
            File.WriteAllLines(sDir & "/DailyShots/SingleTS1.TXT", {Shot("P1", 100), Shot("P2", 200), Shot("Cheat", 900, "V0"), Shot("P3", 300),
                                                                   Shot("P4", 400), Shot("P5", 150), Shot("P6", 250), Shot("P7", 50)})
            MouseClickOn(f.panelHome)
            ' Ann matches "ann" in Women.csv despite the case, so her shot goes to the women's log
            ' and board.
            pty.Send("$GOLF,1,15,Hole1,7,Ann,0,Tee,,,18,24,,EOL*")
            pty.Send("$GOLF,1,15,Hole1,7,Bob,0,Tee,,,300,400,,EOL*")
            Assert.True(Pump(Function() File.Exists(sDir & "/LeaderBoard.XML") AndAlso File.ReadAllText(sDir & "/LeaderBoard.XML").Contains("Bob")))
            Dim sXML As String = File.ReadAllText(sDir & "/LeaderBoard.XML")
            ' Drives are shown in yards and rounded: Bob's 300,400 is 500 m, or 546.8 yd, shown as
            ' 547, and P4's 400 m becomes 437. Only the six longest valid men remain, so P1 at 100
            ' m and P7 at 50 m drop out.
            Assert.Equal({"Bob 547 USA", "P4 437 ESP", "P3 328 ", "P6 273 ", "P2 219 ", "P5 164 "}, Leaders(sXML, "DRIVESMEN"))
            ' Women's drives are shown in feet and inches: 18,24 is 30 m, or 98.43 ft, shown as
            ' 98'5".
            Assert.Equal({"Ann 98'5"" "}, Leaders(sXML, "DRIVESWOMEN"))
            Assert.Single(File.ReadAllLines(sDir & "/DailyShots/SingleTS1W.TXT"))
        End Using
    End Sub

    <Fact>
    Public Sub UntickingAndTickingAShotMarksItsLog()
        Dim sDir As String = Fresh("LEADERXML=$D/LeaderBoard.XML")
        Using f As New frmMainLeader
            f.Show()
            Dim sLog As String = sDir & "/DailyShots/SingleTS1.TXT"
            File.WriteAllLines(sLog, {Shot("A", 300), Shot("B", 200), Shot("C", 100, "V0")})
            MouseClickOn(f.panelMens)
            Assert.True(f.panelLeader.Visible)
            Assert.Equal({"A 300.000m", "B 200.000m", "C 100.000m"}, f.cboLeaderBoard.Items.Cast(Of String))
            ' Only the V0 line, at index 2, starts unticked.
            Assert.Equal({2}, f.cboLeaderBoard.Items.Cast(Of String).Select(Function(s, i) i).Where(Function(i) Not f.cboLeaderBoard.GetItemChecked(i)))
            f.cboLeaderBoard.SelectedIndex = 0
            ' Unticking writes V0 into that shot's log line and ticking writes V1, as the next
            ' assertion reads back.
            f.cboLeaderBoard.SetItemChecked(0, False)
            f.cboLeaderBoard.SelectedIndex = 2
            f.cboLeaderBoard.SetItemChecked(2, True)
            Assert.Equal({",V0,", ",V1,", ",V1,"}, File.ReadAllLines(sLog).Select(Function(s) s.Substring(15, 4)))
            ClickOn(f.btnXML)
            ' A, now V0, is left out. B's 200 m becomes 219 yards and C's 100 m becomes 109.
            Assert.Equal({"B 219 ", "C 109 "}, Leaders(File.ReadAllText(sDir & "/LeaderBoard.XML"), "DRIVESMEN"))
            Assert.Empty(Leaders(File.ReadAllText(sDir & "/LeaderBoard.XML"), "DRIVESWOMEN"))
            ' lstLeaders lists only the valid shots, in metres.
            Assert.Equal({"B 200.000m", "C 100.000m"}, f.lstLeaders.Items.Cast(Of String))
            File.WriteAllLines(sDir & "/DailyShots/SingleTS1W.TXT", {Shot("W", 120)})
            MouseClickOn(f.panelWomen)
            ' The women's panel loads SingleTS1W.TXT rather than SingleTS1.TXT.
            Assert.Equal({"W 120.000m"}, f.cboLeaderBoard.Items.Cast(Of String))
        End Using
    End Sub

End Class
