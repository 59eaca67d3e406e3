''' <summary>
''' Shows the player's main form on the shared UI thread and checks that it builds its layout: the
''' three group boxes carry their titles in order, the playlist sits inside its group, and four
''' private members read by reflection are set.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub P1_PlayerStartOpensItsLayoutAndCreatesItsParts()
        UI.Run(Sub()
                   Dim Main As JaMP_Player.Form1 = My.MyProject.Forms.JaMP_Player_Form1
                   Main.Show()
                   Assert.Equal(New String() {"Main Controls", "Equalizer", "Playlist"}, _
                       New String() {Main.GroupMC.Text, Main.GroupEQ.Text, Main.GroupPL.Text})
                   Assert.True(Main.GroupPL.Controls.Contains(Main.Playlist))
                   Assert.NotNull(UI.Member(Main, "Player"))
                   Assert.NotNull(UI.Member(Main, "PlayHistory"))
                   Assert.NotNull(UI.Member(Main, "RandomGen"))
                   Assert.NotNull(UI.Member(Main, "Pl_ItemsLeftToShuffleFrom"))
               End Sub)
    End Sub
End Class
