' Button2's click handler writes the silo design calculation report into a new Word document,
' attaching to a running Word or starting one. It builds the report top to bottom: title and
' project header, design-condition table, input tables, then numbered calculation sections. Each
' section pairs a formula picture from InsertBMP with values read from shared module variables
' and, for checks, a pass line or a red failure line. Tables come from helpers such as MatTable
' and SkirtStressTable, each given newdoc and ObjApp. It also writes shared state: four combo
' texts, segment totals in SkirtL(0) and HBot(0), and rounded m0, alfvmax, SeisFv00, WKesai, A and
' Ws.
Option Strict Off
Option Explicit On

Partial Public Class FrmSkirt
    Inherits System.Windows.Forms.Form
    '********************************单击：导出WORD*******************************

    '****************************************************************
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        '添加一个对应word输出文件
        Dim I As Integer

        Dim R6 As Double

        Dim Kfen As Integer

        Dim paraDoc1 As Microsoft.Office.Interop.Word.Paragraph '定义页标题对象
        Dim newdoc As Microsoft.Office.Interop.Word.Document
        Dim InlShp As Microsoft.Office.Interop.Word.InlineShape '插入图片
        Dim rng As Microsoft.Office.Interop.Word.Range
        Dim Tables As Microsoft.Office.Interop.Word.Table '用于保存表格的对象

        ' Declared with the interop Application type. With Option Strict Off, the late-bound
        ' results of GetObject and CreateObject below are assigned to it without a cast.
        Dim ObjApp As Microsoft.Office.Interop.Word.Application

        ' The wait cursor stays in place for the whole report; it is set back to the default as
        ' the last step of the method.
        Me.Cursor = Cursors.WaitCursor

        '保存窗体上的东西到模块变量
        GroundABC = CobWindABC.Text
        ' These copies, together with GroundABC just before, move the current combo-box selections
        ' into shared variables before any report text is written. Later checks still test
        ' CobSeisDuNB.Text directly rather than the copy.
        BasicAccelarate = CobSeisDuNB.Text
        DesignGroup = CobJinYuan.Text
        ChangDi = CobChangDi.Text

        '不带模版
        Try   'Word创建错误处
            '创建Word 
            ObjApp = GetObject(, "Word.Application")

        Catch ex As Exception
            '本机没有运行Word时，不能用GETOBJECT得到Word应用程序
            ObjApp = CreateObject("Word.application", "")
        End Try

        ' Whichever branch ran, ObjApp now holds a Word application. GetObject attaches to a
        ' running instance and throws when none exists, which sends control to CreateObject to
        ' start a new one.
        newdoc = ObjApp.Documents.Add '这项非常重要，必须有，不然有时候不能打开Word
        ' Word is shown and brought to the front before any text is written, so the document fills
        ' while the user watches. Nothing in this method saves or closes it.
        ObjApp.Visible = True
        ObjApp.Activate()

        '插入标题
        paraDoc1 = newdoc.Content.Paragraphs.Add()
        ' The title goes into the first paragraph of the new document. InsertParagraphAfter at the
        ' end closes that paragraph with a paragraph mark before the header lines are written.
        With paraDoc1
            .Range.Text = "料仓设计计算书"
            .Alignment = Microsoft.Office.Interop.Word.WdParagraphAlignment.wdAlignParagraphCenter
            .Range.Font.Bold = True
            .Range.Font.Name = "华文新魏"
            .Range.Font.Size = 28
            .Format.SpaceAfter = 24    '24 磅的段后间距
            .Range.InsertParagraphAfter()
        End With
        '插入文字
        ModuleWord.InsertTextBold("项目名称：" & Project, newdoc)
        ModuleWord.InsertTextBold("使用标准：" & StandardName, newdoc)
        ModuleWord.InsertTextBold("设计人：" & Designer, newdoc)
        ModuleWord.InsertTextBold("设备位号：" & EquipNum, newdoc)
        ' Date.Today is concatenated as a string, so the date appears in the short-date format of
        ' the current culture.
        ModuleWord.InsertTextBold("设计日期：" & Date.Today, newdoc)
        ModuleWord.InsertEnter(newdoc)

        '************基础参数汇总**************
        Kfen = 0
        If Kfen = 1 Then

            '标题
            InsertTextBold("【基础参数汇总】", newdoc)
            '物料参数
            InsertTextNotB("(1) 物料参数原始数据", newdoc)
            InsertTextNotB("    储藏量 = " & Vstore.ToString("F0") & " m3", newdoc)
            InsertTextNotB("    全高 = " & H.ToString("F0") & " mm", newdoc)

            Dim Hb As Double = 0
            For I = Nskirt + 1 To Nskirt + Nmain
                Hb += ShellL(I)
            Next I
            InsertTextNotB("    仓体高 = " & Hb.ToString("F0") & " mm", newdoc)
            InsertTextNotB("    物料种类 = " & CobMat.Text & " ", newdoc)
            InsertTextNotB("    堆积密度 = " & RouDui.ToString & " Kg/m3", newdoc)
            InsertTextNotB("    真密度 = " & RouReal.ToString & " Kg/m3", newdoc)
            InsertTextNotB("    安息角 = " & TxtAngleAn.Text & " °", newdoc)
            InsertTextNotB("    内摩擦角 = " & Posai.ToString & " °", newdoc)
            InsertTextNotB("    物料与仓壁的摩擦角 = " & PosaiP.ToString & " °", newdoc)
            '设计条件
            InsertTextNotB("(2) 设计条件原始数据", newdoc)
            InsertTextNotB("    设计温度 = " & Temp.ToString & " ℃", newdoc)
            InsertTextNotB("    材料许用应力 = " & SigMainAN(Nskirt + 1).ToString("f1") & " MPa", newdoc)
            InsertTextNotB("    材料弹性模量 = " & EmainN(Nskirt + 1).ToString("f1") & " MPa", newdoc)
            '仓顶设计
            InsertTextNotB("(3) 仓顶原始数据", newdoc)
            If RaBCone.Checked = True Then '锥顶
                InsertTextNotB("    仓顶类型 = 锥顶", newdoc)
                InsertTextNotB("    锥顶母线升角β = " & BetaCone.ToString & " °", newdoc)
            ElseIf RaBArc.Checked = True Then '拱顶
                InsertTextNotB("    仓顶类型 = 拱顶", newdoc)
                InsertTextNotB("    拱顶半径Rn = " & Rn.ToString & " mm", newdoc)
            Else '平顶
                InsertTextNotB("    仓顶类型 = 平顶", newdoc)
            End If
            InsertTextNotB("    顶高 = " & harc.ToString("f0") & " mm", newdoc)
            InsertTextNotB("    加筋数量 = " & Nbeam.ToString("f0") & " ", newdoc)
            InsertTextNotB("    加筋类型 = " & CobSteelID.Text, newdoc)
            InsertTextNotB("    加筋截面模量 = " & Wbeam.ToString("f0") & " mm3", newdoc)
            '裙座原始数据
            InsertTextNotB("(4) 裙座原始数据", newdoc)
            '计算裙座顶部直径
            SkirtL(0) = 0
            For I = 1 To Nskirt
                SkirtL(0) = SkirtL(0) + SkirtL(I)
            Next I
            R6 = CDbl(Di + 2 * Tan(AngleSkirt) * SkirtL(0))
            R6 = Math.Round(R6 / 10, 0) * 10
            InsertTextNotB("    裙座底直径 = " & R6.ToString("f0") & " mm", newdoc)
            InsertTextNotB("    裙座半顶角 = " & AngleSkirt.ToString & " °", newdoc)
            InsertTextNotB("    裙座顶直径 = " & Di.ToString("f0") & " mm", newdoc)
            InsertTextNotB("    裙座高度 = " & SkirtL(0).ToString("f0") & " mm", newdoc)
            '基础环数据
            InsertTextNotB("(5) 基础环数据", newdoc)
            InsertTextNotB("    基础环内径 = " & DiBase.ToString & " mm", newdoc)
            InsertTextNotB("    基础环外径 = " & Dobase.ToString & " mm", newdoc)
            InsertTextNotB("    环边筒距 = " & bBase.ToString & " mm", newdoc)
            InsertTextNotB("    邻筋外距 = " & Lbase.ToString & " mm", newdoc)
            InsertTextNotB("    基础环厚度 = " & DeltBase.ToString & " mm", newdoc)
            InsertTextNotB("    材料类型 = " & CobMatBase.Text, newdoc)
            InsertTextNotB("    许用应力 = " & SigBaseA.ToString("f1") & " MPa", newdoc)
            InsertTextNotB("    弹性模量 = " & EBase.ToString("f1") & " MPa", newdoc)
            '筋板数据
            InsertTextNotB("(6) 筋板数据", newdoc)
            InsertTextNotB("    筋板个数(对应每个螺栓) = " & NJin.ToString & " ", newdoc)
            InsertTextNotB("    筋板宽度 = " & L2Jin.ToString & " mm", newdoc)
            InsertTextNotB("    筋板厚度 = " & DeltJin.ToString & " mm", newdoc)
            InsertTextNotB("    筋板长度 = " & LkJin.ToString & " mm", newdoc)
            InsertTextNotB("    筋板类型 = 长方形", newdoc)

            InsertTextNotB("(7) 地脚螺栓数据", newdoc)
            InsertTextNotB("    材料类型 = " & CobMatBolt.Text, newdoc)
            InsertTextNotB("    规格 = " & CobBoltID.Text, newdoc)
            InsertTextNotB("    许用应力 = " & SigBoltA.ToString & " MPa", newdoc)
            InsertTextNotB("    腐蚀余量 = " & CBolt.ToString & " mm", newdoc)
            InsertTextNotB("    螺栓个数 = " & NBolt.ToString & " ", newdoc)

            InsertTextNotB("(8) 盖板数据", newdoc)
            If RaBFen.Checked = True Then
                InsertTextNotB("    盖板类型 = 分块盖板", newdoc)
            ElseIf RaBHuan.Checked = True Then
                InsertTextNotB("    盖板类型 = 环形盖板", newdoc)
            End If
            InsertTextNotB("    盖板厚度 = " & DeltGai.ToString & " mm", newdoc)
            InsertTextNotB("    盖板孔径 = " & d3.ToString & " mm", newdoc)
            InsertTextNotB("    筋板间距 = " & L3.ToString & " mm", newdoc)

            If ChBDian.Checked = True Then
                InsertTextNotB("(9) 有垫板", newdoc)
                InsertTextNotB("    垫板孔径 = " & d2.ToString & " mm", newdoc)
                InsertTextNotB("    垫板宽度 = " & L4.ToString & " mm", newdoc)
                InsertTextNotB("    垫板厚度 = " & DeltDian.ToString & " mm", newdoc)
            Else
                InsertTextNotB("(9) 无垫板", newdoc)
            End If

            '料仓土建条件汇总表
            InsertTextNotB("(10) 料仓土建条件汇总表", newdoc)
            Dim FeiBeta As Double  '风载荷合力
            FeiBeta = 0
            For I = 1 To Ntotal
                FeiBeta += WindForce(I)
            Next
            InsertTextNotB("    料仓质量 = " & m01.ToString("f1") & " Kg", newdoc)
            InsertTextNotB("    料仓操作质量 = " & m0.ToString("f1") & " Kg", newdoc)
            InsertTextNotB("    水平地震力 = " & FE.ToString("f1") & " N", newdoc)
            InsertTextNotB("    垂直地震力 = " & SeisFv00.ToString("f1") & " N", newdoc)
            InsertTextNotB("    底截面地震弯矩 = " & MSeis(1).ToString("e3") & " Nmm", newdoc)
            InsertTextNotB("    风水平推力 = " & FeiBeta.ToString("f1") & " N", newdoc)
            InsertTextNotB("    底截面风弯矩 = " & MWind(1).ToString("e3") & " Nmm", newdoc)
            InsertTextNotB("    底截面最大弯矩 = " & Mmax(1).ToString("e3") & " Nmm", newdoc)
            InsertTextNotB("    雪载荷 = " & Ws.ToString("f1") & " N", newdoc)

            InsertEnter(newdoc)

        End If

        Dim LL As Integer
        LL = 101

        '设计条件汇总表
        DesignTable(newdoc, ObjApp)

        InsertEnter(newdoc)
        '参数数据
        InsertTextBold("2. 输入参数", newdoc)

        '插入数据表
        MatTable("(1).筒体分段数据：", MatNameMain, MainL, DeltnMain, Nmain, newdoc, ObjApp)

        ' Each MatTable call gets a caption, the name, length and thickness arrays of one
        ' component, and that component's segment count. Skirt and cone use the same routine as
        ' the main shell, with their own arrays and counts.
        MatTable("(2).裙座分段数据：", MatNameSkirt, SkirtL, DeltnSkirt, Nskirt, newdoc, ObjApp)
        ' The half-apex angles are printed with plain ToString and no format string, so they show
        ' as many decimals as the stored Double holds.
        InsertTextNotB("裙座半顶角：" & AngleSkirt.ToString & " °", newdoc)
        MatTable("(3).锥体分段数据：", MatNameBot, HBot, DeltnBot, NBot, newdoc, ObjApp)
        InsertTextNotB("锥体半顶角：" & BotTheta2.ToString & " °", newdoc)

        InsertEnter(newdoc)

        InsertTextBold("(4).仓顶数据：", newdoc)
        InsertTextNotB("仓顶材料：" & CobMattop.Text, newdoc)
        InsertTextNotB("仓顶壁厚：" & Txtdeltntop.Text & " mm", newdoc)
        ' Only a cone or dome roof adds a geometry line. A flat roof prints material and thickness
        ' alone.
        If RaBCone.Checked = True Then
            InsertTextNotB("锥顶母线升角β：" & BetaCone.ToString & " °", newdoc)
        ElseIf RaBArc.Checked = True Then
            InsertTextNotB("拱顶半径Rn：" & Rn.ToString & " mm", newdoc)
        End If
        InsertEnter(newdoc)

        InsertTextBold("(5).物料数据：", newdoc)
        ' Material values come from shared variables, except the one angle taken straight from
        ' TxtAngleAn.Text as typed, with no parsing or formatting.
        InsertTextNotB("堆积密度：" & RouDui.ToString & " Kg/m3", newdoc)
        InsertTextNotB("真密度：" & RouReal.ToString & " Kg/m3", newdoc)
        InsertTextNotB("安息角：" & TxtAngleAn.Text & " °", newdoc)
        InsertTextNotB("内摩擦角：" & Posai.ToString & " °", newdoc)
        InsertTextNotB("物料与仓壁的摩擦角：" & PosaiP.ToString & " °", newdoc)
        InsertEnter(newdoc)
        '插入料仓截面示意图
        InsertTextBold("(6).模型示意图：", newdoc)
        ' Index 0 of SkirtL holds the total of segments 1 to Nskirt. It is zeroed first so a
        ' second click does not add onto the previous total. With Nskirt = 2 and lengths 3000 and
        ' 2000, SkirtL(0) becomes 5000.
        SkirtL(0) = 0   '计算裙座总长
        For I = 1 To Nskirt
            SkirtL(0) = SkirtL(0) + SkirtL(I)
        Next
        ' HBot(0) is reused the same way: it is zeroed, then filled with the sum of cone segments
        ' 1 to NBot.
        HBot(0) = 0   '计算锥体所有分段的长度和
        For I = 1 To NBot
            HBot(0) = HBot(0) + HBot(I)
        Next
        ' The picture variant depends on which total is larger. SkirtL(0) = 5000 with HBot(0) =
        ' 6000 selects the 短 pictures, while equal totals take the normal ones. If none of the
        ' three roof buttons is checked, no model picture is inserted.
        If SkirtL(0) < HBot(0) Then '需要画平顶短的图片
            If RaBCone.Checked = True Then
                ' Model pictures are inserted with 0.8 as the third InsertBMP argument; every
                ' formula picture later in the report uses 1.
                InsertBMP("锥顶短", newdoc, 0.8)
            ElseIf RaBArc.Checked = True Then '拱顶
                InsertBMP("拱顶短", newdoc, 0.8)
            ElseIf RaBPlate.Checked = True Then
                InsertBMP("平顶短", newdoc, 0.8)
            End If
        Else '不需要画平顶短的图片
            If RaBCone.Checked = True Then
                InsertBMP("锥顶", newdoc, 0.8)
            ElseIf RaBArc.Checked = True Then '拱顶
                InsertBMP("拱顶", newdoc, 0.8)
            ElseIf RaBPlate.Checked = True Then
                InsertBMP("平顶", newdoc, 0.8)
            End If
        End If
        ' Heights and counts here are printed with plain ToString and no number formatting.
        InsertTextNotB("仓底到地面高 Hb = " & H00.ToString & "mm", newdoc)
        InsertTextNotB("物料堆积高度 Hm = " & Hmat.ToString & "mm", newdoc)
        InsertTextNotB("裙座分段数 Nskirt = " & Nskirt.ToString, newdoc)
        InsertTextNotB("仓体分段数 Nmain = " & Nmain.ToString, newdoc)
        ' The total printed is Nmain + Nskirt + 1. With Nmain = 4 and Nskirt = 2 it reads 7, and
        ' the section list on the next line runs from 0-0 to 7-7.
        InsertTextNotB("整体分段总数 N = " & (Nmain + Nskirt + 1).ToString, newdoc)
        InsertTextNotB("各个计算截面为： 0-0截面(即1-1截面)……" & (Nmain + Nskirt + 1).ToString & "-" & (Nmain + Nskirt + 1).ToString & "截面", newdoc)
        InsertEnter(newdoc)


        '第3部分：质量计算####################################################
        '标题
        InsertTextBold("3. 质量数据计算：", newdoc)
        InsertEnter(newdoc)

        '料仓部件质量
        InsertTextNotB("料仓部件质量：", newdoc)
        ' Part masses are rounded to three decimals inside the expression only; the shared values
        ' keep their full precision.
        InsertTextNotB("仓壳筒体质量 = " & Math.Round(MainMsteel, 3).ToString & "Kg", newdoc)
        InsertTextNotB("裙座质量 = " & Math.Round(SkirtMsteel, 3).ToString & "Kg", newdoc)
        InsertTextNotB("仓顶质量 = " & Math.Round(mtop, 3).ToString & "Kg", newdoc)
        InsertTextNotB("锥体质量 = " & Math.Round(mbot, 3).ToString & "Kg", newdoc)
        InsertTextNotB("人孔附件质量 = " & Math.Round(Mhtotal, 3).ToString & "Kg", newdoc)
        InsertTextNotB("仓顶设备重 = " & Math.Round(EquipTop, 3).ToString & "Kg", newdoc)
        InsertTextNotB("平台扶梯质量 = " & Math.Round(Plattotal, 3).ToString & "Kg", newdoc)
        InsertTextNotB("保温材料质量 = " & Math.Round(Heattotal, 3).ToString & "Kg", newdoc)
        InsertTextNotB("内件质量 = " & Math.Round(InMtotal, 3).ToString & "Kg", newdoc)


        '料仓和锥体分段数不同质量表格不同
        If Nskirt < NBot Then  '裙座分段小于锥体分段
            ' MassTable2 is used when the skirt has fewer segments than the cone, for example
            ' Nskirt = 2 and NBot = 3. Equal counts, or more skirt segments, go to MassTable. The
            ' slash note below is printed after either table.
            MassTable2(newdoc, ObjApp)
        Else
            MassTable(newdoc, ObjApp)
        End If
        InsertTextNotB("注：表格内斜杠前表示裙座壳体数据，斜杠后表示锥壳体数据。", newdoc)


        '料仓操作质量
        InsertEnter(newdoc)
        InsertTextNotB("料仓操作质量：", newdoc)
        InsertBMP("7", newdoc, 1)
        ' m0 is overwritten with its two-decimal value. The minimum-mass line below, and any later
        ' reader of m0, therefore use the rounded number rather than the unrounded one.
        m0 = Math.Round(m0, 2)
        InsertTextNotB("m0 = " & m0.ToString & "Kg", newdoc)
        InsertEnter(newdoc)

        '料仓最小质量
        InsertTextNotB("料仓最小质量：", newdoc)
        InsertBMP("mmin", newdoc, 1)
        ' The minimum mass is not stored anywhere. It is computed here as m0 minus m02 and rounded
        ' to whole kilograms; for example, 12345.67 - 2345.2 prints as 10000.
        InsertTextNotB("mmin = " & Math.Round((m0 - m02), 0).ToString & "Kg", newdoc)
        InsertEnter(newdoc)

        '第4部分：地震作用计算####################
        '标题
        InsertTextBold("4. 地震作用计算：", newdoc)
        '等效质量系数
        InsertTextNotB("等效质量计算公式：", newdoc)
        InsertBMP("meq", newdoc, 1)
        ' Unlike m0, MeqHall and FE are rounded only inside the printed expression and are not
        ' overwritten.
        InsertTextNotB("meq = " & Math.Round(MeqHall, 3).ToString & "Kg", newdoc)
        '地震影响系数
        InsertTextNotB("一阶振型阻尼比： ζ = " & Zita.ToString, newdoc)
        InsertTextNotB("阻尼调整系数公式：", newdoc)
        InsertBMP("17", newdoc, 1)
        ' The damping adjustment is computed here from Zita instead of being read: 1 + (0.05 -
        ' Zita) / (0.06 + 1.7 × Zita). Zita = 0.05 gives exactly 1, and Zita = 0.02 gives 1 + 0.03
        ' / 0.094 ≈ 1.319.
        InsertTextNotB("η2 = " & Math.Round((1 + (0.05 - Zita) / (0.06 + 1.7 * Zita)), 3).ToString, newdoc)
        '料仓水平地震力
        InsertTextNotB("料仓总水平地震力：", newdoc)
        InsertBMP("FE", newdoc, 1)
        InsertTextNotB(" FE = " & Math.Round(FE, 3).ToString & "N", newdoc)
        '料仓各段地震力
        InsertEnter(newdoc)
        InsertTextNotB("料仓各段水平地震力公式：", newdoc)
        InsertBMP("13", newdoc, 1)
        ' SeisLoadTable writes the per-segment horizontal seismic table between the force formula
        ' picture and the moment formula picture.
        SeisLoadTable(newdoc, ObjApp)
        '料仓各截面弯矩计算
        InsertTextNotB("料仓各截面地震弯矩计算公式：", newdoc)
        InsertBMP("21", newdoc, 1)
        ' This is an exact text match on the intensity combo box. For 0.1g or 0.15g, the whole
        ' vertical seismic part is left out; any other text prints it. The same test decides the
        ' MLoadTable flag later, so the two tests must stay in step.
        If CobSeisDuNB.Text = "0.1g" Or CobSeisDuNB.Text = "0.15g" Then

        Else
            InsertTextNotB("垂直地震影响系数最大值：", newdoc)
            ' alfvmax and SeisFv00 are replaced in the shared variables by their rounded values,
            ' to four and two decimals.
            alfvmax = Math.Round(alfvmax, 4)
            InsertTextNotB("αvmax = " & alfvmax.ToString, newdoc)
            '料仓底部垂直地震力
            InsertTextNotB("裙座底部（0-0截面）垂直地震力：", newdoc)
            InsertBMP("18", newdoc, 1)
            SeisFv00 = Math.Round(SeisFv00, 2)
            InsertTextNotB("Fv0-0 = " & SeisFv00.ToString & "N", newdoc)
            '料仓各段截面垂直地震力
            InsertTextNotB("料仓各段集中质量分配的垂直地震力：", newdoc)
            InsertBMP("19", newdoc, 1)
            ' Both array helpers take a symbol, an array, Ntotal as the count, a unit and two
            ' decimals. The first receives the per-segment forces SeisFvi, and the second receives
            ' the per-section forces SeisFvII.
            InsertArrayNotB("Fv", SeisFvi, Ntotal, "N", 2, newdoc)
            '料仓各计算截面垂直地震力
            InsertTextNotB("各计算截面垂直地震力：", newdoc)
            InsertBMP("20", newdoc, 1)
            InsertArrayNotBII("Fv", SeisFvII, Ntotal, "N", 2, newdoc)
            InsertEnter(newdoc)
        End If

        '第5部分：风载荷计算###################################################
        InsertTextBold("5. 风载荷计算：", newdoc)
        '脉动增大系数
        InsertTextNotB("脉动增大系数：", newdoc)
        ' WKesai is rounded in place to four decimals before it is printed.
        WKesai = Math.Round(WKesai, 4)
        InsertTextNotB("ξ = " & WKesai.ToString, newdoc)
        '料仓各段水平风力
        InsertTextNotB("料仓各段水平风力计算公式：", newdoc)
        InsertBMP("26", newdoc, 1)
        '料仓各截面风弯矩
        InsertTextNotB("料仓各截面风弯矩计算公式：", newdoc)
        InsertBMP("28", newdoc, 1)
        '载荷表格
        WindLoadTable(newdoc, ObjApp)

        '第6部分：最大弯矩计算及主要载荷数据#################
        InsertEnter(newdoc)
        InsertTextBold("6. 最大弯矩计算及主要载荷数据：", newdoc)
        InsertTextNotB("各截面最大弯矩公式：", newdoc)
        InsertBMP("31", newdoc, 1)
        '载荷弯矩表格
        If CobSeisDuNB.Text = "0.1g" Or CobSeisDuNB.Text = "0.15g" Then
            ' The flag passed to MLoadTable is False exactly when the vertical seismic part was
            ' skipped above, because both tests use the same two strings.
            MLoadTable(newdoc, ObjApp, False)
        Else
            MLoadTable(newdoc, ObjApp, True)
        End If
        InsertTextNotB("注：表格内各段对应的I-I参数表示第i段底部截面的数值。", newdoc)


        '第7部分：仓壳圆筒物料载荷计算####################################################
        InsertEnter(newdoc)
        InsertTextBold("7. 仓壳圆筒物料载荷计算：", newdoc)
        '特征纵坐标
        InsertTextNotB("特性纵坐标：", newdoc)
        InsertBMP("33", newdoc, 1)
        ' A is rounded in place to three decimals, so the shared variable keeps the rounded value
        ' after the report is written.
        A = Math.Round(A, 3)
        InsertTextNotB("A = " & A.ToString & " mm", newdoc)
        '垂直压应力
        InsertTextNotB("各截面处垂直压应力公式：", newdoc)
        InsertBMP("35", newdoc, 1)
        '水平压应力
        InsertTextNotB("各截面处水平压应力公式：", newdoc)
        InsertBMP("36", newdoc, 1)
        '摩擦力
        InsertTextNotB("各截面上摩擦力公式：", newdoc)
        InsertBMP("37", newdoc, 1)
        ' MatLoadTable comes after the three pressure and friction formula pictures, so the table
        ' follows its formulas.
        MatLoadTable(newdoc, ObjApp)
        '雪载荷
        InsertTextNotB("仓壳顶雪载荷：", newdoc)
        InsertBMP("ws", newdoc, 1)
        ' Ws is rounded in place to two decimals before printing.
        Ws = Math.Round(Ws, 2)
        InsertTextNotB("Ws = " & Ws.ToString & "N", newdoc)
        '***************************

        '第8部分：仓壳圆筒应力计算####################################################
        InsertEnter(newdoc)
        InsertTextBold("8. 仓壳圆筒应力计算：", newdoc)
        '设计压力产生的轴向应力
        InsertTextNotB("各截面处设计压力产生的轴向应力：", newdoc)
        InsertBMP("sigz1", newdoc, 1)
        '摩擦力产生的轴向应力
        InsertTextNotB("各截面处物料与仓壳圆筒间摩擦力产生的轴向应力：", newdoc)
        InsertBMP("sigz2", newdoc, 1)
        '最大弯矩产生的轴向应力
        InsertTextNotB("各截面处最大弯矩在仓壳圆筒内产生轴向应力：", newdoc)
        InsertBMP("sigz3", newdoc, 1)
        '裙座自重产生的轴向应力
        InsertTextNotB("各截面处上方料仓壳体重及垂直地震力产生的轴向应力：", newdoc)
        InsertBMP("sigz4", newdoc, 1)
        '周向应力
        InsertTextNotB("各截面处仓壳圆筒周向（环向）应力：", newdoc)
        InsertBMP("sigtheta", newdoc, 1)
        '组合轴向拉应力
        InsertTextNotB("各截面处组合轴向拉应力：", newdoc)
        InsertBMP("sigz", newdoc, 1)
        '组合拉应力
        InsertTextNotB("各截面处组合拉应力：", newdoc)
        InsertBMP("sigzl", newdoc, 1)
        '组合轴向压应力
        InsertTextNotB("各截面处组合轴向压应力：", newdoc)
        InsertBMP("sigzcr", newdoc, 1)
        '稳定性
        InsertTextNotB("组合拉应力校核公式：", newdoc)
        InsertBMP("sigzlcheck", newdoc, 1)
        InsertTextNotB("组合压应力校核公式：", newdoc)
        InsertBMP("sigcrcheck", newdoc, 1)

        '表格
        ShellSigZLTable(newdoc, ObjApp)
        ' The tensile table is written before the compressive one; the note that follows applies
        ' to the σZ1 column of both tables.
        ShellSigCrTable(newdoc, ObjApp)
        InsertTextNotB("注：σZ1公式中p使用设计最大外压Po计算。", newdoc)

        '第9部分：锥体应力计算############################
        InsertEnter(newdoc)
        InsertTextBold("9. 锥体应力计算：", newdoc)
        '特性纵坐标
        InsertTextNotB("锥体特性纵坐标公式：", newdoc)
        InsertBMP("Az", newdoc, 1)
        InsertTextNotB("物料在锥体计算截面处的锥角高计算公式：", newdoc)
        InsertBMP("hzc", newdoc, 1)
        '垂直压应力
        InsertTextNotB("物料对锥体各截面处垂直压应力公式：", newdoc)
        InsertBMP("pvaa", newdoc, 1)
        '水平压应力
        InsertTextNotB("物料对锥体各截面处水平压应力公式：", newdoc)
        InsertBMP("phaa", newdoc, 1)
        '法向应力
        InsertTextNotB("物料对锥体各截面处的法向压应力公式：", newdoc)
        InsertBMP("pnaa", newdoc, 1)
        '周向应力
        InsertTextNotB("周向应力公式：", newdoc)
        InsertBMP("sigthetaaa", newdoc, 1)
        '轴向应力
        InsertTextNotB("轴向应力公式：", newdoc)
        InsertBMP("sigzaa", newdoc, 1)
        '组合应力
        InsertTextNotB("组合应力公式：", newdoc)
        InsertBMP("sigsigaa", newdoc, 1)
        '组合应力校核
        InsertTextNotB("组合应力校核公式：", newdoc)
        InsertBMP("sigcheckaa", newdoc, 1)

        '制作表格
        BotMatTable(newdoc, ObjApp)
        ' The cone tables come after all nine cone formula pictures. No pass or fail line is
        ' written in this section itself.
        BotStressTable(newdoc, ObjApp)

        '第10部分：仓顶计算##################################################
        InsertEnter(newdoc)
        InsertTextBold("10. 仓壳顶计算：", newdoc)
        '仓顶计算
        If RaBPlate.Checked = False Then
            ' The (1) heading is printed only for non-flat roofs. A flat roof goes straight to its
            ' checks, and it also skips the (2) edge-angle part further down.
            InsertTextNotB("(1).仓顶计算：", newdoc)
        End If

        ' An exact match on the roof style text selects the self-supporting branch. Any other
        ' text, flat roofs included, goes to the minimum-thickness and stiffener checks.
        If CobSteelStyle.Text = "自支承顶" Then    '自支承顶
            '厚度计算
            If RaBCone.Checked = True Then '锥顶
                '厚度公式
                InsertTextNotB("自支承锥顶厚度计算公式：", newdoc)
                InsertBMP("topcone", newdoc, 1)
            ElseIf RaBArc.Checked = True Then '拱顶
                '厚度公式
                InsertTextNotB("自支承拱顶厚度计算公式：", newdoc)
                InsertBMP("toparc", newdoc, 1)
            End If

            ' The test is strict less-than, so equal computed and design thickness (for example
            ' 5.0 and 5) falls into the red branch.
            If ModuleVariable.deltCaltop < ModuleVariable.deltntop Then
                InsertTextNotB("仓顶厚度δt = " & deltCaltop.ToString("F1") & " mm < 设计厚度δtn = " & deltntop.ToString & " mm 校核合格", newdoc)
            Else
                InsertTextRed("仓顶厚度δt = " & deltCaltop.ToString("F1") & " mm > 设计厚度δtn = " & deltntop.ToString & " mm 校核不合格！", newdoc)
                RecoverBlack(newdoc)
            End If
            '周向应力
            If RaBCone.Checked = True Then '锥顶
                '周向（环向）应力公式
                InsertTextNotB("锥顶周向应力计算公式：", newdoc)
                InsertBMP("Sigtopcone", newdoc, 1)
            ElseIf RaBArc.Checked = True Then '拱顶
                '周向（环向）应力公式
                InsertTextNotB("拱顶周向应力计算公式：", newdoc)
                InsertBMP("Sigtoparc", newdoc, 1)
            End If

            '仓顶校核
            If SigThetaTop < SigtopA * WeldFi Then
                ' The allowable is SigtopA × WeldFi, computed inline for both the test and the
                ' printed value. With SigtopA = 113 and WeldFi = 0.85 it is 96.05, and a stress
                ' exactly equal to it fails.
                InsertTextNotB("周向应力σθ = " & SigThetaTop.ToString("F2") & " MPa < 许用值[σ]tΦ = " & (SigtopA * WeldFi).ToString("F2") & " MPa 校核合格", newdoc)
            Else
                InsertTextRed("周向应力σθ = " & SigThetaTop.ToString("F2") & " MPa > 许用值[σ]tΦ = " & (SigtopA * WeldFi).ToString("F2") & " MPa 校核不合格！", newdoc)
                RecoverBlack(newdoc)
            End If
        Else    '非自支撑顶
            '最小厚度校核
            If (4.5 + Ctop) > deltntop Then
                ' Only a failure is reported here; when deltntop reaches 4.5 + Ctop, nothing is
                ' printed. With Ctop = 1 the limit is 5.5, so deltntop = 5 produces the red line.
                InsertTextRed("仓顶设计厚度δtn =" & deltntop.ToString & " mm < 标准规定最小厚度 δmin = " & (4.5 + Ctop).ToString & " mm 校核不合格！", newdoc)
                RecoverBlack(newdoc)
            End If

            '加强筋是否满足仓顶承载要求的校核
            If RaBPlate.Checked = True Then '平顶
                ' The required modulus is CalZx of the selected plate name × the larger of potop
                ' and P0 × Di cubed ÷ SigtopA. It is evaluated again in the second red line to
                ' print the rounded figure. An equal Wbeam passes.
                If Wbeam < CalZx(CobPLname.Text) * Math.Max(potop, P0) * Di ^ 3 / SigtopA Then
                    InsertTextRed("平顶加强筋" & CobSteelStyle.Text & "<" & CobSteelID.Text & ">截面模数" & Wbeam.ToString & " mm3不合格！", newdoc)
                    InsertTextRed("所需加强筋最小截面模数：" & Math.Round(CalZx(CobPLname.Text) * Math.Max(potop, P0) * Di ^ 3 / SigtopA, 1).ToString & " mm3", newdoc)
                    RecoverBlack(newdoc)
                Else
                    InsertTextNotB("平顶加强筋" & CobSteelStyle.Text & "<" & CobSteelID.Text & ">截面模数" & Wbeam.ToString & " mm3合格", newdoc)

                End If
            Else
                '计算加强筋最大弯矩
                InsertTextNotB("仓顶加强筋最大弯矩计算公式：", newdoc)
                InsertBMP("Mtopmax", newdoc, 1)
                ' Mmaxbeam and Zminbeam are read as stored; this branch only prints and compares
                ' them. Wbeam equal to Zminbeam passes.
                InsertTextNotB("Mmax = " & Mmaxbeam.ToString("E3") & "Nmm", newdoc)
                '简化计算
                InsertTextNotB("所需加强筋最小截面模数公式：", newdoc)
                InsertBMP("Zmin", newdoc, 1)
                If Wbeam < Zminbeam Then
                    InsertTextRed("加强筋" & CobSteelStyle.Text & "<" & CobSteelID.Text & ">截面模数" & Wbeam.ToString & " mm3不合格！", newdoc)
                    InsertTextRed("所需加强筋最小截面模数为Zmin = " & Zminbeam.ToString("F0") & " mm3", newdoc)
                    RecoverBlack(newdoc)
                Else
                    InsertTextNotB("Zmin = " & Zminbeam.ToString("F0") & "mm3", newdoc)
                    InsertTextNotB("加强筋" & CobSteelStyle.Text & "<" & CobSteelID.Text & ">截面模数" & Wbeam.ToString & " mm3合格", newdoc)
                End If
            End If

        End If

        InsertEnter(newdoc)

        '包边角钢
        If RaBPlate.Checked = False Then

            ' The edge-angle part is written only for cone and dome roofs. The pass test is
            ' AjAllow ≤ Aj, so an exact match passes.
            InsertTextNotB("(2).仓顶与仓体连接处包边角钢计算：", newdoc)
            InsertTextNotB("仓顶、仓壳圆筒与包边角钢有效截面积之和需满足下式：", newdoc)
            InsertBMP("Aj", newdoc, 1)
            InsertTextNotB("实际有效截面积 Aj = " & Aj.ToString("F0") & "mm2", newdoc)
            InsertTextNotB("所需截面积 Aneed = " & AjAllow.ToString("F0") & "mm2", newdoc)
            If AjAllow <= Aj Then '满足加强条件
                InsertTextNotB("实际有效截面积 Aj = " & Aj.ToString("F0") & "mm2 > 所需截面积 Aneed = " & AjAllow.ToString("F0") & " mm2", newdoc)
                If ChBjiaogang.Checked = True Then    '1-包边扁钢，0-加强不锈钢角钢,扁钢不选择角钢，不需要Lsteel
                    InsertTextNotB("采用扁钢焊接包边角钢尺寸合格", newdoc)
                Else
                    InsertTextNotB("包边角钢∠" & CobLsteel.Text & "尺寸合格", newdoc)
                End If
                InsertEnter(newdoc)
            Else '不满足加强条件
                InsertTextNotB("实际有效截面积 Aj = " & Aj.ToString("F0") & "mm2 < 所需截面积 Aneed = " & AjAllow.ToString("F0") & " mm2", newdoc)
                If ChBjiaogang.Checked = True Then    '1-包边扁钢，0-加强不锈钢角钢,扁钢不选择角钢，不需要Lsteel
                    InsertTextRed("采用扁钢焊接包边角钢尺寸不合格！", newdoc)
                    RecoverBlack(newdoc)
                Else
                    InsertTextRed("包边角钢∠" & CobLsteel.Text & "尺寸不合格！", newdoc)
                    RecoverBlack(newdoc)
                End If
            End If
        End If

        '第11部分：锥体与仓壳圆筒连接处校核计算#########################################
        InsertTextBold("11. 锥体与仓壳圆筒连接处校核计算：", newdoc)
        '仓壳圆筒圆周方向拉力
        InsertTextNotB("仓壳圆筒圆周方向拉力公式：", newdoc)
        InsertBMP("Ys", newdoc, 1)
        ' Section 11 is written whatever the roof or rib choices. Pressures print with four
        ' decimals, and the N/mm tensions and lengths with one.
        InsertTextNotB("Ph = " & Phbot.ToString("F4") & " MPa", newdoc)
        InsertTextNotB("Ys = " & Ysbot.ToString("F1") & " N/mm", newdoc)
        '仓壳锥体母线方向拉力
        InsertTextNotB("仓壳锥体母线方向拉力公式：", newdoc)
        InsertBMP("Y1", newdoc, 1)
        InsertTextNotB("Pv = " & Pvbot.ToString("F4") & " MPa", newdoc)
        InsertTextNotB("mc = " & mcbot.ToString("F0") & " Kg", newdoc)
        InsertTextNotB("Y1 = " & Y1bot.ToString("F1") & " N/mm", newdoc)
        '仓壳锥体圆周方向拉力
        InsertTextNotB("仓壳锥体圆周方向拉力公式：", newdoc)
        InsertBMP("Y2", newdoc, 1)
        InsertTextNotB("Pn = " & Pnbot.ToString("F4") & " MPa", newdoc)
        InsertTextNotB("Y2 = " & Y2bot.ToString("F1") & " N/mm", newdoc)
        '仓壳锥体有效加强长度
        InsertTextNotB("仓壳锥体有效加强长度公式：", newdoc)
        InsertBMP("Bn", newdoc, 1)
        InsertTextNotB("Bn = " & Bnbot.ToString("F1") & " mm", newdoc)
        '仓壳圆筒及裙座有效加强长度
        InsertTextNotB("仓壳圆筒及裙座有效加强长度公式：", newdoc)
        InsertBMP("Bc", newdoc, 1)
        InsertTextNotB("仓壳圆筒 Bc1 = " & Bcbot1.ToString("F1") & " mm", newdoc)
        InsertTextNotB("裙座 Bc2 = " & Bcbot2.ToString("F1") & " mm", newdoc)
        '仓壳锥体与仓壳圆筒连接处圆周方向拉力
        InsertTextNotB("仓壳锥体与仓壳圆筒连接处圆周方向拉力公式：", newdoc)
        InsertBMP("Q", newdoc, 1)
        InsertTextNotB("Q = " & Qbot.ToString("F1") & " N", newdoc)
        ' Only the label depends on the sign of Qbot; the same SiglinkA is printed in both
        ' branches. Qbot = 0 takes the second branch.
        If Qbot > 0 Then
            InsertTextNotB("Q > 0，许用拉应力 [σ] = " & SiglinkA.ToString("F2") & " MPa", newdoc)
        Else
            InsertTextNotB("Q < 0，许用压应力 [σ]c = " & SiglinkA.ToString("F2") & " MPa", newdoc)
        End If
        '承压圈区域内所需截面积
        InsertTextNotB("承压圈区域内所需截面积公式：", newdoc)
        InsertBMP("Ac", newdoc, 1)
        InsertTextNotB("Ac = " & Acbot.ToString("F1") & " mm2", newdoc)
        '承压圈区域内实际截面积
        InsertTextNotB("承压圈区域内实际截面积 Ar = Bc1×tc1 + Bc2×tc2 + Bn×tn = " & AcbotReal.ToString("F1") & " mm2", newdoc)
        ' The check fails when the required area exceeds the real one; equality passes. On
        ' failure, AcbotNeed is printed as the added ring area, and no blank line follows.
        If Acbot > AcbotReal Then
            InsertTextRed("承压圈区域内实际截面积 Ar = " & AcbotReal.ToString("F1") & "mm2 < 所需截面积 Ac = " & Acbot.ToString("F1") & " mm2", newdoc)
            InsertTextRed("锥体与仓体连接部分校核不合格！需要增加加强圈的最小截面面积" & AcbotNeed.ToString("F1") & " mm2", newdoc)
            RecoverBlack(newdoc)
        Else
            InsertTextNotB("承压圈区域内实际截面积 Ar = " & AcbotReal.ToString("F1") & "mm2 > 所需截面积 Ac = " & Acbot.ToString("F1") & " mm2", newdoc)
            InsertTextNotB("锥体与仓体连接部分校核合格", newdoc)
            InsertEnter(newdoc)
        End If

        '第12部分：仓壳圆筒稳定性计算######################################################
        InsertTextBold("12. 仓壳圆筒稳定性计算：", newdoc)
        '设计外压
        InsertTextNotB("仓壳圆筒设计外压计算公式：", newdoc)
        InsertBMP("Po", newdoc, 1)
        InsertTextNotB("Po = " & PDout.ToString("F5") & " MPa", newdoc)
        InsertTextNotB("仓壳圆筒各段当量高度计算公式：", newdoc)
        '取台体部分的当量高度 Hei
        InsertBMP("Hei", newdoc, 1)
        ' Main-shell segments sit after the skirt segments in HEi, so He1 reads HEi(Nskirt + 1).
        ' With Nskirt = 2, the loop prints HEi(3) to HEi(2 + Nmain).
        For I = 1 To Nmain
            InsertTextNotB("He" & I.ToString & " = " & HEi(I + Nskirt).ToString("F1") & " mm", newdoc)
        Next
        InsertTextNotB("仓壳圆筒总当量高度计算公式：", newdoc)
        InsertBMP("HE", newdoc, 1)
        InsertTextNotB("HE = " & HE.ToString("F1") & " mm", newdoc)

        InsertTextNotB("仓壳圆筒临界许用外压按GB150计算：", newdoc)
        ' The allowable is Pcr ÷ 3, computed inline wherever it is printed or tested. With Pcr =
        ' 0.006 the limit is 0.002, so PDout = 0.0025 fails.
        InsertTextNotB("[p]cr = " & (Pcr / 3).ToString("F4") & " MPa", newdoc)
        If PDout > Pcr / 3 Then
            InsertTextRed("设计外压 Po = " & PDout.ToString("F5") & " MPa >  [p]cr = " & (Pcr / 3).ToString("F5") & " MPa", newdoc)
            InsertTextRed("外压稳定性校核不合格！需要设置加强圈", newdoc)
            RecoverBlack(newdoc)
        Else
            InsertTextNotB("设计外压 Po = " & PDout.ToString("F5") & " MPa <  [p]cr = " & (Pcr / 3).ToString("F5") & " MPa", newdoc)
            InsertTextNotB("外压稳定性校核合格", newdoc)
            InsertEnter(newdoc)
        End If

        '是否设置加强圈
        If AddRein = True Then
            ' This block depends only on AddRein, not on the stability result just printed.
            ' Positions come from HtoTop(1) to HtoTop(Krein), and Krein = 0 leaves the list empty.
            InsertTextRed("需设置加强圈数量 n = " & Krein.ToString, newdoc)
            InsertTextRed("位置为（从筒体与仓顶连接处向下）：", newdoc)
            For I = 1 To Krein
                InsertTextNotB("距离 L" & I.ToString & " = " & HtoTop(I).ToString("F1") & " mm", newdoc)
            Next
            '计算最小截面尺寸
            Dim D3Rein As String
            ' The minimum ring section is chosen by bands of Di: up to 20000, above 20000 up to
            ' 36000, and above 36000. Di = 30000 selects the middle size.
            If Di <= 20000 Then
                D3Rein = "∠100×63×8"
            ElseIf Di > 20000 And Di <= 36000 Then
                D3Rein = "∠125×80×8"
            ElseIf Di > 36000 Then
                D3Rein = "∠150×150×10"
            End If

            InsertTextRed("加强圈最小截面尺寸：" & D3Rein, newdoc)
            RecoverBlack(newdoc)
        End If '是否设置加强圈
        '第13部分：裙座应力计算#################################################################
        InsertTextBold("13. 裙座应力计算：", newdoc)

        '各截面组合应力σ1的校核公式
        InsertTextNotB("裙座各截面组合应力 σ1 校核公式：", newdoc)
        InsertBMP("sig1skirt", newdoc, 1)

        '各截面组合应力σ2的校核公式
        InsertTextNotB("裙座各截面组合应力 σ2 校核公式：", newdoc)
        InsertBMP("sig2skirt", newdoc, 1)

        '各截面面积公式
        InsertTextNotB("裙座各截面面积计算公式：", newdoc)
        InsertBMP("Asb", newdoc, 1)
        '各截面模数公式
        InsertTextNotB("裙座各截面模数计算公式：", newdoc)
        InsertBMP("Zsb", newdoc, 1)

        '较大开孔处的组合应力校核
        If ChkBoxRtube.Checked = True Then

            '组合应力σ1的校核公式
            InsertTextNotB("裙座较大开孔截面组合应力 σ1 校核公式：", newdoc)
            ' With ChkBoxRtube checked, the h-h formulas and opening sizes are added, and both
            ' skirt tables below receive flag 1 instead of 0.
            InsertBMP("sig1hh", newdoc, 1)

            '组合应力σ2的校核公式
            InsertTextNotB("裙座较大开孔截面组合应力 σ2 校核公式：", newdoc)
            InsertBMP("sig2hh", newdoc, 1)

            InsertTextNotB("人孔截面开孔加强管长度：Lm = " & Slm1.ToString & " mm", newdoc)
            InsertTextNotB("人孔截面处水平方向最大宽度：bm = " & Sbm1.ToString & " mm", newdoc)
            InsertTextNotB("人孔截面开孔加强管厚度：δm = " & Sdeltm1.ToString & " mm", newdoc)

            ' The second opening is listed only when all three of its values are nonzero. A single
            ' zero among Slm2, Sbm2 and Sdeltm2 hides all three lines.
            If Slm2 <> 0 And Sbm2 <> 0 And Sdeltm2 <> 0 Then
                InsertTextNotB("人孔截面开孔加强管长度：Lm2 = " & Slm2.ToString & " mm", newdoc)
                InsertTextNotB("人孔截面处水平方向最大宽度：bm2 = " & Sbm2.ToString & " mm", newdoc)
                InsertTextNotB("人孔截面开孔加强管厚度：δm2 = " & Sdeltm2.ToString & " mm", newdoc)
            End If


            InsertTextNotB("裙座h-h截面面积计算公式：", newdoc)
            InsertBMP("Asm", newdoc, 1)
            InsertTextNotB("Asm = " & Asm.ToString("E3") & " mm2", newdoc)
            InsertTextNotB("裙座h-h截面模数计算公式：", newdoc)
            InsertBMP("Zsm", newdoc, 1)
            InsertTextNotB("Zsm = " & Zsm.ToString("E3") & " mm3", newdoc)
        End If

        If ChkBoxRtube.Checked = True Then
            ' SkirtTable and SkirtStressTable always receive the same flag, taken from ChkBoxRtube
            ' just as the formula block above.
            SkirtTable(newdoc, ObjApp, 1)
            SkirtStressTable(newdoc, ObjApp, 1)
        Else
            SkirtTable(newdoc, ObjApp, 0)
            SkirtStressTable(newdoc, ObjApp, 0)
        End If
        InsertEnter(newdoc)


        '第14部分：基础环计算#######################################################
        InsertTextBold("14. 基础环计算：", newdoc)
        InsertTextNotB("基础环外径 Dob = " & Dobase.ToString & " mm", newdoc)
        InsertTextNotB("基础环内径 Dib = " & DiBase.ToString & " mm", newdoc)
        InsertTextNotB("基础环面积：", newdoc)
        InsertBMP("Ab", newdoc, 1)
        ' Ab and Zb print in scientific notation with four decimals. The ring diameters above use
        ' plain ToString.
        InsertTextNotB("Ab = " & Ab.ToString("E4") & " mm2", newdoc)
        InsertTextNotB("基础环截面模数：", newdoc)
        InsertBMP("Zb", newdoc, 1)
        InsertTextNotB("Zb = " & Zb.ToString("E4") & " mm3", newdoc)
        InsertTextNotB("混凝土基础上最大压应力：", newdoc)
        InsertBMP("Sigbmax", newdoc, 1)
        InsertTextNotB("σbmax1 = " & Sigbmax1.ToString("F2") & " MPa", newdoc)
        InsertTextNotB("σbmax2 = " & Sigbmax2.ToString("F2") & " MPa", newdoc)
        ' Sigbmax is printed as the larger of the two values, but it is read from its own variable
        ' and not compared here.
        InsertTextNotB("取较大值，σbmax = " & Sigbmax.ToString("F2") & " MPa", newdoc)

        ' ChBRib decides more than the base ring formulas. It also decides whether sections 15 to
        ' 17 (bolts, ribs, cover plate) are written at all, and how the weld and summary headings
        ' are numbered below: 18 and 19 with ribs and SigBolt > 0, 16 and 17 with ribs and
        ' SigBolt <= 0, 15 and 16 without.
        If ChBRib.Checked = True Then
            InsertTextNotB("基础环外边缘到裙座外壁面距离 b = " & bBase.ToString & " mm", newdoc)
            InsertTextNotB("筋板间最大间距 L = " & Lbase.ToString & " mm", newdoc)
            InsertTextNotB("力矩：", newdoc)
            InsertBMP("absMx", newdoc, 1)
            ' The two moments and Ms print with two decimals as stored. These lines, and the
            ' with-rib thickness picture, appear only with ribs.
            InsertTextNotB("|Mx| = " & Mx.ToString("F2") & " Nmm", newdoc)
            InsertTextNotB("力矩：", newdoc)
            InsertBMP("absMy", newdoc, 1)
            InsertTextNotB("|My| = " & My.ToString("F2") & " Nmm", newdoc)
            InsertTextNotB("矩形板计算力矩：", newdoc)
            InsertBMP("Ms", newdoc, 1)
            InsertTextNotB("Ms = " & Ms.ToString("F2") & " Nmm", newdoc)
            InsertTextNotB("基础环厚度：", newdoc)
            InsertBMP("deltbyes", newdoc, 1)
            InsertTextNotB("δb = " & DeltBaseCal.ToString("F1") & " mm", newdoc)
        Else '无筋板
            ' Without ribs, a single thickness formula picture replaces the moment steps, and the
            ' same DeltBaseCal is printed.
            InsertTextNotB("无筋板基础环厚度：", newdoc)
            InsertBMP("deltbno", newdoc, 1)
            InsertTextNotB("δb = " & DeltBaseCal.ToString("F1") & " mm", newdoc)
        End If

        ' A pass needs DeltBaseCal strictly below DeltBase; an equal value is reported in red.
        If DeltBaseCal < DeltBase Then
            InsertTextNotB("基础环计算厚度δb = " & DeltBaseCal.ToString("F1") & " mm < 设计厚度δn = " & DeltBase.ToString & " mm 校核合格", newdoc)
        Else
            InsertTextRed("基础环计算厚度δb = " & DeltBaseCal.ToString("F1") & " mm > 设计厚度δn = " & DeltBase.ToString & " mm 校核不合格！", newdoc)
            RecoverBlack(newdoc)
        End If


        If ChBRib.Checked = True Then

            '第15部分：地脚螺栓计算######################################################
            InsertEnter(newdoc)
            InsertTextBold("15. 地脚螺栓计算：", newdoc)

            ' Section 15 is written only with ribs. Bolt material and allowable stress are printed
            ' before the two stress values and their maximum.
            InsertTextNotB("地脚螺栓材料：" & CobMatBolt.Text & "；", newdoc)
            InsertTextNotB("地脚螺栓材料许用应力：[σ]bt = " & SigBoltA.ToString("F1") & " MPa", newdoc)
            '地脚螺栓最大拉应力
            InsertTextNotB("地脚螺栓最大拉应力：", newdoc)
            InsertBMP("SigBbolt", newdoc, 1)
            InsertTextNotB("σB1 = " & SigBolt1.ToString("F3") & " MPa", newdoc)
            InsertTextNotB("σB2 = " & SigBolt2.ToString("F3") & " MPa", newdoc)
            InsertTextNotB("取较大值，σBmax = " & SigBolt.ToString("F3") & " MPa", newdoc)

            ' A bolt stress of zero or less ends the section here with a note. The thread-size
            ' check and sections 16 and 17 are nested in the Else, so none of them is written.
            If SigBolt <= 0 Then
                InsertTextNotB("由于σB <= 0，料仓自身稳定，地脚螺栓设置视具体情况而定。", newdoc)
            Else
                InsertTextNotB("地脚螺栓螺纹小径：", newdoc)
                InsertBMP("d1", newdoc, 1)
                InsertTextNotB("d1 = " & DBolt.ToString("F1") & " mm", newdoc)

                '校核计算
                If BoltDmax - BoltCM > DBolt Then
                    ' The check subtracts BoltCM from BoltDmax and needs the result strictly above
                    ' DBolt. For example, 30 - 3 = 27 passes against DBolt = 25 but fails against
                    ' 27.
                    InsertTextNotB("设置" & NBolt.ToString & "个" & CobBoltID.Text & "地脚螺栓，校核合格", newdoc)
                Else
                    InsertTextRed("设置" & NBolt.ToString & "个" & CobBoltID.Text & "地脚螺栓，校核不合格！", newdoc)
                    RecoverBlack(newdoc)
                End If

                '第16部分：筋板计算#######################################################
                InsertEnter(newdoc)
                InsertTextBold("16. 筋板计算：", newdoc)
                InsertTextNotB("筋板材料：" & CobMatJin.Text & "；", newdoc)
                InsertTextNotB("筋板材料许用应力：[σ]G = " & SigJinA.ToString("F1") & " MPa；", newdoc)
                InsertTextNotB("对应于一个地脚螺栓的筋板数量：n1 = " & NJin.ToString & "；", newdoc)
                InsertTextNotB("筋板宽度：L2 = " & L2Jin.ToString & " mm；", newdoc)
                InsertTextNotB("筋板长度：Lk = " & LkJin.ToString & " mm；", newdoc)
                InsertTextNotB("筋板厚度：δG = " & DeltJin.ToString & " mm；", newdoc)

                '一个地脚螺栓承受最大拉力
                InsertTextNotB("一个地脚螺栓承受最大拉力：", newdoc)
                InsertBMP("Fbolt", newdoc, 1)
                ' Rib inputs come from shared variables and combo texts. Fbolt, Lamda, LamdaC and
                ' NiuJin are read as stored and are not recomputed.
                InsertTextNotB("F = " & Fbolt.ToString("F1") & " N；", newdoc)

                '长细比
                InsertTextNotB("长细比：", newdoc)
                InsertBMP("lamda", newdoc, 1)
                InsertTextNotB("λ = " & Lamda.ToString("F3") & "；", newdoc)
                '临界长细比
                InsertTextNotB("临界长细比：", newdoc)
                InsertBMP("lamdac", newdoc, 1)
                InsertTextNotB("λc = " & LamdaC.ToString("F3") & "；", newdoc)
                '系数
                InsertTextNotB("系数：", newdoc)
                InsertBMP("NiuJin", newdoc, 1)
                InsertTextNotB("ν = " & NiuJin.ToString("F4") & "；", newdoc)

                ' Lamda at or below LamdaC selects the sigjinxiao picture, and above it sigjinda.
                ' RcJin is printed the same way in both branches, so only the picture differs.
                If Lamda <= LamdaC Then
                    InsertTextNotB("筋板许用压应力：", newdoc)
                    InsertBMP("sigjinxiao", newdoc, 1)
                    InsertTextNotB("[σ]c = " & RcJin.ToString("F2") & " MPa；", newdoc)
                Else
                    InsertTextNotB("筋板许用压应力：", newdoc)
                    InsertBMP("sigjinda", newdoc, 1)
                    InsertTextNotB("[σ]c = " & RcJin.ToString("F2") & " MPa；", newdoc)
                End If

                '共用筋板压应力
                InsertTextNotB("筋板压应力：", newdoc)
                InsertBMP("sigG", newdoc, 1)

                ' The test is strict less-than again, so SigJinCr exactly equal to RcJin is
                ' reported as a failure.
                If SigJinCr < RcJin Then
                    InsertTextNotB("σG = " & SigJinCr.ToString("F2") & " MPa < [σ]c =" & RcJin.ToString("F2") & " MPa 校核合格", newdoc)
                Else
                    InsertTextRed("σG = " & SigJinCr.ToString("F2") & " MPa > [σ]c =" & RcJin.ToString("F2") & " MPa 校核不合格！", newdoc)
                    RecoverBlack(newdoc)
                End If

                '第17部分：盖板计算#######################################################
                InsertEnter(newdoc) '16和17之间
                InsertTextBold("17. 盖板计算：", newdoc)
                InsertTextNotB("盖板材料：" & CobMatGai.Text & "；", newdoc)
                InsertTextNotB("盖板材料许用应力：[σ]z = " & SigGaiA.ToString("F1") & " MPa；", newdoc)
                InsertTextNotB("盖板上的地脚螺栓孔直径：d3 = " & d3.ToString & " mm；", newdoc)
                InsertTextNotB("盖板厚度：δc = " & DeltGai.ToString & " mm；", newdoc)

                '若有垫板
                If ChBDian.Checked = True Then
                    ' The pad lines appear only when ChBDian is checked. The same checkbox later
                    ' selects the yes or no variant of the cover-plate stress picture.
                    InsertTextNotB("垫板厚度：δz = " & DeltDian.ToString & " mm；", newdoc)
                    InsertTextNotB("垫板上的地脚螺栓孔直径：d2 = " & d2.ToString & " mm；", newdoc)
                    InsertTextNotB("垫板宽度：L4 = " & L4.ToString & " mm；", newdoc)
                End If


                ' Four pictures cover a split or ring cover, each with or without a pad. If
                ' neither RaBFen nor RaBHuan is checked, no picture is inserted, but the stress
                ' check below still prints.
                If RaBFen.Checked = True Then
                    '盖板应力
                    If ChBDian.Checked = True Then  '有垫板

                        InsertTextNotB("盖板最大应力：", newdoc)
                        InsertBMP("sigzfenyes", newdoc, 1)
                    Else    '无垫板

                        InsertTextNotB("盖板最大应力：", newdoc)
                        InsertBMP("sigzfenno", newdoc, 1)
                    End If
                ElseIf RaBHuan.Checked = True Then
                    If ChBDian.Checked = True Then  '有垫板
                        InsertTextNotB("环形盖板最大应力：", newdoc)
                        InsertBMP("sigzhuanyes", newdoc, 1)
                    Else    '无垫板
                        InsertTextNotB("环形盖板最大应力：", newdoc)
                        InsertBMP("sigzhuanno", newdoc, 1)
                    End If
                End If
                ' The check passes only when SigGai is strictly below SigGaiA, and only the pass
                ' branch adds a blank line.
                If SigGai < SigGaiA Then
                    InsertTextNotB("σz = " & SigGai.ToString("F2") & " MPa < [σ]z =" & SigGaiA.ToString("F2") & " MPa 校核合格", newdoc)
                    InsertEnter(newdoc)
                Else
                    InsertTextRed("σz = " & SigGai.ToString("F2") & " MPa > [σ]z =" & SigGaiA.ToString("F2") & " MPa 校核不合格！", newdoc)
                    RecoverBlack(newdoc)
                End If
            End If

        End If

        '第18、15部分：圆筒与裙座连接焊缝计算###############################################
        InsertEnter(newdoc)
        ' This heading number depends on ChBRib and on the SigBolt branch above. With ribs
        ' and SigBolt <= 0, sections 16 and 17 are not written, so this heading reads 16.
        If ChBRib.Checked = True And SigBolt > 0 Then
            InsertTextBold("18. 仓壳圆筒与裙座连接焊缝计算：", newdoc)
        ElseIf ChBRib.Checked = True Then
            InsertTextBold("16. 仓壳圆筒与裙座连接焊缝计算：", newdoc)
        Else
            InsertTextBold("15. 仓壳圆筒与裙座连接焊缝计算：", newdoc)
        End If

        '对接接头
        If RaBduijie.Checked = True Then
            '对接接头
            InsertTextNotB("对接接头J-J截面应力校核公式：", newdoc)
            ' For a butt joint, SigJJla is tested against 0.6 × 1.2 × SigJJA, and the same product
            ' is printed as the limit. SigJJA = 100 gives 72; a stress equal to the limit passes,
            ' since only a larger one fails.
            InsertBMP("105", newdoc, 1)
            If SigJJla > 0.6 * 1.2 * SigJJA Then
                InsertTextRed("σ(J-J) = " & SigJJla.ToString("F2") & " MPa > 0.6K[σ] =" & (0.6 * 1.2 * SigJJA).ToString("F2") & " MPa 校核不合格！", newdoc)
                RecoverBlack(newdoc)
            Else
                InsertTextNotB("σ(J-J) = " & SigJJla.ToString("F2") & " MPa < 0.6K[σ] =" & (0.6 * 1.2 * SigJJA).ToString("F2") & " MPa 校核合格", newdoc)
                InsertEnter(newdoc)
            End If
        ElseIf RaBdajie.Checked = True Then
            '搭接接头
            '搭接接头面积计算公式
            InsertTextNotB("焊接接头抗剪断面面积公式：", newdoc)
            ' For a lap joint, Aw and Zw are printed, then two separate checks follow, each with
            ' its own red or pass line. If neither joint button is checked, no weld check is
            ' written under the heading.
            InsertBMP("Aw", newdoc, 1)
            InsertTextNotB("Aw = " & Aw.ToString("F1") & " mm2", newdoc)
            InsertTextNotB("焊接接头抗剪截面模数公式：", newdoc)
            InsertBMP("Zw", newdoc, 1)
            InsertTextNotB("Zw = " & Zw.ToString("F1") & " mm3", newdoc)

            '校核公式（1）

            InsertTextNotB("搭接接头J-J截面剪应力校核公式（1）：", newdoc)
            InsertBMP("101", newdoc, 1)
            ' The first lap check uses 0.8 × 1.2 × SigJJA, so SigJJA = 100 gives a limit of 96.
            If SigJJjian1 > 0.8 * 1.2 * SigJJA Then
                InsertTextRed("σ1(J-J) = " & SigJJjian1.ToString("F2") & " MPa > 0.8K[σ] =" & (0.8 * 1.2 * SigJJA).ToString("F2") & " MPa 校核不合格！", newdoc)
                RecoverBlack(newdoc)
            Else
                InsertTextNotB("σ1(J-J) = " & SigJJjian1.ToString("F2") & " MPa < 0.8K[σ] =" & (0.8 * 1.2 * SigJJA).ToString("F2") & " MPa 校核合格", newdoc)
                InsertEnter(newdoc)
            End If

            InsertTextNotB("搭接接头J-J截面剪应力校核公式（2）：", newdoc)
            InsertBMP("102", newdoc, 1)
            ' The second lap check is against SigReL instead of SigJJA: 0.8 × 0.9 × 1.2 × SigReL.
            ' SigReL = 235 gives 203.04.
            If SigJJjian2 > 0.8 * 0.9 * 1.2 * SigReL Then
                InsertTextRed("σ2(J-J) = " & SigJJjian2.ToString("F2") & " MPa > 0.8×0.9Kσs =" & (0.8 * 0.9 * 1.2 * SigReL).ToString("F2") & " MPa 校核不合格！", newdoc)
                RecoverBlack(newdoc)
            Else
                InsertTextNotB("σ2(J-J) = " & SigJJjian2.ToString("F2") & " MPa < 0.8×0.9Kσs =" & (0.8 * 0.9 * 1.2 * SigReL).ToString("F2") & " MPa 校核合格", newdoc)
                InsertEnter(newdoc)
            End If
        End If

        ' The summary heading uses the same three-way test as the weld heading, so it is always
        ' one number higher: 19, 17 or 16.
        If ChBRib.Checked = True And SigBolt > 0 Then
            '第19部分：载荷汇总##################################################################
            InsertTextBold("19. 设备质量汇总：", newdoc)
        ElseIf ChBRib.Checked = True Then
            InsertTextBold("17. 设备质量汇总：", newdoc)

        Else

            '第16部分：载荷汇总##################################################################
            InsertTextBold("16. 设备质量汇总：", newdoc)
        End If

        ' MassLoadTable writes the last table of the report body, before the page number is added.
        MassLoadTable(newdoc, ObjApp)
        InsertEnter(newdoc) '防止下面加页码和输完之后缺一个回车

        '添加页码
        newdoc.Sections.Item(1).Footers.Item(Microsoft.Office.Interop.Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).PageNumbers.Add(1, 1)

        ' After the page number goes into the primary footer of the first section, only the local
        ' references are cleared. The document stays open in Word and is neither saved nor closed
        ' here.
        newdoc = Nothing
        ObjApp = Nothing
        Me.Cursor = Cursors.Default
    End Sub

End Class
