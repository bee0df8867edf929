<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMainLeader
  Inherits System.Windows.Forms.Form

  'Form overrides dispose to clean up the component list.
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
    Me.lblCompany = New System.Windows.Forms.Label()
    Me.SingleTS1 = New evneLix.singleBoat()
    Me.SingleTS2 = New evneLix.singleBoat()
    Me.panelHome = New System.Windows.Forms.Panel()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.lblTitle = New System.Windows.Forms.Label()
    Me.txtXML = New System.Windows.Forms.TextBox()
    Me.panelMain = New System.Windows.Forms.Panel()
    Me.panelLeader = New System.Windows.Forms.Panel()
    Me.cboLeaderBoard = New System.Windows.Forms.CheckedListBox()
    Me.panelMens = New System.Windows.Forms.Panel()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.btnXML = New System.Windows.Forms.Button()
    Me.lstLeaders = New System.Windows.Forms.ListBox()
    Me.panelWomen = New System.Windows.Forms.Panel()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.panelHome.SuspendLayout()
    Me.panelMain.SuspendLayout()
    Me.panelLeader.SuspendLayout()
    Me.panelMens.SuspendLayout()
    Me.panelWomen.SuspendLayout()
    Me.SuspendLayout()
    '
    'lblCompany
    '
    Me.lblCompany.AutoSize = True
    Me.lblCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblCompany.Location = New System.Drawing.Point(12, 9)
    Me.lblCompany.Name = "lblCompany"
    Me.lblCompany.Size = New System.Drawing.Size(199, 37)
    Me.lblCompany.TabIndex = 3
    Me.lblCompany.Text = "Leaderboard"
    '
    'SingleTS1
    '
    Me.SingleTS1.BackColor = System.Drawing.Color.Gray
    Me.SingleTS1.Location = New System.Drawing.Point(19, 120)
    Me.SingleTS1.Name = "SingleTS1"
    Me.SingleTS1.Size = New System.Drawing.Size(333, 252)
    Me.SingleTS1.TabIndex = 43
    '
    'SingleTS2
    '
    Me.SingleTS2.BackColor = System.Drawing.Color.Gray
    Me.SingleTS2.Location = New System.Drawing.Point(358, 120)
    Me.SingleTS2.Name = "SingleTS2"
    Me.SingleTS2.Size = New System.Drawing.Size(333, 252)
    Me.SingleTS2.TabIndex = 44
    '
    'panelHome
    '
    Me.panelHome.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.panelHome.BackColor = System.Drawing.Color.DarkOrange
    Me.panelHome.Controls.Add(Me.Label1)
    Me.panelHome.Location = New System.Drawing.Point(19, 495)
    Me.panelHome.Name = "panelHome"
    Me.panelHome.Size = New System.Drawing.Size(113, 72)
    Me.panelHome.TabIndex = 45
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.ForeColor = System.Drawing.Color.White
    Me.Label1.Location = New System.Drawing.Point(7, 53)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(27, 13)
    Me.Label1.TabIndex = 0
    Me.Label1.Text = "start"
    '
    'lblTitle
    '
    Me.lblTitle.AutoSize = True
    Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblTitle.ForeColor = System.Drawing.Color.White
    Me.lblTitle.Location = New System.Drawing.Point(80, 15)
    Me.lblTitle.Name = "lblTitle"
    Me.lblTitle.Size = New System.Drawing.Size(140, 25)
    Me.lblTitle.TabIndex = 46
    Me.lblTitle.Text = "Pinpoint XML"
    '
    'txtXML
    '
    Me.txtXML.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtXML.BackColor = System.Drawing.Color.DarkGray
    Me.txtXML.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtXML.ForeColor = System.Drawing.Color.White
    Me.txtXML.Location = New System.Drawing.Point(243, 12)
    Me.txtXML.Name = "txtXML"
    Me.txtXML.Size = New System.Drawing.Size(859, 31)
    Me.txtXML.TabIndex = 47
    '
    'panelMain
    '
    Me.panelMain.BackColor = System.Drawing.Color.Gray
    Me.panelMain.Controls.Add(Me.lblTitle)
    Me.panelMain.Controls.Add(Me.txtXML)
    Me.panelMain.Location = New System.Drawing.Point(-56, 49)
    Me.panelMain.Name = "panelMain"
    Me.panelMain.Size = New System.Drawing.Size(1484, 440)
    Me.panelMain.TabIndex = 48
    '
    'panelLeader
    '
    Me.panelLeader.BackColor = System.Drawing.Color.Gray
    Me.panelLeader.Controls.Add(Me.lstLeaders)
    Me.panelLeader.Controls.Add(Me.btnXML)
    Me.panelLeader.Controls.Add(Me.cboLeaderBoard)
    Me.panelLeader.Location = New System.Drawing.Point(320, 9)
    Me.panelLeader.Name = "panelLeader"
    Me.panelLeader.Size = New System.Drawing.Size(837, 301)
    Me.panelLeader.TabIndex = 48
    Me.panelLeader.Visible = False
    '
    'cboLeaderBoard
    '
    Me.cboLeaderBoard.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.cboLeaderBoard.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!)
    Me.cboLeaderBoard.FormattingEnabled = True
    Me.cboLeaderBoard.IntegralHeight = False
    Me.cboLeaderBoard.Location = New System.Drawing.Point(12, 8)
    Me.cboLeaderBoard.Name = "cboLeaderBoard"
    Me.cboLeaderBoard.Size = New System.Drawing.Size(375, 264)
    Me.cboLeaderBoard.TabIndex = 0
    '
    'panelMens
    '
    Me.panelMens.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.panelMens.BackColor = System.Drawing.Color.DarkOrange
    Me.panelMens.Controls.Add(Me.Label2)
    Me.panelMens.Location = New System.Drawing.Point(140, 495)
    Me.panelMens.Name = "panelMens"
    Me.panelMens.Size = New System.Drawing.Size(113, 72)
    Me.panelMens.TabIndex = 49
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.ForeColor = System.Drawing.Color.White
    Me.Label2.Location = New System.Drawing.Point(7, 53)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(91, 13)
    Me.Label2.TabIndex = 0
    Me.Label2.Text = "mens leaderboard"
    '
    'btnXML
    '
    Me.btnXML.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.btnXML.BackColor = System.Drawing.Color.DarkOrange
    Me.btnXML.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.btnXML.ForeColor = System.Drawing.Color.White
    Me.btnXML.Location = New System.Drawing.Point(393, 231)
    Me.btnXML.Name = "btnXML"
    Me.btnXML.Size = New System.Drawing.Size(429, 41)
    Me.btnXML.TabIndex = 1
    Me.btnXML.Text = "GenXML"
    Me.btnXML.UseVisualStyleBackColor = False
    '
    'lstLeaders
    '
    Me.lstLeaders.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.lstLeaders.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!)
    Me.lstLeaders.FormattingEnabled = True
    Me.lstLeaders.IntegralHeight = False
    Me.lstLeaders.ItemHeight = 25
    Me.lstLeaders.Location = New System.Drawing.Point(394, 8)
    Me.lstLeaders.Name = "lstLeaders"
    Me.lstLeaders.Size = New System.Drawing.Size(428, 217)
    Me.lstLeaders.TabIndex = 2
    '
    'panelWomen
    '
    Me.panelWomen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.panelWomen.BackColor = System.Drawing.Color.DarkOrange
    Me.panelWomen.Controls.Add(Me.Label3)
    Me.panelWomen.Location = New System.Drawing.Point(260, 495)
    Me.panelWomen.Name = "panelWomen"
    Me.panelWomen.Size = New System.Drawing.Size(113, 72)
    Me.panelWomen.TabIndex = 50
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.ForeColor = System.Drawing.Color.White
    Me.Label3.Location = New System.Drawing.Point(7, 53)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(105, 13)
    Me.Label3.TabIndex = 0
    Me.Label3.Text = "womens leaderboard"
    '
    'frmMainLeader
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.White
    Me.ClientSize = New System.Drawing.Size(1316, 579)
    Me.Controls.Add(Me.panelWomen)
    Me.Controls.Add(Me.panelLeader)
    Me.Controls.Add(Me.panelMens)
    Me.Controls.Add(Me.panelHome)
    Me.Controls.Add(Me.SingleTS2)
    Me.Controls.Add(Me.SingleTS1)
    Me.Controls.Add(Me.lblCompany)
    Me.Controls.Add(Me.panelMain)
    Me.Name = "frmMainLeader"
    Me.Text = "frmMainLeader"
    Me.panelHome.ResumeLayout(False)
    Me.panelHome.PerformLayout()
    Me.panelMain.ResumeLayout(False)
    Me.panelMain.PerformLayout()
    Me.panelLeader.ResumeLayout(False)
    Me.panelMens.ResumeLayout(False)
    Me.panelMens.PerformLayout()
    Me.panelWomen.ResumeLayout(False)
    Me.panelWomen.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents lblCompany As System.Windows.Forms.Label
  Friend WithEvents SingleTS1 As singleBoat
  Friend WithEvents SingleTS2 As singleBoat
  Friend WithEvents panelHome As System.Windows.Forms.Panel
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents lblTitle As System.Windows.Forms.Label
  Friend WithEvents txtXML As System.Windows.Forms.TextBox
  Friend WithEvents panelMain As System.Windows.Forms.Panel
  Friend WithEvents panelMens As System.Windows.Forms.Panel
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents panelLeader As System.Windows.Forms.Panel
  Friend WithEvents cboLeaderBoard As System.Windows.Forms.CheckedListBox
  Friend WithEvents btnXML As System.Windows.Forms.Button
  Friend WithEvents lstLeaders As System.Windows.Forms.ListBox
  Friend WithEvents panelWomen As System.Windows.Forms.Panel
  Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
