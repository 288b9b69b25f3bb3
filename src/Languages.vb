Namespace Languages
    '语言模块类：每种语言的窗体文本，S 为 Conf 语言列表的行（0 繁體中文，1 简体中文，2 English）
    Public Class Langu

        '主窗体 Form1 的文本，顺序同 ReadLanFormS 的读取顺序
        Public Function LanFormS(ByVal S As Byte) As String()
            ' Rows are picked by S and each row holds 30 entries, matched to controls by position
            ' alone. A new text must go at the same index in all three rows. The empty strings
            ' still take a slot, so removing one would shift every later entry.
            Dim Texts()() As String = {
                New String() {"上一首", "", "", "停止", "下一首", "逆向播放", "循序播放", "隨機播放", "重複播放", "靜音", "無", "當前位置：", "編號", "音樂名稱", "設定", "重新整理", "", "", "", "",
                              "儲存完成，是否關閉設定視窗？", "", "設定檔格式未知，請重新設定音樂來源。", "※找不到以下資料夾", "篩選值：", "播放", "暫停", "音量", "靜音", "無"},
                New String() {"上一首", "", "", "停止", "下一首", "逆向播放", "循序播放", "随机播放", "重复播放", "静音", "无", "当前位置：", "编号", "音乐名称", "设置", "重新整理", "", "", "", "",
                              "保存完成，是否关闭设置窗口？", "", "配置文件格式未知，请重新设置音乐来源。", "※找不到以下文件夹", "筛选值：", "播放", "暂停", "音量", "静音", "无"},
                New String() {"Previous", "", "", "Stop", "Next", "Reverse", "Progressive", "Random", "Repeat", "Mute", "None", "Location: ", "No.", "Music name", "Settings", "Refresh", "", "", "", "",
                              "Saved. Close the settings window?", "", "Unknown format of the config file. Please set the music libraries again.", "※These folders can't be found", "Filter: ", "Play", "Pause", "Volume", "Mute", "None"}}
            ' An S above 2 throws IndexOutOfRangeException, and a Byte can't be negative. The
            ' table is built anew on each call, so changing the returned array affects no later
            ' call.
            Return Texts(S)
        End Function

        '设置窗体 Conf 的文本，顺序同 ReadLanConfS 的读取顺序
        Public Function LanConfS(ByVal S As Byte) As String()
            ' Each row has 19 entries. In entry 8 each doubled quote is read by VB as one quote,
            ' so the example shows A in quotes.
            Dim Texts()() As String = {
                New String() {"預設路徑", "音樂來源設定", "顯示名稱", "路徑", "篩選值", "顯示名稱", "路徑", "篩選值", "例：只顯示包含""A""的檔案。  無區分大小寫！",
                              "新增", "刪除", "上移", "下移", "瀏覽", "儲存", "離開", "", "介面設定", "選擇語言"},
                New String() {"默认路径", "音乐来源设置", "显示名称", "路径", "筛选值", "显示名称", "路径", "筛选值", "例：只显示包含""A""的文件。  不区分大小写！",
                              "新增", "删除", "上移", "下移", "浏览", "保存", "离开", "", "界面设置", "选择语言"},
                New String() {"Paths", "Music libraries", "Name", "Path", "Filter", "Name", "Path", "Filter", "e.g. ""A"" shows only files containing A, in any case.",
                              "New", "Delete", "Up", "Down", "Browse", "Save", "Close", "", "Interface", "Language"}}
            ' The same range rule as LanFormS applies: S must be 0, 1 or 2.
            Return Texts(S)
        End Function
    End Class
End Namespace
