Option Strict Off
Option Explicit On
Imports [Object] = System.Object
Partial Public Class FrmEarSupport
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
        Dim resources As New System.Resources.ResourceManager(GetType(FrmEarSupport))
        '
        'Label81
        '
        Me.Label81.Location = New System.Drawing.Point(12, 24)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(56, 16)
        Me.Label81.TabIndex = 32
        Me.Label81.Text = "分段数"
        '
        'TxtNbot
        '
        Me.TxtNbot.Location = New System.Drawing.Point(68, 20)
        Me.TxtNbot.Name = "TxtNbot"
        Me.TxtNbot.Size = New System.Drawing.Size(56, 23)
        Me.TxtNbot.TabIndex = 31
        Me.TxtNbot.Text = ""
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Lab21)
        Me.Panel3.Controls.Add(Me.Lab22)
        Me.Panel3.Controls.Add(Me.Lab23)
        Me.Panel3.Controls.Add(Me.Lab24)
        Me.Panel3.Controls.Add(Me.Lab25)
        Me.Panel3.Controls.Add(Me.Lab26)
        Me.Panel3.Controls.Add(Me.Lab27)
        Me.Panel3.Controls.Add(Me.Lab28)
        Me.Panel3.Controls.Add(Me.Lab29)
        Me.Panel3.Controls.Add(Me.Lab30)
        Me.Panel3.Location = New System.Drawing.Point(12, 84)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(28, 208)
        Me.Panel3.TabIndex = 30
        '
        'Lab21
        '
        Me.Lab21.Location = New System.Drawing.Point(8, 8)
        Me.Lab21.Name = "Lab21"
        Me.Lab21.Size = New System.Drawing.Size(20, 16)
        Me.Lab21.TabIndex = 25
        Me.Lab21.Text = "1"
        Me.Lab21.Visible = False
        '
        'Lab22
        '
        Me.Lab22.Location = New System.Drawing.Point(8, 28)
        Me.Lab22.Name = "Lab22"
        Me.Lab22.Size = New System.Drawing.Size(20, 16)
        Me.Lab22.TabIndex = 26
        Me.Lab22.Text = "2"
        Me.Lab22.Visible = False
        '
        'Lab23
        '
        Me.Lab23.Location = New System.Drawing.Point(8, 44)
        Me.Lab23.Name = "Lab23"
        Me.Lab23.Size = New System.Drawing.Size(20, 16)
        Me.Lab23.TabIndex = 27
        Me.Lab23.Text = "3"
        Me.Lab23.Visible = False
        '
        'Lab24
        '
        Me.Lab24.Location = New System.Drawing.Point(8, 64)
        Me.Lab24.Name = "Lab24"
        Me.Lab24.Size = New System.Drawing.Size(20, 16)
        Me.Lab24.TabIndex = 28
        Me.Lab24.Text = "4"
        Me.Lab24.Visible = False
        '
        'Lab25
        '
        Me.Lab25.Location = New System.Drawing.Point(8, 80)
        Me.Lab25.Name = "Lab25"
        Me.Lab25.Size = New System.Drawing.Size(20, 16)
        Me.Lab25.TabIndex = 29
        Me.Lab25.Text = "5"
        Me.Lab25.Visible = False
        '
        'Lab26
        '
        Me.Lab26.Location = New System.Drawing.Point(8, 100)
        Me.Lab26.Name = "Lab26"
        Me.Lab26.Size = New System.Drawing.Size(20, 16)
        Me.Lab26.TabIndex = 30
        Me.Lab26.Text = "6"
        Me.Lab26.Visible = False
        '
        'Lab27
        '
        Me.Lab27.Location = New System.Drawing.Point(8, 116)
        Me.Lab27.Name = "Lab27"
        Me.Lab27.Size = New System.Drawing.Size(20, 16)
        Me.Lab27.TabIndex = 31
        Me.Lab27.Text = "7"
        Me.Lab27.Visible = False
        '
        'Lab28
        '
        Me.Lab28.Location = New System.Drawing.Point(8, 136)
        Me.Lab28.Name = "Lab28"
        Me.Lab28.Size = New System.Drawing.Size(20, 16)
        Me.Lab28.TabIndex = 32
        Me.Lab28.Text = "8"
        Me.Lab28.Visible = False
        '
        'Lab29
        '
        Me.Lab29.Location = New System.Drawing.Point(8, 152)
        Me.Lab29.Name = "Lab29"
        Me.Lab29.Size = New System.Drawing.Size(20, 16)
        Me.Lab29.TabIndex = 33
        Me.Lab29.Text = "9"
        Me.Lab29.Visible = False
        '
        'Lab30
        '
        Me.Lab30.Location = New System.Drawing.Point(8, 172)
        Me.Lab30.Name = "Lab30"
        Me.Lab30.Size = New System.Drawing.Size(20, 16)
        Me.Lab30.TabIndex = 34
        Me.Lab30.Text = "10"
        Me.Lab30.Visible = False
        '
        'RichDeltnBot
        '
        Me.RichDeltnBot.Location = New System.Drawing.Point(100, 88)
        Me.RichDeltnBot.Name = "RichDeltnBot"
        Me.RichDeltnBot.Size = New System.Drawing.Size(24, 204)
        Me.RichDeltnBot.TabIndex = 28
        Me.RichDeltnBot.Text = ""
        '
        'RichHbot
        '
        Me.RichHbot.Location = New System.Drawing.Point(44, 88)
        Me.RichHbot.Name = "RichHbot"
        Me.RichHbot.Size = New System.Drawing.Size(48, 204)
        Me.RichHbot.TabIndex = 26
        Me.RichHbot.Text = ""
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(496, 216)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(112, 16)
        Me.Label43.TabIndex = 112
        Me.Label43.Text = "仓顶壁厚(mm)"
        '
        'Txtdeltntop
        '
        Me.Txtdeltntop.Location = New System.Drawing.Point(624, 212)
        Me.Txtdeltntop.Name = "Txtdeltntop"
        Me.Txtdeltntop.Size = New System.Drawing.Size(88, 23)
        Me.Txtdeltntop.TabIndex = 111
        Me.Txtdeltntop.Text = ""
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(20, 16)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(112, 16)
        Me.Label35.TabIndex = 110
        Me.Label35.Text = "锥体半锥角(°)"
        '
        'TxtBotTheta
        '
        Me.TxtBotTheta.Location = New System.Drawing.Point(144, 12)
        Me.TxtBotTheta.Name = "TxtBotTheta"
        Me.TxtBotTheta.Size = New System.Drawing.Size(88, 23)
        Me.TxtBotTheta.TabIndex = 109
        Me.TxtBotTheta.Text = ""
        '
        'TxtCtop
        '
        Me.TxtCtop.Location = New System.Drawing.Point(624, 240)
        Me.TxtCtop.Name = "TxtCtop"
        Me.TxtCtop.Size = New System.Drawing.Size(88, 23)
        Me.TxtCtop.TabIndex = 116
        Me.TxtCtop.Text = ""
        '
        'Label73
        '
        Me.Label73.Location = New System.Drawing.Point(492, 244)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(124, 16)
        Me.Label73.TabIndex = 117
        Me.Label73.Text = "仓顶腐蚀余量(mm)"
        '
        'Label74
        '
        Me.Label74.Location = New System.Drawing.Point(496, 300)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(112, 16)
        Me.Label74.TabIndex = 108
        Me.Label74.Text = "仓顶加强筋数量"
        '
        'TxtNbeam
        '
        Me.TxtNbeam.Location = New System.Drawing.Point(624, 296)
        Me.TxtNbeam.Name = "TxtNbeam"
        Me.TxtNbeam.Size = New System.Drawing.Size(88, 23)
        Me.TxtNbeam.TabIndex = 105
        Me.TxtNbeam.Text = ""
        '
        'Label75
        '
        Me.Label75.Location = New System.Drawing.Point(492, 356)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(128, 16)
        Me.Label75.TabIndex = 107
        Me.Label75.Text = "加筋截面模数(mm3)"
        '
        'TxtWbeam
        '
        Me.TxtWbeam.Location = New System.Drawing.Point(624, 352)
        Me.TxtWbeam.Name = "TxtWbeam"
        Me.TxtWbeam.Size = New System.Drawing.Size(88, 23)
        Me.TxtWbeam.TabIndex = 106
        Me.TxtWbeam.Text = ""
        '
        'Label139
        '
        Me.Label139.Location = New System.Drawing.Point(496, 272)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(108, 16)
        Me.Label139.TabIndex = 127
        Me.Label139.Text = "仓顶加筋选择:"
        '
        'CobSteelStyle
        '
        Me.CobSteelStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CobSteelStyle.Items.AddRange(New Object() {"扁钢", "槽钢", "工字钢", "输入截面模数", "自支承顶"})
        Me.CobSteelStyle.Location = New System.Drawing.Point(624, 268)
        Me.CobSteelStyle.Name = "CobSteelStyle"
        Me.CobSteelStyle.Size = New System.Drawing.Size(92, 22)
        Me.CobSteelStyle.TabIndex = 126
        '
        'CobSteelID
        '
        Me.CobSteelID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CobSteelID.Location = New System.Drawing.Point(624, 324)
        Me.CobSteelID.Name = "CobSteelID"
        Me.CobSteelID.Size = New System.Drawing.Size(92, 22)
        Me.CobSteelID.TabIndex = 125
        '
        'Label140
        '
        Me.Label140.Location = New System.Drawing.Point(496, 328)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(108, 16)
        Me.Label140.TabIndex = 129
        Me.Label140.Text = "型钢选择:"
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(304, 360)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(132, 104)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox6.TabIndex = 122
        Me.PictureBox6.TabStop = False
        Me.PictureBox6.Visible = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(20, 388)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(132, 104)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox7.TabIndex = 121
        Me.PictureBox7.TabStop = False
        Me.PictureBox7.Visible = False
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(20, 476)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(132, 104)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox8.TabIndex = 120
        Me.PictureBox8.TabStop = False
        Me.PictureBox8.Visible = False
        '
        'ChBjiaogang
        '
        Me.ChBjiaogang.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ChBjiaogang.Location = New System.Drawing.Point(304, 336)
        Me.ChBjiaogang.Name = "ChBjiaogang"
        Me.ChBjiaogang.Size = New System.Drawing.Size(168, 22)
        Me.ChBjiaogang.TabIndex = 136
        Me.ChBjiaogang.Text = "包边角钢采用扁钢焊接"
        '
        'Label141
        '
        Me.Label141.Location = New System.Drawing.Point(304, 468)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(48, 16)
        Me.Label141.TabIndex = 97
        Me.Label141.Text = "L1(mm)"
        Me.Label141.Visible = False
        '
        'TxtJiaoL1
        '
        Me.TxtJiaoL1.Location = New System.Drawing.Point(352, 464)
        Me.TxtJiaoL1.Name = "TxtJiaoL1"
        Me.TxtJiaoL1.Size = New System.Drawing.Size(84, 23)
        Me.TxtJiaoL1.TabIndex = 92
        Me.TxtJiaoL1.Text = ""
        Me.TxtJiaoL1.Visible = False
        '
        'Label142
        '
        Me.Label142.Location = New System.Drawing.Point(304, 492)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(48, 16)
        Me.Label142.TabIndex = 99
        Me.Label142.Text = "t1(mm)"
        Me.Label142.Visible = False
        '
        'TxtJiaot1
        '
        Me.TxtJiaot1.Location = New System.Drawing.Point(352, 488)
        Me.TxtJiaot1.Name = "TxtJiaot1"
        Me.TxtJiaot1.Size = New System.Drawing.Size(84, 23)
        Me.TxtJiaot1.TabIndex = 88
        Me.TxtJiaot1.Text = ""
        Me.TxtJiaot1.Visible = False
        '
        'TxtJiaoL2
        '
        Me.TxtJiaoL2.Location = New System.Drawing.Point(352, 512)
        Me.TxtJiaoL2.Name = "TxtJiaoL2"
        Me.TxtJiaoL2.Size = New System.Drawing.Size(84, 23)
        Me.TxtJiaoL2.TabIndex = 89
        Me.TxtJiaoL2.Text = ""
        Me.TxtJiaoL2.Visible = False
        '
        'Label143
        '
        Me.Label143.Location = New System.Drawing.Point(304, 516)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(48, 16)
        Me.Label143.TabIndex = 101
        Me.Label143.Text = "L2(mm)"
        Me.Label143.Visible = False
        '
        'Label144
        '
        Me.Label144.Location = New System.Drawing.Point(304, 540)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(48, 16)
        Me.Label144.TabIndex = 102
        Me.Label144.Text = "t2(mm)"
        Me.Label144.Visible = False
        '
        'TxtJiaot2
        '
        Me.TxtJiaot2.Location = New System.Drawing.Point(352, 536)
        Me.TxtJiaot2.Name = "TxtJiaot2"
        Me.TxtJiaot2.Size = New System.Drawing.Size(84, 23)
        Me.TxtJiaot2.TabIndex = 90
        Me.TxtJiaot2.Text = ""
        Me.TxtJiaot2.Visible = False
        '
        'Label145
        '
        Me.Label145.Location = New System.Drawing.Point(156, 444)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(48, 16)
        Me.Label145.TabIndex = 100
        Me.Label145.Text = "L1(mm)"
        Me.Label145.Visible = False
        '
        'TxtLweldL1
        '
        Me.TxtLweldL1.Location = New System.Drawing.Point(208, 440)
        Me.TxtLweldL1.Name = "TxtLweldL1"
        Me.TxtLweldL1.Size = New System.Drawing.Size(84, 23)
        Me.TxtLweldL1.TabIndex = 91
        Me.TxtLweldL1.Text = ""
        Me.TxtLweldL1.Visible = False
        '
        'Label146
        '
        Me.Label146.Location = New System.Drawing.Point(156, 468)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(48, 16)
        Me.Label146.TabIndex = 96
        Me.Label146.Text = "t1(mm)"
        Me.Label146.Visible = False
        '
        'TxtLweldt1
        '
        Me.TxtLweldt1.Location = New System.Drawing.Point(208, 464)
        Me.TxtLweldt1.Name = "TxtLweldt1"
        Me.TxtLweldt1.Size = New System.Drawing.Size(84, 23)
        Me.TxtLweldt1.TabIndex = 93
        Me.TxtLweldt1.Text = ""
        Me.TxtLweldt1.Visible = False
        '
        'TxtLweldL2
        '
        Me.TxtLweldL2.Location = New System.Drawing.Point(208, 488)
        Me.TxtLweldL2.Name = "TxtLweldL2"
        Me.TxtLweldL2.Size = New System.Drawing.Size(84, 23)
        Me.TxtLweldL2.TabIndex = 94
        Me.TxtLweldL2.Text = ""
        Me.TxtLweldL2.Visible = False
        '
        'Label147
        '
        Me.Label147.Location = New System.Drawing.Point(156, 492)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(48, 16)
        Me.Label147.TabIndex = 104
        Me.Label147.Text = "L2(mm)"
        Me.Label147.Visible = False
        '
        'Label148
        '
        Me.Label148.Location = New System.Drawing.Point(156, 516)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(48, 16)
        Me.Label148.TabIndex = 103
        Me.Label148.Text = "t2(mm)"
        Me.Label148.Visible = False
        '
        'TxtLweldt2
        '
        Me.TxtLweldt2.Location = New System.Drawing.Point(208, 512)
        Me.TxtLweldt2.Name = "TxtLweldt2"
        Me.TxtLweldt2.Size = New System.Drawing.Size(84, 23)
        Me.TxtLweldt2.TabIndex = 95
        Me.TxtLweldt2.Text = ""
        Me.TxtLweldt2.Visible = False
        '
        'Label149
        '
        Me.Label149.Location = New System.Drawing.Point(160, 416)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(116, 16)
        Me.Label149.TabIndex = 98
        Me.Label149.Text = "焊接角钢参数："
        Me.Label149.Visible = False
        '
        'Button4
        '
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.Location = New System.Drawing.Point(832, 72)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(80, 40)
        Me.Button4.TabIndex = 14
        Me.Button4.Text = "检查数据"
        '
        'Button5
        '
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button5.Location = New System.Drawing.Point(832, 128)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(80, 40)
        Me.Button5.TabIndex = 15
        Me.Button5.Text = "开始计算"
        '
        'Button3
        '
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.Location = New System.Drawing.Point(968, 16)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(80, 40)
        Me.Button3.TabIndex = 17
        Me.Button3.Text = "保存"
        '
        'Button6
        '
        Me.Button6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button6.Location = New System.Drawing.Point(832, 16)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(80, 40)
        Me.Button6.TabIndex = 18
        Me.Button6.Text = "打开"
        '
        'RichResults
        '
        Me.RichResults.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.RichResults.Location = New System.Drawing.Point(760, 184)
        Me.RichResults.Name = "RichResults"
        Me.RichResults.Size = New System.Drawing.Size(336, 432)
        Me.RichResults.TabIndex = 19
        Me.RichResults.Text = ""
        '
        'Button2
        '
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.Enabled = False
        Me.Button2.Location = New System.Drawing.Point(968, 128)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(80, 40)
        Me.Button2.TabIndex = 20
        Me.Button2.Text = "生成报告"
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Location = New System.Drawing.Point(968, 72)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 40)
        Me.Button1.TabIndex = 14
        Me.Button1.Text = "出图系统"
        '
        'Button7
        '
        Me.Button7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button7.Location = New System.Drawing.Point(1056, 128)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(48, 40)
        Me.Button7.TabIndex = 22
        Me.Button7.Text = "返回"
        '
        'FrmEarSupport
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 16)
        Me.ClientSize = New System.Drawing.Size(1112, 630)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.RichResults)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Button1)
        Me.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Location = New System.Drawing.Point(150, 80)
        Me.MaximizeBox = False
        Me.Name = "FrmEarSupport"
        Me.Text = "料仓计算程序"
        Me.TabControl1.ResumeLayout(False)
        Me.TabP0.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.TabP1.ResumeLayout(False)
        Me.GpBoxNB.ResumeLayout(False)
        Me.GroupBoxOld.ResumeLayout(False)
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBoxNew.ResumeLayout(False)
        Me.TabP2.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.PanelMat.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TabP3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.TabP4.ResumeLayout(False)
        Me.GpBoxPLname.ResumeLayout(False)
        Me.GpBoxArc.ResumeLayout(False)
        Me.GpBoxCone.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.PanelMatBot.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
