' Shows the wind for one hole. It loads forward/back and left/right wind-correction tables from
' CSV files chosen by the entered yardage, and keeps per-hole settings in configuration, keyed by
' the control's name. It also builds an XML fragment describing the wind and the adjusted yardage.
' Speed and bearing are not measured here: WindCorrections raises eRequestWindSpeed, and a handler
' writes them back through ByRef parameters into shared fields. GetXML calls WindCorrections
' before it reads the bearing. myInit must run first to read the settings and load both tables,
' and setMasterWindDir supplies the key the tables are searched by.
Imports System.Net.Sockets
Imports System.IO
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports System.Net.Sockets.TcpClient

Public Class singleHole

    ''' <summary>
    ''' Fills the forward/back table from "&lt;WCFFB folder&gt;\&lt;yardage&gt;-FB.CSV". Each line
    ''' except one whose first field is "Headers" becomes the next row, and its fields are parsed
    ''' left to right into columns. Column 0 holds a direction key and later columns hold values.
    ''' </summary>
    Private Sub LoadWindArray()
        'Load the Wind corrections
        _iWindCorrectionArray = New Integer(MAXROWS, MAXCOLS) {}
        Dim sLine As String

        ' The label colour signals whether the table file was found: white on success, red when it
        ' is missing.
        lblRelYards.ForeColor = Color.White

        sLine = _sWindCorFB & "\" & txtWCY.Text & "-FB.CSV"
        If Not IO.File.Exists(sLine) Then
            lblRelYards.ForeColor = Color.Red
            Exit Sub
        End If

        Dim LineList As List(Of String) = pelritoUtils.ReadAllLines(sLine)
        Dim iRow As Integer = 0

        For Each sLine In LineList

            Dim sAry As String() = sLine.Split(",")

            If sAry(0) = "Headers" Then Continue For

            Dim iCol As Integer = 0
            For Each s As String In sAry
                _iWindCorrectionArray(iRow, iCol) = pelritoUtils.ToInt(s)
                iCol += 1
            Next s

            iRow += 1
        Next sLine
    End Sub

    ''' <summary>
    ''' Same as LoadWindArray but for the left/right table, read from "&lt;WCFLR
    ''' folder&gt;\&lt;yardage&gt;-LR.CSV" and flagged on lblRelYardsLR.
    ''' </summary>
    Private Sub LoadWindArrayLR()
        'Load the Wind corrections Left / Right
        _iWindCorrectionArrayLR = New Integer(MAXROWS, MAXCOLS) {}
        Dim sLine As String

        lblRelYardsLR.ForeColor = Color.White

        sLine = _sWindCorLR & "\" & txtWCY.Text & "-LR.CSV"
        If Not IO.File.Exists(sLine) Then
            lblRelYardsLR.ForeColor = Color.Red
            Exit Sub
        End If

        Dim LineList As List(Of String) = pelritoUtils.ReadAllLines(sLine)
        Dim iRow As Integer = 0

        For Each sLine In LineList

            Dim sAry As String() = sLine.Split(",")

            If sAry(0) = "Headers" Then Continue For

            Dim iCol As Integer = 0
            For Each s As String In sAry
                _iWindCorrectionArrayLR(iRow, iCol) = pelritoUtils.ToInt(s)
                iCol += 1
            Next s

            iRow += 1
        Next sLine
    End Sub

    ''' <summary>
    ''' Per-hole keys are prefixed with the control's Name, so several instances keep separate
    ''' values; Name "hole1" and field "WCY" read key "hole1-WCY".
    ''' </summary>
    Private Function GetHoleSpecificSetting(ByVal sField As String) As String
        Return pelritoUtils.GetConfigSetting(Me.Name & "-" & sField)
    End Function

    Private Sub SetHoleSpecificSetting(ByVal sField As String, ByVal sValue As String)
        pelritoUtils.SetConfigSetting(Me.Name & "-" & sField, sValue)
    End Sub

    Private Function GetActiveWindSpeed() As Double
        Dim iMeter As Integer
        Dim dSpeed As Double

        iMeter = pelritoUtils.ToInt(cboWCYMeter.Text)
        ' The ByRef arguments are the shared fields themselves, so whatever the handler assigns
        ' lands directly in _dWindSpeed and _dWindBrg for the rest of the class to read.
        RaiseEvent eRequestWindSpeed(iMeter, _dWindSpeed, _dWindBrg)
        Return dSpeed
    End Function
    Public Function WindCorrections() As String
        Dim sXML As String

        'Make the wind correction for this guy


        If (txtWCY.Text = "") Then Return ""
        ' Both a yardage and a meter are required. On this early return no wind request is raised,
        ' so later readers of _dWindSpeed and _dWindBrg see the last stored values.
        If (cboWCYMeter.Text = "") Then Return ""

        GetActiveWindSpeed()

        ' Convert.ToInt32 rounds to the nearest even integer on .5, so 12.5 becomes 12 and 13.5
        ' becomes 14. The result is used directly as the column index, meaning column N holds the
        ' value for speed N.
        Dim iWindSpeed As Integer = Convert.ToInt32(_dWindSpeed)
        Dim iWCY As Integer = pelritoUtils.ToInt(txtWCY.Text)

        sXML = ""
        Dim iWindValue As Integer = 0
        Dim iLRDist As Integer = 0
        Dim sLRDir As String = ""

        ' Scans rows until the first zero key, which marks the end of loaded data because unfilled
        ' rows stay zero. There is no exit on a match, so if a key repeats, the last matching row
        ' wins; if none matches, the adjustment stays 0.
        For iWindDir = 0 To 74
            Dim v As Integer = _iWindCorrectionArray(iWindDir, 0)

            If (v = 0) Then
                Exit For
            ElseIf (v = _iMasterWindDir) Then
                ' Speed 0 is handled separately because column 0 holds the direction key rather
                ' than a correction value.
                If iWindSpeed = 0 Then
                    iWindValue = 0
                Else
                    iWindValue = _iWindCorrectionArray(iWindDir, iWindSpeed)
                End If
            End If

        Next iWindDir

        For iWindDir = 0 To 74
            Dim v As Integer = _iWindCorrectionArrayLR(iWindDir, 0)

            If (v = 0) Then
                Exit For
            ElseIf (v = _iMasterWindDir) Then
                If iWindSpeed = 0 Then
                    iLRDist = 0
                Else
                    iLRDist = _iWindCorrectionArrayLR(iWindDir, iWindSpeed)
                End If
            End If

        Next iWindDir

        ' The sign of the left/right value picks the word, and POSASLEFT decides which word
        ' positive means. With _bLeftPos False, a value of -7 gives "LEFT", and with True it gives
        ' "RIGHT".
        If (_bLeftPos) Then
            sLRDir = "LEFT"
            If (iLRDist < 0) Then
                sLRDir = "RIGHT"
            End If
        Else
            sLRDir = "RIGHT"
            If (iLRDist < 0) Then
                sLRDir = "LEFT"
            End If
        End If

        ' After the direction word is chosen, only the magnitude is reported, so -7 becomes LRDIST
        ' 7 and the label reads "7LEFT".
        If (iLRDist < 0) Then iLRDist = -1 * iLRDist

        ' These elements have no enclosing tag; GetXML places them inside its HOLEA element.
        sXML = sXML & "    <WINDCALCDIRECTION>" & _iMasterWindDir.ToString & "</WINDCALCDIRECTION>" & Environment.NewLine
        sXML = sXML & "    <ACTUAL-YARDAGE>" & txtWCY.Text & "</ACTUAL-YARDAGE>" & Environment.NewLine
        sXML = sXML & "    <ADJUSTMENT>" & iWindValue.ToString & "</ADJUSTMENT>" & Environment.NewLine
        ' The adjusted yardage is the entered yardage plus the table value, e.g. 150 with an
        ' adjustment of 8 gives 158.
        sXML = sXML & "    <NEW-YARDAGE>" & (iWCY + iWindValue).ToString & "</NEW-YARDAGE>" & Environment.NewLine
        sXML = sXML & "    <LRDIR>" & sLRDir & "</LRDIR>" & Environment.NewLine
        sXML = sXML & "    <LRDIST>" & iLRDist.ToString & "</LRDIST>" & Environment.NewLine

        lblRelYards.Text = (iWCY + iWindValue).ToString

        lblRelYardsLR.Text = iLRDist.ToString & sLRDir

        Return sXML

    End Function
    ''' <summary>
    ''' Disabling cboAnimationType first makes its SelectedIndexChanged handler return early, so
    ''' setting the index from configuration below does not write it straight back. It is re-enabled
    ''' only after both tables are loaded.
    ''' </summary>
    Public Sub myInit()
        'First control...put stuff in cboAnimationType

        cboAnimationType.Enabled = False

        txtHoleName.Text = GetHoleSpecificSetting("HOLENAME")
        txtWCY.Text = GetHoleSpecificSetting("WCY")
        _sWindCorFB = pelritoUtils.GetConfigSetting("WCFFB")
        _sWindCorLR = pelritoUtils.GetConfigSetting("WCFLR")

        cboWCYMeter.Text = GetHoleSpecificSetting("WCYMeter")
        cboAnimationType.SelectedIndex = pelritoUtils.ToInt(GetHoleSpecificSetting("ANIMATIONSTYLE"))

        _sImageFolder = pelritoUtils.GetConfigSetting("IMAGEFOLDER")

        txtHoleOffset.Text = GetHoleSpecificSetting("HOLEOFFSET")
        ' An empty offset is stored as "0" so GetXML's direction arithmetic starts from a number.
        If (txtHoleOffset.Text = "") Then txtHoleOffset.Text = "0"
        txtHoleSuffix.Text = GetHoleSpecificSetting("HOLESUFFIX")

        If (pelritoUtils.GetConfigSetting("POSASLEFT") = "1") Then
            _bLeftPos = True
        Else
            _bLeftPos = False
        End If

        ' The folder paths and yardage must already be read above, because both loaders build
        ' their file names from them.
        LoadWindArray()
        LoadWindArrayLR()
        cboAnimationType.Enabled = True

    End Sub

    Private Sub txtWCY_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SetHoleSpecificSetting("WCY", txtWCY.Text)
    End Sub

    Private Sub cboWCYMeter_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboWCYMeter.LostFocus
        SetHoleSpecificSetting("WCYMeter", cboWCYMeter.Text)
    End Sub

    ''' <summary>
    ''' Maps a direction in degrees to an image path under the image folder. Cell images use 32
    ''' sectors of 11 or 12 degrees: compass-named files alternate with numbered ones, and the path
    ''' goes into a subfolder named after the animation type. Otherwise the name is a per-degree
    ''' .tga file.
    ''' </summary>
    Private Function DecideImageFile(ByVal iDir As Integer, ByVal bCellImages As Boolean) As String

        Dim sImageName As String = ""
        Dim sExt As String = ""

        If bCellImages Then
            sExt = "cel"
            ' The north sector wraps past 360: 354 to 359, 0 to 4, and also 360 and anything
            ' outside 0 to 359 all fall here. For example, 60 lands in 50 to 60 and picks
            ' ArrowWiggle_006.
            If iDir >= 354 Or iDir < 5 Then
                sImageName = "N_ArrowWiggle"
            ElseIf iDir >= 5 And iDir < 16 Then
                sImageName = "ArrowWiggle_002"
            ElseIf iDir >= 16 And iDir < 28 Then
                sImageName = "NNE_ArrowWiggle"
            ElseIf iDir >= 28 And iDir < 39 Then
                sImageName = "ArrowWiggle_004"
            ElseIf iDir >= 39 And iDir < 50 Then
                sImageName = "NE_ArrowWiggle"
            ElseIf iDir >= 50 And iDir < 61 Then
                sImageName = "ArrowWiggle_006"
            ElseIf iDir >= 61 And iDir < 73 Then
                sImageName = "ENE_ArrowWiggle"
            ElseIf iDir >= 73 And iDir < 84 Then
                sImageName = "ArrowWiggle_008"
            ElseIf iDir >= 84 And iDir < 95 Then
                sImageName = "E_ArrowWiggle"
            ElseIf iDir >= 95 And iDir < 106 Then
                sImageName = "ArrowWiggle_010"
            ElseIf iDir >= 106 And iDir < 118 Then
                sImageName = "ESE_ArrowWiggle"
            ElseIf iDir >= 118 And iDir < 129 Then
                sImageName = "ArrowWiggle_012"
            ElseIf iDir >= 129 And iDir < 140 Then
                sImageName = "SE_ArrowWiggle"
            ElseIf iDir >= 140 And iDir < 151 Then
                sImageName = "ArrowWiggle_014"
            ElseIf iDir >= 151 And iDir < 163 Then
                sImageName = "SSE_ArrowWiggle"
            ElseIf iDir >= 163 And iDir < 174 Then
                sImageName = "ArrowWiggle_016"
            ElseIf iDir >= 174 And iDir < 185 Then
                sImageName = "S_ArrowWiggle"
            ElseIf iDir >= 185 And iDir < 196 Then
                sImageName = "ArrowWiggle_018"
            ElseIf iDir >= 196 And iDir < 208 Then
                sImageName = "SSW_ArrowWiggle"
            ElseIf iDir >= 208 And iDir < 219 Then
                sImageName = "ArrowWiggle_020"
            ElseIf iDir >= 219 And iDir < 230 Then
                sImageName = "SW_ArrowWiggle_"
            ElseIf iDir >= 230 And iDir < 241 Then
                sImageName = "ArrowWiggle_022"
            ElseIf iDir >= 241 And iDir < 253 Then
                sImageName = "WSW_ArrowWiggle"
            ElseIf iDir >= 253 And iDir < 264 Then
                sImageName = "ArrowWiggle_024"
            ElseIf iDir >= 264 And iDir < 275 Then
                sImageName = "W_ArrowWiggle"
            ElseIf iDir >= 275 And iDir < 286 Then
                sImageName = "ArrowWiggle_026"
            ElseIf iDir >= 286 And iDir < 298 Then
                sImageName = "WNW_ArrowWiggle"
            ElseIf iDir >= 298 And iDir < 309 Then
                sImageName = "ArrowWiggle_028"
            ElseIf iDir >= 309 And iDir < 320 Then
                sImageName = "NW_ArrowWiggle"
            ElseIf iDir >= 320 And iDir < 331 Then
                sImageName = "ArrowWiggle_030"
            ElseIf iDir >= 331 And iDir < 343 Then
                sImageName = "NNW_ArrowWiggle"
            ElseIf iDir >= 343 And iDir < 354 Then
                sImageName = "ArrowWiggle_032"
            End If

            sImageName = cboAnimationType.Text & "\" & sImageName
        Else
            sExt = "tga"
            ' The direction is zero-padded to four digits, so 60 gives "Arrow0060.tga" and 360
            ' gives "Arrow0360.tga".
            sImageName = "Arrow" & iDir.ToString("0000")
        End If

        Return _sImageFolder & "\" & sImageName & "." & sExt

    End Function

    Private Sub cboAnimationType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAnimationType.SelectedIndexChanged
        ' Skips persisting while myInit is loading, when the combo is disabled.
        If Not cboAnimationType.Enabled Then Exit Sub
        SetHoleSpecificSetting("ANIMATIONSTYLE", cboAnimationType.SelectedIndex)
    End Sub
    ''' <summary>
    ''' Builds the HOLEA element for this hole and updates the wind labels.
    ''' </summary>
    Public Function GetXML() As String
        Dim sXML As String = ""

        Dim dHoleOffset As Double = pelritoUtils.ToDouble(txtHoleOffset.Text)
        ' WindCorrections must run before the bearing is used, because it raises the event that
        ' refreshes _dWindSpeed and _dWindBrg.
        Dim sRelYardsFB As String = WindCorrections()
        ' The offset direction is the bearing plus 180 minus the hole offset, wrapped once each
        ' way. For example, 270 + 180 - 30 = 420 becomes 60, and 10 + 180 - 200 = -10 becomes 350.
        ' A result of exactly 360 is left as 360. CInt rounds halves to even.
        Dim iOdir As Integer = CInt(_dWindBrg + 180 - dHoleOffset)
        If (iOdir > 360) Then
            iOdir = iOdir - 360
        End If

        If (iOdir < 0) Then
            iOdir = iOdir + 360
        End If

        Dim sImageCell As String
        sImageCell = DecideImageFile(iOdir, True)

        Dim sTga As String
        sTga = DecideImageFile(iOdir, False)

        Dim sDirSuffix As String = "°"
        Dim sSpeedSuffix As String = "mph"
        ' The unit suffixes are cleared, so SPEED, DIRECTION and OFFSETEDDIRECTION carry bare
        ' numbers.
        sDirSuffix = ""
        sSpeedSuffix = ""

        sXML = sXML & "  <HOLEA>" & Environment.NewLine
        sXML = sXML & "    <SPEED>" & _dWindSpeed.ToString("0") & sSpeedSuffix & "</SPEED>" & Environment.NewLine
        sXML = sXML & "    <DIRECTION>" & _dWindBrg.ToString("0") & sDirSuffix & "</DIRECTION>" & Environment.NewLine
        sXML = sXML & "    <OFFSETEDDIRECTION>" & iOdir.ToString & sDirSuffix & "</OFFSETEDDIRECTION>" & Environment.NewLine
        sXML = sXML & "    <IMAGECELL>" & sImageCell & "</IMAGECELL>" & Environment.NewLine
        ' SecurityElement.Escape replaces XML special characters such as & and < in the free-text
        ' hole name and suffix.
        sXML = sXML & "    <HOLENUMBER>" & System.Security.SecurityElement.Escape(txtHoleName.Text) & "</HOLENUMBER>" & Environment.NewLine
        sXML = sXML & "    <HOLESUFFIX>" & System.Security.SecurityElement.Escape(txtHoleSuffix.Text) & "</HOLESUFFIX>" & Environment.NewLine

        sXML = sXML & sRelYardsFB

        sXML = sXML & "  </HOLEA>" & Environment.NewLine

        lblRelWind.Text = iOdir.ToString & sDirSuffix
        ' Round-tripping through one-decimal text and Double drops a trailing zero, so 12.04 shows
        ' "12" and 12.34 shows "12.3".
        lblSpeed.Text = CStr(CDbl(_dWindSpeed.ToString("0.0")))


        Return sXML
    End Function
    ''' <summary>
    ''' The arrays are declared with these as upper bounds, giving indices 0 to 75 in each
    ''' dimension.
    ''' </summary>
    Private Const MAXROWS As Integer = 75
    Private Const MAXCOLS As Integer = 75
    Private _iWindCorrectionArray(,) As Integer
    Private _iWindCorrectionArrayLR(,) As Integer
    Private _sImageFolder As String


    ''' <summary>
    ''' Written by the eRequestWindSpeed handler through ByRef; speed picks the table column and
    ''' bearing drives the offset direction.
    ''' </summary>
    Private _dWindSpeed As Double = 0.0
    Private _dWindBrg As Double = 0.0

    ''' <summary>
    ''' Matched against column 0 of each table row to select the correction row.
    ''' </summary>
    Private _iMasterWindDir As Integer

    ''' <summary>
    ''' Handlers receive the meter number and must assign speed and bearing into the ByRef
    ''' parameters to feed this control.
    ''' </summary>
    Public Event eRequestWindSpeed(ByVal iMeter As Integer, ByRef dSpeed As Double, ByRef dBrg As Double)

    Private _sWindCorFB As String
    Private _sWindCorLR As String
    ''' <summary>
    ''' True when configuration POSASLEFT is "1". It reverses which sign of the left/right value
    ''' reads as LEFT.
    ''' </summary>
    Private _bLeftPos As Boolean = False

    Private Sub txtHoleName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHoleName.LostFocus
        SetHoleSpecificSetting("HOLENAME", txtHoleName.Text)
    End Sub


    Private Sub txtHoleName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHoleName.TextChanged

    End Sub

    Private Sub cboWCYMeter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboWCYMeter.SelectedIndexChanged

    End Sub

    Private Sub txtHoleOffset_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHoleOffset.LostFocus
        SetHoleSpecificSetting("HOLEOFFSET", txtHoleOffset.Text)
    End Sub

    Private Sub txtHoleOffset_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHoleOffset.TextChanged

    End Sub

    Private Sub singleHole_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub txtHoleSuffix_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHoleSuffix.LostFocus
        SetHoleSpecificSetting("HOLESUFFIX", txtHoleSuffix.Text)
    End Sub

    Private Sub txtHoleSuffix_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHoleSuffix.TextChanged

    End Sub

    Private Sub txtWCYCSV_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Persists the yardage and reloads both tables, since the CSV file names depend on the
    ''' yardage. Paths and the left flag are re-read first so the reload uses current configuration.
    ''' </summary>
    Private Sub txtWCY_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWCY.LostFocus
        SetHoleSpecificSetting("WCY", txtWCY.Text)
        _sWindCorFB = pelritoUtils.GetConfigSetting("WCFFB")
        _sWindCorLR = pelritoUtils.GetConfigSetting("WCFLR")

        If (pelritoUtils.GetConfigSetting("POSASLEFT") = "1") Then
            _bLeftPos = True
        Else
            _bLeftPos = False
        End If

        LoadWindArray()
        LoadWindArrayLR()

    End Sub

    Private Sub txtWCY_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWCY.TextChanged

    End Sub

    ''' <summary>
    ''' Direction 0 is stored as 360 because a 0 key in column 0 marks the end of a table's data and
    ''' can never be matched.
    ''' </summary>
    Public Sub setMasterWindDir(ByVal iDir As Integer)
        _iMasterWindDir = iDir
        If (_iMasterWindDir = 0) Then _iMasterWindDir = 360
    End Sub

    Private Sub lblRelYards_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRelYards.Click

    End Sub
End Class
