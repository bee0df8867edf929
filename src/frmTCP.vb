Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

''' <summary>
''' Listens for TCP clients on the port in the TCPPORT setting (5000 when not set) and raises
''' eUpdate with the text lines that came in together, such as "1,12.5,270".
''' </summary>
Public Class frmTCP
    Public Event eUpdate(ByVal sEntries As List(Of String))

    Private _listener As TcpListener

    Private Sub frmTCP_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtPort.Text = GetConfigSetting("TCPPORT")
        If txtPort.Text = "" Then txtPort.Text = "5000"
    End Sub

    Private Sub txtPort_LostFocus(sender As Object, e As EventArgs) Handles txtPort.LostFocus
        SetConfigSetting("TCPPORT", txtPort.Text)
    End Sub

    Public Sub StartListening()
        _listener = New TcpListener(IPAddress.Any, ToInt(txtPort.Text))
        _listener.Start()
        Dim t As New Thread(AddressOf AcceptClients) With {.IsBackground = True}
        t.Start()
    End Sub

    Private Sub AcceptClients()
        Try
            Do
                Dim client As TcpClient = _listener.AcceptTcpClient()
                Dim t As New Thread(Sub() ReadClient(client)) With {.IsBackground = True}
                t.Start()
            Loop
        Catch ex As SocketException
            ' The listener closed with the program.
        End Try
    End Sub

    ''' <summary>
    ''' Each read is split into whole lines; a part line waits for the rest.
    ''' </summary>
    Private Sub ReadClient(ByVal client As TcpClient)
        Dim buffer(4095) As Byte
        Dim sPending As String = ""
        Try
            Using client
                Dim stream As NetworkStream = client.GetStream()
                Do
                    Dim iRead As Integer = stream.Read(buffer, 0, buffer.Length)
                    If iRead = 0 Then Exit Do
                    Dim sLines() As String = (sPending & Encoding.ASCII.GetString(buffer, 0, iRead)).Split(vbLf)
                    sPending = sLines.Last()
                    Dim sEntries As List(Of String) = sLines.Take(sLines.Length - 1).Select(Function(s) s.Trim()).Where(Function(s) s <> "").ToList()
                    If sEntries.Count > 0 Then BeginInvoke(New Action(Of List(Of String))(AddressOf ShowEntries), sEntries)
                Loop
            End Using
        Catch ex As Exception
            ' The client went away, or the window was closed.
        End Try
    End Sub

    Private Sub ShowEntries(ByVal sEntries As List(Of String))
        lstReceived.Items.AddRange(sEntries.ToArray())
        RaiseEvent eUpdate(sEntries)
    End Sub
End Class
