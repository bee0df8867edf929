''' <summary>
''' Checks that the console form saves its settings as the user edits them and reads them back into
''' a second form, and that missing or too-low values fall back to defaults. Each test starts from
''' Fresh, so a second form in the same test sees only what the first one saved. The last test
''' covers how the maximise, restore and close buttons change the border, docking and captions.
''' </summary>
Public Class WindowTests

    <Fact>
    Public Sub SettingsAreSavedAndReadBackNextStart()
        Dim sDir As String = Fresh()
        Using f As New frmMain
            f.Show()
            ClickOn(f.panelToggleSettings)
            Assert.True(f.panelSettings.Visible)
            ' Text boxes save when they lose focus, so Type sets the text and then raises
            ' LostFocus.
            Type(f.txtXML, sDir & "/out/feed.xml")
            Type(f.txtCSV, "/csv")
            Type(f.txtInterval, "3")
            Type(f.TxtTimeOutAlert, "7")
            Type(f.txtInstantHistory, "9")
            Type(f.txtImages, "/img")
            Type(f.txtMST, "/mst.xml")
            Type(f.txtMSTinterval, "4")
            f.txtSKY.Text = "/sky.xml"
            Type(f.txtSKYinterval, "6")
            Type(f.txtHistoryDevice, "2")
            f.txtWCYfolderFB.Text = "/fb"
            ' The two WCY folder boxes save on Leave instead, so that event is raised here.
            Raise(f.txtWCYfolderFB, "OnLeave", EventArgs.Empty)
            f.txtWCYfolderLR.Text = "/lr"
            Raise(f.txtWCYfolderLR, "OnLeave", EventArgs.Empty)
            f.chkLeftPos.Checked = True
            f.chkCellImages.Checked = True
            ' After the restart, index 3 shows as "(4 Devices)" and holes index 2 shows as "3".
            f.cboDevices.SelectedIndex = 3
            f.cboHoles.SelectedIndex = 2
        End Using
        Using f As New frmMain
            f.Show()
            Assert.Equal({sDir & "/out/feed.xml", "/csv", "3", "7", "9", "/img", "/mst.xml", "4", "/sky.xml", "6", "2", "/fb", "/lr"},
                         {f.txtXML, f.txtCSV, f.txtInterval, f.TxtTimeOutAlert, f.txtInstantHistory, f.txtImages, f.txtMST, f.txtMSTinterval,
                          f.txtSKY, f.txtSKYinterval, f.txtHistoryDevice, f.txtWCYfolderFB, f.txtWCYfolderLR}.Select(Function(c) c.Text))
            Assert.True(f.chkLeftPos.Checked AndAlso f.chkCellImages.Checked)
            Assert.Equal("(4 Devices)", f.cboDevices.Text)
            Assert.Equal("3", f.cboHoles.Text)
            ' The label takes its minutes from the instant history interval, 9 here.
            Assert.Equal("Gen 9min History", f.Label16.Text)
            ' DailyLogs is created in the folder of the feed file.
            Assert.True(Directory.Exists(sDir & "/out/DailyLogs"))
        End Using
    End Sub

    <Fact>
    Public Sub BlankOrLowSettingsFallBack()
        ' WINDXML names a folder, TIMEOUTALERT is zero and the history interval is negative.
        Dim sDir As String = Fresh("WINDXML=$D/feeds", "TIMEOUTALERT=0", "INSTANTHISTORYINTERVAL=-1")
        Using f As New frmMain
            f.Show()
            ' A folder path gets the feed file name added after a backslash.
            Assert.Equal(sDir & "/feeds\PinPoint-Wind.xml", f.txtXML.Text)
            ' Zero and negative values fall back to 10 and 5, and an unset interval becomes 1.
            Assert.Equal("10", f.TxtTimeOutAlert.Text)
            Assert.Equal("5", f.txtInstantHistory.Text)
            Assert.Equal("1", f.txtInterval.Text)
            Assert.True(Directory.Exists(sDir & "/feeds/DailyLogs"))
        End Using
    End Sub

    <Fact>
    Public Sub MaximisingAndTheControlButtons()
        Fresh()
        ' Mono under X reports a shown window as Normal even when it is maximised or minimised, so
        ' the maximise is made before the window has a handle, and the resize raised as it would be.
        Using f As New frmMain
            f.WindowState = FormWindowState.Maximized
            Raise(f, "OnResize", EventArgs.Empty)
            ' A maximised window drops its border.
            Assert.Equal(FormBorderStyle.None, f.FormBorderStyle)
        End Using
        Using f As New frmMain
            f.Show()
            f.FormBorderStyle = FormBorderStyle.None
            ' Restore gives a normal, sizable window and hides the control panel.
            ClickOn(f.btnNormal)
            Assert.Equal(FormWindowState.Normal, f.WindowState)
            Assert.Equal(FormBorderStyle.Sizable, f.FormBorderStyle)
            Assert.False(f.panelControl.Visible)
            ' The max button toggles the main panel between filling the form and being undocked,
            ' and flips its caption between v and ^.
            ClickOn(f.btnMax)
            Assert.Equal(DockStyle.Fill, f.panelMain.Dock)
            Assert.Equal("v", f.btnMax.Text)
            ClickOn(f.btnMax)
            Assert.Equal(DockStyle.None, f.panelMain.Dock)
            Assert.Equal("^", f.btnMax.Text)
            ' Close disposes of the form.
            ClickOn(f.btnClose)
            Assert.True(f.IsDisposed)
        End Using
    End Sub

End Class
