Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.cSteamMod.cSteam
        End Sub
    End Class
End Namespace
