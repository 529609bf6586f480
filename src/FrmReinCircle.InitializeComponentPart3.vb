Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Imports word = Microsoft.Office.Interop.Word
Partial Public Class FrmReinCircle
	Inherits System.Windows.Forms.Form

	
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmReinCircle))
		TabP4.Controls.Add(CobSteelStyle)
		TabP4.Controls.Add(CobSteelID)
		TabP4.Controls.Add(Label140)
		TabP4.Controls.Add(PictureBox6)
		TabP4.Controls.Add(PictureBox7)
		TabP4.Controls.Add(PictureBox8)
		TabP4.Controls.Add(ChBjiaogang)
		TabP4.Controls.Add(Label141)
		TabP4.Controls.Add(TxtJiaoL1)
		TabP4.Controls.Add(Label142)
		TabP4.Controls.Add(TxtJiaot1)
		TabP4.Controls.Add(TxtJiaoL2)
		TabP4.Controls.Add(Label143)
		TabP4.Controls.Add(Label144)
		TabP4.Controls.Add(TxtJiaot2)
		TabP4.Controls.Add(Label145)
		TabP4.Controls.Add(TxtLweldL1)
		TabP4.Controls.Add(Label146)
		TabP4.Controls.Add(TxtLweldt1)
		TabP4.Controls.Add(TxtLweldL2)
		TabP4.Controls.Add(Label147)
		TabP4.Controls.Add(Label148)
		TabP4.Controls.Add(TxtLweldt2)
		TabP4.Controls.Add(Label149)
		TabP4.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		TabP4.Location = New System.Drawing.Point(4, 23)
		TabP4.Name = "TabP4"
		TabP4.Size = New System.Drawing.Size(740, 585)
		TabP4.TabIndex = 1
		TabP4.Text = "锥体及仓顶"
		Button9.Cursor = System.Windows.Forms.Cursors.Hand
		Button9.Location = New System.Drawing.Point(144, 208)
		Button9.Name = "Button9"
		Button9.Size = New System.Drawing.Size(80, 28)
		Button9.TabIndex = 137
		Button9.Text = "检查尺寸"
		GpBoxPLname.Controls.Add(BtnPLname)
		GpBoxPLname.Controls.Add(Label137)
		GpBoxPLname.Controls.Add(CobPLname)
		GpBoxPLname.Location = New System.Drawing.Point(492, 164)
		GpBoxPLname.Name = "GpBoxPLname"
		GpBoxPLname.Size = New System.Drawing.Size(232, 44)
		GpBoxPLname.TabIndex = 135
		GpBoxPLname.TabStop = False
		BtnPLname.Location = New System.Drawing.Point(90, 10)
		BtnPLname.Name = "BtnPLname"
		BtnPLname.Size = New System.Drawing.Size(46, 28)
		BtnPLname.TabIndex = 75
		BtnPLname.Text = "查看"
		Label137.Location = New System.Drawing.Point(2, 18)
		Label137.Name = "Label137"
		Label137.Size = New System.Drawing.Size(96, 16)
		Label137.TabIndex = 49
		Label137.Text = "平顶型式选择"
		CobPLname.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		CobPLname.Items.AddRange(New Object(){"序号 3(1)", "序号 3(2)", "序号 4(1)", "序号 4(2)", "序号 10", "序号 11", "序号 12", "序号 13", "序号 14", "序号 15"})
		CobPLname.Location = New System.Drawing.Point(140, 12)
		CobPLname.Name = "CobPLname"
		CobPLname.Size = New System.Drawing.Size(84, 22)
		CobPLname.TabIndex = 74
		RaBPlate.Location = New System.Drawing.Point(636, 16)
		RaBPlate.Name = "RaBPlate"
		RaBPlate.Size = New System.Drawing.Size(52, 24)
		RaBPlate.TabIndex = 134
		RaBPlate.Text = "平顶"
		GpBoxArc.Controls.Add(Label136)
		GpBoxArc.Controls.Add(TxtRn)
		GpBoxArc.Location = New System.Drawing.Point(492, 120)
		GpBoxArc.Name = "GpBoxArc"
		GpBoxArc.Size = New System.Drawing.Size(232, 40)
		GpBoxArc.TabIndex = 133
		GpBoxArc.TabStop = False
		Label136.Location = New System.Drawing.Point(4, 16)
		Label136.Name = "Label136"
		Label136.Size = New System.Drawing.Size(112, 16)
		Label136.TabIndex = 49
		Label136.Text = "拱顶半径(mm)"
		TxtRn.Location = New System.Drawing.Point(132, 12)
		TxtRn.Name = "TxtRn"
		TxtRn.Size = New System.Drawing.Size(88, 23)
		TxtRn.TabIndex = 48
		TxtRn.Text = ""
		GpBoxCone.Controls.Add(BtnConeName)
		GpBoxCone.Controls.Add(Label138)
		GpBoxCone.Controls.Add(CobConeName)
		GpBoxCone.Controls.Add(Label7)
		GpBoxCone.Controls.Add(TxtTopTheta)
		GpBoxCone.Location = New System.Drawing.Point(492, 44)
		GpBoxCone.Name = "GpBoxCone"
		GpBoxCone.Size = New System.Drawing.Size(232, 76)
		GpBoxCone.TabIndex = 132
		GpBoxCone.TabStop = False
		BtnConeName.Location = New System.Drawing.Point(95, 44)
		BtnConeName.Name = "BtnConeName"
		BtnConeName.Size = New System.Drawing.Size(46, 28)
		BtnConeName.TabIndex = 78
		BtnConeName.Text = "查看"
		Label138.Location = New System.Drawing.Point(7, 52)
		Label138.Name = "Label138"
		Label138.Size = New System.Drawing.Size(96, 16)
		Label138.TabIndex = 76
		Label138.Text = "锥顶型式选择"
		CobConeName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		CobConeName.Items.AddRange(New Object(){"a型", "b型", "c型"})
		CobConeName.Location = New System.Drawing.Point(144, 44)
		CobConeName.Name = "CobConeName"
		CobConeName.Size = New System.Drawing.Size(78, 22)
		CobConeName.TabIndex = 77
		Label7.Location = New System.Drawing.Point(4, 16)
		Label7.Name = "Label7"
		Label7.Size = New System.Drawing.Size(140, 16)
		Label7.TabIndex = 49
		Label7.Text = "锥顶母线升角β(°)"
		TxtTopTheta.Location = New System.Drawing.Point(144, 12)
		TxtTopTheta.Name = "TxtTopTheta"
		TxtTopTheta.Size = New System.Drawing.Size(72, 23)
		TxtTopTheta.TabIndex = 48
		TxtTopTheta.Text = ""
		RaBArc.Location = New System.Drawing.Point(568, 16)
		RaBArc.Name = "RaBArc"
		RaBArc.Size = New System.Drawing.Size(52, 24)
		RaBArc.TabIndex = 131
		RaBArc.Text = "拱顶"
		RaBCone.Checked = True
		RaBCone.Location = New System.Drawing.Point(500, 16)
		RaBCone.Name = "RaBCone"
		RaBCone.Size = New System.Drawing.Size(52, 24)
		RaBCone.TabIndex = 130
		RaBCone.TabStop = True
		RaBCone.Text = "锥顶"
		Label135.Location = New System.Drawing.Point(492, 384)
		Label135.Name = "Label135"
		Label135.Size = New System.Drawing.Size(100, 16)
		Label135.TabIndex = 128
		Label135.Text = "包边角钢选择:"
		CobLsteel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		CobLsteel.Items.AddRange(New Object(){"Q235B", "5052(LF2)"})
		CobLsteel.Location = New System.Drawing.Point(596, 380)
		CobLsteel.Name = "CobLsteel"
		CobLsteel.Size = New System.Drawing.Size(120, 22)
		CobLsteel.TabIndex = 124
		PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
		PictureBox3.Location = New System.Drawing.Point(20, 76)
		PictureBox3.Name = "PictureBox3"
		PictureBox3.Size = New System.Drawing.Size(208, 164)
		PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		PictureBox3.TabIndex = 123
		PictureBox3.TabStop = False
		GroupBox11.Controls.Add(Label82)
		GroupBox11.Controls.Add(TxtRoutop)
		GroupBox11.Controls.Add(Label83)
		GroupBox11.Controls.Add(TxtSigtopA)
		GroupBox11.Controls.Add(Label84)
		GroupBox11.Controls.Add(TxtEtop)
		GroupBox11.Controls.Add(Label85)
		GroupBox11.Controls.Add(CobMattop)
		GroupBox11.Location = New System.Drawing.Point(492, 412)
		GroupBox11.Name = "GroupBox11"
		GroupBox11.Size = New System.Drawing.Size(228, 128)
		GroupBox11.TabIndex = 119
		GroupBox11.TabStop = False
		GroupBox11.Text = "仓顶材料数据"
		Label82.Location = New System.Drawing.Point(8, 104)
		Label82.Name = "Label82"
		Label82.Size = New System.Drawing.Size(108, 16)
		Label82.TabIndex = 48
		Label82.Text = "密度(Kg/m3)"
		TxtRoutop.Location = New System.Drawing.Point(124, 100)
		TxtRoutop.Name = "TxtRoutop"
		TxtRoutop.Size = New System.Drawing.Size(88, 23)
		TxtRoutop.TabIndex = 47
		TxtRoutop.Text = ""
		Label83.Location = New System.Drawing.Point(8, 76)
		Label83.Name = "Label83"
		Label83.Size = New System.Drawing.Size(108, 16)
		Label83.TabIndex = 44
		Label83.Text = "许用应力(MPa)"
		TxtSigtopA.Location = New System.Drawing.Point(124, 72)
		TxtSigtopA.Name = "TxtSigtopA"
		TxtSigtopA.Size = New System.Drawing.Size(88, 23)
		TxtSigtopA.TabIndex = 43
		TxtSigtopA.Text = ""
		Label84.Location = New System.Drawing.Point(8, 48)
		Label84.Name = "Label84"
		Label84.Size = New System.Drawing.Size(108, 16)
		Label84.TabIndex = 42
		Label84.Text = "弹性模量(MPa)"
		TxtEtop.Location = New System.Drawing.Point(124, 44)
		TxtEtop.Name = "TxtEtop"
		TxtEtop.Size = New System.Drawing.Size(88, 23)
		TxtEtop.TabIndex = 41
		TxtEtop.Text = ""
		Label85.Location = New System.Drawing.Point(8, 20)
		Label85.Name = "Label85"
		Label85.Size = New System.Drawing.Size(88, 16)
		Label85.TabIndex = 35
		Label85.Text = "选择材料"
		CobMattop.Items.AddRange(New Object(){"Q235B", "5052(LF2)"})
		CobMattop.Location = New System.Drawing.Point(124, 16)
		CobMattop.Name = "CobMattop"
		CobMattop.Size = New System.Drawing.Size(92, 22)
		CobMattop.TabIndex = 34
		Label68.Location = New System.Drawing.Point(20, 44)
		Label68.Name = "Label68"
		Label68.Size = New System.Drawing.Size(124, 16)
		Label68.TabIndex = 118
		Label68.Text = "锥体腐蚀余量(mm)"
		TxtCBot.Location = New System.Drawing.Point(144, 40)
		TxtCBot.Name = "TxtCBot"
		TxtCBot.Size = New System.Drawing.Size(88, 23)
		TxtCBot.TabIndex = 115
		TxtCBot.Text = ""
		GroupBox10.Controls.Add(Label69)
		GroupBox10.Controls.Add(TxtRouBot)
		GroupBox10.Controls.Add(Label70)
		GroupBox10.Controls.Add(TxtSigBotA)
		GroupBox10.Controls.Add(Label71)
		GroupBox10.Controls.Add(TxtEbot)
		GroupBox10.Controls.Add(Label72)
		GroupBox10.Controls.Add(CobMatBot)
		GroupBox10.Location = New System.Drawing.Point(8, 68)
		GroupBox10.Name = "GroupBox10"
		GroupBox10.Size = New System.Drawing.Size(224, 136)
		GroupBox10.TabIndex = 114
		GroupBox10.TabStop = False
		GroupBox10.Text = "锥体材料数据"
		Label69.Location = New System.Drawing.Point(8, 108)
		Label69.Name = "Label69"
		Label69.Size = New System.Drawing.Size(108, 16)
		Label69.TabIndex = 48
		Label69.Text = "密度(Kg/m3)"
		TxtRouBot.Location = New System.Drawing.Point(124, 104)
		TxtRouBot.Name = "TxtRouBot"
		TxtRouBot.Size = New System.Drawing.Size(88, 23)
		TxtRouBot.TabIndex = 47
		TxtRouBot.Text = ""
		Label70.Location = New System.Drawing.Point(8, 80)
		Label70.Name = "Label70"
		Label70.Size = New System.Drawing.Size(108, 16)
		Label70.TabIndex = 44
		Label70.Text = "许用应力(MPa)"
		TxtSigBotA.Location = New System.Drawing.Point(124, 76)
		TxtSigBotA.Name = "TxtSigBotA"
		TxtSigBotA.Size = New System.Drawing.Size(88, 23)
		TxtSigBotA.TabIndex = 43
		TxtSigBotA.Text = ""
		Label71.Location = New System.Drawing.Point(8, 52)
		Label71.Name = "Label71"
		Label71.Size = New System.Drawing.Size(108, 16)
		Label71.TabIndex = 42
		Label71.Text = "弹性模量(MPa)"
		TxtEbot.Location = New System.Drawing.Point(124, 48)
		TxtEbot.Name = "TxtEbot"
		TxtEbot.Size = New System.Drawing.Size(88, 23)
		TxtEbot.TabIndex = 41
		TxtEbot.Text = ""
		Label72.Location = New System.Drawing.Point(8, 24)
		Label72.Name = "Label72"
		Label72.Size = New System.Drawing.Size(88, 16)
		Label72.TabIndex = 35
		Label72.Text = "选择材料"
		CobMatBot.Items.AddRange(New Object(){"Q235B", "5052(LF2)"})
		CobMatBot.Location = New System.Drawing.Point(124, 20)
		CobMatBot.Name = "CobMatBot"
		CobMatBot.Size = New System.Drawing.Size(92, 22)
		CobMatBot.TabIndex = 34
		GroupBox9.Controls.Add(PanelMatBot)
		GroupBox9.Controls.Add(ChBMatSameB)
		GroupBox9.Controls.Add(RaBFeBot)
		GroupBox9.Controls.Add(Label122)
		GroupBox9.Controls.Add(RaBAlBot)
		GroupBox9.Controls.Add(Label76)
		GroupBox9.Controls.Add(Label77)
		GroupBox9.Controls.Add(Label78)
		GroupBox9.Controls.Add(Label79)
		GroupBox9.Controls.Add(Label80)
		GroupBox9.Controls.Add(Label81)
		GroupBox9.Controls.Add(TxtNbot)
		GroupBox9.Controls.Add(Panel3)
		GroupBox9.Controls.Add(RichDeltnBot)
		GroupBox9.Controls.Add(RichHbot)
		GroupBox9.Location = New System.Drawing.Point(236, 8)
		GroupBox9.Name = "GroupBox9"
		GroupBox9.Size = New System.Drawing.Size(240, 300)
		GroupBox9.TabIndex = 113
		GroupBox9.TabStop = False
		GroupBox9.Text = "锥体分段数据"
		PanelMatBot.Controls.Add(CobBotMat1)
		PanelMatBot.Controls.Add(CobBotMat2)
		PanelMatBot.Controls.Add(CobBotMat3)
		PanelMatBot.Controls.Add(CobBotMat4)
		PanelMatBot.Controls.Add(CobBotMat5)
		PanelMatBot.Controls.Add(CobBotMat6)
		PanelMatBot.Controls.Add(CobBotMat7)
		PanelMatBot.Controls.Add(CobBotMat8)
		PanelMatBot.Controls.Add(CobBotMat9)
		PanelMatBot.Controls.Add(CobBotMat10)
		PanelMatBot.Location = New System.Drawing.Point(128, 84)
		PanelMatBot.Name = "PanelMatBot"
		PanelMatBot.Size = New System.Drawing.Size(98, 202)
		PanelMatBot.TabIndex = 88
		CobBotMat1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		CobBotMat1.Location = New System.Drawing.Point(4, 4)
		CobBotMat1.Name = "CobBotMat1"
		CobBotMat1.Size = New System.Drawing.Size(88, 20)
		CobBotMat1.TabIndex = 46
		CobBotMat2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		CobBotMat2.Location = New System.Drawing.Point(4, 22)
		CobBotMat2.Name = "CobBotMat2"
		CobBotMat2.Size = New System.Drawing.Size(88, 20)
		CobBotMat2.TabIndex = 45
		CobBotMat2.Visible = False
		CobBotMat3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		CobBotMat3.Location = New System.Drawing.Point(4, 40)
		CobBotMat3.Name = "CobBotMat3"
		CobBotMat3.Size = New System.Drawing.Size(88, 20)
		CobBotMat3.TabIndex = 47
		CobBotMat3.Visible = False
		CobBotMat4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		CobBotMat4.Location = New System.Drawing.Point(4, 58)
		CobBotMat4.Name = "CobBotMat4"
		CobBotMat4.Size = New System.Drawing.Size(88, 20)
		CobBotMat4.TabIndex = 49
		CobBotMat4.Visible = False
		CobBotMat5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		CobBotMat5.Location = New System.Drawing.Point(4, 76)
		CobBotMat5.Name = "CobBotMat5"
		CobBotMat5.Size = New System.Drawing.Size(88, 20)
		CobBotMat5.TabIndex = 48
		CobBotMat5.Visible = False
		CobBotMat6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		CobBotMat6.Location = New System.Drawing.Point(4, 96)
		CobBotMat6.Name = "CobBotMat6"
		CobBotMat6.Size = New System.Drawing.Size(88, 20)
		CobBotMat6.TabIndex = 41
		CobBotMat6.Visible = False
		CobBotMat7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		CobBotMat7.Location = New System.Drawing.Point(4, 112)
		CobBotMat7.Name = "CobBotMat7"
		CobBotMat7.Size = New System.Drawing.Size(88, 20)
		CobBotMat7.TabIndex = 40
		CobBotMat7.Visible = False
		CobBotMat8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		CobBotMat8.Location = New System.Drawing.Point(4, 130)
		CobBotMat8.Name = "CobBotMat8"
		CobBotMat8.Size = New System.Drawing.Size(88, 20)
		CobBotMat8.TabIndex = 42
		CobBotMat8.Visible = False
		CobBotMat9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		CobBotMat9.Location = New System.Drawing.Point(4, 148)
		CobBotMat9.Name = "CobBotMat9"
		CobBotMat9.Size = New System.Drawing.Size(88, 20)
		CobBotMat9.TabIndex = 44
		CobBotMat9.Visible = False
		CobBotMat10.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		CobBotMat10.Location = New System.Drawing.Point(4, 166)
		CobBotMat10.Name = "CobBotMat10"
		CobBotMat10.Size = New System.Drawing.Size(88, 20)
		CobBotMat10.TabIndex = 43
		CobBotMat10.Visible = False
		ChBMatSameB.Checked = True
		ChBMatSameB.CheckState = System.Windows.Forms.CheckState.Checked
		ChBMatSameB.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		ChBMatSameB.Location = New System.Drawing.Point(134, 20)
		ChBMatSameB.Name = "ChBMatSameB"
		ChBMatSameB.Size = New System.Drawing.Size(96, 22)
		ChBMatSameB.TabIndex = 87
		ChBMatSameB.Text = "相同材料"
		RaBFeBot.Checked = True
		RaBFeBot.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		RaBFeBot.Location = New System.Drawing.Point(136, 66)
		RaBFeBot.Name = "RaBFeBot"
		RaBFeBot.Size = New System.Drawing.Size(48, 18)
		RaBFeBot.TabIndex = 86
		RaBFeBot.TabStop = True
		RaBFeBot.Text = "钢板"
		RaBFeBot.Visible = False
		Label122.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Label122.Location = New System.Drawing.Point(160, 50)
		Label122.Name = "Label122"
		Label122.Size = New System.Drawing.Size(36, 16)
		Label122.TabIndex = 84
		Label122.Text = "材料"
		RaBAlBot.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		RaBAlBot.Location = New System.Drawing.Point(184, 66)
		RaBAlBot.Name = "RaBAlBot"
		RaBAlBot.Size = New System.Drawing.Size(48, 18)
		RaBAlBot.TabIndex = 85
		RaBAlBot.Text = "铝板"
		RaBAlBot.Visible = False
		Label76.Location = New System.Drawing.Point(96, 68)
		Label76.Name = "Label76"
		Label76.Size = New System.Drawing.Size(36, 16)
		Label76.TabIndex = 43
		Label76.Text = "(mm)"
		Label77.Location = New System.Drawing.Point(52, 68)
		Label77.Name = "Label77"
		Label77.Size = New System.Drawing.Size(36, 16)
		Label77.TabIndex = 42
		Label77.Text = "(mm)"
		Label78.Location = New System.Drawing.Point(8, 52)
		Label78.Name = "Label78"
		Label78.Size = New System.Drawing.Size(36, 16)
		Label78.TabIndex = 41
		Label78.Text = "分段"
		Label79.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Label79.Location = New System.Drawing.Point(96, 52)
		Label79.Name = "Label79"
		Label79.Size = New System.Drawing.Size(36, 16)
		Label79.TabIndex = 40
		Label79.Text = "厚度"
		Label80.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Label80.Location = New System.Drawing.Point(52, 52)
		Label80.Name = "Label80"
		Label80.Size = New System.Drawing.Size(40, 16)
		Label80.TabIndex = 39
		Label80.Text = "高度"
		Label81.Location = New System.Drawing.Point(12, 24)
		Label81.Name = "Label81"
		Label81.Size = New System.Drawing.Size(56, 16)
		Label81.TabIndex = 32
		Label81.Text = "分段数"
		TxtNbot.Location = New System.Drawing.Point(68, 20)
		TxtNbot.Name = "TxtNbot"
		TxtNbot.Size = New System.Drawing.Size(56, 23)
		TxtNbot.TabIndex = 31
		TxtNbot.Text = ""
		Panel3.Controls.Add(Lab21)
		Panel3.Controls.Add(Lab22)
		Panel3.Controls.Add(Lab23)
		Panel3.Controls.Add(Lab24)
		Panel3.Controls.Add(Lab25)
		Panel3.Controls.Add(Lab26)
		Panel3.Controls.Add(Lab27)
		Panel3.Controls.Add(Lab28)
		Panel3.Controls.Add(Lab29)
		Panel3.Controls.Add(Lab30)
		Panel3.Location = New System.Drawing.Point(12, 84)
		Panel3.Name = "Panel3"
		Panel3.Size = New System.Drawing.Size(28, 208)
		Panel3.TabIndex = 30
		Lab21.Location = New System.Drawing.Point(8, 8)
		Lab21.Name = "Lab21"
		Lab21.Size = New System.Drawing.Size(20, 16)
		Lab21.TabIndex = 25
		Lab21.Text = "1"
		Lab21.Visible = False
		Lab22.Location = New System.Drawing.Point(8, 28)
		Lab22.Name = "Lab22"
		Lab22.Size = New System.Drawing.Size(20, 16)
		Lab22.TabIndex = 26
		Lab22.Text = "2"
		Lab22.Visible = False
		Lab23.Location = New System.Drawing.Point(8, 44)
		Lab23.Name = "Lab23"
		Lab23.Size = New System.Drawing.Size(20, 16)
		Lab23.TabIndex = 27
		Lab23.Text = "3"
		Lab23.Visible = False
		Lab24.Location = New System.Drawing.Point(8, 64)
		Lab24.Name = "Lab24"
		Lab24.Size = New System.Drawing.Size(20, 16)
		Lab24.TabIndex = 28
		Lab24.Text = "4"
		Lab24.Visible = False
		Lab25.Location = New System.Drawing.Point(8, 80)
		Lab25.Name = "Lab25"
		Lab25.Size = New System.Drawing.Size(20, 16)
		Lab25.TabIndex = 29
		Lab25.Text = "5"
		Lab25.Visible = False
		Lab26.Location = New System.Drawing.Point(8, 100)
		Lab26.Name = "Lab26"
		Lab26.Size = New System.Drawing.Size(20, 16)
		Lab26.TabIndex = 30
		Lab26.Text = "6"
		Lab26.Visible = False
		Lab27.Location = New System.Drawing.Point(8, 116)
		Lab27.Name = "Lab27"
		Lab27.Size = New System.Drawing.Size(20, 16)
		Lab27.TabIndex = 31
		Lab27.Text = "7"
		Lab27.Visible = False
		Lab28.Location = New System.Drawing.Point(8, 136)
		Lab28.Name = "Lab28"
		Lab28.Size = New System.Drawing.Size(20, 16)
		Lab28.TabIndex = 32
		Lab28.Text = "8"
		Lab28.Visible = False
		Lab29.Location = New System.Drawing.Point(8, 152)
		Lab29.Name = "Lab29"
		Lab29.Size = New System.Drawing.Size(20, 16)
		Lab29.TabIndex = 33
		Lab29.Text = "9"
		Lab29.Visible = False
		Lab30.Location = New System.Drawing.Point(8, 172)
		Lab30.Name = "Lab30"
		Lab30.Size = New System.Drawing.Size(20, 16)
		Lab30.TabIndex = 34
		Lab30.Text = "10"
		Lab30.Visible = False
		RichDeltnBot.Location = New System.Drawing.Point(100, 88)
		RichDeltnBot.Name = "RichDeltnBot"
		RichDeltnBot.Size = New System.Drawing.Size(24, 204)
		RichDeltnBot.TabIndex = 28
		RichDeltnBot.Text = ""
		RichHbot.Location = New System.Drawing.Point(44, 88)
		RichHbot.Name = "RichHbot"
		RichHbot.Size = New System.Drawing.Size(48, 204)
		RichHbot.TabIndex = 26
		RichHbot.Text = ""
		Label43.Location = New System.Drawing.Point(496, 216)
		Label43.Name = "Label43"
		Label43.Size = New System.Drawing.Size(112, 16)
		Label43.TabIndex = 112
		Label43.Text = "仓顶壁厚(mm)"
		Txtdeltntop.Location = New System.Drawing.Point(624, 212)
		Txtdeltntop.Name = "Txtdeltntop"
		Txtdeltntop.Size = New System.Drawing.Size(88, 23)
		Txtdeltntop.TabIndex = 111
		Txtdeltntop.Text = ""
		Label35.Location = New System.Drawing.Point(20, 16)
		Label35.Name = "Label35"
		Label35.Size = New System.Drawing.Size(112, 16)
		Label35.TabIndex = 110
		Label35.Text = "锥体半锥角(°)"
		TxtBotTheta.Location = New System.Drawing.Point(144, 12)
		TxtBotTheta.Name = "TxtBotTheta"
		TxtBotTheta.Size = New System.Drawing.Size(88, 23)
		TxtBotTheta.TabIndex = 109
		TxtBotTheta.Text = ""
		TxtCtop.Location = New System.Drawing.Point(624, 240)
		TxtCtop.Name = "TxtCtop"
		TxtCtop.Size = New System.Drawing.Size(88, 23)
		TxtCtop.TabIndex = 116
		TxtCtop.Text = ""
		Label73.Location = New System.Drawing.Point(492, 244)
		Label73.Name = "Label73"
		Label73.Size = New System.Drawing.Size(124, 16)
		Label73.TabIndex = 117
		Label73.Text = "仓顶腐蚀余量(mm)"
		Label74.Location = New System.Drawing.Point(496, 300)
		Label74.Name = "Label74"
		Label74.Size = New System.Drawing.Size(112, 16)
		Label74.TabIndex = 108
		Label74.Text = "仓顶加强筋数量"
		TxtNbeam.Location = New System.Drawing.Point(624, 296)
		TxtNbeam.Name = "TxtNbeam"
		TxtNbeam.Size = New System.Drawing.Size(88, 23)
		TxtNbeam.TabIndex = 105
		TxtNbeam.Text = ""
		Label75.Location = New System.Drawing.Point(492, 356)
		Label75.Name = "Label75"
		Label75.Size = New System.Drawing.Size(128, 16)
		Label75.TabIndex = 107
		Label75.Text = "加筋截面模数(mm3)"
		TxtWbeam.Location = New System.Drawing.Point(624, 352)
		TxtWbeam.Name = "TxtWbeam"
		TxtWbeam.Size = New System.Drawing.Size(88, 23)
		TxtWbeam.TabIndex = 106
		TxtWbeam.Text = ""
		Label139.Location = New System.Drawing.Point(496, 272)
		Label139.Name = "Label139"
		Label139.Size = New System.Drawing.Size(108, 16)
		Label139.TabIndex = 127
		Label139.Text = "仓顶加筋选择:"
		CobSteelStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		CobSteelStyle.Items.AddRange(New Object(){"扁钢", "槽钢", "工字钢", "输入截面模数", "自支承顶"})
		CobSteelStyle.Location = New System.Drawing.Point(624, 268)
		CobSteelStyle.Name = "CobSteelStyle"
		CobSteelStyle.Size = New System.Drawing.Size(92, 22)
		CobSteelStyle.TabIndex = 126
		CobSteelID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		CobSteelID.Location = New System.Drawing.Point(624, 324)
		CobSteelID.Name = "CobSteelID"
		CobSteelID.Size = New System.Drawing.Size(92, 22)
		CobSteelID.TabIndex = 125
		Label140.Location = New System.Drawing.Point(496, 328)
		Label140.Name = "Label140"
		Label140.Size = New System.Drawing.Size(108, 16)
		Label140.TabIndex = 129
		Label140.Text = "型钢选择:"
		PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
		PictureBox6.Location = New System.Drawing.Point(304, 360)
		PictureBox6.Name = "PictureBox6"
		PictureBox6.Size = New System.Drawing.Size(132, 104)
		PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
	End Sub
End Class
