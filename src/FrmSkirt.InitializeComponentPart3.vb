Partial Public Class FrmSkirt
    Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmSkirt))
        '
        'RichMainHeat
        '
        Me.RichMainHeat.Size = New System.Drawing.Size(50, 204)
        Me.RichMainHeat.TabIndex = 15
        Me.RichMainHeat.Text = ""
        '
        'Label57
        '
        Me.Label57.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label57.Location = New System.Drawing.Point(362, 48)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(56, 16)
        Me.Label57.TabIndex = 37
        Me.Label57.Text = "保温材料"
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(370, 64)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(36, 16)
        Me.Label58.TabIndex = 38
        Me.Label58.Text = "(Kg)"
        '
        'Label59
        '
        Me.Label59.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label59.Location = New System.Drawing.Point(422, 48)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(56, 16)
        Me.Label59.TabIndex = 37
        Me.Label59.Text = "内件质量"
        '
        'RichMainInM
        '
        Me.RichMainInM.Enabled = False
        Me.RichMainInM.Location = New System.Drawing.Point(422, 84)
        Me.RichMainInM.Name = "RichMainInM"
        Me.RichMainInM.Size = New System.Drawing.Size(50, 204)
        Me.RichMainInM.TabIndex = 16
        Me.RichMainInM.Text = ""
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(430, 64)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(36, 16)
        Me.Label60.TabIndex = 38
        Me.Label60.Text = "(Kg)"
        '
        'Label120
        '
        Me.Label120.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label120.Location = New System.Drawing.Point(160, 48)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(36, 16)
        Me.Label120.TabIndex = 29
        Me.Label120.Text = "材料"
        '
        'RaBAl
        '
        Me.RaBAl.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.RaBAl.Location = New System.Drawing.Point(184, 64)
        Me.RaBAl.Name = "RaBAl"
        Me.RaBAl.Size = New System.Drawing.Size(48, 18)
        Me.RaBAl.TabIndex = 50
        Me.RaBAl.Text = "铝板"
        Me.RaBAl.Visible = False
        '
        'TabP3
        '
        Me.TabP3.Controls.Add(Me.RaBdajie)
        Me.TabP3.Controls.Add(Me.RaBduijie)
        Me.TabP3.Controls.Add(Me.ChkBoxRtube)
        Me.TabP3.Controls.Add(Me.GpBoxRTube)
        Me.TabP3.Controls.Add(Me.Label67)
        Me.TabP3.Controls.Add(Me.TxtAngleSkirt)
        Me.TabP3.Controls.Add(Me.Label6)
        Me.TabP3.Controls.Add(Me.TxtCskirt)
        Me.TabP3.Controls.Add(Me.GroupBox6)
        Me.TabP3.Controls.Add(Me.GroupBox3)
        Me.TabP3.Controls.Add(Me.Label150)
        Me.TabP3.Location = New System.Drawing.Point(4, 21)
        Me.TabP3.Name = "TabP3"
        Me.TabP3.Size = New System.Drawing.Size(740, 587)
        Me.TabP3.TabIndex = 4
        Me.TabP3.Text = "裙座参数"
        '
        'RaBdajie
        '
        Me.RaBdajie.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.RaBdajie.Location = New System.Drawing.Point(236, 384)
        Me.RaBdajie.Name = "RaBdajie"
        Me.RaBdajie.Size = New System.Drawing.Size(52, 24)
        Me.RaBdajie.TabIndex = 85
        Me.RaBdajie.Text = "搭接"
        '
        'RaBduijie
        '
        Me.RaBduijie.Checked = True
        Me.RaBduijie.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.RaBduijie.Location = New System.Drawing.Point(176, 384)
        Me.RaBduijie.Name = "RaBduijie"
        Me.RaBduijie.Size = New System.Drawing.Size(56, 24)
        Me.RaBduijie.TabIndex = 84
        Me.RaBduijie.TabStop = True
        Me.RaBduijie.Text = "对接"
        '
        'ChkBoxRtube
        '
        Me.ChkBoxRtube.Checked = True
        Me.ChkBoxRtube.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxRtube.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ChkBoxRtube.Location = New System.Drawing.Point(364, 332)
        Me.ChkBoxRtube.Name = "ChkBoxRtube"
        Me.ChkBoxRtube.Size = New System.Drawing.Size(112, 22)
        Me.ChkBoxRtube.TabIndex = 83
        Me.ChkBoxRtube.Text = "裙座有加强管"
        '
        'GpBoxRTube
        '
        Me.GpBoxRTube.Controls.Add(Me.PictureBox2)
        Me.GpBoxRTube.Controls.Add(Me.Label32)
        Me.GpBoxRTube.Controls.Add(Me.TxtHskirthh)
        Me.GpBoxRTube.Controls.Add(Me.TxtSlm1)
        Me.GpBoxRTube.Controls.Add(Me.Label42)
        Me.GpBoxRTube.Controls.Add(Me.TxtSbm1)
        Me.GpBoxRTube.Controls.Add(Me.Label86)
        Me.GpBoxRTube.Controls.Add(Me.TxtSdeltm1)
        Me.GpBoxRTube.Controls.Add(Me.Label87)
        Me.GpBoxRTube.Controls.Add(Me.TxtSdeltm2)
        Me.GpBoxRTube.Controls.Add(Me.TxtSbm2)
        Me.GpBoxRTube.Controls.Add(Me.Label88)
        Me.GpBoxRTube.Controls.Add(Me.Label89)
        Me.GpBoxRTube.Controls.Add(Me.TxtSlm2)
        Me.GpBoxRTube.Controls.Add(Me.Label90)
        Me.GpBoxRTube.Location = New System.Drawing.Point(488, 12)
        Me.GpBoxRTube.Name = "GpBoxRTube"
        Me.GpBoxRTube.Size = New System.Drawing.Size(244, 556)
        Me.GpBoxRTube.TabIndex = 52
        Me.GpBoxRTube.TabStop = False
        Me.GpBoxRTube.Text = "裙座开孔加强管数据"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(8, 220)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(228, 328)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 54
        Me.PictureBox2.TabStop = False
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(8, 24)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(124, 16)
        Me.Label32.TabIndex = 51
        Me.Label32.Text = "开孔中心高度(mm)"
        '
        'TxtHskirthh
        '
        Me.TxtHskirthh.Location = New System.Drawing.Point(148, 20)
        Me.TxtHskirthh.Name = "TxtHskirthh"
        Me.TxtHskirthh.Size = New System.Drawing.Size(88, 23)
        Me.TxtHskirthh.TabIndex = 50
        Me.TxtHskirthh.Text = ""
        '
        'TxtSlm1
        '
        Me.TxtSlm1.Location = New System.Drawing.Point(148, 48)
        Me.TxtSlm1.Name = "TxtSlm1"
        Me.TxtSlm1.Size = New System.Drawing.Size(88, 23)
        Me.TxtSlm1.TabIndex = 50
        Me.TxtSlm1.Text = ""
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(4, 52)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(124, 16)
        Me.Label42.TabIndex = 51
        Me.Label42.Text = "1 加强管长lm(mm)"
        '
        'TxtSbm1
        '
        Me.TxtSbm1.Location = New System.Drawing.Point(148, 76)
        Me.TxtSbm1.Name = "TxtSbm1"
        Me.TxtSbm1.Size = New System.Drawing.Size(88, 23)
        Me.TxtSbm1.TabIndex = 50
        Me.TxtSbm1.Text = ""
        '
        'Label86
        '
        Me.Label86.Location = New System.Drawing.Point(4, 80)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(136, 16)
        Me.Label86.TabIndex = 51
        Me.Label86.Text = "1 加强管内径bm(mm)"
        '
        'TxtSdeltm1
        '
        Me.TxtSdeltm1.Location = New System.Drawing.Point(148, 104)
        Me.TxtSdeltm1.Name = "TxtSdeltm1"
        Me.TxtSdeltm1.Size = New System.Drawing.Size(88, 23)
        Me.TxtSdeltm1.TabIndex = 50
        Me.TxtSdeltm1.Text = ""
        '
        'Label87
        '
        Me.Label87.Location = New System.Drawing.Point(4, 108)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(144, 16)
        Me.Label87.TabIndex = 51
        Me.Label87.Text = "1 加强管壁厚δm(mm)"
        '
        'TxtSdeltm2
        '
        Me.TxtSdeltm2.Location = New System.Drawing.Point(148, 192)
        Me.TxtSdeltm2.Name = "TxtSdeltm2"
        Me.TxtSdeltm2.Size = New System.Drawing.Size(88, 23)
        Me.TxtSdeltm2.TabIndex = 50
        Me.TxtSdeltm2.Text = ""
        '
        'TxtSbm2
        '
        Me.TxtSbm2.Location = New System.Drawing.Point(148, 164)
        Me.TxtSbm2.Name = "TxtSbm2"
        Me.TxtSbm2.Size = New System.Drawing.Size(88, 23)
        Me.TxtSbm2.TabIndex = 50
        Me.TxtSbm2.Text = ""
        '
        'Label88
        '
        Me.Label88.Location = New System.Drawing.Point(4, 168)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(136, 16)
        Me.Label88.TabIndex = 51
        Me.Label88.Text = "2 加强管内径bm(mm)"
        '
        'Label89
        '
        Me.Label89.Location = New System.Drawing.Point(4, 196)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(144, 16)
        Me.Label89.TabIndex = 51
        Me.Label89.Text = "2 加强管壁厚δm(mm)"
        '
        'TxtSlm2
        '
        Me.TxtSlm2.Location = New System.Drawing.Point(148, 136)
        Me.TxtSlm2.Name = "TxtSlm2"
        Me.TxtSlm2.Size = New System.Drawing.Size(88, 23)
        Me.TxtSlm2.TabIndex = 50
        Me.TxtSlm2.Text = ""
        '
        'Label90
        '
        Me.Label90.Location = New System.Drawing.Point(4, 140)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(124, 16)
        Me.Label90.TabIndex = 51
        Me.Label90.Text = "2 加强管长lm(mm)"
        '
        'Label67
        '
        Me.Label67.Location = New System.Drawing.Point(16, 360)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(124, 16)
        Me.Label67.TabIndex = 51
        Me.Label67.Text = "裙座半锥角(°)"
        '
        'TxtAngleSkirt
        '
        Me.TxtAngleSkirt.Location = New System.Drawing.Point(144, 356)
        Me.TxtAngleSkirt.Name = "TxtAngleSkirt"
        Me.TxtAngleSkirt.Size = New System.Drawing.Size(88, 23)
        Me.TxtAngleSkirt.TabIndex = 50
        Me.TxtAngleSkirt.Text = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(16, 332)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(124, 16)
        Me.Label6.TabIndex = 49
        Me.Label6.Text = "裙座腐蚀余量(mm)"
        '
        'TxtCskirt
        '
        Me.TxtCskirt.Location = New System.Drawing.Point(144, 328)
        Me.TxtCskirt.Name = "TxtCskirt"
        Me.TxtCskirt.Size = New System.Drawing.Size(88, 23)
        Me.TxtCskirt.TabIndex = 48
        Me.TxtCskirt.Text = ""
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label49)
        Me.GroupBox6.Controls.Add(Me.TxtRouSkirt)
        Me.GroupBox6.Controls.Add(Me.Label44)
        Me.GroupBox6.Controls.Add(Me.TxtSigSkirtA)
        Me.GroupBox6.Controls.Add(Me.Label45)
        Me.GroupBox6.Controls.Add(Me.TxtEskirt)
        Me.GroupBox6.Controls.Add(Me.Label46)
        Me.GroupBox6.Controls.Add(Me.CobMatSkirt)
        Me.GroupBox6.Location = New System.Drawing.Point(16, 416)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(220, 136)
        Me.GroupBox6.TabIndex = 44
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "裙座材料数据"
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(8, 108)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(108, 16)
        Me.Label49.TabIndex = 48
        Me.Label49.Text = "密度(Kg/m3)"
        '
        'TxtRouSkirt
        '
        Me.TxtRouSkirt.Location = New System.Drawing.Point(124, 104)
        Me.TxtRouSkirt.Name = "TxtRouSkirt"
        Me.TxtRouSkirt.Size = New System.Drawing.Size(88, 23)
        Me.TxtRouSkirt.TabIndex = 47
        Me.TxtRouSkirt.Text = ""
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(8, 80)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(108, 16)
        Me.Label44.TabIndex = 44
        Me.Label44.Text = "许用应力(MPa)"
        '
        'TxtSigSkirtA
        '
        Me.TxtSigSkirtA.Location = New System.Drawing.Point(124, 76)
        Me.TxtSigSkirtA.Name = "TxtSigSkirtA"
        Me.TxtSigSkirtA.Size = New System.Drawing.Size(88, 23)
        Me.TxtSigSkirtA.TabIndex = 43
        Me.TxtSigSkirtA.Text = ""
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(8, 52)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(108, 16)
        Me.Label45.TabIndex = 42
        Me.Label45.Text = "弹性模量(MPa)"
        '
        'TxtEskirt
        '
        Me.TxtEskirt.Location = New System.Drawing.Point(124, 48)
        Me.TxtEskirt.Name = "TxtEskirt"
        Me.TxtEskirt.Size = New System.Drawing.Size(88, 23)
        Me.TxtEskirt.TabIndex = 41
        Me.TxtEskirt.Text = ""
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(8, 24)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(88, 16)
        Me.Label46.TabIndex = 35
        Me.Label46.Text = "选择材料"
        '
        'CobMatSkirt
        '
        Me.CobMatSkirt.Items.AddRange(New Object() {"Q235B", "5052(LF2)"})
        Me.CobMatSkirt.Location = New System.Drawing.Point(124, 20)
        Me.CobMatSkirt.Name = "CobMatSkirt"
        Me.CobMatSkirt.Size = New System.Drawing.Size(92, 22)
        Me.CobMatSkirt.TabIndex = 34
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.PanelMatSkirt)
        Me.GroupBox3.Controls.Add(Me.ChBMatSameS)
        Me.GroupBox3.Controls.Add(Me.RaBFeSkirt)
        Me.GroupBox3.Controls.Add(Me.Label121)
        Me.GroupBox3.Controls.Add(Me.RaBAlSkirt)
        Me.GroupBox3.Controls.Add(Me.Label61)
        Me.GroupBox3.Controls.Add(Me.Label62)
        Me.GroupBox3.Controls.Add(Me.RichSkirtMH)
        Me.GroupBox3.Controls.Add(Me.Label63)
        Me.GroupBox3.Controls.Add(Me.Label64)
        Me.GroupBox3.Controls.Add(Me.RichSkirtPlat)
        Me.GroupBox3.Controls.Add(Me.RichSkirtHeat)
        Me.GroupBox3.Controls.Add(Me.Label65)
        Me.GroupBox3.Controls.Add(Me.Label66)
        Me.GroupBox3.Controls.Add(Me.RichSkirtInM)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.TxtNSkirt)
        Me.GroupBox3.Controls.Add(Me.Panel2)
        Me.GroupBox3.Controls.Add(Me.RichDeltnSkirt)
        Me.GroupBox3.Controls.Add(Me.RichSkirt)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(476, 308)
        Me.GroupBox3.TabIndex = 29
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "裙座分段数据"
        '
        'PanelMatSkirt
        '
        Me.PanelMatSkirt.Controls.Add(Me.CobSkirtMat1)
        Me.PanelMatSkirt.Controls.Add(Me.CobSkirtMat2)
        Me.PanelMatSkirt.Controls.Add(Me.CobSkirtMat3)
        Me.PanelMatSkirt.Controls.Add(Me.CobSkirtMat4)
        Me.PanelMatSkirt.Controls.Add(Me.CobSkirtMat5)
        Me.PanelMatSkirt.Controls.Add(Me.CobSkirtMat6)
        Me.PanelMatSkirt.Controls.Add(Me.CobSkirtMat7)
        Me.PanelMatSkirt.Controls.Add(Me.CobSkirtMat8)
        Me.PanelMatSkirt.Controls.Add(Me.CobSkirtMat9)
        Me.PanelMatSkirt.Controls.Add(Me.CobSkirtMat10)
        Me.PanelMatSkirt.Location = New System.Drawing.Point(130, 84)
        Me.PanelMatSkirt.Name = "PanelMatSkirt"
        Me.PanelMatSkirt.Size = New System.Drawing.Size(98, 202)
        Me.PanelMatSkirt.TabIndex = 83
        '
        'CobSkirtMat1
        '
        Me.CobSkirtMat1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobSkirtMat1.Location = New System.Drawing.Point(4, 4)
        Me.CobSkirtMat1.Name = "CobSkirtMat1"
        Me.CobSkirtMat1.Size = New System.Drawing.Size(88, 20)
        Me.CobSkirtMat1.TabIndex = 46
        '
        'CobSkirtMat2
        '
        Me.CobSkirtMat2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobSkirtMat2.Location = New System.Drawing.Point(4, 22)
        Me.CobSkirtMat2.Name = "CobSkirtMat2"
        Me.CobSkirtMat2.Size = New System.Drawing.Size(88, 20)
        Me.CobSkirtMat2.TabIndex = 45
        Me.CobSkirtMat2.Visible = False
        '
        'CobSkirtMat3
        '
        Me.CobSkirtMat3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobSkirtMat3.Location = New System.Drawing.Point(4, 40)
        Me.CobSkirtMat3.Name = "CobSkirtMat3"
        Me.CobSkirtMat3.Size = New System.Drawing.Size(88, 20)
        Me.CobSkirtMat3.TabIndex = 47
        Me.CobSkirtMat3.Visible = False
        '
        'CobSkirtMat4
        '
        Me.CobSkirtMat4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobSkirtMat4.Location = New System.Drawing.Point(4, 58)
        Me.CobSkirtMat4.Name = "CobSkirtMat4"
        Me.CobSkirtMat4.Size = New System.Drawing.Size(88, 20)
        Me.CobSkirtMat4.TabIndex = 49
        Me.CobSkirtMat4.Visible = False
        '
        'CobSkirtMat5
        '
        Me.CobSkirtMat5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobSkirtMat5.Location = New System.Drawing.Point(4, 76)
        Me.CobSkirtMat5.Name = "CobSkirtMat5"
        Me.CobSkirtMat5.Size = New System.Drawing.Size(88, 20)
        Me.CobSkirtMat5.TabIndex = 48
        Me.CobSkirtMat5.Visible = False
        '
        'CobSkirtMat6
        '
        Me.CobSkirtMat6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobSkirtMat6.Location = New System.Drawing.Point(4, 96)
        Me.CobSkirtMat6.Name = "CobSkirtMat6"
        Me.CobSkirtMat6.Size = New System.Drawing.Size(88, 20)
        Me.CobSkirtMat6.TabIndex = 41
        Me.CobSkirtMat6.Visible = False
        '
        'CobSkirtMat7
        '
        Me.CobSkirtMat7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobSkirtMat7.Location = New System.Drawing.Point(4, 112)
        Me.CobSkirtMat7.Name = "CobSkirtMat7"
        Me.CobSkirtMat7.Size = New System.Drawing.Size(88, 20)
        Me.CobSkirtMat7.TabIndex = 40
        Me.CobSkirtMat7.Visible = False
        '
        'CobSkirtMat8
        '
        Me.CobSkirtMat8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobSkirtMat8.Location = New System.Drawing.Point(4, 130)
        Me.CobSkirtMat8.Name = "CobSkirtMat8"
        Me.CobSkirtMat8.Size = New System.Drawing.Size(88, 20)
        Me.CobSkirtMat8.TabIndex = 42
        Me.CobSkirtMat8.Visible = False
        '
        'CobSkirtMat9
        '
        Me.CobSkirtMat9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobSkirtMat9.Location = New System.Drawing.Point(4, 148)
        Me.CobSkirtMat9.Name = "CobSkirtMat9"
        Me.CobSkirtMat9.Size = New System.Drawing.Size(88, 20)
        Me.CobSkirtMat9.TabIndex = 44
        Me.CobSkirtMat9.Visible = False
        '
        'CobSkirtMat10
        '
        Me.CobSkirtMat10.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobSkirtMat10.Location = New System.Drawing.Point(4, 166)
        Me.CobSkirtMat10.Name = "CobSkirtMat10"
        Me.CobSkirtMat10.Size = New System.Drawing.Size(88, 20)
        Me.CobSkirtMat10.TabIndex = 43
        Me.CobSkirtMat10.Visible = False
        '
        'ChBMatSameS
        '
        Me.ChBMatSameS.Checked = True
        Me.ChBMatSameS.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChBMatSameS.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ChBMatSameS.Location = New System.Drawing.Point(174, 16)
        Me.ChBMatSameS.Name = "ChBMatSameS"
        Me.ChBMatSameS.Size = New System.Drawing.Size(96, 22)
        Me.ChBMatSameS.TabIndex = 82
        Me.ChBMatSameS.Text = "相同材料"
        '
        'RaBFeSkirt
        '
        Me.RaBFeSkirt.Checked = True
        Me.RaBFeSkirt.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.RaBFeSkirt.Location = New System.Drawing.Point(138, 66)
        Me.RaBFeSkirt.Name = "RaBFeSkirt"
        Me.RaBFeSkirt.Size = New System.Drawing.Size(48, 18)
        Me.RaBFeSkirt.TabIndex = 81
        Me.RaBFeSkirt.TabStop = True
        Me.RaBFeSkirt.Text = "钢板"
        Me.RaBFeSkirt.Visible = False
        '
        'Label121
        '
        Me.Label121.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label121.Location = New System.Drawing.Point(162, 50)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(36, 16)
        Me.Label121.TabIndex = 79
        Me.Label121.Text = "材料"
        '
        'RaBAlSkirt
        '
        Me.RaBAlSkirt.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.RaBAlSkirt.Location = New System.Drawing.Point(186, 66)
        Me.RaBAlSkirt.Name = "RaBAlSkirt"
        Me.RaBAlSkirt.Size = New System.Drawing.Size(48, 18)
        Me.RaBAlSkirt.TabIndex = 80
        Me.RaBAlSkirt.Text = "铝板"
        Me.RaBAlSkirt.Visible = False
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(252, 64)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(36, 16)
        Me.Label61.TabIndex = 55
        Me.Label61.Text = "(Kg)"
        '
        'Label62
        '
        Me.Label62.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label62.Location = New System.Drawing.Point(244, 48)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(56, 16)
        Me.Label62.TabIndex = 53
        Me.Label62.Text = "人孔附件"
        '
        'RichSkirtMH
        '
        Me.RichSkirtMH.Enabled = False
        Me.RichSkirtMH.Location = New System.Drawing.Point(240, 84)
        Me.RichSkirtMH.Name = "RichSkirtMH"
        Me.RichSkirtMH.Size = New System.Drawing.Size(50, 204)
        Me.RichSkirtMH.TabIndex = 50
        Me.RichSkirtMH.Text = ""
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(312, 64)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(36, 16)
        Me.Label63.TabIndex = 58
        Me.Label63.Text = "(Kg)"
        '
        'Label64
        '
        Me.Label64.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label64.Location = New System.Drawing.Point(300, 48)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(56, 16)
        Me.Label64.TabIndex = 54
        Me.Label64.Text = "平台扶梯"
        '
        'RichSkirtPlat
        '
        Me.RichSkirtPlat.Enabled = False
        Me.RichSkirtPlat.Location = New System.Drawing.Point(300, 84)
        Me.RichSkirtPlat.Name = "RichSkirtPlat"
        Me.RichSkirtPlat.Size = New System.Drawing.Size(50, 204)
        Me.RichSkirtPlat.TabIndex = 47
        Me.RichSkirtPlat.Text = ""
        '
        'RichSkirtHeat
        '
        Me.RichSkirtHeat.Enabled = False
        Me.RichSkirtHeat.Location = New System.Drawing.Point(360, 84)
        Me.RichSkirtHeat.Name = "RichSkirtHeat"
        Me.RichSkirtHeat.Size = New System.Drawing.Size(50, 204)
        Me.RichSkirtHeat.TabIndex = 48
        Me.RichSkirtHeat.Text = ""
        '
        'Label65
        '
        Me.Label65.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label65.Location = New System.Drawing.Point(360, 48)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(56, 16)
        Me.Label65.TabIndex = 51
        Me.Label65.Text = "保温材料"
        '
        'Label66
        '
        Me.Label66.Location = New System.Drawing.Point(368, 64)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(36, 16)
        Me.Label66.TabIndex = 57
        Me.Label66.Text = "(Kg)"
        '
        'RichSkirtInM
        '
        Me.RichSkirtInM.Enabled = False
        Me.RichSkirtInM.Location = New System.Drawing.Point(420, 84)
        Me.RichSkirtInM.Name = "RichSkirtInM"
        Me.RichSkirtInM.Size = New System.Drawing.Size(50, 204)
        Me.RichSkirtInM.TabIndex = 46
        Me.RichSkirtInM.Text = ""
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(424, 64)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(36, 16)
        Me.Label17.TabIndex = 45
        Me.Label17.Text = "(Kg)"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label18.Location = New System.Drawing.Point(416, 48)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(56, 16)
        Me.Label18.TabIndex = 44
        Me.Label18.Text = "内件质量"
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(96, 64)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(36, 16)
        Me.Label19.TabIndex = 43
        Me.Label19.Text = "(mm)"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(52, 64)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(36, 16)
        Me.Label20.TabIndex = 42
        Me.Label20.Text = "(mm)"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(8, 48)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(36, 16)
        Me.Label21.TabIndex = 41
        Me.Label21.Text = "分段"
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label22.Location = New System.Drawing.Point(96, 48)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(36, 16)
        Me.Label22.TabIndex = 40
        Me.Label22.Text = "厚度"
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label23.Location = New System.Drawing.Point(52, 48)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(40, 16)
        Me.Label23.TabIndex = 39
        Me.Label23.Text = "长度"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(24, 20)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(56, 16)
        Me.Label13.TabIndex = 32
        Me.Label13.Text = "分段数"
        '
        'TxtNSkirt
        '
        Me.TxtNSkirt.Location = New System.Drawing.Point(80, 16)
        Me.TxtNSkirt.Name = "TxtNSkirt"
        Me.TxtNSkirt.Size = New System.Drawing.Size(80, 23)
        Me.TxtNSkirt.TabIndex = 31
        Me.TxtNSkirt.Text = ""
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Lab11)
        Me.Panel2.Controls.Add(Me.Lab12)
        Me.Panel2.Controls.Add(Me.Lab13)
        Me.Panel2.Controls.Add(Me.Lab14)
        Me.Panel2.Controls.Add(Me.Lab15)
        Me.Panel2.Controls.Add(Me.Lab16)
        Me.Panel2.Controls.Add(Me.Lab17)
        Me.Panel2.Controls.Add(Me.Lab18)
        Me.Panel2.Controls.Add(Me.Lab19)
        Me.Panel2.Controls.Add(Me.Lab20)
        Me.Panel2.Location = New System.Drawing.Point(12, 80)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(28, 208)
        Me.Panel2.TabIndex = 30
        '
        'Lab11
        '
        Me.Lab11.Location = New System.Drawing.Point(8, 8)
        Me.Lab11.Name = "Lab11"
        Me.Lab11.Size = New System.Drawing.Size(20, 16)
        Me.Lab11.TabIndex = 25
        Me.Lab11.Text = "1"
        Me.Lab11.Visible = False
        '
        'Lab12
        '
        Me.Lab12.Location = New System.Drawing.Point(8, 28)
        Me.Lab12.Name = "Lab12"
        Me.Lab12.Size = New System.Drawing.Size(20, 16)
        Me.Lab12.TabIndex = 26
        Me.Lab12.Text = "2"
        Me.Lab12.Visible = False
        '
        'Lab13
        '
        Me.Lab13.Location = New System.Drawing.Point(8, 44)
        Me.Lab13.Name = "Lab13"
        Me.Lab13.Size = New System.Drawing.Size(20, 16)
        Me.Lab13.TabIndex = 27
        Me.Lab13.Text = "3"
        Me.Lab13.Visible = False
        '
        'Lab14
        '
        Me.Lab14.Location = New System.Drawing.Point(8, 64)
        Me.Lab14.Name = "Lab14"
        Me.Lab14.Size = New System.Drawing.Size(20, 16)
        Me.Lab14.TabIndex = 28
        Me.Lab14.Text = "4"
        Me.Lab14.Visible = False
        '
        'Lab15
        '
        Me.Lab15.Location = New System.Drawing.Point(8, 80)
        Me.Lab15.Name = "Lab15"
        Me.Lab15.Size = New System.Drawing.Size(20, 16)
        Me.Lab15.TabIndex = 29
        Me.Lab15.Text = "5"
        Me.Lab15.Visible = False
        '
        'Lab16
        '
        Me.Lab16.Location = New System.Drawing.Point(8, 100)
        Me.Lab16.Name = "Lab16"
        Me.Lab16.Size = New System.Drawing.Size(20, 16)
        Me.Lab16.TabIndex = 30
        Me.Lab16.Text = "6"
        Me.Lab16.Visible = False
        '
        'Lab17
        '
        Me.Lab17.Location = New System.Drawing.Point(8, 116)
        Me.Lab17.Name = "Lab17"
        Me.Lab17.Size = New System.Drawing.Size(20, 16)
        Me.Lab17.TabIndex = 31
        Me.Lab17.Text = "7"
        Me.Lab17.Visible = False
        '
        'Lab18
        '
        Me.Lab18.Location = New System.Drawing.Point(8, 136)
        Me.Lab18.Name = "Lab18"
        Me.Lab18.Size = New System.Drawing.Size(20, 16)
        Me.Lab18.TabIndex = 32
        Me.Lab18.Text = "8"
        Me.Lab18.Visible = False
        '
        'Lab19
        '
        Me.Lab19.Location = New System.Drawing.Point(8, 152)
        Me.Lab19.Name = "Lab19"
        Me.Lab19.Size = New System.Drawing.Size(20, 16)
        Me.Lab19.TabIndex = 33
        Me.Lab19.Text = "9"
        Me.Lab19.Visible = False
        '
        'Lab20
        '
        Me.Lab20.Location = New System.Drawing.Point(8, 172)
        Me.Lab20.Name = "Lab20"
        Me.Lab20.Size = New System.Drawing.Size(20, 16)
        Me.Lab20.TabIndex = 34
        Me.Lab20.Text = "10"
        Me.Lab20.Visible = False
        '
        'RichDeltnSkirt
        '
        Me.RichDeltnSkirt.Location = New System.Drawing.Point(100, 84)
        Me.RichDeltnSkirt.Name = "RichDeltnSkirt"
        Me.RichDeltnSkirt.Size = New System.Drawing.Size(24, 204)
        Me.RichDeltnSkirt.TabIndex = 28
        Me.RichDeltnSkirt.Text = ""
        '
        'RichSkirt
        '
        Me.RichSkirt.Location = New System.Drawing.Point(44, 84)
        Me.RichSkirt.Name = "RichSkirt"
        Me.RichSkirt.Size = New System.Drawing.Size(48, 204)
        Me.RichSkirt.TabIndex = 26
        Me.RichSkirt.Text = ""
        '
        'Label150
        '
        Me.Label150.Location = New System.Drawing.Point(16, 388)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(152, 16)
        Me.Label150.TabIndex = 51
        Me.Label150.Text = "裙座与仓体焊接方式："
        '
        'TabP4
        '
        Me.TabP4.Controls.Add(Me.Label151)
        Me.TabP4.Controls.Add(Me.TxtDoTop)
        Me.TabP4.Controls.Add(Me.CobTopTube)
        Me.TabP4.Controls.Add(Me.Label152)
        Me.TabP4.Controls.Add(Me.Button9)
    End Sub

#End Region

End Class
