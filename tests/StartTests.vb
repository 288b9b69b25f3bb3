Imports Tiny_Player

''' <summary>
''' Tests that the player's main window applies its config at start and saves its window state on
''' close. Each test builds a library folder and config files, then starts the form on the UI thread
''' and checks what it shows. The cases cover a saved window state, a missing folder, an unknown
''' language, mismatched library lines, a second running copy, and a state written on close that the
''' next start reads back.
''' </summary>
Public Class StartTests

    <Fact> Sub Start_AppliesSavedStateAndListsTheLibrarysMatchingMusic()
        MakeLibrary("Lib1", 16000, "Alpha.mp3", "Real.WMA", "alpha.txt", "Beta.mp3")
        ' The state string is made of a mode, a size, two column widths and a location, which is
        ' what the asserts below check.
        WriteConfig("Lib1", "~\Lib1", "AL", state:="Repeat;500,430;60,300;120,90")
        OnUi(Sub()
                 Dim main As Form1 = StartMain()
                 Assert.Equal("Tiny Player 3.2.1013", main.Text)
                 Assert.Equal({"1.", "2."}, Names(main.ListView1, 0))
                 ' Only Alpha.mp3 and Real.WMA pass: the filter AL matches in any case, alpha.txt
                 ' is dropped by its extension, and Beta.mp3 is dropped by the filter. The names
                 ' are sorted because the test does not fix their listing order.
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

    <Fact> Sub Start_MarksMissingFolders_MovesAnOffScreenWindow_AndFallsBackToEnglish()
        MakeLibrary("Lib1", 16000, "One.mp3")
        ' The location -5,40 is off screen and zh has no text table, so the window moves to
        ' 200,200 and the labels stay in English. The filter list ",x" gives Lib1 no filter and
        ' Gone the filter x.
        WriteConfig("Lib1,Gone", "~\Lib1,~\Gone", ",x", language:="zh", state:="Random;450,420;50,355;-5,40")
        OnUi(Sub()
                 Dim main As Form1 = StartMain()
                 Assert.Equal(New Point(200, 200), main.Location)
                 Assert.Equal("Previous", main.B_Pre.Text)
                 ' A Tag of -1 marks the folder that could not be found, and 0 marks the one that
                 ' exists.
                 Assert.Equal(-1, main.DirBox.DropDownItems(1).Tag)
                 Assert.Equal(0, main.DirBox.DropDownItems(0).Tag)
                 Assert.True(main.B_ErrorMsg.Visible)
                 Assert.Equal("※These folders can't be found" & vbCrLf & "Gone：~\Gone", main.B_ErrorMsg.ToolTipText)
                 Assert.Equal("~\Gone" & vbCrLf & "Filter: x", main.DirBox.DropDownItems(1).ToolTipText)
             End Sub)
    End Sub

    <Fact> Sub Start_WithUnmatchedLibraryLines_SaysUnknownFormatAndOpensSettings()
        MakeLibrary("Lib1", 16000, "One.mp3")
        ' There are two library names but only one path, so the lines do not pair up.
        WriteConfig("Lib1,Lib2", "~\Lib1", "")
        OnUi(Sub()
                 Messages.Clear()
                 ' The reply is set before StartMain because the message box opens during start.
                 Answer(DialogResult.OK)
                 Dim main As Form1 = StartMain()
                 Assert.Equal({"Unknown format of the config file. Please set the music libraries again."}, Messages)
                 Dim settings As Conf = Tiny_Player.My.MyProject.Forms.Conf
                 Assert.True(main.Visible And settings.Visible)
                 Assert.Equal({"Lib1"}, Names(settings.ListView1, 0))
             End Sub)
    End Sub

    <Fact> Sub SecondStart_EndsAtOnce_AndTheFirstKeepsRunning()
        WriteConfig("Lib1", "~\Lib1", "")
        ' Started as the README starts it, through the runtime copy named after the program.
        Dim runtime As String = IO.Path.Combine(Home, "TinyPlayer"), program As String = """" & runtime & ".exe"""
        Dim first As Process = Process.Start(runtime, program), second As Process = Nothing
        Try
            ' The pause lets the first copy start fully before the second one runs.
            Threading.Thread.Sleep(3000)
            second = Process.Start(runtime, program)
            Assert.True(second.WaitForExit(5000))
            Assert.False(first.HasExited)
        Finally
            ' Both processes are killed even when an assert fails, and second stays Nothing if its
            ' start threw.
            For Each running As Process In {first, second}
                If running IsNot Nothing AndAlso Not running.HasExited Then running.Kill()
            Next
        End Try
    End Sub

    <Fact> Sub Close_WritesTheWindowState_AndTheNextStartRestoresIt()
        MakeLibrary("Lib1", 16000, "One.mp3")
        WriteConfig("Lib1", "~\Lib1", "")
        OnUi(Sub()
                 Dim main As Form1 = StartMain()
                 main.B_PreBack.PerformClick()
                 main.Location = New Point(150, 160) : main.Size = New Size(480, 400)
                 main.L_Number.Width = 70 : main.L_MusicName.Width = 250
                 main.Close()
             End Sub)
        ' Close writes the state file in sections, with B_PreBack saved as Reverse.
        Assert.Equal("[State]|Reverse|[Windows]|480,400|[Column]|70,250|[Location]|150,160", String.Join("|", IO.File.ReadAllLines(Home & "/config/Data2.config")))
        OnUi(Sub()
                 Dim main As Form1 = StartMain()
                 Assert.True(main.B_PreBack.Checked)
                 Assert.Equal(New Rectangle(150, 160, 480, 400), main.Bounds)
                 Assert.Equal({70, 250}, {main.L_Number.Width, main.L_MusicName.Width})
             End Sub)
    End Sub

End Class
