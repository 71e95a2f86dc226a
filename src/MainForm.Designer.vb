<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.CheckBox_FaceCare = New System.Windows.Forms.CheckBox()
        Me.CheckBox_EyeCare = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button_DeleteRule = New System.Windows.Forms.Button()
        Me.Label_FilePath = New System.Windows.Forms.Label()
        Me.Label_FileType = New System.Windows.Forms.Label()
        Me.Button_UpdateRule = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button_NewRule = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ListBox_Class = New System.Windows.Forms.ListBox()
        Me.CheckBox_Tag = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Start = New System.Windows.Forms.CheckBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label_SearchFile = New System.Windows.Forms.Label()
        Me.Button_About = New System.Windows.Forms.Button()
        Me.Button_Exit = New System.Windows.Forms.Button()
        Me.Button_Hide = New System.Windows.Forms.Button()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.配置拽咔ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.退出ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer_EyeCare = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_FaceCare = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(14, 16)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(546, 392)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.CheckBox_FaceCare)
        Me.TabPage1.Controls.Add(Me.CheckBox_EyeCare)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.CheckBox_Tag)
        Me.TabPage1.Controls.Add(Me.CheckBox_Start)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage1.Size = New System.Drawing.Size(538, 363)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "配置 拽咔"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'CheckBox_FaceCare
        '
        Me.CheckBox_FaceCare.AutoSize = True
        Me.CheckBox_FaceCare.Location = New System.Drawing.Point(282, 43)
        Me.CheckBox_FaceCare.Name = "CheckBox_FaceCare"
        Me.CheckBox_FaceCare.Size = New System.Drawing.Size(130, 21)
        Me.CheckBox_FaceCare.TabIndex = 7
        Me.CheckBox_FaceCare.Text = "保护脸部提醒 -_-!!!"
        Me.CheckBox_FaceCare.UseVisualStyleBackColor = True
        '
        'CheckBox_EyeCare
        '
        Me.CheckBox_EyeCare.AutoSize = True
        Me.CheckBox_EyeCare.Location = New System.Drawing.Point(282, 16)
        Me.CheckBox_EyeCare.Name = "CheckBox_EyeCare"
        Me.CheckBox_EyeCare.Size = New System.Drawing.Size(99, 21)
        Me.CheckBox_EyeCare.TabIndex = 6
        Me.CheckBox_EyeCare.Text = "保护眼睛提醒"
        Me.CheckBox_EyeCare.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Button_DeleteRule)
        Me.GroupBox1.Controls.Add(Me.Label_FilePath)
        Me.GroupBox1.Controls.Add(Me.Label_FileType)
        Me.GroupBox1.Controls.Add(Me.Button_UpdateRule)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Button_NewRule)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.ListBox_Class)
        Me.GroupBox1.Location = New System.Drawing.Point(35, 79)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(476, 277)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "规则"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(26, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 17)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "分类名称："
        '
        'Button_DeleteRule
        '
        Me.Button_DeleteRule.Location = New System.Drawing.Point(157, 247)
        Me.Button_DeleteRule.Name = "Button_DeleteRule"
        Me.Button_DeleteRule.Size = New System.Drawing.Size(92, 24)
        Me.Button_DeleteRule.TabIndex = 6
        Me.Button_DeleteRule.Text = "删除规则"
        Me.Button_DeleteRule.UseVisualStyleBackColor = True
        '
        'Label_FilePath
        '
        Me.Label_FilePath.AutoSize = True
        Me.Label_FilePath.Location = New System.Drawing.Point(169, 127)
        Me.Label_FilePath.Name = "Label_FilePath"
        Me.Label_FilePath.Size = New System.Drawing.Size(0, 17)
        Me.Label_FilePath.TabIndex = 4
        '
        'Label_FileType
        '
        Me.Label_FileType.AutoSize = True
        Me.Label_FileType.Location = New System.Drawing.Point(169, 66)
        Me.Label_FileType.Name = "Label_FileType"
        Me.Label_FileType.Size = New System.Drawing.Size(0, 17)
        Me.Label_FileType.TabIndex = 3
        '
        'Button_UpdateRule
        '
        Me.Button_UpdateRule.Location = New System.Drawing.Point(266, 247)
        Me.Button_UpdateRule.Name = "Button_UpdateRule"
        Me.Button_UpdateRule.Size = New System.Drawing.Size(92, 24)
        Me.Button_UpdateRule.TabIndex = 4
        Me.Button_UpdateRule.Text = "编辑规则"
        Me.Button_UpdateRule.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(169, 97)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 17)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "存放路径："
        '
        'Button_NewRule
        '
        Me.Button_NewRule.Location = New System.Drawing.Point(373, 247)
        Me.Button_NewRule.Name = "Button_NewRule"
        Me.Button_NewRule.Size = New System.Drawing.Size(92, 24)
        Me.Button_NewRule.TabIndex = 3
        Me.Button_NewRule.Text = "新建规则"
        Me.Button_NewRule.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(169, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 17)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "文件类型："
        '
        'ListBox_Class
        '
        Me.ListBox_Class.FormattingEnabled = True
        Me.ListBox_Class.ItemHeight = 16
        Me.ListBox_Class.Location = New System.Drawing.Point(26, 53)
        Me.ListBox_Class.MultiColumn = True
        Me.ListBox_Class.Name = "ListBox_Class"
        Me.ListBox_Class.Size = New System.Drawing.Size(117, 180)
        Me.ListBox_Class.TabIndex = 0
        '
        'CheckBox_Tag
        '
        Me.CheckBox_Tag.AutoSize = True
        Me.CheckBox_Tag.Location = New System.Drawing.Point(35, 43)
        Me.CheckBox_Tag.Name = "CheckBox_Tag"
        Me.CheckBox_Tag.Size = New System.Drawing.Size(215, 21)
        Me.CheckBox_Tag.TabIndex = 1
        Me.CheckBox_Tag.Text = "始终给文件添加标签(方便以后查找)"
        Me.CheckBox_Tag.UseVisualStyleBackColor = True
        '
        'CheckBox_Start
        '
        Me.CheckBox_Start.AutoSize = True
        Me.CheckBox_Start.Location = New System.Drawing.Point(35, 16)
        Me.CheckBox_Start.Name = "CheckBox_Start"
        Me.CheckBox_Start.Size = New System.Drawing.Size(207, 21)
        Me.CheckBox_Start.TabIndex = 0
        Me.CheckBox_Start.Text = "让DragClassify跟随你的电脑启动"
        Me.CheckBox_Start.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label_SearchFile)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage2.Size = New System.Drawing.Size(538, 363)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "查找文件"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label_SearchFile
        '
        Me.Label_SearchFile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_SearchFile.Location = New System.Drawing.Point(17, 23)
        Me.Label_SearchFile.Name = "Label_SearchFile"
        Me.Label_SearchFile.Size = New System.Drawing.Size(503, 322)
        Me.Label_SearchFile.TabIndex = 0
        '
        'Button_About
        '
        Me.Button_About.Location = New System.Drawing.Point(274, 416)
        Me.Button_About.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button_About.Name = "Button_About"
        Me.Button_About.Size = New System.Drawing.Size(82, 23)
        Me.Button_About.TabIndex = 1
        Me.Button_About.Text = "关于"
        Me.Button_About.UseVisualStyleBackColor = True
        '
        'Button_Exit
        '
        Me.Button_Exit.Location = New System.Drawing.Point(375, 416)
        Me.Button_Exit.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button_Exit.Name = "Button_Exit"
        Me.Button_Exit.Size = New System.Drawing.Size(82, 23)
        Me.Button_Exit.TabIndex = 2
        Me.Button_Exit.Text = "退出"
        Me.Button_Exit.UseVisualStyleBackColor = True
        '
        'Button_Hide
        '
        Me.Button_Hide.Location = New System.Drawing.Point(474, 416)
        Me.Button_Hide.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button_Hide.Name = "Button_Hide"
        Me.Button_Hide.Size = New System.Drawing.Size(82, 23)
        Me.Button_Hide.TabIndex = 3
        Me.Button_Hide.Text = "隐藏"
        Me.Button_Hide.UseVisualStyleBackColor = True
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "DragClassify - 拽咔"
        Me.NotifyIcon1.Visible = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.配置拽咔ToolStripMenuItem, Me.退出ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(137, 48)
        '
        '配置拽咔ToolStripMenuItem
        '
        Me.配置拽咔ToolStripMenuItem.Name = "配置拽咔ToolStripMenuItem"
        Me.配置拽咔ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.配置拽咔ToolStripMenuItem.Text = "打开主界面"
        '
        '退出ToolStripMenuItem
        '
        Me.退出ToolStripMenuItem.Name = "退出ToolStripMenuItem"
        Me.退出ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.退出ToolStripMenuItem.Text = "退出"
        '
        'Timer_EyeCare
        '
        Me.Timer_EyeCare.Interval = 3600000
        '
        'Timer_FaceCare
        '
        Me.Timer_FaceCare.Interval = 7200000
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(574, 451)
        Me.Controls.Add(Me.Button_Hide)
        Me.Controls.Add(Me.Button_Exit)
        Me.Controls.Add(Me.Button_About)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("微软雅黑", 8.5!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DragClassify - 拽咔 文件管理"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Button_About As System.Windows.Forms.Button
    Friend WithEvents Button_Exit As System.Windows.Forms.Button
    Friend WithEvents Button_Hide As System.Windows.Forms.Button
    Friend WithEvents Button_NewRule As System.Windows.Forms.Button
    Friend WithEvents CheckBox_Tag As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Start As System.Windows.Forms.CheckBox
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 配置拽咔ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 退出ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button_UpdateRule As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button_DeleteRule As System.Windows.Forms.Button
    Friend WithEvents Label_FilePath As System.Windows.Forms.Label
    Friend WithEvents Label_FileType As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ListBox_Class As System.Windows.Forms.ListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_FaceCare As System.Windows.Forms.CheckBox
    Public WithEvents CheckBox_EyeCare As System.Windows.Forms.CheckBox
    Friend WithEvents Timer_EyeCare As System.Windows.Forms.Timer
    Friend WithEvents Timer_FaceCare As System.Windows.Forms.Timer
    Friend WithEvents Label_SearchFile As System.Windows.Forms.Label
End Class
