Imports Tiny_Player

''' <summary>
''' These tests open Conf from a shown Form1, drive its controls as a user would and check both
''' windows and the config files.
''' </summary>
Public Class SettingsTests

    <Fact> Sub Settings_ShowsTheLibraries_AndNewAndBrowsePickFolders()
        MakeLibrary("Lib1", 16000, "One.mp3")
        ' This folder lies outside the program folder, so its path must be kept whole, while
        ' folders under Home are shown as ~ plus the rest of the path.
        Dim outside As String = IO.Path.Combine(IO.Path.GetTempPath, "TinyPlayerOutside")
        IO.Directory.CreateDirectory(outside)
        WriteConfig("Lib1,Gone", "~\Lib1,~\Gone", "a,b", language:="2")
        OnUi(Sub()
                 Dim settings As Conf = OpenSettings(StartMain())
                 Assert.Equal({"Lib1", "Gone"}, Names(settings.ListView1, 0))
                 ' Red marks Gone, whose folder doesn't exist, while Lib1's row stays uncoloured.
                 Assert.Equal({False, True}, settings.ListView1.Items.Cast(Of ListViewItem).Select(Function(r) r.ForeColor = Color.Red))
                 ' StateImageIndex 0 marks the chosen language. With language "2" only English,
                 ' the third row, has it.
                 Assert.Equal({False, False, True}, settings.LanListBox.Items.Cast(Of ListViewItem).Select(Function(r) r.StateImageIndex = 0))
                 Answer(DialogResult.OK, IO.Path.Combine(Home, "Lib1"))
                 settings.B_New.PerformClick()
                 ' New appends row 2 with the folder the dialog returned. A path under Home is
                 ' shown as "~", the separator and the rest, and the filter starts empty.
                 Assert.Equal({"~" & IO.Path.DirectorySeparatorChar & "Lib1", ""}, {settings.ListView1.Items(2).SubItems(1).Text, settings.ListView1.Items(2).SubItems(2).Text})
                 settings.ListView1.Items(1).Selected = True
                 Answer(DialogResult.OK, outside)
                 ' Browse replaces the selected row's path and T1's text. The row turns black
                 ' because the folder now exists.
                 settings.B_Explore.PerformClick()
                 Assert.Equal({outside, outside}, {settings.ListView1.Items(1).SubItems(1).Text, settings.T1.Text})
                 Assert.Equal(Color.Black, settings.ListView1.Items(1).ForeColor)
             End Sub)
    End Sub

    <Fact> Sub Settings_DeleteUpDown_NameFilterAndLanguageEditTheSelection()
        WriteConfig("A,B,C", "~\A,~\B,~\C", "1,2,3")
        OnUi(Sub()
                 Dim settings As Conf = OpenSettings(StartMain())
                 Dim list As ListView = settings.ListView1
                 list.Items(1).Selected = True
                 ' Up on row 1 gives B, A, C. The selection follows B, so two Downs take it to the
                 ' end, and the paths move with the names.
                 settings.B_Up.PerformClick()
                 Assert.Equal({"B", "A", "C"}, Names(list, 0))
                 settings.B_Down.PerformClick() : settings.B_Down.PerformClick()
                 Assert.Equal({"A", "C", "B"}, Names(list, 0))
                 Assert.Equal({"~\A", "~\C", "~\B"}, Names(list, 1))
                 settings.B_Delete.PerformClick()
                 Assert.Equal({"A", "C"}, Names(list, 0))
                 list.Items(0).Selected = True
                 ' Edits reach the selected row on KeyUp, not when Text is set. The path column
                 ' keeps ~\A.
                 settings.T0.Text = "Songs" : Raise(settings.T0, "KeyUp", New KeyEventArgs(Keys.S))
                 settings.T2.Text = "mix" : Raise(settings.T2, "KeyUp", New KeyEventArgs(Keys.X))
                 Assert.Equal({"Songs", "~\A", "mix"}, list.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(c) c.Text))
                 PickLanguage(settings, 0)
                 ' Picking row 0 moves mark 0 there and gives the other rows 1.
                 Assert.Equal({0, 1, 1}, settings.LanListBox.Items.Cast(Of ListViewItem).Select(Function(r) r.StateImageIndex))
             End Sub)
    End Sub

    <Fact> Sub Save_WritesData1_AppliesLanguage_ReloadsMain_AndAsksToClose()
        MakeLibrary("Lib1", 16000, "One.mp3")
        MakeLibrary("Lib2", 16000, "Two.mp3", "Three.mp3")
        WriteConfig("Lib1,Lib2", "~\Lib1,~\Lib2", ",", language:="2")
        OnUi(Sub()
                 Dim main As Form1 = StartMain()
                 Dim settings As Conf = OpenSettings(main)
                 settings.ListView1.Items(0).Selected = True
                 ' Deleting Lib1 leaves Lib2 alone, with an empty filter, and language 1 is
                 ' written with it.
                 settings.B_Delete.PerformClick()
                 PickLanguage(settings, 1)
                 Messages.Clear()
                 Answer(DialogResult.No)
                 settings.B_Save.PerformClick()
                 ' The file has a header line then a value line per section, so the empty filter
                 ' gives an empty line.
                 Assert.Equal("[Name]|Lib2|[Path]|~\Lib2|[Values]||[Languages]|1", String.Join("|", IO.File.ReadAllLines(Home & "/config/Data1.config")))
                 ' The prompt already appears in simplified Chinese, entry 20 of row 1, so the
                 ' language applies before the question is asked.
                 Assert.Equal({"保存完成，是否关闭设置窗口？"}, Messages)
                 Assert.Equal({"上一首", "保存"}, {main.B_Pre.Text, settings.B_Save.Text})
                 Assert.Equal({"Lib2", "Lib2"}, {main.DirBox.Text, main.DirBox.DropDownItems(0).Text})
                 Assert.Equal(2, main.ListView1.Items.Count)
                 ' Answering No keeps the settings window open for a second round.
                 Assert.True(settings.Visible)
                 ' PickLanguage left TabP2 showing, so the libraries tab is brought back before
                 ' the rows are edited, as a user would do.
                 settings.Tab_SetPath.SelectedTab = settings.TabP1
                 settings.ListView1.Items(0).Selected = True
                 settings.B_Delete.PerformClick()
                 Answer(DialogResult.Yes)
                 settings.B_Save.PerformClick()
                 Assert.True(settings.IsDisposed)
                 ' Saving with no library left empties both the list and the library menu, and
                 ' Play is disabled.
                 Assert.Equal(0, main.ListView1.Items.Count + main.DirBox.DropDownItems.Count)
                 Assert.False(main.B_Play.Enabled)
             End Sub)
    End Sub

    <Fact> Sub Save_KeepsCommasInANamePathAndFilter()
        ' With commas in the folder, file, name and filter, the saved values must stay whole. The
        ' filter "k, p" matches "Rock, Pop.mp3" in any case but not "Jazz.mp3".
        MakeLibrary("Rock, Pop", 16000, "Rock, Pop.mp3", "Jazz.mp3")
        WriteConfig("Lib1", "~\Lib1", "")
        OnUi(Sub()
                 Dim main As Form1 = StartMain()
                 Dim settings As Conf = OpenSettings(main)
                 settings.ListView1.Items(0).Selected = True
                 Answer(DialogResult.OK, IO.Path.Combine(Home, "Rock, Pop"))
                 settings.B_Explore.PerformClick()
                 settings.T0.Text = "Rock, Pop" : Raise(settings.T0, "KeyUp", New KeyEventArgs(Keys.P))
                 settings.T2.Text = "k, p" : Raise(settings.T2, "KeyUp", New KeyEventArgs(Keys.P))
                 Answer(DialogResult.Yes)
                 settings.B_Save.PerformClick()
                 Assert.Equal({"Rock, Pop", "Rock, Pop.mp3"}, {main.DirBox.Text, String.Join("|", Names(main.ListView1))})
                 ' Reopening settings reads the rows back from the saved file, so the commas
                 ' survive a round trip.
                 settings = OpenSettings(main)
                 Assert.Equal({"Rock, Pop", "~" & IO.Path.DirectorySeparatorChar & "Rock, Pop", "k, p"}, settings.ListView1.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(c) c.Text))
             End Sub)
    End Sub

    <Fact> Sub Close_LeavesSettingsWithoutSaving()
        WriteConfig("Lib1", "~\Lib1", "")
        Dim before As String = IO.File.ReadAllText(Home & "/config/Data1.config")
        OnUi(Sub()
                 Dim settings As Conf = OpenSettings(StartMain())
                 settings.ListView1.Items(0).Selected = True
                 settings.B_Delete.PerformClick()
                 settings.B_Close.PerformClick()
                 Assert.True(settings.IsDisposed)
             End Sub)
        ' This check runs after OnUi has disposed every form, so even closing can't have rewritten
        ' the file.
        Assert.Equal(before, IO.File.ReadAllText(Home & "/config/Data1.config"))
    End Sub

    <Fact> Sub Languages_SwitchBothWindows_AndTheNextStartKeepsThem()
        MakeLibrary("Lib1", 16000, "One.mp3")
        WriteConfig("Lib1", "~\Lib1", "", language:="0")
        OnUi(Sub()
                 Dim main As Form1 = StartMain()
                 ' Language "0" selects row 0 of both tables: the traditional Chinese texts.
                 Assert.Equal({"上一首", "設定", "無"}, {main.B_Pre.Text, main.B_Config.Text, main.T_name.Text})
                 Dim settings As Conf = OpenSettings(main)
                 Assert.Equal({"預設路徑", "儲存"}, {settings.TabP1.Text, settings.B_Save.Text})
                 PickLanguage(settings, 2)
                 Answer(DialogResult.No)
                 settings.B_Save.PerformClick()
                 ' The saved language switches both windows at once, while settings stays open
                 ' because of the No answer.
                 Assert.Equal({"Previous", "Settings", "None"}, {main.B_Pre.Text, main.B_Config.Text, main.T_name.Text})
                 Assert.Equal({"Paths", "Save"}, {settings.TabP1.Text, settings.B_Save.Text})
             End Sub)
        ' A second OnUi starts fresh forms, which take the language saved to Data1.config.
        ' "Location: " is entry 11 of the English row.
        OnUi(Sub()
                 Dim main As Form1 = StartMain()
                 Assert.Equal({"Previous", "Location: "}, {main.B_Pre.Text, main.T_Location.Text})
             End Sub)
    End Sub
    ''' <summary>
    ''' Opens the language tab and picks a language, as a user clicks them.
    ''' </summary>
    Private Sub PickLanguage(ByVal settings As Conf, ByVal index As Integer)
        ' LanListBox sits on TabP2, so that tab is shown first.
        settings.Tab_SetPath.SelectedTab = settings.TabP2
        settings.LanListBox.Items(index).Selected = True
    End Sub
End Class
