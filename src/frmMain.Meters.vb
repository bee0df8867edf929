' Runs the main window for twelve SingleMeter controls, each giving a latest speed and direction,
' and six hole controls. Load restores settings from the config store and lays the meters out in a
' four-by-three grid. It then gives each meter its number and a shared DailyLogs folder.
' StartListening starts the first N meters, where N is one more than cboDevices' index, and
' enables TimerXML. Each tick joins the active meters' XML and the active hole's XML into one
' document and writes it to as many as three files, each on its own counter. Meter status events
' are stored here and repainted on the next tick; ClosePorts stops the timer before stopping the
' meters.
Imports System.IO
Imports System.Net.Sockets
Imports System.Text
Imports KMT.NmeaGPS
Imports System.Drawing
Partial Public Class frmMain

    ''' <summary>
    ''' Ticks since the PinPoint file was last written; TimerXML_Tick resets it to 0 after each
    ''' write.
    ''' </summary>
    Dim _iTimeSinceRefresh As Integer = 0
    ''' <summary>
    ''' Stays Black until ConfigureWindDirectionButtons samples an arrow image. Black is the "not
    ''' set" marker, so a real black highlight cannot be stored.
    ''' </summary>
    Dim _colHighlightColor As Color = Color.Black
    ''' <summary>
    ''' Status colour per meter, indexed directly by the iBoat number from eStatusChange, so that
    ''' number must fall within 0 to 32; Load greys out entries 0 to 30.
    ''' </summary>
    Dim _colStatusLights(32) As Color
    ''' <summary>
    ''' Set by eStatusChange and cleared by TimerXML_Tick, so that several status changes between
    ''' ticks cause only one repaint of panelStatus.
    ''' </summary>
    Dim _bRefreshPanel As Boolean = False
    ''' <summary>
    ''' Selects which of HoleA to HoleF (1 to 6) RefreshXML puts into the XML; every other hole's
    ''' output is dropped.
    ''' </summary>
    Dim _iActiveHole As Integer = 1

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The device count is the combo index plus one, so no selection (-1) starts nothing. Index 3
    ''' gives four devices and starts meters 1 to 4. The timer is enabled only after the meters are
    ''' started, so the first refresh sees them running.
    ''' </summary>
    Private Sub StartListening()
        Dim iActiveDevices As Integer = 1 + cboDevices.SelectedIndex
        If 0 < iActiveDevices Then
            Me.SingleMeter1.Start()
        End If
        If 1 < iActiveDevices Then
            Me.SingleMeter2.Start()
        End If
        If 1 < iActiveDevices Then
            Me.SingleMeter2.Start()
        End If
        If 2 < iActiveDevices Then
            Me.SingleMeter3.Start()
        End If
        If 3 < iActiveDevices Then
            Me.SingleMeter4.Start()
        End If
        If 4 < iActiveDevices Then
            Me.SingleMeter5.Start()
        End If
        If 5 < iActiveDevices Then
            Me.SingleMeter6.Start()
        End If
        If 6 < iActiveDevices Then
            Me.SingleMeter7.Start()
        End If
        If 7 < iActiveDevices Then
            Me.SingleMeter8.Start()
        End If
        If 8 < iActiveDevices Then
            Me.SingleMeter9.Start()
        End If
        If 9 < iActiveDevices Then
            Me.SingleMeter10.Start()
        End If
        If 10 < iActiveDevices Then
            Me.SingleMeter11.Start()
        End If
        If 11 < iActiveDevices Then
            Me.SingleMeter12.Start()
        End If
        Me.TimerXML.Enabled = True
    End Sub
    ''' <summary>
    ''' Clicking the home panel is how listening starts; nothing in Load starts the meters.
    ''' </summary>
    Private Sub panelHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles panelHome.Click
        StartListening()
    End Sub

    ''' <summary>
    ''' Stops the timer and all meters before the form goes away, so no tick runs against meters
    ''' that are shutting down.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClosePorts()
    End Sub

    ''' <summary>
    ''' Maps a 1-based meter number to that meter's latest speed. iMeter has no declared type, so
    ''' the comparisons are late-bound. A number outside 1 to 12 matches no branch, and the function
    ''' then returns the Double default, 0.
    ''' </summary>
    Private Function GetActiveWindSpeed(ByVal iMeter) As Double
        If iMeter = 1 Then Return SingleMeter1.getLatestSpeed
        If iMeter = 2 Then Return SingleMeter2.getLatestSpeed
        If iMeter = 3 Then Return SingleMeter3.getLatestSpeed
        If iMeter = 4 Then Return SingleMeter4.getLatestSpeed
        If iMeter = 5 Then Return SingleMeter5.getLatestSpeed
        If iMeter = 6 Then Return SingleMeter6.getLatestSpeed
        If iMeter = 7 Then Return SingleMeter7.getLatestSpeed
        If iMeter = 8 Then Return SingleMeter8.getLatestSpeed
        If iMeter = 9 Then Return SingleMeter9.getLatestSpeed
        If iMeter = 10 Then Return SingleMeter10.getLatestSpeed
        If iMeter = 11 Then Return SingleMeter11.getLatestSpeed
        If iMeter = 12 Then Return SingleMeter12.getLatestSpeed
    End Function
    ''' <summary>
    ''' Same mapping as GetActiveWindSpeed, but for the latest direction; numbers outside 1 to 12
    ''' give 0.
    ''' </summary>
    Private Function GetActiveWindDir(ByVal iMeter) As Double
        If iMeter = 1 Then Return SingleMeter1.getLatestDir
        If iMeter = 2 Then Return SingleMeter2.getLatestDir
        If iMeter = 3 Then Return SingleMeter3.getLatestDir
        If iMeter = 4 Then Return SingleMeter4.getLatestDir
        If iMeter = 5 Then Return SingleMeter5.getLatestDir
        If iMeter = 6 Then Return SingleMeter6.getLatestDir
        If iMeter = 7 Then Return SingleMeter7.getLatestDir
        If iMeter = 8 Then Return SingleMeter8.getLatestDir
        If iMeter = 9 Then Return SingleMeter9.getLatestDir
        If iMeter = 10 Then Return SingleMeter10.getLatestDir
        If iMeter = 11 Then Return SingleMeter11.getLatestDir
        If iMeter = 12 Then Return SingleMeter12.getLatestDir
    End Function


    ''' <summary>
    ''' The form starts in normal, bordered mode with the custom window controls hidden;
    ''' frmMain_Resize switches to the borderless layout only when the window is maximised.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Normal
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        Me.panelControl.Visible = False

        Me.txtCSV.Text = kmtUtils.GetConfigSetting("WINDCSV")
        ' A blank setting falls back to the drive root, so the path boxes are never empty.
        If Me.txtCSV.Text = "" Then Me.txtCSV.Text = "c:"
        Me.txtXML.Text = kmtUtils.GetConfigSetting("WINDXML")
        If Me.txtXML.Text = "" Then Me.txtXML.Text = "c:"
        Me.txtMST.Text = kmtUtils.GetConfigSetting("WINDMSTXML")
        txtMSTinterval.Text = kmtUtils.GetConfigSetting("WINDMSTXMLINTERVAL")

        Me.txtSKY.Text = kmtUtils.GetConfigSetting("WINDSKYXML")
        txtSKYinterval.Text = kmtUtils.GetConfigSetting("WINDSKYXMLINTERVAL")

        txtImages.Text = kmtUtils.GetConfigSetting("IMAGEFOLDER")
        If txtImages.Text = "" Then txtImages.Text = "c:\images"


        TxtTimeOutAlert.Text = kmtUtils.GetConfigSetting("TIMEOUTALERT")
        ' Values below 1 are replaced with defaults: 10 for the time-out alert and 5 minutes for
        ' instant history.
        If kmtUtils.ToInt(TxtTimeOutAlert.Text) < 1 Then TxtTimeOutAlert.Text = 10

        txtInstantHistory.Text = kmtUtils.GetConfigSetting("INSTANTHISTORYINTERVAL")
        If kmtUtils.ToInt(txtInstantHistory.Text) < 1 Then txtInstantHistory.Text = 5

        Me.Label16.Text = "Gen " & txtInstantHistory.Text & "min History"

        If kmtUtils.GetConfigSetting("CHKCELLIMAGES") = "1" Then chkCellImages.Checked = True

        ' Setting the index raises cboDevices_SelectedIndexChanged, which writes the value back
        ' and calls ShowDevices, so meter visibility matches the saved count from start-up.
        Me.cboDevices.SelectedIndex = kmtUtils.ToInt(kmtUtils.GetConfigSetting("DEVICESCHKCELLIMAGES"))

        cboHoles.SelectedIndex = kmtUtils.ToInt(kmtUtils.GetConfigSetting("HOLESTOMONITOR"))
        Me.txtHistoryDevice.Text = kmtUtils.GetConfigSetting("HISTORYDEVICE")
        If Me.txtHistoryDevice.Text = "" Then Me.txtHistoryDevice.Text = "1"

        ' A path with no dot anywhere is treated as a folder, and the default file name is
        ' appended. For example, "d:\wind" becomes "d:\wind\PinPoint-Wind.xml" and d:\wind is
        ' created. A folder name containing a dot is taken as a file path and left as it is.
        If Not Me.txtXML.Text.Contains(".") Then Me.txtXML.Text = Me.txtXML.Text & "\PinPoint-Wind.xml"
        Directory.CreateDirectory(Path.GetDirectoryName(Me.txtXML.Text))

        Me.txtInterval.Text = kmtUtils.GetConfigSetting("INTERVAL")
        If Me.txtInterval.Text = "" Then Me.txtInterval.Text = "1"

        Dim iActiveHole As Integer = kmtUtils.ToInt(kmtUtils.GetConfigSetting("ACTIVEHOLE"))
        ' A stored 0 is read as hole 1, so ActivateHole always gets a number of 1 or more.
        If iActiveHole = 0 Then iActiveHole = 1

        txtWCYfolderFB.Text = kmtUtils.GetConfigSetting("WCFFB")
        txtWCYfolderLR.Text = kmtUtils.GetConfigSetting("WCFLR")

        If (kmtUtils.GetConfigSetting("POSASLEFT") = "1") Then
            Me.chkLeftPos.Checked = True
        End If

        ActivateHole(iActiveHole)

        ' The other eleven meters copy SingleMeter1's size, so moving or resizing SingleMeter1 in
        ' the designer repositions the whole grid.
        SingleMeter2.Size = SingleMeter1.Size
        SingleMeter3.Size = SingleMeter1.Size
        SingleMeter4.Size = SingleMeter1.Size
        SingleMeter5.Size = SingleMeter1.Size
        SingleMeter6.Size = SingleMeter1.Size
        SingleMeter7.Size = SingleMeter1.Size
        SingleMeter8.Size = SingleMeter1.Size
        SingleMeter9.Size = SingleMeter1.Size
        SingleMeter10.Size = SingleMeter1.Size
        SingleMeter11.Size = SingleMeter1.Size
        SingleMeter12.Size = SingleMeter1.Size

        ' Columns are 16 pixels apart. With meter 1 at Left 10 and Width 200, meters 2 to 4 sit at
        ' 226, 442 and 658. Meters 5 to 8 and 9 to 12 reuse those four lefts.
        SingleMeter2.Left = SingleMeter1.Left + SingleMeter1.Width + 16
        SingleMeter3.Left = SingleMeter2.Left + SingleMeter1.Width + 16
        SingleMeter4.Left = SingleMeter3.Left + SingleMeter1.Width + 16
        SingleMeter5.Left = SingleMeter1.Left
        SingleMeter6.Left = SingleMeter2.Left
        SingleMeter7.Left = SingleMeter3.Left
        SingleMeter8.Left = SingleMeter4.Left
        SingleMeter9.Left = SingleMeter1.Left
        SingleMeter10.Left = SingleMeter2.Left
        SingleMeter11.Left = SingleMeter3.Left
        SingleMeter12.Left = SingleMeter4.Left

        ' Rows are 10 pixels apart: meters 5 to 8 sit one meter height plus 10 below row 1, and
        ' meters 9 to 12 the same distance below row 2.
        SingleMeter5.Top = SingleMeter1.Top + SingleMeter1.Height + 10
        SingleMeter6.Top = SingleMeter5.Top
        SingleMeter7.Top = SingleMeter5.Top
        SingleMeter8.Top = SingleMeter5.Top
        SingleMeter9.Top = SingleMeter5.Top + SingleMeter5.Height + 10
        SingleMeter10.Top = SingleMeter9.Top
        SingleMeter11.Top = SingleMeter9.Top
        SingleMeter12.Top = SingleMeter9.Top

        ' Daily logs go in a DailyLogs subfolder beside the PinPoint XML file. GenerateHistory and
        ' GenerateInstantHistory pass the parent folder itself.
        Dim sLogFolderName As String = Path.GetDirectoryName(Me.txtXML.Text) & "\DailyLogs"

        ' Each meter gets its 1-based number, the same number GetActiveWindSpeed and
        ' GetActiveWindDir use to look it up.
        SingleMeter1.myInit(1, sLogFolderName)
        SingleMeter2.myInit(2, sLogFolderName)
        SingleMeter3.myInit(3, sLogFolderName)
        SingleMeter4.myInit(4, sLogFolderName)
        SingleMeter5.myInit(5, sLogFolderName)
        SingleMeter6.myInit(6, sLogFolderName)
        SingleMeter7.myInit(7, sLogFolderName)
        SingleMeter8.myInit(8, sLogFolderName)
        SingleMeter9.myInit(9, sLogFolderName)
        SingleMeter10.myInit(10, sLogFolderName)
        SingleMeter11.myInit(11, sLogFolderName)
        SingleMeter12.myInit(12, sLogFolderName)

        ' The history date defaults to today; both history generators read this box as it stands
        ' when they run.
        Me.txtHistoryDate.Text = kmtUtils.ShortReadableDate(System.DateTime.Now)


        Me.chkLog.Checked = True ' default
        Dim sAppName As String = "v" & kmtUtils.GetAppVer()
        Me.Text = Me.Text & " " & sAppName


        Me.panelHoles.Dock = DockStyle.Fill


        ' Every light starts grey until its meter reports a status through eStatusChange.
        For s As Integer = 0 To 30
            _colStatusLights(s) = Color.LightGray
        Next


    End Sub

    ''' <summary>
    ''' The same list goes to all twelve meters, including those beyond the active count set in
    ''' cboDevices.
    ''' </summary>
    Private Sub eNewTCPreadings(ByVal sEntries As System.Collections.Generic.List(Of String))

        SingleMeter1.TCPupdate(sEntries)
        SingleMeter2.TCPupdate(sEntries)
        SingleMeter3.TCPupdate(sEntries)
        SingleMeter4.TCPupdate(sEntries)
        SingleMeter5.TCPupdate(sEntries)
        SingleMeter6.TCPupdate(sEntries)
        SingleMeter7.TCPupdate(sEntries)
        SingleMeter8.TCPupdate(sEntries)
        SingleMeter9.TCPupdate(sEntries)
        SingleMeter10.TCPupdate(sEntries)
        SingleMeter11.TCPupdate(sEntries)
        SingleMeter12.TCPupdate(sEntries)

    End Sub

    ''' <summary>
    ''' Button height divides panelMain's height into 18 rows with 2 pixels between them. A height
    ''' of 400 gives CInt(396/18 - 2) = 20, so the row pitch is 22. The number at the end of a
    ''' button's name sets its row and caption: btnDirection5 has offset 4, Top 2 + 22*4 = 90,
    ''' caption "80" and image resources\Arrow0080.jpg. Buttons whose image file is missing keep
    ''' their text only.
    ''' </summary>
    Private Sub ConfigureWindDirectionButtons()

        Dim iBtnHeight As Integer = CInt(((panelMain.Height - 4) / 18) - 2)

        Me.btnDirection1.Top = 2

        For Each CTRL As Control In Me.panelHoles.Controls

            If CTRL.Name.StartsWith("btnDirection") Then

                CTRL.Left = btnDirection1.Left
                Dim iOffset As Integer = kmtUtils.ToInt(CTRL.Name.Replace("btnDirection", "")) - 1
                CTRL.Height = iBtnHeight
                CTRL.Top = Me.btnDirection1.Top + ((iBtnHeight + 2) * iOffset)
                CTRL.Text = (iOffset * 20).ToString

                Dim sImgFile As String = kmtUtils.getAppPath() & "\resources\Arrow" & (iOffset * 20).ToString("0000") & ".jpg"
                If File.Exists(sImgFile) Then
                    Dim button As Button = CTRL
                    Dim pic As Bitmap = New Bitmap(sImgFile)
                    button.Image = pic
                    ' Black means "not sampled yet", so only the first arrow image loaded (in
                    ' panelHoles.Controls order) sets the highlight colour from its top-left
                    ' pixel.
                    If Me._colHighlightColor = Color.Black Then
                        Me._colHighlightColor = pic.GetPixel(0, 0)
                    End If

                End If

            End If

        Next
        ' The six hole controls form a three-by-two grid to the right of the button column, 4
        ' pixels apart. Every hole takes HoleA's current width and height, which this method does
        ' not change.
        Me.HoleA.Left = Me.btnDirection1.Left + Me.btnDirection1.Width + 4
        Me.HoleA.Top = Me.btnDirection1.Top
        Me.HoleB.Left = Me.HoleA.Left + Me.HoleA.Width + 4
        Me.HoleB.Width = Me.HoleA.Width
        Me.HoleB.Top = Me.HoleA.Top
        Me.HoleB.Height = Me.HoleA.Height

        Me.HoleC.Left = Me.HoleB.Left + Me.HoleA.Width + 4
        Me.HoleC.Width = Me.HoleA.Width
        Me.HoleC.Top = Me.HoleA.Top
        Me.HoleC.Height = Me.HoleA.Height

        Me.HoleD.Left = Me.HoleA.Left
        Me.HoleD.Width = Me.HoleA.Width
        Me.HoleD.Top = Me.HoleA.Top + Me.HoleA.Height + 4
        Me.HoleD.Height = Me.HoleA.Height

        Me.HoleE.Left = Me.HoleB.Left
        Me.HoleE.Width = Me.HoleA.Width
        Me.HoleE.Top = Me.HoleD.Top
        Me.HoleE.Height = Me.HoleA.Height


        Me.HoleF.Left = Me.HoleC.Left
        Me.HoleF.Width = Me.HoleA.Width
        Me.HoleF.Top = Me.HoleD.Top
        Me.HoleF.Height = Me.HoleA.Height


    End Sub

    ''' <summary>
    ''' Undoes any highlight by giving every direction button the panel's own background again.
    ''' </summary>
    Private Sub ResetWindSelectionHighlight()

        For Each CTRL As Control In Me.panelHoles.Controls

            If CTRL.Name.StartsWith("btnDirection") Then
                CTRL.BackColor = Me.panelHoles.BackColor
            End If
        Next

    End Sub
    Private Sub btnClose_Click(sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reverses what frmMain_Resize does on maximise: restores the border and hides the custom
    ''' window-control panel.
    ''' </summary>
    Private Sub btnNormal_Click(ByVal sender As Object, e As EventArgs) Handles btnNormal.Click
        Me.WindowState = FormWindowState.Normal
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        Me.panelControl.Visible = False
    End Sub

    Private Sub btnMin_Click(ByVal sender As Object, e As EventArgs) Handles btnMin.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub btnMax_Click(ByVal sender As Object, e As EventArgs) Handles btnMax.Click
        ' The button's caption doubles as the toggle state. "^" means panelMain is docked and may
        ' be expanded to fill the form; "v" means it is expanded and the next click restores the
        ' fixed placement.
        If Me.btnMax.Text = "^" Then
            Me.panelMain.Dock = DockStyle.Fill
            Me.panelMain.BringToFront()
            Me.btnMax.Text = "v"
        Else
            Me.panelMain.Dock = DockStyle.None
            Me.panelMain.Left = 0
            Me.panelMain.Width = Me.panelMain.Parent.Width
            ' Places the panel as far below lblCompany as the label sits below the top (twice its
            ' Top plus its height). The panel then stretches down to 10 pixels above panelHome.
            Me.panelMain.Top = (Me.lblCompany.Top * 2) + Me.lblCompany.Height
            Me.panelMain.Height = (Me.panelHome.Top - Me.panelMain.Top) - 10
            Me.btnMax.Text = "^"
        End If
        ' Keeps the toggle button above panelMain, which was just brought to the front when
        ' expanded.
        Me.btnMax.BringToFront()
    End Sub

    Private Sub frmMain_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Maximising hides the border and shows panelControl, whose buttons replace the system
        ' caption buttons while the border is gone.
        If Me.WindowState = FormWindowState.Maximized Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            Me.panelControl.Visible = True
            Me.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Path settings are saved when the box loses focus, not on each keystroke.
    ''' </summary>
    Private Sub txtXML_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtXML.LostFocus
        kmtUtils.SetConfigSetting("WINDXML", txtXML.Text)
    End Sub

    Private Sub txtCSV_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCSV.LostFocus
        kmtUtils.SetConfigSetting("WINDCSV", txtCSV.Text)
    End Sub


    Private Sub RefreshXML(ByVal iFormat As Integer)

        ' iFormat - 1 = PinPoint - 2 = Mast Wind - 3 = Sky Hawg

        Dim iActiveDevices As Integer = 1 + cboDevices.SelectedIndex
        ' Output has a PINPOINT root holding, in order, one fragment from each active meter and
        ' then one hole fragment. Meter fragments depend on iFormat, but hole fragments do not.
        Dim sXMLstream As String = "<?xml version=""1.0"" encoding=""UTF-8""?>" & Environment.NewLine
        sXMLstream &= "<PINPOINT>" & Environment.NewLine
        If 0 < iActiveDevices Then
            sXMLstream &= SingleMeter1.GetXML(iFormat)
        End If
        If 1 < iActiveDevices Then
            sXMLstream &= SingleMeter2.GetXML(iFormat)
        End If
        If 2 < iActiveDevices Then
            sXMLstream &= SingleMeter3.GetXML(iFormat)
        End If
        If 3 < iActiveDevices Then
            sXMLstream &= SingleMeter4.GetXML(iFormat)
        End If
        If 4 < iActiveDevices Then
            sXMLstream &= SingleMeter5.GetXML(iFormat)
        End If
        If 5 < iActiveDevices Then
            sXMLstream &= SingleMeter6.GetXML(iFormat)
        End If
        If 6 < iActiveDevices Then
            sXMLstream &= SingleMeter7.GetXML(iFormat)
        End If
        If 7 < iActiveDevices Then
            sXMLstream &= SingleMeter8.GetXML(iFormat)
        End If
        If 8 < iActiveDevices Then
            sXMLstream &= SingleMeter9.GetXML(iFormat)
        End If
        If 9 < iActiveDevices Then
            sXMLstream &= SingleMeter10.GetXML(iFormat)
        End If
        If 10 < iActiveDevices Then
            sXMLstream &= SingleMeter11.GetXML(iFormat)
        End If
        If 11 < iActiveDevices Then
            sXMLstream &= SingleMeter12.GetXML(iFormat)
        End If
        ' Every hole's GetXML is called on each refresh, but only the result from the hole
        ' matching _iActiveHole is appended. If _iActiveHole is outside 1 to 6, no hole fragment
        ' is written.
        If _iActiveHole = 1 Then
            sXMLstream &= HoleA.GetXML()
        Else
            HoleA.GetXML()
        End If
        If _iActiveHole = 2 Then
            sXMLstream &= HoleB.GetXML()
        Else
            HoleB.GetXML()
        End If
        If _iActiveHole = 3 Then
            sXMLstream &= HoleC.GetXML()
        Else
            HoleC.GetXML()
        End If
        If _iActiveHole = 4 Then
            sXMLstream &= HoleD.GetXML()
        Else
            HoleD.GetXML()
        End If
        If _iActiveHole = 5 Then
            sXMLstream &= HoleE.GetXML()
        Else
            HoleE.GetXML()
        End If
        If _iActiveHole = 6 Then
            sXMLstream &= HoleF.GetXML()
        Else
            HoleF.GetXML()
        End If
        sXMLstream &= "</PINPOINT>" & Environment.NewLine

        ' With logging off, the document is still built but no file is written and the status
        ' labels are left unchanged.
        If Not Me.chkLog.Checked Then Exit Sub

        ' Each format has its own target path and status label. The label shows "OK" or "failed"
        ' from the Boolean returned by RetriedWriteCompleteFile.
        If iFormat = 1 Then
            If kmtUtils.RetriedWriteCompleteFile(Me.txtXML.Text, sXMLstream) = True Then
                Me.lblUpdated.Text = "OK"
            Else
                Me.lblUpdated.Text = "failed"
            End If
            Me.lblUpdated.Visible = True
        ElseIf iFormat = 2 Then
            If kmtUtils.RetriedWriteCompleteFile(Me.txtMST.Text, sXMLstream) = True Then
                Me.lblMSTupdated.Text = "OK"
            Else
                Me.lblMSTupdated.Text = "failed"
            End If
            Me.lblMSTupdated.Visible = True
        ElseIf iFormat = 3 Then
            If kmtUtils.RetriedWriteCompleteFile(Me.txtSKY.Text, sXMLstream) = True Then
                Me.lblSKYupdated.Text = "OK"
            Else
                Me.lblSKYupdated.Text = "failed"
            End If
            Me.lblSKYupdated.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Drives all periodic output. The PinPoint file is written once the counter reaches twice the
    ''' txtInterval value. Mast and Sky files are written every second tick, and only when their
    ''' path box is not blank. Status-panel repaints are also batched here.
    ''' </summary>
    Private Sub TimerXML_Tick(sender As Object, e As EventArgs) Handles TimerXML.Tick

        _iTimeSinceRefresh += 1
        ' With txtInterval at "2", the file is written on every fourth tick. An interval that
        ' works out to 0 or less makes the file write on every tick. Between writes, the
        ' "OK"/"failed" label is hidden, so it shows for one tick after each write.
        If _iTimeSinceRefresh < (kmtUtils.ToInt(Me.txtInterval.Text) * 2) Then
            If lblUpdated.Visible Then lblUpdated.Visible = False
        Else
            RefreshXML(1)
            _iTimeSinceRefresh = 0
        End If


        _iQuickTimeSinceRefresh += 1
        If (_iQuickTimeSinceRefresh < 2) Then
            If lblMSTupdated.Visible Then lblMSTupdated.Visible = False
            If lblSKYupdated.Visible Then lblSKYupdated.Visible = False
        Else
            If txtMST.Text <> "" Then
                RefreshXML(2)
            End If
            If txtSKY.Text <> "" Then
                RefreshXML(3)
            End If
            _iQuickTimeSinceRefresh = 0
        End If


        ' Consumes the flag set by eStatusChange, so panelStatus repaints at most once per tick
        ' however many meters changed status.
        If _bRefreshPanel Then
            panelStatus.Refresh()
            _bRefreshPanel = False
        End If


    End Sub

    Private Sub SingleBoat2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' The timer is disabled first so that no refresh builds XML while meters are stopping. All
    ''' twelve meters are stopped, however many were started.
    ''' </summary>
    Private Sub ClosePorts()
        Me.TimerXML.Enabled = False
        SingleMeter1.myStop()
        SingleMeter2.myStop()
        SingleMeter3.myStop()
        SingleMeter4.myStop()
        SingleMeter5.myStop()
        SingleMeter6.myStop()
        SingleMeter7.myStop()
        SingleMeter8.myStop()
        SingleMeter9.myStop()
        SingleMeter10.myStop()
        SingleMeter11.myStop()
        SingleMeter12.myStop()
    End Sub
    Private Sub panelStop_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles panelStop.MouseClick
        ClosePorts()
    End Sub

    Private Sub panelStop_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panelStop.Paint

    End Sub

    Private Sub panelMain_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panelMain.Paint


    End Sub

    Private Sub txtCSV_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCSV.TextChanged

    End Sub

    Private Sub txtInterval_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInterval.LostFocus
        kmtUtils.SetConfigSetting("INTERVAL", txtInterval.Text)
    End Sub

    Private Sub txtInterval_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInterval.TextChanged

    End Sub

    Private Sub SingleBoat1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub txtHistoryDevice_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHistoryDevice.LostFocus
        kmtUtils.SetConfigSetting("HISTORYDEVICE", txtHistoryDevice.Text)
    End Sub

    Private Sub txtHistoryDevice_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHistoryDevice.TextChanged

    End Sub

    ''' <summary>
    ''' Each active meter is given the XML file's folder, the date typed in txtHistoryDate and the
    ''' shared sResults string. That string is shown in a message box afterwards when bWithMsg is
    ''' True.
    ''' </summary>
    Private Sub GenerateHistory(ByVal bWithMsg As Boolean)

        Dim sFolder As String = Path.GetDirectoryName(Me.txtXML.Text)

        Dim sResults As String = ""
        Dim iOffset As Integer = 0
        Dim iActiveDevices As Integer = 1 + cboDevices.SelectedIndex

        If 0 < iActiveDevices Then
            SingleMeter1.GenHistory(sFolder, Me.txtHistoryDate.Text, sResults)
        End If
        If 1 < iActiveDevices Then
            SingleMeter2.GenHistory(sFolder, Me.txtHistoryDate.Text, sResults)
        End If
        If 2 < iActiveDevices Then
            SingleMeter3.GenHistory(sFolder, Me.txtHistoryDate.Text, sResults)
        End If
        If 3 < iActiveDevices Then
            SingleMeter4.GenHistory(sFolder, Me.txtHistoryDate.Text, sResults)
        End If
        If 4 < iActiveDevices Then
            SingleMeter5.GenHistory(sFolder, Me.txtHistoryDate.Text, sResults)
        End If
        If 5 < iActiveDevices Then
            SingleMeter6.GenHistory(sFolder, Me.txtHistoryDate.Text, sResults)
        End If
        If 6 < iActiveDevices Then
            SingleMeter7.GenHistory(sFolder, Me.txtHistoryDate.Text, sResults)
        End If
        If 7 < iActiveDevices Then
            SingleMeter8.GenHistory(sFolder, Me.txtHistoryDate.Text, sResults)
        End If
        If 8 < iActiveDevices Then
            SingleMeter9.GenHistory(sFolder, Me.txtHistoryDate.Text, sResults)
        End If
        If 9 < iActiveDevices Then
            SingleMeter10.GenHistory(sFolder, Me.txtHistoryDate.Text, sResults)
        End If
        If 10 < iActiveDevices Then
            SingleMeter11.GenHistory(sFolder, Me.txtHistoryDate.Text, sResults)
        End If
        If 11 < iActiveDevices Then
            SingleMeter12.GenHistory(sFolder, Me.txtHistoryDate.Text, sResults)
        End If
        If bWithMsg Then
            MessageBox.Show(sResults, "Hourly History")
        End If

    End Sub

    ''' <summary>
    ''' Works like GenerateHistory but also passes the minute span from txtInstantHistory. Load only
    ''' checks that value at start-up, so a later edit is used exactly as typed.
    ''' </summary>
    Private Sub GenerateInstantHistory(ByVal bWithMsg As Boolean)

        Dim sFolder As String = Path.GetDirectoryName(Me.txtXML.Text)

        Dim sResults As String = ""
        Dim iOffset As Integer = 0
        Dim iMinutes As Integer = kmtUtils.ToInt(Me.txtInstantHistory.Text)

        Dim iActiveDevices As Integer = 1 + cboDevices.SelectedIndex
        If 0 < iActiveDevices Then
            SingleMeter1.GenInstantHistory(sFolder, Me.txtHistoryDate.Text, iMinutes, sResults)
        End If
        If 1 < iActiveDevices Then
            SingleMeter2.GenInstantHistory(sFolder, Me.txtHistoryDate.Text, iMinutes, sResults)
        End If
        If 2 < iActiveDevices Then
            SingleMeter3.GenInstantHistory(sFolder, Me.txtHistoryDate.Text, iMinutes, sResults)
        End If
        If 3 < iActiveDevices Then
            SingleMeter4.GenInstantHistory(sFolder, Me.txtHistoryDate.Text, iMinutes, sResults)
        End If
        If 4 < iActiveDevices Then
            SingleMeter5.GenInstantHistory(sFolder, Me.txtHistoryDate.Text, iMinutes, sResults)
        End If
        If 5 < iActiveDevices Then
            SingleMeter6.GenInstantHistory(sFolder, Me.txtHistoryDate.Text, iMinutes, sResults)
        End If
        If 6 < iActiveDevices Then
            SingleMeter7.GenInstantHistory(sFolder, Me.txtHistoryDate.Text, iMinutes, sResults)
        End If
        If 7 < iActiveDevices Then
            SingleMeter8.GenInstantHistory(sFolder, Me.txtHistoryDate.Text, iMinutes, sResults)
        End If
        If 8 < iActiveDevices Then
            SingleMeter9.GenInstantHistory(sFolder, Me.txtHistoryDate.Text, iMinutes, sResults)
        End If
        If 9 < iActiveDevices Then
            SingleMeter10.GenInstantHistory(sFolder, Me.txtHistoryDate.Text, iMinutes, sResults)
        End If
        If 10 < iActiveDevices Then
            SingleMeter11.GenInstantHistory(sFolder, Me.txtHistoryDate.Text, iMinutes, sResults)
        End If
        If 11 < iActiveDevices Then
            SingleMeter12.GenInstantHistory(sFolder, Me.txtHistoryDate.Text, iMinutes, sResults)
        End If
        If bWithMsg Then
            MessageBox.Show(sResults, "Instananteous History")
        End If

    End Sub
    ''' <summary>
    ''' Both this label and panelGen run the hourly history with a result message.
    ''' </summary>
    Private Sub Label8_Click(sender As System.Object, ByVal e As System.EventArgs) Handles Label8.Click

        GenerateHistory(True)

    End Sub

    Private Sub panelGen_Click(sender As Object, e As System.EventArgs) Handles panelGen.Click

        GenerateHistory(True)

    End Sub


    ''' <summary>
    ''' One handler serves all twelve meters. It fills the ByRef speed and bearing from the latest
    ''' readings of the meter numbered iBoat, so a meter number outside 1 to 12 receives 0 for both.
    ''' </summary>
    Private Sub SingleMeter1_eRequestBackupSource(ByVal iBoat As Integer, ByRef dBrg As Double, ByRef dSpd As Double) Handles SingleMeter1.eRequestBackupSource, SingleMeter2.eRequestBackupSource, SingleMeter3.eRequestBackupSource, _
                                       SingleMeter4.eRequestBackupSource, SingleMeter5.eRequestBackupSource, SingleMeter6.eRequestBackupSource, SingleMeter7.eRequestBackupSource, SingleMeter8.eRequestBackupSource, _
                                       SingleMeter9.eRequestBackupSource, SingleMeter10.eRequestBackupSource, SingleMeter11.eRequestBackupSource, SingleMeter12.eRequestBackupSource

        dSpd = GetActiveWindSpeed(iBoat)
        dBrg = GetActiveWindDir(iBoat)

    End Sub

    ''' <summary>
    ''' Shared by all twelve meters. It only records the colour and raises the flag; the repaint
    ''' waits for the next TimerXML tick rather than running inside the meter's event.
    ''' </summary>
    Private Sub SingleMeter1_eStatusChange(ByVal iBoat As Integer, ByVal c As System.Drawing.Color) Handles SingleMeter1.eStatusChange, SingleMeter2.eStatusChange, SingleMeter3.eStatusChange, _
                                      SingleMeter4.eStatusChange, SingleMeter5.eStatusChange, SingleMeter6.eStatusChange, SingleMeter7.eStatusChange, SingleMeter8.eStatusChange, _
                                      SingleMeter9.eStatusChange, SingleMeter10.eStatusChange, SingleMeter11.eStatusChange, SingleMeter12.eStatusChange

        _colStatusLights(iBoat) = c
        Me._bRefreshPanel = True

    End Sub


    Private Sub SingleMeter1_Load(sender As Object, e As EventArgs) Handles SingleMeter1.Load

    End Sub


    Private Sub txtHoleOffset_TextChanged(sender As Object, e As EventArgs)

    End Sub


    Private Sub txtImages_LostFocus(sender As Object, e As EventArgs) Handles txtImages.LostFocus
        kmtUtils.SetConfigSetting("IMAGEFOLDER", txtImages.Text)
    End Sub

    Private Sub txtImages_TextChanged(sender As Object, e As EventArgs) Handles txtImages.TextChanged

    End Sub

    Private Sub chkCellImages_CheckedChanged(sender As Object, e As EventArgs) Handles chkCellImages.CheckedChanged
        ' Stored as "1" or "0"; Load checks only for "1", so any other stored value leaves the box
        ' unchecked.
        kmtUtils.SetConfigSetting("CHKCELLIMAGES", If(chkCellImages.Checked, "1", "0"))

    End Sub

    Private Sub panelHome_Paint(sender As Object, e As PaintEventArgs) Handles panelHome.Paint

    End Sub
    ''' <summary>
    ''' Shows meters 1 to iDevices and hides the rest; iDevices 5 shows meters 1 to 5. The integer 0
    ''' or 1 becomes False or True through implicit conversion.
    ''' </summary>
    Private Sub ShowDevices(ByVal iDevices As Integer)

        Me.SingleMeter1.Visible = If(iDevices < 1, 0, 1)
        Me.SingleMeter2.Visible = If(iDevices < 2, 0, 1)
        Me.SingleMeter3.Visible = If(iDevices < 3, 0, 1)
        Me.SingleMeter4.Visible = If(iDevices < 4, 0, 1)
        Me.SingleMeter5.Visible = If(iDevices < 5, 0, 1)
        Me.SingleMeter6.Visible = If(iDevices < 6, 0, 1)
        Me.SingleMeter7.Visible = If(iDevices < 7, 0, 1)
        Me.SingleMeter8.Visible = If(iDevices < 8, 0, 1)
        Me.SingleMeter9.Visible = If(iDevices < 9, 0, 1)
        Me.SingleMeter10.Visible = If(iDevices < 10, 0, 1)
        Me.SingleMeter11.Visible = If(iDevices < 11, 0, 1)
        Me.SingleMeter12.Visible = If(iDevices < 12, 0, 1)

    End Sub

    Private Sub cboDevices_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboDevices.SelectedIndexChanged

        ' An index of -1 means no selection; skipping it stops -1 being saved and keeps all meters
        ' from being hidden.
        If cboDevices.SelectedIndex < 0 Then Exit Sub

        ' The index is saved, not the count, and Load writes the same number straight back into
        ' SelectedIndex.
        kmtUtils.SetConfigSetting("DEVICESCHKCELLIMAGES", cboDevices.SelectedIndex)
        ShowDevices(1 + cboDevices.SelectedIndex)

    End Sub

    Private Sub panelToggleSettings_Click(sender As Object, e As EventArgs) Handles panelToggleSettings.Click
        ' The settings panel covers panelMain's area from its parent's top-left corner and is
        ' placed on top of the other controls.
        panelSettings.Size = panelMain.Size
        panelSettings.Location = New System.Drawing.Point(0, 0)
        panelSettings.BringToFront()
        panelSettings.Visible = True

    End Sub

    Private Sub panelToggleSettings_Paint(sender As Object, e As PaintEventArgs) Handles panelToggleSettings.Paint

    End Sub

    Private Sub panelGen_Paint(sender As Object, e As PaintEventArgs) Handles panelGen.Paint

    End Sub

    ''' <summary>
    ''' Interval settings are saved when focus leaves the box; TimerXML_Tick uses its own fixed
    ''' two-tick counter for the Mast and Sky files.
    ''' </summary>
    Private Sub txtMSTinterval_LostFocus(sender As Object, e As EventArgs) Handles txtMSTinterval.LostFocus
        kmtUtils.SetConfigSetting("WINDMSTXMLINTERVAL", txtMSTinterval.Text)
    End Sub

    Private Sub txtMSTinterval_TextChanged(sender As Object, e As EventArgs) Handles txtMSTinterval.TextChanged

    End Sub

    Private Sub txtSKYinterval_LostFocus(sender As Object, e As EventArgs) Handles txtSKYinterval.LostFocus
        kmtUtils.SetConfigSetting("WINDSKYXMLINTERVAL", txtSKYinterval.Text)
    End Sub
End Class
