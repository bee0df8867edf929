Namespace My

    ''' <summary>
    ''' The wind console opens, or the leaderboard when the program is started with "leader".
    ''' </summary>
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            If Me.CommandLineArgs.Contains("leader") Then
                Me.MainForm = My.Forms.frmMainLeader
            Else
                Me.MainForm = My.Forms.frmMain
            End If
        End Sub
    End Class

End Namespace
