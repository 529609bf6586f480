' Builds a Word calculation report for a silo with a rigid-ring ear support when Button2 is
' clicked, driving Word through COM automation. The handler copies four combo-box selections into
' shared variables, then attaches to a running Word instance or starts a new one. It adds a new
' document and makes Word visible. It then appends the report in a fixed order: title and project
' header, input data, masses, seismic and wind loads, material loads, shell, cone and roof
' stresses, shell stability, support ring and rib checks. Almost every printed number is read from
' non-local variables that this handler does not compute, so the report reflects whatever values
' those hold at click time. Each pass/fail check writes a plain line on success, or InsertTextRed
' calls followed by RecoverBlack on failure. The handler finally numbers the pages in the first
' section's footer and drops its COM references.
Imports Microsoft.Office.Interop.Word
Imports Word = Microsoft.Office.Interop.Word

Partial Public Class FrmReinCircle
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Apart from the four selections copied at the top and a few values it rounds in place, this
    ''' handler only reads results. The load, stress and geometry variables must already hold a
    ''' finished calculation before the button is pressed, or the report prints whatever they
    ''' currently contain.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' The wait cursor stays on while the whole report is generated and is reset to the default
        ' only on the handler's last line.
        Me.Cursor = Cursors.WaitCursor
        '计算书输出
        GroundABC = CobWindABC.Text
        ' The combo texts are stored in non-local variables, not locals, so other members of the
        ' class that read them see the selections current at the moment of printing. The
        ' vertical-seismic tests further down still read CobSeisDuNB.Text directly; at this point
        ' it equals BasicAccelarate.
        BasicAccelarate = CobSeisDuNB.Text
        DesignGroup = CobJinYuan.Text
        ChangDi = CobChangDi.Text

        Dim WordApp As Word.Application
        Dim WordDoc As Word.Document
        Dim ParaAdded As Word.Paragraph
        Dim i As Integer
        ' khat receives the minimum stiffening-ring angle section, which is chosen from Di only
        ' when stiffening rings are required.
        Dim khat As String

        '打开Word
        Try
            ' GetObject with an empty path and a class name attaches to an already running Word
            ' instance and throws if none is running. The Catch then starts a new instance with
            ' CreateObject, so an open Word session is reused rather than duplicated.
            WordApp = CType(GetObject(, "Word.Application"), Word.Application)
        Catch Err As Exception
            WordApp = CType(CreateObject("Word.application"), Word.Application)
        End Try

        '创建新文件
        With WordApp.Documents
            ' Add with no arguments creates a new blank document. Every later call receives
            ' WordDoc, so output never goes into a document the user already had open.
            WordDoc = .Add()
        End With
        ' Word is shown and activated before any content is written, so the user sees the report
        ' being built.
        WordApp.Visible = True
        WordApp.Activate()
        '得到内容部分
        With WordDoc.Content.Paragraphs
            ' Paragraphs.Add appends a new paragraph at the end of the content, and the title
            ' formatting below is applied to that paragraph's range only: centred, bold, size 28,
            ' with 24 pt after.
            ParaAdded = .Add()
            ParaAdded.Range.Text = "料仓设计计算书"
            ParaAdded.Alignment = WdParagraphAlignment.wdAlignParagraphCenter
            ParaAdded.Range.Font.Bold = True
            ParaAdded.Range.Font.Name = "华文新魏"
            ParaAdded.Range.Font.Size = 28
            ParaAdded.Format.SpaceAfter = 24 '设置段后间距24磅
            ' InsertParagraphAfter ends the title paragraph, so the header lines written next
            ' start on a new paragraph.
            ParaAdded.Range.InsertParagraphAfter()
        End With
        Call InsertTextBold("项目名称：" & Project, WordDoc)
        Call InsertTextBold("使用标准：" & StandardName, WordDoc)
        Call InsertTextBold("设计人：" & Designer, WordDoc)
        Call InsertTextBold("设备位号：" & EquipNum, WordDoc)
        ' Date.Today is concatenated through implicit string conversion, so the date text follows
        ' the current culture's short date format.
        Call InsertTextBold("设计日期：" & Date.Today, WordDoc)
        Call DesignTBRein(WordDoc, WordApp)

        Call InsertEnter(WordDoc)

        Call InsertTextBold("2. 输入参数", WordDoc)
        ' MatTable is called once for the shell and once for the cone with the same argument
        ' shape: material names, segment lengths or heights, thicknesses and segment count (Nmain
        ' for the shell, NBot for the cone).
        MatTable("(1).仓壳筒体分段数据：", MatNameMain, MainL, DeltnMain, Nmain, WordDoc, WordApp)
        MatTable("(2).锥体分段数据：", MatNameBot, HBot, DeltnBot, NBot, WordDoc, WordApp)
        '锥体半顶角
        InsertTextNotB("锥体半顶角：" & BotTheta2.ToString & " °", WordDoc)
        Call InsertEnter(WordDoc)
        Call InsertTextBold("(3).仓顶数据：", WordDoc)
        Call InsertTextNotB("仓顶材料：" & CobMattop.Text, WordDoc)
        Call InsertTextNotB("仓顶壁厚：" & Txtdeltntop.Text & " mm", WordDoc)
        ' The extra roof parameter depends on the roof-type radio button: a cone roof prints the
        ' rise angle β, an arch roof prints Rn, and a flat roof prints nothing here.
        If RaBCone.Checked = True Then
            InsertTextNotB("锥顶母线升角β：" & BetaCone.ToString & " °", WordDoc)
        ElseIf RaBArc.Checked = True Then
            InsertTextNotB("拱顶半径Rn：" & Rn.ToString & " mm", WordDoc)
        End If
        Call InsertEnter(WordDoc)

        Call InsertTextBold("(4).支座数据：", WordDoc)
        Call InsertTextNotB("支座材料：" & CobMatReinCircle.Text, WordDoc)
        Call InsertTextNotB("刚性环宽度：" & TxtBrn.Text & " mm", WordDoc)
        Call InsertTextNotB("刚性环厚度：" & TxtTrn.Text & " mm", WordDoc)
        Call InsertTextNotB("耳座数量：" & TxtNear.Text & " ", WordDoc)
        Call InsertTextNotB("耳座高度：" & Txthrn.Text & " mm", WordDoc)
        Call InsertTextNotB("耳座筋板厚度：" & TxtDeltjinrn.Text & " mm", WordDoc)


        Call InsertEnter(WordDoc)
        Call InsertTextBold("(5).物料数据：", WordDoc)
        Call InsertTextNotB("堆积密度：" & RouDui.ToString & " Kg/m3", WordDoc)
        Call InsertTextNotB("真密度：" & RouReal.ToString & " Kg/m3", WordDoc)
        Call InsertTextNotB("安息角：" & TxtAngleAn.Text & " °", WordDoc)
        Call InsertTextNotB("内摩擦角：" & Posai.ToString & " °", WordDoc)
        Call InsertTextNotB("物料与仓壁的摩擦角：" & PosaiP.ToString & " °", WordDoc)

        Call InsertEnter(WordDoc)
        Call InsertTextBold("(6).模型示意图：", WordDoc)

        ' The model picture is chosen with the same radio buttons; if none of the three is
        ' checked, no picture is inserted. The third argument is 0.8 for these model pictures and
        ' 1 for the formula pictures that follow.
        If RaBCone.Checked = True Then
            Call InsertBMP("加强环锥顶", WordDoc, 0.8)
        ElseIf RaBArc.Checked = True Then
            Call InsertBMP("加强环拱顶", WordDoc, 0.8)
        ElseIf RaBPlate.Checked = True Then
            Call InsertBMP("加强环平顶", WordDoc, 0.8)
        End If
        Call InsertTextNotB("支座到地面高 Hb = " & Hbrn.ToString & "mm", WordDoc)
        Call InsertTextNotB("物料堆积高度 Hm = " & Hmat.ToString & "mm", WordDoc)
        Call InsertTextNotB("环形支座高度 Hs = " & Hsrn.ToString & "mm", WordDoc)
        Call InsertTextNotB("锥体分段数 Nbot = " & NBot.ToString, WordDoc)
        Call InsertTextNotB("仓体分段数 Nmain = " & Nmain.ToString, WordDoc)

        ' The total segment count adds one to the shell and cone segments. For example, Nmain = 4
        ' and NBot = 2 gives N = 7.
        Call InsertTextNotB("整体分段总数 N = " & (Nmain + NBot + 1).ToString, WordDoc)
        ' The last section label is built from Nmain + Nskirt + 1, so Nmain = 4 with Nskirt = 1
        ' prints "0-0截面(即1-1截面)……6-6截面".
        Call InsertTextNotB("各个计算截面为： 0-0截面(即1-1截面)……" & (Nmain + Nskirt + 1).ToString & "-" & (Nmain + Nskirt + 1).ToString & "截面", WordDoc)

        Call InsertEnter(WordDoc)
        Call InsertTextBold("3. 质量数据计算：", WordDoc)
        Call InsertEnter(WordDoc)
        Call InsertTextNotB("料仓部件质量：", WordDoc)
        ' Math.Round here only affects the printed text; the mass variables themselves keep full
        ' precision.
        Call InsertTextNotB("仓壳筒体质量 = " & (Math.Round(MainMsteel, 3)).ToString & "Kg", WordDoc)
        Call InsertTextNotB("仓顶质量 = " & (Math.Round(mtop, 3)).ToString & "Kg", WordDoc)
        Call InsertTextNotB("锥体质量 = " & (Math.Round(mbot, 3)).ToString & "Kg", WordDoc)
        Call InsertTextNotB("人孔附件质量 = " & (Math.Round(Mhtotal, 3)).ToString & "Kg", WordDoc)
        Call InsertTextNotB("仓顶设备重 = " & (Math.Round(EquipTop, 3)).ToString & "Kg", WordDoc)
        Call InsertTextNotB("平台扶梯质量 = " & (Math.Round(Plattotal, 3)).ToString & "Kg", WordDoc)
        Call InsertTextNotB("保温材料质量 = " & (Math.Round(Heattotal, 3)).ToString & "Kg", WordDoc)
        Call InsertTextNotB("内件质量 = " & (Math.Round(InMtotal, 3)).ToString & "Kg", WordDoc)
        Call MassTBRein(WordDoc, WordApp)
        Call InsertEnter(WordDoc)
        Call InsertTextNotB("料仓操作质量：", WordDoc)
        Call InsertBMP("7", WordDoc, 1)
        ' Unlike the display-only rounding above, this writes the rounded value back into m0, so
        ' the minimum mass printed below uses the rounded m0.
        m0 = Math.Round(m0, 2)
        Call InsertTextNotB("m0 = " & m0.ToString & "Kg", WordDoc)
        Call InsertEnter(WordDoc)

        Call InsertTextNotB("料仓最小质量：", WordDoc)
        Call InsertBMP("mmin", WordDoc, 1)
        ' The minimum mass is m0 - m02 rounded to whole kilograms. For example, m0 = 12345.67 and
        ' m02 = 2000.2 prints mmin = 10345.
        Call InsertTextNotB("mmin = " & (Math.Round(m0 - m02, 0)).ToString & "Kg", WordDoc)

        Call InsertEnter(WordDoc)
        Call InsertTextBold("4. 地震作用计算：", WordDoc)

        Call InsertTextNotB("等效质量计算公式：", WordDoc)
        Call InsertBMP("meq", WordDoc, 1)
        Call InsertTextNotB("meq = " & (Math.Round(MeqHall, 3)).ToString & "Kg", WordDoc)
        Call InsertTextNotB("一阶振型阻尼比： ζ = " & Zita.ToString, WordDoc)
        Call InsertTextNotB("阻尼调整系数公式：", WordDoc)
        Call InsertBMP("17", WordDoc, 1)
        ' η2 is computed inline from Zita rather than read from a stored value. For ζ = 0.01: 1 +
        ' 0.04 / 0.077 = 1.519. For ζ = 0.05 the formula gives exactly 1.
        Call InsertTextNotB("η2 = " & (Math.Round(1 + (0.05 - Zita) / (0.06 + 1.7 * Zita), 3)).ToString, WordDoc)
        Call InsertTextNotB("料仓总水平地震力：", WordDoc)
        Call InsertBMP("FE", WordDoc, 1)
        Call InsertTextNotB(" FE = " & (Math.Round(FE, 3)).ToString & "N", WordDoc)
        Call InsertEnter(WordDoc)

        Call InsertTextNotB("料仓各段水平地震力公式：", WordDoc)
        Call InsertBMP("13", WordDoc, 1)

        Call SeisLoadTable(WordDoc, WordApp)

        Call InsertTextNotB("料仓各截面地震弯矩计算公式：", WordDoc)
        Call InsertBMP("21", WordDoc, 1)

        ' The vertical seismic block is skipped only when the combo text is exactly "0.1g" or
        ' "0.15g"; any other text, including an empty one, writes it. alfvmax and SeisFv00 below
        ' are rounded in place, changing the stored values.
        If CobSeisDuNB.Text = "0.1g" Or CobSeisDuNB.Text = "0.15g" Then
        Else
            Call InsertTextNotB("垂直地震影响系数最大值：", WordDoc)
            alfvmax = Math.Round(alfvmax, 4)
            Call InsertTextNotB("αvmax = " & alfvmax.ToString, WordDoc)
            Call InsertTextNotB("裙座底部（0-0截面）垂直地震力：", WordDoc)
            Call InsertBMP("18", WordDoc, 1)
            SeisFv00 = Math.Round(SeisFv00, 2)
            Call InsertTextNotB("Fv0-0 = " & SeisFv00.ToString & "N", WordDoc)
            Call InsertTextNotB("料仓各段集中质量分配的垂直地震力：", WordDoc)
            Call InsertBMP("19", WordDoc, 1)
            ' Both array writers are given the same label, the count Ntotal, the unit "N" and the
            ' number 2. The first receives the per-segment forces SeisFvi; the second receives the
            ' per-section forces SeisFvII.
            Call InsertArrayNotB("Fv", SeisFvi, Ntotal, "N", 2, WordDoc)
            Call InsertTextNotB("各计算截面垂直地震力：", WordDoc)
            Call InsertBMP("20", WordDoc, 1)
            Call InsertArrayNotBII("Fv", SeisFvII, Ntotal, "N", 2, WordDoc)
            Call InsertEnter(WordDoc)
        End If

        Call InsertTextBold("5. 风载荷计算：", WordDoc)
        Call InsertTextNotB("脉动增大系数：", WordDoc)
        ' WKesai is overwritten with its value rounded to four decimals before it is printed.
        WKesai = Math.Round(WKesai, 4)
        Call InsertTextNotB("ξ = " & WKesai.ToString, WordDoc)
        Call InsertTextNotB("料仓各段水平风力计算公式：", WordDoc)
        Call InsertBMP("26", WordDoc, 1)
        Call InsertTextNotB("料仓各截面风弯矩计算公式：", WordDoc)
        Call InsertBMP("28", WordDoc, 1)
        Call WindLoadTable(WordDoc, WordApp)

        Call InsertEnter(WordDoc)
        Call InsertTextBold("6. 最大弯矩计算及主要载荷数据：", WordDoc)
        Call InsertTextNotB("各截面最大弯矩公式：", WordDoc)
        Call InsertBMP("31", WordDoc, 1)

        ' The same speed test as the vertical seismic block decides the Boolean passed to
        ' MLoadTable, so the moment table agrees with whether the vertical seismic section was
        ' written.
        If CobSeisDuNB.Text = "0.1g" Or CobSeisDuNB.Text = "0.15g" Then
            Call MLoadTable(WordDoc, WordApp, False)
        Else
            Call MLoadTable(WordDoc, WordApp, True)
        End If
        Call InsertTextNotB("注：表格内各段对应的I-I参数表示第i段底部截面的数值。", WordDoc)

        Call InsertEnter(WordDoc)
        Call InsertTextBold("7. 仓壳圆筒物料载荷计算：", WordDoc)
        Call InsertTextNotB("特性纵坐标：", WordDoc)
        Call InsertBMP("33", WordDoc, 1)
        ' A and, below, Ws are rounded in place, so the stored values lose precision after
        ' printing.
        A = Math.Round(A, 3)
        Call InsertTextNotB("A = " & A.ToString & " mm", WordDoc)
        Call InsertTextNotB("各截面处垂直压应力公式：", WordDoc)
        Call InsertBMP("35", WordDoc, 1)
        Call InsertTextNotB("各截面处水平压应力公式：", WordDoc)
        Call InsertBMP("36", WordDoc, 1)
        Call InsertTextNotB("各截面上摩擦力公式：", WordDoc)
        Call InsertBMP("37", WordDoc, 1)

        Call MatLoadTable(WordDoc, WordApp)

        Call InsertTextNotB("仓壳顶雪载荷：", WordDoc)
        Call InsertBMP("ws", WordDoc, 1)
        Ws = Math.Round(Ws, 2)
        Call InsertTextNotB("Ws = " & Ws.ToString & "N", WordDoc)

        Call InsertEnter(WordDoc)
        Call InsertTextBold("8. 仓壳圆筒应力计算：", WordDoc)
        Call InsertTextNotB("各截面处设计压力产生的轴向应力：", WordDoc)
        Call InsertBMP("sigz1", WordDoc, 1)
        Call InsertTextNotB("各截面处物料与仓壳圆筒间摩擦力产生的轴向应力：", WordDoc)
        Call InsertBMP("sigz2", WordDoc, 1)
        Call InsertTextNotB("各截面处最大弯矩在仓壳圆筒内产生轴向应力：", WordDoc)
        Call InsertBMP("sigz3", WordDoc, 1)
        Call InsertTextNotB("各截面处上方料仓壳体重及垂直地震力产生的轴向应力：", WordDoc)
        Call InsertBMP("sigz4", WordDoc, 1)
        Call InsertTextNotB("各截面处仓壳圆筒周向（环向）应力：", WordDoc)
        Call InsertBMP("sigtheta", WordDoc, 1)

        Call InsertTextNotB("各截面处组合轴向拉应力：", WordDoc)
        Call InsertBMP("sigz", WordDoc, 1)
        Call InsertTextNotB("各截面处组合拉应力：", WordDoc)
        Call InsertBMP("sigzl", WordDoc, 1)
        Call InsertTextNotB("各截面处组合轴向压应力：", WordDoc)
        Call InsertBMP("sigzcr", WordDoc, 1)
        Call InsertTextNotB("组合拉应力校核公式：", WordDoc)
        Call InsertBMP("sigzlcheck", WordDoc, 1)

        Call InsertTextNotB("组合压应力校核公式：", WordDoc)
        Call InsertBMP("sigcrcheck", WordDoc, 1)

        ' The tension table and the compression table are written back to back, with no text
        ' between them; the note that follows applies to σZ1 in both.
        Call ShellSigZLTable(WordDoc, WordApp)

        Call ShellSigCrTable(WordDoc, WordApp)


        Call InsertTextNotB("注：σZ1公式中p使用设计最大外压Po计算。", WordDoc)


        Call InsertEnter(WordDoc)
        Call InsertTextBold("9. 锥体应力计算：", WordDoc)
        Call InsertTextNotB("锥体特性纵坐标公式：", WordDoc)
        Call InsertBMP("Az", WordDoc, 1)
        Call InsertTextNotB("物料在锥体计算截面处的锥角高计算公式：", WordDoc)
        Call InsertBMP("hzc", WordDoc, 1)
        Call InsertTextNotB("物料对锥体各截面处垂直压应力公式：", WordDoc)
        Call InsertBMP("pvaa", WordDoc, 1)
        Call InsertTextNotB("物料对锥体各截面处水平压应力公式：", WordDoc)
        Call InsertBMP("phaa", WordDoc, 1)
        Call InsertTextNotB("物料对锥体各截面处的法向压应力公式：", WordDoc)
        Call InsertBMP("pnaa", WordDoc, 1)
        Call InsertTextNotB("周向应力公式：", WordDoc)
        Call InsertBMP("sigthetaaa", WordDoc, 1)
        Call InsertTextNotB("轴向应力公式：", WordDoc)
        Call InsertBMP("sigzaa", WordDoc, 1)
        Call InsertTextNotB("组合应力公式：", WordDoc)
        Call InsertBMP("sigsigaa", WordDoc, 1)
        Call InsertTextNotB("组合应力校核公式：", WordDoc)
        Call InsertBMP("sigcheckaa", WordDoc, 1)

        Call BotMatTable(WordDoc, WordApp)
        Call BotStressTable(WordDoc, WordApp)


        Call InsertEnter(WordDoc)
        Call InsertTextBold("10. 仓壳顶计算：", WordDoc)
        ' The "(1)" label is written only for non-flat roofs, because only those roofs get the
        ' "(2)" edge-angle part further down.
        If RaBPlate.Checked <> True Then
            Call InsertTextNotB("(1).仓顶计算：", WordDoc)
        End If
        ' The self-supporting branch is selected by an exact match on the steel-style combo text.
        ' In this branch a flat roof gets no formula picture but still goes through both checks.
        If CobSteelStyle.Text = "自支承顶" Then
            If RaBCone.Checked = True Then
                '自支承锥顶
                Call InsertTextNotB("自支承锥顶厚度计算公式：", WordDoc)
                Call InsertBMP("topcone", WordDoc, 1)
            ElseIf RaBArc.Checked = True Then
                '自支承拱顶
                Call InsertTextNotB("自支承拱顶厚度计算公式：", WordDoc)
                Call InsertBMP("toparc", WordDoc, 1)
            End If
            ' The test is strict, so a calculated thickness equal to the design thickness takes
            ' the failing branch. For example, 6.0 against 6 is reported in red.
            If deltCaltop < deltntop Then
                Call InsertTextNotB("仓顶厚度δt = " & deltCaltop.ToString("F1") & " mm < 设计厚度δtn = " & deltntop.ToString & " mm 校核合格", WordDoc)
            Else
                Call InsertTextRed("仓顶厚度δt = " & deltCaltop.ToString("F1") & " mm > 设计厚度δtn = " & deltntop.ToString & " mm 校核不合格！", WordDoc)
                '红色的字换回黑色
                Call RecoverBlack(WordDoc)
            End If
            If RaBCone.Checked = True Then
                Call InsertTextNotB("锥顶周向应力计算公式：", WordDoc)
                Call InsertBMP("Sigtopcone", WordDoc, 1)
            ElseIf RaBArc.Checked = True Then
                Call InsertTextNotB("拱顶周向应力计算公式：", WordDoc)
                Call InsertBMP("Sigtoparc", WordDoc, 1)
            End If
            ' The allowable stress is SigtopA times WeldFi, computed at print time. For example,
            ' 137 × 0.85 = 116.45 MPa, so σθ = 100 MPa passes.
            If SigThetaTop < SigtopA * WeldFi Then
                Call InsertTextNotB("周向应力σθ = " & SigThetaTop.ToString("F2") & " MPa < 许用值[σ]tΦ = " & (SigtopA * WeldFi).ToString("F2") & " MPa 校核合格", WordDoc)
            Else
                Call InsertTextRed("周向应力σθ = " & SigThetaTop.ToString("F2") & " MPa > 许用值[σ]tΦ = " & (SigtopA * WeldFi).ToString("F2") & " MPa 校核不合格！", WordDoc)
                '红色的字换回黑色
                Call RecoverBlack(WordDoc)
            End If
            '自支承顶
        Else
            '非自支撑
            If 4.5 + Ctop > deltntop Then
                ' The minimum thickness for a roof that is not self-supporting is 4.5 + Ctop. With
                ' Ctop = 1.5, deltntop = 6 is accepted and nothing is written; 5 prints this red
                ' line.
                Call InsertTextRed("仓顶设计厚度δtn =" & deltntop.ToString & " mm < 标准规定最小厚度 δmin = " & (4.5 + Ctop).ToString & " mm 校核不合格！", WordDoc)
                '红色的字换回黑色
                Call RecoverBlack(WordDoc)
            End If

            ' For a flat roof, the required section modulus is computed inline as CalZx(plate
            ' name) × max(potop, P0) × Di³ / SigtopA, using the larger of the two pressures. It
            ' does not use Zminbeam, and it is recomputed for the second red line.
            If RaBPlate.Checked = True Then
                '平板顶，加强筋

                If Wbeam < CalZx(CobPLname.Text) * Math.Max(potop, P0) * Di ^ 3 / SigtopA Then
                    Call InsertTextRed("平顶加强筋" & CobSteelStyle.Text & "<" & CobSteelID.Text & ">截面模数" & Wbeam.ToString & " mm3不合格！", WordDoc)
                    Call InsertTextRed("所需加强筋最小截面模数：" & Math.Round(CalZx(CobPLname.Text) * Math.Max(potop, P0) * Di ^ 3 / SigtopA, 1).ToString & " mm3", WordDoc)
                    '红色的字换回黑色
                    Call RecoverBlack(WordDoc)
                Else
                    Call InsertTextNotB("平顶加强筋" & CobSteelStyle.Text & "<" & CobSteelID.Text & ">截面模数" & Wbeam.ToString & " mm3合格", WordDoc)
                End If
            Else
                '非平板顶，加强筋
                Call InsertTextNotB("仓顶加强筋最大弯矩计算公式：", WordDoc)
                Call InsertBMP("Mtopmax", WordDoc, 1)
                ' The "E3" format prints scientific notation with three decimals, such as
                ' 1.235E+007.
                Call InsertTextNotB("Mmax = " & Mmaxbeam.ToString("E3") & "Nmm", WordDoc)


                Call InsertTextNotB("所需加强筋最小截面模数公式：", WordDoc)
                Call InsertBMP("Zmin", WordDoc, 1)
                ' The comparison is strict, so a rib whose modulus equals Zminbeam passes.
                If Wbeam < Zminbeam Then
                    Call InsertTextRed("加强筋" & CobSteelStyle.Text & "<" & CobSteelID.Text & ">截面模数" & Wbeam.ToString & " mm3不合格！", WordDoc)
                    Call InsertTextRed("所需加强筋最小截面模数为Zmin = " & Zminbeam.ToString("F0") & " mm3", WordDoc)
                    '红色的字换回黑色
                    Call RecoverBlack(WordDoc)
                Else
                    Call InsertTextNotB("Zmin = " & Zminbeam.ToString("F0") & "mm3", WordDoc)
                    Call InsertTextNotB("加强筋" & CobSteelStyle.Text & "<" & CobSteelID.Text & ">截面模数" & Wbeam.ToString & " mm3合格", WordDoc)

                End If
            End If
        End If
        Call InsertEnter(WordDoc)
        If RaBPlate.Checked <> True Then
            Call InsertTextNotB("(2).仓顶与仓体连接处包边角钢计算：", WordDoc)
            Call InsertTextNotB("仓顶、仓壳圆筒与包边角钢有效截面积之和需满足下式：", WordDoc)
            Call InsertBMP("Aj", WordDoc, 1)
            Call InsertTextNotB("实际有效截面积 Aj = " & Aj.ToString("F0") & "mm2", WordDoc)
            Call InsertTextNotB("所需截面积 Aneed = " & AjAllow.ToString("F0") & "mm2", WordDoc)
            ' Equal areas pass, because the test is <=. ChBjiaogang only switches the wording
            ' between a welded flat-bar angle and the rolled angle named in CobLsteel.
            If AjAllow <= Aj Then
                Call InsertTextNotB("实际有效截面积 Aj = " & Aj.ToString("F0") & "mm2 > 所需截面积 Aneed = " & AjAllow.ToString("F0") & " mm2", WordDoc)
                If ChBjiaogang.Checked = True Then
                    Call InsertTextNotB("采用扁钢焊接包边角钢尺寸合格", WordDoc)
                Else
                    Call InsertTextNotB("包边角钢∠" & CobLsteel.Text & "尺寸合格", WordDoc)
                End If
                ' A blank line follows only on the passing path; failing paths end with
                ' RecoverBlack instead. The same pattern recurs in the later checks.
                Call InsertEnter(WordDoc)
            Else
                Call InsertTextNotB("实际有效截面积 Aj = " & Aj.ToString("F0") & "mm2 < 所需截面积 Aneed = " & AjAllow.ToString("F0") & " mm2", WordDoc)
                If ChBjiaogang.Checked = True Then
                    Call InsertTextRed("采用扁钢焊接包边角钢尺寸不合格！", WordDoc)
                    '红色的字换回黑色
                    Call RecoverBlack(WordDoc)
                Else
                    Call InsertTextRed("包边角钢∠" & CobLsteel.Text & "尺寸不合格！", WordDoc)
                    '红色的字换回黑色
                    Call RecoverBlack(WordDoc)
                End If
            End If
        End If

        Call InsertTextBold("11. 锥体与仓壳圆筒连接处校核计算：", WordDoc)
        Call InsertTextNotB("仓壳圆筒圆周方向拉力公式：", WordDoc)
        Call InsertBMP("Ys", WordDoc, 1)
        Call InsertTextNotB("Ph = " & Phbot.ToString("F4") & " MPa", WordDoc)
        Call InsertTextNotB("Ys = " & Ysbot.ToString("F1") & " N/mm", WordDoc)
        Call InsertTextNotB("仓壳锥体母线方向拉力公式：", WordDoc)
        Call InsertBMP("Y1", WordDoc, 1)
        Call InsertTextNotB("Pv = " & Pvbot.ToString("F4") & " MPa", WordDoc)
        Call InsertTextNotB("mc = " & mcbot.ToString("F0") & " Kg", WordDoc)
        Call InsertTextNotB("Y1 = " & Y1bot.ToString("F1") & " N/mm", WordDoc)
        Call InsertTextNotB("仓壳锥体圆周方向拉力公式：", WordDoc)
        Call InsertBMP("Y2", WordDoc, 1)
        Call InsertTextNotB("Pn = " & Pnbot.ToString("F4") & " MPa", WordDoc)
        Call InsertTextNotB("Y2 = " & Y2bot.ToString("F1") & " N/mm", WordDoc)
        Call InsertTextNotB("仓壳锥体有效加强长度公式：", WordDoc)
        Call InsertBMP("Bn", WordDoc, 1)
        Call InsertTextNotB("Bn = " & Bnbot.ToString("F1") & " mm", WordDoc)
        Call InsertTextNotB("仓壳圆筒及裙座有效加强长度公式：", WordDoc)
        Call InsertBMP("Bc", WordDoc, 1)
        Call InsertTextNotB("Bc = " & Bcbot1.ToString("F1") & " mm", WordDoc)
        Call InsertTextNotB("仓壳锥体与仓壳圆筒连接处圆周方向拉力公式：", WordDoc)
        Call InsertBMP("Q", WordDoc, 1)
        Call InsertTextNotB("Q = " & Qbot.ToString("F1") & " N", WordDoc)
        ' The sign of Qbot selects only the wording: SiglinkA is printed as the allowable in both
        ' branches. Q = 0 takes the compression wording.
        If Qbot > 0 Then
            Call InsertTextNotB("Q > 0，许用拉应力 [σ] = " & SiglinkA.ToString("F2") & " MPa", WordDoc)
        Else
            Call InsertTextNotB("Q < 0，许用压应力 [σ]c = " & SiglinkA.ToString("F2") & " MPa", WordDoc)
        End If
        Call InsertTextNotB("承压圈区域内所需截面积公式：", WordDoc)
        Call InsertBMP("Ac", WordDoc, 1)
        Call InsertTextNotB("Ac = " & Acbot.ToString("F1") & " mm2", WordDoc)
        Call InsertTextNotB("承压圈区域内实际截面积 Ar = Bc×tc + Bn×tn = " & AcbotReal.ToString("F1") & " mm2", WordDoc)
        ' The check fails when the required area Acbot exceeds the actual area AcbotReal.
        ' AcbotNeed is then printed as the minimum area of the stiffening ring to add.
        If Acbot > AcbotReal Then
            Call InsertTextRed("承压圈区域内实际截面积 Ar = " & AcbotReal.ToString("F1") & "mm2 < 所需截面积 Ac = " & Acbot.ToString("F1") & " mm2", WordDoc)
            Call InsertTextRed("锥体与仓体连接部分校核不合格！需要增加加强圈的最小截面面积" & AcbotNeed.ToString("F1") & " mm2", WordDoc)
            '红色的字换回黑色
            Call RecoverBlack(WordDoc)
        Else
            Call InsertTextNotB("承压圈区域内实际截面积 Ar = " & AcbotReal.ToString("F1") & "mm2 > 所需截面积 Ac = " & Acbot.ToString("F1") & " mm2", WordDoc)
            Call InsertTextNotB("锥体与仓体连接部分校核合格", WordDoc)
            Call InsertEnter(WordDoc)
        End If

        Call InsertTextBold("12. 仓壳圆筒稳定性计算：", WordDoc)
        Call InsertTextNotB("仓壳圆筒设计外压计算公式：", WordDoc)
        Call InsertBMP("Po", WordDoc, 1)
        Call InsertTextNotB("Po = " & PDout.ToString("F5") & " MPa", WordDoc)
        Call InsertTextNotB("仓壳圆筒各段当量高度计算公式：", WordDoc)
        Call InsertBMP("Hei", WordDoc, 1)
        ' HEi is indexed past the skirt segments. With Nskirt = 1 and Nmain = 3, He1 to He3 print
        ' HEi(2) to HEi(4).
        For i = 1 To Nmain
            Call InsertTextNotB("He" & i.ToString & " = " & HEi(i + Nskirt).ToString("F1") & " mm", WordDoc)

        Next
        Call InsertTextNotB("仓壳圆筒总当量高度计算公式：", WordDoc)
        Call InsertBMP("HE", WordDoc, 1)
        Call InsertTextNotB("HE = " & HE.ToString("F1") & " mm", WordDoc)
        Call InsertTextNotB("仓壳圆筒临界许用外压按GB150计算：", WordDoc)
        ' The allowable critical pressure is Pcr / 3, computed at print time; Pcr = 0.03 gives
        ' 0.0100. It is printed with F4 here and with F5 in the comparison lines.
        Call InsertTextNotB("[p]cr = " & (Pcr / 3).ToString("F4") & " MPa", WordDoc)
        If PDout > Pcr / 3 Then
            Call InsertTextRed("设计外压 Po = " & PDout.ToString("F5") & " MPa >  [p]cr = " & (Pcr / 3).ToString("F5") & " MPa", WordDoc)
            Call InsertTextRed("外压稳定性校核不合格！需要设置加强圈", WordDoc)
            '红色的字换回黑色
            Call RecoverBlack(WordDoc)
        Else
            Call InsertTextNotB("设计外压 Po = " & PDout.ToString("F5") & " MPa <  [p]cr = " & (Pcr / 3).ToString("F5") & " MPa", WordDoc)
            Call InsertTextNotB("外压稳定性校核合格", WordDoc)
            Call InsertEnter(WordDoc)
        End If

        ' The stiffening-ring listing depends on AddRein, not on the PDout comparison just above.
        ' When Krein is 0 the distance loop does not run.
        If AddRein = True Then
            Call InsertTextRed("需设置加强圈数量 n = " & Krein.ToString, WordDoc)
            Call InsertTextRed("位置为（从筒体与仓顶连接处向下）：", WordDoc)
            For i = 1 To Krein
                Call InsertTextNotB("距离 L" & (i).ToString & " = " & HtoTop(i).ToString("F1") & " mm", WordDoc)
            Next
            ' The ranges on Di (in mm) cover every value, so khat is always assigned. For example,
            ' Di = 24000 falls in the second range and selects ∠125×80×8.
            If Di <= 20000 Then
                khat = "∠100×63×8"
            ElseIf Di > 20000 And Di <= 36000 Then
                khat = "∠125×80×8"
            ElseIf Di > 36000 Then
                khat = "∠150×150×10"
            End If
            Call InsertTextRed("加强圈最小截面尺寸：" & khat, WordDoc)
            '红色的字换回黑色
            Call RecoverBlack(WordDoc)
        End If

        Call InsertTextBold("13. 支座应力计算：", WordDoc)
        Call InsertTextNotB("料仓筒体有效加强长度：", WordDoc)
        Call InsertBMP("Ls", WordDoc, 1)
        Call InsertTextNotB("Ls = " & Lsrn.ToString("F1") & " mm", WordDoc)
        Call InsertTextNotB("垫板圆筒有效加强长度：", WordDoc)
        Call InsertBMP("Lsi", WordDoc, 1)
        Call InsertTextNotB("Lsi = " & Lsirn.ToString("F1") & " mm", WordDoc)
        Call InsertTextNotB("组合截面惯性轴X-X距刚性环外缘距离：", WordDoc)
        Call InsertBMP("a", WordDoc, 1)
        Call InsertTextNotB("a = " & arn.ToString("F1") & " mm", WordDoc)
        Call InsertTextNotB("刚性环对于惯性轴X-X的惯性矩：", WordDoc)
        Call InsertBMP("I1", WordDoc, 1)
        Call InsertTextNotB("I1 = " & I1rn.ToString("E3") & " mm4", WordDoc)
        Call InsertTextNotB("垫板有效加强段对于惯性轴X-X的惯性矩：", WordDoc)
        Call InsertBMP("I2", WordDoc, 1)
        Call InsertTextNotB("I2 = " & I2rn.ToString("E3") & " mm4", WordDoc)
        Call InsertTextNotB("仓壳圆筒有效加强段对于惯性轴X-X的惯性矩：", WordDoc)
        Call InsertBMP("I3", WordDoc, 1)
        Call InsertTextNotB("I3 = " & I3rn.ToString("E3") & " mm4", WordDoc)
        Call InsertTextNotB("组合截面惯性矩：", WordDoc)
        Call InsertBMP("I", WordDoc, 1)
        Call InsertTextNotB("I = " & Irn.ToString("E3") & " mm4", WordDoc)
        Call InsertTextNotB("作用于一个支座上的反力：", WordDoc)
        Call InsertBMP("Fb", WordDoc, 1)
        Call InsertTextNotB("Fb = " & Fbrn.ToString("E3") & " N", WordDoc)
        Call InsertTextNotB("支座处作用于刚性环上的力：", WordDoc)
        Call InsertBMP("F", WordDoc, 1)
        Call InsertTextNotB("F = " & Frn.ToString("E3") & " N", WordDoc)
        Call InsertTextNotB("组合截面惯性轴直径：", WordDoc)
        Call InsertTextNotB("Ds = " & Dsrn.ToString("F1") & " mm", WordDoc)
        Call InsertTextNotB("支座处内力矩：", WordDoc)
        Call InsertBMP("Mr1", WordDoc, 1)
        Call InsertTextNotB("Mr1 = " & Mr1rn.ToString("E3") & " Nmm", WordDoc)
        Call InsertTextNotB("支座处周向力：", WordDoc)
        Call InsertBMP("Tr1", WordDoc, 1)
        Call InsertTextNotB("Tr1 = " & Tr1rn.ToString("E3") & " N", WordDoc)
        Call InsertTextNotB("支座处组合应力：", WordDoc)
        Call InsertBMP("Sigr1", WordDoc, 1)
        Call InsertTextNotB("σr1 = " & Sigr1.ToString("F2") & " MPa", WordDoc)
        Call InsertTextNotB("支座处组合应力校核公式：", WordDoc)
        Call InsertBMP("Sigr1A", WordDoc, 1)
        ' Both the at-support and the mid-span ring stresses are checked against the same SigRCA,
        ' with a strict less-than, so equality fails.
        If Sigr1 < SigRCA Then
            Call InsertTextNotB("组合应力σr1 = " & Sigr1.ToString("F2") & " MPa < 许用值[σ]t = " & SigRCA.ToString("F2") & " MPa 校核合格", WordDoc)
            Call InsertEnter(WordDoc)
        Else
            Call InsertTextRed("组合应力σr1 = " & Sigr1.ToString("F2") & " MPa > 许用值[σ]t = " & SigRCA.ToString("F2") & " MPa 校核不合格！", WordDoc)
            '红色的字换回黑色
            Call RecoverBlack(WordDoc)
        End If

        Call InsertTextNotB("两支座中间处内力矩：", WordDoc)
        Call InsertBMP("Mr2", WordDoc, 1)
        Call InsertTextNotB("Mr2 = " & Mr2rn.ToString("E3") & " Nmm", WordDoc)
        Call InsertTextNotB("两支座中间处周向力：", WordDoc)
        Call InsertBMP("Tr2", WordDoc, 1)
        Call InsertTextNotB("Tr2 = " & Tr2rn.ToString("E3") & " N", WordDoc)
        Call InsertTextNotB("两支座中间处组合应力：", WordDoc)
        Call InsertBMP("Sigr2", WordDoc, 1)
        Call InsertTextNotB("σr2 = " & Sigr2.ToString("F2") & " MPa", WordDoc)
        Call InsertTextNotB("两支座中间处组合应力校核公式：", WordDoc)
        Call InsertBMP("Sigr2A", WordDoc, 1)
        If Sigr2 < SigRCA Then
            Call InsertTextNotB("组合应力σr2 = " & Sigr2.ToString("F2") & " MPa < 许用值[σ]t = " & SigRCA.ToString("F2") & " MPa 校核合格", WordDoc)
            Call InsertEnter(WordDoc)
        Else
            Call InsertTextRed("组合应力σr2 = " & Sigr2.ToString("F2") & " MPa > 许用值[σ]t = " & SigRCA.ToString("F2") & " MPa 校核不合格！", WordDoc)
            '红色的字换回黑色
            Call RecoverBlack(WordDoc)
        End If

        Call InsertTextBold("14. 耳座筋板应力计算：", WordDoc)
        Call InsertTextNotB("长细比：", WordDoc)
        Call InsertBMP("lamda", WordDoc, 1)
        Call InsertTextNotB("λ = " & Lamda.ToString("F3") & "；", WordDoc)
        Call InsertTextNotB("临界长细比：", WordDoc)
        Call InsertBMP("lamdac", WordDoc, 1)
        Call InsertTextNotB("λc = " & LamdaC.ToString("F3") & "；", WordDoc)
        Call InsertTextNotB("系数：", WordDoc)
        Call InsertBMP("NiuJin", WordDoc, 1)
        Call InsertTextNotB("ν = " & NiuJin.ToString("F4") & "；", WordDoc)
        ' Lamda against LamdaC only chooses which allowable-stress formula picture is shown; RcJin
        ' is printed the same way in both branches.
        If Lamda <= LamdaC Then
            Call InsertTextNotB("筋板许用压应力：", WordDoc)
            Call InsertBMP("sigjinxiao", WordDoc, 1)
            Call InsertTextNotB("[σ]c = " & RcJin.ToString("F2") & " MPa；", WordDoc)
        Else
            Call InsertTextNotB("筋板许用压应力：", WordDoc)
            Call InsertBMP("sigjinda", WordDoc, 1)
            Call InsertTextNotB("[σ]c = " & RcJin.ToString("F2") & " MPa；", WordDoc)
        End If
        Call InsertTextNotB("筋板压应力：", WordDoc)
        Call InsertBMP("sigG", WordDoc, 1)
        ' The rib check is strict: σG equal to RcJin is reported as failing.
        If SigJinCr < RcJin Then
            Call InsertTextNotB("σG = " & SigJinCr.ToString("F2") & " MPa < [σ]c =" & RcJin.ToString("F2") & " MPa 校核合格", WordDoc)
        Else
            Call InsertTextRed("σG = " & SigJinCr.ToString("F2") & " MPa > [σ]c =" & RcJin.ToString("F2") & " MPa 校核不合格！", WordDoc)
            '红色的字换回黑色
            Call RecoverBlack(WordDoc)
        End If
        ' The first argument 1 is wdAlignPageNumberCenter, and the second makes the number appear
        ' on the first page as well. It is applied to the primary footer of section 1 only.
        WordDoc.Sections(1).Footers(WdHeaderFooterIndex.wdHeaderFooterPrimary).PageNumbers.Add(1, 1)

        ' No save, close or Quit is issued, so the new document stays open and unsaved in Word.
        ' Only this handler's references are released.
        WordDoc = Nothing
        WordApp = Nothing
        Me.Cursor = Cursors.Default
    End Sub


End Class
