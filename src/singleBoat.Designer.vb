<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class singleBoat
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblSpeed = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblAge = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TimerAgeCounter = New System.Windows.Forms.Timer(Me.components)
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.txtTeamName = New System.Windows.Forms.TextBox()
        Me.txtPort = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblDir = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lnkTest = New System.Windows.Forms.LinkLabel()
        Me.txtSpeedSuffix = New System.Windows.Forms.TextBox()
        Me.txtDirSuffix = New System.Windows.Forms.TextBox()
        Me.NMEA = New kmt.NmeaGPS()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.lblMaxSpd = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtMinSpeed = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtLocationDesc = New System.Windows.Forms.TextBox()
        Me.lblLocation = New System.Windows.Forms.Label()
        Me.TimerFlash = New System.Windows.Forms.Timer(Me.components)
        Me.lnkFallBack = New System.Windows.Forms.LinkLabel()
        Me.chkBackupEnabled = New System.Windows.Forms.CheckBox()
        Me.TimerBackupCalc = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'lblSpeed
        '
        Me.lblSpeed.AutoSize = True
        Me.lblSpeed.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpeed.ForeColor = System.Drawing.Color.White
        Me.lblSpeed.Location = New System.Drawing.Point(165, 111)
        Me.lblSpeed.Name = "lblSpeed"
        Me.lblSpeed.Size = New System.Drawing.Size(52, 18)
        Me.lblSpeed.TabIndex = 3
        Me.lblSpeed.Text = "<Spd>"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(6, 114)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 18)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Speed"
        '
        'lblAge
        '
        Me.lblAge.AutoSize = True
        Me.lblAge.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAge.ForeColor = System.Drawing.Color.White
        Me.lblAge.Location = New System.Drawing.Point(165, 87)
        Me.lblAge.Name = "lblAge"
        Me.lblAge.Size = New System.Drawing.Size(51, 18)
        Me.lblAge.TabIndex = 5
        Me.lblAge.Text = "<Age>"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(6, 88)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 18)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Data Age"
        '
        'TimerAgeCounter
        '
        Me.TimerAgeCounter.Interval = 1000
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(5, 10)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(53, 18)
        Me.lblTitle.TabIndex = 6
        Me.lblTitle.Text = "<Title>"
        '
        'txtTeamName
        '
        Me.txtTeamName.BackColor = System.Drawing.Color.DarkGray
        Me.txtTeamName.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTeamName.ForeColor = System.Drawing.Color.White
        Me.txtTeamName.Location = New System.Drawing.Point(170, 7)
        Me.txtTeamName.Name = "txtTeamName"
        Me.txtTeamName.Size = New System.Drawing.Size(145, 24)
        Me.txtTeamName.TabIndex = 13
        '
        'txtPort
        '
        Me.txtPort.BackColor = System.Drawing.Color.DarkGray
        Me.txtPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPort.ForeColor = System.Drawing.Color.White
        Me.txtPort.Location = New System.Drawing.Point(170, 61)
        Me.txtPort.Name = "txtPort"
        Me.txtPort.Size = New System.Drawing.Size(101, 24)
        Me.txtPort.TabIndex = 15
        Me.txtPort.Text = "0"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(6, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 18)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Com Port"
        '
        'lblDir
        '
        Me.lblDir.AutoSize = True
        Me.lblDir.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDir.ForeColor = System.Drawing.Color.White
        Me.lblDir.Location = New System.Drawing.Point(165, 138)
        Me.lblDir.Name = "lblDir"
        Me.lblDir.Size = New System.Drawing.Size(45, 18)
        Me.lblDir.TabIndex = 18
        Me.lblDir.Text = "<Dir>"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(6, 141)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 18)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Direction"
        '
        'lnkTest
        '
        Me.lnkTest.AutoSize = True
        Me.lnkTest.Location = New System.Drawing.Point(287, 68)
        Me.lnkTest.Name = "lnkTest"
        Me.lnkTest.Size = New System.Drawing.Size(28, 13)
        Me.lnkTest.TabIndex = 19
        Me.lnkTest.TabStop = True
        Me.lnkTest.Text = "Test"
        '
        'txtSpeedSuffix
        '
        Me.txtSpeedSuffix.BackColor = System.Drawing.Color.DarkGray
        Me.txtSpeedSuffix.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpeedSuffix.ForeColor = System.Drawing.Color.White
        Me.txtSpeedSuffix.Location = New System.Drawing.Point(244, 108)
        Me.txtSpeedSuffix.Name = "txtSpeedSuffix"
        Me.txtSpeedSuffix.Size = New System.Drawing.Size(81, 24)
        Me.txtSpeedSuffix.TabIndex = 20
        Me.txtSpeedSuffix.Text = "MPH"
        '
        'txtDirSuffix
        '
        Me.txtDirSuffix.BackColor = System.Drawing.Color.DarkGray
        Me.txtDirSuffix.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDirSuffix.ForeColor = System.Drawing.Color.White
        Me.txtDirSuffix.Location = New System.Drawing.Point(244, 135)
        Me.txtDirSuffix.Name = "txtDirSuffix"
        Me.txtDirSuffix.Size = New System.Drawing.Size(81, 24)
        Me.txtDirSuffix.TabIndex = 21
        Me.txtDirSuffix.Text = "°"
        '
        'NMEA
        '
        Me.NMEA.ForeColor = System.Drawing.Color.White
        Me.NMEA.Location = New System.Drawing.Point(47, 381)
        Me.NMEA.Name = "NMEA"
        Me.NMEA.Size = New System.Drawing.Size(245, 105)
        Me.NMEA.TabIndex = 10
        Me.NMEA.Visible = False
        '
        'lblCount
        '
        Me.lblCount.AutoSize = True
        Me.lblCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCount.ForeColor = System.Drawing.Color.White
        Me.lblCount.Location = New System.Drawing.Point(256, 88)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(49, 18)
        Me.lblCount.TabIndex = 22
        Me.lblCount.Text = "<Cnt>"
        '
        'lblMaxSpd
        '
        Me.lblMaxSpd.AutoSize = True
        Me.lblMaxSpd.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxSpd.ForeColor = System.Drawing.Color.White
        Me.lblMaxSpd.Location = New System.Drawing.Point(165, 163)
        Me.lblMaxSpd.Name = "lblMaxSpd"
        Me.lblMaxSpd.Size = New System.Drawing.Size(84, 18)
        Me.lblMaxSpd.TabIndex = 26
        Me.lblMaxSpd.Text = "<Max Spd>"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(6, 164)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(147, 18)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "Max Speed Received"
        '
        'txtMinSpeed
        '
        Me.txtMinSpeed.BackColor = System.Drawing.Color.DarkGray
        Me.txtMinSpeed.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMinSpeed.ForeColor = System.Drawing.Color.White
        Me.txtMinSpeed.Location = New System.Drawing.Point(245, 186)
        Me.txtMinSpeed.Name = "txtMinSpeed"
        Me.txtMinSpeed.Size = New System.Drawing.Size(81, 24)
        Me.txtMinSpeed.TabIndex = 28
        Me.txtMinSpeed.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(7, 189)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(154, 18)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "Min Reportable Speed"
        '
        'txtLocationDesc
        '
        Me.txtLocationDesc.BackColor = System.Drawing.Color.DarkGray
        Me.txtLocationDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocationDesc.ForeColor = System.Drawing.Color.White
        Me.txtLocationDesc.Location = New System.Drawing.Point(170, 34)
        Me.txtLocationDesc.Name = "txtLocationDesc"
        Me.txtLocationDesc.Size = New System.Drawing.Size(145, 24)
        Me.txtLocationDesc.TabIndex = 30
        '
        'lblLocation
        '
        Me.lblLocation.AutoSize = True
        Me.lblLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocation.ForeColor = System.Drawing.Color.White
        Me.lblLocation.Location = New System.Drawing.Point(6, 37)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(65, 18)
        Me.lblLocation.TabIndex = 29
        Me.lblLocation.Text = "Location"
        '
        'lnkFallBack
        '
        Me.lnkFallBack.AutoSize = True
        Me.lnkFallBack.Location = New System.Drawing.Point(168, 221)
        Me.lnkFallBack.Name = "lnkFallBack"
        Me.lnkFallBack.Size = New System.Drawing.Size(81, 13)
        Me.lnkFallBack.TabIndex = 31
        Me.lnkFallBack.TabStop = True
        Me.lnkFallBack.Text = "Backup Source"
        '
        'chkBackupEnabled
        '
        Me.chkBackupEnabled.AutoSize = True
        Me.chkBackupEnabled.ForeColor = System.Drawing.Color.White
        Me.chkBackupEnabled.Location = New System.Drawing.Point(10, 217)
        Me.chkBackupEnabled.Name = "chkBackupEnabled"
        Me.chkBackupEnabled.Size = New System.Drawing.Size(105, 17)
        Me.chkBackupEnabled.TabIndex = 32
        Me.chkBackupEnabled.Text = "Backup Enabled"
        Me.chkBackupEnabled.UseVisualStyleBackColor = True
        '
        'TimerBackupCalc
        '
        Me.TimerBackupCalc.Interval = 1000
        '
        'singleBoat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gray
        Me.Controls.Add(Me.chkBackupEnabled)
        Me.Controls.Add(Me.lnkFallBack)
        Me.Controls.Add(Me.txtLocationDesc)
        Me.Controls.Add(Me.lblLocation)
        Me.Controls.Add(Me.txtMinSpeed)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblMaxSpd)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.txtDirSuffix)
        Me.Controls.Add(Me.txtSpeedSuffix)
        Me.Controls.Add(Me.lnkTest)
        Me.Controls.Add(Me.lblDir)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtPort)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtTeamName)
        Me.Controls.Add(Me.NMEA)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblAge)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblSpeed)
        Me.Controls.Add(Me.Label3)
        Me.Name = "singleBoat"
        Me.Size = New System.Drawing.Size(633, 541)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSpeed As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblAge As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TimerAgeCounter As System.Windows.Forms.Timer
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents NMEA As kmt.NmeaGPS
    Friend WithEvents txtTeamName As System.Windows.Forms.TextBox
    Friend WithEvents txtPort As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblDir As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lnkTest As System.Windows.Forms.LinkLabel
    Friend WithEvents txtSpeedSuffix As System.Windows.Forms.TextBox
    Friend WithEvents txtDirSuffix As System.Windows.Forms.TextBox
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents lblMaxSpd As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtMinSpeed As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtLocationDesc As System.Windows.Forms.TextBox
    Friend WithEvents lblLocation As System.Windows.Forms.Label
    Friend WithEvents TimerFlash As System.Windows.Forms.Timer
    Friend WithEvents lnkFallBack As System.Windows.Forms.LinkLabel
    Friend WithEvents chkBackupEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents TimerBackupCalc As System.Windows.Forms.Timer

End Class
