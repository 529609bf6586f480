Partial Public Class FrmSkirt
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmSkirt))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabP0 = New System.Windows.Forms.TabPage
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label131 = New System.Windows.Forms.Label
        Me.RaBMatSelFe = New System.Windows.Forms.RadioButton
        Me.RaBMatSelAl = New System.Windows.Forms.RadioButton
        Me.Label126 = New System.Windows.Forms.Label
        Me.RabNew = New System.Windows.Forms.RadioButton
        Me.RaBOld = New System.Windows.Forms.RadioButton
        Me.Label123 = New System.Windows.Forms.Label
        Me.TxtProject = New System.Windows.Forms.TextBox
        Me.Label124 = New System.Windows.Forms.Label
        Me.TxtEquipNum = New System.Windows.Forms.TextBox
        Me.Label125 = New System.Windows.Forms.Label
        Me.TxtDesigner = New System.Windows.Forms.TextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TabP1 = New System.Windows.Forms.TabPage
        Me.GpBoxNB = New System.Windows.Forms.GroupBox
        Me.TxtZitaNB = New System.Windows.Forms.TextBox
        Me.Label132 = New System.Windows.Forms.Label
        Me.Label133 = New System.Windows.Forms.Label
        Me.Label134 = New System.Windows.Forms.Label
        Me.CobINB = New System.Windows.Forms.ComboBox
        Me.CobSeisDuNB = New System.Windows.Forms.ComboBox
        Me.GroupBoxOld = New System.Windows.Forms.GroupBox
        Me.Label127 = New System.Windows.Forms.Label
        Me.Label128 = New System.Windows.Forms.Label
        Me.Label129 = New System.Windows.Forms.Label
        Me.CobJinYuanOld = New System.Windows.Forms.ComboBox
        Me.CobChangDiOld = New System.Windows.Forms.ComboBox
        Me.CobSeisDuOld = New System.Windows.Forms.ComboBox
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.TxtAngleWall = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.TxtAngleIn = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.TxtAngleAn = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.TxtRouReal = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.TxtRouDui = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.CobMat = New System.Windows.Forms.ComboBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.TxtMHtotal = New System.Windows.Forms.TextBox
        Me.ChBMH = New System.Windows.Forms.CheckBox
        Me.ChBPlat = New System.Windows.Forms.CheckBox
        Me.TxtPlattotal = New System.Windows.Forms.TextBox
        Me.ChBHeat = New System.Windows.Forms.CheckBox
        Me.TxtHeattotal = New System.Windows.Forms.TextBox
        Me.ChBInM = New System.Windows.Forms.CheckBox
        Me.TxtInMtotal = New System.Windows.Forms.TextBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.TxtHmat = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.TxtH00 = New System.Windows.Forms.TextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.TxtLiveTop = New System.Windows.Forms.TextBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.TxtLeme = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.TxtMme = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtDi = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.TxtTemp = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.TxtPout = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.TxtWeldFi = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.TxtP0 = New System.Windows.Forms.TextBox
        Me.TxtEquipTop = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.TxtPsnow = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.CobWindABC = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.TxtWindP = New System.Windows.Forms.TextBox
        Me.GroupBoxNew = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.CobJinYuan = New System.Windows.Forms.ComboBox
        Me.CobChangDi = New System.Windows.Forms.ComboBox
        Me.CobSeisDu = New System.Windows.Forms.ComboBox
        Me.TabP2 = New System.Windows.Forms.TabPage
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtCmain = New System.Windows.Forms.TextBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.TxtRouMain = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.TxtSigMainA = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.TxtEmain = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.CobMatMain = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.PanelMat = New System.Windows.Forms.Panel
        Me.CobMainMat1 = New System.Windows.Forms.ComboBox
        Me.CobMainMat2 = New System.Windows.Forms.ComboBox
        Me.CobMainMat3 = New System.Windows.Forms.ComboBox
        Me.CobMainMat4 = New System.Windows.Forms.ComboBox
        Me.CobMainMat5 = New System.Windows.Forms.ComboBox
        Me.CobMainMat6 = New System.Windows.Forms.ComboBox
        Me.CobMainMat7 = New System.Windows.Forms.ComboBox
        Me.CobMainMat8 = New System.Windows.Forms.ComboBox
        Me.CobMainMat9 = New System.Windows.Forms.ComboBox
        Me.CobMainMat10 = New System.Windows.Forms.ComboBox
        Me.ChBMatSame = New System.Windows.Forms.CheckBox
        Me.RaBFe = New System.Windows.Forms.RadioButton
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.RichMainMH = New System.Windows.Forms.RichTextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtNmain = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Lab1 = New System.Windows.Forms.Label
        Me.Lab2 = New System.Windows.Forms.Label
        Me.Lab3 = New System.Windows.Forms.Label
        Me.Lab4 = New System.Windows.Forms.Label
        Me.Lab5 = New System.Windows.Forms.Label
        Me.Lab6 = New System.Windows.Forms.Label
        Me.Lab7 = New System.Windows.Forms.Label
        Me.Lab8 = New System.Windows.Forms.Label
        Me.Lab9 = New System.Windows.Forms.Label
        Me.Lab10 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.RichDeltnMain = New System.Windows.Forms.RichTextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.RichMain = New System.Windows.Forms.RichTextBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.RichMainPlat = New System.Windows.Forms.RichTextBox
        Me.RichMainHeat = New System.Windows.Forms.RichTextBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.RichMainInM = New System.Windows.Forms.RichTextBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label120 = New System.Windows.Forms.Label
        Me.RaBAl = New System.Windows.Forms.RadioButton
        Me.TabP3 = New System.Windows.Forms.TabPage
        Me.RaBdajie = New System.Windows.Forms.RadioButton
        Me.RaBduijie = New System.Windows.Forms.RadioButton
        Me.ChkBoxRtube = New System.Windows.Forms.CheckBox
        Me.GpBoxRTube = New System.Windows.Forms.GroupBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.TxtHskirthh = New System.Windows.Forms.TextBox
        Me.TxtSlm1 = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.TxtSbm1 = New System.Windows.Forms.TextBox
        Me.Label86 = New System.Windows.Forms.Label
        Me.TxtSdeltm1 = New System.Windows.Forms.TextBox
        Me.Label87 = New System.Windows.Forms.Label
        Me.TxtSdeltm2 = New System.Windows.Forms.TextBox
        Me.TxtSbm2 = New System.Windows.Forms.TextBox
        Me.Label88 = New System.Windows.Forms.Label
        Me.Label89 = New System.Windows.Forms.Label
        Me.TxtSlm2 = New System.Windows.Forms.TextBox
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.TxtAngleSkirt = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtCskirt = New System.Windows.Forms.TextBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.TxtRouSkirt = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.TxtSigSkirtA = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.TxtEskirt = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.CobMatSkirt = New System.Windows.Forms.ComboBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.PanelMatSkirt = New System.Windows.Forms.Panel
        Me.CobSkirtMat1 = New System.Windows.Forms.ComboBox
        Me.CobSkirtMat2 = New System.Windows.Forms.ComboBox
        Me.CobSkirtMat3 = New System.Windows.Forms.ComboBox
        Me.CobSkirtMat4 = New System.Windows.Forms.ComboBox
        Me.CobSkirtMat5 = New System.Windows.Forms.ComboBox
        Me.CobSkirtMat6 = New System.Windows.Forms.ComboBox
        Me.CobSkirtMat7 = New System.Windows.Forms.ComboBox
        Me.CobSkirtMat8 = New System.Windows.Forms.ComboBox
        Me.CobSkirtMat9 = New System.Windows.Forms.ComboBox
        Me.CobSkirtMat10 = New System.Windows.Forms.ComboBox
        Me.ChBMatSameS = New System.Windows.Forms.CheckBox
        Me.RaBFeSkirt = New System.Windows.Forms.RadioButton
        Me.Label121 = New System.Windows.Forms.Label
        Me.RaBAlSkirt = New System.Windows.Forms.RadioButton
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.RichSkirtMH = New System.Windows.Forms.RichTextBox
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.RichSkirtPlat = New System.Windows.Forms.RichTextBox
        Me.RichSkirtHeat = New System.Windows.Forms.RichTextBox
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.RichSkirtInM = New System.Windows.Forms.RichTextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.TxtNSkirt = New System.Windows.Forms.TextBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Lab11 = New System.Windows.Forms.Label
        Me.Lab12 = New System.Windows.Forms.Label
        Me.Lab13 = New System.Windows.Forms.Label
        Me.Lab14 = New System.Windows.Forms.Label
        Me.Lab15 = New System.Windows.Forms.Label
        Me.Lab16 = New System.Windows.Forms.Label
        Me.Lab17 = New System.Windows.Forms.Label
        Me.Lab18 = New System.Windows.Forms.Label
        Me.Lab19 = New System.Windows.Forms.Label
        Me.Lab20 = New System.Windows.Forms.Label
        Me.RichDeltnSkirt = New System.Windows.Forms.RichTextBox
        Me.RichSkirt = New System.Windows.Forms.RichTextBox
        Me.Label150 = New System.Windows.Forms.Label
        Me.TabP4 = New System.Windows.Forms.TabPage
        Me.Label151 = New System.Windows.Forms.Label
        Me.TxtDoTop = New System.Windows.Forms.TextBox
        Me.CobTopTube = New System.Windows.Forms.ComboBox
        Me.Label152 = New System.Windows.Forms.Label
        Me.Button9 = New System.Windows.Forms.Button
        Me.GpBoxPLname = New System.Windows.Forms.GroupBox
        Me.BtnPLname = New System.Windows.Forms.Button
        Me.Label137 = New System.Windows.Forms.Label
        Me.CobPLname = New System.Windows.Forms.ComboBox
        Me.RaBPlate = New System.Windows.Forms.RadioButton
        Me.GpBoxArc = New System.Windows.Forms.GroupBox
        Me.Label136 = New System.Windows.Forms.Label
        Me.TxtRn = New System.Windows.Forms.TextBox
        Me.GpBoxCone = New System.Windows.Forms.GroupBox
        Me.BtnConeName = New System.Windows.Forms.Button
        Me.Label138 = New System.Windows.Forms.Label
        Me.CobConeName = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtTopTheta = New System.Windows.Forms.TextBox
        Me.RaBArc = New System.Windows.Forms.RadioButton
        Me.RaBCone = New System.Windows.Forms.RadioButton
        Me.Label135 = New System.Windows.Forms.Label
        Me.CobLsteel = New System.Windows.Forms.ComboBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.Label82 = New System.Windows.Forms.Label
        Me.TxtRoutop = New System.Windows.Forms.TextBox
        Me.Label83 = New System.Windows.Forms.Label
        Me.TxtSigtopA = New System.Windows.Forms.TextBox
        Me.Label84 = New System.Windows.Forms.Label
        Me.TxtEtop = New System.Windows.Forms.TextBox
        Me.Label85 = New System.Windows.Forms.Label
        Me.CobMattop = New System.Windows.Forms.ComboBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.TxtCBot = New System.Windows.Forms.TextBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.TxtRouBot = New System.Windows.Forms.TextBox
        Me.Label70 = New System.Windows.Forms.Label
        Me.TxtSigBotA = New System.Windows.Forms.TextBox
        Me.Label71 = New System.Windows.Forms.Label
        Me.TxtEbot = New System.Windows.Forms.TextBox
        Me.Label72 = New System.Windows.Forms.Label
        Me.CobMatBot = New System.Windows.Forms.ComboBox
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.PanelMatBot = New System.Windows.Forms.Panel
        Me.CobBotMat1 = New System.Windows.Forms.ComboBox
        Me.CobBotMat2 = New System.Windows.Forms.ComboBox
        Me.CobBotMat3 = New System.Windows.Forms.ComboBox
        Me.CobBotMat4 = New System.Windows.Forms.ComboBox
        Me.CobBotMat5 = New System.Windows.Forms.ComboBox
        Me.CobBotMat6 = New System.Windows.Forms.ComboBox
        Me.CobBotMat7 = New System.Windows.Forms.ComboBox
        Me.CobBotMat8 = New System.Windows.Forms.ComboBox
        Me.CobBotMat9 = New System.Windows.Forms.ComboBox
        Me.CobBotMat10 = New System.Windows.Forms.ComboBox
        Me.ChBMatSameB = New System.Windows.Forms.CheckBox
        Me.RaBFeBot = New System.Windows.Forms.RadioButton
        Me.Label122 = New System.Windows.Forms.Label
        Me.RaBAlBot = New System.Windows.Forms.RadioButton
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.Label80 = New System.Windows.Forms.Label
        Me.Label81 = New System.Windows.Forms.Label
        Me.TxtNbot = New System.Windows.Forms.TextBox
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
        Me.RichDeltnBot = New System.Windows.Forms.RichTextBox
        Me.RichHbot = New System.Windows.Forms.RichTextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.Txtdeltntop = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.TxtBotTheta = New System.Windows.Forms.TextBox
        Me.TxtCtop = New System.Windows.Forms.TextBox
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.TxtNbeam = New System.Windows.Forms.TextBox
        Me.Label75 = New System.Windows.Forms.Label
        Me.TxtWbeam = New System.Windows.Forms.TextBox
        Me.Label139 = New System.Windows.Forms.Label
        Me.CobSteelStyle = New System.Windows.Forms.ComboBox
        Me.CobSteelID = New System.Windows.Forms.ComboBox
        Me.Label140 = New System.Windows.Forms.Label
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.ChBjiaogang = New System.Windows.Forms.CheckBox
        Me.Label141 = New System.Windows.Forms.Label
        Me.TxtJiaoL1 = New System.Windows.Forms.TextBox
        Me.Label142 = New System.Windows.Forms.Label
        Me.TxtJiaot1 = New System.Windows.Forms.TextBox
        Me.TxtJiaoL2 = New System.Windows.Forms.TextBox
        Me.Label143 = New System.Windows.Forms.Label
        Me.Label144 = New System.Windows.Forms.Label
        Me.TxtJiaot2 = New System.Windows.Forms.TextBox
        Me.Label145 = New System.Windows.Forms.Label
        Me.TxtLweldL1 = New System.Windows.Forms.TextBox
        Me.Label146 = New System.Windows.Forms.Label
        Me.TxtLweldt1 = New System.Windows.Forms.TextBox
        Me.TxtLweldL2 = New System.Windows.Forms.TextBox
        Me.Label147 = New System.Windows.Forms.Label
        Me.Label148 = New System.Windows.Forms.Label
        Me.TxtLweldt2 = New System.Windows.Forms.TextBox
        Me.Label149 = New System.Windows.Forms.Label
        Me.Label153 = New System.Windows.Forms.Label
        Me.Label154 = New System.Windows.Forms.Label
        Me.TxtDoBot = New System.Windows.Forms.TextBox
        Me.CobBotTube = New System.Windows.Forms.ComboBox
        Me.TabP5 = New System.Windows.Forms.TabPage
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.Label119 = New System.Windows.Forms.Label
        Me.Label118 = New System.Windows.Forms.Label
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.ChBDian = New System.Windows.Forms.CheckBox
        Me.RaBFen = New System.Windows.Forms.RadioButton
        Me.Label111 = New System.Windows.Forms.Label
        Me.TxtSigGaiA = New System.Windows.Forms.TextBox
        Me.Label112 = New System.Windows.Forms.Label
        Me.CobMatGai = New System.Windows.Forms.ComboBox
        Me.Label113 = New System.Windows.Forms.Label
        Me.Txtd3 = New System.Windows.Forms.TextBox
        Me.TxtDeltGai = New System.Windows.Forms.TextBox
        Me.Label114 = New System.Windows.Forms.Label
        Me.TxtL3 = New System.Windows.Forms.TextBox
        Me.Label115 = New System.Windows.Forms.Label
        Me.TxtDeltDian = New System.Windows.Forms.TextBox
        Me.Label116 = New System.Windows.Forms.Label
        Me.RaBHuan = New System.Windows.Forms.RadioButton
        Me.Txtd2 = New System.Windows.Forms.TextBox
        Me.Label110 = New System.Windows.Forms.Label
        Me.Label117 = New System.Windows.Forms.Label
        Me.TxtL4 = New System.Windows.Forms.TextBox
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.Label101 = New System.Windows.Forms.Label
        Me.TxtEJin = New System.Windows.Forms.TextBox
        Me.Label104 = New System.Windows.Forms.Label
        Me.TxtSigJinA = New System.Windows.Forms.TextBox
        Me.Label105 = New System.Windows.Forms.Label
        Me.CobMatJin = New System.Windows.Forms.ComboBox
        Me.Label106 = New System.Windows.Forms.Label
        Me.TxtNJin = New System.Windows.Forms.TextBox
        Me.TxtLkJin = New System.Windows.Forms.TextBox
        Me.Label107 = New System.Windows.Forms.Label
        Me.TxtL2Jin = New System.Windows.Forms.TextBox
        Me.Label108 = New System.Windows.Forms.Label
        Me.TxtDeltJin = New System.Windows.Forms.TextBox
        Me.Label109 = New System.Windows.Forms.Label
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.CobBoltID = New System.Windows.Forms.ComboBox
        Me.Label99 = New System.Windows.Forms.Label
        Me.TxtCBolt = New System.Windows.Forms.TextBox
        Me.Label100 = New System.Windows.Forms.Label
        Me.TxtSigBoltA = New System.Windows.Forms.TextBox
        Me.Label102 = New System.Windows.Forms.Label
        Me.CobMatBolt = New System.Windows.Forms.ComboBox
        Me.Label103 = New System.Windows.Forms.Label
        Me.TxtNBolt = New System.Windows.Forms.TextBox
        Me.Label130 = New System.Windows.Forms.Label
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.TxtLBase = New System.Windows.Forms.TextBox
        Me.ChBRib = New System.Windows.Forms.CheckBox
        Me.Label91 = New System.Windows.Forms.Label
        Me.TxtRouBase = New System.Windows.Forms.TextBox
        Me.Label92 = New System.Windows.Forms.Label
        Me.TxtSigBaseA = New System.Windows.Forms.TextBox
        Me.Label93 = New System.Windows.Forms.Label
        Me.TxtEBase = New System.Windows.Forms.TextBox
        Me.Label94 = New System.Windows.Forms.Label
        Me.CobMatBase = New System.Windows.Forms.ComboBox
        Me.Label95 = New System.Windows.Forms.Label
        Me.TxtDiBase = New System.Windows.Forms.TextBox
        Me.Label96 = New System.Windows.Forms.Label
        Me.TxtDoBase = New System.Windows.Forms.TextBox
        Me.Label97 = New System.Windows.Forms.Label
        Me.TxtDeltBase = New System.Windows.Forms.TextBox
        Me.Label98 = New System.Windows.Forms.Label
        Me.TxtbBase = New System.Windows.Forms.TextBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.RichResults = New System.Windows.Forms.RichTextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.TabP0.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.TabP1.SuspendLayout()
        Me.GpBoxNB.SuspendLayout()
        Me.GroupBoxOld.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBoxNew.SuspendLayout()
        Me.TabP2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.PanelMat.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabP3.SuspendLayout()
        Me.GpBoxRTube.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.PanelMatSkirt.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabP4.SuspendLayout()
        Me.GpBoxPLname.SuspendLayout()
        Me.GpBoxArc.SuspendLayout()
        Me.GpBoxCone.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.PanelMatBot.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TabP5.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabP0)
        Me.TabControl1.Controls.Add(Me.TabP1)
        Me.TabControl1.Controls.Add(Me.TabP2)
        Me.TabControl1.Controls.Add(Me.TabP3)
        Me.TabControl1.Controls.Add(Me.TabP4)
        Me.TabControl1.Controls.Add(Me.TabP5)
        Me.TabControl1.Location = New System.Drawing.Point(4, 4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(748, 612)
        Me.TabControl1.TabIndex = 0
        '
        'TabP0
        '
        Me.TabP0.Controls.Add(Me.Panel4)
        Me.TabP0.Controls.Add(Me.Label126)
        Me.TabP0.Controls.Add(Me.RabNew)
        Me.TabP0.Controls.Add(Me.RaBOld)
        Me.TabP0.Controls.Add(Me.Label123)
        Me.TabP0.Controls.Add(Me.TxtProject)
        Me.TabP0.Controls.Add(Me.Label124)
        Me.TabP0.Controls.Add(Me.TxtEquipNum)
        Me.TabP0.Controls.Add(Me.Label125)
        Me.TabP0.Controls.Add(Me.TxtDesigner)
        Me.TabP0.Controls.Add(Me.PictureBox1)
        Me.TabP0.Location = New System.Drawing.Point(4, 23)
        Me.TabP0.Name = "TabP0"
        Me.TabP0.Size = New System.Drawing.Size(740, 585)
        Me.TabP0.TabIndex = 6
        Me.TabP0.Text = "模型示意图"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label131)
        Me.Panel4.Controls.Add(Me.RaBMatSelFe)
        Me.Panel4.Controls.Add(Me.RaBMatSelAl)
        Me.Panel4.Location = New System.Drawing.Point(492, 252)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(244, 100)
        Me.Panel4.TabIndex = 85
        '
        'Label131
        '
        Me.Label131.Location = New System.Drawing.Point(6, 10)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(112, 16)
        Me.Label131.TabIndex = 87
        Me.Label131.Text = "材料选择："
        '
        'RaBMatSelFe
        '
        Me.RaBMatSelFe.Checked = True
        Me.RaBMatSelFe.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.RaBMatSelFe.Location = New System.Drawing.Point(6, 34)
        Me.RaBMatSelFe.Name = "RaBMatSelFe"
        Me.RaBMatSelFe.Size = New System.Drawing.Size(232, 24)
        Me.RaBMatSelFe.TabIndex = 85
        Me.RaBMatSelFe.TabStop = True
        Me.RaBMatSelFe.Text = "钢材"
        '
        'RaBMatSelAl
        '
        Me.RaBMatSelAl.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.RaBMatSelAl.Location = New System.Drawing.Point(6, 62)
        Me.RaBMatSelAl.Name = "RaBMatSelAl"
        Me.RaBMatSelAl.Size = New System.Drawing.Size(232, 28)
        Me.RaBMatSelAl.TabIndex = 86
        Me.RaBMatSelAl.Text = "铝材"
        '
        'Label126
        '
        Me.Label126.Location = New System.Drawing.Point(500, 168)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(112, 16)
        Me.Label126.TabIndex = 84
        Me.Label126.Text = "标准选择："
        '
        'RabNew
        '
        Me.RabNew.Checked = True
        Me.RabNew.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.RabNew.Location = New System.Drawing.Point(500, 192)
        Me.RabNew.Name = "RabNew"
        Me.RabNew.Size = New System.Drawing.Size(232, 24)
        Me.RabNew.TabIndex = 3
        Me.RabNew.TabStop = True
        Me.RabNew.Text = "NB/T 47003.2-2009 固体料仓"
        '
        'RaBOld
        '
        Me.RaBOld.Enabled = False
        Me.RaBOld.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.RaBOld.Location = New System.Drawing.Point(500, 220)
        Me.RaBOld.Name = "RaBOld"
        Me.RaBOld.Size = New System.Drawing.Size(232, 28)
        Me.RaBOld.TabIndex = 4
        Me.RaBOld.Text = "JB/T 4735-97 钢制焊接常压容器"
        '
        'Label123
        '
        Me.Label123.Location = New System.Drawing.Point(500, 64)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(80, 16)
        Me.Label123.TabIndex = 73
        Me.Label123.Text = "项目名称："
        '
        'TxtProject
        '
        Me.TxtProject.Location = New System.Drawing.Point(580, 60)
        Me.TxtProject.Name = "TxtProject"
        Me.TxtProject.Size = New System.Drawing.Size(140, 23)
        Me.TxtProject.TabIndex = 0
        Me.TxtProject.Text = ""
        '
        'Label124
        '
        Me.Label124.Location = New System.Drawing.Point(500, 120)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(80, 16)
        Me.Label124.TabIndex = 71
        Me.Label124.Text = "设备位号："
        '
        'TxtEquipNum
        '
        Me.TxtEquipNum.Location = New System.Drawing.Point(580, 116)
        Me.TxtEquipNum.Name = "TxtEquipNum"
        Me.TxtEquipNum.Size = New System.Drawing.Size(140, 23)
        Me.TxtEquipNum.TabIndex = 2
        Me.TxtEquipNum.Text = ""
        '
        'Label125
        '
        Me.Label125.Location = New System.Drawing.Point(500, 92)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(68, 16)
        Me.Label125.TabIndex = 69
        Me.Label125.Text = "设计人："
        '
        'TxtDesigner
        '
        Me.TxtDesigner.Location = New System.Drawing.Point(580, 88)
        Me.TxtDesigner.Name = "TxtDesigner"
        Me.TxtDesigner.Size = New System.Drawing.Size(140, 23)
        Me.TxtDesigner.TabIndex = 1
        Me.TxtDesigner.Text = ""
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(4, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(476, 576)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'TabP1
        '
        Me.TabP1.Controls.Add(Me.GpBoxNB)
        Me.TabP1.Controls.Add(Me.GroupBoxOld)
        Me.TabP1.Controls.Add(Me.GroupBox17)
        Me.TabP1.Controls.Add(Me.GroupBox8)
        Me.TabP1.Controls.Add(Me.GroupBox7)
        Me.TabP1.Controls.Add(Me.GroupBox4)
        Me.TabP1.Controls.Add(Me.GroupBoxNew)
        Me.TabP1.Location = New System.Drawing.Point(4, 23)
        Me.TabP1.Name = "TabP1"
        Me.TabP1.Size = New System.Drawing.Size(740, 585)
        Me.TabP1.TabIndex = 3
        Me.TabP1.Text = "设计条件"
        '
        'GpBoxNB
        '
        Me.GpBoxNB.Controls.Add(Me.TxtZitaNB)
        Me.GpBoxNB.Controls.Add(Me.Label132)
        Me.GpBoxNB.Controls.Add(Me.Label133)
        Me.GpBoxNB.Controls.Add(Me.Label134)
        Me.GpBoxNB.Controls.Add(Me.CobINB)
        Me.GpBoxNB.Controls.Add(Me.CobSeisDuNB)
        Me.GpBoxNB.Location = New System.Drawing.Point(264, 124)
        Me.GpBoxNB.Name = "GpBoxNB"
        Me.GpBoxNB.Size = New System.Drawing.Size(228, 112)
        Me.GpBoxNB.TabIndex = 72
        Me.GpBoxNB.TabStop = False
        Me.GpBoxNB.Text = "地震载荷数据（新标准）"
        '
        'TxtZitaNB
        '
        Me.TxtZitaNB.Location = New System.Drawing.Point(140, 52)
        Me.TxtZitaNB.Name = "TxtZitaNB"
        Me.TxtZitaNB.Size = New System.Drawing.Size(72, 23)
        Me.TxtZitaNB.TabIndex = 30
        Me.TxtZitaNB.Text = "0.03"
        '
        'Label132
        '
        Me.Label132.Location = New System.Drawing.Point(16, 84)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(122, 16)
        Me.Label132.TabIndex = 29
        Me.Label132.Text = "物料有关使用系数"
        '
        'Label133
        '
        Me.Label133.Location = New System.Drawing.Point(16, 56)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(112, 16)
        Me.Label133.TabIndex = 28
        Me.Label133.Text = "一阶振型阻尼比"
        '
        'Label134
        '
        Me.Label134.Location = New System.Drawing.Point(16, 28)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(108, 16)
        Me.Label134.TabIndex = 27
        Me.Label134.Text = "基本地震加速度"
        '
        'CobINB
        '
        Me.CobINB.Location = New System.Drawing.Point(140, 80)
        Me.CobINB.Name = "CobINB"
        Me.CobINB.Size = New System.Drawing.Size(72, 22)
        Me.CobINB.TabIndex = 16
        '
        'CobSeisDuNB
        '
        Me.CobSeisDuNB.Location = New System.Drawing.Point(140, 24)
        Me.CobSeisDuNB.Name = "CobSeisDuNB"
        Me.CobSeisDuNB.Size = New System.Drawing.Size(72, 22)
        Me.CobSeisDuNB.TabIndex = 14
        '
        'GroupBoxOld
        '
        Me.GroupBoxOld.Controls.Add(Me.Label127)
        Me.GroupBoxOld.Controls.Add(Me.Label128)
        Me.GroupBoxOld.Controls.Add(Me.Label129)
        Me.GroupBoxOld.Controls.Add(Me.CobJinYuanOld)
        Me.GroupBoxOld.Controls.Add(Me.CobChangDiOld)
        Me.GroupBoxOld.Controls.Add(Me.CobSeisDuOld)
        Me.GroupBoxOld.Location = New System.Drawing.Point(264, 240)
        Me.GroupBoxOld.Name = "GroupBoxOld"
        Me.GroupBoxOld.Size = New System.Drawing.Size(228, 108)
        Me.GroupBoxOld.TabIndex = 71
        Me.GroupBoxOld.TabStop = False
        Me.GroupBoxOld.Text = "地震载荷数据（旧标准）"
        '
        'Label127
        '
        Me.Label127.Location = New System.Drawing.Point(16, 84)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(92, 16)
        Me.Label127.TabIndex = 29
        Me.Label127.Text = "场地土类别"
        '
        'Label128
        '
        Me.Label128.Location = New System.Drawing.Point(16, 56)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(104, 16)
        Me.Label128.TabIndex = 28
        Me.Label128.Text = "近震远震"
        '
        'Label129
        '
        Me.Label129.Location = New System.Drawing.Point(16, 28)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(108, 16)
        Me.Label129.TabIndex = 27
        Me.Label129.Text = "设计烈度"
        '
        'CobJinYuanOld
        '
        Me.CobJinYuanOld.Location = New System.Drawing.Point(140, 52)
        Me.CobJinYuanOld.Name = "CobJinYuanOld"
        Me.CobJinYuanOld.Size = New System.Drawing.Size(72, 22)
        Me.CobJinYuanOld.TabIndex = 15
        '
        'CobChangDiOld
        '
        Me.CobChangDiOld.Location = New System.Drawing.Point(140, 80)
        Me.CobChangDiOld.Name = "CobChangDiOld"
        Me.CobChangDiOld.Size = New System.Drawing.Size(72, 22)
        Me.CobChangDiOld.TabIndex = 16
        '
        'CobSeisDuOld
        '
        Me.CobSeisDuOld.Location = New System.Drawing.Point(140, 24)
        Me.CobSeisDuOld.Name = "CobSeisDuOld"
        Me.CobSeisDuOld.Size = New System.Drawing.Size(72, 22)
        Me.CobSeisDuOld.TabIndex = 14
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.Label31)
        Me.GroupBox17.Controls.Add(Me.TxtAngleWall)
        Me.GroupBox17.Controls.Add(Me.Label27)
        Me.GroupBox17.Controls.Add(Me.TxtAngleIn)
        Me.GroupBox17.Controls.Add(Me.Label28)
        Me.GroupBox17.Controls.Add(Me.TxtAngleAn)
        Me.GroupBox17.Controls.Add(Me.Label29)
        Me.GroupBox17.Controls.Add(Me.TxtRouReal)
        Me.GroupBox17.Controls.Add(Me.Label30)
        Me.GroupBox17.Controls.Add(Me.TxtRouDui)
        Me.GroupBox17.Controls.Add(Me.Label26)
        Me.GroupBox17.Controls.Add(Me.CobMat)
        Me.GroupBox17.Location = New System.Drawing.Point(496, 12)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(236, 196)
        Me.GroupBox17.TabIndex = 70
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "物料参数"
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(8, 168)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(124, 16)
        Me.Label31.TabIndex = 81
        Me.Label31.Text = "与仓壁摩擦角(°)"
        '
        'TxtAngleWall
        '
        Me.TxtAngleWall.Location = New System.Drawing.Point(136, 164)
        Me.TxtAngleWall.Name = "TxtAngleWall"
        Me.TxtAngleWall.Size = New System.Drawing.Size(88, 23)
        Me.TxtAngleWall.TabIndex = 26
        Me.TxtAngleWall.Text = ""
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(8, 140)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(112, 16)
        Me.Label27.TabIndex = 79
        Me.Label27.Text = "内摩擦角(°)"
        '
        'TxtAngleIn
        '
        Me.TxtAngleIn.Location = New System.Drawing.Point(136, 136)
        Me.TxtAngleIn.Name = "TxtAngleIn"
        Me.TxtAngleIn.Size = New System.Drawing.Size(88, 23)
        Me.TxtAngleIn.TabIndex = 25
        Me.TxtAngleIn.Text = ""
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(8, 112)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(124, 16)
        Me.Label28.TabIndex = 77
        Me.Label28.Text = "安息角(°)"
        '
        'TxtAngleAn
        '
        Me.TxtAngleAn.Location = New System.Drawing.Point(136, 108)
        Me.TxtAngleAn.Name = "TxtAngleAn"
        Me.TxtAngleAn.Size = New System.Drawing.Size(88, 23)
        Me.TxtAngleAn.TabIndex = 24
        Me.TxtAngleAn.Text = ""
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(8, 84)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(124, 16)
        Me.Label29.TabIndex = 75
        Me.Label29.Text = "真密度(Kg/m3)"
        '
        'TxtRouReal
        '
        Me.TxtRouReal.Location = New System.Drawing.Point(136, 80)
        Me.TxtRouReal.Name = "TxtRouReal"
        Me.TxtRouReal.Size = New System.Drawing.Size(88, 23)
        Me.TxtRouReal.TabIndex = 23
        Me.TxtRouReal.Text = ""
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(8, 56)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(116, 16)
        Me.Label30.TabIndex = 73
        Me.Label30.Text = "堆积密度(Kg/m3)"
        '
        'TxtRouDui
        '
        Me.TxtRouDui.Location = New System.Drawing.Point(136, 52)
        Me.TxtRouDui.Name = "TxtRouDui"
        Me.TxtRouDui.Size = New System.Drawing.Size(88, 23)
        Me.TxtRouDui.TabIndex = 22
        Me.TxtRouDui.Text = ""
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(8, 28)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(68, 16)
        Me.Label26.TabIndex = 71
        Me.Label26.Text = "物料名称"
        '
        'CobMat
        '
        Me.CobMat.Location = New System.Drawing.Point(100, 24)
        Me.CobMat.Name = "CobMat"
        Me.CobMat.Size = New System.Drawing.Size(128, 22)
        Me.CobMat.TabIndex = 21
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.TxtMHtotal)
        Me.GroupBox8.Controls.Add(Me.ChBMH)
        Me.GroupBox8.Controls.Add(Me.ChBPlat)
        Me.GroupBox8.Controls.Add(Me.TxtPlattotal)
        Me.GroupBox8.Controls.Add(Me.ChBHeat)
        Me.GroupBox8.Controls.Add(Me.TxtHeattotal)
        Me.GroupBox8.Controls.Add(Me.ChBInM)
        Me.GroupBox8.Controls.Add(Me.TxtInMtotal)
        Me.GroupBox8.Location = New System.Drawing.Point(8, 360)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(316, 136)
        Me.GroupBox8.TabIndex = 57
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "附加质量  (默认平均分配到各段)"
        '
        'TxtMHtotal
        '
        Me.TxtMHtotal.Location = New System.Drawing.Point(216, 20)
        Me.TxtMHtotal.Name = "TxtMHtotal"
        Me.TxtMHtotal.Size = New System.Drawing.Size(88, 23)
        Me.TxtMHtotal.TabIndex = 17
        Me.TxtMHtotal.Text = ""
        '
        'ChBMH
        '
        Me.ChBMH.Location = New System.Drawing.Point(8, 20)
        Me.ChBMH.Name = "ChBMH"
        Me.ChBMH.Size = New System.Drawing.Size(192, 24)
        Me.ChBMH.TabIndex = 1
        Me.ChBMH.TabStop = False
        Me.ChBMH.Text = "分别输入  人孔附件(Kg)"
        '
        'ChBPlat
        '
        Me.ChBPlat.Location = New System.Drawing.Point(8, 49)
        Me.ChBPlat.Name = "ChBPlat"
        Me.ChBPlat.Size = New System.Drawing.Size(192, 24)
        Me.ChBPlat.TabIndex = 1
        Me.ChBPlat.TabStop = False
        Me.ChBPlat.Text = "分别输入  平台扶梯(Kg)"
        '
        'TxtPlattotal
        '
        Me.TxtPlattotal.Location = New System.Drawing.Point(216, 48)
        Me.TxtPlattotal.Name = "TxtPlattotal"
        Me.TxtPlattotal.Size = New System.Drawing.Size(88, 23)
        Me.TxtPlattotal.TabIndex = 18
        Me.TxtPlattotal.Text = ""
        '
        'ChBHeat
        '
        Me.ChBHeat.Location = New System.Drawing.Point(8, 78)
        Me.ChBHeat.Name = "ChBHeat"
        Me.ChBHeat.Size = New System.Drawing.Size(192, 24)
        Me.ChBHeat.TabIndex = 1
        Me.ChBHeat.TabStop = False
        Me.ChBHeat.Text = "分别输入  保温材料(Kg)"
        '
        'TxtHeattotal
        '
        Me.TxtHeattotal.Location = New System.Drawing.Point(216, 76)
        Me.TxtHeattotal.Name = "TxtHeattotal"
        Me.TxtHeattotal.Size = New System.Drawing.Size(88, 23)
        Me.TxtHeattotal.TabIndex = 19
        Me.TxtHeattotal.Text = ""
        '
        'ChBInM
        '
        Me.ChBInM.Location = New System.Drawing.Point(8, 107)
        Me.ChBInM.Name = "ChBInM"
        Me.ChBInM.Size = New System.Drawing.Size(192, 24)
        Me.ChBInM.TabIndex = 1
        Me.ChBInM.TabStop = False
        Me.ChBInM.Text = "分别输入  内件质量(Kg)"
        '
        'TxtInMtotal
        '
        Me.TxtInMtotal.Location = New System.Drawing.Point(216, 104)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub

End Class
