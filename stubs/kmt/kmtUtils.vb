' Stand-in for the maker's kmt library (kmtUtils): only the members that this program calls,
' each written from its callers.
Imports System.Globalization
Imports System.IO
Imports System.Threading
Imports System.Windows.Forms

Public Module kmtUtils

    ''' <summary>
    ''' The program's settings: KEY=VALUE lines in config.txt in the program's folder.
    ''' </summary>
    Private Function ConfigFile() As String
        Return Path.Combine(getAppPath(), "config.txt")
    End Function

    ''' <summary>
    ''' A key never set reads "".
    ''' </summary>
    Public Function GetConfigSetting(ByVal sKey As String) As String
        If Not File.Exists(ConfigFile()) Then Return ""
        For Each sLine As String In File.ReadAllLines(ConfigFile())
            If sLine.StartsWith(sKey & "=") Then Return sLine.Substring(sKey.Length + 1)
        Next
        Return ""
    End Function

    Public Sub SetConfigSetting(ByVal sKey As String, ByVal sValue As String)
        Dim sLines As New List(Of String)
        If File.Exists(ConfigFile()) Then sLines = ReadAllLines(ConfigFile())
        Dim iAt As Integer = sLines.FindIndex(Function(s) s.StartsWith(sKey & "="))
        If iAt < 0 Then
            sLines.Add(sKey & "=" & sValue)
        Else
            sLines(iAt) = sKey & "=" & sValue
        End If
        File.WriteAllLines(ConfigFile(), sLines)
    End Sub

    ''' <summary>
    ''' "" or text that is no number gives 0; "." is the decimal point whatever the culture.
    ''' </summary>
    Public Function ToDouble(ByVal sValue As Object) As Double
        Dim dValue As Double
        If Double.TryParse(CStr(sValue), NumberStyles.Float, CultureInfo.InvariantCulture, dValue) Then Return dValue
        Return 0
    End Function

    Public Function ToInt(ByVal sValue As Object) As Integer
        Return CInt(Math.Truncate(ToDouble(sValue)))
    End Function

    ''' <summary>
    ''' Field iField counted from 0, or "" past the end.
    ''' </summary>
    Public Function getCSVField(ByVal iField As Integer, ByVal sLine As String, ByVal sSep As String) As String
        Dim sFields() As String = sLine.Split(New String() {sSep}, StringSplitOptions.None)
        If iField < sFields.Length Then Return sFields(iField)
        Return ""
    End Function

    Public Function getCSVFieldI(ByVal iField As Integer, ByVal sLine As String, ByVal sSep As String) As Integer
        Return ToInt(getCSVField(iField, sLine, sSep))
    End Function

    Public Function getCSVFieldN(ByVal iField As Integer, ByVal sLine As String, ByVal sSep As String) As Double
        Return ToDouble(getCSVField(iField, sLine, sSep))
    End Function

    Public Function getCharCount(ByVal sText As String, ByVal sChar As Char) As Integer
        Return sText.Count(Function(c) c = sChar)
    End Function

    Public Function ReadAllLines(ByVal sFile As String) As List(Of String)
        Return File.ReadAllLines(sFile).ToList()
    End Function

    Public Function ReadCompleteFile(ByVal sFile As String) As String
        Return File.ReadAllText(sFile)
    End Function

    Public Sub WriteCompleteFile(ByVal sFile As String, ByVal sText As String)
        File.WriteAllText(sFile, sText)
    End Sub

    Public Sub AppendToFile(ByVal sFile As String, ByVal sLine As String)
        File.AppendAllText(sFile, sLine & Environment.NewLine)
    End Sub

    ''' <summary>
    ''' A reader, such as a graphics system reading the feed, may hold the file for a moment, so a
    ''' failed write is tried again after a short pause. False after the last try.
    ''' </summary>
    Public Function RetriedWriteCompleteFile(ByVal sFile As String, ByVal sText As String) As Boolean
        For iTry As Integer = 1 To 5
            Try
                File.WriteAllText(sFile, sText)
                Return True
            Catch ex As Exception
                Thread.Sleep(50)
            End Try
        Next
        Return False
    End Function

    ''' <summary>
    ''' A day's name that is safe in a file name, such as 15Dec2026.
    ''' </summary>
    Public Function ShortReadableDate(ByVal dt As DateTime) As String
        Return dt.ToString("ddMMMyyyy", CultureInfo.InvariantCulture)
    End Function

    Public Function StandardDate(ByVal dt As DateTime, ByVal bWithTime As Boolean) As String
        Return dt.ToString(If(bWithTime, "yyyyMMdd\THHmmss", "yyyyMMdd"), CultureInfo.InvariantCulture)
    End Function

    Public Function getAppPath() As String
        Return AppDomain.CurrentDomain.BaseDirectory.TrimEnd(Path.DirectorySeparatorChar)
    End Function

    ''' <summary>
    ''' The product version without the build metadata that the SDK appends after "+".
    ''' </summary>
    Public Function GetAppVer() As String
        Return Application.ProductVersion.Split("+"c)(0)
    End Function

    ''' <summary>
    ''' Waits while the windows go on painting.
    ''' </summary>
    Public Sub pauseForSecs(ByVal dSecs As Double)
        Dim dtEnd As DateTime = DateTime.Now.AddSeconds(dSecs)
        Do While DateTime.Now < dtEnd
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

End Module
