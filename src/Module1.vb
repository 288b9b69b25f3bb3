''' <summary>
''' Sets the captions of the Form1 and Conf windows from a language string array chosen by the byte
''' S, and keeps the version text, the config file lines and the message strings that other code
''' reads. ReadLanFormS also fills the message fields, so they stay Nothing until it has run once.
''' SplitList turns a saved list line back into its items.
''' </summary>
Module Module1
    ''' <summary>
    ''' One language object shared by both loaders, so both windows take their strings from the same
    ''' source.
    ''' </summary>
    Private MyLan As New Languages.Langu                         '语言模块类
    
    Public Version As String = "Tiny Player 3.2.1013"           '版本号
    Public LoadData1() As String                                'Data1.config 的各行
    Public LoadData2() As String                                'Data2.config 的各行
    Public MsgSaved As String                                   '保存后的询问
    Public MsgFormat As String                                  '配置文件格式未知时
    Public TipMissingDirs As String                             '找不到的文件夹
    Public TipFilter As String                                  '筛选值
    Public MPlay As String                                      '音乐播放时文本
    Public MPause As String                                     '音乐暂停时文本
    Public MVol As String                                       '音乐音量时文本
    Public Mmute As String                                      '音乐静音时文本
    Public MNull As String                                      '音乐为空时文本
    '加载窗体文本 Form1
    Public Sub ReadLanFormS(ByVal S As Byte)
        ' The array needs at least 30 entries, since index 29 is read; a shorter one throws
        ' IndexOutOfRangeException partway through, leaving some captions changed and some not.
        Dim Texts() As String = MyLan.LanFormS(S)
        Form1.Text = Version
        Form1.B_Pre.Text = Texts(0)
        ' The Play button's Tag picks its caption: 0 shows Texts(25), the same text stored in
        ' MPlay, and 1 shows Texts(26), stored in MPause. Any other Tag leaves the caption as it
        ' was.
        If Form1.B_Play.Tag = 0 Then Form1.B_Play.Text = Texts(25)
        If Form1.B_Play.Tag = 1 Then Form1.B_Play.Text = Texts(26)
        Form1.B_Stop.Text = Texts(3)
        Form1.B_Next.Text = Texts(4)
        Form1.B_PreBack.Text = Texts(5)
        Form1.B_Progress.Text = Texts(6)
        Form1.B_Random.Text = Texts(7)
        Form1.B_Repeat.Text = Texts(8)
        Form1.B_Volume.Text = Texts(9)
        ' The name box is relabelled only while its Tag is 0; otherwise its current text is kept.
        If Form1.T_name.Tag = 0 Then Form1.T_name.Text = Texts(10)
        Form1.T_Location.Text = Texts(11)
        Form1.L_Number.Text = Texts(12)
        Form1.L_MusicName.Text = Texts(13)
        Form1.B_Config.Text = Texts(14)
        Form1.B_Refresh.Text = Texts(15)
        MsgSaved = Texts(20)                        '保存后的询问
        MsgFormat = Texts(22)                       '未知格式的文件
        TipMissingDirs = Texts(23)                  '找不到的文件夹
        TipFilter = Texts(24)                       '筛选值
        MPlay = Texts(25)                           '播放
        MPause = Texts(26)                          '暂停
        MVol = Texts(27)                            '音量
        Mmute = Texts(28)                           '静音
        MNull = Texts(29)                           '未知
    End Sub
    '加载窗体文本 Conf
    Public Sub ReadLanConfS(ByVal S As Byte)
        ' Index 18 is the highest one read, so this array needs at least 19 entries.
        Dim Texts() As String = MyLan.LanConfS(S)
        Conf.TabP1.Text = Texts(0)                  '音乐设置
        Conf.G_MusicSet.Text = Texts(1)
        Conf.L_DirName.Text = Texts(2)
        Conf.L_DirPath.Text = Texts(3)
        Conf.L_DirValue.Text = Texts(4)
        Conf.T_DirName.Text = Texts(5)
        Conf.T_DirPath.Text = Texts(6)
        Conf.T_DirValue.Text = Texts(7)
        Conf.T_EX.Text = Texts(8)
        Conf.B_New.Text = Texts(9)
        Conf.B_Delete.Text = Texts(10)
        Conf.B_Up.Text = Texts(11)
        Conf.B_Down.Text = Texts(12)
        Conf.B_Explore.Text = Texts(13)
        Conf.B_Save.Text = Texts(14)
        Conf.B_Close.Text = Texts(15)
        Conf.TabP2.Text = Texts(17)                 '语言选择
        Conf.G_Language.Text = Texts(18)
    End Sub
    ' Splits a Data1.config line into its items; Conf's save writes a comma inside an item as a tab.
    Public Function SplitList(ByVal Line As String) As String()
        ' For example, "a,b" & vbTab & "c" splits into "a" and "b" & vbTab & "c", and the tab then
        ' becomes a comma, giving "a" and "b,c". An empty line gives one empty item.
        Return Array.ConvertAll(Line.Split(","), Function(Item) Item.Replace(vbTab, ","))
    End Function
End Module
