Partial Public Class FrmEarSupport
    Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmEarSupport))
        Me.TxtS1ear.Name = "TxtS1ear"
        Me.TxtS1ear.Size = New System.Drawing.Size(88, 23)
        Me.TxtS1ear.TabIndex = 59
        Me.TxtS1ear.Text = ""
        Me.Label17.Location = New System.Drawing.Point(12, 36)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(152, 16)
        Me.Label17.TabIndex = 58
        Me.Label17.Text = "耳座筋板长度L2(mm)"
        Me.TxtL2ear.Location = New System.Drawing.Point(168, 32)
        Me.TxtL2ear.Name = "TxtL2ear"
        Me.TxtL2ear.Size = New System.Drawing.Size(88, 23)
        Me.TxtL2ear.TabIndex = 57
        Me.TxtL2ear.Text = ""
        Me.Label20.Location = New System.Drawing.Point(12, 92)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(152, 16)
        Me.Label20.TabIndex = 60
        Me.Label20.Text = "螺栓中心圆直径Db(mm)"
        Me.TxtDbrn.Location = New System.Drawing.Point(168, 88)
        Me.TxtDbrn.Name = "TxtDbrn"
        Me.TxtDbrn.Size = New System.Drawing.Size(88, 23)
        Me.TxtDbrn.TabIndex = 59
        Me.TxtDbrn.Text = ""
        Me.Label22.Location = New System.Drawing.Point(12, 148)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(144, 16)
        Me.Label22.TabIndex = 60
        Me.Label22.Text = "耳座定位高度Hs(mm)"
        Me.TxtHsrn.Location = New System.Drawing.Point(168, 144)
        Me.TxtHsrn.Name = "TxtHsrn"
        Me.TxtHsrn.Size = New System.Drawing.Size(88, 23)
        Me.TxtHsrn.TabIndex = 59
        Me.TxtHsrn.Text = ""
        Me.Label32.Location = New System.Drawing.Point(12, 120)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(144, 16)
        Me.Label32.TabIndex = 60
        Me.Label32.Text = "支座数量"
        Me.TxtNear.Location = New System.Drawing.Point(168, 116)
        Me.TxtNear.Name = "TxtNear"
        Me.TxtNear.Size = New System.Drawing.Size(88, 23)
        Me.TxtNear.TabIndex = 59
        Me.TxtNear.Text = ""
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(284, 8)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(444, 460)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 52
        Me.PictureBox2.TabStop = False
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
        Me.GroupBox6.Visible = False
        Me.Label101.Location = New System.Drawing.Point(8, 80)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(100, 16)
        Me.Label101.TabIndex = 50
        Me.Label101.Text = "弹性模量(MPa)"
        Me.TxtEJinrn.Location = New System.Drawing.Point(164, 76)
        Me.TxtEJinrn.Name = "TxtEJinrn"
        Me.TxtEJinrn.Size = New System.Drawing.Size(88, 23)
        Me.TxtEJinrn.TabIndex = 49
        Me.TxtEJinrn.Text = ""
        Me.Label44.Location = New System.Drawing.Point(8, 52)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(108, 16)
        Me.Label44.TabIndex = 44
        Me.Label44.Text = "许用应力(MPa)"
        Me.TxtSigRCA.Location = New System.Drawing.Point(164, 48)
        Me.TxtSigRCA.Name = "TxtSigRCA"
        Me.TxtSigRCA.Size = New System.Drawing.Size(88, 23)
        Me.TxtSigRCA.TabIndex = 43
        Me.TxtSigRCA.Text = ""
        Me.Label46.Location = New System.Drawing.Point(8, 24)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(88, 16)
        Me.Label46.TabIndex = 35
        Me.Label46.Text = "选择材料"
        Me.CobMatReinCircle.Items.AddRange(New Object() {"Q235B", "5052(LF2)"})
        Me.CobMatReinCircle.Location = New System.Drawing.Point(164, 20)
        Me.CobMatReinCircle.Name = "CobMatReinCircle"
        Me.CobMatReinCircle.Size = New System.Drawing.Size(92, 22)
        Me.CobMatReinCircle.TabIndex = 34
        Me.TabP4.Controls.Add(Me.Label151)
        Me.TabP4.Controls.Add(Me.TxtDoTop)
        Me.TabP4.Controls.Add(Me.CobTopTube)
        Me.TabP4.Controls.Add(Me.Label152)
        Me.TabP4.Controls.Add(Me.Label153)
        Me.TabP4.Controls.Add(Me.Label154)
        Me.TabP4.Controls.Add(Me.TxtDoBot)
        Me.TabP4.Controls.Add(Me.CobBotTube)
        Me.TabP4.Controls.Add(Me.Button9)
        Me.TabP4.Controls.Add(Me.GpBoxPLname)
        Me.TabP4.Controls.Add(Me.RaBPlate)
        Me.TabP4.Controls.Add(Me.GpBoxArc)
        Me.TabP4.Controls.Add(Me.GpBoxCone)
        Me.TabP4.Controls.Add(Me.RaBArc)
        Me.TabP4.Controls.Add(Me.RaBCone)
        Me.TabP4.Controls.Add(Me.Label135)
        Me.TabP4.Controls.Add(Me.CobLsteel)
        Me.TabP4.Controls.Add(Me.PictureBox3)
        Me.TabP4.Controls.Add(Me.GroupBox11)
        Me.TabP4.Controls.Add(Me.Label68)
        Me.TabP4.Controls.Add(Me.TxtCBot)
        Me.TabP4.Controls.Add(Me.GroupBox10)
        Me.TabP4.Controls.Add(Me.GroupBox9)
        Me.TabP4.Controls.Add(Me.Label43)
        Me.TabP4.Controls.Add(Me.Txtdeltntop)
        Me.TabP4.Controls.Add(Me.Label35)
        Me.TabP4.Controls.Add(Me.TxtBotTheta)
        Me.TabP4.Controls.Add(Me.TxtCtop)
        Me.TabP4.Controls.Add(Me.Label73)
        Me.TabP4.Controls.Add(Me.Label74)
        Me.TabP4.Controls.Add(Me.TxtNbeam)
        Me.TabP4.Controls.Add(Me.Label75)
        Me.TabP4.Controls.Add(Me.TxtWbeam)
        Me.TabP4.Controls.Add(Me.Label139)
        Me.TabP4.Controls.Add(Me.CobSteelStyle)
        Me.TabP4.Controls.Add(Me.CobSteelID)
        Me.TabP4.Controls.Add(Me.Label140)
        Me.TabP4.Controls.Add(Me.PictureBox6)
        Me.TabP4.Controls.Add(Me.PictureBox7)
        Me.TabP4.Controls.Add(Me.PictureBox8)
        Me.TabP4.Controls.Add(Me.ChBjiaogang)
        Me.TabP4.Controls.Add(Me.Label141)
        Me.TabP4.Controls.Add(Me.TxtJiaoL1)
        Me.TabP4.Controls.Add(Me.Label142)
        Me.TabP4.Controls.Add(Me.TxtJiaot1)
        Me.TabP4.Controls.Add(Me.TxtJiaoL2)
        Me.TabP4.Controls.Add(Me.Label143)
        Me.TabP4.Controls.Add(Me.Label144)
        Me.TabP4.Controls.Add(Me.TxtJiaot2)
        Me.TabP4.Controls.Add(Me.Label145)
        Me.TabP4.Controls.Add(Me.TxtLweldL1)
        Me.TabP4.Controls.Add(Me.Label146)
        Me.TabP4.Controls.Add(Me.TxtLweldt1)
        Me.TabP4.Controls.Add(Me.TxtLweldL2)
        Me.TabP4.Controls.Add(Me.Label147)
        Me.TabP4.Controls.Add(Me.Label148)
        Me.TabP4.Controls.Add(Me.TxtLweldt2)
        Me.TabP4.Controls.Add(Me.Label149)
        Me.TabP4.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TabP4.Location = New System.Drawing.Point(4, 21)
        Me.TabP4.Name = "TabP4"
        Me.TabP4.Size = New System.Drawing.Size(740, 587)
        Me.TabP4.TabIndex = 1
        Me.TabP4.Text = "锥体及仓顶"
        Me.Label151.Location = New System.Drawing.Point(16, 280)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(124, 16)
        Me.Label151.TabIndex = 140
        Me.Label151.Text = "仓顶接管外径(mm)"
        Me.TxtDoTop.Location = New System.Drawing.Point(148, 276)
        Me.TxtDoTop.Name = "TxtDoTop"
        Me.TxtDoTop.Size = New System.Drawing.Size(72, 23)
        Me.TxtDoTop.TabIndex = 139
        Me.TxtDoTop.Text = ""
        Me.CobTopTube.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CobTopTube.Location = New System.Drawing.Point(132, 248)
        Me.CobTopTube.Name = "CobTopTube"
        Me.CobTopTube.Size = New System.Drawing.Size(92, 22)
        Me.CobTopTube.TabIndex = 142
        Me.Label152.Location = New System.Drawing.Point(16, 252)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(108, 16)
        Me.Label152.TabIndex = 144
        Me.Label152.Text = "仓顶中心接管："
        Me.Label153.Location = New System.Drawing.Point(16, 312)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(108, 16)
        Me.Label153.TabIndex = 145
        Me.Label153.Text = "锥体中心接管："
        Me.Label154.Location = New System.Drawing.Point(16, 340)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(124, 16)
        Me.Label154.TabIndex = 141
        Me.Label154.Text = "锥体接管外径(mm)"
        Me.TxtDoBot.Location = New System.Drawing.Point(148, 336)
        Me.TxtDoBot.Name = "TxtDoBot"
        Me.TxtDoBot.Size = New System.Drawing.Size(72, 23)
        Me.TxtDoBot.TabIndex = 138
        Me.TxtDoBot.Text = ""
        Me.CobBotTube.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CobBotTube.Location = New System.Drawing.Point(132, 308)
        Me.CobBotTube.Name = "CobBotTube"
        Me.CobBotTube.Size = New System.Drawing.Size(92, 22)
        Me.CobBotTube.TabIndex = 143
        Me.Button9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button9.Location = New System.Drawing.Point(144, 208)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(80, 28)
        Me.Button9.TabIndex = 137
        Me.Button9.Text = "检查尺寸"
        Me.GpBoxPLname.Controls.Add(Me.BtnPLname)
        Me.GpBoxPLname.Controls.Add(Me.Label137)
        Me.GpBoxPLname.Controls.Add(Me.CobPLname)
        Me.GpBoxPLname.Location = New System.Drawing.Point(492, 164)
        Me.GpBoxPLname.Name = "GpBoxPLname"
        Me.GpBoxPLname.Size = New System.Drawing.Size(232, 44)
        Me.GpBoxPLname.TabIndex = 135
        Me.GpBoxPLname.TabStop = False
        Me.BtnPLname.Location = New System.Drawing.Point(90, 10)
        Me.BtnPLname.Name = "BtnPLname"
        Me.BtnPLname.Size = New System.Drawing.Size(46, 28)
        Me.BtnPLname.TabIndex = 75
        Me.BtnPLname.Text = "查看"
        Me.Label137.Location = New System.Drawing.Point(2, 18)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(96, 16)
        Me.Label137.TabIndex = 49
        Me.Label137.Text = "平顶型式选择"
        Me.CobPLname.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CobPLname.Items.AddRange(New Object() {"序号 3(1)", "序号 3(2)", "序号 4(1)", "序号 4(2)", "序号 10", "序号 11", "序号 12", "序号 13", "序号 14", "序号 15"})
        Me.CobPLname.Location = New System.Drawing.Point(140, 12)
        Me.CobPLname.Name = "CobPLname"
        Me.CobPLname.Size = New System.Drawing.Size(84, 22)
        Me.CobPLname.TabIndex = 74
        Me.RaBPlate.Location = New System.Drawing.Point(636, 16)
        Me.RaBPlate.Name = "RaBPlate"
        Me.RaBPlate.Size = New System.Drawing.Size(52, 24)
        Me.RaBPlate.TabIndex = 134
        Me.RaBPlate.Text = "平顶"
        Me.GpBoxArc.Controls.Add(Me.Label136)
        Me.GpBoxArc.Controls.Add(Me.TxtRn)
        Me.GpBoxArc.Location = New System.Drawing.Point(492, 120)
        Me.GpBoxArc.Name = "GpBoxArc"
        Me.GpBoxArc.Size = New System.Drawing.Size(232, 40)
        Me.GpBoxArc.TabIndex = 133
        Me.GpBoxArc.TabStop = False
        Me.Label136.Location = New System.Drawing.Point(4, 16)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(112, 16)
        Me.Label136.TabIndex = 49
        Me.Label136.Text = "拱顶半径(mm)"
        Me.TxtRn.Location = New System.Drawing.Point(132, 12)
        Me.TxtRn.Name = "TxtRn"
        Me.TxtRn.Size = New System.Drawing.Size(88, 23)
        Me.TxtRn.TabIndex = 48
        Me.TxtRn.Text = ""
        Me.GpBoxCone.Controls.Add(Me.BtnConeName)
        Me.GpBoxCone.Controls.Add(Me.Label138)
        Me.GpBoxCone.Controls.Add(Me.CobConeName)
        Me.GpBoxCone.Controls.Add(Me.Label7)
        Me.GpBoxCone.Controls.Add(Me.TxtTopTheta)
        Me.GpBoxCone.Location = New System.Drawing.Point(492, 44)
        Me.GpBoxCone.Name = "GpBoxCone"
        Me.GpBoxCone.Size = New System.Drawing.Size(232, 76)
        Me.GpBoxCone.TabIndex = 132
        Me.GpBoxCone.TabStop = False
        Me.BtnConeName.Location = New System.Drawing.Point(95, 44)
        Me.BtnConeName.Name = "BtnConeName"
        Me.BtnConeName.Size = New System.Drawing.Size(46, 28)
        Me.BtnConeName.TabIndex = 78
        Me.BtnConeName.Text = "查看"
        Me.Label138.Location = New System.Drawing.Point(7, 52)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(96, 16)
        Me.Label138.TabIndex = 76
        Me.Label138.Text = "锥顶型式选择"
        Me.CobConeName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CobConeName.Items.AddRange(New Object() {"a型", "b型", "c型"})
        Me.CobConeName.Location = New System.Drawing.Point(144, 44)
        Me.CobConeName.Name = "CobConeName"
        Me.CobConeName.Size = New System.Drawing.Size(78, 22)
        Me.CobConeName.TabIndex = 77
        Me.Label7.Location = New System.Drawing.Point(4, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(140, 16)
        Me.Label7.TabIndex = 49
        Me.Label7.Text = "锥顶母线升角β(°)"
        Me.TxtTopTheta.Location = New System.Drawing.Point(144, 12)
        Me.TxtTopTheta.Name = "TxtTopTheta"
        Me.TxtTopTheta.Size = New System.Drawing.Size(72, 23)
        Me.TxtTopTheta.TabIndex = 48
        Me.TxtTopTheta.Text = ""
        Me.RaBArc.Location = New System.Drawing.Point(568, 16)
        Me.RaBArc.Name = "RaBArc"
        Me.RaBArc.Size = New System.Drawing.Size(52, 24)
        Me.RaBArc.TabIndex = 131
        Me.RaBArc.Text = "拱顶"
        Me.RaBCone.Checked = True
        Me.RaBCone.Location = New System.Drawing.Point(500, 16)
        Me.RaBCone.Name = "RaBCone"
        Me.RaBCone.Size = New System.Drawing.Size(52, 24)
        Me.RaBCone.TabIndex = 130
        Me.RaBCone.TabStop = True
        Me.RaBCone.Text = "锥顶"
        Me.Label135.Location = New System.Drawing.Point(492, 384)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(100, 16)
        Me.Label135.TabIndex = 128
        Me.Label135.Text = "包边角钢选择:"
        Me.CobLsteel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CobLsteel.Items.AddRange(New Object() {"Q235B", "5052(LF2)"})
        Me.CobLsteel.Location = New System.Drawing.Point(596, 380)
        Me.CobLsteel.Name = "CobLsteel"
        Me.CobLsteel.Size = New System.Drawing.Size(120, 22)
        Me.CobLsteel.TabIndex = 124
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(20, 76)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(208, 164)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 123
        Me.PictureBox3.TabStop = False
        Me.GroupBox11.Controls.Add(Me.Label82)
        Me.GroupBox11.Controls.Add(Me.TxtRoutop)
        Me.GroupBox11.Controls.Add(Me.Label83)
        Me.GroupBox11.Controls.Add(Me.TxtSigtopA)
        Me.GroupBox11.Controls.Add(Me.Label84)
        Me.GroupBox11.Controls.Add(Me.TxtEtop)
        Me.GroupBox11.Controls.Add(Me.Label85)
        Me.GroupBox11.Controls.Add(Me.CobMattop)
        Me.GroupBox11.Location = New System.Drawing.Point(492, 412)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(228, 128)
        Me.GroupBox11.TabIndex = 119
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "仓顶材料数据"
        Me.Label82.Location = New System.Drawing.Point(8, 104)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(108, 16)
        Me.Label82.TabIndex = 48
        Me.Label82.Text = "密度(Kg/m3)"
        Me.TxtRoutop.Location = New System.Drawing.Point(124, 100)
        Me.TxtRoutop.Name = "TxtRoutop"
        Me.TxtRoutop.Size = New System.Drawing.Size(88, 23)
        Me.TxtRoutop.TabIndex = 47
        Me.TxtRoutop.Text = ""
        Me.Label83.Location = New System.Drawing.Point(8, 76)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(108, 16)
        Me.Label83.TabIndex = 44
        Me.Label83.Text = "许用应力(MPa)"
        Me.TxtSigtopA.Location = New System.Drawing.Point(124, 72)
        Me.TxtSigtopA.Name = "TxtSigtopA"
        Me.TxtSigtopA.Size = New System.Drawing.Size(88, 23)
        Me.TxtSigtopA.TabIndex = 43
        Me.TxtSigtopA.Text = ""
        Me.Label84.Location = New System.Drawing.Point(8, 48)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(108, 16)
        Me.Label84.TabIndex = 42
        Me.Label84.Text = "弹性模量(MPa)"
        Me.TxtEtop.Location = New System.Drawing.Point(124, 44)
        Me.TxtEtop.Name = "TxtEtop"
        Me.TxtEtop.Size = New System.Drawing.Size(88, 23)
        Me.TxtEtop.TabIndex = 41
        Me.TxtEtop.Text = ""
        Me.Label85.Location = New System.Drawing.Point(8, 20)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(88, 16)
        Me.Label85.TabIndex = 35
        Me.Label85.Text = "选择材料"
        Me.CobMattop.Items.AddRange(New Object() {"Q235B", "5052(LF2)"})
        Me.CobMattop.Location = New System.Drawing.Point(124, 16)
        Me.CobMattop.Name = "CobMattop"
        Me.CobMattop.Size = New System.Drawing.Size(92, 22)
        Me.CobMattop.TabIndex = 34
        Me.Label68.Location = New System.Drawing.Point(20, 44)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(124, 16)
        Me.Label68.TabIndex = 118
        Me.Label68.Text = "锥体腐蚀余量(mm)"
        Me.TxtCBot.Location = New System.Drawing.Point(144, 40)
        Me.TxtCBot.Name = "TxtCBot"
        Me.TxtCBot.Size = New System.Drawing.Size(88, 23)
        Me.TxtCBot.TabIndex = 115
        Me.TxtCBot.Text = ""
        Me.GroupBox10.Controls.Add(Me.Label69)
        Me.GroupBox10.Controls.Add(Me.TxtRouBot)
        Me.GroupBox10.Controls.Add(Me.Label70)
        Me.GroupBox10.Controls.Add(Me.TxtSigBotA)
        Me.GroupBox10.Controls.Add(Me.Label71)
        Me.GroupBox10.Controls.Add(Me.TxtEbot)
        Me.GroupBox10.Controls.Add(Me.Label72)
        Me.GroupBox10.Controls.Add(Me.CobMatBot)
        Me.GroupBox10.Location = New System.Drawing.Point(8, 68)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(224, 136)
        Me.GroupBox10.TabIndex = 114
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "锥体材料数据"
        Me.Label69.Location = New System.Drawing.Point(8, 108)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(108, 16)
        Me.Label69.TabIndex = 48
        Me.Label69.Text = "密度(Kg/m3)"
        Me.TxtRouBot.Location = New System.Drawing.Point(124, 104)
        Me.TxtRouBot.Name = "TxtRouBot"
        Me.TxtRouBot.Size = New System.Drawing.Size(88, 23)
        Me.TxtRouBot.TabIndex = 47
        Me.TxtRouBot.Text = ""
        Me.Label70.Location = New System.Drawing.Point(8, 80)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(108, 16)
        Me.Label70.TabIndex = 44
        Me.Label70.Text = "许用应力(MPa)"
        Me.TxtSigBotA.Location = New System.Drawing.Point(124, 76)
        Me.TxtSigBotA.Name = "TxtSigBotA"
        Me.TxtSigBotA.Size = New System.Drawing.Size(88, 23)
        Me.TxtSigBotA.TabIndex = 43
        Me.TxtSigBotA.Text = ""
        Me.Label71.Location = New System.Drawing.Point(8, 52)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(108, 16)
        Me.Label71.TabIndex = 42
        Me.Label71.Text = "弹性模量(MPa)"
        Me.TxtEbot.Location = New System.Drawing.Point(124, 48)
        Me.TxtEbot.Name = "TxtEbot"
        Me.TxtEbot.Size = New System.Drawing.Size(88, 23)
        Me.TxtEbot.TabIndex = 41
        Me.TxtEbot.Text = ""
        Me.Label72.Location = New System.Drawing.Point(8, 24)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(88, 16)
        Me.Label72.TabIndex = 35
        Me.Label72.Text = "选择材料"
        Me.CobMatBot.Items.AddRange(New Object() {"Q235B", "5052(LF2)"})
        Me.CobMatBot.Location = New System.Drawing.Point(124, 20)
        Me.CobMatBot.Name = "CobMatBot"
        Me.CobMatBot.Size = New System.Drawing.Size(92, 22)
        Me.CobMatBot.TabIndex = 34
        Me.GroupBox9.Controls.Add(Me.PanelMatBot)
        Me.GroupBox9.Controls.Add(Me.ChBMatSameB)
        Me.GroupBox9.Controls.Add(Me.RaBFeBot)
        Me.GroupBox9.Controls.Add(Me.Label122)
        Me.GroupBox9.Controls.Add(Me.RaBAlBot)
        Me.GroupBox9.Controls.Add(Me.Label76)
        Me.GroupBox9.Controls.Add(Me.Label77)
        Me.GroupBox9.Controls.Add(Me.Label78)
        Me.GroupBox9.Controls.Add(Me.Label79)
        Me.GroupBox9.Controls.Add(Me.Label80)
        Me.GroupBox9.Controls.Add(Me.Label81)
        Me.GroupBox9.Controls.Add(Me.TxtNbot)
        Me.GroupBox9.Controls.Add(Me.Panel3)
        Me.GroupBox9.Controls.Add(Me.RichDeltnBot)
        Me.GroupBox9.Controls.Add(Me.RichHbot)
        Me.GroupBox9.Location = New System.Drawing.Point(236, 8)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(240, 300)
        Me.GroupBox9.TabIndex = 113
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "锥体分段数据"
        Me.PanelMatBot.Controls.Add(Me.CobBotMat1)
        Me.PanelMatBot.Controls.Add(Me.CobBotMat2)
        Me.PanelMatBot.Controls.Add(Me.CobBotMat3)
        Me.PanelMatBot.Controls.Add(Me.CobBotMat4)
        Me.PanelMatBot.Controls.Add(Me.CobBotMat5)
        Me.PanelMatBot.Controls.Add(Me.CobBotMat6)
        Me.PanelMatBot.Controls.Add(Me.CobBotMat7)
        Me.PanelMatBot.Controls.Add(Me.CobBotMat8)
        Me.PanelMatBot.Controls.Add(Me.CobBotMat9)
        Me.PanelMatBot.Controls.Add(Me.CobBotMat10)
        Me.PanelMatBot.Location = New System.Drawing.Point(128, 84)
        Me.PanelMatBot.Name = "PanelMatBot"
        Me.PanelMatBot.Size = New System.Drawing.Size(98, 202)
        Me.PanelMatBot.TabIndex = 88
        Me.CobBotMat1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobBotMat1.Location = New System.Drawing.Point(4, 4)
        Me.CobBotMat1.Name = "CobBotMat1"
        Me.CobBotMat1.Size = New System.Drawing.Size(88, 20)
        Me.CobBotMat1.TabIndex = 46
        Me.CobBotMat2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobBotMat2.Location = New System.Drawing.Point(4, 22)
        Me.CobBotMat2.Name = "CobBotMat2"
        Me.CobBotMat2.Size = New System.Drawing.Size(88, 20)
        Me.CobBotMat2.TabIndex = 45
        Me.CobBotMat2.Visible = False
        Me.CobBotMat3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobBotMat3.Location = New System.Drawing.Point(4, 40)
        Me.CobBotMat3.Name = "CobBotMat3"
        Me.CobBotMat3.Size = New System.Drawing.Size(88, 20)
        Me.CobBotMat3.TabIndex = 47
        Me.CobBotMat3.Visible = False
        Me.CobBotMat4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobBotMat4.Location = New System.Drawing.Point(4, 58)
        Me.CobBotMat4.Name = "CobBotMat4"
        Me.CobBotMat4.Size = New System.Drawing.Size(88, 20)
        Me.CobBotMat4.TabIndex = 49
        Me.CobBotMat4.Visible = False
        Me.CobBotMat5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobBotMat5.Location = New System.Drawing.Point(4, 76)
        Me.CobBotMat5.Name = "CobBotMat5"
        Me.CobBotMat5.Size = New System.Drawing.Size(88, 20)
        Me.CobBotMat5.TabIndex = 48
        Me.CobBotMat5.Visible = False
        Me.CobBotMat6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobBotMat6.Location = New System.Drawing.Point(4, 96)
        Me.CobBotMat6.Name = "CobBotMat6"
        Me.CobBotMat6.Size = New System.Drawing.Size(88, 20)
        Me.CobBotMat6.TabIndex = 41
        Me.CobBotMat6.Visible = False
        Me.CobBotMat7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobBotMat7.Location = New System.Drawing.Point(4, 112)
        Me.CobBotMat7.Name = "CobBotMat7"
        Me.CobBotMat7.Size = New System.Drawing.Size(88, 20)
        Me.CobBotMat7.TabIndex = 40
        Me.CobBotMat7.Visible = False
        Me.CobBotMat8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobBotMat8.Location = New System.Drawing.Point(4, 130)
        Me.CobBotMat8.Name = "CobBotMat8"
        Me.CobBotMat8.Size = New System.Drawing.Size(88, 20)
        Me.CobBotMat8.TabIndex = 42
        Me.CobBotMat8.Visible = False
        Me.CobBotMat9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobBotMat9.Location = New System.Drawing.Point(4, 148)
        Me.CobBotMat9.Name = "CobBotMat9"
        Me.CobBotMat9.Size = New System.Drawing.Size(88, 20)
        Me.CobBotMat9.TabIndex = 44
        Me.CobBotMat9.Visible = False
        Me.CobBotMat10.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobBotMat10.Location = New System.Drawing.Point(4, 166)
        Me.CobBotMat10.Name = "CobBotMat10"
        Me.CobBotMat10.Size = New System.Drawing.Size(88, 20)
        Me.CobBotMat10.TabIndex = 43
        Me.CobBotMat10.Visible = False
        Me.ChBMatSameB.Checked = True
        Me.ChBMatSameB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChBMatSameB.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ChBMatSameB.Location = New System.Drawing.Point(134, 20)
        Me.ChBMatSameB.Name = "ChBMatSameB"
        Me.ChBMatSameB.Size = New System.Drawing.Size(96, 22)
        Me.ChBMatSameB.TabIndex = 87
        Me.ChBMatSameB.Text = "相同材料"
        Me.RaBFeBot.Checked = True
        Me.RaBFeBot.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.RaBFeBot.Location = New System.Drawing.Point(136, 66)
        Me.RaBFeBot.Name = "RaBFeBot"
        Me.RaBFeBot.Size = New System.Drawing.Size(48, 18)
        Me.RaBFeBot.TabIndex = 86
        Me.RaBFeBot.TabStop = True
        Me.RaBFeBot.Text = "钢板"
        Me.RaBFeBot.Visible = False
        Me.Label122.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label122.Location = New System.Drawing.Point(160, 50)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(36, 16)
        Me.Label122.TabIndex = 84
        Me.Label122.Text = "材料"
        Me.RaBAlBot.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.RaBAlBot.Location = New System.Drawing.Point(184, 66)
        Me.RaBAlBot.Name = "RaBAlBot"
        Me.RaBAlBot.Size = New System.Drawing.Size(48, 18)
        Me.RaBAlBot.TabIndex = 85
        Me.RaBAlBot.Text = "铝板"
        Me.RaBAlBot.Visible = False
        Me.Label76.Location = New System.Drawing.Point(96, 68)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(36, 16)
        Me.Label76.TabIndex = 43
        Me.Label76.Text = "(mm)"
        Me.Label77.Location = New System.Drawing.Point(52, 68)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(36, 16)
        Me.Label77.TabIndex = 42
        Me.Label77.Text = "(mm)"
        Me.Label78.Location = New System.Drawing.Point(8, 52)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(36, 16)
        Me.Label78.TabIndex = 41
        Me.Label78.Text = "分段"
        Me.Label79.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label79.Location = New System.Drawing.Point(96, 52)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(36, 16)
        Me.Label79.TabIndex = 40
        Me.Label79.Text = "厚度"
        Me.Label80.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label80.Location = New System.Drawing.Point(52, 52)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(40, 16)
        Me.Label80.TabIndex = 39
        Me.Label80.Text = "高度"
    End Sub

#End Region

End Class
