''' <summary>
''' A music player form that lists .mp3 and .wma files from configured library folders and plays
''' them through the AxW2 media player control. On load it reads Data1.config (library names, paths,
''' filters, language) and Data2.config (play mode, window size, column widths, location), and on
''' close it writes Data2.config back. Choosing a library runs LoadConfig, which sets ReadPath and
''' NowDR, then LoadFile, which fills ListView1, then SetPlayButtons. The row index s and the file
''' name next_s are the shared current-track state. Next_Music and Previous_Music move s and
''' recolour the rows, and Set_nextM_URL_Mname_checkPath loads that row's file into the player,
''' whose end-of-media event calls When_Time_Up_Next_music to pick the next row by the mode in
''' state.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' next_s holds the file name of the current row, as shown in subitem 1. state holds one of
    ''' four mode strings, and Form1_Load turns any other saved value into "Random".
    ''' </summary>
    Public next_s As String, state As String = "Progressive"
    Public NowDR As String


    ''' <summary>
    ''' s is the index of the highlighted row in ListView1, and ReadPath is the folder LoadFile
    ''' lists.
    ''' </summary>
    Private s As Integer = 0, ReadPath As String
    ''' <summary>
    ''' These are parallel arrays, one entry per library at the same index: display name, folder,
    ''' and a file-name filter. A path starting with "~" is relative to the startup folder.
    ''' </summary>
    Private S_Name() As String, S_Path() As String, S_Values() As String
    Public NowItemTag As Byte
    ''' <summary>
    ''' Ts and Tm are the seconds and minutes of the elapsed-time label. Timer1_Tick advances them,
    ''' and player position changes overwrite them.
    ''' </summary>
    Private Ts As Byte = 0, Tm As Byte = 0


    Public Function PrevInstance() As Boolean
        ' The returned array includes this process, so an upper bound above 0 means at least two
        ' processes share this name.
        If UBound(Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName)) > 0 Then Return True Else Return False
    End Function

    Private Sub Form1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        Dim write_data As String
        ' Data2.config is four pairs of lines, a header then a value. Form1_Load reads indexes 1,
        ' 3, 5 and 7, so adding or reordering a section shifts those reads. Example: "[Windows]"
        ' followed by "450,420".
        ' A minimized window's own bounds are not the ones to restore.
        Dim b As Rectangle = If(Me.WindowState = FormWindowState.Minimized, Me.RestoreBounds, Me.Bounds)
        write_data = "[State]" & vbCrLf & state & vbCrLf & "[Windows]" & vbCrLf & b.Width & "," & b.Height & vbCrLf & "[Column]" & vbCrLf & L_Number.Width & "," & L_MusicName.Width & vbCrLf & "[Location]" & vbCrLf & b.X & "," & b.Y
        ' The whole file is rewritten each time, so nothing else stored in it survives.
        IO.File.WriteAllText(Application.StartupPath & "\config\Data2.config", write_data)

    End Sub


    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load

        If PrevInstance() = True Then End

        AxW2.enableContextMenu = False
        AxW2.settings.volume = 100
        LoadData1 = IO.File.ReadAllLines(Application.StartupPath & "\config\Data1.config")
        LoadData2 = IO.File.ReadAllLines(Application.StartupPath & "\config\Data2.config")

        ' Index 1 is the value line under the "[State]" header.
        state = LoadData2(1)
        Select Case state
            Case "Progressive"
                B_Progress.Checked = True
            Case "Reverse"
                B_PreBack.Checked = True
            Case "Random"
                B_Random.Checked = True
            Case "Repeat"
                B_Repeat.Checked = True
            Case Else
                state = "Random" : B_Random.Checked = True
        End Select

        Try
            Dim tmp_s() As String = LoadData2(3).Split(",")
            Dim tmp_n() As String = LoadData2(5).Split(",")
            Dim tmp_l() As String = LoadData2(7).Split(",")

            ' Strings are compared to numbers here, so a non-numeric entry throws into the Catch.
            ' The check uses only the primary screen. For example, a saved X of 5000 on a
            ' 1920-wide screen resets the location to 200,200.
            If tmp_l(0) < 0 Or tmp_l(1) < 0 Or tmp_l(0) > Screen.PrimaryScreen.Bounds.Width Or tmp_l(1) > Screen.PrimaryScreen.Bounds.Height Then
                tmp_l(0) = 200 : tmp_l(1) = 200
            End If

            ' Location, size and then column widths are applied in order. A bad value stops the
            ' later steps, and those keep their designer values.
            ' The saved location takes the place of the designer's centred start.
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(tmp_l(0), tmp_l(1))
            Me.Size = New Size(CInt(tmp_s(0)), CInt(tmp_s(1)))
            L_Number.Width = CInt(tmp_n(0))
            L_MusicName.Width = CInt(tmp_n(1))
        Catch ex As Exception
        End Try

        Try
            ' Index 7 of Data1.config selects the language, and 2 is used when it is missing or
            ' not a Byte.
            ReadLanFormS(CByte(LoadData1(7)))
        Catch ex As Exception
            ReadLanFormS(2)
        End Try

        Try
            ' The first library opens at start. If its config can't be read, a message appears and
            ' Conf opens.
            LoadConfig(0)
            LoadDir()
        Catch ex As Exception
            MsgBox(MsgFormat) : Conf.Show()
        End Try

        Try
            ' If the listing fails, SetPlayButtons is skipped and the play buttons keep their
            ' designer state, which is disabled.
            LoadFile(0)
            SetPlayButtons()
        Catch ex As Exception
        End Try

    End Sub

    Public Sub LoadDir()
        DirBox.DropDownItems.Clear()
        B_ErrorMsg.ToolTipText = TipMissingDirs
        B_ErrorMsg.Visible = False

        ' The loop index equals the position of the item just added, so DropDownItems(i) on the
        ' tooltip line refers to that item.
        For i As Byte = 0 To CByte(S_Name.Length) - 1
            ' Example: "~\music" is checked as StartupPath & "\music". A missing folder gets the
            ' exclamation icon and Tag -1, which DirBox_DropDownItemClicked ignores, and it is
            ' appended to the error button's tooltip.
            If (Not S_Path(i).StartsWith("~") And IO.Directory.Exists(S_Path(i))) Or (S_Path(i).StartsWith("~") And IO.Directory.Exists(Application.StartupPath & S_Path(i).Remove(0, 1))) Then
                DirBox.DropDownItems.Add(S_Name(i), My.Resources.folder1).Tag = i
            Else
                DirBox.DropDownItems.Add(S_Name(i), My.Resources.exclamation).Tag = -1
                With B_ErrorMsg
                    .ToolTipText &= vbCrLf & S_Name(i) & "：" & S_Path(i)
                End With
                B_ErrorMsg.Visible = True
            End If
            DirBox.DropDownItems(i).ToolTipText = S_Path(i) & vbCrLf & TipFilter & S_Values(i)
        Next
    End Sub

    ''' <summary>
    ''' N picks the filter S_Values(N). A file must have an .mp3 or .wma extension and a name
    ''' containing the filter, both compared in lower case.
    ''' </summary>
    Public Sub LoadFile(N As Byte) '顯示庫資料夾內待播歌曲

        ListView1.Items.Clear()
        Dim Folder As New IO.DirectoryInfo(ReadPath)
        ' A folder deleted or renamed since leaves the list empty.
        If Not Folder.Exists Then Exit Sub
        Dim Files() As IO.FileInfo = Folder.GetFiles()
        Dim File As IO.FileInfo
        Dim Type As String = ""
        Dim mMusic As Integer = 0

        For Each File In Files
            Type = File.Extension.ToLower
            If (Type = ".mp3" Or Type = ".wma") And File.Name.ToLower.Contains(S_Values(N).ToLower) Then
                mMusic += 1
                ' Rows are numbered "1.", "2." and so on with icon 1. Subitem 1 holds the bare
                ' file name, which other methods join to NowDR to build the full path.
                ListView1.Items.Add(mMusic & ".").SubItems.Add(File.Name) : ListView1.Items(mMusic - 1).ImageIndex = 1
            End If
        Next

        ' After a refresh, the highlight returns only if row s still holds the current file. An
        ' index past the new list's end is swallowed.
        Try : If ListView1.Items(s).SubItems(1).Text = next_s Then SetColor()
        Catch ex As Exception
        End Try
        ' On a shorter list s moves to its last row, so Previous and Repeat find a row there.
        If s >= ListView1.Items.Count Then s = Math.Max(ListView1.Items.Count - 1, 0)

    End Sub

    Public Sub LoadConfig(N As Byte) '顯示當前音樂庫
        ' The highlight on row s is cleared before LoadFile rebuilds the list.
        ResetColor()
        ' Data1.config is read again, so changes saved from Conf appear on refresh or on a library
        ' switch.
        LoadData1 = IO.File.ReadAllLines(Application.StartupPath & "\config\Data1.config")
        S_Name = SplitList(LoadData1(1))
        S_Path = SplitList(LoadData1(3))
        S_Values = SplitList(LoadData1(5))
        If S_Path(N).StartsWith("~") Then : ReadPath = Application.StartupPath & S_Path(N).Remove(0, 1) : Else : ReadPath = S_Path(N) : End If

        NowDR = ReadPath : DirBox.Text = S_Name(N)
        ' NowItemTag lets the refresh button reload the same library and filter.
        NowItemTag = N

    End Sub

    Public Sub SetPlayButtons() '顯示下半panel
        If ListView1.Items.Count > 0 Then
            B_Play.Enabled = True
            B_Next.Enabled = True
            B_Pre.Enabled = True
            B_Stop.Enabled = True
        Else
            B_Play.Enabled = False
            B_Next.Enabled = False
            B_Pre.Enabled = False
            B_Stop.Enabled = False
        End If
    End Sub

    Public Sub ResetColor()
        Try
            ' The Try absorbs an empty list or an s past its end.
            ListView1.Items(s).ForeColor = Color.Black
            ListView1.Items(s).Font = New Font("Arial", 9, FontStyle.Regular)
            ListView1.Items(s).BackColor = Color.White
        Catch ex As Exception
        End Try
    End Sub

    Public Sub SetColor()
        ListView1.Items(s).Font = New Font("Arial", 9, FontStyle.Bold)
        ListView1.Items(s).ForeColor = Color.DodgerBlue
        ListView1.Items(s).BackColor = Color.LightGoldenrodYellow
    End Sub

    Private Sub ListView1_DoubleClick(sender As Object, e As EventArgs) Handles ListView1.DoubleClick
        Reset_TimeText()
        ResetColor()

        If ListView1.SelectedItems.Count = 0 Then Exit Sub

        ' s becomes the clicked row. Button_Play sets the pause label before the URL is assigned,
        ' and the player's Ready event then starts playback.
        next_s = ListView1.SelectedItems(0).SubItems(1).Text
        s = ListView1.SelectedItems(0).Index
        SetColor()
        Button_Play()
        Set_nextM_URL_Mname_checkPath()
        ' The counter stays off when check_path stopped playback.
        Timer1.Enabled = (B_Play.Text = MPause)
    End Sub

    Public Sub Set_nextM_URL_Mname_checkPath()
        next_s = ListView1.Items(s).SubItems(1).Text

        ' Assigning the URL loads the file. AxW2_PlayStateChange calls play once the state reaches
        ' Ready.
        AxW2.URL = NowDR & "\" & next_s
        ' A Tag of 1 marks that a track is loaded, and stop_state sets it back to 0.
        T_name.Text = next_s : T_name.Tag = 1
        check_path()
    End Sub

    Private Sub 重新載入ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles B_Refresh.Click
        ' An empty NowDR means no library has been loaded yet.
        If NowDR <> "" Then LoadConfig(NowItemTag) : LoadFile(NowItemTag) : SetPlayButtons()

    End Sub

    Private Sub pre_b_Click(sender As Object, e As EventArgs) Handles B_Pre.Click
        Previous_Music()
        Set_nextM_URL_Mname_checkPath()
    End Sub

    Public Sub Previous_Music()
        Reset_TimeText()
        Button_Play()
        ResetColor()
        ' Moving back from the first row wraps to the last, so s=0 in a 5-row list becomes 4.
        If (s - 1) >= 0 Then : s -= 1 : ElseIf (s - 1) < 0 Then : s = ListView1.Items.Count - 1 : End If
        SetColor()
    End Sub

    Private Sub next_b_Click(sender As Object, e As EventArgs) Handles B_Next.Click
        Next_Music()
        Set_nextM_URL_Mname_checkPath()
    End Sub

    Public Sub Next_Music()
        Reset_TimeText()
        Button_Play()
        ResetColor()

        Select Case state
            Case "Random"
                ' The upper bound is exclusive, so any row can come up, including the current one
                ' again.
                Dim rand As New Random : s = rand.Next(0, ListView1.Items.Count)
            Case Else
                ' Moving past the last row wraps to 0.
                If (s + 1) <= (ListView1.Items.Count - 1) Then : s += 1 : Else : s = 0 : End If
        End Select

        SetColor()
    End Sub

    Private Sub play_b_Click(sender As Object, e As EventArgs) Handles B_Play.Click
        ' MNull is the title text when nothing is loaded, and then the button does nothing.
        If T_name.Text <> MNull Then
            ' The button's own label gives the state: MPause shows while playing, so a click
            ' pauses.
            Select Case B_Play.Text
                Case MPlay
                    Button_Play()
                    AxW2.Ctlcontrols.play()
                Case MPause
                    Button_Pause()
                    AxW2.Ctlcontrols.pause()
            End Select
        End If
    End Sub

    Public Sub Button_Pause()
        Timer1.Enabled = False : B_Play.Image = My.Resources.Bplay : B_Play.Text = MPlay
        B_Play.Tag = 0
    End Sub

    Public Sub Button_Play()
        ' Timer1 drives the elapsed-time counter and runs only while in the playing state.
        Timer1.Enabled = True : B_Play.Image = My.Resources.Bpause : B_Play.Text = MPause
        B_Play.Tag = 1
    End Sub

    Private Sub stop_b_Click(sender As Object, e As EventArgs) Handles B_Stop.Click
        stop_state()
    End Sub

    Public Sub stop_state()
        ResetColor()
        Button_Pause()
        T_name.Tag = 0 : Timer1.Enabled = False : T_Time.Text = "00:00" : T_name.Text = MNull
        AxW2.Ctlcontrols.stop()
    End Sub

    Public Sub When_Time_Up_Next_music()
        Reset_TimeText()
        If state = "Repeat" Then
            ' Assigning the current source URL again reloads the same file, which restarts it.
            If AxW2.URL <> "" Then AxW2.URL = AxW2.currentMedia.sourceURL
        Else
            ' Disabled play buttons mean the list is empty, so there is nothing to advance to.
            If B_Play.Enabled = False Then : stop_state() : Else
                Select Case state
                    Case "Random"
                        Next_Music()
                    Case "Progressive"
                        Next_Music()
                    Case "Reverse"
                        Previous_Music()
                End Select
            End If
        End If
        ' An empty list has no row to load.
        If ListView1.Items.Count > 0 Then Set_nextM_URL_Mname_checkPath()
    End Sub

    Private Sub 循序播放_Click(sender As Object, e As EventArgs) Handles B_Progress.Click
        state = "Progressive" : check_state()
    End Sub

    Private Sub 隨機播放_Click(sender As Object, e As EventArgs) Handles B_Random.Click
        state = "Random" : check_state()
    End Sub

    Private Sub 重複播放_Click(sender As Object, e As EventArgs) Handles B_Repeat.Click
        state = "Repeat" : check_state()
    End Sub

    Private Sub 逆向播放_Click(sender As Object, e As EventArgs) Handles B_PreBack.Click
        state = "Reverse" : check_state()
    End Sub

    Public Sub check_state()
        B_Progress.Checked = False : B_PreBack.Checked = False : B_Random.Checked = False : B_Repeat.Checked = False

        Select Case state

            Case "Progressive"
                B_Progress.Checked = True
            Case "Reverse"
                B_PreBack.Checked = True
            Case "Random"
                B_Random.Checked = True
            Case "Repeat"
                B_Repeat.Checked = True
        End Select
    End Sub

    Private Sub TrackBar_Scroll(sender As Object, e As EventArgs) Handles TrackBar.Scroll
        If B_Volume.Text = MVol Then
            ' The label MVol shows while muted, so moving the slider in that state unmutes at the
            ' slider's value. Dragging to 0 mutes.
            B_Volume.Text = Mmute : B_Volume.Image = My.Resources.volume : AxW2.settings.volume = TrackBar.Value
        ElseIf TrackBar.Value = 0 Then
            B_Volume.Text = MVol : B_Volume.Image = My.Resources.mute : AxW2.settings.volume = 0
        Else
            AxW2.settings.volume = TrackBar.Value
        End If
    End Sub

    Public Sub check_path()
        If AxW2.URL <> "" Then
            ' A file that has vanished gets icon 2, and playback moves on by the current mode. It
            ' stops instead in Repeat, which would load the same file again, and when no file of
            ' the list is left.
            If Not IO.File.Exists(AxW2.currentMedia.sourceURL) Then
                ListView1.Items(s).ImageIndex = 2
                If state = "Repeat" Or Not ListView1.Items.Cast(Of ListViewItem).Any(Function(i) IO.File.Exists(NowDR & "\" & i.SubItems(1).Text)) Then stop_state() Else When_Time_Up_Next_music()
            End If
        End If
    End Sub

    Private Sub vol_Click(sender As Object, e As EventArgs) Handles B_Volume.Click
        Select Case B_Volume.Text
            Case Mmute
                ' Muting and unmuting also move the slider, to 0 or 100, to keep it in step with
                ' the volume.
                B_Volume.Text = MVol : B_Volume.Image = My.Resources.mute : AxW2.settings.volume = 0 : TrackBar.Value = 0
            Case MVol
                B_Volume.Text = Mmute : B_Volume.Image = My.Resources.volume : AxW2.settings.volume = 100 : TrackBar.Value = 100
        End Select
    End Sub

    Private Sub 設定_Click(sender As Object, e As EventArgs) Handles B_Config.Click
        Conf.Show()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Ts += 1
        ' Seconds carry into minutes at 60. For example, Tm 0 and Ts 59 tick to Tm 1 and Ts 0,
        ' shown as "01:00".
        If Ts = 60 Then : Tm += 1 : Ts = 0 : End If
        ' Seconds below 10 get a leading zero. For example, Tm 3 and Ts 7 give "03:07".
        If Ts < 10 Then : T_Time.Text = Format(Tm, "00") & ":0" & Ts : Else : T_Time.Text = Format(Tm, "00") & ":" & Ts : End If
    End Sub

    Public Sub Reset_TimeText()
        Ts = 0 : Tm = 0 : End Sub

    Private Sub DirBox_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles DirBox.DropDownItemClicked
        ' Libraries whose folder is missing carry Tag -1 and can't be opened.
        If e.ClickedItem.Tag <> -1 Then
            LoadConfig(CByte(e.ClickedItem.Tag))
            LoadFile(CByte(e.ClickedItem.Tag))
            SetPlayButtons()
        End If
    End Sub

    Private Sub AxW2_PlayStateChange(sender As Object, e As AxWMPLib._WMPOCXEvents_PlayStateChangeEvent) Handles AxW2.PlayStateChange
        With AxW2
            ' Media ended moves on by mode. Ready starts playback after a URL change. Stopped
            ' resets the buttons, title and counter through stop_state.
            If .playState = WMPLib.WMPPlayState.wmppsMediaEnded Then
                When_Time_Up_Next_music()
            ElseIf .playState = WMPLib.WMPPlayState.wmppsReady Then
                Try
                    ' The Try absorbs a failing play call, and the player keeps its Ready state.
                    AxW2.Ctlcontrols.play()
                Catch ex As Exception
                End Try
            ElseIf .playState = WMPLib.WMPPlayState.wmppsStopped Then
                stop_state()
            End If
        End With
    End Sub

    Private Sub AxW2_PositionChange(sender As Object, e As AxWMPLib._WMPOCXEvents_PositionChangeEvent) Handles AxW2.PositionChange
        If AxW2.Ctlcontrols.currentPositionString <> "" Then
            ' The position string is read as "mm:ss": characters 4–5 are seconds and 1–2 are
            ' minutes. For example, "02:35" gives Tm 2 and Ts 35, and the timer continues from
            ' there.
            Ts = CByte(Mid(AxW2.Ctlcontrols.currentPositionString, 4, 2))
            Tm = CByte(Mid(AxW2.Ctlcontrols.currentPositionString, 1, 2))
        Else
            Reset_TimeText()
        End If
    End Sub


End Class
