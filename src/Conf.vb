Public Class Conf

    ''' <summary>
    ''' Acts only when a row is selected. Paths under the program folder are stored relative with a
    ''' leading "~": with StartupPath C:\App and a choice of C:\App\Music, Mid from position 7 gives
    ''' \Music, so the path becomes ~\Music. Setting black clears the red that Conf_Load gives to
    ''' missing folders.
    ''' </summary>
    Private Sub 瀏覽_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Explore.Click
        If ListView1.SelectedItems.Count > 0 Then '確認是否選到項目
            Dim fbd As New FolderBrowserDialog  '設定瀏覽資料夾
            fbd.ShowDialog()                    '開啟瀏覽資料夾
            Dim p() As String = fbd.SelectedPath.Split("\")
            ' A cancelled dialog leaves SelectedPath empty, so nothing changes.
            If Not fbd.SelectedPath = "" Then
                T0.Text = p(p.Length - 1)     '設定TEXTBOX1顯示資料夾的顯示名稱
                ListView1.SelectedItems(0).SubItems(0).Text = p(p.Length - 1)
                If fbd.SelectedPath.StartsWith(Application.StartupPath) Then
                    T1.Text = "~" & Mid(fbd.SelectedPath, Application.StartupPath.Length + 1)
                    ListView1.SelectedItems(0).SubItems(1).Text = T1.Text
                Else
                    T1.Text = fbd.SelectedPath  '設定TEXTBOX2顯示資料夾的路徑
                    ListView1.SelectedItems(0).SubItems(1).Text = fbd.SelectedPath
                End If
                ListView1.SelectedItems(0).ForeColor = Color.Black
            End If
        End If
    End Sub
    Private Sub Conf_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This runs before the file is read again below, so the form's text uses the language
        ' index from LoadData1 as it was already loaded.
        ReadLanConfS(LoadData1(7))       '讀取語系設定(設定介面)

        ListView1.Items.Clear()                                                  '清除原本項目
        LoadData1 = System.IO.File.ReadAllLines(Application.StartupPath & "\config\Data1.config") '讀取設定檔

        Dim R As Byte = LoadData1(7)                    '讀取語系
        LanListBox.Items(R).StateImageIndex = 0         '設定語系
        LanN = R

        ' An empty names line is what save_Click writes for an empty list, so no rows are built
        ' then.
        If Not LoadData1(1) = "" Then
            Dim Q() As String = SplitList(LoadData1(1))           '設定資料
            Dim W() As String = SplitList(LoadData1(3))           '設定資料
            Dim V() As String = SplitList(LoadData1(5))           '設定資料
            Dim T As String()                               '設定T

            '設定清單項目
            ' Lines that don't match up end the list at the first entry short of a path or filter;
            ' the window still opens, so the libraries can be set again.
            Try
                For X As Byte = 0 To Q.Length - 1
                    T = New String() {W(X), V(X)}
                    ListView1.Items.Add(Q(X)).SubItems.AddRange(T)
                    ' A path counts as missing only if it fails both as written and as a ~ path.
                    ' For the second check, Remove drops the leading ~ and the rest is appended to
                    ' StartupPath. Missing folders are shown in red.
                    If Not IO.Directory.Exists(W(X)) And Not IO.Directory.Exists(Application.StartupPath & W(X).Remove(0, 1)) Then ListView1.Items(X).ForeColor = Color.Red
                Next
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private LanN As Byte

    Private Sub save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Save.Click



        Dim N As String = "" '設定顯示名稱
        Dim P As String = "" '設定路徑
        Dim V As String = "" '設定篩選值
        Dim save As String = "[Name]" & vbCrLf & vbCrLf & "[Path]" & vbCrLf & vbCrLf & "[Values]" & vbCrLf & vbCrLf & "[Languages]" & vbCrLf & LanN
        If ListView1.Items.Count > 0 Then

            For i As Byte = 0 To ListView1.Items.Count - 1
                N += ListView1.Items(i).SubItems(0).Text.Replace(",", vbTab) & ","
                P += ListView1.Items(i).SubItems(1).Text.Replace(",", vbTab) & ","
                V += ListView1.Items(i).SubItems(2).Text.Replace(",", vbTab) & ","
            Next
            ' A comma inside a name, path or filter is written as a tab, which SplitList turns
            ' back. Remove drops the trailing comma added in the loop.
            save = "[Name]" & vbCrLf & N.Remove(N.Length - 1) & vbCrLf & "[Path]" & vbCrLf & P.Remove(P.Length - 1) & vbCrLf & "[Values]" & vbCrLf & V.Remove(V.Length - 1) & vbCrLf & "[Languages]" & vbCrLf & LanN
        End If
        System.IO.File.WriteAllText(Application.StartupPath & "\config\Data1.config", save)
        ' Reading the file back refreshes the shared LoadData1, so both language readers and Form1
        ' see the saved values.
        LoadData1 = System.IO.File.ReadAllLines(Application.StartupPath & "\config\Data1.config")
        ReadLanFormS(LoadData1(7))   '讀取語系設定 主頁面
        ReadLanConfS(LoadData1(7))   '讀取語系設定 設定頁面
        ' When a library exists, Form1 reloads starting from the first one. Otherwise its folder
        ' menu and file list are emptied.
        If ListView1.Items.Count > 0 Then
            Form1.LoadConfig(0)
            Form1.LoadDir()
            ' A failure here is ignored so that SetPlayButtons still runs.
            Try
                Form1.LoadFile(0)
            Catch ex As Exception
            End Try
            Form1.SetPlayButtons()
        Else
            Form1.DirBox.DropDownItems.Clear()
            Form1.B_ErrorMsg.Visible = False
            Form1.ListView1.Items.Clear()
            Form1.SetPlayButtons()
        End If
        ' Answering Yes closes the settings by disposing the form; No keeps it open for more
        ' edits.
        If MsgBox(MsgSaved, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then Me.Dispose()
    End Sub

    Private Sub nosave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Close.Click
        Me.Close()
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        ' SelectedItems(0) throws when the selection is empty, as happens during the deselect half
        ' of a change, and each box is then cleared. A row lacking a given column clears only that
        ' box.
        Try
            T0.Text = ListView1.SelectedItems(0).SubItems(0).Text
        Catch ex As Exception
            T0.Text = ""
        End Try
        Try
            T1.Text = ListView1.SelectedItems(0).SubItems(1).Text
        Catch ex As Exception
            T1.Text = ""
        End Try
        Try
            T2.Text = ListView1.SelectedItems(0).SubItems(2).Text
        Catch ex As Exception
            T2.Text = ""
        End Try
    End Sub

    Private Sub T0_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles T0.KeyUp
        ' Copies each keystroke into the selected row's name column; with nothing selected the
        ' exception is ignored. The path column has no such handler and changes only through the
        ' folder dialog.
        Try
            ListView1.SelectedItems(0).SubItems(0).Text = T0.Text
        Catch ex As Exception

        End Try
    End Sub
    Private Sub T2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles T2.KeyUp
        Try
            ListView1.SelectedItems(0).SubItems(2).Text = T2.Text
        Catch ex As Exception

        End Try
    End Sub

    Private Sub new_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_New.Click
        Dim fbd As New FolderBrowserDialog  '設定瀏覽資料夾
        fbd.ShowDialog()                    '開啟瀏覽資料夾
        Dim p() As String = fbd.SelectedPath.Split("\")
        ' A cancelled dialog gives an empty path and adds nothing.
        If Not fbd.SelectedPath = "" Then
            T0.Text = p(p.Length - 1)     '設定TEXTBOX1顯示資料夾的顯示名稱
            ListView1.Items.Add(p(p.Length - 1))
            If fbd.SelectedPath.StartsWith(Application.StartupPath) Then
                T1.Text = "~" & Mid(fbd.SelectedPath, Application.StartupPath.Length + 1)
                ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(T1.Text)
            Else
                T1.Text = fbd.SelectedPath  '設定TEXTBOX2顯示資料夾的路徑
                ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(fbd.SelectedPath)
            End If
            ' Adds an empty filter column so the row has the three columns save_Click reads.
            ListView1.Items(ListView1.Items.Count - 1).SubItems.Add("")
            ' Selecting the new row raises SelectedIndexChanged, which reloads T0 to T2 from it.
            ListView1.Items(ListView1.Items.Count - 1).Selected = True
        End If
    End Sub

    Private Sub del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Delete.Click
        Try
            ' With nothing selected this line throws and nothing happens. After Remove, the next
            ' row moves into index id and becomes selected. Removing the last row makes Items(id)
            ' throw, which is ignored and leaves no selection.
            Dim id As Byte = ListView1.SelectedItems(0).Index
            ListView1.SelectedItems(0).Remove()
            ListView1.Items(id).Selected = True
        Catch ex As Exception

        End Try


    End Sub


    Private Sub 上移_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Up.Click
        Try
            ' Swaps the selected row with the one above by exchanging texts and colours rather
            ' than moving items, and every value is read before any is written. For the top row,
            ' Items(id - 1) throws before any change, so the click does nothing.
            Dim id As Byte = ListView1.SelectedItems(0).Index

            Dim D0 As String = ListView1.SelectedItems(0).SubItems(0).Text
            Dim D1 As String = ListView1.SelectedItems(0).SubItems(1).Text
            Dim D2 As String = ListView1.SelectedItems(0).SubItems(2).Text
            Dim D_0 As String = ListView1.Items(id - 1).SubItems(0).Text
            Dim D_1 As String = ListView1.Items(id - 1).SubItems(1).Text
            Dim D_2 As String = ListView1.Items(id - 1).SubItems(2).Text
            Dim C0 As Color = ListView1.SelectedItems(0).ForeColor, C_0 As Color = ListView1.Items(id - 1).ForeColor

            With ListView1.Items(id - 1)
                .SubItems(0).Text = D0
                .SubItems(1).Text = D1
                .SubItems(2).Text = D2
                .ForeColor = C0
            End With

            With ListView1.Items(id)
                .SubItems(0).Text = D_0
                .SubItems(1).Text = D_1
                .SubItems(2).Text = D_2
                .ForeColor = C_0
            End With

            ' Moves the selection along with the row's data.
            ListView1.Items(id - 1).Selected = True

        Catch ex As Exception

        End Try

    End Sub

    Private Sub 下移_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Down.Click
        Try
            ' Mirrors the up button: at the bottom row, Items(id + 1) throws before anything is
            ' changed.
            Dim id As Byte = ListView1.SelectedItems(0).Index

            Dim D0 As String = ListView1.SelectedItems(0).SubItems(0).Text
            Dim D1 As String = ListView1.SelectedItems(0).SubItems(1).Text
            Dim D2 As String = ListView1.SelectedItems(0).SubItems(2).Text
            Dim D_0 As String = ListView1.Items(id + 1).SubItems(0).Text
            Dim D_1 As String = ListView1.Items(id + 1).SubItems(1).Text
            Dim D_2 As String = ListView1.Items(id + 1).SubItems(2).Text
            Dim C0 As Color = ListView1.SelectedItems(0).ForeColor, C_0 As Color = ListView1.Items(id + 1).ForeColor

            With ListView1.Items(id + 1)
                .SubItems(0).Text = D0
                .SubItems(1).Text = D1
                .SubItems(2).Text = D2
                .ForeColor = C0
            End With

            With ListView1.Items(id)
                .SubItems(0).Text = D_0
                .SubItems(1).Text = D_1
                .SubItems(2).Text = D_2
                .ForeColor = C_0
            End With

            ListView1.Items(id + 1).Selected = True

        Catch ex As Exception

        End Try

    End Sub

    Private Sub LanListBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LanListBox.SelectedIndexChanged
        ' State image 1 marks unselected languages and 0 the chosen one, matching how Conf_Load
        ' marks the saved index.
        For Each line As ListViewItem In LanListBox.Items
            line.StateImageIndex = 1
        Next
        ' When the selection is cleared, the exception leaves every entry unmarked and LanN
        ' unchanged.
        Try
            LanListBox.SelectedItems(0).StateImageIndex = 0
            LanN = LanListBox.SelectedItems(0).Index
        Catch ex As Exception

        End Try

    End Sub

End Class
