Imports System.Reflection
Imports Tiny_Player

' The tests share the program folder's config\, so they run one at a time.
<Assembly: CollectionBehavior(CollectionBehavior.CollectionPerAssembly)>

Module Harness
    Public ReadOnly Home As String = Application.StartupPath
    Public ReadOnly Messages As New List(Of String)
    Private Const Hidden As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic

    ''' <summary>
    ''' Runs a test on an STA thread of its own, where My.Forms gives a fresh Form1 and Conf.
    ''' </summary>
    Sub OnUi(ByVal body As Action)
        Dim failure As Exception = Nothing
        Dim t As New Threading.Thread(Sub()
                                          Try
                                              body()
                                          Catch ex As Exception
                                              failure = ex
                                          Finally
                                              For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
                                                  f.Dispose()
                                              Next
                                          End Try
                                      End Sub)
        t.SetApartmentState(Threading.ApartmentState.STA) : t.Start() : t.Join()
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>
    ''' Lets the windows' messages and timers run until the condition holds, 10 s at most.
    ''' </summary>
    Function WaitFor(ByVal condition As Func(Of Boolean)) As Boolean
        Dim until As Date = Now.AddSeconds(10)
        Do Until condition() OrElse Now > until
            Application.DoEvents() : Threading.Thread.Sleep(10)
        Loop
        Return condition()
    End Function

    ''' <summary>
    ''' Writes config\Data1.config (libraries, language) and config\Data2.config (mode, size,
    ''' columns, location) as the program writes them.
    ''' </summary>
    Sub WriteConfig(ByVal names As String, ByVal paths As String, ByVal values As String, Optional ByVal language As String = "2",
                    Optional ByVal state As String = "Progressive;450,420;50,355;200,200")
        Dim parts() As String = state.Split(";"c)
        IO.Directory.CreateDirectory(Home & "/config")
        IO.File.WriteAllText(Home & "/config/Data1.config", String.Join(vbCrLf, "[Name]", names, "[Path]", paths, "[Values]", values, "[Languages]", language))
        IO.File.WriteAllText(Home & "/config/Data2.config", String.Join(vbCrLf, "[State]", parts(0), "[Windows]", parts(1), "[Column]", parts(2), "[Location]", parts(3)))
    End Sub

    ''' <summary>
    ''' Makes a fresh folder under the program folder holding the given files of made-up bytes;
    ''' at 16,000 bytes a second a file of 16,000 bytes plays for 1 s.
    ''' </summary>
    Function MakeLibrary(ByVal name As String, ByVal bytes As Integer, ParamArray files() As String) As String
        Dim folder As String = IO.Path.Combine(Home, name)
        If IO.Directory.Exists(folder) Then IO.Directory.Delete(folder, True)
        IO.Directory.CreateDirectory(folder)
        For Each file As String In files
            IO.File.WriteAllBytes(IO.Path.Combine(folder, file), New Byte(bytes - 1) {})
        Next
        Return folder
    End Function

    ''' <summary>
    ''' Starts the main window as the program does: My.Forms' Form1, shown.
    ''' </summary>
    Function StartMain() As Form1
        Dim main As Form1 = Tiny_Player.My.MyProject.Forms.Form1
        main.Show() : Application.DoEvents()
        Return main
    End Function

    Function OpenSettings(ByVal main As Form1) As Conf
        main.B_Config.PerformClick() : Application.DoEvents()
        Return Tiny_Player.My.MyProject.Forms.Conf
    End Function

    Function Names(ByVal list As ListView, Optional ByVal column As Integer = 1) As String()
        Return list.Items.Cast(Of ListViewItem).Select(Function(row) row.SubItems(column).Text).ToArray
    End Function

    Function Row(ByVal main As Form1, ByVal name As String) As Integer
        Return Array.IndexOf(Names(main.ListView1), name)
    End Function

    ''' <summary>
    ''' Double-clicks a row of the main list, as a user starts a track.
    ''' </summary>
    Sub PlayRow(ByVal main As Form1, ByVal index As Integer)
        main.ListView1.Items(index).Selected = True
        Raise(main.ListView1, "DoubleClick", EventArgs.Empty)
        WaitFor(Function() main.AxW2.playState = WMPLib.WMPPlayState.wmppsPlaying)
    End Sub

    ''' <summary>
    ''' Raises a control's event as user input would, through its protected On... method.
    ''' </summary>
    Sub Raise(ByVal control As Control, ByVal name As String, ByVal e As EventArgs)
        control.GetType.GetMethod("On" & name, Hidden).Invoke(control, {e})
    End Sub

    ''' <summary>
    ''' Answers the next modal window as a user would: a message box (its text kept in Messages)
    ''' with the given button, a folder dialog with the given folder.
    ''' </summary>
    Sub Answer(ByVal result As DialogResult, Optional ByVal folder As String = Nothing)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
                                       If Not f.Modal Then Continue For
                                       timer.Dispose()
                                       If folder Is Nothing Then
                                           Messages.Add(f.GetType.GetField("msgbox_text", Hidden).GetValue(f))
                                       Else
                                           CType(f.GetType.GetField("owner", Hidden).GetValue(f), FolderBrowserDialog).SelectedPath = folder
                                       End If
                                       f.DialogResult = result
                                   Next
                               End Sub
        timer.Start()
    End Sub
End Module
