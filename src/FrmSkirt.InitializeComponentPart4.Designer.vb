Partial Public Class FrmSkirt
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmSkirt))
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
        Me.TabP4.Controls.Add(Me.Label153)
        Me.TabP4.Controls.Add(Me.Label154)
        Me.TabP4.Controls.Add(Me.TxtDoBot)
        Me.TabP4.Controls.Add(Me.CobBotTube)
        Me.TabP4.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TabP4.Location = New System.Drawing.Point(4, 21)
        Me.TabP4.Name = "TabP4"
        Me.TabP4.Size = New System.Drawing.Size(740, 587)
        Me.TabP4.TabIndex = 1
        Me.TabP4.Text = "锥体及仓顶"
        '
        'Label151
        '
        Me.Label151.Location = New System.Drawing.Point(12, 276)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(124, 16)
        Me.Label151.TabIndex = 90
        Me.Label151.Text = "仓顶接管外径(mm)"
        '
        'TxtDoTop
        '
        Me.TxtDoTop.Location = New System.Drawing.Point(144, 272)
        Me.TxtDoTop.Name = "TxtDoTop"
        Me.TxtDoTop.Size = New System.Drawing.Size(72, 23)
        Me.TxtDoTop.TabIndex = 89
        Me.TxtDoTop.Text = ""
        '
        'CobTopTube
        '
        Me.CobTopTube.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CobTopTube.Location = New System.Drawing.Point(128, 244)
        Me.CobTopTube.Name = "CobTopTube"
        Me.CobTopTube.Size = New System.Drawing.Size(92, 22)
        Me.CobTopTube.TabIndex = 91
        '
        'Label152
        '
        Me.Label152.Location = New System.Drawing.Point(12, 248)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(108, 16)
        Me.Label152.TabIndex = 92
        Me.Label152.Text = "仓顶中心接管："
        '
        'Button9
        '
        Me.Button9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button9.Location = New System.Drawing.Point(136, 208)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(80, 28)
        Me.Button9.TabIndex = 88
        Me.Button9.Text = "检查尺寸"
        '
        'GpBoxPLname
        '
        Me.GpBoxPLname.Controls.Add(Me.BtnPLname)
        Me.GpBoxPLname.Controls.Add(Me.Label137)
        Me.GpBoxPLname.Controls.Add(Me.CobPLname)
        Me.GpBoxPLname.Location = New System.Drawing.Point(484, 164)
        Me.GpBoxPLname.Name = "GpBoxPLname"
        Me.GpBoxPLname.Size = New System.Drawing.Size(232, 44)
        Me.GpBoxPLname.TabIndex = 73
        Me.GpBoxPLname.TabStop = False
        '
        'BtnPLname
        '
        Me.BtnPLname.Location = New System.Drawing.Point(90, 10)
        Me.BtnPLname.Name = "BtnPLname"
        Me.BtnPLname.Size = New System.Drawing.Size(46, 28)
        Me.BtnPLname.TabIndex = 75
        Me.BtnPLname.Text = "查看"
        '
        'Label137
        '
        Me.Label137.Location = New System.Drawing.Point(2, 18)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(96, 16)
        Me.Label137.TabIndex = 49
        Me.Label137.Text = "平顶型式选择"
        '
        'CobPLname
        '
        Me.CobPLname.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CobPLname.Items.AddRange(New Object() {"序号 3(1)", "序号 3(2)", "序号 4(1)", "序号 4(2)", "序号 10", "序号 11", "序号 12", "序号 13", "序号 14", "序号 15"})
        Me.CobPLname.Location = New System.Drawing.Point(140, 12)
        Me.CobPLname.Name = "CobPLname"
        Me.CobPLname.Size = New System.Drawing.Size(84, 22)
        Me.CobPLname.TabIndex = 74
        '
        'RaBPlate
        '
        Me.RaBPlate.Location = New System.Drawing.Point(628, 16)
        Me.RaBPlate.Name = "RaBPlate"
        Me.RaBPlate.Size = New System.Drawing.Size(52, 24)
        Me.RaBPlate.TabIndex = 72
        Me.RaBPlate.Text = "平顶"
        '
        'GpBoxArc
        '
        Me.GpBoxArc.Controls.Add(Me.Label136)
        Me.GpBoxArc.Controls.Add(Me.TxtRn)
        Me.GpBoxArc.Location = New System.Drawing.Point(484, 120)
        Me.GpBoxArc.Name = "GpBoxArc"
        Me.GpBoxArc.Size = New System.Drawing.Size(232, 40)
        Me.GpBoxArc.TabIndex = 71
        Me.GpBoxArc.TabStop = False
        '
        'Label136
        '
        Me.Label136.Location = New System.Drawing.Point(4, 16)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(112, 16)
        Me.Label136.TabIndex = 49
        Me.Label136.Text = "拱顶半径(mm)"
        '
        'TxtRn
        '
        Me.TxtRn.Location = New System.Drawing.Point(132, 12)
        Me.TxtRn.Name = "TxtRn"
        Me.TxtRn.Size = New System.Drawing.Size(88, 23)
        Me.TxtRn.TabIndex = 48
        Me.TxtRn.Text = ""
        '
        'GpBoxCone
        '
        Me.GpBoxCone.Controls.Add(Me.BtnConeName)
        Me.GpBoxCone.Controls.Add(Me.Label138)
        Me.GpBoxCone.Controls.Add(Me.CobConeName)
        Me.GpBoxCone.Controls.Add(Me.Label7)
        Me.GpBoxCone.Controls.Add(Me.TxtTopTheta)
        Me.GpBoxCone.Location = New System.Drawing.Point(484, 44)
        Me.GpBoxCone.Name = "GpBoxCone"
        Me.GpBoxCone.Size = New System.Drawing.Size(232, 76)
        Me.GpBoxCone.TabIndex = 70
        Me.GpBoxCone.TabStop = False
        '
        'BtnConeName
        '
        Me.BtnConeName.Location = New System.Drawing.Point(95, 44)
        Me.BtnConeName.Name = "BtnConeName"
        Me.BtnConeName.Size = New System.Drawing.Size(46, 28)
        Me.BtnConeName.TabIndex = 78
        Me.BtnConeName.Text = "查看"
        '
        'Label138
        '
        Me.Label138.Location = New System.Drawing.Point(7, 52)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(96, 16)
        Me.Label138.TabIndex = 76
        Me.Label138.Text = "锥顶型式选择"
        '
        'CobConeName
        '
        Me.CobConeName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CobConeName.Items.AddRange(New Object() {"a型", "b型", "c型"})
        Me.CobConeName.Location = New System.Drawing.Point(144, 44)
        Me.CobConeName.Name = "CobConeName"
        Me.CobConeName.Size = New System.Drawing.Size(78, 22)
        Me.CobConeName.TabIndex = 77
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(4, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(136, 16)
        Me.Label7.TabIndex = 49
        Me.Label7.Text = "锥顶母线升角β(°)"
        '
        'TxtTopTheta
        '
        Me.TxtTopTheta.Location = New System.Drawing.Point(144, 12)
        Me.TxtTopTheta.Name = "TxtTopTheta"
        Me.TxtTopTheta.Size = New System.Drawing.Size(76, 23)
        Me.TxtTopTheta.TabIndex = 48
        Me.TxtTopTheta.Text = ""
        '
        'RaBArc
        '
        Me.RaBArc.Location = New System.Drawing.Point(560, 16)
        Me.RaBArc.Name = "RaBArc"
        Me.RaBArc.Size = New System.Drawing.Size(52, 24)
        Me.RaBArc.TabIndex = 69
        Me.RaBArc.Text = "拱顶"
        '
        'RaBCone
        '
        Me.RaBCone.Checked = True
        Me.RaBCone.Location = New System.Drawing.Point(492, 16)
        Me.RaBCone.Name = "RaBCone"
        Me.RaBCone.Size = New System.Drawing.Size(52, 24)
        Me.RaBCone.TabIndex = 68
        Me.RaBCone.TabStop = True
        Me.RaBCone.Text = "锥顶"
        '
        'Label135
        '
        Me.Label135.Location = New System.Drawing.Point(484, 384)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(100, 16)
        Me.Label135.TabIndex = 67
        Me.Label135.Text = "包边角钢选择:"
        '
        'CobLsteel
        '
        Me.CobLsteel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CobLsteel.Items.AddRange(New Object() {"Q235B", "5052(LF2)"})
        Me.CobLsteel.Location = New System.Drawing.Point(588, 380)
        Me.CobLsteel.Name = "CobLsteel"
        Me.CobLsteel.Size = New System.Drawing.Size(120, 22)
        Me.CobLsteel.TabIndex = 66
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(12, 76)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(208, 164)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 65
        Me.PictureBox3.TabStop = False
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Label82)
        Me.GroupBox11.Controls.Add(Me.TxtRoutop)
        Me.GroupBox11.Controls.Add(Me.Label83)
        Me.GroupBox11.Controls.Add(Me.TxtSigtopA)
        Me.GroupBox11.Controls.Add(Me.Label84)
        Me.GroupBox11.Controls.Add(Me.TxtEtop)
        Me.GroupBox11.Controls.Add(Me.Label85)
        Me.GroupBox11.Controls.Add(Me.CobMattop)
        Me.GroupBox11.Location = New System.Drawing.Point(484, 412)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(228, 128)
        Me.GroupBox11.TabIndex = 64
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "仓顶材料数据"
        '
        'Label82
        '
        Me.Label82.Location = New System.Drawing.Point(8, 104)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(108, 16)
        Me.Label82.TabIndex = 48
        Me.Label82.Text = "密度(Kg/m3)"
        '
        'TxtRoutop
        '
        Me.TxtRoutop.Location = New System.Drawing.Point(124, 100)
        Me.TxtRoutop.Name = "TxtRoutop"
        Me.TxtRoutop.Size = New System.Drawing.Size(88, 23)
        Me.TxtRoutop.TabIndex = 47
        Me.TxtRoutop.Text = ""
        '
        'Label83
        '
        Me.Label83.Location = New System.Drawing.Point(8, 76)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(108, 16)
        Me.Label83.TabIndex = 44
        Me.Label83.Text = "许用应力(MPa)"
        '
        'TxtSigtopA
        '
        Me.TxtSigtopA.Location = New System.Drawing.Point(124, 72)
        Me.TxtSigtopA.Name = "TxtSigtopA"
        Me.TxtSigtopA.Size = New System.Drawing.Size(88, 23)
        Me.TxtSigtopA.TabIndex = 43
        Me.TxtSigtopA.Text = ""
        '
        'Label84
        '
        Me.Label84.Location = New System.Drawing.Point(8, 48)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(108, 16)
        Me.Label84.TabIndex = 42
        Me.Label84.Text = "弹性模量(MPa)"
        '
        'TxtEtop
        '
        Me.TxtEtop.Location = New System.Drawing.Point(124, 44)
        Me.TxtEtop.Name = "TxtEtop"
        Me.TxtEtop.Size = New System.Drawing.Size(88, 23)
        Me.TxtEtop.TabIndex = 41
        Me.TxtEtop.Text = ""
        '
        'Label85
        '
        Me.Label85.Location = New System.Drawing.Point(8, 20)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(88, 16)
        Me.Label85.TabIndex = 35
        Me.Label85.Text = "选择材料"
        '
        'CobMattop
        '
        Me.CobMattop.Items.AddRange(New Object() {"Q235B", "5052(LF2)"})
        Me.CobMattop.Location = New System.Drawing.Point(124, 16)
        Me.CobMattop.Name = "CobMattop"
        Me.CobMattop.Size = New System.Drawing.Size(92, 22)
        Me.CobMattop.TabIndex = 34
        '
        'Label68
        '
        Me.Label68.Location = New System.Drawing.Point(12, 44)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(124, 16)
        Me.Label68.TabIndex = 63
        Me.Label68.Text = "锥体腐蚀余量(mm)"
        '
        'TxtCBot
        '
        Me.TxtCBot.Location = New System.Drawing.Point(136, 40)
        Me.TxtCBot.Name = "TxtCBot"
        Me.TxtCBot.Size = New System.Drawing.Size(88, 23)
        Me.TxtCBot.TabIndex = 62
        Me.TxtCBot.Text = ""
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label69)
        Me.GroupBox10.Controls.Add(Me.TxtRouBot)
        Me.GroupBox10.Controls.Add(Me.Label70)
        Me.GroupBox10.Controls.Add(Me.TxtSigBotA)
        Me.GroupBox10.Controls.Add(Me.Label71)
        Me.GroupBox10.Controls.Add(Me.TxtEbot)
        Me.GroupBox10.Controls.Add(Me.Label72)
        Me.GroupBox10.Controls.Add(Me.CobMatBot)
        Me.GroupBox10.Location = New System.Drawing.Point(4, 68)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(216, 136)
        Me.GroupBox10.TabIndex = 61
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "锥体材料数据"
        '
        'Label69
        '
        Me.Label69.Location = New System.Drawing.Point(8, 108)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(108, 16)
        Me.Label69.TabIndex = 48
        Me.Label69.Text = "密度(Kg/m3)"
        '
        'TxtRouBot
        '
        Me.TxtRouBot.Location = New System.Drawing.Point(124, 104)
        Me.TxtRouBot.Name = "TxtRouBot"
        Me.TxtRouBot.Size = New System.Drawing.Size(88, 23)
        Me.TxtRouBot.TabIndex = 47
        Me.TxtRouBot.Text = ""
        '
        'Label70
        '
        Me.Label70.Location = New System.Drawing.Point(8, 80)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(108, 16)
        Me.Label70.TabIndex = 44
        Me.Label70.Text = "许用应力(MPa)"
        '
        'TxtSigBotA
        '
        Me.TxtSigBotA.Location = New System.Drawing.Point(124, 76)
        Me.TxtSigBotA.Name = "TxtSigBotA"
        Me.TxtSigBotA.Size = New System.Drawing.Size(88, 23)
        Me.TxtSigBotA.TabIndex = 43
        Me.TxtSigBotA.Text = ""
        '
        'Label71
        '
        Me.Label71.Location = New System.Drawing.Point(8, 52)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(108, 16)
        Me.Label71.TabIndex = 42
        Me.Label71.Text = "弹性模量(MPa)"
        '
        'TxtEbot
        '
        Me.TxtEbot.Location = New System.Drawing.Point(124, 48)
        Me.TxtEbot.Name = "TxtEbot"
        Me.TxtEbot.Size = New System.Drawing.Size(88, 23)
        Me.TxtEbot.TabIndex = 41
        Me.TxtEbot.Text = ""
        '
        'Label72
        '
        Me.Label72.Location = New System.Drawing.Point(8, 24)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(88, 16)
        Me.Label72.TabIndex = 35
        Me.Label72.Text = "选择材料"
        '
        'CobMatBot
        '
        Me.CobMatBot.Items.AddRange(New Object() {"Q235B", "5052(LF2)"})
        Me.CobMatBot.Location = New System.Drawing.Point(124, 20)
        Me.CobMatBot.Name = "CobMatBot"
        Me.CobMatBot.Size = New System.Drawing.Size(92, 22)
        Me.CobMatBot.TabIndex = 34
        '
        'GroupBox9
        '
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
        Me.GroupBox9.Location = New System.Drawing.Point(228, 8)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(240, 300)
        Me.GroupBox9.TabIndex = 60
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "锥体分段数据"
        '
        'PanelMatBot
        '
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
        '
        'CobBotMat1
        '
        Me.CobBotMat1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobBotMat1.Location = New System.Drawing.Point(4, 4)
        Me.CobBotMat1.Name = "CobBotMat1"
        Me.CobBotMat1.Size = New System.Drawing.Size(88, 20)
        Me.CobBotMat1.TabIndex = 46
        '
        'CobBotMat2
        '
        Me.CobBotMat2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobBotMat2.Location = New System.Drawing.Point(4, 22)
        Me.CobBotMat2.Name = "CobBotMat2"
        Me.CobBotMat2.Size = New System.Drawing.Size(88, 20)
        Me.CobBotMat2.TabIndex = 45
        Me.CobBotMat2.Visible = False
        '
        'CobBotMat3
        '
        Me.CobBotMat3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobBotMat3.Location = New System.Drawing.Point(4, 40)
        Me.CobBotMat3.Name = "CobBotMat3"
        Me.CobBotMat3.Size = New System.Drawing.Size(88, 20)
        Me.CobBotMat3.TabIndex = 47
        Me.CobBotMat3.Visible = False
        '
        'CobBotMat4
        '
        Me.CobBotMat4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobBotMat4.Location = New System.Drawing.Point(4, 58)
        Me.CobBotMat4.Name = "CobBotMat4"
        Me.CobBotMat4.Size = New System.Drawing.Size(88, 20)
        Me.CobBotMat4.TabIndex = 49
        Me.CobBotMat4.Visible = False
        '
        'CobBotMat5
        '
        Me.CobBotMat5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobBotMat5.Location = New System.Drawing.Point(4, 76)
        Me.CobBotMat5.Name = "CobBotMat5"
        Me.CobBotMat5.Size = New System.Drawing.Size(88, 20)
        Me.CobBotMat5.TabIndex = 48
        Me.CobBotMat5.Visible = False
        '
        'CobBotMat6
        '
        Me.CobBotMat6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobBotMat6.Location = New System.Drawing.Point(4, 96)
        Me.CobBotMat6.Name = "CobBotMat6"
        Me.CobBotMat6.Size = New System.Drawing.Size(88, 20)
        Me.CobBotMat6.TabIndex = 41
        Me.CobBotMat6.Visible = False
        '
        'CobBotMat7
        '
        Me.CobBotMat7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobBotMat7.Location = New System.Drawing.Point(4, 112)
        Me.CobBotMat7.Name = "CobBotMat7"
        Me.CobBotMat7.Size = New System.Drawing.Size(88, 20)
        Me.CobBotMat7.TabIndex = 40
        Me.CobBotMat7.Visible = False
        '
        'CobBotMat8
        '
        Me.CobBotMat8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobBotMat8.Location = New System.Drawing.Point(4, 130)
        Me.CobBotMat8.Name = "CobBotMat8"
        Me.CobBotMat8.Size = New System.Drawing.Size(88, 20)
        Me.CobBotMat8.TabIndex = 42
        Me.CobBotMat8.Visible = False
        '
        'CobBotMat9
        '
        Me.CobBotMat9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobBotMat9.Location = New System.Drawing.Point(4, 148)
        Me.CobBotMat9.Name = "CobBotMat9"
        Me.CobBotMat9.Size = New System.Drawing.Size(88, 20)
        Me.CobBotMat9.TabIndex = 44
        Me.CobBotMat9.Visible = False
        '
        'CobBotMat10
        '
        Me.CobBotMat10.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobBotMat10.Location = New System.Drawing.Point(4, 166)
        Me.CobBotMat10.Name = "CobBotMat10"
        Me.CobBotMat10.Size = New System.Drawing.Size(88, 20)
        Me.CobBotMat10.TabIndex = 43
        Me.CobBotMat10.Visible = False
        '
        'ChBMatSameB
        '
        Me.ChBMatSameB.Checked = True
        Me.ChBMatSameB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChBMatSameB.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ChBMatSameB.Location = New System.Drawing.Point(134, 20)
        Me.ChBMatSameB.Name = "ChBMatSameB"
        Me.ChBMatSameB.Size = New System.Drawing.Size(96, 22)
        Me.ChBMatSameB.TabIndex = 87
        Me.ChBMatSameB.Text = "相同材料"
        '
        'RaBFeBot
        '
        Me.RaBFeBot.Checked = True
        Me.RaBFeBot.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.RaBFeBot.Location = New System.Drawing.Point(136, 66)
        Me.RaBFeBot.Name = "RaBFeBot"
        Me.RaBFeBot.Size = New System.Drawing.Size(48, 18)
        Me.RaBFeBot.TabIndex = 86
        Me.RaBFeBot.TabStop = True
        Me.RaBFeBot.Text = "钢板"
        Me.RaBFeBot.Visible = False
        '
        'Label122
        '
        Me.Label122.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label122.Location = New System.Drawing.Point(160, 50)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(36, 16)
        Me.Label122.TabIndex = 84
        Me.Label122.Text = "材料"
        '
        'RaBAlBot
        '
        Me.RaBAlBot.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.RaBAlBot.Location = New System.Drawing.Point(184, 66)
        Me.RaBAlBot.Name = "RaBAlBot"
        Me.RaBAlBot.Size = New System.Drawing.Size(48, 18)
        Me.RaBAlBot.TabIndex = 85
        Me.RaBAlBot.Text = "铝板"
        Me.RaBAlBot.Visible = False
        '
        'Label76
        '
        Me.Label76.Location = New System.Drawing.Point(96, 68)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(36, 16)
        Me.Label76.TabIndex = 43
        Me.Label76.Text = "(mm)"
        '
        'Label77
        '
        Me.Label77.Location = New System.Drawing.Point(52, 68)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(36, 16)
        Me.Label77.TabIndex = 42
        Me.Label77.Text = "(mm)"
        '
        'Label78
        '
        Me.Label78.Location = New System.Drawing.Point(8, 52)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(36, 16)
        Me.Label78.TabIndex = 41
        Me.Label78.Text = "分段"
        '
        'Label79
        '
        Me.Label79.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label79.Location = New System.Drawing.Point(96, 52)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(36, 16)
        Me.Label79.TabIndex = 40
        Me.Label79.Text = "厚度"
        '
        'Label80
        '
        Me.Label80.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label80.Location = New System.Drawing.Point(52, 52)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(40, 16)
        Me.Label80.TabIndex = 39
        Me.Label80.Text = "高度"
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
        Me.Label43.Location = New System.Drawing.Point(488, 216)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(112, 16)
        Me.Label43.TabIndex = 53
        Me.Label43.Text = "仓顶壁厚(mm)"
        '
        'Txtdeltntop
        '
        Me.Txtdeltntop.Location = New System.Drawing.Point(616, 212)
        Me.Txtdeltntop.Name = "Txtdeltntop"
        Me.Txtdeltntop.Size = New System.Drawing.Size(88, 23)
        Me.Txtdeltntop.TabIndex = 52
        Me.Txtdeltntop.Text = ""
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(12, 16)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(112, 16)
        Me.Label35.TabIndex = 51
        Me.Label35.Text = "锥体半锥角(°)"
        '
        'TxtBotTheta
        '
        Me.TxtBotTheta.Location = New System.Drawing.Point(136, 12)
        Me.TxtBotTheta.Name = "TxtBotTheta"
        Me.TxtBotTheta.Size = New System.Drawing.Size(88, 23)
        Me.TxtBotTheta.TabIndex = 50
        Me.TxtBotTheta.Text = ""
        '
        'TxtCtop
        '
        Me.TxtCtop.Location = New System.Drawing.Point(616, 240)
        Me.TxtCtop.Name = "TxtCtop"
        Me.TxtCtop.Size = New System.Drawing.Size(88, 23)
        Me.TxtCtop.TabIndex = 62
        Me.TxtCtop.Text = ""
        '
        'Label73
        '
        Me.Label73.Location = New System.Drawing.Point(484, 244)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(124, 16)
        Me.Label73.TabIndex = 63
    End Sub

End Class
