Imports Tiny_Player

Public Class StartTests

    <Fact> Sub Start_AppliesSavedStateAndListsTheLibrarysMatchingMusic()
        MakeLibrary("Lib1", 16000, "Alpha.mp3", "Real.WMA", "alpha.txt", "Beta.mp3")
        WriteConfig("Lib1", "~\Lib1", "AL", state:="Repeat;500,430;60,300;120,90")
        OnUi(Sub()
                 Dim main As Form1 = StartMain()
                 Assert.Equal("Tiny Player 3.2.1013", main.Text)
                 Assert.Equal({"1.", "2."}, Names(main.ListView1, 0))
                 Assert.Equal({"Alpha.mp3", "Real.WMA"}, Names(main.ListView1).OrderBy(Function(n) n))
                 Assert.True(main.B_Repeat.Checked)
                 Assert.False(main.B_Progress.Checked Or main.B_PreBack.Checked Or main.B_Random.Checked)
                 Assert.Equal(New Point(120, 90), main.Location)
                 Assert.Equal(New Size(500, 430), main.Size)
                 Assert.Equal({60, 300}, {main.L_Number.Width, main.L_MusicName.Width})
                 Assert.Equal("Lib1", main.DirBox.Text)
                 Assert.True(main.B_Play.Enabled And main.B_Next.Enabled And main.B_Pre.Enabled And main.B_Stop.Enabled)
                 Assert.False(main.B_ErrorMsg.Visible)
             End Sub)
    End Sub

End Class
