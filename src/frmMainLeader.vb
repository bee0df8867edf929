' Runs a two-device shot leaderboard form. Each device control writes under a DailyShots folder
' beside the leaderboard XML path. A board key such as "DrivesMen" picks one log file.
' RefreshBoard loads that log into a checked list in which checked means the row is valid (V1),
' and ticking an item writes V0 or V1 back into the log. On every new shot from either device,
' both the men's and women's drive boards are reloaded and ranked, and their top six are written
' as one XML file.
Imports System.IO
Imports System.Text
Imports kmt.NmeaGPS
Imports kmt

Public Class frmMainLeader
  ''' <summary>
  ''' Key of the board currently on screen. UpdateBoard uses it to find the log to edit, and the
  ''' shot handler uses it to restore the view.
  ''' </summary>
  Dim _sBoardtoShow As String = ""

  Private Sub panelHome_Paint(sender As Object, e As PaintEventArgs) Handles panelHome.Paint

  End Sub


  Private Sub StartListening()

    ' The device count is fixed, so both controls are always started and shown.
    Dim numDevices As Integer = 2

    If numDevices >= 1 Then SingleTS1.Start()
    If numDevices >= 2 Then SingleTS2.Start()

  End Sub


  Private Sub ShowDevices()
    Dim numDevices As Integer = 2

    SingleTS1.Visible = (numDevices >= 1)
    SingleTS2.Visible = (numDevices >= 2)

  End Sub

  Private Sub SaveSettings()
    SetConfigSetting("LEADERXML", txtXML.Text)

  End Sub

  ''' <summary>
  ''' Saves the XML path before listening starts, then hides the leaderboard so the home screen is
  ''' shown.
  ''' </summary>
  Private Sub panelHome_MouseClick(sender As Object, e As MouseEventArgs) Handles panelHome.MouseClick
    SaveSettings()
    StartListening()
    panelLeader.Visible = False
  End Sub

  Private Sub frmMainLeader_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    ShowDevices()
    txtXML.Text = GetConfigSetting("LEADERXML")
    ' An empty setting falls back to the default path; the DailyShots folder is derived from
    ' whichever path results.
    If txtXML.Text = "" Then txtXML.Text = "C:\temp\LeaderBoard.XML"
    ' mkLogName rebuilds this same folder from txtXML, so changing one path rule means changing
    ' both.
    Dim sDailyDir As String = Path.GetDirectoryName(txtXML.Text) + "\DailyShots"

    SingleTS1.myInit(1, sDailyDir)
    SingleTS2.myInit(2, sDailyDir)

  End Sub

  Private Sub panelMens_Paint(sender As Object, e As PaintEventArgs) Handles panelMens.Paint

  End Sub

  ''' <summary>
  ''' iInx must be a row index in the log; it matches because RefreshBoard adds exactly one list
  ''' item per log line, in order.
  ''' </summary>
  Sub UpdateBoard(iInx As Integer, sValid As String)
    Dim sBoardLog As String = mkLogName(_sBoardtoShow)
    If Not File.Exists(sBoardLog) Then Exit Sub
    Dim RowList As List(Of String) = File.ReadAllLines(sBoardLog).ToList
    Dim sOldRow As String = RowList(iInx)
    If sValid = "V1" Then sOldRow = sOldRow.Replace("V0", "V1")
    If sValid = "V0" Then sOldRow = sOldRow.Replace("V1", "V0")
    RowList.RemoveAt(iInx)
    RowList.Insert(iInx, sOldRow)
    File.WriteAllLines(sBoardLog, RowList.ToArray)

  End Sub
  Private Function mkLogName(sBoardToShow As String) As String
    Dim sDailyDir As String = System.IO.Path.GetDirectoryName(txtXML.Text) + "\DailyShots"
    ' "DrivesMen" maps to DailyShots\SingleTS1.TXT and "DrivesWomen" to SingleTS1W.TXT. A key with
    ' neither "Drive" nor "Putt" returns just the folder, which File.Exists reports as absent, so
    ' the board comes up empty.
    If sBoardToShow.Contains("Drive") Then sDailyDir += "\SingleTS1.TXT"
    If sBoardToShow.Contains("Putt") Then sDailyDir += "\SingleTS2.TXT"
    If sBoardToShow.Contains("Women") Then sDailyDir = sDailyDir.Replace(".TXT", "W.TXT")
    Return sDailyDir

  End Function

  ''' <summary>
  ''' When the log is missing, the list is left empty. Each item is the stroke field, a space, the
  ''' "|" field and "m".
  ''' </summary>
  Private Function RefreshBoard(sBoardToShow As String) As String

    Dim sBoardLog As String = mkLogName(sBoardToShow)
    If Not File.Exists(sBoardLog) Then
      cboLeaderBoard.Items.Clear()
      Return ""
    End If

    ' Disabling the list makes cboLeaderBoard_ItemCheck ignore the SetItemChecked calls below, so
    ' loading does not write back to the log.
    cboLeaderBoard.Enabled = False
    cboLeaderBoard.Items.Clear()
    Dim DayData() As String = File.ReadAllLines(sBoardLog)

    For Each DayRow In DayData
      Dim sValid As String = getCSVField(1, DayRow, ",")
      Dim sDist As String = getCSVField(3, DayRow, ",")
      Dim sName1 As String = getCSVField(4, DayRow, ",")
      Dim sName2 As String = getCSVField(5, DayRow, ",")
      Dim sName3 As String = getCSVField(6, DayRow, ",")
      Dim sStroke As String = getCSVField(7, DayRow, ",")
      Dim st As String = getCSVField(8, DayRow, ",")
      Dim et As String = getCSVField(9, DayRow, ",")
      Dim [Type] As String = getCSVField(10, DayRow, ",")
      Dim Size As String = getCSVField(11, DayRow, ",")
      Dim [Class] As String = getCSVField(12, DayRow, ",")
      Dim Team As String = getCSVField(13, DayRow, ",")

      ' The text after "|" is treated as a distance in meters; RefreshLeaderList reads it back
      ' from the token after the item's last space.
      Dim sBoardRow As String = getCSVField(1, DayRow, "|")
      cboLeaderBoard.Items.Add(sStroke + " " + sBoardRow + "m")
      If sValid = "V1" Then cboLeaderBoard.SetItemChecked(cboLeaderBoard.Items.Count - 1, True)
    Next
    cboLeaderBoard.Enabled = True
    Return Nothing

  End Function
  Private Sub ShowLeaderboard(sSex As String)
    _sBoardtoShow = sSex
    panelLeader.Left = 0
    panelLeader.Top = panelMain.Top
    panelLeader.Size = panelMain.Size
    panelLeader.BringToFront()
    panelLeader.Visible = True
    RefreshBoard(_sBoardtoShow)
  End Sub

  Private Sub panelMens_MouseClick(sender As Object, e As MouseEventArgs) Handles panelMens.MouseClick
    ShowLeaderboard("DrivesMen")
  End Sub

  Private Sub SingleTS1_Load(sender As Object, e As EventArgs) Handles SingleTS1.Load

  End Sub

  ''' <summary>
  ''' RefreshLeaderList ranks whatever cboLeaderBoard currently holds, so each board must be loaded
  ''' just before its list is built. The last two calls put back the board the user was viewing and
  ''' refill lstLeaders for it.
  ''' </summary>
  Private Sub SingleTS1_eNewTotalStationShot() Handles SingleTS1.eNewTotalStationShot, SingleTS2.eNewTotalStationShot
    RefreshBoard("DrivesMen")
    Dim sMensAsXML As String = RefreshLeaderList("DrivesMen")
    RefreshBoard("DrivesWomen")
    Dim sWomensAsXML As String = RefreshLeaderList("DrivesWomen")

    ' Builds a root PINPOINT element holding the men's block and then the women's, each named by
    ' the upper-cased key, such as DRIVESMEN.
    Dim sAll As String = "<?xml version=""1.0"" encoding=""UTF-8""?>" & Environment.NewLine
    sAll &= " <PINPOINT>" & Environment.NewLine
    sAll &= sMensAsXML
    sAll &= sWomensAsXML
    sAll &= " </PINPOINT>"
    RetriedWriteCompleteFile(txtXML.Text, sAll)
    RefreshBoard(_sBoardtoShow)
    RefreshLeaderList(_sBoardtoShow)

  End Sub

  Private Sub cboLeaderBoard_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLeaderBoard.SelectedIndexChanged

  End Sub

  Private Function NiceDist(dDist As Double) As String
    ' Distances over 50 m are taken as drives and shown in whole yards; for example, 100 m gives
    ' 109.361, shown as "109".
    If dDist > 50 Then ' Drive
      dDist *= 1.09361# ' meter to yards
      Return dDist.ToString("0")
    Else ' putt
      ' Feet + inches
      dDist *= 3.28084 ' meter to feet
      Dim dFeet As Double = Math.Floor(dDist)
      Dim dInch As Double = Math.Round((dDist - dFeet) * 12, MidpointRounding.AwayFromZero)
      ' Rounding can reach 12 inches. For example, 3.99 ft gives 11.88 inches, which rounds to 12,
      ' so it carries to 4'0" instead of 3'12".
      If dInch = 12 Then dFeet += 1 : dInch = 0
      Return dFeet.ToString("0") + "'" + dInch.ToString("0") + """"
    End If
  End Function
  Private Function FindFlag(sFindName As String) As String

    Dim sFlagsFile As String = System.IO.Path.GetDirectoryName(txtXML.Text) + "\Players-Teams-Flags.csv"
    If Not File.Exists(sFlagsFile) Then
      Return ""
    End If
    Dim sRet As String = ""
    Dim DayData() As String = File.ReadAllLines(sFlagsFile)
    ' The name match ignores case, and if several rows match, the last one wins. The result is ""
    ' when there is no match or no file.
    For Each DayRow In DayData
      Dim sCandidateName As String = getCSVField(1, DayRow, ",")
      If sCandidateName.ToUpper = sFindName.ToUpper Then
        sRet = getCSVField(2, DayRow, ",")
      End If
    Next

    Return sRet
  End Function
  Private Function RefreshLeaderList(sBoardToShow As String) As String
    Dim iInxCurrentBoard As Integer = 0
    Dim ranked As New List(Of String)
    For Each sLine As String In cboLeaderBoard.Items
      If cboLeaderBoard.GetItemChecked(iInxCurrentBoard) Then

        Dim iStrokePos As Integer = sLine.LastIndexOf(" ")
        Dim sDist As String = sLine.Substring(iStrokePos + 1).Replace("m", "")
        Dim dDist As Double = ToDouble(sDist)
        ' Zero-padding makes the plain string sort follow numeric order for non-negative values
        ' under 100000. The index after "|" points back to the list item.
        Dim sBoardRow As String = dDist.ToString("00000.000") + "|" + iInxCurrentBoard.ToString()
        ranked.Add(sBoardRow)
      End If
      iInxCurrentBoard += 1
    Next
    ranked.Sort()
    If sBoardToShow.Contains("Drive") Then
      ' After an ascending sort, drives are reversed so the longest comes first. For example,
      ' "00098.200|1" and "00250.500|0" end up with 250.5 ranked first.
      ranked.Reverse()
    End If
    Dim sXML As String = "  <" + sBoardToShow.ToUpper() + ">" + Environment.NewLine
    ' At most six players are emitted, fewer if fewer items are checked.
    Dim max As Integer = 6
    If ranked.Count < max Then max = ranked.Count
    lstLeaders.Items.Clear()
    For i As Integer = 0 To max - 1
      sXML &= "   <PLAYER" + (i + 1).ToString + ">" + Environment.NewLine
      Dim sInx As String = getCSVField(1, ranked(i), "|")
      Dim s As Object = cboLeaderBoard.Items(ToInt(sInx))
      lstLeaders.Items.Add(s)
      Dim iStrokePos As Integer = s.LastIndexOf(" ")
      Dim sDist As String = s.Substring(iStrokePos + 1).Replace("m", "")
      Dim dDist As Double = ToDouble(sDist)
      ' The name is all text before the last space; the flag lookup uses the same text.
      Dim sName As String = s.Substring(0, iStrokePos)
      sXML += "    <NAME>" + System.Security.SecurityElement.Escape(sName) + "</NAME>" + Environment.NewLine
      sXML += "    <DRIVE>" + NiceDist(dDist) + "</DRIVE>" + Environment.NewLine
      sXML += "    <FLAG>" + System.Security.SecurityElement.Escape(FindFlag(sName)) + "</FLAG>" + Environment.NewLine
      sXML += "   </PLAYER" + (i + 1).ToString + ">" + Environment.NewLine
    Next
    sXML += "  </" + sBoardToShow.ToUpper() + ">" + Environment.NewLine
    Return sXML

  End Function

  Private Sub btnXML_Click(sender As Object, e As EventArgs) Handles btnXML.Click
    ' Regenerates the XML on demand by running the same path as a new shot.
    SingleTS1_eNewTotalStationShot()

  End Sub

  Private Sub panelLeader_Paint(sender As Object, e As PaintEventArgs) Handles panelLeader.Paint

  End Sub

  Private Sub panelMain_Paint(sender As Object, e As PaintEventArgs) Handles panelMain.Paint

  End Sub

  Private Sub cboLeaderBoard_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboLeaderBoard.SelectedValueChanged

  End Sub

  ''' <summary>
  ''' ItemCheck fires before the check state changes, so GetItemChecked returns the old state: a
  ''' checked item becomes V0 and an unchecked one V1. Nothing is written when no item is selected
  ''' or while RefreshBoard is loading.
  ''' </summary>
  Private Sub cboLeaderBoard_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles cboLeaderBoard.ItemCheck
    If cboLeaderBoard.SelectedIndex < 0 Then Exit Sub
    If Not cboLeaderBoard.Enabled Then Exit Sub
    Dim sValue As String = "V1"
    If cboLeaderBoard.GetItemChecked(cboLeaderBoard.SelectedIndex) Then sValue = "V0"
    UpdateBoard(cboLeaderBoard.SelectedIndex, sValue)

  End Sub

  Private Sub panelWomen_Paint(sender As Object, e As PaintEventArgs) Handles panelWomen.Paint

  End Sub

  Private Sub panelWomen_MouseClick(sender As Object, e As MouseEventArgs) Handles panelWomen.MouseClick
    ' The women's board reads the drive log with a W suffix, SingleTS1W.TXT.
    ShowLeaderboard("DrivesWomen")
  End Sub
End Class
