Partial Public Class FrmSkirt
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmSkirt))
        Me.Label73.Text = "仓顶腐蚀余量(mm)"
        '
        'Label74
        '
        Me.Label74.Location = New System.Drawing.Point(488, 300)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(112, 16)
        Me.Label74.TabIndex = 49
        Me.Label74.Text = "仓顶加强筋数量"
        '
        'TxtNbeam
        '
        Me.TxtNbeam.Location = New System.Drawing.Point(616, 296)
        Me.TxtNbeam.Name = "TxtNbeam"
        Me.TxtNbeam.Size = New System.Drawing.Size(88, 23)
        Me.TxtNbeam.TabIndex = 48
        Me.TxtNbeam.Text = ""
        '
        'Label75
        '
        Me.Label75.Location = New System.Drawing.Point(484, 356)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(128, 16)
        Me.Label75.TabIndex = 49
        Me.Label75.Text = "加筋截面模数(mm3)"
        '
        'TxtWbeam
        '
        Me.TxtWbeam.Location = New System.Drawing.Point(616, 352)
        Me.TxtWbeam.Name = "TxtWbeam"
        Me.TxtWbeam.Size = New System.Drawing.Size(88, 23)
        Me.TxtWbeam.TabIndex = 48
        Me.TxtWbeam.Text = ""
        '
        'Label139
        '
        Me.Label139.Location = New System.Drawing.Point(488, 272)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(108, 16)
        Me.Label139.TabIndex = 67
        Me.Label139.Text = "仓顶加筋选择:"
        '
        'CobSteelStyle
        '
        Me.CobSteelStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CobSteelStyle.Items.AddRange(New Object() {"扁钢", "槽钢", "工字钢", "输入截面模数", "自支承顶"})
        Me.CobSteelStyle.Location = New System.Drawing.Point(616, 268)
        Me.CobSteelStyle.Name = "CobSteelStyle"
        Me.CobSteelStyle.Size = New System.Drawing.Size(92, 22)
        Me.CobSteelStyle.TabIndex = 66
        '
        'CobSteelID
        '
        Me.CobSteelID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CobSteelID.Location = New System.Drawing.Point(616, 324)
        Me.CobSteelID.Name = "CobSteelID"
        Me.CobSteelID.Size = New System.Drawing.Size(92, 22)
        Me.CobSteelID.TabIndex = 66
        '
        'Label140
        '
        Me.Label140.Location = New System.Drawing.Point(488, 328)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(108, 16)
        Me.Label140.TabIndex = 67
        Me.Label140.Text = "型钢选择:"
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(296, 360)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(132, 104)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox6.TabIndex = 65
        Me.PictureBox6.TabStop = False
        Me.PictureBox6.Visible = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(12, 392)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(132, 104)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox7.TabIndex = 65
        Me.PictureBox7.TabStop = False
        Me.PictureBox7.Visible = False
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(12, 476)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(132, 104)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox8.TabIndex = 65
        Me.PictureBox8.TabStop = False
        Me.PictureBox8.Visible = False
        '
        'ChBjiaogang
        '
        Me.ChBjiaogang.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ChBjiaogang.Location = New System.Drawing.Point(296, 336)
        Me.ChBjiaogang.Name = "ChBjiaogang"
        Me.ChBjiaogang.Size = New System.Drawing.Size(168, 22)
        Me.ChBjiaogang.TabIndex = 87
        Me.ChBjiaogang.Text = "包边角钢采用扁钢焊接"
        '
        'Label141
        '
        Me.Label141.Location = New System.Drawing.Point(296, 468)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(48, 16)
        Me.Label141.TabIndex = 42
        Me.Label141.Text = "L1(mm)"
        Me.Label141.Visible = False
        '
        'TxtJiaoL1
        '
        Me.TxtJiaoL1.Location = New System.Drawing.Point(344, 464)
        Me.TxtJiaoL1.Name = "TxtJiaoL1"
        Me.TxtJiaoL1.Size = New System.Drawing.Size(84, 23)
        Me.TxtJiaoL1.TabIndex = 41
        Me.TxtJiaoL1.Text = ""
        Me.TxtJiaoL1.Visible = False
        '
        'Label142
        '
        Me.Label142.Location = New System.Drawing.Point(296, 492)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(48, 16)
        Me.Label142.TabIndex = 42
        Me.Label142.Text = "t1(mm)"
        Me.Label142.Visible = False
        '
        'TxtJiaot1
        '
        Me.TxtJiaot1.Location = New System.Drawing.Point(344, 488)
        Me.TxtJiaot1.Name = "TxtJiaot1"
        Me.TxtJiaot1.Size = New System.Drawing.Size(84, 23)
        Me.TxtJiaot1.TabIndex = 41
        Me.TxtJiaot1.Text = ""
        Me.TxtJiaot1.Visible = False
        '
        'TxtJiaoL2
        '
        Me.TxtJiaoL2.Location = New System.Drawing.Point(344, 512)
        Me.TxtJiaoL2.Name = "TxtJiaoL2"
        Me.TxtJiaoL2.Size = New System.Drawing.Size(84, 23)
        Me.TxtJiaoL2.TabIndex = 41
        Me.TxtJiaoL2.Text = ""
        Me.TxtJiaoL2.Visible = False
        '
        'Label143
        '
        Me.Label143.Location = New System.Drawing.Point(296, 516)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(48, 16)
        Me.Label143.TabIndex = 42
        Me.Label143.Text = "L2(mm)"
        Me.Label143.Visible = False
        '
        'Label144
        '
        Me.Label144.Location = New System.Drawing.Point(296, 540)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(48, 16)
        Me.Label144.TabIndex = 42
        Me.Label144.Text = "t2(mm)"
        Me.Label144.Visible = False
        '
        'TxtJiaot2
        '
        Me.TxtJiaot2.Location = New System.Drawing.Point(344, 536)
        Me.TxtJiaot2.Name = "TxtJiaot2"
        Me.TxtJiaot2.Size = New System.Drawing.Size(84, 23)
        Me.TxtJiaot2.TabIndex = 41
        Me.TxtJiaot2.Text = ""
        Me.TxtJiaot2.Visible = False
        '
        'Label145
        '
        Me.Label145.Location = New System.Drawing.Point(148, 460)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(48, 16)
        Me.Label145.TabIndex = 42
        Me.Label145.Text = "L1(mm)"
        Me.Label145.Visible = False
        '
        'TxtLweldL1
        '
        Me.TxtLweldL1.Location = New System.Drawing.Point(200, 456)
        Me.TxtLweldL1.Name = "TxtLweldL1"
        Me.TxtLweldL1.Size = New System.Drawing.Size(84, 23)
        Me.TxtLweldL1.TabIndex = 41
        Me.TxtLweldL1.Text = ""
        Me.TxtLweldL1.Visible = False
        '
        'Label146
        '
        Me.Label146.Location = New System.Drawing.Point(148, 484)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(48, 16)
        Me.Label146.TabIndex = 42
        Me.Label146.Text = "t1(mm)"
        Me.Label146.Visible = False
        '
        'TxtLweldt1
        '
        Me.TxtLweldt1.Location = New System.Drawing.Point(200, 480)
        Me.TxtLweldt1.Name = "TxtLweldt1"
        Me.TxtLweldt1.Size = New System.Drawing.Size(84, 23)
        Me.TxtLweldt1.TabIndex = 41
        Me.TxtLweldt1.Text = ""
        Me.TxtLweldt1.Visible = False
        '
        'TxtLweldL2
        '
        Me.TxtLweldL2.Location = New System.Drawing.Point(200, 504)
        Me.TxtLweldL2.Name = "TxtLweldL2"
        Me.TxtLweldL2.Size = New System.Drawing.Size(84, 23)
        Me.TxtLweldL2.TabIndex = 41
        Me.TxtLweldL2.Text = ""
        Me.TxtLweldL2.Visible = False
        '
        'Label147
        '
        Me.Label147.Location = New System.Drawing.Point(148, 508)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(48, 16)
        Me.Label147.TabIndex = 42
        Me.Label147.Text = "L2(mm)"
        Me.Label147.Visible = False
        '
        'Label148
        '
        Me.Label148.Location = New System.Drawing.Point(148, 532)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(48, 16)
        Me.Label148.TabIndex = 42
        Me.Label148.Text = "t2(mm)"
        Me.Label148.Visible = False
        '
        'TxtLweldt2
        '
        Me.TxtLweldt2.Location = New System.Drawing.Point(200, 528)
        Me.TxtLweldt2.Name = "TxtLweldt2"
        Me.TxtLweldt2.Size = New System.Drawing.Size(84, 23)
        Me.TxtLweldt2.TabIndex = 41
        Me.TxtLweldt2.Text = ""
        Me.TxtLweldt2.Visible = False
        '
        'Label149
        '
        Me.Label149.Location = New System.Drawing.Point(152, 432)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(116, 16)
        Me.Label149.TabIndex = 42
        Me.Label149.Text = "焊接角钢参数："
        Me.Label149.Visible = False
        '
        'Label153
        '
        Me.Label153.Location = New System.Drawing.Point(12, 308)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(108, 16)
        Me.Label153.TabIndex = 92
        Me.Label153.Text = "锥体中心接管："
        '
        'Label154
        '
        Me.Label154.Location = New System.Drawing.Point(12, 336)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(124, 16)
        Me.Label154.TabIndex = 90
        Me.Label154.Text = "锥体接管外径(mm)"
        '
        'TxtDoBot
        '
        Me.TxtDoBot.Location = New System.Drawing.Point(144, 332)
        Me.TxtDoBot.Name = "TxtDoBot"
        Me.TxtDoBot.Size = New System.Drawing.Size(72, 23)
        Me.TxtDoBot.TabIndex = 89
        Me.TxtDoBot.Text = ""
        '
        'CobBotTube
        '
        Me.CobBotTube.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CobBotTube.Location = New System.Drawing.Point(128, 304)
        Me.CobBotTube.Name = "CobBotTube"
        Me.CobBotTube.Size = New System.Drawing.Size(92, 22)
        Me.CobBotTube.TabIndex = 91
        '
        'TabP5
        '
        Me.TabP5.Controls.Add(Me.PictureBox5)
        Me.TabP5.Controls.Add(Me.Label119)
        Me.TabP5.Controls.Add(Me.Label118)
        Me.TabP5.Controls.Add(Me.PictureBox4)
        Me.TabP5.Controls.Add(Me.GroupBox16)
        Me.TabP5.Controls.Add(Me.GroupBox15)
        Me.TabP5.Controls.Add(Me.GroupBox14)
        Me.TabP5.Controls.Add(Me.GroupBox13)
        Me.TabP5.Location = New System.Drawing.Point(4, 21)
        Me.TabP5.Name = "TabP5"
        Me.TabP5.Size = New System.Drawing.Size(740, 587)
        Me.TabP5.TabIndex = 5
        Me.TabP5.Text = "基础环地脚螺栓"
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(376, 388)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(352, 188)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 73
        Me.PictureBox5.TabStop = False
        '
        'Label119
        '
        Me.Label119.Location = New System.Drawing.Point(200, 564)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(104, 16)
        Me.Label119.TabIndex = 72
        Me.Label119.Text = "有筋板基础环"
        '
        'Label118
        '
        Me.Label118.Location = New System.Drawing.Point(20, 564)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(104, 16)
        Me.Label118.TabIndex = 71
        Me.Label118.Text = "无筋板基础环"
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(8, 388)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(360, 172)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 70
        Me.PictureBox4.TabStop = False
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.ChBDian)
        Me.GroupBox16.Controls.Add(Me.RaBFen)
        Me.GroupBox16.Controls.Add(Me.Label111)
        Me.GroupBox16.Controls.Add(Me.TxtSigGaiA)
        Me.GroupBox16.Controls.Add(Me.Label112)
        Me.GroupBox16.Controls.Add(Me.CobMatGai)
        Me.GroupBox16.Controls.Add(Me.Label113)
        Me.GroupBox16.Controls.Add(Me.Txtd3)
        Me.GroupBox16.Controls.Add(Me.TxtDeltGai)
        Me.GroupBox16.Controls.Add(Me.Label114)
        Me.GroupBox16.Controls.Add(Me.TxtL3)
        Me.GroupBox16.Controls.Add(Me.Label115)
        Me.GroupBox16.Controls.Add(Me.TxtDeltDian)
        Me.GroupBox16.Controls.Add(Me.Label116)
        Me.GroupBox16.Controls.Add(Me.RaBHuan)
        Me.GroupBox16.Controls.Add(Me.Txtd2)
        Me.GroupBox16.Controls.Add(Me.Label110)
        Me.GroupBox16.Controls.Add(Me.Label117)
        Me.GroupBox16.Controls.Add(Me.TxtL4)
        Me.GroupBox16.Location = New System.Drawing.Point(484, 8)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(240, 312)
        Me.GroupBox16.TabIndex = 69
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "盖板和垫板"
        '
        'ChBDian
        '
        Me.ChBDian.Checked = True
        Me.ChBDian.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChBDian.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ChBDian.Location = New System.Drawing.Point(16, 192)
        Me.ChBDian.Name = "ChBDian"
        Me.ChBDian.Size = New System.Drawing.Size(70, 24)
        Me.ChBDian.TabIndex = 77
        Me.ChBDian.Text = "有垫板"
        '
        'RaBFen
        '
        Me.RaBFen.Checked = True
        Me.RaBFen.Location = New System.Drawing.Point(16, 20)
        Me.RaBFen.Name = "RaBFen"
        Me.RaBFen.Size = New System.Drawing.Size(84, 24)
        Me.RaBFen.TabIndex = 49
        Me.RaBFen.TabStop = True
        Me.RaBFen.Text = "分块盖板"
        '
        'Label111
        '
        Me.Label111.Location = New System.Drawing.Point(8, 80)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(100, 16)
        Me.Label111.TabIndex = 44
        Me.Label111.Text = "许用应力(MPa)"
        '
        'TxtSigGaiA
        '
        Me.TxtSigGaiA.Location = New System.Drawing.Point(120, 76)
        Me.TxtSigGaiA.Name = "TxtSigGaiA"
        Me.TxtSigGaiA.Size = New System.Drawing.Size(88, 23)
        Me.TxtSigGaiA.TabIndex = 22
        Me.TxtSigGaiA.Text = ""
        '
        'Label112
        '
        Me.Label112.Location = New System.Drawing.Point(8, 52)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(88, 16)
        Me.Label112.TabIndex = 35
        Me.Label112.Text = "选择材料"
        '
        'CobMatGai
        '
        Me.CobMatGai.Items.AddRange(New Object() {"Q235B", "5052(LF2)"})
        Me.CobMatGai.Location = New System.Drawing.Point(120, 48)
        Me.CobMatGai.Name = "CobMatGai"
        Me.CobMatGai.Size = New System.Drawing.Size(92, 22)
        Me.CobMatGai.TabIndex = 21
        '
        'Label113
        '
        Me.Label113.Location = New System.Drawing.Point(8, 136)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(108, 16)
        Me.Label113.TabIndex = 48
        Me.Label113.Text = "盖板孔径d3(mm)"
        '
        'Txtd3
        '
        Me.Txtd3.Location = New System.Drawing.Point(120, 132)
        Me.Txtd3.Name = "Txtd3"
        Me.Txtd3.Size = New System.Drawing.Size(88, 23)
        Me.Txtd3.TabIndex = 24
        Me.Txtd3.Text = ""
        '
        'TxtDeltGai
        '
        Me.TxtDeltGai.Location = New System.Drawing.Point(120, 104)
        Me.TxtDeltGai.Name = "TxtDeltGai"
        Me.TxtDeltGai.Size = New System.Drawing.Size(88, 23)
        Me.TxtDeltGai.TabIndex = 23
        Me.TxtDeltGai.Text = ""
        '
        'Label114
        '
        Me.Label114.Location = New System.Drawing.Point(8, 108)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(104, 16)
        Me.Label114.TabIndex = 48
        Me.Label114.Text = "盖板厚δc(mm)"
        '
        'TxtL3
        '
        Me.TxtL3.Location = New System.Drawing.Point(120, 160)
        Me.TxtL3.Name = "TxtL3"
        Me.TxtL3.Size = New System.Drawing.Size(88, 23)
        Me.TxtL3.TabIndex = 25
        Me.TxtL3.Text = ""
        '
        'Label115
        '
        Me.Label115.Location = New System.Drawing.Point(8, 164)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(108, 16)
        Me.Label115.TabIndex = 48
        Me.Label115.Text = "筋板间距L3(mm)"
        '
        'TxtDeltDian
        '
        Me.TxtDeltDian.Location = New System.Drawing.Point(120, 220)
        Me.TxtDeltDian.Name = "TxtDeltDian"
        Me.TxtDeltDian.Size = New System.Drawing.Size(88, 23)
        Me.TxtDeltDian.TabIndex = 26
        Me.TxtDeltDian.Text = ""
        '
        'Label116
        '
        Me.Label116.Location = New System.Drawing.Point(8, 224)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(108, 16)
        Me.Label116.TabIndex = 48
        Me.Label116.Text = "垫板厚δz(mm)"
        '
        'RaBHuan
        '
        Me.RaBHuan.Location = New System.Drawing.Point(120, 20)
        Me.RaBHuan.Name = "RaBHuan"
        Me.RaBHuan.Size = New System.Drawing.Size(84, 24)
        Me.RaBHuan.TabIndex = 49
        Me.RaBHuan.Text = "环形盖板"
        '
        'Txtd2
        '
        Me.Txtd2.Location = New System.Drawing.Point(120, 248)
        Me.Txtd2.Name = "Txtd2"
        Me.Txtd2.Size = New System.Drawing.Size(88, 23)
        Me.Txtd2.TabIndex = 27
        Me.Txtd2.Text = ""
        '
        'Label110
        '
        Me.Label110.Location = New System.Drawing.Point(8, 252)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(108, 16)
        Me.Label110.TabIndex = 48
        Me.Label110.Text = "垫板孔径d2(mm)"
        '
        'Label117
        '
        Me.Label117.Location = New System.Drawing.Point(8, 280)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(108, 16)
        Me.Label117.TabIndex = 48
        Me.Label117.Text = "垫板宽度L4(mm)"
        '
        'TxtL4
        '
        Me.TxtL4.Location = New System.Drawing.Point(120, 276)
        Me.TxtL4.Name = "TxtL4"
        Me.TxtL4.Size = New System.Drawing.Size(88, 23)
        Me.TxtL4.TabIndex = 28
        Me.TxtL4.Text = ""
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.Label101)
        Me.GroupBox15.Controls.Add(Me.TxtEJin)
        Me.GroupBox15.Controls.Add(Me.Label104)
        Me.GroupBox15.Controls.Add(Me.TxtSigJinA)
        Me.GroupBox15.Controls.Add(Me.Label105)
        Me.GroupBox15.Controls.Add(Me.CobMatJin)
        Me.GroupBox15.Controls.Add(Me.Label106)
        Me.GroupBox15.Controls.Add(Me.TxtNJin)
        Me.GroupBox15.Controls.Add(Me.TxtLkJin)
        Me.GroupBox15.Controls.Add(Me.Label107)
        Me.GroupBox15.Controls.Add(Me.TxtL2Jin)
        Me.GroupBox15.Controls.Add(Me.Label108)
        Me.GroupBox15.Controls.Add(Me.TxtDeltJin)
        Me.GroupBox15.Controls.Add(Me.Label109)
        Me.GroupBox15.Location = New System.Drawing.Point(260, 172)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(216, 216)
        Me.GroupBox15.TabIndex = 68
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "筋板"
        '
        'Label101
        '
        Me.Label101.Location = New System.Drawing.Point(8, 80)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(100, 16)
        Me.Label101.TabIndex = 48
        Me.Label101.Text = "弹性模量(MPa)"
        '
        'TxtEJin
        '
        Me.TxtEJin.Location = New System.Drawing.Point(116, 76)
        Me.TxtEJin.Name = "TxtEJin"
        Me.TxtEJin.Size = New System.Drawing.Size(88, 23)
        Me.TxtEJin.TabIndex = 16
        Me.TxtEJin.Text = ""
        '
        'Label104
        '
        Me.Label104.Location = New System.Drawing.Point(8, 52)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(100, 16)
        Me.Label104.TabIndex = 44
        Me.Label104.Text = "许用应力(MPa)"
        '
        'TxtSigJinA
        '
        Me.TxtSigJinA.Location = New System.Drawing.Point(116, 48)
        Me.TxtSigJinA.Name = "TxtSigJinA"
        Me.TxtSigJinA.Size = New System.Drawing.Size(88, 23)
        Me.TxtSigJinA.TabIndex = 15
        Me.TxtSigJinA.Text = ""
        '
        'Label105
        '
        Me.Label105.Location = New System.Drawing.Point(8, 24)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(88, 16)
        Me.Label105.TabIndex = 35
        Me.Label105.Text = "选择材料"
        '
        'CobMatJin
        '
        Me.CobMatJin.Items.AddRange(New Object() {"Q235B", "5052(LF2)"})
        Me.CobMatJin.Location = New System.Drawing.Point(116, 20)
        Me.CobMatJin.Name = "CobMatJin"
        Me.CobMatJin.Size = New System.Drawing.Size(92, 22)
        Me.CobMatJin.TabIndex = 14
        '
        'Label106
        '
        Me.Label106.Location = New System.Drawing.Point(8, 108)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(84, 16)
        Me.Label106.TabIndex = 48
        Me.Label106.Text = "筋板个数 n1"
        '
        'TxtNJin
        '
        Me.TxtNJin.Location = New System.Drawing.Point(116, 104)
        Me.TxtNJin.Name = "TxtNJin"
        Me.TxtNJin.Size = New System.Drawing.Size(88, 23)
        Me.TxtNJin.TabIndex = 17
        Me.TxtNJin.Text = ""
        '
        'TxtLkJin
        '
        Me.TxtLkJin.Location = New System.Drawing.Point(116, 132)
        Me.TxtLkJin.Name = "TxtLkJin"
        Me.TxtLkJin.Size = New System.Drawing.Size(88, 23)
        Me.TxtLkJin.TabIndex = 18
        Me.TxtLkJin.Text = ""
        '
        'Label107
        '
        Me.Label107.Location = New System.Drawing.Point(8, 136)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(92, 16)
        Me.Label107.TabIndex = 48
        Me.Label107.Text = "筋板长Lk(mm)"
        '
        'TxtL2Jin
        '
        Me.TxtL2Jin.Location = New System.Drawing.Point(116, 160)
        Me.TxtL2Jin.Name = "TxtL2Jin"
        Me.TxtL2Jin.Size = New System.Drawing.Size(88, 23)
        Me.TxtL2Jin.TabIndex = 19
        Me.TxtL2Jin.Text = ""
        '
        'Label108
        '
        Me.Label108.Location = New System.Drawing.Point(8, 164)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(92, 16)
        Me.Label108.TabIndex = 48
        Me.Label108.Text = "筋板宽L2(mm)"
        '
        'TxtDeltJin
        '
        Me.TxtDeltJin.Location = New System.Drawing.Point(116, 188)
        Me.TxtDeltJin.Name = "TxtDeltJin"
        Me.TxtDeltJin.Size = New System.Drawing.Size(88, 23)
        Me.TxtDeltJin.TabIndex = 20
        Me.TxtDeltJin.Text = ""
        '
        'Label109
        '
        Me.Label109.Location = New System.Drawing.Point(8, 192)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(104, 16)
        Me.Label109.TabIndex = 48
        Me.Label109.Text = "筋板厚δG(mm)"
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.CobBoltID)
        Me.GroupBox14.Controls.Add(Me.Label99)
        Me.GroupBox14.Controls.Add(Me.TxtCBolt)
        Me.GroupBox14.Controls.Add(Me.Label100)
        Me.GroupBox14.Controls.Add(Me.TxtSigBoltA)
        Me.GroupBox14.Controls.Add(Me.Label102)
        Me.GroupBox14.Controls.Add(Me.CobMatBolt)
        Me.GroupBox14.Controls.Add(Me.Label103)
        Me.GroupBox14.Controls.Add(Me.TxtNBolt)
        Me.GroupBox14.Controls.Add(Me.Label130)
        Me.GroupBox14.Location = New System.Drawing.Point(260, 8)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(216, 164)
        Me.GroupBox14.TabIndex = 67
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "地脚螺栓数据"
        '
        'CobBoltID
        '
        Me.CobBoltID.Items.AddRange(New Object() {"M24×3", "M27×3", "M30×3.5", "M36×4", "M42×4.5", "M48×5", "M56×5.5", "M64×6", "M72×6", "M76×6", "M80×6", "M90×6"})
        Me.CobBoltID.Location = New System.Drawing.Point(116, 104)
        Me.CobBoltID.Name = "CobBoltID"
        Me.CobBoltID.Size = New System.Drawing.Size(92, 22)
        Me.CobBoltID.TabIndex = 12
        '
        'Label99
        '
        Me.Label99.Location = New System.Drawing.Point(8, 80)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(96, 16)
        Me.Label99.TabIndex = 48
        Me.Label99.Text = "腐蚀余量(mm)"
        '
        'TxtCBolt
        '
        Me.TxtCBolt.Location = New System.Drawing.Point(116, 76)
        Me.TxtCBolt.Name = "TxtCBolt"
        Me.TxtCBolt.Size = New System.Drawing.Size(88, 23)
        Me.TxtCBolt.TabIndex = 11
        Me.TxtCBolt.Text = ""
        '
        'Label100
        '
        Me.Label100.Location = New System.Drawing.Point(4, 52)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(100, 16)
        Me.Label100.TabIndex = 44
        Me.Label100.Text = "许用应力(MPa)"
        '
        'TxtSigBoltA
        '
        Me.TxtSigBoltA.Location = New System.Drawing.Point(116, 48)
        Me.TxtSigBoltA.Name = "TxtSigBoltA"
        Me.TxtSigBoltA.Size = New System.Drawing.Size(88, 23)
        Me.TxtSigBoltA.TabIndex = 10
        Me.TxtSigBoltA.Text = ""
        '
        'Label102
        '
        Me.Label102.Location = New System.Drawing.Point(8, 24)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(88, 16)
        Me.Label102.TabIndex = 35
        Me.Label102.Text = "选择材料"
        '
        'CobMatBolt
        '
        Me.CobMatBolt.Items.AddRange(New Object() {"Q235", "Q345"})
        Me.CobMatBolt.Location = New System.Drawing.Point(116, 20)
        Me.CobMatBolt.Name = "CobMatBolt"
        Me.CobMatBolt.Size = New System.Drawing.Size(92, 22)
        Me.CobMatBolt.TabIndex = 9
        '
        'Label103
        '
        Me.Label103.Location = New System.Drawing.Point(8, 136)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(80, 16)
        Me.Label103.TabIndex = 48
        Me.Label103.Text = "螺栓个数 n"
        '
        'TxtNBolt
        '
        Me.TxtNBolt.Location = New System.Drawing.Point(116, 132)
        Me.TxtNBolt.Name = "TxtNBolt"
        Me.TxtNBolt.Size = New System.Drawing.Size(88, 23)
        Me.TxtNBolt.TabIndex = 13
        Me.TxtNBolt.Text = ""
        '
        'Label130
        '
        Me.Label130.Location = New System.Drawing.Point(8, 108)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(80, 16)
        Me.Label130.TabIndex = 48
        Me.Label130.Text = "螺栓规格"
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.TxtLBase)
        Me.GroupBox13.Controls.Add(Me.ChBRib)
        Me.GroupBox13.Controls.Add(Me.Label91)
        Me.GroupBox13.Controls.Add(Me.TxtRouBase)
        Me.GroupBox13.Controls.Add(Me.Label92)
        Me.GroupBox13.Controls.Add(Me.TxtSigBaseA)
        Me.GroupBox13.Controls.Add(Me.Label93)
        Me.GroupBox13.Controls.Add(Me.TxtEBase)
        Me.GroupBox13.Controls.Add(Me.Label94)
        Me.GroupBox13.Controls.Add(Me.CobMatBase)
        Me.GroupBox13.Controls.Add(Me.Label95)
        Me.GroupBox13.Controls.Add(Me.TxtDiBase)
        Me.GroupBox13.Controls.Add(Me.Label96)
        Me.GroupBox13.Controls.Add(Me.TxtDoBase)
        Me.GroupBox13.Controls.Add(Me.Label97)
        Me.GroupBox13.Controls.Add(Me.TxtDeltBase)
        Me.GroupBox13.Controls.Add(Me.Label98)
        Me.GroupBox13.Controls.Add(Me.TxtbBase)
        Me.GroupBox13.Location = New System.Drawing.Point(4, 8)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(248, 276)
        Me.GroupBox13.TabIndex = 65
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "基础环数据"
        '
        'TxtLBase
        '
        Me.TxtLBase.Enabled = False
        Me.TxtLBase.Location = New System.Drawing.Point(172, 244)
        Me.TxtLBase.Name = "TxtLBase"
        Me.TxtLBase.Size = New System.Drawing.Size(60, 23)
        Me.TxtLBase.TabIndex = 8
        Me.TxtLBase.Text = ""
        '
        'ChBRib
        '
        Me.ChBRib.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChBRib.Location = New System.Drawing.Point(4, 248)
        Me.ChBRib.Name = "ChBRib"
        Me.ChBRib.Size = New System.Drawing.Size(164, 24)
        Me.ChBRib.TabIndex = 76
        Me.ChBRib.Text = "无筋板"
        '
        'Label91
        '
        Me.Label91.Location = New System.Drawing.Point(8, 136)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(108, 16)
        Me.Label91.TabIndex = 48
        Me.Label91.Text = "密度(Kg/m3)"
        '
        'TxtRouBase
        '
        Me.TxtRouBase.Location = New System.Drawing.Point(144, 132)
        Me.TxtRouBase.Name = "TxtRouBase"
        Me.TxtRouBase.Size = New System.Drawing.Size(88, 23)
        Me.TxtRouBase.TabIndex = 4
        Me.TxtRouBase.Text = ""
        '
        'Label92
        '
        Me.Label92.Location = New System.Drawing.Point(8, 108)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(108, 16)
        Me.Label92.TabIndex = 44
        Me.Label92.Text = "许用应力(MPa)"
        '
        'TxtSigBaseA
        '
        Me.TxtSigBaseA.Location = New System.Drawing.Point(144, 104)
        Me.TxtSigBaseA.Name = "TxtSigBaseA"
        Me.TxtSigBaseA.Size = New System.Drawing.Size(88, 23)
        Me.TxtSigBaseA.TabIndex = 3
        Me.TxtSigBaseA.Text = ""
        '
        'Label93
        '
        Me.Label93.Location = New System.Drawing.Point(8, 80)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(108, 16)
        Me.Label93.TabIndex = 42
        Me.Label93.Text = "弹性模量(MPa)"
        '
        'TxtEBase
        '
        Me.TxtEBase.Location = New System.Drawing.Point(144, 76)
        Me.TxtEBase.Name = "TxtEBase"
        Me.TxtEBase.Size = New System.Drawing.Size(88, 23)
        Me.TxtEBase.TabIndex = 2
        Me.TxtEBase.Text = ""
        '
        'Label94
        '
        Me.Label94.Location = New System.Drawing.Point(8, 52)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(88, 16)
        Me.Label94.TabIndex = 35
        Me.Label94.Text = "选择材料"
    End Sub

End Class
