Imports Tiny_Player
Imports WMPLib

''' <summary>
''' Each test builds a library whose file sizes set the track lengths, then drives Form1 on its own
''' STA thread through OnUi.
''' </summary>
Public Class PlaybackTests
    ' A track's file plays for one second per 16,000 bytes.
    Private Const Second As Integer = 16000

    <Fact> Sub DoubleClick_HighlightsTheRow_ShowsItsName_AndPlays()
        ' At 60 * Second bytes each track lasts 60 s, so no track ends while the checks run.
        MakeLibrary("Lib1", 60 * Second, "One.mp3", "Two.mp3")
        WriteConfig("Lib1", "~\Lib1", "")
        OnUi(Sub()
                 Dim main As Form1 = StartMain()
                 Dim two As Integer = Row(main, "Two.mp3")
                 PlayRow(main, two)
                 Assert.Equal(WMPPlayState.wmppsPlaying, main.AxW2.playState)
                 Assert.Equal("Two.mp3", main.T_name.Text)
                 Assert.Equal(Color.LightGoldenrodYellow, main.ListView1.Items(two).BackColor)
                 ' T_Time shows the position as mm:ss, so "00:01" proves a second of playback
                 ' passed. WaitFor allows up to 10 s for it.
                 Assert.True(WaitFor(Function() main.T_Time.Text = "00:01"))
             End Sub)
    End Sub

    <Fact> Sub PlayPause_TogglesThePlayer_AndDoesNothingWithoutATrack()
        MakeLibrary("Lib1", 60 * Second, "One.mp3")
        WriteConfig("Lib1", "~\Lib1", "")
        OnUi(Sub()
                 Dim main As Form1 = StartMain()
                 ' Before any row is played the player holds no file, so Play must neither start
                 ' anything nor flip the button text.
                 main.B_Play.PerformClick()
                 Assert.Equal("Play", main.B_Play.Text)
                 Assert.NotEqual(WMPPlayState.wmppsPlaying, main.AxW2.playState)
                 PlayRow(main, 0)
                 Assert.Equal("Pause", main.B_Play.Text)
                 ' The button shows the action a click would take: Pause while playing, Play while
                 ' paused (English entries 26 and 25).
                 main.B_Play.PerformClick()
                 Assert.Equal(WMPPlayState.wmppsPaused, main.AxW2.playState)
                 Assert.Equal("Play", main.B_Play.Text)
                 main.B_Play.PerformClick()
                 Assert.Equal(WMPPlayState.wmppsPlaying, main.AxW2.playState)
                 Assert.Equal("Pause", main.B_Play.Text)
             End Sub)
    End Sub

    <Fact> Sub Stop_StopsThePlayer_AndClearsHighlightNameAndTime()
        MakeLibrary("Lib1", 60 * Second, "One.mp3")
        WriteConfig("Lib1", "~\Lib1", "")
        OnUi(Sub()
                 Dim main As Form1 = StartMain()
                 PlayRow(main, 0)
                 ' Waiting until a second has passed makes the later check that Stop resets T_Time
                 ' to "00:00" meaningful.
                 Assert.True(WaitFor(Function() main.T_Time.Text = "00:01"))
                 main.B_Stop.PerformClick()
                 Assert.Equal(WMPPlayState.wmppsStopped, main.AxW2.playState)
                 ' White is the unhighlighted row colour, against LightGoldenrodYellow for the
                 ' playing row.
                 Assert.Equal(Color.White, main.ListView1.Items(0).BackColor)
                 Assert.Equal({"None", "00:00"}, {main.T_name.Text, main.T_Time.Text})
             End Sub)
    End Sub

    <Fact> Sub PreviousAndNext_MoveOneRow_WrappingAround()
        MakeLibrary("Lib1", 60 * Second, "One.mp3", "Two.mp3", "Three.mp3")
        MakeLibrary("Lib2", 60 * Second, "Four.mp3")
        WriteConfig("Lib1,Lib2", "~\Lib1,~\Lib2", ",")
        OnUi(Sub()
                 Dim main As Form1 = StartMain()
                 ' Row order comes from the form, not from the file names, so expected names are
                 ' read from the list rather than assumed.
                 Dim rows() As String = Names(main.ListView1)
                 PlayRow(main, 0)
                 ' From row 0 of 3, Previous wraps to row 2. Next then wraps back to 0, and a
                 ' second Next steps to 1.
                 main.B_Pre.PerformClick()
                 Assert.Equal(rows(2), main.T_name.Text)
                 Assert.Equal(Color.LightGoldenrodYellow, main.ListView1.Items(2).BackColor)
                 main.B_Next.PerformClick()
                 Assert.Equal(rows(0), main.T_name.Text)
                 main.B_Next.PerformClick()
                 Assert.Equal(rows(1), main.T_name.Text)
                 Assert.True(WaitFor(Function() main.AxW2.playState = WMPPlayState.wmppsPlaying))
                 ' From the last row of a longer list, Previous on a shorter one stays inside it.
                 PlayRow(main, 2) : main.DirBox.DropDownItems(1).PerformClick()
                 ' The playing row was 2 of Lib1's three rows, but Lib2 has one row, so the only
                 ' row inside it is 0, Four.mp3.
                 main.B_Pre.PerformClick()
                 Assert.Equal("Four.mp3", main.T_name.Text)
             End Sub)
    End Sub

    <Fact> Sub TrackEnd_GoesOnByTheCheckedMode()
        MakeLibrary("Lib1", 60 * Second, "One.mp3", "Two.mp3", "Three.mp3")
        ' New Byte(Second \ 2) has 8,001 bytes (upper bound 8,000), so Short.mp3 lasts about 0.5 s
        ' and ends well within each WaitFor.
        IO.File.WriteAllBytes(Home & "/Lib1/Short.mp3", New Byte(Second \ 2) {})
        ' With no file names given, Empty is an empty folder.
        MakeLibrary("Empty", 1)
        WriteConfig("Lib1,Empty", "~\Lib1,~\Empty", ",")
        OnUi(Sub()
                 Dim main As Form1 = StartMain()
                 Dim rows() As String = Names(main.ListView1)
                 ' Lib1 holds four files here, so n is 4.
                 Dim n As Integer = rows.Length, i As Integer = Row(main, "Short.mp3"), ends As Integer
                 ' Counts track ends; handlers run in the order added, so Form1's is added again after it.
                 Dim player As AxWMPLib.AxWindowsMediaPlayer = main.AxW2
                 AddHandler player.PlayStateChange, Sub() If player.playState = WMPPlayState.wmppsMediaEnded Then ends += 1
                 ' Setting AxW2 again rebinds Form1's handlers behind the counter, so the counter
                 ' reads playState before Form1 can load the next track.
                 main.AxW2 = player
                 Dim modes() As ToolStripButton = {main.B_Progress, main.B_PreBack, main.B_Repeat, main.B_Random}
                 ' These are the expected next names for Progressive, Reverse and Repeat: one row
                 ' on, one row back and the same row. Adding n keeps i - 1 from going negative;
                 ' for i = 0, (0 + 4 - 1) Mod 4 = 3. Random has no single answer, so it is only
                 ' checked to be a listed name.
                 Dim expected() As String = {rows((i + 1) Mod n), rows((i + n - 1) Mod n), rows(i)}
                 For m As Integer = 0 To 3
                     modes(m).PerformClick()
                     ' Exactly the clicked mode is checked: the four buttons act as one choice.
                     Assert.Equal({modes(m)}, modes.Where(Function(b) b.Checked))
                     ends = 0
                     PlayRow(main, i)
                     ' A counted end followed by Playing again means Short.mp3 ran out and the
                     ' next track has started.
                     Assert.True(WaitFor(Function() ends >= 1 AndAlso player.playState = WMPPlayState.wmppsPlaying))
                     If m < 3 Then Assert.Equal(expected(m), main.T_name.Text) Else Assert.Contains(main.T_name.Text, rows)
                 Next
                 ' A track that ends after the list was reloaded to an empty folder stops playback.
                 PlayRow(main, i) : main.DirBox.DropDownItems(1).PerformClick()
                 ' Switching to Empty leaves no next track when Short.mp3 ends half a second
                 ' later.
                 Assert.True(WaitFor(Function() main.T_name.Text = "None" AndAlso player.playState = WMPPlayState.wmppsStopped))
             End Sub)
    End Sub

    <Fact> Sub TrackEnd_MarksAFileGoneFromDisk_AndSkipsIt()
        MakeLibrary("Lib1", 60 * Second, "One.mp3", "Two.mp3")
        IO.File.WriteAllBytes(Home & "/Lib1/Short.mp3", New Byte(Second \ 2) {})
        WriteConfig("Lib1", "~\Lib1", "")
        OnUi(Sub()
                 Dim main As Form1 = StartMain()
                 Dim rows() As String = Names(main.ListView1)
                 Dim i As Integer = Row(main, "Short.mp3")
                 ' This deletes the file one row after Short.mp3 in list order. For i = 2 that is
                 ' row 0. Its row stays in the list.
                 IO.File.Delete(Home & "/Lib1/" & rows((i + 1) Mod 3))
                 PlayRow(main, i)
                 ' The config's state is Progressive, so skipping the gone row lands two rows on
                 ' from Short.mp3.
                 Assert.True(WaitFor(Function() main.T_name.Text = rows((i + 2) Mod 3)))
                 ' ImageIndex 2 is how the form marks a row whose file is missing. playGone checks
                 ' the same value.
                 Assert.Equal(2, main.ListView1.Items((i + 1) Mod 3).ImageIndex)
                 ' Repeat can't load a missing file again, and no mode goes on once no file is left: both stop.
                 Dim playGone As Action(Of Integer) = Sub(r)
                                                          IO.File.Delete(Home & "/Lib1/" & rows(r))
                                                          main.ListView1.Items(r).Selected = True : Raise(main.ListView1, "DoubleClick", EventArgs.Empty)
                                                          ' These checks follow the double-click at once,
                                                          ' without WaitFor, so the row mark, the reset name
                                                          ' and Timer1 turning off must all happen inside the
                                                          ' double-click handling.
                                                          Assert.Equal({"None", "2", "False"}, {main.T_name.Text, main.ListView1.Items(r).ImageIndex.ToString, main.Timer1.Enabled.ToString})
                                                      End Sub
                 ' Repeat is tried on row (i + 2) Mod 3, the last file left besides Short.mp3.
                 ' Progressive is then tried on Short.mp3, after which no file remains.
                 main.B_Repeat.PerformClick() : playGone((i + 2) Mod 3)
                 main.B_Progress.PerformClick() : playGone(i)
             End Sub)
    End Sub

    <Fact> Sub Volume_FollowsTheSlider_AndMuteToggles()
        MakeLibrary("Lib1", 60 * Second, "One.mp3")
        WriteConfig("Lib1", "~\Lib1", "")
        OnUi(Sub()
                 Dim main As Form1 = StartMain()
                 For Each value As Integer In {30, 0, 40}
                     ' Setting Value raises no Scroll event, so Scroll is raised by hand as a drag
                     ' would.
                     main.TrackBar.Value = value : Raise(main.TrackBar, "Scroll", EventArgs.Empty)
                     Assert.Equal(value, main.AxW2.settings.volume)
                     ' The button names the action a click would take: at 0 it offers Volume,
                     ' otherwise Mute.
                     Assert.Equal(If(value = 0, "Volume", "Mute"), main.B_Volume.Text)
                 Next
                 ' Mute from 40 sets both the player and the slider to 0.
                 main.B_Volume.PerformClick()
                 Assert.Equal({0, 0}, {main.AxW2.settings.volume, main.TrackBar.Value})
                 ' Clicking again restores 100, not the earlier 40.
                 main.B_Volume.PerformClick()
                 Assert.Equal({100, 100}, {main.AxW2.settings.volume, main.TrackBar.Value})
             End Sub)
    End Sub

    <Fact> Sub ElapsedTime_CountsEachSecond_AndGoesOnFromASeek()
        ' 1,260 s of bytes makes a 21-minute track. A click at half the width seeks to about 630
        ' s, shown as 10:30, and 10:31 follows about a second later.
        MakeLibrary("Lib1", 1260 * Second, "Long.mp3")
        WriteConfig("Lib1", "~\Lib1", "")
        OnUi(Sub()
                 Dim main As Form1 = StartMain()
                 PlayRow(main, 0)
                 Assert.True(WaitFor(Function() main.T_Time.Text = "00:01"))
                 Raise(main.AxW2, "MouseClick", New MouseEventArgs(MouseButtons.Left, 1, main.AxW2.Width \ 2, 5, 0))
                 Assert.True(WaitFor(Function() main.T_Time.Text = "10:31"))
             End Sub)
    End Sub

    <Fact> Sub SaveInSettings_KeepsThePlayingTrack_AndThePauseButton()
        MakeLibrary("Lib1", 60 * Second, "One.mp3")
        WriteConfig("Lib1", "~\Lib1", "")
        OnUi(Sub()
                 Dim main As Form1 = StartMain()
                 PlayRow(main, 0)
                 Dim settings As Conf = OpenSettings(main)
                 ' Answer must be queued before the click: Save shows a modal message box, and
                 ' PerformClick returns only after the timer closes it.
                 Answer(DialogResult.Yes)
                 settings.B_Save.PerformClick()
                 ' Saving while a track plays must keep it loaded with the button on Pause. The
                 ' next click proves this by pausing.
                 Assert.Equal({"One.mp3", "Pause"}, {main.T_name.Text, main.B_Play.Text})
                 main.B_Play.PerformClick()
                 Assert.Equal(WMPPlayState.wmppsPaused, main.AxW2.playState)
             End Sub)
    End Sub
End Class
