''' <summary>
''' Checks the hole panels: how a meter reading and a chosen wind direction become each hole's
''' yardage and left-right corrections from per-yardage tables, and how each hole's typed fields are
''' kept as settings. Table files are written under the test folder before the window opens.
''' </summary>
Public Class HoleTests

    Private Shared Function HoleSettings() As String()
        Return {"WCFFB=$D/fb", "WCFLR=$D/lr", "IMAGEFOLDER=$D/img", "WINDMETER1PORT=TCP1", "HoleA-WCY=150", "HoleA-WCYMeter=1",
                "HoleA-HOLEOFFSET=30", "HoleA-HOLENAME=5", "HoleA-HOLESUFFIX=th", "HoleA-ANIMATIONSTYLE=1"}
    End Function

    <Fact>
    Public Sub DirectionAndTablesGiveTheHolesCorrections()
        Dim sDir As String = Fresh(HoleSettings())
        Directory.CreateDirectory(sDir & "/fb")
        Directory.CreateDirectory(sDir & "/lr")
        ' Tables are named by yardage. In the row for 260, the tenth value after the direction is
        ' 8, picked for the 10 mph reading, so 150 becomes 158.
        File.WriteAllLines(sDir & "/fb/150-FB.CSV", {"Headers,mph", "240,1,1,1,1,1,1,1,1,1,1,1", "260,1,1,1,1,1,1,1,1,1,8,1"})
        ' The same column of the left-right row holds -3, which is shown as a distance of 3 to the
        ' LEFT.
        File.WriteAllLines(sDir & "/lr/150-LR.CSV", {"260,0,0,0,0,0,0,0,0,0,-3"})
        Using f As New frmMain
            f.Show()
            f.SingleMeter1.TCPupdate(New List(Of String) From {"1,10,270"})
            ClickOn(f.panelShowHoles)
            Assert.Equal("340", f.btnDirection18.Text)
            ClickOn(f.btnDirection14)
            ' Clicking a direction button sets the master wind direction that picks the table row.
            Assert.Equal(260, Field(f.HoleF, "_iMasterWindDir"))
            Assert.Equal(String.Join(Environment.NewLine, {"  <HOLEA>", "    <SPEED>10</SPEED>", "    <DIRECTION>270</DIRECTION>",
                "    <OFFSETEDDIRECTION>60</OFFSETEDDIRECTION>", "    <IMAGECELL>" & sDir & "/img\Medium\ArrowWiggle_006.cel</IMAGECELL>",
                "    <HOLENUMBER>5</HOLENUMBER>", "    <HOLESUFFIX>th</HOLESUFFIX>", "    <WINDCALCDIRECTION>260</WINDCALCDIRECTION>",
                "    <ACTUAL-YARDAGE>150</ACTUAL-YARDAGE>", "    <ADJUSTMENT>8</ADJUSTMENT>", "    <NEW-YARDAGE>158</NEW-YARDAGE>",
                "    <LRDIR>LEFT</LRDIR>", "    <LRDIST>3</LRDIST>", "  </HOLEA>", ""}), f.HoleA.GetXML())

            f.chkLeftPos.Checked = True
            ClickOn(f.panelShowHoles)
            ' Ticking chkLeftPos flips the side of the correction.
            Assert.Contains("<LRDIR>RIGHT</LRDIR>", f.HoleA.GetXML())

            Type(f.HoleA.txtWCY, "999")
            Assert.Equal(Color.Red, f.HoleA.lblRelYards.ForeColor)
            Assert.Equal(Color.Red, f.HoleA.lblRelYardsLR.ForeColor)
            ' No table exists for 999 yards, so the adjustment is 0 and the yardage labels turn
            ' red.
            Assert.Contains("<ADJUSTMENT>0</ADJUSTMENT>" & Environment.NewLine & "    <NEW-YARDAGE>999</NEW-YARDAGE>", f.HoleA.GetXML())
        End Using
    End Sub

    <Fact>
    Public Sub EachHolesFieldsAreSavedAndDevicesGoesBack()
        Fresh()
        Using f As New frmMain
            f.Show()
            ClickOn(f.panelShowHoles)
            Assert.True(f.panelHoles.Visible)
            Type(f.HoleB.txtHoleName, "9")
            Type(f.HoleB.txtWCY, "200")
            Type(f.HoleB.cboWCYMeter, "2")
            Type(f.HoleB.txtHoleOffset, "15")
            Type(f.HoleB.txtHoleSuffix, "th")
            f.HoleB.cboAnimationType.SelectedIndex = 2
            ' Each field is saved under its hole's prefix, and the animation box stores its
            ' selected index.
            Assert.Equal({"9", "200", "2", "15", "th", "2"}, {"HOLENAME", "WCY", "WCYMeter", "HOLEOFFSET", "HOLESUFFIX", "ANIMATIONSTYLE"}.Select(Function(s) Setting("HoleB-" & s)))
            ClickOn(f.Panel2)
            Assert.False(f.panelHoles.Visible)
        End Using
    End Sub

End Class
