Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents panelHoles As System.Windows.Forms.Panel
    Friend WithEvents btnDirection1 As System.Windows.Forms.Button
    Friend WithEvents btnDirection18 As System.Windows.Forms.Button
    Friend WithEvents btnDirection17 As System.Windows.Forms.Button
    Friend WithEvents btnDirection16 As System.Windows.Forms.Button
    Friend WithEvents btnDirection15 As System.Windows.Forms.Button
    Friend WithEvents btnDirection14 As System.Windows.Forms.Button
    Friend WithEvents btnDirection13 As System.Windows.Forms.Button
    Friend WithEvents btnDirection12 As System.Windows.Forms.Button
    Friend WithEvents btnDirection11 As System.Windows.Forms.Button
    Friend WithEvents btnDirection10 As System.Windows.Forms.Button
    Friend WithEvents btnDirection9 As System.Windows.Forms.Button
    Friend WithEvents btnDirection8 As System.Windows.Forms.Button
    Friend WithEvents btnDirection7 As System.Windows.Forms.Button
    Friend WithEvents btnDirection6 As System.Windows.Forms.Button
    Friend WithEvents btnDirection5 As System.Windows.Forms.Button
    Friend WithEvents btnDirection4 As System.Windows.Forms.Button
    Friend WithEvents btnDirection3 As System.Windows.Forms.Button
    Friend WithEvents btnDirection2 As System.Windows.Forms.Button
    Friend WithEvents panelShowHoles As System.Windows.Forms.Panel
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents cboHoles As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents HoleA As evneLix.singleHole
    Friend WithEvents HoleE As evneLix.singleHole
    Friend WithEvents HoleD As evneLix.singleHole
    Friend WithEvents HoleC As evneLix.singleHole
    Friend WithEvents HoleB As evneLix.singleHole
    Friend WithEvents HoleF As evneLix.singleHole
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents panelStatus As System.Windows.Forms.Panel
    Friend WithEvents SingleMeter12 As evneLix.singleBoat
    Friend WithEvents SingleMeter11 As evneLix.singleBoat
    Friend WithEvents SingleMeter10 As evneLix.singleBoat
    Friend WithEvents SingleMeter9 As evneLix.singleBoat
    Friend WithEvents SingleMeter8 As evneLix.singleBoat
    Friend WithEvents SingleMeter7 As evneLix.singleBoat
    Friend WithEvents SingleMeter6 As evneLix.singleBoat
    Friend WithEvents SingleMeter5 As evneLix.singleBoat
    Friend WithEvents SingleMeter4 As evneLix.singleBoat
    Friend WithEvents SingleMeter3 As evneLix.singleBoat
    Friend WithEvents SingleMeter2 As evneLix.singleBoat
End Class
