Namespace JaMP_Player
Public Class FormSettings

    Private Sub FormSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Shows the stored settings, with defaults for any that aren't stored.
        AllSettings.LoadSettings(True, False)
    End Sub

    Private Sub buttonDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonDefaults.Click
        ' This also resets the shared settings at once; the registry changes only when OK saves.
        AllSettings.LoadSettings(True, True)
    End Sub

    Private Sub buttonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonOK.Click
        ' Number text that isn't numeric is saved as 0.
        AllSettings.SaveSettings()
        Me.Close()
    End Sub

End Class
End Namespace
