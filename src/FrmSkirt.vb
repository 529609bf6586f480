' Declares the controls of the FrmSkirt form as fields: text boxes, combo boxes, check boxes,
' radio buttons, rich text boxes, group boxes, panels, buttons, labels and one tab control, plus a
' components container and a Screen field. No control is created, placed or given a value here, so
' each field stays Nothing until something assigns it. Most names come in families that share a
' stem, such as a Main set and a Skirt set, Old and New variants, and numbered Lab and Label
' series. Option Strict Off and Option Explicit On apply to this source file only.
Option Strict Off
Option Explicit On
Partial Public Class FrmSkirt
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Every control field below is Friend WithEvents. Friend lets any code in the same assembly
	''' reach the control directly. WithEvents lets a method bind to the control's events with a
	''' Handles clause. Assigning a new control to one of these fields detaches those handlers from
	''' the old instance and attaches them to the new one, so a control swapped in through the field
	''' keeps its handlers.
	''' </summary>
	Friend WithEvents TxtAngleWall As System.Windows.Forms.TextBox
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents Label8 As System.Windows.Forms.Label
	''' <summary>
	''' TabControl1 is the only TabControl field; nothing here says which controls sit on its pages.
	''' </summary>
	Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
	Friend WithEvents Label11 As System.Windows.Forms.Label
	''' <summary>
	''' TxtNmain, TxtNSkirt and TxtNbot share an N stem and are each declared beside a RichDeltn
	''' rich text box (RichDeltnMain, RichDeltnSkirt, RichDeltnBot). The declarations set up no link
	''' between them, so any tie between a count and its rich text box has to be made in code.
	''' </summary>
	Friend WithEvents TxtNmain As System.Windows.Forms.TextBox
	Friend WithEvents RichDeltnMain As System.Windows.Forms.RichTextBox
	Friend WithEvents RichMain As System.Windows.Forms.RichTextBox
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Friend WithEvents Label14 As System.Windows.Forms.Label
	Friend WithEvents Label15 As System.Windows.Forms.Label
	Friend WithEvents Label16 As System.Windows.Forms.Label
	Friend WithEvents Label12 As System.Windows.Forms.Label
	Friend WithEvents RichResults As System.Windows.Forms.RichTextBox
	Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
	Friend WithEvents Label47 As System.Windows.Forms.Label
	Friend WithEvents TxtPsnow As System.Windows.Forms.TextBox
	Friend WithEvents Label25 As System.Windows.Forms.Label
	Friend WithEvents CobWindABC As System.Windows.Forms.ComboBox
	Friend WithEvents Label24 As System.Windows.Forms.Label
	Friend WithEvents TxtWindP As System.Windows.Forms.TextBox
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents CobJinYuan As System.Windows.Forms.ComboBox
	Friend WithEvents CobChangDi As System.Windows.Forms.ComboBox
	Friend WithEvents CobSeisDu As System.Windows.Forms.ComboBox
	Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
	Friend WithEvents Label38 As System.Windows.Forms.Label
	Friend WithEvents TxtTemp As System.Windows.Forms.TextBox
	Friend WithEvents Label37 As System.Windows.Forms.Label
	Friend WithEvents TxtPout As System.Windows.Forms.TextBox
	Friend WithEvents Label36 As System.Windows.Forms.Label
	Friend WithEvents TxtWeldFi As System.Windows.Forms.TextBox
	Friend WithEvents Label33 As System.Windows.Forms.Label
	Friend WithEvents TxtP0 As System.Windows.Forms.TextBox
	Friend WithEvents Lab10 As System.Windows.Forms.Label
	Friend WithEvents TxtDi As System.Windows.Forms.TextBox
	Friend WithEvents Label34 As System.Windows.Forms.Label
	Friend WithEvents TxtMme As System.Windows.Forms.TextBox
	Friend WithEvents Label52 As System.Windows.Forms.Label
	Friend WithEvents TxtLeme As System.Windows.Forms.TextBox
	Friend WithEvents Label53 As System.Windows.Forms.Label
	Friend WithEvents TxtLiveTop As System.Windows.Forms.TextBox
	Friend WithEvents TxtEquipTop As System.Windows.Forms.TextBox
	Friend WithEvents Label54 As System.Windows.Forms.Label
	Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
	''' <summary>
	''' Each check box in this group has a TextBox whose name shares its stem and ends in total:
	''' ChBMH with TxtMHtotal, ChBPlat with TxtPlattotal, ChBHeat with TxtHeattotal, and ChBInM with
	''' TxtInMtotal. Enabling a total from its box, or summing into it, must come from
	''' event-handling code, because these fields carry no binding.
	''' </summary>
	Friend WithEvents ChBMH As System.Windows.Forms.CheckBox
	Friend WithEvents TxtMHtotal As System.Windows.Forms.TextBox
	Friend WithEvents ChBPlat As System.Windows.Forms.CheckBox
	Friend WithEvents Lab9 As System.Windows.Forms.Label
	Friend WithEvents TxtPlattotal As System.Windows.Forms.TextBox
	Friend WithEvents ChBHeat As System.Windows.Forms.CheckBox
	Friend WithEvents TxtHeattotal As System.Windows.Forms.TextBox
	Friend WithEvents ChBInM As System.Windows.Forms.CheckBox
	Friend WithEvents TxtInMtotal As System.Windows.Forms.TextBox
	''' <summary>
	''' RichMainMH, RichMainPlat, RichMainHeat and RichMainInM use the same four stems as the check
	''' boxes above. They are repeated further down with a Skirt prefix: RichSkirtMH, RichSkirtPlat,
	''' RichSkirtHeat and RichSkirtInM.
	''' </summary>
	Friend WithEvents RichMainMH As System.Windows.Forms.RichTextBox
	Friend WithEvents Label55 As System.Windows.Forms.Label
	Friend WithEvents Label56 As System.Windows.Forms.Label
	Friend WithEvents RichMainPlat As System.Windows.Forms.RichTextBox
	Friend WithEvents RichMainHeat As System.Windows.Forms.RichTextBox
	Friend WithEvents Label57 As System.Windows.Forms.Label
	Friend WithEvents Label58 As System.Windows.Forms.Label
	Friend WithEvents Label59 As System.Windows.Forms.Label
	Friend WithEvents RichMainInM As System.Windows.Forms.RichTextBox
	Friend WithEvents Label60 As System.Windows.Forms.Label
	Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
	Friend WithEvents Label48 As System.Windows.Forms.Label
	''' <summary>
	''' The Main material set (CobMatMain, TxtCmain, TxtEmain, TxtSigMainA, TxtRouMain) is repeated
	''' for the skirt as CobMatSkirt, TxtCskirt, TxtEskirt, TxtSigSkirtA and TxtRouSkirt. CobMat is
	''' a third, separate combo box that belongs to neither set.
	''' </summary>
	Friend WithEvents TxtRouMain As System.Windows.Forms.TextBox
	Friend WithEvents Label40 As System.Windows.Forms.Label
	Friend WithEvents Lab8 As System.Windows.Forms.Label
	Friend WithEvents TxtSigMainA As System.Windows.Forms.TextBox
	Friend WithEvents Label41 As System.Windows.Forms.Label
	Friend WithEvents TxtEmain As System.Windows.Forms.TextBox
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents Label39 As System.Windows.Forms.Label
	Friend WithEvents CobMatMain As System.Windows.Forms.ComboBox
	Friend WithEvents TxtCmain As System.Windows.Forms.TextBox
	Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
	Friend WithEvents Label44 As System.Windows.Forms.Label
	Friend WithEvents Label46 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Panel3 As System.Windows.Forms.Panel
	Friend WithEvents Lab21 As System.Windows.Forms.Label
	Friend WithEvents Lab22 As System.Windows.Forms.Label
	Friend WithEvents Lab23 As System.Windows.Forms.Label
	Friend WithEvents Lab24 As System.Windows.Forms.Label
	Friend WithEvents Lab7 As System.Windows.Forms.Label
	Friend WithEvents Label23 As System.Windows.Forms.Label
	Friend WithEvents Label21 As System.Windows.Forms.Label
	Friend WithEvents Label19 As System.Windows.Forms.Label
	Friend WithEvents Label18 As System.Windows.Forms.Label
	Friend WithEvents Lab25 As System.Windows.Forms.Label
	Friend WithEvents Lab26 As System.Windows.Forms.Label
	Friend WithEvents Lab27 As System.Windows.Forms.Label
	Friend WithEvents Lab28 As System.Windows.Forms.Label
	Friend WithEvents Lab29 As System.Windows.Forms.Label
	Friend WithEvents Lab30 As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
	Friend WithEvents Label31 As System.Windows.Forms.Label
	Friend WithEvents Label27 As System.Windows.Forms.Label
	''' <summary>
	''' TxtAngleIn and TxtAngleAn belong to a wider group of angle inputs that also includes
	''' TxtAngleWall and TxtAngleSkirt. Any Text read from them is a String, and arithmetic on it
	''' depends on implicit conversion, which Option Strict Off permits in this file.
	''' </summary>
	Friend WithEvents TxtAngleIn As System.Windows.Forms.TextBox
	Friend WithEvents Label28 As System.Windows.Forms.Label
	Friend WithEvents TxtAngleAn As System.Windows.Forms.TextBox
	Friend WithEvents Label29 As System.Windows.Forms.Label
	Friend WithEvents TxtRouReal As System.Windows.Forms.TextBox
	Friend WithEvents Label30 As System.Windows.Forms.Label
	Friend WithEvents TxtRouDui As System.Windows.Forms.TextBox
	Friend WithEvents Label26 As System.Windows.Forms.Label
	Friend WithEvents CobMat As System.Windows.Forms.ComboBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label123 As System.Windows.Forms.Label
	Friend WithEvents Label124 As System.Windows.Forms.Label
	Friend WithEvents Button1 As System.Windows.Forms.Button
	Friend WithEvents Label125 As System.Windows.Forms.Label
	Friend WithEvents Button2 As System.Windows.Forms.Button
	''' <summary>
	''' Visual Basic identifiers are case-insensitive, so the mixed prefixes Rab and RaB name
	''' nothing different. RabNew could be written RaBNew, and no two fields in this class may
	''' differ only by letter case. The names RabNew and RaBOld mirror GroupBoxNew and GroupBoxOld.
	''' </summary>
	Friend WithEvents RabNew As System.Windows.Forms.RadioButton
	Friend WithEvents Button3 As System.Windows.Forms.Button
	Friend WithEvents RaBOld As System.Windows.Forms.RadioButton
	Friend WithEvents Label126 As System.Windows.Forms.Label
	Friend WithEvents Button4 As System.Windows.Forms.Button
	Friend WithEvents TxtProject As System.Windows.Forms.TextBox
	Friend WithEvents TxtEquipNum As System.Windows.Forms.TextBox
	Friend WithEvents Button5 As System.Windows.Forms.Button
	Friend WithEvents TxtDesigner As System.Windows.Forms.TextBox
	Friend WithEvents GroupBoxNew As System.Windows.Forms.GroupBox
	Friend WithEvents Button6 As System.Windows.Forms.Button
	Friend WithEvents GroupBoxOld As System.Windows.Forms.GroupBox
	Friend WithEvents Label127 As System.Windows.Forms.Label
	Friend WithEvents Label128 As System.Windows.Forms.Label
	Friend WithEvents Label129 As System.Windows.Forms.Label
	''' <summary>
	''' CobJinYuanOld, CobChangDiOld and CobSeisDuOld repeat the stems of CobJinYuan, CobChangDi and
	''' CobSeisDu with an Old suffix. They are separate controls, so code that reads one set does
	''' not see the other's selection.
	''' </summary>
	Friend WithEvents CobJinYuanOld As System.Windows.Forms.ComboBox
	Friend WithEvents CobChangDiOld As System.Windows.Forms.ComboBox
	Friend WithEvents CobSeisDuOld As System.Windows.Forms.ComboBox
	Friend WithEvents Panel4 As System.Windows.Forms.Panel
	Friend WithEvents Label131 As System.Windows.Forms.Label
	''' <summary>
	''' RaBMatSelFe and RaBMatSelAl use the same Fe and Al suffixes as RaBFeBot and RaBAlBot further
	''' down. Because these are four distinct radio buttons, choosing one of a pair does not set the
	''' matching button in the other pair.
	''' </summary>
	Friend WithEvents RaBMatSelFe As System.Windows.Forms.RadioButton
	Friend WithEvents RaBMatSelAl As System.Windows.Forms.RadioButton
	''' <summary>
	''' GpBoxNB groups fields that share the NB suffix: CobSeisDuNB, CobINB and TxtZitaNB.
	''' CobSeisDuNB is a third combo box with the CobSeisDu stem, alongside CobSeisDu and
	''' CobSeisDuOld.
	''' </summary>
	Friend WithEvents GpBoxNB As System.Windows.Forms.GroupBox
	Friend WithEvents Label132 As System.Windows.Forms.Label
	Friend WithEvents Label133 As System.Windows.Forms.Label
	Friend WithEvents Label134 As System.Windows.Forms.Label
	Friend WithEvents CobSeisDuNB As System.Windows.Forms.ComboBox
	Friend WithEvents CobINB As System.Windows.Forms.ComboBox
	Friend WithEvents TxtZitaNB As System.Windows.Forms.TextBox
	Friend WithEvents Panel2 As System.Windows.Forms.Panel
	Friend WithEvents Label13 As System.Windows.Forms.Label
	Friend WithEvents Label17 As System.Windows.Forms.Label
	Friend WithEvents Label20 As System.Windows.Forms.Label
	Friend WithEvents Label22 As System.Windows.Forms.Label
	Friend WithEvents Lab1 As System.Windows.Forms.Label
	Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
	Friend WithEvents GpBoxPLname As System.Windows.Forms.GroupBox
	Friend WithEvents RichSkirtInM As System.Windows.Forms.RichTextBox
	Friend WithEvents BtnPLname As System.Windows.Forms.Button
	Friend WithEvents TxtNSkirt As System.Windows.Forms.TextBox
	Friend WithEvents Label137 As System.Windows.Forms.Label
	Friend WithEvents Lab20 As System.Windows.Forms.Label
	Friend WithEvents CobPLname As System.Windows.Forms.ComboBox
	Friend WithEvents Lab19 As System.Windows.Forms.Label
	''' <summary>
	''' Three radio buttons each share a stem with a group box: RaBPlate with GpBoxPLname, RaBArc
	''' with GpBoxArc, and RaBCone with GpBoxCone. In the same way, CobPLname and BtnPLname share
	''' the PLname stem, and CobConeName and BtnConeName share ConeName.
	''' </summary>
	Friend WithEvents RaBPlate As System.Windows.Forms.RadioButton
	Friend WithEvents Lab18 As System.Windows.Forms.Label
	Friend WithEvents GpBoxArc As System.Windows.Forms.GroupBox
	Friend WithEvents Lab17 As System.Windows.Forms.Label
	Friend WithEvents Label136 As System.Windows.Forms.Label
	Friend WithEvents Lab16 As System.Windows.Forms.Label
	Friend WithEvents TxtRn As System.Windows.Forms.TextBox
	Friend WithEvents Lab15 As System.Windows.Forms.Label
	Friend WithEvents GpBoxCone As System.Windows.Forms.GroupBox
	Friend WithEvents Lab14 As System.Windows.Forms.Label
	Friend WithEvents BtnConeName As System.Windows.Forms.Button
	Friend WithEvents Lab13 As System.Windows.Forms.Label
	Friend WithEvents Label138 As System.Windows.Forms.Label
	Friend WithEvents Lab12 As System.Windows.Forms.Label
	Friend WithEvents CobConeName As System.Windows.Forms.ComboBox
	Friend WithEvents Lab11 As System.Windows.Forms.Label
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents RichDeltnSkirt As System.Windows.Forms.RichTextBox
	''' <summary>
	''' TxtTopTheta and TxtBotTheta form a Top and Bot pair, following the same pattern as
	''' Txtdeltntop. The lower-case d in Txtdeltntop is harmless, because identifier case is
	''' ignored.
	''' </summary>
	Friend WithEvents TxtTopTheta As System.Windows.Forms.TextBox
	Friend WithEvents RichSkirt As System.Windows.Forms.RichTextBox
	Friend WithEvents RaBArc As System.Windows.Forms.RadioButton
	Friend WithEvents Label61 As System.Windows.Forms.Label
	Friend WithEvents RaBCone As System.Windows.Forms.RadioButton
	Friend WithEvents Label62 As System.Windows.Forms.Label
	Friend WithEvents Label135 As System.Windows.Forms.Label
	Friend WithEvents RichSkirtMH As System.Windows.Forms.RichTextBox
	Friend WithEvents CobLsteel As System.Windows.Forms.ComboBox
	Friend WithEvents Label63 As System.Windows.Forms.Label
	Friend WithEvents Label64 As System.Windows.Forms.Label
	Friend WithEvents RichSkirtPlat As System.Windows.Forms.RichTextBox
	Friend WithEvents RichSkirtHeat As System.Windows.Forms.RichTextBox
	Friend WithEvents Label65 As System.Windows.Forms.Label
	Friend WithEvents Label66 As System.Windows.Forms.Label
	Friend WithEvents Label49 As System.Windows.Forms.Label
	Friend WithEvents TxtRouSkirt As System.Windows.Forms.TextBox
	Friend WithEvents TxtSigSkirtA As System.Windows.Forms.TextBox
	Friend WithEvents Label45 As System.Windows.Forms.Label
	Friend WithEvents TxtEskirt As System.Windows.Forms.TextBox
	Friend WithEvents CobMatSkirt As System.Windows.Forms.ComboBox
	Friend WithEvents TxtCskirt As System.Windows.Forms.TextBox
	Friend WithEvents Label67 As System.Windows.Forms.Label
	Friend WithEvents TxtAngleSkirt As System.Windows.Forms.TextBox
	Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
	''' <summary>
	''' CobBotMat6 through CobBotMat10 are the only CobBotMat fields, five in all. A loop over this
	''' series therefore has to run from 6 to 10, not from 1.
	''' </summary>
	Friend WithEvents CobBotMat6 As System.Windows.Forms.ComboBox
	Friend WithEvents CobBotMat7 As System.Windows.Forms.ComboBox
	Friend WithEvents CobBotMat8 As System.Windows.Forms.ComboBox
	Friend WithEvents CobBotMat9 As System.Windows.Forms.ComboBox
	Friend WithEvents CobBotMat10 As System.Windows.Forms.ComboBox
	''' <summary>
	''' ChBMatSameB is declared next to the CobBotMat series. Any link between its checked state and
	''' those five combo boxes is not made by these declarations.
	''' </summary>
	Friend WithEvents ChBMatSameB As System.Windows.Forms.CheckBox
	Friend WithEvents RaBFeBot As System.Windows.Forms.RadioButton
	Friend WithEvents RaBAlBot As System.Windows.Forms.RadioButton
	Friend WithEvents Label76 As System.Windows.Forms.Label
	Friend WithEvents Label77 As System.Windows.Forms.Label
	Friend WithEvents Label78 As System.Windows.Forms.Label
	Friend WithEvents Label79 As System.Windows.Forms.Label
	Friend WithEvents Label80 As System.Windows.Forms.Label
	Friend WithEvents Label81 As System.Windows.Forms.Label
	Friend WithEvents TxtNbot As System.Windows.Forms.TextBox
	Friend WithEvents RichDeltnBot As System.Windows.Forms.RichTextBox
	Friend WithEvents Label43 As System.Windows.Forms.Label
	Friend WithEvents Txtdeltntop As System.Windows.Forms.TextBox
	Friend WithEvents Label35 As System.Windows.Forms.Label
	Friend WithEvents TxtBotTheta As System.Windows.Forms.TextBox
	Friend WithEvents Label139 As System.Windows.Forms.Label
	''' <summary>
	''' CobSteelStyle, CobSteelID and CobBoltID are three independent combo boxes. Nothing here
	''' fills their item lists.
	''' </summary>
	Friend WithEvents CobSteelStyle As System.Windows.Forms.ComboBox
	Friend WithEvents CobSteelID As System.Windows.Forms.ComboBox
	Friend WithEvents Label130 As System.Windows.Forms.Label
	Friend WithEvents CobBoltID As System.Windows.Forms.ComboBox
	''' <summary>
	''' The check box inside the RTube group is named ChkBoxRtube, with a Chk prefix, while the
	''' other check boxes use ChB. A search by prefix will therefore miss it.
	''' </summary>
	Friend WithEvents GpBoxRTube As System.Windows.Forms.GroupBox
	Friend WithEvents ChkBoxRtube As System.Windows.Forms.CheckBox
	''' <summary>
	''' Lab1 through Lab30 are all declared, but scattered through the class out of order.
	''' Declaration order here has no effect on layout, tab order or z-order.
	''' </summary>
	Friend WithEvents Lab2 As System.Windows.Forms.Label
	Friend WithEvents Lab3 As System.Windows.Forms.Label
	Friend WithEvents Lab4 As System.Windows.Forms.Label
	Friend WithEvents Lab5 As System.Windows.Forms.Label
	Friend WithEvents Lab6 As System.Windows.Forms.Label

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer
	''' <summary>
	''' At class level Dim declares a Private field, so myscr is visible only inside FrmSkirt. It is
	''' not WithEvents, so no Handles clause can bind to its events, and it stays Nothing until
	''' assigned.
	''' </summary>
	Dim myscr As System.Windows.Forms.Screen
    End Class
