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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.lb3 = New System.Windows.Forms.Label()
        Me.cbb1 = New System.Windows.Forms.ComboBox()
        Me.bt1 = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.cb1 = New System.Windows.Forms.CheckBox()
        Me.cb2 = New System.Windows.Forms.CheckBox()
        Me.cb3 = New System.Windows.Forms.CheckBox()
        Me.lb4 = New System.Windows.Forms.Label()
        Me.lb1 = New System.Windows.Forms.Label()
        Me.bt2 = New System.Windows.Forms.Button()
        Me.ToolStripMenuItem = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EnglishToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SimpleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.bt3 = New System.Windows.Forms.Button()
        Me.lb2 = New System.Windows.Forms.Label()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStripMenuItem.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lb3
        '
        Me.lb3.AutoSize = True
        Me.lb3.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb3.Location = New System.Drawing.Point(235, 329)
        Me.lb3.Name = "lb3"
        Me.lb3.Size = New System.Drawing.Size(181, 15)
        Me.lb3.TabIndex = 1
        Me.lb3.Text = "            选择 Eyefinity 分辨率"
        '
        'cbb1
        '
        Me.cbb1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbb1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbb1.FormattingEnabled = True
        Me.cbb1.Items.AddRange(New Object() {"3,840 x 3,072", "3,840 x 2,160"})
        Me.cbb1.Location = New System.Drawing.Point(283, 347)
        Me.cbb1.Name = "cbb1"
        Me.cbb1.Size = New System.Drawing.Size(123, 27)
        Me.cbb1.TabIndex = 2
        '
        'bt1
        '
        Me.bt1.BackColor = System.Drawing.SystemColors.Control
        Me.bt1.BackgroundImage = CType(resources.GetObject("bt1.BackgroundImage"), System.Drawing.Image)
        Me.bt1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt1.FlatAppearance.BorderSize = 0
        Me.bt1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt1.ForeColor = System.Drawing.Color.White
        Me.bt1.Location = New System.Drawing.Point(219, 380)
        Me.bt1.Name = "bt1"
        Me.bt1.Size = New System.Drawing.Size(78, 40)
        Me.bt1.TabIndex = 3
        Me.bt1.Text = " Eyefinity"
        Me.bt1.UseVisualStyleBackColor = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.InitialImage = Nothing
        Me.PictureBox2.Location = New System.Drawing.Point(18, 89)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(65, 296)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 7
        Me.PictureBox2.TabStop = False
        '
        'cb1
        '
        Me.cb1.AutoSize = True
        Me.cb1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cb1.Checked = True
        Me.cb1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb1.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb1.Location = New System.Drawing.Point(1, 146)
        Me.cb1.Name = "cb1"
        Me.cb1.Size = New System.Drawing.Size(34, 19)
        Me.cb1.TabIndex = 8
        Me.cb1.Text = "A"
        Me.cb1.UseVisualStyleBackColor = True
        Me.cb1.Visible = False
        '
        'cb2
        '
        Me.cb2.AutoSize = True
        Me.cb2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cb2.Checked = True
        Me.cb2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb2.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb2.Location = New System.Drawing.Point(1, 272)
        Me.cb2.Name = "cb2"
        Me.cb2.Size = New System.Drawing.Size(33, 19)
        Me.cb2.TabIndex = 9
        Me.cb2.Text = "C"
        Me.cb2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cb2.UseVisualStyleBackColor = True
        Me.cb2.Visible = False
        '
        'cb3
        '
        Me.cb3.AutoSize = True
        Me.cb3.Checked = True
        Me.cb3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb3.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb3.Location = New System.Drawing.Point(50, 272)
        Me.cb3.Name = "cb3"
        Me.cb3.Size = New System.Drawing.Size(33, 19)
        Me.cb3.TabIndex = 10
        Me.cb3.Text = "B"
        Me.cb3.UseVisualStyleBackColor = True
        Me.cb3.Visible = False
        '
        'lb4
        '
        Me.lb4.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb4.Location = New System.Drawing.Point(161, 102)
        Me.lb4.Name = "lb4"
        Me.lb4.Size = New System.Drawing.Size(195, 17)
        Me.lb4.TabIndex = 12
        Me.lb4.Text = "点击下方图片可放大显示"
        '
        'lb1
        '
        Me.lb1.AutoSize = True
        Me.lb1.Font = New System.Drawing.Font("Calibri", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb1.Location = New System.Drawing.Point(119, 26)
        Me.lb1.Name = "lb1"
        Me.lb1.Size = New System.Drawing.Size(277, 26)
        Me.lb1.TabIndex = 13
        Me.lb1.Text = "VHDCI 7759D  九屏三行三列"
        '
        'bt2
        '
        Me.bt2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bt2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.bt2.FlatAppearance.BorderSize = 3
        Me.bt2.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt2.ForeColor = System.Drawing.Color.White
        Me.bt2.Location = New System.Drawing.Point(322, 380)
        Me.bt2.Name = "bt2"
        Me.bt2.Size = New System.Drawing.Size(84, 40)
        Me.bt2.TabIndex = 14
        Me.bt2.Text = "Disable Eyefinity"
        Me.bt2.UseVisualStyleBackColor = False
        '
        'ToolStripMenuItem
        '
        Me.ToolStripMenuItem.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnglishToolStripMenuItem, Me.SimpleToolStripMenuItem})
        Me.ToolStripMenuItem.Name = "ContextMenuStrip1"
        Me.ToolStripMenuItem.Size = New System.Drawing.Size(120, 48)
        '
        'EnglishToolStripMenuItem
        '
        Me.EnglishToolStripMenuItem.Checked = True
        Me.EnglishToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EnglishToolStripMenuItem.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.EnglishToolStripMenuItem.Name = "EnglishToolStripMenuItem"
        Me.EnglishToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.EnglishToolStripMenuItem.Text = "English"
        '
        'SimpleToolStripMenuItem
        '
        Me.SimpleToolStripMenuItem.Checked = True
        Me.SimpleToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SimpleToolStripMenuItem.Name = "SimpleToolStripMenuItem"
        Me.SimpleToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.SimpleToolStripMenuItem.Text = "简体"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(92, 122)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(314, 194)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 17
        Me.PictureBox1.TabStop = False
        '
        'bt3
        '
        Me.bt3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.bt3.ContextMenuStrip = Me.ToolStripMenuItem
        Me.bt3.Font = New System.Drawing.Font("微軟正黑體", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.bt3.Location = New System.Drawing.Point(328, 1)
        Me.bt3.Name = "bt3"
        Me.bt3.Size = New System.Drawing.Size(92, 22)
        Me.bt3.TabIndex = 24
        Me.bt3.Text = "Language 語言"
        Me.bt3.UseVisualStyleBackColor = False
        '
        'lb2
        '
        Me.lb2.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb2.Location = New System.Drawing.Point(89, 65)
        Me.lb2.Name = "lb2"
        Me.lb2.Size = New System.Drawing.Size(338, 36)
        Me.lb2.TabIndex = 25
        Me.lb2.Text = "确认 VHDCI Cable 与屏幕之间的连接与下图所示相同。"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(426, 425)
        Me.Controls.Add(Me.lb2)
        Me.Controls.Add(Me.bt3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.bt2)
        Me.Controls.Add(Me.lb1)
        Me.Controls.Add(Me.lb4)
        Me.Controls.Add(Me.cb3)
        Me.Controls.Add(Me.cb2)
        Me.Controls.Add(Me.cb1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.bt1)
        Me.Controls.Add(Me.cbb1)
        Me.Controls.Add(Me.lb3)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VHDCI 7759D 3x3 Display Wall Utility-Ver A5"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStripMenuItem.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lb3 As System.Windows.Forms.Label
    Friend WithEvents cbb1 As System.Windows.Forms.ComboBox
    Friend WithEvents bt1 As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents cb1 As System.Windows.Forms.CheckBox
    Friend WithEvents cb2 As System.Windows.Forms.CheckBox
    Friend WithEvents cb3 As System.Windows.Forms.CheckBox
    Friend WithEvents lb4 As System.Windows.Forms.Label
    Public WithEvents lb1 As System.Windows.Forms.Label
    Friend WithEvents bt2 As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents EnglishToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SimpleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents bt3 As System.Windows.Forms.Button
    Friend WithEvents lb2 As System.Windows.Forms.Label

End Class
