' Hosts one wind-meter station in the user control: it reads wind speed and bearing from a serial
' device through the NMEA control or from TCP entries, and shows and logs them. Each reading
' resets an age counter whose timer flashes the panel red once readings stop arriving. Readings
' are averaged per minute into a dated log file, and GenHistory and GenInstantHistory later read
' that log back into XML summaries. When backup is enabled, live readings no longer drive the
' display; instead a timer requests two other stations' values through eRequestBackupSource and
' shows their average. Sentences containing $GOLF are sent to a separate shot log instead.
Imports System.IO
Public Class singleBoat
    Public Event eNewWindReading()
    Public Event eNewTotalStationShot()
    Public Event eStatusChange(iBoat As Integer, c As Color)
    Public Event eRequestBackupSource(iBoat As Integer, ByRef dBrg As Double, ByRef dSpd As Double)


    ''' <summary>
    ''' Seconds-style tick count since the last reading; each reading sets it to 0 and
    ''' TimerAgeCounter increments it.
    ''' </summary>
    Private _iAge As Integer = 0
    Private _iBoat As Integer  ' To store our boat number)
    ''' <summary>
    ''' Count and sum of readings since the last GetXML call with format 1, which uses them for the
    ''' mean speed.
    ''' </summary>
    Private _iNumObs As Integer = 0
    Private _dTotalSpeed As Double = 0
    ''' <summary>
    ''' Per-minute accumulators for AddToHistory: the sums of speeds and of unit-vector east and
    ''' north parts, divided only when the minute is flushed.
    ''' </summary>
    Private _iAvSpeedCount As Integer = 0
    Private _dAvTotalSpeed As Double = 0
    Private _dMaxSpeed As Double = 0
    Private _dAvTotalE As Double = 0
    Private _dAvTotalN As Double = 0
    Private _sLogFolder As String = ""
    Private _dOffset As Double = 0
    ''' <summary>
    ''' Readings below this value are raised to it before use; it comes from WINDMINSPEEDTOREPORT
    ''' plus the boat number.
    ''' </summary>
    Private _dMinReportedSpeed As Double = 0
    Private _iTimeOut As Integer = 10
    ''' <summary>
    ''' Copy of the BACKUPSOURCE setting taken when the backup checkbox changes, so later edits
    ''' through the link only apply after it is toggled again.
    ''' </summary>
    Private _sBackupSource As String
    ''' <summary>
    ''' Reference point from TSREFCOORD; HandleGolfShot measures each ball start position from it.
    ''' </summary>
    Private ptRef As New kmtMaths.dPT3d

    Private Sub lblLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub singleBoat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub


    Private Sub SetBackupLabel()
        lnkFallBack.Text = "Backup Source"
        ' Per-station setting; when it is empty the label stays plain "Backup Source".
        Dim sBackupSource As String = kmtUtils.GetConfigSetting("BACKUPSOURCE" & _iBoat.ToString)
        If sBackupSource = "" Then Exit Sub
        lnkFallBack.Text &= " (" & sBackupSource & ")"

    End Sub
    ''' <summary>
    ''' Must run before Start: it loads this station's settings (keys carry the boat number, the
    ''' suffix settings are shared) and sets the log folder.
    ''' </summary>
    Public Sub myInit(ByVal iBoat As Integer, ByVal sFolder As String)
        _iBoat = iBoat ' Store our boat number
        lblTitle.Text = "Meter Name"
        txtTeamName.Text = "STATION" & iBoat.ToString 'not helpful
        txtPort.Text = kmtUtils.GetConfigSetting("WINDMETER" & _iBoat.ToString & "PORT")

        txtSpeedSuffix.Text = kmtUtils.GetConfigSetting("WINDSPEEDSUFFIX")
        txtDirSuffix.Text = kmtUtils.GetConfigSetting("WINDDIRSUFFIX")
        txtMinSpeed.Text = kmtUtils.GetConfigSetting("WINDMINSPEEDTOREPORT" & _iBoat.ToString)
        txtLocationDesc.Text = kmtUtils.GetConfigSetting("WINDLOCATIONDESC" & _iBoat.ToString)
        ' Parsed from a config string by dPT3d; HandleGolfShot uses only its X and Y.
        ptRef = New kmtMaths.dPT3d(kmtUtils.GetConfigSetting("TSREFCOORD" & _iBoat.ToString))
        SetBackupLabel()

        _dMinReportedSpeed = kmtUtils.ToDouble(txtMinSpeed.Text)
        ' The folder is created before it is stored, so the log writes and RestoreMax can rely on
        ' it existing.
        Directory.CreateDirectory(sFolder)
        _sLogFolder = sFolder

        ' Must come after _sLogFolder and txtTeamName are set, because the max file name is built
        ' from both.
        RestoreMax()
    End Sub
    Public Sub Start()

        ' With no port configured, the station stays idle and GetXML returns an empty string for
        ' it.
        If txtPort.Text = "" Then Exit Sub
        lblSpeed.Text = ""
        lblDir.Text = ""
        NMEA.kmtLoadConfig()
        ' A port such as "TCP5" opens no device; its readings arrive through TCPupdate instead.
        If Not txtPort.Text.StartsWith("TCP") Then
            NMEA.ManualSetPort(2, txtPort.Text)
            NMEA.StartLaser()
        End If
        _iAge = 0
        TimerAgeCounter.Enabled = True
        _iTimeOut = kmtUtils.ToInt(kmtUtils.GetConfigSetting("TIMEOUTALERT"))

        ' A missing or non-positive TIMEOUTALERT setting falls back to 10 ticks.
        If _iTimeOut < 1 Then _iTimeOut = 10
        ' Flashing starts at once and is cleared on the first age tick, because _iAge is then
        ' still within the timeout.
        TimerFlash.Enabled = True

    End Sub

    Public Sub SetOffset(dOffset As Double)
        _dOffset = dOffset
    End Sub

    Public Sub myStop()
        NMEA.StopLaser()
        NMEA.kmtRelease()
        _iAge = 0
        TimerAgeCounter.Enabled = False
        lblAge.Text = "<off>"
    End Sub

    Private Sub StartFlash()
        TimerFlash.Enabled = True
    End Sub

    ''' <summary>
    ''' Goes back to gray and reports green; called when readings resume within the timeout.
    ''' </summary>
    Private Sub StopFlash()
        Me.BackColor = Color.Gray
        RaiseEvent eStatusChange(_iBoat, Color.Green)


        TimerFlash.Enabled = False
    End Sub

    ''' <summary>
    ''' Example with _iTimeOut 10: after the tick that raises _iAge to 11 with no new reading,
    ''' flashing starts; the next reading sets _iAge to 0, and the following tick calls StopFlash.
    ''' </summary>
    Private Sub TimerAgeCounter_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerAgeCounter.Tick
        If _iAge = 0 Then
            lblAge.ForeColor = Color.White
        End If
        lblAge.Text = _iAge.ToString & "sec(s)"
        _iAge += 1
        If _iAge > _iTimeOut Then
            If Not TimerFlash.Enabled Then
                StartFlash()
            End If

        Else
            If TimerFlash.Enabled Then
                StopFlash()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Folder, station name and ShortReadableDate of now; GenHistory and GenInstantHistory rebuild
    ''' the same name from a date string, so that string must match this format.
    ''' </summary>
    Private Function mkLogFileName() As String
        Return _sLogFolder & "\" & txtTeamName.Text & "-" & kmtUtils.ShortReadableDate(DateTime.Now) & ".TXT"
    End Function
    ''' <summary>
    ''' Each reading is added to the current minute's sums; the first reading in a new minute first
    ''' flushes the previous minute's average as one line "hour,minute,count,speed,bearing".
    ''' </summary>
    Private Sub AddToHistory(dSpeed As Double, dBrg As Double)
        ' A static local in an instance method, so each station keeps its own value; starting at
        ' -1 makes the first call reset the sums without writing.
        Static iLastMins As Integer = -1
        If iLastMins <> DateTime.Now.Minute Then ' add average to log file
            If _iAvSpeedCount > 0 Then
                If (_sLogFolder <> "") Then
                    Dim sFileName As String = mkLogFileName()

                    _dAvTotalSpeed /= _iAvSpeedCount
                    _dAvTotalE /= _iAvSpeedCount
                    _dAvTotalN /= _iAvSpeedCount
                    ' Bearings are averaged as unit vectors: 350 and 10 give a mean vector
                    ' pointing north and so 0, not 180.
                    Dim dBrgAv As Double = kmtMaths.asDegs(kmtMaths.GetBearing(0, 0, _dAvTotalE, _dAvTotalN))
                    ' Hour and minute are read at flush time, so the line carries the minute that
                    ' has just begun, not the one its data covers.
                    Dim sLine As String = DateTime.Now.Hour & "," & DateTime.Now.Minute & "," & _iAvSpeedCount & "," & _dAvTotalSpeed.ToString("0.00") & "," & dBrgAv.ToString("0")
                    kmtUtils.AppendToFile(sFileName, sLine)
                End If
            End If
            iLastMins = DateTime.Now.Minute
            _iAvSpeedCount = 0
            _dAvTotalSpeed = 0
            _dAvTotalE = 0
            _dAvTotalN = 0
        End If
        Dim dEv As Double = 0
        Dim dNV As Double = 0
        ' Unit-length vector for the bearing; speed is not used to weight the direction.
        kmtMaths.BrgDistCalc2D(0, 0, kmtMaths.asRads(dBrg), 1.0, dEv, dNV)
        _iAvSpeedCount += 1
        _dAvTotalSpeed += dSpeed
        _dAvTotalE += dEv
        _dAvTotalN += dNV

    End Sub

    ''' <summary>
    ''' Updates the counters and the display; the max speed is stored as soon as it rises, so
    ''' RestoreMax can bring it back after a restart.
    ''' </summary>
    Private Sub ProcessNewMeasurment(dSpeed As Double, dDir As Double)
        _iNumObs += 1
        _dTotalSpeed += dSpeed
        lblCount.Text = _iNumObs.ToString
        lblSpeed.Text = dSpeed.ToString("0")
        lblDir.Text = dDir.ToString("0")
        If dSpeed > _dMaxSpeed Then
            _dMaxSpeed = dSpeed
            lblMaxSpd.Text = _dMaxSpeed.ToString("0")
            StoreMax(dSpeed)
        End If

    End Sub

    ''' <summary>
    ''' Returns true if any line's first CSV field matches the name, ignoring case; the file sits in
    ''' the parent of the log folder, and when it is missing the answer is false.
    ''' </summary>
    Private Function IsWomen(ByVal sFindName As String) As Boolean
        IsWomen = False ' Default
        Dim sWomenFile As String = _sLogFolder & "\..\Women.csv"
        If Not File.Exists(sWomenFile) Then Return False
        Dim asLines() As String = File.ReadAllLines(sWomenFile)
        For Each sLine As String In asLines
            Dim sName As String = kmtUtils.getCSVField(1, sLine, ",")
            If sName.ToUpper = sFindName.ToUpper Then
                IsWomen = True

            End If
        Next sLine
    End Function

    ''' <summary>
    ''' Fields 10 and 11 are taken as the ball start easting and northing, and their plain 2D
    ''' distance from ptRef is appended to the logged line.
    ''' </summary>
    Private Sub HandleGolfShot(ByVal sNMEA As String)
        Dim sCmd As String = kmtUtils.getCSVField(1, sNMEA, ",")
        Dim sShotNo As String = kmtUtils.getCSVField(2, sNMEA, ",")
        Dim sClubNo As String = kmtUtils.getCSVField(3, sNMEA, ",")

        Dim sHoleNo As String = kmtUtils.getCSVField(4, sNMEA, ",")
        Dim sPlayerName As String = kmtUtils.getCSVField(5, sNMEA, ",")
        Dim sAlias As String = kmtUtils.getCSVField(6, sNMEA, ",")
        Dim sLie As String = kmtUtils.getCSVField(7, sNMEA, ",")
        Dim sBallStartEasting As String = kmtUtils.getCSVField(10, sNMEA, ",")
        Dim sBallStartNorthing As String = kmtUtils.getCSVField(11, sNMEA, ",")

        Dim dHoleDist As Double

        dHoleDist = kmtMaths.GetDist(ptRef.X, ptRef.Y, kmtUtils.ToDouble(sBallStartEasting), kmtUtils.ToDouble(sBallStartNorthing))

        ' One file per control name, with a "W" added when the player is listed in Women.csv.
        Dim sFileName As String = _sLogFolder & "\" & Me.Name
        If IsWomen(sPlayerName) Then sFileName &= "W"
        sFileName &= ".TXT"


        Dim dTimeStamp As DateTime = DateTime.Now
        ' The caller checked that $GOLF is present, so iPos is never -1 here; anything before
        ' $GOLF is dropped.
        Dim iPos As Integer = sNMEA.IndexOf("$GOLF")
        sNMEA = dTimeStamp.ToString("ddMMM HH:mm:ss") & " ,V1," & sNMEA.Substring(iPos) & "|" & dHoleDist.ToString("0.000")

        kmtUtils.AppendToFile(sFileName, sNMEA)

    End Sub

    ''' <summary>
    ''' Three formats are handled: $GOLF shot sentences, comma-separated sentences with "Q" as their
    ''' second character, and tab-separated records with more than 13 fields.
    ''' </summary>
    Private Sub NMEA_eNMEAonLaser(ByVal sNMEA As String) Handles NMEA.eNMEAonLaser
        Dim dSpeed As Double = 0
        Dim dBrg As Double = 0
        Dim bNewData As Boolean = False

        If sNMEA.Contains("$GOLF") Then
            HandleGolfShot(sNMEA)

            RaiseEvent eNewTotalStationShot()
            _iAge = 0
            Exit Sub
        End If

        ' Layout: field 1 is the bearing, field 2 the speed and field 3 the unit code; lines with
        ' 5 or fewer fields are ignored.
        If sNMEA.Length > 1 AndAlso sNMEA.Substring(1, 1) = "Q" Then
            Dim sRecords() As String = sNMEA.Split(New String() {","}, StringSplitOptions.None)
            If sRecords.Count <= 5 Then Exit Sub
            dSpeed = kmtUtils.ToDouble(sRecords(2))
            dBrg = kmtUtils.ToDouble(sRecords(1))
            Select Case sRecords(3)
                Case "M"
                Case "N"
                    dSpeed *= 0.51444529694889
                Case "P"
                    dSpeed *= 0.44704074119232157
                Case "K"
                    dSpeed *= 0.2777782383333565
                Case "F"
                    dSpeed *= 0.00508
                Case Else
                    dSpeed = -1
            End Select

            dSpeed /= 0.44704074119232157
            bNewData = True
        Else
            Dim sRecords() As String = sNMEA.Split(New String() {vbTab}, StringSplitOptions.None)
            If sRecords.Count <= 13 Then Exit Sub
            dSpeed = kmtUtils.ToDouble(sRecords(13))
            dBrg = kmtUtils.ToDouble(sRecords(11))
            bNewData = True
        End If
        ' Applied to every format before both the display and the history log.
        If dSpeed < _dMinReportedSpeed Then dSpeed = _dMinReportedSpeed

        If bNewData Then
            ' While backup is enabled, the live reading is still logged and still resets the age,
            ' but TimerBackupCalc owns the display, counters and status colour.
            If chkBackupEnabled.Checked = False Then
                ProcessNewMeasurment(dSpeed, dBrg)
                RaiseEvent eStatusChange(_iBoat, Color.Green)
            End If
            RaiseEvent eNewWindReading()
            AddToHistory(dSpeed, dBrg)
            _iAge = 0
        End If

    End Sub

    ''' <summary>
    ''' The max file is the dated log name with "max" before the extension, so the stored maximum
    ''' starts over whenever that date string changes.
    ''' </summary>
    Private Sub StoreMax(ByVal dSpeed As Double)
        Dim sMaxFile As String = mkLogFileName().Replace(".TXT", "max.TXT")
        kmtUtils.WriteCompleteFile(sMaxFile, dSpeed.ToString("0"))
    End Sub

    Private Sub RestoreMax()
        Dim sMaxFile As String = mkLogFileName().Replace(".TXT", "max.TXT")
        If Not File.Exists(sMaxFile) Then Exit Sub
        Dim sSpeed As String = kmtUtils.ReadCompleteFile(sMaxFile)
        If sSpeed = "" Then Exit Sub
        _dMaxSpeed = kmtUtils.ToDouble(sSpeed)
        lblMaxSpd.Text = _dMaxSpeed.ToString("0")
    End Sub

    Private Sub NMEA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NMEA.Load

    End Sub

    Private Sub lblTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTitle.Click
        NMEA.Visible = Not NMEA.Visible
    End Sub

    ''' <summary>
    ''' With more than one reading, the speed label is replaced by the mean since the last reset, so
    ''' getLatestSpeed returns that mean until the next reading; direction is always the latest one.
    ''' </summary>
    Public Function GetXML(ByVal iFormat) As String
        Dim sRet As String = ""
        If txtPort.Text = "" Then
            lblSpeed.Text = ""
            lblDir.Text = ""
            Return ""
        End If
        If _iNumObs > 1 Then
            lblSpeed.Text = (_dTotalSpeed / _iNumObs).ToString("0")
        End If

        ' Only format 1 clears the accumulators, so each format-1 call averages the readings since
        ' the previous one; other formats keep the running totals growing.
        If iFormat = 1 Then
            sRet &= "  <" & txtTeamName.Text & ">" & Environment.NewLine
            sRet &= "    <SPEED>" & lblSpeed.Text & txtSpeedSuffix.Text & "</SPEED>" & Environment.NewLine
            sRet &= "    <DIRECTION>" & lblDir.Text & txtDirSuffix.Text & "</DIRECTION>" & Environment.NewLine
            sRet &= "    <LOCATION>" & txtLocationDesc.Text & "</LOCATION>" & Environment.NewLine
            sRet &= "  </" & txtTeamName.Text & ">" & Environment.NewLine
            _iNumObs = 0
            _dTotalSpeed = 0
        Else
            sRet &= "  <" & txtTeamName.Text & ">" & Environment.NewLine
            sRet &= "    <SPEED>" & lblSpeed.Text & txtSpeedSuffix.Text & "</SPEED>" & Environment.NewLine
            sRet &= "    <DIRECTION>" & lblDir.Text & txtDirSuffix.Text & "</DIRECTION>" & Environment.NewLine
            sRet &= "    <LOCATION>" & txtLocationDesc.Text & "</LOCATION>" & Environment.NewLine
            sRet &= "  </" & txtTeamName.Text & ">" & Environment.NewLine
        End If
        Return sRet
    End Function

    Public Sub ResetDistances()

    End Sub

    Public Sub SaveHistory(sFile As String)

    End Sub

    Private Sub lblAv1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtPort_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPort.LostFocus
        kmtUtils.SetConfigSetting("WINDMETER" & _iBoat.ToString & "PORT", txtPort.Text)
        ' A restart is needed because Start opens the port only once.
        If TimerAgeCounter.Enabled Then MsgBox("Application Restart Required")

    End Sub



    Private Sub txtPort_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPort.TextChanged

    End Sub

    Private Sub txtTeamName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTeamName.TextChanged

    End Sub

    Private Sub lnkTest_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkTest.LinkClicked

        ' Feeds a built $GOLF sentence through the normal handler, with the current second
        ' appended to the northing so each test shot lies at a different distance.
        NMEA_eNMEAonLaser("$GOLF,1,15,Hole1,7,Doe,0,Bunker,,,5823156.548,5151" & DateTime.Now.Second.ToString("00") & ",,EOL*")
    End Sub

    Private Sub txtSpeedSuffix_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSpeedSuffix.LostFocus
        kmtUtils.SetConfigSetting("WINDSPEEDSUFFIX", txtSpeedSuffix.Text)
    End Sub

    Private Sub txtSpeedSuffix_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSpeedSuffix.TextChanged

    End Sub

    Private Sub txtDirSuffix_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDirSuffix.LostFocus
        kmtUtils.SetConfigSetting("WINDDIRSUFFIX", txtDirSuffix.Text)
    End Sub

    Private Sub txtDirSuffix_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDirSuffix.TextChanged

    End Sub

    ''' <summary>
    ''' Averages the log lines whose hour field equals iPeriod: speed arithmetically and bearing as
    ''' a unit-vector mean; each minute line counts equally, whatever its reading count in field 2.
    ''' </summary>
    Private Function CalcAveragesforPeriod(ByVal sLines() As String, ByVal iPeriod As Integer, ByRef dAvSpeed As Double, ByRef dAvBrg As Double) As Integer
        Dim iCount As Integer
        Dim dTotSpeed As Double = 0
        Dim dTotE As Double = 0
        Dim dTotN As Double = 0
        For Each sLine As String In sLines
            Dim sRecord() As String = sLine.Split(New Char() {","}, StringSplitOptions.None)
            If sRecord.Count() < 5 Then Continue For 'Ill-formed line
            Dim iRecordPeriod As Integer = kmtUtils.ToInt(sRecord(0))
            Dim dRecordSpeed As Double = kmtUtils.ToDouble(sRecord(3))
            Dim dRecordBrg As Double = kmtUtils.ToDouble(sRecord(4))
            If iRecordPeriod = iPeriod Then
                Dim dE As Double = 0
                Dim dN As Double = 0
                kmtMaths.BrgDistCalc2D(0, 0, kmtMaths.asRads(dRecordBrg), 1, dE, dN)
                dTotSpeed += dRecordSpeed
                dTotE += dE
                dTotN += dN
                iCount += 1
            End If
        Next sLine
        ' When no line matches, 0 is returned and the ByRef outputs are left unchanged.
        If iCount = 0 Then Return 0
        dAvSpeed = dTotSpeed / iCount
        dAvBrg = kmtMaths.asDegs(kmtMaths.GetBearing(0.0, 0.0, dTotE / iCount, dTotN / iCount))
        Return iCount
    End Function

    ''' <summary>
    ''' Writes one XML element per hour that has log lines, from HOUR0-1 to HOUR23-24, and returns
    ''' how many hours were written; with no log file for the date, no output file is created.
    ''' </summary>
    Public Function GenHistory(sHistoryFolder As String, sDate As String, ByRef sMsg As String) As Integer

        ' Rebuilt like mkLogFileName, with sDate in place of the current date.
        Dim sInfile As String = _sLogFolder & "\" & txtTeamName.Text & "-" & sDate & ".TXT"
        If Not File.Exists(sInfile) Then Return 0
        Dim asLines() As String = File.ReadAllLines(sInfile)
        Dim sOutFile As String = sHistoryFolder & "\WindHistory-" & txtTeamName.Text & "-" & sDate & ".XML"
        Using sw As StreamWriter = New StreamWriter(sOutFile)
            Dim iCount = 0

            sw.WriteLine("<?xml version=""1.0"" encoding=""UTF-8""?>")
            sw.WriteLine("<PINPOINT>")
            sw.WriteLine("  <" & txtTeamName.Text & ">")
            Dim iPeriod As Integer
            For iPeriod = 0 To 23
                Dim dTotSpeed As Double = 0
                Dim dTotBrg As Double = 0
                If CalcAveragesforPeriod(asLines, iPeriod, dTotSpeed, dTotBrg) > 0 Then
                    Dim sPeriod As String = "HOUR" & iPeriod.ToString() & "-" & (iPeriod + 1).ToString
                    Dim sLine As String = ""
                    sLine &= "    <" & sPeriod & ">" & Environment.NewLine
                    sLine &= "      <AVGSPEED>" & dTotSpeed.ToString("0") & "</AVGSPEED>" & Environment.NewLine
                    sLine &= "      <AVGDIRECTION>" & dTotBrg.ToString("0") & "</AVGDIRECTION>" & Environment.NewLine
                    sLine &= "    </" & sPeriod & ">"
                    sw.WriteLine(sLine)
                    iCount += 1
                End If
            Next
            sMsg &= txtTeamName.Text & ":" & iCount & "hrly Summaries produced" & Environment.NewLine
            sw.WriteLine("  </" & txtTeamName.Text & ">")
            sw.WriteLine("</PINPOINT>")
            Return iCount
        End Using
    End Function

    ''' <summary>
    ''' Keeps log lines no more than iMins minutes before dtNow; each line's time is taken as second
    ''' 30 of its minute on dtNow's date, so with now 14:10:00 and iMins 5, the 14:05 line (4.5 min)
    ''' counts but 14:04 (5.5 min) does not.
    ''' </summary>
    Private Function CalcAveragesforSpecificPeriod(ByVal sLines() As String, ByVal dtNow As DateTime, ByVal iMins As Integer, ByRef dAvSpeed As Double, ByRef dAvBrg As Double) As Integer
        Dim iCount As Integer
        Dim dTotSpeed As Double = 0
        Dim dTotE As Double = 0
        Dim dTotN As Double = 0
        For Each sLine As String In sLines
            Dim sRecord() As String = sLine.Split(New Char() {","}, StringSplitOptions.None)
            If sRecord.Count() < 5 Then Continue For 'Ill-formed line
            Dim iRecordHour As Integer = kmtUtils.ToInt(sRecord(0))
            Dim iRecordMins As Integer = kmtUtils.ToInt(sRecord(1))
            Dim dtRecord As New DateTime(dtNow.Year, dtNow.Month, dtNow.Day, iRecordHour, iRecordMins, 30)  'Set seconds to a good vakue for mid-time
            Dim dRecordSpeed As Double = kmtUtils.ToDouble(sRecord(3))
            Dim dRecordBrg As Double = kmtUtils.ToDouble(sRecord(4))
            If dtNow.Subtract(dtRecord).TotalMinutes <= iMins Then
                Dim dE As Double = 0
                Dim dN As Double = 0
                kmtMaths.BrgDistCalc2D(0, 0, kmtMaths.asRads(dRecordBrg), 1, dE, dN)
                dTotSpeed += dRecordSpeed
                dTotE += dE
                dTotN += dN
                iCount += 1
            End If
        Next sLine
        If iCount = 0 Then Return 0
        dAvSpeed = dTotSpeed / iCount
        dAvBrg = kmtMaths.asDegs(kmtMaths.GetBearing(0.0, 0.0, dTotE / iCount, dTotN / iCount))
        Return iCount
    End Function

    ''' <summary>
    ''' Writes a single averaged element for the last iMins minutes; the returned count is the
    ''' number of minute lines used, which the message reports as minutes.
    ''' </summary>
    Public Function GenInstantHistory(sHistoryFolder As String, sDate As String, iMins As Integer, ByRef sMsg As String) As Integer

        Dim sInfile As String = _sLogFolder & "\" & txtTeamName.Text & "-" & sDate & ".TXT"
        If Not File.Exists(sInfile) Then Return 0
        Dim asLines() As String = File.ReadAllLines(sInfile)
        Dim sOutFile As String = sHistoryFolder & "\WindIntantHistory-" & txtTeamName.Text & "-" & sDate & ".XML"
        Using sw As StreamWriter = New StreamWriter(sOutFile)
            Dim iCount As Integer = 0

            sw.WriteLine("<?xml version=""1.0"" encoding=""UTF-8""?>")
            sw.WriteLine("<PINPOINT>")
            sw.WriteLine("  <" & txtTeamName.Text & ">")

            Dim dtNow As DateTime = DateTime.Now
            Dim dTotSpeed As Double = 0
            Dim dTotBrg As Double = 0
            ' If nothing falls in the window, the file holds only the enclosing tags and 0 is
            ' returned.
            iCount = CalcAveragesforSpecificPeriod(asLines, dtNow, iMins, dTotSpeed, dTotBrg)
            If iCount > 0 Then
                Dim sPeriod As String = "TIME" & kmtUtils.StandardDate(dtNow, True)
                Dim sLine As String = ""
                sLine &= "    <" & sPeriod & ">" & Environment.NewLine
                sLine &= "      <MINS>" & iMins.ToString("0") & "</MINS>" & Environment.NewLine
                sLine &= "      <AVGSPEED>" & dTotSpeed.ToString("0") & "</AVGSPEED>" & Environment.NewLine
                sLine &= "      <AVGDIRECTION>" & dTotBrg.ToString("0") & "</AVGDIRECTION>" & Environment.NewLine
                sLine &= "    </" & sPeriod & ">"
                sw.WriteLine(sLine)
                sMsg &= txtTeamName.Text & " : " & dTotSpeed.ToString("0") & "mph at " & dTotBrg.ToString("0") & "degs Averaged:" & iCount & "mins" & Environment.NewLine
            End If

            sw.WriteLine("  </" & txtTeamName.Text & ">")
            sw.WriteLine("</PINPOINT>")
            Return iCount
        End Using
    End Function

    Private Sub lblMaxSpd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMaxSpd.Click

    End Sub

    Private Sub txtLocationDesc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocationDesc.LostFocus
        kmtUtils.SetConfigSetting("WINDLOCATIONDESC" & _iBoat.ToString, txtLocationDesc.Text)
    End Sub

    Private Sub txtLocationDesc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLocationDesc.TextChanged

    End Sub

    Private Sub txtMinSpeed_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMinSpeed.LostFocus
        kmtUtils.SetConfigSetting("WINDMINSPEEDTOREPORT" & _iBoat.ToString, txtMinSpeed.Text)
        ' Takes effect at once for later readings; it does not touch values already shown or
        ' logged.
        _dMinReportedSpeed = kmtUtils.ToDouble(txtMinSpeed.Text)
    End Sub

    Private Sub txtMinSpeed_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMinSpeed.TextChanged

    End Sub
    ''' <summary>
    ''' Parses the label text, so the value is rounded to the shown whole number and may be the mean
    ''' set by GetXML.
    ''' </summary>
    Public Function getLatestSpeed() As Double
        Return kmtUtils.ToDouble(lblSpeed.Text)
    End Function

    Public Function getLatestDir() As Double
        Return kmtUtils.ToDouble(lblDir.Text)
    End Function

    ''' <summary>
    ''' Red is raised only without backup, since a backup source reports its own status through
    ''' TimerBackupCalc.
    ''' </summary>
    Private Sub TimerFlash_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerFlash.Tick

        Me.BackColor = Color.Red
        If chkBackupEnabled.Checked Then Exit Sub
        RaiseEvent eStatusChange(_iBoat, Color.Red)


    End Sub

    Private Sub lnkFallBack_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkFallBack.LinkClicked
        Dim sBackupSource As String = kmtUtils.GetConfigSetting("BACKUPSOURCE" & _iBoat.ToString)
        sBackupSource = InputBox("Enter Back Source (Device Number,Device Number)", "Wind", sBackupSource)
        If sBackupSource = "" Then Exit Sub
        ' Exactly one comma is required, i.e. two device numbers such as "3,4"; an empty or
        ' cancelled input keeps the old setting.
        If kmtUtils.getCharCount(sBackupSource, ",") <> 1 Then
            MessageBox.Show("Format not recognised")
            Exit Sub
        End If
        kmtUtils.SetConfigSetting("BACKUPSOURCE" & _iBoat.ToString, sBackupSource)
        SetBackupLabel()

    End Sub

    Private Sub chkBackupEnabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBackupEnabled.CheckedChanged
        TimerBackupCalc.Enabled = chkBackupEnabled.Checked
        _sBackupSource = kmtUtils.GetConfigSetting("BACKUPSOURCE" & _iBoat.ToString)
    End Sub

    ''' <summary>
    ''' The result comes from the unit-vector mean via Atan2, normalised to 0 to 360; for 350 and 10
    ''' the sines cancel and it returns 0.
    ''' </summary>
    Private Function AverageBearings(dBrg1 As Double, dBrg2 As Double) As Double
        Dim dDiff As Double = dBrg1 - dBrg2
        If dDiff > 180 Then dDiff = 360 - dDiff
        If dDiff < -180 Then dDiff = 360 + dDiff

        Dim dAv As Double = dBrg1 + dDiff / 2.0
        If dAv > 360 Then dAv -= 360
        Dim rad1 As Double = kmtMaths.asRads(dBrg1)
        Dim rad2 As Double = kmtMaths.asRads(dBrg2)
        Dim dSinSum As Double = Math.Sin(rad1) + Math.Sin(rad2)
        Dim dCosSum As Double = Math.Cos(rad1) + Math.Cos(rad2)
        Dim dDirRad As Double = Math.Atan2(dSinSum, dCosSum)
        Dim dDir As Double = kmtMaths.asDegs(dDirRad)
        If dDir < 0 Then dDir += 360
        Return dDir
    End Function
    ''' <summary>
    ''' Each tick asks the host for two stations' values; a negative speed marks a source as
    ''' unavailable and turns the status red, while a speed left unset stays 0 and counts as live.
    ''' </summary>
    Private Sub TimerBackupCalc_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerBackupCalc.Tick
        Dim iB1 As Integer = kmtUtils.getCSVFieldI(0, _sBackupSource, ",")
        Dim dB1Brg As Double
        Dim dB1Spd As Double
        RaiseEvent eRequestBackupSource(iB1, dB1Brg, dB1Spd)
        If dB1Spd < 0 Then
            RaiseEvent eStatusChange(_iBoat, Color.Red)
            Exit Sub
        End If
        Dim iB2 As Integer = kmtUtils.getCSVFieldI(1, _sBackupSource, ",")
        Dim dB2Brg As Double
        Dim dB2Spd As Double
        RaiseEvent eRequestBackupSource(iB2, dB2Brg, dB2Spd)
        If dB2Spd < 0 Then
            RaiseEvent eStatusChange(_iBoat, Color.Red)
            Exit Sub
        End If
        ' if here then we have two live data sources, so average the data values
        Dim dSpeed As Double = (dB1Spd + dB2Spd) / 2.0
        Dim dBrg As Double = AverageBearings(dB1Brg, dB2Brg)


        ' Backup values update the display and counters but are not written to the history log and
        ' do not reset the age counter.
        ProcessNewMeasurment(dSpeed, dBrg)
        RaiseEvent eStatusChange(_iBoat, Color.Yellow)


    End Sub

    ''' <summary>
    ''' Only for TCP ports: with port "TCP5" the tag is "5,", and each matching entry gives the
    ''' speed in field 1 and the bearing in field 2.
    ''' </summary>
    Public Sub TCPupdate(sEntries As List(Of String))
        If Not txtPort.Text.StartsWith("TCP") Then Exit Sub
        Dim sTag As String = txtPort.Text.Substring(3) & ","
        For Each sEntry In sEntries
            If sEntry.StartsWith(sTag) Then
                Dim dSpeed As Double = kmtUtils.getCSVFieldN(1, sEntry, ",")
                Dim dBrg As Double = kmtUtils.getCSVFieldN(2, sEntry, ",")
                ' Handled like a serial reading: minimum clamp, backup check, history and age
                ' reset.
                If dSpeed < _dMinReportedSpeed Then dSpeed = _dMinReportedSpeed
                If chkBackupEnabled.Checked = False Then
                    ProcessNewMeasurment(dSpeed, dBrg)
                    RaiseEvent eStatusChange(_iBoat, Color.Green)
                End If
                RaiseEvent eNewWindReading()
                AddToHistory(dSpeed, dBrg)
                _iAge = 0
            End If
        Next sEntry


    End Sub
End Class
