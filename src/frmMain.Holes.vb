' These form event handlers save text box and check box values to named configuration settings and
' switch between the settings and holes panels. They also send the chosen master wind direction to
' the six hole controls, HoleA to HoleF. The hole controls ask for live wind readings through one
' shared handler, which passes a meter number to GetActiveWindSpeed and GetActiveWindDir. A timer
' runs GenerateHistory during minute 0 of the hour, a panel click runs GenerateInstantHistory, and
' the status panel draws twelve coloured lights from _colStatusLights. The listen panel creates a
' single frmTCP on first use, subscribes to its updates and starts it listening.
Imports System.Runtime.InteropServices

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private Sub txtSKYinterval_TextChanged(sender As Object, e As EventArgs) Handles txtSKYinterval.TextChanged

    End Sub

    Private Sub txtMST_LostFocus(sender As Object, e As EventArgs) Handles txtMST.LostFocus
        ' The setting is written only when focus leaves the box, so it is saved once per edit
        ' rather than once per keystroke.
        SetConfigSetting("WINDMSTXML", txtMST.Text)
    End Sub

    Private Sub txtMST_TextChanged(sender As Object, e As EventArgs) Handles txtMST.TextChanged

    End Sub

    Private Sub txtSKY_TextChanged(sender As Object, e As EventArgs) Handles txtSKY.TextChanged
        ' Unlike the other text boxes, this one saves on every TextChanged, so each keystroke
        ' writes the setting, including partly typed values.
        SetConfigSetting("WINDSKYXML", txtSKY.Text)
    End Sub

    Private Sub Panel1_Click(sender As Object, e As EventArgs) Handles Panel1.Click
        ' Passes True, whereas the hourly timer calls GenerateHistory with False.
        GenerateInstantHistory(True)

    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub panelExport_Paint(sender As Object, e As PaintEventArgs) Handles panelExport.Paint

    End Sub

    Private Sub TimerHistory_Tick(sender As Object, e As EventArgs) Handles TimerHistory.Tick
        ' Only the clock minute is checked, so GenerateHistory runs on every tick that lands in
        ' minute 0; if the timer interval is under a minute, it runs more than once in that hour.
        If Now.Minute = 0 Then
            GenerateHistory(False)
        End If
    End Sub

    Private Sub TxtTimeOutAlert_LostFocus(sender As Object, e As EventArgs) Handles TxtTimeOutAlert.LostFocus
        SetConfigSetting("TIMEOUTALERT", TxtTimeOutAlert.Text)
    End Sub


    Private Sub TxtTimeOutAlert_TextChanged(sender As Object, e As EventArgs) Handles TxtTimeOutAlert.TextChanged

    End Sub

    Private Sub txtInstantHistory_LostFocus(sender As Object, e As EventArgs) Handles txtInstantHistory.LostFocus
        SetConfigSetting("INSTANTHISTORYINTERVAL", txtInstantHistory.Text)

    End Sub

    Private Sub txtInstantHistory_TextChanged(sender As Object, e As EventArgs) Handles txtInstantHistory.TextChanged

    End Sub

    Private Sub btnDirection1_Click(sender As Object, e As EventArgs) Handles _
            btnDirection1.Click _
            , btnDirection2.Click _
            , btnDirection3.Click _
            , btnDirection4.Click _
            , btnDirection5.Click _
            , btnDirection6.Click _
            , btnDirection7.Click _
            , btnDirection8.Click _
            , btnDirection9.Click _
            , btnDirection10.Click _
            , btnDirection11.Click _
            , btnDirection12.Click _
            , btnDirection13.Click _
            , btnDirection14.Click _
            , btnDirection15.Click _
            , btnDirection16.Click _
            , btnDirection17.Click _
            , btnDirection18.Click

        ' The reset runs before the clicked button is coloured, so it cannot undo the new
        ' highlight.
        ResetWindSelectionHighlight()

        Dim bt As Button = CType(sender, Button)
        bt.BackColor = _colHighlightColor
        ' The direction is taken from the button's caption, so each direction button's Text must
        ' hold a number that ToInt can parse.
        _iMasterWindDirection = ToInt(bt.Text)
        ' All six holes receive the same direction, whether they are visible or not.
        HoleA.setMasterWindDir(_iMasterWindDirection)
        HoleB.setMasterWindDir(_iMasterWindDirection)
        HoleC.setMasterWindDir(_iMasterWindDirection)
        HoleD.setMasterWindDir(_iMasterWindDirection)
        HoleE.setMasterWindDir(_iMasterWindDirection)
        HoleF.setMasterWindDir(_iMasterWindDirection)

    End Sub

    Private Sub panelShowHoles_Click(sender As Object, e As EventArgs) Handles panelShowHoles.Click
        panelSettings.Visible = False
        panelHoles.Visible = True
        panelHoles.BringToFront()
        ConfigureWindDirectionButtons()
        ' Every time the holes panel is shown, each hole's myInit runs again, not just the first
        ' time.
        HoleA.myInit()
        HoleB.myInit()
        HoleC.myInit()
        HoleD.myInit()
        HoleE.myInit()
        HoleF.myInit()
    End Sub

    Private Sub panelShowHoles_Paint(sender As Object, e As PaintEventArgs) Handles panelShowHoles.Paint

    End Sub

    Private Sub HoleA_eRequestWindSpeed(ByVal iMeter As Integer, ByRef dSpeed As Double, ByRef dBrg As Double) Handles _
            HoleA.eRequestWindSpeed _
            , HoleB.eRequestWindSpeed _
            , HoleC.eRequestWindSpeed _
            , HoleD.eRequestWindSpeed _
            , HoleE.eRequestWindSpeed _
            , HoleF.eRequestWindSpeed
        ' Results return through the ByRef parameters to whichever hole raised the event; because
        ' all six holes share this handler, the reading depends only on iMeter.
        dSpeed = GetActiveWindSpeed(iMeter)
        dBrg = GetActiveWindDir(iMeter)
    End Sub
    Private Sub HoleA_Load(sender As Object, e As EventArgs) Handles HoleA.Load

    End Sub

    Private Sub ShowHoles(ByVal iHoles As Integer)
        HoleA.Visible = False
        HoleB.Visible = False
        HoleC.Visible = False
        HoleD.Visible = False
        HoleE.Visible = False
        HoleF.Visible = False


        ' The thresholds add up: iHoles = 3 shows A, B and C; 0 or less shows none; any value of 6
        ' or more shows all six.
        If iHoles >= 1 Then HoleA.Visible = True
        If iHoles >= 2 Then HoleB.Visible = True
        If iHoles >= 3 Then HoleC.Visible = True
        If iHoles >= 4 Then HoleD.Visible = True
        If iHoles >= 5 Then HoleE.Visible = True
        If iHoles >= 6 Then HoleF.Visible = True

    End Sub

    Private Sub cboHoles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboHoles.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is selected, and that case is ignored rather than
        ' saved.
        If cboHoles.SelectedIndex < 0 Then Exit Sub

        ' The zero-based index is stored, while ShowHoles receives index + 1, so a stored 2 means
        ' three holes.
        SetConfigSetting("HOLESTOMONITOR", cboHoles.SelectedIndex)
        ShowHoles(1 + cboHoles.SelectedIndex)
    End Sub

    Private Sub panelHoles_Paint(sender As Object, e As PaintEventArgs) Handles panelHoles.Paint

    End Sub

    Private Sub Panel2_Click(sender As Object, e As EventArgs) Handles Panel2.Click
        panelSettings.Visible = False
        panelHoles.Visible = False

    End Sub

    Private Sub Panel2_Paint(sender As Object, e As PaintEventArgs) Handles Panel2.Paint

    End Sub

    Private Sub panelStatus_Paint(sender As Object, e As PaintEventArgs) Handles panelStatus.Paint
        ' Each light sits in a square as tall as the panel, and light i starts at x = i × height.
        ' With a 20-pixel panel, light 1 starts at 20 and light 12 at 240. The first square stays
        ' empty, and the panel must be at least 13 heights wide to show all twelve lights.
        Dim iSquareX As Integer = panelStatus.Height
        Dim iSquareY As Integer = panelStatus.Height
        ' Drawing goes into an off-screen bitmap first, which is then copied to the panel with a
        ' single DrawImage.
        Dim b As New Bitmap(panelStatus.Width, panelStatus.Height)
        Dim g As Graphics = Graphics.FromImage(b)
        ' Reads entries 1 to 12 of _colStatusLights, so the array must have an upper bound of at
        ' least 12; entry 0 is never drawn.
        For i As Integer = 1 To 12
            Dim bg As Color = _colStatusLights(i)
            Dim r As New Rectangle(i * iSquareX, 0, iSquareX - 2, iSquareY - 2)
            Using br As New SolidBrush(bg)
                g.FillEllipse(br, r)
            End Using
        Next
        g.Dispose()
        e.Graphics.DrawImage(b, New Point(0, 0))
        b.Dispose()
    End Sub

    Private Sub panelListen_Click(sender As Object, e As EventArgs) Handles panelListen.Click
        Dim bStart As Boolean = False
        If _frmTCP IsNot Nothing Then

        End If
        ' The frmTCP is created only once and then reused; the eUpdate handler is added only at
        ' creation, so repeated clicks never subscribe twice.
        If _frmTCP Is Nothing Then
            _frmTCP = New frmTCP
            AddHandler _frmTCP.eUpdate, AddressOf eNewTCPreadings
            bStart = True
        End If
        ' A hidden instance is shown again, owned by this form.
        If Not _frmTCP.Visible Then
            _frmTCP.Show(Me)
        End If

        ' StartListening is called only right after creation, one second later; later clicks only
        ' show the form again.
        If bStart Then
            pauseForSecs(1)
            _frmTCP.StartListening()
        End If

    End Sub

    Private Sub ActivateHole(ByVal iHole As Integer)
        _iActiveHole = iHole

        ' IIf evaluates both colours and returns an Object that is converted to Color. Exactly one
        ' button turns green for holes 1 to 6; any other value leaves all six grey.
        btnActiveHole1.BackColor = IIf(iHole = 1, Color.Green, Color.Gray)
        btnActiveHole2.BackColor = IIf(iHole = 2, Color.Green, Color.Gray)
        btnActiveHole3.BackColor = IIf(iHole = 3, Color.Green, Color.Gray)
        btnActiveHole4.BackColor = IIf(iHole = 4, Color.Green, Color.Gray)
        btnActiveHole5.BackColor = IIf(iHole = 5, Color.Green, Color.Gray)
        btnActiveHole6.BackColor = IIf(iHole = 6, Color.Green, Color.Gray)

        ' The hole number is saved as a string.
        SetConfigSetting("ACTIVEHOLE", iHole.ToString)

    End Sub
    Private Sub btnActiveHole1_Click(sender As Object, e As EventArgs) _
           Handles btnActiveHole1.Click _
           , btnActiveHole2.Click _
           , btnActiveHole3.Click _
           , btnActiveHole4.Click _
           , btnActiveHole5.Click _
           , btnActiveHole6.Click
        ' sender.text is late-bound, so each active-hole button's caption must be its hole number,
        ' for example "3" activates hole 3.
        ActivateHole(ToInt(sender.text))

    End Sub

    Private Sub txtXML_TextChanged(sender As Object, e As EventArgs) Handles txtXML.TextChanged

    End Sub

    Private Sub txtWCYfolderFB_TextChanged(sender As Object, e As EventArgs) Handles txtWCYfolderFB.TextChanged

    End Sub

    Private Sub txtWCYfolderFB_Leave(sender As Object, e As EventArgs) Handles txtWCYfolderFB.Leave
        SetConfigSetting("WCFFB", txtWCYfolderFB.Text)

    End Sub

    Private Sub txtWCYfolderLR_Leave(sender As Object, e As EventArgs) Handles txtWCYfolderLR.Leave
        SetConfigSetting("WCFLR", txtWCYfolderLR.Text)

    End Sub

    Private Sub chkLeftPos_CheckedChanged(sender As Object, e As EventArgs) Handles chkLeftPos.CheckedChanged
        ' The check state is stored as the string "1" or "0".
        SetConfigSetting("POSASLEFT", IIf(chkLeftPos.Checked, "1", "0"))

    End Sub

    Private Sub chkLog_CheckedChanged(sender As Object, e As EventArgs) Handles chkLog.CheckedChanged

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Because this call is in Finally, the base form is still disposed even if disposing
            ' the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
