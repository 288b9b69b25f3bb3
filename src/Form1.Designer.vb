<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager
        resources = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.L_Number = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.L_MusicName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.B_ErrorMsg = New System.Windows.Forms.ToolStripButton()
        Me.B_Config = New System.Windows.Forms.ToolStripButton()
        Me.B_Refresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.AxW2 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.T_name = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.TrackBar = New System.Windows.Forms.TrackBar()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.B_Pre = New System.Windows.Forms.ToolStripButton()
        Me.B_Play = New System.Windows.Forms.ToolStripButton()
        Me.B_Stop = New System.Windows.Forms.ToolStripButton()
        Me.B_Next = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.B_PreBack = New System.Windows.Forms.ToolStripButton()
        Me.B_Random = New System.Windows.Forms.ToolStripButton()
        Me.B_Progress = New System.Windows.Forms.ToolStripButton()
        Me.B_Repeat = New System.Windows.Forms.ToolStripButton()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.B_Volume = New System.Windows.Forms.ToolStripButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.T_Time = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.WinSize = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.DirTAB = New System.Windows.Forms.ToolStrip()
        Me.T_Location = New System.Windows.Forms.ToolStripLabel()
        Me.DirBox = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.AxW2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.TrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip2.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.WinSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DirTAB.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.Color.White
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.L_Number, Me.L_MusicName})
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.ForeColor = System.Drawing.Color.Black
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView1.Location = New System.Drawing.Point(0, 90)
        Me.ListView1.Margin = New System.Windows.Forms.Padding(2)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(434, 297)
        Me.ListView1.SmallImageList = Me.ImageList1
        Me.ListView1.TabIndex = 24
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'L_Number
        '
        Me.L_Number.Text = "編號"
        Me.L_Number.Width = 50
        '
        'L_MusicName
        '
        Me.L_MusicName.Text = "音樂名稱"
        Me.L_MusicName.Width = 355
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "folder1.png")
        Me.ImageList1.Images.SetKeyName(1, "music-beam.png")
        Me.ImageList1.Images.SetKeyName(2, "exclamation-button.png")
        Me.ImageList1.Images.SetKeyName(3, "music.png")
        Me.ImageList1.Images.SetKeyName(4, "exclamation.png")
        Me.ImageList1.Images.SetKeyName(5, "arrow-curve-090.png")
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.B_ErrorMsg, Me.B_Config, Me.B_Refresh, Me.ToolStripLabel2})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 387)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(434, 25)
        Me.ToolStrip1.TabIndex = 15
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'B_ErrorMsg
        '
        Me.B_ErrorMsg.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.B_ErrorMsg.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.B_ErrorMsg.Image = CType(resources.GetObject("B_ErrorMsg.Image"), System.Drawing.Image)
        Me.B_ErrorMsg.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_ErrorMsg.Name = "B_ErrorMsg"
        Me.B_ErrorMsg.Size = New System.Drawing.Size(23, 22)
        Me.B_ErrorMsg.ToolTipText = "※找不到以下資料夾"
        Me.B_ErrorMsg.Visible = False
        '
        'B_Config
        '
        Me.B_Config.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.B_Config.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.B_Config.Image = CType(resources.GetObject("B_Config.Image"), System.Drawing.Image)
        Me.B_Config.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_Config.Name = "B_Config"
        Me.B_Config.Size = New System.Drawing.Size(23, 22)
        Me.B_Config.Text = "設定"
        '
        'B_Refresh
        '
        Me.B_Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.B_Refresh.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.B_Refresh.Image = CType(resources.GetObject("B_Refresh.Image"), System.Drawing.Image)
        Me.B_Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_Refresh.Name = "B_Refresh"
        Me.B_Refresh.Size = New System.Drawing.Size(23, 22)
        Me.B_Refresh.Text = "重新整理"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(232, 22)
        Me.ToolStripLabel2.Text = "　http://www.blog.example/author/"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.AxW2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 31)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(434, 12)
        Me.Panel1.TabIndex = 19
        '
        'AxW2
        '
        Me.AxW2.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxW2.Enabled = True
        Me.AxW2.Location = New System.Drawing.Point(0, 0)
        Me.AxW2.Name = "AxW2"
        Me.AxW2.OcxState = CType(resources.GetObject("AxW2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxW2.Size = New System.Drawing.Size(434, 45)
        Me.AxW2.TabIndex = 0
        '
        'T_name
        '
        Me.T_name.AutoSize = True
        Me.T_name.Dock = System.Windows.Forms.DockStyle.Fill
        Me.T_name.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_name.Location = New System.Drawing.Point(3, 3)
        Me.T_name.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.T_name.Name = "T_name"
        Me.T_name.Size = New System.Drawing.Size(19, 15)
        Me.T_name.TabIndex = 0
        Me.T_name.Tag = "0"
        Me.T_name.Text = "無"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.TrackBar)
        Me.Panel3.Location = New System.Drawing.Point(25, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(92, 21)
        Me.Panel3.TabIndex = 0
        '
        'TrackBar
        '
        Me.TrackBar.Location = New System.Drawing.Point(0, -10)
        Me.TrackBar.Maximum = 100
        Me.TrackBar.Name = "TrackBar"
        Me.TrackBar.Size = New System.Drawing.Size(100, 45)
        Me.TrackBar.TabIndex = 25
        Me.TrackBar.TabStop = False
        Me.TrackBar.TickFrequency = 2
        Me.TrackBar.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.TrackBar.Value = 100
        '
        'ToolStrip2
        '
        Me.ToolStrip2.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.B_Pre, Me.B_Play, Me.B_Stop, Me.B_Next, Me.ToolStripLabel1, Me.B_PreBack, Me.B_Random, Me.B_Progress, Me.B_Repeat})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip2.Size = New System.Drawing.Size(227, 31)
        Me.ToolStrip2.TabIndex = 25
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'B_Pre
        '
        Me.B_Pre.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.B_Pre.Enabled = False
        Me.B_Pre.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.B_Pre.Image = CType(resources.GetObject("B_Pre.Image"), System.Drawing.Image)
        Me.B_Pre.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.B_Pre.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_Pre.Name = "B_Pre"
        Me.B_Pre.Size = New System.Drawing.Size(29, 28)
        Me.B_Pre.Text = "上一首"
        '
        'B_Play
        '
        Me.B_Play.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.B_Play.Enabled = False
        Me.B_Play.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.B_Play.Image = CType(resources.GetObject("B_Play.Image"), System.Drawing.Image)
        Me.B_Play.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.B_Play.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_Play.Name = "B_Play"
        Me.B_Play.Size = New System.Drawing.Size(29, 28)
        Me.B_Play.Tag = "0"
        Me.B_Play.Text = "播放"
        '
        'B_Stop
        '
        Me.B_Stop.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.B_Stop.Enabled = False
        Me.B_Stop.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.B_Stop.Image = CType(resources.GetObject("B_Stop.Image"), System.Drawing.Image)
        Me.B_Stop.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.B_Stop.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_Stop.Name = "B_Stop"
        Me.B_Stop.Size = New System.Drawing.Size(29, 28)
        Me.B_Stop.Text = "停止"
        '
        'B_Next
        '
        Me.B_Next.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.B_Next.Enabled = False
        Me.B_Next.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.B_Next.Image = CType(resources.GetObject("B_Next.Image"), System.Drawing.Image)
        Me.B_Next.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.B_Next.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_Next.Name = "B_Next"
        Me.B_Next.Size = New System.Drawing.Size(29, 28)
        Me.B_Next.Text = "下一首"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(14, 28)
        Me.ToolStripLabel1.Text = "  "
        '
        'B_PreBack
        '
        Me.B_PreBack.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.B_PreBack.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.B_PreBack.Image = CType(resources.GetObject("B_PreBack.Image"), System.Drawing.Image)
        Me.B_PreBack.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_PreBack.Name = "B_PreBack"
        Me.B_PreBack.Size = New System.Drawing.Size(23, 28)
        Me.B_PreBack.Tag = "逆向播放"
        Me.B_PreBack.Text = "逆向播放"
        '
        'B_Random
        '
        Me.B_Random.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.B_Random.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.B_Random.Image = CType(resources.GetObject("B_Random.Image"), System.Drawing.Image)
        Me.B_Random.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_Random.Name = "B_Random"
        Me.B_Random.Size = New System.Drawing.Size(23, 28)
        Me.B_Random.Tag = "隨機播放"
        Me.B_Random.Text = "隨機播放"
        '
        'B_Progress
        '
        Me.B_Progress.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.B_Progress.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.B_Progress.Image = CType(resources.GetObject("B_Progress.Image"), System.Drawing.Image)
        Me.B_Progress.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_Progress.Name = "B_Progress"
        Me.B_Progress.Size = New System.Drawing.Size(23, 28)
        Me.B_Progress.Tag = "循序播放"
        Me.B_Progress.Text = "循序播放"
        '
        'B_Repeat
        '
        Me.B_Repeat.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.B_Repeat.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.B_Repeat.Image = CType(resources.GetObject("B_Repeat.Image"), System.Drawing.Image)
        Me.B_Repeat.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_Repeat.Name = "B_Repeat"
        Me.B_Repeat.Size = New System.Drawing.Size(23, 28)
        Me.B_Repeat.Tag = "重複播放"
        Me.B_Repeat.Text = "重複播放"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Top
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.ToolStrip2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ToolStrip3)
        Me.SplitContainer1.Size = New System.Drawing.Size(434, 31)
        Me.SplitContainer1.SplitterDistance = 227
        Me.SplitContainer1.TabIndex = 26
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStrip3.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.B_Volume})
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip3.Size = New System.Drawing.Size(203, 31)
        Me.ToolStrip3.TabIndex = 28
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'B_Volume
        '
        Me.B_Volume.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.B_Volume.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.B_Volume.Image = CType(resources.GetObject("B_Volume.Image"), System.Drawing.Image)
        Me.B_Volume.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_Volume.Name = "B_Volume"
        Me.B_Volume.Size = New System.Drawing.Size(23, 28)
        Me.B_Volume.Tag = "靜音"
        Me.B_Volume.Text = "靜音"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel2.Controls.Add(Me.Panel5)
        Me.Panel2.Controls.Add(Me.Panel6)
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 43)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(434, 22)
        Me.Panel2.TabIndex = 27
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.T_name)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(54, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel5.Size = New System.Drawing.Size(380, 22)
        Me.Panel5.TabIndex = 33
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.T_Time)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel6.Location = New System.Drawing.Point(22, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.Panel6.Size = New System.Drawing.Size(32, 22)
        Me.Panel6.TabIndex = 34
        '
        'T_Time
        '
        Me.T_Time.AutoSize = True
        Me.T_Time.Dock = System.Windows.Forms.DockStyle.Fill
        Me.T_Time.Location = New System.Drawing.Point(0, 5)
        Me.T_Time.Name = "T_Time"
        Me.T_Time.Size = New System.Drawing.Size(32, 12)
        Me.T_Time.TabIndex = 31
        Me.T_Time.Text = "00:00"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.WinSize)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Padding = New System.Windows.Forms.Padding(3, 3, 2, 2)
        Me.Panel4.Size = New System.Drawing.Size(22, 22)
        Me.Panel4.TabIndex = 32
        '
        'WinSize
        '
        Me.WinSize.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WinSize.Image = CType(resources.GetObject("WinSize.Image"), System.Drawing.Image)
        Me.WinSize.Location = New System.Drawing.Point(3, 3)
        Me.WinSize.Name = "WinSize"
        Me.WinSize.Size = New System.Drawing.Size(17, 17)
        Me.WinSize.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.WinSize.TabIndex = 1
        Me.WinSize.TabStop = False
        Me.WinSize.Tag = "show"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'DirTAB
        '
        Me.DirTAB.BackColor = System.Drawing.SystemColors.Control
        Me.DirTAB.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.DirTAB.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.T_Location, Me.DirBox})
        Me.DirTAB.Location = New System.Drawing.Point(0, 65)
        Me.DirTAB.Name = "DirTAB"
        Me.DirTAB.Padding = New System.Windows.Forms.Padding(3, 0, 1, 0)
        Me.DirTAB.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.DirTAB.Size = New System.Drawing.Size(434, 25)
        Me.DirTAB.TabIndex = 30
        Me.DirTAB.Text = "ToolStrip4"
        '
        'T_Location
        '
        Me.T_Location.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_Location.Image = CType(resources.GetObject("T_Location.Image"), System.Drawing.Image)
        Me.T_Location.Name = "T_Location"
        Me.T_Location.Size = New System.Drawing.Size(83, 22)
        Me.T_Location.Text = "當前位置："
        '
        'DirBox
        '
        Me.DirBox.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.DirBox.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DirBox.Image = CType(resources.GetObject("DirBox.Image"), System.Drawing.Image)
        Me.DirBox.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DirBox.Name = "DirBox"
        Me.DirBox.Size = New System.Drawing.Size(13, 22)
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(434, 412)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.DirTAB)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "show"
        Me.Text = " Tiny Player"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.AxW2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.TrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.WinSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DirTAB.ResumeLayout(False)
        Me.DirTAB.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents L_Number As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents T_name As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents TrackBar As System.Windows.Forms.TrackBar
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents B_Pre As System.Windows.Forms.ToolStripButton
    Friend WithEvents B_Play As System.Windows.Forms.ToolStripButton
    Friend WithEvents B_Stop As System.Windows.Forms.ToolStripButton
    Friend WithEvents B_Next As System.Windows.Forms.ToolStripButton
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents B_Volume As System.Windows.Forms.ToolStripButton
    Friend WithEvents WinSize As System.Windows.Forms.PictureBox
    Friend WithEvents L_MusicName As System.Windows.Forms.ColumnHeader
    Friend WithEvents B_Config As System.Windows.Forms.ToolStripButton
    Friend WithEvents B_Refresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents B_Progress As System.Windows.Forms.ToolStripButton
    Friend WithEvents B_PreBack As System.Windows.Forms.ToolStripButton
    Friend WithEvents B_Random As System.Windows.Forms.ToolStripButton
    Friend WithEvents B_Repeat As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents T_Time As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents B_ErrorMsg As System.Windows.Forms.ToolStripButton
    Friend WithEvents T_Location As System.Windows.Forms.ToolStripLabel
    Friend WithEvents DirBox As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents DirTAB As System.Windows.Forms.ToolStrip
    Friend WithEvents AxW2 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel

End Class
