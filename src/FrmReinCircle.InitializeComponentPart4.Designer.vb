Partial Public Class FrmReinCircle
    Inherits System.Windows.Forms.Form

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmReinCircle))
        '
        'PictureBox6
        '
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
        'TabP3
        '
        Me.TabP3.Controls.Add(Me.Panel2)
        Me.TabP3.Controls.Add(Me.PictureBox2)
        Me.TabP3.Controls.Add(Me.GroupBox6)
        Me.TabP3.Location = New System.Drawing.Point(4, 21)
        Me.TabP3.Name = "TabP3"
        Me.TabP3.Size = New System.Drawing.Size(740, 587)
        Me.TabP3.TabIndex = 4
        Me.TabP3.Text = "支座参数"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.ChBdianban)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.TxtLsnrn)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.TxtDelt1nrn)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.TxtTrn)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.TxtBrn)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.TxtDbrn)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.Txthrn)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.TxtHsrn)
        Me.Panel2.Controls.Add(Me.Label23)
        Me.Panel2.Controls.Add(Me.TxtDeltjinrn)
        Me.Panel2.Controls.Add(Me.Label32)
        Me.Panel2.Controls.Add(Me.TxtNear)
        Me.Panel2.Location = New System.Drawing.Point(12, 8)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(268, 328)
        Me.Panel2.TabIndex = 57
        '
        'ChBdianban
        '
        Me.ChBdianban.Checked = True
        Me.ChBdianban.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChBdianban.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ChBdianban.Location = New System.Drawing.Point(16, 8)
        Me.ChBdianban.Name = "ChBdianban"
        Me.ChBdianban.Size = New System.Drawing.Size(96, 22)
        Me.ChBdianban.TabIndex = 78
        Me.ChBdianban.TabStop = False
        Me.ChBdianban.Text = "带垫板圆筒"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(12, 64)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(144, 16)
        Me.Label13.TabIndex = 60
        Me.Label13.Text = "垫板圆筒长度Lsn(mm)"
        '
        'TxtLsnrn
        '
        Me.TxtLsnrn.Location = New System.Drawing.Point(168, 60)
        Me.TxtLsnrn.Name = "TxtLsnrn"
        Me.TxtLsnrn.Size = New System.Drawing.Size(88, 23)
        Me.TxtLsnrn.TabIndex = 59
        Me.TxtLsnrn.Text = ""
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(12, 36)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(152, 16)
        Me.Label17.TabIndex = 58
        Me.Label17.Text = "垫板圆筒厚度δ1n(mm)"
        '
        'TxtDelt1nrn
        '
        Me.TxtDelt1nrn.Location = New System.Drawing.Point(168, 32)
        Me.TxtDelt1nrn.Name = "TxtDelt1nrn"
        Me.TxtDelt1nrn.Size = New System.Drawing.Size(88, 23)
        Me.TxtDelt1nrn.TabIndex = 57
        Me.TxtDelt1nrn.Text = ""
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(12, 124)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(144, 16)
        Me.Label18.TabIndex = 60
        Me.Label18.Text = "刚性环厚度 T (mm)"
        '
        'TxtTrn
        '
        Me.TxtTrn.Location = New System.Drawing.Point(168, 120)
        Me.TxtTrn.Name = "TxtTrn"
        Me.TxtTrn.Size = New System.Drawing.Size(88, 23)
        Me.TxtTrn.TabIndex = 59
        Me.TxtTrn.Text = ""
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(12, 96)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(152, 16)
        Me.Label19.TabIndex = 58
        Me.Label19.Text = "刚性环宽度 B (mm)"
        '
        'TxtBrn
        '
        Me.TxtBrn.Location = New System.Drawing.Point(168, 92)
        Me.TxtBrn.Name = "TxtBrn"
        Me.TxtBrn.Size = New System.Drawing.Size(88, 23)
        Me.TxtBrn.TabIndex = 57
        Me.TxtBrn.Text = ""
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(12, 216)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(152, 16)
        Me.Label20.TabIndex = 60
        Me.Label20.Text = "螺栓中心圆直径Db(mm)"
        '
        'TxtDbrn
        '
        Me.TxtDbrn.Location = New System.Drawing.Point(168, 212)
        Me.TxtDbrn.Name = "TxtDbrn"
        Me.TxtDbrn.Size = New System.Drawing.Size(88, 23)
        Me.TxtDbrn.TabIndex = 59
        Me.TxtDbrn.Text = ""
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(12, 160)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(152, 16)
        Me.Label21.TabIndex = 58
        Me.Label21.Text = "耳座高度 h (mm)"
        '
        'Txthrn
        '
        Me.Txthrn.Location = New System.Drawing.Point(168, 156)
        Me.Txthrn.Name = "Txthrn"
        Me.Txthrn.Size = New System.Drawing.Size(88, 23)
        Me.Txthrn.TabIndex = 57
        Me.Txthrn.Text = ""
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(12, 272)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(144, 16)
        Me.Label22.TabIndex = 60
        Me.Label22.Text = "环形支座高度Hs(mm)"
        '
        'TxtHsrn
        '
        Me.TxtHsrn.Location = New System.Drawing.Point(168, 268)
        Me.TxtHsrn.Name = "TxtHsrn"
        Me.TxtHsrn.Size = New System.Drawing.Size(88, 23)
        Me.TxtHsrn.TabIndex = 59
        Me.TxtHsrn.Text = ""
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(12, 188)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(152, 16)
        Me.Label23.TabIndex = 58
        Me.Label23.Text = "耳座筋板厚度δ(mm)"
        '
        'TxtDeltjinrn
        '
        Me.TxtDeltjinrn.Location = New System.Drawing.Point(168, 184)
        Me.TxtDeltjinrn.Name = "TxtDeltjinrn"
        Me.TxtDeltjinrn.Size = New System.Drawing.Size(88, 23)
        Me.TxtDeltjinrn.TabIndex = 57
        Me.TxtDeltjinrn.Text = ""
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(12, 244)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(144, 16)
        Me.Label32.TabIndex = 60
        Me.Label32.Text = "支座数量"
        '
        'TxtNear
        '
        Me.TxtNear.Location = New System.Drawing.Point(168, 240)
        Me.TxtNear.Name = "TxtNear"
        Me.TxtNear.Size = New System.Drawing.Size(88, 23)
        Me.TxtNear.TabIndex = 59
        Me.TxtNear.Text = ""
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(320, 8)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(408, 376)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 52
        Me.PictureBox2.TabStop = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label101)
        Me.GroupBox6.Controls.Add(Me.TxtEJinrn)
        Me.GroupBox6.Controls.Add(Me.Label44)
        Me.GroupBox6.Controls.Add(Me.TxtSigRCA)
        Me.GroupBox6.Controls.Add(Me.Label46)
        Me.GroupBox6.Controls.Add(Me.CobMatReinCircle)
        Me.GroupBox6.Location = New System.Drawing.Point(16, 352)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(264, 112)
        Me.GroupBox6.TabIndex = 44
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "环形支座材料数据"
        '
        'Label101
        '
        Me.Label101.Location = New System.Drawing.Point(8, 80)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(100, 16)
        Me.Label101.TabIndex = 50
        Me.Label101.Text = "弹性模量(MPa)"
        '
        'TxtEJinrn
        '
        Me.TxtEJinrn.Location = New System.Drawing.Point(164, 76)
        Me.TxtEJinrn.Name = "TxtEJinrn"
        Me.TxtEJinrn.Size = New System.Drawing.Size(88, 23)
        Me.TxtEJinrn.TabIndex = 49
        Me.TxtEJinrn.Text = ""
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(8, 52)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(108, 16)
        Me.Label44.TabIndex = 44
        Me.Label44.Text = "许用应力(MPa)"
        '
        'TxtSigRCA
        '
        Me.TxtSigRCA.Location = New System.Drawing.Point(164, 48)
        Me.TxtSigRCA.Name = "TxtSigRCA"
        Me.TxtSigRCA.Size = New System.Drawing.Size(88, 23)
        Me.TxtSigRCA.TabIndex = 43
        Me.TxtSigRCA.Text = ""
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(8, 24)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(88, 16)
        Me.Label46.TabIndex = 35
        Me.Label46.Text = "选择材料"
        '
        'CobMatReinCircle
        '
        Me.CobMatReinCircle.Items.AddRange(New Object() {"Q235B", "5052(LF2)"})
        Me.CobMatReinCircle.Location = New System.Drawing.Point(164, 20)
        Me.CobMatReinCircle.Name = "CobMatReinCircle"
        Me.CobMatReinCircle.Size = New System.Drawing.Size(92, 22)
        Me.CobMatReinCircle.TabIndex = 34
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
        'Label151
        '
        Me.Label151.Location = New System.Drawing.Point(16, 280)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(124, 16)
        Me.Label151.TabIndex = 140
        Me.Label151.Text = "仓顶接管外径(mm)"
        '
        'TxtDoTop
        '
        Me.TxtDoTop.Location = New System.Drawing.Point(148, 276)
        Me.TxtDoTop.Name = "TxtDoTop"
        Me.TxtDoTop.Size = New System.Drawing.Size(72, 23)
        Me.TxtDoTop.TabIndex = 139
        Me.TxtDoTop.Text = ""
        '
        'CobTopTube
        '
        Me.CobTopTube.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CobTopTube.Location = New System.Drawing.Point(132, 248)
        Me.CobTopTube.Name = "CobTopTube"
        Me.CobTopTube.Size = New System.Drawing.Size(92, 22)
        Me.CobTopTube.TabIndex = 142
        '
        'Label152
        '
        Me.Label152.Location = New System.Drawing.Point(16, 252)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(108, 16)
        Me.Label152.TabIndex = 144
        Me.Label152.Text = "仓顶中心接管："
        '
        'Label153
        '
        Me.Label153.Location = New System.Drawing.Point(16, 312)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(108, 16)
        Me.Label153.TabIndex = 145
        Me.Label153.Text = "锥体中心接管："
        '
        'Label154
        '
        Me.Label154.Location = New System.Drawing.Point(16, 340)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(124, 16)
        Me.Label154.TabIndex = 141
        Me.Label154.Text = "锥体接管外径(mm)"
        '
        'TxtDoBot
        '
        Me.TxtDoBot.Location = New System.Drawing.Point(148, 336)
        Me.TxtDoBot.Name = "TxtDoBot"
        Me.TxtDoBot.Size = New System.Drawing.Size(72, 23)
        Me.TxtDoBot.TabIndex = 138
        Me.TxtDoBot.Text = ""
        '
        'CobBotTube
        '
        Me.CobBotTube.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CobBotTube.Location = New System.Drawing.Point(132, 308)
        Me.CobBotTube.Name = "CobBotTube"
        Me.CobBotTube.Size = New System.Drawing.Size(92, 22)
        Me.CobBotTube.TabIndex = 143
        '
        'FrmReinCircle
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
        Me.Name = "FrmReinCircle"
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
        Me.TabP4.ResumeLayout(False)
        Me.GpBoxPLname.ResumeLayout(False)
        Me.GpBoxArc.ResumeLayout(False)
        Me.GpBoxCone.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.PanelMatBot.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.TabP3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
