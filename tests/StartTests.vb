Imports System.Collections.ObjectModel
Imports System.Reflection

Public Class StartTests

    ''' <summary>
    ''' Builds the application object and, by reflection, sets its command line and calls
    ''' OnCreateMainForm. The chosen main form comes back without the message loop running.
    ''' </summary>
    Private Shared Function StartWith(ParamArray sArgs() As String) As Form
        Dim app As New evneLix.My.MyApplication()
        Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
        GetType(evneLix.My.MyApplication).GetProperty("InternalCommandLine", flags).SetValue(app, New ReadOnlyCollection(Of String)(sArgs))
        GetType(evneLix.My.MyApplication).GetMethod("OnCreateMainForm", flags).Invoke(app, Nothing)
        Return GetType(evneLix.My.MyApplication).GetProperty("MainForm", flags).GetValue(app)
    End Function

    <Fact>
    Public Sub ConsoleOpensWithItsDevicesAndVersion()
        ' Devices and holes are stored as list indexes: 2 shows "(3 Devices)" and 1 shows "2".
        Fresh("DEVICESCHKCELLIMAGES=2", "HOLESTOMONITOR=1")
        Using f As frmMain = StartWith()
            f.Show()
            ' With three devices, meter 3 is shown and meter 4 hidden.
            Assert.True(f.SingleMeter3.Visible)
            Assert.False(f.SingleMeter4.Visible)
            Assert.Equal("(3 Devices)", f.cboDevices.Text)
            Assert.Equal("2", f.cboHoles.Text)
            Assert.Matches("^K-Console v\d+\.\d+\.\d+$", f.Text)
            ' A meter with no team name set shows STATION followed by its number.
            Assert.Equal("STATION12", f.SingleMeter12.txtTeamName.Text)
        End Using
    End Sub

    <Fact>
    Public Sub LeaderArgumentOpensTheLeaderboard()
        Dim sDir As String = Fresh("LEADERXML=$D/board/LeaderBoard.XML")
        ' The "leader" argument picks the leaderboard form instead of the console.
        Using f As frmMainLeader = StartWith("leader")
            f.Show()
            Assert.Equal(sDir & "/board/LeaderBoard.XML", f.txtXML.Text)
            Assert.True(f.SingleTS1.Visible AndAlso f.SingleTS2.Visible)
            ' The DailyShots folder is created beside the board file at start.
            Assert.True(Directory.Exists(sDir & "/board/DailyShots"))
        End Using
    End Sub

End Class
