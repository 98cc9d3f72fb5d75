<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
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

    '為 Windows Form 設計工作階段所需。
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EnglishToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.繁體ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.简体ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Tmr_screen = New System.Windows.Forms.Timer(Me.components)
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.btn_ccc = New System.Windows.Forms.Button()
        Me.btn_recog = New System.Windows.Forms.Button()
        Me.lb_2 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.LabBlock5 = New System.Windows.Forms.Label()
        Me.LabBlock1 = New System.Windows.Forms.Label()
        Me.LabBlock6 = New System.Windows.Forms.Label()
        Me.LabBlock2 = New System.Windows.Forms.Label()
        Me.LabBlock3 = New System.Windows.Forms.Label()
        Me.LabBlock4 = New System.Windows.Forms.Label()
        Me.lb_model2 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lb_gpu2 = New System.Windows.Forms.Label()
        Me.lb_confg = New System.Windows.Forms.Label()
        Me.lb_screenlist = New System.Windows.Forms.ListBox()
        Me.Comb_1 = New System.Windows.Forms.ComboBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.lb_con2 = New System.Windows.Forms.Label()
        Me.lb_con1 = New System.Windows.Forms.Label()
        Me.lb_model3 = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.lb_reso1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rb_5 = New System.Windows.Forms.RadioButton()
        Me.lb_rb3 = New System.Windows.Forms.Label()
        Me.rb_3 = New System.Windows.Forms.RadioButton()
        Me.lb_rb4 = New System.Windows.Forms.Label()
        Me.rb_4 = New System.Windows.Forms.RadioButton()
        Me.lb_model1 = New System.Windows.Forms.Label()
        Me.lb_1 = New System.Windows.Forms.Label()
        Me.btn_del = New System.Windows.Forms.Button()
        Me.lb_reso2 = New System.Windows.Forms.Label()
        Me.btn_create = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Tmr_refresh = New System.Windows.Forms.Timer(Me.components)
        Me.pb1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.pb7 = New System.Windows.Forms.PictureBox()
        Me.btn_EFinity = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        CType(Me.pb1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "icon 1.png")
        Me.ImageList1.Images.SetKeyName(1, "icon 2.png")
        Me.ImageList1.Images.SetKeyName(2, "icon 3.png")
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnglishToolStripMenuItem, Me.繁體ToolStripMenuItem, Me.简体ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(115, 70)
        '
        'EnglishToolStripMenuItem
        '
        Me.EnglishToolStripMenuItem.Checked = True
        Me.EnglishToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EnglishToolStripMenuItem.Name = "EnglishToolStripMenuItem"
        Me.EnglishToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.EnglishToolStripMenuItem.Text = "English"
        '
        '繁體ToolStripMenuItem
        '
        Me.繁體ToolStripMenuItem.Checked = True
        Me.繁體ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.繁體ToolStripMenuItem.Name = "繁體ToolStripMenuItem"
        Me.繁體ToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.繁體ToolStripMenuItem.Text = "繁體"
        '
        '简体ToolStripMenuItem
        '
        Me.简体ToolStripMenuItem.Checked = True
        Me.简体ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.简体ToolStripMenuItem.Name = "简体ToolStripMenuItem"
        Me.简体ToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.简体ToolStripMenuItem.Text = "简体"
        '
        'Tmr_screen
        '
        Me.Tmr_screen.Interval = 5000
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TabPage2.Controls.Add(Me.btn_ccc)
        Me.TabPage2.Controls.Add(Me.btn_recog)
        Me.TabPage2.Controls.Add(Me.lb_2)
        Me.TabPage2.Controls.Add(Me.Panel2)
        Me.TabPage2.Controls.Add(Me.lb_model2)
        Me.TabPage2.Controls.Add(Me.Panel3)
        Me.TabPage2.Font = New System.Drawing.Font("微軟正黑體", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.TabPage2.ImageIndex = 2
        Me.TabPage2.Location = New System.Drawing.Point(4, 29)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(721, 425)
        Me.TabPage2.TabIndex = 2
        Me.TabPage2.Text = "Eyefinity"
        '
        'btn_ccc
        '
        Me.btn_ccc.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.btn_ccc.Location = New System.Drawing.Point(639, 34)
        Me.btn_ccc.Name = "btn_ccc"
        Me.btn_ccc.Size = New System.Drawing.Size(74, 27)
        Me.btn_ccc.TabIndex = 99
        Me.btn_ccc.Text = "進階設定"
        Me.btn_ccc.UseVisualStyleBackColor = True
        '
        'btn_recog
        '
        Me.btn_recog.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn_recog.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_recog.Font = New System.Drawing.Font("微軟正黑體", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.btn_recog.ForeColor = System.Drawing.Color.White
        Me.btn_recog.Location = New System.Drawing.Point(144, 34)
        Me.btn_recog.Name = "btn_recog"
        Me.btn_recog.Size = New System.Drawing.Size(84, 27)
        Me.btn_recog.TabIndex = 86
        Me.btn_recog.Text = "螢幕識別"
        Me.btn_recog.UseVisualStyleBackColor = False
        '
        'lb_2
        '
        Me.lb_2.AutoSize = True
        Me.lb_2.Font = New System.Drawing.Font("微軟正黑體", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lb_2.Location = New System.Drawing.Point(242, 65)
        Me.lb_2.Name = "lb_2"
        Me.lb_2.Size = New System.Drawing.Size(353, 19)
        Me.lb_2.TabIndex = 90
        Me.lb_2.Text = "依據""螢幕識別""顯示將螢幕編號拉放到右邊區塊內。"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.LabBlock5)
        Me.Panel2.Controls.Add(Me.LabBlock1)
        Me.Panel2.Controls.Add(Me.LabBlock6)
        Me.Panel2.Controls.Add(Me.LabBlock2)
        Me.Panel2.Controls.Add(Me.LabBlock3)
        Me.Panel2.Controls.Add(Me.LabBlock4)
        Me.Panel2.Font = New System.Drawing.Font("微軟正黑體", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(139, 87)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(579, 331)
        Me.Panel2.TabIndex = 88
        '
        'LabBlock5
        '
        Me.LabBlock5.AllowDrop = True
        Me.LabBlock5.BackColor = System.Drawing.SystemColors.Control
        Me.LabBlock5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabBlock5.Font = New System.Drawing.Font("Calibri", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabBlock5.ForeColor = System.Drawing.Color.Blue
        Me.LabBlock5.Location = New System.Drawing.Point(115, 66)
        Me.LabBlock5.Name = "LabBlock5"
        Me.LabBlock5.Size = New System.Drawing.Size(112, 63)
        Me.LabBlock5.TabIndex = 13
        Me.LabBlock5.Text = "Label5"
        Me.LabBlock5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabBlock1
        '
        Me.LabBlock1.AllowDrop = True
        Me.LabBlock1.BackColor = System.Drawing.SystemColors.Control
        Me.LabBlock1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabBlock1.Font = New System.Drawing.Font("Calibri", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabBlock1.ForeColor = System.Drawing.Color.Blue
        Me.LabBlock1.Location = New System.Drawing.Point(2, 2)
        Me.LabBlock1.Name = "LabBlock1"
        Me.LabBlock1.Size = New System.Drawing.Size(112, 63)
        Me.LabBlock1.TabIndex = 8
        Me.LabBlock1.Text = "Label1"
        Me.LabBlock1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabBlock6
        '
        Me.LabBlock6.AllowDrop = True
        Me.LabBlock6.BackColor = System.Drawing.SystemColors.Control
        Me.LabBlock6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabBlock6.Font = New System.Drawing.Font("Calibri", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabBlock6.ForeColor = System.Drawing.Color.Blue
        Me.LabBlock6.Location = New System.Drawing.Point(115, 130)
        Me.LabBlock6.Name = "LabBlock6"
        Me.LabBlock6.Size = New System.Drawing.Size(112, 63)
        Me.LabBlock6.TabIndex = 14
        Me.LabBlock6.Text = "Label6"
        Me.LabBlock6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabBlock2
        '
        Me.LabBlock2.AllowDrop = True
        Me.LabBlock2.BackColor = System.Drawing.SystemColors.Control
        Me.LabBlock2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabBlock2.Font = New System.Drawing.Font("Calibri", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabBlock2.ForeColor = System.Drawing.Color.Blue
        Me.LabBlock2.Location = New System.Drawing.Point(2, 66)
        Me.LabBlock2.Name = "LabBlock2"
        Me.LabBlock2.Size = New System.Drawing.Size(112, 63)
        Me.LabBlock2.TabIndex = 9
        Me.LabBlock2.Text = "Label2"
        Me.LabBlock2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabBlock3
        '
        Me.LabBlock3.AllowDrop = True
        Me.LabBlock3.BackColor = System.Drawing.SystemColors.Control
        Me.LabBlock3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabBlock3.Font = New System.Drawing.Font("Calibri", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabBlock3.ForeColor = System.Drawing.Color.Blue
        Me.LabBlock3.Location = New System.Drawing.Point(2, 130)
        Me.LabBlock3.Name = "LabBlock3"
        Me.LabBlock3.Size = New System.Drawing.Size(112, 63)
        Me.LabBlock3.TabIndex = 11
        Me.LabBlock3.Text = "Label3"
        Me.LabBlock3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabBlock4
        '
        Me.LabBlock4.AllowDrop = True
        Me.LabBlock4.BackColor = System.Drawing.SystemColors.Control
        Me.LabBlock4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabBlock4.Font = New System.Drawing.Font("Calibri", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabBlock4.ForeColor = System.Drawing.Color.Blue
        Me.LabBlock4.Location = New System.Drawing.Point(115, 2)
        Me.LabBlock4.Name = "LabBlock4"
        Me.LabBlock4.Size = New System.Drawing.Size(112, 63)
        Me.LabBlock4.TabIndex = 12
        Me.LabBlock4.Text = "Label4"
        Me.LabBlock4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lb_model2
        '
        Me.lb_model2.BackColor = System.Drawing.Color.Blue
        Me.lb_model2.Dock = System.Windows.Forms.DockStyle.Top
        Me.lb_model2.Font = New System.Drawing.Font("微軟正黑體", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lb_model2.ForeColor = System.Drawing.SystemColors.Control
        Me.lb_model2.Location = New System.Drawing.Point(3, 3)
        Me.lb_model2.Name = "lb_model2"
        Me.lb_model2.Size = New System.Drawing.Size(715, 28)
        Me.lb_model2.TabIndex = 21
        Me.lb_model2.Text = "9x HDMI/DVI 九屏顯示卡"
        Me.lb_model2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel3.Controls.Add(Me.lb_gpu2)
        Me.Panel3.Controls.Add(Me.lb_confg)
        Me.Panel3.Controls.Add(Me.btn_EFinity)
        Me.Panel3.Controls.Add(Me.lb_screenlist)
        Me.Panel3.Controls.Add(Me.Comb_1)
        Me.Panel3.Location = New System.Drawing.Point(3, 34)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(135, 385)
        Me.Panel3.TabIndex = 92
        '
        'lb_gpu2
        '
        Me.lb_gpu2.AutoSize = True
        Me.lb_gpu2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_gpu2.ForeColor = System.Drawing.Color.White
        Me.lb_gpu2.Location = New System.Drawing.Point(28, 11)
        Me.lb_gpu2.Name = "lb_gpu2"
        Me.lb_gpu2.Size = New System.Drawing.Size(76, 16)
        Me.lb_gpu2.TabIndex = 91
        Me.lb_gpu2.Text = "螢幕編號"
        '
        'lb_confg
        '
        Me.lb_confg.AutoSize = True
        Me.lb_confg.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_confg.ForeColor = System.Drawing.Color.White
        Me.lb_confg.Location = New System.Drawing.Point(28, 214)
        Me.lb_confg.Name = "lb_confg"
        Me.lb_confg.Size = New System.Drawing.Size(76, 16)
        Me.lb_confg.TabIndex = 89
        Me.lb_confg.Text = "組合型態"
        '
        'lb_screenlist
        '
        Me.lb_screenlist.AllowDrop = True
        Me.lb_screenlist.BackColor = System.Drawing.Color.PowderBlue
        Me.lb_screenlist.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_screenlist.FormattingEnabled = True
        Me.lb_screenlist.ItemHeight = 18
        Me.lb_screenlist.Location = New System.Drawing.Point(5, 35)
        Me.lb_screenlist.Name = "lb_screenlist"
        Me.lb_screenlist.Size = New System.Drawing.Size(125, 148)
        Me.lb_screenlist.Sorted = True
        Me.lb_screenlist.TabIndex = 87
        Me.lb_screenlist.TabStop = False
        '
        'Comb_1
        '
        Me.Comb_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Comb_1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Comb_1.FormattingEnabled = True
        Me.Comb_1.Location = New System.Drawing.Point(5, 233)
        Me.Comb_1.Name = "Comb_1"
        Me.Comb_1.Size = New System.Drawing.Size(125, 22)
        Me.Comb_1.TabIndex = 85
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage3.Controls.Add(Me.PictureBox1)
        Me.TabPage3.Controls.Add(Me.lb_con2)
        Me.TabPage3.Controls.Add(Me.lb_con1)
        Me.TabPage3.Controls.Add(Me.lb_model3)
        Me.TabPage3.Controls.Add(Me.pb7)
        Me.TabPage3.Font = New System.Drawing.Font("微軟正黑體", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.TabPage3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TabPage3.ImageIndex = 1
        Me.TabPage3.Location = New System.Drawing.Point(4, 29)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(721, 425)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "VHDCI 接線順序圖"
        '
        'lb_con2
        '
        Me.lb_con2.Location = New System.Drawing.Point(15, 145)
        Me.lb_con2.Name = "lb_con2"
        Me.lb_con2.Size = New System.Drawing.Size(173, 105)
        Me.lb_con2.TabIndex = 89
        Me.lb_con2.Text = "【注】7759D 單接顯示器請先接B口，設置拼接模式需要9個螢幕同時接滿。"
        '
        'lb_con1
        '
        Me.lb_con1.Location = New System.Drawing.Point(15, 74)
        Me.lb_con1.Name = "lb_con1"
        Me.lb_con1.Size = New System.Drawing.Size(182, 63)
        Me.lb_con1.TabIndex = 88
        Me.lb_con1.Text = "VHDCI 轉接線的輸出接頭上有標示編號 1, 2, 3"
        '
        'lb_model3
        '
        Me.lb_model3.BackColor = System.Drawing.Color.Blue
        Me.lb_model3.Dock = System.Windows.Forms.DockStyle.Top
        Me.lb_model3.Font = New System.Drawing.Font("微軟正黑體", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lb_model3.ForeColor = System.Drawing.SystemColors.Control
        Me.lb_model3.Location = New System.Drawing.Point(3, 3)
        Me.lb_model3.Name = "lb_model3"
        Me.lb_model3.Size = New System.Drawing.Size(715, 28)
        Me.lb_model3.TabIndex = 22
        Me.lb_model3.Text = "9x HDMI/DVI 九屏顯示卡"
        Me.lb_model3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage1
        '
        Me.TabPage1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPage1.Controls.Add(Me.lb_reso1)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Controls.Add(Me.lb_model1)
        Me.TabPage1.Controls.Add(Me.lb_1)
        Me.TabPage1.Controls.Add(Me.btn_del)
        Me.TabPage1.Controls.Add(Me.lb_reso2)
        Me.TabPage1.Controls.Add(Me.btn_create)
        Me.TabPage1.Controls.Add(Me.pb1)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 29)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(721, 425)
        Me.TabPage1.TabIndex = 4
        Me.TabPage1.Text = "解析度設置"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'lb_reso1
        '
        Me.lb_reso1.BackColor = System.Drawing.Color.Transparent
        Me.lb_reso1.Font = New System.Drawing.Font("微軟正黑體", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lb_reso1.Location = New System.Drawing.Point(358, 65)
        Me.lb_reso1.Name = "lb_reso1"
        Me.lb_reso1.Size = New System.Drawing.Size(355, 65)
        Me.lb_reso1.TabIndex = 31
        Me.lb_reso1.Text = "HD7750 9xHDMI/DVI輸出顯示卡有3個VHDCI介面，每個 VHDCI 介面可經由 VHDCI 轉" & _
            "接線支援3個DVI或HDMI接頭。"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.rb_5)
        Me.Panel1.Controls.Add(Me.lb_rb3)
        Me.Panel1.Controls.Add(Me.rb_3)
        Me.Panel1.Controls.Add(Me.lb_rb4)
        Me.Panel1.Controls.Add(Me.rb_4)
        Me.Panel1.Location = New System.Drawing.Point(410, 187)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(294, 82)
        Me.Panel1.TabIndex = 30
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("微軟正黑體", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(164, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 17)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "3 * (1,024 x 768)"
        '
        'rb_5
        '
        Me.rb_5.AutoSize = True
        Me.rb_5.Font = New System.Drawing.Font("微軟正黑體", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb_5.Location = New System.Drawing.Point(9, 54)
        Me.rb_5.Name = "rb_5"
        Me.rb_5.Size = New System.Drawing.Size(140, 21)
        Me.rb_5.TabIndex = 25
        Me.rb_5.Text = "3,072 x 768 解析度"
        Me.rb_5.UseVisualStyleBackColor = True
        '
        'lb_rb3
        '
        Me.lb_rb3.AutoSize = True
        Me.lb_rb3.Font = New System.Drawing.Font("微軟正黑體", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_rb3.Location = New System.Drawing.Point(164, 6)
        Me.lb_rb3.Name = "lb_rb3"
        Me.lb_rb3.Size = New System.Drawing.Size(110, 17)
        Me.lb_rb3.TabIndex = 24
        Me.lb_rb3.Text = "3 * (1,280 x 800)"
        '
        'rb_3
        '
        Me.rb_3.AutoSize = True
        Me.rb_3.Checked = True
        Me.rb_3.Font = New System.Drawing.Font("微軟正黑體", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb_3.Location = New System.Drawing.Point(9, 4)
        Me.rb_3.Name = "rb_3"
        Me.rb_3.Size = New System.Drawing.Size(140, 21)
        Me.rb_3.TabIndex = 24
        Me.rb_3.TabStop = True
        Me.rb_3.Text = "3,840 x 800 解析度"
        Me.rb_3.UseVisualStyleBackColor = True
        '
        'lb_rb4
        '
        Me.lb_rb4.AutoSize = True
        Me.lb_rb4.Font = New System.Drawing.Font("微軟正黑體", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_rb4.Location = New System.Drawing.Point(164, 31)
        Me.lb_rb4.Name = "lb_rb4"
        Me.lb_rb4.Size = New System.Drawing.Size(110, 17)
        Me.lb_rb4.TabIndex = 24
        Me.lb_rb4.Text = "3 * (1,280 x 720)"
        '
        'rb_4
        '
        Me.rb_4.AutoSize = True
        Me.rb_4.Font = New System.Drawing.Font("微軟正黑體", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb_4.Location = New System.Drawing.Point(9, 29)
        Me.rb_4.Name = "rb_4"
        Me.rb_4.Size = New System.Drawing.Size(140, 21)
        Me.rb_4.TabIndex = 24
        Me.rb_4.Text = "3,840 x 720 解析度"
        Me.rb_4.UseVisualStyleBackColor = True
        '
        'lb_model1
        '
        Me.lb_model1.BackColor = System.Drawing.Color.Blue
        Me.lb_model1.Dock = System.Windows.Forms.DockStyle.Top
        Me.lb_model1.Font = New System.Drawing.Font("微軟正黑體", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lb_model1.ForeColor = System.Drawing.SystemColors.Control
        Me.lb_model1.Location = New System.Drawing.Point(0, 0)
        Me.lb_model1.Name = "lb_model1"
        Me.lb_model1.Size = New System.Drawing.Size(721, 28)
        Me.lb_model1.TabIndex = 29
        Me.lb_model1.Text = "9x HDMI/DVI 九屏顯示卡"
        Me.lb_model1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lb_1
        '
        Me.lb_1.BackColor = System.Drawing.Color.Transparent
        Me.lb_1.Font = New System.Drawing.Font("微軟正黑體", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lb_1.Location = New System.Drawing.Point(472, 356)
        Me.lb_1.Name = "lb_1"
        Me.lb_1.Size = New System.Drawing.Size(138, 30)
        Me.lb_1.TabIndex = 28
        Me.lb_1.Text = "删除新增的分辨率"
        Me.lb_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_del
        '
        Me.btn_del.Cursor = System.Windows.Forms.Cursors.Default
        Me.btn_del.Font = New System.Drawing.Font("微軟正黑體", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.btn_del.Location = New System.Drawing.Point(630, 356)
        Me.btn_del.Name = "btn_del"
        Me.btn_del.Size = New System.Drawing.Size(74, 31)
        Me.btn_del.TabIndex = 26
        Me.btn_del.Tag = "8"
        Me.btn_del.Text = "删  除"
        Me.btn_del.UseVisualStyleBackColor = True
        '
        'lb_reso2
        '
        Me.lb_reso2.BackColor = System.Drawing.Color.Transparent
        Me.lb_reso2.Font = New System.Drawing.Font("微軟正黑體", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lb_reso2.Location = New System.Drawing.Point(423, 157)
        Me.lb_reso2.Name = "lb_reso2"
        Me.lb_reso2.Size = New System.Drawing.Size(273, 27)
        Me.lb_reso2.TabIndex = 27
        Me.lb_reso2.Text = "VHDCI 接頭解析度設定"
        Me.lb_reso2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_create
        '
        Me.btn_create.Cursor = System.Windows.Forms.Cursors.Default
        Me.btn_create.Font = New System.Drawing.Font("微軟正黑體", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.btn_create.Location = New System.Drawing.Point(630, 295)
        Me.btn_create.Name = "btn_create"
        Me.btn_create.Size = New System.Drawing.Size(74, 31)
        Me.btn_create.TabIndex = 25
        Me.btn_create.Tag = "7"
        Me.btn_create.Text = "確  定"
        Me.btn_create.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("微軟正黑體", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.TabControl1.ImageList = Me.ImageList1
        Me.TabControl1.ItemSize = New System.Drawing.Size(122, 25)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(6)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(729, 458)
        Me.TabControl1.TabIndex = 25
        Me.TabControl1.Tag = "4"
        '
        'Tmr_refresh
        '
        Me.Tmr_refresh.Interval = 2000
        '
        'pb1
        '
        Me.pb1.Image = My.Resources._7750_G9
        Me.pb1.Location = New System.Drawing.Point(3, 147)
        Me.pb1.Name = "pb1"
        Me.pb1.Size = New System.Drawing.Size(376, 239)
        Me.pb1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb1.TabIndex = 32
        Me.pb1.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(19, 253)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(146, 124)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 92
        Me.PictureBox1.TabStop = False
        '
        'pb7
        '
        Me.pb7.BackColor = System.Drawing.SystemColors.Control
        Me.pb7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pb7.Image = CType(resources.GetObject("pb7.Image"), System.Drawing.Image)
        Me.pb7.Location = New System.Drawing.Point(203, 48)
        Me.pb7.Name = "pb7"
        Me.pb7.Size = New System.Drawing.Size(499, 369)
        Me.pb7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb7.TabIndex = 9
        Me.pb7.TabStop = False
        '
        'btn_EFinity
        '
        Me.btn_EFinity.BackColor = System.Drawing.SystemColors.Control
        Me.btn_EFinity.BackgroundImage = CType(resources.GetObject("btn_EFinity.BackgroundImage"), System.Drawing.Image)
        Me.btn_EFinity.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_EFinity.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_EFinity.Font = New System.Drawing.Font("Calibri", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_EFinity.ForeColor = System.Drawing.Color.White
        Me.btn_EFinity.Location = New System.Drawing.Point(17, 334)
        Me.btn_EFinity.Name = "btn_EFinity"
        Me.btn_EFinity.Size = New System.Drawing.Size(100, 31)
        Me.btn_EFinity.TabIndex = 5
        Me.btn_EFinity.Text = "EyeFinity"
        Me.btn_EFinity.UseVisualStyleBackColor = False
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(729, 458)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Main"
        Me.Text = "Resolution Setting Utility  V1.0"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        CType(Me.pb1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents EnglishToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 繁體ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 简体ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tmr_screen As System.Windows.Forms.Timer
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents btn_recog As System.Windows.Forms.Button
    Friend WithEvents lb_2 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents LabBlock5 As System.Windows.Forms.Label
    Friend WithEvents LabBlock1 As System.Windows.Forms.Label
    Friend WithEvents LabBlock6 As System.Windows.Forms.Label
    Friend WithEvents LabBlock2 As System.Windows.Forms.Label
    Friend WithEvents LabBlock3 As System.Windows.Forms.Label
    Friend WithEvents LabBlock4 As System.Windows.Forms.Label
    Friend WithEvents lb_model2 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lb_confg As System.Windows.Forms.Label
    Friend WithEvents btn_EFinity As System.Windows.Forms.Button
    Friend WithEvents lb_screenlist As System.Windows.Forms.ListBox
    Friend WithEvents Comb_1 As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lb_con2 As System.Windows.Forms.Label
    Friend WithEvents lb_con1 As System.Windows.Forms.Label
    Friend WithEvents lb_model3 As System.Windows.Forms.Label
    Friend WithEvents pb7 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents lb_reso1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rb_5 As System.Windows.Forms.RadioButton
    Friend WithEvents lb_rb3 As System.Windows.Forms.Label
    Friend WithEvents rb_3 As System.Windows.Forms.RadioButton
    Friend WithEvents lb_rb4 As System.Windows.Forms.Label
    Friend WithEvents rb_4 As System.Windows.Forms.RadioButton
    Friend WithEvents lb_model1 As System.Windows.Forms.Label
    Friend WithEvents lb_1 As System.Windows.Forms.Label
    Friend WithEvents btn_del As System.Windows.Forms.Button
    Friend WithEvents lb_reso2 As System.Windows.Forms.Label
    Friend WithEvents btn_create As System.Windows.Forms.Button
    Friend WithEvents pb1 As System.Windows.Forms.PictureBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents lb_gpu2 As System.Windows.Forms.Label
    Friend WithEvents Tmr_refresh As System.Windows.Forms.Timer
    Friend WithEvents btn_ccc As System.Windows.Forms.Button
End Class
