' Stand-in for the maker's kmt.NmeaGPS serial input control. There is no serial device here,
' so the port is read as a file: a tty device, or the pseudo-terminal that socat makes. Each
' non-empty line is raised through eNMEAonLaser, as received, on the window's thread.
Imports System.IO
Imports System.Threading
Imports System.Windows.Forms

Public Class NmeaGPS
    Inherits UserControl

    Public Event eNMEAonLaser(ByVal sNMEA As String)

    Private _sPort As String = ""
    Private _reader As StreamReader
    Private ReadOnly _lblLast As New Label With {.Dock = DockStyle.Fill}

    Public Sub New()
        Controls.Add(_lblLast)
    End Sub

    ''' <summary>
    ''' The stand-in keeps no settings of its own.
    ''' </summary>
    Public Sub kmtLoadConfig()
    End Sub

    Public Sub ManualSetPort(ByVal iPort As Integer, ByVal sPort As String)
        _sPort = sPort
    End Sub

    ''' <summary>
    ''' A second call while started adds no second reader.
    ''' </summary>
    Public Sub StartLaser()
        If _reader IsNot Nothing Then Exit Sub
        If Not IsHandleCreated Then CreateHandle()
        Dim reader As New StreamReader(New FileStream(_sPort, FileMode.Open, FileAccess.Read))
        _reader = reader
        Dim t As New Thread(Sub() ReadPort(reader)) With {.IsBackground = True}
        t.Start()
    End Sub

    Private Sub ReadPort(ByVal reader As StreamReader)
        Try
            Do
                Dim sLine As String = reader.ReadLine()
                If sLine Is Nothing OrElse reader IsNot _reader Then Exit Do
                If sLine <> "" Then BeginInvoke(New Action(Of String)(AddressOf ShowSentence), sLine)
            Loop
        Catch ex As Exception
            ' The port was closed or went away: the reader ends.
        End Try
    End Sub

    Private Sub ShowSentence(ByVal sNMEA As String)
        _lblLast.Text = sNMEA
        RaiseEvent eNMEAonLaser(sNMEA)
    End Sub

    Public Sub StopLaser()
        If _reader Is Nothing Then Exit Sub
        Dim reader As StreamReader = _reader
        _reader = Nothing
        reader.Dispose()
    End Sub

    Public Sub kmtRelease()
        StopLaser()
    End Sub

End Class
