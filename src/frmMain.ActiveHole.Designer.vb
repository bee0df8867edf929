Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents SingleMeter1 As singleBoat
    Friend WithEvents panelListen As System.Windows.Forms.Panel
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents btnActiveHole6 As System.Windows.Forms.Button
    Friend WithEvents btnActiveHole5 As System.Windows.Forms.Button
    Friend WithEvents btnActiveHole4 As System.Windows.Forms.Button
    Friend WithEvents btnActiveHole3 As System.Windows.Forms.Button
    Friend WithEvents btnActiveHole2 As System.Windows.Forms.Button
    Friend WithEvents btnActiveHole1 As System.Windows.Forms.Button
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtWCYfolderLR As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtWCYfolderFB As System.Windows.Forms.TextBox
    Friend WithEvents chkLeftPos As CheckBox
End Class
