Imports System.Reflection
Imports System.Text

' The forms share one settings file and run their own timers: one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: a scratch folder with its settings file, raising a control's events as
''' a user's action would, waiting with the windows running, answering dialogs, a pseudo-terminal.
''' </summary>
Friend Module TestKit

    ''' <summary>
    ''' A new scratch folder, and a settings file that holds only the KEY=VALUE settings given,
    ''' where $D stands for the folder, and else the feed path in that folder.
    ''' </summary>
    Function Fresh(ParamArray sSettings() As String) As String
        Dim sDir As String = Path.Combine(Path.GetTempPath(), "evneLix-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sDir)
        Dim sLines = sSettings.Concat({"WINDXML=$D/PinPoint-Wind.xml"}).Select(Function(s) s.Replace("$D", sDir))
        File.WriteAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "config.txt"), sLines)
        Return sDir
    End Function

    Function Setting(sKey As String) As String
        Return kmt.kmtUtils.GetConfigSetting(sKey)
    End Function

    ''' <summary>
    ''' Calls a protected On... method, so the event fires as when the user acts.
    ''' </summary>
    Sub Raise(target As Object, sOn As String, e As EventArgs)
        target.GetType().GetMethod(sOn, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub

    Sub ClickOn(target As Control)
        Raise(target, "OnClick", EventArgs.Empty)
    End Sub

    Sub MouseClickOn(target As Control)
        Raise(target, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
    End Sub

    Sub LinkOn(target As LinkLabel)
        Raise(target, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(target.Links(0)))
    End Sub

    Sub Type(box As Control, sText As String)
        box.Text = sText
        Raise(box, "OnLostFocus", EventArgs.Empty)
    End Sub

    Function Field(target As Object, sName As String) As Object
        Return target.GetType().GetField(sName, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(target)
    End Function

    ''' <summary>
    ''' Lets the windows run until the condition holds or the time is up.
    ''' </summary>
    Function Pump(bDone As Func(Of Boolean), Optional dSecs As Double = 10) As Boolean
        Dim dtEnd As DateTime = DateTime.Now.AddSeconds(dSecs)
        Do Until bDone() OrElse DateTime.Now > dtEnd
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return bDone()
    End Function

    ''' <summary>
    ''' Runs an action that opens dialogs: an input box gets sAnswer and OK, a message box is
    ''' closed. Returns the texts of the message boxes.
    ''' </summary>
    Function Answering(sAnswer As String, act As Action) As List(Of String)
        Dim sShown As New List(Of String)
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick,
                Sub()
                    For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
                        Dim msg As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                        If msg IsNot Nothing Then
                            sShown.Add(CStr(msg.GetValue(f)))
                            f.Close()
                        Else
                            f.Controls.OfType(Of TextBox)().First().Text = sAnswer
                            f.DialogResult = DialogResult.OK
                        End If
                    Next
                End Sub
            t.Start()
            act()
        End Using
        Return sShown
    End Function

    Friend Const STX As Char = ChrW(2)
    Friend Const ETX As Char = ChrW(3)

End Module

''' <summary>
''' A pseudo-terminal pair made by socat: a meter reads Port, the test writes to the other end.
''' </summary>
Friend Class Pty
    Implements IDisposable

    Public ReadOnly Port As String
    Private ReadOnly _socat As Process
    Private ReadOnly _other As FileStream

    Sub New(sDir As String, sName As String)
        Port = sDir & "/" & sName
        _socat = Process.Start("socat", $"pty,raw,echo=0,link={Port} pty,raw,echo=0,link={Port}-other")
        Pump(Function() File.Exists(Port) AndAlso File.Exists(Port & "-other"))
        _other = New FileStream(Port & "-other", FileMode.Open, FileAccess.Write)
    End Sub

    Sub Send(sLine As String)
        Dim b() As Byte = Encoding.ASCII.GetBytes(sLine & vbCrLf)
        _other.Write(b, 0, b.Length)
        _other.Flush()
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        _other.Dispose()
        _socat.Kill()
    End Sub
End Class
