<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ScreenB
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lb_1 = New System.Windows.Forms.Label()
        Me.lb_2 = New System.Windows.Forms.Label()
        Me.lb_3 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lb_1
        '
        Me.lb_1.AutoSize = True
        Me.lb_1.BackColor = System.Drawing.Color.Black
        Me.lb_1.Font = New System.Drawing.Font("微軟正黑體", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lb_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lb_1.Location = New System.Drawing.Point(206, 9)
        Me.lb_1.Name = "lb_1"
        Me.lb_1.Size = New System.Drawing.Size(87, 61)
        Me.lb_1.TabIndex = 8
        Me.lb_1.Text = "B1"
        Me.lb_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lb_2
        '
        Me.lb_2.AutoSize = True
        Me.lb_2.BackColor = System.Drawing.Color.Black
        Me.lb_2.Font = New System.Drawing.Font("微軟正黑體", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lb_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lb_2.Location = New System.Drawing.Point(109, 9)
        Me.lb_2.Name = "lb_2"
        Me.lb_2.Size = New System.Drawing.Size(87, 61)
        Me.lb_2.TabIndex = 7
        Me.lb_2.Text = "B2"
        Me.lb_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lb_3
        '
        Me.lb_3.AutoSize = True
        Me.lb_3.BackColor = System.Drawing.Color.Black
        Me.lb_3.Font = New System.Drawing.Font("微軟正黑體", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lb_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lb_3.Location = New System.Drawing.Point(12, 9)
        Me.lb_3.Name = "lb_3"
        Me.lb_3.Size = New System.Drawing.Size(87, 61)
        Me.lb_3.TabIndex = 6
        Me.lb_3.Text = "B3"
        Me.lb_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ScreenB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(380, 120)
        Me.Controls.Add(Me.lb_1)
        Me.Controls.Add(Me.lb_2)
        Me.Controls.Add(Me.lb_3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "ScreenB"
        Me.Text = "ScreenB"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lb_1 As Label
    Friend WithEvents lb_2 As Label
    Friend WithEvents lb_3 As Label
End Class
