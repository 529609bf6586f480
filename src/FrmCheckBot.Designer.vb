Partial Class FrmCheckBot
    Inherits System.Windows.Forms.Form

    '窗体重写 dispose 以清理组件列表。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    Friend WithEvents RiT1 As System.Windows.Forms.RichTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents RiT2 As System.Windows.Forms.RichTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Lab21 As System.Windows.Forms.Label
    Friend WithEvents Lab22 As System.Windows.Forms.Label
    Friend WithEvents Lab23 As System.Windows.Forms.Label
    Friend WithEvents Lab24 As System.Windows.Forms.Label
    Friend WithEvents Lab25 As System.Windows.Forms.Label
    Friend WithEvents Lab26 As System.Windows.Forms.Label
    Friend WithEvents Lab27 As System.Windows.Forms.Label
    Friend WithEvents Lab28 As System.Windows.Forms.Label
    Friend WithEvents Lab29 As System.Windows.Forms.Label
    Friend WithEvents Lab30 As System.Windows.Forms.Label
    Friend WithEvents TxtHbot0 As System.Windows.Forms.TextBox
    Friend WithEvents TxtHLbot0 As System.Windows.Forms.TextBox
    Friend WithEvents TxtHbotall As System.Windows.Forms.TextBox
    Friend WithEvents TxtHLbotall As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.RiT1 = New System.Windows.Forms.RichTextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.RiT2 = New System.Windows.Forms.RichTextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtHbot0 = New System.Windows.Forms.TextBox
        Me.TxtHLbot0 = New System.Windows.Forms.TextBox
        Me.TxtHbotall = New System.Windows.Forms.TextBox
        Me.TxtHLbotall = New System.Windows.Forms.TextBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Lab21 = New System.Windows.Forms.Label
        Me.Lab22 = New System.Windows.Forms.Label
        Me.Lab23 = New System.Windows.Forms.Label
        Me.Lab24 = New System.Windows.Forms.Label
        Me.Lab25 = New System.Windows.Forms.Label
        Me.Lab26 = New System.Windows.Forms.Label
        Me.Lab27 = New System.Windows.Forms.Label
        Me.Lab28 = New System.Windows.Forms.Label
        Me.Lab29 = New System.Windows.Forms.Label
        Me.Lab30 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'RiT1
        '
        Me.RiT1.Location = New System.Drawing.Point(92, 36)
        Me.RiT1.Name = "RiT1"
        Me.RiT1.Size = New System.Drawing.Size(80, 192)
        Me.RiT1.TabIndex = 0
        Me.RiT1.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(88, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "锥体各段高度"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(184, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(124, 20)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "锥体各段母线长度"
        '
        'RiT2
        '
        Me.RiT2.Location = New System.Drawing.Point(200, 36)
        Me.RiT2.Name = "RiT2"
        Me.RiT2.Size = New System.Drawing.Size(80, 192)
        Me.RiT2.TabIndex = 0
        Me.RiT2.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(20, 236)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 20)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "各段求和"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(20, 264)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 36)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "高度总和最大值"
        '
        'TxtHbot0
        '
        Me.TxtHbot0.Location = New System.Drawing.Point(92, 232)
        Me.TxtHbot0.Name = "TxtHbot0"
        Me.TxtHbot0.Size = New System.Drawing.Size(80, 23)
        Me.TxtHbot0.TabIndex = 2
        Me.TxtHbot0.Text = ""
        '
        'TxtHLbot0
        '
        Me.TxtHLbot0.Location = New System.Drawing.Point(200, 232)
        Me.TxtHLbot0.Name = "TxtHLbot0"
        Me.TxtHLbot0.Size = New System.Drawing.Size(80, 23)
        Me.TxtHLbot0.TabIndex = 2
        Me.TxtHLbot0.Text = ""
        '
        'TxtHbotall
        '
        Me.TxtHbotall.Location = New System.Drawing.Point(92, 268)
        Me.TxtHbotall.Name = "TxtHbotall"
        Me.TxtHbotall.Size = New System.Drawing.Size(80, 23)
        Me.TxtHbotall.TabIndex = 2
        Me.TxtHbotall.Text = ""
        '
        'TxtHLbotall
        '
        Me.TxtHLbotall.Location = New System.Drawing.Point(200, 268)
        Me.TxtHLbotall.Name = "TxtHLbotall"
        Me.TxtHLbotall.Size = New System.Drawing.Size(80, 23)
        Me.TxtHLbotall.TabIndex = 2
        Me.TxtHLbotall.Text = ""
        '
        'Panel3
        '
        Me.Panel3.Controls.AddRange(New System.Windows.Forms.Control() {Me.Lab21, Me.Lab22, Me.Lab23, Me.Lab24, Me.Lab25, Me.Lab26, Me.Lab27, Me.Lab28, Me.Lab29, Me.Lab30})
        Me.Panel3.Location = New System.Drawing.Point(56, 32)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(28, 192)
        Me.Panel3.TabIndex = 31
        '
        'Lab21
        '
        Me.Lab21.Location = New System.Drawing.Point(8, 8)
        Me.Lab21.Name = "Lab21"
        Me.Lab21.Size = New System.Drawing.Size(20, 16)
        Me.Lab21.TabIndex = 25
        Me.Lab21.Text = "1"
        '
        'Lab22
        '
        Me.Lab22.Location = New System.Drawing.Point(8, 28)
        Me.Lab22.Name = "Lab22"
        Me.Lab22.Size = New System.Drawing.Size(20, 16)
        Me.Lab22.TabIndex = 26
        Me.Lab22.Text = "2"
        '
        'Lab23
        '
        Me.Lab23.Location = New System.Drawing.Point(8, 44)
        Me.Lab23.Name = "Lab23"
        Me.Lab23.Size = New System.Drawing.Size(20, 16)
        Me.Lab23.TabIndex = 27
        Me.Lab23.Text = "3"
        '
        'Lab24
        '
        Me.Lab24.Location = New System.Drawing.Point(8, 64)
        Me.Lab24.Name = "Lab24"
        Me.Lab24.Size = New System.Drawing.Size(20, 16)
        Me.Lab24.TabIndex = 28
        Me.Lab24.Text = "4"
        '
        'Lab25
        '
        Me.Lab25.Location = New System.Drawing.Point(8, 80)
        Me.Lab25.Name = "Lab25"
        Me.Lab25.Size = New System.Drawing.Size(20, 16)
        Me.Lab25.TabIndex = 29
        Me.Lab25.Text = "5"
        '
        'Lab26
        '
        Me.Lab26.Location = New System.Drawing.Point(8, 100)
        Me.Lab26.Name = "Lab26"
        Me.Lab26.Size = New System.Drawing.Size(20, 16)
        Me.Lab26.TabIndex = 30
        Me.Lab26.Text = "6"
        '
        'Lab27
        '
        Me.Lab27.Location = New System.Drawing.Point(8, 116)
        Me.Lab27.Name = "Lab27"
        Me.Lab27.Size = New System.Drawing.Size(20, 16)
        Me.Lab27.TabIndex = 31
        Me.Lab27.Text = "7"
        '
        'Lab28
        '
        Me.Lab28.Location = New System.Drawing.Point(8, 136)
        Me.Lab28.Name = "Lab28"
        Me.Lab28.Size = New System.Drawing.Size(20, 16)
        Me.Lab28.TabIndex = 32
        Me.Lab28.Text = "8"
        '
        'Lab29
        '
        Me.Lab29.Location = New System.Drawing.Point(8, 152)
        Me.Lab29.Name = "Lab29"
        Me.Lab29.Size = New System.Drawing.Size(20, 16)
        Me.Lab29.TabIndex = 33
        Me.Lab29.Text = "9"
        '
        'Lab30
        '
        Me.Lab30.Location = New System.Drawing.Point(8, 172)
        Me.Lab30.Name = "Lab30"
        Me.Lab30.Size = New System.Drawing.Size(20, 16)
        Me.Lab30.TabIndex = 34
        Me.Lab30.Text = "10"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(288, 232)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 24)
        Me.Label5.TabIndex = 32
        Me.Label5.Text = "高度超限！"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label5.Visible = False
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Location = New System.Drawing.Point(304, 264)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(64, 32)
        Me.Button1.TabIndex = 33
        Me.Button1.Text = "关闭"
        '
        'FrmCheckBot
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 16)
        Me.ClientSize = New System.Drawing.Size(376, 306)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.TxtHbot0)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.RiT1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.RiT2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtHLbot0)
        Me.Controls.Add(Me.TxtHbotall)
        Me.Controls.Add(Me.TxtHLbotall)
        Me.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.MaximizeBox = False
        Me.Name = "FrmCheckBot"
        Me.Text = "锥体数据检查"
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
