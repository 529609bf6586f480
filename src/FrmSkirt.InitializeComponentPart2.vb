Imports System.IO '导入命名空间System.IO  使用StreamWriter类需要导入System.IO命名空间的

Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.Object
Imports Microsoft.Office

Imports System.Drawing.Printing '打印标准对话框
Imports System.Windows.Forms.PrintDialog '打印标准对话框

Imports office = Microsoft.Office.Core
Imports Word = Microsoft.Office.Interop.Word

Partial Public Class FrmSkirt

    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        '
        'TxtInMtotal
        '
        Me.TxtInMtotal.Name = "TxtInMtotal"
        Me.TxtInMtotal.Size = New System.Drawing.Size(88, 23)
        Me.TxtInMtotal.TabIndex = 20
        Me.TxtInMtotal.Text = ""
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label51)
        Me.GroupBox7.Controls.Add(Me.TxtHmat)
        Me.GroupBox7.Controls.Add(Me.Label50)
        Me.GroupBox7.Controls.Add(Me.TxtH00)
        Me.GroupBox7.Controls.Add(Me.Label53)
        Me.GroupBox7.Controls.Add(Me.TxtLiveTop)
        Me.GroupBox7.Controls.Add(Me.Label52)
        Me.GroupBox7.Controls.Add(Me.TxtLeme)
        Me.GroupBox7.Controls.Add(Me.Label34)
        Me.GroupBox7.Controls.Add(Me.TxtMme)
        Me.GroupBox7.Controls.Add(Me.Label1)
        Me.GroupBox7.Controls.Add(Me.TxtDi)
        Me.GroupBox7.Controls.Add(Me.Label38)
        Me.GroupBox7.Controls.Add(Me.TxtTemp)
        Me.GroupBox7.Controls.Add(Me.Label37)
        Me.GroupBox7.Controls.Add(Me.TxtPout)
        Me.GroupBox7.Controls.Add(Me.Label36)
        Me.GroupBox7.Controls.Add(Me.TxtWeldFi)
        Me.GroupBox7.Controls.Add(Me.Label33)
        Me.GroupBox7.Controls.Add(Me.TxtP0)
        Me.GroupBox7.Controls.Add(Me.TxtEquipTop)
        Me.GroupBox7.Controls.Add(Me.Label54)
        Me.GroupBox7.Location = New System.Drawing.Point(8, 12)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(248, 340)
        Me.GroupBox7.TabIndex = 56
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "基本数据"
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(16, 200)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(124, 16)
        Me.Label51.TabIndex = 77
        Me.Label51.Text = "物料堆积高度(mm)"
        '
        'TxtHmat
        '
        Me.TxtHmat.Location = New System.Drawing.Point(148, 196)
        Me.TxtHmat.Name = "TxtHmat"
        Me.TxtHmat.Size = New System.Drawing.Size(88, 23)
        Me.TxtHmat.TabIndex = 6
        Me.TxtHmat.Text = ""
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(16, 172)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(124, 16)
        Me.Label50.TabIndex = 75
        Me.Label50.Text = "裙座到地面高(mm)"
        '
        'TxtH00
        '
        Me.TxtH00.Location = New System.Drawing.Point(148, 168)
        Me.TxtH00.Name = "TxtH00"
        Me.TxtH00.Size = New System.Drawing.Size(88, 23)
        Me.TxtH00.TabIndex = 5
        Me.TxtH00.Text = ""
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(16, 284)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(112, 16)
        Me.Label53.TabIndex = 73
        Me.Label53.Text = "仓顶活载荷(Kg)"
        '
        'TxtLiveTop
        '
        Me.TxtLiveTop.Location = New System.Drawing.Point(148, 280)
        Me.TxtLiveTop.Name = "TxtLiveTop"
        Me.TxtLiveTop.Size = New System.Drawing.Size(88, 23)
        Me.TxtLiveTop.TabIndex = 9
        Me.TxtLiveTop.Text = ""
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(16, 256)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(108, 16)
        Me.Label52.TabIndex = 71
        Me.Label52.Text = "偏心距离(mm)"
        '
        'TxtLeme
        '
        Me.TxtLeme.Location = New System.Drawing.Point(148, 252)
        Me.TxtLeme.Name = "TxtLeme"
        Me.TxtLeme.Size = New System.Drawing.Size(88, 23)
        Me.TxtLeme.TabIndex = 8
        Me.TxtLeme.Text = ""
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(16, 228)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(100, 16)
        Me.Label34.TabIndex = 69
        Me.Label34.Text = "偏心质量(Kg)"
        '
        'TxtMme
        '
        Me.TxtMme.Location = New System.Drawing.Point(148, 224)
        Me.TxtMme.Name = "TxtMme"
        Me.TxtMme.Size = New System.Drawing.Size(88, 23)
        Me.TxtMme.TabIndex = 7
        Me.TxtMme.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 16)
        Me.Label1.TabIndex = 67
        Me.Label1.Text = "筒体内径(mm)"
        '
        'TxtDi
        '
        Me.TxtDi.Location = New System.Drawing.Point(148, 28)
        Me.TxtDi.Name = "TxtDi"
        Me.TxtDi.Size = New System.Drawing.Size(88, 23)
        Me.TxtDi.TabIndex = 0
        Me.TxtDi.Text = ""
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(16, 116)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(104, 16)
        Me.Label38.TabIndex = 65
        Me.Label38.Text = "设计温度(℃)"
        '
        'TxtTemp
        '
        Me.TxtTemp.Location = New System.Drawing.Point(148, 112)
        Me.TxtTemp.Name = "TxtTemp"
        Me.TxtTemp.Size = New System.Drawing.Size(88, 23)
        Me.TxtTemp.TabIndex = 3
        Me.TxtTemp.Text = ""
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(16, 88)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(104, 16)
        Me.Label37.TabIndex = 63
        Me.Label37.Text = "最大负压(MPa)"
        '
        'TxtPout
        '
        Me.TxtPout.Location = New System.Drawing.Point(148, 84)
        Me.TxtPout.Name = "TxtPout"
        Me.TxtPout.Size = New System.Drawing.Size(88, 23)
        Me.TxtPout.TabIndex = 2
        Me.TxtPout.Text = ""
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(16, 144)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(68, 16)
        Me.Label36.TabIndex = 61
        Me.Label36.Text = "焊缝系数"
        '
        'TxtWeldFi
        '
        Me.TxtWeldFi.Location = New System.Drawing.Point(148, 140)
        Me.TxtWeldFi.Name = "TxtWeldFi"
        Me.TxtWeldFi.Size = New System.Drawing.Size(88, 23)
        Me.TxtWeldFi.TabIndex = 4
        Me.TxtWeldFi.Text = ""
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(16, 60)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(104, 16)
        Me.Label33.TabIndex = 57
        Me.Label33.Text = "设计压力(MPa)"
        '
        'TxtP0
        '
        Me.TxtP0.Location = New System.Drawing.Point(148, 56)
        Me.TxtP0.Name = "TxtP0"
        Me.TxtP0.Size = New System.Drawing.Size(88, 23)
        Me.TxtP0.TabIndex = 1
        Me.TxtP0.Text = ""
        '
        'TxtEquipTop
        '
        Me.TxtEquipTop.Location = New System.Drawing.Point(148, 308)
        Me.TxtEquipTop.Name = "TxtEquipTop"
        Me.TxtEquipTop.Size = New System.Drawing.Size(88, 23)
        Me.TxtEquipTop.TabIndex = 10
        Me.TxtEquipTop.Text = ""
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(16, 312)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(108, 16)
        Me.Label54.TabIndex = 73
        Me.Label54.Text = "仓顶设备重(Kg)"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label47)
        Me.GroupBox4.Controls.Add(Me.TxtPsnow)
        Me.GroupBox4.Controls.Add(Me.Label25)
        Me.GroupBox4.Controls.Add(Me.CobWindABC)
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Controls.Add(Me.TxtWindP)
        Me.GroupBox4.Location = New System.Drawing.Point(264, 12)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(228, 108)
        Me.GroupBox4.TabIndex = 44
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "风雪载荷数据"
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(12, 80)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(92, 16)
        Me.Label47.TabIndex = 35
        Me.Label47.Text = "基本雪压(Pa)"
        '
        'TxtPsnow
        '
        Me.TxtPsnow.Location = New System.Drawing.Point(128, 76)
        Me.TxtPsnow.Name = "TxtPsnow"
        Me.TxtPsnow.Size = New System.Drawing.Size(88, 23)
        Me.TxtPsnow.TabIndex = 13
        Me.TxtPsnow.Text = ""
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(12, 52)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(108, 16)
        Me.Label25.TabIndex = 33
        Me.Label25.Text = "地面粗糙度类别"
        '
        'CobWindABC
        '
        Me.CobWindABC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CobWindABC.Items.AddRange(New Object() {"A", "B", "C", "D"})
        Me.CobWindABC.Location = New System.Drawing.Point(128, 48)
        Me.CobWindABC.Name = "CobWindABC"
        Me.CobWindABC.Size = New System.Drawing.Size(92, 22)
        Me.CobWindABC.TabIndex = 12
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(12, 24)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(92, 16)
        Me.Label24.TabIndex = 31
        Me.Label24.Text = "基本风压(Pa)"
        '
        'TxtWindP
        '
        Me.TxtWindP.Location = New System.Drawing.Point(128, 20)
        Me.TxtWindP.Name = "TxtWindP"
        Me.TxtWindP.Size = New System.Drawing.Size(88, 23)
        Me.TxtWindP.TabIndex = 11
        Me.TxtWindP.Text = ""
        '
        'GroupBoxNew
        '
        Me.GroupBoxNew.Controls.Add(Me.Label4)
        Me.GroupBoxNew.Controls.Add(Me.Label3)
        Me.GroupBoxNew.Controls.Add(Me.Label2)
        Me.GroupBoxNew.Controls.Add(Me.CobJinYuan)
        Me.GroupBoxNew.Controls.Add(Me.CobChangDi)
        Me.GroupBoxNew.Controls.Add(Me.CobSeisDu)
        Me.GroupBoxNew.Location = New System.Drawing.Point(500, 220)
        Me.GroupBoxNew.Name = "GroupBoxNew"
        Me.GroupBoxNew.Size = New System.Drawing.Size(228, 108)
        Me.GroupBoxNew.TabIndex = 43
        Me.GroupBoxNew.TabStop = False
        Me.GroupBoxNew.Text = "地震载荷数据（新标准）"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(92, 16)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "场地土类别"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 16)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "设计地震分组"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(108, 16)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "基本地震加速度"
        '
        'CobJinYuan
        '
        Me.CobJinYuan.Location = New System.Drawing.Point(140, 52)
        Me.CobJinYuan.Name = "CobJinYuan"
        Me.CobJinYuan.Size = New System.Drawing.Size(72, 22)
        Me.CobJinYuan.TabIndex = 15
        '
        'CobChangDi
        '
        Me.CobChangDi.Location = New System.Drawing.Point(140, 80)
        Me.CobChangDi.Name = "CobChangDi"
        Me.CobChangDi.Size = New System.Drawing.Size(72, 22)
        Me.CobChangDi.TabIndex = 16
        '
        'CobSeisDu
        '
        Me.CobSeisDu.Location = New System.Drawing.Point(140, 24)
        Me.CobSeisDu.Name = "CobSeisDu"
        Me.CobSeisDu.Size = New System.Drawing.Size(72, 22)
        Me.CobSeisDu.TabIndex = 14
        '
        'TabP2
        '
        Me.TabP2.Controls.Add(Me.Label5)
        Me.TabP2.Controls.Add(Me.TxtCmain)
        Me.TabP2.Controls.Add(Me.GroupBox5)
        Me.TabP2.Controls.Add(Me.GroupBox2)
        Me.TabP2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TabP2.Location = New System.Drawing.Point(4, 23)
        Me.TabP2.Name = "TabP2"
        Me.TabP2.Size = New System.Drawing.Size(740, 585)
        Me.TabP2.TabIndex = 0
        Me.TabP2.Text = "仓体参数"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(16, 336)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(124, 16)
        Me.Label5.TabIndex = 47
        Me.Label5.Text = "仓体腐蚀余量(mm)"
        '
        'TxtCmain
        '
        Me.TxtCmain.Location = New System.Drawing.Point(140, 332)
        Me.TxtCmain.Name = "TxtCmain"
        Me.TxtCmain.Size = New System.Drawing.Size(88, 23)
        Me.TxtCmain.TabIndex = 17
        Me.TxtCmain.Text = ""
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label48)
        Me.GroupBox5.Controls.Add(Me.TxtRouMain)
        Me.GroupBox5.Controls.Add(Me.Label40)
        Me.GroupBox5.Controls.Add(Me.TxtSigMainA)
        Me.GroupBox5.Controls.Add(Me.Label41)
        Me.GroupBox5.Controls.Add(Me.TxtEmain)
        Me.GroupBox5.Controls.Add(Me.Label39)
        Me.GroupBox5.Controls.Add(Me.CobMatMain)
        Me.GroupBox5.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(508, 16)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(216, 140)
        Me.GroupBox5.TabIndex = 39
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "仓体材料数据"
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label48.Location = New System.Drawing.Point(8, 108)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(108, 16)
        Me.Label48.TabIndex = 46
        Me.Label48.Text = "密度(Kg/m3)"
        '
        'TxtRouMain
        '
        Me.TxtRouMain.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TxtRouMain.Location = New System.Drawing.Point(120, 104)
        Me.TxtRouMain.Name = "TxtRouMain"
        Me.TxtRouMain.Size = New System.Drawing.Size(88, 23)
        Me.TxtRouMain.TabIndex = 45
        Me.TxtRouMain.Text = ""
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label40.Location = New System.Drawing.Point(8, 80)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(108, 16)
        Me.Label40.TabIndex = 44
        Me.Label40.Text = "许用应力(MPa)"
        '
        'TxtSigMainA
        '
        Me.TxtSigMainA.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TxtSigMainA.Location = New System.Drawing.Point(120, 76)
        Me.TxtSigMainA.Name = "TxtSigMainA"
        Me.TxtSigMainA.Size = New System.Drawing.Size(88, 23)
        Me.TxtSigMainA.TabIndex = 43
        Me.TxtSigMainA.Text = ""
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label41.Location = New System.Drawing.Point(8, 52)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(108, 16)
        Me.Label41.TabIndex = 42
        Me.Label41.Text = "弹性模量(MPa)"
        '
        'TxtEmain
        '
        Me.TxtEmain.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TxtEmain.Location = New System.Drawing.Point(120, 48)
        Me.TxtEmain.Name = "TxtEmain"
        Me.TxtEmain.Size = New System.Drawing.Size(88, 23)
        Me.TxtEmain.TabIndex = 41
        Me.TxtEmain.Text = ""
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label39.Location = New System.Drawing.Point(8, 24)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(88, 16)
        Me.Label39.TabIndex = 35
        Me.Label39.Text = "选择材料"
        '
        'CobMatMain
        '
        Me.CobMatMain.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobMatMain.Items.AddRange(New Object() {"Q235B", "5052(LF2)"})
        Me.CobMatMain.Location = New System.Drawing.Point(120, 20)
        Me.CobMatMain.Name = "CobMatMain"
        Me.CobMatMain.Size = New System.Drawing.Size(92, 22)
        Me.CobMatMain.TabIndex = 34
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.PanelMat)
        Me.GroupBox2.Controls.Add(Me.ChBMatSame)
        Me.GroupBox2.Controls.Add(Me.RaBFe)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.RichMainMH)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.TxtNmain)
        Me.GroupBox2.Controls.Add(Me.Panel1)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.RichDeltnMain)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.RichMain)
        Me.GroupBox2.Controls.Add(Me.Label55)
        Me.GroupBox2.Controls.Add(Me.Label56)
        Me.GroupBox2.Controls.Add(Me.RichMainPlat)
        Me.GroupBox2.Controls.Add(Me.RichMainHeat)
        Me.GroupBox2.Controls.Add(Me.Label57)
        Me.GroupBox2.Controls.Add(Me.Label58)
        Me.GroupBox2.Controls.Add(Me.Label59)
        Me.GroupBox2.Controls.Add(Me.RichMainInM)
        Me.GroupBox2.Controls.Add(Me.Label60)
        Me.GroupBox2.Controls.Add(Me.Label120)
        Me.GroupBox2.Controls.Add(Me.RaBAl)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(488, 316)
        Me.GroupBox2.TabIndex = 27
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "仓体分段数据"
        '
        'PanelMat
        '
        Me.PanelMat.Controls.Add(Me.CobMainMat1)
        Me.PanelMat.Controls.Add(Me.CobMainMat2)
        Me.PanelMat.Controls.Add(Me.CobMainMat3)
        Me.PanelMat.Controls.Add(Me.CobMainMat4)
        Me.PanelMat.Controls.Add(Me.CobMainMat5)
        Me.PanelMat.Controls.Add(Me.CobMainMat6)
        Me.PanelMat.Controls.Add(Me.CobMainMat7)
        Me.PanelMat.Controls.Add(Me.CobMainMat8)
        Me.PanelMat.Controls.Add(Me.CobMainMat9)
        Me.PanelMat.Controls.Add(Me.CobMainMat10)
        Me.PanelMat.Location = New System.Drawing.Point(128, 82)
        Me.PanelMat.Name = "PanelMat"
        Me.PanelMat.Size = New System.Drawing.Size(98, 202)
        Me.PanelMat.TabIndex = 78
        '
        'CobMainMat1
        '
        Me.CobMainMat1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobMainMat1.Location = New System.Drawing.Point(4, 4)
        Me.CobMainMat1.Name = "CobMainMat1"
        Me.CobMainMat1.Size = New System.Drawing.Size(88, 20)
        Me.CobMainMat1.TabIndex = 3
        '
        'CobMainMat2
        '
        Me.CobMainMat2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobMainMat2.Location = New System.Drawing.Point(4, 22)
        Me.CobMainMat2.Name = "CobMainMat2"
        Me.CobMainMat2.Size = New System.Drawing.Size(88, 20)
        Me.CobMainMat2.TabIndex = 4
        Me.CobMainMat2.Visible = False
        '
        'CobMainMat3
        '
        Me.CobMainMat3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobMainMat3.Location = New System.Drawing.Point(4, 40)
        Me.CobMainMat3.Name = "CobMainMat3"
        Me.CobMainMat3.Size = New System.Drawing.Size(88, 20)
        Me.CobMainMat3.TabIndex = 5
        Me.CobMainMat3.Visible = False
        '
        'CobMainMat4
        '
        Me.CobMainMat4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobMainMat4.Location = New System.Drawing.Point(4, 58)
        Me.CobMainMat4.Name = "CobMainMat4"
        Me.CobMainMat4.Size = New System.Drawing.Size(88, 20)
        Me.CobMainMat4.TabIndex = 6
        Me.CobMainMat4.Visible = False
        '
        'CobMainMat5
        '
        Me.CobMainMat5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobMainMat5.Location = New System.Drawing.Point(4, 76)
        Me.CobMainMat5.Name = "CobMainMat5"
        Me.CobMainMat5.Size = New System.Drawing.Size(88, 20)
        Me.CobMainMat5.TabIndex = 7
        Me.CobMainMat5.Visible = False
        '
        'CobMainMat6
        '
        Me.CobMainMat6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobMainMat6.Location = New System.Drawing.Point(4, 96)
        Me.CobMainMat6.Name = "CobMainMat6"
        Me.CobMainMat6.Size = New System.Drawing.Size(88, 20)
        Me.CobMainMat6.TabIndex = 8
        Me.CobMainMat6.Visible = False
        '
        'CobMainMat7
        '
        Me.CobMainMat7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobMainMat7.Location = New System.Drawing.Point(4, 112)
        Me.CobMainMat7.Name = "CobMainMat7"
        Me.CobMainMat7.Size = New System.Drawing.Size(88, 20)
        Me.CobMainMat7.TabIndex = 9
        Me.CobMainMat7.Visible = False
        '
        'CobMainMat8
        '
        Me.CobMainMat8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobMainMat8.Location = New System.Drawing.Point(4, 130)
        Me.CobMainMat8.Name = "CobMainMat8"
        Me.CobMainMat8.Size = New System.Drawing.Size(88, 20)
        Me.CobMainMat8.TabIndex = 10
        Me.CobMainMat8.Visible = False
        '
        'CobMainMat9
        '
        Me.CobMainMat9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobMainMat9.Location = New System.Drawing.Point(4, 148)
        Me.CobMainMat9.Name = "CobMainMat9"
        Me.CobMainMat9.Size = New System.Drawing.Size(88, 20)
        Me.CobMainMat9.TabIndex = 11
        Me.CobMainMat9.Visible = False
        '
        'CobMainMat10
        '
        Me.CobMainMat10.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobMainMat10.Location = New System.Drawing.Point(4, 166)
        Me.CobMainMat10.Name = "CobMainMat10"
        Me.CobMainMat10.Size = New System.Drawing.Size(88, 20)
        Me.CobMainMat10.TabIndex = 12
        Me.CobMainMat10.Visible = False
        '
        'ChBMatSame
        '
        Me.ChBMatSame.Checked = True
        Me.ChBMatSame.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChBMatSame.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ChBMatSame.Location = New System.Drawing.Point(172, 14)
        Me.ChBMatSame.Name = "ChBMatSame"
        Me.ChBMatSame.Size = New System.Drawing.Size(96, 22)
        Me.ChBMatSame.TabIndex = 77
        Me.ChBMatSame.TabStop = False
        Me.ChBMatSame.Text = "相同材料"
        '
        'RaBFe
        '
        Me.RaBFe.Checked = True
        Me.RaBFe.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.RaBFe.Location = New System.Drawing.Point(136, 64)
        Me.RaBFe.Name = "RaBFe"
        Me.RaBFe.Size = New System.Drawing.Size(48, 18)
        Me.RaBFe.TabIndex = 50
        Me.RaBFe.TabStop = True
        Me.RaBFe.Text = "钢板"
        Me.RaBFe.Visible = False
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(254, 64)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(36, 16)
        Me.Label12.TabIndex = 38
        Me.Label12.Text = "(Kg)"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label16.Location = New System.Drawing.Point(238, 48)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(56, 16)
        Me.Label16.TabIndex = 37
        Me.Label16.Text = "人孔附件"
        '
        'RichMainMH
        '
        Me.RichMainMH.Enabled = False
        Me.RichMainMH.Location = New System.Drawing.Point(242, 84)
        Me.RichMainMH.Name = "RichMainMH"
        Me.RichMainMH.Size = New System.Drawing.Size(50, 204)
        Me.RichMainMH.TabIndex = 13
        Me.RichMainMH.Text = ""
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(96, 64)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(36, 16)
        Me.Label15.TabIndex = 35
        Me.Label15.Text = "(mm)"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(52, 64)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(36, 16)
        Me.Label14.TabIndex = 34
        Me.Label14.Text = "(mm)"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(8, 48)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(36, 16)
        Me.Label11.TabIndex = 33
        Me.Label11.Text = "分段"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(24, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 16)
        Me.Label8.TabIndex = 32
        Me.Label8.Text = "分段数"
        '
        'TxtNmain
        '
        Me.TxtNmain.Location = New System.Drawing.Point(80, 16)
        Me.TxtNmain.Name = "TxtNmain"
        Me.TxtNmain.Size = New System.Drawing.Size(80, 23)
        Me.TxtNmain.TabIndex = 0
        Me.TxtNmain.Text = ""
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Lab1)
        Me.Panel1.Controls.Add(Me.Lab2)
        Me.Panel1.Controls.Add(Me.Lab3)
        Me.Panel1.Controls.Add(Me.Lab4)
        Me.Panel1.Controls.Add(Me.Lab5)
        Me.Panel1.Controls.Add(Me.Lab6)
        Me.Panel1.Controls.Add(Me.Lab7)
        Me.Panel1.Controls.Add(Me.Lab8)
        Me.Panel1.Controls.Add(Me.Lab9)
        Me.Panel1.Controls.Add(Me.Lab10)
        Me.Panel1.Location = New System.Drawing.Point(12, 80)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(28, 208)
        Me.Panel1.TabIndex = 30
        '
        'Lab1
        '
        Me.Lab1.Location = New System.Drawing.Point(8, 8)
        Me.Lab1.Name = "Lab1"
        Me.Lab1.Size = New System.Drawing.Size(20, 16)
        Me.Lab1.TabIndex = 25
        Me.Lab1.Text = "1"
        Me.Lab1.Visible = False
        '
        'Lab2
        '
        Me.Lab2.Location = New System.Drawing.Point(8, 28)
        Me.Lab2.Name = "Lab2"
        Me.Lab2.Size = New System.Drawing.Size(20, 16)
        Me.Lab2.TabIndex = 26
        Me.Lab2.Text = "2"
        Me.Lab2.Visible = False
        '
        'Lab3
        '
        Me.Lab3.Location = New System.Drawing.Point(8, 44)
        Me.Lab3.Name = "Lab3"
        Me.Lab3.Size = New System.Drawing.Size(20, 16)
        Me.Lab3.TabIndex = 27
        Me.Lab3.Text = "3"
        Me.Lab3.Visible = False
        '
        'Lab4
        '
        Me.Lab4.Location = New System.Drawing.Point(8, 64)
        Me.Lab4.Name = "Lab4"
        Me.Lab4.Size = New System.Drawing.Size(20, 16)
        Me.Lab4.TabIndex = 28
        Me.Lab4.Text = "4"
        Me.Lab4.Visible = False
        '
        'Lab5
        '
        Me.Lab5.Location = New System.Drawing.Point(8, 80)
        Me.Lab5.Name = "Lab5"
        Me.Lab5.Size = New System.Drawing.Size(20, 16)
        Me.Lab5.TabIndex = 29
        Me.Lab5.Text = "5"
        Me.Lab5.Visible = False
        '
        'Lab6
        '
        Me.Lab6.Location = New System.Drawing.Point(8, 100)
        Me.Lab6.Name = "Lab6"
        Me.Lab6.Size = New System.Drawing.Size(20, 16)
        Me.Lab6.TabIndex = 30
        Me.Lab6.Text = "6"
        Me.Lab6.Visible = False
        '
        'Lab7
        '
        Me.Lab7.Location = New System.Drawing.Point(8, 116)
        Me.Lab7.Name = "Lab7"
        Me.Lab7.Size = New System.Drawing.Size(20, 16)
        Me.Lab7.TabIndex = 31
        Me.Lab7.Text = "7"
        Me.Lab7.Visible = False
        '
        'Lab8
        '
        Me.Lab8.Location = New System.Drawing.Point(8, 136)
        Me.Lab8.Name = "Lab8"
        Me.Lab8.Size = New System.Drawing.Size(20, 16)
        Me.Lab8.TabIndex = 32
        Me.Lab8.Text = "8"
        Me.Lab8.Visible = False
        '
        'Lab9
        '
        Me.Lab9.Location = New System.Drawing.Point(8, 152)
        Me.Lab9.Name = "Lab9"
        Me.Lab9.Size = New System.Drawing.Size(20, 16)
        Me.Lab9.TabIndex = 33
        Me.Lab9.Text = "9"
        Me.Lab9.Visible = False
        '
        'Lab10
        '
        Me.Lab10.Location = New System.Drawing.Point(8, 172)
        Me.Lab10.Name = "Lab10"
        Me.Lab10.Size = New System.Drawing.Size(20, 16)
        Me.Lab10.TabIndex = 34
        Me.Lab10.Text = "10"
        Me.Lab10.Visible = False
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label10.Location = New System.Drawing.Point(96, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(36, 16)
        Me.Label10.TabIndex = 29
        Me.Label10.Text = "厚度"
        '
        'RichDeltnMain
        '
        Me.RichDeltnMain.Location = New System.Drawing.Point(100, 84)
        Me.RichDeltnMain.Name = "RichDeltnMain"
        Me.RichDeltnMain.Size = New System.Drawing.Size(24, 204)
        Me.RichDeltnMain.TabIndex = 2
        Me.RichDeltnMain.Text = ""
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label9.Location = New System.Drawing.Point(52, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 16)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = "长度"
        '
        'RichMain
        '
        Me.RichMain.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.RichMain.Location = New System.Drawing.Point(44, 84)
        Me.RichMain.Name = "RichMain"
        Me.RichMain.Size = New System.Drawing.Size(48, 204)
        Me.RichMain.TabIndex = 1
        Me.RichMain.Text = ""
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(310, 64)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(36, 16)
        Me.Label55.TabIndex = 38
        Me.Label55.Text = "(Kg)"
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label56.Location = New System.Drawing.Point(298, 48)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(56, 16)
        Me.Label56.TabIndex = 37
        Me.Label56.Text = "平台扶梯"
        '
        'RichMainPlat
        '
        Me.RichMainPlat.Enabled = False
        Me.RichMainPlat.Location = New System.Drawing.Point(302, 84)
        Me.RichMainPlat.Name = "RichMainPlat"
        Me.RichMainPlat.Size = New System.Drawing.Size(50, 204)
        Me.RichMainPlat.TabIndex = 14
        Me.RichMainPlat.Text = ""
        '
        'RichMainHeat
        '
        Me.RichMainHeat.Enabled = False
        Me.RichMainHeat.Location = New System.Drawing.Point(362, 84)
        Me.RichMainHeat.Name = "RichMainHeat"
    End Sub

End Class
