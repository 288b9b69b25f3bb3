<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Conf
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Conf))
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Chinese-Traditional 繁體中文")
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Chinese-Simple 簡体中文")
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("English")
        Me.Tab_SetPath = New System.Windows.Forms.TabControl()
        Me.TabP1 = New System.Windows.Forms.TabPage()
        Me.G_MusicSet = New System.Windows.Forms.GroupBox()
        Me.B_Down = New System.Windows.Forms.Button()
        Me.B_Up = New System.Windows.Forms.Button()
        Me.T_EX = New System.Windows.Forms.Label()
        Me.T2 = New System.Windows.Forms.TextBox()
        Me.T1 = New System.Windows.Forms.TextBox()
        Me.T0 = New System.Windows.Forms.TextBox()
        Me.T_DirValue = New System.Windows.Forms.Label()
        Me.T_DirName = New System.Windows.Forms.Label()
        Me.T_DirPath = New System.Windows.Forms.Label()
        Me.B_Delete = New System.Windows.Forms.Button()
        Me.B_New = New System.Windows.Forms.Button()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.L_DirName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.L_DirPath = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.L_DirValue = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.B_Explore = New System.Windows.Forms.Button()
        Me.TabP2 = New System.Windows.Forms.TabPage()
        Me.G_Language = New System.Windows.Forms.GroupBox()
        Me.LanListBox = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.B_Save = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.B_Close = New System.Windows.Forms.ToolStripButton()
        Me.Tab_SetPath.SuspendLayout()
        Me.TabP1.SuspendLayout()
        Me.G_MusicSet.SuspendLayout()
        Me.TabP2.SuspendLayout()
        Me.G_Language.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tab_SetPath
        '
        Me.Tab_SetPath.Controls.Add(Me.TabP1)
        Me.Tab_SetPath.Controls.Add(Me.TabP2)
        Me.Tab_SetPath.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tab_SetPath.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Tab_SetPath.HotTrack = True
        Me.Tab_SetPath.ItemSize = New System.Drawing.Size(70, 22)
        Me.Tab_SetPath.Location = New System.Drawing.Point(0, 0)
        Me.Tab_SetPath.Name = "Tab_SetPath"
        Me.Tab_SetPath.SelectedIndex = 0
        Me.Tab_SetPath.Size = New System.Drawing.Size(519, 321)
        Me.Tab_SetPath.TabIndex = 0
        '
        'TabP1
        '
        Me.TabP1.Controls.Add(Me.G_MusicSet)
        Me.TabP1.Location = New System.Drawing.Point(4, 26)
        Me.TabP1.Name = "TabP1"
        Me.TabP1.Padding = New System.Windows.Forms.Padding(7)
        Me.TabP1.Size = New System.Drawing.Size(511, 291)
        Me.TabP1.TabIndex = 0
        Me.TabP1.Text = "預設路徑"
        Me.TabP1.UseVisualStyleBackColor = True
        '
        'G_MusicSet
        '
        Me.G_MusicSet.Controls.Add(Me.B_Down)
        Me.G_MusicSet.Controls.Add(Me.B_Up)
        Me.G_MusicSet.Controls.Add(Me.T_EX)
        Me.G_MusicSet.Controls.Add(Me.T2)
        Me.G_MusicSet.Controls.Add(Me.T1)
        Me.G_MusicSet.Controls.Add(Me.T0)
        Me.G_MusicSet.Controls.Add(Me.T_DirValue)
        Me.G_MusicSet.Controls.Add(Me.T_DirName)
        Me.G_MusicSet.Controls.Add(Me.T_DirPath)
        Me.G_MusicSet.Controls.Add(Me.B_Delete)
        Me.G_MusicSet.Controls.Add(Me.B_New)
        Me.G_MusicSet.Controls.Add(Me.ListView1)
        Me.G_MusicSet.Controls.Add(Me.B_Explore)
        Me.G_MusicSet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.G_MusicSet.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.G_MusicSet.Location = New System.Drawing.Point(7, 7)
        Me.G_MusicSet.Name = "G_MusicSet"
        Me.G_MusicSet.Size = New System.Drawing.Size(497, 277)
        Me.G_MusicSet.TabIndex = 9
        Me.G_MusicSet.TabStop = False
        Me.G_MusicSet.Text = "音樂來源設定"
        '
        'B_Down
        '
        Me.B_Down.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Down.ForeColor = System.Drawing.Color.Blue
        Me.B_Down.Image = CType(resources.GetObject("B_Down.Image"), System.Drawing.Image)
        Me.B_Down.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.B_Down.Location = New System.Drawing.Point(412, 132)
        Me.B_Down.Name = "B_Down"
        Me.B_Down.Size = New System.Drawing.Size(75, 25)
        Me.B_Down.TabIndex = 23
        Me.B_Down.Text = "下移"
        Me.B_Down.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.B_Down.UseVisualStyleBackColor = True
        '
        'B_Up
        '
        Me.B_Up.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Up.ForeColor = System.Drawing.Color.Blue
        Me.B_Up.Image = CType(resources.GetObject("B_Up.Image"), System.Drawing.Image)
        Me.B_Up.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.B_Up.Location = New System.Drawing.Point(412, 100)
        Me.B_Up.Name = "B_Up"
        Me.B_Up.Size = New System.Drawing.Size(75, 25)
        Me.B_Up.TabIndex = 22
        Me.B_Up.Text = "上移"
        Me.B_Up.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.B_Up.UseVisualStyleBackColor = True
        '
        'T_EX
        '
        Me.T_EX.AutoSize = True
        Me.T_EX.ForeColor = System.Drawing.Color.OrangeRed
        Me.T_EX.Location = New System.Drawing.Point(228, 244)
        Me.T_EX.Name = "T_EX"
        Me.T_EX.Size = New System.Drawing.Size(244, 15)
        Me.T_EX.TabIndex = 21
        Me.T_EX.Text = "例：只顯示包含""A""的檔案。  無區分大小寫！"
        '
        'T2
        '
        Me.T2.Location = New System.Drawing.Point(103, 241)
        Me.T2.Name = "T2"
        Me.T2.Size = New System.Drawing.Size(111, 21)
        Me.T2.TabIndex = 20
        '
        'T1
        '
        Me.T1.BackColor = System.Drawing.Color.White
        Me.T1.Location = New System.Drawing.Point(103, 207)
        Me.T1.Name = "T1"
        Me.T1.ReadOnly = True
        Me.T1.Size = New System.Drawing.Size(282, 21)
        Me.T1.TabIndex = 19
        '
        'T0
        '
        Me.T0.Location = New System.Drawing.Point(103, 173)
        Me.T0.Name = "T0"
        Me.T0.Size = New System.Drawing.Size(111, 21)
        Me.T0.TabIndex = 18
        '
        'T_DirValue
        '
        Me.T_DirValue.AutoSize = True
        Me.T_DirValue.Location = New System.Drawing.Point(8, 244)
        Me.T_DirValue.Name = "T_DirValue"
        Me.T_DirValue.Size = New System.Drawing.Size(43, 15)
        Me.T_DirValue.TabIndex = 17
        Me.T_DirValue.Text = "篩選值"
        '
        'T_DirName
        '
        Me.T_DirName.AutoSize = True
        Me.T_DirName.Location = New System.Drawing.Point(8, 176)
        Me.T_DirName.Name = "T_DirName"
        Me.T_DirName.Size = New System.Drawing.Size(55, 15)
        Me.T_DirName.TabIndex = 16
        Me.T_DirName.Text = "顯示名稱"
        '
        'T_DirPath
        '
        Me.T_DirPath.AutoSize = True
        Me.T_DirPath.Location = New System.Drawing.Point(8, 209)
        Me.T_DirPath.Name = "T_DirPath"
        Me.T_DirPath.Size = New System.Drawing.Size(31, 15)
        Me.T_DirPath.TabIndex = 15
        Me.T_DirPath.Text = "路徑"
        '
        'B_Delete
        '
        Me.B_Delete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Delete.ForeColor = System.Drawing.Color.Red
        Me.B_Delete.Image = CType(resources.GetObject("B_Delete.Image"), System.Drawing.Image)
        Me.B_Delete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.B_Delete.Location = New System.Drawing.Point(412, 54)
        Me.B_Delete.Name = "B_Delete"
        Me.B_Delete.Size = New System.Drawing.Size(75, 25)
        Me.B_Delete.TabIndex = 11
        Me.B_Delete.Text = "刪除"
        Me.B_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.B_Delete.UseVisualStyleBackColor = True
        '
        'B_New
        '
        Me.B_New.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_New.ForeColor = System.Drawing.Color.Green
        Me.B_New.Image = CType(resources.GetObject("B_New.Image"), System.Drawing.Image)
        Me.B_New.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.B_New.Location = New System.Drawing.Point(412, 21)
        Me.B_New.Name = "B_New"
        Me.B_New.Size = New System.Drawing.Size(75, 25)
        Me.B_New.TabIndex = 10
        Me.B_New.Text = "新增"
        Me.B_New.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.B_New.UseVisualStyleBackColor = True
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.L_DirName, Me.L_DirPath, Me.L_DirValue})
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(9, 21)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(394, 136)
        Me.ListView1.TabIndex = 9
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'L_DirName
        '
        Me.L_DirName.Text = "顯示名稱"
        Me.L_DirName.Width = 92
        '
        'L_DirPath
        '
        Me.L_DirPath.Text = "路徑"
        Me.L_DirPath.Width = 200
        '
        'L_DirValue
        '
        Me.L_DirValue.Text = "篩選值"
        Me.L_DirValue.Width = 77
        '
        'B_Explore
        '
        Me.B_Explore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Explore.ForeColor = System.Drawing.Color.Maroon
        Me.B_Explore.Image = CType(resources.GetObject("B_Explore.Image"), System.Drawing.Image)
        Me.B_Explore.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.B_Explore.Location = New System.Drawing.Point(412, 204)
        Me.B_Explore.Name = "B_Explore"
        Me.B_Explore.Size = New System.Drawing.Size(75, 25)
        Me.B_Explore.TabIndex = 6
        Me.B_Explore.Text = "瀏覽"
        Me.B_Explore.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.B_Explore.UseVisualStyleBackColor = True
        '
        'TabP2
        '
        Me.TabP2.Controls.Add(Me.G_Language)
        Me.TabP2.Location = New System.Drawing.Point(4, 26)
        Me.TabP2.Name = "TabP2"
        Me.TabP2.Padding = New System.Windows.Forms.Padding(7)
        Me.TabP2.Size = New System.Drawing.Size(511, 291)
        Me.TabP2.TabIndex = 1
        Me.TabP2.Text = "介面設定"
        Me.TabP2.UseVisualStyleBackColor = True
        '
        'G_Language
        '
        Me.G_Language.Controls.Add(Me.LanListBox)
        Me.G_Language.Location = New System.Drawing.Point(8, 10)
        Me.G_Language.Name = "G_Language"
        Me.G_Language.Padding = New System.Windows.Forms.Padding(10)
        Me.G_Language.Size = New System.Drawing.Size(270, 99)
        Me.G_Language.TabIndex = 0
        Me.G_Language.TabStop = False
        Me.G_Language.Text = "選擇語言"
        '
        'LanListBox
        '
        Me.LanListBox.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.LanListBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LanListBox.FullRowSelect = True
        Me.LanListBox.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.LanListBox.HideSelection = False
        Me.LanListBox.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3})
        Me.LanListBox.Location = New System.Drawing.Point(10, 24)
        Me.LanListBox.MultiSelect = False
        Me.LanListBox.Name = "LanListBox"
        Me.LanListBox.Size = New System.Drawing.Size(250, 65)
        Me.LanListBox.StateImageList = Me.ImageList1
        Me.LanListBox.TabIndex = 1
        Me.LanListBox.UseCompatibleStateImageBehavior = False
        Me.LanListBox.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 227
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "tick.png")
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.B_Save, Me.ToolStripLabel2, Me.B_Close})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 321)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(30, 0, 0, 0)
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStrip1.Size = New System.Drawing.Size(519, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'B_Save
        '
        Me.B_Save.Image = CType(resources.GetObject("B_Save.Image"), System.Drawing.Image)
        Me.B_Save.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_Save.Name = "B_Save"
        Me.B_Save.Size = New System.Drawing.Size(51, 22)
        Me.B_Save.Text = "儲存"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripLabel2.Size = New System.Drawing.Size(19, 22)
        Me.ToolStripLabel2.Text = "　"
        '
        'B_Close
        '
        Me.B_Close.Image = CType(resources.GetObject("B_Close.Image"), System.Drawing.Image)
        Me.B_Close.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_Close.Name = "B_Close"
        Me.B_Close.Size = New System.Drawing.Size(51, 22)
        Me.B_Close.Text = "離開"
        '
        'Conf
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(519, 346)
        Me.Controls.Add(Me.Tab_SetPath)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "Conf"
        Me.Text = "設定"
        Me.Tab_SetPath.ResumeLayout(False)
        Me.TabP1.ResumeLayout(False)
        Me.G_MusicSet.ResumeLayout(False)
        Me.G_MusicSet.PerformLayout()
        Me.TabP2.ResumeLayout(False)
        Me.G_Language.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Tab_SetPath As System.Windows.Forms.TabControl
    Friend WithEvents TabP1 As System.Windows.Forms.TabPage
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents B_Save As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents B_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents G_MusicSet As System.Windows.Forms.GroupBox
    Friend WithEvents B_Explore As System.Windows.Forms.Button
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents L_DirName As System.Windows.Forms.ColumnHeader
    Friend WithEvents L_DirPath As System.Windows.Forms.ColumnHeader
    Friend WithEvents L_DirValue As System.Windows.Forms.ColumnHeader
    Friend WithEvents B_Delete As System.Windows.Forms.Button
    Friend WithEvents B_New As System.Windows.Forms.Button
    Friend WithEvents T2 As System.Windows.Forms.TextBox
    Friend WithEvents T1 As System.Windows.Forms.TextBox
    Friend WithEvents T0 As System.Windows.Forms.TextBox
    Friend WithEvents T_DirValue As System.Windows.Forms.Label
    Friend WithEvents T_DirName As System.Windows.Forms.Label
    Friend WithEvents T_DirPath As System.Windows.Forms.Label
    Friend WithEvents T_EX As System.Windows.Forms.Label
    Friend WithEvents B_Down As System.Windows.Forms.Button
    Friend WithEvents B_Up As System.Windows.Forms.Button
    Friend WithEvents TabP2 As System.Windows.Forms.TabPage
    Friend WithEvents G_Language As System.Windows.Forms.GroupBox
    Friend WithEvents LanListBox As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
End Class
