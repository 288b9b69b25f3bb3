Imports Tiny_Player

Public Class LibraryTests

    <Fact> Sub PickingALibrary_ListsItsFilesUnderItsFilter_AndAMissingOneDoesNothing()
        MakeLibrary("Lib1", 16000, "One.mp3")
        MakeLibrary("Lib2", 16000, "Tuba.mp3", "Tune.wma", "Other.mp3")
        ' The filter list ",TU," gives Lib1 and Gone no filter and gives Lib2 "TU". Lib2 therefore
        ' lists Tuba.mp3 and Tune.wma, which match whatever their case, but not Other.mp3.
        WriteConfig("Lib1,Lib2,Gone", "~\Lib1,~\Lib2,~\Gone", ",TU,")
        OnUi(Sub()
                 Dim main As Form1 = StartMain()
                 main.DirBox.DropDownItems(1).PerformClick()
                 Assert.Equal("Lib2", main.DirBox.Text)
                 Assert.Equal({"Tuba.mp3", "Tune.wma"}, Names(main.ListView1).OrderBy(Function(n) n))
                 ' Item 2 is Gone, whose folder was never made, so picking it leaves the box and
                 ' the list on Lib2.
                 main.DirBox.DropDownItems(2).PerformClick()
                 Assert.Equal("Lib2", main.DirBox.Text)
                 Assert.Equal(2, main.ListView1.Items.Count)
             End Sub)
    End Sub

    <Fact> Sub Refresh_RereadsTheCurrentLibrary()
        MakeLibrary("Lib1", 16000, "One.mp3")
        WriteConfig("Lib1", "~\Lib1", "")
        OnUi(Sub()
                 Dim main As Form1 = StartMain()
                 ' New.mp3 is written after the list loaded, so it shows only once Refresh rereads
                 ' the folder.
                 IO.File.WriteAllBytes(Home & "/Lib1/New.mp3", New Byte(99) {})
                 main.B_Refresh.PerformClick()
                 Assert.Equal({"New.mp3", "One.mp3"}, Names(main.ListView1).OrderBy(Function(n) n))
             End Sub)
    End Sub
End Class
